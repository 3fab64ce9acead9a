' Fetches one JkModel for a code, limited to rows dated up to today.
Imports pelnodexModCommon
Imports pelnodexModCommon.modCommon

Public Class HJkRepository

    ''' <summary>
    ''' 최근기준약제 가져옴
    ''' </summary>
    Public Shared Function GetLatestModel(ysCode As String) As JkModel
        Dim sWhere As String
        Dim sSelect As String

        ' jk_ymd is compared as text to today's yyyymmdd string, so the formats must match.
        sWhere = $"AND jk_code = '{SqlStr(ysCode, 0)}' AND jk_ymd <= DATE_FORMAT(NOW(), '%Y%m%d')"

        sSelect = "jk_ycode, jk_kormyung"

        Return JkData.GetModel(sSelect, sWhere, True)
    End Function

End Class
