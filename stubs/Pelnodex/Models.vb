' Stand-in for the maker's pelnodexModCommon models and data classes (rows of wj, bh, so, dp, hhy,
' hyh, jk, ys, hysk, nmsgdis, sdr, and the readers that fill them), which can't be had here.
' Rows fill by column name with the table prefix dropped (bh_chart -> chart).
Imports ConvenientLib.Common.Sqls
Imports MySql.Data.MySqlClient

Namespace pelnodexModCommon

    ''' <summary>A patient (wj) row.</summary>
    Public Structure WjModel
        Public auto As Long
        Public chart As String
        Public suname As String
        Public birthday As String
        Public sex As String
        Public tel As String
        Public hptel As String
        Public fymd As String
        Public lymd As String
        Public jinchal As String
        Public juso As String
        Public xray As String
    End Structure

    ''' <summary>An insurance history (bh) row.</summary>
    Public Structure BhModel
        Public auto As Long
        Public chart As String
        Public yuhyung As String
        Public piboname As String
        Public jongbl As String
        Public chymd As String
    End Structure

    ''' <summary>A promise-code (so) row.</summary>
    Public Structure SoModel
        Public code As String
        Public name As String
        Public myung As String
        Public gubun As String
    End Structure

    ''' <summary>A referring institution (dp) row.</summary>
    Public Structure DpModel
        Public code As String
        Public yoyangkiho As String
        Public myung As String
        Public gubun As String
    End Structure

    ''' <summary>An acupuncture point (hhy) row.</summary>
    Public Class HhyModel
        Public code As String
        Public myung As String
        Public index As String
        Public group As String
        Public groupname As String

        Public Sub New()
        End Sub

        Public Sub New(dr As DataRow)
            For Each col As DataColumn In dr.Table.Columns
                Dim v = If(IsDBNull(dr(col)), "", CStr(dr(col)))
                Select Case LCase(col.ColumnName)
                    Case "hy_code" : code = v
                    Case "hy_myung" : myung = v
                    Case "hy_index" : index = v
                    Case "hy_group" : group = v
                    Case "hy_groupname" : groupname = v
                End Select
            Next
        End Sub
    End Class

    ''' <summary>A fee-code to point link (hyh) row.</summary>
    Public Structure HyhModel
        Public code As String
        Public gubun As String
        Public hcode As String
        Public ycode As String
        Public seq As Integer
        Public kormyung As String
        Public hmyung As String
    End Structure

    ''' <summary>A drug price (jk / hjk) row.</summary>
    Public Structure JkModel
        Public code As String
        Public ycode As String
        Public kormyung As String
        Public ymd As String
    End Structure

    ''' <summary>A fee code (ys / hys) row.</summary>
    Public Structure YsModel
        Public code As String
        Public yakgu As String
    End Structure

    ''' <summary>A sub-point of a compound point (hysk) row.</summary>
    Public Structure HyskModel
        Public code As String
        Public index As String
        Public seq As String
        Public skcode As String
    End Structure

    ''' <summary>Rows of so in WSREC.DBDir.</summary>
    Public Class SoData
        Public Shared Function GetList(fields As String, whereTail As String) As List(Of SoModel)
            Return DataRows.ReadList(Of SoModel)($"SELECT {fields} FROM so WHERE 1=1 {whereTail}")
        End Function
    End Class

    ''' <summary>Rows of wj in WSREC.DBDir.</summary>
    Public Class WjData
        Public Shared Function GetDataTable(fields As String, whereTail As String) As DataTable
            Return modCommon.My_SELECT(modCommon.myCon, $"SELECT {fields} FROM wj WHERE 1=1 {whereTail}", modCommon.WSREC.DBDir)
        End Function
    End Class

    ''' <summary>The latest jk (or hjk for 한방) row matching whereTail.</summary>
    Public Class JkData
        Public Shared Function GetModel(fields As String, whereTail As String, Optional hanbang As Boolean = False) As JkModel
            Return DataRows.ReadList(Of JkModel)($"SELECT {fields} FROM {If(hanbang, "hjk", "jk")} WHERE 1=1 {whereTail} ORDER BY jk_ymd DESC LIMIT 1").FirstOrDefault()
        End Function
    End Class

    ''' <summary>The first ys (or hys for 한방) row matching whereTail.</summary>
    Public Class YsData
        Public Shared Function GetModel(fields As String, whereTail As String, Optional hanbang As Boolean = False) As YsModel
            Return DataRows.ReadList(Of YsModel)($"SELECT {fields} FROM {If(hanbang, "hys", "ys")} WHERE 1=1 {whereTail} LIMIT 1").FirstOrDefault()
        End Function
    End Class

    ''' <summary>Rows of hysk in WSREC.DBDir (whereTail may end with ORDER BY).</summary>
    Public Class HyskData
        Public Shared Function GetList(fields As String, whereTail As String) As List(Of HyskModel)
            Return DataRows.ReadList(Of HyskModel)($"SELECT {fields} FROM hysk WHERE 1=1 {whereTail}")
        End Function
    End Class

    Friend Module DataRows
        Function Query(sql As String, db As String, ParamArray args() As Object) As MySqlDataReader
            Return modCommon.ParamReader(sql, db, args)
        End Function

        ''' <summary>Runs sql on WSREC.DBDir and fills one T per row by column name.</summary>
        Function ReadList(Of T As New)(sql As String) As List(Of T)
            Dim list As New List(Of T)
            Using dr = modCommon.MyReader(modCommon.myCon, sql, modCommon.WSREC.DBDir)
                While dr.Read()
                    Dim item As New T
                    DataReaderEx.SetFieldsFromStruct(item, dr)
                    list.Add(item)
                End While
            End Using
            Return list
        End Function
    End Module

    ''' <summary>An eligibility notice (nmsgdis) of a patient.</summary>
    Public Class NmsgdisModel
        Public Property Index As String
        Public Property Specialkiho As String
        Public Property Symd As String
        Public Property Eymd As String
    End Class

    Public Class NmsgdisRepository
        ''' <summary>The patient's eligibility notices in force on ymd (matched by resident number).</summary>
        Public Shared Function GetList(chart As String, ymd As String) As List(Of NmsgdisModel)
            Dim list As New List(Of NmsgdisModel)
            Dim sql = "SELECT ndis_index, ndis_specialkiho, ndis_symd, ndis_eymd FROM nmsgdis
INNER JOIN wj ON wj_jumin = ndis_jumin
WHERE wj_chart = @chart AND ndis_symd <= @ymd AND (IFNULL(ndis_eymd, '') = '' OR ndis_eymd >= @ymd)
ORDER BY ndis_symd"
            Using dr = DataRows.Query(sql, modCommon.WSREC.DBDir, "@chart", chart, "@ymd", ymd)
                While dr.Read()
                    Dim m As New NmsgdisModel
                    DataReaderEx.SetProperties(m, dr)
                    list.Add(m)
                End While
            End Using
            Return list
        End Function
    End Class

    ''' <summary>A DRG code (sdr) row.</summary>
    Public Class DrModel
        Public Property Code As String
        Public Property Myung As String
        Public Property Ycode As String
    End Class

    Public Class DrRepository
        ''' <summary>The DRG codes (table sdr in WSREC.DBDir); empty when the table is not there yet.</summary>
        Public Shared Function GetDrCodeList() As List(Of DrModel)
            Dim list As New List(Of DrModel)
            If Not modCommon.TableExists(modCommon.WSREC.DBDir, "sdr") Then Return list
            Using dr = modCommon.MyReader(modCommon.myCon, "SELECT sdr_code, sdr_myung, sdr_ycode FROM sdr ORDER BY sdr_code", modCommon.WSREC.DBDir)
                While dr.Read()
                    Dim m As New DrModel
                    DataReaderEx.SetProperties(m, dr)
                    list.Add(m)
                End While
            End Using
            Return list
        End Function
    End Class

    Public Class JyRepository
        ''' <summary>
        ''' A patient's self-medication rows (jy_selfmed = 'Y') from the monthly jy&lt;yyyyMM&gt; tables
        ''' of the branch's database, from s to e.
        ''' </summary>
        Public Shared Function GetSelfMedDatas(saup As String, chart As String, weibgu As String, s As Date, e As Date) As List(Of pelnodexCalculateStructure.clsCalculateStructure.jyRecord)
            Dim list As New List(Of pelnodexCalculateStructure.clsCalculateStructure.jyRecord)
            Dim i = CInt(Val(saup))
            Dim db = If(i >= 0 AndAlso i < modCommon.WKSREC.Length AndAlso modCommon.WKSREC(i).kSetup11 = "Y", modCommon.WSREC.MisDir, modCommon.WSREC.JinryoDir) & saup
            If s = Date.MinValue OrElse e < s Then Return list
            For Each m In DateUtils.LoopMonthRange(s, e)
                Dim table = $"jy{m:yyyyMM}"
                If Not modCommon.TableExists(db, table) Then Continue For
                Dim sql = $"SELECT jy_ymd, jy_code, jy_myung, jy_qty, jy_cnt, jy_days FROM `{table}`
WHERE jy_chart = @chart AND jy_weibgu = @weibgu AND jy_selfmed = 'Y' AND jy_ymd BETWEEN @s AND @e
ORDER BY jy_ymd, jy_code"
                Using dr = DataRows.Query(sql, db, "@chart", chart, "@weibgu", weibgu, "@s", s.ToString("yyyyMMdd"), "@e", e.ToString("yyyyMMdd"))
                    While dr.Read()
                        Dim r As New pelnodexCalculateStructure.clsCalculateStructure.jyRecord
                        DataReaderEx.SetFieldsFromStruct(r, dr)
                        list.Add(r)
                    End While
                End Using
            Next
            Return list
        End Function
    End Class

    ''' <summary>The branches (saup codes) the host set in WKSREC.</summary>
    Public Class DoctorData
        Public Shared Function GetSaups(Optional filter As String = Nothing) As List(Of String)
            Dim list As New List(Of String)
            For Each k In modCommon.WKSREC
                Dim code = Trim(k.kSaup & "")
                If code <> "" AndAlso (filter Is Nothing OrElse code = filter) AndAlso Not list.Contains(code) Then list.Add(code)
            Next
            Return list
        End Function
    End Class

    ''' <summary>Inpatient qualification periods (it, ich).</summary>
    Public Class clsIt
        Public Structure Itch
            Public startYmd As String
            Public endYmd As String
        End Structure

        ''' <summary>
        ''' The latest qualification period of the chart in force on ymd (gubun "1": ch_jabo = '0').
        ''' With none, the period is ymd itself; an open end is today.
        ''' </summary>
        Public Shared Function GetSEymd(chart As String, ymd As String, Optional gubun As String = "") As Itch
            Dim r As New Itch With {.startYmd = ymd, .endYmd = ymd}
            Dim sql = $"SELECT ch_startymd, IFNULL(ch_endymd, '') ch_endymd FROM it
INNER JOIN ich ON it_chart = ch_chart AND it_ibymd = ch_ibymd
WHERE ch_chart = @chart AND ch_startymd <= @ymd
AND (ch_gubun = '0' OR ch_endymd >= @ymd OR IFNULL(ch_endymd, '') = '')
AND ch_jabo {If(gubun = "1", "= '0'", "<> '0'")}
ORDER BY ch_startymd DESC LIMIT 1"
            Using dr = DataRows.Query(sql, modCommon.WSREC.DBDir, "@chart", chart, "@ymd", ymd)
                If dr.Read() Then
                    r.startYmd = dr.GetString(0)
                    r.endYmd = dr.GetString(1)
                    If r.endYmd = "" Then r.endYmd = Format(Now, "yyyyMMdd")
                End If
            End Using
            Return r
        End Function
    End Class

End Namespace
