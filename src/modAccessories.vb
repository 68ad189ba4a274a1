' Draws the chosen accessory style on the CAD control and fills the size combo boxes with ranges
' that suit that style. DrawAccessory points gActiveCAD at CAD1, hides and clears it, and resets
' the pocket size. It then calls the one routine that matches udtStyle.StyleName, and finally
' shows and zooms the drawing. LoadAccesoriesComboBoxes picks per-style bounds, scales them by
' udtGlobal.dUnits, lists the values and selects the current ones from udtAccess. Both read
' udtStyle.StyleName, so it must be set before either is called.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Module modAccessories

#Region "Drawing"

	Friend Sub DrawAccessory()

		' The drawing routines draw on whatever gActiveCAD points to, so it is set to CAD1 before
		' any of them runs.
		gActiveCAD = CAD1

		' The control stays hidden and empty until the chosen routine has finished drawing.
		gActiveCAD.Visible = False
		gActiveCAD.ClearDrawing()

		' The pocket size is reset on every draw, so a value set by a previously drawn style does
		' not carry over.
		udtSetting.UPocketHeight = 3
		udtSetting.UPocketWidth = 4

		' A style name with no Case here draws nothing, but the cleared canvas is still shown and
		' zoomed below.
		Select Case udtStyle.StyleName

			Case "Y1100-A"

				ExpandableTote()

			Case "Y1101-A"

				FlatTote()

			Case "Y1102-A"

				TravelWallet()

			Case "Y1103-A"

				Bandolier()

			Case "Y1104-A"

				TabletTote()

			Case "Y1105-A"

				HoldEverythingBag()

			Case "Y1106-A"

				FossilBag()

			Case "Y1107-A"

				RuchedSunHat()

			Case "Y1108-A"

				TieredScallopsPurse()

			Case "Y1109-A"

				BowTopBag()

			Case "Y1110-A"

				Pillbox()

			Case "Y1111-A"

				ShapedBeret()

			Case "Y1112-A"

				DartedBeret()

			Case "Y1113-A"

				GatheredClutch()

			Case "Y1114-A"

				PurseOrganizer()

		End Select

		gActiveCAD.Visible = True
		' Zooming runs after the control is visible again so the view fits the whole new drawing.
		gActiveCAD.ZoomAllTool()

	End Sub

#End Region

#Region "Unit Conversion"

	''' <summary>
	''' Styles without their own Case, such as Y1101-A, get the wide Case Else bounds. Y1104-A and
	''' Y1114-A never set the handle or circum bounds, so those stay 0 and the Length and Circum
	''' lists hold only 0.
	''' </summary>
	Friend Sub LoadAccesoriesComboBoxes()

		Dim lHachMinLength As Double
		Dim lHachMaxLength As Double

		Dim lLengthMinLength As Double
		Dim lLengthMaxLength As Double

		Dim lDepthMinLength As Double
		Dim lDepthMaxLength As Double

		Dim lHandleMinLength As Double
		Dim lHandleMaxLength As Double

		Dim lCircumMinLength As Double
		Dim lCircumMaxLength As Double

		Dim lStrapWidthMinWidth As Double = 0.25
		Dim lStrapWidthMaxWidth As Double = 4

		Dim i As Double

		Try

			Select Case udtStyle.StyleName

				Case "Y1100-A"

					lHachMinLength = 10
					lHachMaxLength = 20
					lLengthMinLength = 10
					lLengthMaxLength = 20
					lHandleMinLength = 1
					lHandleMaxLength = 10
					lCircumMinLength = 3
					lCircumMaxLength = 10
					lDepthMinLength = 2
					lDepthMaxLength = 10

				Case "Y1102-A"

					lHachMinLength = 9
					lHachMaxLength = 20
					lLengthMinLength = 10
					lLengthMaxLength = 20
					lHandleMinLength = 1
					lHandleMaxLength = 10
					lCircumMinLength = 3
					lCircumMaxLength = 10
					lDepthMinLength = 1
					lDepthMaxLength = 25

				Case "Y1103-A"

					lHandleMinLength = 40
					lHandleMaxLength = 80
					lLengthMinLength = 4
					lLengthMaxLength = 8
					lHachMinLength = 1
					lHachMaxLength = 10
					lCircumMinLength = 3
					lCircumMaxLength = 10
					lDepthMinLength = 1
					lDepthMaxLength = 25

				Case "Y1104-A"

					lHachMinLength = 8
					lHachMaxLength = 20
					lLengthMinLength = 10
					lLengthMaxLength = 20
					lDepthMinLength = 1
					lDepthMaxLength = 6
					lStrapWidthMinWidth = 0.25
					lStrapWidthMaxWidth = 2

				Case "Y1114-A"

					lHachMinLength = 4
					lHachMaxLength = 20
					lLengthMinLength = 4
					lLengthMaxLength = 20
					lDepthMinLength = 1
					lDepthMaxLength = 6
					lStrapWidthMinWidth = 0.25
					lStrapWidthMaxWidth = 2

				Case Else

					lHachMinLength = 1
					lHachMaxLength = 30
					lLengthMinLength = 1
					lLengthMaxLength = 30
					lHandleMinLength = 1
					lHandleMaxLength = 30
					lCircumMinLength = 3
					lCircumMaxLength = 40
					lDepthMinLength = 1
					lDepthMaxLength = 25

			End Select

#Region "Height"

			i = 0
			cmbHeight.Properties.Items.Clear()

			' Bounds are rounded with CInt after scaling. For Y1100-A with dUnits 2.54, the list
			' runs from CInt(25.4)=25 to CInt(50.8)=51 in whole steps.
			For i = CInt(lHachMinLength * udtGlobal.dUnits) To CInt(lHachMaxLength * udtGlobal.dUnits)

				cmbHeight.Properties.Items.Add(i)

			Next i

			' The shown text is the stored value scaled and rounded, and it may lie outside the
			' listed range.
			cmbHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString

#End Region

#Region "Width"

			i = 0
			cmbWidth.Properties.Items.Clear()

			For i = CInt(lLengthMinLength * udtGlobal.dUnits) To CInt(lLengthMaxLength * udtGlobal.dUnits)

				cmbWidth.Properties.Items.Add(i)

			Next i

			cmbWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString

#End Region

#Region "Length"

			i = 0
			cmbLength.Properties.Items.Clear()

			For i = CInt(lHandleMinLength * udtGlobal.dUnits) To CInt(lHandleMaxLength * udtGlobal.dUnits)

				cmbLength.Properties.Items.Add(i)

			Next i

			cmbLength.Text = CInt(udtAccess.Length * udtGlobal.dUnits).ToString

#End Region

#Region "Depth"

			i = 0
			cmbDepth.Properties.Items.Clear()

			For i = CInt(lDepthMinLength * udtGlobal.dUnits) To CInt(lDepthMaxLength * udtGlobal.dUnits)

				cmbDepth.Properties.Items.Add(i)

			Next i

			cmbDepth.Text = CInt(udtAccess.Depth * udtGlobal.dUnits).ToString

#End Region

#Region "Circum"

			i = 0
			cmbCircum.Properties.Items.Clear()

			For i = CInt(lCircumMinLength * udtGlobal.dUnits) To CInt(lCircumMaxLength * udtGlobal.dUnits)

				cmbCircum.Properties.Items.Add(i)

			Next i

			cmbCircum.Text = CInt(udtAccess.Circum * udtGlobal.dUnits).ToString

#End Region

#Region "Strap Length"

			i = 0
			cmbStrapLength.Properties.Items.Clear()

			' Strap length uses fixed bounds of 4 to 80 for every style.
			For i = CInt(4 * udtGlobal.dUnits) To CInt(80 * udtGlobal.dUnits)

				cmbStrapLength.Properties.Items.Add(i)

			Next i

			cmbStrapLength.Text = CInt(udtAccess.StrapLength * udtGlobal.dUnits).ToString

#End Region

#Region "Strap Width"

			i = 0
			cmbStrapWidth.Properties.Items.Clear()

			' These bounds are not rounded and the step is 0.25, so i must stay a Double. With the
			' defaults and dUnits 1, the list runs 0.25, 0.5 … 4, which is 16 entries.
			For i = (lStrapWidthMinWidth * udtGlobal.dUnits) To (lStrapWidthMaxWidth * udtGlobal.dUnits) Step 0.25

				cmbStrapWidth.Properties.Items.Add(i)

			Next i

			cmbStrapWidth.Text = (udtAccess.StrapWidth * udtGlobal.dUnits).ToString

#End Region


#Region "Seperation Seam Intake"

			cmbSeams.Properties.Items.Clear()

			' With iUnits 0, the list runs from 0 to 1.25 in eighths (11 entries) and SeamAll is
			' shown as stored. With iUnits 1, a fixed list is used and each eighth of SeamAll maps
			' to one of its entries. A SeamAll value outside those nine leaves the text unchanged.
			Select Case udtGlobal.iUnits
				Case 0

					i = 0
					Do Until i > 1.25
						cmbSeams.Properties.Items.Add(i)
						i = i + 0.125
					Loop

					cmbSeams.Text = (udtSetting.SeamAll).ToString

				Case 1

					cmbSeams.Properties.Items.Add(0)
					cmbSeams.Properties.Items.Add(0.3)
					cmbSeams.Properties.Items.Add(0.6)
					cmbSeams.Properties.Items.Add(1)
					cmbSeams.Properties.Items.Add(1.3)
					cmbSeams.Properties.Items.Add(1.6)
					cmbSeams.Properties.Items.Add(2)
					cmbSeams.Properties.Items.Add(2.5)
					cmbSeams.Properties.Items.Add(3)

					Select Case udtSetting.SeamAll
						Case Is = 0
							cmbSeams.Text = "0"
						Case Is = 0.125
							cmbSeams.Text = " 0.3"
						Case Is = 0.25
							cmbSeams.Text = " 0.6"
						Case Is = 0.375
							cmbSeams.Text = "1"
						Case Is = 0.5
							cmbSeams.Text = " 1.3"
						Case Is = 0.625
							cmbSeams.Text = "1.6"
						Case Is = 0.75
							cmbSeams.Text = " 2"
						Case Is = 0.875
							cmbSeams.Text = "2.5"
						Case Is = 1
							cmbSeams.Text = "3"
					End Select

			End Select


#End Region

		Catch ex As Exception

			' Any failure is passed to GeneralError with this method's name, and boxes filled
			' before the failure keep their items.
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)

		End Try

	End Sub

#End Region

End Module
