<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm인적사항조회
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
        Dim EnhancedColumnHeaderRenderer1 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim EnhancedColumnHeaderRenderer2 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim EnhancedRowHeaderRenderer1 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedColumnHeaderRenderer3 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim EnhancedColumnHeaderRenderer4 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim EnhancedRowHeaderRenderer2 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedColumnHeaderRenderer5 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim EnhancedColumnHeaderRenderer6 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim EnhancedRowHeaderRenderer3 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedColumnHeaderRenderer7 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim EnhancedColumnHeaderRenderer8 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim EnhancedRowHeaderRenderer4 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedColumnHeaderRenderer9 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim EnhancedColumnHeaderRenderer10 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim EnhancedRowHeaderRenderer5 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedColumnHeaderRenderer11 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim EnhancedColumnHeaderRenderer12 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim EnhancedRowHeaderRenderer6 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedColumnHeaderRenderer13 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim EnhancedColumnHeaderRenderer14 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim EnhancedRowHeaderRenderer7 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedScrollBarRenderer1 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim NamedStyle1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Style1")
        Dim NamedStyle2 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnHeaderEnhanced")
        Dim EnhancedColumnHeaderRenderer15 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim NamedStyle3 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("FilterBarEnhanced")
        Dim FilterBarCellType1 As FarPoint.Win.Spread.CellType.FilterBarCellType = New FarPoint.Win.Spread.CellType.FilterBarCellType()
        Dim NamedStyle4 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnFooterEnhanced")
        Dim EnhancedColumnHeaderRenderer16 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim NamedStyle5 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderEnhanced")
        Dim EnhancedRowHeaderRenderer8 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim NamedStyle6 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerEnhanced")
        Dim EnhancedCornerRenderer1 As FarPoint.Win.Spread.CellType.EnhancedCornerRenderer = New FarPoint.Win.Spread.CellType.EnhancedCornerRenderer()
        Dim NamedStyle7 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaDefault")
        Dim GeneralCellType1 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim CustomSkin1 As FarPoint.Win.Spread.SpreadSkin = New FarPoint.Win.Spread.SpreadSkin()
        Dim NamedStyle8 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnFooterEnhanced")
        Dim EnhancedColumnHeaderRenderer17 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim NamedStyle9 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnHeaderEnhanced")
        Dim EnhancedColumnHeaderRenderer18 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim NamedStyle10 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerEnhanced")
        Dim EnhancedCornerRenderer2 As FarPoint.Win.Spread.CellType.EnhancedCornerRenderer = New FarPoint.Win.Spread.CellType.EnhancedCornerRenderer()
        Dim NamedStyle11 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaDefault")
        Dim GeneralCellType2 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim NamedStyle12 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("FilterBarEnhanced")
        Dim FilterBarCellType2 As FarPoint.Win.Spread.CellType.FilterBarCellType = New FarPoint.Win.Spread.CellType.FilterBarCellType()
        Dim NamedStyle13 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderEnhanced")
        Dim EnhancedRowHeaderRenderer9 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedInterfaceRenderer1 As FarPoint.Win.Spread.EnhancedInterfaceRenderer = New FarPoint.Win.Spread.EnhancedInterfaceRenderer()
        Dim EnhancedScrollBarRenderer2 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim StatusBarSkin1 As FarPoint.Win.Spread.StatusBarSkin = New FarPoint.Win.Spread.StatusBarSkin()
        Dim EnhancedScrollBarRenderer3 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm인적사항조회))
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.lblSearchGubun = New DevComponents.DotNetBar.LabelX()
        Me.txtSeek = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.cmbChoice = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.cmdExit = New DevComponents.DotNetBar.ButtonX()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.sprWj = New FarPoint.Win.Spread.FpSpread()
        Me.sprWj_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.PanelEx1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.sprWj, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprWj_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'EnhancedColumnHeaderRenderer1
        '
        EnhancedColumnHeaderRenderer1.Name = "EnhancedColumnHeaderRenderer1"
        EnhancedColumnHeaderRenderer1.PictureZoomEffect = False
        EnhancedColumnHeaderRenderer1.TextRotationAngle = 0R
        EnhancedColumnHeaderRenderer1.ZoomFactor = 1.0!
        '
        'EnhancedColumnHeaderRenderer2
        '
        EnhancedColumnHeaderRenderer2.Name = "EnhancedColumnHeaderRenderer2"
        EnhancedColumnHeaderRenderer2.PictureZoomEffect = False
        EnhancedColumnHeaderRenderer2.TextRotationAngle = 0R
        EnhancedColumnHeaderRenderer2.ZoomFactor = 1.0!
        '
        'EnhancedRowHeaderRenderer1
        '
        EnhancedRowHeaderRenderer1.Name = "EnhancedRowHeaderRenderer1"
        EnhancedRowHeaderRenderer1.PictureZoomEffect = False
        EnhancedRowHeaderRenderer1.TextRotationAngle = 0R
        EnhancedRowHeaderRenderer1.ZoomFactor = 1.0!
        '
        'EnhancedColumnHeaderRenderer3
        '
        EnhancedColumnHeaderRenderer3.BackColor = System.Drawing.SystemColors.Control
        EnhancedColumnHeaderRenderer3.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        EnhancedColumnHeaderRenderer3.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedColumnHeaderRenderer3.Name = "EnhancedColumnHeaderRenderer3"
        EnhancedColumnHeaderRenderer3.PictureZoomEffect = False
        EnhancedColumnHeaderRenderer3.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedColumnHeaderRenderer3.TextRotationAngle = 0R
        EnhancedColumnHeaderRenderer3.ZoomFactor = 1.0!
        '
        'EnhancedColumnHeaderRenderer4
        '
        EnhancedColumnHeaderRenderer4.BackColor = System.Drawing.SystemColors.Control
        EnhancedColumnHeaderRenderer4.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        EnhancedColumnHeaderRenderer4.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedColumnHeaderRenderer4.Name = "EnhancedColumnHeaderRenderer4"
        EnhancedColumnHeaderRenderer4.PictureZoomEffect = False
        EnhancedColumnHeaderRenderer4.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedColumnHeaderRenderer4.TextRotationAngle = 0R
        EnhancedColumnHeaderRenderer4.ZoomFactor = 1.0!
        '
        'EnhancedRowHeaderRenderer2
        '
        EnhancedRowHeaderRenderer2.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer2.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        EnhancedRowHeaderRenderer2.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer2.Name = "EnhancedRowHeaderRenderer2"
        EnhancedRowHeaderRenderer2.PictureZoomEffect = False
        EnhancedRowHeaderRenderer2.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer2.TextRotationAngle = 0R
        EnhancedRowHeaderRenderer2.ZoomFactor = 1.0!
        '
        'EnhancedColumnHeaderRenderer5
        '
        EnhancedColumnHeaderRenderer5.Name = "EnhancedColumnHeaderRenderer5"
        EnhancedColumnHeaderRenderer5.PictureZoomEffect = False
        EnhancedColumnHeaderRenderer5.TextRotationAngle = 0R
        EnhancedColumnHeaderRenderer5.ZoomFactor = 1.0!
        '
        'EnhancedColumnHeaderRenderer6
        '
        EnhancedColumnHeaderRenderer6.Name = "EnhancedColumnHeaderRenderer6"
        EnhancedColumnHeaderRenderer6.PictureZoomEffect = False
        EnhancedColumnHeaderRenderer6.TextRotationAngle = 0R
        EnhancedColumnHeaderRenderer6.ZoomFactor = 1.0!
        '
        'EnhancedRowHeaderRenderer3
        '
        EnhancedRowHeaderRenderer3.Name = "EnhancedRowHeaderRenderer3"
        EnhancedRowHeaderRenderer3.PictureZoomEffect = False
        EnhancedRowHeaderRenderer3.TextRotationAngle = 0R
        EnhancedRowHeaderRenderer3.ZoomFactor = 1.0!
        '
        'EnhancedColumnHeaderRenderer7
        '
        EnhancedColumnHeaderRenderer7.BackColor = System.Drawing.SystemColors.Control
        EnhancedColumnHeaderRenderer7.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        EnhancedColumnHeaderRenderer7.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedColumnHeaderRenderer7.Name = "EnhancedColumnHeaderRenderer7"
        EnhancedColumnHeaderRenderer7.PictureZoomEffect = False
        EnhancedColumnHeaderRenderer7.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedColumnHeaderRenderer7.TextRotationAngle = 0R
        EnhancedColumnHeaderRenderer7.ZoomFactor = 1.0!
        '
        'EnhancedColumnHeaderRenderer8
        '
        EnhancedColumnHeaderRenderer8.BackColor = System.Drawing.SystemColors.Control
        EnhancedColumnHeaderRenderer8.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        EnhancedColumnHeaderRenderer8.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedColumnHeaderRenderer8.Name = "EnhancedColumnHeaderRenderer8"
        EnhancedColumnHeaderRenderer8.PictureZoomEffect = False
        EnhancedColumnHeaderRenderer8.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedColumnHeaderRenderer8.TextRotationAngle = 0R
        EnhancedColumnHeaderRenderer8.ZoomFactor = 1.0!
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
        'EnhancedColumnHeaderRenderer9
        '
        EnhancedColumnHeaderRenderer9.Name = "EnhancedColumnHeaderRenderer9"
        EnhancedColumnHeaderRenderer9.PictureZoomEffect = False
        EnhancedColumnHeaderRenderer9.TextRotationAngle = 0R
        EnhancedColumnHeaderRenderer9.ZoomFactor = 1.0!
        '
        'EnhancedColumnHeaderRenderer10
        '
        EnhancedColumnHeaderRenderer10.Name = "EnhancedColumnHeaderRenderer10"
        EnhancedColumnHeaderRenderer10.PictureZoomEffect = False
        EnhancedColumnHeaderRenderer10.TextRotationAngle = 0R
        EnhancedColumnHeaderRenderer10.ZoomFactor = 1.0!
        '
        'EnhancedRowHeaderRenderer5
        '
        EnhancedRowHeaderRenderer5.Name = "EnhancedRowHeaderRenderer5"
        EnhancedRowHeaderRenderer5.PictureZoomEffect = False
        EnhancedRowHeaderRenderer5.TextRotationAngle = 0R
        EnhancedRowHeaderRenderer5.ZoomFactor = 1.0!
        '
        'EnhancedColumnHeaderRenderer11
        '
        EnhancedColumnHeaderRenderer11.BackColor = System.Drawing.SystemColors.Control
        EnhancedColumnHeaderRenderer11.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        EnhancedColumnHeaderRenderer11.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedColumnHeaderRenderer11.Name = "EnhancedColumnHeaderRenderer11"
        EnhancedColumnHeaderRenderer11.PictureZoomEffect = False
        EnhancedColumnHeaderRenderer11.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedColumnHeaderRenderer11.TextRotationAngle = 0R
        EnhancedColumnHeaderRenderer11.ZoomFactor = 1.0!
        '
        'EnhancedColumnHeaderRenderer12
        '
        EnhancedColumnHeaderRenderer12.BackColor = System.Drawing.SystemColors.Control
        EnhancedColumnHeaderRenderer12.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        EnhancedColumnHeaderRenderer12.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedColumnHeaderRenderer12.Name = "EnhancedColumnHeaderRenderer12"
        EnhancedColumnHeaderRenderer12.PictureZoomEffect = False
        EnhancedColumnHeaderRenderer12.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedColumnHeaderRenderer12.TextRotationAngle = 0R
        EnhancedColumnHeaderRenderer12.ZoomFactor = 1.0!
        '
        'EnhancedRowHeaderRenderer6
        '
        EnhancedRowHeaderRenderer6.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer6.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        EnhancedRowHeaderRenderer6.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer6.Name = "EnhancedRowHeaderRenderer6"
        EnhancedRowHeaderRenderer6.PictureZoomEffect = False
        EnhancedRowHeaderRenderer6.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer6.TextRotationAngle = 0R
        EnhancedRowHeaderRenderer6.ZoomFactor = 1.0!
        '
        'EnhancedColumnHeaderRenderer13
        '
        EnhancedColumnHeaderRenderer13.Name = "EnhancedColumnHeaderRenderer13"
        EnhancedColumnHeaderRenderer13.PictureZoomEffect = False
        EnhancedColumnHeaderRenderer13.TextRotationAngle = 0R
        EnhancedColumnHeaderRenderer13.ZoomFactor = 1.0!
        '
        'EnhancedColumnHeaderRenderer14
        '
        EnhancedColumnHeaderRenderer14.Name = "EnhancedColumnHeaderRenderer14"
        EnhancedColumnHeaderRenderer14.PictureZoomEffect = False
        EnhancedColumnHeaderRenderer14.TextRotationAngle = 0R
        EnhancedColumnHeaderRenderer14.ZoomFactor = 1.0!
        '
        'EnhancedRowHeaderRenderer7
        '
        EnhancedRowHeaderRenderer7.Name = "EnhancedRowHeaderRenderer7"
        EnhancedRowHeaderRenderer7.PictureZoomEffect = False
        EnhancedRowHeaderRenderer7.TextRotationAngle = 0R
        EnhancedRowHeaderRenderer7.ZoomFactor = 1.0!
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx1.Controls.Add(Me.lblSearchGubun)
        Me.PanelEx1.Controls.Add(Me.txtSeek)
        Me.PanelEx1.Controls.Add(Me.cmbChoice)
        Me.PanelEx1.Controls.Add(Me.cmdExit)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Font = New System.Drawing.Font("돋움", 12.0!, System.Drawing.FontStyle.Bold)
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(1077, 36)
        '
        '
        '
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 271
        Me.PanelEx1.Tag = "-a"
        Me.PanelEx1.Text = "인 적 사 항 조 회 ..."
        '
        'lblSearchGubun
        '
        Me.lblSearchGubun.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblSearchGubun.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblSearchGubun.Location = New System.Drawing.Point(531, 6)
        Me.lblSearchGubun.Name = "lblSearchGubun"
        Me.lblSearchGubun.Size = New System.Drawing.Size(92, 23)
        Me.lblSearchGubun.TabIndex = 3
        '
        'txtSeek
        '
        '
        '
        '
        Me.txtSeek.Border.Class = "TextBoxBorder"
        Me.txtSeek.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSeek.Font = New System.Drawing.Font("굴림", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtSeek.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtSeek.Location = New System.Drawing.Point(390, 6)
        Me.txtSeek.Name = "txtSeek"
        Me.txtSeek.PreventEnterBeep = True
        Me.txtSeek.Size = New System.Drawing.Size(135, 23)
        Me.txtSeek.TabIndex = 2
        Me.txtSeek.Tag = "-t-h"
        '
        'cmbChoice
        '
        Me.cmbChoice.DisplayMember = "Text"
        Me.cmbChoice.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbChoice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbChoice.Font = New System.Drawing.Font("굴림", 10.0!, System.Drawing.FontStyle.Bold)
        Me.cmbChoice.FormattingEnabled = True
        Me.cmbChoice.ItemHeight = 18
        Me.cmbChoice.Location = New System.Drawing.Point(268, 6)
        Me.cmbChoice.Name = "cmbChoice"
        Me.cmbChoice.Size = New System.Drawing.Size(116, 24)
        Me.cmbChoice.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmbChoice.TabIndex = 1
        Me.cmbChoice.Tag = "-t-h"
        '
        'cmdExit
        '
        Me.cmdExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExit.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdExit.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.cmdExit.Location = New System.Drawing.Point(1003, 3)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(67, 29)
        Me.cmdExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmdExit.Symbol = ""
        Me.cmdExit.SymbolColor = System.Drawing.Color.Red
        Me.cmdExit.SymbolSize = 15.0!
        Me.cmdExit.TabIndex = 0
        Me.cmdExit.Tag = "-t-h"
        Me.cmdExit.Text = "종료"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.sprWj)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 36)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1077, 352)
        Me.Panel1.TabIndex = 275
        '
        'sprWj
        '
        Me.sprWj.AccessibleDescription = ""
        Me.sprWj.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprWj.FocusRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer(2)
        Me.sprWj.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprWj.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprWj.HorizontalScrollBar.Name = ""
        Me.sprWj.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer1
        Me.sprWj.HorizontalScrollBar.TabIndex = 47
        Me.sprWj.Location = New System.Drawing.Point(0, 0)
        Me.sprWj.Name = "sprWj"
        NamedStyle1.ForeColor = System.Drawing.Color.Black
        NamedStyle1.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle1.Locked = False
        NamedStyle1.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle1.NoteStyle = FarPoint.Win.Spread.NoteStyle.CommentIndicator
        NamedStyle1.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle1.VisualStyles = FarPoint.Win.VisualStyles.[ON]
        NamedStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle2.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle2.NoteIndicatorColor = System.Drawing.Color.Red
        EnhancedColumnHeaderRenderer15.BackColor = System.Drawing.SystemColors.Control
        EnhancedColumnHeaderRenderer15.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        EnhancedColumnHeaderRenderer15.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedColumnHeaderRenderer15.Name = ""
        EnhancedColumnHeaderRenderer15.PictureZoomEffect = False
        EnhancedColumnHeaderRenderer15.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedColumnHeaderRenderer15.TextRotationAngle = 0R
        EnhancedColumnHeaderRenderer15.ZoomFactor = 1.0!
        NamedStyle2.Renderer = EnhancedColumnHeaderRenderer15
        NamedStyle2.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle2.VisualStyles = FarPoint.Win.VisualStyles.[ON]
        NamedStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        FilterBarCellType1.FormatString = ""
        NamedStyle3.CellType = FilterBarCellType1
        NamedStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle3.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle3.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle3.Renderer = FilterBarCellType1
        NamedStyle3.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle3.VisualStyles = FarPoint.Win.VisualStyles.[ON]
        NamedStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle4.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle4.NoteIndicatorColor = System.Drawing.Color.Red
        EnhancedColumnHeaderRenderer16.BackColor = System.Drawing.SystemColors.Control
        EnhancedColumnHeaderRenderer16.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        EnhancedColumnHeaderRenderer16.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedColumnHeaderRenderer16.Name = ""
        EnhancedColumnHeaderRenderer16.PictureZoomEffect = False
        EnhancedColumnHeaderRenderer16.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedColumnHeaderRenderer16.TextRotationAngle = 0R
        EnhancedColumnHeaderRenderer16.ZoomFactor = 1.0!
        NamedStyle4.Renderer = EnhancedColumnHeaderRenderer16
        NamedStyle4.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle4.VisualStyles = FarPoint.Win.VisualStyles.[ON]
        NamedStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        NamedStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle5.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle5.NoteIndicatorColor = System.Drawing.Color.Red
        EnhancedRowHeaderRenderer8.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer8.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        EnhancedRowHeaderRenderer8.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer8.Name = ""
        EnhancedRowHeaderRenderer8.PictureZoomEffect = False
        EnhancedRowHeaderRenderer8.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer8.TextRotationAngle = 0R
        EnhancedRowHeaderRenderer8.ZoomFactor = 1.0!
        NamedStyle5.Renderer = EnhancedRowHeaderRenderer8
        NamedStyle5.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle5.VisualStyles = FarPoint.Win.VisualStyles.[ON]
        NamedStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle6.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle6.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle6.Renderer = EnhancedCornerRenderer1
        NamedStyle6.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle6.VisualStyles = FarPoint.Win.VisualStyles.[ON]
        NamedStyle7.BackColor = System.Drawing.SystemColors.Window
        NamedStyle7.CellType = GeneralCellType1
        NamedStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        NamedStyle7.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle7.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle7.Renderer = GeneralCellType1
        NamedStyle7.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle7.VisualStyles = FarPoint.Win.VisualStyles.[ON]
        Me.sprWj.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle1, NamedStyle2, NamedStyle3, NamedStyle4, NamedStyle5, NamedStyle6, NamedStyle7})
        Me.sprWj.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprWj_Sheet1})
        Me.sprWj.Size = New System.Drawing.Size(1077, 352)
        NamedStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle8.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle8.NoteIndicatorColor = System.Drawing.Color.Red
        EnhancedColumnHeaderRenderer17.Name = ""
        EnhancedColumnHeaderRenderer17.PictureZoomEffect = False
        EnhancedColumnHeaderRenderer17.TextRotationAngle = 0R
        EnhancedColumnHeaderRenderer17.ZoomFactor = 1.0!
        NamedStyle8.Renderer = EnhancedColumnHeaderRenderer17
        NamedStyle8.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle8.VisualStyles = FarPoint.Win.VisualStyles.[ON]
        CustomSkin1.ColumnFooterDefaultStyle = NamedStyle8
        NamedStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle9.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle9.NoteIndicatorColor = System.Drawing.Color.Red
        EnhancedColumnHeaderRenderer18.Name = ""
        EnhancedColumnHeaderRenderer18.PictureZoomEffect = False
        EnhancedColumnHeaderRenderer18.TextRotationAngle = 0R
        EnhancedColumnHeaderRenderer18.ZoomFactor = 1.0!
        NamedStyle9.Renderer = EnhancedColumnHeaderRenderer18
        NamedStyle9.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle9.VisualStyles = FarPoint.Win.VisualStyles.[ON]
        CustomSkin1.ColumnHeaderDefaultStyle = NamedStyle9
        NamedStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle10.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle10.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle10.Renderer = EnhancedCornerRenderer2
        NamedStyle10.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle10.VisualStyles = FarPoint.Win.VisualStyles.[ON]
        CustomSkin1.CornerDefaultStyle = NamedStyle10
        NamedStyle11.BackColor = System.Drawing.SystemColors.Window
        NamedStyle11.CellType = GeneralCellType2
        NamedStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        NamedStyle11.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle11.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle11.Renderer = GeneralCellType2
        NamedStyle11.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle11.VisualStyles = FarPoint.Win.VisualStyles.[ON]
        CustomSkin1.DefaultStyle = NamedStyle11
        NamedStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        FilterBarCellType2.FormatString = ""
        NamedStyle12.CellType = FilterBarCellType2
        NamedStyle12.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle12.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle12.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle12.Renderer = FilterBarCellType2
        NamedStyle12.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle12.VisualStyles = FarPoint.Win.VisualStyles.[ON]
        CustomSkin1.FilterBarDefaultStyle = NamedStyle12
        NamedStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        NamedStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle13.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle13.NoteIndicatorColor = System.Drawing.Color.Red
        EnhancedRowHeaderRenderer9.Name = ""
        EnhancedRowHeaderRenderer9.PictureZoomEffect = False
        EnhancedRowHeaderRenderer9.TextRotationAngle = 0R
        EnhancedRowHeaderRenderer9.ZoomFactor = 1.0!
        NamedStyle13.Renderer = EnhancedRowHeaderRenderer9
        NamedStyle13.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle13.VisualStyles = FarPoint.Win.VisualStyles.[ON]
        CustomSkin1.FilterBarHeaderDefaultStyle = NamedStyle13
        CustomSkin1.FocusRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer(2)
        EnhancedInterfaceRenderer1.ScrollBoxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(221, Byte), Integer))
        EnhancedInterfaceRenderer1.SheetTabLowerActiveColor = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(244, Byte), Integer))
        EnhancedInterfaceRenderer1.SheetTabLowerNormalColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(249, Byte), Integer))
        EnhancedInterfaceRenderer1.SheetTabUpperActiveColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(244, Byte), Integer))
        EnhancedInterfaceRenderer1.SheetTabUpperNormalColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(249, Byte), Integer))
        EnhancedInterfaceRenderer1.TabStripBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(221, Byte), Integer))
        CustomSkin1.InterfaceRenderer = EnhancedInterfaceRenderer1
        CustomSkin1.Name = "CustomSkin1"
        CustomSkin1.RowHeaderDefaultStyle = NamedStyle13
        CustomSkin1.ScrollBarRenderer = EnhancedScrollBarRenderer2
        CustomSkin1.SelectionRenderer = New FarPoint.Win.Spread.DefaultSelectionRenderer()
        StatusBarSkin1.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(247, Byte), Integer))
        StatusBarSkin1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        StatusBarSkin1.ForeColor = System.Drawing.Color.Black
        StatusBarSkin1.Name = "Office2007"
        StatusBarSkin1.ZoomButtonHoverColor = System.Drawing.Color.Gray
        StatusBarSkin1.ZoomSliderColor = System.Drawing.Color.Black
        StatusBarSkin1.ZoomSliderHoverColor = System.Drawing.Color.Gray
        StatusBarSkin1.ZoomSliderTrackColor = System.Drawing.Color.Black
        CustomSkin1.StatusBarSkin = StatusBarSkin1
        Me.sprWj.Skin = CustomSkin1
        Me.sprWj.TabIndex = 322
        Me.sprWj.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating
        Me.sprWj.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprWj.VerticalScrollBar.Name = ""
        Me.sprWj.VerticalScrollBar.Renderer = EnhancedScrollBarRenderer3
        Me.sprWj.VerticalScrollBar.TabIndex = 48
        '
        'sprWj_Sheet1
        '
        Me.sprWj_Sheet1.Reset()
        Me.sprWj_Sheet1.SheetName = "Sheet1"
        Me.sprWj_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprWj_Sheet1.ColumnCount = 15
        Me.sprWj_Sheet1.RowCount = 0
        Me.sprWj_Sheet1.RowHeader.ColumnCount = 0
        Me.sprWj_Sheet1.ActiveColumnIndex = -1
        Me.sprWj_Sheet1.ActiveRowIndex = -1
        Me.sprWj_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprWj_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprWj_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.sprWj_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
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
        Me.sprWj_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprWj_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprWj_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.sprWj_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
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
        Me.sprWj_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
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
        Me.sprWj_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprWj_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprWj_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.sprWj_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprWj_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.sprWj_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.sprWj_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprWj_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprWj_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.sprWj_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprWj_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.[ON]
        Me.sprWj_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprWj_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.ExtendedSelect
        Me.sprWj_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprWj_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprWj_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprWj_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.sprWj_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprWj_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.MultiRange
        Me.sprWj_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.sprWj_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprWj_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprWj_Sheet1.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprWj_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprWj_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'frm인적사항조회
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1077, 388)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PanelEx1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(2500, 1500)
        Me.Name = "frm인적사항조회"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "인적사항조회"
        Me.PanelEx1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.sprWj, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprWj_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents cmdExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Panel1 As Panel
    Friend WithEvents txtSeek As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents cmbChoice As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents sprWj As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprWj_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents lblSearchGubun As DevComponents.DotNetBar.LabelX
End Class
