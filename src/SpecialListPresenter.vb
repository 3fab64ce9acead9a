' Drives the special-code checklist screen. A search loads the month's rows for the chosen site
' and type, attaches each row's js records, and caches them in _scList. Changing the special-code
' filter redisplays from that cache without querying again. Print and Excel export title their
' output with the month kept in _searchedDate.
Imports pelnodexModCommon
Imports pelnodexModComSpread

Public Class SpecialListPresenter
	Private ReadOnly _view As ISpecialList

	Private _scList As List(Of SpecialListModel)

	Private _searchedDate As Date

	Private Sub AddComboBoxSaup()
		Dim saups As List(Of String) = DoctorData.GetSaups(Nothing)

		_view.AddComboBoxSaup(saups)
	End Sub

	Private Sub Initialize()
		_view.Clear()
		_view.SearchDate = DateTime.Now

		AddComboBoxSaup()
	End Sub

	Private Sub DisplayList()
		' Before the first search nothing is cached, so the view is only cleared.
		If _scList Is Nothing Then
			_view.Clear()
			Return
		End If

		' Filtering works on a copy so _scList stays complete for the next filter change; any
		' search type other than 미입력 or 입력 shows every row.
		Dim scList As List(Of SpecialListModel) = New List(Of SpecialListModel)(_scList)

		Select Case _view.SpecialCodeSearchType
			Case SpecialCodeSearchType.미입력
				scList = scList.FindAll(Function(x) Not x.IsSpecialCodeExists)
			Case SpecialCodeSearchType.입력
				scList = scList.FindAll(Function(x) x.IsSpecialCodeExists)
		End Select

		_view.DisplayList(scList)
	End Sub

	Private Sub SpecialCodeSelectedChanged()
		DisplayList()
	End Sub

	Private Sub OnPrintClicked()
		Dim spread As FarPoint.Win.Spread.FpSpread = _view.Sv.FpSpread
		clsSpreadPrint.EasyPrint(spread, spread.ActiveSheetIndex, $"환자별특정기호체크리스트({_searchedDate:yyyy년 M월})", "", "", "", FarPoint.Win.Spread.PrintOrientation.Auto, FarPoint.Win.Spread.PrintHeader.Hide, FarPoint.Win.Spread.PrintHeader.Hide, False, False)
	End Sub

	Private Sub OnExcelSaveClicked()
		modComSpread.SaveExcel($"환자별특정기호체크리스트({_searchedDate:yyyy년 M월})", _view.Sv.FpSpread, True)
	End Sub

	Private Sub OnSearched()
		Dim rp As SpecialListRepository = New SpecialListRepository(_view.Saup)
		Dim jsRp As JsRepository = New JsRepository(_view.Saup)

		' Print and Excel titles use the month read here, the month of the listed data.
		_searchedDate = _view.SearchDate

		If _view.Weibgu = "1" Then
			_scList = rp.GetIbModels(_view.SearchDate.Year, _view.SearchDate.Month)
		Else
			_scList = rp.GetWeModels(_view.SearchDate.Year, _view.SearchDate.Month)
		End If

		For Each sc In _scList
			Dim startYmd As String = sc.Ymd
			Dim endYmd As String = sc.Ymd

			' For Weibgu "1" the js range is the start and end that clsIt.GetSEymd derives from
			' the row's StartYmd; otherwise it is the single day sc.Ymd.
			If _view.Weibgu = "1" Then
				Dim date_ As clsIt.Itch = clsIt.GetSEymd(sc.Chart, sc.StartYmd, "1")

				startYmd = date_.startYmd
				endYmd = date_.endYmd
			End If

			sc.JsList = jsRp.GetModels(sc.Chart, _view.Weibgu, sc.Yuhyung, sc.Jinchal, startYmd, endYmd).ToList
		Next
		DisplayList()
	End Sub

	Public Sub New(view As ISpecialList)
		_view = view

		' Initialize runs before the handlers are attached, so clearing the view and setting the
		' date there reach none of this presenter's handlers.
		Initialize()

		AddHandler _view.OnSearched, AddressOf OnSearched
		AddHandler _view.SpecialCodeSelectedChanged, AddressOf SpecialCodeSelectedChanged
		AddHandler _view.OnExcelSaveClicked, AddressOf OnExcelSaveClicked
		AddHandler _view.OnPrintClicked, AddressOf OnPrintClicked
	End Sub
End Class
