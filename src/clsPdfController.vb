' Base of the PDF helpers (clsPdfSearch): closes a document processor once a helper is done with it.
Public Class clsPdfController

    Protected Sub SetPDFclose(pdfProc As DevExpress.Pdf.PdfDocumentProcessor)
        If pdfProc Is Nothing Then Exit Sub
        pdfProc.Dispose()
    End Sub

End Class
