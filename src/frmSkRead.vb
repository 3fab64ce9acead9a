' Lists the records of the DataTable in dT on the sprSk grid, one grid row per record, and
' reformats each code and start date for display. The caller must set dT, and Saup for name
' lookups, before the form loads, because Load fills the grid from dT. A record with an empty
' js_etc4 gets its name from a database lookup by code and start date.
Imports pelnodexModCommon
Imports pelnodexModComSpread

Public Class frmSkRead
    Friend dT As DataTable
    Friend Saup As String

    Sub New()

        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        sprSk.Sheets(0).RowCount = 0

        SpreadSetCursor(Me)

    End Sub
    Private Sub frmSkRead_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        skListLoad()
    End Sub
    Friend Sub skListLoad()
        Dim nRow As Integer = -1
        With sprSk.Sheets(0)
            .RowCount = 0
            For Each dr As DataRow In dT.Rows
                nRow += 1
                ' Rows are added in blocks of 100 as needed, and the surplus is trimmed after the
                ' loop.
                If nRow >= .RowCount Then
                    .RowCount += 100
                End If

                Dim a0 As String = Trim(dr("js_skcode") & "")
                ' Codes longer than 3 characters get a dot after the third, so "A123" shows as
                ' "A12.3"; shorter codes are left unchanged.
                If Len(a0) > 3 Then a0 = Microsoft.VisualBasic.Left(a0, 3) & "." & Mid(a0, 4)
                Dim a1 As String = Trim(dr("js_symd") & "")
                Dim a2 As String = Trim(dr("js_etc4") & "")
                If a2 = "" Then
                    a2 = Get_SkMyung(a0, a1)
                End If
                Dim a3 As String = Trim(dr("js_part") & "")
                Dim a4 As String = Trim(dr("js_kwamok") & "")
                Dim a5 As String = Trim(dr("js_result") & "")
                Dim a6 As String = Trim(dr("js_sanghae") & "")
                Dim a7 As String = Trim(dr("js_specialcode") & "")


                .Cells(nRow, .Columns("코드").Index).Value = a0
                .Cells(nRow, .Columns("명칭").Index).Value = a2
                .Cells(nRow, .Columns("P").Index).Value = a3
                .Cells(nRow, .Columns("과").Index).Value = a4
                ' Val then Format turns "12345678" into "1234-56-78".
                .Cells(nRow, .Columns("개시일자").Index).Value = Format(Val(a1), "0000-00-00")
                .Cells(nRow, .Columns("결").Index).Value = a5
                .Cells(nRow, .Columns("상").Index).Value = a6
                .Cells(nRow, .Columns("특정기호").Index).Value = a7
            Next
            ' Trims the block-grown row count back to the last row holding data.
            .RowCount = .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) + 1
        End With
    End Sub
    Private Function Get_SkMyung(skCode As String, Ymd As String) As String
        Dim sp As String = ""
        ' Saup's kSetup11 flag picks which table, hsk or sk, is read.
        Dim R_TBL As String = IIf(IIf(WKSREC(Saup).kSetup11 = "Y", True, False), "hsk", "sk")
        Dim SQL As String = ""
        SQL = "SELECT sk_kormyung, sk_engmyung, sk_mansung, sk_imperfect, sk_etc1"
        SQL = SQL & vbLf & "FROM " & R_TBL & " "
        ' Removing the dot undoes the display format added when the grid is filled.
        SQL = SQL & vbLf & "WHERE sk_code = '" & SqlText(Replace(skCode, ".", "")) & "' "
        SQL = SQL & vbLf & "  AND sk_ymd <= '" & SqlText(Ymd) & "' "
        ' With newest first, row 0 is the latest entry dated on or before Ymd; no match returns an
        ' empty string.
        SQL = SQL & vbLf & "ORDER BY sk_ymd DESC "
        Dim dr As DataTable = My_SELECT(myCon, SQL, WSREC.DBDir)
        If dr.Rows.Count > 0 Then
            If UCase(Trim(WSREC.Setup84)) = "Y" Then
                '영문병명
                sp = Trim(dr.Rows(0)("sk_engmyung") & "")
            Else
                '한글병명
                sp = Trim(dr.Rows(0)("sk_kormyung") & "")
            End If
        End If
        dr = Nothing
        Return sp
    End Function

    Private Shared Function SqlText(value As String) As String
        ' Doubling backslashes and single quotes keeps the value inside its quoted SQL literal.
        Return Replace(Replace(value & "", "\", "\\"), "'", "''")
    End Function

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

End Class
