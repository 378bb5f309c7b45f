' Editing commands for the main Azuki editor: bulk rewrites for quotes, spaces and dot leaders, a
' search for characters outside printable ASCII, a right-margin guide, file append and a page and
' line status timer. Every rewrite goes through tySpecialEdit, which works on the selection or the
' whole text and places the caret after a single Replace. Searches share _searchContext, whose
' TextPattern and Regex are kept in step. After bulk changes, tyRestoreCursur drops zero-width
' spaces, re-places the caret and calls tyRefresh to force a relayout.
Imports System.Text
Imports System.Text.RegularExpressions
Imports Sgry.Azuki
Imports TN_Editor.TYTool
Imports TN_Editor.Common

Partial Public Class MainForm
  Inherits System.Windows.Forms.Form

  Private Sub tyRefresh()
    Dim intWidth As Integer = Me.Width
    Dim intHeight As Integer = Me.Height
    Dim intLeft As Integer = Location.X
    Dim intTop As Integer = Location.Y

    ' Size and location were read before leaving Maximized or Minimized state. Shrinking the width
    ' by one pixel and restoring it makes the form resize twice at that size, so layout is redone.
    Me.WindowState = FormWindowState.Normal
    Me.Location = New Point(intLeft, intTop)

    Me.Width = intWidth - 1
    Me.Width = intWidth
    Me.Height = intHeight

    Me.Azuki.Select()
    Me.Azuki.ScrollToCaret()
  End Sub

  Private Sub HeaderFooterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    HeaderFooterToolStripMenuItem.Click
    tyHeaderFooter()
  End Sub

  Private Sub tyRestoreCursur()
    Dim begin As Integer = 0
    Dim [end] As Integer = 0
    ' Only the selection start is kept, as a raw offset not shifted for U+200B removed before it,
    ' then clamped to the new length. For example, a start of 50 in text that shrinks to 40
    ' characters puts the caret at 40.
    Azuki.Document.GetSelection(begin, [end])
    Azuki.Document.Text = Azuki.Document.Text.Replace(ChrW(&H200B), "")
    [end] = Azuki.Document.Length
    begin = Math.Min(begin, [end])
    Azuki.Document.SetSelection(begin, begin)
    Azuki.ScrollToCaret()
    tyRefresh()
  End Sub

  Private Sub ContextMenuStrip2_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles _
    ContextMenuStrip2.Opening
  End Sub

  Private Sub BtnSpecialEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    BtnSpecialEdit.Click
    Dim pt As Point = Me.PointToScreen(New Point(150, 100))
    ContextMenuStrip2.Show(pt)
  End Sub

  ' Change any quote symbol to '
  Private Sub Covert2Ascii_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    Covert2Ascii.Click
    Dim strSigleQuotes As String() = _
      New String() {"`", "´", "ʹ", "ʻ", "ʼ", "ʽ", "ˈ", "ˊ", "ˋ", "ˑ", "̀", "́", "̋", "̏", "՚", "ߴ", "ߵ", _
        "॔", "‘", "’", "‛", "′", "‵", "＇"}
    Dim strDoubleQuotes As String() = _
      New String() {"ʺ", "˝", "ˮ", "‟", "″", "‶", "〝", "〞", "゛", ChrW(&HFF02), "ﾞ"}
    ' Loop bounds match the array lengths, 24 and 11 entries, so adding a symbol means changing
    ' its bound too.
    For ndex As Int16 = 0 To 23
      tySpecialEdit(strSigleQuotes(ndex), "'")
    Next
    For ndex As Integer = 0 To 10
      tySpecialEdit(strDoubleQuotes(ndex), """")
    Next

    Const tyTab As String = ChrW(&H9)
    Const tySpace As String = " "
    ' Tabs become spaces only within the selection, but the collapse below works on the whole
    ' document. Each pass replaces non-overlapping pairs, so a run of five spaces goes 5, 3, 2, 1.
    tySpecialEdit(tyTab, tySpace)
    While Azuki.Document.Text.Contains("  ")
      Azuki.Document.Text = Azuki.Document.Text.Replace("  ", tySpace)
    End While
  End Sub

  Private Sub Space2SillableSpace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    Space2SillableSpace.Click
    ' Each space becomes "| |", then doubled bars merge: "a  b" goes to "a| || |b" and then to "a|
    ' | |b".
    tySpecialEdit(" ", "| |")
    tySpecialEdit("||", "|")
  End Sub

  Private Sub Act3Dots23Dot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    Act3Dots23Dot.Click
    ' Up to five periods end as one leader: "....." becomes "…..", then "…." and then "…". The
    ' last call turns every leader, including ones already present, into an underscore.
    tySpecialEdit("...", "…")
    tySpecialEdit("….", "…")
    tySpecialEdit("….", "…")
    tySpecialEdit("…", "_")
  End Sub

  ''' <summary>
  ''' Literal replace-all of strFindPattern with strReplaceTo over the selection, or over the whole
  ''' document when the selection is empty. The work is done on a scratch copy, so the main document
  ''' gets one Replace, and none at all when nothing matched.
  ''' </summary>
  Private Sub tySpecialEdit(ByVal strFindPattern As String, ByVal strReplaceTo As String)
    Dim intBegin As Integer = 0
    Dim intEnd As Integer = 0
    Azuki.Document.GetSelection(intBegin, intEnd)
    If intBegin = intEnd Then
      intBegin = 0
      intEnd = Azuki.Document.Length
    End If

    _searchContext.TextPattern = strFindPattern
    _searchContext.TextPatternTo = strReplaceTo

    'generate match result
    Dim myContent As New StringBuilder()
    ' The range is copied into a scratch Document, so all matching and replacing happen away from
    ' the visible text until the single Replace below.
    For i As Integer = intBegin To intEnd - 1
      myContent.Append(Azuki.Document(i))
    Next
    Dim docForSearch As New Document()
    docForSearch.Text = myContent.ToString()

    Dim intStart As Integer = 0
    Dim result As SearchResult = Nothing
    Dim intCount As Integer = 0
    Do
      result = docForSearch.FindNext(_searchContext.TextPattern, intStart, docForSearch.Length)
      If result IsNot Nothing Then
        intCount += 1
        docForSearch.Replace(_searchContext.TextPatternTo, result.Begin, result.End)
        ' The search resumes after the inserted text, so a replacement that contains the pattern,
        ' such as " " to "| |", is not matched again and the loop ends.
        intStart = result.Begin + _searchContext.TextPatternTo.Length
      End If
    Loop While result IsNot Nothing
    If intCount > 0 Then
      ' Anchor and caret are saved to form fields first. The caret then goes to the start of the
      ' anchor's line, clamped to the last line if the replacement removed lines.
      _intAnchorIndex = Azuki.Document.AnchorIndex
      _intCaretIndex = Azuki.Document.CaretIndex
      Dim intLineno As Integer = Azuki.Document.GetLineIndexFromCharIndex(_intAnchorIndex)
      Azuki.Document.Replace(docForSearch.Text, intBegin, intEnd)
      If intLineno >= Azuki.Document.LineCount Then
        intLineno = Azuki.Document.LineCount - 1
      End If
      Azuki.Document.SetCaretIndex(intLineno, 0)
      Azuki.ScrollToCaret()
    End If

    Azuki.Focus()
    Return
  End Sub


  Private Sub tyFindDialog(Optional isUsingShortCutKey As Boolean = False)
    Dim intBegin As Integer = 0
    Dim intEnd As Integer = 0
    Azuki.Document.GetSelection(intBegin, intEnd)
    Dim strKeyword As String = Azuki.Document.GetTextInRange(intBegin, intEnd)

    Using dialog As New ReplaceForm
      If isUsingShortCutKey Then
        dialog.StartPosition = FormStartPosition.CenterParent
      Else
        dialog.StartPosition = FormStartPosition.Manual
        dialog.DesktopLocation = getLocationForDialog(dialog.Size.Width, dialog.Size.Height)
      End If

      ' The negated class matches any character except space through tilde (which already includes
      ' the parentheses) and CR. The Regex setter also sets TextPattern, which turns the \r escape
      ' into a real CR LF. When Regex is next read, it is rebuilt from that converted text, so LF
      ' is excluded as well.
      Dim strRegax As String = "[^(( -~)\r)]"
      _searchContext.IsUseRegex = True
      _searchContext.Regex = New Regex(strRegax, RegexOptions.Compiled)

      If Not searchNext(_searchContext) Then
        CommonMessageBox.ShowWarning("Search word was not found.")
      End If
      Azuki.Focus()
    End Using
  End Sub

  Private Sub FindNonNABCCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    FindNonNABCCToolStripMenuItem.Click
    Try
      tyFindDialog()
    Catch ex As Exception
      CommonMessageBox.ShowError(ex.Message)
    End Try
  End Sub

  Private Sub ShowRightMarginToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    ShowRightMarginToolStripMenuItem.Click

    Try
      Using linefeeddialog As New LinefeedForm
        linefeeddialog.Text = "Show Right Margin"
        linefeeddialog.lblInputNumber.Text = "Characters / Line (0-100) :"
        linefeeddialog.txtInputNumber.Text = My.Settings.tyColWidth.ToString()
        linefeeddialog.DesktopLocation = getLocationForDialog(linefeeddialog.Size.Width, linefeeddialog.Size.Height)


        Dim result As DialogResult = linefeeddialog.ShowDialog(Me)
        If result = DialogResult.OK Then
          Dim cols As String = linefeeddialog.txtInputNumber.Text
          Dim int_cols As Integer = 0
          ' Empty or non-numeric input leaves the setting unchanged; numbers are clamped to
          ' 0..100, so 150 is stored as 100.
          If Not String.IsNullOrEmpty(cols) AndAlso Integer.TryParse(cols, int_cols) Then
            If int_cols <= 0 Then int_cols = 0
            If int_cols >= 100 Then int_cols = 100
            My.Settings.tyColWidth = int_cols
            My.Settings.Save()
          End If
        End If
      End Using

      Azuki.Focus()
    Catch ex As Exception
      CommonMessageBox.ShowError(ex.Message)
    End Try


    ' This runs even after a cancel or an error, re-applying the stored width: 0 hides the guide,
    ' and any other value recomputes the pixel position for the current font size.
    If My.Settings.tyColWidth = 0 Then
      RightMargin.Visible = False
    Else
      tySetColWidth()
      RightMargin.Visible = True
      RightMargin.Left = CInt(My.Settings.tyColWidthPix)
    End If
  End Sub

  Private Sub tySetColWidth()
    Dim fntSize As Integer = getFontSize()
    Dim tyColWidth As Integer = CInt(My.Settings.tyColWidth)
    Dim intPix As Integer = CInt(My.Settings.tyColWidthPix)
    ' Each listed font size has its own offset and per-column step; for example, size 12 with 40
    ' columns gives 69 + 12 × 40 = 549. A size not listed keeps the previously stored
    ' tyColWidthPix.
    If fntSize = 8 Then intPix = 44 + 7 * tyColWidth
    If fntSize = 9 Then intPix = 52 + 9 * tyColWidth
    If fntSize = 10 Then intPix = 55 + 9 * tyColWidth
    If fntSize = 11 Then intPix = 61 + 10 * tyColWidth
    If fntSize = 12 Then intPix = 69 + 12 * tyColWidth
    If fntSize = 14 Then intPix = 78 + 13 * tyColWidth
    If fntSize = 16 Then intPix = 89 + 15 * tyColWidth
    If fntSize = 18 Then intPix = 100 + 17 * tyColWidth
    If fntSize = 20 Then intPix = 108 + 19 * tyColWidth
    If fntSize = 22 Then intPix = 120 + 21 * tyColWidth
    If fntSize = 24 Then intPix = 131 + 23 * tyColWidth
    If fntSize = 26 Then intPix = 139 + 25 * tyColWidth
    If fntSize = 28 Then intPix = 150 + 27 * tyColWidth
    If fntSize = 36 Then intPix = 192 + 35 * tyColWidth
    If fntSize = 48 Then intPix = 254 + 46 * tyColWidth
    If fntSize = 72 Then intPix = 377 + 69 * tyColWidth
    My.Settings.tyColWidthPix = intPix
    My.Settings.Save()
  End Sub

  Private Sub cmsFileAppend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    cmsFileAppend.Click
    tyFileAppend()
    Azuki.ScrollToCaret()
  End Sub

  Private Sub tyFileAppend()
    Try
      With Me.OpenFileDialog
        .RestoreDirectory = True
        .Filter = "All Files (*.*)|*.*"
        If .ShowDialog() = DialogResult.OK Then
          Dim strExePath As String = Application.ExecutablePath
          ' Wrapping the name in quotes and then removing every quote leaves FileName without any
          ' double-quote characters.
          Dim strSelectedFilePath As String = String.Concat("""", .FileName, """")
          strSelectedFilePath = strSelectedFilePath.Replace("""", "")

          Dim contents As String = My.Computer.FileSystem.ReadAllText(strSelectedFilePath)
          ' A line break is added first unless the text is empty or already ends with LF, so the
          ' appended contents start on their own line.
          If Azuki.Document.Text.Length > 0 AndAlso Microsoft.VisualBasic.Right(Azuki.Text, 1) <> vbLf Then _
             Azuki.Text &= vbNewLine
          Azuki.Document.Replace(contents, Azuki.Document.Length, Azuki.Document.Length)
          Azuki.Document.SetSelection(Azuki.Document.Length, Azuki.Document.Length)

          tyRestoreCursur()
        End If
      End With
    Catch ex As Exception
      ' Any failure, including an unreadable file, is shown and the text is kept as it was.
      CommonMessageBox.ShowError(ex.Message)
    End Try
  End Sub

  Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    Timer1.Tick
    Dim intBegin As Integer = 0
    Dim intEnd As Integer = 0
    Dim intPageNo As Integer = 0
    Dim intLinesPerPage As Integer = 1
    Dim strBefore As String = ""
    Dim strWithoutCr As String = ""
    Azuki.Document.GetSelection(intBegin, intEnd)
    ' Only CR characters before the selection start are counted; that count is the zero-based
    ' line, shown plus one against LineCount.
    strBefore = Azuki.Document.GetTextInRange(0, intBegin)
    strWithoutCr = strBefore.Replace(vbCr, "")
    intLinesPerPage = CInt(My.Settings.tyLinesPerPage)
    If intLinesPerPage = 0 Then
      intLinesPerPage = 1
      intPageNo = 0
    Else
      ' Adding just over 0.5 before CInt gives the one-based page even at exact multiples, where
      ' banker's rounding would go down. With 25 lines per page, 24 CRs give 1.46, which is page
      ' 1, and 50 CRs give 2.50000001, which is page 3. A setting of 0 shows page 0.
      intPageNo = CInt((strBefore.Length - strWithoutCr.Length) / intLinesPerPage + 0.50000001)
    End If
    lblPageNo.Text = "Page: " & CStr(intPageNo)
    lblLineNo.Text = "Line: " & CStr(strBefore.Length - strWithoutCr.Length + 1) & " / " & CStr(Azuki.Document.LineCount)
  End Sub

  Private Class SearchContext

    Private _intAnchorIndex As Integer = 0
    Private _strTextPattern As String = ""
    Private _strTextPatternTo As String = ""
    Private _isUseRegex As Boolean = False
    Private _regex As Regex = Nothing

    ''' <summary>
    ''' Turns the two-character escapes \r\n, \r and \n into real CR LF by reducing each to \n,
    ''' expanding to \r\n, then substituting vbCrLf. For example, "a\nb" becomes a, CR, LF, b.
    ''' </summary>
    Private Function convertCrLf2Vb(ByVal strTarget As String) As String
      If strTarget.Contains("\r") Or strTarget.Contains("\n") Then
        strTarget = strTarget.Replace("\r\n", "\n")
        strTarget = strTarget.Replace("\r", "\n")
        strTarget = strTarget.Replace("\n", "\r\n")
        strTarget = strTarget.Replace("\r\n", vbCrLf)
      End If
      Return strTarget
    End Function

    Friend Property AnchorIndex() As Integer
      Get
        Return _intAnchorIndex
      End Get
      Set(ByVal value As Integer)
        _intAnchorIndex = value
      End Set
    End Property

    Friend Property IsUseRegex() As Boolean
      Get
        Return _isUseRegex
      End Get
      Set(ByVal value As Boolean)
        _isUseRegex = value
      End Set
    End Property

    Friend Property Regex() As Regex
      Get
        Try
          ' The cached regex is rebuilt, with Compiled only, whenever its pattern text differs
          ' from TextPattern. An invalid pattern makes the getter return Nothing instead of
          ' throwing.
          If _regex Is Nothing OrElse _regex.ToString <> Me.TextPattern Then
            Dim options As RegexOptions = RegexOptions.Compiled
            _regex = New Regex(Me.TextPattern, options)
          End If
          Return _regex

        Catch ex As ArgumentException
          Return Nothing
        End Try
      End Get
      Set(ByVal value As Regex)
        ' Regex.Equals compares references, so any new instance is stored and TextPattern is set
        ' from its pattern text.
        If _regex Is Nothing OrElse Not (_regex.Equals(value) And Me.TextPattern = _regex.ToString()) Then
          _regex = value
          Me.TextPattern = _regex.ToString()
        End If
      End Set
    End Property

    Friend Property TextPattern() As String
      Get
        Return _strTextPattern
      End Get
      Set(ByVal value As String)
        _strTextPattern = convertCrLf2Vb(value)
      End Set
    End Property

    Friend Property TextPatternTo() As String
      Get
        Return _strTextPatternTo
      End Get
      Set(ByVal value As String)
        _strTextPatternTo = convertCrLf2Vb(value)
      End Set
    End Property
  End Class

  Public Class SpecialChars
    Public Const ThreeDotLeader As Char = ChrW(&H2026)
    Public Const LeftDoubleQuote As Char = ChrW(&H201C)    ' '“'
    Public Const RightDoubleQuote As Char = ChrW(&H201D)    ' '”'
    Public Const PageBreakMark As Char = ChrW(&HC)    ' '"Form Feed Character (FF)"
  End Class

  ''' <summary>
  ''' Values are distinct powers of two, so keys can be combined with Or and tested with And.
  ''' </summary>
  Public Enum KeyList
    S = 1
    D = 2
    F = 4
    J = 8
    K = 16
    L = 32
  End Enum

End Class
