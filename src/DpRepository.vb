' Lists dp rows for a given gubun and leaves out the "00" code, optionally narrowed to one code.
Imports ConvenientLib.Common.Sqls
Imports pelnodexModCommon
Imports MySql.Data.MySqlClient
Public Class DpRepository
    Public Shared Function GetModels(gubun As String, code As String) As List(Of DpModel)
        Dim sql As String = $"
SELECT dp_code, dp_yoyangkiho, dp_myung FROM dp
WHERE dp_gubun = '{MySqlHelper.EscapeString(If(gubun, ""))}'
AND dp_code <> '00' "
        ' In Visual Basic a Nothing string equals "", so both Nothing and an empty code return
        ' every code for the gubun.
        If code <> "" Then
            sql &= $"
AND dp_code = '{MySqlHelper.EscapeString(code)}'"
        End If
        Using dr As MySql.Data.MySqlClient.MySqlDataReader = modCommon.MyReader(modCommon.myCon, sql, modCommon.WSREC.DBDir)
            Dim list As New List(Of DpModel)
            While dr.Read
                Dim dp = New DpModel()
                DataReaderEx.SetFieldsFromStruct(Of DpModel)(dp, dr)
                list.Add(dp)
            End While
            Return list
        End Using
    End Function

End Class
