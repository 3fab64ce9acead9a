' Lets the user pick codes in three steps. The option buttons choose a category letter (C, D or
' E), and ListLoad fills spr_List with one row per yh_code of that category from hyh. Clicking a
' row loads that code's detail rows into spr_SK, ordered by yh_seq. Double-clicking a detail row
' appends it to spr_Code unless the same code, ignoring case, is already there. btn_Add joins the
' collected codes into skCodes, sets skAdded and closes, so the caller reads those two fields
' after the form closes. Environment_Setting performs the first load.
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient
Imports pelnodexModCommon.modCommon
Imports pelnodexModComSpread.modComSpread

Public Class frmSkAdd
#Region "TypeDefine 및 변수 선언"

    ''' <summary>
    ''' Set True only by btn_Add_Click; closing through btn_exit leaves it unchanged.
    ''' </summary>
    Public skAdded As Boolean
    ''' <summary>
    ''' Upper-cased codes joined with "/", e.g. rows "ab1" and "CD2" give "AB1/CD2"; blank codes are
    ''' skipped.
    ''' </summary>
    Public skCodes As String


#End Region



#Region "Form 이벤트 TypeDefine"


#End Region

#Region "Environment Setting"


    Public Sub Environment_Setting()

        SpreadSetCursor(Me)

        ListLoad()

    End Sub

    Private Sub ListLoad()
        ' If no option is checked, Gubun stays empty and the query matches yh_gubun = ''.
        Dim Gubun As String = ""

        spr_List.Enabled = False
        If opt_Gubun0.Checked = True Then
            Gubun = "C"
        ElseIf opt_Gubun1.Checked = True Then
            Gubun = "D"
        ElseIf opt_Gubun2.Checked = True Then
            Gubun = "E"

        End If

        '처방 정보 로드
        hyhList(Gubun)
        spr_List.Enabled = True
    End Sub

    Private Function SqlText(value As String) As String
        ' Appending "" turns Nothing into an empty string before escaping; callers wrap the result
        ' in single quotes.
        Return MySqlHelper.EscapeString(value & "")
    End Function

    Private Sub hyhList(Gubun As String)
        Dim YhCode As String = ""

        Dim YhKorName As String = ""

        Dim DT As DataTable = New DataTable

        Dim SQL As String = ""

        ' Clearing first means an empty result shows an empty list rather than the previous
        ' category's rows.
        spr_List_Sheet1.RowCount = 0

        SQL = ""
        SQL = SQL & vbLf & "SELECT yh_code, yh_kormyung "
        SQL = SQL & vbLf & "FROM hyh "
        SQL = SQL & vbLf & "WHERE yh_gubun = '" & SqlText(Gubun) & "' "
        ' Several detail rows share one yh_code; grouping collapses them to a single list row.
        SQL = SQL & vbLf & "GROUP BY yh_code "
        SQL = SQL & vbLf & "ORDER BY yh_code ASC "

        DT = My_SELECT(myCon, SQL, WSREC.DBDir)

        If DT.Rows.Count > 0 Then
            'DT의 Row 개수로 spread Row Count 조정, column에 DB 컬럼값 대입
            spr_List_Sheet1.RowCount = DT.Rows.Count

            For i = 0 To DT.Rows.Count - 1
                YhCode = Trim(DT.Rows(i).Item("yh_code") & "")
                YhKorName = Trim(DT.Rows(i).Item("yh_korMyung") & "")

                spr_List_Sheet1.Cells(i, 0).Value = YhKorName
                spr_List_Sheet1.Cells(i, 1).Value = YhCode
                ' Column 2 keeps the category the row was loaded with, so a later click queries
                ' details under that same gubun.
                spr_List_Sheet1.Cells(i, 2).Value = Gubun


            Next
        End If

        DT = Nothing

    End Sub

    Private Sub spr_List_CellClick(sender As Object, e As CellClickEventArgs) Handles spr_List.CellClick

        ' Ignores clicks when the list is empty or the row has no code.
        If spr_List_Sheet1.RowCount = 0 OrElse spr_List_Sheet1.Cells(e.Row, 1).Value = "" Then Exit Sub

        Dim yhCode As String = spr_List_Sheet1.Cells(e.Row, 1).Value
        Dim Gubun As String = spr_List_Sheet1.Cells(e.Row, 2).Value

        hyhLoad(Gubun, yhCode)
    End Sub

    Private Sub hyhLoad(Gubun As String, yhCode As String)

        Dim HCode As String = ""

        Dim HMyung As String = ""

        Dim DT As DataTable = New DataTable

        Dim SQL As String

        ' Cleared first, so a code with no detail rows leaves this sheet empty.
        spr_SK_Sheet1.RowCount = 0

        SQL = ""
        SQL = SQL & vbLf & "SELECT yh_hcode,  yh_hmyung"
        SQL = SQL & vbLf & "FROM hyh "
        SQL = SQL & vbLf & "WHERE yh_gubun = '" & SqlText(Gubun) & "' "
        SQL = SQL & vbLf & "  AND yh_code = '" & SqlText(yhCode) & "' "
        SQL = SQL & vbLf & "ORDER BY yh_seq ASC "

        DT = My_SELECT(myCon, SQL, WSREC.DBDir)

        If DT.Rows.Count > 0 Then
            'DT의 Row 개수로 spread Row Count 조정, column에 DB 컬럼값 대입
            spr_SK_Sheet1.RowCount = DT.Rows.Count

            For i = 0 To DT.Rows.Count - 1
                HCode = Trim(DT.Rows(i).Item("yh_hcode") & "")
                HMyung = Trim(DT.Rows(i).Item("yh_hmyung") & "")

                spr_SK_Sheet1.Cells(i, 0).Value = HCode
                spr_SK_Sheet1.Cells(i, 1).Value = HMyung
            Next
        End If

        DT = Nothing

    End Sub

    Private Sub spr_SK_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles spr_SK.CellDoubleClick
        If e.ColumnHeader Then Exit Sub
        ' Works on ActiveRowIndex rather than e.Row, and requires a name in column 1.
        If spr_SK_Sheet1.RowCount < 1 OrElse spr_SK_Sheet1.Cells(spr_SK_Sheet1.ActiveRowIndex, 1).Value = "" Then Exit Sub


        Dim skCode As String = spr_SK_Sheet1.Cells(spr_SK_Sheet1.ActiveRowIndex, 0).Value
        Dim skName As String = spr_SK_Sheet1.Cells(spr_SK_Sheet1.ActiveRowIndex, 1).Value

        oneInsert(skCode, skName)

    End Sub

    Private Sub oneInsert(skCode As String, skName As String)

        ' A code already collected is not added twice.
        If skExist(skCode) = True Then Exit Sub

        ' Both branches append one row at the end, so RowCount - 1 below always addresses the new
        ' row.
        If spr_Code_Sheet1.RowCount = 0 Then
            spr_Code_Sheet1.AddRows(0, 1)
        Else
            spr_Code_Sheet1.AddRows(spr_Code_Sheet1.RowCount, 1)
        End If

        spr_Code_Sheet1.Cells(spr_Code_Sheet1.RowCount - 1, 0).Value = skCode
        spr_Code_Sheet1.Cells(spr_Code_Sheet1.RowCount - 1, 1).Value = skName

    End Sub

    Private Function skExist(skCode As String) As Boolean

        Dim i As Integer = 0

        For i = 0 To spr_Code_Sheet1.RowCount - 1
            ' UCase on both sides makes "ab1" match "AB1".
            If UCase(spr_Code_Sheet1.Cells(i, 0).Value) = UCase(skCode) Then
                Return True
            End If
        Next

        Return False


    End Function

#End Region

#Region "컨트롤 이벤트 처리"

    Private Sub btn_Add_Click(sender As Object, e As EventArgs) Handles btn_Add.Click
        Dim i As Long
        Dim code As String

        If spr_Code_Sheet1.RowCount = 0 Then
            Msg("추가할 코드가 없습니다.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        ' Reset so that pressing Add again rebuilds the list instead of extending it.
        skCodes = ""

        For i = 0 To spr_Code_Sheet1.RowCount - 1
            code = UCase(spr_Code_Sheet1.Cells(i, 0).Value)

            If Trim(code) <> "" Then
                If Trim(skCodes) = "" Then
                    skCodes = code
                Else
                    skCodes = skCodes & "/" & code
                End If
            End If

        Next

        skAdded = True

        Me.Close()

    End Sub

    Private Sub btn_exit_Click(sender As Object, e As EventArgs) Handles btn_exit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Switching options raises CheckedChanged on both the unchecked and the newly checked button,
    ''' so ListLoad can run twice per switch.
    ''' </summary>
    Private Sub opt_Gubun0_CheckedChanged(sender As Object, e As EventArgs) Handles opt_Gubun0.CheckedChanged, opt_Gubun1.CheckedChanged, opt_Gubun2.CheckedChanged
        ListLoad()
    End Sub

#End Region


End Class
