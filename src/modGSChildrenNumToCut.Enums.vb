Partial Module modGSChildrenNumToCut

    ''' <summary>
    ''' Lower waistline (udtStyle.LWaist) as the children's cutting lists name it, codes of
    ''' SetLWaist; a number in the name is its code. It is private to this module because
    ''' modConstants.Waistband, a waistline code of its own, carries the same name.
    ''' </summary>
    Private Enum WaistBand
        wbBandAllAround = 1
        wbFacing_2 = 2
        wbBandElasticAllAround = 3
        wbBandElasticBack = 4
        wbNoneCurvedWaistline_7 = 7
        wbCasingElasticAllAround = 8
        wbBandFourths_9 = 9
        wbCasingAllAround = 10
        wbCasingElasticHalfIsDrop_11 = 11
        wbFacingElasticAllAround = 13
    End Enum

End Module
