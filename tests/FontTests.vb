''' <summary>
''' The font buttons and menu, the size list, and the page separator and right margin markers.
''' </summary>
Public Class FontTests

    <Fact>
    Public Sub EachFontButtonAndMenuItemPutsTheEditorInItsFamily()
        Dim form As MainForm = OpenMainForm()
        Dim chosen As New List(Of String)
        For Each button As RadioButton In {form.rdbLaoMono, form.rdbBraille, form.rdbPseudo, form.rdbBraille0, form.rdbPseudo0, form.rdbLao}
            button.PerformClick()
            chosen.Add(form.Azuki.Font.Name)
            Assert.True(button.Checked)
        Next
        Assert.Equal({"QUABETO-Mono", "QUABETO-Braille", "QUABETO-Pseudo", "QUABETO-Braille0", "QUABETO-Pseudo0", "QUABETO-Prop"}, chosen)
        form.cmsFontBraille.PerformClick()
        Assert.Equal("QUABETO-Braille", form.Azuki.Font.Name)
    End Sub

    <Fact>
    Public Sub ASizeFromTheListIsKeptForTheNextWindowAndMovesTheMarginMarker()
        Settings.tyColWidth = 40
        Dim form As MainForm = OpenMainForm()
        form.cmbFontSize.SelectedItem = "12"
        Assert.Equal(12, CInt(form.Azuki.Font.Size))
        Assert.Equal("QUABETO-Prop", form.Azuki.Font.Name)
        Settings.Reload()
        Assert.Equal(12, CInt(Settings.tyFontSize))
        Assert.Equal(69 + 12 * 40, form.RightMargin.Left)
    End Sub

    <Fact>
    Public Sub ShowPageSeparatorTurnsTheSeparatorsOffAndOn()
        Settings.tyLinesPerPage = 25
        Dim form As MainForm = OpenMainForm()
        Assert.Equal(25, form.Azuki.PageLines)
        form.cmsShowSeparatorOnLineNumber.PerformClick()
        Assert.Equal(0, form.Azuki.PageLines)
        form.cmsShowSeparatorOnLineNumber.PerformClick()
        Assert.Equal(25, form.Azuki.PageLines)
    End Sub
End Class
