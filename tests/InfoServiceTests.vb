Imports System.IO
Imports System.Threading
Imports CefSharp.WinForms
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient
Imports pelnodexModCommon.modCommon
Imports pelnodexVarSetup.clsVarSetup
Imports UglyToad.PdfPig.Content
Imports UglyToad.PdfPig.Core
Imports UglyToad.PdfPig.Fonts.Standard14Fonts
Imports UglyToad.PdfPig.Writer
Imports Xunit

' chamgoAdd, ShowManual, clsPdfSearch.CheckedPage, ShowAdditionalService, MediInfo, patientMedicineGuide.
' Rows use so codes P5A…/P5H…, chart P50001 and the inquiry telephone Tel.
Public Class InfoServiceTests
    Private Const Tel As String = "010-5555-0350"
    ''' <summary>
    ''' The expected address prefix for client setup 84 = "001"; the drug code is appended to it.
    ''' </summary>
    Private Const KimsList As String = "https://www.kimsonline.co.kr/drugcenter/search/detailsearchlist?Page=1&kdcode="

    ''' <summary>
    ''' Runs the message loop until done is true or 30 s pass, since the forms here open without
    ''' blocking the test thread.
    ''' </summary>
    Private Shared Sub Pump(done As Func(Of Boolean))
        Dim limit = Date.Now.AddSeconds(30)
        Do Until done() OrElse Date.Now > limit
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
    End Sub

    Private Shared Function Shown(Of T As Form)() As List(Of T)
        Return Application.OpenForms.OfType(Of T)().Where(Function(f) f.Visible).ToList()
    End Function

    ''' <summary>
    ''' Writes one page per string at the same point, so page n holds pages(n - 1). With
    ''' ("Intro","Prescription","Billing","Prescription"), the keyword is on pages 2 and 4.
    ''' </summary>
    Private Shared Function Pdf(name As String, ParamArray pages() As String) As String
        Dim b As New PdfDocumentBuilder()
        Dim font = b.AddStandard14Font(Standard14Font.Helvetica)
        For Each line In pages
            b.AddPage(PageSize.A4).AddText(line, 14, New PdfPoint(60, 700), font)
        Next
        Dim file = Path.Combine(Path.GetTempPath(), name)
        IO.File.WriteAllBytes(file, b.Build())
        Return file
    End Function

    Private Shared Function Address(Of T As Form)(Optional browser As String = "chromeMediInfo") As String
        Dim f = Shown(Of T)().Single()
        ' FrmKims exposes its browser through Chrome; the other forms are searched for a browser
        ' control by name.
        Return If(TypeOf f Is FrmKims, CType(CObj(f), FrmKims).Chrome, Ctl(Of ChromiumWebBrowser)(f, browser)).Address
    End Function

    ' Starts an Async entry point with Setup111 = setup, as the host does, and runs the loop until it ends.
    Private Shared Sub Run(setup As String, start As Func(Of Task))
        Dim ctx = SynchronizationContext.Current
        ' Async continuations capture this context and resume on the UI thread. The old context is
        ' restored once start has returned at its first await.
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        WSREC.Setup111 = setup
        Dim t = start()
        SynchronizationContext.SetSynchronizationContext(ctx)
        Pump(Function() t.IsCompleted)
        ' Passes the task's exception text as the message, so a failure shows why the async method
        ' faulted.
        Assert.True(t.Status = TaskStatus.RanToCompletion, t.Exception?.ToString())
    End Sub

    Private Shared Sub CloseAll()
        For Each f In Shown(Of Form)() : f.Close() : Next
    End Sub

    <Fact>
    Public Sub ChamgoAddHandsThePickedPhraseBackAndDropsTheCodeOfAnEditedText()
        Host()
        Sql("clinic", "DELETE FROM so WHERE so_code LIKE 'P5%'")
        ' so_gubun '6' rows and, for the first call, so_etc1 'Y' rows are kept out of the list.
        ' P5A2 has an empty so_myung.
        Sql("clinic", "INSERT INTO so (so_code, so_gubun, so_name, so_myung, so_etc1) VALUES ('P5A1', '5', '식후', '식후 복용', ''), " &
                        "('P5A2', '5', '공복', '', ''), ('P5H1', '5', '한방', '달여서 복용', 'Y'), ('P5A3', '6', '조제', '조제참고', '')")
        Dim result As Object() = Nothing, listed As New List(Of String), ymd = "20261201"
        ' The delegate takes seven values and stores them in result, so the assertions see exactly
        ' what chamgoAdd handed back.
        Dim del As [Delegate] = New Action(Of String, String, Integer, String, String, String, Integer)(
            Sub(g, y, d, m, c, t, row) result = {g, y, d, m, c, t, row})
        ' Both conditions are needed: result is set by the callback, and the form must also be
        ' gone before the next call.
        Dim closed = Function() result IsNot Nothing AndAlso Shown(Of frmChamgoAdd)().Count = 0
        ' Notes the phrases listed and the remark shown, then double-clicks P5A2, or else edits the remark and presses Enter.
        Dim act = Sub(f As frmChamgoAdd)
                      Dim spr = Ctl(Of FpSpread)(f, "sprSo"), txt = Ctl(Of TextBox)(f, "txtChamgo")
                      Dim codes = Enumerable.Range(0, spr.ActiveSheet.RowCount).Select(Function(i) spr.ActiveSheet.Cells(i, 0).Value & "").ToList()
                      listed.Add(String.Join(",", codes.Where(Function(c) c.StartsWith("P5"))) & " " & txt.Text)
                      ' The first call lists P5A2 and double-clicks it. The 한방-only list lacks it,
                      ' so the remark is edited and Enter sends it.
                      If codes.Contains("P5A2") Then DoubleClickCell(spr, codes.IndexOf("P5A2"), 1) Else txt.Text &= " 2회" : Press(txt, Keys.Enter)
                  End Sub
        WhenShown(act)
        ' prevRow 7 comes back as the last value of the callback.
        Assert.True(New clsSeek().chamgoAdd("01", "2", "P50001", "1", "1", ymd, ymd, ymd, del, "5", "P5YS01", 1, "타이레놀정", prevRow:=7))
        Pump(closed)
        ' A phrase without text hands back its name.
        Assert.Equal(New Object() {"5", "P5YS01", 1, "타이레놀정", "P5A2", "공복", 7}, result)

        ' 한방 phrases only; the remark given is shown, and once edited it loses its code.
        result = Nothing
        WhenShown(act)
        ' The remark shown starts as "달여서 복용". After editing, the code is "" and the row is -1.
        Call New clsSeek().chamgoAdd("01", "2", "P50001", "1", "1", ymd, ymd, ymd, del, "5", "P5YS01", 1, "타이레놀정", False, True, "P5H1", "달여서 복용")
        Pump(closed)
        ' The first list has only P5A1 and P5A2 with an empty remark; the second has only P5H1
        ' with the remark passed in.
        Assert.Equal({"P5A1,P5A2 ", "P5H1 달여서 복용"}, listed.ToArray())
        Assert.Equal(New Object() {"5", "P5YS01", 1, "타이레놀정", "", "달여서 복용 2회", -1}, result)
    End Sub

    <Fact>
    Public Sub ShowManualSearchesOnPageByPageWrapsAroundAndReusesTheOpenWindow()
        Host()
        Dim manual = Pdf("p5_manual.pdf", "Intro", "Prescription", "Billing", "Prescription")
        Dim other = Pdf("p5_other.pdf", "Other manual")
        Dim pages As New List(Of Integer), seen As New List(Of String), titles As New List(Of String)
        ' Message texts shown during the test are collected into seen; tm is stopped once the
        ' windows are closed.
        Dim tm = Answering(seen)
        WhenShown(Of FrmManual)(
            Sub(f)
                Dim viewer = Ctl(Of DevExpress.XtraPdfViewer.PdfViewer)(f, "pdf")
                Dim txt = Ctl(Of TextBox)(f, "txtKeyword")
                pages.Add(viewer.CurrentPageNumber)
                Press(txt, Keys.Enter) ' no keyword: a message
                txt.Text = "Prescription"
                ' From page 1, three Enters give 2, 4 and then 2 again, wrapping after the last
                ' hit.
                For i = 1 To 3
                    Press(txt, Keys.Enter)
                    pages.Add(viewer.CurrentPageNumber)
                Next
                titles.Add(Ctl(Of Label)(f, "lblTitle").Text)
                ' A second ShowManual loads the other file into the open window: its title, 1 page
                ' and still one window.
                Call New clsSeek().ShowManual(other) ' the open window takes it
                titles.Add(Ctl(Of Label)(f, "lblTitle").Text & " " & viewer.PageCount & " " & Shown(Of FrmManual)().Count)
                Ctl(Of Button)(f, "btnExit").PerformClick()
            End Sub)
        Call New clsSeek().ShowManual(manual)
        Pump(Function() pages.Count = 4 AndAlso Shown(Of FrmManual)().Count = 0)
        tm.Stop()
        Assert.Equal({1, 2, 4, 2}, pages.ToArray())
        Assert.Equal({"찾을 단어를 입력하세요."}, seen.ToArray())
        Assert.Equal({"p5_manual", "p5_other 1 1"}, titles.ToArray())
    End Sub

    <Fact>
    Public Sub CheckedPageFindsTheNextPageUpToTheLastAndWrapsAroundOnce()
        Dim manual = Pdf("p5_search.pdf", "Intro", "Prescription", "Billing", "Prescription")
        Dim search As New clsPdfSearch
        ' CheckedPage returns the hit page and also writes it back into page, which the "/page"
        ' part checks. For example, ("Prescription", 2) gives 4/4.
        Dim found = Function(keyword As String, page As Integer) search.CheckedPage(keyword, manual, page) & "/" & page
        Assert.Equal("2/2", found("Prescription", 0))
        Assert.Equal("4/4", found("Prescription", 2)) ' the last page is searched
        Assert.Equal("2/2", found("Prescription", 4)) ' wraps to the first hit
        Assert.Equal("3/3", found("Billing", 3)) ' the current page, after the wrap
        ' With no hit it returns 0 and sets page to 0.
        Assert.Equal("0/0", found("Nowhere", 2))
    End Sub

    <Fact>
    Public Sub AdditionalServiceSendsTheTickedItemsAsAnInquiryToTheCentralServer()
        Host()
        Sql("manual", "DELETE FROM as_request WHERE as_tel = @p0", Tel)
        Dim seen As New List(Of String), items As String = "", allTicked As Boolean
        Dim tm = Answering(seen)
        Dim click = Sub(spr As FpSpread, row As Integer, header As Boolean)
                        ' Clicks the middle of row's first cell. For the header, it clicks 4 px
                        ' above row 0, inside the column header.
                        Dim r = spr.GetCellRectangle(0, 0, row, 0)
                        Raise(spr, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, r.X + r.Width \ 2, If(header, r.Y - 4, r.Y + r.Height \ 2), 0))
                    End Sub
        WhenShown(Of FrmAdditionalServiceRequest)(
            Sub(r)
                Ctl(Of TextBox)(r, "txtHospital").Text = "피오 의원"
                Ctl(Of TextBox)(r, "txtName").Text = "오문의"
                Ctl(Of TextBox)(r, "txtTel").Text = Tel
                Ctl(Of TextBox)(r, "txtMemo").Text = "p5 문의"
                Ctl(Of Button)(r, "btnSend").PerformClick()
            End Sub)
        WhenShown(Of FrmAddtionalService)(
            Sub(f)
                Dim spr = Ctl(Of FpSpread)(f, "sprList"), sv = spr.ActiveSheet
                click(spr, 0, True) ' the header ticks all …
                ' The header click must tick every row, so All checks each cell.
                allTicked = Enumerable.Range(0, sv.RowCount).All(Function(i) sv.Cells(i, 0).Value = True)
                click(spr, 0, True) ' … and clears all
                Ctl(Of Button)(f, "btnOk").PerformClick() ' none ticked: a message
                click(spr, 0, False)
                click(spr, 3, False)
                ' The stored as_items is expected to equal these two item names joined by CRLF.
                items = sv.Cells(0, 1).Value & vbCrLf & sv.Cells(3, 1).Value
                Ctl(Of Button)(f, "btnOk").PerformClick()
                Ctl(Of Button)(f, "btnExit").PerformClick()
            End Sub)
        Call New clsSeek().ShowAdditionalService(New userRecord With {.ID = "p5user", .Name = "피오"})
        Pump(Function() items <> "" AndAlso Shown(Of FrmAddtionalService)().Count = 0)
        tm.Stop()
        Assert.True(allTicked)
        Assert.Equal({"문의할 부가서비스를 선택하세요.", "문의가 접수되었습니다. 담당자가 확인 후에 연락 드리겠습니다."}, seen.ToArray())
        ' GROUP_CONCAT makes a duplicate request row show up as a longer string instead of passing
        ' silently.
        Using con As New MySqlConnection(ConnectionString("manual")), cmd As New MySqlCommand("SELECT GROUP_CONCAT(CONCAT_WS('|', " &
                "as_userid, as_hospital, as_name, as_items, as_memo)) FROM as_request WHERE as_tel = @tel", con)
            cmd.Parameters.AddWithValue("@tel", Tel)
            con.Open()
            Assert.Equal("p5user|피오 의원|오문의|" & items & "|p5 문의", cmd.ExecuteScalar())
        End Using
    End Sub

    <Fact>
    Public Sub AdditionalServiceTitlesTheGuideWithTheClickedItemInFull()
        Host()
        Dim title = "", width = 0, needed = 0
        WhenShown(Of FrmAddtionalService)(
            Sub(f)
                Dim lbl = Ctl(Of Label)(f, "lblTitle")
                Click(Ctl(Of FpSpread)(f, "sprList"), 3, 1)
                ' Measures the title without padding; the InRange below requires the label to fit
                ' the whole title but stay under twice its width.
                title = lbl.Text : width = lbl.Width : needed = TextRenderer.MeasureText(lbl.Text, lbl.Font, Size.Empty, TextFormatFlags.NoPadding).Width
                Ctl(Of Button)(f, "btnExit").PerformClick()
            End Sub)
        Call New clsSeek().ShowAdditionalService(New userRecord With {.ID = "p5user", .Name = "피오"})
        Pump(Function() title <> "" AndAlso Shown(Of FrmAddtionalService)().Count = 0)
        Assert.Equal("키오스크(KIOSK)", title)
        Assert.InRange(width, needed, needed * 2)
    End Sub

    <Fact>
    Public Sub MediInfoShowsTheDrugPageOfTheChosenSourceAndNeedsTheMediLinkKey()
        Host()
        Dim s As New clsSeek, seen As New List(Of String)
        Dim ini = Path.Combine(Path.GetTempPath(), "p5_clientsetup.ini")
        ' Section [0002], key 84 = 001 selects the route used after Setup111 "0"; the environment
        ' variable points the app at this file.
        File.WriteAllLines(ini, {"[0002]", "84=001"})
        Environment.SetEnvironmentVariable("TORNENOR_CLIENT_SETUP", ini)
        Dim tm = Answering(seen)
        Try
            ' 2: DrugInfo plus; a second call goes to the open window.
            Run("2", Function() s.MediInfo(WSREC, myCon, "P5D0001", "", "12345678"))
            ' The second code in the final address shows that the open window took the second
            ' call.
            Run("2", Function() s.MediInfo(WSREC, myCon, "P5D0002", "", "12345678"))
            Assert.Equal("https://plus.druginfo.co.kr/?type=BRIEFMONOGRAPH&key=12345678&pcode=P5D0002&ckey=YOUR_CKEY", Address(Of frmDruginfo의약품정보조회)())
            CloseAll()

            ' Else, with client setup 84 = "001": KIMS online.
            Run("0", Function() s.MediInfo(WSREC, myCon, "P5D0003"))
            ' The address changes only after navigation starts, so the test waits for it before
            ' asserting.
            Pump(Function() Address(Of FrmKims)().EndsWith("P5D0003"))
            Assert.Equal(KimsList & "P5D0003", Address(Of FrmKims)())
            CloseAll()

            ' 3: MediLink needs the admin settings' key; none is set: a message, no window.
            Run("3", Function() s.MediInfo(WSREC, myCon, "P5D0001"))
            Pump(Function() seen.Count > 0)
            Assert.Equal({"약품정보 키가 설정되지 않았습니다. 관라자설정에 인증키를 등록해주세요..!!"}, seen.ToArray())
            Assert.Empty(Shown(Of Form)())
        Finally
            tm.Stop()
            ' Cleared in Finally so later tests do not read this ini file.
            Environment.SetEnvironmentVariable("TORNENOR_CLIENT_SETUP", Nothing)
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub PatientMedicineGuideOpensTheCounsellingPageOfTheSourceOrNothing()
        Host()
        Dim s As New clsSeek, pat = "?name=P5HONG"
        Try
            ' With "2", pat and the drug text are appended to the base address as given.
            Run("2", Function() s.patientMedicineGuide(WSREC, pat, "&drug=P5D0001"))
            Assert.Equal("https://plus.druginfo.co.kr/?name=P5HONG&drug=P5D0001", Address(Of frmDruginfo의약품정보조회)())
            CloseAll()

            ' With "3", the name is passed as the data value and the window is titled for that
            ' source.
            Run("3", Function() s.patientMedicineGuide(WSREC, "P5HONG", ""))
            Assert.Equal("MediLink 복약지도 https://medilink.example/counseling?data=P5HONG",
                         Shown(Of frmDruginfo의약품정보조회)().Single().Text & " " & Address(Of frmDruginfo의약품정보조회)())
            CloseAll()

            ' With "1", a different form, frmKimsApi, opens with its chromeKims browser.
            Run("1", Function() s.patientMedicineGuide(WSREC, pat, ""))
            Assert.Equal("https://www.kimsonline.co.kr/drugcenter/medicationguide?name=P5HONG", Address(Of frmKimsApi)("chromeKims"))
            CloseAll()

            ' Another source, or DrugInfo switched off: no window.
            Run("0", Function() s.patientMedicineGuide(WSREC, pat, ""))
            ' notDrugInfo stops the "2" route from opening a window; it is reset in Finally.
            WSREC.notDrugInfo = True
            Run("2", Function() s.patientMedicineGuide(WSREC, pat, ""))
            Assert.Empty(Shown(Of Form)())
        Finally
            WSREC.notDrugInfo = False
            CloseAll()
        End Try
    End Sub
End Class
