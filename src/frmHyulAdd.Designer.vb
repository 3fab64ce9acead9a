<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHyulAdd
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

    '디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim EnhancedFocusIndicatorRenderer1 As FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer()
        Dim EnhancedScrollBarRenderer1 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim EnhancedScrollBarRenderer2 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHyulAdd))
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.btnSetting = New DevComponents.DotNetBar.ButtonX()
        Me.btnAdd = New DevComponents.DotNetBar.ButtonX()
        Me.cmdExit = New DevComponents.DotNetBar.ButtonX()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.sprCode = New FarPoint.Win.Spread.FpSpread()
        Me.sprCode_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.sprHy = New FarPoint.Win.Spread.FpSpread()
        Me.sprHy_해당코드 = New FarPoint.Win.Spread.SheetView()
        Me.sprHy_복합 = New FarPoint.Win.Spread.SheetView()
        Me.sprHy_단일 = New FarPoint.Win.Spread.SheetView()
        Me.sprHy_분류별 = New FarPoint.Win.Spread.SheetView()
        Me.UserFlyOutPanel1 = New pelnodexControls.UserFlyOutPanel()
        Me.cmbSearchShow = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbBaseSheet = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ctmsCode = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.선택된경혈을약수가로전송 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelEx1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.sprCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCode_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprHy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprHy_해당코드, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprHy_복합, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprHy_단일, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprHy_분류별, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UserFlyOutPanel1.SuspendLayout()
        Me.ctmsCode.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx1.Controls.Add(Me.btnSetting)
        Me.PanelEx1.Controls.Add(Me.btnAdd)
        Me.PanelEx1.Controls.Add(Me.cmdExit)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(714, 35)
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.PanelEx1.Style.Font = New System.Drawing.Font("돋움", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.Style.MarginLeft = 10
        Me.PanelEx1.TabIndex = 0
        Me.PanelEx1.Text = "경혈선택"
        '
        'btnSetting
        '
        Me.btnSetting.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSetting.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnSetting.Location = New System.Drawing.Point(568, 3)
        Me.btnSetting.Name = "btnSetting"
        Me.btnSetting.Size = New System.Drawing.Size(71, 29)
        Me.btnSetting.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnSetting.Symbol = ChrW(&HF013)
        Me.btnSetting.SymbolSize = 15.0!
        Me.btnSetting.TabIndex = 3
        Me.btnSetting.Tag = "-t-h"
        Me.btnSetting.Text = "설정"
        '
        'btnAdd
        '
        Me.btnAdd.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAdd.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnAdd.Location = New System.Drawing.Point(495, 3)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(71, 29)
        Me.btnAdd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnAdd.Symbol = ChrW(&HF046)
        Me.btnAdd.SymbolSize = 15.0!
        Me.btnAdd.TabIndex = 2
        Me.btnAdd.Tag = "-t-h"
        Me.btnAdd.Text = "추가&A"
        '
        'cmdExit
        '
        Me.cmdExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdExit.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.cmdExit.Location = New System.Drawing.Point(641, 3)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(70, 29)
        Me.cmdExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdExit.Symbol = ChrW(&HF011)
        Me.cmdExit.SymbolColor = System.Drawing.Color.Red
        Me.cmdExit.SymbolSize = 15.0!
        Me.cmdExit.TabIndex = 1
        Me.cmdExit.Tag = "-t-h"
        Me.cmdExit.Text = "종료&X"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.sprCode)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(433, 35)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(281, 346)
        Me.Panel1.TabIndex = 4
        '
        'sprCode
        '
        Me.sprCode.AccessibleDescription = "sprCode, Sheet1, Row 0, Column 0"
        Me.sprCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprCode.FocusRenderer = EnhancedFocusIndicatorRenderer1
        Me.sprCode.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprCode.HorizontalScrollBar.Name = ""
        Me.sprCode.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer1
        Me.sprCode.Location = New System.Drawing.Point(0, 0)
        Me.sprCode.Name = "sprCode"
        Me.sprCode.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCode_Sheet1})
        Me.sprCode.Size = New System.Drawing.Size(281, 346)
        Me.sprCode.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2007
        Me.sprCode.TabIndex = 0
        Me.sprCode.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprCode.VerticalScrollBar.Name = ""
        Me.sprCode.VerticalScrollBar.Renderer = EnhancedScrollBarRenderer2
        '
        'sprCode_Sheet1
        '
        Me.sprCode_Sheet1.Reset()
        Me.sprCode_Sheet1.SheetName = "Sheet1"
        Me.sprCode_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '設定列
        Me.sprCode_Sheet1.ColumnCount = 2
        Me.sprCode_Sheet1.RowCount = 10
        Me.sprCode_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprCode_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCode_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprCode_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.sprCode_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCode_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCode_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprCode_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprCode_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCode_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "경혈코드"
        Me.sprCode_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "경혈명칭"
        Me.sprCode_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCode_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprCode_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.sprCode_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCode_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCode_Sheet1.Columns.Get(0).Label = "경혈코드"
        Me.sprCode_Sheet1.Columns.Get(0).Locked = True
        Me.sprCode_Sheet1.Columns.Get(0).Tag = "경혈코드"
        Me.sprCode_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(0).Width = 65.0!
        Me.sprCode_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCode_Sheet1.Columns.Get(1).Label = "경혈명칭"
        Me.sprCode_Sheet1.Columns.Get(1).Locked = True
        Me.sprCode_Sheet1.Columns.Get(1).Tag = "경혈명칭"
        Me.sprCode_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(1).Width = 200.0!
        Me.sprCode_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.DefaultStyle.Locked = False
        Me.sprCode_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprCode_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCode_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprCode_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.sprCode_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCode_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCode_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprCode_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.sprCode_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCode_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprCode_Sheet1.Protect = True
        Me.sprCode_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprCode_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode_Sheet1.RowHeader.Columns.Get(0).Width = 24.0!
        Me.sprCode_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCode_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprCode_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.sprCode_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCode_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCode_Sheet1.SheetCornerStyle.Locked = False
        Me.sprCode_Sheet1.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprCode_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCode_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Splitter1.Location = New System.Drawing.Point(430, 35)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 346)
        Me.Splitter1.TabIndex = 5
        Me.Splitter1.TabStop = False
        '
        'sprHy
        '
        Me.sprHy.AccessibleDescription = "sprHy, 해당코드, Row 0, Column 0"
        Me.sprHy.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprHy.Location = New System.Drawing.Point(0, 35)
        Me.sprHy.Name = "sprHy"
        Me.sprHy.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprHy_해당코드, Me.sprHy_복합, Me.sprHy_단일, Me.sprHy_분류별})
        Me.sprHy.Size = New System.Drawing.Size(430, 346)
        Me.sprHy.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprHy.TabIndex = 6
        Me.sprHy.TabStripInsertTab = False
        Me.sprHy.TabStripPlacement = FarPoint.Win.Spread.TabStripPlacement.Bottom
        '
        'sprHy_해당코드
        '
        Me.sprHy_해당코드.Reset()
        Me.sprHy_해당코드.SheetName = "해당코드"
        Me.sprHy_해당코드.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '設定列
        Me.sprHy_해당코드.ColumnCount = 6
        Me.sprHy_해당코드.RowCount = 10
        Me.sprHy_해당코드.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprHy_해당코드.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_해당코드.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHy_해당코드.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHy_해당코드.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHy_해당코드.ColumnFooter.DefaultStyle.Locked = False
        Me.sprHy_해당코드.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprHy_해당코드.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHy_해당코드.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_해당코드.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_해당코드.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHy_해당코드.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHy_해당코드.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHy_해당코드.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprHy_해당코드.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprHy_해당코드.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHy_해당코드.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_해당코드.ColumnHeader.Cells.Get(0, 0).Value = "구분"
        Me.sprHy_해당코드.ColumnHeader.Cells.Get(0, 1).Value = "경혈코드"
        Me.sprHy_해당코드.ColumnHeader.Cells.Get(0, 2).Value = "경혈명칭"
        Me.sprHy_해당코드.ColumnHeader.Cells.Get(0, 3).Value = "분류"
        Me.sprHy_해당코드.ColumnHeader.Cells.Get(0, 4).Value = "Index"
        Me.sprHy_해당코드.ColumnHeader.Cells.Get(0, 5).Value = "분류코드"
        Me.sprHy_해당코드.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_해당코드.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHy_해당코드.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHy_해당코드.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHy_해당코드.ColumnHeader.DefaultStyle.Locked = False
        Me.sprHy_해당코드.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprHy_해당코드.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHy_해당코드.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_해당코드.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_해당코드.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprHy_해당코드.Columns.Get(0).Label = "구분"
        Me.sprHy_해당코드.Columns.Get(0).Locked = True
        Me.sprHy_해당코드.Columns.Get(0).Tag = "구분"
        Me.sprHy_해당코드.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHy_해당코드.Columns.Get(0).Width = 30.0!
        Me.sprHy_해당코드.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHy_해당코드.Columns.Get(1).Label = "경혈코드"
        Me.sprHy_해당코드.Columns.Get(1).Locked = True
        Me.sprHy_해당코드.Columns.Get(1).Tag = "경혈코드"
        Me.sprHy_해당코드.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHy_해당코드.Columns.Get(1).Width = 65.0!
        Me.sprHy_해당코드.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHy_해당코드.Columns.Get(2).Label = "경혈명칭"
        Me.sprHy_해당코드.Columns.Get(2).Locked = True
        Me.sprHy_해당코드.Columns.Get(2).Tag = "경혈명칭"
        Me.sprHy_해당코드.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHy_해당코드.Columns.Get(2).Width = 200.0!
        Me.sprHy_해당코드.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHy_해당코드.Columns.Get(3).Label = "분류"
        Me.sprHy_해당코드.Columns.Get(3).Locked = True
        Me.sprHy_해당코드.Columns.Get(3).Tag = "분류"
        Me.sprHy_해당코드.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHy_해당코드.Columns.Get(3).Width = 90.0!
        Me.sprHy_해당코드.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprHy_해당코드.Columns.Get(4).Label = "Index"
        Me.sprHy_해당코드.Columns.Get(4).Locked = True
        Me.sprHy_해당코드.Columns.Get(4).Tag = "Index"
        Me.sprHy_해당코드.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHy_해당코드.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHy_해당코드.Columns.Get(5).Label = "분류코드"
        Me.sprHy_해당코드.Columns.Get(5).Locked = True
        Me.sprHy_해당코드.Columns.Get(5).Tag = "분류코드"
        Me.sprHy_해당코드.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHy_해당코드.Columns.Get(5).Width = 80.0!
        Me.sprHy_해당코드.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHy_해당코드.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHy_해당코드.DefaultStyle.Locked = False
        Me.sprHy_해당코드.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprHy_해당코드.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHy_해당코드.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHy_해당코드.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHy_해당코드.FilterBar.DefaultStyle.Locked = False
        Me.sprHy_해당코드.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprHy_해당코드.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHy_해당코드.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_해당코드.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHy_해당코드.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHy_해당코드.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHy_해당코드.FilterBarHeaderStyle.Locked = False
        Me.sprHy_해당코드.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprHy_해당코드.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHy_해당코드.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_해당코드.Protect = True
        Me.sprHy_해당코드.RowHeader.Columns.Default.Resizable = False
        Me.sprHy_해당코드.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_해당코드.RowHeader.Columns.Get(0).Width = 24.0!
        Me.sprHy_해당코드.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHy_해당코드.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHy_해당코드.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHy_해당코드.RowHeader.DefaultStyle.Locked = False
        Me.sprHy_해당코드.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprHy_해당코드.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHy_해당코드.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_해당코드.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_해당코드.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHy_해당코드.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHy_해당코드.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHy_해당코드.SheetCornerStyle.Locked = False
        Me.sprHy_해당코드.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprHy_해당코드.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHy_해당코드.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_해당코드.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprHy_복합
        '
        Me.sprHy_복합.Reset()
        Me.sprHy_복합.SheetName = "복합"
        Me.sprHy_복합.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '設定列
        Me.sprHy_복합.ColumnCount = 6
        Me.sprHy_복합.RowCount = 1
        Me.sprHy_복합.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprHy_복합.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_복합.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHy_복합.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHy_복합.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHy_복합.ColumnFooter.DefaultStyle.Locked = False
        Me.sprHy_복합.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprHy_복합.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHy_복합.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_복합.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_복합.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHy_복합.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHy_복합.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHy_복합.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprHy_복합.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprHy_복합.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHy_복합.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_복합.ColumnHeader.Cells.Get(0, 0).Value = "구분"
        Me.sprHy_복합.ColumnHeader.Cells.Get(0, 1).Value = "경혈코드"
        Me.sprHy_복합.ColumnHeader.Cells.Get(0, 2).Value = "경혈명칭"
        Me.sprHy_복합.ColumnHeader.Cells.Get(0, 3).Value = "분류"
        Me.sprHy_복합.ColumnHeader.Cells.Get(0, 4).Value = "Index"
        Me.sprHy_복합.ColumnHeader.Cells.Get(0, 5).Value = "분류코드"
        Me.sprHy_복합.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_복합.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHy_복합.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHy_복합.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHy_복합.ColumnHeader.DefaultStyle.Locked = False
        Me.sprHy_복합.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprHy_복합.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHy_복합.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_복합.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_복합.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprHy_복합.Columns.Get(0).Label = "구분"
        Me.sprHy_복합.Columns.Get(0).Tag = "구분"
        Me.sprHy_복합.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHy_복합.Columns.Get(0).Width = 30.0!
        Me.sprHy_복합.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHy_복합.Columns.Get(1).Label = "경혈코드"
        Me.sprHy_복합.Columns.Get(1).Tag = "경혈코드"
        Me.sprHy_복합.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHy_복합.Columns.Get(1).Width = 65.0!
        Me.sprHy_복합.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHy_복합.Columns.Get(2).Label = "경혈명칭"
        Me.sprHy_복합.Columns.Get(2).Tag = "경혈명칭"
        Me.sprHy_복합.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHy_복합.Columns.Get(2).Width = 200.0!
        Me.sprHy_복합.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHy_복합.Columns.Get(3).Label = "분류"
        Me.sprHy_복합.Columns.Get(3).Tag = "분류"
        Me.sprHy_복합.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHy_복합.Columns.Get(3).Width = 90.0!
        Me.sprHy_복합.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprHy_복합.Columns.Get(4).Label = "Index"
        Me.sprHy_복합.Columns.Get(4).Tag = "Index"
        Me.sprHy_복합.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHy_복합.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHy_복합.Columns.Get(5).Label = "분류코드"
        Me.sprHy_복합.Columns.Get(5).Tag = "분류코드"
        Me.sprHy_복합.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHy_복합.Columns.Get(5).Width = 80.0!
        Me.sprHy_복합.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHy_복합.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHy_복합.DefaultStyle.Locked = False
        Me.sprHy_복합.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprHy_복합.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHy_복합.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHy_복합.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHy_복합.FilterBar.DefaultStyle.Locked = False
        Me.sprHy_복합.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprHy_복합.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHy_복합.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_복합.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHy_복합.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHy_복합.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHy_복합.FilterBarHeaderStyle.Locked = False
        Me.sprHy_복합.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprHy_복합.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHy_복합.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_복합.Protect = True
        Me.sprHy_복합.RowHeader.Columns.Default.Resizable = False
        Me.sprHy_복합.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_복합.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHy_복합.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHy_복합.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHy_복합.RowHeader.DefaultStyle.Locked = False
        Me.sprHy_복합.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprHy_복합.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHy_복합.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_복합.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_복합.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHy_복합.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHy_복합.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHy_복합.SheetCornerStyle.Locked = False
        Me.sprHy_복합.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprHy_복합.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHy_복합.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_복합.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprHy_단일
        '
        Me.sprHy_단일.Reset()
        Me.sprHy_단일.SheetName = "단일"
        Me.sprHy_단일.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '設定列
        Me.sprHy_단일.ColumnCount = 6
        Me.sprHy_단일.RowCount = 1
        Me.sprHy_단일.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprHy_단일.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_단일.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHy_단일.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHy_단일.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHy_단일.ColumnFooter.DefaultStyle.Locked = False
        Me.sprHy_단일.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprHy_단일.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHy_단일.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_단일.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_단일.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHy_단일.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHy_단일.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHy_단일.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprHy_단일.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprHy_단일.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHy_단일.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_단일.ColumnHeader.Cells.Get(0, 0).Value = "구분"
        Me.sprHy_단일.ColumnHeader.Cells.Get(0, 1).Value = "경혈코드"
        Me.sprHy_단일.ColumnHeader.Cells.Get(0, 2).Value = "경혈명칭"
        Me.sprHy_단일.ColumnHeader.Cells.Get(0, 3).Value = "분류"
        Me.sprHy_단일.ColumnHeader.Cells.Get(0, 4).Value = "Index"
        Me.sprHy_단일.ColumnHeader.Cells.Get(0, 5).Value = "분류코드"
        Me.sprHy_단일.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_단일.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHy_단일.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHy_단일.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHy_단일.ColumnHeader.DefaultStyle.Locked = False
        Me.sprHy_단일.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprHy_단일.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHy_단일.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_단일.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_단일.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprHy_단일.Columns.Get(0).Label = "구분"
        Me.sprHy_단일.Columns.Get(0).Tag = "구분"
        Me.sprHy_단일.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHy_단일.Columns.Get(0).Width = 30.0!
        Me.sprHy_단일.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHy_단일.Columns.Get(1).Label = "경혈코드"
        Me.sprHy_단일.Columns.Get(1).Tag = "경혈코드"
        Me.sprHy_단일.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHy_단일.Columns.Get(1).Width = 65.0!
        Me.sprHy_단일.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHy_단일.Columns.Get(2).Label = "경혈명칭"
        Me.sprHy_단일.Columns.Get(2).Tag = "경혈명칭"
        Me.sprHy_단일.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHy_단일.Columns.Get(2).Width = 200.0!
        Me.sprHy_단일.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHy_단일.Columns.Get(3).Label = "분류"
        Me.sprHy_단일.Columns.Get(3).Tag = "분류"
        Me.sprHy_단일.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHy_단일.Columns.Get(3).Width = 90.0!
        Me.sprHy_단일.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprHy_단일.Columns.Get(4).Label = "Index"
        Me.sprHy_단일.Columns.Get(4).Tag = "Index"
        Me.sprHy_단일.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHy_단일.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHy_단일.Columns.Get(5).Label = "분류코드"
        Me.sprHy_단일.Columns.Get(5).Tag = "분류코드"
        Me.sprHy_단일.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHy_단일.Columns.Get(5).Width = 80.0!
        Me.sprHy_단일.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHy_단일.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHy_단일.DefaultStyle.Locked = False
        Me.sprHy_단일.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprHy_단일.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHy_단일.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHy_단일.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHy_단일.FilterBar.DefaultStyle.Locked = False
        Me.sprHy_단일.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprHy_단일.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHy_단일.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_단일.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHy_단일.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHy_단일.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHy_단일.FilterBarHeaderStyle.Locked = False
        Me.sprHy_단일.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprHy_단일.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHy_단일.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_단일.Protect = True
        Me.sprHy_단일.RowHeader.Columns.Default.Resizable = False
        Me.sprHy_단일.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_단일.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHy_단일.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHy_단일.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHy_단일.RowHeader.DefaultStyle.Locked = False
        Me.sprHy_단일.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprHy_단일.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHy_단일.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_단일.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_단일.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHy_단일.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHy_단일.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHy_단일.SheetCornerStyle.Locked = False
        Me.sprHy_단일.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprHy_단일.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHy_단일.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_단일.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprHy_분류별
        '
        Me.sprHy_분류별.Reset()
        Me.sprHy_분류별.SheetName = "분류별"
        Me.sprHy_분류별.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '設定列
        Me.sprHy_분류별.ColumnCount = 5
        Me.sprHy_분류별.RowCount = 1
        Me.sprHy_분류별.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprHy_분류별.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_분류별.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHy_분류별.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHy_분류별.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHy_분류별.ColumnFooter.DefaultStyle.Locked = False
        Me.sprHy_분류별.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprHy_분류별.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHy_분류별.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_분류별.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_분류별.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHy_분류별.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHy_분류별.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHy_분류별.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprHy_분류별.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprHy_분류별.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHy_분류별.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_분류별.ColumnHeader.Cells.Get(0, 0).Value = " "
        Me.sprHy_분류별.ColumnHeader.Cells.Get(0, 1).Value = "경혈코드"
        Me.sprHy_분류별.ColumnHeader.Cells.Get(0, 2).Value = "경혈명칭"
        Me.sprHy_분류별.ColumnHeader.Cells.Get(0, 3).Value = "분류코드"
        Me.sprHy_분류별.ColumnHeader.Cells.Get(0, 4).Value = "Index"
        Me.sprHy_분류별.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_분류별.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHy_분류별.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHy_분류별.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHy_분류별.ColumnHeader.DefaultStyle.Locked = False
        Me.sprHy_분류별.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprHy_분류별.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHy_분류별.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_분류별.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_분류별.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHy_분류별.Columns.Get(0).Label = " "
        Me.sprHy_분류별.Columns.Get(0).Locked = True
        Me.sprHy_분류별.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHy_분류별.Columns.Get(0).Width = 30.0!
        Me.sprHy_분류별.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHy_분류별.Columns.Get(1).Label = "경혈코드"
        Me.sprHy_분류별.Columns.Get(1).Locked = True
        Me.sprHy_분류별.Columns.Get(1).Tag = "경혈코드"
        Me.sprHy_분류별.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHy_분류별.Columns.Get(1).Width = 65.0!
        Me.sprHy_분류별.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHy_분류별.Columns.Get(2).Label = "경혈명칭"
        Me.sprHy_분류별.Columns.Get(2).Locked = True
        Me.sprHy_분류별.Columns.Get(2).Tag = "경혈명칭"
        Me.sprHy_분류별.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHy_분류별.Columns.Get(2).Width = 200.0!
        Me.sprHy_분류별.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHy_분류별.Columns.Get(3).Label = "분류코드"
        Me.sprHy_분류별.Columns.Get(3).Locked = True
        Me.sprHy_분류별.Columns.Get(3).Tag = "분류코드"
        Me.sprHy_분류별.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHy_분류별.Columns.Get(3).Width = 90.0!
        Me.sprHy_분류별.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprHy_분류별.Columns.Get(4).Label = "Index"
        Me.sprHy_분류별.Columns.Get(4).Locked = True
        Me.sprHy_분류별.Columns.Get(4).Tag = "Index"
        Me.sprHy_분류별.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHy_분류별.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHy_분류별.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHy_분류별.DefaultStyle.Locked = False
        Me.sprHy_분류별.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprHy_분류별.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHy_분류별.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHy_분류별.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHy_분류별.FilterBar.DefaultStyle.Locked = False
        Me.sprHy_분류별.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprHy_분류별.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHy_분류별.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_분류별.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHy_분류별.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHy_분류별.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHy_분류별.FilterBarHeaderStyle.Locked = False
        Me.sprHy_분류별.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprHy_분류별.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHy_분류별.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_분류별.Protect = True
        Me.sprHy_분류별.RowHeader.Columns.Default.Resizable = False
        Me.sprHy_분류별.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_분류별.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHy_분류별.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHy_분류별.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHy_분류별.RowHeader.DefaultStyle.Locked = False
        Me.sprHy_분류별.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprHy_분류별.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHy_분류별.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_분류별.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_분류별.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHy_분류별.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHy_분류별.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHy_분류별.SheetCornerStyle.Locked = False
        Me.sprHy_분류별.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprHy_분류별.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHy_분류별.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHy_분류별.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'UserFlyOutPanel1
        '
        Me.UserFlyOutPanel1.BackColor = System.Drawing.Color.White
        Me.UserFlyOutPanel1.Controls.Add(Me.cmbSearchShow)
        Me.UserFlyOutPanel1.Controls.Add(Me.Label2)
        Me.UserFlyOutPanel1.Controls.Add(Me.Label1)
        Me.UserFlyOutPanel1.Controls.Add(Me.cmbBaseSheet)
        Me.UserFlyOutPanel1.Location = New System.Drawing.Point(44, 72)
        Me.UserFlyOutPanel1.Name = "UserFlyOutPanel1"
        Me.UserFlyOutPanel1.Size = New System.Drawing.Size(260, 141)
        Me.UserFlyOutPanel1.TabIndex = 10
        Me.UserFlyOutPanel1.TargetControl = Me.btnSetting
        Me.UserFlyOutPanel1.Visible = False
        '
        'cmbSearchShow
        '
        Me.cmbSearchShow.DisplayMember = "Text"
        Me.cmbSearchShow.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbSearchShow.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSearchShow.FormattingEnabled = True
        Me.cmbSearchShow.ItemHeight = 16
        Me.cmbSearchShow.Location = New System.Drawing.Point(103, 40)
        Me.cmbSearchShow.Name = "cmbSearchShow"
        Me.cmbSearchShow.Size = New System.Drawing.Size(151, 22)
        Me.cmbSearchShow.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbSearchShow.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "검색창 활성화"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "기본 시트 선택"
        '
        'cmbBaseSheet
        '
        Me.cmbBaseSheet.DisplayMember = "Text"
        Me.cmbBaseSheet.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbBaseSheet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBaseSheet.FormattingEnabled = True
        Me.cmbBaseSheet.ItemHeight = 16
        Me.cmbBaseSheet.Location = New System.Drawing.Point(103, 13)
        Me.cmbBaseSheet.Name = "cmbBaseSheet"
        Me.cmbBaseSheet.Size = New System.Drawing.Size(151, 22)
        Me.cmbBaseSheet.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbBaseSheet.TabIndex = 0
        '
        'ctmsCode
        '
        Me.ctmsCode.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.선택된경혈을약수가로전송})
        Me.ctmsCode.Name = "ctmsCode"
        Me.ctmsCode.Size = New System.Drawing.Size(231, 26)
        '
        '선택된경혈을약수가로전송
        '
        Me.선택된경혈을약수가로전송.Name = "선택된경혈을약수가로전송"
        Me.선택된경혈을약수가로전송.Size = New System.Drawing.Size(230, 22)
        Me.선택된경혈을약수가로전송.Text = "선택된 경혈을 약수가로 전송"
        '
        'frmHyulAdd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(714, 381)
        Me.Controls.Add(Me.UserFlyOutPanel1)
        Me.Controls.Add(Me.sprHy)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PanelEx1)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Font = New System.Drawing.Font("돋움", 9.0!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmHyulAdd"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "경혈선택"
        Me.PanelEx1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.sprCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCode_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprHy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprHy_해당코드, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprHy_복합, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprHy_단일, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprHy_분류별, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UserFlyOutPanel1.ResumeLayout(False)
        Me.UserFlyOutPanel1.PerformLayout()
        Me.ctmsCode.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents btnAdd As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Panel1 As Panel
    Friend WithEvents sprCode As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprCode_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Splitter1 As Splitter
    Friend WithEvents sprHy As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprHy_해당코드 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprHy_복합 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprHy_단일 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprHy_분류별 As FarPoint.Win.Spread.SheetView
    Friend WithEvents UserFlyOutPanel1 As pelnodexControls.UserFlyOutPanel
    Friend WithEvents cmbSearchShow As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents cmbBaseSheet As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents btnSetting As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ctmsCode As ContextMenuStrip
    Friend WithEvents 선택된경혈을약수가로전송 As ToolStripMenuItem
End Class
