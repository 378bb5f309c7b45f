' Edits and previews the header and footer lines of a paged layout, keeping every value in
' My.Settings. Loading copies each setting into its control and builds a preview in which a
' page-number token sits between each line's left and right text. Apply and OK both run tyApply,
' which writes the controls back to the settings, rebuilds the previews with the start page,
' builds matching lines with the last page number, and rejects any line wider than the line width.
' tyRetry carries that rejection to the OK handler. The font button cycles the edit and preview
' controls through three fonts, loading bundled font files when they are not installed.
Imports System.IO

Public Class tyHeaderHooterForm
    ''' <summary>
    ''' Position in the three-step cycle of tyFont_Click: 0 applies the Braille family next, 1 the
    ''' Pseudo family and 2 the system sans serif. Each click advances it and wraps 2 back to 0.
    ''' </summary>
    Dim tyBrailleFont As Integer = 0
    ''' <summary>
    ''' Set by tyApply when a built line is wider than the line width, and cleared by it on success.
    ''' tyOK_Click reads and resets it so that the dialog stays open. After Apply it simply stays as
    ''' left until the next tyApply call overwrites it.
    ''' </summary>
    Dim tyRetry As Boolean = False
    Dim _pfc As New Drawing.Text.PrivateFontCollection
    ''' <summary>
    ''' Maps a family name to the FontFamily found or loaded by tyFont_Click. It is cleared and
    ''' refilled on every click and indexed by name when fonts are assigned.
    ''' </summary>
    Dim _dicFontFamily As New Dictionary(Of String, FontFamily) 'フォント実体

    ''' <summary>
    ''' Fills every control from My.Settings, then builds the four preview lines from the saved
    ''' values. This preview shows only the start page number, never the last page.
    ''' </summary>
    Private Sub tyHeaderHooterForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim i As Integer

        Me.Location = New Point(50, 50)

        tyPageStartAt.Text = My.Settings.tyPageStartAt.ToString
        tyPageLowered.Checked = My.Settings.tyPageLowered
        tyLinesPerPage.Text = My.Settings.tyLinesPerPage.ToString
        tyLineWidth.Text = My.Settings.tyLineWidth.ToString

        tyHeader1.Checked = My.Settings.tyHeader1
        tyHeader1Left.Text = My.Settings.tyHeader1Left
        tyHeader1Right.Text = My.Settings.tyHeader1Right
        tyHeader1PageShow.Checked = My.Settings.tyHeader1PageShow

        tyHeader2.Checked = My.Settings.tyHeader2
        tyHeader2Left.Text = My.Settings.tyHeader2Left
        tyHeader2Right.Text = My.Settings.tyHeader2Right
        tyHeader2PageShow.Checked = My.Settings.tyHeader2PageShow

        tyFooter1.Checked = My.Settings.tyFooter1
        tyFooter1Left.Text = My.Settings.tyFooter1Left
        tyFooter1Right.Text = My.Settings.tyFooter1Right
        tyFooter1PageShow.Checked = My.Settings.tyFooter1PageShow

        tyFooter2.Checked = My.Settings.tyFooter2
        tyFooter2Left.Text = My.Settings.tyFooter2Left
        tyFooter2Right.Text = My.Settings.tyFooter2Right
        tyFooter2PageShow.Checked = My.Settings.tyFooter2PageShow

        'プレビュー
        Dim tyNum As String
        tyNum = My.Settings.tyPageStartAt.ToString
        If My.Settings.tyPageLowered = False Then
            tyNum = tyNum.Replace("1", "A")
            tyNum = tyNum.Replace("2", "B")
            tyNum = tyNum.Replace("3", "C")
            tyNum = tyNum.Replace("4", "D")
            tyNum = tyNum.Replace("5", "E")
            tyNum = tyNum.Replace("6", "F")
            tyNum = tyNum.Replace("7", "G")
            tyNum = tyNum.Replace("8", "H")
            tyNum = tyNum.Replace("9", "I")
            tyNum = tyNum.Replace("0", "J")
        End If

        tyNum = "#" + tyNum + " "
        Dim tySpace As String
        tySpace = ""

        ' Previews start blank so that a line whose checkbox is off shows nothing.
        tyPreviewH1.Text = ""
        tyPreviewH2.Text = ""
        tyPreviewF1.Text = ""
        tyPreviewF2.Text = ""
        If tyHeader1.Checked Then 'ヘッダー１行目を表示する場合
            If tyHeader1PageShow.Checked Then  'ページ番号を表示する場合
                tySpace = tyNum
                ' A space separates the number from non-empty left text, and the trailing space of
                ' tyNum always sits before the right text. So left "ABC", right "XYZ" and start 3
                ' with letters give "ABC #C XYZ".
                If tyHeader1Left.Text <> "" Then tySpace = " " + tySpace
            End If
            tyPreviewH1.Text = tyHeader1Left.Text + tySpace + tyHeader1Right.Text
        End If
        If tyHeader2.Checked Then 'ヘッダー2行目を表示する場合
            ' tySpace is reset for each line so that a page number from a line above does not
            ' carry into a line that hides it.
            tySpace = ""
            If tyHeader2PageShow.Checked Then  'ページ番号を表示する場合
                tySpace = tyNum
                If tyHeader2Left.Text <> "" Then tySpace = " " + tySpace
            End If
            tyPreviewH2.Text = tyHeader2Left.Text + tySpace + tyHeader2Right.Text
        End If
        If tyFooter1.Checked Then 'フッター1行目を表示する場合
            tySpace = ""
            If tyFooter1PageShow.Checked Then  'ページ番号を表示する場合
                tySpace = tyNum
                If tyFooter1Left.Text <> "" Then tySpace = " " + tySpace
            End If
            tyPreviewF1.Text = tyFooter1Left.Text + tySpace + tyFooter1Right.Text
        End If
        If tyFooter2.Checked Then 'フッター2行目を表示する場合
            tySpace = ""
            If tyFooter2PageShow.Checked Then  'ページ番号を表示する場合
                tySpace = tyNum
                If tyFooter2Left.Text <> "" Then tySpace = " " + tySpace
            End If
            tyPreviewF2.Text = tyFooter2Left.Text + tySpace + tyFooter2Right.Text
        End If


    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Cancel closes without calling tyApply, so edits since the last Apply are not saved;
        ' values written by an earlier Apply stay saved.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        ' Apply saves and validates but leaves the dialog open whatever the outcome.
        tyApply()
    End Sub

    ''' <summary>
    ''' Counts the shown header and footer lines, derives the last page number, saves all controls
    ''' to My.Settings, rebuilds the previews and checks every shown line against the line width.
    ''' </summary>
    Private Sub tyApply()

        Dim tyNumL As Integer
        Dim tyNumP As String
        Dim tyHeadFoot As Integer

        tyHeadFoot = 0
        ' Each shown header or footer line takes one line of the page, so 30 lines per page with
        ' all four shown leaves 26 lines for body text.
        If tyHeader1.Checked Then tyHeadFoot += 1
        If tyHeader2.Checked Then tyHeadFoot += 1
        If tyFooter1.Checked Then tyHeadFoot += 1
        If tyFooter2.Checked Then tyHeadFoot += 1

        ' Text boxes are converted to numbers implicitly here and in the settings assignments
        ' below, so non-numeric text throws an InvalidCastException before anything is saved.
        tyNumL = tyLinesPerPage.Text - tyHeadFoot

        ' The text box is converted to a number implicitly, so this is the last page's number: the
        ' pages that the total lines fill, counted from the start page. For example, 100 total
        ' lines, 30 lines per page and all four lines shown give 26 body lines; 100 / 26 is about
        ' 3.85, 4 pages, so start page 1 ends at "4".
        tyNumP = Math.Ceiling(My.Settings.tyTotalLines / tyNumL) + tyPageStartAt.Text - 1

        My.Settings.tyPageStartAt = tyPageStartAt.Text
        My.Settings.tyPageLowered = tyPageLowered.Checked
        My.Settings.tyLinesPerPage = tyLinesPerPage.Text
        My.Settings.tyLineWidth = tyLineWidth.Text
        My.Settings.tyHeader1 = tyHeader1.Checked
        My.Settings.tyHeader1Left = tyHeader1Left.Text
        My.Settings.tyHeader1Right = tyHeader1Right.Text
        My.Settings.tyHeader1PageShow = tyHeader1PageShow.Checked
        My.Settings.tyHeader2 = tyHeader2.Checked
        My.Settings.tyHeader2Left = tyHeader2Left.Text
        My.Settings.tyHeader2Right = tyHeader2Right.Text
        My.Settings.tyHeader2PageShow = tyHeader2PageShow.Checked
        My.Settings.tyFooter1 = tyFooter1.Checked
        My.Settings.tyFooter1Left = tyFooter1Left.Text
        My.Settings.tyFooter1Right = tyFooter1Right.Text
        My.Settings.tyFooter1PageShow = tyFooter1PageShow.Checked
        My.Settings.tyFooter2 = tyFooter2.Checked
        My.Settings.tyFooter2Left = tyFooter2Left.Text
        My.Settings.tyFooter2Right = tyFooter2Right.Text
        My.Settings.tyFooter2PageShow = tyFooter2PageShow.Checked

        'プレビュー
        Dim tyNumS As String 'プレビュー用開始No.
        Dim tyNumE As String 'プレビュー用終了No.
        Dim tySpace As String 'プレビュー用スペース

        tyNumS = My.Settings.tyPageStartAt.ToString
        ' The start number gets the same digit-to-letter mapping as in Load, but no trailing
        ' space; the spacing is added per line below.
        If My.Settings.tyPageLowered = False Then
            tyNumS = tyNumS.Replace("1", "A")
            tyNumS = tyNumS.Replace("2", "B")
            tyNumS = tyNumS.Replace("3", "C")
            tyNumS = tyNumS.Replace("4", "D")
            tyNumS = tyNumS.Replace("5", "E")
            tyNumS = tyNumS.Replace("6", "F")
            tyNumS = tyNumS.Replace("7", "G")
            tyNumS = tyNumS.Replace("8", "H")
            tyNumS = tyNumS.Replace("9", "I")
            tyNumS = tyNumS.Replace("0", "J")
        End If

        tyNumS = "#" + tyNumS
        ' tyNumE holds the last page number and is used only in the lines measured for width,
        ' never in the preview text.
        tyNumE = "#" + tyNumP

        Dim tyEndSpace As String

        tySpace = ""
        tyEndSpace = ""

        tyPreviewH1.Text = ""
        tyPreviewH2.Text = ""
        tyPreviewF1.Text = ""
        tyPreviewF2.Text = ""

        Dim tyH1 As String
        Dim tyH2 As String
        Dim tyF1 As String
        Dim tyF2 As String

        tyH1 = ""
        tyH2 = ""
        tyF1 = ""
        tyF2 = ""

        ' For each shown line, the preview gets the start number and a second string gets the end
        ' number with identical spacing: one space on each side that has non-empty text. For
        ' example, left "AB", right empty and end 12 give "AB #12". Only the end-number strings
        ' are checked for width.
        If tyHeader1.Checked Then 'Header1 is checked.
            tySpace = ""
            tyEndSpace = ""

            If tyHeader1PageShow.Checked Then  'Header1PageShow is checked.
                tySpace = tyNumS 'プレビュー用開始番号
                tyEndSpace = tyNumE 'プレビュー用終了番号
                If tyHeader1Left.Text <> "" Then
                    tySpace = " " + tySpace
                    tyEndSpace = " " + tyEndSpace
                End If
                If tyHeader1Right.Text <> "" Then
                    tySpace = tySpace + " "
                    tyEndSpace = tyEndSpace + " "
                End If
            End If
            tyPreviewH1.Text = tyHeader1Left.Text + tySpace + tyHeader1Right.Text
            tyH1 = tyHeader1Left.Text + tyEndSpace + tyHeader1Right.Text
        End If
        ' Header2, Footer1 and Footer2 repeat the same steps with their own controls, resetting
        ' both spacing strings first.
        If tyHeader2.Checked Then 'Header2 is checked.
            tySpace = ""
            tyEndSpace = ""
            If tyHeader2PageShow.Checked Then  'Header2PageShow is checked.
                tySpace = tyNumS 'プレビュー用開始番号
                tyEndSpace = tyNumE 'プレビュー用終了番号
                If tyHeader2Left.Text <> "" Then
                    tySpace = " " + tySpace
                    tyEndSpace = " " + tyEndSpace
                End If
                If tyHeader2Right.Text <> "" Then
                    tySpace = tySpace + " "
                    tyEndSpace = tyEndSpace + " "
                End If
            End If
            tyPreviewH2.Text = tyHeader2Left.Text + tySpace + tyHeader2Right.Text
            tyH2 = tyHeader2Left.Text + tyEndSpace + tyHeader2Right.Text
        End If
        If tyFooter1.Checked Then 'Footer1 is checked.
            tySpace = ""
            tyEndSpace = ""
            If tyFooter1PageShow.Checked Then  'Footer1PageShow is checked.
                tySpace = tyNumS 'プレビュー用開始番号
                tyEndSpace = tyNumE 'プレビュー用終了番号
                If tyFooter1Left.Text <> "" Then
                    tySpace = " " + tySpace
                    tyEndSpace = " " + tyEndSpace
                End If
                If tyFooter1Right.Text <> "" Then
                    tySpace = tySpace + " "
                    tyEndSpace = tyEndSpace + " "
                End If
            End If
            tyPreviewF1.Text = tyFooter1Left.Text + tySpace + tyFooter1Right.Text
            tyF1 = tyFooter1Left.Text + tyEndSpace + tyFooter1Right.Text
        End If
        If tyFooter2.Checked Then 'Footer2 is checked.
            tySpace = ""
            tyEndSpace = ""
            If tyFooter2PageShow.Checked Then  'Footer2PageShow is checked.
                tySpace = tyNumS 'プレビュー用開始番号
                tyEndSpace = tyNumE 'プレビュー用終了番号
                If tyFooter2Left.Text <> "" Then
                    tySpace = " " + tySpace
                    tyEndSpace = " " + tyEndSpace
                End If
                If tyFooter2Right.Text <> "" Then
                    tySpace = tySpace + " "
                    tyEndSpace = tyEndSpace + " "
                End If
            End If
            tyPreviewF2.Text = tyFooter2Left.Text + tySpace + tyFooter2Right.Text
            tyF2 = tyFooter2Left.Text + tyEndSpace + tyFooter2Right.Text
        End If

        ' Save runs before the width check, so the new values are persisted even when the check
        ' then rejects a line.
        My.Settings.Save()

        Dim tylen1 As Integer
        Dim tylen2 As Integer
        Dim tylen3 As Integer
        Dim tylen4 As Integer
        Dim tylenmax As Integer

        ' Before measuring, "|" and zero-width spaces (U+200B) are removed so that they do not
        ' count toward the width; "AB|C" measures 3.
        tyH1 = tyH1.Replace("|", "")
        tyH2 = tyH2.Replace("|", "")
        tyF1 = tyF1.Replace("|", "")
        tyF2 = tyF2.Replace("|", "")

        tyH1 = tyH1.Replace(ChrW(&H200B), "")
        tyH2 = tyH2.Replace(ChrW(&H200B), "")
        tyF1 = tyF1.Replace(ChrW(&H200B), "")
        tyF2 = tyF2.Replace(ChrW(&H200B), "")

        tylen1 = tyH1.Length
        tylen2 = tyH2.Length
        tylen3 = tyF1.Length
        tylen4 = tyF2.Length
        ' The widest of the four lines decides the check. A hidden line stays empty and measures
        ' 0.
        tylenmax = Math.Max(Math.Max(tylen1, tylen2), Math.Max(tylen3, tylen4))

        ' tyLineWidth.Text is converted implicitly. With width 8, a built line "ABC #4 XYZ" of
        ' length 10 fails, shows the message and sets tyRetry.
        If tylenmax > tyLineWidth.Text Then
            MsgBox("Header or Footer too long", MsgBoxStyle.OkOnly, "Error")
            tyRetry = True
            Exit Sub
        End If

        ' Cleared on success so that a failure from an earlier Apply does not hold OK.
        tyRetry = False

    End Sub

    ''' <summary>
    ''' Closes with OK only when tyApply found every line within the width. Otherwise the flag is
    ''' cleared and the dialog stays open for edits.
    ''' </summary>
    Private Sub tyOK_Click(sender As Object, e As EventArgs) Handles tyOK.Click
        tyApply()
        If tyRetry Then
            tyRetry = False
            Exit Sub
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Finds or loads the bundled font families, then applies the next font in the cycle to the
    ''' edit and preview controls.
    ''' </summary>
    Private Sub tyFont_Click(sender As Object, e As EventArgs) Handles tyFont.Click

        ' Each entry maps a family name to the name used as the dictionary key and to the font
        ' file name that may be loaded from the application folder.
        Dim instFont As Dictionary(Of String, String())
        instFont = New Dictionary(Of String, String())
        instFont.Add("QUABETO-Prop", {"QUABETO-Prop", "QUABETO-Prop.ttf"})
        instFont.Add("QUABETO-Mono", {"QUABETO-Mono", "QUABETO-Mono.ttf"})
        instFont.Add("QUABETO-Braille", {"QUABETO-Braille", "QUABETO-Braille.ttf"})
        instFont.Add("QUABETO-Pseudo", {"QUABETO-Pseudo", "QUABETO-Pseudo.ttf"})
        instFont.Add("QUABETO-Braille0", {"QUABETO-Braille0", "QUABETO-Braille0.ttf"})
        instFont.Add("QUABETO-Pseudo0", {"QUABETO-Pseudo0", "QUABETO-Pseudo0.ttf"})

        Dim installedFonts As Drawing.Text.InstalledFontCollection
        installedFonts = New Drawing.Text.InstalledFontCollection

        Dim fonts As Drawing.FontFamily()
        fonts = installedFonts.Families

        Dim i As Integer
        Dim keyName As String
        Dim locFamily As String

        _dicFontFamily.Clear() 'フォント実体を一旦クリア

        'インストールされているフォントから利用するフォントの実体を探す
        locFamily = ""
        ' Installed families whose names match an entry are taken first.
        For i = 0 To fonts.Length - 1
            locFamily = fonts(i).Name
            If instFont.ContainsKey(locFamily) Then 'インストール済みのフォントに含まれていた場合
                keyName = instFont(locFamily)(0) 'キー名（フォントの名称）
                _dicFontFamily.Add(keyName, fonts(i))
            End If
        Next

        ' Files are checked only when some entry is missing. Each missing family found as a file
        ' in Application.StartupPath is loaded into its own PrivateFontCollection, and its first
        ' family is stored. A family neither installed nor present as a file stays absent from the
        ' dictionary.
        If _dicFontFamily.Count <> instFont.Count Then
            For Each pair As KeyValuePair(Of String, String()) In instFont
                Dim fontKeyName As String = pair.Key
                Dim fontName As String = pair.Value(0)
                Dim fontPath As String = Path.Combine(Application.StartupPath, pair.Value(1))
                If File.Exists(fontPath) Then
                    If _dicFontFamily.ContainsKey(fontName) = False Then
                        Dim pfc As New System.Drawing.Text.PrivateFontCollection
                        pfc.AddFontFile(fontPath)
                        _dicFontFamily.Add(fontName, pfc.Families(0))
                    End If
                End If
            Next

        End If

        ' Applies the selected font at 12 points to all twelve edit and preview controls, then
        ' advances the cycle. The dictionary lookup throws KeyNotFoundException if the Braille or
        ' Pseudo family was neither installed nor loaded.
        Select Case tyBrailleFont
            Case 0 'Turn on Braille font.
                tyHeader1Left.Font = New System.Drawing.Font(_dicFontFamily("QUABETO-Braille"), 12)
                tyHeader1Right.Font = New System.Drawing.Font(_dicFontFamily("QUABETO-Braille"), 12)
                tyPreviewH1.Font = New System.Drawing.Font(_dicFontFamily("QUABETO-Braille"), 12)
                tyHeader2Left.Font = New System.Drawing.Font(_dicFontFamily("QUABETO-Braille"), 12)
                tyHeader2Right.Font = New System.Drawing.Font(_dicFontFamily("QUABETO-Braille"), 12)
                tyPreviewH2.Font = New System.Drawing.Font(_dicFontFamily("QUABETO-Braille"), 12)
                tyFooter1Left.Font = New System.Drawing.Font(_dicFontFamily("QUABETO-Braille"), 12)
                tyFooter1Right.Font = New System.Drawing.Font(_dicFontFamily("QUABETO-Braille"), 12)
                tyPreviewF1.Font = New System.Drawing.Font(_dicFontFamily("QUABETO-Braille"), 12)
                tyFooter2Left.Font = New System.Drawing.Font(_dicFontFamily("QUABETO-Braille"), 12)
                tyFooter2Right.Font = New System.Drawing.Font(_dicFontFamily("QUABETO-Braille"), 12)
                tyPreviewF2.Font = New System.Drawing.Font(_dicFontFamily("QUABETO-Braille"), 12)
                tyBrailleFont = 1 'Next action will be pseudo font.

            Case 1 'Use pseudo font.
                tyHeader1Left.Font = New System.Drawing.Font(_dicFontFamily("QUABETO-Pseudo"), 12)
                tyHeader1Right.Font = New System.Drawing.Font(_dicFontFamily("QUABETO-Pseudo"), 12)
                tyPreviewH1.Font = New System.Drawing.Font(_dicFontFamily("QUABETO-Pseudo"), 12)
                tyHeader2Left.Font = New System.Drawing.Font(_dicFontFamily("QUABETO-Pseudo"), 12)
                tyHeader2Right.Font = New System.Drawing.Font(_dicFontFamily("QUABETO-Pseudo"), 12)
                tyPreviewH2.Font = New System.Drawing.Font(_dicFontFamily("QUABETO-Pseudo"), 12)
                tyFooter1Left.Font = New System.Drawing.Font(_dicFontFamily("QUABETO-Pseudo"), 12)
                tyFooter1Right.Font = New System.Drawing.Font(_dicFontFamily("QUABETO-Pseudo"), 12)
                tyPreviewF1.Font = New System.Drawing.Font(_dicFontFamily("QUABETO-Pseudo"), 12)
                tyFooter2Left.Font = New System.Drawing.Font(_dicFontFamily("QUABETO-Pseudo"), 12)
                tyFooter2Right.Font = New System.Drawing.Font(_dicFontFamily("QUABETO-Pseudo"), 12)
                tyPreviewF2.Font = New System.Drawing.Font(_dicFontFamily("QUABETO-Pseudo"), 12)
                tyBrailleFont = 2 'Next action will be normal font.

            ' This case needs no dictionary lookup, so it works even when no bundled font is
            ' available.
            Case 2 'Turn off Braille font.
                tyHeader1Left.Font = New System.Drawing.Font("Microsoft Sans Serif", 12)
                tyHeader1Right.Font = New System.Drawing.Font("Microsoft Sans Serif", 12)
                tyPreviewH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12)
                tyHeader2Left.Font = New System.Drawing.Font("Microsoft Sans Serif", 12)
                tyHeader2Right.Font = New System.Drawing.Font("Microsoft Sans Serif", 12)
                tyPreviewH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12)
                tyFooter1Left.Font = New System.Drawing.Font("Microsoft Sans Serif", 12)
                tyFooter1Right.Font = New System.Drawing.Font("Microsoft Sans Serif", 12)
                tyPreviewF1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12)
                tyFooter2Left.Font = New System.Drawing.Font("Microsoft Sans Serif", 12)
                tyFooter2Right.Font = New System.Drawing.Font("Microsoft Sans Serif", 12)
                tyPreviewF2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12)
                tyBrailleFont = 0 'Next action will be Braille font.
        End Select

    End Sub

End Class
