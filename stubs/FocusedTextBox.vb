' Stand-in for FocusedTextBox.FocusedTextBox (a text box control library) on TextBox: it takes
' EnterFocusColor as its back colour while it has the focus; with NumericOnly it takes only digits,
' separators and the minus sign; with ReplacePeriod a typed period becomes a comma; with EnterKey the
' Enter key moves on to the next control. The other settings are kept and do nothing.
Namespace FocusedTextBox

    Public Class FocusedTextBox
        Inherits TextBox

        Private colLeft As Color

        Public Property EnterFocusColor As Color
        Public Property NumericOnly As Boolean
        Public Property ReplacePeriod As Boolean
        Public Property EnterKey As Boolean
        Public Property CharacterOnly As Boolean
        Public Property Mandatory As Boolean
        Public Property MandatoryColor As Color
        Public Property ReplaceApostrophe As Boolean
        Public Property ReplaceChar As Boolean
        Public Property SelectAllText As Boolean

        Protected Overrides Sub OnEnter(e As EventArgs)
            colLeft = BackColor
            If Not EnterFocusColor.IsEmpty Then BackColor = EnterFocusColor
            MyBase.OnEnter(e)
        End Sub

        Protected Overrides Sub OnLeave(e As EventArgs)
            If Not EnterFocusColor.IsEmpty Then BackColor = colLeft
            MyBase.OnLeave(e)
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            If ReplacePeriod AndAlso e.KeyChar = "."c Then e.KeyChar = ","c
            If NumericOnly AndAlso Not (Char.IsDigit(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse ".,-".Contains(e.KeyChar)) Then
                e.Handled = True
            End If
            MyBase.OnKeyPress(e)
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            If EnterKey AndAlso e.KeyCode = Keys.Enter Then
                e.SuppressKeyPress = True
                FindForm()?.SelectNextControl(Me, True, True, True, True)
            End If
            MyBase.OnKeyDown(e)
        End Sub
    End Class

End Namespace
