' Drives an embedded Chromium browser through a drug-information site. NavigateFirst opens the
' login page, fills in the stored credentials, then loads the search results for yCode and clicks
' the first product link. NavigateReload repeats only the search and detail steps. Each step first
' waits on isLoading, which the LoadingStateChanged handler keeps current, and any exception in
' either sequence is swallowed.
Imports CefSharp
Imports CefSharp.WinForms
Imports pelnodexModCommon.modCommon
Public Class KimsController
    Private ReadOnly view As FrmKims
    Private _chrome As ChromiumWebBrowser
    Private yCode As String
    Private id As String
    Private password As String

    Private isLoading As Boolean
    Sub New(view As FrmKims, yCode As String)
        Me.view = view
        view.SetController(Me)

        SetSetting(yCode)
    End Sub

    Private Sub SetSetting(yCode As String)
        Me.yCode = yCode
        ' Credentials are read once here, so setup changes made after construction take effect
        ' only in a new controller.
        id = clientSetupRead("0002", "85")
        password = clientSetupRead("0002", "86")
        _chrome = view.Chrome
        ' Without this handler isLoading would stay False and IsLoadingEnded would return after a
        ' single delay.
        AddHandler _chrome.LoadingStateChanged, Sub(s, e) isLoading = e.IsLoading
    End Sub

    Friend Async Sub NavigateReload()
        Try

            Await NavigateSearch()
            Await SearchDetail()
        Catch
        End Try
    End Sub

    ''''' 로그인 ''''''''''''''''''''''''''''''''''''''''''''''
    Private Async Function NavigateLogin() As Task
        Await _chrome.LoadUrlAsync("https://www.kimsonline.co.kr/Account/Auth/Login")
    End Function

    Private Async Function Login() As Task
        Await IsLoadingEnded()
        ' Escaping stops a quote or backslash in the id or password from ending the single-quoted
        ' JavaScript string.
        Await _chrome.GetMainFrame.EvaluateScriptAsync($"document.querySelector('#Input_MemberId').value =  '{EscapeJs(id)}';")
        Await _chrome.GetMainFrame.EvaluateScriptAsync($"document.querySelector('#Input_Password').value = '{EscapeJs(password)}';")
        Await _chrome.GetMainFrame.EvaluateScriptAsync($"document.querySelector('#login-submit').click();")
    End Function

    ''''' 통합검색 ''''''''''''''''''''''''''''''''''''''''''''''
    Private Async Function NavigateSearch() As Task
        Await IsLoadingEnded()
        Await _chrome.LoadUrlAsync($"https://www.kimsonline.co.kr/drugcenter/search/detailsearchlist?Page=1&kdcode={yCode}")
    End Function

    Private Async Function Search() As Task
        Await IsLoadingEnded()
        Await _chrome.GetMainFrame.EvaluateScriptAsync($"document.querySelector('[name=product_code]').value = '{EscapeJs(yCode)}';")
        Await _chrome.GetMainFrame.EvaluateScriptAsync($"document.querySelector('.button_a.btn_search').click();")
    End Function

    ''''' 상세화면 ''''''''''''''''''''''''''''''''''''''''''''''
    Private Async Function SearchDetail() As Task
        Await IsLoadingEnded()
        Await _chrome.GetMainFrame.EvaluateScriptAsync($"document.querySelector('.drug_area').querySelector('.subject_kr a').click();")
    End Function

    ''' <summary>
    ''' Sleeps 100 ms before its first check, then polls every 100 ms with no timeout.
    ''' </summary>
    Private Async Function IsLoadingEnded() As Task(Of Boolean)
        Do
            Await Task.Delay(100)
        Loop While isLoading
        Return True
    End Function

    Private Shared Function EscapeJs(value As String) As String
        If value Is Nothing Then Return ""
        ' Backslashes are doubled first: O'Neil becomes O\'Neil, whereas escaping the quote first
        ' would yield O\\'Neil.
        Return value.Replace("\", "\\").Replace("'", "\'")
    End Function

    Friend Async Sub NavigateFirst()
        Try
            Await NavigateLogin()
            Await Login()
            Await NavigateSearch()
            Await SearchDetail()
        Catch
        End Try
    End Sub
End Class
