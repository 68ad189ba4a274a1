''' <summary>
''' The decimal chart that tbDecimal shows as a dialog. Every measurement and setting is entered
''' as a decimal, so the chart gives each sixteenth of an inch as a fraction, in decimal inches and
''' in centimetres.
''' </summary>
Public Class frmDecimal

    Private Sub frmDecimal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim iCount As Integer
        Dim iNumerator As Integer
        Dim iDenominator As Integer
        Dim sFraction As String

        lvChart.Items.Clear()
        For iCount = 1 To 16
            ' n/16 in lowest terms: 4/16 shows as 1/4 and 16/16 as 1.
            iNumerator = iCount
            iDenominator = 16
            Do While iNumerator Mod 2 = 0 And iDenominator > 1
                iNumerator \= 2
                iDenominator \= 2
            Loop
            If iDenominator = 1 Then sFraction = CStr(iNumerator) Else sFraction = iNumerator & "/" & iDenominator
            lvChart.Items.Add(New ListViewItem(New String() {sFraction, (iCount / 16).ToString("0.0000"), (iCount / 16 * 2.54).ToString("0.000")}))
        Next
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
