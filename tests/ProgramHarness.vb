Imports System.IO
Imports cyneRia

''' <summary>
''' What the tests share: the program's forms, its start behind the licence gate (frmMain with a
''' screen opened directly, as StatusChanged does after a good licence), an answer to each modal
''' dialog it shows, and the errors it logs to error.txt.
''' </summary>
Friend Module ProgramHarness

    Friend ReadOnly Property Forms As cyneRia.My.MyProject.MyForms
        Get
            Return cyneRia.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>The texts of the dialogs answered so far.</summary>
    Friend ReadOnly DialogTexts As New List(Of String)
    ''' <summary>The button (0 to 3) that each next CustomBox dialog gets; 0 (OK) when empty.</summary>
    Friend ReadOnly DialogAnswers As New Queue(Of Integer)
    ''' <summary>The text that each next InputBox gets, typed and accepted; closed when empty.</summary>
    Friend ReadOnly InputAnswers As New Queue(Of String)

    Private WithEvents tmrDialogs As Timer
    Private bEntered As Boolean

    ''' <summary>
    ''' Runs the program's start as My/MyApplication.vb does, up to the licence check, and shows
    ''' frmMain. Only the first call starts it.
    ''' </summary>
    Friend Sub EnterProgram()
        If tmrDialogs Is Nothing Then
            tmrDialogs = New Timer With {.Interval = 100}
            tmrDialogs.Start()
        End If
        If bEntered Then Return
        bEntered = True
        udtGlobal.ProgramTitle = "zalvaNia© Viewer"
        udtGlobal.ProgramShortName = "zalvaNia"
        udtGlobal.Program = "EP1"
        udtGlobal.LastUpdate = "January 01, 2026"
        gbReleaseMode = True
        udtGlobal.SkinName = "Metropolis"
        GetDataSources()
        GetCurrentCulture()
        LoadSettings()
        Forms.frmMain.Show()
        Pump()
    End Sub

    ''' <summary>Lets the forms handle their messages for a while.</summary>
    Friend Sub Pump(Optional iMilliseconds As Integer = 200)
        Dim dtEnd = DateTime.Now.AddMilliseconds(iMilliseconds)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While DateTime.Now < dtEnd
    End Sub

    ''' <summary>Answers a modal dialog: CustomBox's frmDialog with the next queued button, any other with Close.</summary>
    Private Sub tmrDialogs_Tick(sender As Object, e As EventArgs) Handles tmrDialogs.Tick
        For Each frmOpen In Application.OpenForms.Cast(Of Form)().ToList()
            If Not frmOpen.Modal Then Continue For
            If TypeOf frmOpen Is frmDialog Then
                Dim frmAsk = DirectCast(frmOpen, frmDialog)
                DialogTexts.Add(frmAsk.lblInfo.Text)
                Dim iAnswer = If(DialogAnswers.Count > 0, DialogAnswers.Dequeue(), 0)
                Select Case iAnswer
                    Case 0 : frmAsk.btn0.PerformClick()
                    Case 1 : frmAsk.btn1.PerformClick()
                    Case 2 : frmAsk.btn2.PerformClick()
                    Case Else : frmAsk.btn3.PerformClick()
                End Select
            Else
                DialogTexts.Add(frmOpen.Text & ": " & String.Join(" ", frmOpen.Controls.Cast(Of Control)().Select(Function(c) c.Text)))
                Dim txtInput = frmOpen.Controls.OfType(Of TextBox)().FirstOrDefault()
                If txtInput IsNot Nothing AndAlso InputAnswers.Count > 0 Then
                    txtInput.Text = InputAnswers.Dequeue()
                    frmOpen.AcceptButton.PerformClick()
                Else
                    frmOpen.Close()
                End If
            End If
        Next
    End Sub

    ''' <summary>What the program has logged to error.txt since the last call, and clears the log.</summary>
    Friend Function TakeLoggedErrors() As String
        Dim sFile = Path.Combine(gsSystemPath, "error.txt")
        If Not File.Exists(sFile) Then Return ""
        Dim sText = File.ReadAllText(sFile)
        File.Delete(sFile)
        Return sText
    End Function

End Module
