''' <summary>
''' Jibun lookup is synchronous, while doro lookups are asynchronous; the API variant sends errors
''' to a callback, and further pages come from the parameterless next-page call.
''' </summary>
Public Interface IAddressRepository
    Function GetJibunAddresses(searchText As String) As List(Of AddressModel)
    Function GetDoroAddresses(sido As String, searchText As String) As Task(Of List(Of AddressModel))
    Function GetDoroAddressesFromAPI(searchText As String, errorMessageAction As Action(Of String)) As Task(Of List(Of AddressModel))
    Function GetDoroAddressesNextPageFromAPI() As Task(Of List(Of AddressModel))
End Interface
