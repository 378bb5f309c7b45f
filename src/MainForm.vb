Imports Sgry.Azuki
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base Dispose run even if disposing the designer components throws,
        ' so the form's own handle is still released.
        Try
            ' components stays Nothing when the designer created no component that needs a
            ' container, hence the check. It is disposed only on an explicit Dispose, not from the
            ' finalizer.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnPrintByTextPrinter As System.Windows.Forms.Button
    Friend WithEvents PrintByGenericTextDriverToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnExecuteReplace As System.Windows.Forms.Button
    Friend WithEvents btnPartialBreak As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents HeaderFooterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents CtrlSillMark As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtrlLCom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtrlRCom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LaoMaiEk As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LaoMaiTho As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LaoMaiTi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LaoMaiCatawa As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Covert2Ascii As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Space2SillableSpace As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Act3Dots23Dot As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BtnSpecialEdit As System.Windows.Forms.Button
    Friend WithEvents FindNonNABCCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RightMargin As System.Windows.Forms.Button
    Friend WithEvents ShowRightMarginToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsFileAppend As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblPageNo As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lblLineNo As System.Windows.Forms.Label

#Region "定数宣言"
    Private Const APP_NAME As String = "TN Braille Editor"

#End Region

#Region "変数宣言"
    Private _tyCancel As Boolean = False
    ''' <summary>
    ''' The value is a regular expression, not a literal: the backslash makes the pipe a plain
    ''' character to split on. A bare "|" would be an empty alternation that matches between every
    ''' character and splits the text into single letters.
    ''' </summary>
    Private Const LAO_SEPARATOR As String = "\|" 'Regex.Splitで指定した文字が分割記号になる
    Private tyExtPrev As String = ""
    Private tyTypePrev As String = ""
    Private _strFileName As String = "" 'カレントファイル
    Private _lstTextData As New List(Of String)
    ''' <summary>
    ''' The font families this collection loads live only as long as the collection. It must outlast
    ''' every Font or FontFamily built from it, and stays a field for the life of the form.
    ''' </summary>
    Private _pfc As New System.Drawing.Text.PrivateFontCollection
    Private _dicFontFamily As New Dictionary(Of String, FontFamily)
    ''' <summary>
    ''' Starts at 0, the beginning of the document. With the caret index it gives the selection,
    ''' which is empty when both are equal.
    ''' </summary>
    Private _intAnchorIndex As Integer = 0 'アンカーのインデックス
    Private _intCaretIndex As Integer = 0 'キャレットのインデックス
    Private _intLineNumber As Integer = 0
    ''' <summary>
    ''' Kept as a field rather than a local so that find next, find previous and replace reuse the
    ''' same search text and position across separate button clicks.
    ''' </summary>
    Private _searchContext As New TN_Editor.MainForm.SearchContext 'イベントまたぎで置換、検索したい文字を保持する
    ''' <summary>
    ''' Starts False, so a newly opened form counts as holding untranslated text.
    ''' </summary>
    Private _isTranslatedToBraille As Boolean = False '点訳されたかどうか 

    ''' <summary>
    ''' With the Dictionary indexer a repeated key replaces the earlier value, while Add throws on a
    ''' duplicate key.
    ''' </summary>
    Private _dicMultiKey As New Dictionary(Of Integer, String) '複数キーのKeyValueペアを設定するコレクション

    Private _ky As Integer = 0
    Private _kyTmp As Integer = 0
    Private boolCancel As Boolean = False

    Private _intLineBreakCount As Integer = 0
    ''' <summary>
    ''' This is Nothing until a context menu has been opened, so code reading it must allow for
    ''' Nothing.
    ''' </summary>
    Private _controlContextSource As Control = Nothing '右クリックメニューを表示した際元となったコントロール
    ''' <summary>
    ''' Holds its own copy of the text to print, so edits made while printing do not shift the
    ''' output.
    ''' </summary>
    Private _printingText As String = "" '印刷中のテキストデータ
    ''' <summary>
    ''' An index into _printingText, from 0 up to its length. It carries over between calls, so it
    ''' must go back to 0 before a new text is printed, or output would start part way through.
    ''' </summary>
    Private _printingPosition As Integer = 0 '印刷ポインタの位置 
    Private tyEmbosser As Boolean = False '点字出力指定の場合TRUE
#End Region

#Region "コンストラクタ"

    ''' <summary>
    ''' Every WithEvents control field is Nothing until InitializeComponent assigns it, so any code
    ''' touching a control must come after this call.
    ''' </summary>
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

#End Region

#Region "イベント"

    Private Sub MainForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Azuki.Focus()
        Azuki.ScrollToCaret()
    End Sub

    Private Sub btnLoadFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadFile.Click
        Try
            With Me.OpenFileDialog
                .RestoreDirectory = True
                .Filter = "Lao and Braille Files|*.txt;*.xtxt;*.xbrl;*.hbrl;*.wbrl;*.brl|All Files (*.*)|*.*"
                If .ShowDialog() = DialogResult.OK Then
                    LoadFile(.FileName)
                    _isTranslatedToBraille = False
                    setFileTypeFromName()
                End If
            End With
        Catch ex As Exception
            CommonMessageBox.ShowError(ex.Message)
        End Try
        tyRefresh()
    End Sub

    ''' <summary>
    ''' Saves under the type shown in the combo, as UTF-8 without the zero-width space, and keeps
    ''' the caret and selection where they were.
    ''' </summary>
    Private Sub btnSaveFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveFile.Click
        Dim intAnchor As Integer = Azuki.Document.AnchorIndex
        Dim intCaret As Integer = Azuki.Document.CaretIndex
        Try
            With Me.SaveFileDialog
                .RestoreDirectory = True
                .Filter = ComboFileType.Text.Trim() & " " & lblExt2.Text & "|*" & lblExt.Text
                .DefaultExt = lblExt.Text.TrimStart("."c)
                .FileName = ""
                If _strFileName <> "" Then
                    .InitialDirectory = IO.Path.GetDirectoryName(IO.Path.GetFullPath(_strFileName))
                    .FileName = IO.Path.ChangeExtension(IO.Path.GetFileName(_strFileName), lblExt.Text)
                End If
                If .ShowDialog() = DialogResult.OK Then
                    IO.File.WriteAllText(.FileName, Azuki.Text.Replace(ChrW(&H200B), ""), New System.Text.UTF8Encoding(False))
                    _strFileName = .FileName
                    Me.Text = APP_NAME & " - " & .FileName
                End If
            End With
        Catch ex As Exception
            CommonMessageBox.ShowError(ex.Message)
        End Try
        Azuki.Document.SetSelection(intAnchor, intCaret)
        Azuki.ScrollToCaret()
    End Sub

    ''' <summary>
    ''' (1) Syllable Check: marks the syllables of the selection, or of the whole text when nothing
    ''' is selected. Syllables that cannot be split are counted and the first is selected.
    ''' </summary>
    Private Sub btnInsertSyllableSeparator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInsertSyllableSeparator.Click
        Try
            Dim intBegin As Integer = 0
            Dim intEnd As Integer = 0
            Azuki.Document.GetSelection(intBegin, intEnd)
            If intBegin = intEnd Then
                intBegin = 0
                intEnd = Azuki.Document.Length
            End If
            Dim dicErrors As New Dictionary(Of Integer, String)
            Dim strMarked As String = CommonLao2TenjiUtility.InsertSyllableMark( _
                New System.Text.StringBuilder(Azuki.Document.GetTextInRange(intBegin, intEnd)), LAO_SEPARATOR, dicErrors).ToString
            Azuki.Document.Replace(strMarked, intBegin, intEnd)
            lblExt.Text = ".xtxt"
            lblExt2.Text = "(*" + lblExt.Text + " )"
            ComboFileType.Text = " Syllable Breaked Lao File"

            If dicErrors.Count > 0 Then
                Dim strFirst As String = dicErrors(dicErrors.Keys.Min())
                Dim result As SearchResult = Azuki.Document.FindNext(strFirst, intBegin, intBegin + strMarked.Length)
                If result IsNot Nothing Then selectSearchResult(result)
                CommonMessageBox.ShowError("Syllable Check" & vbCrLf & "Failed." & vbCrLf & _
                                           dicErrors.Count.ToString & " Errors. (" & strFirst & ")")
            End If
        Catch ex As Exception
            CommonMessageBox.ShowError(ex.Message)
        End Try
        Azuki.Focus()
    End Sub

    ''' <summary>
    ''' Hide turns every syllable mark into a zero-width space; Un-Hide turns them back.
    ''' </summary>
    Private Sub chkHideSyllableSeparator_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHideSyllableSeparator.CheckedChanged
        Dim intAnchor As Integer = Azuki.Document.AnchorIndex
        Dim intCaret As Integer = Azuki.Document.CaretIndex
        Dim strMark As String = LAO_SEPARATOR.Replace("\", "")
        If chkHideSyllableSeparator.Checked Then
            Azuki.Document.Text = Azuki.Document.Text.Replace(strMark, ChrW(&H200B))
        Else
            Azuki.Document.Text = Azuki.Document.Text.Replace(ChrW(&H200B), strMark)
        End If
        Azuki.Document.SetSelection(intAnchor, intCaret)
        Azuki.ScrollToCaret()
        Azuki.Focus()
    End Sub

    ''' <summary>
    ''' (2) Translate: the syllable-marked Lao text becomes braille in the braille font.
    ''' </summary>
    Private Sub btnExecuteReplace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExecuteReplace.Click
        Try
            If Not isAzukiUsingSyllableSeparator() Then
                CommonMessageBox.ShowError("Failed." & vbCrLf & """Lao Syllable Mark"" Required.")
                Azuki.Focus()
                Exit Sub
            End If
            Dim strBraille As String = CommonLao2TenjiUtility.ConvertSyllabledLao2Tenji( _
                New System.Text.StringBuilder(Azuki.Document.Text), LAO_SEPARATOR).ToString
            Azuki.Document.Replace(strBraille, 0, Azuki.Document.Length)
            Azuki.Document.SetSelection(0, 0)
            _isTranslatedToBraille = True
            lblExt.Text = ".xbrl"
            lblExt2.Text = "(*" + lblExt.Text + " )"
            ComboFileType.Text = " Translated Braille File"
            Azuki.Font = New Font(_dicFontFamily("QUABETO-Braille"), getFontSize(), FontStyle.Regular)
            displayFontName2Form()
            btnInsertSyllableSeparator.Enabled = False
            btnExecuteReplace.Enabled = False
        Catch ex As Exception
            CommonMessageBox.ShowError(ex.Message)
        End Try
        tyRefresh()
    End Sub

    ''' <summary>
    ''' Translate Selection: shows the braille of the selection in a BrailleForm; the editor's text
    ''' stays as it is. A selection without syllable marks is marked first.
    ''' </summary>
    Private Sub cmsShowSelectedText2Braille_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsShowSelectedText2Braille.Click
        Try
            Dim intBegin As Integer = 0
            Dim intEnd As Integer = 0
            Azuki.Document.GetSelection(intBegin, intEnd)
            Dim sbTarget As New System.Text.StringBuilder(Azuki.Document.GetTextInRange(intBegin, intEnd))
            If Not sbTarget.ToString.Contains(LAO_SEPARATOR.Replace("\", "")) Then
                sbTarget = CommonLao2TenjiUtility.InsertSyllableMark(sbTarget, LAO_SEPARATOR, New Dictionary(Of Integer, String))
            End If
            Dim frm As New BrailleForm
            frm.FontDictionary = _dicFontFamily
            frm.FontSize = getFontSize()
            frm.Azuki.Font = New Font(_dicFontFamily("QUABETO-Braille"), getFontSize(), FontStyle.Regular)
            frm.Azuki.Text = CommonLao2TenjiUtility.ConvertSyllabledLao2Tenji(sbTarget, LAO_SEPARATOR).ToString
            frm.Location = getLocationForDialog(frm.Width, frm.Height)
            frm.Show(Me)
        Catch ex As Exception
            CommonMessageBox.ShowError(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Auto correct Lao vowel sign Am: ໍ followed by າ becomes ຳ as it is typed.
    ''' </summary>
    Private Sub Azuki_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Azuki.TextChanged
        Dim intIndex As Integer = Azuki.Text.IndexOf("ໍາ", StringComparison.Ordinal)
        If intIndex >= 0 Then Azuki.Document.Replace("ຳ", intIndex, intIndex + 2)
    End Sub

    Private Sub rdbLao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbLao.Click
        setEditorFont("QUABETO-Prop")
    End Sub

    Private Sub rdbLaoMono_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbLaoMono.Click
        setEditorFont("QUABETO-Mono")
    End Sub

    Private Sub rdbBraille_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbBraille.Click
        setEditorFont("QUABETO-Braille")
    End Sub

    Private Sub rdbPseudo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbPseudo.Click
        setEditorFont("QUABETO-Pseudo")
    End Sub

    Private Sub rdbBraille0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbBraille0.Click
        setEditorFont("QUABETO-Braille0")
    End Sub

    Private Sub rdbPseudo0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbPseudo0.Click
        setEditorFont("QUABETO-Pseudo0")
    End Sub

    ''' <summary>
    ''' Other: any font from the font dialog, starting from the editor's.
    ''' </summary>
    Private Sub btnFontChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFontChange.Click
        Using dialog As New FontDialog
            dialog.Font = Azuki.Font
            If dialog.ShowDialog(Me) = DialogResult.OK Then
                Azuki.Font = dialog.Font
                displayFontName2Form()
            End If
        End Using
        Azuki.Focus()
    End Sub

    ''' <summary>
    ''' The editor's font at the chosen size, kept for the next window; the right margin marker
    ''' follows.
    ''' </summary>
    Private Sub cmbFontSize_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFontSize.SelectedIndexChanged
        Azuki.Font = New Font(Azuki.Font.FontFamily, getFontSize(), Azuki.Font.Style)
        My.Settings.tyFontSize = getFontSize()
        My.Settings.Save()
        If RightMargin.Visible Then
            tySetColWidth()
            RightMargin.Left = CInt(My.Settings.tyColWidthPix)
        End If
    End Sub

    ''' <summary>
    ''' Show Page Separator: a line under every page's last line, or none.
    ''' </summary>
    Private Sub cmsShowSeparatorOnLineNumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsShowSeparatorOnLineNumber.Click
        If Azuki.PageLines = 0 Then
            Azuki.PageLines = CInt(My.Settings.tyLinesPerPage)
        Else
            Azuki.PageLines = 0
        End If
        Azuki.Refresh()
    End Sub

    ''' <summary>
    ''' The keys that the buttons and menu items name, and the S D F J K L keys of 6-Key Entry.
    ''' </summary>
    Private Sub Azuki_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Azuki.KeyDown
        ' 6-Key Entry: the keys held together make one braille cell, typed when all are released.
        Dim intKey As Integer = getSixKey(e.KeyCode)
        If chkExec6point.Checked AndAlso intKey <> 0 AndAlso Not e.Control AndAlso Not e.Alt Then
            _ky = _ky Or intKey
            _kyTmp = _kyTmp Or intKey
            e.SuppressKeyPress = True
            Return
        End If

        e.SuppressKeyPress = True
        Select Case e.KeyData
            Case Keys.F1 : btnFile.PerformClick()
            Case Keys.F2 : btnFindPrev.PerformClick()
            Case Keys.F3 : btnFindNext.PerformClick()
            Case Keys.F4 : btnReplace.PerformClick()
            Case Keys.F5 : btnRefresh.PerformClick()
            Case Keys.F6 : BtnSpecialEdit.PerformClick()
            Case Keys.F10 : btnSpecialChrs.PerformClick()
            Case Keys.Control Or Keys.F : showFindDialog(True)
            Case Keys.Control Or Keys.R : btnReplace.PerformClick()
            Case Keys.Control Or Keys.T : cmsShowSelectedText2Braille.PerformClick()
            Case Keys.Control Or Keys.B : btnInsertSyllableSeparator.PerformClick()
            Case Keys.Control Or Keys.W : cmsFileAppend.PerformClick()
            Case Keys.Control Or Keys.N : NewToolStripMenuItem.PerformClick()
            Case Keys.Control Or Keys.D0 To Keys.Control Or Keys.D9
                tySpecialChrs(e.KeyCode - Keys.D0)
            Case Keys.Control Or Keys.Shift Or Keys.D1 To Keys.Control Or Keys.Shift Or Keys.D4
                tySpecialChrs(e.KeyCode - Keys.D1 + 12)
            Case Keys.Control Or Keys.Oemcomma, Keys.Control Or Keys.Shift Or Keys.Oemcomma
                tySpecialChrs(10)
            Case Keys.Control Or Keys.OemPeriod, Keys.Control Or Keys.Shift Or Keys.OemPeriod
                insertCharAtCaret(SpecialChars.ThreeDotLeader)
            Case Keys.Control Or Keys.OemQuotes
                insertCharAtCaret(SpecialChars.LeftDoubleQuote)
            Case Keys.Control Or Keys.Shift Or Keys.OemQuotes
                insertCharAtCaret(SpecialChars.RightDoubleQuote)
            Case Keys.Control Or Keys.OemPipe, Keys.Control Or Keys.Shift Or Keys.OemPipe
                tySpecialChrs(11)
            Case Keys.Control Or Keys.OemOpenBrackets, Keys.Control Or Keys.Shift Or Keys.OemOpenBrackets
                tySpecialChrs(16)
            Case Keys.Control Or Keys.OemCloseBrackets, Keys.Control Or Keys.Shift Or Keys.OemCloseBrackets
                tySpecialChrs(17)
            Case Else
                e.SuppressKeyPress = False
        End Select
    End Sub

    Private Sub Azuki_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Azuki.KeyUp
        Dim intKey As Integer = getSixKey(e.KeyCode)
        If intKey = 0 OrElse _kyTmp = 0 Then Return
        _ky = _ky And Not intKey
        If _ky = 0 Then
            If _dicMultiKey.ContainsKey(_kyTmp) Then insertCharAtCaret(_dicMultiKey(_kyTmp))
            _kyTmp = 0
        End If
    End Sub

    Private Sub chkExec6point_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkExec6point.CheckedChanged
        _ky = 0
        _kyTmp = 0
        Azuki.Focus()
    End Sub

    ''' <summary>
    ''' The menu's characters go to the control that opened it: a ReplaceForm text box, or else
    ''' the editor.
    ''' </summary>
    Private Sub ContextMenuStripForChars_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStripForChars.Opening
        _controlContextSource = ContextMenuStripForChars.SourceControl
        ' Mono leaves SourceControl empty for a menu shown at a control: it is then the focused box
        ' of the ReplaceForm open over this form, if any.
        Dim frmReplace As ReplaceForm = Application.OpenForms.OfType(Of ReplaceForm)().FirstOrDefault()
        If _controlContextSource Is Nothing AndAlso frmReplace IsNot Nothing Then
            _controlContextSource = frmReplace.ActiveControl
        End If
    End Sub

    Private Sub cmsInsertChar3DotLeader_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsInsertChar3DotLeader.Click
        insertCharAtCaret(SpecialChars.ThreeDotLeader)
    End Sub

    Private Sub cmsInsertCharLeftDoubleQuote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsInsertCharLeftDoubleQuote.Click
        insertCharAtCaret(SpecialChars.LeftDoubleQuote)
    End Sub

    Private Sub cmsInsertCharRightDoubleQuote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsInsertCharRightDoubleQuote.Click
        insertCharAtCaret(SpecialChars.RightDoubleQuote)
    End Sub

    Private Sub cmsFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsFind.Click
        showFindDialog(False)
    End Sub

    Private Sub cmsReplace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsReplace.Click
        showReplaceDialog(False)
    End Sub

    ''' <summary>
    ''' USB Print: print margins first, then the printer.
    ''' </summary>
    Private Sub btnPrintByGeneralPrinter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintByGeneralPrinter.Click
        Using frm As New TyMarginForm
            If frm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then tyPrint()
        End Using
    End Sub

    ''' <summary>
    ''' USB Emboss: printed through the embosser's generic text driver, with zero margins.
    ''' </summary>
    Private Sub btnPrintByTextPrinter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintByTextPrinter.Click
        tyEmbosser = True
        tyPrint()
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Using frm As New HelpForm
            frm.ShowDialog(Me)
        End Using
    End Sub

#End Region

#Region "メソッド"

    ''' <summary>
    ''' Loads the six font families, fills the 6-key chords and sets the editor from the settings.
    ''' </summary>
    Private Sub initForm()
        Me.Text = APP_NAME

        ' Installed families first; a family that is not installed comes from its .ttf beside the
        ' program.
        Dim strFontNames() As String = {"QUABETO-Prop", "QUABETO-Mono", "QUABETO-Braille", _
                                        "QUABETO-Pseudo", "QUABETO-Braille0", "QUABETO-Pseudo0"}
        _dicFontFamily.Clear()
        For Each family As FontFamily In New System.Drawing.Text.InstalledFontCollection().Families
            If Array.IndexOf(strFontNames, family.Name) >= 0 Then _dicFontFamily(family.Name) = family
        Next
        For Each strFontName As String In strFontNames
            Dim strFontPath As String = IO.Path.Combine(Application.StartupPath, strFontName & ".ttf")
            If Not _dicFontFamily.ContainsKey(strFontName) AndAlso IO.File.Exists(strFontPath) Then
                _pfc.AddFontFile(strFontPath)
                For Each family As FontFamily In _pfc.Families
                    If family.Name = strFontName Then _dicFontFamily(strFontName) = family
                Next
            End If
        Next

        ' NABCC braille: each cell is its character followed by its dots (F=1, D=2, S=3, J=4,
        ' K=5, L=6).
        Dim intDotKeys() As Integer = {0, KeyList.F, KeyList.D, KeyList.S, KeyList.J, KeyList.K, KeyList.L}
        Const CELLS As String = "A1 B12 C14 D145 E15 F124 G1245 H125 I24 J245 K13 L123 M134 N1345 O135 " & _
            "P1234 Q12345 R1235 S234 T2345 U136 V1236 W2456 X1346 Y13456 Z1356 12 223 325 4256 526 " & _
            "6235 72356 8236 935 0356 !2346 ""5 #3456 $1246 %146 &12346 '3 (12356 )23456 *16 +346 " & _
            ",6 -36 .46 /34 :156 ;56 <126 =123456 >345 ?1456 @4 [246 \1256 ]12456 ^45 _456"
        For Each strCell As String In CELLS.Split(" "c)
            Dim intKeys As Integer = 0
            For Each chrDot As Char In strCell.Substring(1)
                intKeys = intKeys Or intDotKeys(AscW(chrDot) - AscW("0"c))
            Next
            _dicMultiKey(intKeys) = strCell.Substring(0, 1)
        Next

        cmbFontSize.SelectedItem = CInt(My.Settings.tyFontSize).ToString
        If _dicFontFamily.ContainsKey("QUABETO-Prop") Then
            Azuki.Font = New Font(_dicFontFamily("QUABETO-Prop"), getFontSize(), FontStyle.Regular)
        End If
        displayFontName2Form()
        RightMargin.Visible = (My.Settings.tyColWidth <> 0)
        RightMargin.Left = CInt(My.Settings.tyColWidthPix)
    End Sub

    ''' <summary>
    ''' Puts the file's text into the editor and remembers the file as the current one.
    ''' </summary>
    Private Sub LoadFile(ByVal strFilePath As String)
        Azuki.Document.Text = IO.File.ReadAllText(strFilePath, System.Text.Encoding.UTF8)
        _strFileName = strFilePath
        Me.Text = APP_NAME & " - " & strFilePath
    End Sub

    ''' <summary>
    ''' Shows the editor's font in the radio buttons and the size list, and keeps its size.
    ''' </summary>
    Private Sub displayFontName2Form()
        Dim strName As String = Azuki.Font.Name
        rdbLao.Checked = (strName = "QUABETO-Prop")
        rdbLaoMono.Checked = (strName = "QUABETO-Mono")
        rdbBraille.Checked = (strName = "QUABETO-Braille")
        rdbPseudo.Checked = (strName = "QUABETO-Pseudo")
        rdbBraille0.Checked = (strName = "QUABETO-Braille0")
        rdbPseudo0.Checked = (strName = "QUABETO-Pseudo0")
        cmbFontSize.SelectedItem = CInt(Azuki.Font.Size).ToString
        My.Settings.tyFontSize = Azuki.Font.Size
    End Sub

    ''' <summary>
    ''' Puts the editor in one of the six families at the chosen size.
    ''' </summary>
    Private Sub setEditorFont(ByVal strFamily As String)
        Azuki.Font = New Font(_dicFontFamily(strFamily), getFontSize(), FontStyle.Regular)
        displayFontName2Form()
        Azuki.Focus()
    End Sub

    ''' <summary>
    ''' The size chosen in the size list, or the kept size when none is chosen.
    ''' </summary>
    Private Function getFontSize() As Integer
        Dim intSize As Integer = 0
        If Integer.TryParse(cmbFontSize.Text, intSize) Then Return intSize
        Return CInt(My.Settings.tyFontSize)
    End Function

    ''' <summary>
    ''' The name, or when that file exists, the name with the first number that makes it new
    ''' inserted before the extension: "a.xbrl" becomes "a(1).xbrl".
    ''' </summary>
    Private Function ifFileExistsInsertNumber(ByVal strFileName As String) As String
        Dim strResult As String = strFileName
        Dim intNumber As Integer = 1
        While IO.File.Exists(strResult)
            strResult = IO.Path.Combine(IO.Path.GetDirectoryName(strFileName), _
                IO.Path.GetFileNameWithoutExtension(strFileName) & "(" & intNumber & ")" & IO.Path.GetExtension(strFileName))
            intNumber += 1
        End While
        Return strResult
    End Function

    ''' <summary>
    ''' Inserts the character of a Special Chrs menu item: 0-9 ⓪…⑨, 10 ◆, 11 the syllable mark,
    ''' 12-15 the Lao tone marks, 16 and 17 the braces.
    ''' </summary>
    Private Sub tySpecialChrs(ByVal intIndex As Integer)
        Dim strChars() As String = {"⓪", "①", "②", "③", "④", "⑤", "⑥", "⑦", "⑧", "⑨", "◆", _
                                    LAO_SEPARATOR.Replace("\", ""), ChrW(&HEC8), ChrW(&HEC9), ChrW(&HECA), ChrW(&HECB), "{", "}"}
        insertCharAtCaret(strChars(intIndex))
    End Sub

    ''' <summary>
    ''' Inserts at the caret of the ReplaceForm text box that opened the character menu, or else of
    ''' the editor.
    ''' </summary>
    Private Sub insertCharAtCaret(ByVal strChar As String)
        Dim txtSource As TextBox = TryCast(_controlContextSource, TextBox)
        If txtSource IsNot Nothing AndAlso _controlContextSource IsNot Azuki AndAlso Not txtSource.IsDisposed Then
            txtSource.SelectedText = strChar
            Return
        End If
        Dim intBegin As Integer = 0
        Dim intEnd As Integer = 0
        Azuki.Document.GetSelection(intBegin, intEnd)
        Azuki.Document.Replace(strChar, intBegin, intEnd)
        Azuki.ScrollToCaret()
    End Sub

    ''' <summary>
    ''' The 6-Key Entry bit of a key (KeyList), or 0 for any other key.
    ''' </summary>
    Private Function getSixKey(ByVal keyCode As Keys) As Integer
        If [Enum].IsDefined(GetType(KeyList), keyCode.ToString) Then
            Return CInt([Enum].Parse(GetType(KeyList), keyCode.ToString))
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Selects the next match after the selection; False when there is none.
    ''' </summary>
    Private Function searchNext(ByVal context As SearchContext) As Boolean
        Dim intBegin As Integer = 0
        Dim intEnd As Integer = 0
        Azuki.Document.GetSelection(intBegin, intEnd)
        Dim result As SearchResult
        If context.IsUseRegex Then
            result = Azuki.Document.FindNext(context.Regex, intEnd, Azuki.Document.Length)
        Else
            result = Azuki.Document.FindNext(context.TextPattern, intEnd, Azuki.Document.Length)
        End If
        Return selectSearchResult(result)
    End Function

    ''' <summary>
    ''' Selects the last match before the selection; False when there is none.
    ''' </summary>
    Private Function searchPrev(ByVal context As SearchContext) As Boolean
        Dim intBegin As Integer = 0
        Dim intEnd As Integer = 0
        Azuki.Document.GetSelection(intBegin, intEnd)
        Dim result As SearchResult
        If context.IsUseRegex Then
            result = Azuki.Document.FindPrev(context.Regex, 0, intBegin)
        Else
            result = Azuki.Document.FindPrev(context.TextPattern, 0, intBegin)
        End If
        Return selectSearchResult(result)
    End Function

    Private Function selectSearchResult(ByVal result As SearchResult) As Boolean
        If result Is Nothing Then Return False
        Azuki.Document.SetSelection(result.Begin, result.End)
        Azuki.ScrollToCaret()
        Return True
    End Function

    Private Sub showFindDialog(Optional ByVal isUsingShortCutKey As Boolean = False)
        showSearchDialog(isUsingShortCutKey, "Find →   [Ctrl+F]", False, False)
    End Sub

    Private Sub showFindBDialog(Optional ByVal isUsingShortCutKey As Boolean = False)
        showSearchDialog(isUsingShortCutKey, "← Find", False, True)
    End Sub

    Private Sub showReplaceDialog(Optional ByVal isUsingShortCutKey As Boolean = False)
        showSearchDialog(isUsingShortCutKey, "Replace   [Ctrl+R]", True, False)
    End Sub

    ''' <summary>
    ''' ReplaceForm as a find or replace dialog. Find searches forward, or backward when asked or
    ''' with Shift held on OK; Search X₁|X₂ finds two texts typed apart as neighbouring syllables.
    ''' Replace replaces over the selection, or the whole text when nothing is selected.
    ''' </summary>
    Private Sub showSearchDialog(ByVal isUsingShortCutKey As Boolean, ByVal strTitle As String, _
                                 ByVal isReplace As Boolean, ByVal isBackward As Boolean)
        Dim intBegin As Integer = 0
        Dim intEnd As Integer = 0
        Azuki.Document.GetSelection(intBegin, intEnd)

        Using dialog As New ReplaceForm
            dialog.Text = strTitle
            If isUsingShortCutKey Then
                dialog.StartPosition = FormStartPosition.CenterParent
            Else
                dialog.StartPosition = FormStartPosition.Manual
                dialog.DesktopLocation = getLocationForDialog(dialog.Size.Width, dialog.Size.Height)
            End If
            dialog.txtFrom.Text = If(intBegin < intEnd, Azuki.Document.GetTextInRange(intBegin, intEnd), _searchContext.TextPattern)
            dialog.lblTo.Visible = isReplace
            dialog.txtTo.Visible = isReplace
            dialog.btnSearchSpecial.Visible = Not isReplace

            Dim result As DialogResult = dialog.ShowDialog(Me)
            If result = Windows.Forms.DialogResult.OK AndAlso isReplace Then
                tySpecialEdit(dialog.txtFrom.Text, dialog.txtTo.Text)
            ElseIf result = Windows.Forms.DialogResult.OK Or result = Windows.Forms.DialogResult.Yes Then
                Dim strPattern As String = dialog.txtFrom.Text
                If result = Windows.Forms.DialogResult.Yes Then
                    strPattern = String.Join(LAO_SEPARATOR.Replace("\", ""), _
                        strPattern.Split(New Char() {" "c, "|"c}, StringSplitOptions.RemoveEmptyEntries))
                End If
                _searchContext.IsUseRegex = False
                _searchContext.TextPattern = strPattern
                Dim isFound As Boolean
                If isBackward Or dialog.IsShiftKeyDown Then
                    isFound = searchPrev(_searchContext)
                Else
                    isFound = searchNext(_searchContext)
                End If
                If Not isFound Then
                    CommonMessageBox.ShowWarning("Search word was not found.")
                End If
            End If
        End Using
        Azuki.Focus()
    End Sub

    ''' <summary>
    ''' Screen position for a dialog of the given size, centred over the editor.
    ''' </summary>
    Private Function getLocationForDialog(ByVal intWidth As Integer, ByVal intHeight As Integer) As Point
        Dim pt As Point = Azuki.PointToScreen(Point.Empty)
        Return New Point(pt.X + (Azuki.Width - intWidth) \ 2, pt.Y + (Azuki.Height - intHeight) \ 2)
    End Function

    Private Function isAzukiUsingSyllableSeparator() As Boolean
        Return Azuki.Text.Contains(LAO_SEPARATOR.Replace("\", ""))
    End Function

    ''' <summary>
    ''' Wraps the selected lines to the width and puts them in place; returns how many lines are
    ''' still wider than the width, syllable marks not counted.
    ''' </summary>
    Private Function executePartConvertAndDisplayByCr(ByVal intWidth As Integer) As Integer
        Dim intBegin As Integer = 0
        Dim intEnd As Integer = 0
        Azuki.Document.GetSelection(intBegin, intEnd)
        Dim sbTarget As New System.Text.StringBuilder(Azuki.Document.GetTextInRange(intBegin, intEnd))
        Dim strResult As String = CommonLao2TenjiUtility.ConvertSyllabledLao2Cr(sbTarget, intWidth, LAO_SEPARATOR).ToString
        ' The selection ends with a line end, which the wrapped lines keep.
        Azuki.Document.Replace(strResult & vbCrLf, intBegin, intEnd)

        Dim intOverWidth As Integer = 0
        For Each strLine As String In Split(strResult, vbCrLf)
            If strLine.Replace(LAO_SEPARATOR.Replace("\", ""), "").Length > intWidth Then intOverWidth += 1
        Next
        Return intOverWidth
    End Function

    ''' <summary>
    ''' Prints the text from the print position in the editor's font, line by line within the
    ''' margins, one page a call, until the text is done.
    ''' </summary>
    Private Sub pDoc_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' Drawn in points, which Mono's printing also uses: margins come in hundredths of an inch.
        e.Graphics.PageUnit = GraphicsUnit.Point
        Dim rectMargin As New RectangleF(e.MarginBounds.Left * 0.72!, e.MarginBounds.Top * 0.72!, _
                                         e.MarginBounds.Width * 0.72!, e.MarginBounds.Height * 0.72!)
        Dim sngLineHeight As Single = Azuki.Font.GetHeight(e.Graphics)
        Dim intLinesPerPage As Integer = Math.Max(1, CInt(Math.Floor(rectMargin.Height / sngLineHeight)))
        For intLine As Integer = 0 To intLinesPerPage - 1
            If _printingPosition >= _printingText.Length Then Exit For
            Dim intEnd As Integer = _printingText.IndexOf(vbLf, _printingPosition)
            If intEnd < 0 Then intEnd = _printingText.Length - 1
            Dim strLine As String = _printingText.Substring(_printingPosition, intEnd - _printingPosition + 1)
            e.Graphics.DrawString(strLine.TrimEnd(ChrW(13), ChrW(10)), Azuki.Font, Brushes.Black, _
                                  rectMargin.Left, rectMargin.Top + intLine * sngLineHeight)
            _printingPosition = intEnd + 1
        Next
        e.HasMorePages = (_printingPosition < _printingText.Length)
    End Sub

#End Region

End Class
