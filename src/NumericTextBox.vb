''' <summary>
''' A TextBox that takes digits only, as LinefeedForm's width and column inputs need. Control keys
''' such as Backspace still pass.
''' </summary>
Public Class NumericTextBox
    Inherits TextBox

    Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
        If Not Char.IsDigit(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) Then e.Handled = True
        MyBase.OnKeyPress(e)
    End Sub
End Class
