' Hosts an Azuki editor pane whose view width follows the pane size with word wrap off, and cycles
' its font through three QUABETO families on each click of the font button. The click handler
' rebuilds a shared family-name-to-FontFamily dictionary. It fills it first from installed fonts
' and then, if any of the six expected families is missing, from .ttf files beside the executable.
' The dictionary and font size are Shared, so every instance sees the same values.
Imports System
Imports System.Drawing
Imports System.Drawing.Text
Imports System.Drawing.Printing
Imports System.IO
Imports System.Windows.Forms
Imports Sgry.Azuki
Imports TN_Editor.TYTool
Imports TN_Editor.Common
Imports System.Collections.Generic

Public Class BrailleForm

  Shared _dicFontFamily As New Dictionary(Of String, FontFamily)
  Shared _intFontSize As Integer

  ''' <summary>
  ''' Stores the caller's dictionary reference itself, so the next font-button click clears and
  ''' refills that same object.
  ''' </summary>
  Public WriteOnly Property FontDictionary() As Dictionary(Of String, FontFamily)
    Set(ByVal value As Dictionary(Of String, FontFamily))
      _dicFontFamily = value
    End Set
  End Property

  Public WriteOnly Property FontSize() As Integer
    Set(ByVal value As Integer)
      _intFontSize = value
    End Set
  End Property

  Private Sub BrailleForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Azuki.ColorScheme.WhiteSpaceColor = Drawing.Color.Blue
    Azuki.Document.WordProc.EnableWordWrap = False    'disable word wrap
    ' ViewWidth is tied to the client width because word wrap is off; the Resize handler repeats
    ' this on every resize.
    Azuki.ViewWidth = Azuki.ClientSize.Width    'fit view width to pane size
  End Sub

  Private Sub BrailleForm_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
    Try
      Azuki.ViewWidth = Azuki.ClientSize.Width    'fit view width to pane size
    Catch ex As Exception
      CommonMessageBox.ShowError(ex.Message)
    End Try
  End Sub

  Private Sub tyChangeFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tyChangeFont.Click
    '『フォント』ボタンをクリックしたとき、
    '指定のフォントを使用中なら、次のフォントに切り替える。
    'Braill → 英数(プロポーショナル) → Braill…

    Dim dicFontFamilyName As New Dictionary(Of String, String())

    'ファミリー名をキーにする、
    '第 1 要素にファミリー名、第 2 要素にファイル名を納める
    dicFontFamilyName.Add("QUABETO-Prop", New String() {"QUABETO-Prop", "QUABETO-Prop.ttf"})
    dicFontFamilyName.Add("QUABETO-Mono", New String() {"QUABETO-Mono", "QUABETO-Mono.ttf"})
    dicFontFamilyName.Add("QUABETO-Braille", New String() {"QUABETO-Braille", "QUABETO-Braille.ttf"})
    'オルタネートフォントを追加
    dicFontFamilyName.Add("QUABETO-Pseudo", New String() {"QUABETO-Pseudo", "QUABETO-Pseudo.ttf"})
    dicFontFamilyName.Add("QUABETO-Braille0", New String() {"QUABETO-Braille0", "QUABETO-Braille0.ttf"})
    dicFontFamilyName.Add("QUABETO-Pseudo0", New String() {"QUABETO-Pseudo0", "QUABETO-Pseudo0.ttf"})

    Dim strFontFamily As String = ""
    Dim strItem As String() = Nothing

    'インストールされているフォントを全て取得（管理者権限で実行しないとTN_Font3が取得できない）
    Dim objInstalledFonts As New InstalledFontCollection
    Dim myFamily As FontFamily() = objInstalledFonts.Families

    ' Clear empties the dictionary object before the scan, so entries from an earlier click or
    ' from FontDictionary do not survive.
    _dicFontFamily.Clear()
    For ndex As Int32 = 0 To myFamily.Length - 1
      strFontFamily = myFamily(ndex).Name
      If dicFontFamilyName.ContainsKey(strFontFamily) Then
        strItem = dicFontFamilyName(strFontFamily)
        _dicFontFamily.Add(strItem(0), myFamily(ndex))
      End If
    Next
    objInstalledFonts.Dispose()

    ' The file fallback runs only when some of the six families were not found installed, and a
    ' name already added from the installed set is never replaced.
    If _dicFontFamily.Count <> dicFontFamilyName.Count Then
      For Each kvp As KeyValuePair(Of String, String()) In dicFontFamilyName
        Dim strFactCode As String = kvp.Key
        Dim strFamikyName As String = kvp.Value(0)
        Dim strFName As String = kvp.Value(1)
        Dim strFontPath As String = System.IO.Path.Combine(Application.StartupPath, strFName)
        'ファイルがあり、FontFamily が未登録の場合
        If File.Exists(strFontPath) _
        AndAlso _dicFontFamily.ContainsKey(strFamikyName) = False Then
          ' Each file gets its own PrivateFontCollection, and the first family it reports is
          ' stored under the expected name.
          Dim fpc As New System.Drawing.Text.PrivateFontCollection()

          fpc.AddFontFile(strFontPath)
          _dicFontFamily.Add(strFamikyName, fpc.Families(0))
        End If
      Next
    End If

    ' Cycle goes QUABETO-Braille to QUABETO-Mono to QUABETO-Pseudo and back, at
    ' My.Settings.tyFontSize; any other current font leaves the pane unchanged. The target family
    ' must have been found in one of the two steps above, or the lookup throws
    ' KeyNotFoundException.
    If Azuki.Font.Name = "QUABETO-Braille" Then
      'Braill → 英数(プロポーショナル)
      Azuki.Font = New Font(_dicFontFamily("QUABETO-Mono"), My.Settings.tyFontSize)

    ElseIf Azuki.Font.Name = "QUABETO-Mono" Then
      '英数(プロポーショナル) → オルタネート
      Azuki.Font = New Font(_dicFontFamily("QUABETO-Pseudo"), My.Settings.tyFontSize)

    ElseIf Azuki.Font.Name = "QUABETO-Pseudo" Then
      'オルタネート → Braill…
      Azuki.Font = New Font(_dicFontFamily("QUABETO-Braille"), My.Settings.tyFontSize)

    End If
  End Sub
End Class
