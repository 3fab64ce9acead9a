' Stand-in for FarPoint Spread for Windows Forms (FarPoint.Win.Spread.FpSpread), which can't be had here.
' A plain Windows Forms control that draws its active sheet (headers, cells with their text, alignment,
' colours and fonts, hidden rows and columns, widths and heights, a tab strip for several sheets), scrolls,
' moves the active cell with the keyboard, selects rows, edits unlocked cells in place, toggles check boxes,
' and raises CellClick, CellDoubleClick, KeyDown, ButtonClicked, TopChange, LeftChange, LeaveCell,
' EditChange, EditModeOff, ActiveSheetChanged, SelectionChanged and ColumnWidthChanged.
' The model is in SheetView.vb, cell types in CellTypes.vb, printing and Excel export in Export.vb.
' In short, for callers: spread.Sheets(i) / ActiveSheet / ActiveSheetIndex; sheet.Cells(r, c).Value/Text/Tag,
' sheet.Cells(r1, c1, r2, c2).Border; sheet.Columns("tag").Index; SortRows(col, ascending, showIndicator);
' SetActiveCell, ActiveRowIndex; GetSelections (whole rows have Column -1); spread.GetCellRectangle(0, 0, r, c),
' GetColumnHeaderRectangle(col); SetCursor(CursorType, Cursor); SaveExcel(file, flags); sheet.PrintInfo + PrintSheet(i).

Namespace FarPoint.Win.Spread
    Public Class SheetViewCollection
        Implements IEnumerable(Of SheetView)
        Private ReadOnly _owner As FpSpread
        Friend ReadOnly Items As New List(Of SheetView)

        Friend Sub New(owner As FpSpread)
            _owner = owner
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As SheetView
            Get
                Return Items(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(name As String) As SheetView
            Get
                Return Items.FirstOrDefault(Function(s) s.SheetName = name)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Public Sub Add(sheet As SheetView)
            sheet.Owner = _owner
            Items.Add(sheet)
            _owner.SheetsChanged()
        End Sub

        Public Sub AddRange(sheets As SheetView())
            For Each s In sheets
                Add(s)
            Next
        End Sub

        Public Sub Remove(sheet As SheetView)
            Items.Remove(sheet)
            _owner.SheetsChanged()
        End Sub

        Public Function IndexOf(sheet As SheetView) As Integer
            Return Items.IndexOf(sheet)
        End Function

        Public Function GetEnumerator() As IEnumerator(Of SheetView) Implements IEnumerable(Of SheetView).GetEnumerator
            Return Items.ToList().GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    Partial Public Class FpSpread
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Private Const TabHeight As Integer = 22
        Private _activeIndex As Integer
        Private _layoutDirty As Boolean = True
        Private _dataRect As Rectangle
        Private _rowHeaderWidth As Integer
        Private _colHeaderHeight As Integer
        Private _tabRect As Rectangle
        Private _anchorRow As Integer = -1
        Private _resizeColumn As Integer = -1
        Private _resizeStartX As Integer
        Private _resizeStartWidth As Single
        Private _editor As Control
        Private _editRow, _editColumn As Integer
        Private ReadOnly _cursors As New Dictionary(Of CursorType, Cursor)
        Private ReadOnly _view As SpreadView

        Public ReadOnly Property Sheets As SheetViewCollection
        Public ReadOnly Property HorizontalScrollBar As New HorizontalScrollBar
        Public ReadOnly Property VerticalScrollBar As New VerticalScrollBar
        Public ReadOnly Property NamedStyles As New NamedStyleCollection
        Public ReadOnly Property TabStrip As New TabStrip
        Public Property HorizontalScrollBarPolicy As ScrollBarPolicy
        Public Property VerticalScrollBarPolicy As ScrollBarPolicy
        Public Property Skin As SpreadSkin
        ''' <summary>
        ''' FocusRenderer, TextTipPolicy, TabStripInsertTab, RetainSelectionBlock and
        ''' TapToAddSelection are only stored. No code in this stub reads them, while Spread acts on
        ''' each of them.
        ''' </summary>
        Public Property FocusRenderer As SpreadRendererBase
        Public Property TextTipPolicy As TextTipPolicy
        Public Property TabStripPlacement As TabStripPlacement
        Public Property TabStripInsertTab As Boolean = True
        ''' <summary>
        ''' EditModeReplace is stored but never read. BeginEdit always starts from the cell's text,
        ''' or from the typed character, with the caret at the end. In Spread, setting this property
        ''' makes entering edit mode replace the cell's contents.
        ''' </summary>
        Public Property EditModeReplace As Boolean
        Public Property RetainSelectionBlock As Boolean = True
        Public Property TapToAddSelection As Boolean
        Public Property BorderStyle As BorderStyle = BorderStyle.Fixed3D

        Public Event CellClick As CellClickEventHandler
        Public Event CellDoubleClick As CellClickEventHandler
        Public Event ButtonClicked As EditorNotifyEventHandler
        Public Event ComboSelChange As EditorNotifyEventHandler
        Public Event TopChange As TopChangeEventHandler
        Public Event LeftChange As LeftChangeEventHandler
        Public Event LeaveCell As LeaveCellEventHandler
        Public Event EditChange As EditorNotifyEventHandler
        Public Event EditModeOn As EventHandler
        Public Event EditModeOff As EventHandler
        Public Event ActiveSheetChanged As EventHandler
        Public Event SelectionChanged As SelectionChangedEventHandler
        Public Event ColumnWidthChanged As ColumnWidthChangedEventHandler

        Public Sub New()
            Sheets = New SheetViewCollection(Me)
            _view = New SpreadView(Me)
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            TabStop = True
            BackColor = SystemColors.Window
            HorizontalScrollBar.TabStop = False
            VerticalScrollBar.TabStop = False
            Controls.Add(HorizontalScrollBar)
            Controls.Add(VerticalScrollBar)
            AddHandler VerticalScrollBar.Scroll, Sub(s, e) If e.Type <> ScrollEventType.EndScroll Then SetTop(e.NewValue)
            AddHandler HorizontalScrollBar.Scroll, Sub(s, e) If e.Type <> ScrollEventType.EndScroll Then SetLeft(e.NewValue)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            SheetsChanged()
        End Sub

        ' ---- sheets ----

        Public Property ActiveSheetIndex As Integer
            Get
                Return If(Sheets.Count = 0, -1, Math.Min(_activeIndex, Sheets.Count - 1))
            End Get
            Set(value As Integer)
                If value < 0 OrElse value >= Sheets.Count OrElse value = _activeIndex Then Return
                EndEdit(True)
                _activeIndex = value
                SheetsChanged()
                RaiseEvent ActiveSheetChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property ActiveSheet As SheetView
            Get
                Dim i = ActiveSheetIndex
                Return If(i < 0, Nothing, Sheets(i))
            End Get
            Set(value As SheetView)
                Dim i = Sheets.IndexOf(value)
                If i >= 0 Then ActiveSheetIndex = i
            End Set
        End Property

        Public Function GetRootWorkbook() As SpreadView
            Return _view
        End Function

        Friend Sub SheetsChanged()
            _layoutDirty = True
            Invalidate()
        End Sub

        Friend Sub SheetChanged(sheet As SheetView)
            If sheet IsNot ActiveSheet Then Return
            _layoutDirty = True
            Invalidate()
        End Sub

        Friend Sub RaiseSelectionChanged(sheet As SheetView, range As Model.CellRange)
            RaiseEvent SelectionChanged(Me, New SelectionChangedEventArgs(_view, range))
        End Sub

        Public Sub SetCursor(type As CursorType, cursor As Cursor)
            _cursors(type) = cursor
            If type = CursorType.Normal Then Me.Cursor = cursor
        End Sub

        Public Function GetCursor(type As CursorType) As Cursor
            Dim c As Cursor = Nothing
            Return If(_cursors.TryGetValue(type, c), c, Cursors.Default)
        End Function

        ' ---- layout ----

        Private Shared Function RowH(r As Row) As Integer
            Return If(r.Visible, CInt(r.Height), 0)
        End Function

        Private Shared Function ColW(c As Column) As Integer
            Return If(c.Visible, CInt(c.Width), 0)
        End Function

        Private Sub EnsureLayout()
            If Not _layoutDirty Then Return
            _layoutDirty = False
            Dim sv = ActiveSheet
            Dim w = ClientSize.Width, h = ClientSize.Height
            Dim showTabs = Sheets.Items.Where(Function(s) s.Visible).Count() > 1 OrElse TabStrip.ButtonPolicy = TabStripButtonPolicy.Always
            Dim tabH = If(showTabs, TabHeight, 0)
            If sv Is Nothing Then
                _dataRect = Rectangle.Empty
                HorizontalScrollBar.Visible = False
                VerticalScrollBar.Visible = False
                Return
            End If
            _rowHeaderWidth = sv.RowHeader.Extent
            _colHeaderHeight = sv.ColumnHeader.Extent
            Dim totalH = sv.Rows.Items.Sum(Function(r) RowH(r))
            Dim totalW = sv.Columns.Items.Sum(Function(c) ColW(c))
            Dim sbW = SystemInformation.VerticalScrollBarWidth, sbH = SystemInformation.HorizontalScrollBarHeight
            Dim showV = False, showH = False
            For pass = 1 To 2
                Dim dw = w - _rowHeaderWidth - If(showV, sbW, 0)
                Dim dh = h - _colHeaderHeight - If(showH, sbH, 0) - tabH
                showV = VerticalScrollBarPolicy = ScrollBarPolicy.Always OrElse (VerticalScrollBarPolicy = ScrollBarPolicy.AsNeeded AndAlso totalH > dh)
                showH = HorizontalScrollBarPolicy = ScrollBarPolicy.Always OrElse (HorizontalScrollBarPolicy = ScrollBarPolicy.AsNeeded AndAlso totalW > dw)
            Next
            Dim bottom = h - If(showH, sbH, 0) - tabH
            _dataRect = New Rectangle(_rowHeaderWidth, _colHeaderHeight, Math.Max(0, w - _rowHeaderWidth - If(showV, sbW, 0)), Math.Max(0, bottom - _colHeaderHeight))
            ' The tab strip is always laid out along the bottom edge, whatever TabStripPlacement
            ' holds. Spread can also place it at the top.
            _tabRect = If(showTabs, New Rectangle(0, bottom, w, tabH), Rectangle.Empty)

            Dim maxTop = LastStart(sv.Rows.Items.Select(Function(r) RowH(r)).ToList(), _dataRect.Height)
            Dim maxLeft = LastStart(sv.Columns.Items.Select(Function(c) ColW(c)).ToList(), _dataRect.Width)
            sv.TopRow = Math.Max(0, Math.Min(sv.TopRow, maxTop))
            sv.LeftColumn = Math.Max(0, Math.Min(sv.LeftColumn, maxLeft))
            SetBar(VerticalScrollBar, showV, maxTop, sv.TopRow, Math.Max(1, _dataRect.Height \ 20),
                   New Rectangle(w - sbW, 0, sbW, bottom))
            SetBar(HorizontalScrollBar, showH, maxLeft, sv.LeftColumn, Math.Max(1, _dataRect.Width \ 60),
                   New Rectangle(0, h - sbH, w - If(showV, sbW, 0), sbH))
        End Sub

        ' The first index from which the rest of the items fit into the given space.
        Private Shared Function LastStart(sizes As List(Of Integer), space As Integer) As Integer
            Dim used = 0
            For i = sizes.Count - 1 To 0 Step -1
                used += sizes(i)
                If used > space Then Return Math.Min(sizes.Count - 1, i + 1)
            Next
            Return 0
        End Function

        Private Shared Sub SetBar(bar As ScrollBar, show As Boolean, max As Integer, value As Integer, page As Integer, bounds As Rectangle)
            bar.Visible = show
            If Not show Then Return
            bar.Bounds = bounds
            bar.Minimum = 0
            bar.LargeChange = page
            bar.SmallChange = 1
            bar.Maximum = max + page - 1
            bar.Value = Math.Max(0, Math.Min(value, max))
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            _layoutDirty = True
            MyBase.OnResize(e)
            EnsureLayout()
            PlaceEditor()
        End Sub

        Private Function ColumnLeft(sv As SheetView, c As Integer) As Integer
            Dim x = _dataRect.Left
            If c >= sv.LeftColumn Then
                For i = sv.LeftColumn To Math.Min(c, sv.ColumnCount) - 1
                    x += ColW(sv.Columns.Items(i))
                Next
            Else
                For i = c To sv.LeftColumn - 1
                    x -= ColW(sv.Columns.Items(i))
                Next
            End If
            Return x
        End Function

        Private Function RowTop(sv As SheetView, r As Integer) As Integer
            Dim y = _dataRect.Top
            If r >= sv.TopRow Then
                For i = sv.TopRow To Math.Min(r, sv.RowCount) - 1
                    y += RowH(sv.Rows.Items(i))
                    If y > Height + 1000 Then Return y
                Next
            Else
                For i = r To sv.TopRow - 1
                    y -= RowH(sv.Rows.Items(i))
                    If y < -1000 Then Return y
                Next
            End If
            Return y
        End Function

        ' Rectangle of a data cell in client coordinates.
        Public Function GetCellRectangle(rowViewportIndex As Integer, columnViewportIndex As Integer, row As Integer, column As Integer) As Rectangle
            ' rowViewportIndex and columnViewportIndex are ignored because the stub keeps one
            ' viewport per sheet. In Spread, a sheet can be split into several viewports, each
            ' with its own scroll position.
            Dim sv = ActiveSheet
            If sv Is Nothing OrElse row < 0 OrElse column < 0 OrElse row >= sv.RowCount OrElse column >= sv.ColumnCount Then Return Rectangle.Empty
            EnsureLayout()
            Return New Rectangle(ColumnLeft(sv, column), RowTop(sv, row), ColW(sv.Columns.Items(column)), RowH(sv.Rows.Items(row)))
        End Function

        ' Rectangle of a column-header cell (headerRow in the column header) in client coordinates.
        Public Function GetColumnHeaderRectangle(column As Integer, Optional headerRow As Integer = -1) As Rectangle
            Dim sv = ActiveSheet
            If sv Is Nothing OrElse column < 0 OrElse column >= sv.ColumnCount Then Return Rectangle.Empty
            EnsureLayout()
            Dim hdr = sv.ColumnHeader
            If headerRow < 0 Then headerRow = hdr.RowCount - 1
            Dim y = 0
            For i = 0 To headerRow - 1
                y += RowH(hdr.Rows.Items(i))
            Next
            Return New Rectangle(ColumnLeft(sv, column), y, ColW(sv.Columns.Items(column)), RowH(hdr.Rows.Items(headerRow)))
        End Function

        ' ---- viewport ----

        Public Function GetViewportTopRow(rowViewportIndex As Integer) As Integer
            ' As in GetCellRectangle, the viewport index is ignored, and the top row of the single
            ' viewport is returned.
            Return If(ActiveSheet Is Nothing, -1, ActiveSheet.TopRow)
        End Function

        ' The row at the bottom edge of the viewport; RowCount when the rows end above that edge.
        Public Function GetViewportBottomRow(rowViewportIndex As Integer) As Integer
            Dim sv = ActiveSheet
            If sv Is Nothing Then Return -1
            EnsureLayout()
            Dim y = 0
            For r = sv.TopRow To sv.RowCount - 1
                y += RowH(sv.Rows.Items(r))
                If y > _dataRect.Height Then Return r
            Next
            Return sv.RowCount
        End Function

        Public Sub SetViewportTopRow(rowViewportIndex As Integer, row As Integer)
            ' The viewport index is ignored. This scrolls the single viewport, and TopChange is
            ' raised with viewport index 0.
            SetTop(row)
        End Sub

        ''' <summary>
        ''' The body is empty, so this call does nothing in the stub, which has only one viewport.
        ''' In Spread, it chooses which of a split sheet's viewports is active.
        ''' </summary>
        Public Sub SetActiveViewport(sheetIndex As Integer, rowViewportIndex As Integer, columnViewportIndex As Integer)
        End Sub

        Public Sub ShowActiveCell()
            Dim sv = ActiveSheet
            If sv IsNot Nothing Then ShowCell(sv, sv.ActiveRowIndex, sv.ActiveColumnIndex)
        End Sub

        Private Sub SetTop(row As Integer)
            Dim sv = ActiveSheet
            If sv Is Nothing Then Return
            EnsureLayout()
            Dim maxTop = LastStart(sv.Rows.Items.Select(Function(r) RowH(r)).ToList(), _dataRect.Height)
            row = Math.Max(0, Math.Min(row, maxTop))
            If row = sv.TopRow Then Return
            EndEdit(True)
            Dim old = sv.TopRow
            sv.TopRow = row
            If VerticalScrollBar.Visible Then VerticalScrollBar.Value = Math.Min(row, VerticalScrollBar.Maximum)
            Invalidate()
            RaiseEvent TopChange(Me, New TopChangeEventArgs(0, old, row))
        End Sub

        Private Sub SetLeft(column As Integer)
            Dim sv = ActiveSheet
            If sv Is Nothing Then Return
            EnsureLayout()
            Dim maxLeft = LastStart(sv.Columns.Items.Select(Function(c) ColW(c)).ToList(), _dataRect.Width)
            column = Math.Max(0, Math.Min(column, maxLeft))
            If column = sv.LeftColumn Then Return
            EndEdit(True)
            Dim old = sv.LeftColumn
            sv.LeftColumn = column
            If HorizontalScrollBar.Visible Then HorizontalScrollBar.Value = Math.Min(column, HorizontalScrollBar.Maximum)
            Invalidate()
            RaiseEvent LeftChange(Me, New LeftChangeEventArgs(0, old, column))
        End Sub

        ' Scrolls so that the cell is inside the viewport.
        Friend Sub ShowCell(sv As SheetView, row As Integer, column As Integer)
            If sv IsNot ActiveSheet OrElse row < 0 OrElse row >= sv.RowCount OrElse Not IsHandleCreated Then Return
            EnsureLayout()
            If _dataRect.Height <= 0 Then Return
            If row < sv.TopRow Then
                SetTop(row)
            Else
                Dim y = 0
                For r = sv.TopRow To row
                    y += RowH(sv.Rows.Items(r))
                Next
                If y > _dataRect.Height Then
                    Dim top = row, used = RowH(sv.Rows.Items(row))
                    While top > 0 AndAlso used + RowH(sv.Rows.Items(top - 1)) <= _dataRect.Height
                        top -= 1
                        used += RowH(sv.Rows.Items(top))
                    End While
                    SetTop(top)
                End If
            End If
            If column >= 0 AndAlso column < sv.ColumnCount Then
                If column < sv.LeftColumn Then
                    SetLeft(column)
                ElseIf ColumnLeft(sv, column) + ColW(sv.Columns.Items(column)) > _dataRect.Right Then
                    Dim left = column, used = ColW(sv.Columns.Items(column))
                    While left > 0 AndAlso used + ColW(sv.Columns.Items(left - 1)) <= _dataRect.Width
                        left -= 1
                        used += ColW(sv.Columns.Items(left))
                    End While
                    SetLeft(left)
                End If
            End If
        End Sub

        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            Dim sv = ActiveSheet
            If sv IsNot Nothing Then SetTop(sv.TopRow - Math.Sign(e.Delta) * 3)
        End Sub

        ' ---- painting ----

        Private Function HeaderBack() As Color
            Dim sk = ActiveSheet?.ActiveSkin
            If sk IsNot Nothing AndAlso Not sk.HeaderBackColor.IsEmpty Then Return sk.HeaderBackColor
            Return If(Skin?.HeaderBackColor, SystemColors.Control)
        End Function

        Friend Shared Sub DrawText(g As Graphics, text As String, r As Rectangle, fore As Color, font As Font,
                                   h As CellHorizontalAlignment, v As CellVerticalAlignment)
            If String.IsNullOrEmpty(text) OrElse r.Width <= 2 OrElse r.Height <= 0 Then Return
            Dim flags = TextFormatFlags.NoPrefix Or TextFormatFlags.NoPadding
            flags = flags Or If(text.Contains(vbLf), TextFormatFlags.WordBreak, TextFormatFlags.SingleLine)
            Select Case h
                Case CellHorizontalAlignment.Right : flags = flags Or TextFormatFlags.Right
                Case CellHorizontalAlignment.Center : flags = flags Or TextFormatFlags.HorizontalCenter
                Case Else : flags = flags Or TextFormatFlags.Left
            End Select
            Select Case v
                Case CellVerticalAlignment.Top : flags = flags Or TextFormatFlags.Top
                Case CellVerticalAlignment.Bottom : flags = flags Or TextFormatFlags.Bottom
                Case Else : flags = flags Or TextFormatFlags.VerticalCenter
            End Select
            Dim state = g.Save()
            g.IntersectClip(r)
            TextRenderer.DrawText(g, text, font, Rectangle.Inflate(r, -2, 0), fore, flags)
            g.Restore(state)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            EnsureLayout()
            Dim g = e.Graphics
            Dim sv = ActiveSheet
            g.Clear(If(sv Is Nothing, SystemColors.AppWorkspace, sv.GrayAreaBackColor))
            If sv IsNot Nothing Then
                PaintCells(g, sv)
                PaintColumnHeader(g, sv)
                PaintRowHeader(g, sv)
                If _rowHeaderWidth > 0 AndAlso _colHeaderHeight > 0 Then
                    Dim corner As New Rectangle(0, 0, _rowHeaderWidth, _colHeaderHeight)
                    Using b As New SolidBrush(HeaderBack())
                        g.FillRectangle(b, corner)
                    End Using
                    ControlPaint.DrawBorder(g, corner, SystemColors.ControlDark, ButtonBorderStyle.Solid)
                End If
            End If
            If Not _tabRect.IsEmpty Then PaintTabs(g)
            If VerticalScrollBar.Visible AndAlso HorizontalScrollBar.Visible Then
                g.FillRectangle(SystemBrushes.Control, VerticalScrollBar.Left, HorizontalScrollBar.Top, VerticalScrollBar.Width, HorizontalScrollBar.Height)
            End If
            ' Every style except None draws the same one-pixel ControlDark line, so Fixed3D and
            ' FixedSingle look alike here. Spread draws a sunken border for Fixed3D.
            If BorderStyle <> BorderStyle.None Then ControlPaint.DrawBorder(g, ClientRectangle, SystemColors.ControlDark, ButtonBorderStyle.Solid)
            MyBase.OnPaint(e)
        End Sub

        Private Function RowHighlighted(sv As SheetView, r As Integer) As Boolean
            Select Case sv.OperationMode
                Case OperationMode.RowMode, OperationMode.SingleSelect
                    Return r = sv.ActiveRowIndex OrElse sv.IsSelected(r, 0)
                Case Else
                    Return False
            End Select
        End Function

        Private Sub PaintCells(g As Graphics, sv As SheetView)
            Dim state = g.Save()
            g.SetClip(_dataRect)
            Dim painted As New HashSet(Of Point)
            Dim y = _dataRect.Top
            For r = sv.TopRow To sv.RowCount - 1
                If y >= _dataRect.Bottom Then Exit For
                Dim rh = RowH(sv.Rows.Items(r))
                If rh = 0 Then Continue For
                Dim x = _dataRect.Left
                For c = sv.LeftColumn To sv.ColumnCount - 1
                    If x >= _dataRect.Right Then Exit For
                    Dim cw = ColW(sv.Columns.Items(c))
                    If cw = 0 Then Continue For
                    Dim a = sv.SpanAnchor(r, c)
                    If a.X = c AndAlso a.Y = r AndAlso Not sv.HasSpans Then
                        PaintDataCell(g, sv, r, c, New Rectangle(x, y, cw, rh))
                    ElseIf painted.Add(a) Then
                        PaintDataCell(g, sv, a.Y, a.X, SpanRectangle(sv, a.Y, a.X))
                    End If
                    x += cw
                Next
                y += rh
            Next
            Dim ar = sv.ActiveRowIndex, ac = sv.ActiveColumnIndex
            If Focused AndAlso sv.OperationMode <> OperationMode.SingleSelect AndAlso sv.OperationMode <> OperationMode.MultiSelect AndAlso
               sv.OperationMode <> OperationMode.ExtendedSelect AndAlso ar >= 0 AndAlso ac >= 0 AndAlso ar < sv.RowCount AndAlso ac < sv.ColumnCount Then
                Dim a = sv.SpanAnchor(ar, ac)
                Dim rc = SpanRectangle(sv, a.Y, a.X)
                If rc.Width > 0 AndAlso rc.Height > 0 Then
                    Using p As New Pen(Color.FromArgb(33, 115, 70), 2)
                        g.DrawRectangle(p, rc.X + 1, rc.Y + 1, rc.Width - 3, rc.Height - 3)
                    End Using
                End If
            End If
            g.Restore(state)
        End Sub

        ' Rectangle of a data cell together with the cells its span covers.
        Private Function SpanRectangle(sv As SheetView, r As Integer, c As Integer) As Rectangle
            Dim rect = GetCellRectangle(0, 0, r, c)
            Dim d = sv.Area.Data(r, c, False)
            If d Is Nothing Then Return rect
            For cc = c + 1 To Math.Min(sv.ColumnCount, c + d.ColumnSpan) - 1
                rect.Width += ColW(sv.Columns.Items(cc))
            Next
            For rr = r + 1 To Math.Min(sv.RowCount, r + d.RowSpan) - 1
                rect.Height += RowH(sv.Rows.Items(rr))
            Next
            Return rect
        End Function

        Private Sub PaintDataCell(g As Graphics, sv As SheetView, r As Integer, c As Integer, rect As Rectangle)
            Dim look = sv.LookAt(r, c)
            Dim back = look.BackColor
            If RowHighlighted(sv, r) OrElse sv.IsSelected(r, c) Then back = If(Skin?.SelectionBackColor, Color.FromArgb(204, 224, 255))
            Using b As New SolidBrush(back)
                g.FillRectangle(b, rect)
            End Using
            Dim d = sv.Area.Data(r, c, False)
            Dim ct = If(TryCast(look.CellType, CellType.BaseCellType), SheetView.PlainType)
            Dim h = look.HAlign
            If h = CellHorizontalAlignment.General Then
                h = If(d IsNot Nothing AndAlso (TypeOf d.Value Is Decimal OrElse TypeOf d.Value Is Double OrElse TypeOf d.Value Is Integer OrElse
                       TypeOf d.Value Is Long OrElse TypeOf d.Value Is Single OrElse TypeOf d.Value Is Short), CellHorizontalAlignment.Right, CellHorizontalAlignment.Left)
            End If
            If Not (_editor IsNot Nothing AndAlso _editRow = r AndAlso _editColumn = c) Then
                ct.Paint(g, Rectangle.Inflate(rect, -1, -1), d?.Value, look.ForeColor, If(look.Font, Font), h, look.VAlign, Enabled)
            End If
            Dim skinGrid = If(sv.ActiveSkin IsNot Nothing, sv.ActiveSkin.GridLineColor, Color.Empty)
            Dim hLine = sv.HorizontalGridLine, vLine = sv.VerticalGridLine
            If hLine IsNot Nothing AndAlso hLine.Type <> GridLineType.None Then
                Using p As New Pen(If(skinGrid.IsEmpty, hLine.Color, skinGrid))
                    g.DrawLine(p, rect.Left, rect.Bottom - 1, rect.Right - 1, rect.Bottom - 1)
                End Using
            End If
            If vLine IsNot Nothing AndAlso vLine.Type <> GridLineType.None Then
                Using p As New Pen(If(skinGrid.IsEmpty, vLine.Color, skinGrid))
                    g.DrawLine(p, rect.Right - 1, rect.Top, rect.Right - 1, rect.Bottom - 1)
                End Using
            End If
            If look.Border IsNot Nothing Then PaintBorder(g, rect, look.Border)
            If d IsNot Nothing AndAlso Not String.IsNullOrEmpty(d.Note) Then
                g.FillPolygon(Brushes.Red, {New Point(rect.Right - 6, rect.Top), New Point(rect.Right, rect.Top), New Point(rect.Right, rect.Top + 6)})
            End If
        End Sub

        Private Shared Sub PaintBorder(g As Graphics, r As Rectangle, b As FarPoint.Win.ComplexBorder)
            Dim sides = {(b.Left, New Point(r.Left, r.Top), New Point(r.Left, r.Bottom - 1)),
                         (b.Top, New Point(r.Left, r.Top), New Point(r.Right - 1, r.Top)),
                         (b.Right, New Point(r.Right - 1, r.Top), New Point(r.Right - 1, r.Bottom - 1)),
                         (b.Bottom, New Point(r.Left, r.Bottom - 1), New Point(r.Right - 1, r.Bottom - 1))}
            For Each s In sides
                If s.Item1 Is Nothing OrElse Not s.Item1.Visible Then Continue For
                Using p As New Pen(s.Item1.Color, s.Item1.Width)
                    g.DrawLine(p, s.Item2, s.Item3)
                End Using
            Next
        End Sub

        Private Sub PaintHeaderCell(g As Graphics, rect As Rectangle, text As String, look As CellLook, sort As SortIndicator)
            Using b As New SolidBrush(If(look.BackColor.IsEmpty, HeaderBack(), look.BackColor))
                g.FillRectangle(b, rect)
            End Using
            ControlPaint.DrawBorder(g, rect, SystemColors.ControlDark, ButtonBorderStyle.Solid)
            Dim tr = rect
            If sort <> SortIndicator.None Then
                tr.Width -= 12
                Dim cx = rect.Right - 8, cy = rect.Top + rect.Height \ 2
                Dim pts = If(sort = SortIndicator.Ascending,
                             {New Point(cx - 4, cy + 2), New Point(cx + 4, cy + 2), New Point(cx, cy - 3)},
                             {New Point(cx - 4, cy - 2), New Point(cx + 4, cy - 2), New Point(cx, cy + 3)})
                g.FillPolygon(Brushes.DimGray, pts)
            End If
            DrawText(g, text, tr, look.ForeColor, If(look.Font, Font), look.HAlign, look.VAlign)
        End Sub

        Private Shared Function ColumnLetter(c As Integer) As String
            Dim s = ""
            c += 1
            While c > 0
                c -= 1
                s = ChrW(65 + c Mod 26) & s
                c \= 26
            End While
            Return s
        End Function

        Private Sub PaintColumnHeader(g As Graphics, sv As SheetView)
            Dim hdr = sv.ColumnHeader
            If _colHeaderHeight = 0 Then Return
            Dim state = g.Save()
            g.SetClip(New Rectangle(_dataRect.Left, 0, _dataRect.Width, _colHeaderHeight))
            Dim covered As New HashSet(Of Long)
            Dim rowTops As New List(Of Integer)
            Dim yy = 0
            For hr = 0 To hdr.RowCount - 1
                rowTops.Add(yy)
                yy += RowH(hdr.Rows.Items(hr))
            Next
            rowTops.Add(yy)
            ' spans: the anchor cell paints over the cells it covers
            For hr = 0 To hdr.RowCount - 1
                For c = 0 To sv.ColumnCount - 1
                    Dim d = hdr.Area.Data(hr, c, False)
                    If d Is Nothing OrElse (d.RowSpan <= 1 AndAlso d.ColumnSpan <= 1) Then Continue For
                    For rr = hr To Math.Min(hdr.RowCount, hr + d.RowSpan) - 1
                        For cc = c To Math.Min(sv.ColumnCount, c + d.ColumnSpan) - 1
                            If rr <> hr OrElse cc <> c Then covered.Add(CLng(rr) << 32 Or cc)
                        Next
                    Next
                Next
            Next
            For hr = 0 To hdr.RowCount - 1
                If RowH(hdr.Rows.Items(hr)) = 0 Then Continue For
                For c = 0 To sv.ColumnCount - 1
                    If covered.Contains(CLng(hr) << 32 Or c) Then Continue For
                    Dim d = hdr.Area.Data(hr, c, False)
                    Dim cs = If(d Is Nothing, 1, Math.Min(d.ColumnSpan, sv.ColumnCount - c))
                    Dim rs = If(d Is Nothing, 1, Math.Min(d.RowSpan, hdr.RowCount - hr))
                    Dim x = ColumnLeft(sv, c)
                    Dim w = 0
                    For cc = c To c + cs - 1
                        w += ColW(sv.Columns.Items(cc))
                    Next
                    If w = 0 OrElse x + w < _dataRect.Left OrElse x > _dataRect.Right Then Continue For
                    Dim rect As New Rectangle(x, rowTops(hr), w, rowTops(hr + rs) - rowTops(hr))
                    Dim text As String
                    If d IsNot Nothing AndAlso d.Value IsNot Nothing Then
                        text = d.Value.ToString()
                    ElseIf hr + rs = hdr.RowCount AndAlso hdr.AutoText Then
                        text = If(sv.ReferenceStyle = Model.ReferenceStyle.R1C1, (c + 1).ToString(), ColumnLetter(c))
                    Else
                        text = ""
                    End If
                    Dim sort = If(hr + rs = hdr.RowCount, sv.Columns.Items(c).SortIndicator, SortIndicator.None)
                    PaintHeaderCell(g, rect, text, hdr.Area.Look(hr, c), sort)
                Next
            Next
            g.Restore(state)
        End Sub

        Private Sub PaintRowHeader(g As Graphics, sv As SheetView)
            Dim hdr = sv.RowHeader
            If _rowHeaderWidth = 0 Then Return
            Dim state = g.Save()
            g.SetClip(New Rectangle(0, _dataRect.Top, _rowHeaderWidth, _dataRect.Height))
            Dim y = _dataRect.Top
            For r = sv.TopRow To sv.RowCount - 1
                If y >= _dataRect.Bottom Then Exit For
                Dim rh = RowH(sv.Rows.Items(r))
                If rh = 0 Then Continue For
                Dim x = 0
                For hc = 0 To hdr.ColumnCount - 1
                    Dim cw = ColW(hdr.Columns.Items(hc))
                    If cw = 0 Then Continue For
                    Dim d = hdr.Area.Data(r, hc, False)
                    Dim text = If(d?.Value?.ToString(), "")
                    If text = "" AndAlso hc = hdr.ColumnCount - 1 Then text = If(sv.Rows.Items(r).Label, If(hdr.AutoText, (r + 1).ToString(), ""))
                    Dim look = hdr.Area.Look(r, hc)
                    If r = sv.ActiveRowIndex AndAlso look.BackColor.IsEmpty Then look.BackColor = ControlPaint.Dark(HeaderBack(), 0.05!)
                    PaintHeaderCell(g, New Rectangle(x, y, cw, rh), text, look, SortIndicator.None)
                    x += cw
                Next
                y += rh
            Next
            g.Restore(state)
        End Sub

        Private Function TabBounds() As List(Of Rectangle)
            Dim list As New List(Of Rectangle)
            Dim x = _tabRect.Left + 4
            Using g = CreateGraphics()
                For Each s In Sheets.Items
                    Dim w = If(s.Visible, TextRenderer.MeasureText(g, If(s.SheetName, ""), Font).Width + 16, 0)
                    list.Add(New Rectangle(x, _tabRect.Top, w, _tabRect.Height - 2))
                    x += w
                Next
            End Using
            Return list
        End Function

        Private Sub PaintTabs(g As Graphics)
            g.FillRectangle(SystemBrushes.Control, _tabRect)
            Dim bounds = TabBounds()
            For i = 0 To Sheets.Count - 1
                Dim r = bounds(i)
                If r.Width = 0 Then Continue For
                g.FillRectangle(If(i = ActiveSheetIndex, SystemBrushes.Window, SystemBrushes.ControlLight), r)
                g.DrawRectangle(SystemPens.ControlDark, r)
                Using f As New Font(Font, If(i = ActiveSheetIndex, FontStyle.Bold, FontStyle.Regular))
                    DrawText(g, Sheets(i).SheetName, r, SystemColors.ControlText, f, CellHorizontalAlignment.Center, CellVerticalAlignment.Center)
                End Using
            Next
        End Sub

        ' ---- mouse ----

        Private Enum HitKind
            None
            Cell
            ColumnHeader
            RowHeader
            Corner
            ''' <summary>
            ''' Only column widths can be dragged in this stub, and no hit kind exists for row
            ''' borders. Spread also lets row heights be resized by dragging in the row header.
            ''' </summary>
            ColumnResize
            SheetTab
        End Enum

        Private Function HitTest(p As Point, ByRef row As Integer, ByRef column As Integer) As HitKind
            row = -1 : column = -1
            Dim sv = ActiveSheet
            If sv Is Nothing Then Return HitKind.None
            EnsureLayout()
            If Not _tabRect.IsEmpty AndAlso _tabRect.Contains(p) Then
                Dim b = TabBounds()
                For i = 0 To b.Count - 1
                    If b(i).Contains(p) Then row = i : Return HitKind.SheetTab
                Next
                Return HitKind.None
            End If
            If p.X >= _dataRect.Left AndAlso p.X < _dataRect.Right Then
                Dim x = _dataRect.Left
                For c = sv.LeftColumn To sv.ColumnCount - 1
                    Dim w = ColW(sv.Columns.Items(c))
                    If p.Y < _colHeaderHeight AndAlso w > 0 AndAlso Math.Abs(p.X - (x + w)) <= 3 AndAlso sv.Columns.Items(c).Resizable Then
                        column = c
                        Return HitKind.ColumnResize
                    End If
                    If p.X < x + w Then column = c : Exit For
                    x += w
                    If x >= _dataRect.Right Then Exit For
                Next
            End If
            If p.Y >= _dataRect.Top AndAlso p.Y < _dataRect.Bottom Then
                Dim y = _dataRect.Top
                For r = sv.TopRow To sv.RowCount - 1
                    y += RowH(sv.Rows.Items(r))
                    If p.Y < y Then row = r : Exit For
                    If y >= _dataRect.Bottom Then Exit For
                Next
            End If
            If p.Y < _colHeaderHeight Then
                If p.X < _rowHeaderWidth Then Return HitKind.Corner
                If column < 0 Then Return HitKind.None
                Dim hy = 0
                row = 0
                For hr = 0 To sv.ColumnHeader.RowCount - 1
                    hy += RowH(sv.ColumnHeader.Rows.Items(hr))
                    If p.Y < hy Then row = hr : Exit For
                Next
                Return HitKind.ColumnHeader
            End If
            If p.X < _rowHeaderWidth Then
                If row < 0 Then Return HitKind.None
                Dim hx = 0
                column = 0
                For hc = 0 To sv.RowHeader.ColumnCount - 1
                    hx += ColW(sv.RowHeader.Columns.Items(hc))
                    If p.X < hx Then column = hc : Exit For
                Next
                Return HitKind.RowHeader
            End If
            If row < 0 OrElse column < 0 Then Return HitKind.None
            Dim a = sv.SpanAnchor(row, column)
            row = a.Y : column = a.X
            Return HitKind.Cell
        End Function

        ' Moves the active cell as a user does: LeaveCell first (which may cancel), then the selection.
        Private Function MoveActive(sv As SheetView, row As Integer, column As Integer, shift As Boolean, ctrl As Boolean) As Boolean
            If row <> sv.ActiveRowIndex OrElse column <> sv.ActiveColumnIndex Then
                Dim e As New LeaveCellEventArgs(_view, sv.ActiveRowIndex, sv.ActiveColumnIndex, row, column)
                RaiseEvent LeaveCell(Me, e)
                If e.Cancel Then Return False
            End If
            EndEdit(True)
            Dim rowSelect = sv.OperationMode = OperationMode.SingleSelect OrElse sv.OperationMode = OperationMode.MultiSelect OrElse
                            sv.OperationMode = OperationMode.ExtendedSelect OrElse sv.OperationMode = OperationMode.RowMode OrElse
                            sv.SelectionUnit = Model.SelectionUnit.Row
            If sv.OperationMode = OperationMode.MultiSelect OrElse (sv.OperationMode = OperationMode.ExtendedSelect AndAlso ctrl) Then
                Dim existing = sv.Selections.FirstOrDefault(Function(s) s.RowCount = 1 AndAlso s.Row = row AndAlso s.Column = -1)
                If existing IsNot Nothing Then sv.Selections.Remove(existing) Else sv.Selections.Add(New Model.CellRange(row, -1, 1, -1))
                _anchorRow = row
            ElseIf shift AndAlso sv.OperationMode <> OperationMode.SingleSelect AndAlso sv.OperationMode <> OperationMode.RowMode AndAlso sv.ActiveRowIndex >= 0 Then
                Dim a = If(_anchorRow >= 0, _anchorRow, sv.ActiveRowIndex)
                sv.Selections.Clear()
                If rowSelect Then
                    sv.Selections.Add(New Model.CellRange(Math.Min(a, row), -1, Math.Abs(a - row) + 1, -1))
                Else
                    Dim ac = Math.Max(0, sv.ActiveColumnIndex)
                    sv.Selections.Add(New Model.CellRange(Math.Min(a, row), Math.Min(ac, column), Math.Abs(a - row) + 1, Math.Abs(ac - column) + 1))
                    column = sv.ActiveColumnIndex
                End If
            Else
                sv.Selections.Clear()
                If rowSelect AndAlso sv.OperationMode <> OperationMode.RowMode Then sv.Selections.Add(New Model.CellRange(row, -1, 1, -1))
                _anchorRow = row
            End If
            sv.SetActiveCell(row, column)
            ShowCell(sv, row, column)
            RaiseSelectionChanged(sv, If(sv.Selections.LastOrDefault(), New Model.CellRange(row, column, 1, 1)))
            Invalidate()
            Return True
        End Function

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            If Not Focused Then Focus()
            MyBase.OnMouseDown(e)
            Dim sv = ActiveSheet
            Dim row, col As Integer
            Dim kind = HitTest(e.Location, row, col)
            Dim shift = (ModifierKeys And Keys.Shift) <> 0, ctrl = (ModifierKeys And Keys.Control) <> 0
            Select Case kind
                Case HitKind.SheetTab
                    If e.Button = MouseButtons.Left Then ActiveSheetIndex = row
                Case HitKind.ColumnResize
                    If e.Button = MouseButtons.Left Then
                        _resizeColumn = col
                        _resizeStartX = e.X
                        _resizeStartWidth = sv.Columns.Items(col).Width
                    End If
                Case HitKind.ColumnHeader
                    EndEdit(True)
                    Dim args As New CellClickEventArgs(_view, row, col, e.X, e.Y, e.Button, True, False)
                    RaiseEvent CellClick(Me, args)
                    If Not args.Cancel AndAlso e.Button = MouseButtons.Left AndAlso sv.Columns.Items(col).AllowAutoSort Then
                        sv.SortRows(col, sv.Columns.Items(col).SortIndicator <> SortIndicator.Ascending, True)
                    End If
                Case HitKind.RowHeader
                    If e.Button = MouseButtons.Left Then
                        If Not MoveActive(sv, row, Math.Max(0, sv.ActiveColumnIndex), shift, ctrl) Then Return
                        If Not sv.Selections.Any(Function(s) s.Contains(row, 0)) Then
                            sv.Selections.Clear()
                            sv.Selections.Add(New Model.CellRange(row, -1, 1, -1))
                        End If
                    End If
                    RaiseEvent CellClick(Me, New CellClickEventArgs(_view, row, col, e.X, e.Y, e.Button, False, True))
                Case HitKind.Cell
                    If e.Button = MouseButtons.Left Then
                        If Not MoveActive(sv, row, col, shift, ctrl) Then Return
                        If sv.CanEdit(row, col) Then ClickCellType(sv, row, col)
                    End If
                    RaiseEvent CellClick(Me, New CellClickEventArgs(_view, row, col, e.X, e.Y, e.Button, False, False))
                Case HitKind.None, HitKind.Corner
                    EndEdit(True)
            End Select
        End Sub

        ' A click on an editable cell: check boxes toggle, buttons press, combo boxes open.
        Private Sub ClickCellType(sv As SheetView, row As Integer, col As Integer)
            Dim ct = sv.LookAt(row, col).CellType
            If TypeOf ct Is CellType.CheckBoxCellType Then
                Dim cell = sv.Cells(row, col)
                cell.Value = Not CellType.CheckBoxCellType.IsChecked(cell.Value)
                RaiseEvent ButtonClicked(Me, New EditorNotifyEventArgs(_view, Nothing, row, col))
            ElseIf TypeOf ct Is CellType.ButtonCellType Then
                RaiseEvent ButtonClicked(Me, New EditorNotifyEventArgs(_view, Nothing, row, col))
            ElseIf TypeOf ct Is CellType.ComboBoxCellType Then
                BeginEdit(sv, row, col, Nothing)
            End If
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            Dim sv = ActiveSheet
            If sv Is Nothing Then Return
            If _resizeColumn >= 0 AndAlso e.Button = MouseButtons.Left Then
                sv.Columns.Items(_resizeColumn).Width = Math.Max(4, _resizeStartWidth + e.X - _resizeStartX)
                Return
            End If
            Dim row, col As Integer
            Dim c As Cursor = Nothing
            Select Case HitTest(e.Location, row, col)
                Case HitKind.ColumnResize : c = Cursors.VSplit
                Case HitKind.ColumnHeader : _cursors.TryGetValue(CursorType.ColumnHeader, c)
                Case HitKind.RowHeader : _cursors.TryGetValue(CursorType.RowHeader, c)
                Case HitKind.Corner : _cursors.TryGetValue(CursorType.Corner, c)
                Case Else : _cursors.TryGetValue(CursorType.Normal, c)
            End Select
            Cursor = If(c, Cursors.Default)
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            If _resizeColumn >= 0 Then
                Dim c = _resizeColumn
                _resizeColumn = -1
                RaiseEvent ColumnWidthChanged(Me, New ColumnWidthChangedEventArgs({c}))
            End If
        End Sub

        Protected Overrides Sub OnMouseDoubleClick(e As MouseEventArgs)
            MyBase.OnMouseDoubleClick(e)
            Dim sv = ActiveSheet
            Dim row, col As Integer
            Select Case HitTest(e.Location, row, col)
                Case HitKind.Cell
                    Dim args As New CellClickEventArgs(_view, row, col, e.X, e.Y, e.Button, False, False)
                    RaiseEvent CellDoubleClick(Me, args)
                    If Not args.Cancel AndAlso Not IsDisposed AndAlso e.Button = MouseButtons.Left AndAlso sv.CanEdit(row, col) AndAlso
                       EditsText(sv, row, col) Then
                        BeginEdit(sv, row, col, Nothing)
                    End If
                Case HitKind.ColumnHeader
                    RaiseEvent CellDoubleClick(Me, New CellClickEventArgs(_view, row, col, e.X, e.Y, e.Button, True, False))
                Case HitKind.RowHeader
                    RaiseEvent CellDoubleClick(Me, New CellClickEventArgs(_view, row, col, e.X, e.Y, e.Button, False, True))
            End Select
        End Sub

        ' ---- keyboard ----

        Protected Overrides Function IsInputKey(keyData As Keys) As Boolean
            Select Case keyData And Keys.KeyCode
                ' Tab is not listed, so the form uses it to move focus to the next control.
                ' Spread's default keyboard map instead uses Tab to move the active cell to the
                ' next column.
                Case Keys.Up, Keys.Down, Keys.Left, Keys.Right, Keys.Enter, Keys.PageUp, Keys.PageDown, Keys.Home, Keys.End, Keys.Escape
                    Return True
            End Select
            Return MyBase.IsInputKey(keyData)
        End Function

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            Dim sv = ActiveSheet
            If e.Handled OrElse sv Is Nothing OrElse sv.RowCount = 0 OrElse IsDisposed Then Return
            Dim r = If(sv.ActiveRowIndex < 0, -1, Math.Min(sv.ActiveRowIndex, sv.RowCount - 1))
            Dim c = Math.Max(0, Math.Min(sv.ActiveColumnIndex, sv.ColumnCount - 1))
            Dim page = Math.Max(1, _dataRect.Height \ 20)
            Select Case e.KeyCode
                Case Keys.Up : r = NextVisibleRow(sv, r, -1)
                Case Keys.Down : r = NextVisibleRow(sv, r, 1)
                Case Keys.PageUp : r = NextVisibleRow(sv, r, -page)
                Case Keys.PageDown : r = NextVisibleRow(sv, r, page)
                Case Keys.Left : c = NextVisibleColumn(sv, c, -1)
                Case Keys.Right : c = NextVisibleColumn(sv, c, 1)
                Case Keys.Home : If e.Control Then r = NextVisibleRow(sv, -1, 1) Else c = NextVisibleColumn(sv, -1, 1)
                Case Keys.End : If e.Control Then r = NextVisibleRow(sv, sv.RowCount, -1) Else c = NextVisibleColumn(sv, sv.ColumnCount, -1)
                Case Keys.F2
                    If sv.CanEdit(r, c) Then BeginEdit(sv, r, c, Nothing)
                    Return
                Case Keys.Space
                    If sv.CanEdit(r, c) AndAlso TypeOf sv.LookAt(r, c).CellType Is CellType.CheckBoxCellType Then ClickCellType(sv, r, c) : e.Handled = True
                    Return
                Case Else
                    Return
            End Select
            e.Handled = True
            MoveActive(sv, Math.Max(0, r), c, e.Shift, False)
        End Sub

        Private Shared Function NextVisibleRow(sv As SheetView, r As Integer, delta As Integer) As Integer
            Dim stepDir = Math.Sign(delta), n = Math.Abs(delta), result = Math.Max(0, Math.Min(r, sv.RowCount - 1))
            Dim i = r
            While n > 0
                i += stepDir
                If i < 0 OrElse i >= sv.RowCount Then Exit While
                If RowH(sv.Rows.Items(i)) > 0 Then result = i : n -= 1
            End While
            Return result
        End Function

        Private Shared Function NextVisibleColumn(sv As SheetView, c As Integer, delta As Integer) As Integer
            Dim result = Math.Max(0, Math.Min(c, sv.ColumnCount - 1))
            Dim i = c
            Do
                i += delta
                If i < 0 OrElse i >= sv.ColumnCount Then Return result
                If ColW(sv.Columns.Items(i)) > 0 Then Return i
            Loop
        End Function

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            Dim sv = ActiveSheet
            If e.Handled OrElse sv Is Nothing OrElse Char.IsControl(e.KeyChar) OrElse e.KeyChar = " "c AndAlso
               TypeOf sv.LookAt(sv.ActiveRowIndex, sv.ActiveColumnIndex).CellType Is CellType.CheckBoxCellType Then Return
            Dim r = sv.ActiveRowIndex, c = sv.ActiveColumnIndex
            If sv.CanEdit(r, c) AndAlso EditsText(sv, r, c) Then
                BeginEdit(sv, r, c, e.KeyChar.ToString())
                e.Handled = True
            End If
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnLostFocus(e As EventArgs)
            MyBase.OnLostFocus(e)
            Invalidate()
        End Sub

        ' ---- in-place editing ----

        Private Shared Function EditsText(sv As SheetView, r As Integer, c As Integer) As Boolean
            Dim ct = TryCast(sv.LookAt(r, c).CellType, CellType.BaseCellType)
            Return ct Is Nothing OrElse ct.EditsText
        End Function

        Public Property EditMode As Boolean
            Get
                Return _editor IsNot Nothing
            End Get
            Set(value As Boolean)
                Dim sv = ActiveSheet
                If value AndAlso _editor Is Nothing AndAlso sv IsNot Nothing AndAlso sv.CanEdit(sv.ActiveRowIndex, sv.ActiveColumnIndex) Then
                    BeginEdit(sv, sv.ActiveRowIndex, sv.ActiveColumnIndex, Nothing)
                ElseIf Not value Then
                    EndEdit(True)
                End If
            End Set
        End Property

        Public Sub StopCellEditing()
            EndEdit(True)
        End Sub

        Private Sub BeginEdit(sv As SheetView, row As Integer, col As Integer, firstText As String)
            EndEdit(True)
            ShowCell(sv, row, col)
            Dim look = sv.LookAt(row, col)
            _editRow = row
            _editColumn = col
            Dim combo = TryCast(look.CellType, CellType.ComboBoxCellType)
            If combo IsNot Nothing Then
                Dim cb As New ComboBox With {.DropDownStyle = If(combo.Editable, ComboBoxStyle.DropDown, ComboBoxStyle.DropDownList), .Font = If(look.Font, Font)}
                cb.Items.AddRange(combo.Items)
                cb.Text = sv.Cells(row, col).Text
                AddHandler cb.SelectionChangeCommitted, Sub()
                                                            RaiseEvent ComboSelChange(Me, New EditorNotifyEventArgs(_view, cb, _editRow, _editColumn))
                                                            BeginInvoke(New Action(Sub() EndEdit(True)))
                                                        End Sub
                _editor = cb
            Else
                Dim tb As New TextBox With {.BorderStyle = Windows.Forms.BorderStyle.None, .Font = If(look.Font, Font),
                                            .BackColor = look.BackColor, .ForeColor = look.ForeColor, .ImeMode = sv.Columns.Items(col).ImeMode}
                Dim tct = TryCast(look.CellType, CellType.TextCellType)
                If tct IsNot Nothing Then tb.MaxLength = tct.MaxLength : tb.CharacterCasing = tct.CharacterCasing
                tb.Text = If(firstText, sv.Cells(row, col).Text)
                tb.SelectionStart = tb.Text.Length
                AddHandler tb.TextChanged, Sub() RaiseEvent EditChange(Me, New EditorNotifyEventArgs(_view, tb, _editRow, _editColumn))
                _editor = tb
            End If
            AddHandler _editor.KeyDown, AddressOf EditorKeyDown
            AddHandler _editor.LostFocus, Sub() If _editor IsNot Nothing AndAlso Not ContainsFocus Then EndEdit(True)
            Controls.Add(_editor)
            PlaceEditor()
            _editor.Focus()
            If TypeOf _editor Is ComboBox Then DirectCast(_editor, ComboBox).DroppedDown = True
            RaiseEvent EditModeOn(Me, EventArgs.Empty)
            Invalidate()
        End Sub

        Private Sub PlaceEditor()
            If _editor Is Nothing Then Return
            Dim r = SpanRectangle(ActiveSheet, _editRow, _editColumn)
            If TypeOf _editor Is TextBox Then
                _editor.Bounds = New Rectangle(r.X + 2, r.Y + Math.Max(1, (r.Height - _editor.Height) \ 2), Math.Max(4, r.Width - 4), Math.Min(_editor.Height, r.Height - 2))
            Else
                _editor.Bounds = New Rectangle(r.X, r.Y, r.Width, r.Height)
            End If
        End Sub

        Private Sub EditorKeyDown(sender As Object, e As KeyEventArgs)
            Select Case e.KeyCode
                Case Keys.Enter, Keys.Tab
                    e.Handled = True
                    e.SuppressKeyPress = True
                    EndEdit(True)
                Case Keys.Escape
                    e.Handled = True
                    e.SuppressKeyPress = True
                    EndEdit(False)
                Case Keys.Up, Keys.Down
                    If TypeOf _editor Is TextBox Then
                        e.Handled = True
                        EndEdit(True)
                        OnKeyDown(New KeyEventArgs(e.KeyData))
                    End If
            End Select
        End Sub

        Private Sub EndEdit(commit As Boolean)
            Dim ed = _editor
            If ed Is Nothing Then Return
            _editor = Nothing
            Dim sv = ActiveSheet
            If commit AndAlso sv IsNot Nothing AndAlso _editRow < sv.RowCount AndAlso _editColumn < sv.ColumnCount Then
                If sv.Cells(_editRow, _editColumn).Text <> ed.Text Then sv.Cells(_editRow, _editColumn).Text = ed.Text
            End If
            Dim hadFocus = ed.Focused
            Controls.Remove(ed)
            ed.Dispose()
            If hadFocus AndAlso Not IsDisposed Then Focus()
            RaiseEvent EditModeOff(Me, EventArgs.Empty)
            Invalidate()
        End Sub
    End Class
End Namespace
