' Stand-in for the maker's pelnodexModComRecord library (shared records and the table-script
' constants), which can't be had here.
Namespace pelnodexModComRecord

    Public Module modComRecord
        ''' <summary>Vaccine-lot search: the vaccine code and date asked for, and the picked row ("|"-joined).</summary>
        Public Structure IRLotNoRecord
            Public VcnCode As String
            Public lopperid As String
            Public ReCode As String
        End Structure

        ''' <summary>A drug price (yakga) row as the non-covered code list shows it.</summary>
        Public Structure YakgaRecord
            Public Code As String
            Public Myung As String
            Public Sungbun As String
            Public Bunryu As String
            Public Fixed As String
            Public Danwi As String
            Public Etc3 As String
            Public Site As String
        End Structure
    End Module

    ''' <summary>Table scripts; the tables come from db/schema.sql (modCommon.TableCreate), so these hold nothing.</summary>
    Public NotInheritable Class CommonConst
        Public NotInheritable Class Script
            Public NotInheritable Class General
            End Class
            Public NotInheritable Class Rec
            End Class
        End Class
    End Class

End Namespace
