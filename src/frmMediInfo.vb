' Shows drug information for the product code in Ycode inside an embedded web browser by driving
' one of two drug information sites. MediInfoDisplay runs on load and picks the site from the
' third character of cSetup84. A login routine then fills that site's login form with cSetup85 and
' cSetup86, clicks its button and hands off to a search routine. The search routine enters Ycode
' and clicks through to the product's detail page. Each step navigates, then pumps messages with
' Application.DoEvents until the browser reports Complete and not busy, so page loading and events
' keep running while these methods block.
Imports pelnodexModCommon

Public Class frmMediInfo
    ''' <summary>
    ''' Set before the form loads: Ycode is the product code searched for, cSetup84 selects the
    ''' site, and cSetup85 and cSetup86 are typed into the login id and password fields.
    ''' </summary>
    Friend Ycode, cSetup84, cSetup85, cSetup86 As String
 
    Private Sub frmMediInfo_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub frmMediInfo_Load(sender As Object, e As EventArgs) Handles Me.Load
        MediInfoDisplay()
    End Sub

    Public Sub MediInfoDisplay()
        ' Mid is 1-based, so this tests the third character; for example "ab2" takes the second
        ' site, while any other value, including one shorter than three characters where Mid
        ' yields "", takes the first.
        If Trim(Mid(cSetup84, 3, 1)) = "2" Then
            drugInfo()
        Else
            KimsOnLine()
        End If
    End Sub

    Sub KimsOnLine()
        Try
            With webMediinfo
                .ScriptErrorsSuppressed = True
                .Navigate("https://www.kimsonline.co.kr/Account/Auth/Login")
                ' Navigate returns before the page loads, so this loop pumps messages until
                ' loading finishes, with no upper bound on how long it waits.
                Do
                    Application.DoEvents()
                Loop Until .ReadyState = WebBrowserReadyState.Complete And .IsBusy = False
                ' Skips filling the form when the page has no login form or is not on an https
                ' address; Exit Try leaves only the Try, so KimsMediInfo still runs below.
                If .Document.GetElementById("frmLogin") Is Nothing OrElse .Url Is Nothing OrElse .Url.Scheme <> Uri.UriSchemeHttps Then
                    Exit Try
                Else
                    .Document.GetElementById("user_id").SetAttribute("value", cSetup85)
                    .Document.GetElementById("user_pw").SetAttribute("value", cSetup86)

                    ' The login link is found by a substring of its class attribute; InStr returns
                    ' 0 when absent, and only the first match is clicked.
                    For Each hElem As HtmlElement In .Document.GetElementsByTagName("a")
                        If (InStr(hElem.GetAttribute("classname").ToString, "button_a btn_login") <> 0) Then
                            hElem.InvokeMember("Click")
                            Exit For
                        End If
                    Next
                End If
                Do
                    Application.DoEvents()
                Loop Until .ReadyState = WebBrowserReadyState.Complete And .IsBusy = False
            End With
        Catch ex As Exception
            ErrLog("torneNor", "KimsOnLine", ex.Message, True)
        End Try

        ' Reached after a successful login, a skipped one or a logged error alike, so the search
        ' is always attempted.
        KimsMediInfo()
    End Sub

    Sub KimsMediInfo(Optional ByVal reNavigate As Boolean = False)
        Try
            With webMediinfo
                .ScriptErrorsSuppressed = True
                .Navigate("https://www.kimsonline.co.kr/DrugCenter/search/detailsearch")
                Do
                    Application.DoEvents()
                Loop Until .ReadyState = WebBrowserReadyState.Complete And .IsBusy = False
                ' Without the search form the method returns before entering the code.
                If .Document.Forms("search_Form") Is Nothing Then
                    Exit Sub
                End If
                .Document.GetElementById("product_code").SetAttribute("value", Ycode)

                ' Clicks the first span carrying the search icon classes to submit the search,
                ' then waits for the results.
                For Each hElem As HtmlElement In .Document.GetElementsByTagName("span")
                    If (InStr(hElem.GetAttribute("classname").ToString, "icon_guide icon_search3") <> 0) Then
                        hElem.InvokeMember("Click")
                        Exit For
                    End If
                Next
                Do
                    Application.DoEvents()
                Loop Until .ReadyState = WebBrowserReadyState.Complete And .IsBusy = False

                ' Opens the first result whose class contains underlines; with no match nothing is
                ' clicked and the following wait still runs.
                For Each hElem As HtmlElement In .Document.GetElementsByTagName("a")
                    If (InStr(hElem.GetAttribute("classname").ToString, "underlines") <> 0) Then
                        hElem.InvokeMember("Click")
                        Exit For
                    End If
                Next
                Do
                    Application.DoEvents()
                Loop Until .ReadyState = WebBrowserReadyState.Complete And .IsBusy = False
            End With
        Catch ex As Exception
            ErrLog("torneNor", "KimsMediInfo", ex.Message, True)
        End Try
    End Sub

    Sub drugInfo()
        Dim iCount As Integer
        With webMediinfo
            .ScriptErrorsSuppressed = True
            .Navigate("https://www.druginfo.co.kr/index.aspx")
            Do
                Application.DoEvents()
            Loop Until .ReadyState = WebBrowserReadyState.Complete And .IsBusy = False
            ' The empty Then branch skips login when the page has no login form.
            If .Document.Forms("loginform") Is Nothing Then
            Else
                Dim idInput As HtmlElement = .Document.GetElementById("id")
                Dim pwdInput As HtmlElement = .Document.GetElementById("t_passwd")
                idInput.SetAttribute("value", Trim(cSetup85))
                pwdInput.SetAttribute("value", Trim(cSetup86))
                ' The login button is matched by its image src; TypeName screens each item so only
                ' HtmlElement objects are tested.
                For Each iHtmlElement As HtmlElement In .Document.All
                    If (TypeName(iHtmlElement) = "HtmlElement") Then
                        If (InStr(iHtmlElement.GetAttribute("src"), "https://www.druginfo.co.kr/img/m_login_bt.gif", CompareMethod.Binary) <> 0) Then
                            iHtmlElement.InvokeMember("Click")
                            Exit For
                        End If
                    End If
                Next
                ' Unlike the other waits this one is bounded: at most 11 passes of 100 ms, about
                ' 1.1 s, then it moves on whether or not the page finished.
                For iCount = 0 To 10
                    Application.DoEvents()
                    CheckForIllegalCrossThreadCalls = False
                    System.Threading.Thread.Sleep(100)
                    If (.ReadyState = WebBrowserReadyState.Complete And .IsBusy = False) Then
                        Exit For
                    End If
                Next
            End If
        End With
        DrugMediInfo()
    End Sub

    Sub DrugMediInfo()
        Dim ii As Integer
        ' Shared wait that resets ii on each call and gives up after 101 passes of 300 ms, roughly
        ' 30 s, if the page never completes.
        Dim waitDocument = Sub()
                               ii = 0
                               Do
                                   Application.DoEvents()
                                   System.Threading.Thread.Sleep(300)
                                   ii = ii + 1
                               Loop Until (webMediinfo.ReadyState = WebBrowserReadyState.Complete And webMediinfo.IsBusy = False) Or (ii > 100)
                           End Sub
        Try
            With webMediinfo
                .ScriptErrorsSuppressed = True
                .Navigate("https://www.druginfo.co.kr/search/search_main.aspx")
                waitDocument()
                .Document.GetElementById("insure").SetAttribute("value", Ycode)
                For Each hElem As HtmlElement In .Document.All
                    If (TypeName(hElem) = "HtmlElement") Then
                        ' The search button is matched by exact src, unlike the substring match
                        ' used for the login button.
                        If hElem.GetAttribute("src") = "https://www.druginfo.co.kr/search/img/medi1_s_bt.gif" Then
                            hElem.InvokeMember("click")
                            Exit For
                        End If
                    End If
                Next
                Dim iDocItem As HtmlElement = Nothing
                Dim retryCount As Integer = 0

                ' Each pass waits for the document, scans anchors for a product detail link, then
                ' sleeps 1 s; after the fourth failed pass retryCount reaches 4, exceeds 3, and
                ' polling stops.
                Do
                    waitDocument()
                    For Each hElem As HtmlElement In .Document.GetElementsByTagName("A")
                        ' When OuterHtml is Nothing the ?. yields Nothing, the comparison is not
                        ' True, and that anchor is skipped.
                        If hElem.OuterHtml?.IndexOf("/detail/product.aspx?") > -1 Then
                            iDocItem = hElem
                            Exit Do
                        End If
                    Next
                    retryCount = retryCount + 1
                    If retryCount > 3 Then
                        Exit Do
                    End If
                    System.Threading.Thread.Sleep(1000)
                Loop

                ' If no detail link was found, the search results page stays displayed.
                If iDocItem IsNot Nothing Then
                    With iDocItem
                        .InvokeMember("click")
                    End With
                End If
            End With
        Catch ex As Exception
            ErrLog("torneNor", "DrugMediInfo", ex.Message, True)
        End Try
    End Sub

End Class
