' Reads js records for one site code over a date range, querying one monthly js table per month
' and merging all rows into one sorted sequence.
Imports pelnodexModCommon
Imports MySql.Data.MySqlClient

Public Class JsRepository
	Private ReadOnly _saup As String

	' Property
	Private ReadOnly Property JinDb As String
		Get
			' A kSetup11 of "Y" selects MisDir, any other value JinryoDir, and the site code is
			' appended to form the database name.
			Return If(WKSREC(Val(_saup)).kSetup11 = "Y", WSREC.MisDir, WSREC.JinryoDir) & _saup
		End Get
	End Property

	' Constructor
	Public Sub New(saup As String)
		_saup = saup
	End Sub

	' Method
	Public Function GetModels(chart As String, weibgu As String, yuhyung As String, jinchal As String, sYmd As String, eYmd As String) As IEnumerable(Of JsModel)
		Dim jsList As List(Of JsModel) = New List(Of JsModel)

		Dim fromYmd As Date = getDate(sYmd, Nothing)
		Dim toYmd As Date = getDate(eYmd, Nothing)

		' If either date came back as Nothing, no table is queried and the empty list is returned.
		If fromYmd = Nothing OrElse toYmd = Nothing Then
			Return jsList
		End If

		For Each d In DateUtils.LoopMonthRange(fromYmd, toYmd)
			' Each month from LoopMonthRange maps to a table named js plus its yyyyMM, and every
			' table is still filtered by the full from/to range.
			Dim jsTable As String = $"js{d:yyyyMM}"

			Dim sql As String = $"
SELECT js_skcode, js_ymd, js_jinchal, js_dup, js_etc4, js_specialcode
FROM {jsTable}
WHERE js_jrauto >= 0
AND js_saup = '{Escape(_saup)}'
AND js_chart = '{Escape(chart)}'
AND js_weibgu = '{Escape(weibgu)}'
AND js_yuhyung = '{Escape(yuhyung)}'
AND js_ymd >= '{fromYmd:yyyyMMdd}'
AND js_ymd <= '{toYmd:yyyyMMdd}' "

			If UseJinchal(_saup) Then
				sql += $"
AND js_jinchal = '{Escape(jinchal)}'"
			End If

			Using dr As MySqlDataReader = MyReader(myCon, sql, JinDb)
				While dr.Read
					jsList.Add(New JsModel(dr))
				End While
			End Using
		Next

		' Newest month first (by the first six characters of Ymd), then ascending day within that
		' month, then Jinchal, then Dup.
		Return jsList.OrderByDescending(Function(s) Left(s.Ymd, 6)).ThenBy(Function(s) s.Ymd).ThenBy(Function(s) s.Jinchal).ThenBy(Function(s) s.Dup)
	End Function

	Private Shared Function Escape(value As String) As String
		If value Is Nothing Then
			Return Nothing
		End If

		Return MySqlHelper.EscapeString(value)
	End Function
End Class
