' Shows rows of the sung table in sprSung so the user can pick one. Right-clicking the header of
' column 0 or 1 reveals txtCode or txtMyung over that header, and pressing Enter there runs
' SungDataQuery. Code searches load 3000 rows at a time, and sprSung_TopChange appends the next
' batch as the user scrolls near the end. Double-click or Enter on a grid row stores that row in
' RetCode and NextData and closes the form, so callers read those fields afterwards.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports pelnodexModCommon.modCommon
Imports pelnodexModComSpread.modComSpread
Imports DevComponents.DotNetBar
Imports FarPoint.Win
Imports System.Windows.Forms
Imports MySql.Data.MySqlClient

Public Class frm성분조회

    ''' <summary>
    ''' Column 0 (sung_code) of the chosen row; set only by SprEvent.
    ''' </summary>
    Public RetCode As String
    ''' <summary>
    ''' Column 4 (sung_Dup) of the chosen row.
    ''' </summary>
    Public NextData As Integer
    ''' <summary>
    ''' True stops sprSung_TopChange from fetching more rows: set for name searches, and whenever a
    ''' query returns fewer than 3000 rows.
    ''' </summary>
    Private TopEndCheck As Boolean

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        TxtSelectALL(txtCode, txtMyung)
    End Sub
    Private Sub frmSungSearch_Load(sender As Object, e As EventArgs) Handles Me.Load
        FocusHighLight(Me)
        SpreadSetCursor(Me)
        Call ControlsLocation()
        AddHandler sprSung.Resize, AddressOf ControlsLocation
        AddHandler sprSung.LeftChange, AddressOf ControlsLocation
        AddHandler sprSung.ColumnWidthChanged, AddressOf ControlsLocation
    End Sub

    ''' <summary>
    ''' Returns True when rows were found. With no rows it returns False and leaves the grid as it
    ''' was.
    ''' </summary>
    Public Function SungDataQuery(Gubun As String, Code As String, Optional EndCheck As Boolean = False) As Boolean

        SungDataQuery = False

        Dim strSql As String

        strSql = " SELECT * FROM sung "
        Dim dt As DataTable
        Dim ss As SheetView
        Dim nRow As Integer
        If Gubun = "코드" Then
            ' Paging call: the next batch starts strictly after the last code now in the grid, and
            ' nRow makes the new rows go after the existing ones.
            If EndCheck Then
                ss = sprSung.ActiveSheet
                Code = ss.Cells(ss.RowCount - 1, 0).Value
                nRow = ss.RowCount
                ss = Nothing
                strSql = strSql & " WHERE sung_code > '" & MySqlHelper.EscapeString(If(Code, "")) & "'  "
            Else
                strSql = strSql & " WHERE sung_code >= '" & MySqlHelper.EscapeString(If(Code, "")) & "'  "
            End If
            strSql = strSql & "  ORDER BY sung_code ASC LIMIT 3000 "
        ElseIf Gubun = "명칭" Then
            ' A name search has no ORDER BY or LIMIT, so it may return more than 3000 rows; the
            ' caller has already blocked paging for it.
            strSql = strSql & "  WHERE sung_myung  LIKE  '%" & MySqlHelper.EscapeString(If(Code, "")) & "%'  "
        Else
            strSql = strSql & "  ORDER BY sung_code ASC LIMIT 3000 "
        End If
        dt = My_SELECT(myCon, strSql, WSREC.DBDir)
        If dt.Rows.Count > 0 Then
            If dt.Rows.Count < 3000 Then
                TopEndCheck = True
            End If
            SungDataQuery = True
            With sprSung.ActiveSheet
                ' nRow stays 0 for a fresh search, so the old grid contents are replaced rather
                ' than added to.
                If nRow = 0 Then
                    .RowCount = dt.Rows.Count
                Else
                    .RowCount = nRow + dt.Rows.Count
                End If

                For Each dr As DataRow In dt.Rows
                    .Cells(nRow, 0).Value = Trim(dr("sung_code") & "")
                    .Cells(nRow, 1).Value = Trim(dr("sung_myung") & "")
                    .Cells(nRow, 2).Value = Trim(dr("sung_yang") & "")
                    .Cells(nRow, 3).Value = Trim(dr("sung_danwi") & "")
                    .Cells(nRow, 4).Value = Trim(dr("sung_Dup") & "")
                    nRow = nRow + 1
                Next
            End With
        End If
        dt = Nothing
    End Function

    Private Sub sprSung_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprSung.CellClick
        ' Only a right-click on a column header changes which search box is shown; clicks on other
        ' columns are ignored.
        If e.Button = MouseButtons.Right And e.ColumnHeader = True Then
            Dim ss As SheetView
            ss = sprSung.ActiveSheet
            Select Case e.Column
                Case 0
                    txtCode.Text = ""
                    txtMyung.Visible = False
                    txtCode.Visible = True
                    txtCode.Focus()
                Case 1
                    txtMyung.Text = ""
                    txtCode.Visible = False
                    txtMyung.Visible = True
                    txtMyung.Focus()
            End Select
        End If
    End Sub

    Private Sub _KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtMyung.KeyDown,
        txtCode.KeyDown
        Dim Gubun As String = ""


        Select Case sender.Name
            Case txtCode.Name : Gubun = "코드"
            Case txtMyung.Name : Gubun = "명칭"
        End Select
        Dim Code As String = Trim(sender.Text)
        If e.KeyCode = Keys.Enter Then
            ' Code searches re-enable paging; name searches turn it off before querying.
            TopEndCheck = (Gubun = "명칭")
            If SungDataQuery(Gubun, Code) = False Then
                MessageBoxEx.Show("등록된 데이터가 없습니다.!!!", "예 제 회 사 (주)", MessageBoxButtons.OK, MessageBoxIcon.Information)
                sender.Focus()
                Exit Sub
            End If
            ' After a successful search, the grid goes back to its first row and takes focus, so
            ' Enter or a double-click can pick a row.
            sprSung.ActiveSheet.SetActiveCell(0, 0)
            sprSung.SetViewportTopRow(0, 0)
            sprSung.Focus()
        Else
            Exit Sub
        End If
    End Sub

    Private Sub SprEvent()
        Dim ss As SheetView

        ss = sprSung.ActiveSheet

        ' On an empty grid nothing is picked and the form stays open.
        If ss.RowCount = 0 Then Exit Sub

        RetCode = Trim(ss.GetValue(ss.ActiveRowIndex, 0))
        NextData = ss.GetValue(ss.ActiveRowIndex, 4)
        ss = Nothing
        Close()
    End Sub


    Private Sub sprSung_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprSung.CellDoubleClick
        If e.ColumnHeader Then Exit Sub
        SprEvent()
    End Sub

    Private Sub sprSung_KeyDown(sender As Object, e As KeyEventArgs) Handles sprSung.KeyDown
        If e.KeyCode = Keys.Enter Then
            SprEvent()
        End If
    End Sub

    Private Sub sprSung_TopChange(sender As Object, e As TopChangeEventArgs) Handles sprSung.TopChange
        If TopEndCheck = True Then
            Exit Sub
        End If
        Dim ss As SheetView
        ss = sprSung.ActiveSheet

        If e.OldTop < e.NewTop Then
            ' Fetches once the new top row is within 50 rows of the end, and only when scrolling
            ' down. With 3000 rows, NewTop 2960 gives 2999 − 2960 = 39, which loads codes after
            ' the one in row 2999.
            If ss.RowCount - 1 - e.NewTop < 50 Then
                SungDataQuery("코드", "", True)
            End If
        End If
        ss = Nothing
    End Sub

    ''' <summary>
    ''' Repositions txtCode and txtMyung against header columns 0 and 1. Load calls this again on
    ''' every grid resize, horizontal scroll or column-width change.
    ''' </summary>
    Private Sub ControlsLocation()
        SprHeader_Ctrl(sprSung, 0, txtCode, 0, -1)
        SprHeader_Ctrl(sprSung, 1, txtMyung, 0, -1)
    End Sub

End Class
