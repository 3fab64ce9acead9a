' Builds special-list rows for one saup, either from the monthly jr table or from admission
' periods, with disease rows from nmsgdis joined through the patient's jumin. JinDb decides which
' database holds the jr tables, based on that saup's kSetup11 setting. Both queries map each
' result row through the SpecialListModel reader constructor.
Imports pelnodexModCommon
Imports ConvenientLib.Common.Sqls
Imports pelnodexModCommon.modCommon
Public Class SpecialListRepository
    Private ReadOnly _saup As String
    Private ReadOnly Property Hanbang As String
        Get
            ' The Boolean comparison is stored in a String property as "True" or "False" and
            ' converted back in JinDb. Val turns non-numeric saup text into 0, so that case reads
            ' WKSREC(0).
            Return WKSREC(CInt(Val(_saup))).kSetup11 = "Y"
        End Get
    End Property

    Private ReadOnly Property JinDb As String
        Get
            ' The saup text is appended to the directory name, so saup "01" with kSetup11 "Y"
            ' gives MisDir followed by "01".
            Return If(Hanbang, WSREC.MisDir, WSREC.JinryoDir) + _saup
        End Get
    End Property

    Public Sub New(saup As String)
        _saup = saup
    End Sub

    ''' <summary>
    ''' 해당년월 질병대상자 명단
    ''' </summary>
    Public Function GetWeModels(year As Integer, month As Integer) As List(Of SpecialListModel)
        ' The month is padded to two digits, so month 3 gives jr, the four-digit year, then "03".
        ' The table must exist in JinDb for the query to run.
        Dim tableName = $"jr{year}{month:00}"
        Dim sql = $"
SELECT jr_chart, jr_suname, jr_ymd, jr_yuhyung, jr_jinchal,
       wj_sex, wj_birthday,
       ndis_index, ndis_symd, ndis_eymd, ndis_specialkiho, ndis_number
FROM {JinDb}.{tableName}
INNER JOIN wj
ON jr_chart = wj_chart
INNER JOIN nmsgdis
ON wj_jumin = ndis_jumin
AND ndis_index IN ('2', '4', '5', '9', 'E', 'F', 'I', 'J', 'K', 'L', 'M', 'P')
WHERE jr_yuhyung IN ('04', '05')
AND jr_weibgu = '2'
GROUP BY jr_chart, jr_ymd, jr_yuhyung, jr_jinchal
ORDER BY jr_chart, jr_ymd, jr_yuhyung, jr_jinchal"

        Using dr = MyReader(myCon, sql, WSREC.DBDir)
            Dim list As List(Of SpecialListModel) = New List(Of SpecialListModel)()
            While dr.Read()
                list.Add(New SpecialListModel(dr))
            End While
            Return list
        End Using
    End Function

    Public Function GetIbModels(year As Integer, month As Integer) As List(Of SpecialListModel)
        ' sYmd and eYmd are the first and last day of the month; DaysInMonth gives 29 for February
        ' in a leap year.
        Dim sYmd = New DateTime(year, month, 1).ToString("yyyyMMdd")
        Dim eYmd = New DateTime(year, month, DateTime.DaysInMonth(year, month)).ToString("yyyyMMdd")
        Dim sql =
            $"
SELECT it_chart, it_suname, it_ibymd, ch_yuhyung, ch_startymd, ch_endymd,
       wj_sex, wj_birthday,
       ndis_index, ndis_symd, ndis_eymd, ndis_specialkiho, ndis_number,
       @bshdata:= usf_bsh_latestdata(it_chart, ch_startymd, it_ibymd),
       usf_bsh_conv('jinchal', @bshdata) it_jinchal,
       usf_bsh_conv('bscode', @bshdata) it_bscode
FROM it
INNER JOIN ich
ON it_auto = ch_itauto
INNER JOIN wj
ON it_chart = wj_chart
INNER JOIN nmsgdis 
ON wj_jumin = ndis_jumin
AND ndis_index IN ('2', '4', '5', '9', 'E', 'F', 'I', 'J', 'K', 'L', 'M', 'N', 'O', 'P', 'Q')
WHERE ch_startymd <= '{eYmd}'
AND (ch_endymd = '' OR ch_endymd >= '{sYmd}')
AND ch_yuhyung in ('04', '05')
AND ch_jabo < '1'
GROUP BY ch_auto
ORDER BY ch_chart, ch_startymd, ch_yuhyung "

        Using dr = MyReader(myCon, sql, WSREC.DBDir)
            Dim list As List(Of SpecialListModel) = New List(Of SpecialListModel)()
            While dr.Read()
                list.Add(New SpecialListModel(dr))
            End While
            Return list
        End Using
    End Function

End Class
