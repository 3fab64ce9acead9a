' Stand-in for FarPoint Spread for Windows Forms (FarPoint.Win.Spread): the event arguments and handlers that
' FpSpread raises, with the members the forms' handlers read.

Namespace FarPoint.Win.Spread
    ' The view a spread shows (FpSpread.GetRootWorkbook); events carry it.
    Public Class SpreadView
        Public ReadOnly Property Owner As FpSpread

        Public Sub New(owner As FpSpread)
            Me.Owner = owner
        End Sub

        Public Function GetSheetView() As SheetView
            ' In this stub the view always gives its owner's active sheet, while FarPoint Spread's
            ' view gives the sheet it shows itself, which for a child view of a hierarchy is the
            ' child sheet.
            Return Owner.ActiveSheet
        End Function
    End Class

    Public Class CellClickEventArgs
        Inherits EventArgs
        Public ReadOnly Property View As SpreadView
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property X As Integer
        Public ReadOnly Property Y As Integer
        Public ReadOnly Property Button As MouseButtons
        Public ReadOnly Property ColumnHeader As Boolean
        Public ReadOnly Property RowHeader As Boolean
        Public Property Cancel As Boolean

        Public Sub New(view As SpreadView, row As Integer, column As Integer, x As Integer, y As Integer,
                       button As MouseButtons, columnHeader As Boolean, rowHeader As Boolean)
            Me.View = view
            Me.Row = row
            Me.Column = column
            Me.X = x
            Me.Y = y
            Me.Button = button
            Me.ColumnHeader = columnHeader
            Me.RowHeader = rowHeader
        End Sub
    End Class

    Public Class TopChangeEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowViewportIndex As Integer
        Public ReadOnly Property OldTop As Integer
        Public ReadOnly Property NewTop As Integer

        Public Sub New(rowViewportIndex As Integer, oldTop As Integer, newTop As Integer)
            Me.RowViewportIndex = rowViewportIndex
            Me.OldTop = oldTop
            Me.NewTop = newTop
        End Sub
    End Class

    Public Class LeftChangeEventArgs
        Inherits EventArgs
        Public ReadOnly Property ColumnViewportIndex As Integer
        Public ReadOnly Property OldLeft As Integer
        Public ReadOnly Property NewLeft As Integer

        Public Sub New(columnViewportIndex As Integer, oldLeft As Integer, newLeft As Integer)
            Me.ColumnViewportIndex = columnViewportIndex
            Me.OldLeft = oldLeft
            Me.NewLeft = newLeft
        End Sub
    End Class

    Public Class EditorNotifyEventArgs
        Inherits EventArgs
        Public ReadOnly Property View As SpreadView
        Public ReadOnly Property EditingControl As Control
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer

        Public Sub New(view As SpreadView, editingControl As Control, row As Integer, column As Integer)
            Me.View = view
            Me.EditingControl = editingControl
            Me.Row = row
            Me.Column = column
        End Sub
    End Class

    Public Class LeaveCellEventArgs
        Inherits EventArgs
        Public ReadOnly Property View As SpreadView
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property NewRow As Integer
        Public ReadOnly Property NewColumn As Integer
        Public Property Cancel As Boolean

        Public Sub New(view As SpreadView, row As Integer, column As Integer, newRow As Integer, newColumn As Integer)
            Me.View = view
            Me.Row = row
            Me.Column = column
            Me.NewRow = newRow
            Me.NewColumn = newColumn
        End Sub
    End Class

    Public Class ColumnWidthChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property Columns As Integer()

        Public Sub New(columns As Integer())
            Me.Columns = columns
        End Sub
    End Class

    Public Class SelectionChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property View As SpreadView
        Public ReadOnly Property Range As Model.CellRange

        Public Sub New(view As SpreadView, range As Model.CellRange)
            Me.View = view
            Me.Range = range
        End Sub
    End Class

    Public Delegate Sub CellClickEventHandler(sender As Object, e As CellClickEventArgs)
    Public Delegate Sub TopChangeEventHandler(sender As Object, e As TopChangeEventArgs)
    Public Delegate Sub LeftChangeEventHandler(sender As Object, e As LeftChangeEventArgs)
    Public Delegate Sub EditorNotifyEventHandler(sender As Object, e As EditorNotifyEventArgs)
    Public Delegate Sub LeaveCellEventHandler(sender As Object, e As LeaveCellEventArgs)
    Public Delegate Sub ColumnWidthChangedEventHandler(sender As Object, e As ColumnWidthChangedEventArgs)
    Public Delegate Sub SelectionChangedEventHandler(sender As Object, e As SelectionChangedEventArgs)
End Namespace
