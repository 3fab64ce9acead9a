''' <summary>
''' Holds layout for one Spread grid column: its index, width, and cell alignment, which defaults to
''' centered both ways.
''' </summary>
Public Class PatientSearchColumnInfo
    Public Property Column As Integer
    Public Property Width As Integer
    Public Property HorizontalAlignment As FarPoint.Win.Spread.CellHorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    Public Property VerticalAlignment As FarPoint.Win.Spread.CellVerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
End Class
