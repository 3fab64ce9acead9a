<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmAddtionalService
    Inherits System.Windows.Forms.Form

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
        Dim FpSpread1_Sheet1_Column0_CellType As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim FpSpread1_Sheet1_Column1_CellType As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAddtionalService))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.sprList = New FarPoint.Win.Spread.FpSpread()
        Me.sprList_부가서비스항목 = New FarPoint.Win.Spread.SheetView()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.pdf = New DevExpress.XtraPdfViewer.PdfViewer()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnOk = New DevExpress.XtraEditors.SimpleButton()
        Me.btnExit = New DevExpress.XtraEditors.SimpleButton()
        Me.lblTitle = New DevExpress.XtraEditors.LabelControl()
        Me.cmsMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.전체선택 = New System.Windows.Forms.ToolStripMenuItem()
        Me.전체취소 = New System.Windows.Forms.ToolStripMenuItem()
        Me.선택항목문의하기 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1.SuspendLayout()
        CType(Me.sprList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprList_부가서비스항목, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.cmsMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.sprList)
        Me.Panel1.Controls.Add(Me.Panel5)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(338, 861)
        Me.Panel1.TabIndex = 0
        '
        'sprList
        '
        Me.sprList.AccessibleDescription = "sprList, 부가서비스항목, Row 0, Column 0"
        Me.sprList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprList.EditModeReplace = True
        Me.sprList.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprList.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprList.Location = New System.Drawing.Point(0, 0)
        Me.sprList.Name = "sprList"
        Me.sprList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprList_부가서비스항목})
        Me.sprList.Size = New System.Drawing.Size(338, 664)
        Me.sprList.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016Colorful
        Me.sprList.TabIndex = 146
        Me.sprList.TabStrip.ButtonPolicy = FarPoint.Win.Spread.TabStripButtonPolicy.AsNeeded
        Me.sprList.TabStripInsertTab = False
        Me.sprList.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating
        Me.sprList.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'sprList_부가서비스항목
        '
        Me.sprList_부가서비스항목.Reset()
        Me.sprList_부가서비스항목.SheetName = "부가서비스항목"
        Me.sprList_부가서비스항목.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprList_부가서비스항목.ColumnCount = 3
        Me.sprList_부가서비스항목.RowCount = 15
        Me.sprList_부가서비스항목.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprList_부가서비스항목.Cells.Get(0, 1).Value = "SMS(Short Message Service)"
        Me.sprList_부가서비스항목.Cells.Get(1, 1).Value = "카카오비즈메세지"
        Me.sprList_부가서비스항목.Cells.Get(2, 1).Value = "통화매니저(KT, U+)"
        Me.sprList_부가서비스항목.Cells.Get(3, 1).Value = "키오스크(KIOSK)"
        Me.sprList_부가서비스항목.Cells.Get(4, 1).Value = "하이웹넷(실손보험 바로청구 서비스)"
        Me.sprList_부가서비스항목.Cells.Get(5, 1).Value = "Tablet 동의서"
        Me.sprList_부가서비스항목.Cells.Get(6, 1).Value = "Tablet Chart"
        Me.sprList_부가서비스항목.Cells.Get(7, 1).Value = "의료용 공인인증서(eclick-sign)"
        Me.sprList_부가서비스항목.Cells.Get(8, 1).Value = "복약지도안내문"
        Me.sprList_부가서비스항목.Cells.Get(9, 1).Value = "청구사전점검 서비스(스마트체크, 프리체크)"
        Me.sprList_부가서비스항목.Cells.Get(10, 1).Value = "케어 프로그램 연동(소모품 관리)"
        Me.sprList_부가서비스항목.Cells.Get(11, 1).Value = "더존 회계프로그램 연동"
        Me.sprList_부가서비스항목.Cells.Get(12, 1).Value = "환자안전관리연동(Secom, 캡스, 지올린)"
        Me.sprList_부가서비스항목.Cells.Get(13, 1).Value = "메디통(환자안전사고보고)연동"
        Me.sprList_부가서비스항목.Cells.Get(14, 1).Value = "클릭데스크(타블릿 접수)"
        Me.sprList_부가서비스항목.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprList_부가서비스항목.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_부가서비스항목.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_부가서비스항목.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_부가서비스항목.ColumnFooter.DefaultStyle.Locked = False
        Me.sprList_부가서비스항목.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016Colorful"
        Me.sprList_부가서비스항목.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList_부가서비스항목.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprList_부가서비스항목.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprList_부가서비스항목.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_부가서비스항목.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_부가서비스항목.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_부가서비스항목.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprList_부가서비스항목.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016Colorful"
        Me.sprList_부가서비스항목.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList_부가서비스항목.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprList_부가서비스항목.ColumnHeader.Cells.Get(0, 0).Value = " "
        Me.sprList_부가서비스항목.ColumnHeader.Cells.Get(0, 1).Value = "항 목"
        Me.sprList_부가서비스항목.ColumnHeader.Cells.Get(0, 2).Value = " "
        Me.sprList_부가서비스항목.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprList_부가서비스항목.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_부가서비스항목.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_부가서비스항목.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_부가서비스항목.ColumnHeader.DefaultStyle.Locked = False
        Me.sprList_부가서비스항목.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016Colorful"
        Me.sprList_부가서비스항목.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList_부가서비스항목.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprList_부가서비스항목.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        FpSpread1_Sheet1_Column0_CellType.TextAlign = FarPoint.Win.ButtonTextAlign.TextLeftPictureRight
        Me.sprList_부가서비스항목.Columns.Get(0).CellType = FpSpread1_Sheet1_Column0_CellType
        Me.sprList_부가서비스항목.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_부가서비스항목.Columns.Get(0).Label = " "
        Me.sprList_부가서비스항목.Columns.Get(0).Tag = "0"
        Me.sprList_부가서비스항목.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_부가서비스항목.Columns.Get(0).Width = 30.0!
        Me.sprList_부가서비스항목.Columns.Get(1).CellType = FpSpread1_Sheet1_Column1_CellType
        Me.sprList_부가서비스항목.Columns.Get(1).Font = New System.Drawing.Font("돋움", 11.0!)
        Me.sprList_부가서비스항목.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_부가서비스항목.Columns.Get(1).Label = "항 목"
        Me.sprList_부가서비스항목.Columns.Get(1).Locked = True
        Me.sprList_부가서비스항목.Columns.Get(1).Tag = "부가서비스항목"
        Me.sprList_부가서비스항목.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_부가서비스항목.Columns.Get(1).Width = 303.0!
        Me.sprList_부가서비스항목.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_부가서비스항목.Columns.Get(2).Label = " "
        Me.sprList_부가서비스항목.Columns.Get(2).Locked = True
        Me.sprList_부가서비스항목.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_부가서비스항목.Columns.Get(2).Visible = False
        Me.sprList_부가서비스항목.Columns.Get(2).Width = 40.0!
        Me.sprList_부가서비스항목.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_부가서비스항목.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_부가서비스항목.DefaultStyle.Locked = False
        Me.sprList_부가서비스항목.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprList_부가서비스항목.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_부가서비스항목.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_부가서비스항목.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_부가서비스항목.FilterBar.DefaultStyle.Locked = False
        Me.sprList_부가서비스항목.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016Colorful"
        Me.sprList_부가서비스항목.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList_부가서비스항목.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprList_부가서비스항목.FilterBarHeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.sprList_부가서비스항목.FilterBarHeaderStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.sprList_부가서비스항목.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_부가서비스항목.FilterBarHeaderStyle.Locked = False
        Me.sprList_부가서비스항목.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016Colorful"
        Me.sprList_부가서비스항목.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_부가서비스항목.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprList_부가서비스항목.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprList_부가서비스항목.Protect = True
        Me.sprList_부가서비스항목.RowHeader.Columns.Default.Resizable = False
        Me.sprList_부가서비스항목.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprList_부가서비스항목.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_부가서비스항목.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_부가서비스항목.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_부가서비스항목.RowHeader.DefaultStyle.Locked = False
        Me.sprList_부가서비스항목.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016Colorful"
        Me.sprList_부가서비스항목.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList_부가서비스항목.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprList_부가서비스항목.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprList_부가서비스항목.RowHeader.Visible = False
        Me.sprList_부가서비스항목.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_부가서비스항목.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_부가서비스항목.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_부가서비스항목.SheetCornerStyle.Locked = False
        Me.sprList_부가서비스항목.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016Colorful"
        Me.sprList_부가서비스항목.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList_부가서비스항목.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprList_부가서비스항목.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.GroupBox5)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(0, 664)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(338, 197)
        Me.Panel5.TabIndex = 147
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox5.Font = New System.Drawing.Font("맑은 고딕", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(338, 197)
        Me.GroupBox5.TabIndex = 356
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "안내"
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Font = New System.Drawing.Font("맑은 고딕", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(3, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(332, 169)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "좌측 리스트의 부가서비스 항목을 체크한 후 우측 상단의 ""문의하기"" 버튼을 눌러 문의하시면, 담당자가 확인 후에 연락 드리겠습니다" &
    "."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Panel4)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(338, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(846, 861)
        Me.Panel2.TabIndex = 1
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.pdf)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 54)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(846, 807)
        Me.Panel4.TabIndex = 1
        '
        'pdf
        '
        Me.pdf.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pdf.Location = New System.Drawing.Point(0, 0)
        Me.pdf.Name = "pdf"
        Me.pdf.NavigationPanePageVisibility = DevExpress.XtraPdfViewer.PdfNavigationPanePageVisibility.None
        Me.pdf.Size = New System.Drawing.Size(846, 807)
        Me.pdf.TabIndex = 13
        Me.pdf.ZoomMode = DevExpress.XtraPdfViewer.PdfZoomMode.FitToVisible
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.btnOk)
        Me.Panel3.Controls.Add(Me.btnExit)
        Me.Panel3.Controls.Add(Me.lblTitle)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(846, 54)
        Me.Panel3.TabIndex = 0
        '
        'btnOk
        '
        Me.btnOk.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnOk.Appearance.Options.UseFont = True
        Me.btnOk.ImageOptions.Image = CType(resources.GetObject("btnOk.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOk.Location = New System.Drawing.Point(635, 3)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(95, 47)
        Me.btnOk.TabIndex = 10007
        Me.btnOk.Text = "문의하기&R"
        '
        'btnExit
        '
        Me.btnExit.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnExit.Appearance.Options.UseFont = True
        Me.btnExit.ImageOptions.Image = CType(resources.GetObject("btnExit.ImageOptions.Image"), System.Drawing.Image)
        Me.btnExit.Location = New System.Drawing.Point(736, 3)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(95, 47)
        Me.btnExit.TabIndex = 10006
        Me.btnExit.Text = "닫기&X"
        '
        'lblTitle
        '
        Me.lblTitle.Appearance.Font = New System.Drawing.Font("맑은 고딕", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblTitle.Appearance.Options.UseFont = True
        Me.lblTitle.Location = New System.Drawing.Point(6, 9)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(0, 37)
        Me.lblTitle.TabIndex = 0
        '
        'cmsMenu
        '
        Me.cmsMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.전체선택, Me.전체취소, Me.선택항목문의하기})
        Me.cmsMenu.Name = "cmsMenu"
        Me.cmsMenu.Size = New System.Drawing.Size(179, 70)
        '
        '전체선택
        '
        Me.전체선택.Name = "전체선택"
        Me.전체선택.Size = New System.Drawing.Size(178, 22)
        Me.전체선택.Text = "전체 선택"
        '
        '전체취소
        '
        Me.전체취소.Name = "전체취소"
        Me.전체취소.Size = New System.Drawing.Size(178, 22)
        Me.전체취소.Text = "전체 취소"
        '
        '선택항목문의하기
        '
        Me.선택항목문의하기.Name = "선택항목문의하기"
        Me.선택항목문의하기.Size = New System.Drawing.Size(178, 22)
        Me.선택항목문의하기.Text = "선택 항목 문의하기"
        '
        'FrmAddtionalService
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1184, 861)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmAddtionalService"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "부가서비스 문의"
        Me.Panel1.ResumeLayout(False)
        CType(Me.sprList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprList_부가서비스항목, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.cmsMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents sprList As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprList_부가서비스항목 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents lblTitle As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Panel4 As Panel
    Friend WithEvents btnOk As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnExit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents pdf As DevExpress.XtraPdfViewer.PdfViewer
    Friend WithEvents cmsMenu As ContextMenuStrip
    Friend WithEvents 전체선택 As ToolStripMenuItem
    Friend WithEvents 전체취소 As ToolStripMenuItem
    Friend WithEvents 선택항목문의하기 As ToolStripMenuItem
    Friend WithEvents Panel5 As Panel
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents Label4 As Label
End Class
