Imports System.Text

''' <summary>
''' The Lao-to-braille steps as the buttons run them: (1) Syllable Check, Hide, (2) Translate,
''' Translate Selection, (3) Word Wrap and (4) Header/Footer.
''' </summary>
Public Class LaoStepsTests

    <Fact>
    Public Sub SyllableCheckMarksTheSelectionOrAllAndSelectsTheFirstUnsplittableSyllable()
        Dim form As MainForm = OpenMainForm()
        form.Azuki.Text = "ສະບາຍດີ" & vbCrLf & "ກຂຄ ຂອບໃຈ"
        ' ສະບາຍດີ is seven characters, so selection 0 to 7 covers only the first line, and the
        ' second line is left unmarked.
        form.Azuki.Document.SetSelection(0, 7)
        ' Assert.Empty shows that marking a line that splits cleanly opens no dialog at all.
        Assert.Empty(Answering(Sub() form.btnInsertSyllableSeparator.PerformClick()))
        Assert.Equal("|ສະ|ບາຍ|ດີ|" & vbCrLf & "ກຂຄ ຂອບໃຈ", form.Azuki.Text)

        ' With an empty selection the whole text is marked. The already-marked first line is not
        ' marked twice, and ກຂຄ is reported as the one error.
        form.Azuki.Document.SetSelection(0, 0)
        Dim messages As List(Of String) = Answering(Sub() form.btnInsertSyllableSeparator.PerformClick(), Press("OK"))
        Assert.Equal("|ສະ|ບາຍ|ດີ|" & vbCrLf & "|ກຂຄ| |ຂອບ|ໃຈ|", form.Azuki.Text)
        Assert.Contains("1 Errors", messages.Single())
        Dim intBegin, intEnd As Integer
        form.Azuki.Document.GetSelection(intBegin, intEnd)
        ' The selection is then placed on the syllable that could not be split.
        Assert.Equal("ກຂຄ", form.Azuki.Document.GetTextInRange(intBegin, intEnd))
        ' Marking also switches the file type to syllable-marked and its extension to .xtxt.
        Assert.Equal({" Syllable Breaked Lao File", ".xtxt"}, {form.ComboFileType.Text, form.lblExt.Text})
    End Sub

    <Fact>
    Public Sub HideTurnsMarksIntoZeroWidthSpacesAndUnHideTurnsThemBack()
        Dim form As MainForm = OpenMainForm()
        form.Azuki.Text = "|ສະ|ບາຍ|"
        ' Hide swaps each | for one zero-width space, so the lengths stay equal. The caret at 5 is
        ' checked to come back to the same place after unhiding.
        form.Azuki.Document.SetSelection(5, 5)
        form.chkHideSyllableSeparator.Checked = True
        Assert.Equal(ChrW(&H200B) & "ສະ" & ChrW(&H200B) & "ບາຍ" & ChrW(&H200B), form.Azuki.Text)
        form.chkHideSyllableSeparator.Checked = False
        Assert.Equal("|ສະ|ບາຍ|", form.Azuki.Text)
        Assert.Equal(5, form.Azuki.Document.CaretIndex)
    End Sub

    <Fact>
    Public Sub TranslateNeedsSyllableMarksThenTurnsTheTextIntoBraille()
        Dim form As MainForm = OpenMainForm()
        form.Azuki.Text = "ສະບາຍດີ"
        ' Without any marks, the translation is refused with a message box, and the text is left
        ' unchanged.
        Assert.Contains("""Lao Syllable Mark"" Required.", Answering(Sub() form.btnExecuteReplace.PerformClick(), Press("OK")).Single())
        Assert.Equal("ສະບາຍດີ", form.Azuki.Text)

        form.Azuki.Text = "|ສະ|ບາຍ|ດີ|" & vbCrLf & "|ຂອບ|ໃຈ|"
        ' The expected text comes from the same core function with the same "\|" pattern. The test
        ' therefore checks how the button uses it, not the tables themselves.
        Dim expected As String = CommonLao2TenjiUtility.ConvertSyllabledLao2Tenji(New StringBuilder(form.Azuki.Text), "\|").ToString()
        form.btnExecuteReplace.PerformClick()
        Assert.Equal(expected, form.Azuki.Text)
        Assert.Equal({" Translated Braille File", ".xbrl", "QUABETO-Braille"}, {form.ComboFileType.Text, form.lblExt.Text, form.Azuki.Font.Name})
        ' After translating, the text is braille, and both Lao steps are disabled, as they are for
        ' an opened .xbrl.
        Assert.False(form.btnInsertSyllableSeparator.Enabled Or form.btnExecuteReplace.Enabled)
    End Sub

    <Fact>
    Public Sub TranslateSelectionShowsItsBrailleApartAndTheFontButtonCyclesTheFonts()
        Dim form As MainForm = OpenMainForm()
        form.Azuki.Text = "ສະບາຍດີ ຂອບໃຈ"
        ' Selection 0 to 7 is ສະບາຍດີ. Its braille appears in a separate BrailleForm, and the main
        ' text stays untouched.
        form.Azuki.Document.SetSelection(0, 7)
        form.cmsShowSelectedText2Braille.PerformClick()
        Dim shown As BrailleForm = Application.OpenForms.OfType(Of BrailleForm)().Single()
        Assert.Equal("|SA|V*Y|D2|", shown.Azuki.Text)
        Assert.Equal("ສະບາຍດີ ຂອບໃຈ", form.Azuki.Text)

        Dim fonts As New List(Of String)
        ' Three clicks run through Mono and Pseudo and then back to Braille, the font the window
        ' opened with.
        For i As Integer = 1 To 3
            shown.tyChangeFont.PerformClick()
            fonts.Add(shown.Azuki.Font.Name)
        Next
        Assert.Equal({"QUABETO-Mono", "QUABETO-Pseudo", "QUABETO-Braille"}, fonts)
    End Sub

    <Fact>
    Public Sub VowelSignAmIsCorrectedAsItIsTyped()
        Dim form As MainForm = OpenMainForm()
        form.Azuki.Text = "ກໍ"
        form.Azuki.Document.SetSelection(2, 2)
        ' Document.Replace edits the text without any key press, and the text still comes out
        ' corrected. ໍ followed by າ becomes the single sign ຳ, so the length stays 2 and the
        ' caret stays at the end.
        form.Azuki.Document.Replace("າ", 2, 2)
        Assert.Equal("ກຳ", form.Azuki.Text)
        Assert.Equal(2, form.Azuki.Document.CaretIndex)
    End Sub

    <Fact>
    Public Sub WordWrapBreaksTheBrailleToTheWidthGiven()
        Dim form As MainForm = OpenMainForm()
        form.Azuki.Text = "|SA|V*Y|D2| |&A|F)D|L*W| |KOV|:1J|"
        Dim messages As List(Of String) = Answering(Sub() form.btnPartialBreak.PerformClick(),
            Sub(dialog)
                ' The wrap width is typed into LinefeedForm. The second Press("OK") closes the
                ' result message, which is why messages(1) holds "Success.".
                DirectCast(dialog, LinefeedForm).txtInputNumber.Text = "15"
                Press("OK")(dialog)
            End Sub, Press("OK"))
        Assert.Contains("Success.", messages(1))
        Dim lines As String() = form.Azuki.Text.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        ' Marks take no width, so each line is measured with its | removed.
        Assert.True(lines.Length > 1 And lines.All(Function(l) l.Replace("|", "").Length <= 15))
        ' Each break ends one line with | and starts the next with |. Joining the lines and
        ' collapsing "||" must give back the original, so the wrap added nothing but line breaks
        ' and marks.
        Assert.Equal("|SA|V*Y|D2| |&A|F)D|L*W| |KOV|:1J|", String.Join("", lines).Replace("||", "|"))
        Assert.Equal(" Wordwraped Braille File", form.ComboFileType.Text)
    End Sub

    <Fact>
    Public Sub HeaderFooterPagesTheLinesWithHeadersAndNumberedFooters()
        Dim form As MainForm = OpenMainForm()
        Settings.tyLinesPerPage = 4
        Settings.tyHeader1 = True
        Settings.tyHeader1Left = "TITLE"
        Settings.tyHeader1Right = ""
        Settings.tyHeader1PageShow = False
        Settings.tyHeader2 = False
        Settings.tyFooter2 = True
        Settings.tyFooter2Left = ""
        Settings.tyFooter2Right = ""
        Settings.tyFooter2PageShow = True
        form.Azuki.Text = "L1" & vbCrLf & "L2" & vbCrLf & "L3" & vbCrLf
        ' tyOK accepts tyHeaderHooterForm with the settings set above.
        Answering(Sub() form.Button1.PerformClick(), Sub(dialog) DirectCast(dialog, tyHeaderHooterForm).tyOK.PerformClick())
        ' Four lines a page: a header, two body lines and the footer with the page number.
        Assert.Equal(String.Join(vbCrLf, "TITLE", "L1", "L2", "#A ", "TITLE", "L3", "", "#B ", ""), form.Azuki.Text)
        ' After paging, the editor's PageLines follows tyLinesPerPage.
        Assert.Equal(4, form.Azuki.PageLines)

        ' The width check measures the last page's number: 27 lines at 3 a page end on page 9.
        Settings.tyHeader1PageShow = True
        Settings.tyHeader1Right = "R"
        Settings.tyFooter2 = False
        Settings.tyLineWidth = 10
        form.Azuki.Text = String.Concat(Enumerable.Repeat("L" & vbCrLf, 27))
        Answering(Sub() form.Button1.PerformClick(), Sub(dialog) DirectCast(dialog, tyHeaderHooterForm).tyOK.PerformClick())
        ' Each page here holds the header and three lines, with no footer.
        Assert.EndsWith(String.Join(vbCrLf, "TITLE #I R", "L", "L", "L", ""), form.Azuki.Text)
    End Sub
End Class
