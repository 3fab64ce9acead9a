Imports pelnodexCalculateStructure.modCalculate
Imports pelnodexControls.WebAPI
Imports pelnodexModCommon.modCommon
Imports pelnodexModComRecord.modComRecord
Imports pelnodexModComSpread.modComSpread
Imports pelnodexVarSetup
Imports System.ComponentModel.Design
Imports DevComponents.DotNetBar
Imports FarPoint.Win.Spread
Imports System.Data.OleDb
Imports ConvenientLib
Imports System.Text.RegularExpressions

''' <summary>
''' Patient lookup dialog. firstSetting fills the field combo and runs the first search. Picking a
''' row puts the chart number, insurance type code and patient name into RECODE, then closes the
''' form.
''' </summary>
Public Class frm인적사항조회
    ''' <summary>
    ''' The result read by the caller. It is the chart, type code and name joined with no separator;
    ''' for example, chart 00001234 with type 04 starts "0000123404". It is "" when the user exits
    ''' without picking.
    ''' </summary>
    Public RECODE As String
    ''' <summary>
    ''' One grid row. Yuhyung, Jongbl and Piboname come from the bhinfo subquery, and the other
    ''' fields come from the wj columns.
    ''' </summary>
    Private Structure injukRecord
        Dim Chart As String
        Dim Suname As String
        Dim Yuhyung As String
        Dim Piboname As String
        Dim Jumin As String
        Dim Birthday As String
        Dim Sex As String
        Dim Age As String
        Dim Tel As String
        Dim hpTel As String
        Dim Fymd As String
        Dim Lymd As String
        Dim Jongbl As String
        Dim Jinchal As String
        Dim XrayNO As String
        Dim Juso As String
    End Structure


    ''' <summary>
    ''' firstTrue is True only inside firstSetting. firstLoad makes the first Activated event focus
    ''' row 0 when an initial code was given. FormLoadChk stays False until firstSetting succeeds,
    ''' and until then the field combo handler does nothing.
    ''' </summary>
    Private firstTrue As Boolean  '초기화 폼인지 확인
    Private firstLoad As Boolean
    Private FormLoadChk As Boolean = False
    ''' <summary>
    ''' -1 means 통합 (combined search), 0 means chart number, and 1 to 8 follow comboIndexSeek. Each
    ''' value equals the cmbChoice index minus one.
    ''' </summary>
    Private SearchIdx As Integer
    Public Sub New()

        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        TxtSelectALL(txtSeek)

    End Sub

    Public Function firstSetting(Gubun As String, sCode As String, Optional subCode As String = "") As Boolean
        Dim rtnValue As Boolean = True

        firstTrue = True
        ComboSet()
        ' When choiceComboSetting selects the combo item, FormLoadChk is still False, so the
        ' combo's change handler does not reload the list.
        comboIndexSeek(Gubun)

        choiceComboSetting(sCode, True)

        ' injukList is called directly here, so listLoad's zero-padding of chart numbers is not
        ' applied to the initial code. A False result (no rows, with the message already shown)
        ' leaves FormLoadChk False, and firstSetting returns False.
        Dim result As Boolean = injukList(sCode, subCode)
        If result = False Then
            rtnValue = False
        Else

            firstLoad = False
            If Trim(sCode) <> "" Then
                txtSeek.Text = sCode
                firstLoad = True
            End If

            firstTrue = False
            FormLoadChk = True
        End If

        Return rtnValue

    End Function

    Private Sub ComboSet()
        Dim items = cmbChoice.Items

        items.Clear()

        ' The item order must match SearchIdx + 1, because choiceComboSetting and txtSeek_KeyPress
        ' both work from item indexes.
        items.Add("통합검색")
        items.Add("차트번호")
        items.Add("수진자명")
        items.Add("보험유형")
        items.Add("피보험자성명")
        items.Add("생년월일")
        items.Add("전화번호")
        items.Add("최초내원일")
        items.Add("최종내원일")
        items.Add("주민번호")


    End Sub

    Private Sub comboIndexSeek(Gubun As String)
        ' This is also fed the guessed field name from the 통합검색 label. Any text it does not know
        ' falls back to chart number (0).
        Select Case Trim(Gubun)
            Case "통합", "통합검색"
                SearchIdx = -1
            Case "차트", "차트번호" : SearchIdx = 0
            Case "수진자명" : SearchIdx = 1
            Case "보험유형", "유형" : SearchIdx = 2
            Case "피보명", "피보험자성명" : SearchIdx = 3
            Case "생년월일" : SearchIdx = 4
            Case "전화번호" : SearchIdx = 5
            Case "최초내원일" : SearchIdx = 6
            Case "최종내원일" : SearchIdx = 7
            Case "주민번호" : SearchIdx = 8
            Case Else : SearchIdx = 0
        End Select
    End Sub

    Private Sub choiceComboSetting(Optional sCode As String = "", Optional focusOn As Boolean = False)

        If focusOn Then
            ' SearchIdx -1 (통합) selects item 0, 통합검색.
            cmbChoice.SelectedIndex = SearchIdx + 1
            txtSeek.Focus()
        End If
        txtSeek.Text = sCode

    End Sub

    ''' <summary>
    ''' Builds one query for SearchIdx, runs it, and writes the rows into the grid. A fresh search
    ''' clears the grid first. A nextSeek call appends the next page of up to 500 rows, continuing
    ''' from the last row's sort key, its chart number (sm), name (sn) and phone (st). It returns
    ''' False when no rows come back.
    ''' </summary>
    Private Function injukList(sCode As String, Optional subCode As String = "", Optional nextSeek As Boolean = False) As Boolean
        Dim ds As DataTable = Nothing
        Dim ijRec As injukRecord
        Dim sm As String = "", sql As String
        Dim sn As String = "", st As String = ""

        With sprWj.ActiveSheet
            If nextSeek Then
                ' With an empty grid GetLastNonEmptyRow gives -1, so sm, sn and st stay "".
                If .GetLastNonEmptyRow(NonEmptyItemFlag.Data) > -1 Then
                    sm = Trim(.Cells(.GetLastNonEmptyRow(NonEmptyItemFlag.Data), 0).Value)
                    sn = Trim(.Cells(.GetLastNonEmptyRow(NonEmptyItemFlag.Data), .Columns("수진자명").Index).Value)
                    st = Trim(.Cells(.GetLastNonEmptyRow(NonEmptyItemFlag.Data), .Columns("전화번호").Index).Value)
                End If
            Else
                .RowCount = 0
            End If
        End With

        sCode = SqlStr(sCode, 0)
        sm = SqlStr(sm, 0)
        sn = SqlStr(sn, 0)
        st = SqlStr(st, 0)
        ' bhinfo is the newest bh row for the chart by bh_chymd, in the form
        ' "yuhyung|jongbl|piboname", with NULL jongbl or piboname turned into ''. If bh_yuhyung is
        ' NULL, MySQL's CONCAT yields NULL, and ijReadFromDR then fills none of the three fields.
        sql = " SELECT *, " _
            & "(SELECT CONCAT(bh_yuhyung, '|', IFNULL(bh_jongbl, ''), '|', IFNULL(bh_piboname, '')) " _
            & "FROM cs2002.bh WHERE bh_chart = wj_chart AND bh_chart = wj_chart ORDER BY bh_chymd DESC LIMIT 1) bhinfo " _
            & " FROM wj  "

        ' 1=1 lets every case below add its conditions with AND.
        sql += " WHERE 1=1 "

        Select Case SearchIdx

            Case 1
                If Trim(sCode) <> "" Then
                    If nextSeek Then
                        ' On a next page, sCode is the last row's name and sm its chart. For
                        ' example, after the name A with chart 00000120, the query takes names
                        ' above A, or A with a chart above 00000120, which matches the ORDER BY.
                        sql += " AND (wj_suname > '" & sCode & "' OR (wj_suname = '" & sCode & "' AND wj_chart > '" & sm & "')) "
                    Else
                        sql += " AND wj_chart <> '' "
                        sql += " AND wj_suname LIKE '" & sCode & "%' "
                    End If

                End If

                ' GROUP BY wj_auto leaves one row per wj record, and LIMIT 500 sets the page size
                ' that sprWj_TopChange pages through.
                sql += " GROUP BY wj_auto "
                sql += " ORDER BY wj_suname ASC, wj_chart ASC "
                sql += " LIMIT 500 "


            Case 2
                ' Typed words are mapped to two-digit type codes. Anything else, such as "04", is
                ' kept as typed and compared with the first two characters of bhinfo.
                Select Case sCode
                    Case "보험" : sCode = "04"
                    Case "의료급여", "의급", "급여" : sCode = "05"
                    Case "일반" : sCode = "06"
                    Case "자보" : sCode = "07"
                    Case "산재" : sCode = "08"
                    Case "보험100%" : sCode = "09"
                    Case Else

                End Select


                If nextSeek Then
                    sql += " AND (wj_suname > '" & sn & "' OR (wj_suname = '" & sn & "' AND wj_chart > '" & sm & "')) "
                Else
                    sql += " AND wj_chart <> '' "
                End If
                sql += " GROUP BY wj_auto "

                If Trim(sCode) <> "" Then
                    ' bhinfo is a select-list alias, so it is filtered in HAVING after grouping
                    ' rather than in WHERE.
                    sql += " HAVING LEFT(bhinfo, 2) = '" & sCode & "' "

                End If

                sql += " ORDER BY LEFT(bhinfo, 2), wj_suname ASC, wj_chart ASC "
                sql += " LIMIT 500 "


            Case 3
                If Trim(sCode) <> "" Then
                    If nextSeek Then

                        sql += " GROUP BY wj_auto "
                        ' SUBSTRING_INDEX with -1 takes the text after the last '|', which is the
                        ' insured person's name.
                        sql += " HAVING (SUBSTRING_INDEX(bhinfo, '|', -1) > '" & sCode & "' OR (SUBSTRING_INDEX(bhinfo, '|', -1) = '" & sCode & "' AND (wj_suname > '" & sn & "' OR (wj_suname = '" & sn & "' AND wj_chart > '" & sm & "')))) "

                    Else
                        sql += " AND wj_chart <> '' "

                        sql += " GROUP BY wj_auto "
                        sql += " HAVING SUBSTRING_INDEX(bhinfo, '|', -1) LIKE '" & sCode & "%' "

                    End If

                End If

                sql += " ORDER BY SUBSTRING_INDEX(bhinfo, '|', -1) ASC, wj_suname ASC, wj_chart ASC "
                sql += " LIMIT 500 "


            Case 4
                If Trim(sCode) <> "" Then
                    If nextSeek Then
                        ' Dashes are removed because listLoad passes the grid's "yyyy-mm-dd" text.
                        ' For example, 1980-05-01 is compared as 19800501.
                        sql += " AND (wj_birthday > '" & Replace(sCode, "-", "") & "' OR (wj_birthday = '" & Replace(sCode, "-", "") & "' AND (wj_suname > '" & sn & "' OR (wj_suname = '" & sn & "' AND wj_chart > '" & sm & "')))) "
                    Else
                        sql += " AND wj_chart <> '' "
                        sql += " AND wj_birthday LIKE '" & Replace(sCode, "-", "") & "%' "
                    End If

                End If

                sql += " GROUP BY wj_auto "
                sql += " ORDER BY wj_birthday ASC, wj_suname ASC, wj_chart ASC "
                sql += " LIMIT 500 "

            Case 5
                ' Dots, dashes and slashes are removed from both the input and the stored numbers,
                ' and INSTR matches anywhere in either phone field. For example, "010-1234"
                ' becomes 0101234 and finds 010-1234-5678.
                sCode = sCode?.Replace(".", "").Replace("-", "").Replace("/", "")
                Dim sqlTel As String = "REPLACE(REPLACE(REPLACE(wj_tel, '.', ''), '-', ''), '/', '')"
                Dim sqlHPTel As String = Replace(sqlTel, "wj_tel", "wj_hptel")
                If nextSeek Then
                    ' The next-page key uses the raw wj_tel of the last row, matching the ORDER BY
                    ' on wj_tel.
                    sql += " AND (wj_tel > '" & st & "' OR (wj_tel = '" & st & "' AND (wj_suname > '" & sn & "' OR (wj_suname = '" & sn & "' AND wj_chart > '" & sm & "')))) "
                ElseIf Trim(sCode) <> "" Then
                    sql += $" AND (INSTR({sqlTel}, '{sCode}') > 0 or INSTR({sqlHPTel}, '" & sCode & "') > 0) "
                End If

                sql += " GROUP BY wj_auto "
                sql += " ORDER BY wj_tel ASC, wj_suname ASC, wj_chart ASC "
                sql += " LIMIT 500 "

            Case 6
                If Trim(sCode) <> "" Then
                    If nextSeek Then
                        sql += " AND (wj_fymd > '" & sCode & "' OR (wj_fymd = '" & sCode & "' AND (wj_suname > '" & sn & "' OR (wj_suname = '" & sn & "' AND wj_chart > '" & sm & "')))) "
                    Else
                        sql += " AND wj_chart <> '' "
                        sql += " AND wj_fymd LIKE '" & sCode & "%' "
                    End If


                End If

                sql += " GROUP BY wj_auto "
                sql += " ORDER BY wj_fymd ASC, wj_suname ASC, wj_chart ASC "
                sql += " LIMIT 500 "

            Case 7
                If Trim(sCode) <> "" Then
                    If nextSeek Then
                        ' Last visit is sorted newest first, so the next page continues with dates
                        ' below the last row's date.
                        sql += " AND (wj_lymd < '" & sCode & "' OR (wj_lymd = '" & sCode & "' AND (wj_suname > '" & sn & "' OR (wj_suname = '" & sn & "' AND wj_chart > '" & sm & "')))) "
                    Else
                        sql += " AND wj_chart <> '' "
                        sql += " AND wj_lymd LIKE '" & sCode & "%' "
                    End If

                End If

                sql += " GROUP BY wj_auto "
                sql += " ORDER BY wj_lymd DESC, wj_suname ASC, wj_chart ASC "
                sql += " LIMIT 500 "


            Case 8

                If Trim(sCode) <> "" Then
                    ' Encryptsql's result is placed unquoted into an equality test, so a resident
                    ' number matches only as a whole value. This case has no next-page key.
                    sql += " AND wj_jumin = " & Encryptsql(sCode) & " "

                End If

                sql += " GROUP BY wj_auto "
                sql += " ORDER BY wj_birthday ASC, wj_suname ASC "
                sql += " LIMIT 500 "

            ' This case covers both chart number (0) and 통합 (-1). A fresh search starts at the
            ' typed chart, and a next page continues after the last chart shown.
            Case Else
                If Trim(sCode) <> "" Then
                    If nextSeek Then
                        sql += " AND wj_chart > '" & sCode & "' "

                    Else
                        sql += " AND wj_chart >= '" & sCode & "' "

                    End If

                End If

                sql += " GROUP BY wj_auto "
                sql += " ORDER BY wj_chart ASC "
                sql += " LIMIT 500 "

        End Select

        ds = pelnodexModCommon.modCommon.My_SELECT(myCon, sql, WSREC.DBDir)

        With ds
            If .Rows.Count = 0 Then
                ' The "no data" message is shown only for a fresh search. An empty next page just
                ' returns False.
                If nextSeek = False Then Msg("자료가 없습니다.!!", MessageBoxButtons.OK, 1, "")
                Return False
            End If
        End With

        Dim rp As Integer, dR As DataRow
        rp = 0

        With sprWj.Sheets(0)
            ' A fresh search cleared the grid above, so rp starts at 0. A next page starts writing
            ' after the last filled row.
            rp = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
            .RowCount = ds.Rows.Count + rp
            For Each dR In ds.Rows
                ijRec = ijReadFromDR(dR)
                .Cells(rp, 0).Value = ijRec.Chart
                ' The cell shows the name of the type code, and the Tag keeps the raw code that
                ' SprEvent puts into RECODE.
                .Cells(rp, .Columns("유형").Index).Value = CodeMyungSeek("유형", ijRec.Yuhyung, False, "", False)
                .Cells(rp, .Columns("유형").Index).Tag = ijRec.Yuhyung
                .Cells(rp, .Columns("수진자명").Index).Value = ijRec.Suname
                .Cells(rp, .Columns("피보성명").Index).Value = ijRec.Piboname
                ' Val and the format turn "19800501" into "1980-05-01". A blank value gives
                ' "0000-00-00".
                .Cells(rp, .Columns("생년월일").Index).Value = Format$(Val(ijRec.Birthday), "0000-00-00")
                .Cells(rp, .Columns("성").Index).Value = ijRec.Sex
                .Cells(rp, .Columns("나이").Index).Value = ijRec.Age
                .Cells(rp, .Columns("전화번호").Index).Value = ijRec.Tel
                .Cells(rp, .Columns("휴대폰번호").Index).Value = ijRec.hpTel

                .Cells(rp, .Columns("최초내원일").Index).Value = Format$(Val(ijRec.Fymd), "0000-00-00")
                Dim lymd As String = Format$(Val(ijRec.Lymd), "0000-00-00")

                ' A blank or invalid last-visit date, such as "0000-00-00", is shown as an empty
                ' cell.
                .Cells(rp, .Columns("최종내원일").Index).Value = IIf(IsDate(lymd), lymd, "")
                .Cells(rp, .Columns("종별").Index).Value = ijRec.Jongbl
                .Cells(rp, .Columns("진").Index).Value = ijRec.Jinchal
                .Cells(rp, .Columns("기타").Index).Value = ijRec.XrayNO
                .Cells(rp, .Columns("주소").Index).Value = ijRec.Juso
                rp += 1
            Next
        End With

        Return True
    End Function
    Private Function ijReadFromDR(dR As DataRow) As injukRecord
        Dim xRec As injukRecord

        xRec.Chart = Trim(dR("wj_chart") & "")
        xRec.Suname = Trim(dR("wj_suname") & "")
        xRec.Birthday = Trim(dR("wj_birthday") & "")
        xRec.Sex = Trim(dR("wj_sex") & "")
        ' Keeps the numeric value of the first three characters of AgeCalculate's result for today
        ' and the birthday.
        xRec.Age = Val(Strings.Left(AgeCalculate(Format$(Date.Now, "yyyyMMdd"), xRec.Birthday), 3))

        xRec.Tel = Trim(dR("wj_tel") & "")
        xRec.hpTel = Trim(dR("wj_hptel") & "")

        xRec.Lymd = Trim(dR("wj_lymd") & "")
        xRec.Fymd = Trim(dR("wj_fymd") & "")
        xRec.Jinchal = Trim(dR("wj_jinchal") & "")
        xRec.Juso = Trim(dR("wj_juso") & "")

        Dim salz() As String = Split(Trim(dR("bhinfo") & ""), "|")
        ' Only exactly three parts fill the fields. An empty bhinfo, or a name containing '|',
        ' leaves all three unset, and their cells empty.
        If salz.Length = 3 Then
            xRec.Yuhyung = salz(0)
            xRec.Jongbl = salz(1)
            xRec.Piboname = salz(2)
        End If

        Return xRec
    End Function

    Private Sub cmbChoice_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbChoice.SelectedIndexChanged
        Dim sCode As String = ""
        If FormLoadChk = True Then
            lblSearchGubun.Text = ""

            ' The field is remapped from the item's text. Then, outside firstSetting, the search
            ' text is cleared and the list reloads in the new order with no filter.
            comboIndexSeek(cmbChoice.SelectedItem.ToString)
            choiceComboSetting(sCode, False)

            If firstTrue = True Then
            Else
                txtSeek.Text = ""
                Call listLoad()
                txtSeek.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs injukList with controls disabled and clears txtSeek afterwards, also after a next-page
    ''' load. For a next page, the value in the last row's sort column becomes sCode.
    ''' </summary>
    Private Function listLoad(Optional subCode As String = "", Optional nextSeek As Boolean = False) As Boolean
        Dim result As Boolean
        Dim sCode As String = Trim(txtSeek.Text)
        If SearchIdx = 0 Then
            ' Chart numbers are padded to eight digits, so "123" becomes 00000123. A blank entry
            ' becomes 00000000, which lists from the first chart.
            sCode = Format$(Val(sCode), "00000000")
        End If

        If nextSeek Then
            Dim clmIdx As Integer
            Select Case SearchIdx
                Case 1 : clmIdx = sprWj.Sheets(0).Columns("수진자명").Index
                Case 2 : clmIdx = sprWj.Sheets(0).Columns("유형").Index
                Case 3 : clmIdx = sprWj.Sheets(0).Columns("피보성명").Index
                Case 4 : clmIdx = sprWj.Sheets(0).Columns("생년월일").Index
                Case 5 : clmIdx = sprWj.Sheets(0).Columns("전화번호").Index
                Case 6 : clmIdx = sprWj.Sheets(0).Columns("최초내원일").Index
                Case 7 : clmIdx = sprWj.Sheets(0).Columns("최종내원일").Index
                Case Else : clmIdx = sprWj.Sheets(0).Columns("차트번호").Index
            End Select

            With sprWj.ActiveSheet
                ' Dashes are removed so that grid dates such as 1980-05-01 compare against the
                ' stored 19800501.
                sCode = Replace(.Cells(.GetLastNonEmptyRow(NonEmptyItemFlag.Data), clmIdx).Value, "-", "")
            End With

        End If

        cmbChoice.Enabled = False
        txtSeek.Enabled = False
        sprWj.Enabled = False

        result = injukList(sCode, subCode, nextSeek)

        sprWj.Enabled = True
        cmbChoice.Enabled = True
        txtSeek.Enabled = True
        txtSeek.Text = ""

        Return result

    End Function


    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        RECODE = ""
        Me.Close()
    End Sub

    Private Sub frm인적사항조회New_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Set only when firstSetting received a code. The first activation after the initial
        ' search puts the cursor on row 0.
        If firstLoad Then
            With sprWj
                .ActiveSheet.SetActiveCell(0, 0)
                .Focus()
            End With
            firstLoad = False
        End If
    End Sub

    Private Sub frm인적사항조회New_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub


    Private Sub frm인적사항조회_Load(sender As Object, e As EventArgs) Handles Me.Load
        Call SpreadSetCursor(Me)
    End Sub

    Private Sub frm인적사항조회New_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        txtSeek.Focus()
    End Sub

    Private Sub txtSeek_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSeek.KeyDown

        Select Case e.KeyCode
            Case Keys.Enter
                Call listLoad()
                Call spreadFocus()
        End Select

    End Sub

    Private Sub txtSeek_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSeek.KeyPress
        ' Combo index 1 (차트번호) and indexes 5 to 8 (생년월일 through 최종내원일) pass each key to CheckNum.
        ' 통합, name, type, insured name and 주민번호 take any key.
        Select Case cmbChoice.SelectedIndex
            Case 1, 5 To 8
                CheckNum(e)
        End Select

    End Sub

    Private Sub spreadFocus(Optional Row As Integer = 0, Optional Col As Integer = 0)

        With sprWj
            .ActiveSheet.SetActiveCell(Row, Col)
            .Focus()
        End With
    End Sub

    Private Sub sprWj_CellClick(sender As Object, e As CellClickEventArgs) Handles sprWj.CellClick
        Dim setFocus As Boolean = True
        SpreadSort(sender, e)
        ' Right-clicking a header picks the search field for that column; both phone columns (7
        ' and 8) map to phone. Selecting the combo item runs cmbChoice_SelectedIndexChanged, which
        ' reloads the list in that order when the index actually changes.
        If e.Button = MouseButtons.Right And e.ColumnHeader = True Then
            Select Case e.Column
                Case 0 : SearchIdx = 0
                Case 1 : SearchIdx = 2
                Case 2 : SearchIdx = 1
                Case 3 : SearchIdx = 3
                Case 4 : SearchIdx = 4
                Case 7, 8 : SearchIdx = 5
                Case 9 : SearchIdx = 6
                Case 10 : SearchIdx = 7
                Case Else : setFocus = False
            End Select
            If setFocus Then
                choiceComboSetting(, True)

                txtSeek.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Assumes column 1 is 유형, with the type code in its Tag, and column 2 is 수진자명. A row with a
    ''' blank chart closes nothing and leaves RECODE unchanged.
    ''' </summary>
    Private Sub SprEvent()
        Dim ijRec As injukRecord

        With sprWj.ActiveSheet
            If .RowCount = 0 Then Exit Sub

            ijRec.Chart = Trim(.Cells(.ActiveRowIndex, 0).Value)

            If ijRec.Chart = "" Then Exit Sub

            ijRec.Yuhyung = Trim(.Cells(.ActiveRowIndex, 1).Tag)
            ijRec.Suname = Trim(.Cells(.ActiveRowIndex, 2).Value)

        End With

        RECODE = ijRec.Chart & ijRec.Yuhyung & ijRec.Suname
        Me.Close()

    End Sub

    Private Sub sprWj_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprWj.CellDoubleClick
        If e.ColumnHeader Then Exit Sub
        Call SprEvent()
    End Sub

    Private Sub sprWj_KeyDown1(sender As Object, e As KeyEventArgs) Handles sprWj.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call SprEvent()
        End If
    End Sub

    Private Sub sprWj_TopChange(sender As Object, e As TopChangeEventArgs) Handles sprWj.TopChange
        Dim bottomRow As Integer

        With sprWj.ActiveSheet
            bottomRow = sprWj.GetViewportBottomRow(0)
            If bottomRow <> -1 Then

                ' A next page is requested only when GetViewportBottomRow(0) returns exactly
                ' RowCount. listLoad then uses the last row as the continuation key.
                If .RowCount = bottomRow Then
                    Call listLoad(, True)
                    sprWj.Focus()
                End If
            End If
        End With


    End Sub

    Private Sub txtSeek_TextChanged(sender As Object, e As EventArgs) Handles txtSeek.TextChanged
        ' In 통합검색 mode this guesses the field from the typed text and sets SearchIdx. For example,
        ' "1980-05-01" and "19800501" give 생년월일, "010-1234" and "01012345678" give 전화번호, "04"
        ' gives 보험유형, "123" gives 차트번호, and non-numeric text gives 수진자명.
        If cmbChoice.SelectedIndex = 0 And cmbChoice.Text = "통합검색" Then
            Dim sCode As String = txtSeek.Text
            If sCode = "" Then Exit Sub
            If InStr(sCode, "-") > 0 Then
                If Len(sCode) = 10 AndAlso IsDate(sCode) Then
                    lblSearchGubun.Text = "생년월일"
                Else
                    lblSearchGubun.Text = "전화번호"
                End If
            Else
                If IsNumeric(sCode) Then
                    If Len(sCode) = 2 AndAlso Mid$(sCode, 1, 1) = "0" Then
                        lblSearchGubun.Text = "보험유형"
                    Else
                        If (Len(sCode) = 8 AndAlso IsDate(Format$(Val(sCode), "0000-00-00"))) Or IsDate(sCode) Then
                            lblSearchGubun.Text = "생년월일"
                        ElseIf Len(sCode) > 8 Then
                            lblSearchGubun.Text = "전화번호"
                        Else
                            lblSearchGubun.Text = "차트번호"
                        End If
                    End If
                Else
                    lblSearchGubun.Text = "수진자명"
                End If
            End If
            Call comboIndexSeek(lblSearchGubun.Text)
        End If

    End Sub
End Class
