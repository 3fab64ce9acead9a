<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm경혈조회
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
        Dim FlatFocusIndicatorRenderer2 As FarPoint.Win.Spread.FlatFocusIndicatorRenderer = New FarPoint.Win.Spread.FlatFocusIndicatorRenderer()
        Dim FlatScrollBarRenderer2 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer1 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm경혈조회))
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.txtMyung = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCode = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.sprHy = New FarPoint.Win.Spread.FpSpread()
        Me.sprHy_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.PanelEx1.SuspendLayout()
        CType(Me.sprHy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprHy_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx1.Controls.Add(Me.txtMyung)
        Me.PanelEx1.Controls.Add(Me.txtCode)
        Me.PanelEx1.Controls.Add(Me.sprHy)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(5, 1)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(431, 284)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 1
        '
        'txtMyung
        '
        Me.txtMyung.Border.Class = "TextBoxBorder"
        Me.txtMyung.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtMyung.Location = New System.Drawing.Point(61, 23)
        Me.txtMyung.Name = "txtMyung"
        Me.txtMyung.PreventEnterBeep = True
        Me.txtMyung.Size = New System.Drawing.Size(281, 21)
        Me.txtMyung.TabIndex = 2
        Me.txtMyung.Visible = False
        Me.txtMyung.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus
        Me.txtMyung.WatermarkText = "명칭"
        '
        'txtCode
        '
        Me.txtCode.Border.Class = "TextBoxBorder"
        Me.txtCode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCode.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txtCode.Location = New System.Drawing.Point(0, 23)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.PreventEnterBeep = True
        Me.txtCode.Size = New System.Drawing.Size(55, 21)
        Me.txtCode.TabIndex = 1
        Me.txtCode.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus
        Me.txtCode.WatermarkText = "코드"
        '
        'sprHy
        '
        Me.sprHy.AccessibleDescription = ""
        Me.sprHy.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprHy.FocusRenderer = FlatFocusIndicatorRenderer2
        Me.sprHy.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprHy.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprHy.HorizontalScrollBar.Renderer = FlatScrollBarRenderer2
        Me.sprHy.HorizontalScrollBar.TabIndex = 9
        Me.sprHy.Location = New System.Drawing.Point(0, 0)
        Me.sprHy.Name = "sprHy"
        Me.sprHy.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprHy_Sheet1})
        Me.sprHy.Size = New System.Drawing.Size(431, 284)
        Me.sprHy.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprHy.TabIndex = 0
        Me.sprHy.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprHy.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprHy.VerticalScrollBar.Renderer = FlatScrollBarRenderer1
        Me.sprHy.VerticalScrollBar.TabIndex = 10
        '
        'sprHy_Sheet1
        '
        Me.sprHy_Sheet1.Reset()
        Me.sprHy_Sheet1.SheetName = "Sheet1"
        Me.sprHy_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprHy_Sheet1.ColumnCount = 2
        Me.sprHy_Sheet1.RowCount = 0
        Me.sprHy_Sheet1.RowHeader.ColumnCount = 0
        Me.sprHy_Sheet1.ActiveColumnIndex = -1
        Me.sprHy_Sheet1.ActiveRowIndex = -1
        Me.sprHy_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHy_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprHy_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprHy_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHy_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHy_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprHy_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprHy_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHy_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "코드"
        Me.sprHy_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "명칭"
        Me.sprHy_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHy_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprHy_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprHy_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHy_Sheet1.Columns.Get(1).Label = "명칭"
        Me.sprHy_Sheet1.Columns.Get(1).Locked = False
        Me.sprHy_Sheet1.Columns.Get(1).Width = 350.0!
        Me.sprHy_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHy_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprHy_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprHy_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHy_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHy_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprHy_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprHy_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHy_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.ExtendedSelect
        Me.sprHy_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprHy_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHy_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprHy_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprHy_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHy_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.MultiRange
        Me.sprHy_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.sprHy_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHy_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprHy_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprHy_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHy_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'frm경혈조회
        '
        Me.ClientSize = New System.Drawing.Size(441, 287)
        Me.Controls.Add(Me.PanelEx1)
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(2500, 1500)
        Me.Name = "frm경혈조회"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "경혈조회"
        Me.PanelEx1.ResumeLayout(False)
        CType(Me.sprHy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprHy_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents txtCode As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents sprHy As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprHy_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtMyung As DevComponents.DotNetBar.Controls.TextBoxX
End Class
