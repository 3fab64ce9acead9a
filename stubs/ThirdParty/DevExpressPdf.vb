' Stand-in for DevExpress PDF (DevExpress.Pdf.PdfDocumentProcessor, DevExpress.XtraPdfViewer.PdfViewer), which can't
' be had here. Both hand on to the PdfPig package for page counts and page text; the viewer is a renderer: a plain
' control that shows the current page's text.
Imports UglyToad.PdfPig
Imports UglyToad.PdfPig.DocumentLayoutAnalysis.TextExtractor

Namespace DevExpress.Pdf

    ''' <summary>
    ''' Holds only a page count with no page objects, unlike DevExpress, where Pages is a list of
    ''' PdfPage items.
    ''' </summary>
    Public Class PdfPageCollection
        Public ReadOnly Property Count As Integer
        Friend Sub New(count As Integer)
            Me.Count = count
        End Sub
    End Class

    Public Class PdfDocument
        Public ReadOnly Property Pages As PdfPageCollection
        Friend Sub New(pageCount As Integer)
            Pages = New PdfPageCollection(pageCount)
        End Sub
    End Class

    Public Class PdfDocumentProcessor
        Implements IDisposable
        Private _pdf As UglyToad.PdfPig.PdfDocument

        Public ReadOnly Property Document As PdfDocument

        Public Sub LoadDocument(path As String)
            CloseDocument()
            _pdf = UglyToad.PdfPig.PdfDocument.Open(path)
            _Document = New PdfDocument(_pdf.NumberOfPages)
        End Sub

        ''' <summary>The text of page pageNumber (1-based); "" for a page outside the document.</summary>
        Public Function GetPageText(pageNumber As Integer) As String
            If _pdf Is Nothing OrElse pageNumber < 1 OrElse pageNumber > _pdf.NumberOfPages Then Return ""
            Return ContentOrderTextExtractor.GetText(_pdf.GetPage(pageNumber))
        End Function

        Public Sub CloseDocument()
            If _pdf IsNot Nothing Then _pdf.Dispose()
            _pdf = Nothing
            _Document = Nothing
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            CloseDocument()
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraPdfViewer

    Public Enum PdfZoomMode
        Custom
        FitToVisible
    End Enum

    Public Enum PdfNavigationPanePageVisibility
        [Default]
        None
    End Enum

    ''' <summary>Loads DocumentFilePath with PdfPig and shows the current page's text, with a line naming the page.</summary>
    Public Class PdfViewer
        Inherits Panel
        ''' <summary>
        ''' ZoomMode, ZoomFactor and NavigationPanePageVisibility are only stored, and nothing in
        ''' this stub reads them, whereas DevExpress's viewer uses them to zoom the page and to show
        ''' or hide its navigation pane.
        ''' </summary>
        Public Property ZoomMode As PdfZoomMode
        Public Property ZoomFactor As Single = 100
        Public Property NavigationPanePageVisibility As PdfNavigationPanePageVisibility
        Private ReadOnly _info As New Label With {.Dock = DockStyle.Top, .Height = 22, .TextAlign = ContentAlignment.MiddleLeft}
        Private ReadOnly _text As New TextBox With {.Dock = DockStyle.Fill, .Multiline = True, .ReadOnly = True,
                                                    .ScrollBars = ScrollBars.Vertical, .BackColor = SystemColors.Window}
        Private _pages As New List(Of String)
        Private _path As String = ""
        Private _current As Integer

        Public Sub New()
            Controls.Add(_text)
            Controls.Add(_info)
        End Sub

        ''' <summary>Setting it reads every page's text; a file that can't be read leaves no pages and says so.</summary>
        Public Property DocumentFilePath As String
            Get
                Return _path
            End Get
            Set(value As String)
                _path = If(value, "")
                _pages = New List(Of String)
                _current = 0
                Dim failure As String = Nothing
                If _path <> "" Then
                    Try
                        Using pdf = UglyToad.PdfPig.PdfDocument.Open(_path)
                            For i = 1 To pdf.NumberOfPages
                                _pages.Add(ContentOrderTextExtractor.GetText(pdf.GetPage(i)))
                            Next
                        End Using
                        If _pages.Count > 0 Then _current = 1
                    Catch ex As Exception
                        failure = ex.Message
                    End Try
                End If
                ShowPage(failure)
            End Set
        End Property

        Public ReadOnly Property PageCount As Integer
            Get
                Return _pages.Count
            End Get
        End Property

        ''' <summary>1-based; kept within the document's pages.</summary>
        Public Property CurrentPageNumber As Integer
            Get
                Return _current
            End Get
            Set(value As Integer)
                If _pages.Count = 0 Then Return
                _current = Math.Max(1, Math.Min(_pages.Count, value))
                ShowPage(Nothing)
            End Set
        End Property

        Public Sub CloseDocument()
            DocumentFilePath = ""
        End Sub

        Private Sub ShowPage(failure As String)
            If failure IsNot Nothing Then
                _info.Text = $"{_path}: {failure}"
                _text.Text = ""
            ElseIf _pages.Count = 0 Then
                _info.Text = _path
                _text.Text = ""
            Else
                _info.Text = $"{_path}  ({_current} / {_pages.Count})"
                _text.Text = _pages(_current - 1).Replace(vbCr, "").Replace(vbLf, vbCrLf)
            End If
        End Sub
    End Class

End Namespace
