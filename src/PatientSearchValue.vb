''' <summary>
''' Carries a patient's chart, name and Yuhyung value from a search.
''' </summary>
Public Class PatientSearchValue
    Public Property Chart As String
    Public Property SuName As String
    Public Property Yuhyung As String
End Class
