' A lookup dialog. The user right-clicks the first column header to show the code box, types a
' starting code and presses Enter, and the grid fills with entries for the group shown in
' lblGubun. Double-clicking a row, or pressing Enter in the grid, picks the active row. The pick
' is returned through RECODE and so, and then the form closes. The caller sets SoTrue beforehand
' to choose which table is searched.
Imports pelnodexModCommon
Imports pelnodexModComSpread

Public Class frmPromiseSearch
    ''' <summary>
    ''' When True, DataQuery reads the so table. Otherwise it reads jin, whose name column comes
    ''' back as an empty string.
    ''' </summary>
    Public SoTrue As Boolean
    ''' <summary>
    ''' Result for the caller: the two-character group prefix plus the chosen code. The exit button
    ''' clears it.
    ''' </summary>
    Public RECODE As String
    Public so As pelnodexModCommon.SoModel

    Public Sub New()

        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        Call modCommon.TxtSelectALL(txtCode)
    End Sub

    Private Sub frmPromiseSearch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        sprJin.Tag = "-f"
    End Sub

    Private Function DataQuery() As Boolean
        Call modComSpread.SpreadSetCursor(Me)
        '자료가져오기 
        Dim Gubun As String
        Dim mySelectQry As String
        Dim myDt As DataTable
        Dim code As String

        Dim iCount As Long

        Gubun = lblGubun.Text
        code = Trim(txtCode.Text)

        '코드로 sql문 작성
        '관리종목고정에서 약속코드 여러개 사용으로 바뀜
        If SoTrue Then
            mySelectQry = " SELECT so_code AS code, so_name AS name, so_myung AS myung FROM so "
            ' Doubling single quotes keeps the typed text inside the SQL literal.
            mySelectQry = mySelectQry & " WHERE so_gubun = '" & Replace(Gubun, "'", "''") & "' "
            ' Using ">=" with ascending order starts the list at the typed code instead of
            ' matching it exactly.
            mySelectQry = mySelectQry & " AND so_code >= '" & Replace(code, "'", "''") & "' "
            mySelectQry = mySelectQry & " ORDER BY so_code ASC "
        Else
            mySelectQry = " SELECT jn_code AS code, '' AS name, jn_myung AS myung FROM jin "
            mySelectQry = mySelectQry & " WHERE jn_gubun = '" & Replace(Gubun, "'", "''") & "' "
            mySelectQry = mySelectQry & " AND jn_code >= '" & Replace(code, "'", "''") & "' "
            mySelectQry = mySelectQry & " ORDER BY jn_code ASC "
        End If

        myDt = modCommon.My_SELECT(modCommon.myCon, mySelectQry, modCommon.WSREC.DBDir)
        ' Returning here leaves the grid's previous rows in place, because clearing happens only
        ' below.
        If myDt.Rows.Count = 0 Then
            Call modCommon.Msg("등록된 자료가 없습니다", MessageBoxButtons.OK, 1, "")
            DataQuery = False
            Exit Function
        Else
            DataQuery = True
        End If

        With sprJin.Sheets(0)
            .RowCount = 0
            .RowCount = myDt.Rows.Count

            For Each myRow As DataRow In myDt.Rows
                Dim _so As New pelnodexModCommon.SoModel
                _so.code = Trim(myRow("code") & "")
                _so.name = Trim(myRow("name") & "")
                _so.myung = Trim(myRow("myung") & "")

                ' The whole model is stored in the cell Tag so SprEvent can return every field of
                ' the row, not just the code.
                .Cells(iCount, 0).Tag = _so
                .Cells(iCount, 0).Value = _so.code
                .Cells(iCount, 1).Value = _so.name
                .Cells(iCount, 2).Value = _so.myung
                iCount = iCount + 1
            Next
        End With
    End Function

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        RECODE = ""
        Me.Close()
    End Sub
    Private Sub frmPromiseSearch_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        sprJin.Focus()
    End Sub

    Private Sub sprJin_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprJin.CellClick
        If e.Button = Windows.Forms.MouseButtons.Right And e.ColumnHeader = True And e.Column = 0 Then
            Call modComSpread.SprHeader_Ctrl(sprJin, 0, txtCode, 0, -1)
            txtCode.Visible = True
            txtCode.Text = ""
            txtCode.Focus()
        End If
    End Sub

    Private Sub sprJin_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprJin.CellDoubleClick
        If e.ColumnHeader Then Exit Sub
        Call SprEvent()
    End Sub

    Private Sub sprJin_KeyDown(sender As Object, e As KeyEventArgs) Handles sprJin.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call SprEvent()
        End If
    End Sub

    Private Sub SprEvent()
        Dim mySpd As FarPoint.Win.Spread.SheetView
        Dim myVal As String

        mySpd = sprJin.Sheets(0)
        ' With an empty grid nothing is chosen and the form stays open.
        If mySpd.RowCount = 0 Then Exit Sub

        myVal = lblGubun.Text
        ' For example, group "3" becomes "03" and group "A" is padded to "A ". With code
        ' "0000000123" the result is "030000000123".
        If IsNumeric(myVal) Then
            myVal = Format(Val(myVal), "00")
        Else
            myVal = LSet(myVal, 2)
        End If
        RECODE = myVal & Trim(mySpd.Cells(mySpd.ActiveRowIndex, 0).Value)
        so = mySpd.Cells(mySpd.ActiveRowIndex, 0).Tag
        mySpd = Nothing
        Me.Close()
    End Sub

    Private Sub txtCode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCode.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Numeric input is padded to ten digits, so "123" becomes "0000000123" before the text
            ' comparison in DataQuery.
            If IsNumeric(txtCode.Text) Then txtCode.Text = Format(Val(txtCode.Text), "0000000000")
            ' When nothing is found, focus stays in the box with the text selected for retyping.
            If DataQuery() = False Then
                txtCode.SelectAll()
                txtCode.Focus()
                Exit Sub
            End If
            sprJin.Focus()
        End If
    End Sub
End Class
