' Stand-in for the maker's WebDriver library (WebDriver.webDriver.SeleniumManager, WebDriver.Shared),
' which can't be had here; it drives a browser through the Selenium.WebDriver package.
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome

Namespace WebDriver.Shared

    Public Module Browser
        ''' <summary>Chrome options that open url as an app window (no tabs or address bar).</summary>
        Public Function AppModeOptions(url As String) As ChromeOptions
            Dim options As New ChromeOptions()
            options.AddArgument("--app=" & url)
            Return options
        End Function
    End Module

End Namespace

Namespace WebDriver.webDriver

    ''' <summary>One browser session for the whole program, opened on a URL.</summary>
    Public Class SeleniumManager
        Private Shared _instance As SeleniumManager

        Private _url As String
        Private _print As Boolean

        ''' <summary>The browser session; Nothing until Run_AppMode has started one.</summary>
        Public Property Driver As IWebDriver

        ''' <summary>The shared manager, now pointed at url; printPage prints each page it is run on.</summary>
        Public Shared Function GetInstance(url As String, printPage As Boolean) As SeleniumManager
            If _instance Is Nothing Then _instance = New SeleniumManager()
            _instance._url = url
            _instance._print = printPage
            Return _instance
        End Function

        ''' <summary>Runs the page script on the current page (printing when asked).</summary>
        Public Sub ExecuteScript()
            If Driver Is Nothing OrElse Not _print Then Exit Sub
            CType(Driver, IJavaScriptExecutor).ExecuteScript("window.print();")
        End Sub

        ''' <summary>Starts a browser in app mode on the URL.</summary>
        Public Function Run_AppMode() As Task
            Return Task.Run(Sub()
                                Driver?.Quit()
                                Driver = New ChromeDriver([Shared].Browser.AppModeOptions(_url))
                                ExecuteScript()
                            End Sub)
        End Function
    End Class

End Namespace
