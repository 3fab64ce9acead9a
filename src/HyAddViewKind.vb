''' <summary>
''' Four view kinds that IHyulAdd.ViewData receives together with the list it displays.
''' </summary>
Public Enum HyAddViewKind
    해당코드
    복합
    단일
    분류별
End Enum
