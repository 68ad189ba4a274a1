' Hides and clears the back-drawing canvas, places a symbol chosen by style name, then shows it
' zoomed to fit.
Imports DevExpress.XtraBars

Partial Module modPMVBackDrawings
	Private ReturnVal As Boolean
	
	Friend Sub GetFoundationBackDrawing()
        gsDrawBackCAD.Visible = False
        gsDrawBackCAD.ClearDrawing()
		
        Dim gotBlock As Boolean
        Dim Filename As String
        Dim myPoint As Point2d
		
        ' Only style "F1101-W" places a symbol; any other style leaves the canvas empty.
        Select Case udtStyle.StyleName
            Case "F1101-W"
                Filename = "PaneledCorsetBack"
                PlaceBackDrawingSymbolBP(Filename, myPoint)
        End Select
		
		ReturnVal = gsDrawBackCAD.DeSelectAll
        gsDrawBackCAD.Visible = True

        gsDrawBackCAD.ZoomAllTool()
	End Sub
End Module
