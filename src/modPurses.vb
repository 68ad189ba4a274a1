' Draws the flat pattern pieces for a set of purse, clutch, reticule and bag styles, one Friend
' Sub per style, with every outline, arc, grain line and marking worked out from the udtAccess
' measurements (Width, Height, Depth, Circum, StrapLength) and from udtSetting.SeamAll. Each Sub
' repeats the same pattern for every piece: pick a layer number and colour on gActiveCAD, add
' entities through AddLineBP, AddArcBP and the marking helpers, and set gsPieceName before calling
' the text routine that labels the piece. After the last piece, the Sub calls AddSeams on the
' layers when SeamAll is positive, and all but ClamShellPurse then pass layers with offset points
' to SeparatePieces. The layer number is the key that AddSeams and SeparatePieces use to find a
' piece. The module-level points and lengths are shared scratch state: later pieces often start
' from a point or length left by an earlier piece in the same Sub, so the sections must keep their
' order.
Option Strict Off
Option Explicit On
Module modPurses
    ''' <summary>
    ''' Scratch points rewritten before nearly every AddLineBP or AddArcBP call: dpP0 and dpP1 are
    ''' the two ends of a line, and dpP0, dpP1 and dpP2 are the start, middle and end points given
    ''' to AddArcBP. The shared As clause makes all three Point2d. Their values carry over from one
    ''' call to the next, so a section must set both X and Y of any of these points it reads.
    ''' </summary>
    Private dpP0, dpP1, dpP2 As modStructures.Point2d
    ''' <summary>
    ''' Points that outlive a single entity. Results of Locate, LocateMid, LocateMidArc and
    ''' LocatePtArc are kept here so a later outline, a marking or a later piece can start from
    ''' them. P10 holds the throwaway position for notches and markings. P0, P1 and P2 are often
    ''' carried from one piece into the next, such as the flap point shared by the Saddle Bag flap
    ''' facing and front, or the two fold positions the Foldover Clutch under bag hands to its outer
    ''' bags.
    ''' </summary>
    Private P0, P1, P2, P3, P4, P5, P6, P7, P10 As modStructures.Point2d
    ''' <summary>
    ''' Lengths measured on one piece and reused on another. LegLength is a general temporary that
    ''' each Sub overwrites freely. SideLength, LegLength1 to LegLength3 and ArcLength1 each carry
    ''' one measured edge into a later piece of the same Sub, and dAngle holds the fold-text angle
    ''' in the Ruffle Bag. As module fields they keep the last Sub's values, so every reader must
    ''' come after the assignment within its own Sub, as the shown code does.
    ''' </summary>
    Private LegLength, LegLength1, LegLength2, LegLength3, ArcLength1, SideLength, dAngle As Double
    ''' <summary>
    ''' Builds six pieces: three stacked tier sections whose scalloped lower edges sit at y = 0,
    ''' Height/3 and 0.67·Height, a lining, a lining facing and a coin purse with fixed sizes. All
    ''' tiers share one top edge, from x = 1.5 to Width − 1.5 at y = Height, and differ only in
    ''' where their scallops start. Example with Width 12 and Height 9: the scallop arcs span x 0–4,
    ''' 4–8 and 8–12 and dip 1 below the baseline at x 2, 6 and 10.
    ''' </summary>
    Friend Sub TieredScallopsPurse()

        '#1 Lower Section 100
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        'outline
        dpP0.X = 1.5
        ' The left side runs from the top-left corner (1.5, Height) to the bottom-left corner (0,
        ' 0). The 1.5 inset narrows the section toward its top.
        dpP0.Y = udtAccess.Height
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        ' Locate is passed the bottom corner, the top corner and Height/3, and the small rectangle
        ' goes at its result P10. The lining facing later calls Locate with the same arguments for
        ' its top corner, so this mark and that corner come from one calculation.
        Locate(dpP1, dpP0, udtAccess.Height / 3, P10)
        SmallRectangleMarking(P10)
        'outline
        dpP0.X = udtAccess.Width - 1.5
        dpP0.Y = udtAccess.Height
        dpP1.X = 1.5
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1)
        ' Small circles at both ends of the top edge. Every tier and the lining mark the same two
        ' points, (1.5, Height) and (Width − 1.5, Height).
        Call SmallCircleMarking(dpP0)
        Call SmallCircleMarking(dpP1)
        'outline
        dpP0.X = udtAccess.Width
        dpP0.Y = 0
        dpP1.X = udtAccess.Width - 1.5
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1)
        ' The same Height/3 mark on the right side. It is measured from the bottom-right corner
        ' (Width, 0), so it mirrors the left one.
        Call Locate(dpP0, dpP1, udtAccess.Height / 3, P10)
        SmallRectangleMarking(P10)
        'arc
        dpP0.X = 0
        ' The bottom edge is three scallops, each Width/3 wide. Each arc is given by its two ends
        ' on y = 0 and a middle point 1 lower, which sets the scallop depth.
        dpP0.Y = 0
        dpP1.X = udtAccess.Width / 3 / 2
        dpP1.Y = -1
        dpP2.X = udtAccess.Width / 3
        dpP2.Y = 0
        Call AddArcBP(dpP0, dpP1, dpP2)
        'arc
        dpP0.X = udtAccess.Width
        ' The right scallop is listed from the outer corner inward, so its end points come in the
        ' reverse order of the left one.
        dpP0.Y = 0
        dpP1.X = udtAccess.Width - udtAccess.Width / 3 / 2
        dpP1.Y = -1
        dpP2.X = udtAccess.Width - udtAccess.Width / 3
        dpP2.Y = 0
        Call AddArcBP(dpP0, dpP1, dpP2)
        'arc
        dpP0.X = udtAccess.Width / 3
        dpP0.Y = 0
        dpP1.X = udtAccess.Width / 2
        dpP1.Y = -1
        dpP2.X = udtAccess.Width - udtAccess.Width / 3
        dpP2.Y = 0
        Call AddArcBP(dpP0, dpP1, dpP2)
        'grain line
        dpP0.X = udtAccess.Width / 3
        ' The grain line sits at x = Width/3, from 1 below the top to y = 1.
        dpP0.Y = udtAccess.Height - 1
        dpP1.X = udtAccess.Width / 3
        dpP1.Y = 1
        DrawGrainline(dpP0, dpP1)
        'text
        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Height / 2
        ' DrawText is passed only a position and the layer number, so gsPieceName must be set just
        ' before each call.
        gsPieceName = "Tiered Scallops Bag - Lower Section"
        Call DrawText(dpP0, 100)

        '================================================================================================

        '#2 Middle Section 102
        gActiveCAD.SetLayer(-1, 102)
        ' The middle tier repeats the lower tier with its baseline raised to Height/3. Its sides
        ' end at x = 0 and x = Width at that height, and it gets no rectangle marks.
        gActiveCAD.SetColor(-1, colUSFront)
        'outline
        dpP0.X = 1.5
        dpP0.Y = udtAccess.Height
        dpP1.X = 0
        dpP1.Y = udtAccess.Height / 3
        Call AddLineBP(dpP0, dpP1)
        'outline
        dpP0.X = udtAccess.Width - 1.5
        dpP0.Y = udtAccess.Height
        dpP1.X = 1.5
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1)
        Call SmallCircleMarking(dpP0)
        Call SmallCircleMarking(dpP1)
        'outline
        dpP0.X = udtAccess.Width
        dpP0.Y = udtAccess.Height / 3
        dpP1.X = udtAccess.Width - 1.5
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1)
        'arc
        dpP0.X = 0
        ' These scallops start at y = Height/3 and dip to Height/3 − 1; with Height 9 that is 3
        ' and 2.
        dpP0.Y = udtAccess.Height / 3
        dpP1.X = udtAccess.Width / 3 / 2
        dpP1.Y = udtAccess.Height / 3 - 1
        dpP2.X = udtAccess.Width / 3
        dpP2.Y = udtAccess.Height / 3
        Call AddArcBP(dpP0, dpP1, dpP2)
        'arc
        dpP0.X = udtAccess.Width
        dpP0.Y = udtAccess.Height / 3
        dpP1.X = udtAccess.Width - udtAccess.Width / 3 / 2
        dpP1.Y = udtAccess.Height / 3 - 1
        dpP2.X = udtAccess.Width - udtAccess.Width / 3
        dpP2.Y = udtAccess.Height / 3
        Call AddArcBP(dpP0, dpP1, dpP2)
        'arc
        dpP0.X = udtAccess.Width / 3
        dpP0.Y = udtAccess.Height / 3
        dpP1.X = udtAccess.Width / 2
        dpP1.Y = udtAccess.Height / 3 - 1
        dpP2.X = udtAccess.Width - udtAccess.Width / 3
        dpP2.Y = udtAccess.Height / 3
        Call AddArcBP(dpP0, dpP1, dpP2)
        'grain line
        dpP0.X = udtAccess.Width / 3
        dpP0.Y = udtAccess.Height - 1
        dpP1.X = udtAccess.Width / 3
        ' The grain line ends 1 above the raised baseline instead of at y = 1.
        dpP1.Y = udtAccess.Height / 3 + 1
        DrawGrainline(dpP0, dpP1)
        'text
        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Tiered Scallops Bag - Middle Section"
        Call DrawText(dpP0, 102)

        '================================================================================================

        '#3 Upper Section 101
        gActiveCAD.SetLayer(-1, 101)
        ' The upper tier starts its scallops at 0.67·Height and pulls its lower corners in to x =
        ' 0.5 and Width − 0.5, so its two outer scallops begin 0.5 in from the edges. With Height
        ' 9 the baseline is at 6.03.
        gActiveCAD.SetColor(-1, colUCFront)
        'outline
        dpP0.X = 1.5
        dpP0.Y = udtAccess.Height
        dpP1.X = 0.5
        dpP1.Y = udtAccess.Height * 0.67
        Call AddLineBP(dpP0, dpP1)
        'outline
        dpP0.X = udtAccess.Width - 1.5
        dpP0.Y = udtAccess.Height
        dpP1.X = 1.5
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1)
        Call SmallCircleMarking(dpP0)
        Call SmallCircleMarking(dpP1)
        'outline
        dpP0.X = udtAccess.Width - 0.5
        dpP0.Y = udtAccess.Height * 0.67
        dpP1.X = udtAccess.Width - 1.5
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1)
        'arc
        dpP0.X = 0.5
        dpP0.Y = udtAccess.Height * 0.67
        dpP1.X = udtAccess.Width / 3 / 2
        dpP1.Y = udtAccess.Height * 0.67 - 1
        dpP2.X = udtAccess.Width / 3
        dpP2.Y = udtAccess.Height * 0.67
        Call AddArcBP(dpP0, dpP1, dpP2)
        'arc
        dpP0.X = udtAccess.Width - 0.5
        dpP0.Y = udtAccess.Height * 0.67
        dpP1.X = udtAccess.Width - udtAccess.Width / 3 / 2
        dpP1.Y = udtAccess.Height * 0.67 - 1
        dpP2.X = udtAccess.Width - udtAccess.Width / 3
        dpP2.Y = udtAccess.Height * 0.67
        Call AddArcBP(dpP0, dpP1, dpP2)
        'arc
        dpP0.X = udtAccess.Width / 3
        dpP0.Y = udtAccess.Height * 0.67
        dpP1.X = udtAccess.Width / 2
        dpP1.Y = udtAccess.Height * 0.67 - 1
        dpP2.X = udtAccess.Width - udtAccess.Width / 3
        dpP2.Y = udtAccess.Height * 0.67
        Call AddArcBP(dpP0, dpP1, dpP2)
        'grain line
        dpP0.X = udtAccess.Width / 3
        ' This band is only about a third of Height tall, so the grain line keeps a 0.25 margin at
        ' each end instead of 1.
        dpP0.Y = udtAccess.Height - 0.25
        dpP1.X = udtAccess.Width / 3
        dpP1.Y = udtAccess.Height * 0.67 + 0.25
        DrawGrainline(dpP0, dpP1)
        'text
        dpP0.X = udtAccess.Width / 2
        ' The text goes 2 above the baseline. Height/2 would fall below this tier's lower edge,
        ' for example 4.5 against a baseline of 6.03 when Height is 9.
        dpP0.Y = udtAccess.Height * 0.67 + 2
        gsPieceName = "Tiered Scallops Bag - Upper Section"
        Call DrawText(dpP0, 101)

        '================================================================================================

        '#4 LINING Lower Section 104
        gActiveCAD.SetLayer(-1, 104)
        ' The lining keeps the lower tier's trapezoid and its top circles but closes it with a
        ' straight bottom from (0, 0) to (Width, 0) instead of scallops.
        gActiveCAD.SetColor(-1, colUBack)
        'outline
        dpP0.X = 1.5
        dpP0.Y = udtAccess.Height
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        'outline
        dpP0.X = udtAccess.Width - 1.5
        dpP0.Y = udtAccess.Height
        dpP1.X = 1.5
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1)
        Call SmallCircleMarking(dpP0)
        Call SmallCircleMarking(dpP1)
        'outline
        dpP0.X = udtAccess.Width
        dpP0.Y = 0
        dpP1.X = udtAccess.Width - 1.5
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1)
        'outline
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Width
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        'grain line
        dpP0.X = udtAccess.Width / 3
        dpP0.Y = udtAccess.Height - 1
        dpP1.X = udtAccess.Width / 3
        dpP1.Y = 1
        DrawGrainline(dpP0, dpP1)
        'text
        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Tiered Scallops Bag - Lining"
        Call DrawText(dpP0, 104)

        '================================================================================================

        '#5 LINING Lower Section facing 105
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)
        ' The facing is the bottom band of the lower tier. Locate is passed each bottom corner,
        ' the matching top corner and Height/3, the same arguments used for the lower tier's
        ' rectangle marks. The results P0 and P1 are the facing's top corners, and the line P0–P1
        ' is its top edge.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 1.5
        dpP1.Y = udtAccess.Height
        Call Locate(dpP0, dpP1, udtAccess.Height / 3, P0)
        Call AddLineBP(dpP0, P0)
        dpP0.X = udtAccess.Width
        dpP0.Y = 0
        dpP1.X = udtAccess.Width - 1.5
        dpP1.Y = udtAccess.Height
        Call Locate(dpP0, dpP1, udtAccess.Height / 3, P1)
        Call AddLineBP(dpP0, P1)
        Call AddLineBP(P0, P1)
        ' The rectangle marks at P0 and P1 sit where the lower tier has its rectangle marks, so
        ' the two pieces can be matched.
        Call SmallRectangleMarking(P0)
        Call SmallRectangleMarking(P1)
        ' The bottom repeats the lower tier's three scallops exactly, so the facing and the
        ' section share that edge.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Width / 3 / 2
        dpP1.Y = -1
        dpP2.X = udtAccess.Width / 3
        dpP2.Y = 0
        Call AddArcBP(dpP0, dpP1, dpP2)
        'arc
        dpP0.X = udtAccess.Width
        dpP0.Y = 0
        dpP1.X = udtAccess.Width - udtAccess.Width / 3 / 2
        dpP1.Y = -1
        dpP2.X = udtAccess.Width - udtAccess.Width / 3
        dpP2.Y = 0
        Call AddArcBP(dpP0, dpP1, dpP2)
        'arc
        dpP0.X = udtAccess.Width / 3
        dpP0.Y = 0
        dpP1.X = udtAccess.Width / 2
        dpP1.Y = -1
        dpP2.X = udtAccess.Width - udtAccess.Width / 3
        dpP2.Y = 0
        Call AddArcBP(dpP0, dpP1, dpP2)
        'grain line
        dpP0.X = udtAccess.Width / 3
        ' The grain line fits between 0.25 above y = 0 and 0.25 below Height/3.
        dpP0.Y = udtAccess.Height / 3 - 0.25
        dpP1.X = udtAccess.Width / 3
        dpP1.Y = 0.25
        DrawGrainline(dpP0, dpP1)
        'text
        dpP0.X = udtAccess.Width / 2
        ' The text sits 2 below the facing's top edge, read from P0.Y.
        dpP0.Y = P0.Y - 2
        gsPieceName = "Tiered Scallops Bag - Lower Section Facing"
        Call DrawText(dpP0, 105)

        '================================================================================================

        '#6 COIN PURSE 107
        gActiveCAD.SetLayer(-1, 107)
        ' The coin purse uses fixed sizes, not udtAccess: an outline about 7 by 4 whose straight
        ' left edge from (0, 4) to (0, 0) is the fold.
        gActiveCAD.SetColor(-1, colUCBack)
        'line that folds
        dpP0.X = 0
        dpP0.Y = 4
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        'Arc 1
        dpP0.X = 0
        ' The top arc sags 0.25, to y = 3.75 at x = 3.5. LocateMidArc is given the same three
        ' points and stores its result in P0.
        dpP0.Y = 4
        dpP1.X = 3.5
        dpP1.Y = 3.75
        dpP2.X = 7
        dpP2.Y = 4
        Call AddArcBP(dpP0, dpP1, dpP2)
        Call LocateMidArc(dpP0, dpP1, dpP2, P0)
        'arc 2
        dpP0.X = 7
        ' The right end arc bulges out to x = 8 at mid-height, running from (7, 4) to (7, 0).
        dpP0.Y = 4
        dpP1.X = 8
        dpP1.Y = 2
        dpP2.X = 7
        dpP2.Y = 0
        Call AddArcBP(dpP0, dpP1, dpP2)
        'arc 3
        dpP0.X = 0
        ' The bottom arc rises 0.25 at its middle. Its LocateMidArc result goes into P1, and
        ' DrawMarkings joins P0 and P1 across the purse.
        dpP0.Y = 0
        dpP1.X = 3.5
        dpP1.Y = 0.25
        dpP2.X = 7
        dpP2.Y = 0
        Call AddArcBP(dpP0, dpP1, dpP2)
        Call LocateMidArc(dpP0, dpP1, dpP2, P1)
        Call DrawMarkings(P0, P1)
        'grain line
        dpP0.X = 1
        dpP0.Y = 2
        dpP1.X = 7
        dpP1.Y = 2
        Call DrawGrainline(dpP0, dpP1)
        'text
        dpP0.X = 4
        dpP0.Y = 2
        gsPieceName = "Coin Purse"
        Call DrawText(dpP0, 107)
        'Add Seams
        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(102, colUSFront, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(101, colUCFront, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(105, colUSBack, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(107, colUCBack, True)
        ' Every layer except 100 is given its own point for SeparatePieces, and these calls come
        ' after all AddSeams calls. With Width 12 and Height 9: the facing gets (15, 13.5), the
        ' lining (15, 0), the upper tier (0, 21), the middle tier (0, 12) and the coin purse (15,
        ' 21).
        dpP0.X = udtAccess.Width + 3
        dpP0.Y = udtAccess.Height * 1.5
        Call SeparatePieces(105, dpP0)
        dpP0.X = udtAccess.Width + 3
        dpP0.Y = 0
        Call SeparatePieces(104, dpP0)
        dpP0.X = 0
        dpP0.Y = udtAccess.Height * 2 + 3
        Call SeparatePieces(101, dpP0)
        dpP0.X = 0
        dpP0.Y = udtAccess.Height + 3
        Call SeparatePieces(102, dpP0)
        dpP0.X = udtAccess.Width + 3
        dpP0.Y = udtAccess.Height * 2 + 3
        Call SeparatePieces(107, dpP0)
    End Sub
    ''' <summary>
    ''' Draws a saddle bag as half patterns folded on x = 0: a back with its flap, a flap facing, a
    ''' front, a side wall joined to the strap, and two lining parts for that strip. The flap top
    ''' sits at y = Height + Depth/3 + Height/2. The sections depend on each other in this order:
    ''' the back measures SideLength; the facing finds P0 on the back's slanted side; the front
    ''' reuses that P0; the side wall lining finds a new P0 from SideLength; and the handle facing
    ''' starts at that new P0.
    ''' </summary>
    Friend Sub SaddleBagPurse()

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        'Centre Front
        dpP0.X = 0
        ' The centre front line spans the whole back-and-flap height and reaches SeamAll past both
        ' ends, so it still crosses the edge once seams are added. With Height 8 and Depth 3 the
        ' flap top is y = 8 + 1 + 4 = 13, and the line runs to 13 + SeamAll.
        dpP0.Y = udtAccess.Height + udtAccess.Depth / 3 + udtAccess.Height / 2 + udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = -udtSetting.SeamAll
        Call DrawCF(dpP0, dpP1)
        'outline
        dpP0.X = udtAccess.Width / 2 - 1
        dpP0.Y = udtAccess.Height + udtAccess.Depth / 3 + udtAccess.Height / 2
        dpP1.X = 0
        dpP1.Y = udtAccess.Height + udtAccess.Depth / 3 + udtAccess.Height / 2
        Call AddLineBP(dpP0, dpP1)
        'arc
        dpP0.X = udtAccess.Width / 2 - 1
        ' Rounded top corner: the arc runs from (Width/2 − 1, top) through a point 0.25 further
        ' right to (Width/2, top − 1), turning the top edge into the flap side.
        dpP0.Y = udtAccess.Height + udtAccess.Depth / 3 + udtAccess.Height / 2
        dpP1.X = udtAccess.Width / 2 - 1 + 0.25
        dpP1.Y = udtAccess.Height + udtAccess.Depth / 3 + udtAccess.Height / 2
        dpP2.X = udtAccess.Width / 2
        dpP2.Y = udtAccess.Height + udtAccess.Depth / 3 + udtAccess.Height / 2 - 1
        Call AddArcBP(dpP0, dpP1, dpP2)
        'outline
        dpP0.X = udtAccess.Width / 2 - 1
        ' Slanted side from (Width/2 − 1, Height) down to (Width/2 + 1, 1). LINELENGTH keeps its
        ' length in LegLength for SideLength below. With Width 10 and Height 8 the side runs from
        ' (4, 8) to (6, 1), about 7.28 long.
        dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Width / 2 + 1
        dpP1.Y = 1
        Call AddLineBP(dpP0, dpP1)
        LegLength = LINELENGTH(dpP0, dpP1)
        Call CircleMarking(dpP0)
        'outline
        dpP0.X = udtAccess.Width / 2 - 1
        ' A short vertical from (Width/2 − 1, Height) up by Depth/3, where the flap part begins.
        ' The next line joins its top to the end of the rounded corner.
        dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Width / 2 - 1
        dpP1.Y = udtAccess.Height + udtAccess.Depth / 3
        Call AddLineBP(dpP0, dpP1)
        'outline
        dpP0.X = udtAccess.Width / 2
        ' Flap side from the rounded corner's end (Width/2, top − 1) down to (Width/2 − 1, Height
        ' + Depth/3).
        dpP0.Y = udtAccess.Height + udtAccess.Depth / 3 + udtAccess.Height / 2 - 1
        dpP1.X = udtAccess.Width / 2 - 1
        dpP1.Y = udtAccess.Height + udtAccess.Depth / 3
        Call AddLineBP(dpP0, dpP1)
        'outline
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Width / 2
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        ' Rectangle mark at the bottom-right corner (Width/2, 0). The front marks the same corner.
        Call RectangleMarking(dpP1)
        'arc
        dpP0.X = udtAccess.Width / 2
        ' Bottom-right curve from (Width/2, 0) through a point 0.25 further right to (Width/2 + 1,
        ' 1), where the slanted side ends.
        dpP0.Y = 0
        dpP1.X = udtAccess.Width / 2 + 0.25
        dpP1.Y = 0
        dpP2.X = udtAccess.Width / 2 + 1
        dpP2.Y = 1
        Call AddArcBP(dpP0, dpP1, dpP2)
        ' SideLength is the length of the whole right edge below Height: this curve plus the
        ' slanted side, so about 7.28 plus the curve in the example above. Both side wall strips
        ' pass SideLength to Locate along their long edge to place their circle mark.
        SideLength = LENGTHOFARC(dpP0, dpP1, dpP2) + LegLength
        'text
        dpP0.X = 0.5
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Saddle Bag - Back and Flap"
        Call DrawText(dpP0, 100)

        '================================================================================================

        'layer 2
        '#2 FLAP FACING 102
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)
        'outline
        dpP0.X = udtAccess.Width / 2 - 1
        dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Width / 2 + 1
        dpP1.Y = 1
        ' Locate is passed the slanted side's two ends and a distance of 1. Its result P0 is the
        ' facing's lower corner, and the facing keeps only the part of the side from (Width/2 − 1,
        ' Height) to P0.
        Call Locate(dpP0, dpP1, 1, P0)
        Call AddLineBP(dpP0, P0)
        Call CircleMarking(dpP0)
        'Center Front
        dpP0.X = 0
        ' This fold ends SeamAll below P0.Y, so it stops at the facing's bottom edge rather than
        ' at y = 0.
        dpP0.Y = udtAccess.Height + udtAccess.Depth / 3 + udtAccess.Height / 2 + udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = P0.Y - udtSetting.SeamAll
        Call DrawCF(dpP0, dpP1)
        ' Last fills glEHandle0 with the newest entity, the fold line just drawn, so
        ' SetMirrorLineXData tags that line.
        gActiveCAD.Last(glEHandle0)
        Call SetMirrorLineXData(glEHandle0)
        'outline
        dpP0.X = udtAccess.Width / 2 - 1
        dpP0.Y = udtAccess.Height + udtAccess.Depth / 3 + udtAccess.Height / 2
        dpP1.X = 0
        dpP1.Y = udtAccess.Height + udtAccess.Depth / 3 + udtAccess.Height / 2
        Call AddLineBP(dpP0, dpP1)
        'arc
        dpP0.X = udtAccess.Width / 2 - 1
        dpP0.Y = udtAccess.Height + udtAccess.Depth / 3 + udtAccess.Height / 2
        dpP1.X = udtAccess.Width / 2 - 1 + 0.25
        dpP1.Y = udtAccess.Height + udtAccess.Depth / 3 + udtAccess.Height / 2
        dpP2.X = udtAccess.Width / 2
        dpP2.Y = udtAccess.Height + udtAccess.Depth / 3 + udtAccess.Height / 2 - 1
        Call AddArcBP(dpP0, dpP1, dpP2)

        'outline
        dpP0.X = udtAccess.Width / 2 - 1
        dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Width / 2 - 1
        dpP1.Y = udtAccess.Height + udtAccess.Depth / 3
        Call AddLineBP(dpP0, dpP1)
        'outline
        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Height + udtAccess.Depth / 3 + udtAccess.Height / 2 - 1
        dpP1.X = udtAccess.Width / 2 - 1
        dpP1.Y = udtAccess.Height + udtAccess.Depth / 3
        Call AddLineBP(dpP0, dpP1)
        'top outline
        dpP0.X = 0
        ' The bottom edge runs from (0, P0.Y) to P0 at the same height. The BottomNotch at its
        ' LocateMid point matches the TopNotch the front puts on the same segment.
        dpP0.Y = P0.Y
        Call AddLineBP(dpP0, P0)
        'top notch
        Call LocateMid(dpP0, P0, P10)
        Call BottomNotch(P10)
        'text
        dpP0.X = 1
        dpP0.Y = P0.Y + 3
        gsPieceName = "Saddle Bag - Flap Facing"
        Call DrawText(dpP0, 102)

        '================================================================================================

        '#3 FRONT 101
        gActiveCAD.SetLayer(-1, 101)
        ' The front reaches from y = 0 up to the facing's bottom edge at P0.Y, so it relies on P0
        ' from the flap facing section. Moving this section ahead of the facing would make it read
        ' an old P0.
        gActiveCAD.SetColor(-1, colUCFront)
        'Centre Front
        dpP0.X = 0
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = P0.Y + udtSetting.SeamAll
        Call DrawCF(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        Call SetMirrorLineXData(glEHandle0)
        'outline
        dpP1.X = 0
        ' The top edge is the same segment, (0, P0.Y) to P0, as the facing's bottom edge, with
        ' TopNotch at its LocateMid point.
        dpP1.Y = P0.Y
        Call AddLineBP(P0, dpP1)
        'outline
        Call LocateMid(dpP1, P0, P10)
        Call TopNotch(P10)
        dpP0.X = udtAccess.Width / 2 - 1
        dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Width / 2 + 1
        dpP1.Y = 1
        ' The side runs from P0 to (Width/2 + 1, 1), the same lower end that the back's slanted
        ' side reaches.
        Call AddLineBP(P0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Width / 2
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        'arc strap and back fold
        Call RectangleMarking(dpP1)
        dpP0.X = udtAccess.Width / 2
        dpP0.Y = 0
        dpP1.X = udtAccess.Width / 2 + 0.25
        dpP1.Y = 0
        dpP2.X = udtAccess.Width / 2 + 1
        dpP2.Y = 1
        Call AddArcBP(dpP0, dpP1, dpP2)
        'text
        dpP0.X = 0.5
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Saddle Bag Front"
        Call DrawText(dpP0, 101)

        '================================================================================================

        '#4 Strap Side wall and Back 104
        gActiveCAD.SetLayer(-1, 104)
        ' The side wall and strap form one strip, drawn as its lower half and mirrored about the
        ' line y = Depth/2 drawn below. The bottom edge starts at x = −0.5 and gets
        ' SetNumCopiesXData 1.
        gActiveCAD.SetColor(-1, colUBack)
        'outline
        dpP0.X = -0.5
        dpP0.Y = 0
        dpP1.X = udtAccess.Width / 2
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        Call SetNumCopiesXData(glEHandle0, 1)
        Call RectangleMarking(dpP1)
        'back
        dpP0.X = udtAccess.Width / 2
        ' The long edge runs from (Width/2, 0) to a point 1 short of the strap end in both x and
        ' y. With Width 10, Height 8, StrapLength 30 and Depth 3 that is (5, 0) to (42, 0.5).
        dpP0.Y = 0
        dpP1.X = udtAccess.Width / 2 + udtAccess.Height + udtAccess.StrapLength - 1
        dpP1.Y = udtAccess.Depth / 2 - 1
        ' Locate is passed this edge and SideLength, and its result replaces the flap point in P0.
        ' The CircleMarking there marks the bag side's length on the strip.
        Call Locate(dpP0, dpP1, SideLength, P0)
        Call AddLineBP(dpP0, dpP1)
        'notch
        Call CircleMarking(P0)
        'end of strap
        dpP0.X = udtAccess.Width / 2 + udtAccess.Height + udtAccess.StrapLength
        ' The strap end steps at 45 degrees, from (Width/2 + Height + StrapLength, Depth/2) back
        ' to the long edge's end 1 lower and 1 to the left.
        dpP0.Y = udtAccess.Depth / 2
        dpP1.X = udtAccess.Width / 2 + udtAccess.Height + udtAccess.StrapLength - 1
        dpP1.Y = udtAccess.Depth / 2 - 1
        Call AddLineBP(dpP0, dpP1)
        'outline
        dpP0.X = -0.5
        dpP0.Y = 0
        dpP1.X = -0.5
        dpP1.Y = udtAccess.Depth / 2
        Call AddLineBP(dpP0, dpP1)
        'markings
        dpP0.X = 0
        ' A markings line on x = 0 from the bottom edge up to the fold, just inside the −0.5 end.
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Depth / 2
        Call DrawMarkings(dpP0, dpP1)
        'Centre Front
        dpP0.X = -(0.5 + udtSetting.SeamAll)
        dpP0.Y = udtAccess.Depth / 2
        dpP1.X = udtAccess.Width / 2 + udtAccess.Height + udtAccess.StrapLength + udtSetting.SeamAll
        dpP1.Y = udtAccess.Depth / 2
        Call DrawCF(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        Call SetMirrorLineXData(glEHandle0)
        'text
        dpP0.X = udtAccess.Width / 4
        dpP0.Y = udtAccess.Depth / 2 - 0.5
        gsPieceName = "Saddle Bag - Side Wall and Handle"
        Call DrawText(dpP0, 104)

        '================================================================================================

        '#5 Side Wall Lining 107
        gActiveCAD.SetLayer(-1, 107)
        ' The side wall lining repeats the Locate call with the same arguments, so its P0 is where
        ' the side wall has its circle mark. The piece stops there, with a vertical edge from P0
        ' up to the fold.
        gActiveCAD.SetColor(-1, colUCBack)
        'front
        dpP0.X = udtAccess.Width / 2
        dpP0.Y = 0
        dpP1.X = udtAccess.Width / 2 + udtAccess.Height + udtAccess.StrapLength - 1
        dpP1.Y = udtAccess.Depth / 2 - 1
        Call Locate(dpP0, dpP1, SideLength, P0)
        Call AddLineBP(dpP0, P0)
        Call CircleMarking(P0)
        dpP1.X = P0.X
        dpP1.Y = udtAccess.Depth / 2
        Call AddLineBP(dpP1, P0)
        'outline
        dpP0.X = 0
        ' The lining's left edge is at x = 0, not at −0.5 as on the side wall.
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Depth / 2
        Call AddLineBP(dpP0, dpP1)
        'Centre Front
        dpP0.X = -udtSetting.SeamAll
        dpP0.Y = udtAccess.Depth / 2
        dpP1.X = P0.X + udtSetting.SeamAll
        dpP1.Y = udtAccess.Depth / 2
        Call DrawCF(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        Call SetMirrorLineXData(glEHandle0)
        'back
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Width / 2
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        ' The bottom edge gets SetNumCopiesXData 1, as on the side wall.
        Call SetNumCopiesXData(glEHandle0, 1)
        Call RectangleMarking(dpP1)
        'text
        dpP0.X = udtAccess.Width / 4
        dpP0.Y = udtAccess.Depth / 2 - 0.5
        gsPieceName = "Saddle Bag - Side Wall Lining"
        Call DrawText(dpP0, 107)

        '================================================================================================

        '#6 strap Lining 105
        gActiveCAD.SetLayer(-1, 105)
        ' The handle facing starts at the P0 left by the side wall lining and covers the rest of
        ' the strip to the strap end, so it must stay after that section.
        gActiveCAD.SetColor(-1, colUSBack)
        'front
        dpP0.X = udtAccess.Width / 2
        dpP0.Y = 0
        dpP1.X = udtAccess.Width / 2 + udtAccess.Height + udtAccess.StrapLength - 1
        dpP1.Y = udtAccess.Depth / 2 - 1
        ' The facing's long edge starts at P0. The dpP0 set just above is not passed here.
        Call AddLineBP(P0, dpP1)
        Call CircleMarking(P0)
        dpP0.X = udtAccess.Width / 2 + udtAccess.Height + udtAccess.StrapLength
        dpP0.Y = udtAccess.Depth / 2
        dpP1.X = udtAccess.Width / 2 + udtAccess.Height + udtAccess.StrapLength - 1
        dpP1.Y = udtAccess.Depth / 2 - 1
        Call AddLineBP(dpP0, dpP1)
        ' The vertical edge from P0 up to the fold is the same edge that closes the side wall
        ' lining.
        dpP1.X = P0.X
        dpP1.Y = udtAccess.Depth / 2
        Call AddLineBP(P0, dpP1)
        'Centre Front
        dpP0.X = P0.X - udtSetting.SeamAll
        dpP0.Y = udtAccess.Depth / 2
        dpP1.X = udtAccess.Width / 2 + udtAccess.Height + udtAccess.StrapLength + udtSetting.SeamAll
        dpP1.Y = udtAccess.Depth / 2
        Call DrawCF(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        Call SetMirrorLineXData(glEHandle0)
        'text
        dpP0.X = P0.X + 2
        dpP0.Y = udtAccess.Depth / 2 - 0.5
        gsPieceName = "Saddle Bag - Handle Facing"
        Call DrawText(dpP0, 105)

        '================================================================================================

        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(105, colUSBack, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(102, colUSFront, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(101, colUCFront, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(107, colUCBack, True)
        ' Seams are added for all six layers when SeamAll is positive, then five layers get offset
        ' points; the back and flap on layer 100 is not passed to SeparatePieces. The side wall
        ' lining and the handle facing share y = −(2·Depth + 2) and differ in x, −4 against 0.
        dpP0.X = -4
        dpP0.Y = -(udtAccess.Depth * 2 + 2)
        Call SeparatePieces(107, dpP0)
        dpP0.X = 0
        dpP0.Y = -(udtAccess.Depth + 2)
        Call SeparatePieces(104, dpP0)
        dpP0.X = udtAccess.Width
        dpP0.Y = -1.5
        Call SeparatePieces(101, dpP0)
        dpP0.X = udtAccess.Width
        dpP0.Y = 1.5
        Call SeparatePieces(102, dpP0)
        dpP0.X = 0
        dpP0.Y = -(udtAccess.Depth * 2 + 2)
        Call SeparatePieces(105, dpP0)

    End Sub
    ''' <summary>
    ''' Draws a clutch as half patterns folded on x = 0: a plain front, a back that extends into a
    ''' scalloped flap, a flap facing, a tab and a half oval base. The flap's scalloped edge is
    ''' split into a straight fifth and two arcs spanning two fifths each. The tab's width is that
    ''' two-fifth length read from LegLength, so the tab must be drawn after a flap section.
    ''' </summary>
    Friend Sub ScallopedClutch()

        'outline
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        'Centre Front
        dpP0.X = 0
        ' The front fold runs from SeamAll above the top to SeamAll below y = 0. Locate is passed
        ' its two ends and Height/3, and the filled circle goes at the result. This fold line gets
        ' no mirror tag, unlike the later ones.
        dpP0.Y = udtAccess.Height + udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = 0 - udtSetting.SeamAll
        Call DrawCF(dpP0, dpP1)
        Call Locate(dpP0, dpP1, udtAccess.Height / 3, P10)
        Call FilledCircleMarking(P10)
        'text
        dpP0.X = 0.25
        ' The fold text sits 0.25 right of the fold at mid-height, turned −90 degrees.
        dpP0.Y = udtAccess.Height / 2
        Call DrawFoldlineText(100, dpP0, -90)
        ' The top runs from (Width/2 + 1, Height) to the fold. The side tapers 1 unit inward to
        ' (Width/2, 0), with a small circle at its top and a small rectangle at its bottom.
        dpP0.X = udtAccess.Width / 2 + 1
        dpP0.Y = udtAccess.Height
        dpP1.X = 0
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1) 'top
        dpP0.X = udtAccess.Width / 2 + 1
        dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Width / 2
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        Call SmallCircleMarking(dpP0)
        Call SmallRectangleMarking(dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Width / 2
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        'text
        dpP0.X = udtAccess.Width / 4
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Scalloped Clutch - Front"
        Call DrawText(dpP0, 100)

        '================================================================================================

        'lining
        gActiveCAD.SetLayer(-1, 104)
        ' The back-and-flap fold reaches the flap top at Height + Height/3, plus SeamAll. With
        ' Height 9 that is 12 + SeamAll.
        gActiveCAD.SetColor(-1, colUBack)
        'center back
        dpP0.X = 0
        dpP0.Y = udtAccess.Height + udtAccess.Height / 3 + udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = -udtSetting.SeamAll
        Call DrawCF(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        Call SetMirrorLineXData(glEHandle0)
        'text
        dpP0.X = 0.25
        dpP0.Y = udtAccess.Height / 2
        Call DrawFoldlineText(104, dpP0, -90)
        ' Locate is passed the side's top (Width/2 + 1, Height), its bottom and the negative
        ' distance −Height/3. Its result P0 is the outer end of the flap edge, and the side line
        ' is drawn from the bottom corner straight to P0.
        dpP0.X = udtAccess.Width / 2 + 1
        dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Width / 2
        dpP1.Y = 0
        Call Locate(dpP0, dpP1, -(udtAccess.Height / 3), P0)
        Call AddLineBP(dpP1, P0)
        ' A second Locate, from the bottom corner toward the top with distance Height, places a
        ' small circle. The small rectangle goes at the bottom corner, as on the front.
        Call Locate(dpP1, dpP0, udtAccess.Height, P10)
        Call SmallCircleMarking(P10)
        Call SmallRectangleMarking(dpP1)
        'fold line
        dpP0.X = 0
        ' The flap edge, from (0, Height + Height/3) on the fold to P0, is split by length.
        ' LegLength becomes 2/5 of it; P1 is LegLength/2, one fifth, from the fold; and P2 is
        ' LegLength, two fifths, back from P0. Example: an edge 10 long gives LegLength 4, P1 at 2
        ' from the fold and P2 at 4 from P0.
        dpP0.Y = udtAccess.Height + udtAccess.Height / 3
        LegLength = LINELENGTH(dpP0, P0)
        LegLength = LegLength * 2 / 5
        Call Locate(dpP0, P0, LegLength / 2, P1)
        Call Locate(P0, dpP0, LegLength, P2)
        dpP0.X = 0
        dpP0.Y = udtAccess.Height + udtAccess.Height / 3
        ' The straight fifth runs from the fold to P1. The arcs P1–P2 and P2–P0 then form the two
        ' scallops.
        Call AddLineBP(dpP0, P1)
        ' Middle point of the first scallop: x is 1.5 times P1.X, and y is fixed at 0.75 above the
        ' flap top, because Visual Basic's / divides in floating point, so 3 / 4 is 0.75. The
        ' second assignment to Y is the one that takes effect.
        dpP1.X = P1.X + P1.X / 2
        dpP1.Y = P1.Y + 1
        dpP1.Y = udtAccess.Height + udtAccess.Height / 3 + 3 / 4
        Call AddArcBP(P1, dpP1, P2)
        ' Second scallop: the middle x is 1.5 times P2.X at the same raised height, and the arc
        ' ends at P0.
        dpP1.X = P2.X + P2.X / 2
        dpP1.Y = P2.Y + 1
        dpP1.Y = udtAccess.Height + udtAccess.Height / 3 + 3 / 4
        Call AddArcBP(P2, dpP1, P0)
        'outline
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Width / 2
        dpP1.Y = 0
        ' The bottom closes the back, from the fold to (Width/2, 0).
        Call AddLineBP(dpP0, dpP1)
        'text
        dpP0.X = udtAccess.Width / 4
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Scalloped Clutch - Back and Flap"
        Call DrawText(dpP0, 104)

        '================================================================================================

        '3 Layer
        '3 Flap 105
        gActiveCAD.SetLayer(-1, 105)
        ' The flap facing covers only the flap, from y = Height up to Height + Height/3, with its
        ' fold extended SeamAll past both ends.
        gActiveCAD.SetColor(-1, colUSBack)
        'center back
        dpP0.X = 0
        dpP0.Y = udtAccess.Height + udtAccess.Height / 3 + udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = udtAccess.Height - udtSetting.SeamAll
        Call DrawCF(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        Call SetMirrorLineXData(glEHandle0)
        ' Locate is passed the fold's top, its bottom and 1, and writes its result back into dpP0.
        ' The fold text goes at that point.
        Call Locate(dpP0, dpP1, 1, dpP0)
        Call DrawFoldlineText(105, dpP0, -90)
        'outline
        dpP0.X = udtAccess.Width / 2 + 1
        dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Width / 2
        dpP1.Y = 0
        ' P0 comes from the same Locate call as on the back, so the facing's scallop end matches
        ' the back's.
        Call Locate(dpP0, dpP1, -(udtAccess.Height / 3), P0)
        dpP1.X = udtAccess.Width / 2 + 1
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP1, P0)
        Call SmallCircleMarking(dpP1)
        'fold line
        dpP0.X = 0
        dpP0.Y = udtAccess.Height + udtAccess.Height / 3
        ' The scallop split is worked out again here, leaving LegLength at two fifths of the flap
        ' edge for the tab below.
        LegLength = LINELENGTH(dpP0, P0)
        LegLength = LegLength * 2 / 5
        Call Locate(dpP0, P0, LegLength / 2, P1)
        Call Locate(P0, dpP0, LegLength, P2)
        dpP0.X = 0
        dpP0.Y = udtAccess.Height + udtAccess.Height / 3
        Call AddLineBP(dpP0, P1)
        dpP1.X = P1.X + P1.X / 2
        dpP1.Y = P1.Y + 1
        dpP1.Y = udtAccess.Height + udtAccess.Height / 3 + 3 / 4
        Call AddArcBP(P1, dpP1, P2)
        dpP1.X = P2.X + P2.X / 2
        dpP1.Y = P2.Y + 1
        dpP1.Y = udtAccess.Height + udtAccess.Height / 3 + 3 / 4
        Call AddArcBP(P2, dpP1, P0)
        'outline
        dpP0.X = udtAccess.Width / 2 + 1
        ' A straight bottom from (Width/2 + 1, Height) to the fold closes the facing at the height
        ' where the back's flap starts.
        dpP0.Y = udtAccess.Height
        dpP1.X = 0
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1)
        'text
        dpP0.X = udtAccess.Width / 4
        dpP0.Y = udtAccess.Height + 2
        gsPieceName = "Scalloped Clutch - Flap Facing"
        Call DrawText(dpP0, 105)

        '================================================================================================

        '2 tab 102
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)
        'tab
        dpP0.X = 0
        dpP0.Y = 0
        ' The tab is LegLength wide, the two-fifth length left by the facing section, with a lower
        ' edge that arcs 1 below y = 0 and a filled circle at its LocateMid point. With a flap
        ' edge 10 long the tab is 4 wide.
        dpP1.X = LegLength
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        Call LocateMid(dpP0, dpP1, P10)
        FilledCircleMarking(P10)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = LegLength / 2
        dpP1.Y = -1
        dpP2.X = LegLength
        dpP2.Y = 0
        Call AddArcBP(dpP0, dpP1, dpP2)
        'text
        dpP0.X = 1
        dpP0.Y = -0.5
        gsPieceName = "Scalloped Clutch - Tab"
        Call DrawText(dpP0, 102)

        '================================================================================================

        'bag base
        gActiveCAD.SetLayer(-1, 107)
        ' Half oval base: the fold on x = 0 spans Depth, and two arcs from (0, 0) and (0, Depth)
        ' meet at (Width/2, Depth/2). Each arc leaves the fold through a point 0.25 along the
        ' horizontal, and a small rectangle marks where they meet.
        gActiveCAD.SetColor(-1, colUCBack)
        'Centre Front
        dpP0.X = 0
        dpP0.Y = udtAccess.Depth + udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = -udtSetting.SeamAll
        Call DrawCF(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        Call SetMirrorLineXData(glEHandle0)
        'text
        dpP0.X = 0.25
        dpP0.Y = udtAccess.Depth / 2
        Call DrawFoldlineText(107, dpP0, -90)
        'half circle back
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0.25
        dpP1.Y = 0
        dpP2.X = udtAccess.Width / 2
        dpP2.Y = udtAccess.Depth / 2
        Call AddArcBP(dpP0, dpP1, dpP2)
        Call SmallRectangleMarking(dpP2)
        dpP0.X = 0
        dpP0.Y = udtAccess.Depth
        dpP1.X = 0.25
        dpP1.Y = udtAccess.Depth
        dpP2.X = udtAccess.Width / 2
        dpP2.Y = udtAccess.Depth / 2
        Call AddArcBP(dpP0, dpP1, dpP2)
        'text
        dpP0.X = 1
        dpP0.Y = udtAccess.Depth - 0.5
        gsPieceName = "Scalloped Clutch - Bag Base"
        Call DrawText(dpP0, 107)

        '================================================================================================

        'account for seams
        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(107, colUCBack, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(102, colUSFront, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(105, colUSBack, True)
        ' The front on layer 100 is not passed to SeparatePieces. The offsets are multiples of
        ' Width and Depth: 105 and 107 get (2·Width, 0), 102 gets (2·Width, 3·Depth) and 104 gets
        ' (Width, 0).
        dpP0.X = udtAccess.Width * 2
        dpP0.Y = 0
        Call SeparatePieces(105, dpP0)
        dpP0.X = udtAccess.Width * 2
        dpP0.Y = udtAccess.Depth * 3
        Call SeparatePieces(102, dpP0)
        dpP0.X = udtAccess.Width
        dpP0.Y = 0
        Call SeparatePieces(104, dpP0)
        dpP0.X = udtAccess.Width * 2
        dpP0.Y = 0
        Call SeparatePieces(107, dpP0)

    End Sub
    ''' <summary>
    ''' Draws a torpedo bag: a body rectangle Width long and Circum tall, a round end, a fixed
    ''' 12-by-4 handle and a fixed 2-by-7 loop. The round end is drawn as circles and is not passed
    ''' to AddSeams, so its seam circle is added here by hand.
    ''' </summary>
    Friend Sub TorpedoBag()

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        ' dRadius is Circum divided by π, written as Circum / 2π · 2. The end circle's second
        ' point lies dRadius/2, that is Circum / 2π, from its centre. Circum 31.4 gives a dRadius
        ' of about 10 and an offset of about 5.
        Dim dRadius As Double = udtAccess.Circum / 6.28318530717958 * 2
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Circum
        Call AddLineBP(dpP0, dpP1)
        'dart markings
        Call CircleMarking(dpP0)
        ' The circle marks at both ends of this side and the matching pair on the right side mark
        ' all four body corners.
        Call CircleMarking(dpP1)
        'center Outline
        dpP0.X = 0
        dpP0.Y = udtAccess.Circum
        dpP1.X = udtAccess.Width
        dpP1.Y = udtAccess.Circum
        Call AddLineBP(dpP0, dpP1)
        'Dart location markings
        dpP0.X = udtAccess.Width * 0.25
        ' X marks at a quarter and three quarters of Width along the top edge, and a rectangle at
        ' half of Width.
        dpP0.Y = udtAccess.Circum
        Call XMarking(dpP0)
        dpP0.X = udtAccess.Width * 0.75
        dpP0.Y = udtAccess.Circum
        Call XMarking(dpP0)
        dpP0.X = udtAccess.Width * 0.5
        dpP0.Y = udtAccess.Circum
        Call RectangleMarking(dpP0)
        'Center Outline
        dpP0.X = udtAccess.Width
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        'Dart Marking
        dpP0.X = udtAccess.Width * 0.25
        dpP0.Y = 0
        Call XMarking(dpP0)
        dpP0.X = udtAccess.Width * 0.75
        dpP0.Y = 0
        Call XMarking(dpP0)
        dpP0.X = udtAccess.Width * 0.5
        dpP0.Y = 0
        ' The bottom edge has the same X marks, but a filled rectangle at its middle where the top
        ' edge has a plain one.
        Call FilledRectangleMarking(dpP0)
        'outline
        dpP0.X = udtAccess.Width
        dpP0.Y = udtAccess.Circum
        dpP1.X = udtAccess.Width
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        'dart markings
        Call CircleMarking(dpP0)
        Call CircleMarking(dpP1)
        'Grain line
        dpP0.X = udtAccess.Width - 1
        ' The grain line runs across the body from x = Width − 1 to x = 1 at half of Circum.
        dpP0.Y = udtAccess.Circum / 2
        dpP1.X = 1
        dpP1.Y = udtAccess.Circum / 2
        DrawGrainline(dpP0, dpP1)
        'text
        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Circum / 2 - 1
        gsPieceName = "Torpedo Bag - Body"
        Call DrawText(dpP0, 100)

        '================================================================================================

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        'end circle
        dpP0.X = -dRadius
        dpP0.Y = 0
        dpP1.X = -dRadius
        dpP1.Y = dRadius / 2
        Call AddCircleBP(dpP0, dpP1)
        Call CircleMarking(dpP1)
        ' When SeamAll is positive, a second circle SeamAll larger is drawn; Last fetches it and
        ' SetColor gives just that entity colSeams. Layer 104 is left out of the AddSeams calls
        ' below.
        If udtSetting.SeamAll > 0 Then
            'Base outline circle
            dpP0.X = -dRadius
            dpP0.Y = 0
            dpP1.X = -dRadius
            dpP1.Y = dRadius / 2 + udtSetting.SeamAll
            Call AddCircleBP(dpP0, dpP1)
            gActiveCAD.Last(glEHandle0)
            gActiveCAD.SetColor(glEHandle0, colSeams)
        End If
        dpP0.X = -(dRadius + 1)
        dpP0.Y = 0
        gsPieceName = "Torpedo Bag - End"
        Call DrawText(dpP0, 104)

        '================================================================================================

        'Layer3 Carry Strap 143
        gActiveCAD.SetLayer(-1, 143)
        ' The handle is a fixed 12-by-4 rectangle. Its first edge gets SetDoNotCopyXData, and
        ' rectangle marks sit at the LocateMid points of both short ends.
        gActiveCAD.SetColor(-1, colStraps)
        'outline
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 4
        Call AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        Call SetDoNotCopyXData(glEHandle0)
        Call LocateMid(dpP0, dpP1, P10)
        Call RectangleMarking(P10)
        'outline
        dpP0.X = 0
        dpP0.Y = 4
        dpP1.X = 12
        dpP1.Y = 4
        Call AddLineBP(dpP0, dpP1)
        'outline
        dpP0.X = 12
        dpP0.Y = 4
        dpP1.X = 12
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        Call LocateMid(dpP0, dpP1, P10)
        Call RectangleMarking(P10)
        'outline
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 12
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        'Grain line
        dpP0.X = 2
        dpP0.Y = 2
        dpP1.X = 10
        dpP1.Y = 2
        DrawGrainline(dpP0, dpP1)
        'text
        dpP0.X = 2
        dpP0.Y = 3
        gsPieceName = "Torpedo Bag - Handle"
        Call DrawText(dpP0, 143)

        '================================================================================================

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)
        ' The loop is a fixed 2-by-7 rectangle. Its bottom edge gets SetDoNotCopyXData, and filled
        ' rectangles mark the LocateMid points of both short ends.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 2
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        Call SetDoNotCopyXData(glEHandle0)
        Call LocateMid(dpP0, dpP1, P10)
        Call FilledRectangleMarking(P10)
        'outline
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 7
        Call AddLineBP(dpP0, dpP1)
        'outline
        dpP0.X = 2
        dpP0.Y = 0
        dpP1.X = 2
        dpP1.Y = 7
        Call AddLineBP(dpP0, dpP1)
        'outline
        dpP0.X = 0
        dpP0.Y = 7
        dpP1.X = 2
        dpP1.Y = 7
        Call AddLineBP(dpP0, dpP1)
        Call LocateMid(dpP0, dpP1, P10)
        Call FilledRectangleMarking(P10)
        'Grain line
        dpP0.X = 1
        dpP0.Y = 1
        dpP1.X = 1
        dpP1.Y = 6
        DrawGrainline(dpP0, dpP1)
        'text
        dpP0.X = 0.5
        dpP0.Y = 1
        gsPieceName = "Torpedo Bag - Loop"
        Call DrawText(dpP0, 105)

        '================================================================================================

        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, False)
        ' These AddSeams calls pass False, where most styles pass True. Only the handle and the
        ' loop get offsets, (0, −6) and (Width + 3, 0).
        If udtSetting.SeamAll > 0 Then Call AddSeams(105, colUSBack, False)
        If udtSetting.SeamAll > 0 Then Call AddSeams(143, colStraps, False)
        dpP0.X = 0
        dpP0.Y = -6
        Call SeparatePieces(143, dpP0)
        dpP0.X = udtAccess.Width + 3
        dpP0.Y = 0
        Call SeparatePieces(105, dpP0)

    End Sub
    ''' <summary>
    ''' Draws a ruffle bag: front and back as halves folded on their right edge x = Width/2, a half
    ''' oval base, a band, a handle, and a ruffle strip 1.5 times the band's length. The front's top
    ''' steps up 1 near x = Width/4 and flares out to x = −2. The back's side only slopes out to x =
    ''' −1 at the bottom.
    ''' </summary>
    Friend Sub RuffleBag()

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        'edge of fold on center front
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Width / 2
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        'fold line
        dpP0.X = udtAccess.Width / 2
        ' The fold here is vertical at x = Width/2, so the half lies to its left. The fold line
        ' reaches SeamAll past the top and bottom.
        dpP0.Y = udtAccess.Height + udtSetting.SeamAll
        dpP1.X = udtAccess.Width / 2
        dpP1.Y = 0 - udtSetting.SeamAll
        Call DrawCF(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        Call SetMirrorLineXData(glEHandle0)
        'bottom of fold
        dpP1.X = udtAccess.Width / 2
        dpP1.Y = 0
        Call SmallCircleMarking(dpP1)
        'text
        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Height / 2
        ' dAngle 90 turns the fold text for this vertical fold on the right.
        dAngle = 90
        Call DrawFoldlineText(100, dpP0, dAngle)
        'side
        dpP0.X = udtAccess.Width / 2
        ' With Width 12 and Height 9: the top runs from (6, 9) to (3, 9), the ruffle step rises to
        ' (2, 10), that point joins (−2, 9), and the side drops from (−2, 9) to (0, 0).
        dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Width / 2 - udtAccess.Width / 4
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1) 'top
        dpP0.X = udtAccess.Width / 2 - udtAccess.Width / 4
        dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Width / 2 - udtAccess.Width / 4 - 1
        dpP1.Y = udtAccess.Height + 1
        Call AddLineBP(dpP0, dpP1) 'start of ruffle
        ' A rectangle marks where the ruffle step starts and a circle marks its top.
        Call RectangleMarking(dpP0)
        Call CircleMarking(dpP1)
        dpP0.X = -2
        dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Width / 2 - udtAccess.Width / 4 - 1
        dpP1.Y = udtAccess.Height + 1
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = -2
        dpP0.Y = udtAccess.Height
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        'notch
        Call LocateMid(dpP0, dpP1, P10)
        ' The point LocateMid returns for the side's ends feeds LeftNotch. The back notches its
        ' side the same way.
        Call LeftNotch(P10)
        dpP0.X = udtAccess.Width / 4
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Ruffle Bag - Front"
        Call DrawText(dpP0, 100)

        '================================================================================================

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        'fold line
        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Height + udtSetting.SeamAll
        dpP1.X = udtAccess.Width / 2
        dpP1.Y = 0 - udtSetting.SeamAll
        Call DrawCF(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        Call SetMirrorLineXData(glEHandle0)
        ' Last after CircleMarking picks up the newest entity for SetDoNotCopyXData, so the tag
        ' goes on the entity that call added, not on the fold line tagged just above.
        Call CircleMarking(dpP0)
        gActiveCAD.Last(glEHandle0)
        Call SetDoNotCopyXData(glEHandle0)
        'bottom of fold
        dpP1.X = udtAccess.Width / 2
        dpP1.Y = 0
        Call SmallCircleMarking(dpP1)
        'text
        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Height / 2
        dAngle = 90
        Call DrawFoldlineText(104, dpP0, dAngle)
        'edge of bag
        'side
        dpP0.X = udtAccess.Width / 2
        ' The back is a plain quadrilateral: the top runs from the fold to x = 0, the side slopes
        ' out to x = −1 at the bottom, and the bottom returns to the fold.
        dpP0.Y = udtAccess.Height
        dpP1.X = 0
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1) 'top
        dpP0.X = 0
        dpP0.Y = udtAccess.Height
        dpP1.X = -1
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        'notch
        Call LocateMid(dpP0, dpP1, P10)
        Call LeftNotch(P10)
        dpP0.X = -1
        dpP0.Y = 0
        dpP1.X = udtAccess.Width / 2
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        'text
        dpP0.X = udtAccess.Width / 4
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Ruffle Bag - Back"
        Call DrawText(dpP0, 104)

        '================================================================================================

        gActiveCAD.SetLayer(-1, 107)
        ' Half base folded on x = 0. Arcs from (0, 0) and (0, Depth) leave the fold through a
        ' point 0.25 along and meet at (Width/2, Depth/2), with small circles at both ends of the
        ' fold.
        gActiveCAD.SetColor(-1, colUCBack)
        'fold line of base
        dpP0.X = 0
        dpP0.Y = udtAccess.Depth + udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = -udtSetting.SeamAll
        Call DrawCF(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        Call SetMirrorLineXData(glEHandle0)
        'edge
        dpP1.X = 0
        dpP1.Y = 0
        Call SmallCircleMarking(dpP1)
        ' Last after the small circle at (0, 0) picks up that marking for SetDoNotCopyXData.
        gActiveCAD.Last(glEHandle0)
        Call SetDoNotCopyXData(glEHandle0)
        'fold line point
        dpP1.X = 0
        dpP1.Y = udtAccess.Depth
        Call SmallCircleMarking(dpP1)
        'text
        dpP0.X = 1 / 4
        ' The fold text goes at the fixed point (0.25, 0.5), not scaled to Depth.
        dpP0.Y = 1 / 2
        dAngle = 90
        Call DrawFoldlineText(107, dpP0, dAngle)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 1 / 4
        dpP1.Y = 0
        dpP2.X = udtAccess.Width / 2
        dpP2.Y = udtAccess.Depth / 2
        Call AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = 0
        dpP0.Y = udtAccess.Depth
        dpP1.X = 1 / 4
        dpP1.Y = udtAccess.Depth
        dpP2.X = udtAccess.Width / 2
        dpP2.Y = udtAccess.Depth / 2
        Call AddArcBP(dpP0, dpP1, dpP2)
        'text
        dpP0.X = 1
        dpP0.Y = udtAccess.Depth / 2
        gsPieceName = "Ruffle Bag - Base"
        Call DrawText(dpP0, 107)

        '================================================================================================

        gActiveCAD.SetLayer(-1, 143)
        gActiveCAD.SetColor(-1, colStraps)
        'band
        'outline 1
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 2
        Call AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        Call SetDoNotCopyXData(glEHandle0)
        'outline 2
        dpP0.X = 0
        dpP0.Y = 2
        dpP1.X = udtAccess.Width + udtAccess.Width / 2 + 4
        dpP1.Y = 2
        Call AddLineBP(dpP0, dpP1)
        Call CircleMarking(dpP0)
        Call CircleMarking(dpP1)
        Call LocateMid(dpP0, dpP1, P10)
        Call CircleMarking(P10)
        'outline 3
        dpP0.X = udtAccess.Width + udtAccess.Width / 2 + 4
        dpP0.Y = 2
        dpP1.X = udtAccess.Width + udtAccess.Width / 2 + 4
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        Call LocateMid(dpP0, dpP1, P10)
        Call XMarking(P10)
        'outline 4
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Width + udtAccess.Width / 2 + 4
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        'Grain line
        dpP0.X = 2
        dpP0.Y = 1
        dpP1.X = udtAccess.Width + udtAccess.Width / 2
        dpP1.Y = 1
        DrawGrainline(dpP0, dpP1)
        'text
        dpP0.X = 2
        dpP0.Y = 0.25
        gsPieceName = "Ruffle Bag - Band"
        Call DrawText(dpP0, 143)

        '================================================================================================

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)
        'handle
        'outline 1
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 1.5
        Call AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        Call SetDoNotCopyXData(glEHandle0)
        'outline 2
        dpP0.X = 0
        dpP0.Y = 1.5
        dpP1.X = udtAccess.StrapLength
        dpP1.Y = 1.5
        Call AddLineBP(dpP0, dpP1)
        'outline 3
        dpP0.X = udtAccess.StrapLength
        dpP0.Y = 1.5
        dpP1.X = udtAccess.StrapLength
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        'outline 4
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.StrapLength
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        'Grain line
        dpP0.X = 2
        dpP0.Y = 1
        dpP1.X = udtAccess.StrapLength - 2
        dpP1.Y = 1
        DrawGrainline(dpP0, dpP1)
        'text
        dpP0.X = 2
        dpP0.Y = 0.25
        gsPieceName = "Ruffle Bag - Handle"
        Call DrawText(dpP0, 105)

        '================================================================================================

        gActiveCAD.SetLayer(-1, 106)
        ' The ruffle is 1.5 times the band length and 1.5 high, so Width 12 gives 22 × 1.5 = 33.
        ' Its left end is a DrawCF fold line rather than an outline edge.
        gActiveCAD.SetColor(-1, colUSSBack)
        'ruffle
        'fold line of ruffle
        dpP0.X = 0
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = 1.5 + udtSetting.SeamAll
        Call DrawCF(dpP0, dpP1)
        'Outline 1
        dpP0.X = 0
        dpP0.Y = 1.5
        dpP1.X = (udtAccess.Width + udtAccess.Width / 2 + 4) * 1.5
        dpP1.Y = 1.5
        Call AddLineBP(dpP0, dpP1)
        ' Last after the top edge tags that edge with SetDoNotCopyXData.
        gActiveCAD.Last(glEHandle0)
        Call SetDoNotCopyXData(glEHandle0)
        'outline 2
        dpP0.X = (udtAccess.Width + udtAccess.Width / 2 + 4) * 1.5
        dpP0.Y = 1.5
        dpP1.X = (udtAccess.Width + udtAccess.Width / 2 + 4) * 1.5
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        'outline 4
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = (udtAccess.Width + udtAccess.Width / 2 + 4) * 1.5
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        'Grain line
        dpP0.X = 2
        dpP0.Y = 1
        dpP1.X = (udtAccess.Width + udtAccess.Width / 2 + 4) * 1.5 - 2
        dpP1.Y = 1
        DrawGrainline(dpP0, dpP1)
        'text
        dpP0.X = 2
        dpP0.Y = 0.25
        gsPieceName = "Ruffle Bag - Ruffle"
        Call DrawText(dpP0, 106)

        '================================================================================================

        If udtSetting.SeamAll > 0 Then Call AddSeams(105, colUSBack, False)
        ' The handle, ruffle and band pass False to AddSeams, while the front, back and base pass
        ' True. Five layers then get offsets, and the front on layer 100 keeps its place.
        If udtSetting.SeamAll > 0 Then Call AddSeams(106, colUSSBack, False)
        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(143, colStraps, False)
        If udtSetting.SeamAll > 0 Then Call AddSeams(107, colUCBack, True)
        dpP0.X = 0
        dpP0.Y = -5
        Call SeparatePieces(107, dpP0)
        dpP0.X = udtAccess.Width
        dpP0.Y = -4
        Call SeparatePieces(143, dpP0)
        dpP0.X = udtAccess.Width
        dpP0.Y = 0
        Call SeparatePieces(104, dpP0)
        dpP0.X = udtAccess.Width
        dpP0.Y = -8
        Call SeparatePieces(105, dpP0)
        dpP0.X = 0
        dpP0.Y = -11
        Call SeparatePieces(106, dpP0)

    End Sub
    ''' <summary>
    ''' Draws a ruched reticule from a whole-number circumference: a band and a ruching strip
    ''' RuchedLength wide, a drawstring casing and a lining half each nValue/2 wide, and a round
    ''' bottom. nValue comes from ConvertToEven applied to the rounded Circum, and every width in
    ''' this Sub is derived from nValue rather than from Circum.
    ''' </summary>
    Friend Sub RuchedReticule()

        Dim dRadius As Double
        Dim nValue As Integer
        ' CInt rounds Circum to the nearest integer, with halves going to the even neighbour, and
        ' throws OverflowException outside the Integer range. ConvertToEven fills nValue from that
        ' value. If nValue comes back as 24, dRadius is 24/π, about 7.64, the bottom circle's
        ' offset is about 3.82, and RuchedLength is 3.
        Call ConvertToEven(CInt(udtAccess.Circum), nValue)
        dRadius = nValue / 6.28318530717958 * 2
        ' RuchedLength, an eighth of nValue, is the width of both the band and the ruching strip.
        Dim RuchedLength As Double = nValue / 8
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        'side
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1)
        ' The band's left side gets SetNumCopiesXData 3, as does the ruching strip's.
        gActiveCAD.Last(glEHandle0)
        Call SetNumCopiesXData(glEHandle0, 3)
        Call LocateMid(dpP0, dpP1, P10)
        ' Filled rectangles mark the LocateMid points of both vertical sides on the band and on
        ' the strip.
        Call FilledRectangleMarking(P10)
        'top and bottom edges
        dpP0.X = 0
        dpP0.Y = udtAccess.Height
        dpP1.X = RuchedLength
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = RuchedLength
        dpP0.Y = 0
        dpP1.X = RuchedLength
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1)
        Call LocateMid(dpP0, dpP1, P10)
        Call FilledRectangleMarking(P10)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = RuchedLength
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        'Grain line
        dpP0.X = 1
        dpP0.Y = udtAccess.Height - 1 / 2
        dpP1.X = 1
        dpP1.Y = 1 / 2
        DrawGrainline(dpP0, dpP1)
        'text
        dpP0.X = 1 / 4
        dpP0.Y = udtAccess.Height / 4
        gsPieceName = "Ruched Reticule - Band"
        Call DrawText(dpP0, 100)

        '================================================================================================

        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)
        'side
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        ' The ruching strip is three times the band's height, with the same width RuchedLength.
        dpP1.Y = udtAccess.Height * 3
        Call AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        Call SetNumCopiesXData(glEHandle0, 3)
        Call LocateMid(dpP0, dpP1, P10)
        Call FilledRectangleMarking(P10)
        'top and bottom edges
        dpP0.X = 0
        dpP0.Y = udtAccess.Height * 3
        dpP1.X = RuchedLength
        dpP1.Y = udtAccess.Height * 3
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = RuchedLength
        dpP0.Y = 0
        dpP1.X = RuchedLength
        dpP1.Y = udtAccess.Height * 3
        Call AddLineBP(dpP0, dpP1)
        Call LocateMid(dpP0, dpP1, P10)
        Call FilledRectangleMarking(P10)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = RuchedLength
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        'Grain line
        dpP0.X = 1
        dpP0.Y = udtAccess.Height * 3 - 1 / 2
        dpP1.X = 1
        dpP1.Y = 1 / 2
        DrawGrainline(dpP0, dpP1)
        'text
        dpP0.X = 1 / 4
        dpP0.Y = udtAccess.Height
        gsPieceName = "Ruched Reticule - Ruching Strip"
        Call DrawText(dpP0, 102)

        '================================================================================================

        gActiveCAD.SetLayer(-1, 107)
        ' The casing is nValue/2 wide and 2 high. Small rectangles mark the top of both ends,
        ' small circles mark points 0.5 up each end, and DrawMarkings joins the two circles across
        ' the piece.
        gActiveCAD.SetColor(-1, colUCBack)
        'left side
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 2
        Call AddLineBP(dpP0, dpP1)
        Call SmallRectangleMarking(dpP1)
        dpP0.X = 0
        dpP0.Y = 1 / 2
        Call SmallCircleMarking(dpP0)
        'right side
        dpP0.X = 0
        dpP0.Y = 2
        dpP1.X = nValue / 2
        dpP1.Y = 2
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = nValue / 2
        dpP0.Y = 0
        dpP1.X = nValue / 2
        dpP1.Y = 2
        Call AddLineBP(dpP0, dpP1)
        Call SmallRectangleMarking(dpP1)
        dpP0.X = nValue / 2
        dpP0.Y = 1 / 2
        Call SmallCircleMarking(dpP0)
        dpP1.X = 0
        dpP1.Y = 1 / 2
        Call DrawMarkings(dpP0, dpP1)
        'fold line 3
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = nValue / 2
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        'Grain line
        dpP0.X = nValue / 4
        dpP0.Y = 2 - 1 / 8
        dpP1.X = nValue / 4
        dpP1.Y = 0 + 1 / 8
        DrawGrainline(dpP0, dpP1)
        'text
        dpP0.X = nValue / 4 + 1 / 4
        dpP0.Y = 3 / 4
        gsPieceName = "Ruched Reticule Drawstring Casing"
        Call DrawText(dpP0, 107)

        '================================================================================================

        gActiveCAD.SetLayer(-1, 101)
        ' The lining half is nValue/2 wide and Height tall, folded on its right edge x = nValue/2,
        ' so the whole lining spans nValue.
        gActiveCAD.SetColor(-1, colUCFront)
        'outline
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1) 'left
        Call LocateMid(dpP0, dpP1, P10)
        Call LeftNotch(P10)
        'outline
        dpP0.X = 0
        dpP0.Y = udtAccess.Height
        dpP1.X = nValue / 2
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1) 'top
        'outline
        dpP0.X = nValue / 2
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = nValue / 2
        dpP1.Y = udtAccess.Height + udtSetting.SeamAll
        Call DrawCF(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        Call SetMirrorLineXData(glEHandle0)
        dpP0.X = nValue / 2
        dpP0.Y = udtAccess.Height / 2
        Call DrawFoldlineText(101, dpP0, 90)
        'outline
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = nValue / 2
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1) 'bottom
        'text
        dpP0.X = nValue / 2 / 2 + 1 / 4
        dpP0.Y = udtAccess.Height / 4
        gsPieceName = "Ruched Reticule Lining"
        Call DrawText(dpP0, 101)

        '================================================================================================

        gActiveCAD.SetLayer(-1, 104)
        ' The bottom circle is centred at (−dRadius, 0), passes through a point dRadius/2 above,
        ' and is tagged with SetDoNotCopyXData. As in the torpedo bag, its seam circle is drawn
        ' here by hand, and layer 104 is not passed to AddSeams.
        gActiveCAD.SetColor(-1, colUBack)
        'Base outline circle
        dpP0.X = -dRadius
        dpP0.Y = 0
        dpP1.X = -dRadius
        dpP1.Y = dRadius / 2
        Call AddCircleBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        Call SetDoNotCopyXData(glEHandle0)
        If udtSetting.SeamAll > 0 Then
            'Base outline circle
            dpP0.X = -dRadius
            dpP0.Y = 0
            dpP1.X = -dRadius
            dpP1.Y = dRadius / 2 + udtSetting.SeamAll
            Call AddCircleBP(dpP0, dpP1)
            gActiveCAD.Last(glEHandle0)
            gActiveCAD.SetColor(glEHandle0, colSeams)
        End If
        dpP0.X = -(dRadius + 1)
        dpP0.Y = 0
        gsPieceName = "Ruched Reticule - Bottom"
        Call DrawText(dpP0, 104)

        '================================================================================================

        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(102, colUSFront, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(101, colUCFront, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(107, colUCBack, True)
        ' The offsets are fixed numbers, except the casing's y of Height + 3. The band and the
        ' bottom are not passed to SeparatePieces.
        dpP0.X = 8
        dpP0.Y = 0
        Call SeparatePieces(101, dpP0)
        dpP0.X = 8
        dpP0.Y = udtAccess.Height + 3
        Call SeparatePieces(107, dpP0)
        dpP0.X = 4
        dpP0.Y = 0
        Call SeparatePieces(102, dpP0)

    End Sub
    ''' <summary>
    ''' Draws a banded reticule from nValue = Circum/4: a panel and its lining, each Height/2 tall,
    ''' widening 1 on each side at y = 0 and ending in a point nValue below, plus a drawstring
    ''' casing and a band each 2·nValue long. nValue is a Double here, so Circum is not rounded.
    ''' </summary>
    Friend Sub BandedReticule()

        Dim nValue As Double = udtAccess.Circum / 4
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        'left side
        dpP0.X = -1
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Height / 2
        Call AddLineBP(dpP0, dpP1)
        ' The left side gets SetNumCopiesXData 3, in the panel and in the lining.
        gActiveCAD.Last(glEHandle0)
        Call SetNumCopiesXData(glEHandle0, 3)
        'right side
        dpP0.X = 0
        dpP0.Y = udtAccess.Height / 2
        dpP1.X = nValue
        dpP1.Y = udtAccess.Height / 2
        Call AddLineBP(dpP0, dpP1)
        Call LocateMid(dpP0, dpP1, P10)
        Call SmallCircleMarking(P10)
        dpP0.X = nValue + 1
        dpP0.Y = 0
        dpP1.X = nValue
        dpP1.Y = udtAccess.Height / 2
        Call AddLineBP(dpP0, dpP1)
        'bottom
        dpP0.X = -1
        dpP0.Y = 0
        dpP1.X = nValue / 2
        dpP1.Y = -nValue
        Call AddLineBP(dpP0, dpP1)
        'bottom
        dpP0.X = nValue / 2
        dpP0.Y = -nValue
        dpP1.X = nValue + 1
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        'grain line
        dpP0.X = nValue / 2
        dpP0.Y = udtAccess.Height / 2 - 1 / 2
        dpP1.X = nValue / 2
        dpP1.Y = 1 / 2
        DrawGrainline(dpP0, dpP1)
        'text
        dpP0.X = nValue / 2 + 1 / 4
        dpP0.Y = udtAccess.Height / 4
        gsPieceName = "Banded Reticule Lower Section"
        Call DrawText(dpP0, 100)

        '================================================================================================

        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)
        'left side
        dpP0.X = -1
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Height / 2
        Call AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        Call SetNumCopiesXData(glEHandle0, 3)
        'right side
        dpP0.X = 0
        dpP0.Y = udtAccess.Height / 2
        dpP1.X = nValue
        dpP1.Y = udtAccess.Height / 2
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = nValue + 1
        dpP0.Y = 0
        dpP1.X = nValue
        dpP1.Y = udtAccess.Height / 2
        Call AddLineBP(dpP0, dpP1)
        'bottom
        dpP0.X = -1
        dpP0.Y = 0
        dpP1.X = nValue / 2
        dpP1.Y = -nValue
        Call AddLineBP(dpP0, dpP1)
        'bottom
        dpP0.X = nValue / 2
        dpP0.Y = -nValue
        dpP1.X = nValue + 1
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        'grain
        dpP0.X = nValue / 2
        dpP0.Y = udtAccess.Height / 2 - 1 / 2
        dpP1.X = nValue / 2
        dpP1.Y = 1 / 2
        DrawGrainline(dpP0, dpP1)
        'text
        dpP0.X = nValue / 2 + 1 / 4
        dpP0.Y = udtAccess.Height / 4
        gsPieceName = "Banded Reticule Lining"
        Call DrawText(dpP0, 101)

        '================================================================================================

        gActiveCAD.SetLayer(-1, 107)
        gActiveCAD.SetColor(-1, colUCBack)
        'left side
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Height / 2
        Call AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        Call SetNumCopiesXData(glEHandle0, 3)
        Call LocateMid(dpP0, dpP1, P10)
        Call LeftNotch(P10)
        'right side
        dpP0.X = 0
        dpP0.Y = udtAccess.Height / 2
        dpP1.X = nValue * 2
        dpP1.Y = udtAccess.Height / 2
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = nValue * 2
        dpP0.Y = 0
        dpP1.X = nValue * 2
        dpP1.Y = udtAccess.Height / 2
        Call AddLineBP(dpP0, dpP1)
        Call LocateMid(dpP0, dpP1, P10)
        Call RightNotch(P10)
        'casing markings
        dpP0.X = 0
        dpP0.Y = udtAccess.Height / 2 - 1 / 2
        dpP1.X = nValue * 2
        dpP1.Y = udtAccess.Height / 2 - 1 / 2
        Call SmallCircleMarking(dpP0)
        Call SmallCircleMarking(dpP1)
        Call DrawMarkings(dpP0, dpP1)
        'casing markings
        dpP0.X = 0
        dpP0.Y = udtAccess.Height / 2 - 1
        dpP1.X = nValue * 2
        dpP1.Y = udtAccess.Height / 2 - 1
        Call SmallCircleMarking(dpP0)
        Call SmallCircleMarking(dpP1)
        Call DrawMarkings(dpP0, dpP1)
        'fold line
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = nValue * 2
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        Call LocateMid(dpP0, dpP1, P10)
        Call SmallCircleMarking(P10)
        'grain line
        dpP0.X = nValue * 2 / 4
        dpP0.Y = 1.875
        dpP1.X = nValue * 2 / 4
        dpP1.Y = 0 + 1 / 8
        DrawGrainline(dpP0, dpP1)
        'text
        dpP0.X = nValue * 2 / 4 + 1 / 4
        dpP0.Y = 3 / 4
        gsPieceName = "Banded Reticule Drawstring Casing"
        Call DrawText(dpP0, 107)

        '================================================================================================

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)
        'left
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 2
        Call AddLineBP(dpP0, dpP1)
        'top
        dpP0.X = 0
        dpP0.Y = 2
        dpP1.X = nValue * 2
        dpP1.Y = 2
        Call AddLineBP(dpP0, dpP1)
        'right
        dpP0.X = nValue * 2
        dpP0.Y = 0
        dpP1.X = nValue * 2
        dpP1.Y = 2
        Call AddLineBP(dpP0, dpP1)
        'bottom
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = nValue * 2
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        'grain line
        dpP0.X = nValue * 2 / 4
        dpP0.Y = 1.875
        dpP1.X = nValue * 2 / 4
        dpP1.Y = 0 + 1 / 8
        DrawGrainline(dpP0, dpP1)
        'text
        dpP0.X = nValue * 2 / 4 + 1 / 4
        dpP0.Y = 3 / 4
        gsPieceName = "Banded Reticule Band"
        Call DrawText(dpP0, 105)

        '================================================================================================

        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(101, colUCFront, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(107, colUCBack, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(105, colUSBack, True)
        ' The lining goes beside the panel at x = nValue + 5. The band and the casing stack above
        ' it at Height/2 + 2 and Height/2 + 6.
        dpP0.X = nValue + 5
        dpP0.Y = 0
        Call SeparatePieces(101, dpP0)
        dpP0.X = 0
        dpP0.Y = udtAccess.Height / 2 + 2
        Call SeparatePieces(105, dpP0)
        dpP0.X = 0
        dpP0.Y = udtAccess.Height / 2 + 6
        Call SeparatePieces(107, dpP0)

    End Sub
    ''' <summary>
    ''' Draws one clam shell piece: a top arc between (0, 0.9·Height) and (Width, 0.9·Height) that
    ''' peaks at Height; sides that slope out 1 unit to mid-height and curve to bottom corners at
    ''' −Width/8 and Width + Width/8; a shallow bottom arc; and a dart at each bottom corner. It is
    ''' the only style in the module that ends after AddSeams without calling SeparatePieces.
    ''' </summary>
    Friend Sub ClamShellPurse()

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        dpP0.X = 0
        dpP0.Y = udtAccess.Height * 0.9
        dpP1.X = udtAccess.Width / 2
        dpP1.Y = udtAccess.Height
        dpP2.X = udtAccess.Width
        dpP2.Y = udtAccess.Height * 0.9
        Call AddArcBP(dpP0, dpP1, dpP2)
        Call SmallCircleMarking(dpP0)
        Call SmallCircleMarking(dpP2)
        'outline
        dpP0.X = 0
        dpP0.Y = udtAccess.Height * 0.9
        dpP1.X = -1
        dpP1.Y = udtAccess.Height * 0.5
        Call AddLineBP(dpP0, dpP1)
        'outline
        dpP0.X = -1
        dpP0.Y = udtAccess.Height * 0.5
        dpP1.X = -(udtAccess.Width * 0.2)
        dpP1.Y = 0.25
        dpP2.X = -(udtAccess.Width * 0.125)
        dpP2.Y = 0
        Call AddArcBP(dpP0, dpP1, dpP2)
        'outline
        dpP0.X = udtAccess.Width
        dpP0.Y = udtAccess.Height * 0.9
        dpP1.X = udtAccess.Width + 1
        dpP1.Y = udtAccess.Height * 0.5
        Call AddLineBP(dpP0, dpP1)
        'outline
        dpP0.X = udtAccess.Width + 1
        dpP0.Y = udtAccess.Height * 0.5
        dpP1.X = udtAccess.Width + udtAccess.Width * 0.2
        dpP1.Y = 0.25
        dpP2.X = udtAccess.Width + udtAccess.Width * 0.125
        dpP2.Y = 0
        Call AddArcBP(dpP0, dpP1, dpP2)
        'outline
        dpP0.X = -(udtAccess.Width * 0.125)
        dpP0.Y = 0
        dpP1.X = udtAccess.Width / 2
        dpP1.Y = -0.25
        dpP2.X = udtAccess.Width + udtAccess.Width * 0.125
        dpP2.Y = 0
        Call AddArcBP(dpP0, dpP1, dpP2)
        'darts
        P0.X = dpP0.X
        P0.Y = dpP0.Y
        Call LocatePtArc(dpP0, dpP1, dpP2, udtAccess.Width * 0.125, P1)
        Call LocateMid(P0, P1, P2)
        Call LinePt(P2, P0, udtAccess.Width * 0.125, -gdRAngle, P3)
        Call Locate(P2, P3, 1, P3)
        Call DrawDartLeg(P0, P3)
        Call DrawDartLeg(P1, P3)
        ' The right dart repeats these steps from the bottom-right corner into P4 to P7.
        ' LocatePtArc gets the arc points in reverse order and LinePt gets +gdRAngle, the opposite
        ' sign, so the dart mirrors the left one.
        P4.X = dpP2.X
        P4.Y = dpP2.Y
        Call LocatePtArc(dpP2, dpP1, dpP0, udtAccess.Width * 0.125, P5)
        Call LocateMid(P4, P5, P6)
        Call LinePt(P6, P4, udtAccess.Width * 0.125, gdRAngle, P7)
        Call Locate(P6, P7, 1, P7)
        Call DrawDartLeg(P4, P7)
        Call DrawDartLeg(P5, P7)
        'grain
        dpP0.X = udtAccess.Width / 2
        dpP0.Y = 1
        dpP1.X = udtAccess.Width / 2
        dpP1.Y = udtAccess.Height - 1
        DrawGrainline(dpP0, dpP1)
        'text
        dpP0.X = udtAccess.Width / 4
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Clam Shell Purse"
        Call DrawText(dpP0, 100)
        ' AddSeams runs for the single layer when SeamAll is positive.
        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)

    End Sub
    ''' <summary>
    ''' Draws a gathered clutch: a body Width wide at the bottom and 2 wider on each side at the
    ''' top, under a top arc rising 0.5; a Width-by-Depth bottom; a top band 0.75·Width by 1.5; and
    ''' a side panel Depth wide at the bottom that narrows to its middle third at Height. All
    ''' AddSeams calls here pass False.
    ''' </summary>
    Friend Sub GatheredClutch()

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -2
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1)
        Call LocateMid(dpP0, dpP1, P10)
        Call LeftNotch(P10)
        dpP0.X = -2
        dpP0.Y = udtAccess.Height
        ' The top arc runs from (−2, Height) through ((Width + 2)/2, Height + 0.5) to (Width + 2,
        ' Height). LocateMidArc of the same three points places the circle mark.
        dpP1.X = (udtAccess.Width + 2) / 2
        dpP1.Y = udtAccess.Height + 1 / 2
        dpP2.X = udtAccess.Width + 2
        dpP2.Y = udtAccess.Height
        Call AddArcBP(dpP0, dpP1, dpP2)
        Call SmallCircleMarking(dpP0)
        Call SmallCircleMarking(dpP2)
        'notch
        Call LocateMidArc(dpP0, dpP1, dpP2, P10)
        Call CircleMarking(P10)
        dpP0.X = udtAccess.Width
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        ' A filled rectangle marks the LocateMid point of the body's bottom edge. The bottom piece
        ' carries filled rectangles at the same place on its long edges.
        Call LocateMid(dpP0, dpP1, P10)
        Call FilledRectangleMarking(P10)
        'outline
        dpP0.X = udtAccess.Width + 2
        dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Width
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        Call LocateMid(dpP0, dpP1, P10)
        Call RightNotch(P10)
        'center grain
        dpP0.X = udtAccess.Width - 1
        dpP0.Y = udtAccess.Height / 2
        dpP1.X = 1
        dpP1.Y = udtAccess.Height / 2
        Call DrawGrainline(dpP0, dpP1)
        'text
        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Height / 2 - 1
        gsPieceName = "Gathered Clutch - Body"
        Call DrawText(dpP0, 100)

        '================================================================================================

        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)
        ' The bottom piece is Width by Depth. Rectangle marks go at the LocateMid points of its
        ' short sides and filled rectangles at those of its long sides, and its left side is
        ' tagged with SetDoNotCopyXData.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Depth
        Call AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        Call SetDoNotCopyXData(glEHandle0)
        Call LocateMid(dpP0, dpP1, P10)
        Call RectangleMarking(P10)
        dpP0.X = 0
        dpP0.Y = udtAccess.Depth
        dpP1.X = udtAccess.Width
        dpP1.Y = udtAccess.Depth
        Call AddLineBP(dpP0, dpP1)
        Call LocateMid(dpP0, dpP1, P10)
        Call FilledRectangleMarking(P10)
        dpP0.X = udtAccess.Width
        dpP0.Y = udtAccess.Depth
        dpP1.X = udtAccess.Width
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        Call LocateMid(dpP0, dpP1, P10)
        Call RectangleMarking(P10)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Width
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        Call LocateMid(dpP0, dpP1, P10)
        Call FilledRectangleMarking(P10)
        'Grain line
        dpP0.X = 1
        dpP0.Y = udtAccess.Depth / 2
        dpP1.X = udtAccess.Width - 1
        dpP1.Y = udtAccess.Depth / 2
        Call DrawGrainline(dpP0, dpP1)
        'text
        dpP0.X = udtAccess.Width / 3
        dpP0.Y = udtAccess.Depth / 4
        gsPieceName = "Gathered Clutch - Bottom"
        Call DrawText(dpP0, 101)

        '================================================================================================

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        'Top band fold line
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 1.5
        Call AddLineBP(dpP0, dpP1)
        ' The top band's left end gets SetNumCopiesXData 3.
        gActiveCAD.Last(glEHandle0)
        Call SetNumCopiesXData(glEHandle0, 3)
        'outline
        dpP0.X = 0
        dpP0.Y = 1.5
        dpP1.X = udtAccess.Width * 0.75
        dpP1.Y = 1.5
        Call AddLineBP(dpP0, dpP1)
        'outline
        dpP0.X = udtAccess.Width * 0.75
        dpP0.Y = 1.5
        dpP1.X = udtAccess.Width * 0.75
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        'outline
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Width * 0.75
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        'markings
        Call SmallCircleMarking(dpP0)
        Call SmallCircleMarking(dpP1)
        Call LocateMid(dpP0, dpP1, P10)
        Call CircleMarking(P10)
        'grain line
        dpP0.X = 1
        dpP0.Y = 0.75
        dpP1.X = udtAccess.Width * 0.75 - 1
        dpP1.Y = 0.75
        DrawGrainline(dpP0, dpP1)
        'text
        dpP0.X = udtAccess.Width / 3
        dpP0.Y = 1 / 4
        gsPieceName = "Gathered Clutch - Top Band"
        Call DrawText(dpP0, 104)

        '================================================================================================

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)
        ' Side panel: the bottom runs from (0, 0) to (Depth, 0), the sides rise to (0.33·Depth,
        ' Height) and (0.67·Depth, Height), and the top joins those two points. With Depth 3 the
        ' top runs from x = 0.99 to 2.01.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Depth * 0.33
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1)
        'notch
        Call LocateMid(dpP0, dpP1, P10)
        Call LeftNotch(P10)
        'outline
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Depth
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        Call LocateMid(dpP0, dpP1, P10)
        Call RectangleMarking(P10)
        'outline
        dpP0.X = udtAccess.Depth * 0.67
        dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Depth
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        Call LocateMid(dpP0, dpP1, P10)
        Call RightNotch(P10)
        'outline
        dpP0.X = udtAccess.Depth * 0.33
        dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Depth * 0.67
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1)
        Call SmallCircleMarking(dpP0)
        Call SmallCircleMarking(dpP1)
        'grain line
        dpP0.X = udtAccess.Depth * 0.5
        dpP0.Y = 1 / 2
        dpP1.X = udtAccess.Depth * 0.5
        dpP1.Y = udtAccess.Height - 1 / 2
        DrawGrainline(dpP0, dpP1)
        'text
        dpP0.X = 1 / 2
        dpP0.Y = 1
        gsPieceName = "Gathered Clutch - Side"
        Call DrawText(dpP0, 105)

        '================================================================================================

        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, False)
        If udtSetting.SeamAll > 0 Then Call AddSeams(105, colUSBack, False)
        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, False)
        If udtSetting.SeamAll > 0 Then Call AddSeams(101, colUCFront, False)
        ' The bottom, top band and side get offsets; the body keeps its place.
        dpP0.X = 0
        dpP0.Y = -(udtAccess.Depth + 2)
        Call SeparatePieces(101, dpP0)
        dpP0.X = 0
        dpP0.Y = -(6 + udtAccess.Depth)
        Call SeparatePieces(104, dpP0)
        dpP0.X = udtAccess.Width + 3
        dpP0.Y = 0
        Call SeparatePieces(105, dpP0)

    End Sub
    ''' <summary>
    ''' Draws a makeup hanky: a Width-by-Height rectangle with four pocket outlines, one centred in
    ''' each quarter and turned by 45 degrees about that quarter's centre, plus a pocket piece and a
    ''' fixed 12-by-1 strap. Each outline is TopFold1 wide and SideFold1 tall, and the pocket piece
    ''' is built from the same two sizes so it fits the outline.
    ''' </summary>
    Friend Sub MakeupHanky()

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Width
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = udtAccess.Width
        dpP0.Y = 0
        dpP1.X = udtAccess.Width
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Width
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        'Upper Left Hand corner pocket
        Dim SideFold1 As Double = udtAccess.Height / 2 - 10 / 8
        Dim TopFold1 As Double = udtAccess.Width / 4 + 2 / 8
        Dim Corner1 As modStructures.Point2d
        Corner1.X = udtAccess.Width / 4
        Corner1.Y = udtAccess.Height / 4
        ' P0 to P3 are the corners of a TopFold1-by-SideFold1 rectangle centred in the
        ' Width/2-by-Height/2 quarter. With Width 16 and Height 12: P0 is (1.875, 0.625), P1
        ' (6.125, 0.625), P2 (1.875, 5.375) and P3 (6.125, 5.375), centred on Corner1 (4, 3).
        P0.X = (udtAccess.Width / 2 - TopFold1) / 2
        P0.Y = (udtAccess.Height / 2 - SideFold1) / 2
        P1.X = P0.X + TopFold1
        P1.Y = P0.Y
        P2.X = P0.X
        P2.Y = P0.Y + SideFold1
        P3.X = P0.X + TopFold1
        P3.Y = P0.Y + SideFold1
        ' Each corner is passed to LinePt together with Corner1, its own distance from Corner1 and
        ' −45 degrees converted by DEG2RAD, and the result replaces that corner. The other
        ' quarters use +45 or −45 as written.
        LegLength = LINELENGTH(Corner1, P0)
        Call LinePt(Corner1, P0, LegLength, DEG2RAD(-45), P0)
        LegLength = LINELENGTH(Corner1, P1)
        Call LinePt(Corner1, P1, LegLength, DEG2RAD(-45), P1)
        LegLength = LINELENGTH(Corner1, P2)
        Call LinePt(Corner1, P2, LegLength, DEG2RAD(-45), P2)
        LegLength = LINELENGTH(Corner1, P3)
        Call LinePt(Corner1, P3, LegLength, DEG2RAD(-45), P3)
        ' DrawMarkings joins the four corners into the outline P0–P1–P3–P2.
        Call DrawMarkings(P0, P1)
        Call DrawMarkings(P0, P2)
        Call DrawMarkings(P2, P3)
        Call DrawMarkings(P3, P1)
        'Lower Left Hand corner pocket
        Corner1.X = udtAccess.Width / 4
        Corner1.Y = udtAccess.Height - udtAccess.Height / 4
        P0.X = (udtAccess.Width / 2 - TopFold1) / 2
        P0.Y = udtAccess.Height - (udtAccess.Height / 2 - SideFold1) / 2
        P1.X = P0.X + TopFold1
        P1.Y = P0.Y
        P2.X = P0.X
        P2.Y = P0.Y - SideFold1
        P3.X = P0.X + TopFold1
        P3.Y = P0.Y - SideFold1
        LegLength = LINELENGTH(Corner1, P0)
        Call LinePt(Corner1, P0, LegLength, DEG2RAD(45), P0)
        LegLength = LINELENGTH(Corner1, P1)
        Call LinePt(Corner1, P1, LegLength, DEG2RAD(45), P1)
        LegLength = LINELENGTH(Corner1, P2)
        Call LinePt(Corner1, P2, LegLength, DEG2RAD(45), P2)
        LegLength = LINELENGTH(Corner1, P3)
        Call LinePt(Corner1, P3, LegLength, DEG2RAD(45), P3)
        Call DrawMarkings(P0, P1)
        Call DrawMarkings(P0, P2)
        Call DrawMarkings(P2, P3)
        Call DrawMarkings(P3, P1)
        'Upper Right Hand corner pocket
        SideFold1 = udtAccess.Height / 2 - 10 / 8
        TopFold1 = udtAccess.Width / 4 + 2 / 8
        Corner1.X = udtAccess.Width - udtAccess.Width / 4
        Corner1.Y = udtAccess.Height / 4
        P0.X = udtAccess.Width - (udtAccess.Width / 2 - TopFold1) / 2
        P0.Y = (udtAccess.Height / 2 - SideFold1) / 2
        P1.X = P0.X - TopFold1
        P1.Y = P0.Y
        P2.X = P0.X
        P2.Y = P0.Y + SideFold1
        P3.X = P0.X - TopFold1
        P3.Y = P0.Y + SideFold1
        LegLength = LINELENGTH(Corner1, P0)
        Call LinePt(Corner1, P0, LegLength, DEG2RAD(45), P0)
        LegLength = LINELENGTH(Corner1, P1)
        Call LinePt(Corner1, P1, LegLength, DEG2RAD(45), P1)
        LegLength = LINELENGTH(Corner1, P2)
        Call LinePt(Corner1, P2, LegLength, DEG2RAD(45), P2)
        LegLength = LINELENGTH(Corner1, P3)
        Call LinePt(Corner1, P3, LegLength, DEG2RAD(45), P3)
        Call DrawMarkings(P0, P1)
        Call DrawMarkings(P0, P2)
        Call DrawMarkings(P2, P3)
        Call DrawMarkings(P3, P1)
        'Lower Right Hand corner pocket
        SideFold1 = udtAccess.Height / 2 - 10 / 8
        TopFold1 = udtAccess.Width / 4 + 2 / 8
        Corner1.X = udtAccess.Width - udtAccess.Width / 4
        Corner1.Y = udtAccess.Height - udtAccess.Height / 4
        P0.X = udtAccess.Width - (udtAccess.Width / 2 - TopFold1) / 2
        P0.Y = udtAccess.Height - (udtAccess.Height / 2 - SideFold1) / 2
        P1.X = P0.X - TopFold1
        P1.Y = P0.Y
        P2.X = P0.X
        P2.Y = P0.Y - SideFold1
        P3.X = P0.X - TopFold1
        P3.Y = P0.Y - SideFold1
        LegLength = LINELENGTH(Corner1, P0)
        Call LinePt(Corner1, P0, LegLength, DEG2RAD(-45), P0)
        LegLength = LINELENGTH(Corner1, P1)
        Call LinePt(Corner1, P1, LegLength, DEG2RAD(-45), P1)
        LegLength = LINELENGTH(Corner1, P2)
        Call LinePt(Corner1, P2, LegLength, DEG2RAD(-45), P2)
        LegLength = LINELENGTH(Corner1, P3)
        Call LinePt(Corner1, P3, LegLength, DEG2RAD(-45), P3)
        Call DrawMarkings(P0, P1)
        Call DrawMarkings(P0, P2)
        Call DrawMarkings(P2, P3)
        Call DrawMarkings(P3, P1)
        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Height - 1 / 2
        dpP1.X = udtAccess.Width / 2
        dpP1.Y = 1 / 2
        DrawGrainline(dpP0, dpP1)
        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Height / 2
        ' A circle marks the centre of the hanky, with the label just to its right.
        Call CircleMarking(dpP0)
        dpP0.X = udtAccess.Width / 2 + 1 / 4
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Makeup Hanky"
        Call DrawText(dpP0, 100)

        '================================================================================================

        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)
        'starting lines
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Height / 2 - 10 / 8 + 1 / 2
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = udtAccess.Height / 2 - 10 / 8 + 1 / 2
        dpP1.X = udtAccess.Width / 4 + 2 / 8
        dpP1.Y = udtAccess.Height / 2 - 10 / 8 + 1 / 2
        Call AddLineBP(dpP0, dpP1)
        Call SmallCircleMarking(dpP0)
        Call SmallCircleMarking(dpP1)
        'fold markings
        dpP0.X = 0
        dpP0.Y = udtAccess.Height / 2 - 10 / 8 - 1 / 2
        dpP1.X = udtAccess.Width / 4 + 2 / 8
        dpP1.Y = udtAccess.Height / 2 - 10 / 8 - 1 / 2
        Call SmallCircleMarking(dpP0)
        Call SmallCircleMarking(dpP1)
        'top line
        dpP0.X = 0
        dpP0.Y = udtAccess.Height / 2 - 10 / 8
        dpP1.X = udtAccess.Width / 4 + 2 / 8
        dpP1.Y = udtAccess.Height / 2 - 10 / 8
        Call DrawMarkings(dpP0, dpP1)
        'near line
        dpP0.X = udtAccess.Width / 4 + 2 / 8
        dpP0.Y = 0
        dpP1.X = udtAccess.Width / 4 + 2 / 8
        dpP1.Y = udtAccess.Height / 2 - 10 / 8 + 1 / 2
        Call AddLineBP(dpP0, dpP1)
        'bottom
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Width / 4 + 2 / 8
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        'grain line
        dpP0.X = udtAccess.Width / 8
        dpP0.Y = udtAccess.Height / 4
        dpP1.X = udtAccess.Width / 8
        dpP1.Y = 1 / 2
        DrawGrainline(dpP0, dpP1)
        'text
        dpP0.X = 1 / 4
        dpP0.Y = udtAccess.Height / 4
        gsPieceName = "Makeup Hanky Pocket"
        Call DrawText(dpP0, 101)


        '================================================================================================

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)
        'outline
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 1
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 1
        dpP1.X = 12
        dpP1.Y = 1
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = 12
        dpP0.Y = 0
        dpP1.X = 12
        dpP1.Y = 1
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 12
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        'grain
        dpP0.X = 1
        dpP0.Y = 1 / 2
        dpP1.X = 10
        dpP1.Y = 1 / 2
        DrawGrainline(dpP0, dpP1)
        'text
        dpP0.X = 6
        dpP0.Y = 3 / 4
        gsPieceName = "Make Up Hanky Strap"
        Call DrawText(dpP0, 105)

        '================================================================================================

        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(101, colUCFront, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(105, colUSBack, True)
        ' The pocket goes to the right of the hanky at x = Width + 2, and the strap goes below at
        ' y = −3.
        dpP0.X = udtAccess.Width + 2
        dpP0.Y = 0
        Call SeparatePieces(101, dpP0)
        dpP0.X = 0
        dpP0.Y = -3
        Call SeparatePieces(105, dpP0)

    End Sub
    ''' <summary>
    ''' Draws a reticule panel and its lining from nValue = Circum/4. Each is Height tall, widens 1
    ''' on each side at y = 0 and ends in a point nValue below, like the banded reticule but at full
    ''' height. Only the outer panel carries the fold markings.
    ''' </summary>
    Friend Sub Reticule()

        Dim nValue As Double = udtAccess.Circum / 4
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        'left side
        dpP0.X = -1
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        Call SetNumCopiesXData(glEHandle0, 3)
        'markings for bottom fold onto base
        Call Locate(dpP1, dpP0, 1 / 2, P0)
        Call SmallCircleMarking(P0)
        Call Locate(dpP1, dpP0, 1, P1)
        Call SmallCircleMarking(P1)
        'right side
        dpP0.X = 0
        dpP0.Y = udtAccess.Height
        dpP1.X = nValue
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = nValue + 1
        dpP0.Y = 0
        dpP1.X = nValue
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1)
        'markings for bottom fold onto base
        Call Locate(dpP1, dpP0, 1 / 2, P2)
        Call SmallCircleMarking(P2)
        Call Locate(dpP1, dpP0, 1, P3)
        Call SmallCircleMarking(P3)
        'draw lines of above markings
        Call DrawMarkings(P0, P2)
        Call DrawMarkings(P1, P3)
        'bottom
        dpP0.X = -1
        dpP0.Y = 0
        dpP1.X = nValue / 2
        dpP1.Y = -nValue
        Call AddLineBP(dpP0, dpP1)
        'bottom
        dpP0.X = nValue / 2
        dpP0.Y = -nValue
        dpP1.X = nValue + 1
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        'grain
        dpP0.X = nValue / 2
        dpP0.Y = udtAccess.Height - 1 / 2
        dpP1.X = nValue / 2
        dpP1.Y = 1 / 2
        DrawGrainline(dpP0, dpP1)
        'text
        dpP0.X = nValue / 2 + 1 / 4
        dpP0.Y = udtAccess.Height / 4
        gsPieceName = "Reticule"
        Call DrawText(dpP0, 100)

        '================================================================================================

        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)
        'left side
        dpP0.X = -1
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        Call SetNumCopiesXData(glEHandle0, 3)
        'right side
        dpP0.X = 0
        dpP0.Y = udtAccess.Height
        dpP1.X = nValue
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = nValue + 1
        dpP0.Y = 0
        dpP1.X = nValue
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1)
        'bottom
        dpP0.X = -1
        dpP0.Y = 0
        dpP1.X = nValue / 2
        dpP1.Y = -nValue
        Call AddLineBP(dpP0, dpP1)
        'bottom
        dpP0.X = nValue / 2
        dpP0.Y = -nValue
        dpP1.X = nValue + 1
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        'center grain
        dpP0.X = nValue / 2
        dpP0.Y = udtAccess.Height - 1 / 2
        dpP1.X = nValue / 2
        dpP1.Y = 1 / 2
        DrawGrainline(dpP0, dpP1)
        'text
        dpP0.X = nValue / 2 + 1 / 4
        dpP0.Y = udtAccess.Height / 4
        gsPieceName = "Reticule Lining"
        Call DrawText(dpP0, 101)

        '================================================================================================

        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(101, colUCFront, True)
        ' Only the lining gets an offset, x = nValue + 5.
        dpP0.X = nValue + 5
        dpP0.Y = 0
        Call SeparatePieces(101, dpP0)

    End Sub
    ''' <summary>
    ''' Draws a barrel purse body and a ruffle. The body's top and bottom are arcs 1.5·nRadius wide,
    ''' where nRadius is Circum/π. The top arc is cut back at both ends by 0.33·nRadius, and the
    ''' sides join the bottom corners to those cut ends. The ruffle is Circum long and 1.5 high.
    ''' </summary>
    Friend Sub BarrelPurse()

        ' nRadius is Circum divided by π. Circum 31.4 gives about 10, so the arcs are about 15
        ' wide, they sag about 2.5, and each top end is cut back by about 3.3.
        Dim nRadius As Double = udtAccess.Circum / 6.28318530717958 * 2
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        dpP0.X = 0
        dpP0.Y = udtAccess.Height * 0.5
        dpP1.X = nRadius / 2
        dpP1.Y = udtAccess.Height * 0.5 - nRadius / 4
        dpP2.X = nRadius + nRadius / 2
        dpP2.Y = udtAccess.Height * 0.5
        ' LocatePtArc, applied from each end of the full top arc with 0.33·nRadius, gives P0 and
        ' P1. Only the arc P0–dpP1–P1 is drawn, and it gets SetNumCopiesXData 3.
        Call LocatePtArc(dpP0, dpP1, dpP2, nRadius * 0.33, P0)
        Call LocatePtArc(dpP2, dpP1, dpP0, nRadius * 0.33, P1)
        Call AddArcBP(P0, dpP1, P1)
        gActiveCAD.Last(glEHandle0)
        Call SetNumCopiesXData(glEHandle0, 3)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = nRadius / 2
        dpP1.Y = -(nRadius / 4)
        dpP2.X = nRadius + nRadius / 2
        dpP2.Y = 0
        ' The bottom arc sags nRadius/4 below y = 0 at x = nRadius/2. A circle goes at the point
        ' LocateMidArc returns for it.
        Call AddArcBP(dpP0, dpP1, dpP2)
        Call LocateMidArc(dpP0, dpP1, dpP2, P10)
        Call CircleMarking(P10)
        'outline
        dpP0.X = 0
        dpP0.Y = 0
        ' The left side runs from (0, 0) up to P0. Locate from P0 toward (0, 0) with 0.5 and with
        ' 1 gives P2 and P3 for small circles, and LeftNotch goes at the side's LocateMid point.
        ' The right side fills P4 and P5 the same way from P1.
        Call AddLineBP(dpP0, P0)
        Call Locate(P0, dpP0, 1 / 2, P2)
        Call SmallCircleMarking(P2)
        Call Locate(P0, dpP0, 1, P3)
        Call SmallCircleMarking(P3)
        Call LocateMid(dpP0, P0, P10)
        Call LeftNotch(P10)
        dpP0.X = nRadius + nRadius / 2
        dpP0.Y = 0
        Call AddLineBP(dpP0, P1)
        Call Locate(P1, dpP0, 1 / 2, P4)
        Call SmallCircleMarking(P4)
        Call Locate(P1, dpP0, 1, P5)
        Call SmallCircleMarking(P5)
        Call LocateMid(dpP0, P1, P10)
        Call RightNotch(P10)

        ' DrawArcMarkings curves through P2 and P4 with a middle point 0.5 below the top arc's
        ' middle point, and through P3 and P5 with a middle point 1 below.
        dpP0.X = nRadius / 2
        dpP0.Y = udtAccess.Height * 0.5 - nRadius / 4 - 1 / 2
        Call DrawArcMarkings(P2, dpP0, P4)
        dpP0.X = nRadius / 2
        dpP0.Y = udtAccess.Height * 0.5 - nRadius / 4 - 1
        Call DrawArcMarkings(P3, dpP0, P5)
        dpP0.X = nRadius / 2
        dpP0.Y = udtAccess.Height * 0.5 - nRadius / 3
        dpP1.X = nRadius / 2
        dpP1.Y = 0
        Call DrawGrainline(dpP0, dpP1)
        dpP0.X = nRadius / 2 + 1 / 4
        dpP0.Y = udtAccess.Height / 4
        gsPieceName = "Barrel Purse"
        Call DrawText(dpP0, 100)

        '================================================================================================

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        'ruffle
        'Top band fold line
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 1.5
        Call AddLineBP(dpP0, dpP1)
        'outline
        dpP0.X = 0
        dpP0.Y = 1.5
        dpP1.X = udtAccess.Circum
        dpP1.Y = 1.5
        Call AddLineBP(dpP0, dpP1)
        Call LocateMid(dpP0, dpP1, P10)
        Call CircleMarking(P10)
        'bottom
        dpP0.X = udtAccess.Circum
        dpP0.Y = 1.5
        dpP1.X = udtAccess.Circum
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        'bottom
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Circum
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        Call LocateMid(dpP0, dpP1, P10)
        Call CircleMarking(P10)
        'grain line
        dpP0.X = 2
        dpP0.Y = 1
        dpP1.X = udtAccess.Circum - 2
        dpP1.Y = 1
        DrawGrainline(dpP0, dpP1)
        'text
        dpP0.X = 2
        dpP0.Y = 0.25
        gsPieceName = "Barrel Reticule - Ruffle"
        Call DrawText(dpP0, 104)

        '================================================================================================

        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)
        ' Only the ruffle gets an offset, 6 below.
        dpP0.X = 0
        dpP0.Y = -6
        Call SeparatePieces(104, dpP0)

    End Sub
    ''' <summary>
    ''' Draws a muff reticule body, a facing over its top third and a pocket over its lower part,
    ''' all cut from the same outline: a top from x = 1.5 to Width − 1.5 at Height, and a bottom arc
    ''' from (0, 0) to (Width, 0) that sags 2 at the middle. DrawAccessoryText labels each piece,
    ''' and only the body also gets DrawCopyrightText, 5/8 below its label.
    ''' </summary>
    Friend Sub MuffReticule()

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        dpP0.X = 1.5
        dpP0.Y = udtAccess.Height
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        ' Small circles Height/8 from both ends of each side. Locate is run from each end of the
        ' side toward the other.
        Call Locate(dpP0, dpP1, udtAccess.Height * 0.125, P2)
        Call Locate(dpP1, dpP0, udtAccess.Height * 0.125, P3)
        Call SmallCircleMarking(P2)
        Call SmallCircleMarking(P3)
        dpP0.X = udtAccess.Width - 1.5
        dpP0.Y = udtAccess.Height
        dpP1.X = 1.5
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1)
        Call RectangleMarking(dpP0)
        Call RectangleMarking(dpP1)
        dpP0.X = udtAccess.Width
        dpP0.Y = 0
        dpP1.X = udtAccess.Width - 1.5
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1)
        Call Locate(dpP0, dpP1, udtAccess.Height * 0.125, P2)
        Call Locate(dpP1, dpP0, udtAccess.Height * 0.125, P3)
        Call SmallCircleMarking(P2)
        Call SmallCircleMarking(P3)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Width / 2
        dpP1.Y = -2
        dpP2.X = udtAccess.Width
        dpP2.Y = 0
        Call AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = udtAccess.Width / 3
        dpP0.Y = udtAccess.Height - 1
        dpP1.X = udtAccess.Width / 3
        dpP1.Y = -1
        Call DrawGrainline(dpP0, dpP1)
        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Muff Reticule"
        Call DrawAccessoryText(dpP0, 100)
        dpP0.Y = dpP0.Y - 5 / 8
        Call DrawCopyrightText(dpP0, 100)
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)
        'facing
        dpP0.X = 1.5
        dpP0.Y = udtAccess.Height
        dpP1.X = 0
        dpP1.Y = 0
        ' Facing: Locate from each top corner toward the matching bottom corner with 0.33·Height
        ' gives P0 and P1. The arc through (Width/2, P0.Y − 2) closes the bottom between them.
        Call Locate(dpP0, dpP1, udtAccess.Height * 0.33, P0)
        Call AddLineBP(dpP0, P0)
        dpP0.X = udtAccess.Width - 1.5
        dpP0.Y = udtAccess.Height
        dpP1.X = 1.5
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1)
        Call RectangleMarking(dpP0)
        Call RectangleMarking(dpP1)
        dpP0.X = udtAccess.Width
        dpP0.Y = 0
        dpP1.X = udtAccess.Width - 1.5
        dpP1.Y = udtAccess.Height
        Call Locate(dpP1, dpP0, udtAccess.Height * 0.33, P1)
        Call AddLineBP(P1, dpP1)
        dpP1.X = udtAccess.Width / 2
        dpP1.Y = P0.Y - 2
        Call AddArcBP(P0, dpP1, P1)
        'grain line
        dpP0.X = udtAccess.Width / 3
        dpP0.Y = udtAccess.Height - 1 / 2
        dpP1.X = udtAccess.Width / 3
        dpP1.Y = P0.Y - 1
        DrawGrainline(dpP0, dpP1)
        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Height - 2
        gsPieceName = "Muff Reticule"
        Call DrawAccessoryText(dpP0, 102)

        '================================================================================================

        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)
        dpP0.X = 1.5
        dpP0.Y = udtAccess.Height
        dpP1.X = 0
        dpP1.Y = 0
        ' Pocket: P2 and P3 lie 0.25·Height down each side from the top corners and form its
        ' straight top. P3 first holds a circle position Height/8 up the left side and is later
        ' replaced by the right top point.
        Call Locate(dpP0, dpP1, udtAccess.Height * 0.25, P2)
        Call Locate(dpP1, dpP0, udtAccess.Height * 0.125, P3)
        Call SmallCircleMarking(P3)
        Call AddLineBP(P2, dpP1)
        ' SetDoNotCopyXData goes on the pocket's left side.
        gActiveCAD.Last(glEHandle0)
        Call SetDoNotCopyXData(glEHandle0)
        dpP0.X = udtAccess.Width
        dpP0.Y = 0
        dpP1.X = udtAccess.Width - 1.5
        dpP1.Y = udtAccess.Height
        Call Locate(dpP0, dpP1, udtAccess.Height * 0.125, P4)
        Call Locate(dpP1, dpP0, udtAccess.Height * 0.25, P3)
        Call SmallCircleMarking(P4)
        Call AddLineBP(dpP0, P3)
        Call AddLineBP(P2, P3)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Width / 2
        dpP1.Y = -2
        dpP2.X = udtAccess.Width
        dpP2.Y = 0
        Call AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = udtAccess.Width / 3
        dpP0.Y = P2.Y - 1
        dpP1.X = udtAccess.Width / 3
        dpP1.Y = -1
        Call DrawGrainline(dpP0, dpP1)
        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Muff Reticule - Pocket"
        Call DrawAccessoryText(dpP0, 101)

        '================================================================================================

        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(101, colUCFront, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(102, colUSFront, True)
        ' The facing goes above at y = Height + 3, and the pocket to the right at x = Width + 3.
        dpP0.X = 0
        dpP0.Y = udtAccess.Height + 3
        Call SeparatePieces(102, dpP0)
        dpP0.X = udtAccess.Width + 3
        dpP0.Y = 0
        Call SeparatePieces(101, dpP0)



    End Sub
    ''' <summary>
    ''' Draws a foldover clutch: an under bag, lower and upper outer bags that divide the under bag
    ''' at the fold height P0.Y, and a half gusset. The left edge runs from (0, Height + 2) to (0,
    ''' 0), and P0 is Locate's point on it for a third of its length from the top. P1 and P2, found
    ''' on the fold in the under bag section, place X marks on both outer bags. The gusset's length
    ''' is the sum of the lower outer bag's edge lengths, so it must be drawn after that section.
    ''' </summary>
    Friend Sub FoldoverPurse()

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        dpP0.X = 0
        dpP0.Y = udtAccess.Height + 2
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        Call SetDoNotCopyXData(glEHandle0)
        ' LegLength is Height + 2, so Height 9 gives 11. It also sets the right side, which runs
        ' from y = Height − 4 to Height − 4 + LegLength, that is 5 to 16 when Height is 9.
        LegLength = LINELENGTH(dpP0, dpP1)
        Call Locate(dpP0, dpP1, LegLength / 3, P0)
        dpP1.X = udtAccess.Width
        dpP1.Y = P0.Y
        ' DrawCF draws the fold from P0 across to (Width, P0.Y), with circles at both ends. P1 and
        ' P2 are Locate's points Width/8 in from each end of the fold, kept for the outer bags' X
        ' marks.
        Call DrawCF(P0, dpP1)
        Call SmallCircleMarking(P0)
        Call SmallCircleMarking(dpP1)
        Call Locate(P0, dpP1, udtAccess.Width * 0.125, P1)
        Call Locate(dpP1, P0, udtAccess.Width * 0.125, P2)

        ' The lower-left curve runs from (0, 0) through (Width/6, −1.75) to (Width/3, −2). A
        ' straight edge then rises to (Width, Height − 4).
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Width / 3 / 2
        dpP1.Y = -1.75
        dpP2.X = udtAccess.Width / 3
        dpP2.Y = -2
        Call AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = udtAccess.Width / 3
        dpP0.Y = -2
        dpP1.X = udtAccess.Width
        dpP1.Y = udtAccess.Height - 4
        Call AddLineBP(dpP0, dpP1)
        ' The upper-right curve runs from the right side's top, through a point 1.75 higher at x =
        ' Width − Width/6, to (2·Width/3, Height − 4 + LegLength + 2). A straight edge then
        ' returns to (0, Height + 2). With Width 12 and Height 9 the curve ends at (8, 18).
        dpP0.X = udtAccess.Width
        dpP0.Y = udtAccess.Height - 4 + LegLength
        dpP1.X = udtAccess.Width - udtAccess.Width / 3 / 2
        dpP1.Y = udtAccess.Height - 4 + LegLength + 1.75
        dpP2.X = udtAccess.Width - udtAccess.Width / 3
        dpP2.Y = udtAccess.Height - 4 + LegLength + 2
        Call AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = udtAccess.Width
        dpP0.Y = udtAccess.Height - 4
        dpP1.X = udtAccess.Width
        dpP1.Y = udtAccess.Height - 4 + LegLength
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = udtAccess.Width - udtAccess.Width / 3
        dpP0.Y = udtAccess.Height - 4 + LegLength + 2
        dpP1.X = 0
        dpP1.Y = udtAccess.Height + 2
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = udtAccess.Width / 3
        dpP0.Y = udtAccess.Height + 1
        dpP1.X = udtAccess.Width / 3
        dpP1.Y = 1 / 2
        DrawGrainline(dpP0, dpP1)
        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Foldover Clutch - Under Bag"
        Call DrawAccessoryText(dpP0, 100)
        dpP0.Y = dpP0.Y - 5 / 8
        Call DrawCopyrightText(dpP0, 100)

        '================================================================================================

        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)
        ' The lower outer bag gets P0 again from the same Locate arguments and keeps the part of
        ' the left edge below it. That part's length goes into LegLength1.
        dpP0.X = 0
        dpP0.Y = udtAccess.Height + 2
        dpP1.X = 0
        dpP1.Y = 0
        LegLength = LINELENGTH(dpP0, dpP1)
        Call Locate(dpP0, dpP1, LegLength / 3, P0)
        Call AddLineBP(P0, dpP1)
        gActiveCAD.Last(glEHandle0)
        Call SetDoNotCopyXData(glEHandle0)
        LegLength1 = LINELENGTH(P0, dpP1)
        dpP1.X = udtAccess.Width
        dpP1.Y = P0.Y
        Call AddLineBP(P0, dpP1)
        Call SmallCircleMarking(P0)
        Call SmallCircleMarking(dpP1)
        'markings
        dpP0.X = P1.X + 1 / 4
        dpP0.Y = P1.Y
        dpP1.X = P2.X - 1 / 4
        dpP1.Y = P2.Y
        Call XMarking(dpP0)
        Call XMarking(dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Width / 3 / 2
        dpP1.Y = -1.75
        dpP2.X = udtAccess.Width / 3
        dpP2.Y = -2
        Call AddArcBP(dpP0, dpP1, dpP2)
        ' ArcLength1, LegLength2 and LegLength3 record the curve, the slanted edge and the right
        ' side up to P0.Y. Together with LegLength1 they give the edge length the gusset uses.
        ArcLength1 = LENGTHOFARC(dpP0, dpP1, dpP2)
        dpP0.X = udtAccess.Width / 3
        dpP0.Y = -2
        dpP1.X = udtAccess.Width
        dpP1.Y = udtAccess.Height - 4
        Call AddLineBP(dpP0, dpP1)
        LegLength2 = LINELENGTH(dpP0, dpP1)
        dpP0.X = udtAccess.Width
        dpP0.Y = udtAccess.Height - 4
        dpP1.X = udtAccess.Width
        dpP1.Y = P0.Y
        Call AddLineBP(dpP0, dpP1)
        LegLength3 = LINELENGTH(dpP0, dpP1)
        dpP0.X = udtAccess.Width / 3
        dpP0.Y = P0.Y - 1 / 2
        dpP1.X = udtAccess.Width / 3
        dpP1.Y = 1 / 2
        DrawGrainline(dpP0, dpP1)
        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Foldover Clutch - Lower Outer Bag"
        Call DrawAccessoryText(dpP0, 101)

        '================================================================================================

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)
        ' The upper outer bag keeps the left edge above P0, the fold, and the under bag's upper
        ' curve and slanted edge. LegLength is set back to Height + 2 so those y values match the
        ' under bag.
        dpP0.X = 0
        dpP0.Y = udtAccess.Height + 2
        dpP1.X = 0
        dpP1.Y = 0
        LegLength = LINELENGTH(dpP0, dpP1)
        Call Locate(dpP0, dpP1, LegLength / 3, P0)
        Call AddLineBP(dpP0, P0)
        gActiveCAD.Last(glEHandle0)
        Call SetDoNotCopyXData(glEHandle0)
        dpP1.X = udtAccess.Width
        dpP1.Y = P0.Y
        Call AddLineBP(P0, dpP1)
        Call SmallCircleMarking(P0)
        Call SmallCircleMarking(dpP1)
        'markings
        dpP0.X = P1.X + 1 / 4
        dpP0.Y = P1.Y
        dpP1.X = P2.X - 1 / 4
        dpP1.Y = P2.Y
        Call XMarking(dpP0)
        Call XMarking(dpP1)

        dpP0.X = udtAccess.Width
        dpP0.Y = udtAccess.Height - 4 + LegLength
        dpP1.X = udtAccess.Width - udtAccess.Width / 3 / 2
        dpP1.Y = udtAccess.Height - 4 + LegLength + 1.75
        dpP2.X = udtAccess.Width - udtAccess.Width / 3
        dpP2.Y = udtAccess.Height - 4 + LegLength + 2
        Call AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = udtAccess.Width
        dpP0.Y = P0.Y
        dpP1.X = udtAccess.Width
        dpP1.Y = udtAccess.Height - 4 + LegLength
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = udtAccess.Width - udtAccess.Width / 3
        dpP0.Y = udtAccess.Height - 4 + LegLength + 2
        dpP1.X = 0
        dpP1.Y = udtAccess.Height + 2
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = udtAccess.Width / 3
        dpP0.Y = udtAccess.Height + 4
        dpP1.X = udtAccess.Width / 3
        dpP1.Y = P0.Y + 1 / 2
        DrawGrainline(dpP0, dpP1)
        dpP0.X = udtAccess.Width / 2
        dpP0.Y = P0.Y + 2
        gsPieceName = "Foldover Clutch - Upper Outer Bag"
        Call DrawAccessoryText(dpP0, 105)
        '================================================================================================

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        ' LegLength becomes the sum of the lower outer bag's four lengths. The gusset's arcs reach
        ' x = LegLength/2, so the half, mirrored about its fold, is that whole sum wide.
        LegLength = LegLength1 + LegLength2 + LegLength3 + ArcLength1
        dpP0.X = 0
        dpP0.Y = udtAccess.Depth + udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = -udtSetting.SeamAll
        Call DrawCF(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        Call SetMirrorLineXData(glEHandle0)
        dpP1.X = 0
        dpP1.Y = udtAccess.Depth - 1 / 8
        Call DrawFoldlineText(104, dpP1, -90)
        ' The arcs leave the fold at (0, Depth) and (0, 0) through a point 0.25 along and end at
        ' 0.67·Depth and 0.33·Depth on x = LegLength/2. A vertical edge there, with RightNotch and
        ' small circles at both ends, closes the gusset. The first arc gets SetNumCopiesXData 1.
        dpP0.X = 0
        dpP0.Y = udtAccess.Depth
        dpP1.X = 1 / 4
        dpP1.Y = udtAccess.Depth
        dpP2.X = LegLength / 2
        dpP2.Y = udtAccess.Depth * 0.67
        Call AddArcBP(dpP0, dpP1, dpP2)
        gActiveCAD.Last(glEHandle0)
        Call SetNumCopiesXData(glEHandle0, 1)
        dpP0.X = LegLength / 2
        dpP0.Y = udtAccess.Depth * 0.67
        dpP1.X = LegLength / 2
        dpP1.Y = udtAccess.Depth * 0.33
        Call AddLineBP(dpP0, dpP1)
        Call LocateMid(dpP0, dpP1, P10)
        Call RightNotch(P10)
        Call SmallCircleMarking(dpP0)
        Call SmallCircleMarking(dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 1 / 4
        dpP1.Y = 0
        dpP2.X = LegLength / 2
        dpP2.Y = udtAccess.Depth * 0.33
        Call AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = 1
        dpP0.Y = 1 / 4
        gsPieceName = "Foldover Clutch - Gusset"
        Call DrawAccessoryText(dpP0, 104)

        '================================================================================================

        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(101, colUCFront, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(105, colUSBack, True)
        ' The outer bags and the gusset get offsets below the under bag, measured from Height.
        dpP0.X = 0
        dpP0.Y = -(udtAccess.Height + 12)
        Call SeparatePieces(101, dpP0)
        dpP0.X = udtAccess.Width + 3
        dpP0.Y = -(udtAccess.Height + 5)
        Call SeparatePieces(104, dpP0)
        dpP0.X = 0
        dpP0.Y = -(udtAccess.Height + 10)
        Call SeparatePieces(105, dpP0)

    End Sub
    ''' <summary>
    ''' Draws an evening bag body Width by Height, whose top is two arcs dipping 1.5 to meet at
    ''' (Width/2, Height − 1.5); a ruffle 3·Width by 2; and a fixed 12-by-1 strap.
    ''' </summary>
    Friend Sub EveningBag()

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' Each top arc runs from a top corner, through a point 0.25 inward at the same height, to
        ' the low point in the middle.
        dpP0.X = 0
        dpP0.Y = udtAccess.Height
        dpP1.X = 1 / 4
        dpP1.Y = udtAccess.Height
        dpP2.X = udtAccess.Width / 2
        dpP2.Y = udtAccess.Height - 1.5
        Call AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Height - 1.5
        dpP1.X = udtAccess.Width - 1 / 4
        dpP1.Y = udtAccess.Height
        dpP2.X = udtAccess.Width
        dpP2.Y = udtAccess.Height
        Call AddArcBP(dpP0, dpP1, dpP2)
        'outline
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1)
        'outline
        dpP0.X = udtAccess.Width
        dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Width
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        'outline
        dpP0.X = udtAccess.Width
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        'text
        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Evening Bag"
        Call DrawText(dpP0, 100)

        '================================================================================================

        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)

        ' The ruffle is three times Width long and 2 high, with SetDoNotCopyXData on its left end.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 2
        Call AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        Call SetDoNotCopyXData(glEHandle0)
        dpP0.X = 0
        dpP0.Y = 2
        dpP1.X = udtAccess.Width * 3
        dpP1.Y = 2
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = udtAccess.Width * 3
        dpP0.Y = 2
        dpP1.X = udtAccess.Width * 3
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Width * 3
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = udtAccess.Width
        dpP0.Y = 1 / 2
        gsPieceName = "Ruffle"
        Call DrawText(dpP0, 101)

        '================================================================================================

        gActiveCAD.SetLayer(-1, 143)
        gActiveCAD.SetColor(-1, colStraps)
        'CARRYING STRAP
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 1
        Call AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        Call SetDoNotCopyXData(glEHandle0)
        dpP0.X = 0
        dpP0.Y = 1
        dpP1.X = 12
        dpP1.Y = 1
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = 12
        dpP0.Y = 1
        dpP1.X = 12
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = 12
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = 6
        dpP0.Y = 1 / 2
        gsPieceName = "Strap"
        Call DrawText(dpP0, 143)

        '================================================================================================

        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, False)
        ' All three AddSeams calls pass False. The ruffle and the strap get offsets below the
        ' body, at −4 and −10.
        If udtSetting.SeamAll > 0 Then Call AddSeams(101, colUCFront, False)
        If udtSetting.SeamAll > 0 Then Call AddSeams(143, colStraps, False)
        dpP0.X = 0
        dpP0.Y = -4
        Call SeparatePieces(101, dpP0)
        dpP0.X = 0
        dpP0.Y = -10
        Call SeparatePieces(143, dpP0)

    End Sub
    ''' <summary>
    ''' Draws a clutch body that is Width + Depth wide at the bottom and 1 wider on each side at the
    ''' top, a Width-by-Depth bottom, and a fixed 12-by-1 strap. Circle marks sit Depth/2 in from
    ''' each bottom corner of the body, so the distance between them equals Width, the length of the
    ''' bottom piece.
    ''' </summary>
    Friend Sub ClutchPurse()

        '#1 FRONT TO BACK WITH DARTS
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -1
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1)
        ' Locate, passed the top-left corner, the bottom-left corner and 1.5, writes its result
        ' into dpP0, and the rectangle mark goes there.
        Call Locate(dpP1, dpP0, 1.5, dpP0)
        Call RectangleMarking(dpP0)
        dpP0.X = -1
        dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Width + udtAccess.Depth + 1
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = udtAccess.Width + udtAccess.Depth + 1
        dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Width + udtAccess.Depth
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = udtAccess.Width + udtAccess.Depth
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        ' With Width 10 and Depth 4, the marks are at x = 12 and x = 2 on a bottom 14 long, 10
        ' apart.
        dpP0.X = udtAccess.Width + udtAccess.Depth - udtAccess.Depth / 2
        dpP0.Y = 0
        Call CircleMarking(dpP0)
        dpP0.X = udtAccess.Depth / 2
        dpP0.Y = 0
        Call CircleMarking(dpP0)
        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Clutch Purse"
        Call DrawText(dpP0, 100)

        '================================================================================================

        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)

        ' The bottom piece has circle marks at all four corners and SetDoNotCopyXData on its left
        ' side.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Depth
        Call AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        Call SetDoNotCopyXData(glEHandle0)
        Call CircleMarking(dpP0)
        Call CircleMarking(dpP1)
        dpP0.X = 0
        dpP0.Y = udtAccess.Depth
        dpP1.X = udtAccess.Width
        dpP1.Y = udtAccess.Depth
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = udtAccess.Width
        dpP0.Y = udtAccess.Depth
        dpP1.X = udtAccess.Width
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        Call CircleMarking(dpP0)
        Call CircleMarking(dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Width
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        'text
        dpP0.X = udtAccess.Width / 2
        dpP0.Y = 1 / 2
        gsPieceName = "Clutch Purse Bottom"
        Call DrawText(dpP0, 101)

        '================================================================================================

        gActiveCAD.SetLayer(-1, 143)
        gActiveCAD.SetColor(-1, colStraps)

        ' The strap has rectangle marks 0.25 up each end.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 1
        Call AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        Call SetDoNotCopyXData(glEHandle0)
        dpP0.X = 0
        dpP0.Y = 1 / 4
        Call RectangleMarking(dpP0)
        dpP0.X = 0
        dpP0.Y = 1
        dpP1.X = 12
        dpP1.Y = 1
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = 12
        dpP0.Y = 1
        dpP1.X = 12
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = 12
        dpP0.Y = 1 / 4
        Call RectangleMarking(dpP0)
        dpP0.X = 12
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = 6
        dpP0.Y = 1 / 2
        gsPieceName = "Strap"
        Call DrawText(dpP0, 143)

        '================================================================================================

        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, False)
        If udtSetting.SeamAll > 0 Then Call AddSeams(101, colUCFront, False)
        If udtSetting.SeamAll > 0 Then Call AddSeams(143, colStraps, False)
        ' The bottom and the strap get offsets below the body; the strap goes to y = −4·Depth.
        dpP0.X = 0
        dpP0.Y = -4
        Call SeparatePieces(101, dpP0)
        dpP0.X = 0
        dpP0.Y = -(udtAccess.Depth * 4)
        Call SeparatePieces(143, dpP0)


    End Sub
    ''' <summary>
    ''' Draws a bow top bag body as a half folded on x = 0, plus a handle, a bow strip and a knot in
    ''' fixed sizes. The body's top edge carries two X marks. Its bottom-right corner is rounded by
    ''' an arc that rises 3 to where the side begins.
    ''' </summary>
    Friend Sub BowTopBag()

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        'CF
        dpP0.X = 0
        dpP0.Y = udtAccess.Height + udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = -udtSetting.SeamAll
        Call DrawCF(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        Call SetMirrorLineXData(glEHandle0)
        dpP0.X = 1 / 4
        dpP0.Y = udtAccess.Height / 2
        Call DrawFoldlineText(100, dpP0, -90)
        'side
        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Height
        dpP1.X = 0
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1)
        'notch
        dpP0.X = udtAccess.Width / 2 - 1
        dpP0.Y = udtAccess.Height
        Call XMarking(dpP0)
        dpP0.X = udtAccess.Width / 2 * 0.67
        dpP0.Y = udtAccess.Height
        Call XMarking(dpP0)
        'side
        dpP0.X = udtAccess.Width / 2
        dpP0.Y = 3
        dpP1.X = udtAccess.Width / 2
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1)
        Call LocateMid(dpP0, dpP1, P10)
        Call RightNotch(P10)
        'outline
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Width / 2 - 3
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        Call SetNumCopiesXData(glEHandle0, 1)
        ' The corner arc runs from (Width/2 − 3, 0) through a point 0.25 further along to
        ' (Width/2, 3).
        dpP0.X = udtAccess.Width / 2 - 3
        dpP0.Y = 0
        dpP1.X = udtAccess.Width / 2 - 3 + 1 / 4
        dpP1.Y = 0
        dpP2.X = udtAccess.Width / 2
        dpP2.Y = 3
        Call AddArcBP(dpP0, dpP1, dpP2)
        'text
        dpP0.X = udtAccess.Width / 4
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Bow Top Bag - Bag Body"
        Call DrawText(dpP0, 100)

        '================================================================================================

        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)
        ' Handle: top and bottom edges 2 wide, with slanted sides running from their ends out to x
        ' = −1 and x = 3 at y = 0.5. An X marks the bottom middle, a circle the top middle, and
        ' notches the upper slanted sides.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 2
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        Call LocateMid(dpP0, dpP1, P10)
        Call XMarking(P10)
        'dartleg, handle
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -1
        dpP1.Y = 1 / 2
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = 2
        dpP0.Y = 0
        dpP1.X = 3
        dpP1.Y = 1 / 2
        Call AddLineBP(dpP0, dpP1)
        'top line
        dpP0.X = 0
        dpP0.Y = 2
        dpP1.X = 2
        dpP1.Y = 2
        Call AddLineBP(dpP0, dpP1)
        Call LocateMid(dpP0, dpP1, P10)
        Call CircleMarking(P10)
        dpP0.X = 0
        dpP0.Y = 2
        dpP1.X = -1
        dpP1.Y = 1 / 2
        Call AddLineBP(dpP0, dpP1)
        Call LocateMid(dpP0, dpP1, P10)
        Call LeftNotch(P10)
        dpP0.X = 2
        dpP0.Y = 2
        dpP1.X = 3
        dpP1.Y = 1 / 2
        Call AddLineBP(dpP0, dpP1)
        Call LocateMid(dpP0, dpP1, P10)
        Call RightNotch(P10)
        'grainline
        dpP0.X = 1
        dpP0.Y = 1.75
        dpP1.X = 1
        dpP1.Y = 1 / 4
        DrawGrainline(dpP0, dpP1)
        dpP0.X = 1 / 4
        dpP0.Y = 1
        gsPieceName = "Bow Top Bag - Handle"
        Call DrawText(dpP0, 102)

        '================================================================================================

        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)
        ' The bow strip is 22 long at the bottom and 24 at the top, 2 high, so its right end
        ' slants outward.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 22
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 2
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = 22
        dpP0.Y = 0
        dpP1.X = 24
        dpP1.Y = 2
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 2
        dpP1.X = 24
        dpP1.Y = 2
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = 4
        dpP0.Y = 1
        dpP1.X = 20
        dpP1.Y = 1
        DrawGrainline(dpP0, dpP1)
        dpP0.X = 2
        dpP0.Y = 1
        gsPieceName = "Bow Top Bag - Bow"
        Call DrawText(dpP0, 101)

        '================================================================================================

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        ' The knot is a 2-by-3.5 rectangle with a vertical grain line.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 2
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 3 + 1 / 2
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = 2
        dpP0.Y = 0
        dpP1.X = 2
        dpP1.Y = 3 + 1 / 2
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 3 + 1 / 2
        dpP1.X = 2
        dpP1.Y = 3 + 1 / 2
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = 1
        dpP0.Y = 3
        dpP1.X = 1
        dpP1.Y = 1 / 2
        Call DrawGrainline(dpP0, dpP1)
        dpP0.X = 1 / 2
        dpP0.Y = 1
        gsPieceName = "Bow Top Bag - Knot"
        Call DrawText(dpP0, 104)

        '================================================================================================

        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, False)
        ' All four AddSeams calls pass False. The handle, bow and knot get offsets below the body.
        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, False)
        If udtSetting.SeamAll > 0 Then Call AddSeams(101, colUCFront, False)
        If udtSetting.SeamAll > 0 Then Call AddSeams(102, colUSFront, False)
        dpP0.X = 2
        dpP0.Y = -5
        Call SeparatePieces(102, dpP0)
        dpP0.X = 0
        dpP0.Y = -10
        Call SeparatePieces(101, dpP0)
        dpP0.X = 8
        dpP0.Y = -5
        Call SeparatePieces(104, dpP0)

    End Sub

End Module
