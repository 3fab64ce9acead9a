Imports FarPoint.Win.Spread
Imports pelnodexModCommon
Imports pelnodexModCommon.modCommon
Imports Xunit

' Jobs 10, 17, 18, 19, 20, 21, 40: SiteListSearch / ShowCGmSearch, JHsearch, BoSeek, dpSearch, DRGSearch,
' MRDicSeek, MrFormList. Rows use codes 946…/Q4B…, names Q4B…, dp kind "Q4".
Public Class InstitutionTests

    ''' <summary>
    ''' Col reads every row of column c on the active sheet of the named spread. Appending "" turns
    ''' empty cells into "" rather than Nothing, so string comparisons in Mine, Pick and the jh kind
    ''' checks never meet a null.
    ''' </summary>
    Private Shared Function Col(f As Form, spr As String, c As Integer) As List(Of String)
        Dim sv = Ctl(Of FpSpread)(f, spr).ActiveSheet
        Return Enumerable.Range(0, sv.RowCount).Select(Function(i) CStr(sv.Cells(i, c).Value & "")).ToList()
    End Function

    ' My codes in a column, sorted, comma-joined.
    Private Shared Function Mine(f As Form, spr As String, c As Integer) As String
        ' Only values with the prefixes this class seeds (946, Q4B, 0009461) are kept, so rows
        ' other data leaves in the shared tables do not disturb the comparison. Sorting makes the
        ' result independent of grid order: a grid holding 946002, X1, 946001 yields
        ' "946001,946002".
        Return String.Join(",", Col(f, spr, c).Where(Function(s) s.StartsWith("946") OrElse s.StartsWith("Q4B") OrElse s.StartsWith("0009461")).OrderBy(Function(s) s))
    End Function

    ''' <summary>
    ''' Pick double-clicks the first cell in column c whose text equals value. The dialogs under
    ''' test take that as a choice.
    ''' </summary>
    Private Shared Sub Pick(f As Form, spr As String, c As Integer, value As String)
        DoubleClickCell(Ctl(Of FpSpread)(f, spr), Col(f, spr, c).IndexOf(value), c)
    End Sub

    ''' <summary>
    ''' Setting the box and pressing Enter is what makes these dialogs run their query.
    ''' </summary>
    Private Shared Sub Search(f As Form, box As String, text As String)
        Dim t = Ctl(Of TextBox)(f, box)
        t.Text = text
        Press(t, Keys.Enter)
    End Sub

    Private Shared Sub Click(f As Form, button As String)
        Ctl(Of Button)(f, button).PerformClick()
    End Sub

    ''' <summary>
    ''' Each table is cleared by its Q4B name prefix before inserting, so reruns do not pile up
    ''' duplicates or collide on codes. Every test calls this first, so each one starts from the
    ''' same rows.
    ''' </summary>
    Private Shared Sub Rows()
        TestSupport.Host()
        TestSupport.Sql("clinic", "DELETE FROM sitelist WHERE sl_site LIKE 'Q4B%'")
        ' The last column splits these rows. The Y search in
        ' SiteListSearchReturnsTheCompanyFoundByCode lists 946001 and 946002, while the H search
        ' in KindChoosesSiteListGubunOrDirectCompanies lists only 946003.
        TestSupport.Sql("clinic", "INSERT INTO sitelist VALUES ('946001','Q4B제약 하나','02-1','0'),('946002','Q4B제약 둘','02-2','0'),('946003','Q4B한방','02-3','1')")
        TestSupport.Sql("clinic", "DELETE FROM gm WHERE gm_myung LIKE 'Q4B%'")
        ' The last column gives Y and H. ShowCGmSearch with kind "h" lists only 946102, so the
        ' lower-case kind still selects the H row.
        TestSupport.Sql("clinic", "INSERT INTO gm VALUES ('946101','Q4B직접 양','031-1','Y'),('946102','Q4B직접 한','031-2','H')")
        TestSupport.Sql("clinic", "DELETE FROM jh WHERE jh_saupmyung LIKE 'Q4B%'")
        ' The two yuhyung values, 04 and 07, let SearchByCodeIsARangeAndByNameMatchesAnywhere
        ' check the kind filter.
        TestSupport.Sql("clinic", "INSERT INTO jh (jh_saupkiho, jh_saupmyung, jh_yuhyung) VALUES ('94610001','Q4B사업장 하나','04'),('94610002','Q4B사업장 둘','07')")
        TestSupport.Sql("clinic", "DELETE FROM bo WHERE bo_myung LIKE 'Q4B%'")
        ' The third name has 기관 in its middle rather than 보장, so a name search for 보장 finds two
        ' rows and one for 기관 finds one.
        TestSupport.Sql("clinic", "INSERT INTO bo VALUES ('94620001','Q4B보장 하나','주소1'),('94620002','Q4B보장 둘','주소2'),('94620003','Q4B기관 셋','주소3')")
        TestSupport.Sql("clinic", "DELETE FROM dp WHERE dp_myung LIKE 'Q4B%'")
        ' Rows two and four serve DpOverloadsJudgeAPickDifferently: one has a blank code but a
        ' yoyangkiho, the other is kind 03. The '00' row's name never shows in the Q4 list checked
        ' in DpSearchHandsBackThePickedModel.
        TestSupport.Sql("clinic", "INSERT INTO dp VALUES ('Q4B01','Q4','94630001','Q4B의원'),('','Q4','94630002','Q4B코드없음'),('00','Q4','x','Q4B never'),('Q4B03','03','94639','Q4B의사')")
        TestSupport.Sql("clinic", "DELETE FROM sdr WHERE sdr_myung LIKE 'Q4B%'")
        TestSupport.Sql("clinic", "INSERT INTO sdr VALUES ('Q4B01','Q4B drg one','YQ01'),('Q4B02','Q4B drg two','YQ02')")
        TestSupport.Sql("emr", "DELETE FROM mrdic WHERE mrd_name LIKE 'Q4B%'")
        ' Codes are ten characters with leading zeros. The MRDic tests search with the seven-digit
        ' 9461002 and still get 0009461002 back.
        TestSupport.Sql("emr", "INSERT INTO mrdic VALUES ('0009461001','Q4B term one'),('0009461002','Q4B term two')")
        TestSupport.Sql("emr", "DELETE FROM mrform WHERE mrf_name LIKE 'Q4B%'")
        TestSupport.Sql("emr", "INSERT INTO mrform VALUES ('Q4B01','Q4B form one'),('Q4B02','Q4B form two')")
    End Sub

    <Fact>
    Public Sub SiteListSearchReturnsTheCompanyFoundByCode()
        Rows()
        Dim shown = ""
        ' The handler is registered before the clsSeek call that shows the modal dialog, and it
        ' drives the dialog once it appears.
        WhenShown(Of frm제약회사조회)(Sub(f)
                                      ' This is captured before any search, so it records the list
                                      ' opened for kind Y with the initial name "Q4B" passed in
                                      ' myung.
                                      shown = Mine(f, "sprCode", 0)
                                      Search(f, "txtCode", "946002")
                                      ' After the code search the only match is row 0, so this
                                      ' double-click picks 946002.
                                      DoubleClickCell(Ctl(Of FpSpread)(f, "sprCode"), 0, 0)
                                  End Sub)
        ' myung goes in as the initial search text and comes back as the picked name. code and tel
        ' are outputs.
        Dim code = "", myung = "Q4B", tel = ""
        Assert.True(New clsSeek().SiteListSearch(WSREC, myCon, "Y", code, myung, tel))
        Assert.Equal("946001,946002", shown)
        Assert.Equal({"946002", "Q4B제약 둘"}, {code, myung})
    End Sub

    <Fact>
    Public Sub KindChoosesSiteListGubunOrDirectCompanies()
        Rows()
        Dim shown = ""
        WhenShown(Of frm제약회사조회)(Sub(f)
                                      shown = Mine(f, "sprCode", 0)
                                      ' Closing the form directly, with no pick, exercises the
                                      ' cancel path.
                                      f.Close()
                                  End Sub)
        Dim code = "", myung = "Q4B", tel = ""
        ' A close without a pick still returns True, with the outputs cleared.
        Assert.True(New clsSeek().SiteListSearch(WSREC, myCon, "H", code, myung, tel))
        Assert.Equal("946003", shown)
        Assert.Null(code)

        Dim searched = ""
        WhenShown(Of frm제약회사조회)(Sub(f)
                                      shown = Mine(f, "sprCode", 0)
                                      Search(f, "txtMyung", "Q4B")
                                      searched = Mine(f, "sprCode", 0)
                                      Pick(f, "sprCode", 0, "946102")
                                  End Sub)
        ' The previous call cleared myung, so the initial search text is set again.
        myung = "Q4B"
        Assert.True(New clsSeek().ShowCGmSearch(WSREC, myCon, "h", code, myung, tel))
        ' The direct-company list shows only 946102 both before and after the name search, so kind
        ' "h" filters both queries.
        Assert.Equal({"946102", "946102"}, {shown, searched})
        Assert.Equal({"946102", "Q4B직접 한"}, {code, myung})
    End Sub

    <Fact>
    Public Sub JHsearchReturnsTheEntryFoundByCode()
        Rows()
        WhenShown(Of frmJhSearch)(Sub(f)
                                      Search(f, "txtKiho", "94610002")
                                      DoubleClickCell(Ctl(Of FpSpread)(f, "sprJh"), 0, 0)
                                  End Sub)
        Dim code = "", myung = ""
        ' An empty kind argument leaves all jh kinds in play.
        Assert.True(New clsSeek().JHsearch(WSREC, myCon, "", code, myung))
        Assert.Equal({"94610002", "Q4B사업장 둘"}, {code, myung})

        ' A search that finds nothing leaves no blank rows to pick: Enter keeps the dialog open.
        Dim seen As New List(Of String), stillOpen = False
        ' Answering collects the text of message boxes raised until Stop, so the no-data message
        ' can be checked without blocking the test.
        Dim boxes = Answering(seen)
        WhenShown(Of frmJhSearch)(Sub(f)
                                      Search(f, "txtKiho", "94619999")
                                      ' Enter on the grid is the pick path. With no rows it raises
                                      ' the no-data message instead of closing.
                                      Press(Ctl(Of FpSpread)(f, "sprJh"), Keys.Enter)
                                      stillOpen = f.Visible
                                      Click(f, "cmdExit")
                                  End Sub)
        ' Even an exit after a failed search returns True.
        Assert.True(New clsSeek().JHsearch(WSREC, myCon, "", code, myung))
        boxes.Stop()
        Assert.True(stillOpen)
        Assert.Equal({"자료가 없습니다.!!!"}, seen.ToArray())
    End Sub

    <Fact>
    Public Sub BoSeekReturnsCodeNameAndAddress()
        Rows()
        WhenShown(Of frmBoSearch)(Sub(f)
                                      Search(f, "txtMyung", "Q4B보장")
                                      ' The name search narrows the list to the two 보장 rows, and
                                      ' the pick by code returns that row's address as well.
                                      Pick(f, "sprBo", 0, "94620002")
                                  End Sub)
        Dim code = "", myung = "", juso = ""
        Assert.True(New clsSeek().BoSeek(WSREC, myCon, code, myung, juso))
        Assert.Equal({"94620002", "Q4B보장 둘", "주소2"}, {code, myung, juso})
    End Sub

    <Fact>
    Public Sub DpSearchHandsBackThePickedModel()
        Rows()
        Dim shown = ""
        WhenShown(Of frmdpSearch)(Sub(f)
                                      ' Column 2 holds the names. Only Q4-kind rows appear, and
                                      ' the '00' row's name is absent.
                                      shown = Mine(f, "Sprdp", 2)
                                      Pick(f, "Sprdp", 0, "Q4B01")
                                  End Sub)
        Dim dp As New DpModel
        ' This overload takes no WSREC or connection and fills the DpModel fields from the chosen
        ' row.
        Assert.True(New clsSeek().dpSearch("", "Q4", dp))
        Assert.Equal("Q4B의원,Q4B코드없음", shown)
        Assert.Equal({"Q4B01", "94630001", "Q4B의원"}, {dp.code, dp.yoyangkiho, dp.myung})
    End Sub

    <Fact>
    Public Sub DpOverloadsJudgeAPickDifferently()
        Rows()
        ' A row with a blank code but a yoyangkiho: a choice for the model overload, none for the code one.
        WhenShown(Of frmdpSearch)(Sub(f) Pick(f, "Sprdp", 1, "94630002"))
        Dim dp As New DpModel
        Assert.True(New clsSeek().dpSearch("", "Q4", dp))
        Assert.Equal("94630002", dp.yoyangkiho)
        ' The same pick, now through the overload that returns only a code.
        WhenShown(Of frmdpSearch)(Sub(f) Pick(f, "Sprdp", 1, "94630002"))
        Dim rCode = "x"
        ' Because the picked row's code is blank, this overload reports no choice and sets rCode
        ' to "".
        Assert.False(New clsSeek().dpSearch(WSREC, myCon, "", "Q4", rCode))
        Assert.Equal("", rCode)
        ' The code matches exactly: a partial code opens nothing.
        Assert.False(New clsSeek().dpSearch(WSREC, myCon, "Q4B0", "Q4", rCode))
        ' Kind 03 lists doctors under their own headers.
        Dim label = ""
        WhenShown(Of frmdpSearch)(Sub(f)
                                      ' The header is read while the dialog is still open, before
                                      ' the pick closes it.
                                      label = Ctl(Of FpSpread)(f, "Sprdp").ActiveSheet.ColumnHeader.Columns(1).Label
                                      Pick(f, "Sprdp", 0, "Q4B03")
                                  End Sub)
        ' An exact code with kind 03 opens the doctor list and returns the picked code.
        Assert.True(New clsSeek().dpSearch(WSREC, myCon, "Q4B03", "03", rCode))
        Assert.Equal({"면허번호", "Q4B03"}, {label, rCode})
    End Sub

    <Fact>
    Public Sub DRGSearchReturnsThePickedCode()
        Rows()
        WhenShown(Of frmDRGSearch)(Sub(f) Pick(f, "sprDRG", 0, "Q4B02"))
        ' DRGSearch returns the picked code as its value rather than through an argument.
        ' CancelResults shows it returns Nothing on exit.
        Assert.Equal("Q4B02", New clsSeek().DRGSearch(New pelnodexVarSetup.clsVarSetup.userRecord With {.ID = "admin"}))
    End Sub

    <Fact>
    Public Sub MRDicSeekFindsByPaddedCodeAndPicksWithEnter()
        Rows()
        WhenShown(Of frmMRDicSeek)(Sub(f)
                                       ' Index 1 switches the search from names to codes, as the
                                       ' padded-code match below shows.
                                       Ctl(Of ComboBox)(f, "cmbGubun").SelectedIndex = 1
                                       Search(f, "txtSearch", "9461002")
                                       ' Enter on the grid picks the active row, with no
                                       ' double-click needed.
                                       Press(Ctl(Of FpSpread)(f, "sprMRDic"), Keys.Enter)
                                   End Sub)
        Dim code = "", name = ""
        Call New clsSeek().MRDicSeek(code, name)
        Assert.Equal({"0009461002", "Q4B term two"}, {code, name})
    End Sub

    <Fact>
    Public Sub MrFormListReturnsThePickedFormCode()
        Rows()
        WhenShown(Of frmMrfCode)(Sub(f) Pick(f, "spr", 0, "Q4B02"))
        Dim mrf As New MrFormList
        ' Show returns True here, and the pick is read from mrfCode afterward.
        Assert.True(mrf.Show())
        Assert.Equal("Q4B02", mrf.mrfCode)
    End Sub

    <Fact>
    Public Sub SearchByCodeIsARangeAndByNameMatchesAnywhere()
        Rows()
        Dim byCode = "", byName = ""
        WhenShown(Of frmBoSearch)(Sub(f)
                                      ' A code search returns codes from the given one upward:
                                      ' 94620002 brings back 94620002 and 94620003 but not
                                      ' 94620001.
                                      Search(f, "txtKiho", "94620002")
                                      byCode = Mine(f, "sprBo", 0)
                                      ' 기관 sits in the middle of "Q4B기관 셋", so the name search
                                      ' matches anywhere in the name.
                                      Search(f, "txtMyung", "기관")
                                      byName = Mine(f, "sprBo", 0)
                                      Click(f, "cmdExit")
                                  End Sub)
        ' Literals are passed because the outputs are not checked. Only the lists captured above
        ' matter.
        Call New clsSeek().BoSeek(WSREC, myCon, "", "", "")
        Assert.Equal({"94620002,94620003", "94620003"}, {byCode, byName})

        Dim kinds As New List(Of String)
        WhenShown(Of frmJhSearch)(Sub(f)
                                      ' Each entry joins the seeded jh codes with the distinct
                                      ' kinds in column 2. The call's kind "07" limits the first
                                      ' list to 94610002, and typing 4 in txtGubun switches it to
                                      ' the 04 row.
                                      kinds.Add(Mine(f, "sprJh", 0) & "/" & String.Join(",", Col(f, "sprJh", 2).Distinct()))
                                      Search(f, "txtGubun", "4")
                                      kinds.Add(Mine(f, "sprJh", 0) & "/" & String.Join(",", Col(f, "sprJh", 2).Distinct()))
                                      Click(f, "cmdExit")
                                  End Sub)
        Call New clsSeek().JHsearch(WSREC, myCon, "07", "", "")
        Assert.Equal({"94610002/07", "94610001/04"}, kinds.ToArray())

        Dim found As New List(Of String)
        WhenShown(Of frmMRDicSeek)(Sub(f)
                                       Dim sv = Ctl(Of FpSpread)(f, "sprMRDic").ActiveSheet
                                       ' Column 0 holds the name and column 1 the code. The name
                                       ' prefix "Q4B term t" leaves term two active, and the
                                       ' padded code search leaves term one active.
                                       Search(f, "txtSearch", "Q4B term t")
                                       found.Add(sv.Cells(sv.ActiveRowIndex, 1).Value)
                                       Ctl(Of ComboBox)(f, "cmbGubun").SelectedIndex = 1
                                       Search(f, "txtSearch", "9461001")
                                       found.Add(sv.Cells(sv.ActiveRowIndex, 0).Value)
                                       Click(f, "btnExit")
                                   End Sub)
        Call New clsSeek().MRDicSeek("", "")
        Assert.Equal({"0009461002", "Q4B term one"}, found.ToArray())
    End Sub

    <Fact>
    Public Sub CancelResults()
        Rows()
        Dim s As New clsSeek
        Dim a = "x", b = "x", c = "x"
        ' A search hides the box; the exit button then disposes the dialog.
        WhenShown(Of frmJhSearch)(Sub(f)
                                      Search(f, "txtMyung", "Q4B")
                                      Click(f, "cmdExit")
                                  End Sub)
        ' Exit after a search still returns True, with both outputs set to "".
        Assert.True(s.JHsearch(WSREC, myCon, "", a, b))
        Assert.Equal({"", ""}, {a, b})
        a = "x" : b = "x"
        WhenShown(Of frmBoSearch)(Sub(f) Click(f, "cmdExit"))
        ' Exit without a search also returns True and empties all three outputs.
        Assert.True(s.BoSeek(WSREC, myCon, a, b, c))
        Assert.Equal({"", "", ""}, {a, b, c})
        WhenShown(Of frmdpSearch)(Sub(f) Click(f, "cmdExit"))
        ' Unlike JHsearch and BoSeek, dpSearch reports a cancel by returning False.
        Assert.False(s.dpSearch(WSREC, myCon, "", "Q4", a))
        WhenShown(Of frmDRGSearch)(Sub(f) Click(f, "cmdExit"))
        Assert.Null(s.DRGSearch(New pelnodexVarSetup.clsVarSetup.userRecord))
        a = "x"
        WhenShown(Of frmMRDicSeek)(Sub(f) Click(f, "btnExit"))
        s.MRDicSeek(a, b)
        ' MRDicSeek sets the code to Nothing when the dialog is exited.
        Assert.Null(a)
        Dim mrf As New MrFormList
        WhenShown(Of frmMrfCode)(Sub(f) Click(f, "btnExit"))
        ' Show returns True even with no pick, so only a Nothing mrfCode tells a cancel apart.
        Assert.True(mrf.Show())
        Assert.Null(mrf.mrfCode)
    End Sub
End Class
