' Lists records of code, name and phone in a three-column Spread grid and returns the
' double-clicked row through the public Psl field. The caller sets YH_Index and _SearchGm before
' showing the form. When _SearchGm is False, searches go to GMSearch over the sitelist table; when
' it is True, they go to CGMSearch over the gm table. YH_Index filters either query.
' Right-clicking a column header shows a search box over that header, and Enter in the box runs
' the search and hides the box again.
Imports FarPoint.Win.Spread
Imports DevComponents.DotNetBar
Imports pelnodexModCommon
Imports pelnodexModComSpread

Public Class frm제약회사조회
    ''' <summary>
    ''' Filter value: GMSearch compares it directly with sl_gubun, while CGMSearch maps 1 to 'H' and
    ''' any other value to 'Y' for gm_yanghan.
    ''' </summary>
    Public YH_Index As Integer
    ''' <summary>
    ''' 제약회사 정보 구조체
    ''' </summary>
    ''' <remarks></remarks>
    Structure SiteList_
        Dim Code As String
        Dim Site As String
        Dim tel As String
    End Structure
    ''' <summary>
    ''' The form's result: the double-click handler fills Code and Site from the chosen row, and the
    ''' form closes only when Code is non-empty, so a caller can read Psl after the form closes.
    ''' </summary>
    Public Psl As SiteList_
    ''' <summary>
    ''' Chooses the search method for every Enter in the search boxes: False calls GMSearch, True
    ''' calls CGMSearch.
    ''' </summary>
    Public Property _SearchGm As Boolean = False

    Sub New()
        InitializeComponent()
        ' Runs in the constructor, so TxtSelectALL has handled the three search boxes before Load
        ' fires.
        Call TxtSelectALL(txtCode, txtMyung, txtTel)
    End Sub

    Private Sub frmSitelistSearch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call FocusHighLight(Me)
        Call SpreadSetCursor(Me)

        ' Places the boxes once at load, and the handlers below repeat this when the grid is
        ' resized, scrolled sideways or a column width changes, because each of these moves the
        ' header cells.
        ControlsLocation()
        AddHandler sprCode.Resize, Sub()
                                       ControlsLocation()
                                   End Sub
        AddHandler sprCode.LeftChange, Sub()
                                           ControlsLocation()
                                       End Sub
        AddHandler sprCode.ColumnWidthChanged, Sub()
                                                   ControlsLocation()
                                               End Sub
    End Sub

    ''' <summary>
    ''' 제약회사 검색
    ''' 처음 실행 - GMSearch("", "", "");
    ''' GMSearch("Code", "", "");
    ''' </summary>
    ''' <param name="gCode"></param>
    ''' <param name="myung"></param>
    ''' <param name="tel"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function GMSearch(gCode As String, Myung As String, tel As String) As Boolean
        Dim i As Integer
        Dim strSQL As String
        Dim sp As SheetView
        Dim dt As DataTable = Nothing

        ' Only the first non-empty argument, checked in the order code, name, phone, narrows the
        ' query and the rest are ignored; with all three empty, every row for YH_Index is listed
        ' in code order.
        strSQL = " SELECT sl_code, sl_site, sl_tel FROM sitelist "
        strSQL = strSQL + String.Format(" WHERE sl_gubun = '{0}' ", YH_Index)

        If gCode <> "" Then
            ' A code search sets a starting point rather than an exact match: entering 105 lists
            ' every code from 105 upward, in code order.
            strSQL = strSQL + String.Format(" AND sl_code >= '{0}' ", MySql.Data.MySqlClient.MySqlHelper.EscapeString(gCode))
            strSQL = strSQL + " ORDER BY sl_code ASC "
        ElseIf Myung <> "" Then
            ' Name and phone searches match the text anywhere in the field, and the input is
            ' escaped before it goes inside the quoted literal.
            strSQL = strSQL + String.Format(" AND sl_site LIKE '%{0}%' ", MySql.Data.MySqlClient.MySqlHelper.EscapeString(Myung))
            strSQL = strSQL + " ORDER BY sl_site ASC "
        ElseIf tel <> "" Then
            strSQL = strSQL + String.Format(" AND sl_tel LIKE '%{0}%' ", MySql.Data.MySqlClient.MySqlHelper.EscapeString(tel))
            strSQL = strSQL + " ORDER BY sl_tel ASC "
        Else
            strSQL = strSQL + " ORDER BY sl_code ASC "
        End If

        dt = My_SELECT(myCon, strSQL, WSREC.DBDir)

        ' When there are no rows, the grid keeps its previous contents and the method returns
        ' False.
        If dt.Rows.Count = 0 Then
            MessageBoxEx.Show("일치하는 자료가 없습니다.", "새 봄 상 사 (주)", MessageBoxButtons.OK, MessageBoxIcon.Information)
            GMSearch = False
        Else
            sp = sprCode.ActiveSheet
            ' Setting RowCount to 0 first drops the old rows' cells, so no stale values remain
            ' when the new row count is set.
            sp.RowCount = 0

            sp.RowCount = dt.Rows.Count
            For Each r As DataRow In dt.Rows
                ' Appending "" turns a DBNull field into an empty string before Trim.
                gCode = Trim(r.Item("sl_code") & "")
                Myung = Trim(r.Item("sl_site") & "")
                tel = Trim(r.Item("sl_tel") & "")

                sp.Cells(i, 0).Value = gCode
                sp.Cells(i, 1).Value = Myung
                sp.Cells(i, 2).Value = tel
                i += 1
            Next
            sp = Nothing
            dt = Nothing
            GMSearch = True
        End If
    End Function

    ''' <summary>
    ''' 제약회사(직접입력) 검색
    ''' 처음 실행 - CGMSearch("", "", "");
    ''' GMSearch("Code", "", "");
    ''' </summary>
    ''' <param name="gCode"></param>
    ''' <param name="Myung"></param>
    ''' <param name="tel"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function CGMSearch(gCode As String, Myung As String, tel As String) As Boolean
        Dim i As Integer
        Dim strSQL As String
        Dim sp As SheetView
        Dim dt As DataTable = Nothing
        ' A YH_Index of 1 gives 'H'; 0, 2 or any other value gives 'Y'.
        Dim gubun As String = If(YH_Index = 1, "H", "Y")

        ' Follows the same flow as GMSearch but over the gm table; WHERE 1=1 lets the yanghan
        ' filter begin with AND.
        strSQL = " SELECT gm_code, gm_myung, gm_tel FROM gm WHERE 1=1"
        strSQL += String.Format(" AND gm_yanghan = '{0}'", gubun)

        If gCode <> "" Then
            strSQL = strSQL + String.Format(" AND gm_code >= '{0}' ", MySql.Data.MySqlClient.MySqlHelper.EscapeString(gCode))
            strSQL = strSQL + " ORDER BY gm_code ASC "
        ElseIf Myung <> "" Then
            strSQL = strSQL + String.Format(" AND gm_myung LIKE '%{0}%' ", MySql.Data.MySqlClient.MySqlHelper.EscapeString(Myung))
            strSQL = strSQL + " ORDER BY gm_myung ASC "
        ElseIf tel <> "" Then
            strSQL = strSQL + String.Format(" AND gm_tel LIKE '%{0}%' ", MySql.Data.MySqlClient.MySqlHelper.EscapeString(tel))
            strSQL = strSQL + " ORDER BY gm_tel ASC "
        Else
            strSQL = strSQL + " ORDER BY gm_code ASC "
        End If

        dt = My_SELECT(myCon, strSQL, WSREC.DBDir)

        If dt.Rows.Count = 0 Then
            ' The no-data notice here goes through Msg instead of MessageBoxEx; the grid again
            ' keeps its old rows.
            Msg("일치하는 자료가 없습니다.", MessageBoxButtons.OK, 64, "")
            CGMSearch = False
        Else
            sp = sprCode.ActiveSheet
            sp.RowCount = 0

            sp.RowCount = dt.Rows.Count
            For Each r As DataRow In dt.Rows
                gCode = Trim(r.Item("gm_code") & "")
                Myung = Trim(r.Item("gm_myung") & "")
                tel = Trim(r.Item("gm_tel") & "")

                sp.Cells(i, 0).Value = gCode
                sp.Cells(i, 1).Value = Myung
                sp.Cells(i, 2).Value = tel
                i += 1
            Next
            sp = Nothing
            dt = Nothing
            CGMSearch = True
        End If
    End Function

    Private Sub txtCode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCode.KeyDown, txtMyung.KeyDown, txtTel.KeyDown
        Dim strFind As String = Trim(sender.Text)
        Dim strSender As Object

        ' KeyDown fires before the key's character reaches the box, so Enter pressed in an
        ' empty box reloads the full list in the current mode.
        If strFind = "" AndAlso e.KeyCode = Keys.Enter Then
            If _SearchGm = False Then
                Call GMSearch("", "", "")
            Else
                Call CGMSearch("", "", "")
            End If
            Exit Sub
        End If

        ' Each box searches its own field in the mode _SearchGm selects, and the box is hidden
        ' afterwards even when nothing was found.
        If e.KeyCode = Keys.Enter Then
            strSender = sender.name

            Select Case strSender
                Case txtCode.Name
                    If Trim(sender.Text & "") = "" Then Exit Sub
                    ' Input in the code box must be numeric, otherwise a notice appears and the
                    ' box stays visible: "A12" is rejected, while "012" passes.
                    If IsNumeric(strFind) = False Then
                        MsgBox("숫자를 입력하십시오.", MsgBoxStyle.OkOnly, "확인")
                        Exit Sub
                    Else
                        If _SearchGm = False Then
                            Call GMSearch(strFind, "", "")
                        Else
                            Call CGMSearch(strFind, "", "")
                        End If

                    End If
                Case txtMyung.Name
                    If _SearchGm = False Then
                        Call GMSearch("", strFind, "")
                    Else
                        Call CGMSearch("", strFind, "")
                    End If

                Case txtTel.Name
                    If _SearchGm = False Then
                        Call GMSearch("", "", strFind)
                    Else
                        Call CGMSearch("", "", strFind)
                    End If

            End Select

            sender.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Keystrokes in the code and phone boxes pass through CheckNum; keystrokes in the name box do
    ''' not.
    ''' </summary>
    Private Sub txtCode_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCode.KeyPress, txtTel.KeyPress
        Call CheckNum(e)
    End Sub

    Private Sub sprCode_CellClick(sender As Object, e As CellClickEventArgs) Handles sprCode.CellClick
        'Spread 정렬
        Call SprSort(sprCode, e)

        ' A right-click on a header cell shows that column's search box, cleared and focused, and
        ' hides the other two; columns beyond 2 do nothing.
        If e.ColumnHeader And e.Button = MouseButtons.Right Then
            Select Case e.Column
                Case 0
                    Me.txtCode.Text = ""
                    Me.txtMyung.Visible = False
                    Me.txtTel.Visible = False
                    Me.txtCode.Visible = True
                    Me.txtCode.Focus()
                Case 1
                    Me.txtMyung.Text = ""
                    Me.txtCode.Visible = False
                    Me.txtTel.Visible = False
                    Me.txtMyung.Visible = True
                    Me.txtMyung.Focus()
                Case 2
                    Me.txtTel.Text = ""
                    Me.txtCode.Visible = False
                    Me.txtMyung.Visible = False
                    Me.txtTel.Visible = True
                    Me.txtTel.Focus()
                Case Else
            End Select
        End If
    End Sub

    Private Sub sprCode_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprCode.CellDoubleClick
        Dim sp As SheetView = sprCode.ActiveSheet

        ' Header double-clicks and an empty grid are ignored, so there is a row for ActiveRowIndex
        ' to point at.
        If e.ColumnHeader Or sp.RowCount = 0 Then Exit Sub

        ' Code and Site come from the active row, where the search methods wrote the code in
        ' column 0 and the name in column 1.
        Me.Psl.Code = Trim(sp.Cells(sp.ActiveRowIndex, 0).Value)
        Me.Psl.Site = Trim(sp.Cells(sp.ActiveRowIndex, 1).Value)

        sp = Nothing

        ' A blank code leaves the form open so the user can pick another row.
        If Me.Psl.Code <> "" Then
            Me.Close()
        End If
    End Sub

    Private Sub ControlsLocation()
        ' Passes each box to SprHeader_Ctrl with its column index; columns 0, 1 and 2 must stay
        ' code, name and phone to agree with the header right-click cases and the search methods'
        ' cell writes.
        Call SprHeader_Ctrl(sprCode, 0, txtCode, 0, -1)
        Call SprHeader_Ctrl(sprCode, 1, txtMyung, 0, -1)
        Call SprHeader_Ctrl(sprCode, 2, txtTel, 0, -1)
    End Sub
End Class
