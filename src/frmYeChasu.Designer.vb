<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmYeChasu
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmYeChasu))
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.cmbChasu = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.lblMyung = New DevComponents.DotNetBar.LabelX()
        Me.SuspendLayout()
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("굴림", 9.75!)
        Me.LabelX1.Location = New System.Drawing.Point(12, 31)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(61, 19)
        Me.LabelX1.TabIndex = 0
        Me.LabelX1.Text = "접종차수"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'cmbChasu
        '
        Me.cmbChasu.DisplayMember = "Text"
        Me.cmbChasu.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbChasu.FormattingEnabled = True
        Me.cmbChasu.ItemHeight = 16
        Me.cmbChasu.Location = New System.Drawing.Point(79, 29)
        Me.cmbChasu.Name = "cmbChasu"
        Me.cmbChasu.Size = New System.Drawing.Size(155, 22)
        Me.cmbChasu.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbChasu.TabIndex = 1
        '
        'lblMyung
        '
        '
        '
        '
        Me.lblMyung.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblMyung.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblMyung.Location = New System.Drawing.Point(12, 6)
        Me.lblMyung.Name = "lblMyung"
        Me.lblMyung.Size = New System.Drawing.Size(222, 19)
        Me.lblMyung.TabIndex = 2
        Me.lblMyung.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'frmYeChasu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(246, 57)
        Me.Controls.Add(Me.lblMyung)
        Me.Controls.Add(Me.cmbChasu)
        Me.Controls.Add(Me.LabelX1)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmYeChasu"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmbChasu As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents lblMyung As DevComponents.DotNetBar.LabelX
End Class
