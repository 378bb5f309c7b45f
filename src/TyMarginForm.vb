Public Class TyMarginForm

    Private Sub TyMarginForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = New Point(350, 250)
        MarginL.Text = My.Settings.tyLeftMargin.ToString
        MarginR.Text = My.Settings.tyRightMargin.ToString
        MarginT.Text = My.Settings.tyTopMargin.ToString
        MarginB.Text = My.Settings.tyBottomMargin.ToString
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' Each text is compared as a number, not as a string, so "9" is raised to 10 and "100" is
        ' lowered to 40. Text with no number in front, or none at all, counts as 0 and becomes 10.
        If Val(MarginL.Text) < 10 Then MarginL.Text = "10"
        If Val(MarginL.Text) > 40 Then MarginL.Text = "40"
        If Val(MarginR.Text) < 10 Then MarginR.Text = "10"
        If Val(MarginR.Text) > 40 Then MarginR.Text = "40"
        If Val(MarginT.Text) < 10 Then MarginT.Text = "10"
        If Val(MarginT.Text) > 40 Then MarginT.Text = "40"
        If Val(MarginB.Text) < 10 Then MarginB.Text = "10"
        If Val(MarginB.Text) > 40 Then MarginB.Text = "40"

        ' Clamping runs first, so only values from 10 to 40 reach the saved settings.
        My.Settings.tyLeftMargin = Val(MarginL.Text)
        My.Settings.tyRightMargin = Val(MarginR.Text)
        My.Settings.tyTopMargin = Val(MarginT.Text)
        My.Settings.tyBottomMargin = Val(MarginB.Text)
        My.Settings.Save()

        ' ShowDialog returns this result to the caller.
        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub
End Class
