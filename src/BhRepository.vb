' Loads insurance records from the bh table for one chart or many, and keeps the bh_latest table
' pointing at each chart's newest record. GetLatestModel picks the row with the highest bh_chymd.
' SaveBhLatest stores that row's bh_auto in bh_latest. GetBhDictFromCharts reads bh_latest joined
' back to bh, so a chart appears in its result only after SaveBhLatest has run for it.
Imports ConvenientLib.Common.Sqls
Imports pelnodexModCommon
Imports pelnodexModCommon.modCommon
Imports MySql.Data.MySqlClient
Public Class BhRepository
    ''' <summary>
    ''' 환자별 최근 보험 정보 조회
    ''' </summary>
    ''' <param name="charts">환자</param>
    Public Shared Function GetBhDictFromCharts(charts As IEnumerable(Of String)) As Dictionary(Of String, BhModel)
        Dim dict = New Dictionary(Of String, BhModel)()
        Dim sql As String =
        $"
SELECT bh.bh_chart, bh.bh_yuhyung, bh.bh_jongbl, bh.bh_piboname FROM bh_latest bhl
INNER JOIN bh
ON bhl.bh_auto = bh.bh_auto
WHERE bhl.bh_chart IN ('{String.Join("','", charts.Select(Function(c) MySqlHelper.EscapeString(If(c, ""))))}')
ORDER BY NULL "
        Using dr = MyReader(myCon, sql, WSREC.DBDir)
            While dr.Read()
                Dim newBh = New BhModel()
                Dim oldBh = New BhModel()
                DataReaderEx.SetFieldsFromStruct(Of BhModel)(newBh, dr)
                ' If a chart comes back more than once, the entry with the larger chymd is kept;
                ' on equal values the first row read stays.
                If dict.TryGetValue(newBh.chart, oldBh) Then
                    If (newBh.chymd > oldBh.chymd) Then
                        dict(newBh.chart) = newBh
                    End If
                Else
                    dict.Add(newBh.chart, newBh)
                End If
            End While
        End Using
        Return dict
    End Function

    Public Shared Function SaveBhLatest(chart As String) As BhModel
        Dim bh = GetLatestModel(chart)
        Dim sql As String = $"
REPLACE bh_latest SET
  bh_chart = '{MySqlHelper.EscapeString(If(chart, ""))}'
, bh_auto = {bh.auto}"
        My_EXECUTE(myCon, sql, WSREC.DBDir)
        Return bh
    End Function

    ''' <summary>
    ''' 환자의 가장 최근 보험 정보 로드
    ''' </summary>
    Public Shared Function GetLatestModel(chart As String) As BhModel
        Dim sql As String =
        $"
SELECT bh_auto, bh_yuhyung, bh_piboname, bh_jongbl FROM bh
WHERE bh_chart = '{MySqlHelper.EscapeString(If(chart, ""))}'
ORDER BY bh_chymd DESC 
LIMIT 1"
        Using dr As MySql.Data.MySqlClient.MySqlDataReader = MyReader(myCon, sql, WSREC.DBDir)
            If (dr.Read()) Then
                Dim bh As New BhModel()
                DataReaderEx.SetFieldsFromStruct(Of BhModel)(bh, dr)
                Return bh
            Else
                ' A chart with no bh rows yields Nothing, so callers must check before reading
                ' fields.
                Return Nothing
            End If

        End Using
    End Function
End Class
