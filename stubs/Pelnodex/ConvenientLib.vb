' Stand-in for the maker's ConvenientLib, which can't be had here: Common.Sqls (DataReaderEx, filling
' objects from a reader by column name) and AddressSearchAPI (the road-address web API client; here it
' searches the road-address tables post5* of the "post" database instead of the web service).
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports MySql.Data.MySqlClient
Imports ConvenientLib.AddressSearchAPI.Models

Namespace ConvenientLib.Common.Sqls

    Public Module DataReaderEx

        ''' <summary>Fills the fields (and properties) of obj from the current row; column xx_name fills member name.</summary>
        <Extension>
        Public Sub SetFieldsFromStruct(Of T)(ByRef obj As T, dr As IDataRecord)
            Fill(obj, dr, "_"c)
        End Sub

        ''' <summary>Fills the properties (and fields) of obj (of class T) from the current row; sep NullChar matches whole column names only.</summary>
        <Extension>
        Public Sub SetProperties(Of T)(obj As Object, dr As IDataRecord, Optional sep As Char = "_"c)
            Fill(obj, dr, sep)
        End Sub

        <Extension>
        Public Sub SetProperties(obj As Object, dr As IDataRecord, Optional sep As Char = "_"c)
            Fill(obj, dr, sep)
        End Sub

        Private Sub Fill(Of T)(ByRef obj As T, dr As IDataRecord, sep As Char)
            ' A structure is filled in one box, typed ValueType so that VB does not copy it on the way, and read back.
            Dim box As ValueType = Nothing
            Dim ref As Object = Nothing
            If GetType(T).IsValueType Then box = DirectCast(CObj(obj), ValueType) Else ref = obj
            If box Is Nothing AndAlso ref Is Nothing Then Exit Sub
            Const flags = BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase
            Dim type = If(box IsNot Nothing, GetType(T), ref.GetType())
            For i = 0 To dr.FieldCount - 1
                Dim column = dr.GetName(i)
                Dim name = column
                If sep <> ControlChars.NullChar AndAlso column.IndexOf(sep) > 0 Then name = column.Substring(column.IndexOf(sep) + 1)
                Dim value = dr.GetValue(i)
                Dim v As Object = Nothing
                Dim f = If(type.GetField(name, flags), type.GetField(column, flags))
                If f IsNot Nothing Then
                    If ConvertTo(value, f.FieldType, v) Then
                        If box IsNot Nothing Then f.SetValue(box, v) Else f.SetValue(ref, v)
                    End If
                    Continue For
                End If
                Dim p = If(type.GetProperty(name, flags), type.GetProperty(column, flags))
                If p IsNot Nothing AndAlso p.CanWrite AndAlso p.GetIndexParameters().Length = 0 AndAlso ConvertTo(value, p.PropertyType, v) Then
                    If box IsNot Nothing Then p.SetValue(box, v, Nothing) Else p.SetValue(ref, v, Nothing)
                End If
            Next
            If box IsNot Nothing Then obj = DirectCast(CObj(box), T)
        End Sub

        Private Function ConvertTo(value As Object, target As Type, ByRef result As Object) As Boolean
            If target Is GetType(String) Then
                result = If(IsDBNull(value), "", Convert.ToString(value, Globalization.CultureInfo.InvariantCulture))
                Return True
            End If
            If IsDBNull(value) OrElse value Is Nothing Then
                result = If(target.IsValueType, Activator.CreateInstance(target), Nothing)
                Return True
            End If
            Try
                Dim t = If(Nullable.GetUnderlyingType(target), target)
                If TypeOf value Is String AndAlso t IsNot GetType(String) AndAlso Trim(CStr(value)) = "" Then
                    result = Activator.CreateInstance(t)
                Else
                    result = Convert.ChangeType(value, t, Globalization.CultureInfo.InvariantCulture)
                End If
                Return True
            Catch ex As Exception When TypeOf ex Is InvalidCastException OrElse TypeOf ex Is FormatException OrElse TypeOf ex Is OverflowException
                Return False
            End Try
        End Function

    End Module

End Namespace

Namespace ConvenientLib.AddressSearchAPI.Models

    ''' <summary>The result state of a search: ErrorCode "0" is success.</summary>
    Public Class AddressCommon
        Public Property ErrorCode As String = "0"
        Public Property ErrorMessage As String = ""
        Public Property TotalCount As Integer
    End Class

    ''' <summary>One road address.</summary>
    Public Class AddressDetail
        Public Property 우편번호 As String = ""
        Public Property 도로명주소 As String = ""
        Public Property 도로명주소1 As String = ""
        Public Property 도로명 As String = ""
        Public Property 읍면동명 As String = ""
        Public Property 건물명 As String = ""
        Public Property 건물본번 As String = ""
        Public Property 건물부번 As String = ""
    End Class

End Namespace

Namespace ConvenientLib.AddressSearchAPI

    ''' <summary>
    ''' Road-address search by keyword, page by page. Every keyword (split on spaces) must appear in
    ''' the address; the rows come from the post5* tables of the "post" database. There is no web
    ''' service here to check the key against, so the key is taken and not checked.
    ''' </summary>
    Public Class AddressSearcher
        Private ReadOnly _pageSize As Integer
        Private _keyword As String = ""

        Public Property CurrentPage As Integer
        Public Property Common As AddressCommon = New AddressCommon
        Public Property Details As List(Of AddressDetail) = New List(Of AddressDetail)

        Public Sub New(apiKey As String, pageSize As Integer)
            _pageSize = If(pageSize > 0, pageSize, 10)
        End Sub

        Public Function Search(keyword As String) As Task(Of Boolean)
            _keyword = Trim(keyword & "")
            CurrentPage = 0
            Return SearchPage(1)
        End Function

        ''' <summary>Loads page n into Details; False when there is nothing (more) to show.</summary>
        Public Async Function SearchPage(page As Integer) As Task(Of Boolean)
            If _keyword = "" Then
                Common = New AddressCommon With {.ErrorCode = "E0005", .ErrorMessage = "검색어가 입력되지 않았습니다."}
                Details = New List(Of AddressDetail)
                Return False
            End If
            Dim keyword = _keyword
            Dim result = Await Task.Run(Function() Query(keyword, page))
            If page > 1 AndAlso result.Item2.Count = 0 Then Return False
            Common = New AddressCommon With {.TotalCount = result.Item1}
            Details = result.Item2
            CurrentPage = page
            Return True
        End Function

        Private Function Query(keyword As String, page As Integer) As (Integer, List(Of AddressDetail))
            Dim list As New List(Of AddressDetail)
            Using con As New MySqlConnection(pelnodexModCommon.modCommon.ConnectionString("post"))
                con.Open()
                Dim tables As New List(Of String)
                Using cmd As New MySqlCommand("SELECT TABLE_NAME FROM information_schema.TABLES WHERE TABLE_SCHEMA = 'post' AND TABLE_NAME LIKE 'post5%' ORDER BY TABLE_NAME", con)
                    Using r = cmd.ExecuteReader()
                        While r.Read()
                            tables.Add(r.GetString(0))
                        End While
                    End Using
                End Using
                If tables.Count = 0 Then Return (0, list)

                Dim words = keyword.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
                Dim where = String.Join(" AND ", words.Select(Function(w, i) $"CONCAT_WS(' ', pt_post, pt_myung, pt_yakching, pt_bunji, pt_dong, pt_apt, pt_juso) LIKE @k{i}"))
                Dim union = String.Join(" UNION ALL ", tables.Select(Function(t) $"SELECT pt_post, pt_myung, pt_yakching, pt_bunji, pt_seq, pt_dong, pt_apt, pt_juso FROM `{t}` WHERE {where}"))
                Dim total As Integer
                Using cmd As New MySqlCommand($"SELECT COUNT(*) FROM ({union}) a", con)
                    AddWords(cmd, words)
                    total = Convert.ToInt32(cmd.ExecuteScalar())
                End Using
                Using cmd As New MySqlCommand($"SELECT * FROM ({union}) a ORDER BY pt_post, pt_seq, pt_bunji LIMIT @off, @size", con)
                    AddWords(cmd, words)
                    cmd.Parameters.AddWithValue("@off", (Math.Max(page, 1) - 1) * _pageSize)
                    cmd.Parameters.AddWithValue("@size", _pageSize)
                    Using r = cmd.ExecuteReader()
                        While r.Read()
                            Dim s = Function(col As String) Trim(r(col) & "")
                            Dim bunji = s("pt_bunji").Split("-"c)
                            Dim part1 = String.Join(" ", {s("pt_myung"), s("pt_yakching"), s("pt_bunji")}.Where(Function(x) x <> ""))
                            Dim extra = String.Join(", ", {s("pt_dong"), s("pt_apt")}.Where(Function(x) x <> ""))
                            list.Add(New AddressDetail With {
                                .우편번호 = s("pt_post"),
                                .도로명 = s("pt_yakching"),
                                .읍면동명 = s("pt_dong"),
                                .건물명 = s("pt_apt"),
                                .건물본번 = bunji(0),
                                .건물부번 = If(bunji.Length > 1, bunji(1), ""),
                                .도로명주소1 = part1,
                                .도로명주소 = If(s("pt_juso") <> "", s("pt_juso"), part1 & If(extra = "", "", $" ({extra})"))
                            })
                        End While
                    End Using
                End Using
                Return (total, list)
            End Using
        End Function

        Private Shared Sub AddWords(cmd As MySqlCommand, words As String())
            For i = 0 To words.Length - 1
                cmd.Parameters.AddWithValue($"@k{i}", "%" & words(i) & "%")
            Next
        End Sub
    End Class

End Namespace
