''' <summary>
''' Classification view that exposes the selected classification, fills its combo box and lists
''' ClassificationPatient records.
''' </summary>
Public Interface IClassification
    ReadOnly Property Classification As String

    Sub SetController(controller As ClassificationController)
    Sub LoadList(patients As List(Of ClassificationPatient))
    Sub AddComboBoxOfClassification(classifications As List(Of String))
End Interface
