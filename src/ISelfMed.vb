''' <summary>
''' View for SelfMedController that exposes a date range, ChartText and WeibguText, and displays
''' lists of jyRecord.
''' </summary>
Public Interface ISelfMed
    Property SDate As Date
    Property EDate As Date
    Property ChartText As String
    Property WeibguText As String

    Sub SetController(controller As SelfMedController)
    Sub Display(jyRs As List(Of pelnodexCalculateStructure.clsCalculateStructure.jyRecord))
End Interface
