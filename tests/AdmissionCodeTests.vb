Imports FarPoint.Win.Spread
Imports pelnodexModCommon.modCommon
Imports Xunit

' Jobs 5, 6, 7, 8, 11, 14: IbSearch / IbSearchF, KtSearch, BrSearch, ItSearch, IRYsSearch, jnQuery.
' Rows use charts 774499… and ZZP4T…, ward 775 room 0009, kt/br group 78, vaccines P4TV…, names P4T…
Public Class AdmissionCodeTests

    ''' <summary>
    ''' Reads one column of the named grid as strings, with Nothing becoming "". It returns a List
    ''' so callers can use IndexOf to find a chart's row.
    ''' </summary>
    Private Shared Function Cells(f As Form, spr As String, col As Integer) As List(Of String)
        Dim sv = Ctl(Of FpSpread)(f, spr).ActiveSheet
        Return Enumerable.Range(0, sv.RowCount).Select(Function(i) CStr(sv.Cells(i, col).Value & "")).ToList()
    End Function

    ''' <summary>
    ''' Keeps only the charts inserted by these tests, in grid order, so other rows in the shared
    ''' database cannot change the asserts.
    ''' </summary>
    Private Shared Function Mine(list As List(Of String)) As String
        Return String.Join(",", list.Where(Function(c) c.StartsWith("774499") OrElse c.StartsWith("ZZP4T")))
    End Function

    Private Shared Sub AdmissionRows()
        TestSupport.Sql("clinic", "DELETE FROM it WHERE it_chart LIKE '774499%'")
        TestSupport.Sql("clinic", "DELETE FROM ich WHERE ch_chart LIKE '774499%'")
        ' it_bscode is ward 775, room 0009 and a two-digit bed. The ItSearch asserts show 901 on
        ' bed row 0 and 902 on bed row 1.
        TestSupport.Sql("clinic", "INSERT INTO it (it_chart, it_suname, it_jumin, it_birthday, it_sex, it_ibymd, it_teymd, it_bscode, it_jinchal, it_gubun) VALUES
            ('77449901', 'P4T입원', HEX(AES_ENCRYPT('8001011234567', @p0)), '19800101', 'M', '20260301', '', '775000901', '1', '0'),
            ('77449902', 'P4T퇴원', '', '19700707', 'F', '20260201', '20260305', '775000902', '1', '2'),
            ('77449903', 'P4T예약', '', '19900505', 'F', '20260306', '', '775000903', '1', '0')", EnvSetting("TORNENOR_JUMIN_KEY", "clinic-jumin-key"))
        TestSupport.Sql("clinic", "INSERT INTO ich (ch_chart, ch_ibymd, ch_saup, ch_yuhyung, ch_endymd, ch_gubun) VALUES
            ('77449901', '20260301', '01', '04', '', '0'), ('77449902', '20260201', '01', '05', '20260305', '2'),
            ('77449903', '20260306', '01', '04', '', '0')")
        TestSupport.Sql("clinic", "DELETE FROM bs WHERE bs_dong = '775' AND bs_sil = '0009'")
        ' One room with bs_bed 4, which is why the bed grid has rows 0 to 3.
        TestSupport.Sql("clinic", "INSERT INTO bs (bs_dong, bs_sil, bs_symd, bs_eymd, bs_bed) VALUES ('775', '0009', '20260101', '99991231', 4)")
    End Sub

    ''' <summary>
    ''' Creates the month table jr202508 from jr000000 if it is missing, clears these tests' charts,
    ''' then inserts one row per "chart,weibgu,yuhyung,name" string. A string with fewer than four
    ''' fields throws.
    ''' </summary>
    Private Shared Sub VisitRows(db As String, ParamArray rows() As String)
        TestSupport.Sql(db, "CREATE TABLE IF NOT EXISTS jr202508 LIKE jr000000")
        TestSupport.Sql(db, "DELETE FROM jr202508 WHERE jr_chart LIKE '774499%' OR jr_chart LIKE 'ZZP4T%'")
        For Each r In rows
            Dim v = r.Split(","c)
            TestSupport.Sql(db, "INSERT INTO jr202508 (jr_chart, jr_weibgu, jr_yuhyung, jr_jinchal, jr_suname, jr_birthday) VALUES (@p0, @p1, @p2, '1', @p3, '19800101')", v(0), v(1), v(2), v(3))
        Next
    End Sub

    ''' <summary>
    ''' Group 78 codes for kt/hkt and br/hbr. The KtSearch asserts show that neither 7800 nor 2078
    ''' is listed, and the rows are deleted by the P4T name prefix.
    ''' </summary>
    Private Shared Sub CodeRows()
        For Each t In {"kt", "hkt"}
            TestSupport.Sql("clinic", "DELETE FROM " & t & " WHERE kt_myung LIKE 'P4T%'")
        Next
        TestSupport.Sql("clinic", "INSERT INTO kt (kt_code, kt_myung) VALUES ('7800', 'P4T그룹'), ('7801', 'P4T기타'), ('7802', 'P4T기타둘'), ('2078', 'P4T분류')")
        TestSupport.Sql("clinic", "INSERT INTO hkt (kt_code, kt_myung) VALUES ('7800', 'P4T한방그룹'), ('7809', 'P4T한방기타'), ('2078', 'P4T한방분류')")
        For Each t In {"br", "hbr"}
            TestSupport.Sql("clinic", "DELETE FROM " & t & " WHERE br_myung LIKE 'P4T%'")
        Next
        TestSupport.Sql("clinic", "INSERT INTO br (br_code, br_myung) VALUES ('7801', 'P4T분류일'), ('7802', 'P4T분류이')")
        TestSupport.Sql("clinic", "INSERT INTO hbr (br_code, br_myung) VALUES ('7807', 'P4T한방분류칠')")
    End Sub

    <Fact>
    Public Sub IbSearchReturnsTheDoubleClickedAdmission()
        TestSupport.Host() : AdmissionRows()
        Dim code = "77449901"
        TestSupport.WhenShown(Of frm입퇴원조회)(Sub(f) TestSupport.DoubleClickCell(Ctl(Of FpSpread)(f, "sprIt"), 0, 3))
        Assert.True(New clsSeek().IbSearch(WSREC, WKSREC, myCon, "0", "통합", code))
        ' The result joins the chart, the ich type 04 and the admission date with no separator.
        Assert.Equal("774499010420260301", code)
    End Sub

    <Fact>
    Public Sub IbSearchStaysOpenOnArrowKeysInTheGrid()
        TestSupport.Host() : AdmissionRows()
        Dim code = "77449901", stillOpen = False
        TestSupport.WhenShown(Of frm입퇴원조회)(
            Sub(f)
                TestSupport.Press(Ctl(Of FpSpread)(f, "sprIt"), Keys.Down)
                stillOpen = f.Visible
                Ctl(Of Button)(f, "cmdExit").PerformClick()
            End Sub)
        Call New clsSeek().IbSearch(WSREC, WKSREC, myCon, "0", "통합", code)
        Assert.True(stillOpen)
        ' Down only moves the selection. Exiting afterwards clears code to "".
        Assert.Equal("", code)
    End Sub

    <Fact>
    Public Sub IbSearchKeepsOnlyTheDischargeDateKindAndGuessesAnyOtherFromTheText()
        TestSupport.Host() : AdmissionRows()
        Dim seen As New List(Of String), code = "20260305"
        ' 퇴원일자 looks for the date among discharged patients.
        TestSupport.WhenShown(Of frm입퇴원조회)(
            Sub(f)
                Dim charts = Cells(f, "sprIt", 1)
                seen.Add(Ctl(Of ComboBox)(f, "cmbChoice").Text & ":" & Mine(charts))
                TestSupport.DoubleClickCell(Ctl(Of FpSpread)(f, "sprIt"), charts.IndexOf("77449902"), 3)
            End Sub)
        ' Kind "2" with 퇴원일자 lists only the discharged chart 77449902. Its result is chart, type
        ' 05, admission date and discharge date.
        Assert.True(New clsSeek().IbSearch(WSREC, WKSREC, myCon, "2", "퇴원일자", code, "", "", True))
        Assert.Equal("퇴원일자:77449902", seen(0))
        Assert.Equal("77449902052026020120260305", code)

        ' Any other kind (차트번호 here) becomes 통합, which takes the kind from the text: a name.
        code = "P4T입원"
        TestSupport.WhenShown(Of frm입퇴원조회)(
            Sub(f)
                ' The label reads 수진자명 because 통합 found that the text is a name.
                seen.Add(Ctl(Of ComboBox)(f, "cmbChoice").Text & "/" & Ctl(Of Label)(f, "lblSearchGubun").Text & ":" & Mine(Cells(f, "sprIt", 1)))
                TestSupport.Press(Ctl(Of TextBox)(f, "txtSeek"), Keys.Enter)   ' search again, then to the grid
                TestSupport.Press(Ctl(Of FpSpread)(f, "sprIt"), Keys.Enter)
            End Sub)
        Assert.True(New clsSeek().IbSearchF(WSREC, WKSREC, myCon, "0", "차트번호", code))
        Assert.Equal("통합검색/수진자명:77449901", seen(1))
        ' Slash-separated fields: chart, type, 진찰 flag, it_bscode, sex and more. The value ends
        ' with the admission date and an empty last field.
        Assert.StartsWith("77449901/04/1/775000901/M/", code)
        Assert.EndsWith("/20260301/", code)
    End Sub

    <Fact>
    Public Sub ItSearchReturnsTheEmptyBedPicked()
        TestSupport.Host() : AdmissionRows()
        Dim bed = ""
        TestSupport.WhenShown(Of frm병실입원환자조회)(Sub(f) TestSupport.DoubleClickCell(Ctl(Of FpSpread)(f, "sprBs"), 3, 1))
        Call New clsSeek().ItSearch(WSREC, myCon, "775", "0009", bed, "", "", "20260305")
        ' The grid has one row per bed, so double-clicking row 3 returns bed "04".
        Assert.Equal("04", bed)
    End Sub

    <Fact>
    Public Sub ItSearchHoldsABedFromAdmissionUntilTheDayBeforeDischarge()
        TestSupport.Host() : AdmissionRows()
        Dim seen As New List(Of String), bed = ""
        ' Records column 1 of every bed row, plus column 3 of row 0, then exits.
        Dim look = Sub(f As frm병실입원환자조회)
                       seen.Add(String.Join(",", Cells(f, "sprBs", 1)) & "|" & Cells(f, "sprBs", 3)(0))
                       Ctl(Of Button)(f, "cmdExit").PerformClick()
                   End Sub
        TestSupport.WhenShown(Of frm병실입원환자조회)(look)
        ' On 77449902's discharge day its bed already shows as free; one day earlier it is still
        ' held, which the second snapshot expects.
        Call New clsSeek().ItSearch(WSREC, myCon, "775", "0009", bed, "", "", "20260305")
        ' DBEtc "3": the resident number comes decrypted from the query.
        WSREC.DBEtc = "3"
        TestSupport.WhenShown(Of frm병실입원환자조회)(look)
        Call New clsSeek().ItSearch(WSREC, myCon, "775", "0009", bed, "", "", "20260304")
        ' DBEtc is set back to "4" before the asserts, so a failing assert cannot leave "3" behind
        ' for later tests.
        WSREC.DBEtc = "4"
        Assert.Equal({"77449901,,,|M", "77449901,77449902,,|M"}, seen)
        ' Exiting picks no bed, so bed stays empty.
        Assert.True(String.IsNullOrEmpty(bed))
    End Sub

    <Fact>
    Public Sub JnQueryReturnsTheDoubleClickedChartAndType()
        TestSupport.Host()
        ' 77449911 has two visit rows, but the lists asserted later show it only once. The result
        ' is the chart followed by jr_yuhyung.
        VisitRows("jinryo01", "77449911,2,04,P4T외래", "77449911,2,04,P4T외래", "77449912,2,05,P4T외래둘")
        Dim code = "77449911"
        TestSupport.WhenShown(Of frm진료차트조회)(Sub(f) TestSupport.DoubleClickCell(Ctl(Of FpSpread)(f, "sprJr"), 0, 2))
        Assert.True(New clsSeek().jnQuery(WSREC, myCon, "JN", "202508", "2", code))
        Assert.Equal("7744991104", code)
    End Sub

    <Fact>
    Public Sub JnQuerySearchesTheKindChosenInTheComboInTheBranchTableOfYOrH()
        TestSupport.Host()
        ' 77449913 has weibgu 1 and ZZP4T011's name lacks "P4T외래", so with weibgu "2" the search
        ' is expected to list only 77449911 and 77449912.
        VisitRows("jinryo01", "77449911,2,04,P4T외래", "77449911,2,04,P4T외래", "77449912,2,05,P4T외래둘", "77449913,1,04,P4T외래입원", "ZZP4T011,2,04,P4T그외")
        ' The H branch reads mis01, so 77449914 appears only in the second call and none of the
        ' jinryo01 charts appear there.
        VisitRows("mis01", "77449914,2,04,P4T한방")
        Dim seen As New List(Of String), code = ""
        TestSupport.WhenShown(Of frm진료차트조회)(
            Sub(f)
                Ctl(Of ComboBox)(f, "cmbChoice").SelectedIndex = 2        ' 수진자명
                Dim txt = Ctl(Of TextBox)(f, "txtSeek")
                txt.Text = "P4T외래"
                TestSupport.Press(txt, Keys.Enter)
                seen.Add(Mine(Cells(f, "sprJr", 0)))
                TestSupport.Press(Ctl(Of FpSpread)(f, "sprJr"), Keys.Enter)
            End Sub)
        Assert.True(New clsSeek().jnQuery(WSREC, myCon, "JN", "202508", "2", code))
        Assert.Equal("7744991104", code)
        code = ""
        TestSupport.WhenShown(Of frm진료차트조회)(
            Sub(f)
                Dim charts = Cells(f, "sprJr", 0)
                seen.Add(Mine(charts))
                TestSupport.DoubleClickCell(Ctl(Of FpSpread)(f, "sprJr"), charts.IndexOf("77449914"), 2)
            End Sub)
        Assert.True(New clsSeek().jnQuery(WSREC, myCon, "JN", "202508", "2", code, "", "H"))
        Assert.Equal({"77449911,77449912", "77449914"}, seen)
        Assert.Equal("7744991404", code)
    End Sub

    <Fact>
    Public Sub JnQueryMakesAMissingCjrMonthAsAVisitTableThenPicksFromIt()
        TestSupport.Host()
        ' Dropping the table makes the month missing. The INSERT below works without a CREATE, so
        ' the first jnQuery call is what creates cjr209606.
        TestSupport.Sql("jinryo01", "DROP TABLE IF EXISTS cjr209606")
        Dim code = "", seen As New List(Of String)
        Dim tm = TestSupport.Answering(seen)
        Assert.False(New clsSeek().jnQuery(WSREC, myCon, "CJN", "209606", "1", code))
        tm.Stop()
        Assert.Equal({"진료환자가 없습니다.!!"}, seen)
        TestSupport.Sql("jinryo01", "INSERT INTO cjr209606 (jr_chart, jr_weibgu, jr_yuhyung, jr_suname, jr_jinchal) VALUES ('77449931', '1', '04', 'P4T입원', '1')")
        TestSupport.WhenShown(Of frm진료차트조회)(Sub(f) TestSupport.DoubleClickCell(Ctl(Of FpSpread)(f, "sprJr"), 0, 2))
        Assert.True(New clsSeek().jnQuery(WSREC, myCon, "CJN", "209606", "1", code))
        Assert.Equal("7744993104", code)
    End Sub

    <Fact>
    Public Sub IRYsSearchListsTheUnexpiredLotsOfTheVaccineAndReturnsTheRow()
        TestSupport.Host()
        TestSupport.Sql("clinic", "DELETE FROM irlotno WHERE vcncode LIKE 'P4TV%'")
        TestSupport.Sql("clinic", "INSERT INTO irlotno (usrcode, lotno, vacode, vaname, lopperid, vendorcode, vendorname, unit, vcncode) VALUES
            ('77449921', 'P4TLOT1', 'P4TVC', 'P4T백신', '20261231', 'V1', 'P4T제약', '1', 'P4TVC'),
            ('77449922', 'P4TLOT2', 'P4TVC', 'P4T백신', '20251231', 'V1', 'P4T제약', '1', 'P4TVC'),
            ('77449923', 'P4TLOT3', 'P4TVD', 'P4T백신둘', '20271231', 'V1', 'P4T제약', '1', 'P4TVD')")
        ' P4TLOT2 expired before the reference date and P4TLOT3 belongs to another vaccine, so
        ' only P4TLOT1 is listed.
        Dim code = "P4TVC", rows = -1
        TestSupport.WhenShown(Of frm예방접종백신조회)(
            Sub(f)
                rows = Ctl(Of FpSpread)(f, "sprYs").ActiveSheet.RowCount
                TestSupport.DoubleClickCell(Ctl(Of FpSpread)(f, "sprYs"), 0, 1)
            End Sub)
        Call New clsSeek().IRYsSearch(WSREC, myCon, code, "20260101")
        Assert.Equal(1, rows)
        ' The picked row comes back as its irlotno columns joined by "|", in table column order
        ' and without vcncode.
        Assert.Equal("77449921|P4TLOT1|P4TVC|P4T백신|20261231|V1|P4T제약|1", code)
    End Sub

    <Fact>
    Public Sub KtSearchReturnsTheDoubleClickedCodeOfTheGivenGroup()
        TestSupport.Host() : CodeRows()
        Dim code = ""
        TestSupport.WhenShown(Of frm기타코드조회)(Sub(f) TestSupport.DoubleClickCell(Ctl(Of FpSpread)(f, "sprKt"), 1, 1))
        ' "Y" reads kt. Row 1 of group 78 is 7802, returned in full.
        Call New clsSeek().KtSearch(WSREC, myCon, "Y", code, "78")
        Assert.Equal("7802", code)
    End Sub

    <Fact>
    Public Sub BrSearchReturnsGroupAndCodeOfTheGivenGroup()
        TestSupport.Host() : CodeRows()
        Dim code = ""
        TestSupport.WhenShown(Of frm분류코드조회)(Sub(f) TestSupport.DoubleClickCell(Ctl(Of FpSpread)(f, "sprBr"), 1, 1))
        Call New clsSeek().BrSearch(WSREC, myCon, "Y", code, "78")
        ' BrSearch returns the group and the code's last two digits, joined by a comma.
        Assert.Equal("78,02", code)
    End Sub

    <Fact>
    Public Sub HReadsTheOrientalTablesAndCancelLeavesBrSearchItsComma()
        TestSupport.Host() : CodeRows()
        Dim seen As New List(Of String), code = ""
        TestSupport.WhenShown(Of frm기타코드조회)(
            Sub(f)
                seen.Add(f.Text & ":" & String.Join(",", Cells(f, "sprKt", 0)))
                TestSupport.DoubleClickCell(Ctl(Of FpSpread)(f, "sprKt"), 0, 1)
            End Sub)
        Call New clsSeek().KtSearch(WSREC, myCon, "H", code, "78")
        ' "H" reads hkt, where 7809 is the only code listed for group 78.
        Assert.Equal("7809", code)
        TestSupport.WhenShown(Of frm분류코드조회)(
            Sub(f)
                seen.Add(f.Text & ":" & String.Join(",", Cells(f, "sprBr", 0)))
                Ctl(Of Button)(f, "cmdExit").PerformClick()
            End Sub)
        Call New clsSeek().BrSearch(WSREC, myCon, "H", code, "78")
        Assert.Equal({"한방기타코드조회:09", "한방분류코드조회:07"}, seen)
        ' Cancelling BrSearch leaves an empty group and an empty code, so only the comma remains.
        Assert.Equal(",", code)
    End Sub
End Class
