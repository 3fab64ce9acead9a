' Holds one row of a special list, filled by matching property names from a data reader. Age
' depends on which dates the row has. Setting JsList also refreshes IsSpecialCodeExists.
Imports ConvenientLib.Common.Sqls
Imports pelnodexModCommon
Public Class SpecialListModel
    Public Property Chart As String
    Public Property SuName As String
    Public Property Sex As String
    Public Property Birthday As String
    Public Property Ymd As String
    Public Property Ibymd As String
    Public Property StartYmd As String
    Public Property EndYmd As String
    Public Property Yuhyung As String
    Public Property Jinchal As String

    Public Property Index As String
    Public Property Symd As String
    Public Property Eymd As String
    Public Property SpecialKiho As String
    Public Property Number As String

    Public ReadOnly Property Age As Integer
        Get
            ' Rows with no Ibymd measure age at Ymd, and admitted rows use StartYmd; a Nothing
            ' Ibymd also counts as "" in Visual Basic.
            If Ibymd = "" Then
                Return AgeCalculate2(Ymd, Birthday)
            Else
                Return AgeCalculate2(StartYmd, Birthday)
            End If
        End Get
    End Property

    Private _jsList As List(Of JsModel)
    Public Property JsList As List(Of JsModel)
        Get
            Return _jsList
        End Get
        Set(value As List(Of JsModel))
            _jsList = value
            ' The flag is computed only when the list is assigned, so the value must not be
            ' Nothing, and later edits to the list do not update it.
            IsSpecialCodeExists = JsList.Exists(Function(x) x.SpecialCode <> "")
        End Set
    End Property

    Public Property IsSpecialCodeExists As Boolean

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Properties are set from the reader's current row, so the caller must have advanced it with
    ''' Read first.
    ''' </summary>
    Public Sub New(dr As Data.IDataReader)
        DataReaderEx.SetProperties(Of SpecialListModel)(Me, dr)
    End Sub
End Class
