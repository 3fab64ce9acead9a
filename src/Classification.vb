' Returns the trimmed kt_myung names, in kt_code order, of rows whose code starts with 62 and
' whose third and fourth characters are not 00.
Imports MySql.Data.MySqlClient
Imports pelnodexModCommon.modCommon
''' <summary>
''' 분류표
''' </summary>
Public Class Classification
    Public Shared Function GetBases() As List(Of String)
        Dim codeSql As String = "
SELECT kt_myung FROM kt 
WHERE kt_code LIKE '62%' 
AND SUBSTRING(kt_code , 3, 2) <> '00' 
ORDER BY kt_code "
        Using dr As MySqlDataReader = MyReader(myCon, codeSql, WSREC.DBDir)
            Dim result As New List(Of String)
            While dr.Read()
                ' Appending "" turns DBNull into an empty string.
                result.Add(Trim(dr("kt_myung") & ""))
            End While
            Return result
        End Using
    End Function
End Class
