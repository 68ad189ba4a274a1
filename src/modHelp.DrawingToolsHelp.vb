' Builds the HTML help page for one drawing-tool topic by appending to the caller's sBodyText: a
' heading with the requested topic name, then text rows and arrow bullet lists for that topic,
' then one or more images. A Select Case on the exact topic name picks the content, and each
' branch leaves an image path and caption in sImagePath and sCaption. The single
' PlaceHelpImageBelow call after the Select emits that last image. Topics with several pictures
' place the earlier ones inside their branch, then overwrite the two variables for the final call.
' Names that match no label get a page asking the user to pick an item, with a default image.
' sCaption and sColSpan are not declared in this procedure, so they are state shared with the rest
' of the module or program.
Partial Module modHelp

    ''' <summary>
    ''' Appends to sBodyText rather than replacing it, so any text the caller already holds stays in
    ''' front of the new heading. sHelpItem is compared against the Case labels as a whole string,
    ''' so spelling, spacing and punctuation must agree exactly, as in "Select - Shift Key" or
    ''' "Construction Pts". Any other value, including an empty string, produces the fallback page.
    ''' </summary>
    Friend Sub GetSFSHelpItem(ByVal sHelpItem As String, ByRef sBodyText As String)

        ' Assigned in every branch, Case Else included, so the final PlaceHelpImageBelow after the
        ' Select always receives a path. Any new branch must set it too.
        Dim sImagePath As String
        ' Topic images sit in an SFSHelp subfolder under this directory, so "Align" resolves to
        ' gsSystemPath & "\Help\Images\SFSHelp\align1.png". The fallback image comes from this
        ' directory itself. Because of the trailing backslash here, the per-topic paths start with
        ' the folder name and no separator.
        Dim sImageDir As String = gsSystemPath & "\Help\Images\"
        ' Reset on every call because sCaption outlives the call. Case Else never assigns it, so
        ' without this reset an unknown topic would show the caption left by the previous topic
        ' instead of falling back to the topic name after the Select.
        sCaption = ""

        ' Written before the Select, so every page, the fallback page included, is titled with the
        ' raw sHelpItem text. A branch with two labels therefore shows whichever label the caller
        ' passed.
        InsertHelpH1(sHelpItem, sBodyText)

        ' Most branches share one shape: optional intro rows, bullet lists bracketed by
        ' CreateBulletListRowHTML and EndBulletListRowHTML, then the image path and caption. For
        ' single-image topics it does not matter where in the branch sImagePath and sCaption are
        ' set, since nothing reads them until after End Select.
        Select Case sHelpItem
            ' Single-image topic: the path and caption are set first but only used by the call
            ' after End Select.
            Case "Align"
                sImagePath = sImageDir & "SFSHelp\align1.png"
                sCaption = sHelpItem
                InsertHelpRow("Align (AL) rotates a piece to meet another piece.  It can be used to create collars and facings and to check the shape of curves and other pattern parts that must match.", sBodyText)
                ' Opens a bullet list row spanning sColSpan columns. In every branch each open is
                ' matched by an EndBulletListRowHTML before the branch ends, and changes should
                ' keep them paired.
                CreateBulletListRowHTML(sColSpan, sBodyText)
                ' GetArrowColor is called again for each bullet, so each arrow takes whatever
                ' color it returns at that moment.
                AppendBulletItemHTMLArrow(GetArrowColor, "Select the objects to align and choose Align (AL) from the Measure menu or top toolbar.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "SNAP to the first point on the selected objects.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "SNAP to the second point on the selected objects.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "SNAP to the first point on the target objects.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "SNAP to the second point on the target objects.", sBodyText)
                EndBulletListRowHTML(sBodyText)

            ' The arc steps follow the order start point, end point, then mid point, matching the
            ' prompts the command gives.
            Case "Arc"
                sImagePath = sImageDir & "SFSHelp\arcs.png"
                sCaption = sHelpItem
                InsertHelpRow("Arc (AR) creates a three point arc when the two end points and a point along the arc are specified.  This object is used to create armscye, neckline, waistline, and other precise curves.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Choose Arc (AR) from the Create menu or top toolbar.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "CLICK or SNAP to place the start point for the arc.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "CLICK, SNAP, or ENTER a distance to place the end point of the arc.  A rubberbanding arc will appear to guide you in placing the mid point.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "CLICK, SNAP, or ENTER a distance for the arc mid point.", sBodyText)
                EndBulletListRowHTML(sBodyText)

            ' Two labels share this branch, so both names give the same bullets and image, while
            ' the heading and caption repeat whichever label came in.
            Case "Change Object Settings", "Change Properties"
                sImagePath = sImageDir & "SFSHelp\change.png"
                sCaption = sHelpItem
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To change the color, style, or width of existing objects, select the desired objects to change and choose Change Object Properties (CH) from the Utilities menu.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Check the box next to each property that you wish to change to enable it.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Make the desired changes and press Apply.", sBodyText)
                EndBulletListRowHTML(sBodyText)

            ' Two images: the first is emitted inside the branch, and the second is left in
            ' sImagePath and sCaption for the call after End Select.
            Case "Clicking"
                InsertHelpRow("There is one concept essential to the successful use of the Pattern Design:  Clicking and Snapping.  Some commands require clicking on an object or anywhere inside the drawing screen and other commands require snapping to an existing point on the screen.  It is critical that these instructions be followed every time.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Clicking is indicated when the program needs input but finding an exact point is not critical.  ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To CLICK, Press down on the LEFT mouse button and then, without dragging the mouse, let up the LEFT mouse button.  ", sBodyText)
                EndBulletListRowHTML(sBodyText)
                ' clicksnap2.png is also the first image of the Snapping topic, captioned there
                ' for the right mouse button instead of the left.
                sImagePath = sImageDir & "SFSHelp\clicksnap2.png"
                sCaption = "CLICK with LEFT mouse button"
                ' Emitted now because the next two assignments overwrite sImagePath and sCaption.
                ' Moving this call below them would lose the left-button picture.
                PlaceHelpImageBelow(sImagePath, sCaption)

                ' Not placed here, because the shared call after the Select emits it. An extra
                ' PlaceHelpImageBelow here would show it twice.
                sImagePath = sImageDir & "SFSHelp\clicksnap1.png"
                sCaption = "CLICK, SNAP on the Command Line"

            ' No intro row, only the bullet list and a single image captioned with the topic name.
            Case "Command Line"
                sImagePath = sImageDir & "SFSHelp\commandline.png"
                sCaption = sHelpItem
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Once a command has been selected, instructions for using the command appear on the Command Line below the top toolbar. ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The Command Line will guide you through using all of the Pattern Design commands. ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Watch the Command Line for instructions on when to Click and when to Snap.", sBodyText)
                EndBulletListRowHTML(sBodyText)

            ' Three images: two are placed inside the branch, and the third is placed by the final
            ' call.
            Case "Construction Pts"
                InsertHelpRow("Construction points appear as a tiny ""x"" on each object and do not print.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Moving constructions points will change the shape or the location of the object on the screen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Construction points cannot be deleted without deleting the object.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "They mark the start point and end point of each line; the start point, mid point, and end point of each arc; the four corners of a rectangle; the mid point of a circle, and one point on the circumference of the circle.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Construction Points can be turned on or off in drawings to aid in locating points for snapping and moving.  This utility is an on / off toggle.  ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "When construction points are on and objects are UNGROUPED, the tiny Xs will define each object (line, arc, etc.) will be visible.  When construction points are off and objects are UNGROUPED, the tiny Xs will not be visible.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "When construction points are on and objects are GROUPED, an asterisk will appear in the center of each grouped object.  When construction points are off and objects are GROUPED the askterisk will not be visible.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                ' The text strings are HTML fragments. Doubled quotes are how a VB string literal
                ' holds the quotes around the class attribute.
                InsertHelpRow("<span class=""txt-dkred""><strong>NOTE:  </strong></span>Zoom in to view the constuction points to determine if the boundary of a pattern is closed. ", sBodyText)

                sImagePath = sImageDir & "SFSHelp\constructionpoints.png"
                sCaption = sHelpItem
                ' First image, captioned with the topic name before the variables are reused.
                PlaceHelpImageBelow(sImagePath, sCaption)

                sImagePath = sImageDir & "SFSHelp\cponoff.png"
                sCaption = "Construction Points On / Objects Ungrouped"

                ' Second image. The path and caption were replaced just above, so this call must
                ' stay after those two assignments.
                PlaceHelpImageBelow(sImagePath, sCaption)

                ' Third image, left for the call after End Select.
                sImagePath = sImageDir & "SFSHelp\cpgroupedonoff.png"
                sCaption = "Constructions Points On / Objects Grouped"

            ' Two images. clicksnap1.png is reused from the Clicking topic with a caption about
            ' direct distance instead.
            Case "Direct Distance Entry"
                InsertHelpRow("Direct distance entry allows you to draw, edit, and move objects to exact dimensions or locations.  To draw a line of a specific length using direct distance entry:", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Choose Line (LI) from the Create menu and CLICK or SNAP to place the first point.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Drag the mouse in the direction to draw the line.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "On the keyboard, type the desired length of the line and press the ENTER key.  The length entered will appear on the command line and the line will be drawn the specified length.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Direct distance entry will work the same way for moving objects specific distances.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Watch the Command Line for direct distance entry prompts in other tools.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                InsertHelpRow("<span class=""txt-dkred""><strong>NOTE:  </strong></span>Direct Distance Entry can be used with tools that do not display prompts on the Command Line such as Move Objects.", sBodyText)

                sImagePath = sImageDir & "SFSHelp\clicksnap1.png"
                sCaption = "Direct Distance on the Command Line"
                ' Emitted before the variables are reused for the keyboard picture below.
                PlaceHelpImageBelow(sImagePath, sCaption)

                ' Left for the shared call after the Select.
                sImagePath = sImageDir & "SFSHelp\directdistance.png"
                sCaption = "Type distance on the keyboard, press Enter"

            ' Single image captioned with the topic name. The Flip Vertical branch below mirrors
            ' this one with the vertical-axis wording and file.
            Case "Flip Horizontal"
                sImagePath = sImageDir & "SFSHelp\fliph.png"
                sCaption = sHelpItem
                InsertHelpRow("Flip Horizontal (FH) changes the orientation of objects right side up or upside down around a horizontal axis.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select the objects to be flipped.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Choose Flip Horizontal (FH) from the Tools menu or the top toolbar.  The objects will be flipped up side down or right side up around horizontal axis.", sBodyText)
                EndBulletListRowHTML(sBodyText)

            Case "Flip Vertical"
                sImagePath = sImageDir & "SFSHelp\flipv.png"
                sCaption = sHelpItem
                InsertHelpRow("Flip Vertical (FV) changes the orientation of objects from left to right or right to left around a vertical axis.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select the objects to be flipped.  ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Choose Flip Vertical (FV) from the Tools menu or the top toolbar.  The objects will be flipped left to right or right to left around a vertical axis.", sBodyText)
                EndBulletListRowHTML(sBodyText)

            ' Group sets its image after the text. The order does not change the output, because
            ' the image is placed only after End Select. Ungroup reuses the same picture.
            Case "Group"
                InsertHelpRow("Group Objects (CTRL G) ""blocks"" groups of objects so they act as one object. Group Objects also prepares patterns so they can be moved around on the Print screen as a single unit to increase printing efficiency.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select the objects to be grouped.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Choose Group Objects (CTRL G) from the Utilities menu or top toolbar. ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The selected objects will be grouped and can be moved around on the screen as one unit.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The construction points will disappear when the pattern has been grouped successfully.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Grouped objects cannot be edited into other shapes. Objects must be ungrouped before they can be edited.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                sImagePath = sImageDir & "SFSHelp\groupobjects.png"
                sCaption = sHelpItem

            Case "Intersect"
                InsertHelpRow("Intersect lengthens or shortens objects to meet other objects.  The Intersect (IN) command only functions on lines and arcs.  Intersect is useful for cleaning up areas of the pattern where lines cross but are supposed to end in a point or a T-shaped intersection.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Choose the Intersect command from the Tools menu or the top toolbar. ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "CLICK on the object to be trimmed or extended.   CLICK directly on the object and not on a construction point.  The side of the object clicked will be the side of the object retained after Intersect.  ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "CLICK on the object to trim or extend to. ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The first object will be trimmed or extended to the second object.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                ' This note goes through InsertHelpNoteHTML, while Construction Pts and Direct
                ' Distance Entry build their notes with a styled span passed to InsertHelpRow.
                InsertHelpNoteHTML("Intersect DOES Not function with the Parabola Or Curve objects.", sBodyText)

                sImagePath = sImageDir & "SFSHelp\intersect.png"
                sCaption = sHelpItem

            ' Keys and Pan share this page. The lists nest with three opens and three closes. The
            ' CONTROL sub-list opens before the outer list closes, and the SHIFT sub-list opens
            ' after the SHIFT bullet.
            Case "Keys", "Pan"
                InsertHelpRow("Special Keys", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "<strong>SPACE BAR: </strong>  To speed the editing process, press the SPACE BAR to repeat the last command.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "<strong>ESCAPE:</strong>  Press the ESCAPE key to indicate completion of a task or to abort a command.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "<strong>DELETE:</strong>  Select objects to be erased and press the DELETE key OR choose Delete from the Edit menu or Touch Mode toolbar to remove selected objects from the drawing.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "<strong>ALT:</strong>  Hold the ALT key down and click and drag with the left mouse button to PAN the screen.  Press Escape to end Pan.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "<strong>CONTROL:</strong>  Hold the Control key down to draw a perfectly straight line.", sBodyText)
                ' Second open before any close: the three orthogonal-mode bullets sit between this
                ' open and the close just after them, under the CONTROL item.
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The Control key constrains the cursor to move orthogonally (Ortho Mode) - exactly horizontal or exactly vertical. ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "In addition, you can use the built in ""trap angle"" to draw orthogonal lines.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "As the cursor gets close to 0, 90,180, or 270 degrees, it will ""snap"" exactly horizontal or vertical.", sBodyText)
                EndBulletListRowHTML(sBodyText)
                ' This bullet goes back into the outer list, since the CONTROL sub-list was closed
                ' on the line above.
                AppendBulletItemHTMLArrow(GetArrowColor, "<strong>SHIFT:</strong>  The SHIFT key is used to build selection sets. ", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Hold the SHift key down and CLICK on an object one at a time to SELECT or DESELECT it. ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Objects will turn <span class=""txt-dkred txt-lg""><strong>RED </strong></span>as they become selected.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Objects MUST BE SELECTED before they can be edited.", sBodyText)
                EndBulletListRowHTML(sBodyText)
                ' Two closes in a row. The first ends the SHIFT sub-list, and the second ends the
                ' list opened at the start of the branch. Removing either leaves the opens and
                ' closes unbalanced.
                EndBulletListRowHTML(sBodyText)

                ' The Control-key picture is placed now. The Shift-key picture below is left for
                ' the final call.
                sImagePath = sImageDir & "SFSHelp\controlkey.png"
                sCaption = "Control Key"
                PlaceHelpImageBelow(sImagePath, sCaption)

                ' Same file and bullet text as the Select - Shift Key topic, captioned "Shift Key"
                ' here rather than with the topic name.
                sImagePath = sImageDir & "SFSHelp\shiftkey.png"
                sCaption = "Shift Key"

            ' Single-image topic with no intro row.
            Case "Line"
                sImagePath = sImageDir & "SFSHelp\lines.png"
                sCaption = sHelpItem
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Choose Line (LI) from the Create menu or top toolbar.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "CLICK or SNAP to place the first point.  A rubberbanding line will appear.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "CLICK, SNAP, or ENTER a distance for the second point.", sBodyText)
                EndBulletListRowHTML(sBodyText)

            ' Measure has no bullet list, only two text rows. Of the four methods it names, Tape
            ' Measure has no Case label in this Select, so asking for it gives the fallback page.
            Case "Measure"
                sImagePath = sImageDir & "SFSHelp\measure1.png"
                sCaption = sHelpItem
                InsertHelpRow("The Pattern Design provides four methods for measuring objects: the Command Line, Measure Distance (MS), Measure Angle (MA), and Tape Measure (TM). ", sBodyText)

                InsertHelpRow("The Command Line is the fastest way to measure.  Select one or more objects by CLICKING on them or dragging a selection window around them. Hold the Shift key down to select multiple objects. The lengths of all of the selected objects will be displayed on the command line.", sBodyText)

            ' Uses measure2.png, while Measure Distance below uses measure4.png. Each file is tied
            ' to its label only by these literals.
            Case "Measure Angle"
                sImagePath = sImageDir & "SFSHelp\measure2.png"
                sCaption = sHelpItem
                InsertHelpRow("Measure Angle (MA) determines the angle between two lines and reports the result.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Choose Measure Angle from the Measure menu, the side toolbar, or type MA.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "SNAP to the vertex of the angle (point where two lines intersect or meet at a point; often the point of a dart.)  A rubberbanding line connects the starting point to the current cursor location.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "SNAP to the first end point.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "SNAP to the second end point.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The angle is displayed in degrees on the Measure Angle docker.", sBodyText)
                EndBulletListRowHTML(sBodyText)

            Case "Measure Distance"
                sImagePath = sImageDir & "SFSHelp\measure4.png"
                sCaption = sHelpItem
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Choose Measure Distance from the Measures menu.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "SNAP to each point to measure.", sBodyText)
                EndBulletListRowHTML(sBodyText)

            ' Single image. The bullets describe dragging selected objects, and no intro row comes
            ' before the list.
            Case "Move Objects"
                sImagePath = sImageDir & "SFSHelp\moveobjects.png"
                sCaption = sHelpItem
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To move objects, select the objects to move.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The cursor style will change to look like four arrows pointing in opposite directions as the cursor moves over the selected objects.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "CLICK or SNAP to a point on any of the objects.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Drag the mouse in the direction to move the selected objects.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "CLICK, SNAP, or ENTER a distance to move the objects.", sBodyText)
                EndBulletListRowHTML(sBodyText)

            ' Two balanced lists, one per procedure, and two images in the same order: the first
            ' placed inside the branch, the second by the final call.
            Case "Move Point"
                InsertHelpRow("Move Point (MP) moves a point on an object to a new location changing the size or shape of the objects that are defined by that point.", sBodyText)

                InsertHelpRow("To move one point on one object:", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Choose the Move Point (MP) command from the Tools menu or top toolbar.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "CLICK on the object containing the point to be moved.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "SNAP to the point to be moved.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "CLICK, SNAP or ENTER a distance to set the point in the new location.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                InsertHelpRow("To move a point shared by two or more objects:", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Choose the Move Point (MP) command from the Tools menu or top toolbar.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "SNAP to the point shared by two or more objects to be moved.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "After the points are selected, all objects with points at the location defined in step 2 will drag with the cursor to provide a dynamic preview of the objects.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "CLICK, SNAP, or ENTER a distance to set the points in a new location. The point is moved to the new location and the size and/or shape of the selected objects are changed.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                sImagePath = sImageDir & "SFSHelp\moveonepoint.png"
                sCaption = "Move ONE point on ONE object"
                ' Emitted before the shared-points picture overwrites the variables.
                PlaceHelpImageBelow(sImagePath, sCaption)

                sImagePath = sImageDir & "SFSHelp\movemultiplepoints.png"
                sCaption = "Move SHARED points"

            ' Single image. The intro row covers both Open and Merge, since no separate Merge
            ' label exists in this Select.
            Case "Open Files"
                sImagePath = sImageDir & "SFSHelp\openfiles.png"
                sCaption = sHelpItem
                InsertHelpRow("To open existing Pattern Design files, choose Open (CTRL O) or Merge (FM) from the File menu.  The Open command clears the current drawing window before opening the selected file.  The Merge command retains the objects in the current drawing and adds the selected file to existing objects.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "If necessary, change the path and drive to locate the file you wish to open and then select the desired file to open.  A preview will appear in the preview window.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Uncheck the ""Ungroup All Patterns"" box if you do not wish to ungroup the patterns when they are opened onto the Pattern Design drawing screen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select the file name from the list box and press Open.  The dialog box closes and the selected file opens.", sBodyText)
                EndBulletListRowHTML(sBodyText)

            ' Repeats the three CONTROL sub-bullets from the Keys topic and reuses its
            ' controlkey.png, captioned "Control Key" rather than the topic name.
            Case "Ortho Mode"
                InsertHelpRow("Ortho Mode is the ability to draw a line exactly horizontal or exactly vertical.", sBodyText)

                InsertHelpRow("To toggle Ortho Mode, hold the Control key down to draw a perfectly straight line.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The Control key constrains the cursor to move orthogonally (Ortho Mode) - exactly horizontal or exactly vertical. ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "In addition, you can use the built in ""trap angle"" to draw orthogonal lines.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "As the cursor gets close to 0, 90,180, or 270 degrees, it will ""snap"" exactly horizontal or vertical.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                sImagePath = sImageDir & "SFSHelp\controlkey.png"
                sCaption = "Control Key"

            ' One image, with text rows both before and after the single bullet list.
            Case "Select Objects"
                sImagePath = sImageDir & "SFSHelp\selectwindow.png"
                sCaption = sHelpItem
                InsertHelpRow("To edit objects, they must first be selected.  Selecting the correct objects is critical to obtaining the desired results. Selection commands are found on the Edit menu or side toolbar.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The Selection Arrow is the default mode for the Pattern Design.  Select objects one at a time by CLICKING on them with the LEFT mouse button or several at once by dragging a selection window around a group of objects.  When the objects are selected, they will change to the color RED.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select All (SA) selects all visible objects in the drawing.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select Adjoining (SJ) selects all objects that form a continuous boundary with the first object selected.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select Crossing (SC) selects all visible objects inside or touching a user-drawn rectangle.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select by Object selects all objects that are the same as the selected object (line, arc, circle, etc.)", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select by Type selects all objects that are the same as the selected object (sew line, cut line, ,etc.)", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Reverse Select reverses the selection set", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select Symbols selects all symbols that are the same as the currently selected symbol", sBodyText)
                EndBulletListRowHTML(sBodyText)

                InsertHelpRow("It is sometimes easier to select a larger set of objects and then deselect unwanted objects than it is to avoid selecting unwanted objects in the first place.   Use the Shift key and click with the left mouse button to build selection sets. To deselect objects, hold down the Shift key and click on the object with the Left mouse button.", sBodyText)

            ' The label includes a spaced dash, so a caller must pass exactly this string to reach
            ' this branch.
            Case "Select - Shift Key"
                sImagePath = sImageDir & "SFSHelp\shiftkey.png"
                sCaption = sHelpItem
                ' The bold tag is raw markup inside the row text, like the span used for the red
                ' word in the bullets below.
                InsertHelpRow("The <strong>SHIFT </strong>key can be used to build selection sets.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Hold the SHift key down and CLICK on an object one at a time to SELECT or DESELECT it. ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Objects will turn <span class=""txt-dkred txt-lg""><strong>RED </strong></span>as they become selected.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Objects MUST BE SELECTED before they can be edited.", sBodyText)
                EndBulletListRowHTML(sBodyText)

            ' Opens with the same paragraph as Clicking, followed by the right-button bullets.
            Case "Snapping"
                InsertHelpRow("There is one concept essential to the successful use of the Pattern Design:  Clicking and Snapping.  Some commands require clicking on an object or anywhere inside the drawing screen and other commands require snapping to an existing point on the screen.  It is critical that these instructions be followed every time.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Snapping is indicated when an exact location or point is required to execute the command.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To SNAP, move the cursor near the object or point and press down on the RIGHT mouse button and then let up the RIGHT mouse button.  The right mouse button has been programmed with the Snap to Nearest Point command.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Watch the Command Line for instructions on when to Click and when to Snap.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                sImagePath = sImageDir & "SFSHelp\clicksnap2.png"
                sCaption = "SNAP with RIGHT mouse button"
                ' First image, the same clicksnap2.png as in Clicking but with the right-button
                ' caption.
                PlaceHelpImageBelow(sImagePath, sCaption)

                sImagePath = sImageDir & "SFSHelp\clicksnap.png"
                ' This empty caption is replaced by "Snapping" after End Select, so the final
                ' image is captioned with the topic name. Without this assignment, the
                ' right-button caption from the first image would carry over to the second.
                sCaption = ""

            ' Reuses groupobjects.png from the Group topic, captioned "Ungroup" through the topic
            ' name.
            Case "Ungroup"
                sImagePath = sImageDir & "SFSHelp\groupobjects.png"
                sCaption = sHelpItem

                InsertHelpRow("UnGroup Objects (CTRL U) is used to break apart patterns that have been grouped so they can be edited.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select the grouped objects to be ungrouped.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Choose the UnGroup Objects (CTRL U) command from the Utilities menu or top toolbar.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The objects will be ungrouped and ready for editing.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "If the Construction Points are on and grouped objects are ungrouped, you will now see the Construction Points.", sBodyText)
                EndBulletListRowHTML(sBodyText)

            ' Two images, viewzoomall.png and viewzoomwindow.png, which are different files from
            ' those used by the single Zoom All and Zoom Window topics.
            Case "Zooms"
                InsertHelpRow("Zooms provide the ability to view the entire drawing at its maximum magnification or some smaller portion of the drawing.  This allows precise editing.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Zoom All (ZA) makes the entire drawing appear on the screen at its largest magnification.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Zoom Window (ZW) allows you to drag a window around an area to magnify its contents.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                sImagePath = sImageDir & "SFSHelp\viewzoomall.png"
                sCaption = "Zoom All"
                ' First image placed here, before the variables are set for the Zoom Window
                ' picture.
                PlaceHelpImageBelow(sImagePath, sCaption)

                sImagePath = sImageDir & "SFSHelp\viewzoomwindow.png"
                sCaption = "Zoom Window"

            ' Repeats the intro paragraph and first bullet of Zooms but shows zoomall.png instead.
            Case "Zoom All"
                InsertHelpRow("Zooms provide the ability to view the entire drawing at its maximum magnification or some smaller portion of the drawing.  This allows precise editing.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Zoom All (ZA) makes the entire drawing appear on the screen at its largest magnification.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                sImagePath = sImageDir & "SFSHelp\zoomall.png"
                sCaption = "Zoom All"

            ' Repeats the intro paragraph and second bullet of Zooms, with zoomwindow.png as its
            ' only image.
            Case "Zoom Window"
                InsertHelpRow("Zooms provide the ability to view the entire drawing at its maximum magnification or some smaller portion of the drawing.  This allows precise editing.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Zoom Window (ZW) allows you to drag a window around an area to magnify its contents.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                sImagePath = sImageDir & "SFSHelp\zoomwindow.png"
                sCaption = "Zoom Window"

            ' Reached by any name without a label. sCaption is not set here, so it stays empty
            ' from the reset at entry and becomes sHelpItem after the Select. For example, "Tape
            ' Measure" gives a "Tape Measure" heading, the prompt, and this image captioned "Tape
            ' Measure". An empty sHelpItem leaves both the heading and the caption empty.
            Case Else
                InsertCenteredLineHTML("Please select a help item from list on the left.", sBodyText)

                ' Taken directly from the Images directory rather than the SFSHelp subfolder.
                sImagePath = sImageDir & "FinallyItFits.png"
        End Select

        ' Only Snapping, which sets it to empty, and Case Else, which never sets it, reach here
        ' with an empty caption. Every other branch assigns a non-empty one.
        If sCaption = "" Then sCaption = sHelpItem
        ' The one image call that every branch reaches. For single-image topics it is the only
        ' image, and for multi-image topics it is the last.
        PlaceHelpImageBelow(sImagePath, sCaption)

    End Sub
End Module
