''' <summary>
''' View contract for HyulAddController that shows HhyModel lists tagged with a HyAddViewKind,
''' inserts codes, returns the selected items and asks yes/no questions.
''' </summary>
Public Interface IHyulAdd
    Sub SetController(cont As Controller.HyulAddController)
    Sub ViewData(hyList As List(Of pelnodexModCommon.HhyModel), kind As HyAddViewKind)
    Sub HyInsert(hyCode As String, hyName As String)
    Function GetSelectedHhys() As IEnumerable(Of pelnodexModCommon.HhyModel)
    Function ShowYesNoMessage(message As String) As DialogResult
    Sub ShowCodeContextMenu()
End Interface
