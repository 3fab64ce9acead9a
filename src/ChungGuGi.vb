' Fetches the claim patients for one type and visit flag. If there are none, it shows a message
' and returns Nothing. Otherwise it opens the list modally and returns the chosen row.
Imports MySql.Data.MySqlClient
Imports pelnodexModCommon.modCommon
''' <summary>
''' 청구 환자데이터
''' </summary>
Public Class ChungGuGi
    Public Function ListShow(ByVal database As String, ByVal tableName As String, ByVal Ym As String, ByVal weibgu As String, ByVal yuhyung As String) As frm청구환자리스트.GiModel
        Dim giData As List(Of frm청구환자리스트.GiModel) = frm청구환자리스트.GiData.GetGiList(database, tableName, yuhyung, weibgu)
        If giData Is Nothing OrElse giData.Count = 0 Then
            Msg("조회된 데이터가 없습니다.", MessageBoxButtons.OK, 1, "")
            Return Nothing
        End If
        Dim frm As New frm청구환자리스트(Ym, weibgu, yuhyung, giData)
        frm.ShowDialog()
        ' Without a double-click, gi keeps its default value, with every field Nothing.
        Dim result As frm청구환자리스트.GiModel = frm.gi
        frm.Dispose()
        Return result
    End Function
End Class
