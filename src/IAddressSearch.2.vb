''' <summary>
''' View contract for address search that is bound to an AddressSearchController through
''' SetController. It exposes sido, search text, kind, loading state and the selected address, and
''' Display takes an isNextPage flag to separate follow-up pages from first results.
''' </summary>
Public Interface IAddressSearch
    ReadOnly Property Sido As String
    Property SearchText As String
    Property SearchKind As AddressSearchKind
    Property IsLoading As Boolean
    ReadOnly Property SelectedAddress As AddressModel

    Sub SetController(controller As AddressSearchController)
    Sub AddSidoComboBox(dict As Dictionary(Of String, String))
    Sub Display(addrs As List(Of AddressModel), isNextPage As Boolean)
    Sub DisplayMessage(message As String)
    Sub ChangeVisibleSidoControl()
    Sub FocusSearchTextBox()
End Interface
