' Infers what kind of patient search the typed text means, queries the repositories and pushes the
' results to the view. The public LoadData(value) shows the text in the view and then calls the
' private LoadData, which classifies the text with SetSearchKind, resets or advances the paging
' index and picks a path. Phone and first-visit searches return sorted joined tuples. Every other
' kind accumulates rows into the cached _wjDt table. LoadData(readNext) reuses the stored _value,
' and LoadBhData later patches cached rows by chart number.
Imports pelnodexModCommon.modCommon
Imports torneNor.Pop
Imports torneNor.Repositories
Imports System.Data
Imports pelnodexModCommon
Imports pelnodexVarSetup
Imports System.Runtime.CompilerServices

Public Class PatientSearchController

    Private ReadOnly _view As IPatientSearch
    Private _value As String
    Private _limitIndex As Integer
    Private _searchKind As PatientSearch
    Private _wjDt As DataTable = New DataTable

    Private _isFirstLoad As Boolean = True
    Public Property SelectedValue As PatientSearchValue

    ''' <summary>
    ''' A kind chosen explicitly in the view wins. Only when the view is set to 통합검색 is the kind
    ''' inferred from the text used.
    ''' </summary>
    Private ReadOnly Property SearchKind As PatientSearch
        Get
            If _view.SearchKind = PatientSearch.통합검색 Then Return _searchKind
            Return _view.SearchKind
        End Get
    End Property
    ''' <summary>
    ''' ByRef lets the caller's variable receive the ordered sequence. 생년월일 and 주민번호 keep the
    ''' repository order.
    ''' </summary>
    Private Sub SortJoinData(ByRef joinData As IEnumerable(Of (WjModel, BhModel)))
        Select Case SearchKind
            Case PatientSearch.수진자명
                joinData = joinData.OrderBy(Function(s) s.Item1.suname).ThenBy(Function(s) s.Item1.birthday)
            Case PatientSearch.전화번호
                joinData = joinData.OrderBy(Function(s) s.Item1.tel).ThenBy(Function(s) s.Item1.suname).ThenBy(Function(s) s.Item1.birthday)
            Case PatientSearch.최초내원일
                joinData = joinData.OrderBy(Function(s) s.Item1.fymd).ThenBy(Function(s) s.Item1.suname).ThenBy(Function(s) s.Item1.birthday)
            Case PatientSearch.최종내원일
                joinData = joinData.OrderBy(Function(s) s.Item1.lymd).ThenBy(Function(s) s.Item1.suname).ThenBy(Function(s) s.Item1.birthday)
            Case PatientSearch.유형
                joinData = joinData.OrderBy(Function(s) s.Item2.yuhyung).ThenBy(Function(s) s.Item1.suname).ThenBy(Function(s) s.Item1.birthday)
            Case PatientSearch.피보험자성명
                joinData = joinData.OrderBy(Function(s) s.Item2.piboname).ThenBy(Function(s) s.Item1.birthday)
            Case PatientSearch.생년월일, PatientSearch.주민번호
        End Select
    End Sub
    ''' <summary>
    ''' Rows with a null 유형 get their 유형, 피보성명 and 종별 filled from BhRepository.SaveBhLatest for that
    ''' row's chart number.
    ''' </summary>
    Private Sub InsertInjukDataTableIfBhEmpty(dt As DataTable)
        Dim rows = dt.Select("유형 IS NULL")
        For Each row In rows
            Dim bh = BhRepository.SaveBhLatest(CStr(row("차트번호")))
            row("유형") = bh.yuhyung
            row("피보성명") = bh.piboname
            row("종별") = bh.jongbl
        Next
    End Sub
    Private Sub LoadData(value As String, readNext As Boolean)
        SetSearchKind(value)

        ' A fresh search clears the cached rows and restarts the index at 0. Reading the next page
        ' increments the index before fetching.
        If readNext Then
            _limitIndex += 1
        Else
            _limitIndex = 0 ' 0으로 초기화
            _wjDt.Rows.Clear()
        End If

        ' A fetch runs only for chart-number searches, empty text or index 0. For example,
        ' readNext on a 수진자명 search raises the index to 1 and loads nothing.
        If SearchKind = PatientSearch.차트번호 OrElse value = "" OrElse _limitIndex <= 0 Then
            _value = value
            value = SqlStr(value?.Trim(), 0)
            Dim wjRepo As New WjRepository(SearchKind, value, _limitIndex)
            Dim joinData As IEnumerable(Of (WjModel, BhModel))
            Select Case SearchKind
                Case PatientSearch.전화번호, PatientSearch.최초내원일
                    joinData = wjRepo.GetWjsJoinBh()
                    SortJoinData(joinData)
                    _view.LoadData(joinData, readNext)
                Case Else
                    Dim dt As DataTable = wjRepo.GetInjukDataTable()
                    InsertInjukDataTableIfBhEmpty(dt)
                    ' The first result replaces the cache. Later results are merged into it, so
                    ' the view receives every row read so far.
                    If _wjDt.Rows.Count = 0 Then
                        _wjDt = dt
                    Else
                        _wjDt.Merge(dt)
                    End If
                    ' _isFirstLoad is true only for the first table load in this controller's
                    ' lifetime.
                    _view.LoadData(_wjDt, _isFirstLoad)
                    If _isFirstLoad Then _isFirstLoad = False
            End Select
        End If
    End Sub

    Friend Sub LoadBhData(charts As List(Of String))
        Dim bhDicts = BhRepository.GetBhDictFromCharts(charts)

        ' Charts with no entry in the dictionary leave their rows untouched.
        For i = 0 To charts.Count - 1
            Dim chart = charts(i)
            Dim bh As BhModel = Nothing
            Dim rows = _wjDt.Select($"차트번호 = '{chart}'")
            If bhDicts.TryGetValue(chart, bh) Then
                For Each row In rows
                    row("유형") = bh.yuhyung
                    row("피보성명") = bh.piboname
                    row("종별") = bh.jongbl
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Registers this controller with the view and prepares its combo box and info text before any
    ''' search.
    ''' </summary>
    Public Sub New(view As IPatientSearch)
        _view = view
        view.SetController(Me)
        view.SetComboBox()
        view.SetSearchInfoText(PatientSearch.통합검색)
    End Sub

    Friend Function SelectChart() As Boolean

        SelectedValue = _view.GetSelectedValue()

        ' Succeeds only when the view returns a selection with a non-empty chart.
        Return Not String.IsNullOrEmpty(SelectedValue?.Chart)
    End Function

    Public Sub LoadData(value As String)
        _view.SetSearchText(value)
        LoadData(value, False)
    End Sub

    Public Sub LoadData(readNext As Boolean)
        LoadData(_value, readNext)
    End Sub

    Friend Sub SetSearchKind(searchText As String)
        _searchKind = PatientSearch.통합검색

        ' With a dash, "1990-01-01" (10 chars, a valid date) becomes 생년월일 and "010-1234-5678"
        ' becomes 전화번호.
        If InStr(searchText, "-") > 0 Then
            If Len(searchText) = 10 AndAlso IsDate(searchText) Then
                _searchKind = PatientSearch.생년월일
            Else
                _searchKind = PatientSearch.전화번호
            End If
            ' 숫자로 변환 가능하면 '차트번호, '유형', '보험주민번호로
        ElseIf IsNumeric(searchText) Then

            If Len(searchText) = 2 AndAlso Mid(searchText, 1, 1) = "0" Then
                _searchKind = PatientSearch.유형
            ElseIf Len(searchText) = 8 AndAlso IsDate(Format(Val(searchText), "0000-00-00")) Or IsDate(searchText) Then
                _searchKind = PatientSearch.생년월일
            ElseIf Len(searchText) >= 13 Then
                _searchKind = PatientSearch.주민번호
            ElseIf Len(searchText) > 8 Then
                _searchKind = PatientSearch.전화번호
            Else
                _searchKind = PatientSearch.차트번호
            End If
        Else
            ' Comparing to Nothing is also true for an empty string, so blank text stays 통합검색.
            ' Other non-numeric text becomes 수진자명.
            _searchKind = If(searchText = Nothing, PatientSearch.통합검색, PatientSearch.수진자명)
        End If

        _view.SetSearchInfoText(SearchKind)
    End Sub

End Class
