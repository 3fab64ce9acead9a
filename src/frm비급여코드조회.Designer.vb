<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm비급여코드조회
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm비급여코드조회))
        Me.pnlTop = New DevComponents.DotNetBar.PanelEx()
        Me.txtSeek = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.cmbBigubIndex = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem4 = New DevComponents.Editors.ComboItem()
        Me.ComboItem5 = New DevComponents.Editors.ComboItem()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.cmbSeek = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem1 = New DevComponents.Editors.ComboItem()
        Me.ComboItem2 = New DevComponents.Editors.ComboItem()
        Me.ComboItem3 = New DevComponents.Editors.ComboItem()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.cmdExit = New DevComponents.DotNetBar.ButtonX()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.sprSeek = New FarPoint.Win.Spread.FpSpread()
        Me.sprSeek_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlTop.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        CType(Me.sprSeek, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSeek_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlTop
        '
        Me.pnlTop.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlTop.ColorSchemeStyle = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.pnlTop.Controls.Add(Me.txtSeek)
        Me.pnlTop.Controls.Add(Me.cmbBigubIndex)
        Me.pnlTop.Controls.Add(Me.LabelX1)
        Me.pnlTop.Controls.Add(Me.cmbSeek)
        Me.pnlTop.Controls.Add(Me.LabelX2)
        Me.pnlTop.Controls.Add(Me.cmdExit)
        Me.pnlTop.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(767, 33)
        Me.pnlTop.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlTop.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnlTop.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pnlTop.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlTop.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlTop.Style.GradientAngle = 90
        Me.pnlTop.TabIndex = 276
        '
        'txtSeek
        '
        Me.txtSeek.Border.Class = "TextBoxBorder"
        Me.txtSeek.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSeek.DisabledBackColor = System.Drawing.Color.White
        Me.txtSeek.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.txtSeek.Location = New System.Drawing.Point(345, 5)
        Me.txtSeek.MaxLength = 100
        Me.txtSeek.Name = "txtSeek"
        Me.txtSeek.PreventEnterBeep = True
        Me.txtSeek.Size = New System.Drawing.Size(333, 22)
        Me.txtSeek.TabIndex = 18
        Me.txtSeek.Tag = "-h"
        '
        'cmbBigubIndex
        '
        Me.cmbBigubIndex.DisplayMember = "Text"
        Me.cmbBigubIndex.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbBigubIndex.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cmbBigubIndex.FormattingEnabled = True
        Me.cmbBigubIndex.ItemHeight = 17
        Me.cmbBigubIndex.Items.AddRange(New Object() {Me.ComboItem4, Me.ComboItem5})
        Me.cmbBigubIndex.Location = New System.Drawing.Point(255, 5)
        Me.cmbBigubIndex.Name = "cmbBigubIndex"
        Me.cmbBigubIndex.Size = New System.Drawing.Size(84, 23)
        Me.cmbBigubIndex.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.cmbBigubIndex.TabIndex = 17
        '
        'ComboItem4
        '
        Me.ComboItem4.Text = "0 비급여"
        '
        'ComboItem5
        '
        Me.ComboItem5.Text = "1 급여+비급여"
        '
        'LabelX1
        '
        Me.LabelX1.BackgroundStyle.BorderBottom = CType(3, DevComponents.DotNetBar.eStyleBorderType)
        Me.LabelX1.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelX1.BackgroundStyle.BorderColor = System.Drawing.Color.Black
        Me.LabelX1.BackgroundStyle.BorderLeft = CType(3, DevComponents.DotNetBar.eStyleBorderType)
        Me.LabelX1.BackgroundStyle.BorderLeftWidth = 1
        Me.LabelX1.BackgroundStyle.BorderRight = CType(3, DevComponents.DotNetBar.eStyleBorderType)
        Me.LabelX1.BackgroundStyle.BorderRightWidth = 1
        Me.LabelX1.BackgroundStyle.BorderTop = CType(3, DevComponents.DotNetBar.eStyleBorderType)
        Me.LabelX1.BackgroundStyle.BorderTopWidth = 1
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX1.ForeColor = System.Drawing.Color.Black
        Me.LabelX1.Location = New System.Drawing.Point(175, 5)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(74, 21)
        Me.LabelX1.TabIndex = 16
        Me.LabelX1.Tag = "-h"
        Me.LabelX1.Text = "자료구분"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'cmbSeek
        '
        Me.cmbSeek.DisplayMember = "Text"
        Me.cmbSeek.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbSeek.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cmbSeek.FormattingEnabled = True
        Me.cmbSeek.ItemHeight = 17
        Me.cmbSeek.Items.AddRange(New Object() {Me.ComboItem1, Me.ComboItem2, Me.ComboItem3})
        Me.cmbSeek.Location = New System.Drawing.Point(85, 5)
        Me.cmbSeek.Name = "cmbSeek"
        Me.cmbSeek.Size = New System.Drawing.Size(84, 23)
        Me.cmbSeek.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.cmbSeek.TabIndex = 14
        '
        'ComboItem1
        '
        Me.ComboItem1.Text = "0 명칭"
        '
        'ComboItem2
        '
        Me.ComboItem2.Text = "1 전산코드"
        '
        'ComboItem3
        '
        Me.ComboItem3.Text = "2 제약회사"
        '
        'LabelX2
        '
        Me.LabelX2.BackgroundStyle.BorderBottom = CType(3, DevComponents.DotNetBar.eStyleBorderType)
        Me.LabelX2.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelX2.BackgroundStyle.BorderColor = System.Drawing.Color.Black
        Me.LabelX2.BackgroundStyle.BorderLeft = CType(3, DevComponents.DotNetBar.eStyleBorderType)
        Me.LabelX2.BackgroundStyle.BorderLeftWidth = 1
        Me.LabelX2.BackgroundStyle.BorderRight = CType(3, DevComponents.DotNetBar.eStyleBorderType)
        Me.LabelX2.BackgroundStyle.BorderRightWidth = 1
        Me.LabelX2.BackgroundStyle.BorderTop = CType(3, DevComponents.DotNetBar.eStyleBorderType)
        Me.LabelX2.BackgroundStyle.BorderTopWidth = 1
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX2.ForeColor = System.Drawing.Color.Black
        Me.LabelX2.Location = New System.Drawing.Point(5, 5)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(74, 21)
        Me.LabelX2.TabIndex = 13
        Me.LabelX2.Tag = "-h"
        Me.LabelX2.Text = "조회구분"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'cmdExit
        '
        Me.cmdExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExit.Font = New System.Drawing.Font("돋움", 9.0!)
        Me.cmdExit.Location = New System.Drawing.Point(684, 4)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(8)
        Me.cmdExit.Size = New System.Drawing.Size(79, 25)
        Me.cmdExit.Symbol = ChrW(&HF011)
        Me.cmdExit.SymbolColor = System.Drawing.Color.Red
        Me.cmdExit.SymbolSize = 15.0!
        Me.cmdExit.TabIndex = 3
        Me.cmdExit.Text = "종료"
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.PanelEx1.Controls.Add(Me.sprSeek)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 33)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(767, 407)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 277
        '
        'sprSeek
        '
        Me.sprSeek.AccessibleDescription = ""
        Me.sprSeek.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprSeek.FocusRenderer = FlatFocusIndicatorRenderer1
        Me.sprSeek.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprSeek.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprSeek.HorizontalScrollBar.Renderer = FlatScrollBarRenderer1
        Me.sprSeek.HorizontalScrollBar.TabIndex = 11
        Me.sprSeek.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprSeek.Location = New System.Drawing.Point(0, 0)
        Me.sprSeek.Name = "sprSeek"
        Me.sprSeek.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSeek_Sheet1})
        Me.sprSeek.Size = New System.Drawing.Size(767, 407)
        Me.sprSeek.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprSeek.TabIndex = 0
        Me.sprSeek.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprSeek.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprSeek.VerticalScrollBar.Renderer = FlatScrollBarRenderer2
        Me.sprSeek.VerticalScrollBar.TabIndex = 12
        '
        'sprSeek_Sheet1
        '
        Me.sprSeek_Sheet1.Reset()
        Me.sprSeek_Sheet1.SheetName = "Sheet1"
        Me.sprSeek_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSeek_Sheet1.ColumnCount = 7
        Me.sprSeek_Sheet1.RowCount = 0
        Me.sprSeek_Sheet1.RowHeader.ColumnCount = 0
        Me.sprSeek_Sheet1.ActiveColumnIndex = -1
        Me.sprSeek_Sheet1.ActiveRowIndex = -1
        Me.sprSeek_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSeek_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprSeek_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSeek_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprSeek_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "전산코드"
        Me.sprSeek_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "명칭"
        Me.sprSeek_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "성분코드"
        Me.sprSeek_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "분류"
        Me.sprSeek_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "규격"
        Me.sprSeek_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "단위"
        Me.sprSeek_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "제약회사"
        Me.sprSeek_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSeek_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprSeek_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek_Sheet1.Columns.Get(0).Label = "전산코드"
        Me.sprSeek_Sheet1.Columns.Get(0).Width = 70.0!
        Me.sprSeek_Sheet1.Columns.Get(1).Label = "명칭"
        Me.sprSeek_Sheet1.Columns.Get(1).Width = 220.0!
        Me.sprSeek_Sheet1.Columns.Get(2).Label = "성분코드"
        Me.sprSeek_Sheet1.Columns.Get(2).Width = 70.0!
        Me.sprSeek_Sheet1.Columns.Get(3).Label = "분류"
        Me.sprSeek_Sheet1.Columns.Get(3).Width = 45.0!
        Me.sprSeek_Sheet1.Columns.Get(4).Label = "규격"
        Me.sprSeek_Sheet1.Columns.Get(4).Width = 55.0!
        Me.sprSeek_Sheet1.Columns.Get(5).Label = "단위"
        Me.sprSeek_Sheet1.Columns.Get(5).Width = 55.0!
        Me.sprSeek_Sheet1.Columns.Get(6).ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.sprSeek_Sheet1.Columns.Get(6).Label = "제약회사"
        Me.sprSeek_Sheet1.Columns.Get(6).Width = 220.0!
        Me.sprSeek_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSeek_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprSeek_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSeek_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprSeek_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.ExtendedSelect
        Me.sprSeek_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprSeek_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSeek_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprSeek_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.MultiRange
        Me.sprSeek_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.sprSeek_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSeek_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprSeek_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'frm비급여코드조회
        '
        Me.ClientSize = New System.Drawing.Size(767, 440)
        Me.Controls.Add(Me.PanelEx1)
        Me.Controls.Add(Me.pnlTop)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Font = New System.Drawing.Font("돋움", 9.75!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(2500, 1500)
        Me.Name = "frm비급여코드조회"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "비급여코드조회"
        Me.pnlTop.ResumeLayout(False)
        Me.PanelEx1.ResumeLayout(False)
        CType(Me.sprSeek, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSeek_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlTop As DevComponents.DotNetBar.PanelEx
    Friend WithEvents cmdExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents sprSeek As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSeek_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtSeek As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents cmbBigubIndex As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmbSeek As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ComboItem4 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem5 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem1 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem2 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem3 As DevComponents.Editors.ComboItem
End Class
