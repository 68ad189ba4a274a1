Imports System.IO

''' <summary>
''' Sends a file to technical support with the user's name, e-mail, telephone and notes: the chart
''' PDF that frmMeasure's btnSend exports (gsSendFlag "frmMeasure") or the summary PDF that frmSave
''' exports (gsSendFlag "frmSaveNext"); Attach picks another file. No mail service is reached from
''' here: Send keeps the contact details and tells the user to e-mail the file by hand.
''' </summary>
Public Class frmEmail

    Private sAttachment As String = ""

    Private Sub frmEmail_VisibleChanged(sender As Object, e As EventArgs) Handles MyBase.VisibleChanged
        If Not Me.Visible Then Exit Sub
        Select Case gsSendFlag
            Case "frmMeasure"
                sAttachment = gsSystemPath & "\Charts\" & udtMeas.ChartName & "_Chart.pdf"
            Case "frmSaveNext"
                sAttachment = gsSystemPath & "\Summaries\" & udtStyle.StyleName & ".pdf"
        End Select
        lblAttachment.Text = Path.GetFileName(sAttachment)
        txtName.Text = udtGlobal.Name
        txtEmail.Text = udtGlobal.Email
        txtPhone.Text = udtGlobal.Telephone
        txtNotes.Text = ""
    End Sub

    Private Sub btnAttach_Click(sender As Object, e As EventArgs) Handles btnAttach.Click
        CD1.FileName = ""
        If CD1.ShowDialog() = DialogResult.OK Then
            sAttachment = CD1.FileName
            lblAttachment.Text = Path.GetFileName(sAttachment)
        End If
    End Sub

    Private Sub btnSend_Click(sender As Object, e As EventArgs) Handles btnSend.Click
        udtGlobal.Name = txtName.Text
        udtGlobal.Email = txtEmail.Text
        udtGlobal.Telephone = txtPhone.Text
        UpdateSettings()
        CustomBox("The message could not be sent from this computer.  Please e-mail " & sAttachment & " to technical support.", 1)
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

End Class
