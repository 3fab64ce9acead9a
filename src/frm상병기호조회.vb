' Disease-code lookup dialog. The user types a code, name or subject filter into a textbox shown
' over a grid column header. SkRead then queries the database and fills the sprSk grid, and the
' chosen code and name are written into the public P_sk structure before the form closes. Code
' searches are paged: scrolling near the end of the grid calls SkRead again with the last shown
' code, until a query returns nothing and TopGubun blocks further loads. In multi-select mode,
' checked rows are copied into sprSub, and OK joins all of them with "|".
Imports System.Windows.Forms
Imports pelnodexModCommon
Imports pelnodexModComSpread
Imports DevComponents.DotNetBar

Public Class frm상병기호조회
    ''' <summary>
    ''' Carries the query inputs (Ymd, engSang) in and the selected Code and korMyung out. A blank
    ''' Ymd is replaced with today's date as yyyyMMdd before each query.
    ''' </summary>
    Public P_sk As sk_
    ''' <summary>
    ''' Compared with "sk" to set the window title, and also used directly as the table name in
    ''' LastestCode.
    ''' </summary>
    Public sk_or_hsk As String                      '질병 OR 한방질병
    ''' <summary>
    ''' Set when a query returns no rows. While it is True, scrolling no longer loads more rows, and
    ''' only a key press in txtCode clears it.
    ''' </summary>
    Private TopGubun As Boolean = False
    Private ReadOnly MultiSelect As Boolean

    ''' <summary>
    ''' Row record for one code. SkRead and LastestCode use it as scratch, and P_sk uses it to pass
    ''' the date in and the result out.
    ''' </summary>
    Public Structure sk_
        Public SvCode As String
        Public Ymd As String
        Public Gubun As String
        Public Code As String
        Public korMyung As String
        Public ChCode As String
        Public Kwamok As String
        Public engMyung As String
        Public engSang As Boolean
    End Structure


    Public Sub New(ByVal MultiSelect As Boolean)

        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()
        sprSk.Sheets(0).RowCount = 0
        sprSub.Sheets(0).RowCount = 0
        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        Me.MultiSelect = MultiSelect
        ' Single-select hides the check column and pnlMulti, then narrows the form by the panel
        ' width, kept between 400 and 1000.
        If MultiSelect = False Then
            sprSk.Sheets(0).Columns("C").Visible = False
            pnlMulti.Visible = False
            Me.Width = Clamp((Me.Width - pnlMulti.Width), 400, 1000)
        End If

        TxtSelectALL(txtCode, txtKwamok, txtMyung)

    End Sub

    Private Sub frmSk_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SpreadSetCursor(Me)
        ControlsLocation()
        ' The header textboxes are repositioned whenever the grid resizes, scrolls sideways or has
        ' a column width changed, so they stay over their columns.
        AddHandler sprSk.Resize, AddressOf ControlsLocation
        AddHandler sprSk.LeftChange, Sub() ControlsLocation()
        AddHandler sprSk.ColumnWidthChanged, Sub() ControlsLocation()

        If sk_or_hsk = "sk" Then
            Me.Text = "상병기호조회"
        Else
            Me.Text = "한방상병기호조회"
        End If
    End Sub

    ''' <summary>
    ''' Runs one search and writes the results into sprSk starting at xRow, returning False when
    ''' nothing is shown. Gubun picks which header textbox supplies the search term. When that
    ''' textbox is empty, as it is after a search clears it, the Code argument becomes the term and
    ''' Code is blanked; this is how paging passes in the last shown code.
    ''' </summary>
    Public Function SkRead(Optional ByVal Gubun As String = "", Optional ByVal Code As String = "", Optional ByVal xRow As Long = 0) As Boolean
        Dim SkItem As New sk_
        Dim dt As DataTable = Nothing
        Dim sql As String = ""
        Dim FpRow As Integer
        Dim HangMok As String = ""
        Dim Tempcode As String = ""
        With SkItem
            .SvCode = ""
            If Trim(P_sk.Ymd) = "" Then
                P_sk.Ymd = Format(Date.Now, "yyyyMMdd")
            End If


            If Gubun = "코드" Then
                HangMok = Trim(txtCode.Text)
                If HangMok = "" Then
                    HangMok = Code
                    Code = ""
                End If
            ElseIf Gubun = "명칭" Then
                HangMok = Trim(txtMyung.Text)
                If HangMok = "" Then
                    HangMok = Code
                    Code = ""
                End If
            ElseIf Gubun = "과목" Then
                HangMok = Trim(txtKwamok.Text)
                If HangMok = "" Then
                    HangMok = Code
                    Code = ""
                End If
            End If


            sql = SkSql(sk_or_hsk, Gubun, Code, HangMok, P_sk.Ymd, P_sk.engSang)
            ' Only code searches are capped at 5000 rows. Name and subject searches load
            ' everything, which is why sprSk_TopChange does no paging for them.
            If Gubun <> "명칭" And Gubun <> "과목" Then
                sql = sql + " LIMIT 5000"
            End If

            dt = My_SELECT(myCon, sql, WSREC.DBDir)
            ' An empty result also stops further paging through TopGubun.
            If dt.Rows.Count = 0 Then
                TopGubun = True
                MessageBoxEx.Show("자료가 없습니다.!!!", "예 시 상 사 (주)", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            With sprSk.ActiveSheet
                ' On an empty grid, rows start at xRow. Otherwise xRow is the last filled row and
                ' new rows go just after it, e.g. 5000 rows and xRow 4999 give FpRow 5000.
                If .RowCount = 0 Then
                    FpRow = xRow
                Else
                    FpRow = xRow + 1
                End If
                ' Room is reserved for every fetched row. Skipped rows are trimmed off afterwards
                ' by setting RowCount back to FpRow.
                .RowCount = FpRow + dt.Rows.Count
                For Each dr As DataRow In dt.Rows
                    SkItem.Code = dr("sk_code")
                    ' Codes longer than three characters get a dot after the third, e.g. A001
                    ' becomes A00.1.
                    If Len(SkItem.Code) > 3 Then
                        SkItem.Code = Strings.Left(SkItem.Code, 3) & "." & Mid(SkItem.Code, 4)
                    End If
                    SkItem.korMyung = dr("sk_kormyung")
                    SkItem.Kwamok = dr("sk_kwamok")
                    SkItem.ChCode = dr("sk_chcode")
                    SkItem.engMyung = dr("sk_engmyung")

                    'II. 입력상병기호는 상병분류기호가 다르면 아예 비교대상자료로 인식하지 않는다
                    If WSREC.DBEtc = "3" Then
                        ' A row whose formatted code matches the previous row's, ignoring case, is
                        ' dropped. For name searches a row is also dropped unless its Korean name
                        ' is the newest one LastestCode finds for the raw code. Tempcode is
                        ' updated before that check, so a dropped row still counts as the previous
                        ' code.
                        If UCase(SkItem.Code) = UCase(Tempcode) Then
                            GoTo SkipCode
                        End If
                        Tempcode = SkItem.Code
                        If Gubun = "명칭" Then
                            If Not LastestCode(Trim(dr("sk_Code") & ""), SkItem.korMyung) Then
                                GoTo SkipCode
                            End If
                        End If
                    End If

                    .Cells(FpRow, .Columns("코드").Index).Value = SkItem.Code
                    ' engSang chooses whether the name column shows the English or the Korean
                    ' name.
                    If P_sk.engSang Then
                        .Cells(FpRow, .Columns("상병명칭").Index).Value = SkItem.engMyung
                    Else
                        .Cells(FpRow, .Columns("상병명칭").Index).Value = SkItem.korMyung
                    End If
                    .Cells(FpRow, .Columns("과목").Index).Value = SkItem.Kwamok
                    FpRow += 1
SkipCode:
                Next
                .RowCount = FpRow
                ' Every fetched row may have been skipped by the checks above, which leaves the
                ' grid empty.
                If .RowCount = 0 Then
                    MessageBoxEx.Show("자료가 없습니다.!!!", "예 시 상 사 (주)", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return False
                End If
            End With

            Return True
        End With


    End Function

    '입력상병기호의 상병코드가 상병 분류기호 중 가장 최신것(.sk_etc1로 판별)인지 비교한다.
    Private Function LastestCode(ByVal Code As String, ByVal KorMyung As String) As Boolean
        ' Selects rows for this exact code that are valid on P_sk.Ymd: started on or before it,
        ' with sk_etc1 empty or not earlier than it. Sorting by code and then by date descending
        ' puts the newest row for each code first, and that row's name is compared with KorMyung.
        Dim SkItem As New sk_
        Dim dt As DataTable = Nothing
        Dim sql As String = ""
        Dim CurCode As String = ""
        Dim ReturnMyung As String = ""

        With SkItem
            If Trim(P_sk.Ymd) = "" Then
                P_sk.Ymd = Format(Date.Now, "yyyyMMdd")
            End If
            sql = "SELECT sk_code, sk_kormyung FROM " & sk_or_hsk
            sql = sql & " WHERE sk_ymd <= '" & SqlText(P_sk.Ymd) & "' "
            sql = sql & " AND ( sk_etc1 = '' OR sk_etc1 >= '" & SqlText(P_sk.Ymd) & "' ) "


            sql = sql & " AND sk_code = '" & SqlText(Code) & "' "


            sql = sql & " ORDER BY sk_code ASC, sk_ymd DESC "
            dt = My_SELECT(myCon, sql, WSREC.DBDir)
            If dt.Rows.Count = 0 Then
                Return False
            End If

            For Each dr As DataRow In dt.Rows
                .Code = Trim(dr("sk_code") & "")
                .korMyung = Trim(dr("sk_kormyung") & "")
                ' Only the first row of each code is kept, which is the newest because of the
                ' ORDER BY.
                If .Code <> CurCode Then
                    CurCode = .Code
                    ReturnMyung = .korMyung
                End If
            Next

            dt = Nothing
            If ReturnMyung = KorMyung Then
                Return True
            Else
                Return False
            End If
        End With
    End Function

    ''' <summary>
    ''' Doubles backslashes and single quotes so the value can sit inside a quoted SQL literal, e.g.
    ''' O'Neil becomes O''Neil.
    ''' </summary>
    Private Function SqlText(ByVal Value As String) As String
        Return Replace(Replace(Value, "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' Single-select result: copies the active row's code and name into P_sk and closes. On an
    ''' empty grid it closes without touching P_sk.
    ''' </summary>
    Private Sub SprEvent()
        With sprSk.ActiveSheet
            If .RowCount = 0 Then
                Me.Close()
            Else
                P_sk.Code = Trim(.Cells(.ActiveRowIndex, .Columns("코드").Index).Value)
                P_sk.korMyung = Trim(.Cells(.ActiveRowIndex, .Columns("상병명칭").Index).Value)
                Me.Close()
            End If

        End With
    End Sub

    Private Sub sprSk_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprSk.CellDoubleClick
        If e.ColumnHeader = False Then
            ' Double-clicks on the check column are ignored, so toggling a checkbox does not pick
            ' the row.
            If e.Column <> sprSk.Sheets(0).Columns("C").Index Then
                SprEvent()
            End If
        End If
    End Sub

    Private Sub sprSk_KeyDown(sender As Object, e As KeyEventArgs) Handles sprSk.KeyDown
        If e.KeyCode = Keys.Enter Then
            SprEvent()
        End If
    End Sub
    Private Sub sprSk_TopChange(sender As Object, e As FarPoint.Win.Spread.TopChangeEventArgs) Handles sprSk.TopChange
        Dim LastSk As New sk_
        Dim Lastrow As Long
        With sprSk.ActiveSheet
            If .RowCount < 1 Then Exit Sub
            Lastrow = .RowCount - 1
            ' Loads the next page once the top visible row comes within 50 rows of the last row,
            ' e.g. a new top of 4950 or more when there are 5000 rows. The last row's code is
            ' handed to SkRead as the point to continue from.
            If e.NewTop > (Lastrow - 50) And e.NewTop <= Lastrow Then
                If Trim(lblGubun.Text) = "명칭" Or Trim(lblGubun.Text) = "과목" Then Exit Sub
                If TopGubun = True Then Exit Sub

                LastSk.Code = Trim(.Cells(Lastrow, .Columns("코드").Index).Value)


                Call SkRead(lblGubun.Text, LastSk.Code, Lastrow)
            End If
        End With
    End Sub

    Private Sub txtCode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCode.KeyDown
        ' Only a new code search re-enables paging.
        TopGubun = False
        Call SearchEvents(e, sender, "코드")
    End Sub
    Private Sub txtMyung_KeyDown(sender As Object, e As KeyEventArgs) Handles txtMyung.KeyDown
        Call SearchEvents(e, sender, "명칭")
    End Sub
    Private Sub txtKwamok_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKwamok.KeyDown
        Call SearchEvents(e, sender, "과목")
    End Sub
    Private Sub SearchEvents(e As KeyEventArgs, Sender As Object, ByVal Gubun As String)
        Select Case e.KeyCode
            Case Keys.Enter
                ' The textbox is hidden and its text uppercased before searching. A blank entry
                ' leaves the grid untouched.
                If TypeOf Sender Is DevComponents.DotNetBar.Controls.TextBoxX Then
                    With CType(Sender, DevComponents.DotNetBar.Controls.TextBoxX)
                        .Visible = False
                        .Text = UCase(.Text)
                        If Trim(.Text) = "" Then Exit Sub
                        sprSk.ActiveSheet.RowCount = 0
                        If .Name.ToString = "txtKwamok" Then
                            ' Subject input is normalized to two digits, e.g. 7 becomes 07, and
                            ' non-numeric text gives 00.
                            .Text = Format(Val(.Text), "00")
                        End If
                        ' lblGubun keeps the search kind for later paging in sprSk_TopChange.
                        lblGubun.Text = Gubun
                        If Not SkRead(lblGubun.Text, "", 0) Then
                            .Focus()
                        Else
                            sprSk.Focus()
                        End If
                        ' Clearing the text makes later paging calls fall back to the last-row
                        ' code passed into SkRead.
                        .Text = ""
                    End With
                End If
            ' Down arrow moves from the textbox into the grid at its first cell.
            Case Keys.Down
                With sprSk.ActiveSheet
                    sprSk.Focus()
                    .SetActiveCell(0, 0)
                End With
        End Select
    End Sub

    Private Sub sprSk_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprSk.CellClick
        If e.ColumnHeader Then
            ' Right-clicking a header sorts the grid and opens that column's search textbox,
            ' hiding the other two.
            If e.Button = MouseButtons.Right Then
                Call SpreadSort(sender, e)
                txtCode.Visible = False
                txtMyung.Visible = False
                txtKwamok.Visible = False
                With sprSk.Sheets(0)
                    Select Case e.Column
                        Case .Columns("코드").Index
                            txtCode.Visible = True
                            txtCode.Focus()
                        Case .Columns("상병명칭").Index
                            txtMyung.Visible = True
                            txtMyung.Focus()
                        Case .Columns("과목").Index
                            txtKwamok.Visible = True
                            txtKwamok.Focus()
                    End Select
                End With
            ElseIf e.Button = MouseButtons.Left Then
                ' A left click on the check column header toggles all checks through
                ' CheckAll_SpreadHeader, and a left click on any other header sorts.
                If e.Column = sprSk.Sheets(0).Columns("C").Index Then
                    Call CheckAll_SpreadHeader(sprSk, e)
                Else
                    Call SpreadSort(sender, e)
                End If
            End If
        End If
    End Sub

    Private Sub ControlsLocation()
        With sprSk.Sheets(0)
            SprHeader_Ctrl(sprSk, .Columns("코드").Index, txtCode, 0, -1)
            SprHeader_Ctrl(sprSk, .Columns("상병명칭").Index, txtMyung, 0, -1)
            SprHeader_Ctrl(sprSk, .Columns("과목").Index, txtKwamok, 0, -1)
        End With
    End Sub

    ''' <summary>
    ''' Copies every checked sprSk row into sprSub, skipping codes already listed there (ignoring
    ''' case), so repeated clicks add no duplicates.
    ''' </summary>
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        With sprSk.Sheets(0)
            Dim Check_Add_Sjb As Action(Of Integer, String, String) =
                Sub(Row As Integer, Code As String, Myung As String)
                    With sprSub.Sheets(0)
                        For i As Integer = 0 To .RowCount - 1
                            If UCase(Code) = UCase(.Cells(i, .Columns("코드").Index).Value) Then Exit Sub
                        Next

                        Dim xRow As Integer = .RowCount
                        .RowCount += 1

                        .Cells(xRow, .Columns("코드").Index).Value = Code
                        .Cells(xRow, .Columns("상병명칭").Index).Value = Myung

                    End With

                End Sub

            For i As Integer = 0 To .RowCount - 1
                If .Cells(i, .Columns("C").Index).Value = True Then
                    Dim Code As String = Trim(.Cells(i, .Columns("코드").Index).Value)
                    Dim Myung As String = Trim(.Cells(i, .Columns("상병명칭").Index).Value)

                    Check_Add_Sjb(i, Code, Myung)
                End If
            Next

        End With
    End Sub

    ''' <summary>
    ''' Multi-select result: non-blank sprSub codes and names are joined with |, e.g. A00.1|J20,
    ''' into P_sk.Code and P_sk.korMyung, and the form closes. If there are none, a message appears
    ''' and the form stays open.
    ''' </summary>
    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        With sprSub.Sheets(0)

            Dim codeList = New List(Of String)
            Dim myungList = New List(Of String)
            Dim Code As String

            For i As Integer = 0 To .RowCount - 1
                Code = Trim(.Cells(i, .Columns("코드").Index).Value)
                If Code <> "" Then
                    codeList.Add(Code)
                    myungList.Add(Trim(.Cells(i, .Columns("상병명칭").Index).Value))
                End If
            Next

            If codeList.Count > 0 Then
                P_sk.Code = Join(codeList.ToArray(), "|")
                P_sk.korMyung = Join(myungList.ToArray(), "|")
                Me.Close()
            Else
                Msg("선택된 상병이 없습니다.!!", MessageBoxButtons.OK, 1, "")
            End If

        End With

    End Sub
    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    Private Sub sprSub_KeyDown(sender As Object, e As KeyEventArgs) Handles sprSub.KeyDown
        ' Delete removes the active row from the chosen list.
        If e.KeyCode = Keys.Delete Then
            With sprSub.Sheets(0)
                If .RowCount = 0 Then Exit Sub
                .RemoveRows(.ActiveRowIndex, 1)
            End With
        End If
    End Sub
End Class
