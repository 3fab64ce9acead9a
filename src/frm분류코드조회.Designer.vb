<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm분류코드조회
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim FlatFocusIndicatorRenderer1 As FarPoint.Win.Spread.FlatFocusIndicatorRenderer = New FarPoint.Win.Spread.FlatFocusIndicatorRenderer()
        Dim FlatScrollBarRenderer1 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer2 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm분류코드조회))
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.cmbGubun = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.cmdExit = New DevComponents.DotNetBar.ButtonX()
        Me.txtSprMyung = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtSprCode = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.sprBr = New FarPoint.Win.Spread.FpSpread()
        Me.sprBr_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.PanelEx1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.sprBr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprBr_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx1.Controls.Add(Me.LabelX1)
        Me.PanelEx1.Controls.Add(Me.cmbGubun)
        Me.PanelEx1.Controls.Add(Me.cmdExit)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(436, 42)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 276
        Me.PanelEx1.Tag = "-h"
        '
        'LabelX1
        '
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LabelX1.Location = New System.Drawing.Point(12, 10)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(63, 22)
        Me.LabelX1.TabIndex = 279
        Me.LabelX1.Tag = "-a"
        Me.LabelX1.Text = "코드구분"
        '
        'cmbGubun
        '
        Me.cmbGubun.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbGubun.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbGubun.DisplayMember = "Text"
        Me.cmbGubun.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbGubun.FormattingEnabled = True
        Me.cmbGubun.ItemHeight = 17
        Me.cmbGubun.Location = New System.Drawing.Point(81, 10)
        Me.cmbGubun.Name = "cmbGubun"
        Me.cmbGubun.Size = New System.Drawing.Size(190, 23)
        Me.cmbGubun.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbGubun.TabIndex = 277
        Me.cmbGubun.Tag = "-a"
        '
        'cmdExit
        '
        Me.cmdExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExit.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.cmdExit.Location = New System.Drawing.Point(337, 10)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(87, 23)
        Me.cmdExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdExit.Symbol = ChrW(&HF011)
        Me.cmdExit.SymbolColor = System.Drawing.Color.Red
        Me.cmdExit.SymbolSize = 15.0!
        Me.cmdExit.TabIndex = 276
        Me.cmdExit.Tag = "-a"
        Me.cmdExit.Text = "종료(&X)"
        '
        'txtSprMyung
        '
        '
        '
        '
        Me.txtSprMyung.Border.Class = "TextBoxBorder"
        Me.txtSprMyung.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSprMyung.Location = New System.Drawing.Point(61, 22)
        Me.txtSprMyung.Name = "txtSprMyung"
        Me.txtSprMyung.PreventEnterBeep = True
        Me.txtSprMyung.Size = New System.Drawing.Size(353, 22)
        Me.txtSprMyung.TabIndex = 293
        Me.txtSprMyung.Visible = False
        Me.txtSprMyung.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus
        Me.txtSprMyung.WatermarkText = "명칭"
        '
        'txtSprCode
        '
        '
        '
        '
        Me.txtSprCode.Border.Class = "TextBoxBorder"
        Me.txtSprCode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSprCode.Location = New System.Drawing.Point(0, 22)
        Me.txtSprCode.Name = "txtSprCode"
        Me.txtSprCode.PreventEnterBeep = True
        Me.txtSprCode.Size = New System.Drawing.Size(52, 22)
        Me.txtSprCode.TabIndex = 1
        Me.txtSprCode.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus
        Me.txtSprCode.WatermarkText = "코드"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtSprMyung)
        Me.Panel1.Controls.Add(Me.txtSprCode)
        Me.Panel1.Controls.Add(Me.sprBr)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 42)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(436, 276)
        Me.Panel1.TabIndex = 0
        '
        'sprBr
        '
        Me.sprBr.AccessibleDescription = ""
        Me.sprBr.BackColor = System.Drawing.Color.White
        Me.sprBr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprBr.FocusRenderer = FlatFocusIndicatorRenderer1
        Me.sprBr.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprBr.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprBr.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprBr.HorizontalScrollBar.Renderer = FlatScrollBarRenderer1
        Me.sprBr.HorizontalScrollBar.TabIndex = 11
        Me.sprBr.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprBr.Location = New System.Drawing.Point(0, 0)
        Me.sprBr.Name = "sprBr"
        Me.sprBr.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBr_Sheet1})
        Me.sprBr.Size = New System.Drawing.Size(436, 276)
        Me.sprBr.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprBr.TabIndex = 292
        Me.sprBr.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprBr.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprBr.VerticalScrollBar.Renderer = FlatScrollBarRenderer2
        Me.sprBr.VerticalScrollBar.TabIndex = 12
        '
        'sprBr_Sheet1
        '
        Me.sprBr_Sheet1.Reset()
        Me.sprBr_Sheet1.SheetName = "Sheet1"
        Me.sprBr_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprBr_Sheet1.ColumnCount = 2
        Me.sprBr_Sheet1.RowCount = 0
        Me.sprBr_Sheet1.RowHeader.ColumnCount = 0
        Me.sprBr_Sheet1.ActiveColumnIndex = -1
        Me.sprBr_Sheet1.ActiveRowIndex = -1
        Me.sprBr_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBr_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprBr_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprBr_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBr_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBr_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprBr_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprBr_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBr_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "코드"
        Me.sprBr_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "명칭"
        Me.sprBr_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBr_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprBr_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprBr_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBr_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("돋움", 10.0!)
        Me.sprBr_Sheet1.Columns.Get(0).Label = "코드"
        Me.sprBr_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBr_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("돋움", 10.0!)
        Me.sprBr_Sheet1.Columns.Get(1).Label = "명칭"
        Me.sprBr_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBr_Sheet1.Columns.Get(1).Width = 345.0!
        Me.sprBr_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBr_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprBr_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprBr_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBr_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBr_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprBr_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprBr_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBr_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.ExtendedSelect
        Me.sprBr_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprBr_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBr_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprBr_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprBr_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBr_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.MultiRange
        Me.sprBr_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.sprBr_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBr_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprBr_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprBr_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBr_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'frm분류코드조회
        '
        Me.ClientSize = New System.Drawing.Size(436, 318)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PanelEx1)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(2500, 1500)
        Me.Name = "frm분류코드조회"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "분류코드조회"
        Me.PanelEx1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.sprBr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprBr_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents cmbGubun As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents cmdExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtSprMyung As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtSprCode As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents sprBr As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprBr_Sheet1 As FarPoint.Win.Spread.SheetView
End Class
