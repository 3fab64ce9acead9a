Public Enum AddressSearchKind
    지번
    도로명
    ''' <summary>
    ''' Only API results are paged; SearchNext does nothing for other kinds.
    ''' Values follow declaration order, 0 to 2; reordering renumbers them.
    ''' </summary>
    API
End Enum
