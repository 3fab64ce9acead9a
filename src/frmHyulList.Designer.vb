<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHyulList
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
        Dim EnhancedRowHeaderRenderer1 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedRowHeaderRenderer4 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedFocusIndicatorRenderer1 As FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer()
        Dim EnhancedScrollBarRenderer1 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim EnhancedScrollBarRenderer2 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHyulList))
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.btn_exit = New DevComponents.DotNetBar.ButtonX()
        Me.btn_Add = New DevComponents.DotNetBar.ButtonX()
        Me.txt_Seek = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.com_Part = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.chk_All = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.spr_Hy = New FarPoint.Win.Spread.FpSpread()
        Me.spr_Hy_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.PanelEx1.SuspendLayout()
        CType(Me.spr_Hy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_Hy_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'EnhancedRowHeaderRenderer1
        '
        EnhancedRowHeaderRenderer1.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        EnhancedRowHeaderRenderer1.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer1.Name = "EnhancedRowHeaderRenderer1"
        EnhancedRowHeaderRenderer1.PictureZoomEffect = False
        EnhancedRowHeaderRenderer1.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer1.TextRotationAngle = 0R
        EnhancedRowHeaderRenderer1.ZoomFactor = 1.0!
        '
        'EnhancedRowHeaderRenderer4
        '
        EnhancedRowHeaderRenderer4.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer4.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        EnhancedRowHeaderRenderer4.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer4.Name = "EnhancedRowHeaderRenderer4"
        EnhancedRowHeaderRenderer4.PictureZoomEffect = False
        EnhancedRowHeaderRenderer4.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer4.TextRotationAngle = 0R
        EnhancedRowHeaderRenderer4.ZoomFactor = 1.0!
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx1.Controls.Add(Me.LabelX5)
        Me.PanelEx1.Controls.Add(Me.LabelX4)
        Me.PanelEx1.Controls.Add(Me.LabelX3)
        Me.PanelEx1.Controls.Add(Me.LabelX2)
        Me.PanelEx1.Controls.Add(Me.LabelX1)
        Me.PanelEx1.Controls.Add(Me.btn_exit)
        Me.PanelEx1.Controls.Add(Me.btn_Add)
        Me.PanelEx1.Controls.Add(Me.txt_Seek)
        Me.PanelEx1.Controls.Add(Me.com_Part)
        Me.PanelEx1.Controls.Add(Me.chk_All)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(1051, 46)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 0
        '
        'LabelX5
        '
        Me.LabelX5.AutoSize = True
        '
        '
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Font = New System.Drawing.Font("굴림", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX5.FontBold = True
        Me.LabelX5.Location = New System.Drawing.Point(7, 8)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(88, 29)
        Me.LabelX5.TabIndex = 6
        Me.LabelX5.Text = "경혈선택"
        '
        'LabelX4
        '
        Me.LabelX4.AutoSize = True
        '
        '
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Location = New System.Drawing.Point(237, 14)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(56, 18)
        Me.LabelX4.TabIndex = 6
        Me.LabelX4.Text = "조회부위"
        '
        'LabelX3
        '
        Me.LabelX3.AutoSize = True
        '
        '
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Location = New System.Drawing.Point(424, 14)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(56, 18)
        Me.LabelX3.TabIndex = 6
        Me.LabelX3.Text = "경혈조회"
        '
        'LabelX2
        '
        Me.LabelX2.AutoSize = True
        '
        '
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Location = New System.Drawing.Point(651, 22)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(105, 18)
        Me.LabelX2.TabIndex = 5
        Me.LabelX2.Text = "(단 2자이상 입력)"
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(651, 7)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(221, 18)
        Me.LabelX1.TabIndex = 5
        Me.LabelX1.Text = "일괄조회시 빈칸을 입력후 조회하세요."
        '
        'btn_exit
        '
        Me.btn_exit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_exit.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_exit.Location = New System.Drawing.Point(964, 4)
        Me.btn_exit.Name = "btn_exit"
        Me.btn_exit.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btn_exit.Size = New System.Drawing.Size(75, 35)
        Me.btn_exit.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btn_exit.Symbol = ChrW(&HF011)
        Me.btn_exit.SymbolColor = System.Drawing.Color.Red
        Me.btn_exit.TabIndex = 4
        Me.btn_exit.Text = "종료"
        '
        'btn_Add
        '
        Me.btn_Add.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_Add.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_Add.Location = New System.Drawing.Point(883, 4)
        Me.btn_Add.Name = "btn_Add"
        Me.btn_Add.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btn_Add.Size = New System.Drawing.Size(75, 35)
        Me.btn_Add.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btn_Add.Symbol = ChrW(&HF019)
        Me.btn_Add.TabIndex = 3
        Me.btn_Add.Text = "추가"
        '
        'txt_Seek
        '
        '
        '
        '
        Me.txt_Seek.Border.Class = "TextBoxBorder"
        Me.txt_Seek.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_Seek.Location = New System.Drawing.Point(483, 12)
        Me.txt_Seek.Name = "txt_Seek"
        Me.txt_Seek.PreventEnterBeep = True
        Me.txt_Seek.Size = New System.Drawing.Size(163, 21)
        Me.txt_Seek.TabIndex = 2
        '
        'com_Part
        '
        Me.com_Part.DisplayMember = "Text"
        Me.com_Part.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.com_Part.FormattingEnabled = True
        Me.com_Part.ItemHeight = 15
        Me.com_Part.Location = New System.Drawing.Point(294, 11)
        Me.com_Part.Name = "com_Part"
        Me.com_Part.Size = New System.Drawing.Size(121, 21)
        Me.com_Part.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.com_Part.TabIndex = 1
        '
        'chk_All
        '
        Me.chk_All.AutoSize = True
        '
        '
        '
        Me.chk_All.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_All.Location = New System.Drawing.Point(157, 13)
        Me.chk_All.Name = "chk_All"
        Me.chk_All.Size = New System.Drawing.Size(76, 18)
        Me.chk_All.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chk_All.TabIndex = 0
        Me.chk_All.Text = "경혈전체"
        '
        'spr_Hy
        '
        Me.spr_Hy.AccessibleDescription = ""
        Me.spr_Hy.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spr_Hy.FocusRenderer = EnhancedFocusIndicatorRenderer1
        Me.spr_Hy.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.spr_Hy.HorizontalScrollBar.Name = ""
        Me.spr_Hy.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer1
        Me.spr_Hy.HorizontalScrollBar.TabIndex = 6
        Me.spr_Hy.Location = New System.Drawing.Point(0, 46)
        Me.spr_Hy.Name = "spr_Hy"
        Me.spr_Hy.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_Hy_Sheet1})
        Me.spr_Hy.Size = New System.Drawing.Size(1051, 498)
        Me.spr_Hy.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2007
        Me.spr_Hy.TabIndex = 8
        Me.spr_Hy.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.spr_Hy.VerticalScrollBar.Name = ""
        Me.spr_Hy.VerticalScrollBar.Renderer = EnhancedScrollBarRenderer2
        Me.spr_Hy.VerticalScrollBar.TabIndex = 7
        '
        'spr_Hy_Sheet1
        '
        Me.spr_Hy_Sheet1.Reset()
        Me.spr_Hy_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.spr_Hy_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr_Hy_Sheet1.ColumnCount = 24
        Me.spr_Hy_Sheet1.ColumnHeader.RowCount = 2
        Me.spr_Hy_Sheet1.RowCount = 0
        Me.spr_Hy_Sheet1.ActiveColumnIndex = -1
        Me.spr_Hy_Sheet1.ActiveRowIndex = -1
        Me.spr_Hy_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_Hy_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_Hy_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.spr_Hy_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.spr_Hy_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_Hy_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_Hy_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_Hy_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.spr_Hy_Sheet1.ColumnHeader.Cells.Get(0, 0).ColumnSpan = 4
        Me.spr_Hy_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "기타"
        Me.spr_Hy_Sheet1.ColumnHeader.Cells.Get(0, 4).ColumnSpan = 4
        Me.spr_Hy_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "두경부"
        Me.spr_Hy_Sheet1.ColumnHeader.Cells.Get(0, 8).ColumnSpan = 4
        Me.spr_Hy_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "흉복부"
        Me.spr_Hy_Sheet1.ColumnHeader.Cells.Get(0, 12).ColumnSpan = 4
        Me.spr_Hy_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "요배부"
        Me.spr_Hy_Sheet1.ColumnHeader.Cells.Get(0, 16).ColumnSpan = 4
        Me.spr_Hy_Sheet1.ColumnHeader.Cells.Get(0, 16).Value = "상지부"
        Me.spr_Hy_Sheet1.ColumnHeader.Cells.Get(0, 20).ColumnSpan = 4
        Me.spr_Hy_Sheet1.ColumnHeader.Cells.Get(0, 20).Value = "하지부"
        Me.spr_Hy_Sheet1.ColumnHeader.Cells.Get(1, 0).Value = "혈명"
        Me.spr_Hy_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "코드"
        Me.spr_Hy_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "혈명"
        Me.spr_Hy_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "코드"
        Me.spr_Hy_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "혈명"
        Me.spr_Hy_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = "코드"
        Me.spr_Hy_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = "혈명"
        Me.spr_Hy_Sheet1.ColumnHeader.Cells.Get(1, 7).Value = "코드"
        Me.spr_Hy_Sheet1.ColumnHeader.Cells.Get(1, 8).Value = "혈명"
        Me.spr_Hy_Sheet1.ColumnHeader.Cells.Get(1, 9).Value = "코드"
        Me.spr_Hy_Sheet1.ColumnHeader.Cells.Get(1, 10).Value = "혈명"
        Me.spr_Hy_Sheet1.ColumnHeader.Cells.Get(1, 11).Value = "코드"
        Me.spr_Hy_Sheet1.ColumnHeader.Cells.Get(1, 12).Value = "혈명"
        Me.spr_Hy_Sheet1.ColumnHeader.Cells.Get(1, 13).Value = "코드"
        Me.spr_Hy_Sheet1.ColumnHeader.Cells.Get(1, 14).Value = "혈명"
        Me.spr_Hy_Sheet1.ColumnHeader.Cells.Get(1, 15).Value = "코드"
        Me.spr_Hy_Sheet1.ColumnHeader.Cells.Get(1, 16).Value = "혈명"
        Me.spr_Hy_Sheet1.ColumnHeader.Cells.Get(1, 17).Value = "코드"
        Me.spr_Hy_Sheet1.ColumnHeader.Cells.Get(1, 18).Value = "혈명"
        Me.spr_Hy_Sheet1.ColumnHeader.Cells.Get(1, 19).Value = "코드"
        Me.spr_Hy_Sheet1.ColumnHeader.Cells.Get(1, 20).Value = "혈명"
        Me.spr_Hy_Sheet1.ColumnHeader.Cells.Get(1, 21).Value = "코드"
        Me.spr_Hy_Sheet1.ColumnHeader.Cells.Get(1, 22).Value = "혈명"
        Me.spr_Hy_Sheet1.ColumnHeader.Cells.Get(1, 23).Value = "코드"
        Me.spr_Hy_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_Hy_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_Hy_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.spr_Hy_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.spr_Hy_Sheet1.Columns.Get(0).Label = "혈명"
        Me.spr_Hy_Sheet1.Columns.Get(0).Width = 83.0!
        Me.spr_Hy_Sheet1.Columns.Get(1).Label = "코드"
        Me.spr_Hy_Sheet1.Columns.Get(1).Visible = False
        Me.spr_Hy_Sheet1.Columns.Get(1).Width = 83.0!
        Me.spr_Hy_Sheet1.Columns.Get(2).Label = "혈명"
        Me.spr_Hy_Sheet1.Columns.Get(2).Width = 83.0!
        Me.spr_Hy_Sheet1.Columns.Get(3).Label = "코드"
        Me.spr_Hy_Sheet1.Columns.Get(3).Visible = False
        Me.spr_Hy_Sheet1.Columns.Get(3).Width = 83.0!
        Me.spr_Hy_Sheet1.Columns.Get(4).Label = "혈명"
        Me.spr_Hy_Sheet1.Columns.Get(4).Width = 83.0!
        Me.spr_Hy_Sheet1.Columns.Get(5).Label = "코드"
        Me.spr_Hy_Sheet1.Columns.Get(5).Visible = False
        Me.spr_Hy_Sheet1.Columns.Get(5).Width = 83.0!
        Me.spr_Hy_Sheet1.Columns.Get(6).Label = "혈명"
        Me.spr_Hy_Sheet1.Columns.Get(6).Width = 83.0!
        Me.spr_Hy_Sheet1.Columns.Get(7).Label = "코드"
        Me.spr_Hy_Sheet1.Columns.Get(7).Visible = False
        Me.spr_Hy_Sheet1.Columns.Get(7).Width = 83.0!
        Me.spr_Hy_Sheet1.Columns.Get(8).Label = "혈명"
        Me.spr_Hy_Sheet1.Columns.Get(8).Width = 83.0!
        Me.spr_Hy_Sheet1.Columns.Get(9).Label = "코드"
        Me.spr_Hy_Sheet1.Columns.Get(9).Visible = False
        Me.spr_Hy_Sheet1.Columns.Get(9).Width = 83.0!
        Me.spr_Hy_Sheet1.Columns.Get(10).Label = "혈명"
        Me.spr_Hy_Sheet1.Columns.Get(10).Width = 83.0!
        Me.spr_Hy_Sheet1.Columns.Get(11).Label = "코드"
        Me.spr_Hy_Sheet1.Columns.Get(11).Visible = False
        Me.spr_Hy_Sheet1.Columns.Get(11).Width = 83.0!
        Me.spr_Hy_Sheet1.Columns.Get(12).Label = "혈명"
        Me.spr_Hy_Sheet1.Columns.Get(12).Width = 83.0!
        Me.spr_Hy_Sheet1.Columns.Get(13).Label = "코드"
        Me.spr_Hy_Sheet1.Columns.Get(13).Visible = False
        Me.spr_Hy_Sheet1.Columns.Get(13).Width = 83.0!
        Me.spr_Hy_Sheet1.Columns.Get(14).Label = "혈명"
        Me.spr_Hy_Sheet1.Columns.Get(14).Width = 83.0!
        Me.spr_Hy_Sheet1.Columns.Get(15).Label = "코드"
        Me.spr_Hy_Sheet1.Columns.Get(15).Visible = False
        Me.spr_Hy_Sheet1.Columns.Get(15).Width = 83.0!
        Me.spr_Hy_Sheet1.Columns.Get(16).Label = "혈명"
        Me.spr_Hy_Sheet1.Columns.Get(16).Width = 83.0!
        Me.spr_Hy_Sheet1.Columns.Get(17).Label = "코드"
        Me.spr_Hy_Sheet1.Columns.Get(17).Visible = False
        Me.spr_Hy_Sheet1.Columns.Get(17).Width = 83.0!
        Me.spr_Hy_Sheet1.Columns.Get(18).Label = "혈명"
        Me.spr_Hy_Sheet1.Columns.Get(18).Width = 83.0!
        Me.spr_Hy_Sheet1.Columns.Get(19).Label = "코드"
        Me.spr_Hy_Sheet1.Columns.Get(19).Visible = False
        Me.spr_Hy_Sheet1.Columns.Get(19).Width = 83.0!
        Me.spr_Hy_Sheet1.Columns.Get(20).Label = "혈명"
        Me.spr_Hy_Sheet1.Columns.Get(20).Width = 83.0!
        Me.spr_Hy_Sheet1.Columns.Get(21).Label = "코드"
        Me.spr_Hy_Sheet1.Columns.Get(21).Visible = False
        Me.spr_Hy_Sheet1.Columns.Get(21).Width = 83.0!
        Me.spr_Hy_Sheet1.Columns.Get(22).Label = "혈명"
        Me.spr_Hy_Sheet1.Columns.Get(22).Width = 83.0!
        Me.spr_Hy_Sheet1.Columns.Get(23).Label = "코드"
        Me.spr_Hy_Sheet1.Columns.Get(23).Visible = False
        Me.spr_Hy_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_Hy_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_Hy_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.spr_Hy_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.spr_Hy_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_Hy_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_Hy_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.spr_Hy_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.spr_Hy_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.spr_Hy_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr_Hy_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_Hy_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_Hy_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.spr_Hy_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.spr_Hy_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_Hy_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_Hy_Sheet1.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_Hy_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.spr_Hy_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'frmHyulList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1051, 544)
        Me.Controls.Add(Me.spr_Hy)
        Me.Controls.Add(Me.PanelEx1)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(1021, 583)
        Me.Name = "frmHyulList"
        Me.Text = "혈명조회"
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        CType(Me.spr_Hy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_Hy_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents btn_exit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_Add As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txt_Seek As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents com_Part As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents chk_All As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents spr_Hy As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr_Hy_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
End Class
