''' <summary>
''' The pattern kinds that the pocket routines pick their dimensions by.
''' </summary>
Module modPattern

    ''' <summary>Garment type (giGarmentType) by pattern kind, and the body types (udtGlobal.BodyType) of the measurement pages: 0 women, 2 children.</summary>
    Friend Enum enumGarmentType
        bWomens = 0
        bChildren = 2
        etBodice = 3
        etPants = 6
        etBasicDress = 7
        etMulSeamDress = 7
        etPrincessDress = 7
        etSkirt = 8
        etSweats = 10
    End Enum

End Module
