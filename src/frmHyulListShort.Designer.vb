<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHyulListShort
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim EnhancedFocusIndicatorRenderer1 As FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer()
        Dim EnhancedScrollBarRenderer1 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim EnhancedScrollBarRenderer2 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHyulListShort))
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.btn_exit = New DevComponents.DotNetBar.ButtonX()
        Me.btn_Add = New DevComponents.DotNetBar.ButtonX()
        Me.txt_Seek = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.spr_Hy = New FarPoint.Win.Spread.FpSpread()
        Me.spr_Hy_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.PanelEx1.SuspendLayout()
        CType(Me.spr_Hy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_Hy_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx1.Controls.Add(Me.LabelX3)
        Me.PanelEx1.Controls.Add(Me.btn_exit)
        Me.PanelEx1.Controls.Add(Me.btn_Add)
        Me.PanelEx1.Controls.Add(Me.txt_Seek)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(430, 40)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 0
        '
        'LabelX3
        '
        Me.LabelX3.AutoSize = True
        '
        '
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Location = New System.Drawing.Point(8, 12)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(56, 18)
        Me.LabelX3.TabIndex = 11
        Me.LabelX3.Text = "경혈조회"
        '
        'btn_exit
        '
        Me.btn_exit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_exit.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_exit.Location = New System.Drawing.Point(350, 5)
        Me.btn_exit.Name = "btn_exit"
        Me.btn_exit.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btn_exit.Size = New System.Drawing.Size(75, 30)
        Me.btn_exit.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btn_exit.Symbol = ChrW(&HF011)
        Me.btn_exit.SymbolColor = System.Drawing.Color.Red
        Me.btn_exit.SymbolSize = 15.0!
        Me.btn_exit.TabIndex = 9
        Me.btn_exit.Text = "종료"
        '
        'btn_Add
        '
        Me.btn_Add.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_Add.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_Add.Location = New System.Drawing.Point(273, 5)
        Me.btn_Add.Name = "btn_Add"
        Me.btn_Add.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btn_Add.Size = New System.Drawing.Size(75, 30)
        Me.btn_Add.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btn_Add.Symbol = ChrW(&HF019)
        Me.btn_Add.SymbolSize = 15.0!
        Me.btn_Add.TabIndex = 8
        Me.btn_Add.Text = "추가"
        '
        'txt_Seek
        '
        '
        '
        '
        Me.txt_Seek.Border.Class = "TextBoxBorder"
        Me.txt_Seek.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_Seek.Location = New System.Drawing.Point(81, 9)
        Me.txt_Seek.Name = "txt_Seek"
        Me.txt_Seek.PreventEnterBeep = True
        Me.txt_Seek.Size = New System.Drawing.Size(163, 21)
        Me.txt_Seek.TabIndex = 7
        '
        'spr_Hy
        '
        Me.spr_Hy.AccessibleDescription = ""
        Me.spr_Hy.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spr_Hy.FocusRenderer = EnhancedFocusIndicatorRenderer1
        Me.spr_Hy.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.spr_Hy.HorizontalScrollBar.Name = ""
        Me.spr_Hy.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer1
        Me.spr_Hy.HorizontalScrollBar.TabIndex = 9
        Me.spr_Hy.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.spr_Hy.Location = New System.Drawing.Point(0, 40)
        Me.spr_Hy.Name = "spr_Hy"
        Me.spr_Hy.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_Hy_Sheet1})
        Me.spr_Hy.Size = New System.Drawing.Size(430, 467)
        Me.spr_Hy.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2007
        Me.spr_Hy.TabIndex = 4
        Me.spr_Hy.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.spr_Hy.VerticalScrollBar.Name = ""
        Me.spr_Hy.VerticalScrollBar.Renderer = EnhancedScrollBarRenderer2
        Me.spr_Hy.VerticalScrollBar.TabIndex = 10
        '
        'spr_Hy_Sheet1
        '
        Me.spr_Hy_Sheet1.Reset()
        Me.spr_Hy_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.spr_Hy_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr_Hy_Sheet1.ColumnCount = 4
        Me.spr_Hy_Sheet1.RowCount = 10
        Me.spr_Hy_Sheet1.RowHeader.ColumnCount = 0
        Me.spr_Hy_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_Hy_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_Hy_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.spr_Hy_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_Hy_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_Hy_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_Hy_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_Hy_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_Hy_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "혈명"
        Me.spr_Hy_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "코드"
        Me.spr_Hy_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "혈명"
        Me.spr_Hy_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "코드"
        Me.spr_Hy_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_Hy_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_Hy_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.spr_Hy_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_Hy_Sheet1.Columns.Get(0).Label = "혈명"
        Me.spr_Hy_Sheet1.Columns.Get(0).Width = 120.0!
        Me.spr_Hy_Sheet1.Columns.Get(1).Label = "코드"
        Me.spr_Hy_Sheet1.Columns.Get(1).Width = 83.0!
        Me.spr_Hy_Sheet1.Columns.Get(2).Label = "혈명"
        Me.spr_Hy_Sheet1.Columns.Get(2).Width = 121.0!
        Me.spr_Hy_Sheet1.Columns.Get(3).Label = "코드"
        Me.spr_Hy_Sheet1.Columns.Get(3).Width = 84.0!
        Me.spr_Hy_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_Hy_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_Hy_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.spr_Hy_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_Hy_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_Hy_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_Hy_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.spr_Hy_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_Hy_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.spr_Hy_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr_Hy_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_Hy_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_Hy_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.spr_Hy_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_Hy_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_Hy_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_Hy_Sheet1.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_Hy_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_Hy_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'frmHyulListShort
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(430, 507)
        Me.Controls.Add(Me.spr_Hy)
        Me.Controls.Add(Me.PanelEx1)
        Me.DoubleBuffered = true
        Me.EnableGlass = false
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.Name = "frmHyulListShort"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "경혈조회"
        Me.PanelEx1.ResumeLayout(false)
        Me.PanelEx1.PerformLayout
        CType(Me.spr_Hy,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.spr_Hy_Sheet1,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub

    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents spr_Hy As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr_Hy_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btn_exit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_Add As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txt_Seek As DevComponents.DotNetBar.Controls.TextBoxX
End Class
