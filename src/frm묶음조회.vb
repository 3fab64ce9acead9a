''' <summary>
''' A lookup form that loads rows from the table named by Mc_or_Hmc into the sprMc grid and returns
''' the chosen row's code and name to its caller. A caller may set Mc_or_Hmc and call McQuery to
''' fill the grid. Right-clicking the header of column 0 or 1 opens a search box over that header;
''' pressing Enter in it re-runs McQuery with that filter. Double-click or Enter on a row stores
''' "code^name" in RECODE and closes the form, so RECODE keeps its initial "^" if the form closes
''' without a choice.
''' </summary>
Public Class frm묶음조회
    ''' <summary>
    ''' Concatenated directly into the SELECT as the table name, so it must name a table that has
    ''' mc_code, mc_myung and mc_hmcode columns.
    ''' </summary>
    Public Mc_or_Hmc As String = "mc"    ' default mc
    Public RECODE As String = "^"

    Public Sub New()

        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()
         
        '모든 텍스트박스 Enter 및 GotFocus시 전체 텍스트 선택 (2020.09)
        Call TxtSelectALL(txtCode, txtMyung)

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.

    End Sub

    Private Sub frm묶음조회_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '폼의 Focus Highlight 적용 (2020.12)
        Call FocusHighLight(Me)

        '스프레드에 커서 설정
        Call SpreadSetCursor(Me)

        ' The search boxes sit over the column headers, so they are placed now and placed again
        ' whenever the grid resizes, scrolls horizontally or changes a column width.
        ControlsLocation()

        AddHandler sprMc.Resize, AddressOf ControlsLocation
        AddHandler sprMc.LeftChange, AddressOf ControlsLocation
        AddHandler sprMc.ColumnWidthChanged, AddressOf ControlsLocation

    End Sub

    ''' <summary>
    ''' 스프레드 데이타 불러오기
    ''' </summary>
    ''' <param name="Gubun"></param>
    ''' <param name="Code"></param>
    ''' <returns></returns>
    Public Function McQuery(ByVal Gubun As String, ByVal Code As String) As Boolean
        McQuery = False
        Dim i As Integer
        ' Clears the previous result first, so a query with no rows leaves the grid empty and
        ' returns False.
        sprMc.ActiveSheet.RowCount = 0
        ' Escapes backslashes, then single quotes, before the value goes into the SQL text; for
        ' example O'K becomes O''K.
        Code = Replace(Replace(Code & "", "\", "\\"), "'", "''")
        Dim strSelect As String = "SELECT * FROM " & Mc_or_Hmc
        ' "코드" lists every code from the given one onward rather than an exact match, "명칭" is a
        ' substring match, and "항목" matches mc_hmcode exactly; any other Gubun adds no WHERE and
        ' lists the whole table.
        If Gubun = "코드" Then
            strSelect = strSelect & " WHERE mc_code  >= '" & Code & "' "
        ElseIf Gubun = "명칭" Then
            strSelect = strSelect & " WHERE mc_myung LIKE '%" & Code & "%' "
        ElseIf Gubun = "항목" Then
            strSelect = strSelect & " WHERE mc_hmcode = '" & Code & "' "
        End If

        If Gubun = "명칭" Then
            strSelect = strSelect & " ORDER BY mc_myung ASC "
        Else
            strSelect = strSelect & " ORDER BY mc_code ASC "
        End If

        Dim MyDataTable As DataTable = My_SELECT(myCon, strSelect, WSREC.DBDir)

        If MyDataTable.Rows.Count > 0 Then
            With sprMc.ActiveSheet
                McQuery = True
                For Each MyRow As DataRow In MyDataTable.Rows
                    If .RowCount <= i Then
                        .RowCount += 10000
                    End If

                    ' Null columns leave their cell blank.
                    If Not IsDBNull(MyRow("mc_code")) Then
                        .Cells(i, 0).Value = Trim(MyRow("mc_code") & "")
                    End If
                    If Not IsDBNull(MyRow("mc_myung")) Then
                        .Cells(i, 1).Value = Trim(MyRow("mc_myung") & "")
                    End If
                    If Not IsDBNull(MyRow("mc_hmcode")) Then
                        .Cells(i, 2).Value = Trim(MyRow("mc_hmcode") & "")
                    End If
                    i += 1
                Next

                .RowCount = i

            End With
        End If

        MyDataTable = Nothing

    End Function


    Private Sub sprMc_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprMc.CellClick
        ' Only a right-click on a column header opens a search box; columns other than 0 and 1 do
        ' nothing.
        If e.Button = Windows.Forms.MouseButtons.Right And e.ColumnHeader = True Then

            Select Case e.Column
                Case 0
                    txtCode.Text = ""
                    txtCode.Visible = True

                    txtMyung.Visible = False
                    txtCode.Focus()
                Case 1
                    txtMyung.Text = ""
                    txtMyung.Visible = True

                    txtCode.Visible = False
                    txtMyung.Focus()
            End Select
        End If
    End Sub

    Private Sub SprEvent()

        With sprMc.ActiveSheet

            ' Does nothing when the grid holds no data, so Enter on an empty grid does not close
            ' the form.
            If .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) >= 0 Then
                ' Joins the trimmed cells of columns 0 and 1 of the active row with "^".
                RECODE = Trim(.Cells(.ActiveRowIndex, 0).Value) & "^" & Trim(.Cells(.ActiveRowIndex, 1).Value)

                Me.Close()

            End If

        End With
    End Sub

    Private Sub sprMc_CellDoubleClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprMc.CellDoubleClick
        ' Header double-clicks are ignored so that they do not select a row.
        If e.ColumnHeader Then Exit Sub
        Call SprEvent()
    End Sub

    Private Sub sprMc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprMc.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call SprEvent()
        End If
    End Sub

    Private Sub txtCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMyung.KeyDown, txtCode.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim Gubun$

            ' One handler serves both boxes: the name box searches by "명칭", the code box by "코드".
            ' Empty text runs no query.
            If sender.Name = txtMyung.Name Then
                Gubun = "명칭"
            Else
                Gubun = "코드"
            End If

            If sender.Text <> "" Then
                Dim Code$ = sender.Text
                McQuery(Gubun, Code)
                sprMc.Focus()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Pins txtCode over header column 0 and txtMyung over header column 1.
    ''' </summary>
    Public Sub ControlsLocation()

        SprHeader_Ctrl(sprMc, 0, txtCode, 0, -1)
        SprHeader_Ctrl(sprMc, 1, txtMyung, 0, -1)

    End Sub
End Class
