Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports pelnodexModCommon.modCommon
Imports Xunit

' The acupoint (경혈) jobs: hySearch, hyulListSeek, hyulListShortSeek, hyulAdd.
' Rows use point codes P3T… and fee code P3TYS.
Public Class AcupointTests

    ''' <summary>Clicks the check box whose caption is the point's name.</summary>
    Private Shared Sub Check(spr As FpSpread, caption As String)
        ' The scan runs over every cell of the active sheet, row by row, so the first check box
        ' with a matching caption wins. Any later box with the same caption is never reached.
        Dim sv = spr.ActiveSheet
        For r = 0 To sv.RowCount - 1
            For c = 0 To sv.ColumnCount - 1
                Dim ct = TryCast(sv.Cells(r, c).CellType, CheckBoxCellType)
                ' Return leaves as soon as the box is clicked, so each call ticks exactly one box.
                If ct IsNot Nothing AndAlso ct.Caption = caption Then Click(spr, r, c) : Return
            Next
        Next
        ' If no box carries the caption, the test fails here with the point's name, instead of
        ' going on with nothing checked.
        Throw New InvalidOperationException("no point " & caption)
    End Sub

    ''' <summary>
    ''' Reads one column of the active sheet as strings, top to bottom. Appending "" first turns a
    ''' Nothing cell value into an empty string.
    ''' </summary>
    Private Shared Function Values(sv As SheetView, col As Integer) As String()
        Return Enumerable.Range(0, sv.RowCount).Select(Function(i) CStr(sv.Cells(i, col).Value & "")).ToArray()
    End Function

    ''' <summary>
    ''' Deletes every P3T row from hhy, hysk and hyh before inserting, so each test starts from the
    ''' same points, compound links and fee links whatever an earlier run left behind.
    ''' </summary>
    Private Shared Sub Rows()
        TestSupport.Sql("clinic", "DELETE FROM hhy WHERE hy_code LIKE 'P3T%'")
        TestSupport.Sql("clinic", "DELETE FROM hysk WHERE hy_code LIKE 'P3T%'")
        TestSupport.Sql("clinic", "DELETE FROM hyh WHERE yh_code LIKE 'P3T%'")
        ' Three single points (hy_index '0') and one compound point 사관 (hy_index '1'). hy_group
        ' and hy_groupname decide the heading each point is listed under.
        TestSupport.Sql("clinic", "INSERT INTO hhy (hy_code, hy_myung, hy_index, hy_group, hy_groupname) VALUES
            ('P3T01', 'P3T합곡', '0', '04', '상지부'), ('P3T02', 'P3T족삼리', '0', '05', '하지부'),
            ('P3T03', 'P3T백회', '0', '01', '두경부'), ('P3T09', 'P3T사관', '1', '04', '상지부')")
        ' The compound point 사관 stands for 족삼리 then 합곡 (hy_seq order, not code order).
        TestSupport.Sql("clinic", "INSERT INTO hysk (hy_code, hy_index, hy_seq, hy_skcode) VALUES ('P3T09', '1', 1, 'P3T02'), ('P3T09', '1', 2, 'P3T01')")
        ' P3TYS is linked (kind A) to 백회 and 사관; its kind C row is no point link.
        TestSupport.Sql("clinic", "INSERT INTO hyh (yh_code, yh_gubun, yh_hcode, yh_seq) VALUES ('P3TYS', 'A', 'P3T03', 0), ('P3TYS', 'A', 'P3T09', 1), ('P3TYS', 'C', 'P3T01', 2)")
    End Sub

    <Fact>
    Public Sub HySearchReturnsTheDoubleClickedPoint()
        TestSupport.Host()
        Rows()
        ' "P3T0" is a prefix shared by all four points. With the list starting at P3T01, row 1 is
        ' 족삼리, which the asserts expect back in code and myung.
        Dim code = "P3T0", myung = ""
        ' The handler is registered before hySearch runs, because hySearch only returns after the
        ' dialog it opens has been closed.
        TestSupport.WhenShown(Of frm경혈조회)(Sub(f) TestSupport.DoubleClickCell(Ctl(Of FpSpread)(f, "sprHy"), 1, 0))
        Assert.True(New clsSeek().hySearch(WSREC, myCon, "코드", code, myung))
        Assert.Equal("P3T02", code)
        Assert.Equal("P3T족삼리", myung)
    End Sub

    <Fact>
    Public Sub HySearchByCodeListsFromTheCodeOnAndByNameListsNamesHoldingTheText()
        TestSupport.Host()
        Rows()
        ' seen collects snapshots taken inside the dialog, so they can be asserted after the
        ' dialog has closed.
        Dim code = "P3T02", myung = "", seen As New List(Of String)
        TestSupport.WhenShown(Of frm경혈조회)(
            Sub(f)
                Dim spr = Ctl(Of FpSpread)(f, "sprHy")
                Dim codes = Values(spr.ActiveSheet, 0)
                ' Records the first two codes and whether P3T01 is listed at all.
                ' "P3T02,P3T03,False" means a code search starts at the given code and leaves out
                ' lower codes.
                seen.Add(codes(0) & "," & codes(1) & "," & codes.Contains("P3T01"))
                Click(spr, 0, 1, MouseButtons.Right, True)             ' the name box
                Dim txt = Ctl(Of TextBox)(f, "txtMyung")
                txt.Text = "t족삼"                                       ' upper-cased, found inside the name
                ' Enter runs the name search. Only 족삼리 contains "T족삼", so the grid shrinks to
                ' P3T02.
                TestSupport.Press(txt, Keys.Enter)
                seen.Add(String.Join(",", Values(spr.ActiveSheet, 0)))
                ' Enter on the grid takes the active row and closes the dialog, which lets
                ' hySearch return P3T02.
                TestSupport.Press(spr, Keys.Enter)
            End Sub)
        Assert.True(New clsSeek().hySearch(WSREC, myCon, "코드", code, myung))
        Assert.Equal({"P3T02,P3T03,False", "P3T02"}, seen.ToArray())
        Assert.Equal("P3T02", code)

        ' Nothing found: no dialog, False, and the trimmed input comes back.
        code = " P3T0X " : myung = ""
        Assert.False(New clsSeek().hySearch(WSREC, myCon, "명칭", code, myung))
        Assert.Equal("P3T0X", code)
    End Sub

    <Fact>
    Public Sub HyulListSeekReturnsTheCheckedLinkedPoint()
        TestSupport.Host()
        Rows()
        Dim codes = "", names = ""
        TestSupport.WhenShown(Of frmHyulList)(
            Sub(f)
                ' The point is found by its check box caption rather than by row, because points
                ' are laid out across group columns.
                Check(Ctl(Of FpSpread)(f, "spr_Hy"), "P3T백회")
                Ctl(Of Button)(f, "btn_Add").PerformClick()
            End Sub)
        ' The fee code P3TYS decides which linked points the dialog offers. The checked point
        ' comes back in codes and names.
        Assert.True(New clsSeek().hyulListSeek(WSREC, myCon, "P3TYS", codes, names))
        Assert.Equal("P3T03", codes)
        Assert.Equal("P3T백회", names)
    End Sub

    <Fact>
    Public Sub HyulListSeekSearchTakesRunsOfSpacesAndAnUnclosedBracket()
        TestSupport.Host()
        Rows()
        Dim codes = "", names = "", seen As New List(Of String)
        ' While Answering is active it records the text of any message shown. Stop ends that
        ' before the asserts, and an empty list means no message appeared.
        Dim boxes = TestSupport.Answering(seen)
        TestSupport.WhenShown(Of frmHyulList)(
            Sub(f)
                Dim txt = Ctl(Of Control)(f, "txt_Seek")
                ' Lower case, a run of spaces and an unclosed "[": the test expects no error
                ' message, and 백회 is still found.
                txt.Text = "p3t백회   p3t["
                TestSupport.Press(txt, Keys.Enter)
                Ctl(Of Button)(f, "btn_Add").PerformClick()
            End Sub)
        Assert.True(New clsSeek().hyulListSeek(WSREC, myCon, "P3TYS", codes, names))
        boxes.Stop()
        Assert.Empty(seen)
        ' No box was clicked by hand, so getting P3T03 back means the search itself left 백회
        ' picked.
        Assert.Equal("P3T03", codes)
    End Sub

    <Fact>
    Public Sub HyulListSeekExpandsACompoundPointIntoItsSubPoints()
        TestSupport.Host()
        Rows()
        Dim codes = "", names = "", shown = ""
        TestSupport.WhenShown(Of frmHyulList)(
            Sub(f)
                Dim spr = Ctl(Of FpSpread)(f, "spr_Hy")
                ' Only the kind A links show: 백회 under 두경부, 사관 under 상지부.
                shown = String.Join(",", Enumerable.Range(0, spr.ActiveSheet.ColumnCount).Where(Function(c) spr.ActiveSheet.Cells(0, c).Value & "" <> "").Select(Function(c) c & ":" & spr.ActiveSheet.Cells(0, c).Value))
                Check(spr, "P3T백회")
                Check(spr, "P3T사관")
                Ctl(Of Button)(f, "btn_Add").PerformClick()
            End Sub)
        Assert.True(New clsSeek().hyulListSeek(WSREC, myCon, "P3TYS", codes, names))
        Assert.Equal("5:P3T03,17:P3T09", shown)
        ' 백회 comes first, then 사관 is replaced by its sub-points in hy_seq order (족삼리 before 합곡),
        ' all joined with "/". The names follow the same order.
        Assert.Equal("P3T03/P3T02/P3T01", codes)
        Assert.Equal("P3T백회/P3T족삼리/P3T합곡", names)
    End Sub

    <Fact>
    Public Sub HyulListShortSeekExpandsTheCheckedCompoundPoint()
        TestSupport.Host()
        Rows()
        Dim codes = "", names = ""
        TestSupport.WhenShown(Of frmHyulListShort)(
            Sub(f)
                Check(Ctl(Of FpSpread)(f, "spr_Hy"), "P3T사관")
                Ctl(Of Button)(f, "btn_Add").PerformClick()
            End Sub)
        Assert.True(New clsSeek().hyulListShortSeek(WSREC, myCon, "P3TYS", codes, names))
        ' The short list expands a compound point in the same way: only the sub-points are
        ' returned, in hy_seq order.
        Assert.Equal("P3T02/P3T01", codes)
        Assert.Equal("P3T족삼리/P3T합곡", names)
        ' A fee code with no linked points opens no dialog.
        Assert.False(New clsSeek().hyulListShortSeek(WSREC, myCon, "P3TNONE", codes, names))
    End Sub

    <Fact>
    Public Sub HyulAddGathersPointsDeletesOneAndReturnsTheRestTabJoined()
        TestSupport.Host()
        Rows()
        ' codes starts as "x" so the asserts prove hyulAdd overwrites it.
        Dim codes = "x", listed = "", gathered = ""
        TestSupport.WhenShown(Of frmHyulAdd)(
            Sub(f)
                ' sprHy lists the linked points to pick from; sprCode collects the picks in the
                ' order they were added.
                Dim spr = Ctl(Of FpSpread)(f, "sprHy"), sprCode = Ctl(Of FpSpread)(f, "sprCode")
                listed = String.Join(",", Values(spr.ActiveSheet, 1))  ' 해당코드: the kind A links
                TestSupport.DoubleClickCell(spr, 1, 1)                  ' compound 사관: its sub-points
                TestSupport.DoubleClickCell(spr, 0, 1)                  ' single 백회
                ' "P3T02,P3T01,P3T03": 사관's sub-points in hy_seq order are added first, then 백회.
                gathered = String.Join(",", Values(sprCode.ActiveSheet, 0))
                ' Row 1 of the collected list is P3T01, so Delete removes 합곡 and leaves 족삼리 and
                ' 백회.
                Click(sprCode, 1, 0)
                TestSupport.Press(sprCode, Keys.Delete)                 ' drops 합곡
                Ctl(Of Button)(f, "btnAdd").PerformClick()
            End Sub)
        Assert.True(New clsSeek().hyulAdd(WSREC, myCon, "P3TYS", codes))
        Assert.Equal("P3T03,P3T09", listed)
        Assert.Equal("P3T02,P3T01,P3T03", gathered)
        ' The remaining collected codes are returned joined by tabs, in list order.
        Assert.Equal("P3T02" & vbTab & "P3T03", codes)

        ' Closing without adding returns False and no codes.
        TestSupport.WhenShown(Of frmHyulAdd)(Sub(f) Ctl(Of Button)(f, "cmdExit").PerformClick())
        Assert.False(New clsSeek().hyulAdd(WSREC, myCon, "P3TYS", codes))
        ' Cancelling clears the tab-joined codes left by the previous call instead of leaving them
        ' in place.
        Assert.Equal("", codes)
    End Sub

    <Fact>
    Public Sub HyulAddIgnoresADoubleClickOnAGroupRow()
        TestSupport.Host()
        Rows()
        Dim codes = "x", gathered = ""
        TestSupport.WhenShown(Of frmHyulAdd)(
            Sub(f)
                Dim spr = Ctl(Of FpSpread)(f, "sprHy")
                spr.ActiveSheetIndex = 3                                ' 분류별: row 0 is a group
                TestSupport.DoubleClickCell(spr, 0, 1)
                ' "0,True" means the double-click on the group row added nothing to sprCode and
                ' did not close the dialog.
                gathered = Ctl(Of FpSpread)(f, "sprCode").ActiveSheet.RowCount & "," & f.Visible
                Ctl(Of Button)(f, "cmdExit").PerformClick()
            End Sub)
        Assert.False(New clsSeek().hyulAdd(WSREC, myCon, "P3TYS", codes))
        Assert.Equal("0,True", gathered)
    End Sub

    <Fact>
    Public Sub HyulAddWithTheCodeBoxSetFindsTheFirstRowAndClosesTheBoxWithTheDialog()
        TestSupport.Host()
        Rows()
        Dim codes = "", takesInput = False, found = ""
        TestSupport.WhenShown(Of frmHyulAdd)(
            Sub(f)
                Ctl(Of ComboBox)(f, "cmbSearchShow").SelectedIndex = 1     ' 코드, kept for the next time
                Ctl(Of Button)(f, "cmdExit").PerformClick()
            End Sub)
        ' This first call only stores the 코드 choice for the next call. Its result is ignored.
        Call New clsSeek().hyulAdd(WSREC, myCon, "P3TYS", codes)
        ' With 코드 stored, the next hyulAdd opens FrmSpreadSearch owned by the dialog, so the
        ' handler reaches the dialog through p.Owner.
        TestSupport.WhenShown(Of pelnodexModCommon.FrmSpreadSearch)(
            Sub(p)
                Dim f = CType(p.Owner, frmHyulAdd), spr = Ctl(Of FpSpread)(f, "sprHy")
                ' The search box must be enabled and hold focus as soon as it is shown.
                takesInput = p.Enabled AndAlso p.ContainsFocus
                p.Controls.OfType(Of TextBox)().Single().Text = "P3T03"
                p.Controls.OfType(Of Button)().Single().PerformClick()   ' 찾기
                ' "0,True": the search for P3T03 made row 0 active, and the search box was
                ' disposed after 찾기.
                found = spr.ActiveSheet.ActiveRowIndex & "," & p.IsDisposed
                TestSupport.DoubleClickCell(spr, 0, 1)
                Ctl(Of ComboBox)(f, "cmbSearchShow").SelectedIndex = 0
                ' This handler is queued before the right-click, so the name box it opens presses
                ' btnAdd while the box is still open. The last assert then checks the box did not
                ' outlive the dialog.
                TestSupport.WhenShown(Of pelnodexModCommon.FrmSpreadSearch)(Sub(box) Ctl(Of Button)(f, "btnAdd").PerformClick())
                Click(spr, 0, 2, MouseButtons.Right, True)              ' a name box, left open
            End Sub)
        Assert.True(New clsSeek().hyulAdd(WSREC, myCon, "P3TYS", codes))
        Assert.True(takesInput)
        Assert.Equal("0,True", found)
        Assert.Equal("P3T03", codes)
        ' Any FrmSpreadSearch still listed in OpenForms must be hidden; a visible one would mean
        ' closing the dialog left its search box on screen.
        Assert.DoesNotContain(Application.OpenForms.OfType(Of pelnodexModCommon.FrmSpreadSearch)(), Function(x) x.Visible)
    End Sub
End Class
