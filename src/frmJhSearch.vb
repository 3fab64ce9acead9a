' A lookup form that searches the jh table and hands back the chosen row's code and name in RECODE
' and REMYUNG. Right-clicking the header of grid column 0, 1 or 2 shows one matching input box.
' Pressing Enter in that box picks a search kind, and JhRead fills the sprJh grid from the query
' result. Double-clicking a data row, or pressing Enter in the grid, copies that row's first two
' cells and closes the form. The exit button blanks both fields before disposing the form.
Imports pelnodexModCommon.modCommon
Imports pelnodexModComSpread.modComSpread
Imports FarPoint.Win.Spread
Public Class frmJhSearch
    Friend NextData As String    '다음 자료 체크
    ''' <summary>
    ''' Code of the row picked in SprEvent; the exit button sets it to an empty string.
    ''' </summary>
    Friend RECODE As String
    Friend REMYUNG As String
    Public Sub New()
        ' 디자이너에서 이 호출이 필요합니다.
        InitializeComponent()
        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        Call TxtSelectALL(txtGubun, txtKiho, txtMyung)
    End Sub
    ''' <summary>
    ''' Builds a SELECT on jh from Gubun and returns False when no rows come back. Otherwise it
    ''' writes nine columns per row into the grid. An unrecognised Gubun leaves the query with no
    ''' WHERE, ORDER BY or LIMIT.
    ''' </summary>
    Public Function JhRead(Gubun As String) As Boolean
         
        Dim RtnDtTable As DataTable
        Dim Kiho As String
        Dim Myung As String
        Dim Yuhyung As String
        Dim strSql As String
        strSql = " SELECT * FROM jh "
        If Gubun = "" Then
            strSql = strSql & " ORDER BY jh_saupkiho ASC LIMIT 1000 "
        ElseIf Gubun = "코드" Then
            Kiho = Trim(txtKiho.Text)
            ' Rows start at the typed code rather than matching it exactly, so typing 100 lists up
            ' to 1000 codes from 100 upward in text order.
            strSql = strSql & " WHERE jh_saupkiho >= '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Kiho) & "' ORDER BY jh_saupkiho ASC LIMIT 1000  "
        ElseIf Gubun = "명칭" Then
            Myung = Trim(txtMyung.Text)
            ' With a blank name no clause is added, so every row comes back unsorted and
            ' unlimited.
            If Myung <> "" Then
                strSql = strSql & " WHERE jh_saupmyung LIKE '%" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Myung) & "%' ORDER BY jh_saupmyung ASC "
            End If
        ElseIf Gubun = "유형" Then
            Yuhyung = txtGubun.Text
            strSql = strSql & " WHERE jh_yuhyung = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Yuhyung) & "' ORDER BY jh_saupkiho ASC "
            ' Only types 04 and 05 are capped; other types return all matching rows.
            If Yuhyung = "04" Or Yuhyung = "05" Then
                strSql = strSql & "   LIMIT 500  "
            End If
        End If
        RtnDtTable = My_SELECT(myCon, strSql, WSREC.DBDir)
        If RtnDtTable.Rows.Count = 0 Then
            JhRead = False
        Else
            JhRead = True
            ' Starts at zero, so data rows fill the grid from its first row.
            Dim intCount As Integer
            With sprJh.Sheets(0)
                ' Resizes the grid to the exact result size, replacing the 100 rows the caller
                ' preset.
                .RowCount = RtnDtTable.Rows.Count
                For Each row As DataRow In RtnDtTable.Rows
                    ' Appending "" turns a database null into an empty string before Trim.
                    .Cells(intCount, 0).Value = Trim(row("jh_saupkiho") & "")
                    .Cells(intCount, 1).Value = Trim(row("jh_saupmyung") & "")
                    .Cells(intCount, 2).Value = Trim(row("jh_yuhyung") & "")
                    .Cells(intCount, 3).Value = Trim(row("jh_hal") & "")
                    .Cells(intCount, 4).Value = Trim(row("jh_username") & "")
                    .Cells(intCount, 5).Value = Trim(row("jh_fax") & "")
                    .Cells(intCount, 6).Value = Trim(row("jh_etc1") & "")
                    .Cells(intCount, 7).Value = Trim(row("jh_etc2") & "")
                    .Cells(intCount, 8).Value = Trim(row("jh_etc3") & "")
                    intCount = intCount + 1
                Next
            End With
        End If


    End Function
    Private Sub CmdExit_Click()
        Me.Close()

    End Sub
    Private Sub frmJhSearch_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Call SpreadSetCursor(Me)
    End Sub
    Private Sub frmJhSearch_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim FocusControl As Boolean = True
        ' Compares True with each Visible flag, so focus goes to the first visible box in the
        ' order code, name, type.
        If FocusControl = txtKiho.Visible Then
            txtKiho.Focus()
        ElseIf FocusControl = txtMyung.Visible Then
            txtMyung.Focus()
        ElseIf FocusControl = txtGubun.Visible Then
            txtGubun.Focus()
        End If
    End Sub
    Private Sub SprEvent()
        With sprJh.Sheets(0)
            ' On an empty grid the result fields stay unchanged and the form stays open.
            If .RowCount = 0 Then Exit Sub
            RECODE = Trim((.Cells(.ActiveRowIndex, 0).Value))
            REMYUNG = Trim((.Cells(.ActiveRowIndex, 1).Value))
        End With
        Me.Close()
    End Sub
    Private Sub sprJh_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprJh.CellDoubleClick
        If e.ColumnHeader Then Exit Sub
        SprEvent()
    End Sub
    Private Sub sprJh_KeyDown(sender As Object, e As KeyEventArgs) Handles sprJh.KeyDown
        If e.KeyCode = Keys.Enter Then SprEvent()
        Exit Sub
    End Sub
    Friend Sub TextVisible(TextControl As Object)
        Dim Ctl As Object
        ' Every box is cleared, and only the one whose Name matches stays visible.
        For Each Ctl In {txtKiho, txtGubun, txtMyung}
            Ctl.Text = ""
            If Ctl.Name = TextControl.Name Then
                Ctl.Visible = True
                Ctl.Focus()
            Else
                Ctl.Visible = False
            End If
        Next
    End Sub
    Private Sub sprJh_CellClick(sender As Object, e As CellClickEventArgs) Handles sprJh.CellClick
        ' Reacts only to a right-click on a column header; headers past column 2 do nothing.
        If e.Button <> MouseButtons.Right Then Exit Sub
        If e.ColumnHeader = False Then Exit Sub
        Select Case e.Column
            Case 0
                SprHeader_Ctrl(sprJh, 0, txtKiho, 0, -1)
                TextVisible(txtKiho)
            Case 1
                SprHeader_Ctrl(sprJh, 1, txtMyung, 0, -1)
                TextVisible(txtMyung)
            Case 2
                SprHeader_Ctrl(sprJh, 2, txtGubun, 0, -1)
                TextVisible(txtGubun)
        End Select
    End Sub
    ''' <summary>
    ''' EditBox KeyDown Event:
    ''' 조회 조건에 해당 Data Loading
    ''' </summary>
    ''' <param name="sender">EditBox</param>
    ''' <param name="e">KeyCode</param>
    Private Sub txt_KeyDown(sender As Object, e As KeyEventArgs) Handles txtGubun.KeyDown, txtMyung.KeyDown, txtKiho.KeyDown
        Dim strGubun As String = ""
        If e.KeyCode <> Keys.Enter Then Exit Sub
        ' Enter on a blank box starts no search.
        If Trim(sender.Text) = "" Then Exit Sub
        Select Case sender.Name()
            Case txtKiho.Name()
                strGubun = "코드"
            Case txtMyung.Name()
                strGubun = "명칭"
            Case txtGubun.Name()
                ' Pads numeric input to two digits, so 4 becomes 04 and can match the 04/05 limit
                ' rule in JhRead.
                If IsNumeric(txtGubun.Text) Then txtGubun.Text = Format(Val(txtGubun.Text), "00")
                '
                strGubun = "유형"
        End Select
        '
        sprJh.Sheets(0).RowCount = 0
        sprJh.Sheets(0).RowCount = 100
        '
        If JhRead(strGubun) = False Then
            ' On failure the grid is emptied and the box is refocused, but it is still cleared and
            ' hidden below.
            sprJh.Sheets(0).RowCount = 0
            Msg("자료가 없습니다.!!!", MessageBoxButtons.OK, 1, "")
            sender.Focus()
            sender.SelectAll()
        Else
            sprJh.Focus()
        End If
        ' The box is cleared and hidden after every search, whether or not rows were found.
        sender.Text = ""
        sender.Visible = False
    End Sub
    Private Sub CmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        ' Blanks both results so that leaving by this button returns no selection, unlike
        ' SprEvent.
        RECODE = ""
        REMYUNG = ""
        Me.Dispose()

    End Sub

    Private Sub txtGubun_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtGubun.KeyPress
        CheckNum(e)
    End Sub
End Class
