<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm묶음조회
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
		Dim FocusIndicatorRenderer1 As FarPoint.Win.Spread.FlatFocusIndicatorRenderer = New FarPoint.Win.Spread.FlatFocusIndicatorRenderer()
		Dim FlatScrollBarRenderer1 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
		Dim FlatScrollBarRenderer2 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm묶음조회))
		Me.Panel1 = New System.Windows.Forms.Panel()
		Me.txtMyung = New DevComponents.DotNetBar.Controls.TextBoxX()
		Me.txtCode = New DevComponents.DotNetBar.Controls.TextBoxX()
		Me.sprMc = New FarPoint.Win.Spread.FpSpread()
		Me.sprMc_Sheet1 = New FarPoint.Win.Spread.SheetView()
		Me.Panel1.SuspendLayout()
		CType(Me.sprMc, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.sprMc_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Panel1
		'
		Me.Panel1.Controls.Add(Me.txtMyung)
		Me.Panel1.Controls.Add(Me.txtCode)
		Me.Panel1.Controls.Add(Me.sprMc)
		Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Panel1.Location = New System.Drawing.Point(0, 0)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(476, 385)
		Me.Panel1.TabIndex = 274
		'
		'txtMyung
		'
		'
		'
		'
		Me.txtMyung.Border.Class = "TextBoxBorder"
		Me.txtMyung.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.txtMyung.Location = New System.Drawing.Point(95, 52)
		Me.txtMyung.Name = "txtMyung"
		Me.txtMyung.PreventEnterBeep = True
		Me.txtMyung.Size = New System.Drawing.Size(89, 21)
		Me.txtMyung.TabIndex = 2
		Me.txtMyung.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
		Me.txtMyung.WatermarkText = "명칭"
		'
		'txtCode
		'
		'
		'
		'
		Me.txtCode.Border.Class = "TextBoxBorder"
		Me.txtCode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.txtCode.Location = New System.Drawing.Point(0, 52)
		Me.txtCode.Name = "txtCode"
		Me.txtCode.PreventEnterBeep = True
		Me.txtCode.Size = New System.Drawing.Size(89, 21)
		Me.txtCode.TabIndex = 1
		Me.txtCode.Visible = False
		Me.txtCode.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
		Me.txtCode.WatermarkText = "코드"
		'
		'sprMc
		'
		Me.sprMc.AccessibleDescription = ""
		Me.sprMc.Dock = System.Windows.Forms.DockStyle.Fill
		Me.sprMc.FocusRenderer = FocusIndicatorRenderer1
		FlatScrollBarRenderer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.sprMc.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
		Me.sprMc.HorizontalScrollBar.Name = ""
		Me.sprMc.HorizontalScrollBar.Renderer = FlatScrollBarRenderer1
		Me.sprMc.HorizontalScrollBar.TabIndex = 11
		Me.sprMc.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
		Me.sprMc.Location = New System.Drawing.Point(0, 0)
		Me.sprMc.Name = "sprMc"
		Me.sprMc.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprMc_Sheet1})
		Me.sprMc.Size = New System.Drawing.Size(476, 385)
		Me.sprMc.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
		Me.sprMc.TabIndex = 0
		FlatScrollBarRenderer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.sprMc.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
		Me.sprMc.VerticalScrollBar.Name = ""
		Me.sprMc.VerticalScrollBar.Renderer = FlatScrollBarRenderer2
		Me.sprMc.VerticalScrollBar.TabIndex = 12
		'
		'sprMc_Sheet1
		'
		Me.sprMc_Sheet1.Reset()
		Me.sprMc_Sheet1.SheetName = "Sheet1"
		' Formulas and custom names must be loaded with R1C1 reference style
		Me.sprMc_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
		Me.sprMc_Sheet1.ColumnCount = 3
		Me.sprMc_Sheet1.RowCount = 0
		Me.sprMc_Sheet1.RowHeader.ColumnCount = 0
		Me.sprMc_Sheet1.ActiveColumnIndex = -1
		Me.sprMc_Sheet1.ActiveRowIndex = -1
		Me.sprMc_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
		Me.sprMc_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
		Me.sprMc_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
		Me.sprMc_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
		Me.sprMc_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
		Me.sprMc_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
		Me.sprMc_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
		Me.sprMc_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
		Me.sprMc_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "코드"
		Me.sprMc_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "명칭"
		Me.sprMc_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "항목"
		Me.sprMc_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
		Me.sprMc_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
		Me.sprMc_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
		Me.sprMc_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
		Me.sprMc_Sheet1.Columns.Get(0).Label = "코드"
		Me.sprMc_Sheet1.Columns.Get(0).Width = 80.0!
		Me.sprMc_Sheet1.Columns.Get(1).Label = "명칭"
		Me.sprMc_Sheet1.Columns.Get(1).Width = 320.0!
		Me.sprMc_Sheet1.Columns.Get(2).Label = "항목"
		Me.sprMc_Sheet1.Columns.Get(2).Width = 45.0!
		Me.sprMc_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
		Me.sprMc_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
		Me.sprMc_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
		Me.sprMc_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
		Me.sprMc_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
		Me.sprMc_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
		Me.sprMc_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
		Me.sprMc_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
		Me.sprMc_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.ExtendedSelect
		Me.sprMc_Sheet1.RowHeader.Columns.Default.Resizable = False
		Me.sprMc_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
		Me.sprMc_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
		Me.sprMc_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
		Me.sprMc_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
		Me.sprMc_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.MultiRange
		Me.sprMc_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
		Me.sprMc_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
		Me.sprMc_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
		Me.sprMc_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
		Me.sprMc_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
		Me.sprMc_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
		'
		'frm묶음조회
		'
		Me.ClientSize = New System.Drawing.Size(476, 385)
		Me.Controls.Add(Me.Panel1)
		Me.DoubleBuffered = True
		Me.EnableGlass = False
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximumSize = New System.Drawing.Size(2500, 1500)
		Me.Name = "frm묶음조회"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "묶음조회"
		Me.Panel1.ResumeLayout(False)
		CType(Me.sprMc, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.sprMc_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtMyung As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtCode As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents sprMc As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprMc_Sheet1 As FarPoint.Win.Spread.SheetView
End Class
