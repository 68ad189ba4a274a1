' Builds accessory cutting lists from fixed text: the one Friend method reads the current style
' name from udtStyleText.UStyle, picks the matching Case, and makes a fixed series of
' AppendBulletItemArrow calls, each tagged "blue" and given the body text it received ByRef.
' Before any item, it calls SetBulletListCounter with sColSpan and the same text, so that call
' comes first for every style, even one that matches no Case. Every item string is a literal;
' nothing is measured or computed here, and the order of calls inside a Case is the order in which
' the items are passed on. Because the module is Partial, other declarations of modGSWomenNumToCut
' add members to the same module.
Partial Module modGSWomenNumToCut

    ''' <summary>
    ''' sBodyText is ByRef, so the caller's own variable is the one handed to every helper call
    ''' here, and any change those helpers make to it is seen by the caller when the Sub returns.
    ''' Calling this twice on the same variable repeats the setup call and the whole item sequence
    ''' against text that the first call has already changed.
    ''' </summary>
    Friend Sub GetPMBAccessoriesNumToCut(ByRef sBodyText As String)
        ' Runs exactly once per call and before the Select Case, so it happens even when no style
        ' matches; moving it inside a Case would skip it for every other style.
        SetBulletListCounter(sColSpan, sBodyText)

        ' Each label is compared with the whole style string, and only the first matching Case
        ' runs. Unless Option Compare Text is in effect, case and spacing must match exactly, so
        ' "bath wrap" or "Bath Wrap " matches nothing. With no Case Else, an unknown or empty
        ' UStyle leaves sBodyText with only what SetBulletListCounter did to it.
        Select Case udtStyleText.UStyle
            Case "Bath Wrap"
                ' Five calls for this style. Each item keeps its place in the source, so moving
                ' one of these lines moves that item in the list that is built.
                AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("blue", "Belt: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Strap: Cut 2", sBodyText)
                ' The elastic length is given relative to the back piece. For example, a back
                ' width of 20 in gives elastic cut to 17 to 18 in.
                AppendBulletItemArrow("blue", "3/4 in Elastic: Cut 2 to 3 in shorter than back width", sBodyText)
            Case "Neck Roll"
                AppendBulletItemArrow("blue", "Neck Roll: Cut 3 in fashion fabric", sBodyText)
                AppendBulletItemArrow("blue", "Strap: Cut 1 or 2, as desired, in fashion fabric", sBodyText)
                AppendBulletItemArrow("blue", "Fiberfill to stuff", sBodyText)
            Case "Neck Pillow"
                ' This style ends after two items. The blank line that follows has no effect on
                ' the output.
                AppendBulletItemArrow("blue", "Neck Pillow: Cut 2 of fabric", sBodyText)
                AppendBulletItemArrow("blue", "Fiberfill: enough to stuff pillow", sBodyText)

            Case "Eye Mask"
                ' This single bullet combines fabric, lining and interfacing counts in one string.
                ' The other styles usually give these their own clauses or lines.
                AppendBulletItemArrow("blue", "Mask: Cut 1 in fashion fabric, 1 lining, 1 interfacing", sBodyText)
            Case "Bath Mitt"
                AppendBulletItemArrow("blue", "Bath Mitt: Cut 2 in fashion fabric", sBodyText)
                AppendBulletItemArrow("blue", "Lining: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Batting: Cut 4", sBodyText)
                ' Items without a cut count, such as this binding, are passed in the same way as
                ' counted pieces. The helper gets no flag that tells the two kinds apart.
                AppendBulletItemArrow("blue", "Bias Binding", sBodyText)
            Case "Turban"
                AppendBulletItemArrow("blue", "Turban: Cut 2 of fashion fabric", sBodyText)
                AppendBulletItemArrow("blue", "Small length of Elastic", sBodyText)
                AppendBulletItemArrow("blue", "1 button", sBodyText)
            Case "Evening Gloves"
                AppendBulletItemArrow("blue", "Gloves Base: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Thumb: Cut 2", sBodyText)
                ' The four calls for this style list 2 + 2 + 6 + 4 = 14 pieces. No total is
                ' computed anywhere, so changing one count needs no other edit.
                AppendBulletItemArrow("blue", "Fork: Cut 6", sBodyText)
                AppendBulletItemArrow("blue", "Cuff: Cut 4", sBodyText)
            Case "Thumbed Mitts"
                AppendBulletItemArrow("blue", "Mitt: Cut 4", sBodyText)
            Case "Chapel Mitts"
                AppendBulletItemArrow("blue", "Mitt: Cut 2 on fold", sBodyText)
            ' Oval Veil and Pointed Veil produce the identical single line. Because they are
            ' separate labels, changing one style's text does not change the other's.
            Case "Oval Veil"
                AppendBulletItemArrow("blue", "Veil: Cut 1 on fold", sBodyText)
            Case "Pointed Veil"
                AppendBulletItemArrow("blue", "Veil: Cut 1 on fold", sBodyText)
            Case "Brimmed Hat"
                ' Brimmed Hat and Shaped Hat differ in the second and third items: the brim is cut
                ' 2 here against 4 there, and this one has a Crown Side where the other has a
                ' Band. A match on one label never runs the other Case.
                AppendBulletItemArrow("blue", "Crown: Cut 1; Cut 1 lining", sBodyText)
                AppendBulletItemArrow("blue", "Brim: Cut 2; Cut 2 interfacing", sBodyText)
                AppendBulletItemArrow("blue", "Crown Side: Cut 1; Cut 1 lining; Cut 1 interfacing", sBodyText)
            Case "Shaped Hat"
                AppendBulletItemArrow("blue", "Crown: Cut 1; Cut 1 lining", sBodyText)
                AppendBulletItemArrow("blue", "Brim: Cut 4; Cut 2 interfacing", sBodyText)
                AppendBulletItemArrow("blue", "Band: Cut 1; Cut 1 lining; Cut 1 interfacing", sBodyText)
            Case "Sun Hat"
                ' Sun Hat gives the same counts as Shaped Hat, but names the material in each
                ' clause, for example "in Fashion Fabric", rather than only "lining" or
                ' "interfacing".
                AppendBulletItemArrow("blue", "Crown: Cut 1 in Fashion Fabric; Cut 1 in Lining", sBodyText)
                AppendBulletItemArrow("blue", "Brim: Cut 4 in Fashion Fabric; Cut 2 in Interfacing", sBodyText)
                AppendBulletItemArrow("blue", "Band: Cut 1 in Fashion Fabric; Cut 1 in Lining; Cut 1 in Interfacing", sBodyText)
            Case "Rain Hat"
                AppendBulletItemArrow("blue", "Hood: Cut 1 in fashion fabric", sBodyText)
                AppendBulletItemArrow("blue", "Band: Cut 1 in fashion fabric", sBodyText)
            Case "Winter Hat"
                ' The text after the colon is passed exactly as written, including the lack of a
                ' space after "Hat:". No formatting is applied to item strings here.
                AppendBulletItemArrow("blue", "Hat:Cut 1 in fashion fabric with the Center Front on the fold", sBodyText)
                AppendBulletItemArrow("blue", "Hat Band:Cut 1 in fashion fabric with the Center Front on the fold", sBodyText)
                AppendBulletItemArrow("blue", "Tie Ends:Cut 2 in fashion fabric", sBodyText)
            ' This Case has a comma-separated label list, so either style name selects it and both
            ' styles get the same six lines in the same order.
            Case "Scalloped Purse", "Scalloped Clutch"
                AppendBulletItemArrow("blue", "Upper Tier: Cut 2 in fashion fabric; cut 2 in lining", sBodyText)
                AppendBulletItemArrow("blue", "Middle Tier: Cut 2 in fashion fabric; cut 2 in lining", sBodyText)
                AppendBulletItemArrow("blue", "Lower Tier: Cut 2 in fashion fabric; cut 2 in lining", sBodyText)
                AppendBulletItemArrow("blue", "Coin Purse: Cut 2 in fashion fabric", sBodyText)
                AppendBulletItemArrow("blue", "Lining: Cut 2 in fashion fabric", sBodyText)
                AppendBulletItemArrow("blue", "Strap: Cut 1 in fashion fabric", sBodyText)
            Case "Gathered Clutch"
                ' Four items, each naming up to three materials. A count change for one material
                ' means editing only the clause inside that literal.
                AppendBulletItemArrow("blue", "Bag Body: Cut 2 in fashion fabric; cut 2 in lining; cut 2 in interfacing", sBodyText)
                AppendBulletItemArrow("blue", "Bag Bottom: Cut 1 in fashion fabric; cut 1 in lining; cut 1 in interfacing", sBodyText)
                AppendBulletItemArrow("blue", "Bag Side: Cut 2 in fashion fabric, cut 2 in lining; cut 2 in interfacing", sBodyText)
                AppendBulletItemArrow("blue", "Bag Top Band: Cut 4 in fashion fabric; cut 2 in interfacing", sBodyText)

            Case "Clam Shell Purse"
                AppendBulletItemArrow("blue", "Clam Shell Purse: Cut 2 in fashion fabric; cut 2 in lining; cut 2 in interfacing if not using leather or vinyl", sBodyText)
            Case "Bow Top Bag"
                AppendBulletItemArrow("blue", "Bag Body: Cut 2 in fashion fabric; cut 2 in lining fabric; cut 2 in interfacing", sBodyText)
                AppendBulletItemArrow("blue", "Handle: Cut 2 in fashion fabric; cut 2 in interfacing", sBodyText)
                AppendBulletItemArrow("blue", "Knot: Cut 2 in fashion fabric", sBodyText)
                AppendBulletItemArrow("blue", "Bow: Cut 2 in fashion fabric", sBodyText)
            Case "Ruffle Bag"
                ' Three of these pieces say "on fold" only for the fashion fabric clause; the
                ' lining and interfacing counts in the same string are separate.
                AppendBulletItemArrow("blue", "Bag Front: Cut 1 on fold in fashion fabric; cut 1 in lining; cut 1 in interfacing", sBodyText)
                AppendBulletItemArrow("blue", "Bag Back: Cut 1 on fold in fashion fabric; cut 1 in lining; cut 1 in interfacing", sBodyText)
                AppendBulletItemArrow("blue", "Bag Base: Cut 1 on fold in fashion fabric; cut 1 in lining; cut 1 in interfacing", sBodyText)
                AppendBulletItemArrow("blue", "Bag Band: Cut 1 in fashion fabric; cut 1 in interfacing", sBodyText)
                AppendBulletItemArrow("blue", "Bag Handle: Cut 1 in fashion fabric", sBodyText)
                AppendBulletItemArrow("blue", "Bag Ruffle: Cut 1 on fold in fashion fabric", sBodyText)
                ' Inches are written with centimetres in parentheses inside the literal, and
                ' nothing converts between them. Here 1 in is given as 2.5 cm and 3 in as 7.5 cm,
                ' so editing one unit means editing the other by hand.
                AppendBulletItemArrow("blue", "Button Loops: Cut 1 bias strip 1 in (2.5 cm) X 3 in (7.5 cm)", sBodyText)
            Case "Reticule"
                AppendBulletItemArrow("blue", "Barrel Reticule: Cut 4; cut 4 in lining", sBodyText)
                AppendBulletItemArrow("blue", "Ruffle (Optional): Cut 2", sBodyText)
            Case "Hand Warmer"
                AppendBulletItemArrow("blue", "Muff Body: Cut 2; cut 2 in warm lining; cut 2 in batting", sBodyText)
                AppendBulletItemArrow("blue", "Muff Pocket: Cut 1; cut 1 in lining", sBodyText)
                AppendBulletItemArrow("blue", "Muff Flap: Cut 2", sBodyText)
                ' The strap length is left to the sewer, so this item has no cut count.
                AppendBulletItemArrow("blue", "Hanging Strap: cut desired length from cording or ribbon trim", sBodyText)
            Case "Garment Bag"
                AppendBulletItemArrow("blue", "Garment Bag Lower Front and Back: Cut 4 of fabric", sBodyText)
                AppendBulletItemArrow("blue", "Garment Bag Upper Front and Back: Cut 4 of fabric", sBodyText)
                AppendBulletItemArrow("blue", "Garment Bag Top: Cut 2 of fabric", sBodyText)
                AppendBulletItemArrow("blue", "Garment Bag Side: Cut 2 of fabric", sBodyText)
                ' Notions such as the zipper and ribbon are passed as plain bullets, in the same
                ' series as the cut pieces.
                AppendBulletItemArrow("blue", "Long Zipper", sBodyText)
                AppendBulletItemArrow("blue", "Short piece of Ribbon, if desired", sBodyText)
            Case "Bottle Carrier"
                AppendBulletItemArrow("blue", "Bottle Carrier Bag: Cut 1 in Fashion Fabric", sBodyText)
                AppendBulletItemArrow("blue", "Bag Bottom: Cut 1 in Fashion Fabric", sBodyText)
                AppendBulletItemArrow("blue", "Bag Straps: Cut 1 in Fashion Fabric", sBodyText)
            Case "Neck Tie"
                AppendBulletItemArrow("blue", "Wide End: Cut 1 of fashion fabric, 1 of interfacing", sBodyText)
                AppendBulletItemArrow("blue", "Narrow End: Cut 1 of fashion fabric, 1 of interfacing", sBodyText)
                AppendBulletItemArrow("blue", "Neck Tie Facings: Cut 1 each of fashion fabric", sBodyText)
            Case "Bow Tie"
                AppendBulletItemArrow("blue", "Bow Tie: Cut 4 in fashion fabric, 2 interfacing", sBodyText)
            Case "Tied Bow Tie"
                AppendBulletItemArrow("blue", "Tied Bow Tie: Cut 2 of fashion fabric, 1 of interfacing", sBodyText)
                AppendBulletItemArrow("blue", "Tied Bow Tie Knot: Cut 2 of fashion fabric, 1 of interfacing", sBodyText)
                ' The fourth item of this style is a notion count, 5 snaps, rather than a pattern
                ' piece.
                AppendBulletItemArrow("blue", "Tied Bow Tie Neck Bank: Cut 2 of fashion fabric", sBodyText)
                AppendBulletItemArrow("blue", "5 small snaps", sBodyText)
            Case "Cummerbund"
                AppendBulletItemArrow("blue", "Pleated Section: Cut 1 in fashion fabric, 1 interfacing", sBodyText)
                AppendBulletItemArrow("blue", "Side Panels: Cut 2 in fashion fabric, 2 interfacing", sBodyText)
                AppendBulletItemArrow("blue", "Tab, Belt, and Facing: Cut 1 each in fashion fabric, 1 each interfacing", sBodyText)
            Case "Locker Caddy"
                AppendBulletItemArrow("blue", "Locker Caddy: Cut 2 fashion fabric", sBodyText)
                AppendBulletItemArrow("blue", "Locker Caddy Short Pocket: Cut 3 fashion fabric", sBodyText)
                AppendBulletItemArrow("blue", "Locker Caddy Tall Pocket: Cut 1 fashion fabric", sBodyText)
                AppendBulletItemArrow("blue", "Ribbon for hangers", sBodyText)
            Case "Chair Caddy"
                AppendBulletItemArrow("blue", "Caddy: Cut 2 of fabric, 1 of interfacing", sBodyText)
                AppendBulletItemArrow("blue", "Large, Medium, and Small Pockets: Cut 2 each of fabric, 1 each of interfacing", sBodyText)
            Case "Laptop Case"
                AppendBulletItemArrow("blue", "Bag Body: Cut 2 in Fashion Fabric; Cut 2 in Lining, if desired", sBodyText)
                ' The strap size refers to the printed pattern piece. Nothing in this method
                ' supplies that dimension.
                AppendBulletItemArrow("blue", "Shoulder Strap: Cut webbing for straps to the dimension printed on the pattern piece", sBodyText)
                AppendBulletItemArrow("blue", "Heavy Duty Zipper: length depends on finished length and width of bag", sBodyText)
            Case "Laptop Sleeve"
                AppendBulletItemArrow("blue", "Laptop Sleeve: Cut 2 of fabric, 1 of interfacing", sBodyText)
                AppendBulletItemArrow("blue", "Right and Left Pockets: Cut 4 of fabric", sBodyText)
                AppendBulletItemArrow("blue", "Hook and Loop tape", sBodyText)
            Case "Gadget Case"
                AppendBulletItemArrow("blue", "Case Body: Cut 2 of fabric", sBodyText)
                AppendBulletItemArrow("blue", "Case Flap: Cut 2 of fabric, one of interfacing", sBodyText)
                AppendBulletItemArrow("blue", "Belt Loop: Cut 2 of fabric, 1 of interfacing", sBodyText)
                AppendBulletItemArrow("blue", "Strap: Cut 4 of fabric, 2 of interfacing", sBodyText)
                AppendBulletItemArrow("blue", "Small piece of Hook and Loop tape", sBodyText)
            ' The slash is part of the label, so UStyle must equal "Phone/MP3 Case" exactly.
            ' "Phone Case" or "MP3 Case" alone falls through every Case.
            Case "Phone/MP3 Case"
                AppendBulletItemArrow("blue", "MP3 Case: Cut 2 of fabric, 1 of interfacing", sBodyText)
                AppendBulletItemArrow("blue", "Belt Loop: Cut 2 of fabric, 1 of interfacing", sBodyText)
            Case "Armband Case"
                AppendBulletItemArrow("blue", "Armband Case: Cut 2 in Fashion Fabric", sBodyText)
                AppendBulletItemArrow("blue", "Facing: Cut 1; Cut 1 interfacing", sBodyText)
                AppendBulletItemArrow("blue", "Armband: Cut 1 on fold", sBodyText)
            Case "Laundry Bag"
                AppendBulletItemArrow("blue", "Bag Body: Cut 2 in Fashion Fabric; Cut 2 in lining", sBodyText)
                ' The drawstring line gives a bought cord as an alternative inside the same
                ' bullet, so no extra call is made for it.
                AppendBulletItemArrow("blue", "Drawstring: Cut 2 in Fashion Fabric; or can be purchased cord", sBodyText)
            Case "Formal Vest"
                AppendBulletItemArrow("blue", "Vest: Cut 2 in fashion fabric, 2 in lining, 2 interfacing", sBodyText)
                AppendBulletItemArrow("blue", "Tab and Belt: Cut 1 each in fashion fabric, 1 each interfacing", sBodyText)
            Case "Yoga Mat Bag"
                AppendBulletItemArrow("blue", "Yoga Mat Bag: Cut 1 in Fashion Fabric", sBodyText)
                AppendBulletItemArrow("blue", "Bag Bottom: Cut 1 in Fashion Fabric", sBodyText)
                AppendBulletItemArrow("blue", "Bag Straps: Cut 1 in Fashion Fabric", sBodyText)
            Case "Ruffle Tie"
                AppendBulletItemArrow("blue", "Ruffle: Cut 1 on fold in fashion fabric", sBodyText)
                AppendBulletItemArrow("blue", "Neck Tie: Cut 1 on fold in fashion fabric", sBodyText)
            Case "Bonnet"
                AppendBulletItemArrow("blue", "Bonnet Back: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Bonnet: Cut 2", sBodyText)
                ' Here the measurement is written "12in (30cm)" without spaces. These literals do
                ' not share one format, and the text is passed as is.
                AppendBulletItemArrow("blue", "Ribbon Ties: Cut 2 12in (30cm)", sBodyText)
            Case "Booties"
                AppendBulletItemArrow("blue", "Booties Bottom: Cut 2 in Polar Fleece type fabric", sBodyText)
                AppendBulletItemArrow("blue", "Booties Top: Cut 2 on CF Fold in Polar Fleece type fabric", sBodyText)
                ' Elastic is given as a length, 1/2 yd, rather than a cut count.
                AppendBulletItemArrow("blue", "Elastic: 1/2 yd", sBodyText)
            Case "Bib"
                AppendBulletItemArrow("blue", "Bib: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Double Fold Bias Tape: Cut 15 in (38 cm) for Neck and Ties", sBodyText)
            ' As with Phone/MP3 Case, the slash belongs to the label and must be matched exactly.
            Case "Diaper/Diaper Cover"
                AppendBulletItemArrow("blue", "Diaper: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Soaker Pad: Cut 2", sBodyText)
            Case "Diaper Bag"
                AppendBulletItemArrow("blue", "Bag Front/Back: Cut 4", sBodyText)
                AppendBulletItemArrow("blue", "Bag Side: Cut 4", sBodyText)
                AppendBulletItemArrow("blue", "Bag Bottom: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Bag Side Pockets: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Strap: Cut 1 On Fold", sBodyText)
            Case "Diaper Stacker"
                AppendBulletItemArrow("blue", "Stacker Base: Cut 1", sBodyText)
                AppendBulletItemArrow("blue", "Stacker Body: Cut 1 on Fold", sBodyText)
                AppendBulletItemArrow("blue", "Stacker Top: Cut 2", sBodyText)
            Case "Disposal Cover"
                AppendBulletItemArrow("blue", "Disposal Cover: Cut 1", sBodyText)
                AppendBulletItemArrow("blue", "Ruffle: Cut 3", sBodyText)
            Case "Changing Pad"
                AppendBulletItemArrow("blue", "Changing Pad: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Changing Pad Pocket: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Handle: Cut 2", sBodyText)
            Case "Portable High Chair"
                AppendBulletItemArrow("blue", "Chair Top: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Chair Bottom: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Waist Tie: Cut 2 On Fold", sBodyText)
                AppendBulletItemArrow("blue", "Adjustable Strap: Cut 2", sBodyText)
            Case "Car Seat Cover"
                AppendBulletItemArrow("blue", "Car Seat Cover: Cut 2", sBodyText)
                ' This is the last Case. A style name with no Case of its own gets no items from
                ' this method.
                AppendBulletItemArrow("blue", "Face Cover: Cut 2", sBodyText)
        End Select
    End Sub

End Module
