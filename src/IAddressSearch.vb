''' <summary>
''' MVC 패턴 이관을 위한 우편번호 및 도로명주소 검색 인터페이스
''' </summary>
Public Interface IAddressSearch
    Property SearchKind As AddressSearchKind
    Property SearchText As String
    ''' <summary>
    ''' Passed as sidoDB to the repository for 도로명 searches.
    ''' </summary>
    ReadOnly Property Sido As String
    Property IsLoading As Boolean

    ReadOnly Property SelectedAddress As AddressModel
    ''' <summary>
    ''' SearchNext passes isAdd True for later API pages; Search uses the default.
    ''' </summary>
    Sub Display(addressList As List(Of AddressModel), Optional isAdd As Boolean = False)
    Sub DisplayMessage(msg As String)
    Sub FocusSearchTextBox()
    Sub AddSidoComboBox(items As Dictionary(Of String, String))
    Sub ChangeVisibleSidoControl()
    ''' <summary>
    ''' Called once, from the controller constructor, before initialization.
    ''' </summary>
    Sub SetController(controller As AddressSearchController)
End Interface
