Imports FarPoint.Win.Spread
Imports Xunit

' The list jobs: ShowClassificationList, ShowSpecialList, ShowSelfMed and ChungGuGi.ListShow.
' Rows use charts P2BT…, classification names P2BT…, kt codes 6295/6296 and table gi203101.
Public Class PatientListTests

    ''' <summary>
    ''' Reads a cell by its column tag. Appending "" turns a Nothing value into an empty string, so
    ''' callers can compare it or call StartsWith on it without checking for null.
    ''' </summary>
    Private Shared Function Text(spr As FpSpread, row As Integer, tag As String) As String
        Return spr.ActiveSheet.Cells(row, spr.ActiveSheet.Columns(tag).Index).Value & ""
    End Function

    ''' <summary>The non-blank values of a column that belong to this test (P2BT…), top to bottom.</summary>
    Private Shared Function Mine(spr As FpSpread, tag As String) As String()
        ' Keeps only values that start with P2BT, so rows from other data in the shared database
        ' don't affect the assertions. Sheet order is kept, so array assertions also check how the
        ' list is sorted.
        Return Enumerable.Range(0, spr.ActiveSheet.RowCount).Select(Function(i) Text(spr, i, tag)).
            Where(Function(x) x.StartsWith("P2BT")).ToArray()
    End Function

    ''' <summary>The one open window of type T (a modeless list just shown).</summary>
    Private Shared Function Open(Of T As Form)() As T
        ' Takes the last visible instance, so a hidden instance of the same form left over from an
        ' earlier test is skipped. Throws if no instance is visible.
        Return Application.OpenForms.OfType(Of T)().Last(Function(x) x.Visible)
    End Function

    Private Shared Sub Patients(ParamArray rows As String())
        ' The tables persist between runs, so this test's rows are deleted first to give each run
        ' the same data.
        TestSupport.Sql("clinic", "DELETE FROM wj WHERE wj_chart LIKE 'P2BT%'")
        For i = 0 To rows.Length - 1 Step 2
            ' The second value of each pair goes into wj_etc13, which the classification tests
            ' fill with comma-separated names.
            TestSupport.Sql("clinic", "INSERT INTO wj (wj_chart, wj_suname, wj_jumin, wj_birthday, wj_sex, wj_etc13) VALUES (@p0, @p0, @p0, '19600301', 'M', @p1)", rows(i), rows(i + 1))
        Next
    End Sub

    ''' <summary>
    ''' P2BT03's tag P2BT당뇨병 starts with the name P2BT당뇨, which tests exact matching. P2BT04's ",,"
    ''' holds only empty pieces.
    ''' </summary>
    Private Shared Sub Classifications()
        TestSupport.Sql("clinic", "DELETE FROM kt WHERE kt_myung LIKE 'P2BT%'")
        TestSupport.Sql("clinic", "INSERT INTO kt (kt_code, kt_myung) VALUES ('6295', 'P2BT고혈압'), ('6296', 'P2BT당뇨')")
        Patients("P2BT01", "P2BT당뇨,P2BT고혈압", "P2BT02", "P2BT고혈압", "P2BT03", "P2BT당뇨병", "P2BT04", ",,")
    End Sub

    <Fact>
    Public Sub ShowClassificationListListsThePatientsWithTags()
        ' Host must run first so that WSREC, WKSREC and the shared connection exist before the
        ' library is called.
        TestSupport.Host()
        Classifications()
        ' The form is still open when the call returns, so it is then found among the open forms.
        Call New clsSeek().ShowClassificationList(Nothing)
        Dim f = Open(Of Frm환자분류리스트)()
        Dim spr = Ctl(Of FpSpread)(f, "sprWj")
        ' P2BT04, whose tags are all empty, is not listed. The other three appear in chart order.
        Assert.Equal({"P2BT01", "P2BT02", "P2BT03"}, Mine(spr, "차트번호"))
        Dim row = Enumerable.Range(0, spr.ActiveSheet.RowCount).First(Function(i) Text(spr, i, "차트번호") = "P2BT01")
        ' The stored "P2BT당뇨,P2BT고혈압" is shown with a space after the comma.
        Assert.Equal("P2BT당뇨, P2BT고혈압", Text(spr, row, "환자분류"))
        Ctl(Of Button)(f, "btnExit").PerformClick()
        Assert.False(f.Visible)
    End Sub

    <Fact>
    Public Sub ClassificationFilterKeepsExactTagsAndSurvivesASearch()
        TestSupport.Host()
        Classifications()
        Call New clsSeek().ShowClassificationList(Nothing)
        Dim f = Open(Of Frm환자분류리스트)()
        Dim spr = Ctl(Of FpSpread)(f, "sprWj")
        Dim cmb = Ctl(Of ComboBox)(f, "cmbClas")
        ' Selects a combo item by its text. First throws if the name is not in the list.
        Dim pick = Sub(name As String) cmb.SelectedIndex = Enumerable.Range(0, cmb.Items.Count).First(Function(i) cmb.Items(i).ToString() = name)
        pick("P2BT당뇨")                                        ' not the "P2BT당뇨병" patient
        ' Only P2BT01 carries the exact tag. P2BT03's longer name does not match.
        Assert.Equal({"P2BT01"}, Mine(spr, "차트번호"))
        pick("전체")
        Assert.Equal({"P2BT01", "P2BT02", "P2BT03"}, Mine(spr, "차트번호"))
        pick("P2BT고혈압")
        ' The row is inserted after the filter is chosen, so only a fresh read can bring it onto
        ' the sheet.
        TestSupport.Sql("clinic", "INSERT INTO wj (wj_chart, wj_suname, wj_etc13) VALUES ('P2BT05', 'P2BT05', 'P2BT고혈압')")
        Ctl(Of Button)(f, "btnSearch").PerformClick()          ' reads again, keeps the chosen tag
        ' P2BT05 appears and the P2BT고혈압 filter still applies: P2BT01 and P2BT02 carry that tag,
        ' and P2BT03 does not.
        Assert.Equal({"P2BT01", "P2BT02", "P2BT05"}, Mine(spr, "차트번호"))
        Ctl(Of Button)(f, "btnExit").PerformClick()
    End Sub

    ''' <summary>Opens the checklist, picks month and kind, searches, and shows every special-code filter.</summary>
    Private Shared Function Checklist(month As Date, weibgu As String) As Dictionary(Of String, String)
        ' Each observation is stored under a key so the caller can assert on all of them after the
        ' form has closed.
        Dim seen As New Dictionary(Of String, String)
        Call New clsSeek().ShowSpecialList()
        Dim f = Open(Of frmSpecialList)()
        Dim spr = Ctl(Of FpSpread)(f, "FpSpread1")
        Dim rg = Ctl(Of DevExpress.XtraEditors.RadioGroup)(f, "rgSpecialCode")
        ' Month and kind are set before the search button is clicked, so that search uses them.
        Ctl(Of DevExpress.XtraEditors.DateEdit)(f, "dteYm").EditValue = month
        Ctl(Of DevExpress.XtraEditors.RadioGroup)(f, "rgWeib").EditValue = weibgu
        Ctl(Of Button)(f, "btnSearch").PerformClick()
        seen("미입력") = String.Join(",", Mine(spr, "차트번호"))   ' the default filter
        ' The filter is changed without a new search, so it re-filters the rows already read.
        rg.EditValue = "입력"
        seen("입력") = String.Join(",", Mine(spr, "차트번호"))
        rg.EditValue = "전체"
        seen("전체") = String.Join(",", Mine(spr, "차트번호"))
        ' Taken after the "전체" filter was set, so codes from all listed rows are collected. The
        ' P2B prefix matches the P2BC test codes.
        seen("codes") = String.Join(",", Enumerable.Range(0, spr.ActiveSheet.RowCount).Select(Function(i) Text(spr, i, "상병코드")).Where(Function(x) x.StartsWith("P2B")))
        ' Another month is picked and the filter changed, with no search: the print keeps the listed month.
        Ctl(Of DevExpress.XtraEditors.DateEdit)(f, "dteYm").EditValue = month.AddMonths(1)
        ' This filter change happens while the edited month differs from the month that was
        ' listed.
        rg.EditValue = "미입력"
        ' Printing opens a preview window that blocks PerformClick. The timer ticks during that
        ' window's loop and closes any window whose title ends with "미리 보기", so the click returns.
        Dim shut As New Timer With {.Interval = 100}
        AddHandler shut.Tick, Sub() Application.OpenForms.OfType(Of Form)().Where(Function(x) x.Visible AndAlso x.Text.EndsWith("미리 보기")).ToList().ForEach(Sub(x) x.Close())
        shut.Start()
        Ctl(Of Button)(f, "btnPrint").PerformClick()
        ' Stopped so the timer cannot close windows opened later.
        shut.Stop()
        seen("title") = spr.ActiveSheet.PrintInfo.JobName
        Ctl(Of Button)(f, "btnExit").PerformClick()
        Return seen
    End Function

    ''' <summary>
    ''' Writes to the month table js{yyyyMM}. For example, June 2025 with ymd 20250610 gives table
    ''' js202506 and js_dd "10". The code is written to both js_skcode and js_etc4.
    ''' </summary>
    Private Shared Sub Js(ym As Date, chart As String, weibgu As String, ymd As String, code As String, special As String)
        TestSupport.Sql("jinryo01", $"INSERT INTO js{ym:yyyyMM} (js_saup, js_chart, js_weibgu, js_yuhyung, js_ymd, js_dd, js_skcode, js_specialcode, js_etc4) " &
                        "VALUES ('01', @p0, @p1, '04', @p2, RIGHT(@p2, 2), @p3, @p4, @p3)", chart, weibgu, ymd, code, special)
    End Sub

    ''' <summary>
    ''' Each chart is also written as ndis_jumin and as the last column. The positional VALUES list
    ''' needs the table to have exactly these six columns in this order.
    ''' </summary>
    Private Shared Sub Notices(ParamArray charts As String())
        TestSupport.Sql("clinic", "DELETE FROM nmsgdis WHERE ndis_jumin LIKE 'P2BT%'")
        For Each c In charts
            TestSupport.Sql("clinic", "INSERT INTO nmsgdis VALUES (@p0, 'E', '20200101', '20991231', 'V193', @p0)", c)
        Next
    End Sub

    <Fact>
    Public Sub ShowSpecialListShowsTheMonthsOutpatientsWithTheirDiagnoses()
        TestSupport.Host()
        Dim m = New Date(2025, 6, 1)
        ' Strings.Left(t, 2) gives "jr" or "js", so each month table is created from its own
        ' 000000 template.
        For Each t In {"jr202506", "js202506"}
            TestSupport.Sql("jinryo01", $"CREATE TABLE IF NOT EXISTS {t} LIKE {Strings.Left(t, 2)}000000")
            TestSupport.Sql("jinryo01", $"DELETE FROM {t} WHERE {Strings.Left(t, 2)}_chart LIKE 'P2BT%'")
        Next
        Patients("P2BT11", "", "P2BT12", "", "P2BT13", "")
        Notices("P2BT11", "P2BT12")                               ' P2BT13 has no notice
        ' All three charts have a visit on 20250610 with weibgu '2'.
        For Each c In {"P2BT11", "P2BT12", "P2BT13"}
            TestSupport.Sql("jinryo01", "INSERT INTO jr202506 (jr_chart, jr_ymd, jr_weibgu, jr_yuhyung, jr_suname) VALUES (@p0, '20250610', '2', '04', @p0)", c)
        Next
        ' P2BT11 has V193 on the visit day, so it belongs under "입력". P2BT12 has V193 only on
        ' 20250611, so its 20250610 visit counts as "미입력". P2BT13 has no notice and appears in no
        ' list.
        Js(m, "P2BT11", "2", "20250610", "P2BC01", "V193")
        Js(m, "P2BT11", "2", "20250610", "P2BC02", "")
        Js(m, "P2BT12", "2", "20250610", "P2BC03", "")
        Js(m, "P2BT12", "2", "20250611", "P2BC04", "V193")       ' another day: not this visit's
        Dim seen = Checklist(m, "2")
        Assert.Equal("P2BT12", seen("미입력"))
        Assert.Equal("P2BT11", seen("입력"))
        Assert.Equal("P2BT11,P2BT12", seen("전체"))
        ' P2BC04 is on the other day, so it is not among the listed codes.
        Assert.Equal("P2BC01,P2BC02,P2BC03", seen("codes"))
        ' The title carries the searched month, June, even though July was picked before printing.
        Assert.Equal("환자별특정기호체크리스트(2025년 6월)", seen("title"))
    End Sub

    <Fact>
    Public Sub SpecialListTakesOpenStaysAndWalksEveryMonthOfTheStay()
        TestSupport.Host()
        ' Months are computed from today, so the test uses the current month's tables.
        Dim cur = New Date(Today.Year, Today.Month, 1), prev = cur.AddMonths(-1), before = cur.AddMonths(-2)
        For Each d In {prev, cur}
            TestSupport.Sql("jinryo01", $"CREATE TABLE IF NOT EXISTS js{d:yyyyMM} LIKE js000000")
            TestSupport.Sql("jinryo01", $"DELETE FROM js{d:yyyyMM} WHERE js_chart LIKE 'P2BT%'")
        Next
        Patients("P2BT21", "", "P2BT22", "", "P2BT23", "")
        Notices("P2BT21", "P2BT22", "P2BT23")
        TestSupport.Sql("clinic", "DELETE FROM ich WHERE ch_chart LIKE 'P2BT%'")
        TestSupport.Sql("clinic", "DELETE FROM it WHERE it_chart LIKE 'P2BT%'")
        ' (chart, start, end): open since last month; ended before this month; ends within this month
        For Each s In {({"P2BT21", $"{prev:yyyyMM}20", ""}), ({"P2BT22", $"{before:yyyyMM}05", $"{prev:yyyyMM}28"}), ({"P2BT23", $"{prev:yyyyMM}03", $"{cur:yyyyMM}01"})}
            TestSupport.Sql("clinic", "INSERT INTO it (it_chart, it_suname, it_ibymd) VALUES (@p0, @p0, @p1)", s(0), s(1))
            ' ich is filled by a SELECT from it so that it_auto is carried into ch_itauto. @p1 is
            ' the end date, which may be empty.
            TestSupport.Sql("clinic", "INSERT INTO ich (ch_itauto, ch_chart, ch_ibymd, ch_yuhyung, ch_startymd, ch_endymd, ch_gubun, ch_jabo) " &
                            "SELECT it_auto, it_chart, it_ibymd, '04', it_ibymd, @p1, '0', '0' FROM it WHERE it_chart = @p0", s(0), s(2))
        Next
        Js(prev, "P2BT21", "1", $"{prev:yyyyMM}21", "P2BC11", "V193")   ' code entered last month only
        Js(cur, "P2BT21", "1", $"{cur:yyyyMM}01", "P2BC12", "")
        Js(prev, "P2BT23", "1", $"{prev:yyyyMM}04", "P2BC13", "")
        Dim seen = Checklist(cur, "1")
        ' P2BT23's only code, from last month, has no special code, so it is "미입력". P2BT21 counts
        ' as "입력" from a code entered last month, which shows that every month of the stay is
        ' read.
        Assert.Equal("P2BT23", seen("미입력"))
        Assert.Equal("P2BT21", seen("입력"))
        Assert.Equal("P2BT21,P2BT23", seen("전체"))
        ' P2BC12 from this month comes before last month's P2BC11 and P2BC13.
        Assert.Equal("P2BC12,P2BC11,P2BC13", seen("codes"))          ' newest month first
    End Sub

    <Fact>
    Public Sub ShowSelfMedListsThreeMonthsAndSearchesTheEditedPeriod()
        TestSupport.Host()
        Patients("P2BT31", "")
        ' Each row holds month, date, code and selfmed flag. There is no 202503 row, and jy_myung
        ' gets the code as its text.
        For Each r In {({"202501", "20250112", "P2BY1", "Y"}), ({"202502", "20250201", "P2BY2", ""}), ({"202504", "20250420", "P2BY3", "Y"})}
            TestSupport.Sql("jinryo01", $"CREATE TABLE IF NOT EXISTS jy{r(0)} LIKE jy000000")
            TestSupport.Sql("jinryo01", $"DELETE FROM jy{r(0)} WHERE jy_chart = 'P2BT31'")
            TestSupport.Sql("jinryo01", $"INSERT INTO jy{r(0)} (jy_chart, jy_weibgu, jy_ymd, jy_code, jy_myung, jy_selfmed) VALUES ('P2BT31', '2', @p0, @p1, @p1, @p2)", r(1), r(2), r(3))
        Next
        Call New clsSeek().ShowSelfMed("01", "P2BT31", "20250110", "2")
        Dim f = Open(Of SelfMedView)()
        Dim sv = Ctl(Of FpSpread)(f, "sprJy").ActiveSheet
        Dim codes = Function() String.Join(",", Enumerable.Range(0, sv.RowCount).Select(Function(i) sv.Cells(i, sv.Columns("코드").Index).Value & ""))
        Assert.Equal({"일자", "코드", "명칭", "수량", "횟수", "일수"}, Enumerable.Range(0, sv.ColumnCount).Select(Function(c) sv.Columns(c).Label))
        ' P2BY2 has an empty flag and P2BY3 falls after the window, so only P2BY1 is listed.
        Assert.Equal("P2BY1", codes())                             ' 2025-01-10 to 2025-04-10
        ' The stored 20250112 is shown with dashes.
        Assert.Equal("2025-01-12", sv.Cells(0, sv.Columns("일자").Index).Value)
        Assert.Equal("P2BT31(P2BT31)", Ctl(Of Control)(f, "lblChart").Text)
        ' Moving the end date to 2025-04-30 brings in P2BY3 on 20250420. P2BY2 stays out because
        ' of its empty flag.
        Ctl(Of DevExpress.XtraEditors.DateEdit)(f, "dteEDate").EditValue = New Date(2025, 4, 30)
        Ctl(Of Button)(f, "btnSearch").PerformClick()
        Assert.Equal("P2BY1,P2BY3", codes())
        Ctl(Of Button)(f, "btnExit").PerformClick()
    End Sub

    Private Shared Sub Claims()
        TestSupport.Sql("jinryo01", "CREATE TABLE IF NOT EXISTS gi203101 LIKE gi000000")
        TestSupport.Sql("jinryo01", "DELETE FROM gi203101 WHERE gi_chart LIKE 'P2BT%'")
        ' Four rows given by position. P2BT43 is weibgu '1' with stay dates, and P2BT44 has kind
        ' '05'.
        TestSupport.Sql("jinryo01", "INSERT INTO gi203101 VALUES ('P2BT41', '나청구', '04', '2', '20310105', '', '', ''), ('P2BT42', '가청구', '04', '2', '20310107', '', '', ''), " &
                        "('P2BT43', '다입원', '04', '1', '', '20301220', '20310101', '20310131'), ('P2BT44', '라급여', '05', '2', '20310108', '', '', '')")
    End Sub

    <Fact>
    Public Sub ChungGuGiReturnsTheDoubleClickedClaim()
        TestSupport.Host()
        Claims()
        Dim shown = ""
        ' Registered before ListShow, because ListShow blocks in the dialog's loop. The action
        ' runs inside that loop.
        TestSupport.WhenShown(Of frm청구환자리스트)(
            Sub(f)
                Dim spr = Ctl(Of FpSpread)(f, "spr")
                shown = String.Join(",", Mine(spr, "차트번호"))
                ' Row 1 is the second listed claim, P2BT42.
                TestSupport.DoubleClickCell(spr, 1, 0)
            End Sub)
        ' Weibgu '2' and kind '04' leave only P2BT41 and P2BT42. P2BT43 is '1' and P2BT44 is '05'.
        Dim gi = New ChungGuGi().ListShow("jinryo01", "gi203101", "203101", "2", "04")
        Assert.Equal("P2BT41,P2BT42", shown)
        Assert.Equal("P2BT42", gi.chart)
        Assert.Equal("20310107", gi.inYmd)
    End Sub

    <Fact>
    Public Sub ChungGuGiPicksTheRowShownAfterSortingAndListsInpatientsWithStayDates()
        TestSupport.Host()
        Claims()
        TestSupport.WhenShown(Of frm청구환자리스트)(
            Sub(f)
                Dim spr = Ctl(Of FpSpread)(f, "spr")
                Dim r = spr.GetCellRectangle(0, 0, 0, spr.ActiveSheet.Columns("수진자명").Index)
                ' A point 4 pixels above the top cell lands on the 수진자명 header, which sorts by
                ' name, so 가청구 moves first.
                TestSupport.Raise(spr, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, r.X + r.Width \ 2, r.Y - 4, 0))
                TestSupport.DoubleClickCell(spr, 0, 0)                 ' 가청구 is first by name now
            End Sub)
        Assert.Equal("P2BT42", New ChungGuGi().ListShow("jinryo01", "gi203101", "203101", "2", "04").chart)

        Dim visible = ""
        TestSupport.WhenShown(Of frm청구환자리스트)(
            Sub(f)
                Dim sv = Ctl(Of FpSpread)(f, "spr").ActiveSheet
                ' Records which date columns are shown. For weibgu '1' the visit-date column is
                ' expected to be hidden.
                visible = String.Join(",", {"진료일자", "입원일자", "청구시작일자", "청구종료일자"}.Where(Function(t) sv.Columns(t).Visible))
                TestSupport.DoubleClickCell(Ctl(Of FpSpread)(f, "spr"), 0, 0)
            End Sub)
        Dim gi = New ChungGuGi().ListShow("jinryo01", "gi203101", "203101", "1", "04")
        Assert.Equal("입원일자,청구시작일자,청구종료일자", visible)
        ' All four values come from the one inpatient row that was double-clicked.
        Assert.Equal({"P2BT43", "20301220", "20310101", "20310131"}, {gi.chart, gi.ibYmd, gi.chYmd, gi.teYmd})
    End Sub
End Class
