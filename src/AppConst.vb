''' <summary>
''' The program's garment type constants (giGarmentType, StyleOptions.GarmentType) that the
''' women's drafting path picks its screen and drawing by. Maternity is not a garment type of
''' the styles databases, so no style carries its code.
''' </summary>
Module AppConst

    Friend Const gkiGarTypeWSloper As Integer = 1
    Friend Const gkiGarTypeWBlouse As Integer = 2
    Friend Const gkiGarTypeWDress As Integer = 3
    Friend Const gkiGarTypeWJacket As Integer = 4
    Friend Const gkiGarTypeWJumpsuit As Integer = 5
    Friend Const gkiGarTypeWPants As Integer = 6
    Friend Const gkiGarTypeWSheath As Integer = 7
    Friend Const gkiGarTypeWSkirt As Integer = 8
    Friend Const gkiGarTypeWActivewear As Integer = 10
    Friend Const gkiGarTypeWSwimwear As Integer = 11
    Friend Const gkiGarTypeFoundation As Integer = 13
    Friend Const gkiGarTypeWMaternity As Integer = 109

End Module
