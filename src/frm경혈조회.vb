' Implements a lookup form over the hhy table that shows code and name pairs in the sprHy grid.
' Right-clicking a column header shows that column's search box, and pressing Enter in it reloads
' the grid through hyCodeLoad. Double-clicking a row or pressing Enter in the grid copies that row
' into P_hy and closes the form. ControlsLocation keeps the search boxes placed over their
' headers.
Imports pelnodexModCommon
Imports pelnodexModComSpread
Imports MySql.Data.MySqlClient

Public Class frm경혈조회
    Public Structure hhy_
        Dim Code As String
        Dim Myung As String
    End Structure

    ''' <summary>
    ''' Holds the chosen row after the form closes. If no row was picked, it keeps its previous
    ''' values.
    ''' </summary>
    Public P_hy As hhy_
    Sub New()
        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()
        TxtSelectALL(txtCode, txtMyung)
        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.

    End Sub
    Private Sub frmHySearch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FocusHighLight(Me)
        SpreadSetCursor(Me)
        ControlsLocation()
        ' These handlers re-place the search boxes whenever the grid is resized, scrolled sideways
        ' or has a column resized.
        AddHandler sprHy.Resize, Sub() ControlsLocation()
        AddHandler sprHy.LeftChange, Sub() ControlsLocation()
        AddHandler sprHy.ColumnWidthChanged, Sub() ControlsLocation()


    End Sub


    ''' <summary>
    ''' Clears the grid first, so a search with no match leaves it empty and returns False. Any
    ''' other Gubun value loads every row. A code search uses &gt;=, so "B" lists from the first
    ''' code at or after "B" to the end of the table.
    ''' </summary>
    Public Function hyCodeLoad(ByVal Gubun As String, ByVal Code As String) As Boolean
        sprHy.ActiveSheet.RowCount = 0
        Dim SQL As String = " SELECT * FROM hhy"
        Dim SafeCode As String = MySqlHelper.EscapeString(Code & "")
        If Gubun = "코드" Then
            SQL = SQL & " WHERE  hy_code>= '" & SafeCode & "'  "
        ElseIf Gubun = "명칭" Then
            SQL = SQL & " WHERE  hy_myung LIKE '%" & SafeCode & "%'  "
        End If
        SQL = SQL & " ORDER BY hy_code ASC  "
        Dim SqlDt As DataTable = My_SELECT(myCon, SQL, WSREC.DBDir)
        Dim nRow As Long

        If SqlDt.Rows.Count = 0 Then
            SqlDt = Nothing
            Return False
        Else
            With sprHy.ActiveSheet
                .RowCount = SqlDt.Rows.Count
                For Each Row As DataRow In SqlDt.Rows
                    Application.DoEvents()
                    ' Reuses the ByVal parameter, so the caller's value is unchanged.
                    Code = Trim(Row("hy_code") & "")
                    Dim Myung As String = Trim(Row("hy_myung") & "")
                    .Cells(nRow, 0).Value = Code
                    .Cells(nRow, 1).Value = Myung
                    nRow += 1
                Next
                ' Puts the first row in focus, so pressing Enter straight after a search selects
                ' it.
                .SetActiveCell(0, 0)
            End With
            SqlDt = Nothing
            Return True
        End If
    End Function


    Private Sub SprEvent()
        With sprHy.ActiveSheet
            ' With no rows, the form stays open and P_hy is left untouched.
            If .RowCount = 0 Then Exit Sub
            P_hy.Code = Trim(.Cells(.ActiveRowIndex, 0).Value)
            P_hy.Myung = Trim(.Cells(.ActiveRowIndex, 1).Value)
        End With
        Me.Close()
    End Sub

    Private Sub sprHy_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprHy.CellClick
        SprSort(sender, e)

        ' Column 0 maps to txtCode and column 1 to txtMyung. Only one search box is visible at a
        ' time.
        If e.Button = Windows.Forms.MouseButtons.Right And e.ColumnHeader = True Then
            Select Case e.Column
                Case 0
                    txtCode.Text = ""
                    txtCode.Visible = True
                    txtCode.Focus()
                    txtMyung.Visible = False
                Case 1
                    txtMyung.Text = ""
                    txtMyung.Visible = True
                    txtMyung.Focus()
                    txtCode.Visible = False
            End Select
        End If
    End Sub

    Private Sub sprHy_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprHy.CellDoubleClick
        If e.ColumnHeader Then Exit Sub
        SprEvent()
    End Sub

    Private Sub sprHy_KeyDown(sender As Object, e As KeyEventArgs) Handles sprHy.KeyDown
        If e.KeyCode = Keys.Enter Then
            SprEvent()
        End If
    End Sub

    Private Sub txtS_KeyDown(sender As Object, e As KeyEventArgs) Handles txtMyung.KeyDown, txtCode.KeyDown
        Dim Gubun As String = ""
        Dim tData As String = ""

        If e.KeyCode = Keys.Enter Then
            ' A code search is uppercased, and a name search is trimmed. The box is cleared before
            ' the search runs, so tData carries the text.
            sender.Text = UCase(sender.Text)
            If sender.Name = txtCode.Name Then
                tData = UCase(sender.text)
                sender.text = tData
                Gubun = "코드"
            ElseIf sender.name = txtMyung.Name Then
                tData = Trim(sender.text)
                txtMyung.Text = tData
                Gubun = "명칭"
            End If
            sender.text = ""

            If Trim(tData) <> "" Then
                If Not hyCodeLoad(Gubun, tData) Then
                    txtCode.Focus()
                Else
                    sprHy.Focus()
                End If
                sender.Text = ""
            End If

        End If

    End Sub

    Private Sub ControlsLocation()
        ' The column indexes here must match the ones in the header right-click handler.
        SprHeader_Ctrl(sprHy, 0, txtCode, 0, -1)
        SprHeader_Ctrl(sprHy, 1, txtMyung, 0, -1)

    End Sub
End Class
