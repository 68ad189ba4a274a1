''' <summary>
''' Builds the accessory sections of a body text for the style named in udtStyle.StyleName, using
''' measurements from udtAccess scaled by udtGlobal.dUnits. Each section follows one pattern: a
''' divider, a heading, a bullet-list counter set with the shared column span, one arrow bullet per
''' item picked by a Select Case on the style name, and a closing CreateBulletList call.
''' FillGSAccessoriesArray writes Style Settings and then hands off to a per-style guide routine.
''' GetAccessoriesNumToCut writes Patterns to Cut and then chains into Notions. The text is passed
''' ByRef through every call, so call order sets section order.
''' </summary>
Module modGSAccessories

    ''' <summary>
    ''' Column span shared by all three sections, so Style Settings, Patterns to Cut and Notions
    ''' always start their bullet lists with the same value; changing it here changes all three at
    ''' once.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Entry point for the settings part of an accessory: the caller's string is passed ByRef, so
    ''' every helper below works on the same text and the caller sees what was added.
    ''' </summary>
    Friend Sub FillGSAccessoriesArray(ByRef sBodyText As String)

        ' Runs before the style dispatch so the Style Settings list comes ahead of the style's own
        ' guide; it runs for every style, including ones the Select Case below does not match.
        Call AccessorySettings(sBodyText)

        ' Exact match on the style name; a name with no Case here adds nothing past Style
        ' Settings, and there is no Case Else to report it.
        Select Case udtStyle.StyleName

            Case "Y1100-A"
                Call ExpandableToteGuide(sBodyText)

            Case "Y1101-A"
                Call FlatToteGuide(sBodyText)

            Case "Y1102-A"
                Call TraveWalletGuide(sBodyText)

            Case "Y1103-A"
                Call CrossBodyPackGuide(sBodyText)

            Case "Y1104-A"
                Call TabletToteGuide(sBodyText)

            ' Y1105-A and Y1106-A are matched on purpose but call no guide routine, so their
            ' output ends after the Style Settings list.
            Case "Y1105-A" 'Wrinkled Organizer

            Case "Y1106-A" ' Wrinkled Toiletry Bag

            Case "Y1107-A"
                Call RuchedSunHatGuide(sBodyText)

            Case "Y1108-A"
                Call TieredScallopsClutchGuide(sBodyText)

            Case "Y1109-A"
                Call BowTopPurseGuide(sBodyText)

            Case "Y1110-A"
                Call PillboxGuide(sBodyText)

            Case "Y1111-A"
                Call ShapedBeretGuide(sBodyText)

            Case "Y1112-A" 'Darted Beret
                Call DartedBeretGuide(sBodyText)

            Case "Y1113-A"
                Call GatheredClutchGuide(sBodyText)

            Case "Y1114-A"
                Call PurseOrganizerGuide(sBodyText)

        End Select

    End Sub

#Region "Style Settings"

    ''' <summary>
    ''' Writes the Style Settings section: each matched style gets a fixed set of labelled
    ''' measurements from udtAccess, each multiplied by udtGlobal.dUnits before it is turned into
    ''' text.
    ''' </summary>
    Friend Sub AccessorySettings(ByRef sBodyText As String)

        ' The divider, heading and counter come first so the bullets appended below land under the
        ' Style Settings heading; the same three-step start is repeated in the other two sections.
        Call InsertImageDivider()
        Call InsertGSHeading("Style Settings", sBodyText)
        ' The counter must be set before any AppendBulletItemArrow call and the list closed by
        ' CreateBulletList after the last one; every section in this module keeps that pairing.
        Call SetBulletListCounter(sColSpan, sBodyText)

        ' Each Case lists only the measurements that matter for that style, so the fields shown
        ' differ: bags use Height, Width and sometimes Depth and straps, hats use Circumference.
        Select Case udtStyle.StyleName

            Case "Y1100-A"
                'Expandable Tote with Topper
                Call AppendBulletItemArrow("green", "Height: " & udtAccess.Height * udtGlobal.dUnits & "", sBodyText)
                Call AppendBulletItemArrow("green", "Width: " & udtAccess.Width * udtGlobal.dUnits & "", sBodyText)
                Call AppendBulletItemArrow("green", "Depth: " & udtAccess.Depth * udtGlobal.dUnits & "", sBodyText)
                Call AppendBulletItemArrow("green", "Strap Length: " & udtAccess.StrapLength * udtGlobal.dUnits & "", sBodyText)
                Call AppendBulletItemArrow("green", "Strap Width: " & udtAccess.StrapWidth * udtGlobal.dUnits & "", sBodyText)

            Case "Y1101-A"
                'Flat Tote with Topper
                Call AppendBulletItemArrow("green", "Height: " & udtAccess.Height * udtGlobal.dUnits & "", sBodyText)
                Call AppendBulletItemArrow("green", "Width: " & udtAccess.Width * udtGlobal.dUnits & "", sBodyText)
                Call AppendBulletItemArrow("green", "Strap Length: " & udtAccess.StrapLength * udtGlobal.dUnits & "", sBodyText)
                Call AppendBulletItemArrow("green", "Strap Width: " & udtAccess.StrapWidth * udtGlobal.dUnits & "", sBodyText)

            Case "Y1102-A"
                'Travel Wallet
                Call AppendBulletItemArrow("green", "Height: " & udtAccess.Height * udtGlobal.dUnits & "", sBodyText)
                Call AppendBulletItemArrow("green", "Width: " & udtAccess.Width * udtGlobal.dUnits & "", sBodyText)
                Call AppendBulletItemArrow("green", "Strap Length: " & udtAccess.StrapLength * udtGlobal.dUnits & "", sBodyText)
                Call AppendBulletItemArrow("green", "Strap Width: " & udtAccess.StrapWidth * udtGlobal.dUnits & "", sBodyText)

            Case "Y1103-A"
                'Cross Body Pack
                Call AppendBulletItemArrow("green", "Length: " & udtAccess.Length * udtGlobal.dUnits & "", sBodyText)
                Call AppendBulletItemArrow("green", "Width: " & udtAccess.Width * udtGlobal.dUnits & "", sBodyText)

            Case "Y1104-A"
                'Tablet Tote
                Call AppendBulletItemArrow("green", "Height: " & udtAccess.Height * udtGlobal.dUnits & "", sBodyText)
                Call AppendBulletItemArrow("green", "Width: " & udtAccess.Width * udtGlobal.dUnits & "", sBodyText)
                Call AppendBulletItemArrow("green", "Depth: " & udtAccess.Depth * udtGlobal.dUnits & "", sBodyText)
                Call AppendBulletItemArrow("green", "Strap Length: " & udtAccess.StrapLength * udtGlobal.dUnits & "", sBodyText)
                Call AppendBulletItemArrow("green", "Strap Width: " & udtAccess.StrapWidth * udtGlobal.dUnits & "", sBodyText)

            Case "Y1105-A"
                'Wrinkled Organizer
                Call AppendBulletItemArrow("green", "Height: " & udtAccess.Height * udtGlobal.dUnits & "", sBodyText)
                Call AppendBulletItemArrow("green", "Width: " & udtAccess.Width * udtGlobal.dUnits & "", sBodyText)
                Call AppendBulletItemArrow("green", "Depth: " & udtAccess.Depth * udtGlobal.dUnits & "", sBodyText)
                Call AppendBulletItemArrow("green", "Strap Length: " & udtAccess.StrapLength * udtGlobal.dUnits & "", sBodyText)
                Call AppendBulletItemArrow("green", "Strap Width: " & udtAccess.StrapWidth * udtGlobal.dUnits & "", sBodyText)

            Case "Y1106-A"
                'Wrinkled Toiletry Bag
                Call AppendBulletItemArrow("green", "Height: " & udtAccess.Height * udtGlobal.dUnits & "", sBodyText)
                Call AppendBulletItemArrow("green", "Width: " & udtAccess.Width * udtGlobal.dUnits & "", sBodyText)
                Call AppendBulletItemArrow("green", "Depth: " & udtAccess.Depth * udtGlobal.dUnits & "", sBodyText)
                Call AppendBulletItemArrow("green", "Strap Length: " & udtAccess.StrapLength * udtGlobal.dUnits & "", sBodyText)
                Call AppendBulletItemArrow("green", "Strap Width: " & udtAccess.StrapWidth * udtGlobal.dUnits & "", sBodyText)

            Case "Y1107-A"
                'Ruched Sun Hat
                Call AppendBulletItemArrow("green", "Height: " & udtAccess.Height * udtGlobal.dUnits & "", sBodyText)
                Call AppendBulletItemArrow("green", "Circumference: " & udtAccess.Circum * udtGlobal.dUnits & "", sBodyText)

            Case "Y1108-A"
                'Tiered Scallops Clutch
                Call AppendBulletItemArrow("green", "Height: " & udtAccess.Height * udtGlobal.dUnits & "", sBodyText)
                Call AppendBulletItemArrow("green", "Width: " & udtAccess.Width * udtGlobal.dUnits & "", sBodyText)
                Call AppendBulletItemArrow("green", "Strap Length: " & udtAccess.StrapLength * udtGlobal.dUnits & "", sBodyText)
                Call AppendBulletItemArrow("green", "Strap Width: " & udtAccess.StrapWidth * udtGlobal.dUnits & "", sBodyText)

            Case "Y1109-A"
                'Bow Top Purse
                Call AppendBulletItemArrow("green", "Height: " & udtAccess.Height * udtGlobal.dUnits & "", sBodyText)
                Call AppendBulletItemArrow("green", "Width: " & udtAccess.Width * udtGlobal.dUnits & "", sBodyText)

            Case "Y1110-A"
                'Pillbox
                Call AppendBulletItemArrow("green", "Height: " & udtAccess.Height * udtGlobal.dUnits & "", sBodyText)
                Call AppendBulletItemArrow("green", "Circumference: " & udtAccess.Circum * udtGlobal.dUnits & "", sBodyText)
                Call AppendBulletItemArrow("green", "Depth: " & udtAccess.Depth * udtGlobal.dUnits & "", sBodyText)

            Case "Y1111-A"
                'Shaped Beret
                Call AppendBulletItemArrow("green", "Height: " & udtAccess.Height * udtGlobal.dUnits & "", sBodyText)
                Call AppendBulletItemArrow("green", "Circumference: " & udtAccess.Circum * udtGlobal.dUnits & "", sBodyText)
                Call AppendBulletItemArrow("green", "Depth: " & udtAccess.Depth * udtGlobal.dUnits & "", sBodyText)

            Case "Y1112-A"
                'Darted Beret
                Call AppendBulletItemArrow("green", "Height: " & udtAccess.Height * udtGlobal.dUnits & "", sBodyText)
                Call AppendBulletItemArrow("green", "Circumference: " & udtAccess.Circum * udtGlobal.dUnits & "", sBodyText)

            Case "Y1113-A"
                'Gathered Clutch
                Call AppendBulletItemArrow("green", "Height: " & udtAccess.Height * udtGlobal.dUnits & "", sBodyText)
                Call AppendBulletItemArrow("green", "Width: " & udtAccess.Width * udtGlobal.dUnits & "", sBodyText)
                Call AppendBulletItemArrow("green", "Depth: " & udtAccess.Depth * udtGlobal.dUnits & "", sBodyText)

            Case "Y1114-A"
                'Purse Organizer
                Call AppendBulletItemArrow("green", "Height: " & udtAccess.Height * udtGlobal.dUnits & "", sBodyText)
                Call AppendBulletItemArrow("green", "Width: " & udtAccess.Width * udtGlobal.dUnits & "", sBodyText)
                Call AppendBulletItemArrow("green", "Depth: " & udtAccess.Depth * udtGlobal.dUnits & "", sBodyText)

        End Select

        ' Closes the list opened by SetBulletListCounter; for an unmatched style it still runs, so
        ' the heading is followed by a list with no items.
        Call CreateBulletList(sBodyText)

    End Sub

#End Region

#Region "Patterns to Cut"

    ''' <summary>
    ''' Writes the Patterns to Cut section as fixed text per style; no measurement is read here, so
    ''' the piece counts do not change with udtAccess or dUnits.
    ''' </summary>
    Friend Sub GetAccessoriesNumToCut(ByRef sBodyText As String)

        Call InsertImageDivider()
        Call InsertGSHeading("Patterns to Cut", sBodyText)
        ' Same divider, heading and counter start as Style Settings, so this section uses the same
        ' column span and list layout.
        Call SetBulletListCounter(sColSpan, sBodyText)

        Select Case udtStyle.StyleName

            Case "Y1100-A"
                'Expandable Tote with Topper
                Call AppendBulletItemArrow("blue", "Bag Body - Cut 2 in Fashion Fabric; Cut 2 in Lining, if desired", sBodyText)
                Call AppendBulletItemArrow("blue", "Side Panels - Cut 2 in Fashion Fabric; Cut 2 in Lining, if desired", sBodyText)
                Call AppendBulletItemArrow("blue", "Tote Bag Bottom - Cut 2 in Fashion Fabric, if inserting hard plastic base", sBodyText)
                Call AppendBulletItemArrow("blue", "Tote Bag Straps - Cut 2 in Fashion Fabric", sBodyText)
                Call AppendBulletItemArrow("blue", "Optional Pockets - Cut as desired", sBodyText)
                Call AppendBulletItemArrow("blue", "Tab Closure - Cut 2", sBodyText)

            Case "Y1101-A"
                'Flat Tote with Topper
                Call AppendBulletItemArrow("blue", "Bag Body - Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Pocket - Cut 1", sBodyText)
                Call AppendBulletItemArrow("blue", "Straps - Cut 2", sBodyText)

            Case "Y1102-A"
                'Travel Wallet
                Call AppendBulletItemArrow("blue", "Wallet Base - Cut 2; Cut 1 Interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Boarding Pass Pocket - Cut 2; Cut 1 Interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Currency Pocket - Cut 2; Cut 1 Interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Coin Pocket - Cut 2; Cut 1 Interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Coin Pocket Flap - Cut 1; Cut 1 Interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Credit Card Pocket - Cut 2; Cut 1 Interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Passport Pocket - Cut 2; Cut 1 Interfacing", sBodyText)
                ' The ID pocket is given as a fixed 4 in by 2.5 in rectangle, so it stays that
                ' size whatever the style settings are.
                Call AppendBulletItemArrow("blue", "ID Pocket - Cut 1 4 in X 2.5 in rectangle in clear vinyl", sBodyText)
                Call AppendBulletItemArrow("blue", "Tab Closure - Cut 2; Cut 1 Interfacing", sBodyText)

            Case "Y1103-A"
                'Cross Body Pack
                Call AppendBulletItemArrow("blue", "Pack Base - Cut 2; Cut 1 Interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Currency Pocket - Cut 1", sBodyText)
                Call AppendBulletItemArrow("blue", "Currency Pocket Upper Section - Cut 1", sBodyText)
                Call AppendBulletItemArrow("blue", "Phone Pocket - Cut 1", sBodyText)
                Call AppendBulletItemArrow("blue", "Phone Pocket Tab - Cut 1; Cut 1/2 Interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Front Misc Pocket - Cut 1", sBodyText)
                Call AppendBulletItemArrow("blue", "Front Misc Pocket Flap - Cut 1; Cut 1/2 Interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Back Misc Pocket - Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Back Misc Pocket Flap - Cut 2; Cut 1 Interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Bottle Pocket - Cut 1 Mesh", sBodyText)
                Call AppendBulletItemArrow("blue", "Coin Pocket - Cut 1", sBodyText)
                Call AppendBulletItemArrow("blue", "Coin Pocket Flap - Cut 1; Cut 1/2 Interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Optional Reflective Patches - Cut as desired", sBodyText)

            Case "Y1104-A"
                'Tablet Tote
                Call AppendBulletItemArrow("blue", "Bag Front and Back - Cut 2; Cut 2 Lining; Cut 2 Interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Bag Flap - Cut 2; Cut 1 Interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Back Sides and Bottom - Cut 1; Cut 1 Lining; Cut 1 Interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Flap Pocket - Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Inside Drop In Pocket - Cut 1", sBodyText)
                Call AppendBulletItemArrow("blue", "Right Front Zipper Pocket - Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Right Front Upper Zipper Pocket - Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Inside Zipper Pocket - Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Left Front Pocket - Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Right Front Pocket Back - Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Side Pockets - Cut 1 Mesh (if desired); Cut 1", sBodyText)
                Call AppendBulletItemArrow("blue", "Strap - Cut 1", sBodyText)

            Case "Y1105-A"
                'Wrinkled Organizer
                Call AppendBulletItemArrow("blue", "", sBodyText)
                Call AppendBulletItemArrow("blue", "", sBodyText)
                Call AppendBulletItemArrow("blue", "", sBodyText)

            Case "Y1106-A"
                'Wrinkled Toiletry Bag
                Call AppendBulletItemArrow("blue", "", sBodyText)
                Call AppendBulletItemArrow("blue", "", sBodyText)
                Call AppendBulletItemArrow("blue", "", sBodyText)

            Case "Y1107-A"
                'Ruched Sun Hat
                Call AppendBulletItemArrow("blue", "Ruched Sun Hat - Cut 2 on fold in fashion fabric", sBodyText)
                ' The binding width is written in both inches and centimetres inside the string,
                ' unlike the Style Settings values, which are scaled by dUnits.
                Call AppendBulletItemArrow("blue", "Binding - Cut 7 in 0.5 in (1.25 cm) wide grosgrain ribbon", sBodyText)

            Case "Y1108-A"
                'Tiered Scallops Clutch
                Call AppendBulletItemArrow("blue", "Upper Section - Cut 2; Cut 2 Lining; Cut 2 Interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Middle Section - Cut 2; Cut 2 Lining, Cut 2 Interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Lower Section - Cut 2; Cut 2 Intefacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Lower Section Facing - Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Lining - Cut 2 Lining", sBodyText)
                Call AppendBulletItemArrow("blue", "Coin Purse - Cut 1; Cut 1 Lining, Cut 1 Interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Optional Strap - Cut 1;", sBodyText)

            Case "Y1109-A"
                'Bow Top Purse
                Call AppendBulletItemArrow("blue", "Bag Body - Cut 2; Cut 2 Lining; Cut 2 Interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Handle - Cut 2; Cut 2 Interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Knot - Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Bow - Cut 2", sBodyText)

            Case "Y1110-A"
                'Pillbox
                Call AppendBulletItemArrow("blue", "Band - Cut 1 from fashion fabric; Cut 1 Lining; Cut 1 Interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Crown - Cut 1; Cut 1 Lining; Cut 1 Interfacing", sBodyText)

            Case "Y1111-A"
                'Shaped Beret
                Call AppendBulletItemArrow("blue", "Crown - Cut 2; Cut 2 Lining; Cut 2 Interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Lower Crown - Cut 1; Cut 1 Lining; Cut 1 Interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Band - Cut 2; Cut 1 Interfacing", sBodyText)

            Case "Y1112-A"
                'Darted Beret
                Call AppendBulletItemArrow("blue", "Crown - Cut 1; Cut 1 Interfacing; Cut 1 Lining", sBodyText)
                Call AppendBulletItemArrow("blue", "Band - Cut 1 in fashion fabric, Cut 1 Interfacing; Cut 1 Lining", sBodyText)

            Case "Y1113-A"
                'Gathered Clutch
                Call AppendBulletItemArrow("blue", "Bag Body - Cut 2; Cut 2 Lining; Cut 2 Interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Bag Bottom - Cut 1; Cut 1 Lining; Cut 1 Interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Bag Side - Cut 2; Cut 2 Lining; Cut 2 Interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Bag Top Band - Cut 4; Cut 2 Interfacing", sBodyText)

            Case "Y1114-A"
                'Purse Organizer
                Call AppendBulletItemArrow("blue", "Bag Body - Cut 2; Cut 2 Lining; Cut 2 Interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Bag Bottom - Cut 1; Cut 1 Lining; Cut 1 Interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Bag Side - Cut 2; Cut 2 Lining; Cut 2 Interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Credit Card Pocket - Cut 2", sBodyText)
                ' Counts such as "Cut 2 * desired number of pockets" are left as text; the reader
                ' multiplies, for example 3 zipper pockets means 6 pieces.
                Call AppendBulletItemArrow("blue", "Zipper Pocket - Cut 2 * desired number of pockets", sBodyText)
                Call AppendBulletItemArrow("blue", "Side Pocket - Cut 1 * desired number of pockets", sBodyText)
                Call AppendBulletItemArrow("blue", "Drop In Pocket - Cut 1 * desired number of pockets", sBodyText)
                Call AppendBulletItemArrow("blue", "Phone Pocket - Cut 1", sBodyText)
                Call AppendBulletItemArrow("blue", "Sunglasses Pocket - Cut 1", sBodyText)
                Call AppendBulletItemArrow("blue", "Pen Pocket - Cut 1", sBodyText)
                Call AppendBulletItemArrow("blue", "Key Leash - Cut rectangle 2 in by 6 in", sBodyText)

        End Select

        ' The list must be closed before the call below, because GetAccessoriesNotions opens its
        ' own list with another SetBulletListCounter.
        Call CreateBulletList(sBodyText)

        ' Patterns to Cut is always followed by Notions, so a caller wanting both calls only this
        ' routine; calling GetAccessoriesNotions separately as well would write the Notions
        ' section twice.
        Call GetAccessoriesNotions(sBodyText)

    End Sub

#End Region

#Region "Notions"

    ''' <summary>
    ''' Writes the Notions section: mostly fixed text per style, with zipper lengths for three
    ''' styles worked out from udtAccess.Width.
    ''' </summary>
    Friend Sub GetAccessoriesNotions(ByRef sBodyText As String)

        ' Shared by the three Cases that give a zipper length; each sets it just before use, so no
        ' value carries over between styles.
        Dim iValue As Integer

        Call InsertImageDivider()
        Call InsertGSHeading("Notions", sBodyText)
        Call SetBulletListCounter(sColSpan, sBodyText)

        Select Case udtStyle.StyleName

            Case "Y1100-A"
                'Expandable Tote with Topper
                Call AppendBulletItemArrow("gold", "one snap or Velcro for closures", sBodyText)
                Call AppendBulletItemArrow("gold", "hard plastic for bag bottom - optional", sBodyText)

            Case "Y1101-A"
                'Flat Tote with Topper
                Call AppendBulletItemArrow("gold", "small square of Velcro", sBodyText)

            Case "Y1102-A"
                'Travel Wallet
                Call AppendBulletItemArrow("gold", "two snaps or Velcro for closures", sBodyText)
                Call AppendBulletItemArrow("gold", "short piece of elastic", sBodyText)

            Case "Y1103-A"
                'Cross Body Pack
                Call AppendBulletItemArrow("gold", "snaps or Velcro for closures", sBodyText)
                Call AppendBulletItemArrow("gold", "9 inch zipper", sBodyText)
                Call AppendBulletItemArrow("gold", "1/2 inch grommets - 4 to 6", sBodyText)
                Call AppendBulletItemArrow("gold", "cording, ribbon, or 4 to 6 caribiners", sBodyText)
                Call AppendBulletItemArrow("gold", "3/8 inch wide elastic", sBodyText)

            Case "Y1104-A"
                'Tablet Tote
                iValue = CInt(udtAccess.Width)
                ' The rounded value is joined into the bullet text, so a Width of 9.6 gives "2
                ' zippers - 10 inches".
                Call AppendBulletItemArrow("gold", "2 zippers - " & iValue & " inches", sBodyText)
                Call AppendBulletItemArrow("gold", "magnetic snap", sBodyText)

            Case "Y1105-A"
                'Wrinkled Organizer
                Call AppendBulletItemArrow("gold", "", sBodyText)

            Case "Y1106-A"
                'Wrinkled Toiletry Bag
                Call AppendBulletItemArrow("gold", "", sBodyText)

            ' Ruched Sun Hat matches but adds no notions, so its Notions heading is followed by an
            ' empty list.
            Case "Y1107-A"
                'Ruched Sun Hat

            Case "Y1108-A"
                'Tiered Scallops Clutch
                iValue = CInt(udtAccess.Width)
                ' Same rounding as the Tablet Tote case: a Width of 7.4 gives "1 zipper - 7
                ' inches".
                Call AppendBulletItemArrow("gold", "1 zipper - " & iValue & " inches", sBodyText)
                Call AppendBulletItemArrow("gold", "1 snap or Velcro", sBodyText)

            ' Y1109-A through Y1112-A have no Case here, so like the sun hat they get a Notions
            ' heading with no items.
            Case "Y1113-A"
                'Gathered Clutch
                Call AppendBulletItemArrow("gold", "snaps, buttons, or Velcro", sBodyText)

            Case "Y1114-A"
                'Purse Organizer
                iValue = CInt(udtAccess.Width)
                Call AppendBulletItemArrow("gold", "zippers - " & iValue & " inches", sBodyText)
                Call AppendBulletItemArrow("gold", "3/8 inch wide elastic for side pockets", sBodyText)

        End Select

        ' Closes the Notions list; it is the last step of the chain begun by
        ' GetAccessoriesNumToCut, so nothing in this module writes after it.
        Call CreateBulletList(sBodyText)

    End Sub

#End Region

End Module
