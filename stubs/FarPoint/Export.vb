' Stand-in for FarPoint Spread for Windows Forms (FarPoint.Win.Spread): printing (FpSpread.PrintSheet with the
' sheet's PrintInfo, through Windows Forms printing; print preview when no printer is installed or Preview is
' set) and Excel export (FpSpread.SaveExcel, an .xlsx workbook written with ClosedXML).

Imports ClosedXML.Excel
Imports System.Drawing.Printing

Namespace FarPoint.Win.Spread
    <Flags>
    Public Enum ExcelSaveFlags
        NoFlagsSet = 0
        SaveCustomColumnHeaders = 1
        SaveCustomRowHeaders = 2
        UseOOXMLFormat = 4
    End Enum

    ' Header and Footer are plain text, centred; "/n" starts a new line, "/p" is the page number and
    ' "/pc" the page count.
    Public Class PrintInfo
        Public Property JobName As String = "Spread"
        Public Property Header As String = ""
        Public Property Footer As String = ""
        Public Property Orientation As PrintOrientation = PrintOrientation.Auto
        Public Property ShowColumnHeader As PrintHeader = PrintHeader.Show
        Public Property ShowRowHeader As PrintHeader = PrintHeader.Hide
        Public Property ShowGrid As Boolean = True
        Public Property ShowBorder As Boolean = True
        Public Property ShowColor As Boolean = True
        Public Property Preview As Boolean
        Public Property ShowPrintDialog As Boolean
        Public Property Margin As New Margins(40, 40, 40, 40)
    End Class

    Partial Public Class FpSpread
        ' ---- Excel ----

        Public Function SaveExcel(fileName As String) As Boolean
            Return SaveExcel(fileName, ExcelSaveFlags.SaveCustomColumnHeaders Or ExcelSaveFlags.UseOOXMLFormat)
        End Function

        ' Writes every sheet to one worksheet each: header rows (with SaveCustomColumnHeaders), then the rows.
        Public Function SaveExcel(fileName As String, flags As ExcelSaveFlags) As Boolean
            ' UseOOXMLFormat is never tested here, so the stub always writes an .xlsx workbook
            ' through ClosedXML. Spread, by contrast, writes the older binary .xls format when
            ' that flag is not set.
            Using wb As New XLWorkbook()
                Dim names As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
                For Each sv In Sheets.Items
                    Dim name = New String(If(sv.SheetName, "Sheet").Select(Function(ch) If(":\/?*[]".Contains(ch), "_"c, ch)).ToArray())
                    If name = "" Then name = "Sheet"
                    If name.Length > 28 Then name = name.Substring(0, 28)
                    Dim unique = name, n = 1
                    While names.Contains(unique)
                        n += 1
                        unique = name & n
                    End While
                    names.Add(unique)
                    WriteSheet(wb.Worksheets.Add(unique), sv, flags)
                Next
                If wb.Worksheets.Count = 0 Then wb.Worksheets.Add("Sheet1")
                Using fs As New IO.FileStream(fileName, IO.FileMode.Create, IO.FileAccess.Write)
                    wb.SaveAs(fs)
                End Using
            End Using
            Return True
        End Function

        Private Shared Sub WriteSheet(ws As IXLWorksheet, sv As SheetView, flags As ExcelSaveFlags)
            Dim top = 0
            Dim left = If((flags And ExcelSaveFlags.SaveCustomRowHeaders) <> 0, sv.RowHeader.ColumnCount, 0)
            If (flags And ExcelSaveFlags.SaveCustomColumnHeaders) <> 0 AndAlso sv.ColumnHeader.Visible Then
                Dim hdr = sv.ColumnHeader
                For hr = 0 To hdr.RowCount - 1
                    For c = 0 To sv.ColumnCount - 1
                        Dim d = hdr.Area.Data(hr, c, False)
                        Dim xc = ws.Cell(hr + 1, left + c + 1)
                        If d?.Value IsNot Nothing Then xc.Value = d.Value.ToString()
                        xc.Style.Font.Bold = True
                        xc.Style.Fill.BackgroundColor = XLColor.FromColor(Color.FromArgb(235, 235, 235))
                        If d IsNot Nothing AndAlso (d.ColumnSpan > 1 OrElse d.RowSpan > 1) Then
                            ws.Range(hr + 1, left + c + 1, hr + Math.Min(d.RowSpan, hdr.RowCount - hr), left + Math.Min(c + d.ColumnSpan, sv.ColumnCount)).Merge()
                        End If
                    Next
                Next
                top = hdr.RowCount
            End If
            For r = 0 To sv.RowCount - 1
                ' With SaveCustomRowHeaders, the stub reserves RowHeader.ColumnCount columns but
                ' writes only the 1-based row number into the first one. It leaves the other
                ' reserved columns empty and ignores any text set in the row header's cells, which
                ' Spread saves under that flag.
                If left > 0 Then ws.Cell(top + r + 1, 1).Value = r + 1
                For c = 0 To sv.ColumnCount - 1
                    Dim d = sv.Area.Data(r, c, False)
                    If d Is Nothing Then Continue For
                    Dim xc = ws.Cell(top + r + 1, left + c + 1)
                    Dim v = d.Value
                    If SheetView.IsEmptyValue(v) Then
                    ElseIf TypeOf v Is Boolean Then
                        xc.Value = CBool(v)
                    ElseIf TypeOf v Is Date Then
                        xc.Value = CDate(v)
                    ElseIf TypeOf v Is Decimal OrElse TypeOf v Is Double OrElse TypeOf v Is Integer OrElse TypeOf v Is Long OrElse TypeOf v Is Single OrElse TypeOf v Is Short Then
                        xc.Value = CDbl(v)
                    Else
                        xc.Value = sv.Area.Text(r, c)
                    End If
                    Dim look = sv.LookAt(r, c)
                    If Not look.ForeColor.IsEmpty AndAlso look.ForeColor.ToArgb() <> SystemColors.WindowText.ToArgb() Then xc.Style.Font.FontColor = XLColor.FromColor(look.ForeColor)
                    If Not look.BackColor.IsEmpty AndAlso look.BackColor.ToArgb() <> SystemColors.Window.ToArgb() Then xc.Style.Fill.BackgroundColor = XLColor.FromColor(look.BackColor)
                Next
                If Not sv.Rows.Items(r).Visible Then ws.Row(top + r + 1).Hide()
            Next
            For c = 0 To sv.ColumnCount - 1
                Dim col = sv.Columns.Items(c)
                ws.Column(left + c + 1).Width = Math.Max(1, col.Width / 7)
                If Not col.Visible OrElse col.Width = 0 Then ws.Column(left + c + 1).Hide()
            Next
        End Sub

        ' ---- printing ----

        Private _printSheet As SheetView
        Private _printRow As Integer
        Private _printPage As Integer
        Private _printPages As Integer

        Public Sub PrintSheet(sheetIndex As Integer)
            PrintSheet(If(sheetIndex < 0 OrElse sheetIndex >= Sheets.Count, ActiveSheet, Sheets(sheetIndex)))
        End Sub

        Public Sub PrintSheet(sheet As SheetView)
            If sheet Is Nothing Then Return
            EndEdit(True)
            Dim info = sheet.PrintInfo
            Dim totalW = sheet.Columns.Items.Sum(Function(c) If(c.Visible, CInt(c.Width), 0))
            Dim landscape = info.Orientation = PrintOrientation.Landscape OrElse (info.Orientation = PrintOrientation.Auto AndAlso totalW > 750)
            _printSheet = sheet
            ' A first pass counts the pages so that "/pc" is known.
            _printPages = RenderPages(landscape, False).Count
            If info.Preview OrElse PrinterSettings.InstalledPrinters.Count = 0 Then
                ShowPreview(info, RenderPages(landscape, True))
                Return
            End If
            Using doc As New PrintDocument()
                doc.DocumentName = If(info.JobName, "Spread")
                doc.DefaultPageSettings.Margins = info.Margin
                doc.DefaultPageSettings.Landscape = landscape
                AddHandler doc.BeginPrint, Sub()
                                               _printRow = 0
                                               _printPage = 0
                                           End Sub
                AddHandler doc.PrintPage, AddressOf PrintOnePage
                If info.ShowPrintDialog Then
                    Using pd As New PrintDialog With {.Document = doc}
                        If pd.ShowDialog(FindForm()) <> DialogResult.OK Then Return
                    End Using
                End If
                doc.PrintController = New StandardPrintController()
                doc.Print()
            End Using
        End Sub

        ' Pages of an A4 sheet at 100 dots per inch (the printer's 1/100 inch units); images only when keep.
        Private Function RenderPages(landscape As Boolean, keep As Boolean) As List(Of Bitmap)
            Dim pages As New List(Of Bitmap)
            Dim size = If(landscape, New Size(1169, 827), New Size(827, 1169))
            Dim m = _printSheet.PrintInfo.Margin
            Dim bounds As New Rectangle(m.Left, m.Top, size.Width - m.Left - m.Right, size.Height - m.Top - m.Bottom)
            _printRow = 0
            _printPage = 0
            Do
                Dim bmp As New Bitmap(size.Width, size.Height)
                bmp.SetResolution(100, 100)
                Dim more As Boolean
                Using g = Graphics.FromImage(bmp)
                    g.Clear(Color.White)
                    Dim e As New PrintPageEventArgs(g, bounds, New Rectangle(Point.Empty, size), Nothing)
                    PrintOnePage(Me, e)
                    more = e.HasMorePages
                End Using
                If keep Then pages.Add(bmp) Else pages.Add(Nothing) : bmp.Dispose()
                If Not more OrElse pages.Count > 2000 Then Exit Do
            Loop
            Return pages
        End Function

        Private Sub ShowPreview(info As PrintInfo, pages As List(Of Bitmap))
            Using dlg As New Form With {.Text = If(info.JobName, "Spread") & " - 미리 보기", .Size = New Size(900, 760), .StartPosition = FormStartPosition.CenterScreen}
                Dim panel As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True, .FlowDirection = FlowDirection.TopDown, .WrapContents = False, .BackColor = SystemColors.AppWorkspace}
                For Each p In pages
                    panel.Controls.Add(New PictureBox With {.Image = p, .SizeMode = PictureBoxSizeMode.AutoSize, .Margin = New Padding(10)})
                Next
                dlg.Controls.Add(panel)
                dlg.ShowDialog(FindForm())
            End Using
            For Each p In pages
                p.Dispose()
            Next
        End Sub

        Private Shared Function PageText(s As String, page As Integer, pages As Integer) As String
            If String.IsNullOrEmpty(s) Then Return ""
            ' Only "/pc", "/p" and "/n" are replaced here. Spread's other header and footer codes,
            ' such as "/l", "/c" and "/r" for alignment, are printed as literal text by this stub.
            Return s.Replace("/pc", If(pages > 0, pages.ToString(), "")).Replace("/p", page.ToString()).Replace("/n", vbLf)
        End Function

        Private Sub PrintOnePage(sender As Object, e As PrintPageEventArgs)
            Dim sv = _printSheet
            ' ShowColor and ShowBorder are never read. Cells print as black text on white, with
            ' only the grey grid from ShowGrid and a grey band behind header rows. Spread prints
            ' cell colours when ShowColor is set.
            Dim info = sv.PrintInfo
            Dim g = e.Graphics
            Dim area = e.MarginBounds
            _printPage += 1
            Dim font = If(sv.DefaultStyle.Font, Me.Font)
            Dim header = PageText(info.Header, _printPage, _printPages)
            Dim y = area.Top
            If header <> "" Then
                Using hf As New Font(font.FontFamily, font.Size + 4, FontStyle.Bold)
                    Dim sz = g.MeasureString(header, hf, area.Width)
                    g.DrawString(header, hf, Brushes.Black, New RectangleF(area.Left, y, area.Width, sz.Height), New StringFormat With {.Alignment = StringAlignment.Center})
                    y += CInt(sz.Height) + 8
                End Using
            End If
            Dim footer = PageText(If(String.IsNullOrEmpty(info.Footer), "/p", info.Footer), _printPage, _printPages)
            Dim footH = CInt(g.MeasureString(footer, font).Height) + 4
            Dim cols = Enumerable.Range(0, sv.ColumnCount).Where(Function(c) sv.Columns.Items(c).Visible AndAlso sv.Columns.Items(c).Width > 0).ToList()
            Dim rowHdr = info.ShowRowHeader = PrintHeader.Show
            Dim rowHdrW = If(rowHdr, 40, 0)
            Dim totalW = rowHdrW + cols.Sum(Function(c) sv.Columns.Items(c).Width)
            Dim scale = If(totalW > area.Width, area.Width / totalW, 1.0!)
            Dim rowH = CSng(Math.Ceiling(g.MeasureString("Ag", font).Height * scale + 4))
            Using f As New Font(font.FontFamily, Math.Max(4, font.Size * scale), font.Style)
                Dim xs As New List(Of Single)
                Dim x = area.Left + rowHdrW * scale
                For Each c In cols
                    xs.Add(x)
                    x += sv.Columns.Items(c).Width * scale
                Next
                Dim bottom = area.Bottom - footH
                Dim fmt As New StringFormat With {.Trimming = StringTrimming.None, .FormatFlags = StringFormatFlags.NoWrap, .LineAlignment = StringAlignment.Center}
                Dim drawRow = Sub(texts As IList(Of String), aligns As IList(Of CellHorizontalAlignment), back As Brush, rowText As String)
                                  If back IsNot Nothing Then g.FillRectangle(back, area.Left, y, CSng(x - area.Left), rowH)
                                  If rowHdr Then
                                      g.DrawString(rowText, f, Brushes.Black, New RectangleF(area.Left, y, rowHdrW * scale, rowH), New StringFormat(fmt) With {.Alignment = StringAlignment.Center})
                                  End If
                                  For i = 0 To cols.Count - 1
                                      Dim w = sv.Columns.Items(cols(i)).Width * scale
                                      Dim sf As New StringFormat(fmt)
                                      sf.Alignment = If(aligns(i) = CellHorizontalAlignment.Right, StringAlignment.Far, If(aligns(i) = CellHorizontalAlignment.Center, StringAlignment.Center, StringAlignment.Near))
                                      g.DrawString(texts(i), f, Brushes.Black, New RectangleF(xs(i) + 1, y, w - 2, rowH), sf)
                                      If info.ShowGrid Then g.DrawRectangle(Pens.Gray, xs(i), y, w, rowH)
                                  Next
                                  y += rowH
                              End Sub
                If info.ShowColumnHeader <> PrintHeader.Hide AndAlso sv.ColumnHeader.Visible Then
                    Dim hdr = sv.ColumnHeader
                    For hr = 0 To hdr.RowCount - 1
                        Dim texts = cols.Select(Function(c) If(hdr.Area.Data(hr, c, False)?.Value?.ToString(), "")).ToList()
                        drawRow(texts, cols.Select(Function(c) CellHorizontalAlignment.Center).ToList(), Brushes.Gainsboro, "")
                    Next
                End If
                While _printRow < sv.RowCount AndAlso y + rowH <= bottom
                    Dim r = _printRow
                    _printRow += 1
                    If Not sv.Rows.Items(r).Visible Then Continue While
                    Dim texts = cols.Select(Function(c) If(TryCast(sv.LookAt(r, c).CellType, CellType.BaseCellType), SheetView.PlainType).PrintText(sv.Area.Data(r, c, False)?.Value)).ToList()
                    Dim aligns = cols.Select(Function(c) sv.LookAt(r, c).HAlign).ToList()
                    drawRow(texts, aligns, Nothing, (r + 1).ToString())
                End While
                g.DrawString(footer, font, Brushes.Black, New RectangleF(area.Left, area.Bottom - footH + 4, area.Width, footH), New StringFormat With {.Alignment = StringAlignment.Center})
            End Using
            e.HasMorePages = _printRow < sv.RowCount
        End Sub
    End Class
End Namespace
