' Stand-in for CefSharp (CefSharp.WinForms.ChromiumWebBrowser), which can't be had here. It is a renderer: the
' stand-in fetches nothing, shows the address it was last sent to, completes LoadUrlAsync after raising
' LoadingStateChanged (loading, then loaded), and answers scripts with a completed empty response.

Namespace CefSharp

    Public Class LoadingStateChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property IsLoading As Boolean
        Public Sub New(isLoading As Boolean)
            Me.IsLoading = isLoading
        End Sub
    End Class

    Public Class LoadUrlAsyncResponse
        Public ReadOnly Property Success As Boolean
        Public Sub New(success As Boolean)
            Me.Success = success
        End Sub
    End Class

    ''' <summary>An empty answer: no script is run by the stand-in.</summary>
    Public Class JavascriptResponse
        Public Property Success As Boolean
        Public Property Message As String
        Public Property Result As Object
    End Class

    Public Interface IFrame
        Function EvaluateScriptAsync(script As String) As Task(Of JavascriptResponse)
    End Interface

End Namespace

Namespace CefSharp.WinForms

    Public Class ChromiumWebBrowser
        Inherits Control

        Public Event LoadingStateChanged As EventHandler(Of LoadingStateChangedEventArgs)
        Public Property ActivateBrowserOnCreation As Boolean
        Private _address As String = ""

        Public Sub New()
            BackColor = SystemColors.Window
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
        End Sub

        Public Property Address As String
            Get
                Return _address
            End Get
            Set(value As String)
                _address = If(value, "")
                Invalidate()
            End Set
        End Property

        Public Function LoadUrlAsync(url As String) As Task(Of LoadUrlAsyncResponse)
            ' Both events run and the task completes on the caller's thread before this returns,
            ' whereas CefSharp raises LoadingStateChanged from its own thread.
            RaiseEvent LoadingStateChanged(Me, New LoadingStateChangedEventArgs(True))
            Address = url
            RaiseEvent LoadingStateChanged(Me, New LoadingStateChangedEventArgs(False))
            Return Task.FromResult(New LoadUrlAsyncResponse(True))
        End Function

        Public Function GetMainFrame() As IFrame
            Return New MainFrame()
        End Function

        Private Class MainFrame
            Implements IFrame
            Public Function EvaluateScriptAsync(script As String) As Task(Of JavascriptResponse) Implements IFrame.EvaluateScriptAsync
                ' Success stays False here, so a caller that checks it sees every script fail.
                Return Task.FromResult(New JavascriptResponse())
            End Function
        End Class

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            TextRenderer.DrawText(e.Graphics, _address, Font, New Rectangle(8, 8, Width - 16, Height - 16), ForeColor,
                                  TextFormatFlags.Left Or TextFormatFlags.Top Or TextFormatFlags.WordBreak Or TextFormatFlags.NoPrefix)
        End Sub
    End Class

End Namespace
