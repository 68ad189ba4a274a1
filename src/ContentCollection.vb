''' <summary>
''' The content collections that the men's guide sheets are grouped by.
''' </summary>
Module ContentCollection

    ''' <summary>Garment type (giGarmentType) by content collection; a multi-piece collection has no type of its own.</summary>
    Friend Enum ContentTypes
        FittingGarments = 1
        Tops = 2
        Dresses = 3
        Jumpsuits = 5
        Bottoms = 6
        Accessories = 12
        MultiPiece = 106
    End Enum

End Module
