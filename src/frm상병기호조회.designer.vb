<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm상병기호조회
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm상병기호조회))
        Dim FlatFocusIndicatorRenderer2 As FarPoint.Win.Spread.FlatFocusIndicatorRenderer = New FarPoint.Win.Spread.FlatFocusIndicatorRenderer()
        Dim FlatScrollBarRenderer1 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer2 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim FlatFocusIndicatorRenderer1 As FarPoint.Win.Spread.FlatFocusIndicatorRenderer = New FarPoint.Win.Spread.FlatFocusIndicatorRenderer()
        Dim FlatScrollBarRenderer3 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer4 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.lblGubun = New System.Windows.Forms.Label()
        Me.txtCode = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtMyung = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtKwamok = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.sprSk = New FarPoint.Win.Spread.FpSpread()
        Me.sprSk_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlMulti = New DevComponents.DotNetBar.PanelEx()
        Me.sprSub = New FarPoint.Win.Spread.FpSpread()
        Me.sprSub_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnExit = New DevComponents.DotNetBar.ButtonX()
        Me.btnOk = New DevComponents.DotNetBar.ButtonX()
        Me.btnAdd = New DevComponents.DotNetBar.ButtonX()
        Me.PanelEx1.SuspendLayout()
        CType(Me.sprSk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSk_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMulti.SuspendLayout()
        CType(Me.sprSub, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSub_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblGubun
        '
        Me.lblGubun.AutoSize = True
        Me.lblGubun.Location = New System.Drawing.Point(58, 30)
        Me.lblGubun.Name = "lblGubun"
        Me.lblGubun.Size = New System.Drawing.Size(33, 13)
        Me.lblGubun.TabIndex = 1
        Me.lblGubun.Text = "구분"
        Me.lblGubun.Visible = False
        '
        'txtCode
        '
        '
        '
        '
        Me.txtCode.Border.Class = "TextBoxBorder"
        Me.txtCode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCode.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txtCode.Location = New System.Drawing.Point(3, 36)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.PreventEnterBeep = True
        Me.txtCode.Size = New System.Drawing.Size(55, 22)
        Me.txtCode.TabIndex = 272
        Me.txtCode.Visible = False
        Me.txtCode.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.AlwaysVisible
        Me.txtCode.WatermarkText = "코드"
        '
        'txtMyung
        '
        '
        '
        '
        Me.txtMyung.Border.Class = "TextBoxBorder"
        Me.txtMyung.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtMyung.Location = New System.Drawing.Point(61, 36)
        Me.txtMyung.Name = "txtMyung"
        Me.txtMyung.PreventEnterBeep = True
        Me.txtMyung.Size = New System.Drawing.Size(310, 22)
        Me.txtMyung.TabIndex = 273
        Me.txtMyung.Visible = False
        Me.txtMyung.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.AlwaysVisible
        Me.txtMyung.WatermarkText = "상병명칭"
        '
        'txtKwamok
        '
        '
        '
        '
        Me.txtKwamok.Border.Class = "TextBoxBorder"
        Me.txtKwamok.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtKwamok.Location = New System.Drawing.Point(377, 36)
        Me.txtKwamok.Name = "txtKwamok"
        Me.txtKwamok.PreventEnterBeep = True
        Me.txtKwamok.Size = New System.Drawing.Size(60, 22)
        Me.txtKwamok.TabIndex = 274
        Me.txtKwamok.Visible = False
        Me.txtKwamok.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.AlwaysVisible
        Me.txtKwamok.WatermarkText = "과목"
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.PanelEx1.Controls.Add(Me.lblGubun)
        Me.PanelEx1.Controls.Add(Me.txtKwamok)
        Me.PanelEx1.Controls.Add(Me.txtMyung)
        Me.PanelEx1.Controls.Add(Me.txtCode)
        Me.PanelEx1.Controls.Add(Me.sprSk)
        Me.PanelEx1.Controls.Add(Me.pnlMulti)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(781, 251)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 275
        Me.PanelEx1.Text = "PanelEx1"
        '
        'sprSk
        '
        Me.sprSk.AccessibleDescription = "sprSk, Sheet1, Row 0, Column 0, "
        Me.sprSk.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprSk.FocusRenderer = FlatFocusIndicatorRenderer2
        Me.sprSk.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprSk.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprSk.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprSk.HorizontalScrollBar.Renderer = FlatScrollBarRenderer1
        Me.sprSk.HorizontalScrollBar.TabIndex = 37
        Me.sprSk.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSk.Location = New System.Drawing.Point(0, 0)
        Me.sprSk.Name = "sprSk"
        Me.sprSk.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSk_Sheet1})
        Me.sprSk.Size = New System.Drawing.Size(468, 251)
        Me.sprSk.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprSk.TabIndex = 283
        Me.sprSk.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprSk.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprSk.VerticalScrollBar.Renderer = FlatScrollBarRenderer2
        Me.sprSk.VerticalScrollBar.TabIndex = 38
        '
        'sprSk_Sheet1
        '
        Me.sprSk_Sheet1.Reset()
        Me.sprSk_Sheet1.SheetName = "Sheet1"
        Me.sprSk_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSk_Sheet1.ColumnCount = 4
        Me.sprSk_Sheet1.RowCount = 1
        Me.sprSk_Sheet1.RowHeader.ColumnCount = 0
        Me.sprSk_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSk_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSk_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprSk_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSk_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSk_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSk_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprSk_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSk_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "C"
        Me.sprSk_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "코드"
        Me.sprSk_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "상병명칭"
        Me.sprSk_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "과목"
        Me.sprSk_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSk_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSk_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprSk_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        CheckBoxCellType1.Picture.[False] = CType(resources.GetObject("resource.False"), System.Drawing.Image)
        CheckBoxCellType1.Picture.FalseDisabled = CType(resources.GetObject("resource.FalseDisabled"), System.Drawing.Image)
        CheckBoxCellType1.Picture.FalsePressed = CType(resources.GetObject("resource.FalsePressed"), System.Drawing.Image)
        CheckBoxCellType1.Picture.[True] = CType(resources.GetObject("resource.True"), System.Drawing.Image)
        CheckBoxCellType1.Picture.TrueDisabled = CType(resources.GetObject("resource.TrueDisabled"), System.Drawing.Image)
        CheckBoxCellType1.Picture.TruePressed = CType(resources.GetObject("resource.TruePressed"), System.Drawing.Image)
        Me.sprSk_Sheet1.Columns.Get(0).CellType = CheckBoxCellType1
        Me.sprSk_Sheet1.Columns.Get(0).Label = "C"
        Me.sprSk_Sheet1.Columns.Get(0).Tag = "C"
        Me.sprSk_Sheet1.Columns.Get(0).Width = 20.0!
        Me.sprSk_Sheet1.Columns.Get(1).Label = "코드"
        Me.sprSk_Sheet1.Columns.Get(1).Locked = True
        Me.sprSk_Sheet1.Columns.Get(1).Tag = "코드"
        Me.sprSk_Sheet1.Columns.Get(2).Label = "상병명칭"
        Me.sprSk_Sheet1.Columns.Get(2).Locked = True
        Me.sprSk_Sheet1.Columns.Get(2).Tag = "상병명칭"
        Me.sprSk_Sheet1.Columns.Get(2).Width = 330.0!
        Me.sprSk_Sheet1.Columns.Get(3).Label = "과목"
        Me.sprSk_Sheet1.Columns.Get(3).Locked = True
        Me.sprSk_Sheet1.Columns.Get(3).Tag = "과목"
        Me.sprSk_Sheet1.Columns.Get(3).Width = 36.0!
        Me.sprSk_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSk_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSk_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprSk_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSk_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSk_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSk_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprSk_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSk_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprSk_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSk_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSk_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprSk_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSk_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSk_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSk_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprSk_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSk_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'pnlMulti
        '
        Me.pnlMulti.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlMulti.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.pnlMulti.Controls.Add(Me.btnAdd)
        Me.pnlMulti.Controls.Add(Me.sprSub)
        Me.pnlMulti.Controls.Add(Me.btnExit)
        Me.pnlMulti.Controls.Add(Me.btnOk)
        Me.pnlMulti.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlMulti.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlMulti.Location = New System.Drawing.Point(468, 0)
        Me.pnlMulti.Name = "pnlMulti"
        Me.pnlMulti.Size = New System.Drawing.Size(313, 251)
        Me.pnlMulti.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlMulti.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnlMulti.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnlMulti.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pnlMulti.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlMulti.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlMulti.Style.GradientAngle = 90
        Me.pnlMulti.TabIndex = 282
        '
        'sprSub
        '
        Me.sprSub.AccessibleDescription = "FpSpread1, Sheet1, Row 0, Column 0, "
        Me.sprSub.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sprSub.FocusRenderer = FlatFocusIndicatorRenderer1
        Me.sprSub.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprSub.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer3.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        FlatScrollBarRenderer3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FlatScrollBarRenderer3.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.sprSub.HorizontalScrollBar.Renderer = FlatScrollBarRenderer3
        Me.sprSub.HorizontalScrollBar.TabIndex = 16
        Me.sprSub.Location = New System.Drawing.Point(3, 32)
        Me.sprSub.Name = "sprSub"
        Me.sprSub.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSub_Sheet1})
        Me.sprSub.Size = New System.Drawing.Size(307, 216)
        Me.sprSub.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016Colorful
        Me.sprSub.TabIndex = 2
        Me.sprSub.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprSub.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer4.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        FlatScrollBarRenderer4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FlatScrollBarRenderer4.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.sprSub.VerticalScrollBar.Renderer = FlatScrollBarRenderer4
        Me.sprSub.VerticalScrollBar.TabIndex = 17
        '
        'sprSub_Sheet1
        '
        Me.sprSub_Sheet1.Reset()
        Me.sprSub_Sheet1.SheetName = "Sheet1"
        Me.sprSub_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSub_Sheet1.ColumnCount = 2
        Me.sprSub_Sheet1.RowCount = 1
        Me.sprSub_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSub_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSub_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016Colorful"
        Me.sprSub_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSub_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSub_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSub_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016Colorful"
        Me.sprSub_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSub_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "코드"
        Me.sprSub_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "상병명칭"
        Me.sprSub_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSub_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSub_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016Colorful"
        Me.sprSub_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSub_Sheet1.Columns.Get(0).CellType = TextCellType2
        Me.sprSub_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSub_Sheet1.Columns.Get(0).Label = "코드"
        Me.sprSub_Sheet1.Columns.Get(0).Locked = True
        Me.sprSub_Sheet1.Columns.Get(0).Tag = "코드"
        Me.sprSub_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSub_Sheet1.Columns.Get(1).CellType = TextCellType1
        Me.sprSub_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSub_Sheet1.Columns.Get(1).Label = "상병명칭"
        Me.sprSub_Sheet1.Columns.Get(1).Locked = True
        Me.sprSub_Sheet1.Columns.Get(1).Tag = "상병명칭"
        Me.sprSub_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSub_Sheet1.Columns.Get(1).Width = 190.0!
        Me.sprSub_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSub_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSub_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016Colorful"
        Me.sprSub_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSub_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSub_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSub_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016Colorful"
        Me.sprSub_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSub_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprSub_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSub_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSub_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016Colorful"
        Me.sprSub_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSub_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSub_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSub_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016Colorful"
        Me.sprSub_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSub_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnExit
        '
        Me.btnExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnExit.Location = New System.Drawing.Point(248, 3)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(62, 27)
        Me.btnExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnExit.Symbol = ChrW(&HF00D)
        Me.btnExit.SymbolSize = 12.0!
        Me.btnExit.TabIndex = 1
        Me.btnExit.Text = "닫기"
        Me.btnExit.TextColor = System.Drawing.Color.Purple
        '
        'btnOk
        '
        Me.btnOk.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnOk.Location = New System.Drawing.Point(184, 3)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(62, 27)
        Me.btnOk.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnOk.Symbol = ChrW(&HF00C)
        Me.btnOk.SymbolSize = 12.0!
        Me.btnOk.TabIndex = 0
        Me.btnOk.Text = "확인"
        Me.btnOk.TextColor = System.Drawing.Color.Teal
        '
        'btnAdd
        '
        Me.btnAdd.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnAdd.Location = New System.Drawing.Point(3, 3)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(62, 27)
        Me.btnAdd.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnAdd.Symbol = ChrW(&HF01A)
        Me.btnAdd.SymbolSize = 12.0!
        Me.btnAdd.TabIndex = 3
        Me.btnAdd.Text = "추가"
        Me.btnAdd.TextColor = System.Drawing.Color.DarkSlateGray
        '
        'frm상병기호조회
        '
        Me.ClientSize = New System.Drawing.Size(781, 251)
        Me.Controls.Add(Me.PanelEx1)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(2500, 1500)
        Me.Name = "frm상병기호조회"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "상병기호조회"
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        CType(Me.sprSk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSk_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMulti.ResumeLayout(False)
        CType(Me.sprSub, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSub_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblGubun As System.Windows.Forms.Label
    Friend WithEvents txtCode As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtMyung As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtKwamok As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents sprSk As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSk_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents pnlMulti As DevComponents.DotNetBar.PanelEx
    Friend WithEvents sprSub As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSub_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnOk As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnAdd As DevComponents.DotNetBar.ButtonX
End Class
