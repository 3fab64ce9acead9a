' Stand-in for the maker's pelnodexVarSetup library (clsVarSetup: the settings and user records
' the host fills in and hands to the look-up dialogs).
Namespace pelnodexVarSetup

    Public Class clsVarSetup

        ''' <summary>Site settings: database names and setup switches, set by the host.</summary>
        Public Structure SuRec
            Public DBDir As String
            Public JinryoDir As String
            Public MisDir As String
            Public DBEtc As String
            Public Setup42 As String
            Public Setup84 As String
            Public Setup111 As String
            Public notDrugInfo As Boolean
            Public PassYn As Boolean
        End Structure

        ''' <summary>Per-branch (saup) settings; WKSREC is indexed by the branch number.</summary>
        Public Structure KwaSuRec
            Public kSaup As String
            Public kSetup11 As String
            Public kJinchal As String
        End Structure

        ''' <summary>The logged-in user.</summary>
        Public Structure userRecord
            Public ID As String
            Public Name As String
        End Structure

    End Class

End Namespace
