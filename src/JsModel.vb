' Row model for js query results, filled by DataReaderEx.SetProperties from the reader's current
' row; SkName only returns Etc4.
Imports ConvenientLib.Common.Sqls

Public Class JsModel
	Public Property SkCode As String
	Public Property Ymd As String
	Public Property SpecialCode As String
	Public Property Etc4 As String
	Public Property Jinchal As String
	Public Property Dup As Integer

	Public ReadOnly Property SkName As String
		Get
			Return Etc4
		End Get
	End Property

	Public Sub New(dr As IDataReader)
		DataReaderEx.SetProperties(Me, dr)
	End Sub
End Class
