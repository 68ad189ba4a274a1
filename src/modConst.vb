''' <summary>
''' The hem shape codes of the sleeve drawings.
''' </summary>
Module modConst

    ''' <summary>Sleeve hem shape (udtStyle.SleeveHemShape): 3 gathered, 5 notched, 6 pointed, 7 godet.</summary>
    Friend Enum HemShape
        Gathers = 3
        LeftNotched = 5
        LeftPointed = 6
        Godet = 7
    End Enum

End Module
