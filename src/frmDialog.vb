''' <summary>
''' The program's message box. CustomBox (modUtilties) shows the buttons of its style and the text
''' in lblInfo, then reads the pressed button from intMsgReturn: btn0 OK (0), btn1 No (1), btn2 Yes
''' (2) and btn3 Cancel (3), the values its callers test.
''' </summary>
Public Class frmDialog

    Private Sub frmDialog_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = udtGlobal.ProgramTitle
        ' Once more after the first show's scaling to the screen's font, which sized the box anew.
        lblInfo_TextChanged(lblInfo, EventArgs.Empty)
    End Sub

    Private Sub btn_Click(sender As Object, e As EventArgs) Handles btn0.Click, btn1.Click, btn2.Click, btn3.Click
        ' Each button's Tag holds the value CustomBox returns for it.
        intMsgReturn = CInt(CType(sender, DevExpress.XtraEditors.SimpleButton).Tag)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Grows the box to the text that CustomBox puts in lblInfo, with the buttons below it.
    ''' </summary>
    Private Sub lblInfo_TextChanged(sender As Object, e As EventArgs) Handles lblInfo.TextChanged
        lblInfo.Height = Math.Max(90, TextRenderer.MeasureText(lblInfo.Text, lblInfo.Font, New Size(lblInfo.Width, 0), TextFormatFlags.WordBreak).Height)
        For Each btnShown In {btn0, btn1, btn2, btn3}
            btnShown.Top = lblInfo.Bottom + 15
        Next
        Me.ClientSize = New Size(Me.ClientSize.Width, lblInfo.Bottom + 60)
    End Sub

End Class
