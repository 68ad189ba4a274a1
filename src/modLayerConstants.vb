Option Strict Off
Option Explicit On

''' <summary>
''' Layer numbers and colours of the pattern pieces. Each piece is drawn on its own layer in its
''' own colour; AddSeams and the selection filters find a piece by that layer and colour, so a
''' piece colour must differ from the marking, seam, hemline and grainline colours. The layers
''' follow GetLayer: 100 to 107 upper front, centre front, side front, split side front, back,
''' side back, split side back and centre back; 108 to 115 the same for the lower pieces.
''' modConstants.colLayer0 to colLayer12 are layers 100 to 112, and colLayer0 to colLayer12 here
''' are their colours.
''' </summary>
Module modLayerConstants

    '=============================================================================
    ' Piece colours, by layer
    '=============================================================================
    Friend ReadOnly colUFront As Color = Color.FromArgb(0, 0, 255)          '100 blue
    Friend ReadOnly colUCFront As Color = Color.FromArgb(0, 128, 128)       '101
    Friend ReadOnly colUSFront As Color = Color.FromArgb(255, 140, 0)       '102 orange
    Friend ReadOnly colUSSFront As Color = Color.FromArgb(128, 0, 128)      '103
    Friend ReadOnly colUBack As Color = Color.FromArgb(0, 0, 205)           '104 medium blue
    Friend ReadOnly colUSBack As Color = Color.FromArgb(57, 255, 20)        '105 neon green
    Friend ReadOnly colUSSBack As Color = Color.FromArgb(139, 69, 19)       '106
    Friend ReadOnly colUCBack As Color = Color.FromArgb(0, 139, 139)        '107
    Friend ReadOnly colLFront As Color = Color.FromArgb(30, 144, 255)       '108
    Friend ReadOnly colLSFront As Color = Color.FromArgb(255, 69, 0)        '109
    Friend ReadOnly colLSSFront As Color = Color.FromArgb(148, 0, 211)      '110
    Friend ReadOnly colLCFront As Color = Color.FromArgb(0, 128, 0)         '111
    Friend ReadOnly colLBack As Color = Color.FromArgb(70, 130, 180)        '112
    Friend ReadOnly colLSBack As Color = Color.FromArgb(50, 205, 50)        '113
    Friend ReadOnly colLSSBack As Color = Color.FromArgb(210, 105, 30)      '114
    Friend ReadOnly colLCBack As Color = Color.FromArgb(46, 139, 87)        '115
    Friend ReadOnly colUCollar As Color = Color.FromArgb(220, 20, 60)       '116
    Friend ReadOnly colLCollar As Color = Color.FromArgb(199, 21, 133)      '117
    Friend ReadOnly colCollarPlacket As Color = Color.FromArgb(255, 20, 147) '118
    Friend ReadOnly colSleeve As Color = Color.FromArgb(128, 0, 0)          '119
    Friend ReadOnly colUSleeve As Color = Color.FromArgb(178, 34, 34)       '120
    Friend ReadOnly colCuff As Color = Color.FromArgb(184, 134, 11)         '124
    Friend ReadOnly colPlacket As Color = Color.FromArgb(107, 142, 35)      '125
    Friend ReadOnly colSleeveShort As Color = Color.FromArgb(160, 82, 45)   '126
    Friend ReadOnly colSleeveShortBack As Color = Color.FromArgb(205, 92, 92) '127
    Friend ReadOnly colSleeveGusset As Color = Color.FromArgb(188, 143, 143) '128
    Friend ReadOnly colFacingFront As Color = Color.FromArgb(0, 100, 0)     '129
    Friend ReadOnly colYFront As Color = Color.FromArgb(218, 165, 32)       '131
    Friend ReadOnly colYBack As Color = Color.FromArgb(154, 205, 50)        '132
    Friend ReadOnly colYSFront As Color = Color.FromArgb(240, 128, 128)     '133
    Friend ReadOnly colYSBack As Color = Color.FromArgb(32, 178, 170)       '134
    Friend ReadOnly colWaistband As Color = Color.FromArgb(106, 90, 205)    '135
    Friend ReadOnly colBWaistband As Color = Color.FromArgb(123, 104, 238)  '136
    Friend ReadOnly colFacingBack As Color = Color.FromArgb(85, 107, 47)    '139
    Friend ReadOnly colRuffle As Color = Color.FromArgb(255, 0, 255)        '142
    Friend ReadOnly colStraps As Color = Color.FromArgb(139, 0, 139)        '143
    Friend ReadOnly colFBelt As Color = Color.FromArgb(0, 0, 128)           '144
    Friend ReadOnly colBPeplum As Color = Color.FromArgb(65, 105, 225)      '145
    Friend ReadOnly colBTrain As Color = Color.FromArgb(95, 158, 160)       '146
    Friend ReadOnly colLPocket As Color = Color.FromArgb(128, 128, 0)       '147
    Friend ReadOnly colLSPocket As Color = Color.FromArgb(189, 183, 107)    '148
    Friend ReadOnly colPocketBag As Color = Color.FromArgb(244, 164, 96)    '149
    Friend ReadOnly colPocket1 As Color = Color.FromArgb(255, 99, 71)       '150
    Friend ReadOnly colPocket2 As Color = Color.FromArgb(255, 127, 80)      '151
    Friend ReadOnly colFlap1 As Color = Color.FromArgb(153, 50, 204)        '166
    Friend ReadOnly colFlap2 As Color = Color.FromArgb(186, 85, 211)        '167
    Friend ReadOnly colFacingSideFront As Color = Color.FromArgb(0, 191, 255) '177
    Friend ReadOnly colLtCollar As Color = Color.FromArgb(255, 105, 180)    '177, collar lining
    Friend ReadOnly colFacingSideBack As Color = Color.FromArgb(72, 61, 139) '178
    Friend ReadOnly colSloper As Color = Color.FromArgb(128, 128, 128)      '195 to 199

    ''' <summary>
    ''' Accessory pieces on modConstants.colLayer0 to colLayer12 take the colour of that layer.
    ''' </summary>
    Friend ReadOnly colLayer0 As Color = colUFront
    Friend ReadOnly colLayer1 As Color = colUCFront
    Friend ReadOnly colLayer2 As Color = colUSFront
    Friend ReadOnly colLayer3 As Color = colUSSFront
    Friend ReadOnly colLayer4 As Color = colUBack
    Friend ReadOnly colLayer5 As Color = colUSBack
    Friend ReadOnly colLayer6 As Color = colUSSBack
    Friend ReadOnly colLayer7 As Color = colUCBack
    Friend ReadOnly colLayer8 As Color = colLFront
    Friend ReadOnly colLayer9 As Color = colLSFront
    Friend ReadOnly colLayer10 As Color = colLSSFront
    Friend ReadOnly colLayer11 As Color = colLCFront
    Friend ReadOnly colLayer12 As Color = colLBack

    '=============================================================================
    ' Colours of markings, text and allowances, drawn on the piece's layer
    '=============================================================================
    Friend ReadOnly colMarking As Color = Color.FromArgb(0, 0, 0)
    Friend ReadOnly colText As Color = Color.FromArgb(0, 0, 0)
    Friend ReadOnly colSeams As Color = Color.FromArgb(255, 0, 0)
    Friend ReadOnly colHemline As Color = Color.FromArgb(47, 79, 79)
    Friend ReadOnly colHemlineSeam As Color = Color.FromArgb(205, 0, 0)
    Friend ReadOnly colGrainline As Color = Color.FromArgb(105, 105, 105)
    Friend ReadOnly colBiasGrainline As Color = Color.FromArgb(112, 128, 144)
    Friend ReadOnly colMirror As Color = Color.FromArgb(0, 206, 209)
    Friend ReadOnly colPleats As Color = Color.FromArgb(255, 215, 0)

    '=============================================================================
    ' Layer numbers under the names the drafting modules use
    '=============================================================================
    Friend Const BodiceLayer As Integer = 100
    Friend Const sBodiceLayer As Integer = 102
    Friend Const LbackLayer As Integer = 104
    Friend Const LBbackLayer As Integer = 105
    Friend Const ULAYER As Integer = 100
    Friend Const FRONTPATTERN As Integer = 100
    Friend Const BACKPATTERN As Integer = 104
    Friend Const iLayerNumFront As Integer = 100
    Friend Const iLayerNumCollar As Integer = 116
    Friend Const iLayerNumFacing As Integer = 129
    Friend Const SEAMUFRONT As Integer = 100
    Friend Const SEAMUSFRONT As Integer = 102
    Friend Const SEAMUBACK As Integer = 104
    Friend Const SEAMUSBACK As Integer = 105
    Friend Const LINEFRONT As Integer = 100
    Friend Const LINESIDEFRONT As Integer = 102
    Friend Const LINEBACK As Integer = 104
    Friend Const LINESIDEBACK As Integer = 105

    Friend Const FrontLayer As Integer = 108
    Friend Const sFrontLayer As Integer = 109
    Friend Const SLFrontLayer As Integer = 110
    Friend Const BackLayer As Integer = 112
    Friend Const sBackLayer As Integer = 113
    Friend Const SLBackLayer As Integer = 114
    Friend Const SideFrontLayer As Integer = 109
    Friend Const SideBackLayer As Integer = 113
    Friend Const cFrontLayer As Integer = 108
    Friend Const cSFrontLayer As Integer = 109
    Friend Const cBackLayer As Integer = 112
    Friend Const cSBackLayer As Integer = 113
    Friend Const cYBackLayer As Integer = 132
    Friend Const lLayFrontLines As Integer = 108
    Friend Const lLayBackLines As Integer = 112
    Friend Const LTSEWLINE As Integer = 108
    Friend Const LTBLUESEWLINE As Integer = 112
    Friend Const layerLFront As Integer = 108
    Friend Const layerRFFront As Integer = 109
    Friend Const layerBBack As Integer = 112
    Friend Const SkirtFrontSeamLayer As Integer = 108
    Friend Const SkirtSideFrontSeamLayer As Integer = 109
    Friend Const SkirtPanelFrontSeamLayer As Integer = 110
    Friend Const SkirtBackSeamLayer As Integer = 112
    Friend Const SkirtSideBackSeamLayer As Integer = 113
    Friend Const SkirtPanelBackSeamLayer As Integer = 114
    Friend Const LAY_FRONT_SEAMS As Integer = 108
    Friend Const LAY_SIDE_FRONT As Integer = 109
    Friend Const LAY_FRONT_PANEL1 As Integer = 109
    Friend Const LAY_FRONT_PANEL2 As Integer = 110
    Friend Const LAY_BACK_SEAMS As Integer = 112
    Friend Const LAY_SIDE_BACK As Integer = 113
    Friend Const LAY_BACK_PANEL1 As Integer = 113
    Friend Const LAY_BACK_PANEL2 As Integer = 114

    ''' <summary>
    ''' Piece codes that GetLayer turns into a layer and colour: 1 front, 2 back, 7 side front.
    ''' </summary>
    Friend Const layerFSkirt As Integer = 1
    Friend Const layerBSkirt As Integer = 2
    Friend Const layerRFSkirt As Integer = 7

    ''' <summary>
    ''' GetLayer piece codes: SmoothLayer1 and 2 are the split side front and back, ExtraLayer4 and
    ''' 5 the side front and back.
    ''' </summary>
    Friend Enum eLayer
        FrontLayer = 1
        BackLayer = 2
        SmoothLayer1 = 5
        SmoothLayer2 = 6
        ExtraLayer4 = 7
        ExtraLayer5 = 8
    End Enum

    ''' <summary>
    ''' The flared ten gored skirt front: GetLayer codes (LeftSide.FrontLayer, Marking.*) and the
    ''' layers of its three pieces.
    ''' </summary>
    Friend Enum LeftSide
        FrontLayer = 7
        FPieceName = 109
        MPieceName = 110
    End Enum

    Friend Enum Marking
        MarkingLayer = 1
        LeftFrontLayer = 5
    End Enum

    Friend Enum Skirt
        FlaredTenGoredSkirtFrontPiece = 108
        FlaredTenGoredSkirtSidePiece = 109
        FlaredTenGoredSkirtPanelPiece = 110
    End Enum

    ''' <summary>
    ''' Pieces by the layer they are drawn on.
    ''' </summary>
    Friend Enum eGarmentPieces
        ID_101 = 101
        ID_107 = 107
        ID_108 = 108
        ID_109 = 109
        ID_110 = 110
        ID_111 = 111
        ID_112 = 112
        ID_113 = 113
        ID_114 = 114
        ID_115 = 115
    End Enum

    Friend Enum DXFLayers
        Sleeve = 119
        USleeve = 120
    End Enum

    ''' <summary>
    ''' -1 addresses the current drawing settings rather than an entity, as the other modules
    ''' pass to SetLayer and SetColor.
    ''' </summary>
    Friend Enum CADLayerNumber
        PLUS_SAMPLE_LAYER = -1
    End Enum

    ''' <summary>
    ''' Text = -1: the settings for the entities added next, as CADLayerNumber above.
    ''' </summary>
    Friend Enum ItemType
        Text = -1
    End Enum

    Friend Structure NewLayers
        Dim Cutline As Integer
    End Structure

    Friend udtLayers As NewLayers = New NewLayers With {.Cutline = 100}

End Module

''' <summary>
''' Layer numbers of the classic vest pieces, the same layers as GetLayer gives.
''' </summary>
Module LayerConstants
    Friend Const LAYER_UFRONT As Integer = 100
    Friend Const LAYER_USFRONT As Integer = 102
    Friend Const LAYER_UBACK As Integer = 104
    Friend Const LAYER_FACING_FRONT As Integer = 129
    Friend Const LAYER_FACING_BACK As Integer = 139
    Friend Const LAYER_FACING_SIDE_FRONT As Integer = 177
    Friend Const LAYER_FACING_SIDE_BACK As Integer = 178
End Module
