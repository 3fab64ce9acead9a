<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm기타코드조회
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
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.cmbGubun = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.cmdExit = New DevComponents.DotNetBar.ButtonX()
        Me.txtSprMyung = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtSprCode = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.sprKt = New FarPoint.Win.Spread.FpSpread()
        Me.sprKt_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.PanelEx1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.sprKt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprKt_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelEx1
        '
        Me.PanelEx1.Controls.Add(Me.LabelX1)
        Me.PanelEx1.Controls.Add(Me.cmbGubun)
        Me.PanelEx1.Controls.Add(Me.cmdExit)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(436, 42)
        Me.PanelEx1.TabIndex = 1
        '
        'LabelX1
        '
        Me.LabelX1.Location = New System.Drawing.Point(12, 10)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(63, 22)
        Me.LabelX1.TabIndex = 2
        Me.LabelX1.Text = "코드구분"
        '
        'cmbGubun
        '
        Me.cmbGubun.Location = New System.Drawing.Point(81, 10)
        Me.cmbGubun.Name = "cmbGubun"
        Me.cmbGubun.Size = New System.Drawing.Size(190, 23)
        Me.cmbGubun.TabIndex = 0
        '
        'cmdExit
        '
        Me.cmdExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExit.Location = New System.Drawing.Point(337, 10)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(87, 23)
        Me.cmdExit.TabIndex = 3
        Me.cmdExit.Text = "종료(&X)"
        '
        'txtSprMyung
        '
        Me.txtSprMyung.Location = New System.Drawing.Point(61, 22)
        Me.txtSprMyung.Name = "txtSprMyung"
        Me.txtSprMyung.Size = New System.Drawing.Size(353, 22)
        Me.txtSprMyung.TabIndex = 3
        Me.txtSprMyung.Visible = False
        Me.txtSprMyung.WatermarkText = "명칭"
        '
        'txtSprCode
        '
        Me.txtSprCode.Location = New System.Drawing.Point(0, 22)
        Me.txtSprCode.Name = "txtSprCode"
        Me.txtSprCode.Size = New System.Drawing.Size(52, 22)
        Me.txtSprCode.TabIndex = 2
        Me.txtSprCode.Visible = False
        Me.txtSprCode.WatermarkText = "코드"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtSprMyung)
        Me.Panel1.Controls.Add(Me.txtSprCode)
        Me.Panel1.Controls.Add(Me.sprKt)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 42)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(436, 276)
        Me.Panel1.TabIndex = 0
        '
        'sprKt
        '
        Me.sprKt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprKt.Location = New System.Drawing.Point(0, 0)
        Me.sprKt.Name = "sprKt"
        Me.sprKt.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprKt_Sheet1})
        Me.sprKt.Size = New System.Drawing.Size(436, 276)
        Me.sprKt.TabIndex = 1
        '
        'sprKt_Sheet1
        '
        Me.sprKt_Sheet1.Reset()
        Me.sprKt_Sheet1.SheetName = "Sheet1"
        Me.sprKt_Sheet1.ColumnCount = 2
        Me.sprKt_Sheet1.RowCount = 0
        Me.sprKt_Sheet1.RowHeader.ColumnCount = 0
        Me.sprKt_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "코드"
        Me.sprKt_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "명칭"
        Me.sprKt_Sheet1.Columns.Get(0).Label = "코드"
        Me.sprKt_Sheet1.Columns.Get(1).Label = "명칭"
        Me.sprKt_Sheet1.Columns.Get(1).Width = 345.0!
        Me.sprKt_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.ExtendedSelect
        Me.sprKt_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        '
        'frm기타코드조회
        '
        Me.ClientSize = New System.Drawing.Size(436, 318)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PanelEx1)
        Me.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Name = "frm기타코드조회"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "기타코드조회"
        Me.PanelEx1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.sprKt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprKt_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents cmbGubun As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents cmdExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtSprMyung As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtSprCode As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents sprKt As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprKt_Sheet1 As FarPoint.Win.Spread.SheetView
End Class
