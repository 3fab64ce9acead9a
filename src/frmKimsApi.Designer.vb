<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmKimsApi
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKimsApi))
        Me.chromeKims = New CefSharp.WinForms.ChromiumWebBrowser()
        Me.SuspendLayout()
        '
        'chromeKims
        '
        Me.chromeKims.ActivateBrowserOnCreation = True
        Me.chromeKims.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chromeKims.Location = New System.Drawing.Point(0, 0)
        Me.chromeKims.Name = "chromeKims"
        Me.chromeKims.Size = New System.Drawing.Size(1264, 921)
        Me.chromeKims.TabIndex = 0
        '
        'frmKimsApi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1264, 921)
        Me.Controls.Add(Me.chromeKims)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmKimsApi"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "의약품정보조회(KIMS)"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents chromeKims As CefSharp.WinForms.ChromiumWebBrowser
End Class
