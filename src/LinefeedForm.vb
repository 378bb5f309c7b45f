''' <summary>
''' A small prompt that closes with DialogResult set to OK or Cancel, so the code that opened it can
''' tell which button was pressed before reading the number typed into txtInputNumber. That text box
''' gets focus as soon as the form is shown.
''' </summary>
Public Class LinefeedForm
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>ダイアログが開いているときにフォーカスの移動</summary>
    Private Sub LinefeedForm_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Me.txtInputNumber.Focus()
    End Sub

    Private Sub txtInputNumber_TextChanged(sender As Object, e As EventArgs) Handles txtInputNumber.TextChanged

    End Sub
End Class
