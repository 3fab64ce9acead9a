''' <summary>
''' Address sources the controller calls. Jibun lookup is synchronous. Road-name lookup takes a
''' sido. The API's next-page call takes no arguments.
''' </summary>
Public Interface IAddressRepository
    Function GetJibunAddresses(searchText As String) As List(Of AddressModel)
    Function GetDoroAddresses(sidoDB As String, searchText As String) As Task(Of List(Of AddressModel))
    Function GetDoroAddressesNextPageFromAPI() As Task(Of List(Of AddressModel))
    Function GetDoroAddressesFromAPI(searchText As String, errorMessageAction As Action(Of String)) As Task(Of List(Of AddressModel))
End Interface
