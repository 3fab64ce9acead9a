' Fills the form with a Chromium browser that starts loading a fixed login page, then lets a
' KimsController drive navigation once the form is shown.
Option Explicit On

Public Class FrmKims : Inherits System.Windows.Forms.Form

    Private _cont As KimsController
    Public Sub New()
        InitializeComponent()

        Chrome = New CefSharp.WinForms.ChromiumWebBrowser With {
            .Dock = DockStyle.Fill
            }
        Chrome.LoadUrlAsync("http://www.kimsonline.co.kr/Account/Auth/Login")
        Controls.Add(Chrome)
    End Sub
    Friend Sub SetController(cont As KimsController)
        _cont = cont
    End Sub

    ''' <summary>
    ''' SetController must be called before showing the form, since this uses _cont.
    ''' </summary>
    Private Sub FrmKims_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        _cont.NavigateFirst()
    End Sub
End Class
