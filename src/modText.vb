''' <summary>
''' Places pattern labels in the active CAD drawing through gActiveCAD. Each routine sets the
''' current text defaults (the -1 handle) for layer, color, font, angle or height, then calls
''' AddTextBP at a point. Most routines draw nothing unless udtText.PrintText is True, and the
''' rotated ones reset the angle to 0 afterwards so later text is unaffected. Title blocks stack
''' lines downward from the start point. After writing the piece name, each of them fetches that
''' text's handle into glEHandle0 with Last and tags it with SetPatternNameXData.
''' </summary>
Module modText
    ''' <summary>
    ''' Shared by DrawStyleText and DrawCopyrightText, which each overwrite it via Last with the
    ''' handle of the first small line they write.
    ''' </summary>
    Private EHandle As Long = -1

    ''' <summary>
    ''' Writes the full title block: name, chart, optional style, short date and program line at
    ''' udtText.TextHeight, then two fixed 0.125-high lines. With TextHeight 0.25, each of the first
    ''' lines sits 0.375 below the one before. dpP0 is ByVal, so the caller's point is not moved.
    ''' </summary>
    Friend Sub DrawStyleText(ByVal dpP0 As Point2d, lLayerNum As Integer)

        If udtText.PrintText = True Then
            gActiveCAD.SetLayer(-1, lLayerNum)
            gActiveCAD.SetColor(-1, colMarking)
            gActiveCAD.SetTextFont(-1, udtText.FontName)
            gActiveCAD.SetTextHeight(-1, udtText.TextHeight)

            Dim sText = "Pattern: " & gsPieceName
            AddTextBP(dpP0, sText)
            ' Last must run straight after the name is added, so that the handle tagged is the
            ' name text and not a later line.
            gActiveCAD.Last(glEHandle0)
            SetPatternNameXData(glEHandle0)

            sText = "Chart: " & udtMeas.ChartName
            dpP0.Y = dpP0.Y - (udtText.TextHeight + 0.125)
            AddTextBP(dpP0, sText)

            ' An empty StyleName skips this line, and the date then sits one step higher.
            If Not udtStyle.StyleName = "" Then
                dpP0.Y = dpP0.Y - (udtText.TextHeight + 0.125)
                sText = "Style: " & udtStyle.StyleName
                AddTextBP(dpP0, sText)
            End If

            sText = "Date: " & Today.ToShortDateString
            dpP0.Y = dpP0.Y - (udtText.TextHeight + 0.125)
            AddTextBP(dpP0, sText)

            sText = "Program: zalvaNia"
            dpP0.Y = dpP0.Y - (udtText.TextHeight + 0.125)
            AddTextBP(dpP0, sText)

            ' The two small lines use a fixed height. The first drops 0.5 to leave a gap, and the
            ' second drops only 0.125, the small height.
            gActiveCAD.SetTextHeight(-1, 0.125)
            sText = "Contoso Pattern Works"
            dpP0.Y = dpP0.Y - 0.5
            AddTextBP(dpP0, sText)
            gActiveCAD.Last(EHandle)
            SetMFDXData(EHandle)

            sText = "Copyright 1995-Present.  "
            dpP0.Y = dpP0.Y - 0.125
            AddTextBP(dpP0, sText)
            ' Restores the user's height so text drawn later is not left at 0.125.
            gActiveCAD.SetTextHeight(-1, udtText.TextHeight)
        End If

    End Sub
    ''' <summary>
    ''' Draws the same first lines as DrawStyleText but sets no font or height. It still spaces
    ''' lines by udtText.TextHeight, so the gaps fit only if the current height equals it.
    ''' </summary>
    Friend Sub DrawText(ByVal dpP0 As Point2d, lLayerNum As Integer)
        If udtText.PrintText = True Then
            gActiveCAD.SetLayer(-1, lLayerNum)
            gActiveCAD.SetColor(-1, colMarking)

            Dim sText = "Pattern: " & gsPieceName
            AddTextBP(dpP0, sText)
            gActiveCAD.Last(glEHandle0)
            SetPatternNameXData(glEHandle0)

            sText = "Chart: " & udtMeas.ChartName
            dpP0.Y = dpP0.Y - (udtText.TextHeight + 0.125)
            AddTextBP(dpP0, sText)

            If Not udtStyle.StyleName = "" Then
                dpP0.Y = dpP0.Y - (udtText.TextHeight + 0.125)
                sText = "Style: " & udtStyle.StyleName
                AddTextBP(dpP0, sText)
            End If

            ' Concatenating Today directly uses the default date-to-string conversion, not the
            ' short date format used elsewhere.
            sText = "Date: " & Today
            dpP0.Y = dpP0.Y - (udtText.TextHeight + 0.125)
            AddTextBP(dpP0, sText)
        End If
    End Sub
    ''' <summary>
    ''' Draws the two small lines alone, in colText rather than colMarking, and tags the first line
    ''' with extended data through the shared EHandle.
    ''' </summary>
    Friend Sub DrawCopyrightText(ByVal dpP0 As Point2d, lLayerNum As Long)
        If udtText.PrintText = True Then
            gActiveCAD.SetLayer(-1, lLayerNum)
            gActiveCAD.SetColor(-1, colText)
            gActiveCAD.SetTextHeight(-1, 0.125)
            Dim sText = "Contoso Pattern Works"
            dpP0.Y = dpP0.Y - 0.5
            AddTextBP(dpP0, sText)
            gActiveCAD.Last(EHandle)
            gActiveCAD.SetXData(EHandle, 5, 201)

            sText = "Copyright 1995-Present"
            dpP0.Y = dpP0.Y - 0.125
            AddTextBP(dpP0, sText)

            gActiveCAD.SetTextHeight(-1, udtText.TextHeight)
        End If
    End Sub
    ''' <summary>
    ''' Not gated here, but AddText checks PrintText itself. It draws the piece name at 0.25 height,
    ''' tags it and colors it as the current entity.
    ''' </summary>
    Friend Sub DrawAccessoryText(ByVal dpP0 As Point2d, lLayerNum As Integer)
        gActiveCAD.SetLayer(-1, lLayerNum)
        gActiveCAD.SetTextHeight(-1, 0.25)
        AddText(dpP0, gsPieceName, 0, 0.25)
        gActiveCAD.Last(glEHandle0)
        SetPatternNameXData(glEHandle0)
        Dim lEHandle As Long
        gActiveCAD.Last(lEHandle)
        gActiveCAD.SetCurrentEntity(lEHandle)
        gActiveCAD.SetColor(lEHandle, colMarking)
    End Sub
    ''' <summary>
    ''' The label is rotated by gdRAngle. Angle and height are put back afterwards so following text
    ''' is horizontal at the user's height.
    ''' </summary>
    Friend Sub DrawPlaceOnFoldText(ByVal dpP0 As Point2d)
        If udtText.PrintText = True Then
            gActiveCAD.SetTextAngle(-1, gdRAngle)
            gActiveCAD.SetTextHeight(-1, 0.125)
            Dim sText = "Place On Fold"
            AddTextBP(dpP0, sText)
            gActiveCAD.SetTextAngle(-1, 0)
            gActiveCAD.SetTextHeight(-1, udtText.TextHeight)
        End If
    End Sub
    Friend Sub DrawFoldlineText(ByVal dpP0 As Point2d)
        If udtText.PrintText = True Then
            gActiveCAD.SetTextAngle(-1, gdRAngle)
            gActiveCAD.SetTextHeight(-1, 0.125)
            Dim sText = "Foldline"
            AddTextBP(dpP0, sText)
            gActiveCAD.SetTextAngle(-1, 0)
            ' Leaves the height at 0.125, not udtText.TextHeight, so later callers must set height
            ' themselves.
            gActiveCAD.SetTextHeight(-1, 0.125)
        End If
    End Sub

    ''' <summary>
    ''' dAngle goes to SetTextAngle unconverted, so it must already be in radians, unlike AddText,
    ''' which takes degrees.
    ''' </summary>
    Friend Sub DrawFoldlineTextWithNumbers(ByVal dpP0 As Point2d, ByVal PieceText As String, ByVal dAngle As Double)
        If udtText.PrintText = True Then
            gActiveCAD.SetTextAngle(-1, dAngle)
            gActiveCAD.SetTextHeight(-1, 0.125)
            AddTextBP(dpP0, PieceText)
            gActiveCAD.SetTextAngle(-1, 0)
            gActiveCAD.SetTextHeight(-1, 0.125)
        End If
    End Sub

    Friend Sub DrawTextToAngle(dpP0 As Point2d, dAngle As Double)
        If udtText.PrintText = True Then
            gActiveCAD.SetTextAngle(-1, dAngle)
            gActiveCAD.SetTextHeight(-1, 0.125)
            AddTextBP(dpP0, gsPieceName)
            gActiveCAD.SetTextAngle(-1, 0)
            gActiveCAD.SetTextHeight(-1, udtText.TextHeight)
        End If
    End Sub
    Friend Sub DrawCFText(ByVal dpP0 As Point2d)
        If udtText.PrintText = True Then
            gActiveCAD.SetTextAngle(-1, gdRAngle)
            gActiveCAD.SetTextHeight(-1, 0.125)
            Dim sText = "Center Front"
            AddTextBP(dpP0, sText)
            gActiveCAD.SetTextAngle(-1, 0)
            gActiveCAD.SetTextHeight(-1, udtText.TextHeight)
        End If
    End Sub
    ''' <summary>
    ''' Uses the negated angle, so this label runs the opposite way to Center Front.
    ''' </summary>
    Friend Sub DrawCBText(ByVal dpP0 As Point2d)
        If udtText.PrintText = True Then
            gActiveCAD.SetTextAngle(-1, -gdRAngle)
            gActiveCAD.SetTextHeight(-1, 0.125)
            Dim sText = "Center Back"
            AddTextBP(dpP0, sText)
            gActiveCAD.SetTextAngle(-1, 0)
            gActiveCAD.SetTextHeight(-1, udtText.TextHeight)
        End If
    End Sub
    ''' <summary>
    ''' dAngle is in degrees and is converted by DEG2RAD. Only the angle is reset afterwards, so the
    ''' height stays at dHeight, e.g. 0.25 after DrawAccessoryText.
    ''' </summary>
    Friend Sub AddText(ByVal dpP0 As Point2d, ByVal sText As String, ByVal dAngle As Double, ByVal dHeight As Double)
        If udtText.PrintText = True Then
            gActiveCAD.SetTextAngle(-1, DEG2RAD(dAngle))
            gActiveCAD.SetTextHeight(-1, dHeight)
            AddTextBP(dpP0, sText)
            gActiveCAD.SetTextAngle(-1, 0)
        End If
    End Sub
    ''' <summary>
    ''' Compact block at a fixed 0.125 pitch, starting one step below dpP0, with each line colored
    ''' individually. From Y=10: chart 9.875, name 9.75, style 9.625, date 9.5. Without a style, the
    ''' date is at 9.625.
    ''' </summary>
    Friend Sub DrawBraStyleText(ByVal dpP0 As Point2d, ByVal lLayerNum As Long)
        If udtText.PrintText = True Then
            gActiveCAD.SetLayer(-1, lLayerNum)

            gActiveCAD.SetTextHeight(-1, 0.125)
            Dim sText = udtMeas.ChartName
            dpP0.Y = dpP0.Y - 0.125
            AddTextBP(dpP0, sText)
            Dim lEHandle As Long
            gActiveCAD.Last(lEHandle)
            gActiveCAD.SetCurrentEntity(lEHandle)
            gActiveCAD.SetColor(lEHandle, colMarking)

            dpP0.Y = dpP0.Y - 0.125
            ' AddText sets height 0.125 again and angle 0, matching the surrounding lines.
            AddText(dpP0, gsPieceName, 0, 0.125)
            gActiveCAD.Last(glEHandle0)
            SetPatternNameXData(glEHandle0)
            gActiveCAD.Last(lEHandle)
            gActiveCAD.SetCurrentEntity(lEHandle)
            gActiveCAD.SetColor(lEHandle, colMarking)

            If Not udtStyle.StyleName = "" Then
                dpP0.Y = dpP0.Y - 0.125
                sText = "Style Name " & udtStyle.StyleName
                AddTextBP(dpP0, sText)
                gActiveCAD.Last(lEHandle)
                gActiveCAD.SetCurrentEntity(lEHandle)
                gActiveCAD.SetColor(lEHandle, colMarking)
            End If

            sText = Today.ToShortDateString
            dpP0.Y = dpP0.Y - 0.125
            AddTextBP(dpP0, sText)
            gActiveCAD.Last(lEHandle)
            gActiveCAD.SetCurrentEntity(lEHandle)
            gActiveCAD.SetColor(lEHandle, colMarking)

        End If
    End Sub
    ''' <summary>
    ''' Not gated by PrintText and uses whatever height is current.
    ''' </summary>
    Friend Sub DrawRotatedText(ByVal lLayerNum As Long, dpP0 As Point2d)
        gActiveCAD.SetLayer(-1, lLayerNum)
        gActiveCAD.SetTextAngle(-1, gdRAngle)
        AddTextBP(dpP0, gsPieceName)
        gActiveCAD.SetTextAngle(-1, 0)
    End Sub
    ''' <summary>
    ''' Overload told apart by its parameters. dAngle is ByRef and is converted to radians in place,
    ''' so the caller's variable holds radians afterwards, and passing it again would convert it
    ''' twice.
    ''' </summary>
    Friend Sub DrawFoldlineText(lLayerNum As Integer, ByRef dpP0 As Point2d, ByRef dAngle As Double)
        gActiveCAD.SetLayer(-1, lLayerNum)
        dAngle = DEG2RAD(dAngle)
        gActiveCAD.SetTextAngle(-1, dAngle)
        gActiveCAD.SetTextHeight(-1, 0.25)
        Dim sText = "Place On Fold"
        AddTextBP(dpP0, sText)
        gActiveCAD.SetTextAngle(-1, 0)
        gActiveCAD.SetTextHeight(-1, 0.25)
    End Sub


End Module
