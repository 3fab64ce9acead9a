Imports ConvenientLib.Common.Sqls
Imports System.Data

''' <summary>
''' 우편변호, 주소 데이터로 검색 리스트 표시시 사용하는 모델
''' </summary>
Public Class AddressModel
    ''' <summary>
    ''' Every property starts as an empty string, so a new model shows blank fields rather than
    ''' Nothing.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' 우편번호
    ''' </summary>
    ''' <returns></returns>
    Public Property Post As String = ""
    ''' <summary>
    ''' 약칭
    ''' </summary>
    ''' <returns></returns>
    Public Property YakChing As String = ""
    ''' <summary>
    ''' 아파트
    ''' </summary>
    ''' <returns></returns>
    Public Property Apt As String = ""
    ''' <summary>
    ''' 도로
    ''' </summary>
    ''' <returns></returns>
    Public Property Doro As String = ""
    ''' <summary>
    ''' 동/읍/면
    ''' </summary>
    ''' <returns></returns>
    Public Property Dong As String = ""
    ''' <summary>
    ''' 번지
    ''' </summary>
    ''' <returns></returns>
    Public Property Bunji As String = ""
    ''' <summary>
    ''' Seq
    ''' </summary>
    ''' <returns></returns>
    Public Property Seq As String = ""
    Public Property Myung As String = ""
    ''' <summary>
    ''' 구분
    ''' </summary>
    ''' <returns></returns>
    Public Property Gubun As String = ""
    ''' <summary>
    ''' 주소 문자열
    ''' </summary>
    ''' <returns></returns>
    Public Property Juso As String = ""

    ''' <summary>
    ''' Fills properties from the current reader row; any property SetProperties does not set keeps
    ''' its empty-string default.
    ''' </summary>
    Public Sub New(dr As IDataReader)
        Me.SetProperties(Of AddressModel)(dr, ControlChars.NullChar)
    End Sub
End Class
