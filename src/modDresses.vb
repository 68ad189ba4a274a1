''' <summary>
''' The sleeve codes of the dress drawings.
''' </summary>
Module modDresses

    ''' <summary>Sleeve style (udtStyle.SleeveStyle): 0 no sleeve.</summary>
    Friend Enum eDressSleeveStyle
        dsSleeveless = 0
    End Enum

End Module
