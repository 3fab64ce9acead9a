' Shows drug information pages in an embedded Chromium browser on a WinForms form. Eight radio
' buttons pick a page type, and clicking one builds a query string from that type plus ycode and
' Yoyangkiho, disables the buttons, loads the page and re-enables them after loading ends. The
' constructor hooks the browser's loading-state event to a shared flag that IsLoadingEnded polls.
' Any load error closes the form.
Imports CefSharp
Imports CefSharp.WinForms

Public Class frmDruginfo의약품정보조회
    Friend ycode As String
    Public Yoyangkiho As String

    ''' <summary>
    ''' Maps indexes 0 to 7 onto the eight radio buttons; any other index throws from the array
    ''' lookup.
    ''' </summary>
    Default Public ReadOnly Property optDrug(i As Integer) As RadioButton
        Get
            Dim optDrugs As RadioButton() =
                {
                    OptDrug0,
                    OptDrug1,
                    OptDrug2,
                    OptDrug3,
                    OptDrug4,
                    OptDrug5,
                    OptDrug6,
                    OptDrug7
                }
            Return optDrugs(i)
        End Get
    End Property

    Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Keeps _isLoading in step with the browser so IsLoadingEnded knows when the page has
        ' finished.
        AddHandler chromeMediInfo.LoadingStateChanged, New EventHandler(Of LoadingStateChangedEventArgs)(Sub(s, e) _isLoading = e.IsLoading)

    End Sub

    Public Async Sub DrugInfo()
        Dim TvIndex As Integer = DrugIndexSeeK()
        Dim searchType As String
        Select Case TvIndex
            Case 0 '간략설명서
                searchType = "BRIEFMONOGRAPH"
            Case 1 '전문의약품
                searchType = "FULLMONOGRAPH"
            Case 2 '일반의약품
                searchType = "GENERICMONOGRAPH"
            Case 3 '동일성분의약품
                searchType = "SUBSTITUENTDRUGLIST"
            Case 4 '의약품서식
                searchType = "MEDICATIONGUIDE"

            Case 5 '요양급여기준
                searchType = "NHIGUIDELINE"

            Case 6 '특정영양수액
                searchType = "NEWDOSDETAIL"

            Case 7 '안전사용,위험분류
                searchType = "AXGOVSEARCH"


            ' DrugIndexSeeK returns 8 when no button is checked, so nothing is loaded.
            Case Else
                Exit Sub
        End Select
        ' For example, index 1 with Yoyangkiho "A" and ycode "B" gives
        ' "?type=FULLMONOGRAPH&key=A&pcode=B&ckey=…", which is appended to the site address.
        Dim SearchStr As String = "?type=" + searchType + "&key=" + Yoyangkiho + "&pcode=" + ycode + "&ckey=YOUR_CKEY"
        OptionEnabled(False)
        Await DrugInfoCallWebAsync(SearchStr, False)
        ' A load failure closes the form during the await, so the buttons are only touched if it
        ' still exists.
        If Not Me.IsDisposed Then OptionEnabled(True)
    End Sub

    Private Function DrugIndexSeeK() As Integer
        Dim i As Integer
        For i = 0 To 7
            If optDrug(i).Checked Then Return i
        Next
        ' Reached only when the loop finishes, when i is 8.
        Return i

    End Function
    Private Sub OptionEnabled(nEnabled As Boolean)
        For i As Integer = 0 To 7
            optDrug(i).Enabled = nEnabled
        Next
    End Sub
    Public Sub FirstSetting()
        optDrug(0).Checked = True
        DrugInfo()
    End Sub

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub OptDrug0_Click(sender As Object, e As EventArgs) Handles OptDrug0.Click, OptDrug1.Click, OptDrug2.Click, OptDrug3.Click, OptDrug4.Click, OptDrug5.Click, OptDrug6.Click, OptDrug7.Click
        DrugInfo()
    End Sub

    Private Sub frmDruginfo의약품정보조회_Load(sender As Object, e As EventArgs) Handles Me.Load
        pelnodexModComSpread.modComSpread.SpreadSetCursor(Me)
    End Sub

    Protected Overrides Sub OnFormClosing(e As FormClosingEventArgs)

        If chromeMediInfo IsNot Nothing Then
            chromeMediInfo?.Dispose()
        End If

        MyBase.OnFormClosing(e)
    End Sub

    Public Async Sub DrugInfoCallWeb(urlStr As String, Optional autoPrint As Boolean = False)
        Await DrugInfoCallWebAsync(urlStr, autoPrint)
    End Sub

    ''' <summary>
    ''' Prefixes the site address, waits for loading to end, then closes the form only when
    ''' autoPrint is set.
    ''' </summary>
    Private Async Function DrugInfoCallWebAsync(urlStr As String, autoPrint As Boolean) As Task
        Try
            Dim url As String = "https://plus.druginfo.co.kr/" & urlStr
            Await chromeMediInfo.LoadUrlAsync(url)
            Await IsLoadingEnded()
            If autoPrint Then Me.Close()
        Catch ex As Exception
            Me.Close()
        End Try
    End Function

    ''' <summary>
    ''' Loads urlStr unchanged, with no site prefix.
    ''' </summary>
    Public Async Sub CsMediCallWeb(urlStr As String, Optional autoPrint As Boolean = False)
        Try
            Dim url As String = urlStr
            Await chromeMediInfo.LoadUrlAsync(url)
            Await IsLoadingEnded()
            If autoPrint Then Me.Close()
        Catch ex As Exception
            Me.Close()
        End Try
    End Sub

    Dim _isLoading As Boolean = False
    ''' <summary>
    ''' Checks the flag every 100 ms while pumping messages so the UI stays responsive, and always
    ''' returns True.
    ''' </summary>
    Private Async Function IsLoadingEnded() As Task(Of Boolean)
        '이 루틴을 꼭 사용하여 로딩이 끝났는 지를 확인하여야 한다

        Do
            Await Task.Delay(100)
            Application.DoEvents()
        Loop While _isLoading
        Return True
    End Function

End Class
