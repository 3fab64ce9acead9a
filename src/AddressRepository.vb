' Looks up postal addresses in three ways: jibun rows from the pt table, road-name rows from a
' table named post5 plus the sido argument, and road-name results from an address search API. Both
' SQL paths append a WHERE filter built by MakeQuery, which turns space-separated keywords into
' LIKE clauses, and every path returns AddressModel lists. The API searcher is created once and
' kept, so GetDoroAddressesNextPageFromAPI continues the paging of the last
' GetDoroAddressesFromAPI call on the same instance.
Imports System.Data.SqlClient
Imports System.Net.Http
Imports System.Runtime.CompilerServices
Imports pelnodexModCommon
Imports pelnodexModCommon.CsUtil.Helpers
Imports pelnodexModComRecord.CommonConst.Script.General
Imports pelnodexModComRecord.CommonConst.Script.Rec
Imports ConvenientLib.AddressSearchAPI
Imports ConvenientLib.AddressSearchAPI.Models
Imports MySql.Data.MySqlClient
Imports WebDriver
Imports WebDriver.Shared
Public Class AddressRepository
    Implements IAddressRepository

    ''' <summary>
    ''' Kept between calls so that the searcher's current page and details carry over from one
    ''' search to the next page request.
    ''' </summary>
    Private _addressSearcher As AddressSearcher

    Private ReadOnly Property AddressSearcher As AddressSearcher
        Get
            If _addressSearcher Is Nothing Then
                ' Built on first use with the API key from settings.
                _addressSearcher = New ConvenientLib.AddressSearchAPI.AddressSearcher(My.Settings.ADDRESS_SEARCH_APIKEY, 100)
            End If
            Return _addressSearcher
        End Get
    End Property

    Private Function ConvertAddressDetailToAddressModel(details As List(Of AddressDetail)) As List(Of AddressModel)
        Dim rets As New List(Of AddressModel)

        ' When details is Nothing the comparison yields Nothing, which If treats as false, so both
        ' Nothing and an empty list give an empty result.
        If details?.Count > 0 Then
            For Each detail In details
                ' A main number "12" with sub-number "3" gives "12-3"; an empty sub-number gives
                ' just "12".
                Dim bunji As String = $"{detail.건물본번}{If(detail.건물부번 = "", "", $"-{detail.건물부번}")}"
                rets.Add(New AddressModel With {
                    .Myung = detail.도로명주소1,
                    .YakChing = $"{detail.도로명}({detail.읍면동명}) {detail.건물명} {bunji}",
                    .Post = detail.우편번호,
                    .Bunji = bunji,
                    .Dong = detail.읍면동명,
                    .Apt = detail.건물명,
                    .Juso = detail.도로명주소,
                    .Seq = detail.건물본번
                })
            Next
        End If

        Return rets
    End Function

    Private Function EscapeSql(value As String) As String
        ' Backslashes are doubled before quotes so that a trailing backslash cannot escape the
        ' doubled quote inside a MySQL string literal.
        Return Replace(Replace(value, "\", "\\"), "'", "''")
    End Function

    Private Function QuoteIdentifier(name As String) As String
        ' Table names cannot be passed as parameters, so the name is wrapped in backticks and any
        ' backtick inside it is doubled.
        Return $"`{Replace(name, "`", "``")}`"
    End Function

    Private Function MakeQuery(keywords() As String, idx As Integer) As String
        MakeQuery = ""
        Dim rQuery As String = ""
        Dim rAndValues As New List(Of String)
        Dim rOrValues As New List(Of String)
        Dim rColumns As New List(Of String)
        ' A single keyword that is numeric once its hyphens are removed is searched as a postal
        ' code, so "123-45" becomes pt_post = '12345'.
        If keywords.Length = 1 AndAlso IsNumeric(Replace(keywords(0), "-", "")) Then
            'Post 검색
            MakeQuery = $" AND pt_post = '{EscapeSql(Trim(Replace(keywords(0), "-", "")))}' "
        Else
            ' An idx other than 0, 1 or 2 adds no columns, so the method returns an empty filter.
            Select Case idx
                Case 0
                    rColumns.Add("pt_bunji")
                    rColumns.Add("pt_yakching")
                Case 1
                    rColumns.Add("pt_dong")
                    rColumns.Add("pt_doro")
                    rColumns.Add("pt_yakching")
                    rColumns.Add("pt_apt")
                Case 2
                    rColumns.Add("pt_yakching")
                    rColumns.Add("pt_apt")
            End Select

            For Each sCol As String In rColumns

                ' Repeated spaces in the search text give empty keywords, which become LIKE '%%'
                ' and match any non-null value.
                For Each skew As String In keywords
                    ' With idx 0, numeric keywords are tested only against pt_bunji and other
                    ' keywords only against pt_yakching; other idx values test every keyword
                    ' against every column.
                    If (idx <> 0) OrElse ((Not IsNumeric(Replace(skew, "-", "")) OrElse (sCol = "pt_bunji")) AndAlso (IsNumeric(Replace(skew, "-", "")) OrElse (sCol <> "pt_bunji"))) Then
                        rAndValues.Add($" {sCol} LIKE '%{EscapeSql(Trim(skew))}%' ")
                    End If
                Next
                ' A column is kept only if at least one keyword applies to it.
                If rAndValues.Count > 0 Then
                    rOrValues.Add(Join(rAndValues.ToArray(), " AND "))
                End If
                rAndValues.Clear()
            Next

            If rOrValues.Count > 0 Then
                ' Keywords for one column are ANDed, and the column groups are joined with AND for
                ' idx 0 and OR otherwise: idx 0 with "Main 12" gives ((pt_bunji LIKE '%12%') AND
                ' (pt_yakching LIKE '%Main%')).
                rQuery = $" AND (({Join(rOrValues.ToArray(), $") {IIf(idx = 0, "AND", "OR")} (")})) "
            End If

            MakeQuery = rQuery

        End If
    End Function

#Region "주소 조회"

    Public Function GetJibunAddresses(searchText As String) As List(Of AddressModel) Implements IAddressRepository.GetJibunAddresses
        Dim sSql As String
        sSql = $"
SELECT pt_post post   , pt_myung myung, pt_yakching yakching, 
       pt_no seq      , pt_ri dong    , pt_apt apt,
       pt_doseo bunji , '' as juso 
FROM pt  
WHERE IFNULL(pt_yakching, '') <> '' "

        ' With empty text there is no keyword filter, and the first 2000 rows in post and number
        ' order are returned.
        If searchText <> "" Then
            sSql &= MakeQuery(searchText.Split(" "), 2)
        End If

        sSql &= $" 
ORDER BY pt_post, pt_no
LIMIT 2000"
        Using rd = MyReader(myCon, sSql, WSREC.DBDir)

            Dim rets As New List(Of AddressModel)
            While rd.Read()
                rets.Add(New AddressModel(rd))
            End While
            Return rets
        End Using
    End Function

    Public Async Function GetDoroAddresses(sido As String, searchText As String) As Task(Of List(Of AddressModel)) Implements IAddressRepository.GetDoroAddresses
        ' The sido value is part of the table name, so it is quoted as an identifier rather than
        ' escaped as a string.
        Dim sDB As String = QuoteIdentifier($"post5{sido}")

        Dim sSql As String,
            oCS As CsMariaServer

        sSql = String.Format("
SELECT pt_post post   , pt_myung myung, CONCAT(pt_yakching,' ',pt_bunji) yakching, 
       pt_seq seq     , pt_dong dong, pt_apt apt, 
       pt_bunji bunji , pt_juso juso
FROM {0}
WHERE IFNULL(pt_yakching, '') <> '' ", sDB)

        If searchText <> "" Then
            sSql &= MakeQuery(searchText.Split(" "), 0)
        End If

        sSql &= $" 
ORDER BY NULL 
LIMIT 5000"

        oCS = New CsMariaServer("post")

        Using oCS
            Dim addressList As List(Of AddressModel) = New List(Of AddressModel)()
            Using rd As IDataReader = Await oCS.GetReaderAsync(sSql)
                While rd.Read()
                    addressList.Add(New AddressModel(rd))
                End While
            End Using

            Return (From a In addressList
                    Order By a.Post,
                             a.Seq,
                             a.Bunji).ToList()
        End Using
    End Function

    Public Async Function GetDoroAddressesFromAPI(searchText As String, errorMessageAction As Action(Of String)) As Task(Of List(Of AddressModel)) Implements IAddressRepository.GetDoroAddressesFromAPI
        Await AddressSearcher.Search(searchText)
        Dim common As AddressCommon = AddressSearcher?.Common
        ' A Nothing common block makes the comparison Nothing, so no callback is made; on an error
        ' code the converted details are still returned.
        If common?.ErrorCode <> "0" AndAlso errorMessageAction IsNot Nothing Then
            errorMessageAction(common?.ErrorMessage)
        End If
        Return ConvertAddressDetailToAddressModel(AddressSearcher.Details)
    End Function

    Public Async Function GetDoroAddressesNextPageFromAPI() As Task(Of List(Of AddressModel)) Implements IAddressRepository.GetDoroAddressesNextPageFromAPI
        Dim ret As Boolean = Await AddressSearcher.SearchPage(AddressSearcher.CurrentPage + 1)
        ' Returning Nothing rather than an empty list tells callers that the page request failed,
        ' as distinct from a page with no rows.
        If Not ret Then
            Return Nothing
        End If
        Return ConvertAddressDetailToAddressModel(AddressSearcher.Details)
    End Function

#End Region

End Class
