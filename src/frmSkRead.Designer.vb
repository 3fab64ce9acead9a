<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSkRead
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSkRead))
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.btnExit = New DevComponents.DotNetBar.ButtonX()
        Me.sprSk = New FarPoint.Win.Spread.FpSpread()
        Me.sprSk_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.PanelEx1.SuspendLayout()
        CType(Me.sprSk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSk_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.PanelEx1.Controls.Add(Me.btnExit)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(484, 33)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 0
        '
        'btnExit
        '
        Me.btnExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnExit.Location = New System.Drawing.Point(395, 3)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnExit.Size = New System.Drawing.Size(86, 26)
        Me.btnExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.btnExit.Symbol = "" & Global.Microsoft.VisualBasic.ChrW(61457)
        Me.btnExit.SymbolColor = System.Drawing.Color.Red
        Me.btnExit.SymbolSize = 13.0!
        Me.btnExit.TabIndex = 0
        Me.btnExit.Text = "닫기"
        '
        'sprSk
        '
        Me.sprSk.AccessibleDescription = "sprSk, Sheet1, Row 0, Column 0, "
        Me.sprSk.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSk.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprSk.FocusRenderer = FlatFocusIndicatorRenderer1
        '
        '
        '
        Me.sprSk.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprSk.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprSk.HorizontalScrollBar.Renderer = FlatScrollBarRenderer1
        Me.sprSk.HorizontalScrollBar.TabIndex = 623
        Me.sprSk.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSk.Location = New System.Drawing.Point(0, 33)
        Me.sprSk.MaximumSize = New System.Drawing.Size(2171, 1083)
        Me.sprSk.Name = "sprSk"
        Me.sprSk.RetainSelectionBlock = False
        Me.sprSk.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSk_Sheet1})
        Me.sprSk.Size = New System.Drawing.Size(484, 297)
        Me.sprSk.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprSk.TabIndex = 20
        '
        '
        '
        Me.sprSk.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprSk.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprSk.VerticalScrollBar.Renderer = FlatScrollBarRenderer2
        Me.sprSk.VerticalScrollBar.TabIndex = 624
        '
        'sprSk_Sheet1
        '
        Me.sprSk_Sheet1.Reset()
        Me.sprSk_Sheet1.SheetName = "Sheet1"
        '
        'sprSk_Sheet1.Sheet Data
        '
        Me.sprSk_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSk_Sheet1.ColumnCount = 8
        Me.sprSk_Sheet1.RowCount = 1
        Me.sprSk_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSk_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSk_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprSk_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprSk_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSk_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSk_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprSk_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprSk_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "코드"
        Me.sprSk_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "명칭"
        Me.sprSk_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "P"
        Me.sprSk_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "과"
        Me.sprSk_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "개시일자"
        Me.sprSk_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "결"
        Me.sprSk_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "상"
        Me.sprSk_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "특정기호"
        Me.sprSk_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSk_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSk_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprSk_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprSk_Sheet1.ColumnHeader.Rows.Get(0).Height = 25.0!
        Me.sprSk_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSk_Sheet1.Columns.Get(0).Label = "코드"
        Me.sprSk_Sheet1.Columns.Get(0).Locked = True
        Me.sprSk_Sheet1.Columns.Get(0).Tag = "코드"
        Me.sprSk_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSk_Sheet1.Columns.Get(0).Width = 55.0!
        Me.sprSk_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSk_Sheet1.Columns.Get(1).Label = "명칭"
        Me.sprSk_Sheet1.Columns.Get(1).Locked = True
        Me.sprSk_Sheet1.Columns.Get(1).Tag = "명칭"
        Me.sprSk_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSk_Sheet1.Columns.Get(1).Width = 250.0!
        Me.sprSk_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprSk_Sheet1.Columns.Get(2).Label = "P"
        Me.sprSk_Sheet1.Columns.Get(2).Locked = True
        Me.sprSk_Sheet1.Columns.Get(2).Tag = "P"
        Me.sprSk_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSk_Sheet1.Columns.Get(2).Width = 25.0!
        Me.sprSk_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprSk_Sheet1.Columns.Get(3).Label = "과"
        Me.sprSk_Sheet1.Columns.Get(3).Locked = True
        Me.sprSk_Sheet1.Columns.Get(3).Tag = "과"
        Me.sprSk_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSk_Sheet1.Columns.Get(3).Width = 25.0!
        Me.sprSk_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprSk_Sheet1.Columns.Get(4).Label = "개시일자"
        Me.sprSk_Sheet1.Columns.Get(4).Locked = True
        Me.sprSk_Sheet1.Columns.Get(4).Tag = "개시일자"
        Me.sprSk_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSk_Sheet1.Columns.Get(4).Width = 75.0!
        Me.sprSk_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprSk_Sheet1.Columns.Get(5).Label = "결"
        Me.sprSk_Sheet1.Columns.Get(5).Locked = True
        Me.sprSk_Sheet1.Columns.Get(5).Tag = "결"
        Me.sprSk_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSk_Sheet1.Columns.Get(5).Width = 25.0!
        Me.sprSk_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprSk_Sheet1.Columns.Get(6).Label = "상"
        Me.sprSk_Sheet1.Columns.Get(6).Locked = True
        Me.sprSk_Sheet1.Columns.Get(6).Tag = "상"
        Me.sprSk_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSk_Sheet1.Columns.Get(6).Width = 25.0!
        Me.sprSk_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSk_Sheet1.Columns.Get(7).Label = "특정기호"
        Me.sprSk_Sheet1.Columns.Get(7).Locked = True
        Me.sprSk_Sheet1.Columns.Get(7).Tag = "특정기호"
        Me.sprSk_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSk_Sheet1.Columns.Get(7).Width = 70.0!
        Me.sprSk_Sheet1.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSk_Sheet1.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSk_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprSk_Sheet1.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprSk_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSk_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSk_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprSk_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprSk_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSk_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSk_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprSk_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprSk_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprSk_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSk_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSk_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprSk_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprSk_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSk_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSk_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprSk_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprSk_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'frmSkRead
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 330)
        Me.Controls.Add(Me.sprSk)
        Me.Controls.Add(Me.PanelEx1)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Font = New System.Drawing.Font("굴림", 10.0!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSkRead"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "환자별 상병"
        Me.PanelEx1.ResumeLayout(False)
        CType(Me.sprSk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSk_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents btnExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents sprSk As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSk_Sheet1 As FarPoint.Win.Spread.SheetView
End Class
