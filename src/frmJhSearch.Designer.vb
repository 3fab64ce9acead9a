Imports DevComponents.DotNetBar
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmJhSearch
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()>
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJhSearch))
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.cmdExit = New DevComponents.DotNetBar.ButtonX()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtGubun = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtMyung = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtKiho = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.sprJh = New FarPoint.Win.Spread.FpSpread()
        Me.sprJh_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.PanelEx1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.sprJh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprJh_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx1.Controls.Add(Me.cmdExit)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(432, 43)
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.Font = New System.Drawing.Font("굴림", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 273
        Me.PanelEx1.Tag = "-t-h"
        Me.PanelEx1.Text = "사업장기호 조회..."
        '
        'cmdExit
        '
        Me.cmdExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExit.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.cmdExit.Location = New System.Drawing.Point(358, 4)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(69, 34)
        Me.cmdExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdExit.Symbol = ChrW(&HF011)
        Me.cmdExit.SymbolColor = System.Drawing.Color.Red
        Me.cmdExit.SymbolSize = 15.0!
        Me.cmdExit.TabIndex = 0
        Me.cmdExit.Tag = "-t-h"
        Me.cmdExit.Text = "종료&E"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtGubun)
        Me.Panel1.Controls.Add(Me.txtMyung)
        Me.Panel1.Controls.Add(Me.txtKiho)
        Me.Panel1.Controls.Add(Me.sprJh)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 43)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(432, 318)
        Me.Panel1.TabIndex = 288
        '
        'txtGubun
        '
        '
        '
        '
        Me.txtGubun.Border.Class = "TextBoxBorder"
        Me.txtGubun.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtGubun.Location = New System.Drawing.Point(361, 0)
        Me.txtGubun.MaxLength = 2
        Me.txtGubun.Name = "txtGubun"
        Me.txtGubun.PreventEnterBeep = True
        Me.txtGubun.Size = New System.Drawing.Size(44, 21)
        Me.txtGubun.TabIndex = 287
        Me.txtGubun.Visible = False
        Me.txtGubun.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused
        Me.txtGubun.WatermarkText = "유형"
        '
        'txtMyung
        '
        '
        '
        '
        Me.txtMyung.Border.Class = "TextBoxBorder"
        Me.txtMyung.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtMyung.Location = New System.Drawing.Point(83, 0)
        Me.txtMyung.Name = "txtMyung"
        Me.txtMyung.PreventEnterBeep = True
        Me.txtMyung.Size = New System.Drawing.Size(277, 21)
        Me.txtMyung.TabIndex = 286
        Me.txtMyung.Visible = False
        Me.txtMyung.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused
        Me.txtMyung.WatermarkText = "조합명칭"
        '
        'txtKiho
        '
        '
        '
        '
        Me.txtKiho.Border.Class = "TextBoxBorder"
        Me.txtKiho.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtKiho.Location = New System.Drawing.Point(1, 0)
        Me.txtKiho.Name = "txtKiho"
        Me.txtKiho.PreventEnterBeep = True
        Me.txtKiho.Size = New System.Drawing.Size(81, 21)
        Me.txtKiho.TabIndex = 285
        Me.txtKiho.Visible = False
        Me.txtKiho.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused
        Me.txtKiho.WatermarkText = "코드"
        '
        'sprJh
        '
        Me.sprJh.AccessibleDescription = "sprJh, Sheet1, Row 0, Column 0, "
        Me.sprJh.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprJh.FocusRenderer = FlatFocusIndicatorRenderer1
        Me.sprJh.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprJh.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprJh.HorizontalScrollBar.Renderer = FlatScrollBarRenderer1
        Me.sprJh.HorizontalScrollBar.TabIndex = 16
        Me.sprJh.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprJh.Location = New System.Drawing.Point(0, 0)
        Me.sprJh.Name = "sprJh"
        Me.sprJh.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprJh_Sheet1})
        Me.sprJh.Size = New System.Drawing.Size(432, 318)
        Me.sprJh.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprJh.TabIndex = 284
        Me.sprJh.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprJh.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprJh.VerticalScrollBar.Renderer = FlatScrollBarRenderer2
        Me.sprJh.VerticalScrollBar.TabIndex = 17
        '
        'sprJh_Sheet1
        '
        Me.sprJh_Sheet1.Reset()
        Me.sprJh_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprJh_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprJh_Sheet1.ColumnCount = 9
        Me.sprJh_Sheet1.RowCount = 10
        Me.sprJh_Sheet1.RowHeader.ColumnCount = 0
        Me.sprJh_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprJh_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprJh_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprJh_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprJh_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprJh_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprJh_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprJh_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprJh_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "코드"
        Me.sprJh_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "조합명칭"
        Me.sprJh_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "유형"
        Me.sprJh_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprJh_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprJh_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprJh_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprJh_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprJh_Sheet1.Columns.Get(0).Label = "코드"
        Me.sprJh_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprJh_Sheet1.Columns.Get(0).Width = 80.0!
        Me.sprJh_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprJh_Sheet1.Columns.Get(1).Label = "조합명칭"
        Me.sprJh_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprJh_Sheet1.Columns.Get(1).Width = 280.0!
        Me.sprJh_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprJh_Sheet1.Columns.Get(2).Label = "유형"
        Me.sprJh_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprJh_Sheet1.Columns.Get(2).Width = 40.0!
        Me.sprJh_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprJh_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprJh_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprJh_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprJh_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprJh_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprJh_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprJh_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprJh_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprJh_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprJh_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprJh_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprJh_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprJh_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprJh_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprJh_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprJh_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprJh_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprJh_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprJh_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprJh_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.ExtendedSelect
        Me.sprJh_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprJh_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprJh_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprJh_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprJh_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprJh_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.MultiRange
        Me.sprJh_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.sprJh_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprJh_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprJh_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprJh_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprJh_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'frmJhSearch
        '
        Me.ClientSize = New System.Drawing.Size(432, 361)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PanelEx1)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(135, 135)
        Me.MaximumSize = New System.Drawing.Size(2500, 1500)
        Me.Name = "frmJhSearch"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "사업장기호조회"
        Me.PanelEx1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.sprJh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprJh_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelEx1 As PanelEx
    Friend WithEvents cmdExit As ButtonX
    Friend WithEvents Panel1 As Panel
    Friend WithEvents txtGubun As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtMyung As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtKiho As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents sprJh As FpSpread
    Friend WithEvents sprJh_Sheet1 As SheetView
End Class
