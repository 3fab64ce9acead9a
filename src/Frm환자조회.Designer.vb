<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm환자조회
    Inherits DevExpress.XtraEditors.XtraForm

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm환자조회))
        Dim NamedStyle1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Style1")
        Dim NamedStyle2 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnHeaderEnhanced")
        Dim EnhancedColumnHeaderRenderer1 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim NamedStyle3 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("FilterBarEnhanced")
        Dim FilterBarCellType1 As FarPoint.Win.Spread.CellType.FilterBarCellType = New FarPoint.Win.Spread.CellType.FilterBarCellType()
        Dim NamedStyle4 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnFooterEnhanced")
        Dim EnhancedColumnHeaderRenderer2 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim NamedStyle5 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderEnhanced")
        Dim EnhancedRowHeaderRenderer1 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim NamedStyle6 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerEnhanced")
        Dim EnhancedCornerRenderer1 As FarPoint.Win.Spread.CellType.EnhancedCornerRenderer = New FarPoint.Win.Spread.CellType.EnhancedCornerRenderer()
        Dim NamedStyle7 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaDefault")
        Dim GeneralCellType1 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.cmbSearch = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtSearch = New DevExpress.XtraEditors.TextEdit()
        Me.lblInfo = New DevExpress.XtraEditors.LabelControl()
        Me.btnExit = New DevExpress.XtraEditors.SimpleButton()
        Me.sprWj = New FarPoint.Win.Spread.FpSpread()
        Me.sprWj_Sheet1 = New FarPoint.Win.Spread.SheetView()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.cmbSearch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSearch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprWj, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprWj_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StackPanel1
        '
        Me.StackPanel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.StackPanel1.Controls.Add(Me.LabelControl2)
        Me.StackPanel1.Controls.Add(Me.StackPanel2)
        Me.StackPanel1.Controls.Add(Me.btnExit)
        Me.StackPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.StackPanel1.Location = New System.Drawing.Point(0, 0)
        Me.StackPanel1.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.StackPanel1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Size = New System.Drawing.Size(1137, 38)
        Me.StackPanel1.TabIndex = 1
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("맑은 고딕", 13.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl2.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.LabelControl2.ImageOptions.Image = CType(resources.GetObject("LabelControl2.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl2.Location = New System.Drawing.Point(3, 1)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(145, 36)
        Me.LabelControl2.TabIndex = 1
        Me.LabelControl2.Text = "인적사항조회"
        '
        'StackPanel2
        '
        Me.StackPanel2.Controls.Add(Me.cmbSearch)
        Me.StackPanel2.Controls.Add(Me.txtSearch)
        Me.StackPanel2.Controls.Add(Me.lblInfo)
        Me.StackPanel2.Location = New System.Drawing.Point(154, 2)
        Me.StackPanel2.Name = "StackPanel2"
        Me.StackPanel2.Padding = New System.Windows.Forms.Padding(30, 0, 0, 0)
        Me.StackPanel2.Size = New System.Drawing.Size(888, 34)
        Me.StackPanel1.SetStretched(Me.StackPanel2, True)
        Me.StackPanel2.TabIndex = 2
        '
        'cmbSearch
        '
        Me.cmbSearch.Location = New System.Drawing.Point(33, 5)
        Me.cmbSearch.Name = "cmbSearch"
        Me.cmbSearch.Properties.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cmbSearch.Properties.Appearance.Options.UseFont = True
        Me.cmbSearch.Properties.AppearanceDropDown.Font = New System.Drawing.Font("맑은 고딕", 10.0!)
        Me.cmbSearch.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSearch.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSearch.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbSearch.Size = New System.Drawing.Size(120, 24)
        Me.cmbSearch.TabIndex = 0
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(159, 5)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Properties.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.txtSearch.Properties.Appearance.Options.UseFont = True
        Me.txtSearch.Size = New System.Drawing.Size(163, 24)
        Me.txtSearch.TabIndex = 1
        '
        'lblInfo
        '
        Me.lblInfo.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblInfo.Appearance.Options.UseFont = True
        Me.lblInfo.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblInfo.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.RightCenter
        Me.lblInfo.ImageOptions.Image = CType(resources.GetObject("lblInfo.ImageOptions.Image"), System.Drawing.Image)
        Me.lblInfo.Location = New System.Drawing.Point(328, 7)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(103, 20)
        Me.lblInfo.TabIndex = 2
        Me.lblInfo.Text = "LabelControl1"
        '
        'btnExit
        '
        Me.btnExit.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.btnExit.Appearance.Options.UseFont = True
        Me.btnExit.ImageOptions.Image = CType(resources.GetObject("btnExit.ImageOptions.Image"), System.Drawing.Image)
        Me.btnExit.Location = New System.Drawing.Point(1048, 2)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(86, 34)
        Me.btnExit.TabIndex = 2
        Me.btnExit.Text = "종료"
        '
        'sprWj
        '
        Me.sprWj.AccessibleDescription = "sprWj, Sheet1, Row 0, Column 0"
        Me.sprWj.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprWj.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprWj.Location = New System.Drawing.Point(0, 38)
        Me.sprWj.Name = "sprWj"
        NamedStyle1.BackColor = System.Drawing.Color.Empty
        NamedStyle1.ForeColor = System.Drawing.Color.Black
        NamedStyle1.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle1.Locked = False
        NamedStyle1.NoteStyle = FarPoint.Win.Spread.NoteStyle.PopupNote
        NamedStyle1.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle2.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedColumnHeaderRenderer1.BackColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer1.BackColor2 = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer1.DarkColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer1.Font = Nothing
        EnhancedColumnHeaderRenderer1.ForeColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer1.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        EnhancedColumnHeaderRenderer1.LightColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer1.Name = Nothing
        EnhancedColumnHeaderRenderer1.TextRotationAngle = 0.0R
        EnhancedColumnHeaderRenderer1.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        NamedStyle2.Renderer = EnhancedColumnHeaderRenderer1
        NamedStyle2.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        FilterBarCellType1.FormatString = ""
        NamedStyle3.CellType = FilterBarCellType1
        NamedStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle3.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle3.Renderer = FilterBarCellType1
        NamedStyle3.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle4.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedColumnHeaderRenderer2.BackColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer2.BackColor2 = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer2.DarkColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer2.Font = Nothing
        EnhancedColumnHeaderRenderer2.ForeColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer2.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        EnhancedColumnHeaderRenderer2.LightColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer2.Name = Nothing
        EnhancedColumnHeaderRenderer2.TextRotationAngle = 0.0R
        EnhancedColumnHeaderRenderer2.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        NamedStyle4.Renderer = EnhancedColumnHeaderRenderer2
        NamedStyle4.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        NamedStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle5.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedRowHeaderRenderer1.BackColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer1.BackColor2 = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer1.DarkColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer1.Font = Nothing
        EnhancedRowHeaderRenderer1.ForeColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer1.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        EnhancedRowHeaderRenderer1.LightColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer1.Name = Nothing
        EnhancedRowHeaderRenderer1.TextRotationAngle = 0.0R
        EnhancedRowHeaderRenderer1.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        NamedStyle5.Renderer = EnhancedRowHeaderRenderer1
        NamedStyle5.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle6.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle6.Renderer = EnhancedCornerRenderer1
        NamedStyle6.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle7.BackColor = System.Drawing.SystemColors.Window
        NamedStyle7.CellType = GeneralCellType1
        NamedStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        NamedStyle7.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle7.Renderer = GeneralCellType1
        NamedStyle7.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprWj.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprWj_Sheet1})
        Me.sprWj.Size = New System.Drawing.Size(1137, 512)
        Me.sprWj.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprWj.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle1, NamedStyle2, NamedStyle3, NamedStyle4, NamedStyle5, NamedStyle6, NamedStyle7})
        Me.sprWj.TabIndex = 323
        Me.sprWj.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating
        '
        'sprWj_Sheet1
        '
        Me.sprWj_Sheet1.Reset()
        Me.sprWj_Sheet1.SheetName = "Sheet1"
        Me.sprWj_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprWj_Sheet1.ColumnCount = 15
        Me.sprWj_Sheet1.RowCount = 1
        Me.sprWj_Sheet1.RowHeader.ColumnCount = 0
        Me.sprWj_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprWj_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprWj_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprWj_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprWj_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprWj_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprWj_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprWj_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprWj_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprWj_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprWj_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprWj_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprWj_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprWj_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprWj_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprWj_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "차트번호"
        Me.sprWj_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "유형"
        Me.sprWj_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "수진자명"
        Me.sprWj_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "피보성명"
        Me.sprWj_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "생년월일"
        Me.sprWj_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "성"
        Me.sprWj_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "나이"
        Me.sprWj_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "전화번호"
        Me.sprWj_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "휴대폰번호"
        Me.sprWj_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "최초내원일"
        Me.sprWj_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "최종내원일"
        Me.sprWj_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "종별"
        Me.sprWj_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "진"
        Me.sprWj_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "기타"
        Me.sprWj_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "주소"
        Me.sprWj_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprWj_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprWj_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprWj_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprWj_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprWj_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprWj_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprWj_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprWj_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprWj_Sheet1.Columns.Get(0).Label = "차트번호"
        Me.sprWj_Sheet1.Columns.Get(0).Tag = "차트번호"
        Me.sprWj_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprWj_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprWj_Sheet1.Columns.Get(1).Label = "유형"
        Me.sprWj_Sheet1.Columns.Get(1).Tag = "유형"
        Me.sprWj_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprWj_Sheet1.Columns.Get(1).Width = 35.0!
        Me.sprWj_Sheet1.Columns.Get(2).Label = "수진자명"
        Me.sprWj_Sheet1.Columns.Get(2).Tag = "수진자명"
        Me.sprWj_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprWj_Sheet1.Columns.Get(2).Width = 65.0!
        Me.sprWj_Sheet1.Columns.Get(3).Label = "피보성명"
        Me.sprWj_Sheet1.Columns.Get(3).Tag = "피보성명"
        Me.sprWj_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprWj_Sheet1.Columns.Get(3).Width = 65.0!
        Me.sprWj_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprWj_Sheet1.Columns.Get(4).Label = "생년월일"
        Me.sprWj_Sheet1.Columns.Get(4).Tag = "생년월일"
        Me.sprWj_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprWj_Sheet1.Columns.Get(4).Width = 75.0!
        Me.sprWj_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprWj_Sheet1.Columns.Get(5).Label = "성"
        Me.sprWj_Sheet1.Columns.Get(5).Tag = "성"
        Me.sprWj_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprWj_Sheet1.Columns.Get(5).Width = 24.0!
        Me.sprWj_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprWj_Sheet1.Columns.Get(6).Label = "나이"
        Me.sprWj_Sheet1.Columns.Get(6).Tag = "나이"
        Me.sprWj_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprWj_Sheet1.Columns.Get(6).Width = 37.0!
        Me.sprWj_Sheet1.Columns.Get(7).Label = "전화번호"
        Me.sprWj_Sheet1.Columns.Get(7).Tag = "전화번호"
        Me.sprWj_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprWj_Sheet1.Columns.Get(7).Width = 95.0!
        Me.sprWj_Sheet1.Columns.Get(8).Label = "휴대폰번호"
        Me.sprWj_Sheet1.Columns.Get(8).Tag = "휴대폰번호"
        Me.sprWj_Sheet1.Columns.Get(8).Width = 114.0!
        Me.sprWj_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprWj_Sheet1.Columns.Get(9).Label = "최초내원일"
        Me.sprWj_Sheet1.Columns.Get(9).Tag = "최초내원일"
        Me.sprWj_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprWj_Sheet1.Columns.Get(9).Width = 75.0!
        Me.sprWj_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprWj_Sheet1.Columns.Get(10).Label = "최종내원일"
        Me.sprWj_Sheet1.Columns.Get(10).Tag = "최종내원일"
        Me.sprWj_Sheet1.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprWj_Sheet1.Columns.Get(10).Width = 75.0!
        Me.sprWj_Sheet1.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprWj_Sheet1.Columns.Get(11).Label = "종별"
        Me.sprWj_Sheet1.Columns.Get(11).Tag = "종별"
        Me.sprWj_Sheet1.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprWj_Sheet1.Columns.Get(11).Width = 35.0!
        Me.sprWj_Sheet1.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprWj_Sheet1.Columns.Get(12).Label = "진"
        Me.sprWj_Sheet1.Columns.Get(12).Tag = "진"
        Me.sprWj_Sheet1.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprWj_Sheet1.Columns.Get(12).Width = 20.0!
        Me.sprWj_Sheet1.Columns.Get(13).Label = "기타"
        Me.sprWj_Sheet1.Columns.Get(13).Tag = "기타"
        Me.sprWj_Sheet1.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprWj_Sheet1.Columns.Get(13).Width = 75.0!
        Me.sprWj_Sheet1.Columns.Get(14).Label = "주소"
        Me.sprWj_Sheet1.Columns.Get(14).Tag = "주소"
        Me.sprWj_Sheet1.Columns.Get(14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprWj_Sheet1.Columns.Get(14).Width = 270.0!
        Me.sprWj_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprWj_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprWj_Sheet1.DefaultStyle.Locked = False
        Me.sprWj_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprWj_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprWj_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprWj_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprWj_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprWj_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprWj_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprWj_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprWj_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.sprWj_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.sprWj_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprWj_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprWj_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprWj_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprWj_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprWj_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprWj_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.ExtendedSelect
        Me.sprWj_Sheet1.Protect = True
        Me.sprWj_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprWj_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprWj_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprWj_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprWj_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprWj_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprWj_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprWj_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprWj_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprWj_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprWj_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.MultiRange
        Me.sprWj_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.sprWj_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprWj_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprWj_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprWj_Sheet1.SheetCornerStyle.Locked = False
        Me.sprWj_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprWj_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprWj_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprWj_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Frm환자조회
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1137, 550)
        Me.Controls.Add(Me.sprWj)
        Me.Controls.Add(Me.StackPanel1)
        Me.DoubleBuffered = True
        Me.IconOptions.Image = CType(resources.GetObject("Frm환자조회.IconOptions.Image"), System.Drawing.Image)
        Me.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Name = "Frm환자조회"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "인적사항조회"
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        Me.StackPanel1.PerformLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        Me.StackPanel2.PerformLayout()
        CType(Me.cmbSearch.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSearch.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprWj, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprWj_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DirectXFormContainerControl1 As DevExpress.XtraEditors.DirectXFormContainerControl
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents cmbSearch As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtSearch As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblInfo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnExit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sprWj As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprWj_Sheet1 As FarPoint.Win.Spread.SheetView
End Class
