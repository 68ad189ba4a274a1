' Turns the numeric command id held in glCurrUserTool into calls on the CAD control, and sets the
' matching prompt on frmFullScreen.lblCmd. One-shot commands run at once and reset glCurrUserTool
' to 0. Align (2001) and mirror (2133) leave the id set, so CADMouseDown can match it on later
' clicks and finish the command. Those two steps share module and global state: glClickCount,
' glToolID, glEHandle0 and the gdpP0–gdpP3 points. The flip and group helpers work only on the
' current selection.
Option Strict Off
Option Explicit On

Imports DevExpress.XtraPrinting
Imports System.Drawing.Drawing2D
Imports DevExpress.XtraEditors
Imports System
Imports DevExpress.XtraRichEdit
Imports VB = Microsoft.VisualBasic
Imports System.Reflection

Module modCADCommands

    ''' <summary>
    ''' Shared prompt buffer; each branch overwrites it before copying it into the command label.
    ''' </summary>
    Dim sMsg As String

    ''' <summary>
    ''' Click counter for the align command. ProcessCommands sets it to 0 for ids 2001, 2241 and
    ''' 2133, and CADMouseDown steps it from 0 to 4 during alignment.
    ''' </summary>
    Friend glClickCount As Integer

    ''' <summary>
    ''' Runs the command once per call. Errors from any branch go to GeneralError with this method's
    ''' name. On that path the final redraw and focus are skipped.
    ''' </summary>
    Friend Sub ProcessCommands()

        Try
            'Clear command value for CADall ToolCall  
            CADAll.ClearCommand()

            'capture prev tool before selection is finished
            glPrevUserTool = glCurrUserTool
            ' An id with no matching case only gets the redraw and focus after the Select.
            ' Branches that leave glCurrUserTool non-zero keep the command alive for CADMouseDown.
            Select Case glCurrUserTool

                Case 2084
                    frmOpen.ShowDialog()

                Case 2210
                    Call CADAll.SelectAll()
                    Call CADAll.RedrawTool()
                    glCurrUserTool = 0

                Case 2070
                    Call CADAll.EraseTool()
                    Call CADAll.RedrawTool()
                    glCurrUserTool = 0

                Case 2120
                    sMsg = "Draw Line: CLICK or SNAP to set the first point.  CLICK, SNAP, or ENTER a distance to set the second point."
                    frmFullScreen.lblCmd.Text = sMsg
                    CADAll.LineTool()

                Case 2004
                    sMsg = "Draw Arc: CLICK or SNAP to set the first point.  CLICK or SNAP to set the second point.  CLICK or SNAP to set the third point."
                    frmFullScreen.lblCmd.Text = sMsg
                    CADAll.ArcTool()

                Case 2110
                    sMsg = "Intersect: CLICK on the object to lengthen or shorten.  CLICK on the object to which to lengthen or shorten."
                    frmFullScreen.lblCmd.Text = sMsg
                    CADAll.TrimTool()

                ' Id 2083 calls FlipHorizontal and 2089 calls FlipVertical. The label is cleared
                ' even when nothing is selected and no flip happens.
                Case 2083
                    'CLEAR THE COMMAND LABEL
                    frmFullScreen.lblCmd.Text = String.Empty
                    'CHECK IF A SELECTION OF POINTS HAS BEEN MADE
                    If CADAll.IsAnythingSelected() Then
                        Call FlipHorizontal()
                    End If

                Case 2089
                    'CLEAR THE COMMAND LABEL
                    frmFullScreen.lblCmd.Text = String.Empty
                    'CHECK IF A SELECTION OF POINTS HAS BEEN MADE
                    If CADAll.IsAnythingSelected() Then
                        Call FlipVertical()
                    End If

                Case 2135
                    sMsg = "Move Point: SNAP to the point to move.  CLICK or SNAP to move the selected point."
                    frmFullScreen.lblCmd.Text = sMsg
                    CADAll.DeSelectAll()
                    CADAll.MovePointTool()

                Case 2242
                    ' Measuring needs an existing selection. Without one, only the prompt is shown
                    ' and the command id stays set.
                    If Not CADAll.IsAnythingSelected Then
                        sMsg = "Measure: Please select objects to measure. Hold the Shift key down to select multiple objects or press the Select button on the left toolbar."
                        frmFullScreen.lblCmd.Text = sMsg
                    Else
                        Call GetSelectedLengths()
                    End If

                Case 2001
                    ' With no selection this branch does nothing at all, so glClickCount keeps
                    ' whatever value it had.
                    If CADAll.IsAnythingSelected Then
                        'REINITIALISE THESE VARIABLES TO INITIALISE ALIGNMENT PROCEDURE
                        glClickCount = 0
                        gActiveCAD.UserTool(4)
                        glToolID = gActiveCAD.GetCurrentToolId()
                        sMsg = "Align (AL): CLICK or SNAP to the first point on the selected object(s)."
                        frmFullScreen.lblCmd.Text = sMsg
                    End If

                Case 2130

                    'CLEAR ANY SELECTION BEFORE MEASURING THE ANGLE

                    CADAll.DeSelectAll()

                    CADAll.MeasureAngleTool()

                    glToolID = CADAll.GetCurrentToolId()

                    frmFullScreen.lblCmd.Text = "Measure Angle: SNAP to vertex or dart point.  SNAP to first end point.  SNAP to second end point."

                Case 2241
                    glClickCount = 0

                    gActiveCAD.UserTool(1)

                    glToolID = gActiveCAD.GetCurrentToolId()

                    frmFullScreen.lblCmd.Text = "Click to place location for text"

                Case 2136
                    ' Clears the stored entity handle before the distance tool starts.
                    glEHandle0 = 0
                    Call gActiveCAD.MeasureDistanceTool()
                    glToolID = gActiveCAD.GetCurrentToolId()

                Case 2221
                    CADAll.SnapObjectTool()

                Case 2220
                    CADAll.SnapMidPointTool()

                Case 2191
                    CADAll.RedrawTool()

                Case 2100
                    Call GroupPatterns()

                Case 2101
                    CADAll.ExplodeTool()
                    CADAll.UnloadUnusedSymbolDefinitions()
                    glCurrUserTool = 0


                Case 2034

                    ' Toggle: reads the construction-point flag into gbConstPoints and sets both
                    ' construction and handle points to its opposite. Handle points therefore
                    ' follow the construction state rather than their own previous value.
                    gbConstPoints = CADAll.GetConstructionPoint()
                    If Not gbConstPoints Then
                        CADAll.SetConstructionPoint(True)
                        CADAll.SetHandlePoint(True)

                    Else
                        CADAll.SetConstructionPoint(False)
                        CADAll.SetHandlePoint(False)
                    End If
                    CADAll.RedrawTool()
                    glCurrUserTool = 0

                Case 2133
                    glClickCount = 0
                    gActiveCAD.UserTool(1)
                    glToolID = gActiveCAD.GetCurrentToolId()
                    frmFullScreen.lblCmd.Text = "Click on Mirror Line"

                Case 2270
                    CADAll.ZoomAllTool()

                Case 2271
                    CADAll.ZoomInTool()

                Case 2272
                    CADAll.ZoomOutTool()

                Case 2273
                    CADAll.ZoomWindowTool()


            End Select
            ' Runs after every branch, including those that already redrew.
            Call CADAll.RedrawTool()

            gActiveCAD.Focus()

        Catch ex As Exception

            Dim st As String = MethodInfo.GetCurrentMethod.Name

            GeneralError(st, ex)

        End Try

    End Sub


    ''' <summary>
    ''' Looks up the symbol name for SymHandle and switches the control into that symbol's
    ''' definition section. It then walks every entity there with First/Next, applying the colour
    ''' and/or width chosen by the two flags. With both flags False, the walk still runs but changes
    ''' nothing.
    ''' </summary>
    Friend Sub ChangeSymbolProperties(ByVal bChangeWidth As Boolean, ByVal bChangeColor As Boolean, ByVal SymHandle As Long, ByVal NewColor As Color, ByVal NewWidth As Integer)

        Dim retval As Boolean

        Dim eHandle As Long
        Dim SymName As String
        Dim ret2 As Boolean

        Try

            SymName = gActiveCAD.GetSymbolName(SymHandle)

            retval = gActiveCAD.SetDefSection(SymName)

            ret2 = gActiveCAD.First(eHandle)
            ' First returns False for an empty definition, so the loop body never runs. Otherwise
            ' the loop ends when Next finds no further entity.
            Do While ret2

                If bChangeColor Then
                    'CHANGE COLOR
                    Call gActiveCAD.SetColor(eHandle, NewColor)
                End If

                If bChangeWidth Then
                    'CHANGE WIDTH
                    Call gActiveCAD.SetLineWidth(eHandle, NewWidth)
                End If

                ret2 = gActiveCAD.Next(eHandle)

            Loop

            ' Leaves the definition section opened by SetDefSection and returns to the entity
            ' section.
            retval = gActiveCAD.SetEntitySection()
            ret2 = gActiveCAD.NextSelected(SymHandle)

        Catch ex As Exception
            Dim st As String = MethodInfo.GetCurrentMethod.Name

            GeneralError(st, ex)
        End Try

    End Sub

    Friend Sub FlipVertical()
        'this is the generic method of mirroring items within CADALL
        Dim bp0 As Point2d
        Dim bp1 As Point2d
        Dim bp2 As Point2d
        Dim bp3 As Point2d
        Dim bp4 As Point2d

        '-----new piece of code from original mirror tool code---start---
        Dim center, point0, point1, dir_vec As Point2d
        '-----new piece of code end

        Try

            ' The control is hidden while the view changes. Zooming to the selection makes the
            ' view window frame the selected objects, so GetCurrentZoomBP returns corners around
            ' them.
            CADAll.Visible = False
            CADAll.ZoomSelectedTool()

            'SAVE THE CURRENT ZOOM WINDOW FOR ANY CALCULATIONS
            GetCurrentZoomBP(bp0, bp1)

            'bp2 BECOMES THE MIDPOINT ON THE X AXIS
            bp2.X = bp0.X + ((bp1.X - bp0.X) / 2)

            'bp2 BECOMES THE MIDPOINT ON THE Y AXIS
            bp2.Y = bp0.Y + ((bp1.Y - bp0.Y) / 2)

            ' The mirror line runs vertically through the centre of the view, so the selection is
            ' reflected left to right. Example: corners (0,0) and (10,4) give centre (5,2) and
            ' point1 (5,3), the line x = 5.
            center = bp2
            point0 = center
            point1 = center
            point1.Y = center.Y + 1


            'call utility to mirror selected by received line parameters
            CADAll.MirrorSelected(center.X, center.Y, point1.X, point1.Y, False)

            ' Shows the control again and zooms back out to the whole drawing.
            CADAll.Visible = True

            CADAll.ZoomAllTool()
        Catch ex As Exception

            Dim st As String = MethodInfo.GetCurrentMethod.Name

            GeneralError(st, ex)
        End Try
    End Sub

    Friend Sub FlipHorizontal()
        'this is the generic method of mirroring items within CADALL
        Dim bp0 As Point2d
        Dim bp1 As Point2d
        Dim bp2 As Point2d
        Dim bp3 As Point2d
        Dim bp4 As Point2d

        '-----new piece of code from original mirror tool code---begin----
        Dim center, point0, point1, dir_vec As Point2d
        '-----new piece of code end

        Try

            CADAll.Visible = False
            CADAll.ZoomSelectedTool()

            'SAVE THE CURRENT ZOOM WINDOW FOR ANY CALCULATIONS
            GetCurrentZoomBP(bp0, bp1)

            'bp2 BECOMES THE MIDPOINT ON THE X AXIS
            bp2.X = bp0.X + ((bp1.X - bp0.X) / 2)

            'bp2 BECOMES THE MIDPOINT ON THE Y AXIS
            bp2.Y = bp0.Y + ((bp1.Y - bp0.Y) / 2)


            'sets center to bp2
            center = bp2
            point0 = center

            point1 = center
            ' Here the line is horizontal through the centre. Corners (0,0) and (10,4) give (5,2)
            ' to (6,2), the line y = 2, so the selection is reflected top to bottom.
            point1.X = center.X + 1

            'call utility to mirror selected by received line parameters
            CADAll.MirrorSelected(center.X, center.Y, point1.X, point1.Y, False)

            CADAll.Visible = True

            CADAll.ZoomAllTool()
        Catch ex As Exception
            Dim st As String = MethodInfo.GetCurrentMethod.Name

            GeneralError(st, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Creates the unique symbol name before checking the selection. When something is selected, it
    ''' groups the selection into a symbol with an automatic reference point. A failed group shows a
    ''' message.
    ''' </summary>
    Friend Sub GroupPatterns()

        Dim retval As Boolean
        Dim sCADSymbolName As String

        sCADSymbolName = CADAll.GetNewUniqueSymbolName()

        If CADAll.IsAnythingSelected Then
            retval = CADAll.SymbolCreateAutoRefPoint(sCADSymbolName)
            If retval = False Then
                Dim sMsgNext As String = "Objects were not grouped.  Please try again."
                CustomBox(sMsgNext, 1)
                glCurrUserTool = 0
            Else
                'REDRAW
                Call CADAll.RedrawTool()

            End If
        End If

        ' Cleanup runs in every case, even with no selection: deselect, clear the command, abort
        ' the tool and reset the id.
        CADAll.DeSelectAll()
        CADAll.ClearCommand()
        Call CADAll.AbortTool()
        glCurrUserTool = 0
    End Sub

    ''' <summary>
    ''' X and Y are the clicked drawing coordinates. Only ids 2001 and 2133, left set by
    ''' ProcessCommands, react here; any other id ignores the click.
    ''' </summary>
    Friend Sub CADMouseDown(ByVal X As Double, ByVal Y As Double)

        Dim pHandle As Point
        pHandle.X = 4
        pHandle.Y = 4

        Dim dpP3 As Point2d

        Select Case glCurrUserTool

            Case 2001
                ' Clicks 1 and 2 store the source points gdpP0 and gdpP1 on the selection. Clicks
                ' 3 and 4 store the target points gdpP2 and gdpP3. The fourth click aligns and
                ' redraws. A fifth click only resets the counter and glToolID.
                If glClickCount = 0 Then
                    gdpP0.X = X
                    gdpP0.Y = Y
                    glClickCount = 1
                    frmFullScreen.lblCmd.Text = "Align (AL): Click or snap to the second point on the selected object(s)."

                ElseIf glClickCount = 1 Then
                    gdpP1.X = X
                    gdpP1.Y = Y
                    glClickCount = 2
                    frmFullScreen.lblCmd.Text = "Align  (AL): Click or snap to the first point on the target object."

                ElseIf glClickCount = 2 Then
                    gdpP2.X = X
                    gdpP2.Y = Y
                    glClickCount = 3
                    frmFullScreen.lblCmd.Text = "Align  (AL): Click or snap to the second point on the target object."
                ElseIf glClickCount = 3 Then
                    gdpP3.X = X
                    gdpP3.Y = Y
                    glClickCount = 4
                    AlignSelectedBP(gdpP0, gdpP1, gdpP2, gdpP3)
                    gActiveCAD.ZoomAllTool()
                    gActiveCAD.RedrawTool()
                ElseIf glClickCount = 4 Then
                    glClickCount = 0
                    glToolID = 0
                End If
            ' Single-click mirror: the entity found at the click supplies its points 0 and 1 as
            ' the mirror line. That entity is marked erased, then the selection is mirrored with
            ' True, where the flip helpers pass False. The selection is cleared and the command
            ' ends after this one click.
            Case 2133
                gdpP0.X = X
                gdpP0.Y = Y
                glEHandle0 = FindEntityBP(gdpP0)

                Dim out_type As Long = gActiveCAD.GetKind(glEHandle0)
                Dim bp0 As Point2d
                Dim bp1 As Point2d
                Call GetPointBP(glEHandle0, 0, bp0)
                Call GetPointBP(glEHandle0, 1, bp1)

                Dim retval As Boolean
                retval = gActiveCAD.SetErased(glEHandle0, True)
                MirrorSelectedBP(bp0, bp1, True)
                gActiveCAD.DeSelectAll()
                gActiveCAD.RedrawTool()
                glCurrUserTool = 0
        End Select

    End Sub
End Module
