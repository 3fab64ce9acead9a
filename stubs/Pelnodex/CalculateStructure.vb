' Stand-in for the maker's pelnodexCalculateStructure library (the record of a prescribed item,
' jyRecord, and the calculation module), which can't be had here.
Namespace pelnodexCalculateStructure

    Public Class clsCalculateStructure
        ''' <summary>One prescribed item of a visit (a jy&lt;yyyyMM&gt; row).</summary>
        Public Structure jyRecord
            Public ymd As String
            Public code As String
            Public myung As String
            Public qty As Double
            Public cnt As Integer
            Public days As Integer
        End Structure
    End Class

    ''' <summary>The calculation module; nothing of it is called by the dialogs.</summary>
    Public Module modCalculate
    End Module

End Namespace
