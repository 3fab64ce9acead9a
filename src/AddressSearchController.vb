' Connects an address-search view with an address repository and returns the user's chosen address
' through a callback. The constructor registers itself with the view, then fills the sido list and
' sets the starting search kind and text from the settings DTO. Search and SearchNext both go
' through GetAddresses, which picks the repository call from the view's SearchKind and wraps it in
' the IsLoading flag. JusoSelected hands the chosen row to the callback and closes the view, so
' the view must also be a Form.
Imports System.Threading.Tasks

''' <summary>
''' 우편번호 및 도로명주소 검색
''' </summary>
Public Class AddressSearchController
    Private ReadOnly _view As IAddressSearch
    Private ReadOnly _addressRepository As IAddressRepository
    Private ReadOnly _settingDto As AddressSettingDTO

    Private ReadOnly _selectAction As Action(Of AddressModel)

    Public Sub New(view As IAddressSearch, addressRepository As IAddressRepository, settingDto As AddressSettingDTO, selectAction As Action(Of AddressModel))
        _view = view
        _addressRepository = addressRepository
        _settingDto = settingDto
        _selectAction = selectAction
        ' The view is given the controller before Initialize starts writing to it.
        _view.SetController(Me)

        Initialize()
    End Sub

    Private Sub AddSidoComboBox()
        Dim sidoItem = New Dictionary(Of String, String) From {
            {"10", "10 서울특별시"},
            {"20", "20 강원도"},
            {"30", "30 대전광역시"},
            {"31", "31 충청남도"},
            {"32", "32 세종특별자치시"},
            {"33", "33 충청북도"},
            {"40", "40 인천광역시"},
            {"41", "41 경기도"},
            {"50", "50 광주광역시"},
            {"51", "51 전라남도"},
            {"52", "52 전라북도"},
            {"60", "60 부산광역시"},
            {"61", "61 경상남도"},
            {"62", "62 울산광역시"},
            {"63", "63 제주특별자치도"},
            {"70", "70 대구광역시"},
            {"71", "71 경상북도"}
        }

        ' Keys are sido codes; each value repeats the code in front of the name so the combo box
        ' shows both.
        _view.AddSidoComboBox(sidoItem)
    End Sub

    Public Sub Initialize()
        AddSidoComboBox()
        ' IsJibun is false only while PtGubun is "2", its default, so the screen opens in API
        ' mode; 도로명 is never chosen here.
        _view.SearchKind = If(_settingDto.IsJibun, AddressSearchKind.지번, AddressSearchKind.API)
        _view.SearchText = _settingDto.SearchText
    End Sub

    Friend Sub JusoSelected()
        Dim selected = _view.SelectedAddress
        If selected Is Nothing Then Return

        _selectAction?.Invoke(selected)
        ' The cast throws InvalidCastException if the view is not a Form.
        CType(_view, Form).Close()
    End Sub

    Public Async Function Search() As Task
        Dim errMsg As String = Nothing
        Dim addressList = Await GetAddresses(errorMessageAction:=Sub(errMg) errMsg = errMg)
        ' An empty API result shows a message only if the repository reported one through the
        ' callback, so a blank API search shows nothing.
        If _view.SearchKind <> AddressSearchKind.API AndAlso addressList.Count = 0 Then
            errMsg = "검색된 데이터가 없습니다."
        End If
        If Not String.IsNullOrWhiteSpace(errMsg) Then
            _view.DisplayMessage(errMsg)
        End If

        If addressList.Count = 0 Then
            _view.FocusSearchTextBox()
        End If

        _view.Display(addressList)
    End Function

    Public Async Function SearchNext() As Task
        Dim gubun = _view.SearchKind

        If gubun <> AddressSearchKind.API Then
            Return
        End If

        Dim addressList = Await GetAddresses(True)

        ' If addressList is Nothing, the comparison gives Nothing, which counts as False. An empty
        ' page therefore leaves the current list unchanged.
        If addressList?.Count > 0 Then
            _view.Display(addressList, True)
        End If
    End Function

    Private Async Function GetAddresses(Optional ByVal searchNext As Boolean = False, Optional ByVal errorMessageAction As Action(Of String) = Nothing) As Task(Of List(Of AddressModel))
        Dim addressList As List(Of AddressModel)
        Dim searchText = _view.SearchText

        _view.IsLoading = True
        Try

            Select Case _view.SearchKind
                Case AddressSearchKind.지번
                    addressList = _addressRepository.GetJibunAddresses(searchText)
                Case AddressSearchKind.도로명
                    addressList = Await _addressRepository.GetDoroAddresses(_view.Sido, searchText)
                Case Else
                    ' searchNext is only True when SearchNext calls this, and that only happens in
                    ' API mode.
                    If (searchNext) Then
                        addressList = Await _addressRepository.GetDoroAddressesNextPageFromAPI()
                    ElseIf (String.IsNullOrWhiteSpace(searchText)) Then
                        addressList = New List(Of AddressModel)
                    Else
                        addressList = Await _addressRepository.GetDoroAddressesFromAPI(searchText, errorMessageAction)
                    End If

            End Select

        Finally
            ' Finally clears the loading state even when a repository call throws; the exception
            ' still reaches the caller.
            _view.IsLoading = False
        End Try

        Return addressList
    End Function

    Friend Async Function GubunChanged() As Task
        _view.ChangeVisibleSidoControl()

        ' Search runs on the text typed before the kind changed, and the box is cleared only
        ' afterwards.
        Await Search()

        _view.SearchText = ""
        _view.FocusSearchTextBox()
    End Function

    Friend Async Function SidoSelectedIndexChanged() As Task
        ' The text is cleared first, so the new sido is searched with empty text.
        _view.SearchText = ""

        Await Search()
    End Function
End Class
