' Patient search view bound to PatientSearchController; results arrive either as WjModel/BhModel
' tuple pairs or as a DataTable.
Imports pelnodexModCommon

Public Interface IPatientSearch
    Sub SetController(controller As PatientSearchController)
    Sub SetComboBox()
    Sub SetSearchText(value As String)
    ''' <summary>
    ''' In this tuple overload, nextRead marks a continued read, unlike the DataTable overload's
    ''' isFirstLoad.
    ''' </summary>
    Sub LoadData(joinData As IEnumerable(Of (WjModel, BhModel)), nextRead As Boolean)
    ''' <summary>
    ''' 등록번호, 수진자명만 조회
    ''' </summary>
    ''' <param name="dT"></param>
    ''' <param name="isFirstLoad"></param>
    Sub LoadData(dT As DataTable, isFirstLoad As Boolean)
    Sub SetSearchInfoText(searchKind As PatientSearch)

    Property SearchKind As PatientSearch
    Function GetSelectedValue() As PatientSearchValue
End Interface
