''' <summary>
''' Snapshots each column's index, width and alignments from a sheet when created, and Save retakes
''' that snapshot on demand. SetColumnsInfo writes the saved values back by stored index, except
''' columns labelled "xray" or "auto", which are collapsed to zero width. Widths are kept as
''' Integers, so fractional widths come back rounded.
''' </summary>
Public Class PatientSearchColumnManager
    Private ReadOnly _sv As FarPoint.Win.Spread.SheetView
    Private _colInfos As New List(Of PatientSearchColumnInfo)
    Public Sub New(sv As FarPoint.Win.Spread.SheetView)
        _sv = sv
        Save()
    End Sub

    Sub Save()
        _colInfos.Clear()
        For i = 0 To _sv.ColumnCount - 1
            Dim col = _sv.Columns(i)
            _colInfos.Add(
                new PatientSearchColumnInfo() With
                {
                    .Column = col.Index,
                    .Width = CInt(col.Width),
                    .HorizontalAlignment = col.HorizontalAlignment,
                    .VerticalAlignment = col.VerticalAlignment
                })
        Next
    End Sub
    Sub SetColumnsInfo()
        For Each info In _colInfos
            Dim col = _sv.Columns(info.Column)
            Select Case col.Label
                Case "xray", "auto"
                    col.Width = 0
                case Else
                    col.Width = info.Width
                    col.HorizontalAlignment = info.HorizontalAlignment
                    col.VerticalAlignment = info.VerticalAlignment
            End Select
        Next
    End Sub
End Class
