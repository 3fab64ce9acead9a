Public Enum AddressSearchKind
    지번
    도로명
    ''' <summary>
    ''' Only API results are paged; SearchNext does nothing for other kinds.
    ''' </summary>
    API
End Enum
