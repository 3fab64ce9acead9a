' Shows, for one ward and room on a reference date, every bed with the patient admitted to it, and
' lets the user pick an empty bed. A caller runs IbByungsilList, which gets the bed count from
' bsCountSeek and then fills one grid row per bed through ibwonSeek. Double-clicking a row or
' pressing Enter sends the row to sprEvent. For an unoccupied bed, sprEvent stores the bed number
' in RECODE and closes the form, so the caller reads RECODE after the form closes.
Imports pelnodexModCommon.modCommon
Imports pelnodexModComSpread.modComSpread
Imports DevComponents.DotNetBar
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient
Public Class frm병실입원환자조회
    ''' <summary>
    ''' Holds the two-digit bed number from column 0 of the chosen row; it stays unset if the form
    ''' is closed without a valid choice.
    ''' </summary>
    Public RECODE As String

    Private Sub frmItSearch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SpreadSetCursor(Me)
    End Sub
    Public Function IbByungsilList(sDong As String, sSil As String, Optional Ymd As String = "") As Boolean
        Dim sCode = ""
        Dim Chart = ""
        Dim Suname = ""
        Dim Sex = ""
        Dim Age = ""
        Dim Ibymd = ""
        Dim Teymd = ""

        '// 기준일자 구하기...
        If Trim(Ymd) = "" Then Ymd = Format(Date.Now, "yyyyMMdd")

        '// 병상수 Get
        Dim iBsCount = bsCountSeek(sDong, sSil, Ymd)
        ' When no bed record covers the date, the method returns False before any text box or grid
        ' is changed.
        If iBsCount = 0 Then Return False

        ' The date is kept as yyyyMMdd text and is shown with dashes by formatting it as a number.
        txtYmd.Text = Format(Val(Ymd), "0000-00-00")
        txtBsCode.Text = sDong & "병동 " & sSil & "호실    병상수 :" & iBsCount & "개"

        With sprBs.ActiveSheet
            .RowCount = iBsCount
            Dim i As Long

            For i = 1 To iBsCount
                .Cells(i - 1, 0).Value = Format(Val(i), "00")
                ' Builds the bed code as the ward padded to 3 digits, the room to 4 and the bed to
                ' 2; for example ward "3", room "12", bed 5 gives "003001205".
                sCode = Format(Val(sDong), "000") & Format(Val(sSil), "0000") & Format(i, "00")
                If ibwonSeek(sCode, Ymd, Chart, Suname, Sex, Age, Ibymd, Teymd) = True Then
                    .Cells(i - 1, 1).Value = Chart
                    .Cells(i - 1, 2).Value = Suname
                    .Cells(i - 1, 3).Value = Sex
                    .Cells(i - 1, 4).Value = Age
                    .Cells(i - 1, 5).Value = Format(Val(Ibymd), "0000-00-00")
                    ' An empty discharge date is left blank, because Format(Val(""), "0000-00-00")
                    ' would give "0000-00-00".
                    If Trim(Teymd) = "" Then
                        .Cells(i - 1, 6).Value = ""
                    Else
                        .Cells(i - 1, 6).Value = Format(Val(Teymd), "0000-00-00")
                    End If
                End If
            Next
        End With

        Return True
    End Function

    ''' <summary>
    ''' Takes the newest bs row whose start and end dates enclose Ymd and returns its bs_bed value
    ''' as an Integer, or 0 when no row matches.
    ''' </summary>
    Public Function bsCountSeek(sDong As String, sSil As String, Ymd As String) As Integer
        Dim DtTemp As DataTable = Nothing
        Dim SQL As String = " SELECT * FROM bs "
        SQL = SQL & " WHERE bs_dong = '" & MySqlHelper.EscapeString(sDong & "") & "' "
        SQL = SQL & " AND bs_sil = '" & MySqlHelper.EscapeString(sSil & "") & "' "
        ' The dates are compared as yyyyMMdd strings, which sort the same way as the dates.
        SQL = SQL & " AND bs_symd <= '" & MySqlHelper.EscapeString(Ymd & "") & "' "
        SQL = SQL & " AND bs_eymd >= '" & MySqlHelper.EscapeString(Ymd & "") & "' "
        SQL = SQL & " ORDER BY bs_symd DESC LIMIT 1 "

        DtTemp = My_SELECT(myCon, SQL, WSREC.DBDir)
        If DtTemp.Rows.Count = 0 Then
            DtTemp = Nothing
            bsCountSeek = 0
            Exit Function
        End If
        For Each DataRow As DataRow In DtTemp.Rows
            bsCountSeek = Val(Trim(DataRow.Item("bs_bed") & ""))
        Next
        DtTemp = Nothing
    End Function

    ''' <summary>
    ''' Finds a patient admitted on or before Ymd who has no discharge date or was discharged after
    ''' Ymd. If several rows match, the last one overwrites the ByRef outputs. If none match, every
    ''' output is cleared and the function returns False.
    ''' </summary>
    Private Function ibwonSeek(bsCode As String, Ymd As String, ByRef Chart As String, ByRef Suname As String, ByRef Sex As String, ByRef Age As String, ByRef Ibymd As String, ByRef Teymd As String) As Boolean
        Dim Jumin = ""
        Dim DtTemp As DataTable = Nothing
        Dim SQL As String

        SQL = " SELECT it_chart, it_suname, " & Decryptsql("it_jumin", "it_jumin") & ", it_ibymd, it_teymd FROM it "
        SQL = SQL & " WHERE it_bscode = '" & MySqlHelper.EscapeString(bsCode & "") & "' "
        SQL = SQL & " AND it_ibymd <= '" & MySqlHelper.EscapeString(Ymd & "") & "' "
        SQL = SQL & " AND ( it_teymd = '' OR ( it_teymd <> '' AND it_teymd > '" & MySqlHelper.EscapeString(Ymd & "") & "' ) ) "

        DtTemp = My_SELECT(myCon, SQL, WSREC.DBDir)
        If DtTemp.Rows.Count = 0 Then
            DtTemp = Nothing
            Chart = ""
            Suname = ""
            Sex = ""
            Age = ""
            Ibymd = ""
            Teymd = ""
            Return False
        End If


        For Each DataRow As DataRow In DtTemp.Rows
            Chart = Trim(DataRow.Item("it_chart") & "")
            Suname = Trim(DataRow.Item("it_suname") & "")

            Ibymd = Trim(DataRow.Item("it_ibymd") & "")
            Teymd = Trim(DataRow.Item("it_teymd") & "")

            '// 주민번호 복호화
            Select Case WSREC.DBEtc
                Case "3"
                    Jumin = DataRow.Item("it_jumin") & ""
                Case "4"
                    Jumin = DecryptValue(Trim(DataRow.Item("it_jumin") & ""), "")
            End Select

            ' The 7th character of the resident number decides the sex: odd digits give M, even
            ' digits or 0 give F, and anything else leaves it blank.
            Select Case Mid(Jumin, 7, 1)
                Case "1", "3", "5", "7", "9"
                    Sex = "M"
                Case "2", "4", "6", "8", "0"
                    Sex = "F"
                Case Else
                    Sex = ""
            End Select
            ' Age is the first three characters of NaiGaesan's result for Ymd and the number,
            ' passed through Val.
            Age = Val(Strings.Left(NaiGaesan(Ymd, Jumin), 3))
        Next
        DtTemp = Nothing
        Return True
    End Function

    Private Sub sprEvent()
        Dim strCode As String
        Dim strSuname As String

        With sprBs.ActiveSheet
            If .RowCount = 0 Then Exit Sub

            strCode = Trim(.Cells(.ActiveRowIndex, 0).Value)
            If strCode = "" Then Exit Sub

            strSuname = Trim(.Cells(.ActiveRowIndex, 1).Value)
        End With

        ' Column 1 holds the chart number only when a patient was found, so a filled cell means
        ' the bed is occupied and cannot be picked.
        If Trim(strSuname) <> "" Then
            MessageBoxEx.Show("이미 등록된 병상입니다. 다른 병상으로 등록해주세요.!!!", "예 시 의 료 (주)", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If Trim(strCode) = "" Then
            MessageBoxEx.Show("다시 선택하세요.!!!", "예 시 의 료 (주)", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        RECODE = strCode
        Me.Close()
    End Sub

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub sprBs_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprBs.CellDoubleClick
        ' A double-click on a column header is ignored, so it cannot select a row.
        If e.ColumnHeader Then Exit Sub
        sprEvent()
    End Sub

    Private Sub sprBs_KeyDown(sender As Object, e As KeyEventArgs) Handles sprBs.KeyDown
        If e.KeyCode = Keys.Enter Then
            sprEvent()
        End If
    End Sub

    Private Sub sprBs_CellClick(sender As Object, e As CellClickEventArgs) Handles sprBs.CellClick
        ' A single click is handed to SprSort; only a double-click or Enter selects a bed.
        SprSort(sender, e)
    End Sub

End Class
