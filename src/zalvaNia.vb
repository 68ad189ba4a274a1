''' <summary>
''' The program's body types and garment types as CreateStyle and UpdateStyle pick the drafting path by them.
''' </summary>
Module zalvaNia

    ''' <summary>Body type (udtGlobal.BodyType), as GetDataSources picks the styles database: 0 women, 1 men, 2 children, 3 accessories.</summary>
    Friend Enum m_BODY_TYPES
        WOMEN = 0
        MEN = 1
        CHILDREN = 2
        ACCESSORIES = 3
    End Enum

    ''' <summary>Garment type (giGarmentType): 12 accessory.</summary>
    Friend Enum m_eGARMENTTYPES
        ACCESSORIES = 12
    End Enum

End Module
