' Loads every patient whose wj_etc13 holds something other than commas, and splits that field into
' a list of classification codes. Age is recalculated on each read from today's date and Birthday.
Imports ConvenientLib.Common.Sqls
Imports pelnodexModCommon

Public Class ClassificationPatient
    Public Property Chart As String
    Public Property SuName As String
    Public Property Birthday As String
    Public Property Sex As String
    Public Property Tel As String
    Public Property HpTel As String
    Public Property Fymd As String
    Public Property Lymd As String
    Public Property Jinchal As String
    Public Property Juso As String
    Public Property Etc13 As String

    Public Property Classifications As List(Of String)

    Public ReadOnly Property Age As Integer
        Get
            Return AgeCalculate2(Date.Now.ToString("yyyyMMdd"), Birthday)
        End Get
    End Property

    ''' <summary>
    ''' Splits on commas and drops blank pieces, so "A,,B, " becomes ["A","B"]; a null value stays
    ''' Nothing instead of becoming an empty list.
    ''' </summary>
    Private Shared Function GetClassifications(value As String) As List(Of String)
        If value Is Nothing Then Return Nothing
        Return value.Split(","c).ToList().FindAll(Function(x) Not String.IsNullOrWhiteSpace(x))
    End Function

    Public Shared Function GetPatients() As List(Of ClassificationPatient)
        Dim sql As String =
            "
SELECT wj_chart, wj_suname, wj_birthday, wj_sex, wj_etc13, wj_tel, wj_hptel, wj_fymd, wj_lymd, wj_jinchal, wj_juso 
FROM wj
WHERE REGEXP_REPLACE(wj_etc13, ',', '') <> '' "
        Using dr = MyReader(myCon, sql, WSREC.DBDir)
            Dim wkList As List(Of ClassificationPatient) = New List(Of ClassificationPatient)
            While dr.Read()
                Dim wk As ClassificationPatient = New ClassificationPatient()
                ' Columns are copied into the properties above by the reader helper before
                ' Classifications is derived from Etc13.
                DataReaderEx.SetProperties(Of ClassificationPatient)(wk, dr)
                wk.Classifications = GetClassifications(wk.Etc13)
                wkList.Add(wk)
            End While
            Return wkList
        End Using
    End Function

End Class
