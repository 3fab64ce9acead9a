''' <summary>
''' Holds the starting search settings. PtGubun defaults to "2" and ignores empty assignments, so
''' IsJibun turns true for any other value, for example "1".
''' </summary>
Public Class AddressSettingDTO
    Private _ptGubun As String = "2"

    Public SearchText As String

    Public Property PtGubun As String
        Get
            Return _ptGubun
        End Get
        Set(value As String)
            If value = "" Then Return
            _ptGubun = value
        End Set
    End Property

    Public ReadOnly Property IsJibun As Boolean
        Get
            Return PtGubun <> "2"
        End Get
    End Property
End Class
