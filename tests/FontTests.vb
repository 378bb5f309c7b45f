''' <summary>
''' The font buttons and menu, the size list, the page separator and right margin markers, and the
''' layout that the dialog font scales.
''' </summary>
Public Class FontTests

    ''' <summary>
    ''' Each button is clicked and its font name is read straight away, so the expected list pairs
    ''' with the buttons in the same order. Each button must also end up checked.
    ''' </summary>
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
        ' The menu item is clicked while QUABETO-Prop is showing after rdbLao, so a change to
        ' QUABETO-Braille can only come from the menu.
        form.cmsFontBraille.PerformClick()
        Assert.Equal("QUABETO-Braille", form.Azuki.Font.Name)
    End Sub

    <Fact>
    Public Sub ASizeFromTheListIsKeptForTheNextWindowAndMovesTheMarginMarker()
        ' tyColWidth is set before the form exists. The margin assertion below is computed from
        ' this value of 40.
        Settings.tyColWidth = 40
        Dim form As MainForm = OpenMainForm()
        form.cmbFontSize.SelectedItem = "12"
        Assert.Equal(12, CInt(form.Azuki.Font.Size))
        Assert.Equal("QUABETO-Prop", form.Azuki.Font.Name)
        ' Reload rereads the stored settings, so tyFontSize still being 12 afterwards shows that
        ' the size was saved and not only held in memory.
        Settings.Reload()
        Assert.Equal(12, CInt(Settings.tyFontSize))
        ' With 12 chosen and 40 per column, the marker is expected at 69 + 480 = 549.
        Assert.Equal(69 + 12 * 40, form.RightMargin.Left)
    End Sub

    ''' <summary>Rows of the editor on screen that are red across: the page separators in view.</summary>
    Private Shared Function SeparatorsInView(ByVal form As MainForm) As Integer
        ' DoEvents lets the editor repaint before the screen is captured; otherwise the capture
        ' could show the view as it was before the last change.
        Application.DoEvents()
        Dim area As Rectangle = form.Azuki.RectangleToScreen(form.Azuki.ClientRectangle)
        Using shot As New Bitmap(area.Width, area.Height), g As Graphics = Graphics.FromImage(shot)
            g.CopyFromScreen(area.Location, Point.Empty, area.Size)
            ' A row counts only when every pixel across its left half is exactly Color.Red. The
            ' result is therefore a number of fully red rows.
            Return Enumerable.Range(0, area.Height).Count(Function(y) Enumerable.Range(0, area.Width \ 2).All(Function(x) shot.GetPixel(x, y).ToArgb() = Color.Red.ToArgb()))
        End Using
    End Function

    <Fact>
    Public Sub ShowPageSeparatorDrawsTheSeparatorsInAScrolledViewOrNone()
        Settings.tyLinesPerPage = 25
        Dim form As MainForm = OpenMainForm()
        form.Azuki.Text = String.Concat(Enumerable.Range(1, 60).Select(Function(i) "ABC " & i & vbCrLf))
        ' With no keys given, PressKeys still clicks the editor and sends ctrl+End, which scrolls
        ' the view to the end of the text.
        PressKeys(form.Azuki, "")
        Assert.Equal(1, SeparatorsInView(form))
        ' The menu item toggles: this first click hides the separator, and the second click below
        ' shows it again.
        form.cmsShowSeparatorOnLineNumber.PerformClick()
        Assert.Equal(0, SeparatorsInView(form))
        form.cmsShowSeparatorOnLineNumber.PerformClick()
        ' After toggling the separator off and on, PageLines is still the 25 set in the settings.
        Assert.Equal(25, form.Azuki.PageLines)
        Assert.Equal(1, SeparatorsInView(form))
    End Sub

    <Fact>
    Public Sub TheEditorEndsAtTheFKeyBarAtTheStartAndAfterAResize()
        ' The window size is set before the form opens, so the first check covers the layout the
        ' form builds at start.
        Settings.tyFormWidth = 1270
        Settings.tyFormHeight = 700
        Dim form As MainForm = OpenMainForm()
        Assert.Equal(form.GroupBox7.Top, form.Azuki.Bottom)
        form.Size = New Size(1100, 650)
        form.cmbFontSize.SelectedItem = "16"
        ' DoEvents lets the resize and the new font size finish laying out before the editor's
        ' bottom edge is compared again.
        Application.DoEvents()
        Assert.Equal(form.GroupBox7.Top, form.Azuki.Bottom)
    End Sub
End Class
