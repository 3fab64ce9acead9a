' Loads the code and name of every row in the mrform table, ordered by code, into a list of
' MrfModel values that the form picker dialog displays.
Option Explicit On

Imports pelnodexModCommon

Friend Structure MrfModel
    Public code As String
    Public name As String

    Public Sub New(dR As DataRow)
        ' Concatenating with an empty string turns a DBNull column into text before trimming.
        code = Trim(dR("mrf_code") & "")
        name = Trim(dR("mrf_name") & "")
    End Sub
End Structure

Friend Class MrfViewModel

    Public Shared Function GetMrFormList() As List(Of MrfModel)
        Dim mrfList As List(Of MrfModel) = New List(Of MrfModel)
        Dim sql As String = "SELECT mrf_code, mrf_name FROM mrform ORDER BY mrf_code "
        Dim dt As DataTable = modCommon.My_SELECT(modCommon.myCon, sql, "emr")

        If dt.Rows.Count > 0 Then
            For Each dR As DataRow In dt.Rows
                mrfList.Add(New MrfModel(dR))
            Next
        End If
        dt.Dispose()

        Return mrfList
    End Function


End Class
