Public NotInheritable Class HelpForm

    Private Sub HelpForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' An empty Title attribute falls back to the assembly name without its extension, so the
        ' caption still shows something when no title is set.
        Me.Text = If(My.Application.Info.Title <> "", _
                     My.Application.Info.Title, _
                     System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName))
        ' The product name and the version are joined with two spaces; Application.ProductVersion
        ' is read from the running assembly's version attributes.
        Me.lblProductName.Text = My.Application.Info.ProductName & "  " & _
            String.Format("version {0}", Application.ProductVersion)
        ' The notes are one string literal joined with & and vbCrLf. In the middle section the
        ' entries are divided by slash characters instead of line breaks, so how they wrap depends
        ' on the label's width.
        Me.lblComment.Text = _
"Azuki.dll, TN-Prop.ttf, TN-Mono.ttf, TN-Braille.ttf, TN-Pseudo.ttf, TN-Braille0.ttf, TN-Pseudo0.ttf" & vbCrLf & _
"must be in the same folder with program file." & vbCrLf & vbCrLf & _
"Ver 1.01 (07/12/2018) Initial distribution" & vbCrLf & vbCrLf & _
"Ver 1.02～1.26 (15/04/2019～26/12/2019) " & vbCrLf & _
"(1.02)TN-Pseudo.ttf is available from Toolbar ／" & _
"(1.03)Zero width syllable separator TN-Braille0.ttf and TN-Pseudo0.ttf are added ／" & _
"(1.04)Help message box is modified ／" & _
"(1.05)Relocate font button /" & _
"(1.06)Add New 3 fonts To Alt Pulldown Menu ／" & _
"(1.07)Savable after hiding syllable mark ／" & _
"(1.08)Add Shortcut Menu & Button /" & _
"(1.09)Shortcut Keys For Special Characters ／" & _
"(1.10)Add Ctrl+Z, Y, X, C, V, A to Context Menu ／" & _
"(1.11)Add Line Break function to selected area ／" & _
"(1.12)Chage file extension for .xbrl & .brl /" & _
"(1.13)Bug Fix to Partial Line Break ／" & _
"(1.14)Show EOF, Special Char ◆⓪～⑨ ／" & _
"(1.15)Fix width of line number window ／" & _
"(1.16)Use 5 File Extension Types /Hide Unhide/ Insert Tab for Multi Line  ／" & _
"(1.17)Keep Font Size to next window /" & _
"(1.18)Minor bug fixing ／" & _
"(1.19)Add ChrW(13) & ChrW(10) before [EOF] ／" & _
"(1.20)Modify way to output to printer & emboser ／" & _
"(1.21)Restore form position & size / Relocate emboss button ／" & _
"(1.22)Insert header & footer / Window refresh Button /" & _
"(1.23)Scroll To Caret /" & _
"(1.24) Change handling font & Menu-Bar for Header/Footer /" & _
"(1.25) Change Usage of hunging Lo / #123 to lower / Save without ZeroW Space /" & _
"(1.26) Restore Cursor position after saving/" & _
"(1.27) Translate Selection by Ctrl+T / Inset Tone Mark by Shift+Ctrl+1~4/" & _
"(1.28) Add Special Char to F10/" & _
"(1.29) Add Special Edit to F6/" & _
"(1.30) Auto correcrt Lao vowel sign Am/" & _
"(1.31) Correct Header Footer length count/" & _
"(1.32) Remove bug Shortcut for insert Syllable / Font button to Selection Translation/" & _
"(1.33) Remove Non-NABCC character/" & _
"(1.34) Show Column Line" & vbCrLf & _
"Ver 1.35 (24/02/2020) Ignore Full Window Message" & vbCrLf & _
"Ver 1.36 (02/03/2020) Correct am & Tone" & vbCrLf & _
"Ver 1.37 (07/03/2020) Check Lao / Restore Location /Add Extension .hbrl" & vbCrLf & _
"Ver 1.38 (21/03/2020) File marge" & vbCrLf & _
"Ver 1.39 (13/07/2020) Show Inicial Pagebreak / Show Page No / Yellow Color for Sylable Check / etc"

        Me.lblOnlineHelpUrl.Text = "Online Help"
        ' The link label's Text is both what the user sees and the address launched on click, so
        ' changing this string changes where the link goes.
        Me.linkOnlineHelpUrl.Text = "http://brailletools.example/braille/"
        Me.lblCopyright.Text = My.Application.Info.Copyright & vbCrLf & "Free to distribute program file and font files."
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Me.Close()
    End Sub

    Private Sub linkOnlineHelpUrl_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkOnlineHelpUrl.LinkClicked
        ' Setting LinkVisited to False after each click keeps the link drawn as unvisited. Focus
        ' then moves to OK before the address is handed to the shell.
        Me.linkOnlineHelpUrl.LinkVisited = False
        Me.btnOk.Focus()
        System.Diagnostics.Process.Start(Me.linkOnlineHelpUrl.Text)
    End Sub

    Private Sub lblProductName_Click(sender As Object, e As EventArgs) Handles lblProductName.Click

    End Sub

    Private Sub lblCopyright_Click(sender As Object, e As EventArgs) Handles lblCopyright.Click

    End Sub

    Private Sub LogoPictureBox_Click(sender As Object, e As EventArgs) Handles LogoPictureBox.Click

    End Sub

    Private Sub lblComment_Click(sender As Object, e As EventArgs) Handles lblComment.Click

    End Sub
End Class
