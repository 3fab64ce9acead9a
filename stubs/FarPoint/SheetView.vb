' Stand-in for FarPoint Spread for Windows Forms (FarPoint.Win.Spread): the sheet model. A SheetView keeps its
' rows as Row objects that carry their own cells (value, tag, note, style), so sorting moves a row's cells and
' tags together. Cell(r, c) and ranges, Rows/Columns (a column is found by its Tag with Columns("tag")), the
' headers, active cell, selections and DataTable binding live here; FpSpread draws them.

Namespace FarPoint.Win.Spread
    ''' <summary>
    ''' Keeps a spreadsheet's cells, rows, columns, headers, selections and bound data in memory for
    ''' FpSpread to draw. Data-area cells live in each Row's CellMap keyed by column index, while
    ''' header cells live in a dictionary keyed by the row shifted 32 bits left and ORed with the
    ''' column. Cell and CellCollection objects are made fresh on each access and hold only a range.
    ''' Reads use the range's top-left cell, and writes create CellData for each in-range cell. The
    ''' look of a cell is worked out when it is read, taking the first non-empty setting in the
    ''' order cell, row, column, sheet default, then skin and system colors; header cells use their
    ''' own style and then the header default. Most setters end with Changed(), which tells the
    ''' owning FpSpread unless BeginInit or BindView has raised the suspend count, and EndInit
    ''' lowers that count and calls Changed() again.
    ''' </summary>
    Public Enum SortIndicator
        None
        Ascending
        Descending
    End Enum

    Friend Class CellData
        Public Value As Object
        Public Tag As Object
        Public Note As String
        Public ColumnSpan As Integer = 1
        Public RowSpan As Integer = 1
        Public ReadOnly Style As New StyleInfo
    End Class

    ' What a cell finally looks like after cell, row, column and sheet styles are combined.
    Friend Structure CellLook
        Public BackColor As Color
        Public ForeColor As Color
        Public Font As Font
        Public HAlign As CellHorizontalAlignment
        Public VAlign As CellVerticalAlignment
        Public CellType As CellType.ICellType
        Public Locked As Boolean
        Public Border As FarPoint.Win.ComplexBorder
    End Structure

    ' A grid of cells: the sheet's data area or one of its headers.
    Public Class CellArea
        Friend ReadOnly Sheet As SheetView
        Friend ReadOnly Header As SheetHeader
        Private ReadOnly _cells As New Dictionary(Of Long, CellData)

        Friend Sub New(sheet As SheetView, header As SheetHeader)
            Me.Sheet = sheet
            Me.Header = header
        End Sub

        Friend ReadOnly Property RowCount As Integer
            Get
                Return If(Header Is Nothing, Sheet.RowCount, Header.RowCount)
            End Get
        End Property

        Friend ReadOnly Property ColumnCount As Integer
            Get
                Return If(Header Is Nothing, Sheet.ColumnCount, Header.ColumnCount)
            End Get
        End Property

        Friend Function Data(row As Integer, column As Integer, create As Boolean) As CellData
            If row < 0 OrElse column < 0 OrElse row >= RowCount OrElse column >= ColumnCount Then Return Nothing
            Dim d As CellData = Nothing
            If Header Is Nothing Then
                Dim cells = Sheet.Rows.Items(row).CellMap
                If Not cells.TryGetValue(column, d) AndAlso create Then
                    d = New CellData
                    cells(column) = d
                End If
            Else
                Dim key = CLng(row) << 32 Or CLng(column)
                If Not _cells.TryGetValue(key, d) AndAlso create Then
                    d = New CellData
                    _cells(key) = d
                End If
            End If
            Return d
        End Function

        Friend Sub Clear()
            _cells.Clear()
        End Sub

        Friend Function Look(row As Integer, column As Integer) As CellLook
            If Header Is Nothing Then Return Sheet.LookAt(row, column)
            Dim st = Data(row, column, False)?.Style
            Dim hs = Header.DefaultStyle
            Dim l As New CellLook With {.BackColor = Color.Empty, .ForeColor = Color.Empty}
            For Each s In {st, hs}
                If s Is Nothing Then Continue For
                If l.BackColor.IsEmpty Then l.BackColor = s.BackColor
                If l.ForeColor.IsEmpty Then l.ForeColor = s.ForeColor
                If l.Font Is Nothing Then l.Font = s.Font
                If l.HAlign = CellHorizontalAlignment.General Then l.HAlign = s.HorizontalAlignment
                If l.VAlign = CellVerticalAlignment.General Then l.VAlign = s.VerticalAlignment
            Next
            If l.ForeColor.IsEmpty Then l.ForeColor = SystemColors.ControlText
            If l.HAlign = CellHorizontalAlignment.General Then l.HAlign = CellHorizontalAlignment.Center
            If l.VAlign = CellVerticalAlignment.General Then l.VAlign = CellVerticalAlignment.Center
            l.Locked = True
            Return l
        End Function

        Friend Function Text(row As Integer, column As Integer) As String
            Dim d = Data(row, column, False)
            Dim v = d?.Value
            Dim ct = TryCast(Look(row, column).CellType, CellType.BaseCellType)
            If ct Is Nothing Then ct = SheetView.PlainType
            Return ct.Format(v)
        End Function
    End Class

    ' One cell, or a block of cells (Cells(r1, c1, r2, c2)); setting a property sets every cell of the block.
    Public Class Cell
        Private ReadOnly _area As CellArea
        Private ReadOnly _r1, _c1, _r2, _c2 As Integer

        Friend Sub New(area As CellArea, r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer)
            _area = area
            _r1 = Math.Min(r1, r2) : _r2 = Math.Max(r1, r2)
            _c1 = Math.Min(c1, c2) : _c2 = Math.Max(c1, c2)
        End Sub

        Private Function First() As CellData
            Return _area.Data(_r1, _c1, False)
        End Function

        Private Sub SetAll(action As Action(Of CellData))
            For r = _r1 To _r2
                For c = _c1 To _c2
                    Dim d = _area.Data(r, c, True)
                    If d IsNot Nothing Then action(d)
                Next
            Next
            _area.Sheet.Changed()
        End Sub

        Public Property Value As Object
            Get
                Return First()?.Value
            End Get
            Set(v As Object)
                SetAll(Sub(d) d.Value = v)
            End Set
        End Property

        Public Property Text As String
            Get
                Return _area.Text(_r1, _c1)
            End Get
            Set(v As String)
                Dim ct = TryCast(_area.Look(_r1, _c1).CellType, CellType.BaseCellType)
                Dim parsed As Object = If(ct Is Nothing, v, ct.Parse(v))
                SetAll(Sub(d) d.Value = parsed)
            End Set
        End Property

        Public Property Tag As Object
            Get
                Return First()?.Tag
            End Get
            Set(v As Object)
                SetAll(Sub(d) d.Tag = v)
            End Set
        End Property

        Public Property Note As String
            Get
                Return First()?.Note
            End Get
            Set(v As String)
                SetAll(Sub(d) d.Note = v)
            End Set
        End Property

        Public Property ColumnSpan As Integer
            Get
                Return If(First()?.ColumnSpan, 1)
            End Get
            Set(v As Integer)
                SetAll(Sub(d) d.ColumnSpan = Math.Max(1, v))
            End Set
        End Property

        Public Property RowSpan As Integer
            Get
                Return If(First()?.RowSpan, 1)
            End Get
            Set(v As Integer)
                SetAll(Sub(d) d.RowSpan = Math.Max(1, v))
            End Set
        End Property

        Public Property CellType As CellType.ICellType
            Get
                Return _area.Look(_r1, _c1).CellType
            End Get
            Set(v As CellType.ICellType)
                SetAll(Sub(d) d.Style.CellType = v)
            End Set
        End Property

        Public Property Locked As Boolean
            Get
                Return _area.Look(_r1, _c1).Locked
            End Get
            Set(v As Boolean)
                SetAll(Sub(d) d.Style.Locked = v)
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return _area.Look(_r1, _c1).BackColor
            End Get
            Set(v As Color)
                SetAll(Sub(d) d.Style.BackColor = v)
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return _area.Look(_r1, _c1).ForeColor
            End Get
            Set(v As Color)
                SetAll(Sub(d) d.Style.ForeColor = v)
            End Set
        End Property

        Public Property Border As FarPoint.Win.ComplexBorder
            Get
                Return _area.Look(_r1, _c1).Border
            End Get
            Set(v As FarPoint.Win.ComplexBorder)
                SetAll(Sub(d) d.Style.Border = v)
            End Set
        End Property
    End Class

    Public Class CellCollection
        Private ReadOnly _area As CellArea

        Friend Sub New(area As CellArea)
            _area = area
        End Sub

        Default Public ReadOnly Property Item(row As Integer, column As Integer) As Cell
            Get
                Return New Cell(_area, row, column, row, column)
            End Get
        End Property

        Default Public ReadOnly Property Item(row As Integer, column As Integer, row2 As Integer, column2 As Integer) As Cell
            Get
                Return New Cell(_area, row, column, row2, column2)
            End Get
        End Property

        Public Function [Get](row As Integer, column As Integer) As Cell
            Return Item(row, column)
        End Function

        Public Function [Get](row As Integer, column As Integer, row2 As Integer, column2 As Integer) As Cell
            Return Item(row, column, row2, column2)
        End Function
    End Class

    ' What rows and columns share: visibility, tag, label, and (as a StyleInfo) the style of their cells.
    Public MustInherit Class RowColumnBase
        Inherits StyleInfo
        Friend Sheet As SheetView
        Private _visible As Boolean = True
        Private _label As String
        Public Property Tag As Object
        Public Property Resizable As Boolean = True

        Public MustOverride ReadOnly Property Index As Integer

        Protected Sub Changed()
            Sheet?.Changed()
        End Sub

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                Changed()
            End Set
        End Property

        Public Overridable Property Label As String
            Get
                Return _label
            End Get
            Set(value As String)
                _label = value
                Changed()
            End Set
        End Property
    End Class

    Public Class Column
        Inherits RowColumnBase
        Friend Owner As ColumnCollection
        Private _width As Single = -1
        Public Property DataField As String
        Public Property AllowAutoSort As Boolean
        Public Property SortIndicator As SortIndicator

        Public Overrides ReadOnly Property Index As Integer
            Get
                Return If(Owner Is Nothing, -1, Owner.Items.IndexOf(Me))
            End Get
        End Property

        Public Property Width As Single
            Get
                If _width >= 0 Then Return _width
                Return If(Owner Is Nothing OrElse Owner.Default Is Me, 60.0!, Owner.Default.Width)
            End Get
            Set(value As Single)
                _width = Math.Max(0, value)
                Changed()
            End Set
        End Property

        ' A sheet column's label is the text of its cell in the last column-header row.
        Public Overrides Property Label As String
            Get
                If Owner Is Nothing OrElse Not Owner.IsSheetColumns OrElse Index < 0 Then Return MyBase.Label
                Dim h = Sheet.ColumnHeader
                Return h.Area.Data(h.RowCount - 1, Index, False)?.Value?.ToString()
            End Get
            Set(value As String)
                If Owner Is Nothing OrElse Not Owner.IsSheetColumns OrElse Index < 0 Then
                    MyBase.Label = value
                Else
                    Dim h = Sheet.ColumnHeader
                    Dim d = h.Area.Data(h.RowCount - 1, Index, True)
                    If d IsNot Nothing Then d.Value = value
                    Changed()
                End If
            End Set
        End Property
    End Class

    Public Class Row
        Inherits RowColumnBase
        Friend Owner As RowCollection
        Friend ReadOnly CellMap As New Dictionary(Of Integer, CellData)
        Private _height As Single = -1

        Public Overrides ReadOnly Property Index As Integer
            Get
                Return If(Owner Is Nothing, -1, Owner.Items.IndexOf(Me))
            End Get
        End Property

        Public Property Height As Single
            Get
                If _height >= 0 Then Return _height
                Return If(Owner Is Nothing OrElse Owner.Default Is Me, 20.0!, Owner.Default.Height)
            End Get
            Set(value As Single)
                _height = Math.Max(0, value)
                Changed()
            End Set
        End Property
    End Class

    Public Class ColumnCollection
        Implements IEnumerable(Of Column)
        Friend ReadOnly Items As New List(Of Column)
        Friend ReadOnly IsSheetColumns As Boolean
        Private ReadOnly _sheet As SheetView
        Public ReadOnly Property [Default] As Column

        Friend Sub New(sheet As SheetView, isSheetColumns As Boolean)
            _sheet = sheet
            Me.IsSheetColumns = isSheetColumns
            [Default] = New Column With {.Sheet = sheet, .Owner = Me}
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As Column
            Get
                Return Items(index)
            End Get
        End Property

        ' A column found by its Tag (Nothing when no column has it).
        Default Public ReadOnly Property Item(tag As String) As Column
            Get
                Return Items.FirstOrDefault(Function(c) c.Tag IsNot Nothing AndAlso c.Tag.ToString() = tag)
            End Get
        End Property

        Public Function [Get](index As Integer) As Column
            Return Items(index)
        End Function

        Friend Sub SetCount(n As Integer)
            While Items.Count < n
                Items.Add(New Column With {.Sheet = _sheet, .Owner = Me})
            End While
            If Items.Count > n Then Items.RemoveRange(n, Items.Count - n)
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of Column) Implements IEnumerable(Of Column).GetEnumerator
            Return Items.ToList().GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    Public Class RowCollection
        Implements IEnumerable(Of Row)
        Friend ReadOnly Items As New List(Of Row)
        Private ReadOnly _sheet As SheetView
        Public ReadOnly Property [Default] As Row

        Friend Sub New(sheet As SheetView)
            _sheet = sheet
            [Default] = New Row With {.Sheet = sheet, .Owner = Me}
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As Row
            Get
                Return Items(index)
            End Get
        End Property

        Public Function [Get](index As Integer) As Row
            Return Items(index)
        End Function

        Friend Function NewRow() As Row
            Return New Row With {.Sheet = _sheet, .Owner = Me}
        End Function

        Friend Sub SetCount(n As Integer)
            While Items.Count < n
                Items.Add(NewRow())
            End While
            If Items.Count > n Then Items.RemoveRange(n, Items.Count - n)
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of Row) Implements IEnumerable(Of Row).GetEnumerator
            Return Items.ToList().GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    ' ColumnHeader, RowHeader, ColumnFooter and FilterBar: their own cells and style. The column header
    ' shares the sheet's columns, the row header shares the sheet's rows.
    Public Class SheetHeader
        Private ReadOnly _sheet As SheetView
        Private ReadOnly _isColumnHeader As Boolean
        Private ReadOnly _isRowHeader As Boolean
        Private ReadOnly _ownRows As RowCollection
        Private ReadOnly _ownColumns As ColumnCollection
        Friend ReadOnly Area As CellArea
        Private _visible As Boolean = True
        Public Property DefaultStyle As New StyleInfo
        Public Property AutoText As Boolean = True

        Friend Sub New(sheet As SheetView, isColumnHeader As Boolean, isRowHeader As Boolean, rows As Integer, columns As Integer)
            _sheet = sheet
            _isColumnHeader = isColumnHeader
            _isRowHeader = isRowHeader
            _ownRows = New RowCollection(sheet)
            _ownColumns = New ColumnCollection(sheet, False)
            _ownRows.Default.Height = 20
            _ownColumns.Default.Width = 40
            _ownRows.SetCount(rows)
            _ownColumns.SetCount(columns)
            Area = New CellArea(sheet, Me)
        End Sub

        Public ReadOnly Property Cells As CellCollection
            Get
                Return New CellCollection(Area)
            End Get
        End Property

        Public ReadOnly Property Rows As RowCollection
            Get
                Return If(_isRowHeader, _sheet.Rows, _ownRows)
            End Get
        End Property

        Public ReadOnly Property Columns As ColumnCollection
            Get
                Return If(_isColumnHeader, _sheet.Columns, _ownColumns)
            End Get
        End Property

        Public Property RowCount As Integer
            Get
                Return If(_isRowHeader, _sheet.RowCount, _ownRows.Count)
            End Get
            Set(value As Integer)
                If Not _isRowHeader Then _ownRows.SetCount(Math.Max(0, value))
                _sheet.Changed()
            End Set
        End Property

        Public Property ColumnCount As Integer
            Get
                Return If(_isColumnHeader, _sheet.ColumnCount, _ownColumns.Count)
            End Get
            Set(value As Integer)
                If Not _isColumnHeader Then _ownColumns.SetCount(Math.Max(0, value))
                _sheet.Changed()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                _sheet.Changed()
            End Set
        End Property

        ' Height (column header) or width (row header) in pixels, 0 when hidden.
        Friend ReadOnly Property Extent As Integer
            Get
                If Not _visible Then Return 0
                Dim n = 0
                If _isRowHeader Then
                    For Each c In _ownColumns.Items
                        If c.Visible Then n += CInt(c.Width)
                    Next
                Else
                    For Each r In _ownRows.Items
                        If r.Visible Then n += CInt(r.Height)
                    Next
                End If
                Return n
            End Get
        End Property
    End Class

    Public Class SheetView
        Implements System.ComponentModel.ISupportInitialize
        Friend Shared ReadOnly PlainType As New CellType.GeneralCellType
        Friend Owner As Global.FarPoint.Win.Spread.FpSpread
        Friend ReadOnly Selections As New List(Of Model.CellRange)
        Friend TopRow As Integer
        Friend LeftColumn As Integer
        Private _suspend As Integer
        Private _activeRow As Integer
        Private _activeColumn As Integer
        Private _dataSource As Object

        Public ReadOnly Property Rows As RowCollection
        Public ReadOnly Property Columns As ColumnCollection
        Public ReadOnly Property ColumnHeader As SheetHeader
        Public ReadOnly Property RowHeader As SheetHeader
        Public ReadOnly Property ColumnFooter As SheetHeader
        Public ReadOnly Property FilterBar As SheetHeader
        Friend ReadOnly Area As CellArea
        Public Property DefaultStyle As New StyleInfo
        Public Property SheetCornerStyle As New StyleInfo
        Public Property ColumnFooterSheetCornerStyle As New StyleInfo
        Public Property FilterBarHeaderStyle As New StyleInfo
        Public Property SheetName As String = "Sheet1"
        Public Property ReferenceStyle As Model.ReferenceStyle
        Public Property ActiveSkin As SheetSkin
        Public Property GrayAreaBackColor As Color = SystemColors.AppWorkspace
        Public Property OperationMode As OperationMode
        Public Property Protect As Boolean = True
        Public Property SelectionPolicy As Model.SelectionPolicy = Model.SelectionPolicy.MultiRange
        Public Property SelectionUnit As Model.SelectionUnit
        Public Property HorizontalGridLine As New GridLine(GridLineType.Flat)
        Public Property VerticalGridLine As New GridLine(GridLineType.Flat)
        Public Property AutoGenerateColumns As Boolean = True
        Public Property DataAutoSizeColumns As Boolean = True
        Public Property DataMember As String
        Public Property PrintInfo As New PrintInfo
        Public Property Visible As Boolean = True

        Public Sub New()
            Rows = New RowCollection(Me)
            Columns = New ColumnCollection(Me, True)
            Area = New CellArea(Me, Nothing)
            ColumnHeader = New SheetHeader(Me, True, False, 1, 0)
            RowHeader = New SheetHeader(Me, False, True, 0, 1)
            ColumnFooter = New SheetHeader(Me, True, False, 1, 0)
            FilterBar = New SheetHeader(Me, True, False, 1, 0)
            ColumnFooter.Visible = False
            FilterBar.Visible = False
        End Sub

        Public ReadOnly Property FpSpread As Global.FarPoint.Win.Spread.FpSpread
            Get
                Return Owner
            End Get
        End Property

        Public ReadOnly Property Cells As CellCollection
            Get
                Return New CellCollection(Area)
            End Get
        End Property

        Friend Sub Changed()
            If _suspend = 0 Then Owner?.SheetChanged(Me)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
            _suspend += 1
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            _suspend = Math.Max(0, _suspend - 1)
            Changed()
        End Sub

        ' Back to an empty sheet with default headers and styles.
        Public Sub Reset()
            Rows.SetCount(0)
            Columns.SetCount(0)
            Area.Clear()
            ColumnHeader.Area.Clear()
            ColumnHeader.RowCount = 1
            RowHeader.Area.Clear()
            RowHeader.ColumnCount = 1
            RowHeader.Visible = True
            ColumnHeader.Visible = True
            Selections.Clear()
            _activeRow = 0
            _activeColumn = 0
            TopRow = 0
            LeftColumn = 0
            Changed()
        End Sub

        Public Property RowCount As Integer
            Get
                Return Rows.Count
            End Get
            Set(value As Integer)
                value = Math.Max(0, value)
                Rows.SetCount(value)
                If _activeRow >= value Then _activeRow = Math.Max(0, value - 1)
                ' There is always an active cell once rows exist (a designer's -1 means only "no rows yet").
                If _activeRow < 0 AndAlso value > 0 Then _activeRow = 0 : _activeColumn = Math.Max(0, _activeColumn)
                TopRow = Math.Max(0, Math.Min(TopRow, value - 1))
                Selections.RemoveAll(Function(s) s.Row >= value)
                Changed()
            End Set
        End Property

        Public Property ColumnCount As Integer
            Get
                Return Columns.Count
            End Get
            Set(value As Integer)
                value = Math.Max(0, value)
                If value < Columns.Count Then
                    For Each r In Rows.Items
                        For Each k In r.CellMap.Keys.Where(Function(c) c >= value).ToList()
                            r.CellMap.Remove(k)
                        Next
                    Next
                End If
                Columns.SetCount(value)
                Changed()
            End Set
        End Property

        Public Property ActiveRowIndex As Integer
            Get
                Return _activeRow
            End Get
            Set(value As Integer)
                _activeRow = value
                Changed()
            End Set
        End Property

        Public Property ActiveColumnIndex As Integer
            Get
                Return _activeColumn
            End Get
            Set(value As Integer)
                _activeColumn = value
                Changed()
            End Set
        End Property

        Public Sub SetActiveCell(row As Integer, column As Integer)
            _activeRow = row
            _activeColumn = column
            Owner?.ShowCell(Me, row, column)
            Changed()
        End Sub

        Public ReadOnly Property ActiveCell As Cell
            Get
                Return Cells(_activeRow, _activeColumn)
            End Get
        End Property

        Public Sub AddRows(row As Integer, count As Integer)
            row = Math.Max(0, Math.Min(row, Rows.Count))
            For i = 1 To count
                Rows.Items.Insert(row, Rows.NewRow())
            Next
            Changed()
        End Sub

        Public Sub RemoveRows(row As Integer, count As Integer)
            If row < 0 OrElse row >= Rows.Count Then Return
            Rows.Items.RemoveRange(row, Math.Min(count, Rows.Count - row))
            If _activeRow >= Rows.Count Then _activeRow = Math.Max(0, Rows.Count - 1)
            TopRow = Math.Max(0, Math.Min(TopRow, Rows.Count - 1))
            Selections.Clear()
            Changed()
        End Sub

        Friend Shared Function IsEmptyValue(v As Object) As Boolean
            Return v Is Nothing OrElse IsDBNull(v)
        End Function

        Public Function GetLastNonEmptyRow(flags As NonEmptyItemFlag) As Integer
            For r = Rows.Count - 1 To 0 Step -1
                If RowHasItem(Rows.Items(r), flags) Then Return r
            Next
            Return -1
        End Function

        Public Function GetLastNonEmptyColumn(flags As NonEmptyItemFlag) As Integer
            Dim last = -1
            For Each r In Rows.Items
                For Each kv In r.CellMap
                    If kv.Key > last AndAlso DataHasItem(kv.Value, flags) Then last = kv.Key
                Next
            Next
            Return last
        End Function

        Private Shared Function DataHasItem(d As CellData, flags As NonEmptyItemFlag) As Boolean
            If (flags And NonEmptyItemFlag.Data) <> 0 AndAlso Not IsEmptyValue(d.Value) Then Return True
            If (flags And NonEmptyItemFlag.Tag) <> 0 AndAlso d.Tag IsNot Nothing Then Return True
            If (flags And NonEmptyItemFlag.Note) <> 0 AndAlso Not String.IsNullOrEmpty(d.Note) Then Return True
            Return False
        End Function

        Private Shared Function RowHasItem(r As Row, flags As NonEmptyItemFlag) As Boolean
            If (flags And NonEmptyItemFlag.Tag) <> 0 AndAlso r.Tag IsNot Nothing Then Return True
            Return r.CellMap.Values.Any(Function(d) DataHasItem(d, flags))
        End Function

        ' Orders the rows by one column's values; each row keeps its cells, tags and style.
        Public Sub SortRows(column As Integer, ascending As Boolean, showIndicator As Boolean)
            Dim keyed = Rows.Items.Select(Function(r, i) New With {.Row = r, .Pos = i,
                            .Key = If(r.CellMap.ContainsKey(column), r.CellMap(column).Value, Nothing)}).ToList()
            keyed.Sort(Function(a, b)
                           Dim cmp = CompareValues(a.Key, b.Key)
                           If cmp <> 0 AndAlso Not IsEmptyValue(a.Key) AndAlso Not IsEmptyValue(b.Key) AndAlso Not ascending Then cmp = -cmp
                           Return If(cmp <> 0, cmp, a.Pos.CompareTo(b.Pos))
                       End Function)
            Rows.Items.Clear()
            Rows.Items.AddRange(keyed.Select(Function(k) k.Row))
            For Each c In Columns.Items
                c.SortIndicator = SortIndicator.None
            Next
            If showIndicator AndAlso column >= 0 AndAlso column < Columns.Count Then
                Columns.Items(column).SortIndicator = If(ascending, SortIndicator.Ascending, SortIndicator.Descending)
            End If
            Changed()
        End Sub

        ' Empty values sort last; numbers by value, dates by date, the rest as text.
        Friend Shared Function CompareValues(a As Object, b As Object) As Integer
            Dim ea = IsEmptyValue(a) OrElse a.ToString() = ""
            Dim eb = IsEmptyValue(b) OrElse b.ToString() = ""
            If ea OrElse eb Then Return If(ea = eb, 0, If(ea, 1, -1))
            Dim da, db As Double
            If Double.TryParse(a.ToString(), da) AndAlso Double.TryParse(b.ToString(), db) Then Return da.CompareTo(db)
            If TypeOf a Is Date AndAlso TypeOf b Is Date Then Return CDate(a).CompareTo(CDate(b))
            Return String.Compare(a.ToString(), b.ToString(), StringComparison.CurrentCulture)
        End Function

        Public Sub ClearRange(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer, dataOnly As Boolean)
            Dim r1 = If(row < 0, 0, row), r2 = If(row < 0, Rows.Count, Math.Min(Rows.Count, row + rowCount)) - 1
            Dim c1 = If(column < 0, 0, column), c2 = If(column < 0, Columns.Count, column + columnCount) - 1
            For r = r1 To r2
                Dim map = Rows.Items(r).CellMap
                For c = c1 To c2
                    If Not map.ContainsKey(c) Then Continue For
                    If dataOnly Then map(c).Value = Nothing Else map.Remove(c)
                Next
            Next
            Changed()
        End Sub

        ' Cell spans in the data area: the anchor cell covers rowCount x columnCount cells.
        Friend HasSpans As Boolean

        Public Sub AddSpanCell(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer)
            Dim d = Area.Data(row, column, True)
            If d Is Nothing Then Return
            d.RowSpan = Math.Max(1, rowCount)
            d.ColumnSpan = Math.Max(1, columnCount)
            HasSpans = True
            Changed()
        End Sub

        Public Sub RemoveSpanCell(row As Integer, column As Integer)
            Dim d = Area.Data(row, column, False)
            If d Is Nothing Then Return
            d.RowSpan = 1
            d.ColumnSpan = 1
            Changed()
        End Sub

        ' The anchor (X = column, Y = row) of the span that covers a cell, or the cell itself.
        Friend Function SpanAnchor(row As Integer, column As Integer) As Point
            If HasSpans AndAlso row < Rows.Count Then
                For r = row To Math.Max(0, row - 50) Step -1
                    For Each kv In Rows.Items(r).CellMap
                        Dim d = kv.Value
                        If (d.RowSpan > 1 OrElse d.ColumnSpan > 1) AndAlso kv.Key <= column AndAlso
                           kv.Key + d.ColumnSpan > column AndAlso r + d.RowSpan > row Then Return New Point(kv.Key, r)
                    Next
                Next
            End If
            Return New Point(column, row)
        End Function

        Public Sub SetValue(row As Integer, column As Integer, value As Object)
            Cells(row, column).Value = value
        End Sub

        Public Function GetValue(row As Integer, column As Integer) As Object
            Return Cells(row, column).Value
        End Function

        Public Sub SetText(row As Integer, column As Integer, value As String)
            Cells(row, column).Text = value
        End Sub

        Public Function GetText(row As Integer, column As Integer) As String
            Return Cells(row, column).Text
        End Function

        Public Sub SetTag(row As Integer, column As Integer, value As Object)
            Cells(row, column).Tag = value
        End Sub

        Public Function GetTag(row As Integer, column As Integer) As Object
            Return Cells(row, column).Tag
        End Function

        ' Selections: ranges; a whole row has Column -1, a whole column Row -1.
        Public Sub AddSelection(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer)
            If SelectionPolicy <> Model.SelectionPolicy.MultiRange Then Selections.Clear()
            If SelectionUnit = Model.SelectionUnit.Row Then column = -1 : columnCount = -1
            If SelectionUnit = Model.SelectionUnit.Column Then row = -1 : rowCount = -1
            Selections.Add(New Model.CellRange(row, column, rowCount, columnCount))
            Changed()
            Owner?.RaiseSelectionChanged(Me, Selections.Last())
        End Sub

        Public Sub ClearSelection()
            Selections.Clear()
            Changed()
        End Sub

        Public Function GetSelections() As Model.CellRange()
            Return Selections.ToArray()
        End Function

        Public ReadOnly Property SelectionCount As Integer
            Get
                Return Selections.Count
            End Get
        End Property

        Public Function IsSelected(row As Integer, column As Integer) As Boolean
            Return Selections.Any(Function(s) s.Contains(row, column))
        End Function

        ' A DataTable (or DataView or DataSet) is copied into the sheet; with AutoGenerateColumns the
        ' columns are made from its fields (Label and DataField = field name).
        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                _dataSource = value
                Dim table As DataTable = Nothing
                Dim view As DataView = Nothing
                If TypeOf value Is DataView Then
                    view = DirectCast(value, DataView)
                ElseIf TypeOf value Is DataTable Then
                    view = DirectCast(value, DataTable).DefaultView
                ElseIf TypeOf value Is DataSet Then
                    Dim ds = DirectCast(value, DataSet)
                    table = If(String.IsNullOrEmpty(DataMember), If(ds.Tables.Count > 0, ds.Tables(0), Nothing), ds.Tables(DataMember))
                    If table IsNot Nothing Then view = table.DefaultView
                End If
                If view Is Nothing Then
                    RowCount = 0
                    Return
                End If
                BindView(view)
            End Set
        End Property

        Private Sub BindView(view As DataView)
            Dim fields = view.Table.Columns
            _suspend += 1
            Try
                If AutoGenerateColumns Then
                    ColumnCount = fields.Count
                    For i = 0 To fields.Count - 1
                        Columns.Items(i).DataField = fields(i).ColumnName
                        Columns.Items(i).Label = fields(i).ColumnName
                    Next
                End If
                Rows.SetCount(0)
                Rows.SetCount(view.Count)
                For c = 0 To Columns.Count - 1
                    Dim field = Columns.Items(c).DataField
                    Dim fi = If(String.IsNullOrEmpty(field), If(AutoGenerateColumns, -1, c), fields.IndexOf(field))
                    If fi < 0 OrElse fi >= fields.Count Then Continue For
                    For r = 0 To view.Count - 1
                        Dim v = view(r)(fi)
                        If Not IsDBNull(v) Then Area.Data(r, c, True).Value = v
                    Next
                Next
                If DataAutoSizeColumns Then AutoSizeColumns()
            Finally
                _suspend -= 1
            End Try
            Changed()
        End Sub

        Private Sub AutoSizeColumns()
            Dim font = If(DefaultStyle.Font, If(Owner?.Font, Control.DefaultFont))
            For c = 0 To Columns.Count - 1
                Dim w = TextRenderer.MeasureText(If(Columns.Items(c).Label, ""), font).Width
                For r = 0 To Math.Min(Rows.Count, 200) - 1
                    w = Math.Max(w, TextRenderer.MeasureText(Area.Text(r, c), font).Width)
                Next
                Columns.Items(c).Width = Math.Min(w + 8, 400)
            Next
        End Sub

        ' The look of a data cell: cell, then row, then column, then sheet default, then the skin.
        Friend Function LookAt(row As Integer, column As Integer) As CellLook
            Dim l As New CellLook
            Dim styles As New List(Of StyleInfo)(4)
            Dim d = Area.Data(row, column, False)
            If d IsNot Nothing Then styles.Add(d.Style)
            If row >= 0 AndAlso row < Rows.Count Then styles.Add(Rows.Items(row))
            If column >= 0 AndAlso column < Columns.Count Then styles.Add(Columns.Items(column))
            styles.Add(DefaultStyle)
            Dim locked As Boolean? = Nothing
            For Each s In styles
                If l.BackColor.IsEmpty Then l.BackColor = s.BackColor
                If l.ForeColor.IsEmpty Then l.ForeColor = s.ForeColor
                If l.Font Is Nothing Then l.Font = s.Font
                If l.HAlign = CellHorizontalAlignment.General Then l.HAlign = s.HorizontalAlignment
                If l.VAlign = CellVerticalAlignment.General Then l.VAlign = s.VerticalAlignment
                If l.CellType Is Nothing Then l.CellType = s.CellType
                If l.Border Is Nothing Then l.Border = s.Border
                If Not locked.HasValue Then locked = s.LockedValue
            Next
            If l.BackColor.IsEmpty AndAlso ActiveSkin IsNot Nothing Then l.BackColor = ActiveSkin.BackColor
            If l.ForeColor.IsEmpty AndAlso ActiveSkin IsNot Nothing Then l.ForeColor = ActiveSkin.ForeColor
            If l.BackColor.IsEmpty Then l.BackColor = SystemColors.Window
            If l.ForeColor.IsEmpty Then l.ForeColor = SystemColors.WindowText
            If l.VAlign = CellVerticalAlignment.General Then l.VAlign = CellVerticalAlignment.Center
            l.Locked = locked.GetValueOrDefault(False)
            Return l
        End Function

        ' True where the user may change the cell (not locked on a protected sheet, in an editing mode).
        Friend Function CanEdit(row As Integer, column As Integer) As Boolean
            If OperationMode <> OperationMode.Normal AndAlso OperationMode <> OperationMode.RowMode Then Return False
            If row < 0 OrElse column < 0 OrElse row >= RowCount OrElse column >= ColumnCount Then Return False
            Return Not (Protect AndAlso LookAt(row, column).Locked)
        End Function
    End Class
End Namespace
