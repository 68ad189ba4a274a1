''' <summary>
''' The ease chart that tbEase shows as a dialog: the chest, waist and hip ease that
''' LoadFactoryDefaultSettings (modDefaultSettings) gives each body type, in the display units.
''' </summary>
Public Class frmEase

    Private ReadOnly sBodyTypes() As String = {"Women", "Men", "Children"}
    ''' <summary>
    ''' Chest, waist and hip ease in inches, one row per body type, as in LoadFactoryDefaultSettings.
    ''' </summary>
    Private ReadOnly dEase(,) As Double = {{5 / 2, 1, 5 / 2}, {5 / 2, 2, 5 / 2}, {2, 2, 2}}

    Private Sub frmEase_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim iRow As Integer
        Dim iCol As Integer
        Dim sRow(3) As String

        lvChart.Items.Clear()
        For iRow = 0 To sBodyTypes.Length - 1
            sRow(0) = sBodyTypes(iRow)
            For iCol = 0 To 2
                sRow(iCol + 1) = Math.Round(dEase(iRow, iCol) * udtGlobal.dUnits, udtGlobal.RoundUnits) & " " & udtGlobal.sUnitsAbr
            Next
            lvChart.Items.Add(New ListViewItem(sRow))
        Next
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
