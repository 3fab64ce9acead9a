<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm약수가조회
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim FlatFocusIndicatorRenderer1 As FarPoint.Win.Spread.FlatFocusIndicatorRenderer = New FarPoint.Win.Spread.FlatFocusIndicatorRenderer()
        Dim FlatScrollBarRenderer1 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer2 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm약수가조회))
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.txtMyung = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtYcode = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.cmbHcode = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.txtCode = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.sprYs = New FarPoint.Win.Spread.FpSpread()
        Me.sprYs_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.PanelEx1.SuspendLayout()
        CType(Me.sprYs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprYs_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.PanelEx1.Controls.Add(Me.txtMyung)
        Me.PanelEx1.Controls.Add(Me.txtYcode)
        Me.PanelEx1.Controls.Add(Me.cmbHcode)
        Me.PanelEx1.Controls.Add(Me.txtCode)
        Me.PanelEx1.Controls.Add(Me.sprYs)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(493, 316)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 271
        '
        'txtMyung
        '
        '
        '
        '
        Me.txtMyung.Border.Class = "TextBoxBorder"
        Me.txtMyung.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtMyung.Location = New System.Drawing.Point(177, 86)
        Me.txtMyung.Name = "txtMyung"
        Me.txtMyung.PreventEnterBeep = True
        Me.txtMyung.Size = New System.Drawing.Size(243, 22)
        Me.txtMyung.TabIndex = 4
        Me.txtMyung.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus
        Me.txtMyung.WatermarkText = "명칭"
        '
        'txtYcode
        '
        '
        '
        '
        Me.txtYcode.Border.Class = "TextBoxBorder"
        Me.txtYcode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtYcode.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txtYcode.Location = New System.Drawing.Point(89, 59)
        Me.txtYcode.Name = "txtYcode"
        Me.txtYcode.PreventEnterBeep = True
        Me.txtYcode.Size = New System.Drawing.Size(92, 22)
        Me.txtYcode.TabIndex = 3
        Me.txtYcode.Visible = False
        Me.txtYcode.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus
        Me.txtYcode.WatermarkText = "전산코드"
        '
        'cmbHcode
        '
        Me.cmbHcode.DisplayMember = "Text"
        Me.cmbHcode.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbHcode.FormattingEnabled = True
        Me.cmbHcode.ItemHeight = 17
        Me.cmbHcode.Location = New System.Drawing.Point(350, 19)
        Me.cmbHcode.Name = "cmbHcode"
        Me.cmbHcode.Size = New System.Drawing.Size(121, 23)
        Me.cmbHcode.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cmbHcode.TabIndex = 2
        Me.cmbHcode.Visible = False
        '
        'txtCode
        '
        '
        '
        '
        Me.txtCode.Border.Class = "TextBoxBorder"
        Me.txtCode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCode.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txtCode.Location = New System.Drawing.Point(0, 32)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.PreventEnterBeep = True
        Me.txtCode.Size = New System.Drawing.Size(89, 22)
        Me.txtCode.TabIndex = 1
        Me.txtCode.Visible = False
        Me.txtCode.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus
        Me.txtCode.WatermarkText = "코드"
        '
        'sprYs
        '
        Me.sprYs.AccessibleDescription = ""
        Me.sprYs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprYs.FocusRenderer = FlatFocusIndicatorRenderer1
        Me.sprYs.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprYs.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprYs.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprYs.HorizontalScrollBar.Renderer = FlatScrollBarRenderer1
        Me.sprYs.HorizontalScrollBar.TabIndex = 15
        Me.sprYs.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprYs.Location = New System.Drawing.Point(0, 0)
        Me.sprYs.Name = "sprYs"
        Me.sprYs.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprYs_Sheet1})
        Me.sprYs.Size = New System.Drawing.Size(493, 316)
        Me.sprYs.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprYs.TabIndex = 0
        Me.sprYs.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprYs.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprYs.VerticalScrollBar.Renderer = FlatScrollBarRenderer2
        Me.sprYs.VerticalScrollBar.TabIndex = 16
        Me.sprYs.SetActiveViewport(0, -1, -1)
        '
        'sprYs_Sheet1
        '
        Me.sprYs_Sheet1.Reset()
        Me.sprYs_Sheet1.SheetName = "Sheet1"
        Me.sprYs_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '
        'sprYs_Sheet1
        '
        Me.sprYs_Sheet1.ColumnCount = 4
        Me.sprYs_Sheet1.RowCount = 0
        Me.sprYs_Sheet1.RowHeader.ColumnCount = 0
        Me.sprYs_Sheet1.ActiveColumnIndex = -1
        Me.sprYs_Sheet1.ActiveRowIndex = -1
        Me.sprYs_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprYs_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprYs_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprYs_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprYs_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprYs_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprYs_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprYs_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprYs_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "코드"
        Me.sprYs_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "전산코드"
        Me.sprYs_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "명칭"
        Me.sprYs_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "항"
        Me.sprYs_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprYs_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprYs_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprYs_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprYs_Sheet1.Columns.Get(0).Label = "코드"
        Me.sprYs_Sheet1.Columns.Get(0).Width = 88.0!
        Me.sprYs_Sheet1.Columns.Get(1).Label = "전산코드"
        Me.sprYs_Sheet1.Columns.Get(1).Width = 88.0!
        Me.sprYs_Sheet1.Columns.Get(2).Label = "명칭"
        Me.sprYs_Sheet1.Columns.Get(2).Width = 242.0!
        Me.sprYs_Sheet1.Columns.Get(3).Label = "항"
        Me.sprYs_Sheet1.Columns.Get(3).Width = 44.0!
        Me.sprYs_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprYs_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprYs_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprYs_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprYs_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprYs_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprYs_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprYs_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprYs_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.ExtendedSelect
        Me.sprYs_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprYs_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprYs_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprYs_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprYs_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprYs_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.MultiRange
        Me.sprYs_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.sprYs_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprYs_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprYs_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprYs_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprYs_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'frm약수가조회
        '
        Me.ClientSize = New System.Drawing.Size(493, 316)
        Me.Controls.Add(Me.PanelEx1)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(2500, 1500)
        Me.Name = "frm약수가조회"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "약수가조회"
        Me.PanelEx1.ResumeLayout(False)
        CType(Me.sprYs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprYs_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents sprYs As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprYs_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtCode As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents cmbHcode As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents txtMyung As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtYcode As DevComponents.DotNetBar.Controls.TextBoxX
End Class
