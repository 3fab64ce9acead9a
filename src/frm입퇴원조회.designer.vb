<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm입퇴원조회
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
        Me.components = New System.ComponentModel.Container()
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm입퇴원조회))
        Me.pnlTitle = New DevComponents.DotNetBar.PanelEx()
        Me.lblSearchGubun = New DevComponents.DotNetBar.LabelX()
        Me.chkTe = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.txtSeek = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.cmbChoice = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.cmdExit = New DevComponents.DotNetBar.ButtonX()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.sprIt = New FarPoint.Win.Spread.FpSpread()
        Me.sprIt_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.ctmsMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsm선택한내역추가 = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnlTitle.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.sprIt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprIt_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctmsMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlTitle
        '
        Me.pnlTitle.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlTitle.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.pnlTitle.Controls.Add(Me.lblSearchGubun)
        Me.pnlTitle.Controls.Add(Me.chkTe)
        Me.pnlTitle.Controls.Add(Me.txtSeek)
        Me.pnlTitle.Controls.Add(Me.cmbChoice)
        Me.pnlTitle.Controls.Add(Me.cmdExit)
        Me.pnlTitle.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTitle.Font = New System.Drawing.Font("돋움", 12.0!, System.Drawing.FontStyle.Bold)
        Me.pnlTitle.Location = New System.Drawing.Point(0, 0)
        Me.pnlTitle.Name = "pnlTitle"
        Me.pnlTitle.Size = New System.Drawing.Size(672, 36)
        '
        '
        '
        Me.pnlTitle.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnlTitle.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnlTitle.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlTitle.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlTitle.Style.GradientAngle = 90
        Me.pnlTitle.TabIndex = 275
        Me.pnlTitle.Tag = "-a"
        Me.pnlTitle.Text = "재원환자조회..."
        '
        'lblSearchGubun
        '
        '
        '
        '
        Me.lblSearchGubun.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblSearchGubun.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblSearchGubun.Location = New System.Drawing.Point(391, 6)
        Me.lblSearchGubun.Name = "lblSearchGubun"
        Me.lblSearchGubun.Size = New System.Drawing.Size(86, 23)
        Me.lblSearchGubun.TabIndex = 4
        '
        'chkTe
        '
        Me.chkTe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.chkTe.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkTe.Font = New System.Drawing.Font("돋움", 10.0!)
        Me.chkTe.Location = New System.Drawing.Point(483, 5)
        Me.chkTe.Name = "chkTe"
        Me.chkTe.Size = New System.Drawing.Size(106, 23)
        Me.chkTe.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.chkTe.TabIndex = 3
        Me.chkTe.Tag = "-w"
        Me.chkTe.Text = "퇴원환자조회"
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
        Me.txtSeek.Location = New System.Drawing.Point(250, 6)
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
        Me.cmbChoice.Location = New System.Drawing.Point(138, 5)
        Me.cmbChoice.Name = "cmbChoice"
        Me.cmbChoice.Size = New System.Drawing.Size(106, 24)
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
        Me.cmdExit.Location = New System.Drawing.Point(592, 3)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(67, 29)
        Me.cmdExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmdExit.Symbol = ChrW(&HF011)
        Me.cmdExit.SymbolColor = System.Drawing.Color.Red
        Me.cmdExit.SymbolSize = 15.0!
        Me.cmdExit.TabIndex = 0
        Me.cmdExit.Tag = "-t-h"
        Me.cmdExit.Text = "종료"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.sprIt)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 36)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(672, 318)
        Me.Panel1.TabIndex = 276
        '
        'sprIt
        '
        Me.sprIt.AccessibleDescription = ""
        Me.sprIt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprIt.Font = New System.Drawing.Font("돋움", 9.0!)
        Me.sprIt.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprIt.Location = New System.Drawing.Point(0, 0)
        Me.sprIt.Name = "sprIt"
        Me.sprIt.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprIt_Sheet1})
        Me.sprIt.Size = New System.Drawing.Size(672, 318)
        Me.sprIt.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprIt.TabIndex = 277
        '
        'sprIt_Sheet1
        '
        Me.sprIt_Sheet1.Reset()
        Me.sprIt_Sheet1.SheetName = "Sheet1"
        '벨리데이션 경고
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.sprIt_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprIt_Sheet1.ColumnCount = 15
        Me.sprIt_Sheet1.RowCount = 0
        Me.sprIt_Sheet1.RowHeader.ColumnCount = 0
        Me.sprIt_Sheet1.ActiveColumnIndex = -1
        Me.sprIt_Sheet1.ActiveRowIndex = -1
        Me.sprIt_Sheet1.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("CustomSkin2", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.LightGray, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, False, False, False, False, False, True, False, True, "ColumnHeaderDefaultEnhanced", "ColumnHeaderDefaultEnhanced", "RowHeaderDefaultEnhanced", "DataAreaDefault", "CornerDefaultEnhanced")
        CType(Me.sprIt_Sheet1.ColumnFooter.Columns.Default, FarPoint.Win.Spread.Column).VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprIt_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprIt_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprIt_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprIt_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnHeaderDefaultEnhanced"
        Me.sprIt_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        CType(Me.sprIt_Sheet1.ColumnFooter.Rows.Default, FarPoint.Win.Spread.Row).VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprIt_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprIt_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprIt_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprIt_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerDefaultEnhanced"
        Me.sprIt_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprIt_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = " C"
        Me.sprIt_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "차트번호"
        Me.sprIt_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "유형"
        Me.sprIt_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "수진자명"
        Me.sprIt_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "생년월일"
        Me.sprIt_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "성"
        Me.sprIt_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "나이"
        Me.sprIt_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "입원일자"
        Me.sprIt_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "입원시간"
        Me.sprIt_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "퇴원일자"
        Me.sprIt_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "퇴원시간"
        Me.sprIt_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "병실"
        Me.sprIt_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "사"
        Me.sprIt_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "진"
        CType(Me.sprIt_Sheet1.ColumnHeader.Columns.Default, FarPoint.Win.Spread.Column).VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprIt_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprIt_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprIt_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprIt_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderDefaultEnhanced"
        Me.sprIt_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        CType(Me.sprIt_Sheet1.ColumnHeader.Rows.Default, FarPoint.Win.Spread.Row).VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprIt_Sheet1.ColumnHeader.Rows.Get(0).Height = 28.0!
        Me.sprIt_Sheet1.Columns.Get(0).CellType = CheckBoxCellType1
        Me.sprIt_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIt_Sheet1.Columns.Get(0).Label = " C"
        Me.sprIt_Sheet1.Columns.Get(0).Tag = "C"
        Me.sprIt_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIt_Sheet1.Columns.Get(0).Width = 30.0!
        Me.sprIt_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("돋움", 9.0!)
        Me.sprIt_Sheet1.Columns.Get(1).Label = "차트번호"
        Me.sprIt_Sheet1.Columns.Get(1).Tag = "차트번호"
        Me.sprIt_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIt_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("돋움", 9.0!)
        Me.sprIt_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIt_Sheet1.Columns.Get(2).Label = "유형"
        Me.sprIt_Sheet1.Columns.Get(2).Tag = "유형"
        Me.sprIt_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIt_Sheet1.Columns.Get(2).Width = 35.0!
        Me.sprIt_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("돋움", 9.0!)
        Me.sprIt_Sheet1.Columns.Get(3).Label = "수진자명"
        Me.sprIt_Sheet1.Columns.Get(3).Tag = "수진자명"
        Me.sprIt_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIt_Sheet1.Columns.Get(3).Width = 65.0!
        Me.sprIt_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("돋움", 9.0!)
        Me.sprIt_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIt_Sheet1.Columns.Get(4).Label = "생년월일"
        Me.sprIt_Sheet1.Columns.Get(4).Tag = "생년월일"
        Me.sprIt_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIt_Sheet1.Columns.Get(4).Width = 75.0!
        Me.sprIt_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("돋움", 9.0!)
        Me.sprIt_Sheet1.Columns.Get(5).Label = "성"
        Me.sprIt_Sheet1.Columns.Get(5).Tag = "성"
        Me.sprIt_Sheet1.Columns.Get(5).Width = 24.0!
        Me.sprIt_Sheet1.Columns.Get(6).Font = New System.Drawing.Font("돋움", 9.0!)
        Me.sprIt_Sheet1.Columns.Get(6).Label = "나이"
        Me.sprIt_Sheet1.Columns.Get(6).Tag = "나이"
        Me.sprIt_Sheet1.Columns.Get(6).Width = 34.0!
        Me.sprIt_Sheet1.Columns.Get(7).Font = New System.Drawing.Font("돋움", 9.0!)
        Me.sprIt_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIt_Sheet1.Columns.Get(7).Label = "입원일자"
        Me.sprIt_Sheet1.Columns.Get(7).Tag = "입원일자"
        Me.sprIt_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIt_Sheet1.Columns.Get(7).Width = 80.0!
        Me.sprIt_Sheet1.Columns.Get(8).Font = New System.Drawing.Font("돋움", 9.0!)
        Me.sprIt_Sheet1.Columns.Get(8).Label = "입원시간"
        Me.sprIt_Sheet1.Columns.Get(8).Tag = "입원시간"
        Me.sprIt_Sheet1.Columns.Get(8).Width = 35.0!
        Me.sprIt_Sheet1.Columns.Get(9).Font = New System.Drawing.Font("돋움", 9.0!)
        Me.sprIt_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIt_Sheet1.Columns.Get(9).Label = "퇴원일자"
        Me.sprIt_Sheet1.Columns.Get(9).Tag = "퇴원일자"
        Me.sprIt_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIt_Sheet1.Columns.Get(9).Width = 80.0!
        Me.sprIt_Sheet1.Columns.Get(10).Font = New System.Drawing.Font("돋움", 9.0!)
        Me.sprIt_Sheet1.Columns.Get(10).Label = "퇴원시간"
        Me.sprIt_Sheet1.Columns.Get(10).Tag = "퇴원시간"
        Me.sprIt_Sheet1.Columns.Get(10).Width = 35.0!
        Me.sprIt_Sheet1.Columns.Get(11).Font = New System.Drawing.Font("돋움", 9.0!)
        Me.sprIt_Sheet1.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIt_Sheet1.Columns.Get(11).Label = "병실"
        Me.sprIt_Sheet1.Columns.Get(11).Tag = "병실"
        Me.sprIt_Sheet1.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIt_Sheet1.Columns.Get(11).Width = 85.0!
        Me.sprIt_Sheet1.Columns.Get(12).Font = New System.Drawing.Font("돋움", 9.0!)
        Me.sprIt_Sheet1.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIt_Sheet1.Columns.Get(12).Label = "사"
        Me.sprIt_Sheet1.Columns.Get(12).Tag = "사"
        Me.sprIt_Sheet1.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIt_Sheet1.Columns.Get(12).Width = 22.0!
        Me.sprIt_Sheet1.Columns.Get(13).Font = New System.Drawing.Font("돋움", 9.0!)
        Me.sprIt_Sheet1.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIt_Sheet1.Columns.Get(13).Label = "진"
        Me.sprIt_Sheet1.Columns.Get(13).Tag = "진"
        Me.sprIt_Sheet1.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIt_Sheet1.Columns.Get(13).Width = 22.0!
        Me.sprIt_Sheet1.Columns.Get(14).Tag = "N"
        Me.sprIt_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprIt_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprIt_Sheet1.DefaultStyle.Locked = False
        Me.sprIt_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprIt_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprIt_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprIt_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprIt_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarDefaultEnhanced"
        Me.sprIt_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprIt_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprIt_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprIt_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprIt_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderDefaultEnhanced"
        Me.sprIt_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprIt_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.ExtendedSelect
        Me.sprIt_Sheet1.Protect = True
        CType(Me.sprIt_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        CType(Me.sprIt_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprIt_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprIt_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprIt_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprIt_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefaultEnhanced"
        Me.sprIt_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        CType(Me.sprIt_Sheet1.RowHeader.Rows.Default, FarPoint.Win.Spread.Row).VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '벨리데이션 경고
        'Exception when setting SelectionPolicy: fpSpread1_Sheet1.Select is not using range
        Me.sprIt_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.MultiRange
        Me.sprIt_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.sprIt_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprIt_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprIt_Sheet1.SheetCornerStyle.Locked = False
        Me.sprIt_Sheet1.SheetCornerStyle.Parent = "CornerDefaultEnhanced"
        Me.sprIt_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIt_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprIt_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'ctmsMenu
        '
        Me.ctmsMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsm선택한내역추가})
        Me.ctmsMenu.Name = "ctmsMenu"
        Me.ctmsMenu.Size = New System.Drawing.Size(203, 48)
        '
        'tsm선택한내역추가
        '
        Me.tsm선택한내역추가.Name = "tsm선택한내역추가"
        Me.tsm선택한내역추가.Size = New System.Drawing.Size(202, 22)
        Me.tsm선택한내역추가.Text = "선택한 입퇴원내역 추가"
        '
        'frm입퇴원조회
        '
        Me.ClientSize = New System.Drawing.Size(672, 354)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlTitle)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(2500, 1500)
        Me.Name = "frm입퇴원조회"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "입퇴원조회"
        Me.pnlTitle.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.sprIt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprIt_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctmsMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlTitle As DevComponents.DotNetBar.PanelEx
    Friend WithEvents txtSeek As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents cmbChoice As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents cmdExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents chkTe As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents sprIt As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprIt_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents lblSearchGubun As DevComponents.DotNetBar.LabelX
    Friend WithEvents ctmsMenu As ContextMenuStrip
    Friend WithEvents tsm선택한내역추가 As ToolStripMenuItem
End Class
