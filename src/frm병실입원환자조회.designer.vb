<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm병실입원환자조회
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm병실입원환자조회))
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.cmdExit = New DevComponents.DotNetBar.ButtonX()
        Me.txtBsCode = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblBsinfo = New DevComponents.DotNetBar.LabelX()
        Me.txtYmd = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblYmd = New DevComponents.DotNetBar.LabelX()
        Me.sprBs = New FarPoint.Win.Spread.FpSpread()
        Me.sprBs_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.PanelEx1.SuspendLayout
        CType(Me.sprBs,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.sprBs_Sheet1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx1.Controls.Add(Me.cmdExit)
        Me.PanelEx1.Controls.Add(Me.txtBsCode)
        Me.PanelEx1.Controls.Add(Me.lblBsinfo)
        Me.PanelEx1.Controls.Add(Me.txtYmd)
        Me.PanelEx1.Controls.Add(Me.lblYmd)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(521, 42)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 273
        Me.PanelEx1.Tag = "-a"
        '
        'cmdExit
        '
        Me.cmdExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmdExit.Location = New System.Drawing.Point(437, 6)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(8)
        Me.cmdExit.Size = New System.Drawing.Size(81, 29)
        Me.cmdExit.Symbol = ChrW(&HF011)
        Me.cmdExit.SymbolColor = System.Drawing.Color.Red
        Me.cmdExit.SymbolSize = 15!
        Me.cmdExit.TabIndex = 277
        Me.cmdExit.Tag = "-a"
        Me.cmdExit.Text = "종료(&X)"
        '
        'txtBsCode
        '
        '
        '
        '
        Me.txtBsCode.Border.Class = "TextBoxBorder"
        Me.txtBsCode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBsCode.DisabledBackColor = System.Drawing.Color.White
        Me.txtBsCode.Font = New System.Drawing.Font("돋움", 9.75!)
        Me.txtBsCode.Location = New System.Drawing.Point(238, 10)
        Me.txtBsCode.MaxLength = 2
        Me.txtBsCode.Name = "txtBsCode"
        Me.txtBsCode.PreventEnterBeep = true
        Me.txtBsCode.ReadOnly = true
        Me.txtBsCode.Size = New System.Drawing.Size(193, 22)
        Me.txtBsCode.TabIndex = 43
        Me.txtBsCode.Tag = "-a"
        '
        'lblBsinfo
        '
        '
        '
        '
        Me.lblBsinfo.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.DoubleLine
        Me.lblBsinfo.BackgroundStyle.BorderColor = System.Drawing.Color.Black
        Me.lblBsinfo.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.DoubleLine
        Me.lblBsinfo.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.DoubleLine
        Me.lblBsinfo.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.DoubleLine
        Me.lblBsinfo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblBsinfo.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblBsinfo.ForeColor = System.Drawing.Color.Black
        Me.lblBsinfo.Location = New System.Drawing.Point(164, 10)
        Me.lblBsinfo.Name = "lblBsinfo"
        Me.lblBsinfo.Size = New System.Drawing.Size(68, 22)
        Me.lblBsinfo.TabIndex = 42
        Me.lblBsinfo.Tag = "-a"
        Me.lblBsinfo.Text = "병실정보 : "
        Me.lblBsinfo.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'txtYmd
        '
        '
        '
        '
        Me.txtYmd.Border.Class = "TextBoxBorder"
        Me.txtYmd.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtYmd.DisabledBackColor = System.Drawing.Color.White
        Me.txtYmd.Font = New System.Drawing.Font("돋움", 9.75!)
        Me.txtYmd.Location = New System.Drawing.Point(77, 10)
        Me.txtYmd.MaxLength = 2
        Me.txtYmd.Name = "txtYmd"
        Me.txtYmd.PreventEnterBeep = true
        Me.txtYmd.ReadOnly = true
        Me.txtYmd.Size = New System.Drawing.Size(81, 22)
        Me.txtYmd.TabIndex = 41
        Me.txtYmd.Tag = "-a"
        '
        'lblYmd
        '
        '
        '
        '
        Me.lblYmd.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.DoubleLine
        Me.lblYmd.BackgroundStyle.BorderColor = System.Drawing.Color.Black
        Me.lblYmd.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.DoubleLine
        Me.lblYmd.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.DoubleLine
        Me.lblYmd.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.DoubleLine
        Me.lblYmd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblYmd.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblYmd.ForeColor = System.Drawing.Color.Black
        Me.lblYmd.Location = New System.Drawing.Point(3, 10)
        Me.lblYmd.Name = "lblYmd"
        Me.lblYmd.Size = New System.Drawing.Size(68, 22)
        Me.lblYmd.TabIndex = 40
        Me.lblYmd.Tag = "-a"
        Me.lblYmd.Text = "기준일자 : "
        Me.lblYmd.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'sprBs
        '
        Me.sprBs.AccessibleDescription = ""
        Me.sprBs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprBs.FocusRenderer = FlatFocusIndicatorRenderer1
        Me.sprBs.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129,Byte))
        Me.sprBs.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprBs.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.sprBs.HorizontalScrollBar.Renderer = FlatScrollBarRenderer1
        Me.sprBs.HorizontalScrollBar.TabIndex = 13
        Me.sprBs.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprBs.Location = New System.Drawing.Point(0, 42)
        Me.sprBs.Name = "sprBs"
        Me.sprBs.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBs_Sheet1})
        Me.sprBs.Size = New System.Drawing.Size(521, 276)
        Me.sprBs.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprBs.TabIndex = 277
        Me.sprBs.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprBs.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.sprBs.VerticalScrollBar.Renderer = FlatScrollBarRenderer2
        Me.sprBs.VerticalScrollBar.TabIndex = 14
        '
        'sprBs_Sheet1
        '
        Me.sprBs_Sheet1.Reset
        Me.sprBs_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprBs_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprBs_Sheet1.ColumnCount = 7
        Me.sprBs_Sheet1.RowCount = 0
        Me.sprBs_Sheet1.ActiveColumnIndex = -1
        Me.sprBs_Sheet1.ActiveRowIndex = -1
        Me.sprBs_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBs_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprBs_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprBs_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBs_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBs_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprBs_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprBs_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBs_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "번호"
        Me.sprBs_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "차트번호"
        Me.sprBs_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "수진자명"
        Me.sprBs_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "성"
        Me.sprBs_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "나이"
        Me.sprBs_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "입원일자"
        Me.sprBs_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "퇴원일자"
        Me.sprBs_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBs_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprBs_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprBs_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBs_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBs_Sheet1.Columns.Get(0).Label = "번호"
        Me.sprBs_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBs_Sheet1.Columns.Get(0).Width = 40!
        Me.sprBs_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBs_Sheet1.Columns.Get(1).Label = "차트번호"
        Me.sprBs_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBs_Sheet1.Columns.Get(1).Width = 70!
        Me.sprBs_Sheet1.Columns.Get(2).Label = "수진자명"
        Me.sprBs_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBs_Sheet1.Columns.Get(2).Width = 75!
        Me.sprBs_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBs_Sheet1.Columns.Get(3).Label = "성"
        Me.sprBs_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBs_Sheet1.Columns.Get(3).Width = 40!
        Me.sprBs_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBs_Sheet1.Columns.Get(4).Label = "나이"
        Me.sprBs_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBs_Sheet1.Columns.Get(4).Width = 45!
        Me.sprBs_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBs_Sheet1.Columns.Get(5).Label = "입원일자"
        Me.sprBs_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBs_Sheet1.Columns.Get(5).Width = 92!
        Me.sprBs_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBs_Sheet1.Columns.Get(6).Label = "퇴원일자"
        Me.sprBs_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBs_Sheet1.Columns.Get(6).VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprBs_Sheet1.Columns.Get(6).Width = 92!
        Me.sprBs_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBs_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprBs_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprBs_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBs_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBs_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprBs_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprBs_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBs_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.ExtendedSelect
        Me.sprBs_Sheet1.RowHeader.Columns.Default.Resizable = false
        Me.sprBs_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBs_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprBs_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprBs_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBs_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.MultiRange
        Me.sprBs_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.sprBs_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBs_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprBs_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprBs_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBs_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'frm병실입원환자조회
        '
        Me.ClientSize = New System.Drawing.Size(521, 318)
        Me.Controls.Add(Me.sprBs)
        Me.Controls.Add(Me.PanelEx1)
        Me.DoubleBuffered = true
        Me.EnableGlass = false
        Me.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129,Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(2500, 1500)
        Me.Name = "frm병실입원환자조회"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "병실 입원환자"
        Me.PanelEx1.ResumeLayout(false)
        CType(Me.sprBs,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.sprBs_Sheet1,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub

    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents txtBsCode As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lblBsinfo As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtYmd As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lblYmd As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmdExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents sprBs As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprBs_Sheet1 As FarPoint.Win.Spread.SheetView

End Class
