''' <summary>
''' Open, Save As, Append and drag and drop, through the buttons and menus that run them.
''' </summary>
Public Class FileTests

    ''' <summary>
    ''' The same form opens a braille file and then a Lao file. The second set of checks therefore
    ''' also shows that opening the .txt undoes the font, type label and disabled buttons that the
    ''' .xbrl left behind.
    ''' </summary>
    <Fact>
    Public Sub OpenTakesTypeFontAndButtonsFromTheExtension()
        Dim form As MainForm = OpenMainForm()
        ' Answering clicks the button, and ChooseFile answers the Open dialog with a temp file.
        ' TempFile writes that file's content as UTF-8 without a byte order mark.
        Answering(Sub() form.btnLoadFile.PerformClick(), ChooseFile(TempFile("open.xbrl", "|SA|V*Y|D2|")))
        Assert.Equal("|SA|V*Y|D2|", form.Azuki.Text)
        ' The .xbrl extension alone sets all three at once: the type combo, the extension label
        ' and the editor font.
        Assert.Equal({" Translated Braille File", "(*.xbrl )", "QUABETO-Braille"}, {form.ComboFileType.Text, form.lblExt2.Text, form.Azuki.Font.Name})
        Assert.False(form.btnInsertSyllableSeparator.Enabled Or form.btnExecuteReplace.Enabled)

        Answering(Sub() form.btnLoadFile.PerformClick(), ChooseFile(TempFile("open.txt", "ສະບາຍດີ")))
        Assert.Equal({" Suorce Lao File", "(*.txt )", "QUABETO-Prop"}, {form.ComboFileType.Text, form.lblExt2.Text, form.Azuki.Font.Name})
        Assert.True(form.btnInsertSyllableSeparator.Enabled And form.btnExecuteReplace.Enabled)
    End Sub

    <Fact>
    Public Sub SaveAsWritesTheTextWithoutZeroWidthSpacesAndKeepsTheSelection()
        Dim form As MainForm = OpenMainForm()
        ' The zero-width space stands where Hide would leave a syllable mark. The assertion after
        ' saving expects the file to hold the text with that character dropped.
        form.Azuki.Text = "ສະ" & ChrW(&H200B) & "ບາຍ" & vbCrLf & "ດີ"
        ' The selection 4 to 7 is read back after the save and must be unchanged.
        form.Azuki.Document.SetSelection(4, 7)
        form.ComboFileType.Text = " Syllable Breaked Lao File"
        ' ChangeExtension turns saved.tmp into saved.xtxt. Deleting it first means the text read
        ' back can only have come from this save.
        Dim path As String = IO.Path.ChangeExtension(TempFile("saved.tmp", ""), ".xtxt")
        IO.File.Delete(path)
        Answering(Sub() form.btnSaveFile.PerformClick(), ChooseFile(path))
        Assert.Equal("ສະບາຍ" & vbCrLf & "ດີ", IO.File.ReadAllText(path))
        Assert.Equal({4, 7}, {form.Azuki.Document.AnchorIndex, form.Azuki.Document.CaretIndex})
        ' _strFileName is read by reflection and must now hold the path just saved.
        Assert.Equal(path, GetPrivate(form, "_strFileName"))
    End Sub

    <Fact>
    Public Sub AppendAddsTheChosenFileOnANewLineAtTheEnd()
        Dim form As MainForm = OpenMainForm()
        form.Azuki.Text = "|SA|"
        ' The chosen file's text goes after a CrLf, and the next assertion expects the caret at
        ' the very end of the combined text.
        Answering(Sub() form.cmsFileAppend.PerformClick(), ChooseFile(TempFile("more.xbrl", "|D2|")))
        Assert.Equal("|SA|" & vbCrLf & "|D2|", form.Azuki.Text)
        Assert.Equal(form.Azuki.Text.Length, form.Azuki.Document.CaretIndex)

        ' A file that cannot be read, here one that another program holds locked, is reported and
        ' the text stays as it was.
        Dim locked As String = TempFile("locked.xbrl", "|KOV|")
        ' FileShare.None holds the file only for the Using block, so the append has to run inside
        ' it. The third answer, Press("OK"), closes the message box that comes after the Open
        ' dialog.
        Using holder As New IO.FileStream(locked, IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.None)
            Answering(Sub() form.cmsFileAppend.PerformClick(), ChooseFile(locked), Press("OK"))
        End Using
        Assert.Equal("|SA|" & vbCrLf & "|D2|", form.Azuki.Text)
        ' The window is still visible, so the failed read neither closed nor ended the form.
        Assert.True(form.Visible)
    End Sub

    <Fact>
    Public Sub AFileDroppedOnAnEmptyWindowOpensInIt()
        Dim form As MainForm = OpenMainForm()
        Dim path As String = TempFile("dropped.xbrl", "|KOV|")
        Dim data As New DataObject(DataFormats.FileDrop, New String() {path})
        ' MainForm_DragDrop is called directly with a DataObject whose FileDrop list holds the one
        ' path. The editor is still empty at this point, which is the case the test name covers.
        CallPrivate(form, "MainForm_DragDrop", form, New DragEventArgs(data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
        Assert.Equal("|KOV|", form.Azuki.Text)
        ' The dropped .xbrl gets the braille font, just as it does when opened through the button.
        Assert.Equal("QUABETO-Braille", form.Azuki.Font.Name)
    End Sub
End Class
