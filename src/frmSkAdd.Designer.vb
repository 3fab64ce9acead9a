<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmSkAdd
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSkAdd))
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.btn_exit = New DevComponents.DotNetBar.ButtonX()
        Me.btn_Add = New DevComponents.DotNetBar.ButtonX()
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.opt_Gubun2 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.opt_Gubun1 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.opt_Gubun0 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.txt_Seek = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.PanelEx3 = New DevComponents.DotNetBar.PanelEx()
        Me.spr_List = New FarPoint.Win.Spread.FpSpread()
        Me.spr_List_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.PanelEx4 = New DevComponents.DotNetBar.PanelEx()
        Me.spr_SK = New FarPoint.Win.Spread.FpSpread()
        Me.spr_SK_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.PanelEx5 = New DevComponents.DotNetBar.PanelEx()
        Me.spr_Code = New FarPoint.Win.Spread.FpSpread()
        Me.spr_Code_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.PanelEx1.SuspendLayout()
        Me.PanelEx2.SuspendLayout()
        Me.GroupPanel1.SuspendLayout()
        Me.PanelEx3.SuspendLayout()
        CType(Me.spr_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_List_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx4.SuspendLayout()
        CType(Me.spr_SK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_SK_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx5.SuspendLayout()
        CType(Me.spr_Code, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_Code_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx1.Controls.Add(Me.btn_exit)
        Me.PanelEx1.Controls.Add(Me.btn_Add)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(734, 44)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 0
        '
        'btn_exit
        '
        Me.btn_exit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_exit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_exit.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_exit.Location = New System.Drawing.Point(654, 4)
        Me.btn_exit.Name = "btn_exit"
        Me.btn_exit.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btn_exit.Size = New System.Drawing.Size(75, 35)
        Me.btn_exit.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btn_exit.Symbol = ChrW(&HF011)
        Me.btn_exit.SymbolColor = System.Drawing.Color.Red
        Me.btn_exit.TabIndex = 14
        Me.btn_exit.Text = "종료"
        '
        'btn_Add
        '
        Me.btn_Add.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_Add.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Add.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_Add.Location = New System.Drawing.Point(577, 4)
        Me.btn_Add.Name = "btn_Add"
        Me.btn_Add.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btn_Add.Size = New System.Drawing.Size(75, 35)
        Me.btn_Add.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btn_Add.Symbol = ChrW(&HF019)
        Me.btn_Add.TabIndex = 13
        Me.btn_Add.Text = "추가"
        '
        'PanelEx2
        '
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx2.Controls.Add(Me.GroupPanel1)
        Me.PanelEx2.Controls.Add(Me.LabelX3)
        Me.PanelEx2.Controls.Add(Me.txt_Seek)
        Me.PanelEx2.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx2.Location = New System.Drawing.Point(0, 44)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(734, 35)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx2.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.TabIndex = 4
        '
        'GroupPanel1
        '
        Me.GroupPanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel1.Controls.Add(Me.opt_Gubun2)
        Me.GroupPanel1.Controls.Add(Me.opt_Gubun1)
        Me.GroupPanel1.Controls.Add(Me.opt_Gubun0)
        Me.GroupPanel1.DisabledBackColor = System.Drawing.Color.Empty
        Me.GroupPanel1.Location = New System.Drawing.Point(8, 5)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(215, 25)
        '
        '
        '
        Me.GroupPanel1.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel1.Style.BackColorGradientAngle = 90
        Me.GroupPanel1.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel1.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderBottomWidth = 1
        Me.GroupPanel1.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel1.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderLeftWidth = 1
        Me.GroupPanel1.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderRightWidth = 1
        Me.GroupPanel1.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderTopWidth = 1
        Me.GroupPanel1.Style.CornerDiameter = 4
        Me.GroupPanel1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel1.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel1.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel1.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.GroupPanel1.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.GroupPanel1.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel1.TabIndex = 16
        '
        'opt_Gubun2
        '
        Me.opt_Gubun2.AutoSize = True
        '
        '
        '
        Me.opt_Gubun2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.opt_Gubun2.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.opt_Gubun2.Location = New System.Drawing.Point(142, 0)
        Me.opt_Gubun2.Name = "opt_Gubun2"
        Me.opt_Gubun2.Size = New System.Drawing.Size(64, 18)
        Me.opt_Gubun2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.opt_Gubun2.TabIndex = 0
        Me.opt_Gubun2.Text = "침술별"
        '
        'opt_Gubun1
        '
        Me.opt_Gubun1.AutoSize = True
        '
        '
        '
        Me.opt_Gubun1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.opt_Gubun1.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.opt_Gubun1.Location = New System.Drawing.Point(71, 0)
        Me.opt_Gubun1.Name = "opt_Gubun1"
        Me.opt_Gubun1.Size = New System.Drawing.Size(64, 18)
        Me.opt_Gubun1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.opt_Gubun1.TabIndex = 0
        Me.opt_Gubun1.Text = "약품별"
        '
        'opt_Gubun0
        '
        Me.opt_Gubun0.AutoSize = True
        '
        '
        '
        Me.opt_Gubun0.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.opt_Gubun0.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.opt_Gubun0.Checked = True
        Me.opt_Gubun0.CheckState = System.Windows.Forms.CheckState.Checked
        Me.opt_Gubun0.CheckValue = "Y"
        Me.opt_Gubun0.Location = New System.Drawing.Point(3, 1)
        Me.opt_Gubun0.Name = "opt_Gubun0"
        Me.opt_Gubun0.Size = New System.Drawing.Size(64, 18)
        Me.opt_Gubun0.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.opt_Gubun0.TabIndex = 0
        Me.opt_Gubun0.Text = "분류별"
        '
        'LabelX3
        '
        Me.LabelX3.AutoSize = True
        '
        '
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Location = New System.Drawing.Point(375, 9)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(31, 18)
        Me.LabelX3.TabIndex = 15
        Me.LabelX3.Text = "검색"
        '
        'txt_Seek
        '
        '
        '
        '
        Me.txt_Seek.Border.Class = "TextBoxBorder"
        Me.txt_Seek.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_Seek.Location = New System.Drawing.Point(413, 5)
        Me.txt_Seek.Name = "txt_Seek"
        Me.txt_Seek.PreventEnterBeep = True
        Me.txt_Seek.Size = New System.Drawing.Size(313, 21)
        Me.txt_Seek.TabIndex = 12
        '
        'PanelEx3
        '
        Me.PanelEx3.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx3.Controls.Add(Me.spr_List)
        Me.PanelEx3.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx3.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelEx3.Location = New System.Drawing.Point(0, 79)
        Me.PanelEx3.Name = "PanelEx3"
        Me.PanelEx3.Size = New System.Drawing.Size(368, 631)
        Me.PanelEx3.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx3.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx3.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx3.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx3.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx3.Style.GradientAngle = 90
        Me.PanelEx3.TabIndex = 8
        Me.PanelEx3.Text = "PanelEx3"
        '
        'spr_List
        '
        Me.spr_List.AccessibleDescription = ""
        Me.spr_List.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr_List.Location = New System.Drawing.Point(5, 6)
        Me.spr_List.Name = "spr_List"
        Me.spr_List.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_List_Sheet1})
        Me.spr_List.Size = New System.Drawing.Size(359, 619)
        Me.spr_List.TabIndex = 1
        '
        'spr_List_Sheet1
        '
        Me.spr_List_Sheet1.Reset()
        Me.spr_List_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.spr_List_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr_List_Sheet1.ColumnCount = 3
        Me.spr_List_Sheet1.RowCount = 20
        Me.spr_List_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "분류명칭"
        Me.spr_List_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "분류코드"
        Me.spr_List_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "구분"
        Me.spr_List_Sheet1.Columns.Get(0).Label = "분류명칭"
        Me.spr_List_Sheet1.Columns.Get(0).Locked = True
        Me.spr_List_Sheet1.Columns.Get(0).Width = 178.0!
        Me.spr_List_Sheet1.Columns.Get(1).Label = "분류코드"
        Me.spr_List_Sheet1.Columns.Get(1).Locked = True
        Me.spr_List_Sheet1.Columns.Get(1).Width = 89.0!
        Me.spr_List_Sheet1.Columns.Get(2).Label = "구분"
        Me.spr_List_Sheet1.Columns.Get(2).Locked = True
        Me.spr_List_Sheet1.Columns.Get(2).Width = 36.0!
        Me.spr_List_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr_List_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'PanelEx4
        '
        Me.PanelEx4.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx4.Controls.Add(Me.spr_SK)
        Me.PanelEx4.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx4.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx4.Location = New System.Drawing.Point(368, 79)
        Me.PanelEx4.Name = "PanelEx4"
        Me.PanelEx4.Size = New System.Drawing.Size(366, 372)
        Me.PanelEx4.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx4.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx4.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx4.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx4.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx4.Style.GradientAngle = 90
        Me.PanelEx4.TabIndex = 12
        Me.PanelEx4.Text = "PanelEx4"
        '
        'spr_SK
        '
        Me.spr_SK.AccessibleDescription = ""
        Me.spr_SK.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr_SK.Location = New System.Drawing.Point(4, 6)
        Me.spr_SK.Name = "spr_SK"
        Me.spr_SK.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_SK_Sheet1})
        Me.spr_SK.Size = New System.Drawing.Size(357, 359)
        Me.spr_SK.TabIndex = 0
        '
        'spr_SK_Sheet1
        '
        Me.spr_SK_Sheet1.Reset()
        Me.spr_SK_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.spr_SK_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr_SK_Sheet1.ColumnCount = 2
        Me.spr_SK_Sheet1.RowCount = 20
        Me.spr_SK_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "상병코드"
        Me.spr_SK_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "상병명칭"
        Me.spr_SK_Sheet1.Columns.Get(0).Label = "상병코드"
        Me.spr_SK_Sheet1.Columns.Get(0).Locked = True
        Me.spr_SK_Sheet1.Columns.Get(1).Label = "상병명칭"
        Me.spr_SK_Sheet1.Columns.Get(1).Locked = True
        Me.spr_SK_Sheet1.Columns.Get(1).Width = 240.0!
        Me.spr_SK_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr_SK_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'PanelEx5
        '
        Me.PanelEx5.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx5.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx5.Controls.Add(Me.spr_Code)
        Me.PanelEx5.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx5.Location = New System.Drawing.Point(368, 451)
        Me.PanelEx5.Name = "PanelEx5"
        Me.PanelEx5.Size = New System.Drawing.Size(366, 259)
        Me.PanelEx5.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx5.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx5.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx5.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx5.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx5.Style.GradientAngle = 90
        Me.PanelEx5.TabIndex = 16
        Me.PanelEx5.Text = "PanelEx5"
        '
        'spr_Code
        '
        Me.spr_Code.AccessibleDescription = ""
        Me.spr_Code.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr_Code.Location = New System.Drawing.Point(4, 6)
        Me.spr_Code.Name = "spr_Code"
        Me.spr_Code.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_Code_Sheet1})
        Me.spr_Code.Size = New System.Drawing.Size(357, 246)
        Me.spr_Code.TabIndex = 0
        '
        'spr_Code_Sheet1
        '
        Me.spr_Code_Sheet1.Reset()
        Me.spr_Code_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.spr_Code_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr_Code_Sheet1.ColumnCount = 2
        Me.spr_Code_Sheet1.RowCount = 0
        Me.spr_Code_Sheet1.ActiveColumnIndex = -1
        Me.spr_Code_Sheet1.ActiveRowIndex = -1
        Me.spr_Code_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "상병코드"
        Me.spr_Code_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "상병명칭"
        Me.spr_Code_Sheet1.Columns.Get(0).Label = "상병코드"
        Me.spr_Code_Sheet1.Columns.Get(0).Locked = True
        Me.spr_Code_Sheet1.Columns.Get(1).Label = "상병명칭"
        Me.spr_Code_Sheet1.Columns.Get(1).Locked = True
        Me.spr_Code_Sheet1.Columns.Get(1).Width = 240.0!
        Me.spr_Code_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr_Code_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'frmSkAdd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(734, 710)
        Me.Controls.Add(Me.PanelEx5)
        Me.Controls.Add(Me.PanelEx4)
        Me.Controls.Add(Me.PanelEx3)
        Me.Controls.Add(Me.PanelEx2)
        Me.Controls.Add(Me.PanelEx1)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSkAdd"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmSkAdd"
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx2.ResumeLayout(False)
        Me.PanelEx2.PerformLayout()
        Me.GroupPanel1.ResumeLayout(False)
        Me.GroupPanel1.PerformLayout()
        Me.PanelEx3.ResumeLayout(False)
        CType(Me.spr_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_List_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx4.ResumeLayout(False)
        CType(Me.spr_SK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_SK_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx5.ResumeLayout(False)
        CType(Me.spr_Code, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_Code_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PanelEx3 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PanelEx4 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PanelEx5 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents btn_exit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_Add As DevComponents.DotNetBar.ButtonX
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents opt_Gubun2 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents opt_Gubun1 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents opt_Gubun0 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txt_Seek As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents spr_List As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr_List_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents spr_SK As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr_SK_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents spr_Code As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr_Code_Sheet1 As FarPoint.Win.Spread.SheetView
End Class
