' A lookup dialog that lists current inpatients, or discharged patients, from the it and ich
' tables in the sprIt grid, and hands the caller the admission or admissions the user picks. The
' caller sets itSaup and teMonth, then calls firstSetting, which fills the combo, maps the search
' kind to SearchIdx and runs the first ibwonList query. listLoad rebuilds the search from the text
' box, chkTe and SearchIdx. Scrolling to the bottom calls it in continuation mode, which appends
' rows whose sort key follows the last grid row. Double-click or Enter writes one row into RECODE
' and closes the form. The context menu gathers selected or checked rows into RECODES, and cmdExit
' empties RECODE before closing.
Imports pelnodexModCommon
Imports pelnodexModComSpread

Public Class frm입퇴원조회
    ''' <summary>
    ''' When not blank, ibwonList adds an exact ch_saup filter with this value.
    ''' </summary>
    Public itSaup As String
    ''' <summary>
    ''' When not blank, ibwonList keeps only rows whose first six characters of ch_endymd equal this
    ''' value.
    ''' </summary>
    Public teMonth As String
    ''' <summary>
    ''' Result string for a single pick: SprEvent writes it unseparated, SprEvent2 writes it
    ''' slash-separated, and cmdExit sets it to "".
    ''' </summary>
    Public RECODE As String
    ''' <summary>
    ''' Chooses the RECODE format on double-click or Enter: True uses SprEvent2, False uses
    ''' SprEvent.
    ''' </summary>
    Public forform As Boolean
    Public RECODES() As String  '다중선택시 체크된 레코드들
    ''' <summary>
    ''' Chart code passed to firstSetting; SprEvents collects only rows whose chart column equals
    ''' it.
    ''' </summary>
    Dim fChart As String
    ''' <summary>
    ''' True while firstSetting runs, so the chkTe and combo handlers do not start their own reloads
    ''' during setup.
    ''' </summary>
    Dim firstTrue As Boolean
    ''' <summary>
    ''' Set only after firstSetting succeeds; until then cmbChoice_SelectedIndexChanged ignores
    ''' index changes made by setup code.
    ''' </summary>
    Dim FormLoadChk As Boolean
    ''' <summary>
    ''' Search kind: -1 combined, 0 chart from, 1 name, 2 insurance type, 3 room, 4 admission date,
    ''' 5 discharge date, 6 exact chart. Combo index is SearchIdx + 1, except that 6 has no combo
    ''' entry.
    ''' </summary>
    Dim SearchIdx As Integer

    ''' <summary>
    ''' One grid row's values. Age is kept as a string even though it comes from Val.
    ''' </summary>
    Private Structure itRecord
        Dim Chart As String
        Dim Suname As String
        Dim Yuhyung As String
        Dim Jumin As String
        Dim Birthday As String
        Dim Sex As String
        Dim Age As String
        Dim bsCode As String
        Dim Ibymd As String
        Dim Teymd As String
        Dim Saup As String
        Dim Jinchal As String
        Dim ibTime As String
        Dim teTime As String
    End Structure

    Public Sub New()

        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        Call TxtSelectALL(txtSeek)

    End Sub

    ''' <summary>
    ''' The combo must be filled before comboIndexSeek and choiceComboSetting select an entry.
    ''' sCheck "2" ticks chkTe before the query, and firstTrue stops that tick from loading a list
    ''' of its own. Returns False when the query finds no rows; the column visibility, fChart and
    ''' flag steps after it then do not run.
    ''' </summary>
    Public Function firstSetting(ByVal Gubun As String, ByVal sCode As String, _
                                 Optional ByVal sCheck As String = "", Optional ByVal InfoMsg As Boolean = False, _
                                 Optional ByVal ChkVisible As Boolean = False) As Boolean

        firstTrue = True

        ComboSet()
        comboIndexSeek(Gubun)
        choiceComboSetting(sCode, True)

        If Trim(sCheck) = "2" Then
            chkTe.Checked = True
        End If

        titleSetting()

        If ibwonList(sCode, sCheck, , InfoMsg) = False Then Return False

        ' The body-click handler exits while this column is hidden, so per-row check toggling and
        ' the right-click menu only work when ChkVisible is True.
        sprIt.ActiveSheet.Columns("C").Visible = ChkVisible
        fChart = sCode
        firstTrue = False
        FormLoadChk = True
        Return True

    End Function

    Private Sub frm입퇴원조회_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        txtSeek.Focus()
    End Sub

    Private Sub ComboSet()

        With cmbChoice.Items
            .Clear()
            .Add("통합검색")
            .Add("차트번호")
            .Add("수진자명")
            .Add("보험유형")
            .Add("병실")
            .Add("입원일자")
            .Add("퇴원일자")
        End With

    End Sub

    ''' <summary>
    ''' Title follows chkTe: the checked state means the discharged list, which matches sCheck "2"
    ''' in listLoad.
    ''' </summary>
    Private Sub titleSetting()
        Dim cTitle As String = " 재원환자조회..."

        If chkTe.Checked = True Then cTitle = " 퇴원환자조회..."
        pnlTitle.Text = cTitle

    End Sub

    ''' <summary>
    ''' Index 0 is "통합검색", so SearchIdx -1 selects 0 and SearchIdx 3 selects 4. Exact chart (6)
    ''' shows "차트번호". Changing SelectedIndex raises cmbChoice_SelectedIndexChanged, which re-derives
    ''' SearchIdx from the combo text once FormLoadChk is True, so a 6 would become 0 there.
    ''' </summary>
    Private Sub choiceComboSetting(ByVal sCode As String, Optional ByVal focusOn As Boolean = False)

        If focusOn = True Then
            If SearchIdx = 6 Then
                cmbChoice.SelectedIndex = 1
            Else
                cmbChoice.SelectedIndex = SearchIdx + 1
            End If

            txtSeek.Focus()
        End If

        ' Setting the text raises txtSeek_TextChanged. In combined mode that handler may relabel
        ' the search and change SearchIdx.
        txtSeek.Text = sCode

    End Sub

    ''' <summary>
    ''' Accepts combo texts, short aliases and the labels written by txtSeek_TextChanged. Any
    ''' unknown value falls back to chart search (0). "차트=" is only reachable through firstSetting's
    ''' Gubun.
    ''' </summary>
    Private Sub comboIndexSeek(ByVal Gubun As String)

        Select Case Trim(Gubun)
            Case "통합", "통합검색"
                SearchIdx = -1
            Case "차트", "차트번호"
                SearchIdx = 0
            Case "수진자명"
                SearchIdx = 1
            Case "보험유형", "유형"
                SearchIdx = 2
            Case "병실"
                SearchIdx = 3
            Case "입원일자"
                SearchIdx = 4
            Case "퇴원일자"
                SearchIdx = 5
            Case "차트="
                SearchIdx = 6
            Case Else
                SearchIdx = 0
        End Select

    End Sub

    ''' <summary>
    ''' Doubles backslashes, then single quotes, for values placed inside quoted SQL literals: a
    ''' name with one quote gets two quotes there.
    ''' </summary>
    Private Function SqlEsc(ByVal s As String) As String
        Return Replace(Replace(s, "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' Builds and runs one query, then writes the rows into the grid. With nextSeek False the grid
    ''' is cleared and sCode is a contains or from-this-chart match. With nextSeek True the rows are
    ''' kept and sCode is the last row's key, so only rows with a strictly greater key are added.
    ''' Returns False on no rows; the message appears only on a fresh search with InfoMsg False.
    ''' </summary>
    Public Function ibwonList(ByVal sCode As String, ByVal sCheck As String, _
                              Optional ByVal nextSeek As Boolean = False, Optional ByVal InfoMsg As Boolean = False) As Boolean

        Dim dt As DataTable = Nothing
        Dim SqlErr As String
        Dim ibRec As itRecord
        Dim RowLoc As Integer

        With sprIt.ActiveSheet

            If nextSeek = False Then
                .RowCount = 0
            End If

        End With

        SqlErr = " SELECT DISTINCT it_chart, it_suname, it_ibymd, it_teymd, it_bscode, it_jinchal, ch_saup, it_gubun, it_ibtime, it_tetime, ch_yuhyung, it_enctype, it_birthday, it_sex "
        SqlErr = SqlErr & " FROM it, ich "
        SqlErr = SqlErr & " WHERE it_chart = ch_chart "
        SqlErr = SqlErr & " AND it_ibymd = ch_ibymd "
        If Trim(itSaup) <> "" Then SqlErr = SqlErr & " AND ch_saup = '" & SqlEsc(itSaup) & "' "
        If Trim(teMonth) <> "" Then SqlErr = SqlErr & " AND LEFT(ch_endymd, 6) = '" & SqlEsc(teMonth) & "' "

        ' "2" selects admissions marked discharged in both tables; any other value selects rows
        ' not marked "2" in either table.
        If Trim(sCheck) = "2" Then
            SqlErr = SqlErr & " AND it_gubun = '2' AND ch_gubun  = '2' "
        Else
            SqlErr = SqlErr & " AND it_gubun  <> '2' AND ch_gubun <> '2' "
        End If

        ' Each case orders by the column it filters on first, so a continuation's ">" comparison
        ' continues exactly where the sorted list stopped.
        Select Case SearchIdx
            Case 1
                If Trim(sCode) <> "" Then

                    If nextSeek = True Then
                        SqlErr = SqlErr & " AND it_suname > '" & SqlEsc(sCode) & "' "
                    Else
                        ' Fresh name searches also exclude rows with an empty chart.
                        SqlErr = SqlErr & " AND it_chart <> '' "
                        SqlErr = SqlErr & " AND it_suname LIKE '%" & SqlEsc(sCode) & "%' "
                    End If

                End If
                SqlErr = SqlErr & " ORDER BY it_suname ASC, it_chart ASC , it_ibymd ASC "
            Case 2
                If Trim(sCode) <> "" Then
                    ' Insurance type is matched exactly against the stored code, the same way
                    ' whether or not nextSeek is set.
                    SqlErr = SqlErr & " AND ch_yuhyung = '" & SqlEsc(sCode) & "' "
                End If
                SqlErr = SqlErr & " ORDER BY it_suname ASC, it_chart ASC, it_ibymd ASC "
            Case 3
                If Trim(sCode) <> "" Then

                    If nextSeek = True Then
                        ' The grid shows rooms as 000/0000/00, so slashes are removed:
                        ' "101/0203/01" becomes "101020301" before comparing to it_bscode.
                        SqlErr = SqlErr & " AND it_bscode > '" & SqlEsc(Replace(sCode, "/", "")) & "' "
                    Else
                        SqlErr = SqlErr & " AND it_chart <> '' "
                        SqlErr = SqlErr & " AND INSTR(it_bscode, '" & SqlEsc(Replace(sCode, "/", "")) & "') > 0 "
                    End If

                End If
                SqlErr = SqlErr & " ORDER BY it_bscode ASC, it_suname ASC, it_chart ASC, it_ibymd ASC "
            Case 4
                If Trim(sCode) <> "" Then

                    If nextSeek = True Then
                        ' Dashes are removed so a grid value such as "1234-56-78" compares as the
                        ' eight-digit "12345678".
                        SqlErr = SqlErr & " AND it_ibymd > '" & SqlEsc(Replace(sCode, "-", "")) & "' "
                    Else
                        SqlErr = SqlErr & " AND it_chart <> '' "
                        SqlErr = SqlErr & " AND INSTR(it_ibymd, '" & SqlEsc(Replace(sCode, "-", "")) & "') > 0 "
                    End If

                End If
                SqlErr = SqlErr & " ORDER BY it_ibymd ASC, it_suname ASC, it_chart ASC "
            Case 5
                If Trim(sCode) <> "" Then

                    If nextSeek = True Then
                        SqlErr = SqlErr & " AND it_teymd > '" & SqlEsc(Replace(sCode, "-", "")) & "' "
                    Else
                        SqlErr = SqlErr & " AND it_chart <> '' "
                        SqlErr = SqlErr & " AND INSTR(it_teymd, '" & SqlEsc(Replace(sCode, "-", "")) & "') > 0 "
                    End If

                End If
                SqlErr = SqlErr & " ORDER BY it_teymd ASC, it_suname ASC, it_chart ASC, it_ibymd ASC "
            ' Exact chart lookup ignores nextSeek and always uses equality. listLoad pads the code
            ' to eight digits first.
            Case 6
                SqlErr = SqlErr & " AND it_chart = '" & SqlEsc(sCode) & "' "
                SqlErr = SqlErr & " ORDER BY it_chart ASC, it_ibymd ASC "
            ' Covers -1 and 0. The list starts at the entered chart, and a continuation starts
            ' after the last shown chart.
            Case Else
                If Trim(sCode) <> "" Then
                    If nextSeek = True Then
                        SqlErr = SqlErr & " AND it_chart >  '" & SqlEsc(sCode) & "' "
                    Else
                        SqlErr = SqlErr & " AND it_chart >=  '" & SqlEsc(sCode) & "' "
                    End If
                End If
                SqlErr = SqlErr & " ORDER BY it_chart ASC, it_ibymd ASC "
        End Select

        dt = My_SELECT(myCon, SqlErr, WSREC.DBDir)

        ' Returning before the grid is touched leaves any rows from an earlier page in place
        ' during a continuation.
        If dt.Rows.Count = 0 Then

            If nextSeek = False Then
                If InfoMsg = False Then
                    If Trim(sCheck) = "2" Then
                        Call Msg("퇴원환자가 없습니다.!!", MessageBoxButtons.OK, 1, "")
                    Else
                        Call Msg("재원환자가 없습니다.!!", MessageBoxButtons.OK, 1, "")
                    End If

                End If

            End If

            Return False
        End If

        RowLoc = 0

        With sprIt.ActiveSheet
            ' New rows go below the last row holding data, so a continuation appends under the
            ' current list, and RowCount grows to fit.
            RowLoc = .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) + 1
            .RowCount = dt.Rows.Count + RowLoc

            For Each dR As DataRow In dt.Rows

                ibRec = ibReadFromDR(dR)

                ' Column layout: 0 check, 1 chart, 2 type name, 3 name, 4 birthday, 5 sex, 6 age,
                ' 7 admission date, 8 time, 9 discharge date, 10 time, 11 room, 12 saup, 13
                ' jinchal, 14 raw type code. listLoad, the header click handler and the SprEvent
                ' methods read columns by these numbers.
                .Cells(RowLoc, 1).Value = ibRec.Chart
                .Cells(RowLoc, 2).Value = CodeMyungSeek("유형", ibRec.Yuhyung, False, "", False)
                .Cells(RowLoc, 3).Value = ibRec.Suname
                If ibRec.Birthday <> "" Then
                    ' Val drops any non-digits, and the pattern inserts dashes: "12345678"
                    ' displays as "1234-56-78".
                    .Cells(RowLoc, 4).Value = Format(Val(ibRec.Birthday), "0000-00-00")
                End If
                .Cells(RowLoc, 5).Value = ibRec.Sex
                .Cells(RowLoc, 6).Value = ibRec.Age
                If ibRec.Ibymd <> "" Then
                    .Cells(RowLoc, 7).Value = Format(Val(ibRec.Ibymd), "0000-00-00")
                End If
                If ibRec.ibTime <> "" Then
                    ' Four-digit times become hh:mm, so "930" shows as "09:30".
                    .Cells(RowLoc, 8).Value = Format(Val(ibRec.ibTime), "00:00")
                End If

                If ibRec.Teymd <> "" Then
                    .Cells(RowLoc, 9).Value = Format(Val(ibRec.Teymd), "0000-00-00")
                End If

                If ibRec.teTime <> "" Then
                    .Cells(RowLoc, 10).Value = Format(Val(ibRec.teTime), "00:00")
                End If

                If ibRec.bsCode <> "" Then
                    ' Room codes are re-padded by the pattern: Val("101020301") shows as
                    ' "101/0203/01".
                    .Cells(RowLoc, 11).Value = Format(Val(ibRec.bsCode), "000/0000/00")
                End If

                .Cells(RowLoc, 12).Value = ibRec.Saup
                .Cells(RowLoc, 13).Value = ibRec.Jinchal
                .Cells(RowLoc, 14).Value = ibRec.Yuhyung
                RowLoc = RowLoc + 1
            Next

        End With

        Return True

    End Function

    ''' <summary>
    ''' Appending "" turns DBNull into an empty string before Trim. Age takes up to three leading
    ''' characters of AgeCalculate's result for today, and Val keeps the leading number.
    ''' </summary>
    Private Function ibReadFromDR(ByVal dR As DataRow) As itRecord

        ibReadFromDR = Nothing

        ibReadFromDR.Chart = Trim(dR.Item("it_chart") & "")
        ibReadFromDR.Suname = Trim(dR.Item("it_suname") & "")
        ibReadFromDR.Yuhyung = Trim(dR.Item("ch_yuhyung") & "")
        ibReadFromDR.Birthday = Trim(dR.Item("it_birthday") & "")
        ibReadFromDR.Sex = Trim(dR.Item("it_sex") & "")
        ibReadFromDR.Age = Val(Strings.Left(AgeCalculate(Format(Date.Now, "yyyyMMdd"), ibReadFromDR.Birthday), 3))
        ibReadFromDR.bsCode = Trim(dR.Item("it_bscode") & "")
        ibReadFromDR.Ibymd = Trim(dR.Item("it_ibymd") & "")
        ibReadFromDR.ibTime = Trim(dR.Item("it_ibtime") & "")
        ibReadFromDR.Teymd = Trim(dR.Item("it_teymd") & "")
        ibReadFromDR.teTime = Trim(dR.Item("it_tetime") & "")
        ibReadFromDR.Saup = Trim(dR.Item("ch_saup") & "")
        ibReadFromDR.Jinchal = Trim(dR.Item("it_jinchal") & "")

    End Function

    ''' <summary>
    ''' Changing the checkbox retitles the form and reloads the opposite list, except while
    ''' firstSetting is still running.
    ''' </summary>
    Private Sub chkTe_CheckedChanged(sender As Object, e As EventArgs) Handles chkTe.CheckedChanged

        titleSetting()

        If firstTrue = False Then
            Call listLoad()
        End If

    End Sub

    ''' <summary>
    ''' Reads the search code and runs ibwonList with the controls disabled. For a continuation, the
    ''' code comes from the last data row in the grid column that matches the current sort: name 3,
    ''' type 4, room 11, admission 7, discharge 9, otherwise chart 1. Dashes are stripped from that
    ''' value.
    ''' </summary>
    Private Function listLoad(Optional ByVal nextSeek As Boolean = False) As Boolean

        Dim Code As String = Trim(txtSeek.Text)
        Dim sCheck As String = "0"
        Dim kNum As Long

        If chkTe.Checked = True Then sCheck = "2"

        If nextSeek = True Then

            Select Case SearchIdx
                Case 1
                    kNum = 3
                Case 2
                    kNum = 4
                Case 3
                    kNum = 11
                Case 4
                    kNum = 7
                Case 5
                    kNum = 9
                Case Else
                    kNum = 1
            End Select

            With sprIt.ActiveSheet
                Code = Replace(.Cells(.GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data), kNum).Value, "-", "")
            End With

        End If

        ' Chart searches use eight-digit codes: "123" becomes "00000123", and non-numeric text
        ' becomes "00000000". Combined mode (-1) is not padded.
        If SearchIdx = 0 Or SearchIdx = 6 Then Code = Format(Val(Code), "00000000")
        ' Input, combo and grid stay disabled until the query returns, so no new search or
        ' scroll-triggered load starts in the middle.
        cmbChoice.Enabled = False

        txtSeek.Enabled = False
        sprIt.Enabled = False
        listLoad = ibwonList(Code, sCheck, nextSeek)
        sprIt.Enabled = True
        txtSeek.Enabled = True

        cmbChoice.Enabled = True

    End Function

    ''' <summary>
    ''' Once setup is finished, a new combo choice clears the auto-detect label, takes its kind from
    ''' the combo text, empties the search box and reloads the whole list for that kind.
    ''' </summary>
    Private Sub cmbChoice_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbChoice.SelectedIndexChanged
        If FormLoadChk = True Then
            lblSearchGubun.Text = ""
            Dim Code As String = Trim(txtSeek.Text)
            Dim Blah As String = Trim(cmbChoice.Text)
            comboIndexSeek(Blah)
            choiceComboSetting(Code, False)
            If firstTrue = False Then
                txtSeek.Text = ""
                Call listLoad()
                txtSeek.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Right-clicking a header switches the search kind to that column's field. Left-clicking the
    ''' check-column header flips all checks: if any row is unchecked they all become checked, and
    ''' if none is unchecked they all become cleared. For example, 3 rows with 1 unchecked end with
    ''' all 3 checked.
    ''' </summary>
    Private Sub sprIt_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprIt.CellClick
        Dim MoveCnt As Integer = 0
        Dim sChk As Boolean = True

        With sprIt.ActiveSheet
            If e.ColumnHeader = True Then
                ' Any header except the check column also sorts the grid through SprSort.
                If e.Column > 0 Then Call SprSort(sender, e)
                If e.Button = System.Windows.Forms.MouseButtons.Right Then
                    Select Case e.Column
                        Case 1
                            SearchIdx = 0
                        Case 2
                            SearchIdx = 2
                        Case 3
                            SearchIdx = 1
                        Case 7
                            SearchIdx = 4
                        Case 9
                            SearchIdx = 5
                        Case 11
                            SearchIdx = 3
                        Case Else
                            sChk = False
                    End Select

                    If sChk = True Then
                        ' Passing "" clears the search box. The combo change it causes reloads the
                        ' list for the new kind.
                        choiceComboSetting("", True)
                        txtSeek.Focus()
                    End If
                ElseIf e.Button = System.Windows.Forms.MouseButtons.Left And e.Column = 0 Then
                    For i = 0 To .RowCount - 1
                        If .Cells(i, 0).Value = False Then MoveCnt = MoveCnt + 1
                    Next

                    If MoveCnt > 0 And MoveCnt <> .RowCount Then
                        For i = 0 To .RowCount - 1
                            If .Cells(i, 0).Value = False Then
                                .Cells(i, 0).Value = True
                            End If
                        Next
                    ElseIf MoveCnt = 0 Then
                        For i = 0 To .RowCount - 1
                            .Cells(i, 0).Value = False
                        Next
                    ElseIf MoveCnt = .RowCount Then
                        For i = 0 To .RowCount - 1
                            .Cells(i, 0).Value = True
                        Next
                    End If
                End If
            Else
                ' Body clicks toggle one row's check on left-click in column 0, or open the
                ' context menu on right-click.
                If .Columns("C").Visible = False Then Exit Sub
                If e.Button = System.Windows.Forms.MouseButtons.Left And e.Column = 0 Then
                    If .Cells(e.Row, 0).Value = False Then
                        .Cells(e.Row, 0).Value = True
                    Else
                        .Cells(e.Row, 0).Value = False
                    End If
                ElseIf e.Button = System.Windows.Forms.MouseButtons.Right Then
                    Call SetActiveCell_RClick(sender, e)
                    ctmsMenu.Show(Cursor.Position)
                End If
            End If
        End With
    End Sub

    Private Sub tsm선택한내역추가_Click(sender As Object, e As EventArgs) Handles tsm선택한내역추가.Click
        SprEvents()
    End Sub

    ''' <summary>
    ''' Collects picks into RECODES. If the grid has a selected block, rows in the selection are
    ''' used; otherwise checked rows are used. Only rows whose chart equals fChart count. Each entry
    ''' is chart, type code, admission and discharge dates joined without separators. If nothing
    ''' qualifies, a message shows, RECODES is left as it was and the form stays open.
    ''' </summary>
    Private Sub SprEvents()
        Dim ibRec As itRecord
        Dim IDX As Integer = 0   '다중선택시 선택한 레코드수만큼 증가해야함
        Dim arrRange() As FarPoint.Win.Spread.Model.CellRange = Nothing
        Dim RowIDx As Integer

        With sprIt.ActiveSheet

            If .RowCount = 0 Then Exit Sub

            If IsBlockedSpread(sprIt, 0) = True Then
                arrRange = .GetSelections()
                For i = 0 To arrRange.Length - 1
                    For j = 0 To arrRange(i).RowCount - 1
                        RowIDx = arrRange(i).Row + j
                        If Trim(.Cells(RowIDx, 1).Value & "") = fChart Then
                            ' Grows the array one slot per collected row, so it ends with exactly
                            ' IDX entries.
                            ReDim Preserve RECODES(IDX)
                            ibRec.Chart = Trim(.Cells(RowIDx, 1).Value & "")
                            ibRec.Yuhyung = Trim(.Cells(RowIDx, 14).Value & "")
                            ibRec.Ibymd = Replace(Trim(.Cells(RowIDx, 7).Value & ""), "-", "")
                            ibRec.Teymd = Replace(Trim(.Cells(RowIDx, 9).Value & ""), "-", "")
                            RECODES(IDX) = ibRec.Chart & ibRec.Yuhyung & ibRec.Ibymd & ibRec.Teymd
                            IDX = IDX + 1
                        End If
                    Next j
                Next i
            Else
                For RowIDx = 0 To .RowCount - 1
                    ' A cell that is not False counts as checked.
                    If Not .Cells(RowIDx, 0).Value = False Then          '체크된 경우만 배열에 추가함
                        If Trim(.Cells(RowIDx, 1).Value & "") = fChart Then
                            ReDim Preserve RECODES(IDX)
                            ibRec.Chart = Trim(.Cells(RowIDx, 1).Value & "")
                            ibRec.Yuhyung = Trim(.Cells(RowIDx, 14).Value & "")
                            ibRec.Ibymd = Replace(Trim(.Cells(RowIDx, 7).Value & ""), "-", "")
                            ibRec.Teymd = Replace(Trim(.Cells(RowIDx, 9).Value & ""), "-", "")
                            RECODES(IDX) = ibRec.Chart & ibRec.Yuhyung & ibRec.Ibymd & ibRec.Teymd
                            IDX = IDX + 1
                        End If
                    End If
                Next
            End If

            If IDX = 0 Then
                Call Msg("선택한 항목이 없습니다.", MessageBoxButtons.OK, 1, "")
                Exit Sub
            End If

        End With
        Me.Close()
    End Sub

    Private Sub txtSeek_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSeek.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call listLoad()
            spreadFocus()
        End If
    End Sub

    ''' <summary>
    ''' With no arguments, focuses the grid on its first cell so Enter can pick a row straight after
    ''' a search.
    ''' </summary>
    Private Sub spreadFocus(Optional ByVal Row As Integer = 0, Optional ByVal Col As Integer = 0)

        With sprIt
            .ActiveSheet.SetActiveCell(Row, Col)
            .Focus()
        End With

    End Sub

    ''' <summary>
    ''' Writes the active row as chart + type code + admission + discharge, with the dates' dashes
    ''' removed and no separators, then closes.
    ''' </summary>
    Private Sub SprEvent()
        Dim ibRec As itRecord

        With sprIt.ActiveSheet

            If .RowCount = 0 Then Exit Sub

            ibRec.Chart = Trim(.Cells(.ActiveRowIndex, 1).Value)
            ibRec.Yuhyung = Trim(.Cells(.ActiveRowIndex, 14).Value)
            ibRec.Ibymd = Replace(Trim(.Cells(.ActiveRowIndex, 7).Value), "-", "")
            ibRec.Teymd = Replace(Trim(.Cells(.ActiveRowIndex, 9).Value), "-", "")
            RECODE = ibRec.Chart & ibRec.Yuhyung & ibRec.Ibymd & ibRec.Teymd

        End With

        Me.Close()

    End Sub

    ''' <summary>
    ''' Writes the active row as chart/type/jinchal/room/sex/age/admission/discharge. The room has
    ''' its slashes removed, or is "NOT" when empty. Age is recomputed from the birthday column, the
    ''' same way ibReadFromDR computes it.
    ''' </summary>
    Private Sub SprEvent2()
        Dim ibRec As itRecord

        With sprIt.ActiveSheet

            If .RowCount = 0 Then Exit Sub

            ibRec.Chart = Trim(.Cells(.ActiveRowIndex, 1).Value)
            ibRec.Yuhyung = Trim(.Cells(.ActiveRowIndex, 14).Value)
            ibRec.Jinchal = Trim(.Cells(.ActiveRowIndex, 13).Value)
            If Trim(.Cells(.ActiveRowIndex, 11).Value) <> "" Then
                ibRec.bsCode = Replace(Trim(.Cells(.ActiveRowIndex, 11).Value), "/", "")
            Else
                ibRec.bsCode = "NOT"
            End If
            ibRec.Birthday = Replace(Trim(.Cells(.ActiveRowIndex, 4).Value), "-", "")
            ibRec.Age = Val(Strings.Left(AgeCalculate(Format(Date.Now, "yyyyMMdd"), ibRec.Birthday), 3))
            ibRec.Sex = .Cells(.ActiveRowIndex, 5).Value
            ibRec.Ibymd = Replace(Trim(.Cells(.ActiveRowIndex, 7).Value), "-", "")
            ibRec.Teymd = Replace(Trim(.Cells(.ActiveRowIndex, 9).Value), "-", "")
            RECODE = ibRec.Chart & "/" & ibRec.Yuhyung & "/" & ibRec.Jinchal & "/" & ibRec.bsCode & "/" & ibRec.Sex & "/" & ibRec.Age & "/" & ibRec.Ibymd & "/" & ibRec.Teymd

        End With

        Me.Close()

    End Sub

    ''' <summary>
    ''' Header double-clicks are ignored; a body double-click returns the active row in the format
    ''' chosen by forform.
    ''' </summary>
    Private Sub sprIt_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprIt.CellDoubleClick

        If e.RowHeader = True Or e.ColumnHeader = True Then
            Exit Sub
        End If

        If forform = True Then
            Call SprEvent2()
        Else
            SprEvent()
        End If

    End Sub

    ''' <summary>
    ''' Enter on the grid returns the active row and closes the form.
    ''' </summary>
    Private Sub sprIt_KeyDown(sender As Object, e As KeyEventArgs) Handles sprIt.KeyDown

        If e.KeyCode <> Keys.Enter Then Exit Sub

        If forform = True Then
            Call SprEvent2()
        Else
            SprEvent()
        End If

    End Sub

    ''' <summary>
    ''' Only RECODE is emptied; RECODES keeps whatever an earlier context-menu pick stored.
    ''' </summary>
    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        RECODE = ""
        Me.Close()
    End Sub

    ''' <summary>
    ''' When the viewport's bottom row number equals RowCount, one more continuation load runs. loc
    ''' &gt; 0 skips an empty grid.
    ''' </summary>
    Private Sub sprIt_TopChange(sender As Object, e As FarPoint.Win.Spread.TopChangeEventArgs) Handles sprIt.TopChange

        With sprIt.ActiveSheet
            Dim loc As Integer = sprIt.GetViewportBottomRow(0)
            If loc > 0 Then
                If .RowCount = loc Then
                    Call listLoad(True)
                End If
            End If

        End With

    End Sub

    Private Sub frm입퇴원조회_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call SpreadSetCursor(Me)
    End Sub

    ''' <summary>
    ''' Only in combined search: both index 0 and the "통합검색" text are required. The kind is guessed
    ''' from the shape of the text. Two digits starting with 0 mean insurance type; eight digits
    ''' that form a valid date after dashes are added, or any date string, mean admission date; more
    ''' than eight digits mean room; other numbers mean chart. Text with dashes is an admission date
    ''' only when it is 10 characters and a valid date. Text with a slash means room, and anything
    ''' else means name.
    ''' </summary>
    Private Sub txtSeek_TextChanged(sender As Object, e As EventArgs) Handles txtSeek.TextChanged
        Dim cVal As String

        If cmbChoice.SelectedIndex <> 0 Or cmbChoice.Text <> "통합검색" Then Exit Sub
        cVal = txtSeek.Text

        If cVal <> "" Then
            If IsNumeric(cVal) Then
                If Len(cVal) = 2 AndAlso Mid(cVal, 1, 1) = "0" Then
                    lblSearchGubun.Text = "보험유형" '수가에 등록되므로 
                ElseIf (Len(cVal) = 8 AndAlso IsDate(Format(Val(cVal), "0000-00-00"))) Or IsDate(cVal) Then
                    lblSearchGubun.Text = "입원일자"
                ElseIf Len(cVal) > 8 Then
                    lblSearchGubun.Text = "병실"
                Else
                    lblSearchGubun.Text = "차트번호"
                End If
            ElseIf InStr(cVal, "-") > 0 Then '날자검색 텍스트 상자 입력시
                If Len(cVal) = 10 Then
                    If IsDate(cVal) Then lblSearchGubun.Text = "입원일자"
                End If
            ElseIf InStr(cVal, "/") > 0 Then '병실검색 텍스트 상자 입력시
                lblSearchGubun.Text = "병실"
            Else
                lblSearchGubun.Text = "수진자명"
            End If

            ' SearchIdx follows the label while the combo still shows "통합검색". A dashed entry that
            ' is not a date leaves the label, and so the kind, as it was before; an empty label
            ' maps to chart (0).
            comboIndexSeek(lblSearchGubun.Text)
        End If
    End Sub

End Class
