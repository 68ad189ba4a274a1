' Backs a settings dialog whose tabs edit display and print preferences, refresh the licensed
' pattern list, check for and download updates, and deactivate the license. Most handlers copy one
' control's value straight into the shared udtGlobal, udtText and udtPrint structures, and only
' btnSave_Click and the download path persist them through UpdateSettings. Load fills the combos
' and then sets each control from those structures while bIsLoading is True, so the change
' handlers ignore the events this raises. The selected tab decides which toolbar buttons are
' enabled. Both a launched download and a completed deactivation end the process with End.
Option Strict Off
Option Explicit On

Imports System.IO
Imports PLUSManaged
Imports DevExpress.XtraRichEdit.Fields.Expression
Imports DevExpress.Utils

Public Class frmSettings
    ''' <summary>
    ''' Shared scratch text for the messages passed to CustomBox, overwritten before each use.
    ''' </summary>
    Private sMsg As String
    Private iResponse As Integer
    Private iLicenseID As Integer
    Private sPassword As String
    Private sFirstName As String
    Private sLastName As String
    Private sTelephone As String
    Private sEmail As String
    Private sBackUpPath As String
    Private SearchNode As TreeNode
    Private varDirectory As String
    ''' <summary>
    ''' Starts True so events raised while the form is built and filled are ignored; the Finally
    ''' block in Load clears it even if loading fails, which lets the handlers act from then on.
    ''' </summary>
    Private bIsLoading As Boolean = True

    Private Sub frmSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            bIsLoading = True
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            ' The combos are filled before their Text is set below, so the saved font and height
            ' can match list entries.
            LoadLicensedPatternsListBox()
            FillFontCombo()
            FillHeightCombo()
            chkAutoUpdate.Checked = udtGlobal.AutoUpdate

            ' An iUnits of 0 is inches, and any other value selects the centimetre option.
            If udtGlobal.iUnits = 0 Then
                optUnits0.Checked = True
            Else
                optUnits1.Checked = True
            End If

            If udtText.FontName <> "" Then
                cboFont.Text = udtText.FontName
            Else
                udtText.FontName = "Verdana"
                cboFont.Text = "Verdana"
            End If

            ' TextHeight is kept in inches and shown multiplied by dUnits, so a stored 0.2 with
            ' dUnits 2.54 displays as 0.508. A height of zero falls back to 0.2 inches, shown as
            ' .2, or as .5 in centimetres.
            If udtText.TextHeight <> 0 Then
                cboHeight.Text = (udtText.TextHeight * udtGlobal.dUnits).ToString
            Else
                Select Case udtGlobal.iUnits
                    Case 0
                        cboHeight.Text = ".2"
                    Case 1
                        cboHeight.Text = ".5"
                End Select
                udtText.TextHeight = 0.2
            End If

            ' PrintText is forced True on every load, so a False value saved earlier is replaced
            ' before the checkbox is set.
            udtText.PrintText = True
            chkPrintText.Checked = udtText.PrintText

            ' LineWidth values 0, 1 and 2 map to the first, second and third width options; any
            ' other value checks none of them here.
            Select Case udtPrint.LineWidth
                Case 0
                    optLineWidth1.Checked = True
                Case 1
                    optLineWidth2.Checked = True
                Case 2
                    optLineWidth3.Checked = True
            End Select

            chkAllToBlack.Checked = udtPrint.AllToBlack

            If udtText.FontName <> "" Then
                cboFont.Text = udtText.FontName
            Else
                udtText.FontName = "Verdana"
                cboFont.Text = "Verdana"
            End If

            If udtText.TextHeight <> 0 Then
                cboHeight.Text = (udtText.TextHeight * udtGlobal.dUnits).ToString
            Else
                Select Case udtGlobal.iUnits
                    Case 0
                        cboHeight.Text = ".2"
                    Case 1
                        cboHeight.Text = ".5"
                End Select
                udtText.TextHeight = 0.2
            End If

            ' Tab 2 is chosen when an update is flagged in retail mode, but giMenuFlag is tested
            ' afterward, so a value of 1 wins and selects tab 1.
            If gbShowUpdate And gbRetailMode Then
                tabAll.SelectedTabPage = tabAll.TabPages.Item(2)
            End If

            If gbRetailMode Then lnkUpdate.Enabled = True

            If giMenuFlag = 1 Then tabAll.SelectedTabPage = tabAll.TabPages.Item(1)

            ' Same button rules as tabAll_SelectedPageChanged, applied to the tab chosen at
            ' startup. The pattern update and download buttons are only touched when an internet
            ' connection exists, and are then enabled only in retail mode.
            If tabAll.SelectedTabPage Is tabAll.TabPages.Item(0) Then
                btnSave.Enabled = True
                btnDownload.Enabled = False
                btnLock.Enabled = False
            ElseIf tabAll.SelectedTabPage Is tabAll.TabPages.Item(1) Then
                btnSave.Enabled = False
                If gbInternetConnection Then btnPatternsUpdate.Enabled = gbRetailMode
                btnDownload.Enabled = False
                btnLock.Enabled = False
            ElseIf tabAll.SelectedTabPage Is tabAll.TabPages.Item(2) Then
                btnSave.Enabled = False
                If gbInternetConnection Then btnDownload.Enabled = gbRetailMode
                btnLock.Enabled = False
            ElseIf tabAll.SelectedTabPage Is tabAll.TabPages.Item(3) Then
                btnSave.Enabled = False
                btnDownload.Enabled = False
                btnLock.Enabled = True
            End If

        Catch ex As Exception
            Dim sFuncName As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sFuncName, ex)

        Finally
            bIsLoading = False
            ' The cursors on this form and on frmMain are reset whether or not loading succeeded.
            frmMain.Cursor = Cursors.Default
            Me.Cursor = Cursors.Default

        End Try

    End Sub
    ''' <summary>
    ''' Lists heights in the current display unit. Inches run from 0.1 upward in 0.05 steps while
    ''' not above 1, and centimetres give 0.5, 1, 1.5, 2 and 2.5. The Do...Loop While form adds the
    ''' start value before testing, and if iUnits is neither 0 nor 1 the list stays empty.
    ''' </summary>
    Private Sub FillHeightCombo()
        'Height List
        Dim dHeight As Double

        cboHeight.Properties.Items.Clear()

        Select Case udtGlobal.iUnits
            Case 0 'Inches
                dHeight = 0.1
                Do
                    cboHeight.Properties.Items.Add(dHeight)
                    dHeight = dHeight + 0.05
                Loop While dHeight <= 1
            Case 1 'Cm
                dHeight = 0.5
                Do
                    cboHeight.Properties.Items.Add(dHeight)
                    dHeight = dHeight + 0.5
                Loop While dHeight <= 2.5
        End Select

    End Sub

    ''' <summary>
    ''' Fills the font list with the name of each font family installed on the machine, in the order
    ''' FontFamily.Families returns them.
    ''' </summary>
    Private Sub FillFontCombo()

        'Get a list of installed fonts for display font translation
        Dim oFont As FontFamily

        cboFont.Properties.Items.Clear()
        For Each oFont In FontFamily.Families
            cboFont.Properties.Items.Add(oFont.Name)
        Next oFont

    End Sub

    Private Sub chkAllToBlack_CheckedChanged(sender As Object, e As EventArgs) Handles chkAllToBlack.CheckedChanged
        If bIsLoading Then Return

        udtPrint.AllToBlack = chkAllToBlack.Checked

    End Sub

    Private Sub chkSuppressPrint_CheckedChanged(sender As Object, e As EventArgs) Handles chkSuppressPrint.CheckedChanged
        If bIsLoading Then Return

        ' Checked stores -1 in PrintMarkStyle and unchecked stores 1; Load does not set this
        ' checkbox from PrintMarkStyle.
        Select Case chkSuppressPrint.Checked
            Case True
                udtPrint.PrintMarkStyle = -1
            Case False
                udtPrint.PrintMarkStyle = 1
        End Select
    End Sub

    Private Sub optUnits_Click(sender As Object, e As EventArgs) Handles optUnits0.Click, optUnits1.Click
        If bIsLoading Then Return

        ' The option's Tag holds the unit code, 0 or 1 as tested below. dUnits is not changed
        ' here; it follows iUnits only when btnSave_Click runs, so height conversions until then
        ' still use the old factor.
        udtGlobal.iUnits = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)

        If udtGlobal.iUnits = 0 Then 'Inches
            udtGlobal.RoundUnits = 3 '1/8"
        ElseIf udtGlobal.iUnits = 1 Then 'cm
            sMsg = "This program uses inches to calculate and draft patterns.  " & vbCrLf & vbCrLf
            sMsg = sMsg & "Use of centimeters is for display purposes only." & vbCrLf & vbCrLf
            sMsg = sMsg & "There will be some rounding  and measuring differences when using centimeters."
            CustomBox(sMsg, 1)
            udtGlobal.RoundUnits = 1 '.5cm
            optUnits1.Checked = True
        End If

    End Sub

    Private Sub optLineWidth_Click(sender As Object, e As EventArgs) Handles optLineWidth1.Click, optLineWidth2.Click, optLineWidth3.Click
        If bIsLoading Then Return

        ' With Option Strict Off, the Tag object is converted to LineWidth implicitly; Load
        ' expects 0, 1 or 2.
        udtPrint.LineWidth = CType(sender, DevExpress.XtraEditors.CheckEdit).Tag
    End Sub

    Private Sub cboFont_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFont.SelectedIndexChanged
        If bIsLoading Then Return

        udtText.FontName = cboFont.Text.ToString
    End Sub

    Private Sub cboHeight_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboHeight.SelectedIndexChanged
        If bIsLoading Then Return

        ' Converts the displayed height back to inches, so 1 cm with dUnits 2.54 gives about
        ' 0.394. CDbl throws on text that is not a number, and there is no Try here.
        udtText.TextHeight = CDbl(cboHeight.Text) / udtGlobal.dUnits

    End Sub

    Private Sub chkPrintText_CheckedChanged(sender As Object, e As EventArgs) Handles chkPrintText.CheckedChanged
        If bIsLoading Then Return

        udtText.PrintText = chkPrintText.Checked
    End Sub
    ''' <summary>
    ''' The Lock button is enabled only on tab 3, whose fields LockProgram validates.
    ''' </summary>
    Private Sub btnLock_Click(sender As Object, e As EventArgs) Handles btnLock.ItemClick
        LockProgram()
    End Sub

    ''' <summary>
    ''' Besides toggling buttons, opening the Updates tab calls CheckForUpdate each time a
    ''' connection exists and clears gbShowUpdate. Opening the Deactivate tab copies license and
    ''' contact details from udtGlobal into the form.
    ''' </summary>
    Private Sub tabAll_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabAll.SelectedPageChanged
        'Check to see what tab has been selected
        If e.Page Is tabAll.TabPages.Item(0) Then
            btnSave.Enabled = True
            btnDownload.Enabled = False
            btnLock.Enabled = False
        ElseIf e.Page Is tabAll.TabPages.Item(1) Then 'Patterns
            btnSave.Enabled = False
            If gbInternetConnection Then btnPatternsUpdate.Enabled = gbRetailMode
            btnDownload.Enabled = False
            btnLock.Enabled = False
        ElseIf e.Page Is tabAll.TabPages.Item(2) Then 'Updates
            If gbInternetConnection Then
                lblLastUpdate.Text = "This program was last updated on " & udtGlobal.LastUpdate
                If CheckForUpdate() Then
                    lblUpdates.Text = "There is an update available."
                Else
                    lblUpdates.Text = "You are using the latest version of " & udtGlobal.ProgramTitle
                End If
                If gbInternetConnection Then btnDownload.Enabled = gbRetailMode
            End If

            btnSave.Enabled = False
            btnLock.Enabled = False
            gbShowUpdate = False
        ElseIf e.Page Is tabAll.TabPages.Item(3) Then 'Deactivate
            sFirstName = udtGlobal.Name
            sTelephone = udtGlobal.Telephone
            sEmail = udtGlobal.Email
            iLicenseID = udtGlobal.LicenseID
            sPassword = udtGlobal.LicensePW
            lblDeactivate1.Text = iLicenseID.ToString
            lblDeactivate2.Text = sPassword
            ' sLastName is not assigned in this class, so the name box shows the stored name
            ' followed by a space.
            txtName.Text = sFirstName & " " & sLastName
            txtEmail.Text = sEmail

            If Not gbInternetConnection Then
                sMsg = "An internet connection was not found. If this computer can be connected to the internet, we recommend you do so before deactivating your program.  If not, you will need to telephone or fax your deactivation information Bluefern Patterns."
                CustomBox(sMsg, 1)
            End If

            btnSave.Enabled = False
            btnLock.Enabled = True

        End If

    End Sub
    ''' <summary>
    ''' Refills the list box after GetPatterns runs; nothing happens without a connection.
    ''' </summary>
    Private Sub btnPatternsUpdate_Click(sender As Object, e As EventArgs) Handles btnPatternsUpdate.Click
        If gbInternetConnection Then
            GetPatterns()
            LoadLicensedPatternsListBox()
        End If
    End Sub

    Private Sub optMarks(sender As Object, e As EventArgs)
        udtPrint.PrintMarkStyle = CType(sender, DevExpress.XtraEditors.CheckEdit).Tag

    End Sub

    Private Sub chkAutoUpdate_CheckedChanged(sender As Object, e As EventArgs) Handles chkAutoUpdate.CheckedChanged
        If bIsLoading Then Return

        udtGlobal.AutoUpdate = chkAutoUpdate.Checked
    End Sub
    ''' <summary>
    ''' Save is the point where the unit factor used for height conversion is brought in line with
    ''' iUnits. Values edited in the handlers are already in the shared structures, and
    ''' UpdateSettings persists them.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.ItemClick
        If udtGlobal.iUnits = 1 Then
            udtGlobal.dUnits = 2.54
        Else
            udtGlobal.dUnits = 1
        End If
        udtGlobal.LaunchInstance = True

        UpdateSettings()
        sMsg = "Settings have been saved."
        CustomBox(sMsg, 1)

    End Sub
    ''' <summary>
    ''' The form is disposed and gsFormFlag is set before ShowForm is called, and ShowForm takes no
    ''' argument.
    ''' </summary>
    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.ItemClick
        Me.Dispose()
        gsFormFlag = "frmWelcome"
        ShowForm()
    End Sub
    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    ''' <summary>
    ''' GetDownloadLink runs even offline, but the link is opened only when a connection exists. If
    ''' Process.Start throws, the error is reported and the program keeps running. Otherwise the
    ''' window state is stored and settings are saved before the process ends.
    ''' </summary>
    Private Sub btnDownload_Click(sender As Object, e As EventArgs) Handles btnDownload.ItemClick
        'Open the web link where the user can download the update for this program
        'Close the Help system

        Dim sLink As String = GetDownloadLink()

        If gbInternetConnection Then
            Try
                System.Diagnostics.Process.Start(sLink)
                udtGlobal.WindowState = Me.WindowState
                If gbShowHelp Then frmHelp.Close()
                UpdateSettings()
                ' Temp files are removed last, just before End stops the process without running
                ' any further form code.
                KillTempFiles()
                End

            Catch ex As Exception
                Dim sFuncName As String = Reflection.MethodBase.GetCurrentMethod.Name
                GeneralError(sFuncName, ex)

            End Try
        End If
    End Sub
    ''' <summary>
    ''' Release notes open only when online; offline, a message is shown instead.
    ''' </summary>
    Private Sub lnkUpdate_Click(sender As Object, e As EventArgs) Handles lnkUpdate.Click
        Dim sLink As String = GetReleaseNotesLink()
        If gbInternetConnection Then
            System.Diagnostics.Process.Start(sLink)
        Else
            sMsg = "An internet connection is required to access release notes.  Please connect to the internet and try again."
            CustomBox(sMsg, 1)
        End If
    End Sub
    ''' <summary>
    ''' Validation runs in this order: name, email presence, email format, license ID, password.
    ''' Each check stops with a message at the first failure. Because the Deactivate tab prefills
    ''' the name with a trailing space, the name check fails only if the user clears the box.
    ''' </summary>
    Private Sub LockProgram()

        If txtName.Text = "" Then
            sMsg = "Please enter your first and last name."
            CustomBox(sMsg, 1)
            Exit Sub
        End If

        Dim sCode As String
        Dim sMessage As String
        Dim sName As String = txtName.Text
        Dim sLeader As String
        Dim sIniFile As String

        If txtEmail.Text = "" Then
            sMsg = "Please enter your email address."
            CustomBox(sMsg, 1)
            Exit Sub
        End If

        sEmail = txtEmail.Text
        If Not IsValidEmailFormat(sEmail) Then
            sMsg = "Please enter a valid email address."
            CustomBox(sMsg, 1)
            Exit Sub
        End If

        ' The license labels are filled from udtGlobal when the Deactivate tab opens, and "0" or
        ' empty means no key is stored. The CInt below is reached only after this check.
        If lblDeactivate1.Text = "0" Or lblDeactivate1.Text = "" Then
            sMsg = "Please enter your product key. "
            CustomBox(sMsg, 1)
            Exit Sub
        End If
        iLicenseID = CInt(lblDeactivate1.Text)
        If lblDeactivate2.Text = "0" Or lblDeactivate2.Text = "" Then
            sMsg = "Please enter your product key. "
            CustomBox(sMsg, 1)
            Exit Sub
        End If
        sPassword = lblDeactivate2.Text

        sMsg = "This command will deactivate your program so that it can be moved to a new computer and CANNOT be undone. Do you wish to continue?"
        iResponse = CustomBox(sMsg, 2)
        ' Only a CustomBox result of 2 continues; any other answer leaves the files untouched.
        If iResponse <> 2 Then
            Exit Sub
        End If

        ' Once the user confirms, the INI file named by GetINIFile under gsSystemPath is deleted
        ' first, and nothing here restores it. The code built next joins LicenseID, ComputerID and
        ' today's short date with hyphens.
        sIniFile = gsSystemPath & "\" & GetINIFile()
        If File.Exists(sIniFile) Then Kill(sIniFile)

        'Create the de-activation code
        sCode = udtGlobal.LicenseID & "-" & udtGlobal.ComputerID & "-" & Today.ToShortDateString

        'Create the de-activation data for saving to a file and for email
        sLeader = "Name: " & sName & Environment.NewLine
        sLeader = sLeader & "Program: " & udtGlobal.ProgramTitle & Environment.NewLine
        ' The product key joins the two label values with a hyphen, while the code uses
        ' udtGlobal.LicenseID directly; both were copied from udtGlobal when the tab opened.
        sLeader = sLeader & "Product Key: " & iLicenseID & "-" & sPassword & Environment.NewLine
        sLeader = sLeader & "De-activation Code: " & sCode & Environment.NewLine & Environment.NewLine
        sMessage = sLeader
        sMessage = sMessage & "Your program has been successfully de-activated." & vbCrLf & vbCrLf
        sMessage = sMessage & "Please send the De-activation Code to support@bluefernpatterns.example so that we can reset your license record." & Environment.NewLine & Environment.NewLine
        sMessage = sMessage & "Once we have reset your license record, you can install and activate your program on your new computer." & Environment.NewLine & Environment.NewLine
        sMessage = sMessage & "Please note your Product Key.  You will need it for activation on the new computer." & Environment.NewLine & Environment.NewLine
        sMessage = sMessage & "Please review the Move Program articles in our Wiki at bluefernpatterns.example for details on moving your program to a new computer." & Environment.NewLine & Environment.NewLine

        'If we made it this far - the program is de-activated...

        'Delete an older de-activation file if one exists and create a new one
        Dim sAFileName As String = gsSystemPath & "\Deactivation.txt"

        ' Any earlier file is deleted, so the writer always starts a fresh file even though it
        ' opens in append mode. Finally closes the writer even if WriteLine fails.
        If File.Exists(sAFileName) Then File.Delete(sAFileName)
        Dim oWrite As New IO.StreamWriter(sAFileName, True)
        Try
            Dim sLine As String = sMessage
            oWrite.WriteLine(sLine)
        Finally
            oWrite.Close()
        End Try

        sMsg = "Your program has been successfully deactivated." & "  " & "Your Deactivation Code is " & sCode & "." & vbCrLf & vbCrLf
        sMsg = sMsg & "This form has been saved to the file - DEACTIVATION.TXT - and can be found in the program folder." & vbCrLf & vbCrLf
        sMsg = sMsg & "Attach this file or copy and paste the text in an email and send to" & " support@bluefernpatterns.example." & vbCrLf & vbCrLf
        sMsg = sMsg & "Once we receive your de-activation code, we will reset your license record." & vbCrLf & vbCrLf
        sMsg = sMsg & "Please note your Product Key.  You will need it for activation on the new computer." & vbCrLf & vbCrLf
        CustomBox(sMsg, 1)

        ' The saved file is opened with its default application, and End then stops the program.
        If File.Exists(sAFileName) Then Process.Start(sAFileName)

        End

    End Sub
End Class
