' Stand-in for the maker's pelnodexModComSpread.clsSpreadPrint (printing a spread with a title), which
' can't be had here. (The module pelnodexModComSpread.modComSpread is in modComSpread.vb.)
Imports FarPoint.Win.Spread

Namespace pelnodexModComSpread

    Public Class clsSpreadPrint
        ''' <summary>
        ''' Prints sheet sheetIndex of spr with title (and any of the lines line1..line3 under it) as
        ''' the page header and "page / pages" as the footer.
        ''' </summary>
        Public Shared Sub EasyPrint(spr As FpSpread, sheetIndex As Integer, title As String,
                                    line1 As String, line2 As String, line3 As String,
                                    orientation As PrintOrientation, columnHeader As PrintHeader, rowHeader As PrintHeader,
                                    preview As Boolean, showDialog As Boolean)
            Dim sheet = spr.Sheets(sheetIndex)
            Dim lines = {title, line1, line2, line3}.Where(Function(x) Not String.IsNullOrEmpty(x))
            With sheet.PrintInfo
                .JobName = title
                .Header = String.Join("/n", lines)
                .Footer = "/p / /pc"
                .Orientation = orientation
                .ShowColumnHeader = columnHeader
                .ShowRowHeader = rowHeader
                .Preview = preview
                .ShowPrintDialog = showDialog
            End With
            spr.PrintSheet(sheet)
        End Sub
    End Class

End Namespace
