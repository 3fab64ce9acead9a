' Shows a dialog that lists the replacement codes recorded for one diagnosis code and hands back
' the one the user picks. The shared query returns a table, ListLoad copies it into the grid's
' first sheet, and a double-click on a row stores that code in skCode and closes the form. Closing
' with the exit button leaves skCode as it was.
Imports pelnodexModCommon.modCommon

Public Class frmSkChangeSeek

    '변경코드
    Public skCode As String

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    '상병변경내역 리스트 가져오기
    Public Shared Function GetDataTableSkChangeList(skCode As String, Hanbang As Boolean) As DataTable
        Dim SQL As String = ""

        ' Hanbang picks the hsk or sk table. Dots are stripped from the code and backslashes and
        ' quotes doubled before it is embedded, so "A01.2" is matched as "A012".
        SQL = String.Format("
        SELECT sk_code, sk_kormyung, sk_engmyung FROM vcodeinsk, {0}
        WHERE vis_skcode = sk_code 
        AND vis_gubun = '6' 
        AND vis_vcode = '{1}'
        GROUP BY sk_code 
        ORDER BY sk_code ASC, sk_ymd DESC ", If(Hanbang, "hsk", "sk"), Replace(Replace(Replace(skCode, ".", ""), "\", "\\"), "'", "''"))
        Return My_SELECT(myCon, SQL, WSREC.DBDir)
    End Function
    Public Sub ListLoad(dT As DataTable)
        Dim sprV As FarPoint.Win.Spread.SheetView = spr.Sheets(0)
        Dim dR As DataRow
        Dim Row As Integer

        ' Clearing first means an empty table leaves an empty grid.
        sprV.RowCount = 0
        If dT.Rows.Count > 0 Then

            sprV.RowCount = dT.Rows.Count
            Row = -1
            For Each dR In dT.Rows
                ' Appending "" turns DBNull into an empty string before Trim.
                Dim strSkCode = Trim(dR("sk_code") & "")
                Dim strkrName = Trim(dR("sk_kormyung") & "")
                Dim strEngName = Trim(dR("sk_engmyung") & "")

                Row = Row + 1
                sprV.Cells(Row, sprV.Columns("변경코드").Index).Value = strSkCode
                sprV.Cells(Row, sprV.Columns("한글명칭").Index).Value = strkrName
                sprV.Cells(Row, sprV.Columns("영문명칭").Index).Value = strEngName

            Next
        End If
        ' The caller's table is disposed here, so it must not be reused afterwards.
        dT.Dispose()

        sprV = Nothing
    End Sub

    Private Sub spr_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles spr.CellDoubleClick
        If e.ColumnHeader Then Exit Sub
        If e.RowHeader Then Exit Sub

        Dim SP As FarPoint.Win.Spread.SheetView = spr.Sheets(0)
        Dim strSkCode As String = Trim(SP.Cells(e.Row, SP.Columns("변경코드").Index).Value)

        ' A blank code cell leaves skCode unchanged and the form open.
        If strSkCode <> "" Then
            skCode = strSkCode
            Me.Close()
        End If
        SP = Nothing
    End Sub

End Class
