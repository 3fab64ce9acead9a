Imports FarPoint.Win.Spread
Imports pelnodexModCommon.modCommon
Imports Xunit

' The diagnosis (상병) jobs: SkSearch, SkRead / GetDataTable_Sk, skAdd, skChangeCodeSeek, PopUp_WjBunryu.
' Rows use codes Q9T…/Q9U…/Q9X…, chart P2T0001 and group codes P2T…
Public Class DiagnosisTests

    Private Shared Function Col(spr As FpSpread, tag As String) As Integer
        Return spr.ActiveSheet.Columns(tag).Index
    End Function

    Private Shared Function Text(spr As FpSpread, row As Integer, tag As String) As String
        Return spr.ActiveSheet.Cells(row, Col(spr, tag)).Value & ""
    End Function

    ''' <summary>Right-clicks a header to open its search box, types the text and presses Enter.</summary>
    Private Shared Sub Search(f As frm상병기호조회, tag As String, box As String, value As String)
        ' The search box is looked up only after the header right-click, because that click is
        ' what opens it; Enter on the box then runs the search and refills sprSk.
        Dim spr = Ctl(Of FpSpread)(f, "sprSk")
        Click(spr, 0, Col(spr, tag), MouseButtons.Right, True)
        Dim txt = Ctl(Of TextBox)(f, box)
        txt.Text = value
        TestSupport.Press(txt, Keys.Enter)
    End Sub

    ''' <summary>
    ''' Deletes and reinserts every Q9T/Q9U row, so each test starts from the same set whatever
    ''' earlier runs left. Q9T02 has two dated rows; the older one carries sk_etc1 '20221231', and
    ''' only the newer name is expected in results.
    ''' </summary>
    Private Shared Sub SkRows()
        TestSupport.Sql("clinic", "DELETE FROM sk WHERE sk_code LIKE 'Q9T%' OR sk_code LIKE 'Q9U%'")
        TestSupport.Sql("clinic", "INSERT INTO sk (sk_code, sk_ymd, sk_kormyung, sk_engmyung, sk_kwamok, sk_etc1) VALUES
            ('Q9T', '20200101', '피투티 하나', 'p2t one', '09', ''), ('Q9T01', '20200101', '피투티 둘', 'p2t two', '98', ''),
            ('Q9T02', '20200101', '피투티 셋 옛', 'p2t three old', '98', '20221231'), ('Q9T02', '20230101', '피투티 셋', 'p2t three', '98', ''),
            ('Q9U01', '20200101', '피투티 다른', 'p2t other', '96', '')")
        ' seq_0_to_29 yields 30 codes, Q9T500 through Q9T529, each with subject '97'. The name
        ' test below scrolls through these rows.
        TestSupport.Sql("clinic", "INSERT INTO sk (sk_code, sk_ymd, sk_kormyung, sk_engmyung, sk_kwamok) " &
            "SELECT CONCAT('Q9T5', LPAD(seq, 2, '0')), '20200101', CONCAT('피투티 쪽 ', seq), CONCAT('p2t page ', LPAD(seq, 2, '0')), '97' FROM seq_0_to_29")
    End Sub

    <Fact>
    Public Sub SkSearchOpensAtTheCodeAndReturnsTheDoubleClickedRow()
        ' Host runs before the data setup so the shared WSREC and myCon used by clsSeek are ready.
        TestSupport.Host()
        SkRows()
        Dim code = "Q9T", myung = ""
        TestSupport.WhenShown(Of frm상병기호조회)(
            Sub(f)
                Dim spr = Ctl(Of FpSpread)(f, "sprSk")
                ' With the rows from SkRows, the list opened at Q9T has Q9T at row 0, so row 1 is
                ' Q9T01. The double-click picks it and closes the dialog.
                TestSupport.DoubleClickCell(spr, 1, Col(spr, "코드"))
            End Sub)
        ' code and myung are passed by reference. The handler registered by WhenShown runs once
        ' the dialog appears, so the call returns only after that handler has picked a row. The
        ' code comes back with a dot after its third character: Q9T01 becomes Q9T.01.
        Call New clsSeek().SkSearch(WSREC, myCon, "Y", code, myung)
        Assert.Equal("Q9T.01", code)
        Assert.Equal("피투티 둘", myung)
    End Sub

    <Fact>
    Public Sub SkSearchFindsByCodeNameAndSubjectPicksSeveralAndDoesNotPageANameSearch()
        TestSupport.Host()
        SkRows()
        Dim code = "Q9T", myung = "", seen As New List(Of String)
        TestSupport.WhenShown(Of frm상병기호조회)(
            Sub(f)
                Dim spr = Ctl(Of FpSpread)(f, "sprSk")
                ' The name search finds one row, Q9T.02. The old Q9T02 name on the dated row is
                ' not returned.
                Search(f, "상병명칭", "txtMyung", "피투티 셋")           ' only the name in force on the day
                seen.Add(spr.ActiveSheet.RowCount & ":" & Text(spr, 0, "코드"))
                ' Q9T has subject '09'. The assertion that it is in the list shows "9" was matched
                ' as "09".
                Search(f, "과목", "txtKwamok", "9")                    ' padded to "09"
                seen.Add(Text(spr, 0, "과목") & ":" & Enumerable.Range(0, spr.ActiveSheet.RowCount).Any(Function(i) Text(spr, i, "코드") = "Q9T"))
                ' A lower-case partial code still lists from Q9T01 upward, so rows 0 and 1 are
                ' Q9T.01 and Q9T.02.
                Search(f, "코드", "txtCode", "q9t0")                   ' from Q9T01 on
                seen.Add(Text(spr, 0, "코드") & "," & Text(spr, 1, "코드"))
                ' Ticks column C on both rows; btnAdd then moves the ticked codes to the picks.
                Click(spr, 0, Col(spr, "C")) : Click(spr, 1, Col(spr, "C"))
                Ctl(Of Button)(f, "btnAdd").PerformClick()
                Ctl(Of Button)(f, "btnAdd").PerformClick()             ' codes already picked are not added twice
                Ctl(Of Button)(f, "btnOk").PerformClick()
            End Sub)
        ' With this argument list, the picks come back joined by "|" in code and myung, in the
        ' order they were added.
        Call New clsSeek().SkSearch(WSREC, myCon, "Y", code, myung, "", "", False, True)
        Assert.Equal({"1:Q9T.02", "09:True", "Q9T.01,Q9T.02"}, seen.ToArray())
        Assert.Equal("Q9T.01|Q9T.02", code)
        Assert.Equal("피투티 둘|피투티 셋", myung)

        ' A name search asked by the caller does not fetch code pages when the list is scrolled.
        Dim rows = 0
        ' code carries the search text here, and the "명칭" argument below makes it a name search.
        code = "p2t page"
        TestSupport.WhenShown(Of frm상병기호조회)(
            Sub(f)
                Dim spr = Ctl(Of FpSpread)(f, "sprSk")
                ' A wheel delta of -120 is one notch down. The row count staying at 30 shows no
                ' further page was fetched.
                TestSupport.Raise(spr, "OnMouseWheel", New MouseEventArgs(MouseButtons.None, 0, 10, 30, -120))
                rows = spr.ActiveSheet.RowCount
                ' Enter picks the current row, row 0. Its code Q9T500 comes back dotted as
                ' Q9T.500.
                TestSupport.Press(spr, Keys.Enter)
            End Sub)
        Call New clsSeek().SkSearch(WSREC, myCon, "Y", code, myung, "명칭", "", True)
        Assert.Equal(30, rows)
        Assert.Equal("Q9T.500", code)
        Assert.Equal("p2t page 00", myung)
    End Sub

    ''' <summary>
    ''' CREATE TABLE IF NOT EXISTS ... LIKE js000000 makes sure the monthly tables for January to
    ''' March 2026 exist with the template's layout. The DELETE then clears only this chart's rows,
    ''' so reruns start clean.
    ''' </summary>
    Private Shared Sub JsRows()
        For Each t In {"js202601", "js202602", "js202603"}
            TestSupport.Sql("jinryo01", "CREATE TABLE IF NOT EXISTS " & t & " LIKE js000000")
            TestSupport.Sql("jinryo01", "DELETE FROM " & t & " WHERE js_chart = 'P2T0001'")
        Next
        ' (table, weibgu, day, code, name written on the row)
        For Each r In {({"01", "2", "31", "Q9U01", ""}), ({"02", "2", "01", "Q9T01", ""}), ({"02", "2", "28", "Q9T02", "js에 적은 이름"}), ({"03", "2", "01", "Q9U01", ""}),
                       ({"01", "1", "14", "Q9U01", ""}), ({"01", "1", "15", "Q9T", ""}), ({"02", "1", "28", "Q9T01", ""}), ({"03", "1", "10", "Q9T02", ""}), ({"03", "1", "11", "Q9U01", ""})}
            ' r(0) picks the monthly table and r(1) is js_weibgu. js_ymd and js_symd both get 2026
            ' & month & day, and js_dd gets the day. For example, ("02","2","28","Q9T02",...)
            ' writes 20260228 into js202602 with the name in js_etc4.
            TestSupport.Sql("jinryo01", "INSERT INTO js2026" & r(0) & " (js_saup, js_chart, js_weibgu, js_yuhyung, js_ymd, js_dd, js_symd, js_skcode, js_etc4) " &
                            "VALUES ('01', 'P2T0001', @p0, '01', @p1, @p2, @p1, @p3, @p4)", r(1), "2026" & r(0) & r(2), r(2), r(3), r(4))
        Next
        TestSupport.Sql("clinic", "DELETE FROM it WHERE it_chart = 'P2T0001'")
        TestSupport.Sql("clinic", "DELETE FROM ich WHERE ch_chart = 'P2T0001'")
        ' The admission day 20260115 is the earliest day an inpatient walk can reach.
        TestSupport.Sql("clinic", "INSERT INTO it (it_chart, it_ibymd) VALUES ('P2T0001', '20260115')")
        ' The qualification starts 20260201 and its end is blank; Setup42 "Y" makes the walk start
        ' from this start day.
        TestSupport.Sql("clinic", "INSERT INTO ich (ch_chart, ch_ibymd, ch_startymd, ch_endymd, ch_gubun, ch_jabo) VALUES ('P2T0001', '20260115', '20260201', '', '0', '0')")
    End Sub

    <Fact>
    Public Sub SkReadListsTheMonthsDiagnosesAndNamesBlankOnesFromSk()
        TestSupport.Host()
        SkRows()
        JsRows()
        Dim shown As New List(Of String)
        TestSupport.WhenShown(Of frmSkRead)(
            Sub(f)
                Dim spr = Ctl(Of FpSpread)(f, "sprSk")
                For i = 0 To spr.ActiveSheet.RowCount - 1
                    ' The start date shows as yyyy-MM-dd, built from js_symd.
                    shown.Add(Text(spr, i, "코드") & " " & Text(spr, i, "명칭") & " " & Text(spr, i, "개시일자"))
                Next
                ' Closing with btnExit lets SkRead return, so the assertions run after the list
                ' was read.
                Ctl(Of Button)(f, "btnExit").PerformClick()
            End Sub)
        ' Outpatient rows ("2") of February only. Q9U01 on 20260131 and 20260301 falls in other
        ' months. Q9T01 has a blank js_etc4, so its name comes from sk; Q9T02 keeps the name
        ' written on its row.
        Assert.True(New clsSeek().SkRead("20260215", "01", "P2T0001", "01", "2"))
        Assert.Equal({"Q9T.01 피투티 둘 2026-02-01", "Q9T.02 js에 적은 이름 2026-02-28"}, shown.ToArray())
    End Sub

    <Fact>
    Public Sub GetDataTableSkWalksTheMonthsOfThePeriodAndClampsTheDay()
        TestSupport.Host()
        JsRows()
        Dim s As New clsSeek
        ' Renders each row as skcode@symd, in the order GetDataTable_Sk returned them, so the
        ' order is checked too.
        Dim codes = Function(dt As DataTable) String.Join(",", dt.Rows.Cast(Of DataRow)().Select(Function(r) r("js_skcode") & "@" & r("js_symd")))
        ' Outpatient: the whole month of Ymd, day 31 cut to 28 in February.
        Assert.Equal("Q9T01@20260201,Q9T02@20260228", codes(s.GetDataTable_Sk("20260215", "01", "P2T0001", "01", "2")))
        ' Inpatient: from the admission day to Ymd (open qualification), newest month first.
        Assert.Equal("Q9T02@20260310,Q9T01@20260228,Q9T@20260115", codes(s.GetDataTable_Sk("20260310", "01", "P2T0001", "01", "1")))
        ' Setup42 Y starts at the qualification start instead.
        WSREC.Setup42 = "Y"
        ' For inpatient rows ("1") up to 20260310, the walk runs from the admission day 20260115:
        ' Q9U01@20260114 is before it and Q9U01@20260311 is after Ymd. With Setup42 "Y" the start
        ' moves to 20260201, so Q9T@20260115 drops out.
        Assert.Equal("Q9T02@20260310,Q9T01@20260228", codes(s.GetDataTable_Sk("20260310", "01", "P2T0001", "01", "1")))
        ' No monthly table: no rows, and SkRead opens nothing.
        Assert.Equal(0, s.GetDataTable_Sk("19990115", "01", "P2T0001", "01", "2").Rows.Count)
        ' No js199901 table exists, so SkRead returns False; no WhenShown handler is registered
        ' because no form opens.
        Assert.False(s.SkRead("19990115", "01", "P2T0001", "01", "2"))
    End Sub

    <Fact>
    Public Sub SkAddReturnsTheCodesDoubleClickedInAGroup()
        TestSupport.Host()
        ' The group's first code is stored lower-case as 'q9t01'; the result comes back as Q9T01.
        TestSupport.Sql("clinic", "DELETE FROM hyh WHERE yh_code LIKE 'P2T%'")
        TestSupport.Sql("clinic", "INSERT INTO hyh (yh_code, yh_gubun, yh_kormyung, yh_hcode, yh_hmyung, yh_seq) VALUES
            ('P2TC1', 'C', '피투티 분류', 'q9t01', '피투티 둘', 1), ('P2TC1', 'C', '피투티 분류', 'Q9T02', '피투티 셋', 2)")
        Dim codes = ""
        TestSupport.WhenShown(Of frmSkAdd)(
            Sub(f)
                Dim list = Ctl(Of FpSpread)(f, "spr_List"), sk = Ctl(Of FpSpread)(f, "spr_SK")
                ' Clicks the spr_List row whose column 1 is P2TC1, which loads that group's codes
                ' into spr_SK.
                Click(list, Enumerable.Range(0, list.ActiveSheet.RowCount).First(Function(i) list.ActiveSheet.Cells(i, 1).Value = "P2TC1"), 0)
                TestSupport.DoubleClickCell(sk, 0, 0)
                TestSupport.DoubleClickCell(sk, 1, 0)
                ' Row 0 is double-clicked a second time; the result still holds Q9T01 once.
                TestSupport.DoubleClickCell(sk, 0, 0)
                Ctl(Of Button)(f, "btn_Add").PerformClick()
            End Sub)
        ' The picked codes come back joined by "/" in click order.
        Assert.True(New clsSeek().skAdd(WSREC, myCon, codes))
        Assert.Equal("Q9T01/Q9T02", codes)
    End Sub

    <Fact>
    Public Sub SkChangeCodeSeekGivesNothingTheOnlyCodeOrThePickOfSeveral()
        TestSupport.Host()
        SkRows()
        TestSupport.Sql("clinic", "DELETE FROM vcodeinsk WHERE vis_vcode LIKE 'Q9X%'")
        ' Q9X01 has two rows but only one marked '6', and it returns Q9T01 without a dialog. Q9X02
        ' has two '6' rows, so it needs the pick dialog.
        TestSupport.Sql("clinic", "INSERT INTO vcodeinsk VALUES ('Q9X01', 'Q9T01', '6'), ('Q9X01', 'Q9T', '5'), ('Q9X02', 'Q9T', '6'), ('Q9X02', 'Q9U01', '6')")
        Dim s As New clsSeek
        ' A dotted code with no rows gives "" and no dialog.
        Assert.Equal("", s.skChangeCodeSeek("Q9X.09"))
        Assert.Equal("Q9T01", s.skChangeCodeSeek("Q9X.01"))
        Dim rows = 0
        TestSupport.WhenShown(Of frmSkChangeSeek)(
            Sub(f)
                Dim spr = Ctl(Of FpSpread)(f, "spr")
                rows = spr.ActiveSheet.RowCount
                ' Row 1 of the two-row pick list is Q9U01, which the call below returns.
                TestSupport.DoubleClickCell(spr, 1, 0)
            End Sub)
        Assert.Equal("Q9U01", s.skChangeCodeSeek("Q9X02"))
        Assert.Equal(2, rows)
    End Sub

    <Fact>
    Public Sub PopUpWjBunryuShowsTagsNotIgnoredAndTheNoticesOfTheDay()
        TestSupport.Host()
        TestSupport.Sql("clinic", "DELETE FROM wj WHERE wj_chart = 'P2T0001'")
        TestSupport.Sql("clinic", "DELETE FROM nmsgdis WHERE ndis_jumin = 'P2TJUMIN1'")
        ' wj_etc13 is a comma list with stray spaces. ' p2t무시 ' matches the kt row 'P2T무시' once
        ' trimmed and compared without case, so it is left out.
        TestSupport.Sql("clinic", "INSERT INTO wj (wj_chart, wj_suname, wj_jumin, wj_etc13) VALUES ('P2T0001', '피투티', 'P2TJUMIN1', 'P2T표시, p2t무시 ,P2T둘째')")
        ' One notice covers 20260610 and the other ended in 2025, so only the first is listed.
        TestSupport.Sql("clinic", "INSERT INTO nmsgdis (ndis_jumin, ndis_index, ndis_symd, ndis_eymd, ndis_specialkiho) VALUES
            ('P2TJUMIN1', 'E', '20260101', '20261231', 'V123'), ('P2TJUMIN1', '2', '20250101', '20251231', '')")
        TestSupport.Sql("clinic", "DELETE FROM kt WHERE kt_code = '6293'")
        TestSupport.Sql("clinic", "INSERT INTO kt VALUES ('6293', 'P2T무시', '1')")
        ' REPLACE turns the baselist switch on whatever its current value. The Finally below
        ' deletes it again.
        TestSupport.Sql("clinic", "REPLACE INTO baselist VALUES ('기타', 'Use자격확인환자알림', 'Y')")
        Try
            Dim tags As New List(Of String), notes As New List(Of String)
            TestSupport.WhenShown(Of frmWjBunryu)(
                Sub(f)
                    tags.AddRange(Ctl(Of ListBox)(f, "lbList").Items.Cast(Of String)())
                    notes.AddRange(Ctl(Of ListBox)(f, "lbNmsg").Items.Cast(Of String)())
                    Ctl(Of Button)(f, "btnOk").PerformClick()
                End Sub)
            ' With the day 20260610, the notice list ends with the notice's period in brackets.
            Call New clsSeek().PopUp_WjBunryu("P2T0001", "20260610")
            Assert.Equal({"P2T표시", "P2T둘째"}, tags.ToArray())
            Assert.Equal(1, notes.Count)
            Assert.EndsWith("[2026-01-01~2026-12-31]", notes(0))

            ' Without a day (the one-argument overload) no notices are read; Esc closes.
            notes.Clear()
            TestSupport.WhenShown(Of frmWjBunryu)(
                Sub(f)
                    notes.AddRange(Ctl(Of ListBox)(f, "lbNmsg").Items.Cast(Of String)())
                    TestSupport.Press(f, Keys.Escape)
                End Sub)
            Call New clsSeek().PopUp_WjBunryu("P2T0001")
            Assert.Empty(notes)
        Finally
            ' Runs in Finally so a failing assertion does not leave kt 6293 or the switch in the
            ' database.
            TestSupport.Sql("clinic", "DELETE FROM kt WHERE kt_code = '6293'")
            TestSupport.Sql("clinic", "DELETE FROM baselist WHERE bl_key = '기타' AND bl_subkey = 'Use자격확인환자알림'")
        End Try
    End Sub
End Class

