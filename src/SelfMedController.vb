' Drives the ISelfMed view: the constructor sets its date range and header texts, and each load or
' search click reloads records for the fixed saup, chart and weibgu.
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexModCommon.JyRepository
Imports pelnodexModCommon.modCommon

Public Class SelfMedController
    Private ReadOnly _view As ISelfMed
    Private ReadOnly _saup, _chart, _weibgu As String

    Private Sub Search()
        ' Dates are read from the view on every call, so range edits made in the view take effect
        ' on the next search.
        Dim list As List(Of jyRecord) = GetSelfMedDatas(_saup, _chart, _weibgu, _view.SDate, _view.EDate)

        _view.Display(list)
    End Sub

    Public Sub New(view As ISelfMed, saup As String, chart As String, ymd As String, weibgu As String)
        _view = view
        _saup = saup
        _chart = chart
        _weibgu = weibgu
        _view.SetController(Me)

        _view.SDate = getDate(ymd, Date.MinValue)
        _view.EDate = _view.SDate.AddMonths(3) '3개월 조회

        _view.ChartText = $"{wjSunameSeek(chart)}({chart})"
        ' Only "1" selects the first label; any other value, empty included, gets the second.
        _view.WeibguText = IF(weibgu = "1", "입원", "외래")
    End Sub

    Friend Sub SearchClicked()
        Search()
    End Sub

    Friend Sub FormLoaded()
        Search()

    End Sub
End Class
