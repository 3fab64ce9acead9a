''' <summary>
''' Instead of taking a controller, it raises search, print, Excel-save and code-selection events,
''' and exposes its sheet and filter values for the handlers to read.
''' </summary>
Public Interface ISpecialList
    Event OnSearched()
    Event OnPrintClicked()
    Event OnExcelSaveClicked()
    Event SpecialCodeSelectedChanged()

    ReadOnly Property Sv As FarPoint.Win.Spread.SheetView
    Property Saup As String
    Property Weibgu As String
    Property SearchDate As Date
    Property SpecialCodeSearchType As SpecialCodeSearchType

    Sub AddComboBoxSaup(saups As List(Of String))
    Sub DisplayList(scList As IEnumerable(Of SpecialListModel))
    Sub Clear()
End Interface
