' A lookup form that searches the bo table and returns one chosen row's code, name and address to
' the caller. Right-clicking the code or name column header shows a search box over that header.
' Pressing Enter in that box calls BoRead, which fills the three-column grid. Double-clicking a
' data row, or pressing Enter in the grid, copies the active row into the Friend fields and closes
' the form.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread.CellType
Imports MySql.Data.MySqlClient

Imports pelnodexModCommon.modCommon
Imports pelnodexModComSpread.modComSpread

Public Class frmBoSearch
    ''' <summary>
    ''' RECODE, REMYUNG and REJUSO take grid columns 0, 1 and 2 of the chosen row in SprEvent, and
    ''' cmdExit sets all three to empty, so the caller reads them after the form closes.
    ''' </summary>
    Friend RECODE As String
    Friend REMYUNG As String
    Friend REJUSO As String

    ''' <summary>
    ''' Index "1" lists codes at or after SeekCode in code order, "2" lists names containing
    ''' SeekCode, and any other value lists every row by code. Each query is capped at 2000 rows,
    ''' and the result is True only when rows came back.
    ''' </summary>
    Public Function BoRead(Index As String, Optional SeekCode As String = "") As Boolean
        Dim SQL As String
        Dim mData As DataTable
        Dim mRow As DataRow
        Dim mRowcnt As Integer
        Dim ssSheet As FarPoint.Win.Spread.SheetView

        ' The grid is emptied before the query, so a search with no result leaves no stale rows.
        sprBo.Sheets(0).RowCount = 0

        SQL = " SELECT * FROM bo "
        If Trim(Index) = "1" Then
            ' Appending "" turns a Nothing SeekCode into a string before it is escaped.
            SQL &= " WHERE bo_kiho >= '" & MySqlHelper.EscapeString(SeekCode & "") & "' "
            SQL &= " ORDER BY bo_kiho ASC "
            SQL &= " LIMIT 2000 "
        ElseIf Trim(Index) = "2" Then
            SQL &= " WHERE bo_myung LIKE '%" & MySqlHelper.EscapeString(SeekCode & "") & "%' "
            SQL &= " ORDER BY bo_myung ASC "
            SQL &= " LIMIT 2000 "
        Else
            SQL &= " ORDER BY bo_kiho ASC "
            SQL &= " LIMIT 2000 "
        End If

        mData = My_SELECT(myCon, SQL, WSREC.DBDir)

        If mData.Rows.Count = 0 Then
            BoRead = False
        Else
            ssSheet = sprBo.Sheets(0)
            ' mRowcnt starts at 0 and moves down one grid row for each data row.
            ssSheet.RowCount = mData.Rows.Count

            For Each mRow In mData.Rows
                ssSheet.Cells(mRowcnt, 0).Value = Trim(mRow("bo_kiho") & "")
                ssSheet.Cells(mRowcnt, 1).Value = Trim(mRow("bo_myung") & "")
                ssSheet.Cells(mRowcnt, 2).Value = Trim(mRow("bo_juso") & "")

                mRowcnt = mRowcnt + 1
            Next
            ssSheet = Nothing
            mData = Nothing

            BoRead = True
        End If
    End Function

    Private Sub sprBo_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprBo.CellDoubleClick
        If e.ColumnHeader = False Then Call SprEvent()
    End Sub

    Private Sub sprBo_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprBo.KeyDown

        If e.KeyCode = Keys.Return Then Call SprEvent()
    End Sub

    Private Sub SprEvent()
        Dim ssSheet As FarPoint.Win.Spread.SheetView = sprBo.ActiveSheet

        ' An empty grid leaves the fields unchanged and the form open.
        If ssSheet.GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) = -1 Then Exit Sub

        RECODE = Trim(ssSheet.Cells(ssSheet.ActiveRowIndex, 0).Value)
        REMYUNG = Trim(ssSheet.Cells(ssSheet.ActiveRowIndex, 1).Value)
        REJUSO = Trim(ssSheet.Cells(ssSheet.ActiveRowIndex, 2).Value)

        ssSheet = Nothing

        Me.Close()
    End Sub

    Private Sub sprBo_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprBo.CellClick
        ' Only a right click on header column 0 or 1 does anything, and only the matching search
        ' box is left visible.
        If e.Button = System.Windows.Forms.MouseButtons.Right And e.ColumnHeader = True Then
            Select Case e.Column
                Case 0
                    SprHeader_Ctrl(sprBo, 0, txtKiho, 0, -1)
                    txtKiho.Visible = True
                    txtMyung.Visible = False
                    txtKiho.Text = ""
                    txtKiho.Focus()
                Case 1
                    SprHeader_Ctrl(sprBo, 1, txtMyung, 0, -1)
                    txtKiho.Visible = False
                    txtMyung.Visible = True
                    txtMyung.Text = ""
                    txtMyung.Focus()
            End Select
        End If
    End Sub

    Private Sub txt_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtMyung.KeyDown, txtKiho.KeyDown
        Dim strCode As String
        Dim type As Integer
        If e.KeyCode = Keys.Return Then
            strCode = Trim(sender.Text)

            If Trim(strCode) = "" Then Exit Sub

            ' The box that raised the event picks the search type. If neither name matches, type
            ' stays 0 and BoRead takes its list-everything branch.
            Select Case sender.Name
                Case txtKiho.Name
                    type = 1
                Case txtMyung.Name
                    type = 2
            End Select

            ' On success, focus moves to the grid's first cell so Enter can pick it at once. On no
            ' result, the text is selected for retyping.
            If BoRead(type, strCode) = True Then
                sprBo.Focus()
                sprBo.Sheets(0).SetActiveCell(0, 0)
            Else
                sender.SelectAll()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Leaving a search box hides and clears it, so it shows again only after another header
    ''' right-click.
    ''' </summary>
    Private Sub txt_Leave(sender As Object, e As EventArgs) Handles txtMyung.Leave, txtKiho.Leave
        With sender
            .Visible = False
            .Text = ""
        End With
    End Sub

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        ' Empty fields tell the caller that nothing was chosen.
        RECODE = ""
        REMYUNG = ""
        REJUSO = ""
        Me.Close()
    End Sub

    Private Sub txtKiho_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtKiho.KeyPress
        Call CheckNum(e)
    End Sub

    Private Sub frmBoSearch_Load(sender As Object, e As EventArgs) Handles Me.Load
        Call SpreadSetCursor(Me)
    End Sub
End Class
