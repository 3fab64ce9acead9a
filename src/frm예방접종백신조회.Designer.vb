<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm예방접종백신조회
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm예방접종백신조회))
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.txtVaName = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtLotNo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtUsrCode = New DevComponents.DotNetBar.Controls.TextBoxX()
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
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx1.Controls.Add(Me.txtVaName)
        Me.PanelEx1.Controls.Add(Me.txtLotNo)
        Me.PanelEx1.Controls.Add(Me.txtUsrCode)
        Me.PanelEx1.Controls.Add(Me.sprYs)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(577, 314)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 274
        '
        'txtVaName
        '
        '
        '
        '
        Me.txtVaName.Border.Class = "TextBoxBorder"
        Me.txtVaName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.txtVaName.Location = New System.Drawing.Point(299, 39)
        Me.txtVaName.Name = "txtVaName"
        Me.txtVaName.PreventEnterBeep = True
        Me.txtVaName.Size = New System.Drawing.Size(81, 21)
        Me.txtVaName.TabIndex = 281
        Me.txtVaName.Visible = False
        '
        'txtLotNo
        '
        '
        '
        '
        Me.txtLotNo.Border.Class = "TextBoxBorder"
        Me.txtLotNo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.txtLotNo.Location = New System.Drawing.Point(123, 39)
        Me.txtLotNo.Name = "txtLotNo"
        Me.txtLotNo.PreventEnterBeep = True
        Me.txtLotNo.Size = New System.Drawing.Size(81, 21)
        Me.txtLotNo.TabIndex = 280
        Me.txtLotNo.Visible = False
        '
        'txtUsrCode
        '
        '
        '
        '
        Me.txtUsrCode.Border.Class = "TextBoxBorder"
        Me.txtUsrCode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.txtUsrCode.Location = New System.Drawing.Point(35, 39)
        Me.txtUsrCode.Name = "txtUsrCode"
        Me.txtUsrCode.PreventEnterBeep = True
        Me.txtUsrCode.Size = New System.Drawing.Size(82, 21)
        Me.txtUsrCode.TabIndex = 279
        Me.txtUsrCode.Visible = False
        '
        'sprYs
        '
        Me.sprYs.AccessibleDescription = ""
        Me.sprYs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprYs.FocusRenderer = FlatFocusIndicatorRenderer1
        Me.sprYs.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprYs.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprYs.HorizontalScrollBar.Renderer = FlatScrollBarRenderer1
        Me.sprYs.HorizontalScrollBar.TabIndex = 11
        Me.sprYs.Location = New System.Drawing.Point(0, 0)
        Me.sprYs.Name = "sprYs"
        Me.sprYs.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprYs_Sheet1})
        Me.sprYs.Size = New System.Drawing.Size(577, 314)
        Me.sprYs.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprYs.TabIndex = 0
        Me.sprYs.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprYs.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprYs.VerticalScrollBar.Renderer = FlatScrollBarRenderer2
        Me.sprYs.VerticalScrollBar.TabIndex = 12
        '
        'sprYs_Sheet1
        '
        Me.sprYs_Sheet1.Reset()
        Me.sprYs_Sheet1.SheetName = "Sheet1"
        Me.sprYs_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprYs_Sheet1.ColumnCount = 8
        Me.sprYs_Sheet1.RowCount = 0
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
        Me.sprYs_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "사용자코드"
        Me.sprYs_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "제조(Lot)번호"
        Me.sprYs_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "백신코드"
        Me.sprYs_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "백신명"
        Me.sprYs_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "백신유효기간"
        Me.sprYs_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "제조사코드"
        Me.sprYs_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "제조사명"
        Me.sprYs_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "포장단위"
        Me.sprYs_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprYs_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprYs_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprYs_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprYs_Sheet1.Columns.Get(0).Label = "사용자코드"
        Me.sprYs_Sheet1.Columns.Get(0).Width = 90.0!
        Me.sprYs_Sheet1.Columns.Get(1).Label = "제조(Lot)번호"
        Me.sprYs_Sheet1.Columns.Get(1).Width = 90.0!
        Me.sprYs_Sheet1.Columns.Get(2).Label = "백신코드"
        Me.sprYs_Sheet1.Columns.Get(2).Width = 80.0!
        Me.sprYs_Sheet1.Columns.Get(3).Label = "백신명"
        Me.sprYs_Sheet1.Columns.Get(3).Width = 250.0!
        Me.sprYs_Sheet1.Columns.Get(4).Label = "백신유효기간"
        Me.sprYs_Sheet1.Columns.Get(4).Width = 90.0!
        Me.sprYs_Sheet1.Columns.Get(5).Label = "제조사코드"
        Me.sprYs_Sheet1.Columns.Get(5).Width = 90.0!
        Me.sprYs_Sheet1.Columns.Get(6).Label = "제조사명"
        Me.sprYs_Sheet1.Columns.Get(6).Width = 90.0!
        Me.sprYs_Sheet1.Columns.Get(7).Label = "포장단위"
        Me.sprYs_Sheet1.Columns.Get(7).Width = 90.0!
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
        'frm예방접종백신조회
        '
        Me.ClientSize = New System.Drawing.Size(577, 314)
        Me.Controls.Add(Me.PanelEx1)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm예방접종백신조회"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "예방접종 백신 조회"
        Me.PanelEx1.ResumeLayout(False)
        CType(Me.sprYs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprYs_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents txtVaName As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtLotNo As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtUsrCode As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents sprYs As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprYs_Sheet1 As FarPoint.Win.Spread.SheetView
End Class
