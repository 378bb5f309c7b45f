''' <summary>
''' 6-Key Entry, the shortcut keys, find and replace, the special characters menu and the special
''' edits, driven by real key presses where keys are the job.
''' </summary>
Public Class KeysTests

    <Fact>
    Public Sub SixKeyChordsTypeBrailleCellsAndTheirLettersAloneTypeNothing()
        Dim form As MainForm = OpenMainForm()
        ' F alone is dot 1 (A); F+D is dots 1 2 (B); all six is = ; space and other keys type as usual.
        PressKeys(form.Azuki, "keydown f keyup f keydown f keydown d keyup d keyup f key space " &
                              "keydown s keydown d keydown f keydown j keydown k keydown l keyup s keyup d keyup f keyup j keyup k keyup l key a")
        ' f then f+d gives A then B, and not A, A, B. A chord therefore types one cell once its
        ' keys are released, space types itself, the six keys give =, and the lone a types a.
        Assert.Equal("AB =a", form.Azuki.Text)

        ' This menu item turns 6-Key Entry off, which chkExec6point shows. After that, f types as
        ' the letter f.
        form.cms6KeyEntry.PerformClick()
        Assert.False(form.chkExec6point.Checked)
        PressKeys(form.Azuki, "key f")
        Assert.Equal("AB =af", form.Azuki.Text)
    End Sub

    <Fact>
    Public Sub EnterEndsTheLineWithCrLfAsTheFileLinesEnd()
        Dim form As MainForm = OpenMainForm()
        form.Azuki.Text = "ABC" & vbCrLf & "DEF"
        ' PressKeys goes to the end with ctrl+End first, so xyz lands after DEF. Return must then
        ' add the same CrLf the text already uses.
        PressKeys(form.Azuki, "key x y z Return x y z")
        Assert.Equal("ABC" & vbCrLf & "DEFxyz" & vbCrLf & "xyz", form.Azuki.Text)
        CallPrivate(form, "Timer1_Tick", form.Timer1, EventArgs.Empty)
        Assert.Equal("Line: 3 / 3", form.lblLineNo.Text)
    End Sub

    <Fact>
    Public Sub ShortcutKeysInsertTheCharactersTheirMenuItemsShow()
        Dim form As MainForm = OpenMainForm()
        PressKeys(form.Azuki, "key ctrl+1 key ctrl+shift+2 key ctrl+shift+comma key ctrl+period key ctrl+apostrophe key ctrl+shift+apostrophe key ctrl+backslash key ctrl+bracketleft key ctrl+bracketright")
        Assert.Equal("①" & ChrW(&HEC9) & "◆…" & ChrW(&H201C) & ChrW(&H201D) & "|{}", form.Azuki.Text)
        ' One ctrl+z takes back only the last shortcut's } and leaves the earlier characters in
        ' place.
        PressKeys(form.Azuki, "key ctrl+z")
        Assert.Equal("①" & ChrW(&HEC9) & "◆…" & ChrW(&H201C) & ChrW(&H201D) & "|{", form.Azuki.Text)
    End Sub

    <Fact>
    Public Sub FindSelectsTheNextAndPreviousMatchAndReportsAMiss()
        Dim form As MainForm = OpenMainForm()
        form.Azuki.Text = "ກາ ABC ກາ ABC"
        ' findABC is reused for both finds: it fills txtFrom with ABC and presses OK.
        Dim findABC As Action(Of Form) = Sub(dialog)
                                             DirectCast(dialog, ReplaceForm).txtFrom.Text = "ABC"
                                             Press("OK")(dialog)
                                         End Sub
        Answering(Sub() form.cmsFind.PerformClick(), findABC)
        ' Tracing "ກາ ABC ກາ ABC": ກ, າ and the space take 0 to 2, so the first ABC is 3 to 6, and
        ' the second is 10 to 13 after the space at 9.
        Assert.Equal({3, 6}, {form.Azuki.Document.AnchorIndex, form.Azuki.Document.CaretIndex})
        form.btnFindNext.PerformClick()
        Assert.Equal({10, 13}, {form.Azuki.Document.AnchorIndex, form.Azuki.Document.CaretIndex})
        form.btnFindPrev.PerformClick()
        Assert.Equal({3, 6}, {form.Azuki.Document.AnchorIndex, form.Azuki.Document.CaretIndex})

        ' The caret at 13 is the end of the text, so no match follows it. The messages are the
        ' Find dialog's title and then the message box text.
        form.Azuki.Document.SetSelection(13, 13)
        Assert.Equal({"Find →   [Ctrl+F]", "Search word was not found."}, Answering(Sub() form.cmsFind.PerformClick(), findABC, Press("OK")))
    End Sub

    <Fact>
    Public Sub SearchX1X2FindsTheTwoTextsAsNeighbouringSyllables()
        Dim form As MainForm = OpenMainForm()
        form.Azuki.Text = "|ກາ|ຂອບ| |ກາ|ໃຈ|"
        Answering(Sub() form.cmsFind.PerformClick(),
                  Sub(dialog)
                      DirectCast(dialog, ReplaceForm).txtFrom.Text = "ກາ ໃຈ"
                      Press("Search X₁|X₂")(dialog)
                  End Sub)
        ' In the marked text the second ກາ starts at 10, and its neighbour ໃຈ ends before the mark
        ' at 15. The first ກາ is followed by ຂອບ, so only the pair from 10 to 15 matches.
        Assert.Equal({10, 15}, {form.Azuki.Document.AnchorIndex, form.Azuki.Document.CaretIndex})
    End Sub

    <Fact>
    Public Sub ReplaceWorksOverTheSelectionOnly()
        Dim form As MainForm = OpenMainForm()
        form.Azuki.Text = "a-a-a-a"
        ' Selection 2 to 5 of "a-a-a-a" covers only the middle "a-a". The a at each end stays as
        ' it is.
        form.Azuki.Document.SetSelection(2, 5)
        Answering(Sub() form.btnReplace.PerformClick(),
                  Sub(dialog)
                      Dim replace As ReplaceForm = DirectCast(dialog, ReplaceForm)
                      replace.txtFrom.Text = "a"
                      replace.txtTo.Text = "bb"
                      Press("OK")(dialog)
                  End Sub)
        Assert.Equal("a-bb-bb-a", form.Azuki.Text)
    End Sub

    <Fact>
    Public Sub ACharacterFromTheMenuGoesToTheReplaceFormTextBoxThatOpenedIt()
        Dim form As MainForm = OpenMainForm()
        Dim typed As String = Nothing
        Answering(Sub() form.cmsReplace.PerformClick(),
                  Sub(dialog)
                      Dim replace As ReplaceForm = DirectCast(dialog, ReplaceForm)
                      replace.txtTo.Focus()
                      ' txtTo_KeyDown is called with F10 on the focused txtTo. The test expects
                      ' the menu item clicked next to type into txtTo and not into the editor.
                      CallPrivate(replace, "txtTo_KeyDown", replace.txtTo, New KeyEventArgs(Keys.F10))
                      form.LaoMaiEk.PerformClick()
                      ' The character menu is closed before txtTo is read, and Cancel then leaves
                      ' without replacing anything.
                      form.ContextMenuStripForChars.Close()
                      typed = replace.txtTo.Text
                      Press("Cancel")(dialog)
                  End Sub)
        Assert.Equal(ChrW(&HEC8), typed)
        Assert.Equal("", form.Azuki.Text)
    End Sub

    <Fact>
    Public Sub SpecialEditsAndFindNonNABCC()
        Dim form As MainForm = OpenMainForm()
        form.Azuki.Text = "‘a’" & vbTab & "b   c"
        form.Covert2Ascii.PerformClick()
        ' Covert2Ascii turns the curly quotes into ' and turns the tab and the run of spaces each
        ' into one space.
        Assert.Equal("'a' b c", form.Azuki.Text)
        form.Space2SillableSpace.PerformClick()
        ' Space2SillableSpace puts a mark on each side of every space, so " b " becomes "| |b| |".
        Assert.Equal("'a'| |b| |c", form.Azuki.Text)
        form.Azuki.Text = "x.....y…z"
        form.Act3Dots23Dot.PerformClick()
        ' Both the run of five dots and the single ellipsis become one _ each.
        Assert.Equal("x_y_z", form.Azuki.Text)

        form.Azuki.Text = "ABC" & vbCrLf & "D①E"
        form.Azuki.Document.SetSelection(0, 0)
        form.FindNonNABCCToolStripMenuItem.PerformClick()
        ' ABC takes 0 to 2, CrLf takes 3 and 4, and D is 5, so the search from 0 selects ① at 6 to
        ' 7.
        Assert.Equal({6, 7}, {form.Azuki.Document.AnchorIndex, form.Azuki.Document.CaretIndex})
    End Sub
End Class
