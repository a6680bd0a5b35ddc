' Defines five modes, numbered 0 to 4, each stored in one Byte.
Namespace Volume_Artios_Server
    Public Enum eModeSaisie As Byte
        ''' <summary>
        ''' Zero, so an unassigned eModeSaisie variable defaults to Inactive.
        ''' </summary>
        Inactive = 0
        Consultation = 1
        Creation = 2
        Modification = 3
        Duplication = 4
    End Enum
End Namespace
