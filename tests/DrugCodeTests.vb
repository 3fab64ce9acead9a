Imports FarPoint.Win.Spread
Imports pelnodexModCommon.modCommon
Imports Xunit

' The drug-code jobs: YsSearch, SungSearch, YakgaBigubSearch, McSearch, YeChasu.
' Rows use codes Q3B…, Q3C… (5010 fee codes) and Q3S… (3010 ingredients), vaccine kt code 13Q8.
Public Class DrugCodeTests

    ''' <summary>
    ''' Reads column 0 of every row as a string; &amp; "" turns Nothing into "".
    ''' </summary>
    Private Shared Function Col0(spr As FpSpread) As String()
        Dim sv = spr.ActiveSheet
        Return Enumerable.Range(0, sv.RowCount).Select(Function(i) CStr(sv.Cells(i, 0).Value & "")).ToArray()
    End Function

    Private Shared Sub Enter(f As Form, box As String, text As String)
        Dim t = Ctl(Of TextBox)(f, box)
        t.Text = text
        TestSupport.Press(t, Keys.Enter)
    End Sub

    ''' <summary>frm약수가조회 draws its rows in Shown with DoEvents per row (slow for 5000 rows): acts once the last
    ''' row is drawn; closes the dialog if the action left it open or it did not load within 90 s.</summary>
    Private Shared Sub WhenYsLoaded(act As Action(Of Form, FpSpread))
        ' Polls every 100 ms for a visible frm약수가조회, because the dialog fills its grid row by row
        ' after it is shown.
        Dim started = Date.Now, tm As New Timer With {.Interval = 100}
        AddHandler tm.Tick,
            Sub()
                Dim f = Application.OpenForms.OfType(Of frm약수가조회)().FirstOrDefault(Function(x) x.Visible)
                ' The timeout check comes before the null check, so the timer also stops when the
                ' dialog never appears.
                If (Date.Now - started).TotalSeconds > 90 Then tm.Stop() : f?.Close() : Return
                If f Is Nothing Then Return
                Dim spr = Ctl(Of FpSpread)(f, "sprYs"), sv = spr.ActiveSheet
                ' An empty column 0 in the last row means drawing is still going on, so this tick
                ' waits for the next one.
                If sv.RowCount = 0 OrElse CStr(sv.Cells(sv.RowCount - 1, 0).Value & "") = "" Then Return
                ' Stopped before act runs, so a tick raised while act pumps messages cannot run
                ' act a second time.
                tm.Stop()
                Try
                    act(f, spr)
                Finally
                    ' Closing here lets YsSearch return even when act throws or leaves the dialog
                    ' open.
                    If Not f.IsDisposed AndAlso f.Visible Then f.Close()
                End Try
            End Sub
        tm.Start()
    End Sub

    Private Shared Sub YsRows()
        For Each t In {"ys", "hys"}
            TestSupport.Sql("clinic", "DELETE FROM " & t & " WHERE ys_code LIKE 'Q3%'")
        Next
        For Each t In {"jk", "hjk"}
            TestSupport.Sql("clinic", "DELETE FROM " & t & " WHERE jk_code LIKE 'Q3%'")
        Next
        ' Q3B00002 is suspended since 2020; Q3B00003 exists only in the Korean-medicine tables.
        TestSupport.Sql("clinic", "INSERT INTO ys (ys_code, ys_yakgu, ys_hcode, ys_mcode, ys_hmcode, ys_jungji) VALUES
            ('Q3B00001', 'Q3BW', '01', '02', '0102', ''), ('Q3B00002', 'Q3BW', '01', '02', '0102', '20200101'),
            ('Q3B00004', 'Q3BX', '03', '01', '0301', '29991231')")
        ' Every jk name starts with 큐삼비, so a name search for 큐삼비 matches all of them, and only
        ' the ys filters decide what is listed.
        TestSupport.Sql("clinic", "INSERT INTO jk (jk_code, jk_ymd, jk_ycode, jk_kormyung) VALUES
            ('Q3B00001', '20240101', 'Q3BY1', '큐삼비가'), ('Q3B00002', '20240101', 'Q3BY2', '큐삼비중지'),
            ('Q3B00004', '20240101', 'Q3BY4', '큐삼비나')")
        ' Q3B00003 exists only in hys/hjk, so it appears only when "H" is asked for.
        TestSupport.Sql("clinic", "INSERT INTO hys (ys_code, ys_yakgu, ys_hcode, ys_mcode, ys_hmcode, ys_jungji) VALUES ('Q3B00003', 'Q3BW', '01', '02', '0102', '')")
        TestSupport.Sql("clinic", "INSERT INTO hjk (jk_code, jk_ymd, jk_ycode, jk_kormyung) VALUES ('Q3B00003', '20240101', 'Q3BY3', '큐삼비한방')")
    End Sub

    <Fact>
    Public Sub YsSearchReturnsTheDoubleClickedCode()
        TestSupport.Host()
        YsRows()
        Dim rc = ""
        ' The list holds Q3B00001 and Q3B00004, since Q3B00002 is suspended and Q3B00003 is only
        ' in hys. Row 1 is therefore Q3B00004; its jungji '29991231' still counts as live.
        WhenYsLoaded(Sub(f, spr) TestSupport.DoubleClickCell(spr, 1, 0))
        Call New clsSeek().YsSearch(WSREC, myCon, "명칭", "큐삼비", rc)
        Assert.Equal("Q3B00004", rc)
    End Sub

    <Fact>
    Public Sub YsSearchReadsTheYOrHTablesByCodeNameOrPriceKindAndCancelReturnsNoCode()
        TestSupport.Host()
        YsRows()
        Dim seen As New List(Of String()), rc = ""
        ' Y, by name: the live ys codes only (no suspended, no hys).
        WhenYsLoaded(Sub(f, spr)
                         seen.Add(Col0(spr))
                         ' Lower-case "q3b0000" matches both live codes as a prefix.
                         Enter(f, "txtCode", "q3b0000")   ' code box: upper-cased, prefix match
                         seen.Add(Col0(spr))
                         ' Closing without a pick leaves rc empty.
                         f.Close()
                     End Sub)
        Call New clsSeek().YsSearch(WSREC, myCon, "명칭", "큐삼비", rc, "Y")
        Assert.Equal({"Q3B00001", "Q3B00004"}, seen(0))
        Assert.Equal({"Q3B00001", "Q3B00004"}, seen(1))
        Assert.True(String.IsNullOrEmpty(rc))
        ' H reads hys/hjk; Enter on the grid picks the row.
        WhenYsLoaded(Sub(f, spr)
                         seen.Add(Col0(spr))
                         ' Enter on the grid returns the current row, Q3B00003.
                         TestSupport.Press(spr, Keys.Enter)
                     End Sub)
        Call New clsSeek().YsSearch(WSREC, myCon, "명칭", "큐삼비", rc, "H")
        Assert.Equal({"Q3B00003"}, seen(2))
        Assert.Equal("Q3B00003", rc)
        ' 약가구분: the live codes of that price kind.
        rc = ""
        WhenYsLoaded(Sub(f, spr)
                         seen.Add(Col0(spr))
                         f.Close()
                     End Sub)
        ' Q3B00001 and Q3B00002 are both Q3BW, but Q3B00002 is suspended, so one row remains.
        Call New clsSeek().YsSearch(WSREC, myCon, "약가구분", "Q3BW", rc, "Y")
        Assert.Equal({"Q3B00001"}, seen(3))
        Assert.True(String.IsNullOrEmpty(rc))
    End Sub

    <Fact>
    Public Sub YsSearchNextPageKeepsTheHostsCodeSearch()
        TestSupport.Host()
        YsRows()
        ' 5010 live Q3C codes, ten more than the 5000-row page.
        TestSupport.Sql("clinic", "INSERT INTO ys (ys_code, ys_yakgu, ys_hcode, ys_mcode, ys_hmcode, ys_jungji) SELECT CONCAT('Q3C', LPAD(seq, 5, '0')), 'Q3CW', '05', '01', '0501', '' FROM seq_1_to_5010")
        TestSupport.Sql("clinic", "INSERT INTO jk (jk_code, jk_ymd, jk_ycode, jk_kormyung) SELECT CONCAT('Q3C', LPAD(seq, 5, '0')), '20240101', '', CONCAT('큐삼씨', seq) FROM seq_1_to_5010")
        Dim first = 0, codes As String() = Nothing, rc = ""
        WhenYsLoaded(Sub(f, spr)
                         first = spr.ActiveSheet.RowCount
                         ' Reaching the end loads the next page into the same sheet. A total of
                         ' 5010 distinct codes shows the last 10 were appended without repeats.
                         TestSupport.Press(spr, Keys.Control Or Keys.End)   ' scrolls to the end: next 5000-row page
                         codes = Col0(spr)
                         f.Close()
                     End Sub)
        Call New clsSeek().YsSearch(WSREC, myCon, "코드", "Q3C", rc)
        ' Runs before the assertions so the 5010 Q3C rows are deleted even if one fails.
        YsRows()
        Assert.Equal(5000, first)
        Assert.Equal(5010, codes.Length)
        Assert.All(codes, Sub(c) Assert.StartsWith("Q3C", c))
        Assert.Equal(5010, codes.Distinct().Count())
    End Sub

    Private Shared Sub SungRows()
        TestSupport.Sql("clinic", "DELETE FROM sung WHERE sung_code LIKE 'Q3%'")
        ' sung_dup 2 on Q3B001 is what SungSearch hands back through dup.
        TestSupport.Sql("clinic", "INSERT INTO sung (sung_code, sung_myung, sung_yang, sung_danwi, sung_dup) VALUES ('Q3B001', '큐삼비성분가', '10', 'mg', 2), ('Q3B002', '큐삼비성분나', '5', 'g', 0)")
    End Sub

    <Fact>
    Public Sub SungSearchReturnsCodeAndDupOfTheFoundRow()
        TestSupport.Host()
        SungRows()
        Dim code = "", dup = 0
        TestSupport.WhenShown(Of frm성분조회)(Sub(f)
                                                Enter(f, "txtMyung", "큐삼비성분가")
                                                TestSupport.Press(Ctl(Of FpSpread)(f, "sprSung"), Keys.Enter)
                                            End Sub)
        Call New clsSeek().SungSearch(WSREC, myCon, code, dup)
        Assert.Equal("Q3B001", code)
        Assert.Equal(2, dup)
    End Sub

    <Fact>
    Public Sub SungSearchPagesCodeSearchesNotNameSearchesAndCancelKeepsTheCallersValues()
        TestSupport.Host()
        SungRows()
        ' 3010 ingredient rows against a 3000-row page.
        TestSupport.Sql("clinic", "INSERT INTO sung (sung_code, sung_myung, sung_dup) SELECT CONCAT('Q3S', LPAD(seq, 5, '0')), CONCAT('큐삼에스', seq), 1 FROM seq_1_to_3010")
        Dim n As New List(Of Integer), next1 = "", last = "", code = "KEEP", dup = 7
        TestSupport.WhenShown(Of frm성분조회)(
            Sub(f)
                Dim spr = Ctl(Of FpSpread)(f, "sprSung")
                Enter(f, "txtCode", "Q3S")
                n.Add(spr.ActiveSheet.RowCount)
                TestSupport.Press(spr, Keys.Control Or Keys.End)
                ' Row 3000 is the first row of the second page: Q3S03001.
                next1 = CStr(spr.ActiveSheet.Cells(3000, 0).Value)
                last = CStr(spr.ActiveSheet.Cells(3009, 0).Value)
                ' A name search loads all 3010 rows at once, so Ctrl+Home and Ctrl+End leave the
                ' count unchanged.
                Enter(f, "txtMyung", "큐삼에스")   ' 3010 rows at once, never paged
                n.Add(spr.ActiveSheet.RowCount)
                TestSupport.Press(spr, Keys.Control Or Keys.Home)
                TestSupport.Press(spr, Keys.Control Or Keys.End)
                n.Add(spr.ActiveSheet.RowCount)
                f.Close()
            End Sub)
        ' Closing without a pick leaves the caller's code "KEEP" and dup 7 untouched.
        Call New clsSeek().SungSearch(WSREC, myCon, code, dup)
        ' Deletes before the assertions, so a failure does not leave the 3010 rows behind.
        TestSupport.Sql("clinic", "DELETE FROM sung WHERE sung_code LIKE 'Q3S%'")
        Assert.Equal(3000, n(0))
        Assert.Equal("Q3S03001", next1)
        Assert.Equal("Q3S03010", last)
        Assert.Equal({3010, 3010}, n.Skip(1))
        Assert.Equal("KEEP", code)
        Assert.Equal(7, dup)
    End Sub

    Private Shared Sub YakgaRows()
        ' Q3B00011 has two dated rows; the 20240101 one must win.
        TestSupport.Sql("clinic", "DELETE FROM yakga WHERE ya_code LIKE 'Q3%'")
        ' Q3B00011 turned non-covered (two dated rows); Q3B00012 is covered.
        TestSupport.Sql("clinic", "INSERT INTO yakga (ya_code, ya_ymd, ya_myung, ya_sungbun, ya_etc3, ya_site, ya_bigub) VALUES
            ('Q3B00011', '20240101', '큐삼비비급여약', 'Q3B001', '수입', '큐삼비제약', '삭제(비급여전환)'),
            ('Q3B00011', '20230101', '큐삼비비급여옛', 'Q3B001', '수입', '큐삼비제약', '삭제(비급여전환)'),
            ('Q3B00012', '20240101', '큐삼비급여약', 'Q3B002', '', '큐삼비제약', '')")
    End Sub

    <Fact>
    Public Sub YakgaBigubSearchFindsTheCodeAndReturnsThePick()
        TestSupport.Host()
        YakgaRows()
        ' -1 is a marker, so the test can tell that the combo index was actually read.
        Dim yCode = "Q3B00011", seek = -1, names As String() = Nothing
        TestSupport.WhenShown(Of frm비급여코드조회)(
            Sub(f)
                Dim spr = Ctl(Of FpSpread)(f, "sprSeek")
                seek = Ctl(Of ComboBox)(f, "cmbSeek").SelectedIndex
                ' Column 1 is the name and column 6 joins ya_etc3 and ya_site with a space, both
                ' from the latest row.
                names = {CStr(spr.ActiveSheet.Cells(0, 1).Value), CStr(spr.ActiveSheet.Cells(0, 6).Value)}
                TestSupport.DoubleClickCell(spr, 0, 0)
            End Sub)
        ' The fourth argument is a name; "" here, since the code alone finds the row.
        Call New clsSeek().YakgaBigubSearch(WSREC, myCon, yCode, "")
        Assert.Equal("Q3B00011", yCode)
        Assert.Equal(1, seek)   ' found by code: the box stays on 전산코드
        Assert.Equal({"큐삼비비급여약", "수입 큐삼비제약"}, names)   ' the latest row of the code
    End Sub

    <Fact>
    Public Sub YakgaBigubSearchFallsBackToTheNameListsNonCoveredFirstAndExitClearsTheCode()
        TestSupport.Host()
        YakgaRows()
        Dim yCode = "Q3B00012", seen As New List(Of String())
        TestSupport.WhenShown(Of frm비급여코드조회)(
            Sub(f)
                Dim spr = Ctl(Of FpSpread)(f, "sprSeek")
                ' Q3B00012 has an empty ya_bigub and is not found by code. The list comes from the
                ' name's first three letters, 큐삼비, and holds only Q3B00011.
                seen.Add(Col0(spr))   ' covered code: not found by code, so by the name's first 3 letters
                Ctl(Of ComboBox)(f, "cmbBigubIndex").SelectedIndex = 1
                Enter(f, "txtSeek", "큐삼비")
                seen.Add(Col0(spr))
                ' cmdExit closes without a pick and sets yCode to "".
                Ctl(Of Button)(f, "cmdExit").PerformClick()
            End Sub)
        Call New clsSeek().YakgaBigubSearch(WSREC, myCon, yCode, "큐삼비급여약")
        Assert.Equal({"Q3B00011"}, seen(0))
        Assert.Equal({"Q3B00012", "Q3B00011"}, seen(1))   ' by name, latest row per code
        Assert.Equal("", yCode)
    End Sub

    <Fact>
    Public Sub McSearchReadsMcOrHmcAndReturnsCodeCaretNameOrCaretOnCancel()
        TestSupport.Host()
        TestSupport.Sql("clinic", "DELETE FROM mc WHERE mc_code LIKE 'Q3%'")
        TestSupport.Sql("clinic", "DELETE FROM hmc WHERE mc_code LIKE 'Q3%'")
        ' mc holds two 큐삼비 bundles and hmc one, so the "Y" and "H" lists differ.
        TestSupport.Sql("clinic", "INSERT INTO mc (mc_code, mc_myung, mc_hmcode) VALUES ('Q3B01', '큐삼비묶음가', '0101'), ('Q3B03', '큐삼비묶음나', '0102')")
        TestSupport.Sql("clinic", "INSERT INTO hmc (mc_code, mc_myung, mc_hmcode) VALUES ('Q3B02', '큐삼비한방묶음', '0201')")
        Dim code = "큐삼비", seen As New List(Of String())
        TestSupport.WhenShown(Of frm묶음조회)(Sub(f)
                                              Dim spr = Ctl(Of FpSpread)(f, "sprMc")
                                              seen.Add(Col0(spr))
                                              TestSupport.DoubleClickCell(spr, 1, 0)
                                          End Sub)
        ' The pick comes back as code^name in the same by-reference string that carried the search
        ' text.
        Call New clsSeek().McSearch(WSREC, myCon, "Y", "명칭", code)
        Assert.Equal({"Q3B01", "Q3B03"}, seen(0))
        Assert.Equal("Q3B03^큐삼비묶음나", code)
        code = "큐삼비"
        TestSupport.WhenShown(Of frm묶음조회)(Sub(f)
                                              seen.Add(Col0(Ctl(Of FpSpread)(f, "sprMc")))
                                              f.Close()
                                          End Sub)
        Call New clsSeek().McSearch(WSREC, myCon, "H", "명칭", code)
        Assert.Equal({"Q3B02"}, seen(1))
        ' Cancelling returns "^": both parts are empty but the separator stays.
        Assert.Equal("^", code)
    End Sub

    <Fact>
    Public Sub YeChasuReturnsThePickedRoundAndNothingForABlankOrUnknownCode()
        TestSupport.Host()
        TestSupport.Sql("clinic", "DELETE FROM kt WHERE kt_code = '13Q8'")
        TestSupport.Sql("clinic", "DELETE FROM irpckind WHERE vcncode = 'Q3BVCN'")
        ' kt_kita ties the vaccine kt row to the irpckind rounds of Q3BVCN.
        TestSupport.Sql("clinic", "INSERT INTO kt (kt_code, kt_myung, kt_kita) VALUES ('13Q8', '큐삼비백신', 'Q3BVCN')")
        TestSupport.Sql("clinic", "INSERT INTO irpckind (vcncode, vcntime, vcntmename) VALUES ('Q3BVCN', '02', '2차'), ('Q3BVCN', '01', '1차')")
        ' Index 1 returns "02" although '02' was inserted first, so the combo lists rounds in
        ' ascending order.
        TestSupport.WhenShown(Of frmYeChasu)(Sub(f) Ctl(Of ComboBox)(f, "cmbChasu").SelectedIndex = 1)
        Assert.Equal("02", New clsSeek().YeChasu("Q8V1"))
        ' A blank or unknown code returns "" with no dialog, and no handler is registered for one.
        Assert.Equal("", New clsSeek().YeChasu(" "))
        Assert.Equal("", New clsSeek().YeChasu("Z8"))
    End Sub
End Class
