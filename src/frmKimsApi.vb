Public Class frmKimsApi
    Const kimsUrl As String = "https://www.kimsonline.co.kr"

    ' Both are called before the first Show: the browser takes the address and loads it once it exists.

    ' The drug monograph of a product (KD) code; the KIMS page needs no institution number.
    Public Sub SearchDrugInfoWeb(productCode As String, yoyangkiho As String)
        chromeKims.LoadUrlAsync(kimsUrl & "/drugcenter/search/detailsearchlist?Page=1&kdcode=" & Uri.EscapeDataString(Trim(productCode & "")))
    End Sub

    ' The patient's medication guide (복약지도): patStr is appended as the query string, as for the DrugInfo guide.
    Public Sub PrintDrugInfoWeb(patStr As String)
        chromeKims.LoadUrlAsync(kimsUrl & "/drugcenter/medicationguide" & Trim(patStr & ""))
    End Sub

End Class
