' Builds patient search queries against the wj table, optionally joined to each chart's latest bh
' record, and returns the rows either as a display DataTable or as model pairs. Each public method
' starts from its own base query or column list. It then appends the filter, ordering and paging
' clauses, in that order, from the search kind, value and page index fixed at construction.
' Because those fields are readonly, one instance always produces the same clauses. The two
' DataTable results then get ages computed and dates reformatted, and are keyed on chart number
' plus auto.
Imports pelnodexModCommon
Imports pelnodexModCommon.modCommon
Imports ConvenientLib.Common.Sqls
Imports MySql.Data.MySqlClient

Public Class WjRepository

    ''' <summary>
    ''' Page size for AddLimitQuery; page n starts at row n*100, so limitIndex 2 gives LIMIT 200,
    ''' 100.
    ''' </summary>
    Private Const limitCount As Integer = 100

    Private ReadOnly _searchKind As PatientSearch
    Private ReadOnly _value As String
    Private ReadOnly _limitIndex As Integer

    Private Shared ReadOnly Property WjFields As String
        Get
            Return "wj_chart, wj_suname, wj_birthday, wj_sex, wj_tel, wj_hptel, wj_fymd, wj_lymd, wj_jinchal, wj_juso, wj_xray"
        End Get
    End Property


    ''' <summary>
    ''' Maps an insurance-type label to the stored bh_yuhyung code; three spellings share "05", and
    ''' unmatched text such as "07" is returned unchanged, so a code can be searched directly.
    ''' </summary>
    Private Shared Function YuhyungTextToCode(text As String) As String
        Dim result = text
        Select Case text
            Case "보험"
                result = "04"
            Case "의료급여", "의급", "급여"
                result = "05"
            Case "일반"
                result = "06"
            Case "자보"
                result = "07"
            Case "산재"
                result = "08"
            Case "보험100%"
                result = "09"
        End Select
        Return result
    End Function


    ''' <summary>
    ''' Rows with an empty birthday keep the 0 selected as 나이. Appending "" turns DBNull into an
    ''' empty string before Trim.
    ''' </summary>
    Private Sub ReplaceInfoInDataTable(dt As DataTable)
        Dim nowDateString As String = DateTime.Now.ToString("yyyyMMdd")
        For Each row As DataRow In dt.Rows

            Dim birthDay As String = Trim(row("생년월일") & "")
            Dim firstHosDate As String = Trim(row("최초내원일") & "")
            Dim lastHosDate As String = Trim(row("최종내원일") & "")

            If birthDay <> "" Then
                Dim age As Integer = AgeCalculate2(nowDateString, birthDay)
                row("나이") = age
            End If

            row("생년월일") = sFormat(birthDay, "0000-00-00")
            row("최초내원일") = sFormat(firstHosDate, "0000-00-00")
            row("최종내원일") = sFormat(lastHosDate, "0000-00-00")
        Next
    End Sub


    Private Sub AddWhereQuery(ByRef query As String)

        ' An empty value adds no filter, so only sorting and paging shape the result.
        If _value = "" Then Exit Sub

        Select Case _searchKind
            Case PatientSearch.수진자명
                query += String.Format(vbCrLf & "AND wj_suname LIKE '{0}%'", MySqlHelper.EscapeString(_value))
            Case PatientSearch.생년월일
                Dim value As String = GetOnlyNumber(_value)
                query += String.Format(vbCrLf & "AND wj_birthday LIKE '{0}%'", value)
            Case PatientSearch.전화번호
                ' Wraps a column in REPLACE calls that strip '.', '-' and '/', so a stored
                ' 010-1234-5678 matches digit input 12345678 anywhere in either the landline or
                ' the mobile number.
                Dim v1 As Func(Of Object, String) = Function(x) String.Format("REPLACE(REPLACE(REPLACE({0}, '.', ''), '-', ''), '/', '')", x)
                Dim value As String = GetOnlyNumber(_value)
                query += String.Format(vbCrLf & "AND (INSTR({0}, '{1}') > 0 OR INSTR({2}, '{3}') > 0)", v1("wj_tel"), value, v1("wj_hptel"), value)
            Case PatientSearch.최초내원일
                Dim value As String = GetOnlyNumber(_value)
                query += String.Format(vbCrLf & "AND wj_fymd LIKE '{0}%'", value)
            Case PatientSearch.최종내원일
                Dim value As String = GetOnlyNumber(_value)
                query += String.Format(vbCrLf & "AND wj_lymd LIKE '{0}%'", value)
            Case PatientSearch.주민번호
                Dim value As String = GetOnlyNumber(_value)
                ' Equality against the SQL text returned by Encryptsql, inserted without added
                ' quotes.
                query += String.Format(vbCrLf & "AND wj_jumin = {0}", Encryptsql(value))
            Case PatientSearch.유형
                ' Exact match on the converted code, not a prefix match.
                query += String.Format(vbCrLf & "AND bh_yuhyung = '{0}' ", MySqlHelper.EscapeString(YuhyungTextToCode(_value)))
            Case PatientSearch.피보험자성명
                query += String.Format(vbCrLf & "AND bh_piboname LIKE '{0}%'", MySqlHelper.EscapeString(_value))
            ' Covers chart-number search: the value is parsed as an integer (0 if parsing fails)
            ' and zero-padded to 8 digits, so "123" returns charts from '00000123' onward.
            Case Else
                Dim value As Integer
                Integer.TryParse(_value, value)
                query += String.Format(vbCrLf & "AND wj_chart >= '{0:D8}'", value)
        End Select
    End Sub


    ''' <summary>
    ''' Sorts by the searched column, usually with the patient name as tiebreaker.
    ''' </summary>
    Private Sub AddSortQuery(ByRef query As String)

        Select Case _searchKind
            Case PatientSearch.수진자명
                query += vbCrLf & "ORDER BY wj_suname, wj_birthday "
            Case PatientSearch.생년월일
                query += vbCrLf & "ORDER BY wj_birthday, wj_suname "
            Case PatientSearch.전화번호
                query += vbCrLf & "ORDER BY wj_tel, wj_suname "
            Case PatientSearch.최초내원일
                query += vbCrLf & "ORDER BY wj_fymd, wj_suname "
            Case PatientSearch.최종내원일
                query += vbCrLf & "ORDER BY wj_lymd, wj_suname "
            Case PatientSearch.유형
                query += vbCrLf & "ORDER BY bh_yuhyung, wj_suname "
            Case PatientSearch.피보험자성명
                query += vbCrLf & "ORDER BY bh_piboname "
            Case PatientSearch.주민번호 '주민번호는 정렬 필요 없음
            Case Else
                query += vbCrLf & "ORDER BY wj_chart, wj_suname "
        End Select
    End Sub


    Private Sub AddLimitQuery(ByRef query As String)

        ' Paging applies only to chart-number searches or an empty value; any other filtered
        ' search returns every match.
        If _searchKind <> PatientSearch.차트번호 AndAlso _value <> "" Then Exit Sub
        query += String.Format(vbCrLf & "LIMIT {0}, {1}", _limitIndex * limitCount, limitCount)
    End Sub

    Public Sub New(searchKind As PatientSearch, value As String, limitIndex As Integer)

        _searchKind = searchKind
        _value = value
        _limitIndex = limitIndex
    End Sub


    Public Function GetInjukDataTable() As DataTable

        ' LEFT JOINs keep patients with no bh row, leaving the bh columns null. WHERE 1=1 lets
        ' every filter clause begin with AND.
        Dim query = "
SELECT wj_chart 차트번호, bh.bh_yuhyung 유형, wj_suname 수진자명, bh.bh_piboname 피보성명, wj_birthday 생년월일,
        wj_sex 성, 0 나이, wj_tel 전화번호, wj_hptel 휴대폰번호, wj_fymd 최초내원일, wj_lymd 최종내원일, bh.bh_jongbl 종별,
        wj_jinchal 진, wj_xray 기타, wj_juso 주소, wj_auto auto
FROM wj
LEFT JOIN bh_latest bhl
ON wj_chart = bhl.bh_chart
LEFT JOIN bh
ON bhl.bh_auto = bh.bh_auto
WHERE 1=1 "

        ' The order is required because MySQL expects WHERE, then ORDER BY, then LIMIT.
        AddWhereQuery(query)
        AddSortQuery(query)
        AddLimitQuery(query)

        Dim result = My_SELECT(myCon, query, WSREC.DBDir)
        ReplaceInfoInDataTable(result)
        ' The composite key is chart number plus wj_auto.
        result.PrimaryKey = {result.Columns("차트번호"), result.Columns("auto")}

        Return result
    End Function

    Public Function GetWjDataTable() As DataTable

        ' Starts as Nothing; appending a string to Nothing in VB yields that string. Columns that
        ' GetInjukDataTable reads from bh are filled with empty literals here, so both tables
        ' share the same column names.
        Dim query As String = Nothing

        AddWhereQuery(query)
        AddSortQuery(query)
        AddLimitQuery(query)

        Dim result = WjData.GetDataTable("
wj_chart 차트번호, '' 유형, wj_suname 수진자명, '' 피보성명, wj_birthday 생년월일,
wj_sex 성, 0 나이, wj_tel 전화번호, wj_hptel 휴대폰번호, wj_fymd 최초내원일, wj_lymd 최종내원일, '' 종별, wj_jinchal 진, wj_xray 기타, wj_juso 주소, wj_auto auto", query)
        ReplaceInfoInDataTable(result)
        result.PrimaryKey = {result.Columns("차트번호"), result.Columns("auto")}

        Return result
    End Function

    Public Function GetWjsJoinBh() As IEnumerable(Of (WjModel, BhModel))

        Dim result As New List(Of (WjModel, BhModel))
        Dim query = $"
SELECT {WjFields}, bh_yuhyung, bh_piboname, bh_jongbl FROM wj
LEFT JOIN bh_latest bhl
ON wj_chart = bhl.bh_chart
LEFT JOIN bh
ON bhl.bh_auto = bh.bh_auto
WHERE 1=1 "

        AddWhereQuery(query)
        AddSortQuery(query)
        AddLimitQuery(query)

        ' Each row fills both a WjModel and a BhModel from the same reader. All rows are read into
        ' the list before the reader is disposed.
        Using reader = MyReader(myCon, query, WSREC.DBDir)

            While reader.Read

                Dim wj As New WjModel
                Dim bh As New BhModel

                wj.SetFieldsFromStruct(reader)
                bh.SetFieldsFromStruct(reader)

                result.Add((wj, bh))
            End While
        End Using

        Return result
    End Function

End Class
