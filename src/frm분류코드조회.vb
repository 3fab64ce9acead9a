' Lets the user pick a classification code in two steps: a category combo filled from kt or hkt
' rows coded between 2000 and 2100, then a grid of rows from the table named by br_or_hbr whose
' first two characters match that category. The caller sets br_or_hbr before showing the form.
' Load fills the combo, and a category change reloads the grid through CodeQuery. Right-clicking a
' column header shows a search box over it, and Enter there queries again by code or by name.
' Double-click or Enter on a row writes "category,code" into RECODE and closes the form.
Imports CefSharp
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread
Imports DevComponents.DotNetBar
Imports pelnodexModCommon
Imports pelnodexModComSpread

Public Class frm분류코드조회
    Public Gubun As String
    Public br_or_hbr As String
    Public SearchGubun As String    '코드,명칭
    ''' <summary>
    ''' Only SprEvent assigns this, so if the form closes without a pick it keeps its initial single
    ''' comma.
    ''' </summary>
    Public RECODE As String = ","
    Public Sub New()
        ' 디자이너에서 이 호출이 필요합니다.
        InitializeComponent()
        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        modCommon.TxtSelectALL(Me.txtSprCode, Me.txtSprMyung)
    End Sub
    Private Sub frmBrSearch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        modComSpread.SpreadSetCursor(Me)                    '마우스 커서 변경
        modCommon.FocusHighLight(Me)                        '포커스 있는 도구의 배경색을 변경
        Call ControlsLocation()
        AddHandler Me.sprBr.Resize, AddressOf ControlsLocation
        AddHandler Me.sprBr.LeftChange, AddressOf ControlsLocation
        AddHandler Me.sprBr.ColumnWidthChanged, AddressOf ControlsLocation
        CheckBrCode()
    End Sub

    ''' <summary>
    ''' The string comparison keeps kt_code values strictly between '2000' and '2100', such as
    ''' '2015'. Characters 3 and 4 become the category, so '2015' with name X is listed as "15 X".
    ''' Any br_or_hbr other than "br" reads hkt.
    ''' </summary>
    Private Sub CheckBrCode()
        Dim dt As DataTable
        Dim Sql As String
        Dim br_code As String = ""

        Sql = " SELECT * FROM "
        If br_or_hbr = "br" Then
            Sql += " kt "
        Else
            Sql += " hkt "
        End If
        Sql += " WHERE kt_code > '2000' "
        Sql += " AND kt_code < '2100' "
        Sql += " ORDER BY kt_code ASC "

        dt = modCommon.My_SELECT(myCon, Sql, WSREC.DBDir)

        ' With no rows, br_code stays empty, so the combo text is cleared even if it held a value.
        If dt.Rows.Count > 0 Then
            ' An empty combo defaults to the first row's category; otherwise the current text is
            ' kept.
            If cmbGubun.Text = "" Then
                br_code = Mid(dt.Rows(0).Item(0) & "", 3, 2) & " " & dt.Rows(0).Item(1)
            Else
                br_code = cmbGubun.Text
            End If
            For Each row As DataRow In dt.Rows
                cmbGubun.Items.Add(Mid(row("kt_code") & "", 3, 2) & " " & row("kt_myung") & "")
            Next
        Else
            MessageBoxEx.Show("기타코드등록에 분류코드항목을 등록하세요.!!", "예 시 회 사 (주)", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        dt = Nothing
        cmbGubun.Text = br_code
        modCommon.GubunAuto(Me.cmbGubun, "")
    End Sub

    ''' <summary>
    ''' Doubles backslashes and single quotes so a value can sit inside a quoted SQL literal;
    ''' Nothing becomes an empty string through the concatenation.
    ''' </summary>
    Private Function SqlText(ByVal Value As String) As String
        Return (Value & "").Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Returns False and empties the grid when nothing matches. With SearchGubun empty, only the
    ''' category filter applies; "명칭" adds a substring match on the name.
    ''' </summary>
    Private Function CodeQuery(Optional Value As String = "") As Boolean
        Dim Sql As String
        Dim dt As DataTable
        Dim iRow As Integer
        Dim brcode As String = Trim(Me.txtSprCode.Text)
        Sql = " SELECT * FROM " & br_or_hbr
        Sql += " WHERE LEFT(br_code,2) = '" & SqlText(Gubun) & "' "
        If SearchGubun = "코드" Then '검색조건 코드
            ' The code box filters code searches only. The compare is on strings: an
            ' empty box matches all rows, and "1" matches "10" but not "05".
            Sql += " AND MID(br_code, 3, 2) >= '" & SqlText(brcode) & "' "
            ' Value comes from the box's untrimmed text while brcode is trimmed, and both
            ' conditions must hold.
            Sql += " AND MID(br_code, 3, 2) >= '" & SqlText(Value) & "' "
        ElseIf SearchGubun = "명칭" Then '검색조건 명칭
            Sql += " AND br_myung LIKE '%" & SqlText(Value) & "%'"
        End If
        Sql += " ORDER BY br_code ASC "

        dt = modCommon.My_SELECT(myCon, Sql, WSREC.DBDir)

        With sprBr.ActiveSheet
            If dt.Rows.Count = 0 Then
                CodeQuery = False
                .RowCount = 0
            Else
                CodeQuery = True
                .RowCount = dt.Rows.Count
                For Each row As DataRow In dt.Rows
                    ' Drops the two category characters, so br_code '1503' shows as '03'.
                    .Cells(iRow, 0).Value = Mid(Trim(row("br_code") & ""), 3, 5)   '코드
                    .Cells(iRow, 1).Value = Trim(row("br_myung") & "")  '명칭
                    iRow = iRow + 1
                Next
            End If
        End With
    End Function


    Private Sub cmbGubun_GotFocus(sender As Object, e As EventArgs) Handles cmbGubun.GotFocus
        Me.txtSprCode.Visible = False
        Me.txtSprMyung.Visible = False
    End Sub
    Private Sub cmbGubun_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbGubun.SelectedIndexChanged
        ' The first two characters are the category prefix, so "15 X" gives "15".
        Gubun = Strings.Left(cmbGubun.Text, 2)
        CodeQuery()
    End Sub

    Private Sub sprBr_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprBr.CellClick
        modComSpread.SprSort(CType(sender, FpSpread), e)
        If e.Button = Windows.Forms.MouseButtons.Right And e.ColumnHeader Then      '우측마우스 클릭시
            Me.txtSprCode.Visible = False
            Me.txtSprMyung.Visible = False
            Select Case e.Column
                Case 0
                    Me.txtSprCode.Visible = True
                    Me.txtSprCode.Focus()
                Case 1
                    Me.txtSprMyung.Visible = True
                    Me.txtSprMyung.Focus()
            End Select
        End If
    End Sub
    Private Sub SprEvent()
        With sprBr.ActiveSheet
            If .RowCount = 0 Then Exit Sub
            ' For example, category "15" and row code "03" give "15,03".
            RECODE = Gubun & "," & .Cells(.ActiveRowIndex, 0).Value
            Me.Close()
        End With
    End Sub

    Private Sub sprBr_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprBr.CellDoubleClick
        If e.ColumnHeader = False Then SprEvent()
    End Sub

    Private Sub sprBr_KeyDown(sender As Object, e As KeyEventArgs) Handles sprBr.KeyDown
        If e.KeyCode = Keys.Enter Then SprEvent()
    End Sub

    Private Sub txtSprCode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSprMyung.KeyDown, txtSprCode.KeyDown
        If e.KeyCode = Keys.Enter Then
            If sender.name.ToString = "txtSprCode" Then         '코드입력 후 엔터
                SearchGubun = "코드"
                CodeQuery(sender.Text)
            ElseIf sender.name.ToString = "txtSprMyung" Then    '명칭입력 후 엔터
                SearchGubun = "명칭"
                CodeQuery(sender.text)
            End If
            ' Cleared so that a later combo change runs CodeQuery with only the category filter.
            SearchGubun = ""                '초기화
            With sprBr.ActiveSheet
                ' On no match, the box stays open with its text selected for retyping. On a match,
                ' it hides and the grid takes focus at row 0.
                If .RowCount = 0 Then       '찾는 코드가 없으면 
                    sender.focus()
                    sender.selectall()
                Else
                    sender.Text = ""        '값 초기화
                    sender.visible = False  '셀 다시 보이지 않게
                    sprBr.Focus()           '스프레드로 포커스 이동
                    .SetActiveCell(0, 0)    '첫번째 행 활성화
                End If
            End With
        End If
    End Sub

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs at load and on the grid's Resize, LeftChange and ColumnWidthChanged events, so the
    ''' header boxes for columns 0 and 1 are laid out again whenever the grid's size, scroll or
    ''' column widths change.
    ''' </summary>
    Private Sub ControlsLocation()
        Call modComSpread.SprHeader_Ctrl(Me.sprBr, 0, Me.txtSprCode, 0, -1)
        Call modComSpread.SprHeader_Ctrl(Me.sprBr, 1, Me.txtSprMyung, 0, -1)
    End Sub
End Class
