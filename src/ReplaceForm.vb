''' <summary>
''' A dialog that collects a from/to text pair and reports the user's choice through DialogResult:
''' OK, Cancel, or Yes for the special-search button. When OK is clicked with Shift held,
''' IsShiftKeyDown becomes true, so the caller can read it after the dialog closes. F10 in either
''' text box opens the owner's character menu.
''' </summary>
Public Class ReplaceForm

    Friend ReadOnly Property IsShiftKeyDown() As Boolean
        Get
            Return _isShiftKeyDown
        End Get
    End Property
    Private _isShiftKeyDown As Boolean = False

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOk.Click
        ' Shift is read from the keyboard state at the moment of the click.
        If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then
            _isShiftKeyDown = True
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnSearchSpecial_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSearchSpecial.Click
        ' Yes serves as a third outcome, so callers must test for it separately from OK.
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub

    Private Sub ReplaceForm_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        txtFrom.Focus()
    End Sub

    Private Sub txtFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFrom.KeyDown
        ' Only plain F10 opens the menu, and Shift+F10 or Ctrl+F10 fall through.
        If e.KeyCode = Keys.F10 And e.Shift = False And e.Control = False Then
            Dim location As New Point(50, 10)
            ' The owner must be a MainForm, or this line fails.
            CType(Me.Owner, MainForm).ContextMenuStripForChars.Show(txtFrom, location)
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub txtTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTo.KeyDown
        ' This does the same as the txtFrom handler, with the menu anchored to txtTo.
        If e.KeyCode = Keys.F10 And e.Shift = False And e.Control = False Then
            Dim location As New Point(50, 10)
            CType(Me.Owner, MainForm).ContextMenuStripForChars.Show(txtTo, location)
            e.SuppressKeyPress = True
        End If
    End Sub
End Class
