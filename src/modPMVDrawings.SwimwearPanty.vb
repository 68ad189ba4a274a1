' Picks the predrawn swimwear-bottom symbols that match the current style record and places them
' on the drawing. The choice depends on three settings: the panty style, the leg style and the
' dart setting. Every placement goes through PlaceDrawingSymbolBP at the same point dpP0, so the
' cases differ only in which symbol names they use. The shared SymbolName variable is overwritten
' before each call and, after the method returns, holds the last name placed. For the brief,
' cheeky, hip-hugger and bikini styles, princess darts add a second matching cut symbol on top of
' the base shape.
Partial Module modPMVDrawings


    ''' <summary>
    ''' Reads udtStyle and dpP0, so both must be set before this is called. With no Case Else at
    ''' either level, a panty style or leg style that matches no case places nothing.
    ''' </summary>
    Friend Sub GetSwimwearPantyDrawing()

        Select Case udtStyle.PantyStyle
            ' Brief and cheeky share the same symbols, and the leg style picks the base shape. For
            ' example, a cheeky panty with a HighHip leg and Princess darts places "BriefHighHip"
            ' and then "PrincessHighHipCut", both at dpP0.
            Case PantyStyleCodes.BriefPanty, PantyStyleCodes.CheekyPanty
                Select Case udtStyle.LeotardLegStyle
                    Case PantyLegStyleCodes.Hip
                        SymbolName = "BriefHip"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        ' The cut symbol is placed after the base, at the same point, so it sits
                        ' over the base shape. Any dart code other than Princess leaves only the
                        ' base shape.
                        If udtStyle.LDarts = DartCodes.Princess Then
                            SymbolName = "PrincessHipCut"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case PantyLegStyleCodes.HighHip
                        SymbolName = "BriefHighHip"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        If udtStyle.LDarts = DartCodes.Princess Then
                            SymbolName = "PrincessHighHipCut"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case PantyLegStyleCodes.HighCut
                        SymbolName = "BriefHigh"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        If udtStyle.LDarts = DartCodes.Princess Then
                            SymbolName = "PrincessHighCut"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case PantyLegStyleCodes.Thigh
                        SymbolName = "BriefThigh"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        If udtStyle.LDarts = DartCodes.Princess Then
                            SymbolName = "PrincessThighCut"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    ' The Shorty leg ignores the dart setting and uses the same symbol as the
                    ' ShortyPanty style.
                    Case PantyLegStyleCodes.Shorty
                        SymbolName = "Shorty"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                End Select

            ' Uses the same leg-style mapping as brief, with hip-hugger symbol names. For example,
            ' a Thigh leg with Princess darts places "HipHuggerThigh" and then
            ' "PrincessHipHuggerThigh".
            Case PantyStyleCodes.HipHuggerPanty
                Select Case udtStyle.LeotardLegStyle
                    Case PantyLegStyleCodes.Hip
                        SymbolName = "HipHuggerHip"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        If udtStyle.LDarts = DartCodes.Princess Then
                            SymbolName = "PrincessHipHuggerHip"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case PantyLegStyleCodes.HighHip
                        SymbolName = "HipHuggerHighHip"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        If udtStyle.LDarts = DartCodes.Princess Then
                            SymbolName = "PrincessHipHuggerHighHip"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case PantyLegStyleCodes.HighCut
                        SymbolName = "HipHuggerHigh"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        If udtStyle.LDarts = DartCodes.Princess Then
                            SymbolName = "PrincessHipHuggerHighCut"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case PantyLegStyleCodes.Thigh
                        SymbolName = "HipHuggerThigh"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        If udtStyle.LDarts = DartCodes.Princess Then
                            SymbolName = "PrincessHipHuggerThigh"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case PantyLegStyleCodes.Shorty
                        SymbolName = "Shorty"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                End Select

            ' Uses the same leg-style mapping again with bikini names. Here the HighCut princess
            ' symbol is "PrincessBikiniHigh", without the "Cut" suffix that the brief and
            ' hip-hugger names carry.
            Case PantyStyleCodes.BikiniPanty
                Select Case udtStyle.LeotardLegStyle
                    Case PantyLegStyleCodes.Hip
                        SymbolName = "BikiniHip"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        If udtStyle.LDarts = DartCodes.Princess Then
                            SymbolName = "PrincessBikiniHip"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case PantyLegStyleCodes.HighHip
                        SymbolName = "BikiniHighHip"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        If udtStyle.LDarts = DartCodes.Princess Then
                            SymbolName = "PrincessBikiniHighHip"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case PantyLegStyleCodes.HighCut
                        SymbolName = "BikiniHigh"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        If udtStyle.LDarts = DartCodes.Princess Then
                            SymbolName = "PrincessBikiniHigh"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case PantyLegStyleCodes.Thigh
                        SymbolName = "BikiniThigh"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        If udtStyle.LDarts = DartCodes.Princess Then
                            SymbolName = "PrincessBikiniThigh"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case PantyLegStyleCodes.Shorty
                        SymbolName = "Shorty"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                End Select
            ' This style and the two below it place a single fixed symbol. They never read
            ' LeotardLegStyle or LDarts.
            Case PantyStyleCodes.ShortyPanty
                SymbolName = "Shorty"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case PantyStyleCodes.StringBikiniPanty
                SymbolName = "StringBikini"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' A thong always draws only "Thong", whatever leg style or dart setting is stored in
            ' the style record.
            Case PantyStyleCodes.ThongPanty
                SymbolName = "Thong"
                PlaceDrawingSymbolBP(SymbolName, dpP0)


        End Select
    End Sub
End Module
