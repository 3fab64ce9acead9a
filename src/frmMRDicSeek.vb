''' <summary>
''' A pick-list dialog for name and code pairs. The caller fills the grid through MRDicLoad, and the
''' user can search it by name or by code by pressing Enter in the text box. Double-clicking a row,
''' or pressing Enter on it, stores that row's name and code in FindName and FindCode and closes the
''' form. Closing with the exit button leaves both fields unchanged.
''' </summary>
Public Class frmMRDicSeek
    Friend FindCode As String
    Friend FindName As String
    Public Sub New()
        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()
        ' The item order sets the index: 0 searches by name and 1 searches by code, which the
        ' Enter search relies on.
        cmbGubun.Items.AddRange({"명칭 검색", "코드 검색"})
        ' 초기화 코드를 InitializeComponent() 호출 뒤에 추가하십시오.
        cmbGubun.DropDownStyle = ComboBoxStyle.DropDownList
        cmbGubun.SelectedIndex = 0
    End Sub

    Friend Function MRDicLoad(dT As DataTable) As Boolean
        sprMRDic.Sheets(0).RowCount = 0
        Dim row As Integer
        With sprMRDic.Sheets(0)
            ' Rows are sized first so the loop can fill rows 0 to n-1, with the name in column 0
            ' and the code in column 1; appending "" turns DBNull into an empty string.
            .RowCount = dT.Rows.Count
            For Each dr As DataRow In dT.Rows
                .Cells(row, 0).Value = Trim(dr.Item("mrd_name") & "")
                .Cells(row, 1).Value = Trim(dr.Item("mrd_code") & "")
                row += 1
            Next
        End With
        dT = Nothing
        Return True
    End Function
    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub frmMRDicSeek_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub sprMRDic_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprMRDic.CellDoubleClick
        ' Double-clicks on the column header select nothing.
        If e.ColumnHeader Then Exit Sub
        SpreadEvent()
    End Sub
    Private Sub SpreadEvent()
        With sprMRDic.Sheets(0)
            If .RowCount = 0 Then Return
            Dim name As String = Trim(.Cells(.ActiveRowIndex, 0).Value)
            ' Rows with a blank name are ignored, so the fields stay unset.
            If name = "" Then Return
            Dim code As String = Trim(.Cells(.ActiveRowIndex, 1).Value)
            FindName = name
            FindCode = code
            Me.Close()
        End With
    End Sub
    Private Sub sprMRDic_KeyDown(sender As Object, e As KeyEventArgs) Handles sprMRDic.KeyDown
        If e.KeyCode = Keys.Enter Then
            SpreadEvent()
        End If
    End Sub

    Private Sub txtSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim findStr As String = Trim(txtSearch.Text)
            Dim kinds As Integer = cmbGubun.SelectedIndex
            If kinds = 1 And IsNumeric(findStr) Then
                ' A numeric code is zero-padded to ten digits before searching, so 123 becomes
                ' 0000000123.
                findStr = Format(Val(findStr), "0000000000")
            End If
            pelnodexModComSpread.modComSpread.SpreadSeek(sprMRDic, kinds, findStr, False, False)
        End If
    End Sub
End Class
