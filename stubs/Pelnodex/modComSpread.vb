' Stand-in for the maker's spread helper module (pelnodexModComSpread.modComSpread), written from the callers
' in src. It works on the FarPoint Spread stand-in (stubs/FarPoint): cursors, header sorting, cells by column
' Tag, header overlays, check-all, borders, selection, finding and Excel export (FpSpread.SaveExcel).
Imports FarPoint.Win.Spread
Imports pelnodexModCommon

Namespace pelnodexModComSpread

    Public Module modComSpread

        ' Every spread on the form: a hand over the column headers (they sort and open searches), the
        ' usual arrow elsewhere.
        Public Sub SpreadSetCursor(frm As Control)
            For Each c As Control In frm.Controls
                Dim spr = TryCast(c, FpSpread)
                If spr IsNot Nothing Then
                    spr.SetCursor(CursorType.Normal, Cursors.Default)
                    spr.SetCursor(CursorType.LockedCell, Cursors.Default)
                    spr.SetCursor(CursorType.ColumnHeader, Cursors.Hand)
                    spr.SetCursor(CursorType.RowHeader, Cursors.Default)
                    spr.SetCursor(CursorType.Corner, Cursors.Default)
                End If
                SpreadSetCursor(c)
            Next
        End Sub

        ' A click on a column header sorts the rows by that column, ascending first and then turning round on
        ' each click. Rows move whole (values, Tags, styles). Clicks elsewhere do nothing.
        Public Sub SpreadSort(sender As Object, e As CellClickEventArgs)
            Dim spr = TryCast(sender, FpSpread)
            If spr Is Nothing OrElse Not e.ColumnHeader OrElse e.Column < 0 Then Exit Sub
            Dim sv = spr.ActiveSheet
            If sv Is Nothing OrElse e.Column >= sv.ColumnCount Then Exit Sub
            sv.SortRows(e.Column, sv.Columns(e.Column).SortIndicator <> SortIndicator.Ascending, True)
            ' Sorted here, so the spread's own automatic sort must not turn it round again.
            e.Cancel = True
        End Sub

        Public Sub SprSort(sender As Object, e As CellClickEventArgs)
            SpreadSort(sender, e)
        End Sub

        Public Function CellX(sv As SheetView, row As Integer, col As Integer) As Cell
            Return sv.Cells(row, col)
        End Function

        ' The cell in the column whose Tag (or else Label) is colTag.
        Public Function CellX(sv As SheetView, row As Integer, colTag As String) As Cell
            Return sv.Cells(row, ColumnOf(sv, colTag))
        End Function

        ' The block from (row, col) to (row2, the column whose Tag is colTag2).
        Public Function CellX(sv As SheetView, row As Integer, col As Integer, row2 As Integer, colTag2 As String) As Cell
            Return sv.Cells(row, col, row2, ColumnOf(sv, colTag2))
        End Function

        Private Function ColumnOf(sv As SheetView, colTag As String) As Integer
            Dim c = sv.Columns(colTag)
            If c Is Nothing Then c = sv.Columns.FirstOrDefault(Function(x) x.Label = colTag)
            If c Is Nothing Then Throw New ArgumentException("No column with the Tag """ & colTag & """ in sheet " & sv.SheetName, NameOf(colTag))
            Return c.Index
        End Function

        ' Lays ctl over the column header cell of col (headerRow -1: the last header row), in ctl's parent's
        ' coordinates, and brings it to the front. Hidden when that column is out of sight.
        Public Sub SprHeader_Ctrl(spr As FpSpread, col As Integer, ctl As Control, sheet As Integer, headerRow As Integer)
            If spr Is Nothing OrElse ctl Is Nothing OrElse spr.ActiveSheetIndex <> sheet Then Exit Sub
            Dim r = spr.GetColumnHeaderRectangle(col, headerRow)
            If r.IsEmpty OrElse r.Width = 0 Then Exit Sub
            Dim p = r.Location
            If ctl.Parent IsNot spr Then
                p = spr.PointToScreen(p)
                If ctl.Parent IsNot Nothing Then p = ctl.Parent.PointToClient(p)
            End If
            ctl.SetBounds(p.X, p.Y, r.Width, r.Height)
            ctl.BringToFront()
        End Sub

        ' A click on the header of a check-box column ticks every row, or clears them all when all are ticked.
        Public Sub CheckAll_SpreadHeader(spr As FpSpread, e As CellClickEventArgs)
            If Not e.ColumnHeader OrElse e.Column < 0 Then Exit Sub
            Dim sv = spr.ActiveSheet
            If sv.RowCount = 0 Then Exit Sub
            Dim allChecked = True
            For r = 0 To sv.RowCount - 1
                If Not IsChecked(sv.Cells(r, e.Column).Value) Then allChecked = False : Exit For
            Next
            sv.Cells(0, e.Column, sv.RowCount - 1, e.Column).Value = Not allChecked
        End Sub

        Private Function IsChecked(v As Object) As Boolean
            If v Is Nothing OrElse IsDBNull(v) Then Return False
            If TypeOf v Is Boolean Then Return CBool(v)
            Dim s = v.ToString().Trim()
            Return s = "1" OrElse s.Equals("True", StringComparison.OrdinalIgnoreCase)
        End Function

        ' Draws side on the chosen outer edges of the block (r1, c1)-(r2, c2); the cells keep their other sides.
        Public Sub BorderSet(sv As SheetView, r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer,
                             side As FarPoint.Win.ComplexBorderSide,
                             left As Boolean, top As Boolean, right As Boolean, bottom As Boolean)
            For r = r1 To r2
                For c = c1 To c2
                    Dim cell = sv.Cells(r, c)
                    Dim old = cell.Border
                    Dim b As New FarPoint.Win.ComplexBorder(old?.Left, old?.Top, old?.Right, old?.Bottom)
                    If left AndAlso c = c1 Then b.Left = side
                    If top AndAlso r = r1 Then b.Top = side
                    If right AndAlso c = c2 Then b.Right = side
                    If bottom AndAlso r = r2 Then b.Bottom = side
                    cell.Border = b
                Next
            Next
        End Sub

        ' A right click makes the clicked cell active; it is selected unless it is already in the selection.
        Public Sub SetActiveCell_RClick(sender As Object, e As CellClickEventArgs)
            Dim spr = TryCast(sender, FpSpread)
            If spr Is Nothing OrElse e.Row < 0 OrElse e.Column < 0 Then Exit Sub
            Dim sv = spr.ActiveSheet
            If e.Row >= sv.RowCount OrElse e.Column >= sv.ColumnCount Then Exit Sub
            If Not sv.IsSelected(e.Row, e.Column) Then
                sv.ClearSelection()
                sv.AddSelection(e.Row, e.Column, 1, 1)
            End If
            sv.SetActiveCell(e.Row, e.Column)
        End Sub

        ' Rows covered by the sheet's selections (in order), or the active row when nothing is selected.
        Public Function GetSelectionRowList(sv As SheetView) As List(Of Integer)
            Dim rows = SelectedRows(sv)
            If rows.Count = 0 AndAlso sv.ActiveRowIndex >= 0 AndAlso sv.ActiveRowIndex < sv.RowCount Then rows.Add(sv.ActiveRowIndex)
            Return rows
        End Function

        ' True when the selection of the sheet spans more than one row (a dragged block).
        Public Function IsBlockedSpread(spr As FpSpread, sheet As Integer) As Boolean
            Return SelectedRows(spr.Sheets(sheet)).Count > 1
        End Function

        Private Function SelectedRows(sv As SheetView) As List(Of Integer)
            Dim rows As New SortedSet(Of Integer)
            For Each s In sv.GetSelections()
                Dim first = If(s.Row < 0, 0, s.Row)
                Dim last = If(s.Row < 0, sv.RowCount, s.Row + s.RowCount) - 1
                For r = first To Math.Min(last, sv.RowCount - 1)
                    rows.Add(r)
                Next
            Next
            Return rows.ToList()
        End Function

        ' The find pop-up for the clicked header's column; startRow is the first row searched, counted from 1 as
        ' the row headers show it.
        Public Function ShowSheetSearch(sv As SheetView, e As CellClickEventArgs, Optional startRow As Integer = 1,
                                        Optional mode As FrmSpreadSearch.SelectInfo = FrmSpreadSearch.SelectInfo.[False],
                                        Optional closeOnFind As Boolean = False) As FrmSpreadSearch
            Return FrmSpreadSearch.ShowFor(sv, e.Column, mode, startRow - 1, closeOnFind)
        End Function

        ' Makes the first row whose cell in col matches text active (exact: the whole text, otherwise the
        ' cell starts with it; fromActive: the search starts below the active row). False when none matches.
        Public Function SpreadSeek(spr As FpSpread, col As Integer, text As String, exact As Boolean, fromActive As Boolean) As Boolean
            Dim sv = spr.ActiveSheet
            text = Trim(text)
            If sv Is Nothing OrElse text = "" OrElse col < 0 OrElse col >= sv.ColumnCount Then Return False
            Dim row = FindRow(sv, col, If(fromActive, sv.ActiveRowIndex + 1, 0), 0,
                              Function(s) If(exact, s.Equals(text, StringComparison.CurrentCultureIgnoreCase),
                                                    s.StartsWith(text, StringComparison.CurrentCultureIgnoreCase)))
            If row < 0 Then Return False
            sv.ClearSelection()
            sv.SetActiveCell(row, col)
            spr.Focus()
            Return True
        End Function

        ' The first visible row from fromRow on (wrapping round to startRow) whose trimmed cell text in col
        ' matches; -1 when none does.
        Friend Function FindRow(sv As SheetView, col As Integer, fromRow As Integer, startRow As Integer, match As Func(Of String, Boolean)) As Integer
            Dim count = sv.RowCount - startRow
            If count <= 0 Then Return -1
            fromRow = Math.Max(fromRow, startRow)
            For i = 0 To count - 1
                Dim r = startRow + (fromRow - startRow + i) Mod count
                If Not sv.Rows(r).Visible Then Continue For
                If match(Trim(sv.Cells(r, col).Text)) Then Return r
            Next
            Return -1
        End Function

        ' Writes the spread to an .xlsx file named after title: chosen in a save dialog when askPath is set,
        ' otherwise in My Documents. Returns the file written, or "" when the dialog was cancelled.
        Public Function SaveExcel(title As String, spr As FpSpread, askPath As Boolean) As String
            Dim name = String.Concat(title.Split(IO.Path.GetInvalidFileNameChars())) & ".xlsx"
            Dim dir = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            Dim path = IO.Path.Combine(dir, name)
            If askPath Then
                Using dlg As New SaveFileDialog With {.FileName = name, .InitialDirectory = dir, .DefaultExt = "xlsx",
                                                      .Filter = "Excel 통합 문서 (*.xlsx)|*.xlsx", .OverwritePrompt = True}
                    If dlg.ShowDialog(spr.FindForm()) <> DialogResult.OK Then Return ""
                    path = dlg.FileName
                End Using
            End If
            spr.SaveExcel(path, ExcelSaveFlags.SaveCustomColumnHeaders Or ExcelSaveFlags.UseOOXMLFormat)
            Return path
        End Function
    End Module
End Namespace
