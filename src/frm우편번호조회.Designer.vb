<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm우편번호조회
    Inherits DevExpress.XtraEditors.XtraForm

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.rgKind = New DevExpress.XtraEditors.RadioGroup()
        Me.cmbSido = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtSearch = New DevExpress.XtraEditors.TextEdit()
        Me.btnSearch = New DevExpress.XtraEditors.SimpleButton()
        Me.btnExit = New DevExpress.XtraEditors.SimpleButton()
        Me.lblMessage = New DevExpress.XtraEditors.LabelControl()
        Me.sprPost = New FarPoint.Win.Spread.FpSpread()
        Me.sprPost_Sheet1 = New FarPoint.Win.Spread.SheetView()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.rgKind.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSido.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSearch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPost_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.rgKind)
        Me.PanelControl1.Controls.Add(Me.cmbSido)
        Me.PanelControl1.Controls.Add(Me.txtSearch)
        Me.PanelControl1.Controls.Add(Me.btnSearch)
        Me.PanelControl1.Controls.Add(Me.btnExit)
        Me.PanelControl1.Controls.Add(Me.lblMessage)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(760, 58)
        Me.PanelControl1.TabIndex = 0
        '
        'rgKind
        '
        Me.rgKind.EditValue = "지번"
        Me.rgKind.Location = New System.Drawing.Point(5, 3)
        Me.rgKind.Name = "rgKind"
        Me.rgKind.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("지번", "지번"), New DevExpress.XtraEditors.Controls.RadioGroupItem("도로명", "도로명"), New DevExpress.XtraEditors.Controls.RadioGroupItem("API", "API")})
        Me.rgKind.Size = New System.Drawing.Size(190, 25)
        Me.rgKind.TabIndex = 3
        '
        'cmbSido
        '
        Me.cmbSido.Location = New System.Drawing.Point(200, 5)
        Me.cmbSido.Name = "cmbSido"
        Me.cmbSido.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSido.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbSido.Size = New System.Drawing.Size(140, 22)
        Me.cmbSido.TabIndex = 4
        Me.cmbSido.Visible = False
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(345, 5)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(230, 22)
        Me.txtSearch.TabIndex = 0
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(580, 4)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(80, 24)
        Me.btnSearch.TabIndex = 1
        Me.btnSearch.Text = "조회"
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(665, 4)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(80, 24)
        Me.btnExit.TabIndex = 2
        Me.btnExit.Text = "종료"
        '
        'lblMessage
        '
        Me.lblMessage.Location = New System.Drawing.Point(8, 36)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(740, 14)
        Me.lblMessage.TabIndex = 5
        Me.lblMessage.Text = ""
        '
        'sprPost
        '
        Me.sprPost.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprPost.Location = New System.Drawing.Point(0, 58)
        Me.sprPost.Name = "sprPost"
        Me.sprPost.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPost_Sheet1})
        Me.sprPost.Size = New System.Drawing.Size(760, 442)
        Me.sprPost.TabIndex = 1
        '
        'sprPost_Sheet1
        '
        Me.sprPost_Sheet1.Reset()
        Me.sprPost_Sheet1.SheetName = "Sheet1"
        Me.sprPost_Sheet1.ColumnCount = 6
        Me.sprPost_Sheet1.RowCount = 0
        Me.sprPost_Sheet1.RowHeader.ColumnCount = 0
        Me.sprPost_Sheet1.Columns.Get(0).Label = "우편번호"
        Me.sprPost_Sheet1.Columns.Get(0).Width = 70.0!
        Me.sprPost_Sheet1.Columns.Get(1).Label = "주소"
        Me.sprPost_Sheet1.Columns.Get(1).Width = 250.0!
        Me.sprPost_Sheet1.Columns.Get(2).Label = "약칭"
        Me.sprPost_Sheet1.Columns.Get(2).Width = 200.0!
        Me.sprPost_Sheet1.Columns.Get(3).Label = "번지"
        Me.sprPost_Sheet1.Columns.Get(3).Width = 60.0!
        Me.sprPost_Sheet1.Columns.Get(4).Label = "동"
        Me.sprPost_Sheet1.Columns.Get(4).Width = 70.0!
        Me.sprPost_Sheet1.Columns.Get(5).Label = "건물명"
        Me.sprPost_Sheet1.Columns.Get(5).Width = 90.0!
        Me.sprPost_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.ExtendedSelect
        Me.sprPost_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        '
        'frm우편번호조회
        '
        Me.ClientSize = New System.Drawing.Size(760, 500)
        Me.Controls.Add(Me.sprPost)
        Me.Controls.Add(Me.PanelControl1)
        Me.Name = "frm우편번호조회"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "우편번호조회"
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.rgKind.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSido.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSearch.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPost_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents rgKind As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents cmbSido As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtSearch As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnSearch As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnExit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblMessage As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sprPost As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprPost_Sheet1 As FarPoint.Win.Spread.SheetView
End Class
