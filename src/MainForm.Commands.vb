' Runs the main editor form's commands. It prints through a print dialog, or sends a temp copy of
' the text to the shell's print command, and it accepts dropped files. It also routes context-menu
' items to matching buttons, wraps braille lines to a width, and rebuilds the whole text into
' pages with header and footer lines. Most menu handlers only call PerformClick on a button or
' flip a checkbox, so each action's logic lives in that control's own handler. Shared state runs
' through fields such as _printingText, _printingPosition, tyEmbosser, _intLineBreakCount and
' _searchContext, and through My.Settings, which keeps margins, line width, page layout and window
' size between runs.
Imports Sgry.Azuki
Imports System.Diagnostics
Imports System.Drawing.Printing

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints the current document through the print dialog. The full text and a start offset of 0
    ''' are stored in fields before printing, so pDoc_PrintPage begins at the first character on
    ''' each run. Embosser mode uses zero margins; otherwise the four margins come from the user's
    ''' margin settings.
    ''' </summary>
    Private Sub tyPrint()
        Try
            _printingText = Azuki.Document.Text
            _printingPosition = 0
            Dim pDoc As New PrintDocument
            If tyEmbosser Then
                'margin left=0, top=0
                pDoc.DefaultPageSettings.Margins = New Margins(0, 0, 0, 0)
            Else
                ' Each margin setting maps to setting * 4 - 20 in the print document's units
                ' (hundredths of an inch). For example, a setting of 10 gives 20, and a setting of
                ' 5 gives 0; the Margins constructor takes left, right, top, bottom in that order.
                Dim tyMarginLeft As Integer = CInt(My.Settings.tyLeftMargin * 4 - 20)
                Dim tyMarginRight As Integer = CInt(My.Settings.tyRightMargin * 4 - 20)
                Dim tyMarginTop As Integer = CInt(My.Settings.tyTopMargin * 4 - 20)
                Dim tyMarginBottom As Integer = CInt(My.Settings.tyBottomMargin * 4 - 20)
                pDoc.DefaultPageSettings.Margins = New Margins(tyMarginLeft, tyMarginRight, tyMarginTop, tyMarginBottom)
            End If
            ' A new PrintDocument is built on every call, so this handler is attached exactly once
            ' per print job.
            AddHandler pDoc.PrintPage, AddressOf pDoc_PrintPage
            Dim pd As PrintDialog = Me.PrintDialog
            pd.Document = pDoc
            ' Nothing is printed unless the user confirms with OK; Cancel simply falls through.
            If pd.ShowDialog = Windows.Forms.DialogResult.OK Then
                pDoc.Print()
            End If
        Catch ex As Exception
            CommonMessageBox.ShowError(ex.Message)
        End Try
        ' The embosser flag is cleared after success, cancel or error alike, so the zero-margin
        ' mode applies to one print only and must be set again right before the next call.
        tyEmbosser = False
    End Sub

    ''' <summary>
    ''' Prints to the LPT port by writing the text to a temp file and running the shell's print
    ''' command on it, after a confirm prompt.
    ''' </summary>
    Private Sub btnPrintByBraillePrinter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintByBraillePrinter.Click

        ' With /k the command window stays open after print runs, so WaitForExit below returns
        ' only when the user closes that window. The file path is wrapped in quotes so a temp path
        ' with spaces stays one argument.
        Const CMD_FORMAT As String = "/k print ""{0}"""
        Try
            If CommonMessageBox.ShowConfirm("It will Print on ""LPT Port""" + vbNewLine + "Are you sure ?") = Windows.Forms.DialogResult.OK Then

                ' GetTempFileName creates an empty file with a unique name; WriteAllText then
                ' overwrites it.
                Dim tmpFile As String = IO.Path.GetTempFileName()
                Dim strSuperZws As Char = ChrW(&H200B)
                Dim strText As String = Azuki.Text
                ' Every '|' and every zero-width space (U+200B) is stripped, so neither character
                ' reaches the printer.
                strText = strText.Replace("|", "")
                strText = strText.Replace(CStr(strSuperZws), "")
                ' UTF-8 without a byte order mark, so the file begins directly with the text
                ' bytes.
                Dim enc As New System.Text.UTF8Encoding(False)
                IO.File.WriteAllText(tmpFile, strText, enc)

                Dim cmdline As String = String.Format(CMD_FORMAT, tmpFile)
                Dim psi As New ProcessStartInfo() With _
                {
                    .FileName = Environment.GetEnvironmentVariable("ComSpec"),
                    .UseShellExecute = False,
                    .CreateNoWindow = False,
                    .Arguments = cmdline
                }

                Dim p As New Process()
                p.StartInfo = psi
                p.Start()
                p.WaitForExit()
                p.Close()
                ' The temp file is removed only after the shell process has exited, since print
                ' reads the file while it runs.
                IO.File.Delete(tmpFile)
            End If
        Catch ex As Exception
            CommonMessageBox.ShowError(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Only file drops get the Copy effect; with None, other data types never raise DragDrop.
    ''' </summary>
    Private Sub MainForm_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter
        Try
            If e.Data.GetDataPresent(DataFormats.FileDrop) Then
                e.Effect = DragDropEffects.Copy
            Else
                e.Effect = DragDropEffects.None
            End If
        Catch ex As Exception
            CommonMessageBox.ShowError(ex.Message)
        End Try
    End Sub

    Private Sub MainForm_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop
        Try
            ' Only the first file of a multi-file drop is used.
            Dim fileNameDropped As String = e.Data.GetData(DataFormats.FileDrop)(0)
            ' The file opens in this window only when the editor is empty and no file name is set.
            ' Otherwise a new process of this program is started with the path as its argument,
            ' leaving the current document untouched.
            If Azuki.Document.Length = 0 And String.IsNullOrEmpty(_strFileName) Then
                LoadFile(fileNameDropped)
                ' The flag is reset for the newly loaded file before the IsTranslatedToBraille
                ' property is read. That property then picks the braille font, the radio button
                ' states and which editing buttons stay enabled.
                _isTranslatedToBraille = False
                If IsTranslatedToBraille Then
                    ' Switches to the QUABETO-Braille family at the current font size and marks
                    ' only rdbBraille as checked, so the radio group matches the font.
                    Azuki.Font = New Font(_dicFontFamily("QUABETO-Braille"), getFontSize(), FontStyle.Regular)
                    rdbLao.Checked = False
                    rdbLaoMono.Checked = False
                    rdbBraille.Checked = True
                    rdbPseudo.Checked = False
                    rdbBraille0.Checked = False
                    rdbPseudo0.Checked = False
                End If
                ' Inserting syllable marks and translating are disabled while the loaded text
                ' counts as translated braille.
                btnInsertSyllableSeparator.Enabled = Not IsTranslatedToBraille
                btnExecuteReplace.Enabled = Not IsTranslatedToBraille
            Else
                Dim exeFilePath As String = Application.ExecutablePath
                ' The path is quoted so a path with spaces reaches the new process as a single
                ' argument.
                Dim strFilePath As String = """" + fileNameDropped + """"
                Process.Start(exeFilePath, strFilePath)
            End If
        Catch ex As Exception
            CommonMessageBox.ShowError(ex.Message)
        End Try
        ' Refresh runs after both branches, even when an error was shown.
        tyRefresh()
    End Sub

#Region "ContextMenuKey--------------------------------------------------------------------"

    ''' <summary>
    ''' The context-menu handlers below only click the matching button, so each menu item runs
    ''' exactly the same code as its button.
    ''' </summary>
    Private Sub cmsFileOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsFileOpen.Click
        btnLoadFile.PerformClick()
    End Sub

    Private Sub cmsFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsFileSave.Click
        btnSaveFile.PerformClick()
    End Sub

    Private Sub cmsFontProportional_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsFontProportional.Click
        rdbLao.PerformClick()
    End Sub

    Private Sub cmsFontMonospace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsFontMonospace.Click
        rdbLaoMono.PerformClick()
    End Sub

    Private Sub cmsFontBraille_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsFontBraille.Click
        rdbBraille.PerformClick()
    End Sub

    Private Sub cmsFontPseudo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsFontPseudo.Click
        rdbPseudo.PerformClick()
    End Sub

    Private Sub cmsFontBraille0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsFontBraille0.Click
        rdbBraille0.PerformClick()
    End Sub

    Private Sub cmsFontPseudo0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsFontPseudo0.Click
        rdbPseudo0.PerformClick()
    End Sub

    Private Sub cmsFontOther_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsFontOther.Click
        btnFontChange.PerformClick()
    End Sub

    Private Sub cmsInsertLaoSyllableMark_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsInsertLaoSyllableMark.Click
        btnInsertSyllableSeparator.PerformClick()
    End Sub

    Private Sub cmsTranslateToBraille_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsTranslateToBraille.Click
        btnExecuteReplace.PerformClick()
    End Sub

    Private Sub cmsBrailleLineBreak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsBrailleLineBreak.Click
        btnPartialBreak.PerformClick()
    End Sub

    Private Sub cmsHideSyllableMark_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsHideSyllableMark.Click
        ' Flipping Checked raises the checkbox's CheckedChanged event, which does the actual work,
        ' just as a user click would.
        chkHideSyllableSeparator.Checked = Not chkHideSyllableSeparator.Checked
    End Sub

    Private Sub PrintByGenericTextDriverToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintByGenericTextDriverToolStripMenuItem.Click
        btnPrintByTextPrinter.PerformClick()
    End Sub

    Private Sub cmsPrintOutputToGeneralPrinter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsPrintOutputToGeneralPrinter.Click
        btnPrintByGeneralPrinter.PerformClick()
    End Sub

    ''' <summary>
    ''' The LPT1 menu item maps to the braille printer button, which prints through the shell to the
    ''' LPT port.
    ''' </summary>
    Private Sub cmsPrintOutputToLPT1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsPrintOutputToLPT1.Click
        btnPrintByBraillePrinter.PerformClick()
    End Sub

    Private Sub cms6KeyEntry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cms6KeyEntry.Click
        chkExec6point.Checked = Not chkExec6point.Checked
    End Sub

    Private Sub cmsHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsHelp.Click
        btnHelp.PerformClick()
    End Sub
#End Region

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub

    Private Sub rdbLao_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbLao.CheckedChanged

    End Sub

    Private Sub rdbLaoMono_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbLaoMono.CheckedChanged

    End Sub

    Private Sub rdbBraille_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbBraille.CheckedChanged

    End Sub

    Private Sub rdbPseudo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbPseudo.CheckedChanged

    End Sub

    Private Sub rdbBraille0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbBraille0.CheckedChanged

    End Sub

    Private Sub rdbPseudo0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbPseudo0.CheckedChanged

    End Sub

    Private Sub Azuki_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Azuki.Click

    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

    End Sub

    Private Sub OpenFileDialog_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog.FileOk

    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening

    End Sub


#Region "SpecilaChar Form----------------------------------------------"

    Private Sub btnSpecialChrs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpecialChrs.Click
        ' Client point (150, 100) is converted to screen coordinates, so the menu opens at the
        ' same spot relative to the form wherever the form sits.
        Dim p As Point = Me.PointToScreen(New Point(150, 100))
        Me.ContextMenuStripForChars.Show(p)
    End Sub

#End Region

#Region "ContextmenuStripForAlt---------------------------------------------------------"

    Private Sub ContextMenuStripForAlt_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStripForAlt.Opening

    End Sub

    ''' <summary>
    ''' Before the Alt menu is shown, each item's Enabled state is copied from its button. The two
    ''' toggle items are drawn bold when their checkbox is checked, so the menu mirrors the form's
    ''' current state each time it opens.
    ''' </summary>
    Private Sub btnFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFile.Click
        Dim p As Point = Me.PointToScreen(New Point(150, 100))
        ' The File parent item stays enabled while either the load button or the save button is
        ' enabled.
        cmsParentFile.Enabled = btnLoadFile.Enabled Or btnSaveFile.Enabled
        cmsFileOpen.Enabled = btnLoadFile.Enabled
        cmsFileSave.Enabled = btnSaveFile.Enabled
        cmsInsertLaoSyllableMark.Enabled = btnInsertSyllableSeparator.Enabled
        cmsTranslateToBraille.Enabled = btnExecuteReplace.Enabled
        cmsBrailleLineBreak.Enabled = btnPartialBreak.Enabled

        ' A new Font is built from the current one with Bold added or removed by bitwise Or / And
        ' Not, leaving all other style bits unchanged.
        Dim menuFile As Font = cmsHideSyllableMark.Font
        If chkHideSyllableSeparator.Checked Then
            cmsHideSyllableMark.Font = New Font(menuFile, menuFile.Style Or FontStyle.Bold)
        Else
            cmsHideSyllableMark.Font = New Font(menuFile, menuFile.Style And Not FontStyle.Bold)
        End If
        ' A font that the item takes from the menu is the menu's own, which stays.
        If menuFile IsNot ContextMenuStripForAlt.Font Then menuFile.Dispose()

        ' Same bold toggle for the 6-key entry item, following chkExec6point.
        menuFile = cms6KeyEntry.Font
        If chkExec6point.Checked Then
            cms6KeyEntry.Font = New Font(menuFile, menuFile.Style Or FontStyle.Bold)
        Else
            cms6KeyEntry.Font = New Font(menuFile, menuFile.Style And Not FontStyle.Bold)
        End If
        If menuFile IsNot ContextMenuStripForAlt.Font Then menuFile.Dispose()

        Me.ContextMenuStripForAlt.Show(p)

    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Application.Exit()
    End Sub

    ''' <summary>
    ''' If a search pattern is already set, the previous match is found at once without a dialog;
    ''' otherwise the find dialog opens so a pattern can be entered.
    ''' </summary>
    Private Sub btnFindPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPrev.Click
        If Not String.IsNullOrEmpty(_searchContext.TextPattern) Then
            searchPrev(_searchContext)
            Return
        End If
        showFindBDialog(True)
    End Sub

    ''' <summary>
    ''' Same as find previous, but searching forward and opening the forward find dialog.
    ''' </summary>
    Private Sub btnFindNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindNext.Click
        If Not String.IsNullOrEmpty(_searchContext.TextPattern) Then
            searchNext(_searchContext)
            Return
        End If
        showFindDialog(True)
    End Sub

    Private Sub NewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem.Click
        ' Starts another process of this program with no arguments instead of clearing the current
        ' window.
        Process.Start(Application.ExecutablePath)
    End Sub


    Private Sub btnReplace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReplace.Click
        ' Replace is refused in read-only mode, before any dialog opens.
        If Azuki.IsReadOnly Then
            CommonMessageBox.ShowError("Read-Only mode." & vbCrLf & "Cannot Replace Strings.")
            Return
        End If
        showReplaceDialog(True)
    End Sub

    Private Sub cmsUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsUndo.Click
        Azuki.Document.Undo()
    End Sub

    Private Sub cmsRedo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsRedo.Click
        Azuki.Document.Redo()
    End Sub

    Private Sub cmsCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsCut.Click
        Dim start As Integer = 0
        Dim [end] As Integer = 0
        ' GetSelection fills start and end by reference; when they are equal nothing is selected
        ' and the cut does nothing.
        Me.Azuki.Document.GetSelection(start, [end])
        If start = [end] Then
            Return
        End If
        ' The text is put on the clipboard first and only then removed from the document, so a
        ' clipboard failure leaves the text in place.
        System.Windows.Forms.Clipboard.SetText(Me.Azuki.Document.GetTextInRange(start, [end]))
        Me.Azuki.Document.Replace("", start, [end])
    End Sub

    Private Sub cmsCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsCopy.Click
        Dim start As Integer = 0
        Dim [end] As Integer = 0
        Me.Azuki.Document.GetSelection(start, [end])
        If start = [end] Then
            Return
        End If
        System.Windows.Forms.Clipboard.SetText(Me.Azuki.Document.GetTextInRange(start, [end]))
    End Sub

    ''' <summary>
    ''' Replaces the selection with the clipboard text, or inserts it at the caret when the
    ''' selection is empty. Clipboard.GetText returns an empty string when no text is on the
    ''' clipboard, so in that case a selection is simply deleted.
    ''' </summary>
    Private Sub cmsPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsPaste.Click
        Dim selStart, selEnd As Integer
        Azuki.Document.GetSelection(selStart, selEnd)
        Azuki.Document.Replace(System.Windows.Forms.Clipboard.GetText(), selStart, selEnd)
    End Sub

    Private Sub cmsSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsSelectAll.Click
        Azuki.Document.SetSelection(0, Azuki.Document.Length)
    End Sub

#End Region

#Region "Braille Limit word wrapingwidth for Driver-------------------------------------"

    ''' <summary>
    ''' Wraps braille lines to a width chosen by the user, over the selection or, when nothing is
    ''' selected, over the whole document. The range must end with an end-of-line character, and the
    ''' text must contain syllable marks.
    ''' </summary>
    Private Sub btnPartialBreak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPartialBreak.Click

        Dim start As Integer = 0
        Dim [end] As Integer = 0
        Azuki.Document.GetSelection(start, [end])
        If start = [end] Then
            start = 0
            [end] = Azuki.Document.Length
        End If
        ' A range that reaches the end of the text is widened by 2 to take in the CRLF that may be
        ' appended next. For example, with a 10-character text that does not end in LF, end
        ' becomes 12, CRLF makes the length 12, and the range ends on LF. If the text already
        ' ended in LF, nothing is appended and the clamp below brings end back to 10.
        If [end] = Azuki.Document.Length Then
            [end] = [end] + 2
        End If

        ' Only a final LF counts as a line end here; an empty text also gets CRLF appended.
        If Not (Microsoft.VisualBasic.Right(Azuki.Text, 1) = Chr(10)) Then
            Azuki.Text = Azuki.Text & (Chr(13) & Chr(10))
        End If

        If [end] > Azuki.Document.Length Then
            [end] = Azuki.Document.Length
        End If
        ' The selection is set again after the text may have been replaced, so the range shown and
        ' checked matches start and end.
        Azuki.Document.SetSelection(start, [end])

        ' A range that stops mid-line is refused with a message, and nothing is converted.
        If Not (Microsoft.VisualBasic.Right(Azuki.Document.GetTextInRange(start, [end]), 1) = Chr(10)) Then
            MsgBox("Selected Range must end with End-of-Line", MsgBoxStyle.OkOnly, "Error")
            Exit Sub
        End If

        Try

            If Not isAzukiUsingSyllableSeparator() Then
                CommonMessageBox.ShowError("Failed." & vbCrLf & """Lao Syllable Mark"" Required.")
                Azuki.Focus()
                Exit Sub
            End If

            Using frm As New LinefeedForm
                ' The dialog is pre-filled with the saved width. If a width from an earlier run in
                ' this session lies in 15 to 100, it is shown instead and saved to settings at
                ' once.
                frm.txtInputNumber.Text = My.Settings.tyLineWidth.ToString
                If 15 <= _intLineBreakCount And _intLineBreakCount <= 100 Then
                    frm.txtInputNumber.Text = _intLineBreakCount.ToString
                    My.Settings.tyLineWidth = _intLineBreakCount
                    My.Settings.Save()
                End If
                frm.StartPosition = FormStartPosition.CenterParent
                If frm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    Dim setInputNumber As String = frm.txtInputNumber.Text
                    ' TryParse overwrites this default. With empty or non-numeric input the dialog
                    ' closes and nothing happens, with no message.
                    Dim forcedBreakCount As Integer = 15
                    If Not String.IsNullOrEmpty(setInputNumber) Then
                        If Integer.TryParse(setInputNumber, forcedBreakCount) Then
                            If forcedBreakCount < 15 Or forcedBreakCount > 100 Then
                                MsgBox("Line Width must be 15~100", MsgBoxStyle.OkOnly, "Error")
                                Exit Sub
                            ElseIf 15 <= forcedBreakCount And forcedBreakCount <= 100 Then
                                ' The returned number is treated as the count of lines over the
                                ' width: a value above 0 reports failure, and 0 reports success.
                                ' On success the width is stored and the save type switches to
                                ' wordwrapped braille (.wbrl).
                                Dim inputStrN As Integer = executePartConvertAndDisplayByCr(forcedBreakCount)
                                Dim overWidths As String = "Wordwrap Width : " + forcedBreakCount.ToString
                                If 0 < inputStrN Then
                                    CommonMessageBox.ShowError(overWidths + vbCrLf + "Failed." + vbCrLf + _
                                                    inputStrN.ToString + " Errors. (Over Width)")
                                Else
                                    My.Settings.tyLineWidth = forcedBreakCount
                                    lblExt.Text = ".wbrl"
                                    lblExt2.Text = "(*" + lblExt.Text + " )"
                                    ComboFileType.Text = " Wordwraped Braille File"
                                    CommonMessageBox.ShowInformation(overWidths + vbCrLf + "Success.")
                                End If
                                ' The width is remembered whether the conversion succeeded or not,
                                ' so the next run pre-fills it.
                                _intLineBreakCount = forcedBreakCount
                            End If
                        End If
                    End If
                End If
            End Using
            Azuki.Focus()
        Catch ex As Exception
            ' Any exception in this command shows its message, closes the form, and then End stops
            ' the whole program at once.
            CommonMessageBox.ShowError(ex.Message)
            Me.Close()
            End
        End Try

    End Sub

    ''' <summary>
    ''' Each special-character item passes a fixed index to tySpecialChrs. The numbers do not follow
    ''' the order of the handlers (for example, the Lao marks use 12–15 and the two comma items use
    ''' 16–17), so changing a number changes what that item does.
    ''' </summary>
    Private Sub Ctrl0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ctrl0.Click
        tySpecialChrs(0)
    End Sub

    Private Sub Ctrl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ctrl1.Click
        tySpecialChrs(1)
    End Sub

    Private Sub Ctrl2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ctrl2.Click
        tySpecialChrs(2)
    End Sub

    Private Sub Ctrl3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ctrl3.Click
        tySpecialChrs(3)
    End Sub

    Private Sub Ctrl4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ctrl4.Click
        tySpecialChrs(4)
    End Sub

    Private Sub Ctrl5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ctrl5.Click
        tySpecialChrs(5)
    End Sub

    Private Sub Ctrl6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ctrl6.Click
        tySpecialChrs(6)
    End Sub

    Private Sub Ctrl7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ctrl7.Click
        tySpecialChrs(7)
    End Sub

    Private Sub Ctrl8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ctrl8.Click
        tySpecialChrs(8)
    End Sub

    Private Sub Ctrl9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ctrl9.Click
        tySpecialChrs(9)
    End Sub

    Private Sub CtrlSquare_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CtrlSquare.Click
        tySpecialChrs(10)
    End Sub

    Private Sub CtrlSillMark_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CtrlSillMark.Click
        tySpecialChrs(11)
    End Sub

    Private Sub CtrlLCom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CtrlLCom.Click
        tySpecialChrs(16)
    End Sub

    Private Sub CtrlRCom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CtrlRCom.Click
        tySpecialChrs(17)
    End Sub

    Private Sub LaoMaiEk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LaoMaiEk.Click
        tySpecialChrs(12)
    End Sub

    Private Sub LaoMaiTho_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LaoMaiTho.Click
        tySpecialChrs(13)
    End Sub

    Private Sub LaoMaiTi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LaoMaiTi.Click
        tySpecialChrs(14)
    End Sub

    Private Sub LaoMaiCatawa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LaoMaiCatawa.Click
        tySpecialChrs(15)
    End Sub

#End Region

#Region "FileTypeComnbo---------------------------"

    ''' <summary>
    ''' Sets the extension labels from the selected file type. Each comparison must match the combo
    ''' text exactly, including its leading space and its spelling as written. Text that matches
    ''' none of the cases leaves the labels unchanged.
    ''' </summary>
    Private Sub ComboFileType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboFileType.SelectedIndexChanged

        If ComboFileType.Text = " Syllable Breaked Lao File" Then
            lblExt.Text = ".xtxt"
            lblExt2.Text = "(*" + lblExt.Text + " )"
        ElseIf ComboFileType.Text = " Translated Braille File" Then
            lblExt.Text = ".xbrl"
            lblExt2.Text = "(*" + lblExt.Text + " )"
        ElseIf ComboFileType.Text = " Non Syllable Braille File" Then
            lblExt.Text = ".hbrl"
            lblExt2.Text = "(*" + lblExt.Text + " )"
        ElseIf ComboFileType.Text = " Wordwraped Braille File" Then
            lblExt.Text = ".wbrl"
            lblExt2.Text = "(*" + lblExt.Text + " )"
        ElseIf ComboFileType.Text = " Finalized Braille File" Then
            lblExt.Text = ".brl"
            lblExt2.Text = "(*" + lblExt.Text + " )"
        ElseIf ComboFileType.Text = " Suorce Lao File" Then
            lblExt.Text = ".txt"
            lblExt2.Text = "(*" + lblExt.Text + " )"
        End If
    End Sub

#End Region

    Private Sub MainForm_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        '1の窓サイズがMAX時なら書込しない。
        If Me.WindowState <> Windows.Forms.FormWindowState.Maximized Then
            ' The previously saved size is shifted into the second pair before the new size is
            ' written. The settings therefore hold the last two non-maximized sizes: after
            ' resizing to 800x600 and then 900x700, width is 900 and width2 is 800.
            My.Settings.tyFormWidth2 = My.Settings.tyFormWidth
            My.Settings.tyFormHeight2 = My.Settings.tyFormHeight
            Dim cntr As Control = CType(sender, Control)
            My.Settings.tyFormWidth = cntr.Width
            My.Settings.tyFormHeight = cntr.Height
        End If
        ' Settings are saved on every resize event, including while maximized, when no size was
        ' changed.
        My.Settings.Save()
    End Sub

#Region "HeadderFooter---------------------------------------"

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        tyHeaderFooter()
    End Sub

    ''' <summary>
    ''' Splits the whole text into pages of the configured length and rebuilds it. Each page gets
    ''' optional header lines, a run of body lines and optional footer lines, with the page number
    ''' placed after the left text. The result replaces the entire document in one Replace call.
    ''' </summary>
    Private Sub tyHeaderFooter()

        Dim start As Integer = 0
        Dim [end] As Integer = Azuki.Document.Length

        ' Line count = number of CRLF pieces minus 1; "a\r\nb\r\n" splits into 3 pieces, giving 2
        ' lines. It is stored in settings before the dialog opens.
        Dim buf() As String = Split(Azuki.Document.GetTextInRange(start, [end]), vbNewLine)
        Dim intWholeLineCount As Integer = buf.Length - 1
        My.Settings.tyTotalLines = intWholeLineCount

        Using frm As New tyHeaderHooterForm
            frm.ShowDialog(Me)
            ' Cancel leaves the text unchanged. Otherwise the editor's page length is set from the
            ' chosen lines per page.
            If frm.DialogResult = Windows.Forms.DialogResult.Cancel Then Exit Sub
            Azuki.PageLines = CInt(My.Settings.tyLinesPerPage)
            Azuki.Refresh()
        End Using

        Try

            ' Same end-of-text handling as in the line wrap: a CRLF is appended if missing, and
            ' end is widened by 2 and then clamped to the new length.
            start = 0
            [end] = Azuki.Document.Length
            If [end] = Azuki.Document.Length Then
                [end] = [end] + 2
            End If
            If Not (Microsoft.VisualBasic.Right(Azuki.Text, 1) = Chr(10)) Then
                Azuki.Text = Azuki.Text & (Chr(13) & Chr(10))
            End If

            If [end] > Azuki.Document.Length Then
                [end] = Azuki.Document.Length
            End If

            ' The text is split again after the possible CRLF. The last piece is the empty text
            ' after the final CRLF, and it is never written, because only the line count of pieces
            ' is used.
            buf = Split(Azuki.Document.GetTextInRange(start, [end]), vbNewLine)
            intWholeLineCount = buf.Length - 1

            Dim intTxt As Integer = 0
            If My.Settings.tyHeader1 Then
                intTxt = intTxt + 1
            End If
            If My.Settings.tyHeader2 Then
                intTxt = intTxt + 1
            End If
            If My.Settings.tyFooter1 Then
                intTxt = intTxt + 1
            End If
            If My.Settings.tyFooter2 Then
                intTxt = intTxt + 1
            End If
            ' Body lines per page = lines per page minus the enabled header and footer lines. For
            ' example, 25 with two headers and one footer gives 22. A result of 0 makes the
            ' division below throw, and the Catch shows the error.
            Dim intLinePerPage As Integer = CInt(My.Settings.tyLinesPerPage - intTxt)

            'Read Each Line
            Dim intWholePagesCount As Integer = intWholeLineCount \ intLinePerPage
            ' With 50 lines and 22 per page this gives 2 full pages and 6 remaining lines.
            Dim intRestLineCount As Integer = intWholeLineCount Mod intLinePerPage
            Dim intStartPageNum As Integer = CInt(My.Settings.tyPageStartAt)
            Dim txtCenter As String = ""
            Dim txtHeader As String = ""
            Dim txtHeaderLine As String = ""
            Dim intPageXLine As Integer = 0
            Dim iLine As Integer = 0

            For intPageXLine = 1 To intWholePagesCount
                ' The page number counts from the start setting; with a start of 5, the first page
                ' is numbered 5.
                Dim intPageStartNum As Integer = (intPageXLine + intStartPageNum - 1)
                txtCenter = intPageStartNum.ToString
                If Not My.Settings.tyPageLowered = True Then
                    txtCenter = txtCenter.Replace("1", "A")
                    txtCenter = txtCenter.Replace("2", "B")
                    txtCenter = txtCenter.Replace("3", "C")
                    txtCenter = txtCenter.Replace("4", "D")
                    txtCenter = txtCenter.Replace("5", "E")
                    txtCenter = txtCenter.Replace("6", "F")
                    txtCenter = txtCenter.Replace("7", "G")
                    txtCenter = txtCenter.Replace("8", "H")
                    txtCenter = txtCenter.Replace("9", "I")
                    txtCenter = txtCenter.Replace("0", "J")
                End If
                txtCenter = "#" + txtCenter + " "
                ' A header line is the left text, then the page number (preceded by a space when
                ' the left text is not empty), then the right text and CRLF. With left "Title",
                ' page shown and right empty, this gives "Title #E ".
                If My.Settings.tyHeader1 Then
                    txtHeader = ""
                    If My.Settings.tyHeader1PageShow Then
                        txtHeader = txtCenter
                        If Not My.Settings.tyHeader1Left = "" Then
                            txtHeader = " " + txtHeader
                        End If
                    End If
                    txtHeaderLine += My.Settings.tyHeader1Left + txtHeader + My.Settings.tyHeader1Right + vbNewLine
                End If
                If My.Settings.tyHeader2 Then
                    txtHeader = ""
                    If My.Settings.tyHeader2PageShow Then
                        txtHeader = txtCenter
                        If Not My.Settings.tyHeader2Left = "" Then
                            txtHeader = " " + txtHeader
                        End If
                    End If
                    txtHeaderLine += My.Settings.tyHeader2Left + txtHeader + My.Settings.tyHeader2Right + vbNewLine
                End If
                For iLine = 0 To intLinePerPage - 1
                    ' Body line i of page p comes from buf((p - 1) * linesPerPage + i), so pages
                    ' take consecutive, non-overlapping blocks of lines.
                    txtHeaderLine += buf(((intPageXLine - 1) * intLinePerPage) + iLine) + vbNewLine
                Next iLine
                If My.Settings.tyFooter1 Then
                    txtHeader = ""
                    If My.Settings.tyFooter1PageShow Then
                        txtHeader = txtCenter
                        If Not My.Settings.tyFooter1Left = "" Then
                            txtHeader = " " + txtHeader
                        End If
                    End If
                    txtHeaderLine += My.Settings.tyFooter1Left + txtHeader + My.Settings.tyFooter1Right + vbNewLine
                End If
                If My.Settings.tyFooter2 Then
                    txtHeader = ""
                    If My.Settings.tyFooter2PageShow Then
                        txtHeader = txtCenter
                        If Not My.Settings.tyFooter2Left = "" Then
                            txtHeader = " " + txtHeader
                        End If
                    End If
                    txtHeaderLine += My.Settings.tyFooter2Left + txtHeader + My.Settings.tyFooter2Right + vbNewLine
                End If

            Next intPageXLine

            ' After the For loop, intPageXLine is one past the last full page. The partial page
            ' therefore gets the next page number, and its lines start right after the full pages:
            ' with 2 full pages of 22, it is page 3 and starts at index 44.
            If intRestLineCount > 0 Then
                Dim intPageStartNum As Integer = (intPageXLine + intStartPageNum - 1)
                txtCenter = intPageStartNum.ToString
                If Not My.Settings.tyPageLowered = True Then
                    txtCenter = txtCenter.Replace("1", "A")
                    txtCenter = txtCenter.Replace("2", "B")
                    txtCenter = txtCenter.Replace("3", "C")
                    txtCenter = txtCenter.Replace("4", "D")
                    txtCenter = txtCenter.Replace("5", "E")
                    txtCenter = txtCenter.Replace("6", "F")
                    txtCenter = txtCenter.Replace("7", "G")
                    txtCenter = txtCenter.Replace("8", "H")
                    txtCenter = txtCenter.Replace("9", "I")
                    txtCenter = txtCenter.Replace("0", "J")
                End If
                txtCenter = "#" + txtCenter + " "
                If My.Settings.tyHeader1 Then
                    txtHeader = ""
                    If My.Settings.tyHeader1PageShow Then
                        txtHeader = txtCenter
                        If Not My.Settings.tyHeader1Left = "" Then
                            txtHeader = " " + txtHeader
                        End If
                    End If
                    txtHeaderLine += My.Settings.tyHeader1Left + txtHeader + My.Settings.tyHeader1Right + vbNewLine
                End If
                If My.Settings.tyHeader2 Then
                    txtHeader = ""
                    If My.Settings.tyHeader2PageShow Then
                        txtHeader = txtCenter
                        If Not My.Settings.tyHeader2Left = "" Then
                            txtHeader = " " + txtHeader
                        End If
                    End If
                    txtHeaderLine += My.Settings.tyHeader2Left + txtHeader + My.Settings.tyHeader2Right + vbNewLine
                End If
                For iLine = 0 To intRestLineCount - 1
                    txtHeaderLine += buf(((intPageXLine - 1) * intLinePerPage) + iLine) + vbNewLine
                Next iLine
                ' The partial page is padded with blank lines up to the full body length only when
                ' a footer is enabled, so its footers sit at the same line as on full pages.
                ' Without footers no padding is added.
                If My.Settings.tyFooter1 Or My.Settings.tyFooter2 Then
                    For iLine = intRestLineCount To intLinePerPage - 1
                        txtHeaderLine += vbNewLine
                    Next iLine
                    If My.Settings.tyFooter1 Then
                        txtHeader = ""
                        If My.Settings.tyFooter1PageShow Then
                            txtHeader = txtCenter
                            If Not My.Settings.tyFooter1Left = "" Then
                                txtHeader = " " + txtHeader
                            End If
                        End If
                        txtHeaderLine += My.Settings.tyFooter1Left + txtHeader + My.Settings.tyFooter1Right + vbNewLine
                    End If
                    If My.Settings.tyFooter2 Then
                        txtHeader = ""
                        If My.Settings.tyFooter2PageShow Then
                            txtHeader = txtCenter
                            If Not My.Settings.tyFooter2Left = "" Then
                                txtHeader = " " + txtHeader
                            End If
                        End If
                        txtHeaderLine += My.Settings.tyFooter2Left + txtHeader + My.Settings.tyFooter2Right + vbNewLine
                    End If
                End If
            End If
            ' The whole text, including any CRLF appended above, is replaced by the paged text in
            ' a single call.
            Azuki.Document.Replace(txtHeaderLine, start, [end])
        Catch ex As Exception
            CommonMessageBox.ShowError(ex.Message)
        End Try

    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Runs the form's shared refresh routine, the same one called after a file drop.
        tyRefresh()
    End Sub

#End Region

End Class
