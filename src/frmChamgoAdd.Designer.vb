<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChamgoAdd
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.lblItem = New DevComponents.DotNetBar.LabelX()
        Me.lblPatient = New DevComponents.DotNetBar.LabelX()
        Me.cmdOk = New DevComponents.DotNetBar.ButtonX()
        Me.cmdExit = New DevComponents.DotNetBar.ButtonX()
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.txtChamgo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.sprSo = New FarPoint.Win.Spread.FpSpread()
        Me.sprSo_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.PanelEx1.SuspendLayout()
        Me.PanelEx2.SuspendLayout()
        CType(Me.sprSo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSo_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelEx1
        '
        Me.PanelEx1.Controls.Add(Me.lblItem)
        Me.PanelEx1.Controls.Add(Me.lblPatient)
        Me.PanelEx1.Controls.Add(Me.cmdOk)
        Me.PanelEx1.Controls.Add(Me.cmdExit)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(560, 56)
        Me.PanelEx1.TabIndex = 2
        '
        'lblItem
        '
        Me.lblItem.Location = New System.Drawing.Point(10, 5)
        Me.lblItem.Name = "lblItem"
        Me.lblItem.Size = New System.Drawing.Size(360, 22)
        Me.lblItem.TabIndex = 0
        Me.lblItem.Text = ""
        '
        'lblPatient
        '
        Me.lblPatient.Location = New System.Drawing.Point(10, 29)
        Me.lblPatient.Name = "lblPatient"
        Me.lblPatient.Size = New System.Drawing.Size(360, 22)
        Me.lblPatient.TabIndex = 1
        Me.lblPatient.Text = ""
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(378, 16)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(85, 24)
        Me.cmdOk.TabIndex = 2
        Me.cmdOk.Text = "확인(&O)"
        '
        'cmdExit
        '
        Me.cmdExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExit.Location = New System.Drawing.Point(467, 16)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(85, 24)
        Me.cmdExit.TabIndex = 3
        Me.cmdExit.Text = "종료(&X)"
        '
        'PanelEx2
        '
        Me.PanelEx2.Controls.Add(Me.LabelX1)
        Me.PanelEx2.Controls.Add(Me.txtChamgo)
        Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelEx2.Location = New System.Drawing.Point(0, 324)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(560, 36)
        Me.PanelEx2.TabIndex = 1
        '
        'LabelX1
        '
        Me.LabelX1.Location = New System.Drawing.Point(10, 7)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(40, 22)
        Me.LabelX1.TabIndex = 1
        Me.LabelX1.Text = "참고"
        '
        'txtChamgo
        '
        Me.txtChamgo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChamgo.Location = New System.Drawing.Point(55, 7)
        Me.txtChamgo.Name = "txtChamgo"
        Me.txtChamgo.Size = New System.Drawing.Size(497, 22)
        Me.txtChamgo.TabIndex = 0
        Me.txtChamgo.WatermarkText = "참고 내용"
        '
        'sprSo
        '
        Me.sprSo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprSo.Location = New System.Drawing.Point(0, 56)
        Me.sprSo.Name = "sprSo"
        Me.sprSo.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSo_Sheet1})
        Me.sprSo.Size = New System.Drawing.Size(560, 268)
        Me.sprSo.TabIndex = 0
        '
        'sprSo_Sheet1
        '
        Me.sprSo_Sheet1.Reset()
        Me.sprSo_Sheet1.SheetName = "Sheet1"
        Me.sprSo_Sheet1.ColumnCount = 3
        Me.sprSo_Sheet1.RowCount = 0
        Me.sprSo_Sheet1.RowHeader.ColumnCount = 0
        Me.sprSo_Sheet1.Columns.Get(0).Label = "코드"
        Me.sprSo_Sheet1.Columns.Get(0).Width = 60.0!
        Me.sprSo_Sheet1.Columns.Get(1).Label = "명칭"
        Me.sprSo_Sheet1.Columns.Get(1).Width = 150.0!
        Me.sprSo_Sheet1.Columns.Get(2).Label = "내용"
        Me.sprSo_Sheet1.Columns.Get(2).Width = 320.0!
        Me.sprSo_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.ExtendedSelect
        Me.sprSo_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        '
        'frmChamgoAdd
        '
        Me.ClientSize = New System.Drawing.Size(560, 360)
        Me.Controls.Add(Me.sprSo)
        Me.Controls.Add(Me.PanelEx2)
        Me.Controls.Add(Me.PanelEx1)
        Me.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Name = "frmChamgoAdd"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "참고사항"
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx2.ResumeLayout(False)
        CType(Me.sprSo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSo_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents lblItem As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblPatient As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmdOk As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtChamgo As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents sprSo As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSo_Sheet1 As FarPoint.Win.Spread.SheetView
End Class
