Imports FarPoint.Win.Spread
Imports pelnodexModCommon
Imports pelnodexModCommon.modCommon
Imports Xunit

' PTSearch, PatientSearch / InjukSearch, JnSearch, SoSearch / SoSearch2, clsMyCon.GetSvConData.
' Rows: postal codes 991xx, charts 991000xx, jin kind 97, so codes P1…, as_userid p1.
Public Class PatientAddressTests

    ''' <summary>
    ''' RowOf returns the first row whose column text equals value. First throws if there is none,
    ''' which fails the test. It is used where grid order is not fixed.
    ''' </summary>
    Private Shared Function RowOf(spr As FpSpread, col As Integer, value As String) As Integer
        Return Enumerable.Range(0, spr.ActiveSheet.RowCount).First(Function(r) spr.ActiveSheet.Cells(r, col).Value & "" = value)
    End Function

    ''' <summary>
    ''' Lot-style rows go into pt in the clinic database, and road-style rows go into post510 in the
    ''' post database. The 991 prefix delete keeps reruns from adding duplicates.
    ''' </summary>
    Private Shared Sub AddressRows()
        TestSupport.Sql("clinic", "DELETE FROM pt WHERE pt_post LIKE '991%'; INSERT INTO pt (pt_post, pt_no, pt_myung, pt_yakching, pt_ri, pt_apt, pt_doseo) VALUES
            ('99101', '1', '서울 피원구 피원동', '피원동 피원아파트', '피원동', '피원아파트', '12-3'), ('99103', '2', '피투동', '피투동', '피투동', '피투빌라', '7')")
        TestSupport.Sql("post", "DELETE FROM post510 WHERE pt_post LIKE '991%'; INSERT INTO post510 (pt_post, pt_seq, pt_yakching, pt_bunji) VALUES ('99102', '1', '피원로', '45'), ('99104', '1', '피사로', '45-2')")
    End Sub

    Private Shared Sub PatientRows()
        TestSupport.Sql("clinic", "DELETE FROM bh_latest WHERE bh_chart LIKE '991000%'; DELETE FROM bh WHERE bh_chart LIKE '991000%'; DELETE FROM wj WHERE wj_chart LIKE '991000%';
            INSERT INTO wj (wj_chart, wj_suname, wj_jumin, wj_birthday, wj_tel, wj_hptel) VALUES ('99100001', '피원가', HEX(AES_ENCRYPT('8503171234567', @p0)), '19850317', '02-991-0001', '010-9910-0001'),
            ('99100002', '피원나', '', '19900101', '', ''), ('99100003', '피원다', '', '20000505', '', '');
            INSERT INTO bh (bh_chart, bh_chymd, bh_yuhyung, bh_piboname) VALUES ('99100001', '20250101', '04', '피원부'), ('99100001', '20200105', '06', '피원가'), ('99100003', '20220101', '05', '피원다')",
            EnvSetting("TORNENOR_JUMIN_KEY", "clinic-jumin-key"))
    End Sub

    ''' <summary>
    ''' Kinds A, B and C each have rows, so SoSearch2 can be checked for each. The B kind holds
    ''' three codes, one of them with so_etc1 'Y'.
    ''' </summary>
    Private Shared Sub SoRows()
        TestSupport.Sql("clinic", "DELETE FROM so WHERE so_code LIKE 'P1%'; INSERT INTO so (so_code, so_gubun, so_name, so_myung, so_etc1) VALUES
            ('P1A1', 'A', '피원A', '', ''), ('P101', 'B', '피원1', '', ''), ('P102', 'B', '피원2', '', ''), ('P103', 'B', '피원한방', '', 'Y'), ('P1C1', 'C', '피원C', '', '')")
    End Sub

    <Fact>
    Public Sub PTSearchFindsTheLotAddressAndReturnsThePickedRow()
        TestSupport.Host()
        AddressRows()
        TestSupport.WhenShown(Of frm우편번호조회)(
            Sub(f)
                Dim txt = Ctl(Of Control)(f, "txtSearch")
                ' The hyphen is dropped, so "991-01" is searched as postal code 99101.
                txt.Text = "991-01"
                TestSupport.Press(txt, Keys.Enter)
                ' The search returns one row, so row 0 is the match. Its column 1 is
                ' double-clicked to pick it.
                TestSupport.DoubleClickCell(Ctl(Of FpSpread)(f, "sprPost"), 0, 1)
            End Sub)
        ' kind enters as "1". Only the asserted outputs below are checked after the call.
        Dim post = "", kind = "1", num = "", juso = "", bunji = "", rGubun = "", yak = "", dong = ""
        Assert.True(New clsSeek().PTSearch(WSREC, myCon, "", post, kind, num, juso, bunji, rGubun, yak, dong))
        Assert.Equal({"99101", "1", "서울 피원구 피원동", "12-3", "피원동 피원아파트", "피원동"}, {post, num, juso, bunji, yak, dong})
    End Sub

    <Fact>
    Public Sub AddressRepositoryMakesPostalLotAndRoadQueries()
        TestSupport.Host()
        AddressRows()
        Dim repo As New AddressRepository
        ' A lone number is a postal code (hyphens dropped); 지번 words match all on 약칭, or all on 건물명.
        Assert.Equal("99101", repo.GetJibunAddresses("991-01").Single().Post)
        Assert.Equal("99103", repo.GetJibunAddresses("피투빌라").Single().Post)
        Assert.Equal("99103", repo.GetJibunAddresses("피투동").Single().Post)
        ' No single row has both words, so requiring all words yields nothing.
        Assert.Empty(repo.GetJibunAddresses("피원동 피투동"))
        ' 도로명: numbers only on 번지, words only on 약칭, all of them required.
        Dim doro = Function(text As String) Task.Run(Function() repo.GetDoroAddresses("10", text)).Result
        ' 45 matches the 번지 and 피원로 the 약칭, so only the 99102 row fits.
        Assert.Equal("45", doro("45 피원로").Single().Bunji)
        ' The lone number 99102 finds the row with that postal code, even though the row's 번지 is
        ' 45.
        Assert.Equal("99102", doro("99102").Single().Post)
        ' 46 does not match 번지 45, and every word must match, so the result is empty.
        Assert.Empty(doro("피원로 46"))
        ' The road-address API hands back the whole building number, sub-number included.
        Assert.Equal("45-2", Task.Run(Function() repo.GetDoroAddressesFromAPI("피사로", Nothing)).Result.Single().Bunji)
        ' idx 1 (no caller) tries every word on any of its four columns.
        Dim q = GetType(AddressRepository).GetMethod("MakeQuery", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(repo, {New String() {"a"}, 1})
        Assert.Matches("pt_dong LIKE '%a%'\s*\) OR \(\s*pt_doro .*OR \(\s*pt_yakching .*OR \(\s*pt_apt ", CStr(q))
    End Sub

    Private Class FakeView
        Implements IAddressSearch
        ''' <summary>
        ''' Shown records every Display call with its isAdd flag, and Messages every message. The
        ''' controller's effects are counted through these.
        ''' </summary>
        Public Shown As New List(Of (List(Of AddressModel), Boolean)), Messages As New List(Of String)
        Public Property SearchKind As AddressSearchKind Implements IAddressSearch.SearchKind
        Public Property SearchText As String Implements IAddressSearch.SearchText
        Public ReadOnly Property Sido As String = "10" Implements IAddressSearch.Sido
        Public Property IsLoading As Boolean Implements IAddressSearch.IsLoading
        Public ReadOnly Property SelectedAddress As AddressModel Implements IAddressSearch.SelectedAddress
        Public Sub Display(list As List(Of AddressModel), Optional isAdd As Boolean = False) Implements IAddressSearch.Display
            Shown.Add((list, isAdd))
        End Sub
        Public Sub DisplayMessage(msg As String) Implements IAddressSearch.DisplayMessage
            Messages.Add(msg)
        End Sub
        Public Sub FocusSearchTextBox() Implements IAddressSearch.FocusSearchTextBox : End Sub
        Public Sub AddSidoComboBox(items As Dictionary(Of String, String)) Implements IAddressSearch.AddSidoComboBox : End Sub
        Public Sub ChangeVisibleSidoControl() Implements IAddressSearch.ChangeVisibleSidoControl : End Sub
        Public Sub SetController(controller As AddressSearchController) Implements IAddressSearch.SetController : End Sub
    End Class

    Private Class FakeRepo
        Implements IAddressRepository
        ''' <summary>
        ''' The counters record how often the controller reached the API and its next page. NextPage
        ''' stays Nothing until a test sets it.
        ''' </summary>
        Public ApiCalls, NextCalls As Integer, ApiError As String, NextPage As List(Of AddressModel)
        Public Function GetJibunAddresses(text As String) As List(Of AddressModel) Implements IAddressRepository.GetJibunAddresses
            Return New List(Of AddressModel)
        End Function
        Public Function GetDoroAddresses(sido As String, text As String) As Task(Of List(Of AddressModel)) Implements IAddressRepository.GetDoroAddresses
            Return Nothing
        End Function
        Public Function GetDoroAddressesFromAPI(searchText As String, errorMessageAction As Action(Of String)) As Task(Of List(Of AddressModel)) Implements IAddressRepository.GetDoroAddressesFromAPI
            ApiCalls += 1
            ' ApiError is handed to the callback on every call, so a value set by the test
            ' surfaces as a view message.
            errorMessageAction(ApiError)
            Return Task.FromResult(New List(Of AddressModel) From {New AddressModel With {.Post = "99102"}})
        End Function
        Public Function GetDoroAddressesNextPageFromAPI() As Task(Of List(Of AddressModel)) Implements IAddressRepository.GetDoroAddressesNextPageFromAPI
            NextCalls += 1
            Return Task.FromResult(NextPage)
        End Function
    End Class

    <Fact>
    Public Sub AddressSearchControllerPicksTheKindAndPagesOnlyTheApi()
        Dim v As New FakeView, r As New FakeRepo
        ' With blank PtGubun and SearchText, the constructor sets the view's kind to API.
        Dim c As New AddressSearchController(v, r, New AddressSettingDTO With {.PtGubun = "", .SearchText = ""}, Nothing)
        Assert.Equal(AddressSearchKind.API, v.SearchKind)
        c.Search().Wait()                                  ' blank API search: no call, no message
        Assert.Equal(0, r.ApiCalls)
        Assert.Empty(v.Messages)
        v.SearchText = "피원" : r.ApiError = "E0001"
        ' The fake returns one row and reports E0001, so the view gets both the list and the
        ' message.
        c.Search().Wait()
        Assert.Equal({"E0001"}, v.Messages.ToArray())
        c.SearchNext().Wait()                              ' no further page: the list stays
        ' A Nothing page adds no Display, so the count stays at the two made before it.
        Assert.Equal(2, v.Shown.Count)
        r.NextPage = New List(Of AddressModel) From {New AddressModel}
        c.SearchNext().Wait()
        ' A real next page is displayed with isAdd True, so it is appended rather than replacing
        ' the list.
        Assert.True(v.Shown.Last().Item2)
        v.SearchKind = AddressSearchKind.지번
        c.SearchNext().Wait()
        ' NextCalls is still 2 after the 지번 SearchNext, so paging goes to the repository only for
        ' API searches.
        Assert.Equal(2, r.NextCalls)
        c.Search().Wait()
        ' The fake's 지번 lookup returns an empty list, which yields the no-data message.
        Assert.Equal("검색된 데이터가 없습니다.", v.Messages.Last())
    End Sub

    <Fact>
    Public Sub PatientSearchReturnsThePickAndInjukSearchItsLegacyCode()
        TestSupport.Host()
        PatientRows()
        TestSupport.WhenShown(Of Frm환자조회)(
            Sub(f)
                Dim spr = Ctl(Of FpSpread)(f, "sprWj")
                ' RowOf finds chart 99100003 wherever it lands in the grid.
                TestSupport.DoubleClickCell(spr, RowOf(spr, 0, "99100003"), 2)
            End Sub)
        Dim v = New clsSeek().PatientSearch("피원")
        ' Yuhyung 05 comes from that chart's only bh row.
        Assert.Equal({"99100003", "피원다", "05"}, {v.Chart, v.SuName, v.Yuhyung})

        ' No rows: Enter on the empty grid keeps the dialog open; 종료 hands back "".
        Dim stillOpen = False, code = "피원없음"
        TestSupport.WhenShown(Of Frm환자조회)(
            Sub(f)
                TestSupport.Press(Ctl(Of FpSpread)(f, "sprWj"), Keys.Enter)
                stillOpen = f.Visible
                Ctl(Of Button)(f, "btnExit").PerformClick()
            End Sub)
        ' code goes in as the search text, "피원없음", which matches no patient, so the grid is empty.
        Call New clsSeek().InjukSearch(WSREC, myCon, "", code)
        Assert.True(stillOpen)
        Assert.Equal("", code)
    End Sub

    <Fact>
    Public Sub PatientSearchControllerFindsByNameChartJuminAndPhone()
        TestSupport.Host()
        PatientRows()
        ' The controller is driven directly on a form that is never shown. lblInfo reports which
        ' kind of search the text was taken as.
        Using f As New Frm환자조회
            Dim c As New PatientSearchController(f)
            Dim first = Function(text As String)
                            c.LoadData(text)
                            Dim pv = CType(f, IPatientSearch).GetSelectedValue()
                            Return Ctl(Of Control)(f, "lblInfo").Text & " " & pv?.Chart & " " & pv?.Yuhyung & " " & Ctl(Of FpSpread)(f, "sprWj").ActiveSheet.RowCount
                        End Function
            ' Three patients match the name. The first selected is 99100001, whose yuhyung 04
            ' comes from its newest bh row.
            Assert.Equal("수진자명 99100001 04 3", first("피원"))
            ' 99100002 has no bh rows, so its yuhyung is blank. StartsWith leaves the row count
            ' unchecked.
            Assert.StartsWith("차트번호 99100002  ", first("99100002"))
            ' The plain thirteen-digit number finds the row whose jumin is stored encrypted.
            Assert.Equal("주민번호 99100001 04 1", first("8503171234567"))
            Assert.Equal("전화번호 99100001 04 1", first("010-9910-0001"))
        End Using
    End Sub

    <Fact>
    Public Sub BhRepositoryKeepsTheLatestRowPerChart()
        TestSupport.Host()
        PatientRows()
        ' Of 99100001's bh rows, 20250101 is newer than 20200105, so its 04 row is the one saved
        ' and returned.
        Dim latest = BhRepository.SaveBhLatest("99100001")
        Assert.Equal("04", latest.yuhyung)
        ' Joining on bh_auto confirms that bh_latest points at the 20250101 row.
        Dim saved = My_SELECT(myCon, "SELECT bh_chymd FROM bh_latest l JOIN bh b ON b.bh_auto = l.bh_auto WHERE l.bh_chart = '99100001'", WSREC.DBDir)
        Assert.Equal("20250101", CStr(saved.Rows(0)(0)))
        BhRepository.SaveBhLatest("99100002")             ' no bh rows: bh_auto 0, and no entry in the dictionary
        Dim dict = BhRepository.GetBhDictFromCharts({"99100001", "99100002"})
        ' Only charts with a bh row get a dictionary entry, so 99100002 is absent.
        Assert.Equal({"99100001"}, dict.Keys.ToArray())
        Assert.Equal("피원부", dict("99100001").piboname)
    End Sub

    <Fact>
    Public Sub JnSearchReturnsKindPrefixAndPickedCode()
        TestSupport.Host()
        TestSupport.Sql("clinic", "DELETE FROM jin WHERE jn_gubun = '97'; INSERT INTO jin VALUES ('0000000001', '97', '피원 일'), ('0000000002', '97', '피원 이')")
        ' Row 1 holds 0000000002. It is double-clicked in column 2.
        TestSupport.WhenShown(Of frmPromiseSearch)(Sub(f) TestSupport.DoubleClickCell(Ctl(Of FpSpread)(f, "sprJin"), 1, 2))
        Dim code = ""
        ' Kind 097 comes back as prefix 97 in front of the code: 97 + 0000000002 gives
        ' 970000000002.
        Assert.True(New clsSeek().JnSearch(WSREC, myCon, "097", code))
        Assert.Equal("970000000002", code)
    End Sub

    <Fact>
    Public Sub SoSearchReturnsKindAndCode()
        TestSupport.Host()
        SoRows()
        TestSupport.WhenShown(Of Frm약속코드조회)(
            Sub(f)
                Dim spr = Ctl(Of FpSpread)(f, "spr")
                TestSupport.DoubleClickCell(spr, RowOf(spr, 0, "P102"), 1)
            End Sub)
        Dim code = ""
        Assert.True(New clsSeek().SoSearch(WSREC, myCon, "11", code))
        ' Kind 11 lists the B codes, and the result joins gubun and code with a space.
        Assert.Equal("B P102", code)
    End Sub

    <Fact>
    Public Sub SoSearch2MapsTenToTwelveToLettersAndRefusesHigherKinds()
        TestSupport.Host()
        SoRows()
        ' Each tuple is (kind passed, gubun expected, dialog title expected, code to pick). Kinds
        ' 10, 11 and 12 map to A, B and C.
        For Each k In {("10", "A", "TRANSFER 요청", "P1A1"), ("11", "B", "TRANSFER 답변", "P101"), ("12", "C", "외출/외박사유", "P1C1")}
            Dim title = ""
            TestSupport.WhenShown(Of Frm약속코드조회)(
                Sub(f)
                    title = f.lblTitle.Text
                    Dim spr = Ctl(Of FpSpread)(f, "spr")
                    TestSupport.DoubleClickCell(spr, RowOf(spr, 0, k.Item4), 0)
                End Sub)
            Dim m = New clsSeek().SoSearch2(k.Item1)
            Assert.Equal({k.Item3, k.Item2, k.Item4}, {title, m.gubun, m.code})
        Next
        ' Kind 13 yields a model with no code.
        Assert.True(String.IsNullOrEmpty(New clsSeek().SoSearch2("13").code))
        Dim code = "keep"
        Assert.False(New clsSeek().SoSearch(WSREC, myCon, "13", code))
        Assert.Equal("keep", code)
        ' Neither kind-13 call left a Frm약속코드조회 open.
        Assert.Empty(Application.OpenForms.OfType(Of Frm약속코드조회)())
    End Sub

    <Fact>
    Public Sub GetSvConDataReadsTheCentralManualDatabase()
        TestSupport.Sql("manual", "DELETE FROM as_request WHERE as_userid = 'p1'; INSERT INTO as_request (as_date, as_userid, as_name, as_items, as_memo) VALUES (NOW(), 'p1', '피원', '', '')")
        For i = 1 To 2                                     ' closed and made again each call
            ' GetSvConData reads the manual database regardless of the test host's connection, as
            ' the DATABASE() column shows.
            Dim dt = clsMyCon.GetSvConData("SELECT DATABASE(), as_name FROM as_request WHERE as_userid = 'p1'")
            Assert.Equal("manual 피원", dt.Rows(0)(0) & " " & dt.Rows(0)(1))
        Next
    End Sub
End Class
