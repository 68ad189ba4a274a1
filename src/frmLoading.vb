''' <summary>
''' Shown by frmCatalog while the picked style loads. The style loads on this same thread right
''' after Show, so the timer's first tick comes once loading is done, and closes the screen.
''' </summary>
Public Class frmLoading

    Private Sub frmLoading_VisibleChanged(sender As Object, e As EventArgs) Handles MyBase.VisibleChanged
        If Me.Visible Then
            ' Painted now, before the load keeps the thread busy.
            Me.Refresh()
            tmrClose.Start()
        End If
    End Sub

    Private Sub tmrClose_Tick(sender As Object, e As EventArgs) Handles tmrClose.Tick
        tmrClose.Stop()
        Me.Close()
    End Sub

End Class
