' Reads hhy rows into HhyModel lists in two ways: by a ys code through the hyh link table, or
' directly by hy_index. Both sort by hy_code and return an empty list when nothing matches.
Imports pelnodexModCommon
Imports pelnodexModCommon.modCommon
Imports MySql.Data.MySqlClient
Public Class HyRepository
    Public Shared Function GetHyList(ysCode As String) As List(Of HhyModel)
        ' Assigning to the function name sets the return value, so the list built here is what the
        ' caller receives.
        GetHyList = New List(Of HhyModel)
        Dim strSQL As String = ""
        strSQL = "
SELECT hhy.* FROM hyh, hhy 
WHERE yh_hcode = hy_code 
AND yh_code = '" & MySqlHelper.EscapeString(If(ysCode, "")) & "' 
AND yh_gubun = 'A' 
ORDER BY hy_code ASC "
        Dim rsDt As DataTable = My_SELECT(myCon, strSQL, modCommon.WSREC.DBDir)
        If rsDt.Rows.Count > 0 Then
            For Each dr As Object In rsDt.Rows
                GetHyList.Add(New HhyModel(dr))
            Next
        End If
        rsDt.Dispose()
    End Function
    Public Shared Function GetHyList(index As Integer) As List(Of HhyModel)
        GetHyList = New List(Of HhyModel)
        Dim strSQL As String = ""
        strSQL = " 
SELECT * FROM hhy 
WHERE hy_index = '" & index & "' 
ORDER BY hy_code ASC "

        Dim rsDt As DataTable = My_SELECT(myCon, strSQL, modCommon.WSREC.DBDir)
        If rsDt.Rows.Count > 0 Then
            For Each dr As Object In rsDt.Rows
                GetHyList.Add(New HhyModel(dr))
            Next
        End If
        rsDt.Dispose()
    End Function
End Class
