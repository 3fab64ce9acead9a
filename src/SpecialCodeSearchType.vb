''' <summary>
''' Three filter choices for ISpecialList.SpecialCodeSearchType: 미입력, 입력 and 전체.
''' </summary>
Public Enum SpecialCodeSearchType
    미입력
    입력
    전체
End Enum
