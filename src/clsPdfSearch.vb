''' <summary>
''' Finds the next page after nowPage whose text contains the keyword, wrapping to the start once; a
''' hit is returned and also written back to nowPage so the next call continues from it.
''' </summary>
Public Class clsPdfSearch
    Inherits clsPdfController

    Public Function CheckedPage(keyword As String, pdfSrc As String, ByRef nowPage As Integer) As Integer
        '検索してヒットしてれば、ページ番号を返す
        Dim pdfProc = New DevExpress.Pdf.PdfDocumentProcessor()
        Try
            pdfProc.LoadDocument(pdfSrc)
            Dim pagesAll As Integer = pdfProc.Document.Pages.Count
            Dim wrapped As Boolean = False

            Repeat:
            '次のページを探す
            Dim j As Integer
            For j = nowPage To pagesAll 'ループごとにnowPageが更新される
                Dim pageText As String = pdfProc.GetPageText(j)
                ' Only pages strictly after nowPage count: with nowPage 3, five pages and the
                ' keyword only on page 2, pages 3–5 miss, the loop restarts from 0 and returns 2.
                If pageText.Contains(keyword) AndAlso j > nowPage Then
                    nowPage = j '次の検索はこのページから
                    SetPDFclose(pdfProc)
                    Return nowPage
                End If
                '最後まで行ったら最初から
                '一度nowPageを0にしてからrepeat前のfor文
                If j = pagesAll Then
                    ' On the second pass the loop ends without a hit, so the function returns 0
                    ' and nowPage is left at 0.
                    If wrapped Then Exit For
                    wrapped = True
                    nowPage = 0
                    GoTo Repeat

                End If
            Next
            SetPDFclose(pdfProc)
        Catch
            SetPDFclose(pdfProc)
            Throw
        End Try
    End Function

End Class
