''' <summary>
''' Searches a code list in the database and lets the user pick one row, whose first-column value is
''' left in RECODE when the form closes. Enter in a header text box, or a choice in the header
''' combo, sets Gubun and calls YsRead. YsRead builds a query for that mode and fetches a page of at
''' most 5000 rows into dT, and SprDisplay writes that page into the sheet. Scrolling near the
''' bottom fetches the next page at the offset held in limitCnt. Callers set YsDataRead, YakGu and
''' Gubun before searching. Drawing blocks new searches while rows are painted, and DblClickCheck
''' stops a paint loop once a row is chosen or the form closes.
''' </summary>
Public Class frm약수가조회
    Public yj_hyj As String = "yj"
    Public ys_hys As String = "ys"
    Public jk_hjk As String = "jk"
    Public kt_hkt As String = "kt"

    ''' <summary>
    ''' Holds the current row's values while SprDisplay paints, and the split parts of a "항목코드"
    ''' search.
    ''' </summary>
    Structure YsJkR
        Dim Code As String
        Dim Ycode As String
        Dim Myung As String
        Dim Hcode As String
        Dim Mcode As String
        Dim Yakgu As String
    End Structure

    ''' <summary>
    ''' True selects the single-table query that has ys_hcode; False selects the joined query, where
    ''' the code shown in column 3 comes from ys_hmcode.
    ''' </summary>
    Friend YsDataRead As Boolean
    Friend RECODE As String
    Friend YakGu As String
    Friend Gubun As String
    Friend yjR As YsJkR
    ''' <summary>
    ''' Page handed from YsRead to SprDisplay; it is cleared after each paint.
    ''' </summary>
    Private dT As DataTable = Nothing
    ''' <summary>
    ''' Row count of the fetched page, added to limitCnt to size the sheet before filling it.
    ''' </summary>
    Private RowCnt As Integer
    Private DblClickCheck As Boolean
    Private SaveGubun As String = "^"
    ''' <summary>
    ''' Search text of the last fresh search, reused when a next-page request arrives with empty
    ''' text.
    ''' </summary>
    Private SaveCode As String = ""
    Public nonMessage As Boolean
    ''' <summary>
    ''' Offset of the current page in steps of 5000, and also the first sheet row SprDisplay writes
    ''' to.
    ''' </summary>
    Private limitCnt As Integer
    Private Drawing As Boolean

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        TxtSelectALL({txtCode, txtMyung, txtYcode})
    End Sub

    Private Sub frm약수가조회_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' DoEvents inside SprDisplay lets closing run mid-loop, and this flag makes that loop exit
        ' at its next row.
        DblClickCheck = True
    End Sub

    Private Sub frmYs_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call FocusHighLight(Me)

        Call SpreadSetCursor(Me)
        ControlsLocation()
        ' Keeps the header search controls over their columns after resizing, horizontal scrolling
        ' or column width changes.
        AddHandler sprYs.Resize, Sub() ControlsLocation()
        AddHandler sprYs.LeftChange, Sub() ControlsLocation()
        AddHandler sprYs.ColumnWidthChanged, Sub() ControlsLocation()

        txtMyung.Focus()
    End Sub

    Private Sub frm약수가조회_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Paints a page that a caller loaded with YsRead before showing the form. If dT is
        ' Nothing, the loop throws, the empty Catch swallows it, and the sheet stays empty.
        Call SprDisplay()
    End Sub

    Private Sub SprDisplay()
        ' Writing starts at limitCnt, so a second page with an offset of 5000 lands below the 5000
        ' rows already shown.
        Dim Row As Integer = limitCnt
        Dim ssView As FarPoint.Win.Spread.SheetView

        Drawing = True
        Try
            ssView = sprYs.ActiveSheet
            ' Grows the sheet for the new page, e.g. offset 5000 plus 3200 fetched rows gives 8200
            ' rows.
            ssView.RowCount = (RowCnt + limitCnt)
            For Each rowYk As DataRow In dT.Rows
                Application.DoEvents()
                If DblClickCheck Then
                    Exit For
                End If

                yjR.Code = rowYk("ys_Code") & ""
                yjR.Ycode = rowYk("jk_ycode") & ""
                yjR.Myung = rowYk("jk_kormyung") & ""

                If YsDataRead Then
                    yjR.Hcode = rowYk("ys_hcode") & ""
                Else
                    ' The joined query has no ys_hcode, so the first two characters of ys_hmcode
                    ' stand in for it.
                    yjR.Hcode = Strings.Left(rowYk("ys_hmcode"), 2) & ""
                End If

                ssView.Cells(Row, 0).Value = yjR.Code
                ssView.Cells(Row, 1).Value = yjR.Ycode
                ssView.Cells(Row, 2).Value = yjR.Myung
                ssView.Cells(Row, 3).Value = yjR.Hcode

                Row = Row + 1
            Next
            ' Trims the sheet to the rows actually written, so an interrupted loop leaves no empty
            ' tail.
            ssView.RowCount = Row
            ssView = Nothing
        Catch
        End Try

        ' Resets the state even after an error, and releases dT so a later Shown cannot repaint
        ' it.
        Drawing = False
        RowCnt = 0
        DblClickCheck = False
        yjR = New YsJkR
        dT = Nothing
    End Sub

    Private Function SqlText(value As String) As String
        ' Escapes quotes so search text can be placed inside SQL literals; Nothing becomes an
        ' empty string.
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(value, ""))
    End Function

    ''' <summary>
    ''' Returns False for an empty page. It returns True after a fetch, and also without querying
    ''' when the last page was already short.
    ''' </summary>
    Function YsRead(Optional Scode As String = "", Optional FormLoadCheck As Boolean = False,
                    Optional TopChange As Boolean = False) As Boolean
        Dim stDate As String
        Dim SqlQuery As String
        Dim ssView As FarPoint.Win.Spread.SheetView

        ' A next page repeats the last search; the host's code (and 항목코드) is in no search box.
        If Not TopChange Then SaveCode = Scode
        If TopChange AndAlso Scode = "" Then Scode = SaveCode
        ' Rows are kept when ys_jungji is blank or later than today, comparing yyyyMMdd strings.
        stDate = Format(Date.Now, "yyyyMMdd")
        If YsDataRead Then
            SqlQuery = " SELECT ys_code, jk_ycode, jk_kormyung, ys_hcode From " & yj_hyj
            SqlQuery += " WHERE (RTRIM(ys_jungji) = '' OR  ys_jungji > '" & stDate & "' ) "
        Else
            SqlQuery = "SELECT  ys_code, jk_ycode, jk_kormyung, ys_hmcode, ys_yakgu "
            SqlQuery += " FROM " & ys_hys & ", " & jk_hjk
            SqlQuery += " WHERE ys_code = jk_code "
            SqlQuery += " AND  ys_yakgu =  '" & SqlText(YakGu) & "' "
            'setup테이블 약가구분추가
            SqlQuery += " AND (RTRIM(ys_jungji) = '' OR  ys_jungji > '" & stDate & "' ) "
        End If

        ssView = sprYs.ActiveSheet

        If Gubun = "코드" Then
            yjR.Code = Scode

            If Trim(yjR.Code) <> "" Then
                ' A numeric code lists that code and every code after it, e.g. "00001234" onward.
                ' Other text is a prefix match.
                If IsNumeric(yjR.Code) Then
                    SqlQuery = SqlQuery & " AND ys_code  >= '" & SqlText(yjR.Code) & "'  "
                Else
                    SqlQuery = SqlQuery & " AND ys_code LIKE '" & SqlText(yjR.Code) & "%'"
                End If
            End If

        ElseIf Gubun = "전산코드" Then
            SqlQuery = SqlQuery & "AND jk_ycode  LIKE  '" & SqlText(Scode) & "%'  "

        ElseIf Gubun = "명칭" Then
            SqlQuery = SqlQuery & "AND jk_kormyung  LIKE  '%" & SqlText(Scode) & "%'  "

        ElseIf Gubun = "항목코드" Then
            ' Splits Scode into two-character parts, e.g. "0305" gives Hcode "03" and Mcode "05".
            yjR.Hcode = Trim(Strings.Left(Scode, 2))
            yjR.Mcode = Trim(Mid(Scode, 3, 2))

            SqlQuery = SqlQuery & "AND ys_hcode =  '" & SqlText(yjR.Hcode) & "' AND ys_mcode =  '" & SqlText(yjR.Mcode) & "'  "

        ElseIf Gubun = "항코드" Then
            If YsDataRead Then
                SqlQuery = SqlQuery & "AND ys_hcode LIKE '" & SqlText(Scode) & "%'  "
            Else
                SqlQuery = SqlQuery & "AND LEFT(ys_hmcode, 2) LIKE '" & SqlText(Scode) & "%'  "
            End If
        End If

        ' One row per ys_code. "전산코드" and "항코드" searches get no ORDER BY.
        SqlQuery += "GROUP BY ys_code "
        If Gubun = "코드" Or Gubun = "약가구분" Then
            SqlQuery += "ORDER BY ys_code ASC, jk_ymd DESC  "
        ElseIf Gubun = "명칭" Then
            SqlQuery += "ORDER BY jk_kormyung ASC, jk_ymd DESC  "
        ElseIf Gubun = "항목코드" Then
            SqlQuery += "ORDER BY ys_mcode ASC, jk_ymd DESC  "
        End If

        ' A next page moves the offset forward by 5000. A fresh search clears the sheet and starts
        ' at 0.
        If TopChange Then
            limitCnt += 5000
        Else
            ssView.RowCount = 0
            limitCnt = 0
        End If
        ' A row count that is not a multiple of 5000 (e.g. 7300) means the last page was short, so
        ' there is nothing more to fetch.
        If ssView.RowCount > 0 AndAlso ssView.RowCount Mod 5000 <> 0 Then
            limitCnt = 0
            Return True
        End If
        ' MySQL LIMIT offset, count: the page starts at limitCnt.
        SqlQuery += "LIMIT " & limitCnt & ", 5000"
        dT = My_SELECT(myCon, SqlQuery, WSREC.DBDir)

        If dT.Rows.Count = 0 Then
            YsRead = False
        Else
            YsRead = True
            RowCnt = dT.Rows.Count
            ' Without FormLoadCheck, the page waits in dT until Shown paints it.
            If FormLoadCheck Then Call SprDisplay()
            SaveGubun = Gubun
            ssView = Nothing
        End If
    End Function

    Private Sub txtCode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCode.KeyDown, txtMyung.KeyDown, txtYcode.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim txtBox As DevComponents.DotNetBar.Controls.TextBoxX
            txtBox = CType(sender, DevComponents.DotNetBar.Controls.TextBoxX)

            If txtBox.Text = "" Then Exit Sub
            ' Ignored while a page is being painted, so two loops never fill the sheet at once.
            If Drawing Then Exit Sub
            If txtBox.Name.ToString = "txtCode" Then
                If IsNumeric(txtCode.Text) Then
                    ' Pads numeric codes to eight digits, e.g. "1234" becomes "00001234". Other
                    ' codes are upper-cased.
                    txtCode.Text = Format(Val(txtCode.Text), "00000000")
                Else
                    txtCode.Text = UCase(txtCode.Text)
                End If
                Gubun = "코드"

            ElseIf txtBox.Name.ToString = "txtYcode" Then
                Gubun = "전산코드"
            ElseIf txtBox.Name.ToString = "txtMyung" Then
                Gubun = "명칭"
            End If

            sprYs.ActiveSheet.RowCount = 0

            If YsRead(Trim(CStr(sender.text)), True) = False Then
                DevComponents.DotNetBar.MessageBoxEx.Show("데이타가 없습니다.!!!", "샘 플 상 사")
                txtBox.SelectAll()
                Exit Sub
            End If

            sprYs.Focus()
        End If
    End Sub

    Private Sub cmbHcode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbHcode.SelectedIndexChanged
        Dim SqlQuery As String

        ' Reduces the chosen item to its two-digit prefix, e.g. "03    …" stays "03" and "3"
        ' becomes "03".
        cmbHcode.Text = Format(Val(Strings.Left(cmbHcode.Text, 2)), "00")

        SqlQuery = "SELECT LEFT(kt_code,2), kt_myung FROM " & kt_hkt
        SqlQuery += " WHERE RIGHT(kt_code,2) ='00' "
        SqlQuery = SqlQuery & " AND LEFT(kt_code,2) = '" & Strings.Left(cmbHcode.Text, 2) & "' "

        ' Searches only when kt_hkt has a heading row (code ending in "00") for that prefix.
        If My_SELECT(myCon, SqlQuery, WSREC.DBDir).Rows.Count = 0 Then Exit Sub

        Gubun = "항코드"
        If YsRead(cmbHcode.Text, True) = False Then
            Msg("데이터가 없습니다.!!!", MessageBoxButtons.OK, 1, "")
            sprYs.Sheets(0).RowCount = 0
            cmbHcode.Focus()
            Exit Sub
        End If

        sprYs.Focus()
    End Sub

    Private Sub sprYs_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprYs.CellClick
        Call SprSort(CType(sender, FarPoint.Win.Spread.FpSpread), e)
        Dim ControlGubun As Integer
        Dim SqlQuery As String
        Dim rowText As DataRow
        Dim dT As DataTable

        ' A right click on a column header shows only that column's search control. Column 3 first
        ' reloads the combo with the heading codes.
        If e.Button = MouseButtons.Right And e.ColumnHeader = True Then
            txtCode.Visible = False
            txtYcode.Visible = False
            txtMyung.Visible = False
            cmbHcode.Visible = False

            ControlGubun = e.Column
            Select Case ControlGubun
                Case 0
                    txtCode.Visible = True
                    txtCode.Focus()
                Case 1
                    txtYcode.Visible = True
                    txtYcode.Focus()
                Case 2
                    txtMyung.Visible = True
                    txtMyung.Focus()
                Case 3
                    dT = Nothing
                    SqlQuery = "SELECT LEFT(kt_code,2), kt_myung FROM " & kt_hkt
                    SqlQuery += " WHERE MID(kt_code, 3, 2) ='00' "
                    ' The upper bound of the prefix compares as a string, e.g. up to "15" when the
                    ' table name is "hkt".
                    If kt_hkt = "hkt" Then
                        SqlQuery += " AND LEFT(kt_code,2) <= '15' "
                    Else
                        SqlQuery += " AND LEFT(kt_code,2) <'13' "
                    End If
                    SqlQuery += " ORDER BY LEFT(kt_code, 2) "
                    dT = My_SELECT(myCon, SqlQuery, WSREC.DBDir)
                    If dT.Rows.Count > 0 Then
                        cmbHcode.Items.Clear()
                        For Each rowText In dT.Rows
                            cmbHcode.Items.Add(rowText(0) & "    " & rowText(1))
                        Next
                    End If
                    cmbHcode.Visible = True
                    cmbHcode.Focus()
            End Select
        End If
    End Sub

    Private Sub SprEvent()
        Dim ssView = Me.sprYs.ActiveSheet

        ' Closing with an empty sheet leaves RECODE unset.
        If ssView.RowCount = 0 Then
            Me.Close()
            Exit Sub
        End If

        ' The first column of the active row becomes the result read by the caller.
        RECODE = ssView.Cells(ssView.ActiveRowIndex, 0).Value
        Me.Close()
        ssView = Nothing
    End Sub

    Private Sub sprYs_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprYs.CellDoubleClick
        If e.ColumnHeader = True Then Exit Sub
        Call SprEvent()
        ' Also stops a paint loop that is still running when a row is picked.
        DblClickCheck = True
    End Sub

    Private Sub sprYs_KeyDown(sender As Object, e As KeyEventArgs) Handles sprYs.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call SprEvent()
        End If
    End Sub

    Private Sub ControlsLocation()
        Call modComSpread.SprHeader_Ctrl(Me.sprYs, 0, Me.txtCode, 0, -1)
        Call modComSpread.SprHeader_Ctrl(Me.sprYs, 1, Me.txtYcode, 0, -1)
        Call modComSpread.SprHeader_Ctrl(Me.sprYs, 2, Me.txtMyung, 0, -1)
        Call modComSpread.SprHeader_Ctrl(Me.sprYs, 3, Me.cmbHcode, 0, -1)
    End Sub

    Private Sub cmbHcode_DropDown(sender As Object, e As EventArgs) Handles cmbHcode.DropDown
        Call ComboDropDownWidth(sender)
    End Sub

    Private Sub sprYs_TopChange(sender As Object, e As FarPoint.Win.Spread.TopChangeEventArgs) Handles sprYs.TopChange
        Dim sv = Me.sprYs.Sheets(0)
        ' Reacts only to downward scrolling while no page is being painted.
        If e.OldTop < e.NewTop AndAlso Not Drawing Then
            Dim searchVariable As String = ""
            ' Fetches within 50 rows of the end, e.g. 5000 rows with the top at 4960 leaves 39.
            If sv.RowCount - 1 - e.NewTop < 50 Then
                Select Case Gubun
                    Case "코드"
                        searchVariable = Trim(txtCode.Text)
                    Case "전산코드"
                        searchVariable = Trim(txtYcode.Text)
                    Case "명칭"
                        searchVariable = Trim(txtMyung.Text)
                    Case "항코드"
                        searchVariable = Strings.Left(cmbHcode.Text, 2)
                End Select

                ' For "항목코드", searchVariable stays empty, so YsRead falls back to SaveCode.
                YsRead(searchVariable, True, True)
            End If
        End If
        sv = Nothing
    End Sub
End Class
