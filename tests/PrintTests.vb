Imports System.Drawing.Printing

''' <summary>
''' USB Print, USB Emboss, LPT1 Emboss and Help. No printer is needed: the printer dialog is
''' cancelled, and the pages are drawn to a bitmap.
''' </summary>
Public Class PrintTests

    ''' <summary>
    ''' Prints the text as tyPrint's document would, on letter pages with inch margins drawn to a
    ''' bitmap, and returns the text of each page and how many lines fill a page.
    ''' </summary>
    Private Shared Function PrintPages(ByVal form As MainForm, ByVal text As String, ByRef linesFit As Integer) As List(Of String)
        Dim pages As New List(Of String)
        form.GetType().GetField("_printingText", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(form, text)
        Using paper As New Bitmap(850, 1100), graphics As Graphics = Graphics.FromImage(paper)
            Dim e As New PrintPageEventArgs(graphics, New Rectangle(100, 100, 650, 900), New Rectangle(0, 0, 850, 1100), Nothing)
            Do
                Dim start As Integer = CInt(GetPrivate(form, "_printingPosition"))
                CallPrivate(form, "pDoc_PrintPage", form, e)
                pages.Add(text.Substring(start, CInt(GetPrivate(form, "_printingPosition")) - start))
            Loop While e.HasMorePages
            linesFit = CInt(Math.Floor(900 * 0.72 / form.Azuki.Font.GetHeight(graphics)))
        End Using
        Return pages
    End Function

    Private Shared Function MarginsOf(ByVal document As PrintDocument) As Margins
        ' Read from the field: without a printer, the Margins property refuses to answer.
        Return CType(GetPrivate(document.DefaultPageSettings, "margins"), Margins)
    End Function

    <Fact>
    Public Sub UsbPrintTakesTheMarginsThenPrintsFullPagesUntilTheTextIsDone()
        Dim form As MainForm = OpenMainForm()
        Dim margins As Margins = Nothing
        Answering(Sub() form.btnPrintByGeneralPrinter.PerformClick(),
                  Sub(dialog)
                      DirectCast(dialog, TyMarginForm).MarginL.Text = "30"
                      DirectCast(dialog, TyMarginForm).MarginR.Text = ""
                      Press("OK")(dialog)
                  End Sub,
                  Sub(dialog)
                      margins = MarginsOf(form.PrintDialog.Document)
                      dialog.Close()
                  End Sub)
        Assert.Equal(30, CInt(Settings.tyLeftMargin))
        ' A margin left empty is raised to the least, 10.
        Assert.Equal({100, 20, 60, 60}, {margins.Left, margins.Right, margins.Top, margins.Bottom})

        Dim text As String = String.Concat(Enumerable.Range(1, 150).Select(Function(i) "|LINE|" & i & "|" & vbCrLf))
        Dim linesFit As Integer
        Dim pages As List(Of String) = PrintPages(form, text, linesFit)
        Assert.Equal(text, String.Concat(pages))
        Assert.Equal(CInt(Math.Ceiling(150 / linesFit)), pages.Count)
        Assert.All(pages.Take(pages.Count - 1), Sub(page) Assert.Equal(linesFit, page.Split(CChar(vbLf)).Length - 1))
    End Sub

    <Fact>
    Public Sub UsbEmbossPrintsWithZeroMargins()
        Dim form As MainForm = OpenMainForm()
        Dim margins As Margins = Nothing
        Answering(Sub() form.btnPrintByTextPrinter.PerformClick(),
                  Sub(dialog)
                      margins = MarginsOf(form.PrintDialog.Document)
                      dialog.Close()
                  End Sub)
        Assert.Equal(New Margins(0, 0, 0, 0), margins)
        Assert.False(CBool(GetPrivate(form, "tyEmbosser")))
    End Sub

    <Fact>
    Public Sub Lpt1EmbossSendsTheTextWithoutMarksThroughComSpec()
        Dim comSpec As String = IO.Path.GetFullPath(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(PrintTests).Assembly.Location), "../../../../stubs/comspec/print"))
        Dim spool As String = TempFile("lpt1.txt", "")
        Environment.SetEnvironmentVariable("ComSpec", comSpec)
        Environment.SetEnvironmentVariable("TNEDITOR_LPT1", spool)
        Dim form As MainForm = OpenMainForm()
        form.Azuki.Text = "|SA|V*Y|" & vbCrLf & ChrW(&H200B) & "D2" & ChrW(&H200B)
        Answering(Sub() form.cmsPrintOutputToLPT1.PerformClick(), Press("OK"))
        Assert.Equal("SAV*Y" & vbCrLf & "D2", IO.File.ReadAllText(spool))
    End Sub

    <Fact>
    Public Sub HelpShowsTheHelpDialog()
        Dim form As MainForm = OpenMainForm()
        Dim shown As Form = Nothing
        Answering(Sub() form.cmsHelp.PerformClick(), Sub(dialog)
                                                         shown = dialog
                                                         Press("OK")(dialog)
                                                     End Sub)
        Assert.IsType(Of HelpForm)(shown)
        ' The caption of the help window and of every message box, when the program is the entry assembly.
        Assert.Equal("TN Braille Editor", New ApplicationServices.AssemblyInfo(GetType(MainForm).Assembly).Title)
        Assert.True(form.Visible)
    End Sub

    <Fact>
    Public Sub ThePageAndLineDisplayFollowsTheCaret()
        Settings.tyLinesPerPage = 25
        Dim form As MainForm = OpenMainForm()
        form.Azuki.Text = String.Concat(Enumerable.Repeat("|SA|" & vbCrLf, 30))
        form.Azuki.Document.SetCaretIndex(25, 0)
        CallPrivate(form, "Timer1_Tick", form.Timer1, EventArgs.Empty)
        Assert.Equal({"Page: 2", "Line: 26 / 31"}, {form.lblPageNo.Text, form.lblLineNo.Text})
    End Sub
End Class
