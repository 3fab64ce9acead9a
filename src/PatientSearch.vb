''' <summary>
''' Ten patient search criteria, used as IPatientSearch.SearchKind and passed to SetSearchInfoText.
''' </summary>
Public Enum PatientSearch
    통합검색
    차트번호
    수진자명
    유형
    피보험자성명
    생년월일
    전화번호
    최초내원일
    최종내원일
    주민번호
End Enum
