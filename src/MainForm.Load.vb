' Restores the saved window size and position when the form loads, then opens a file named on the
' command line and sets the editor's file type from the remembered name. MainForm_Load reads the
' arguments, calls LoadFile on the path, stores the name in _strFileName and then calls
' setFileTypeFromName. That method reads the field and the _isTranslatedToBraille flag through the
' IsTranslatedToBraille property. Reading that property can also update the extension labels and
' the type combo.
Imports System.IO
Imports System.ComponentModel
Imports System.Threading
Imports Sgry.Azuki
Imports Sgry.Azuki.WinForms


Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ' フォントファイル名と, System.Drawing.FontFamily インスタンスとの
    ' 対応を保持する dictionary.
    ' Key:ファイル名(String), Value:内含される FontFamily インスタンス(FontFamily)

    Private ReadOnly Property IsTranslatedToBraille
        ' フォーム起動時に与えられたファイルが点字データかを判定するために使用
        Get
            ' The test ignores case and finds ".xbrl" anywhere in the name, unlike the exact
            ' extension checks in setFileTypeFromName. Each read of the property with such a name
            ' rewrites the labels and the combo.
            If _strFileName.ToLower.Contains(".xbrl") Then
                Me.lblExt.Text = ".xbrl"
                Me.lblExt2.Text = "(*" & Me.lblExt.Text & " )"
                ComboFileType.Text = " Translated Braille File"
                Return True
            End If
            ' Otherwise it returns the flag, which is set by the "QUABETO-Braille" argument and
            ' cleared for Lao files.
            Return _isTranslatedToBraille
        End Get
    End Property

    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Size = New System.Drawing.Size(My.Settings.tyFormWidth2, My.Settings.tyFormHeight2)
        Dim XX As Integer = My.Settings.tyLocation.X
        Dim YY As Integer = My.Settings.tyLocation.Y
        ' The saved position is kept to 10..1000 across and 10..700 down, so a stored X of 1500
        ' becomes 1000 and a Y of 3 becomes 10. The size is not limited.
        If XX > 1000 Then XX = 1000
        If XX < 10 Then XX = 10
        If YY > 700 Then YY = 700
        If YY < 10 Then YY = 10
        Me.Location = New System.Drawing.Point(XX, YY)

        Try
            Me.initForm()
            Dim argv() As String = Environment.GetCommandLineArgs()
            ' argv(0) is the program itself, so argv(1) is the first real argument. Nothing is
            ' loaded unless it names an existing file.
            If argv.Length >= 2 AndAlso _
                IO.File.Exists(argv(1)) Then
                ' コマンドライン引数があり, それがファイルならそれをロードする
                Dim strFilePath As String = argv(1)
                Dim strFileName As String = argv(1)
                ' With the "QUABETO-Braille" flag, the opened path and the remembered name
                ' differ. The name is argv(3) passed through ifFileExistsInsertNumber, or "" when
                ' there is no fourth argument.
                If argv.Length >= 3 Then
                    If argv(2) = "QUABETO-Braille" Then
                        _isTranslatedToBraille = True
                        strFileName = ""
                        If argv.Length >= 4 Then strFileName = ifFileExistsInsertNumber(argv(3))
                    End If
                End If
                LoadFile(strFilePath)
                ' This is set after LoadFile, so the name from the arguments replaces whatever the
                ' field held, and setFileTypeFromName sees it.
                _strFileName = strFileName

                setFileTypeFromName()
            End If
        Catch ex As Exception
            ' Any exception from initForm, from loading or from type setup is only shown, and the
            ' refresh steps below still run.
            CommonMessageBox.ShowError(ex.Message)
        End Try

        tyRefresh()
        Me.Azuki.Refresh()
        Me.Azuki.PageLines = My.Settings.tyLinesPerPage
        Me.Azuki.Refresh()

    End Sub

    ''' <summary>
    ''' Takes the file type from the remembered name's extension: the type labels and combo, the
    ''' font, and whether the Lao-only buttons are enabled.
    ''' </summary>
    Private Sub setFileTypeFromName()
        displayFontName2Form() ' 新しいフォント名をフォームコントロールへの表示 (Set を含む)
        If IsTranslatedToBraille Then
            ' A missing "QUABETO-Braille" key throws KeyNotFoundException. The Catch
            ' below reports it.
            Me.Azuki.Font = New Font(Me._dicFontFamily("QUABETO-Braille"), _
                                     getFontSize(), FontStyle.Regular)
            Me.rdbLao.Checked = False
            Me.rdbLaoMono.Checked = False
            Me.rdbBraille.Checked = True
            Me.rdbPseudo.Checked = False
            Me.rdbBraille0.Checked = False
            Me.rdbPseudo0.Checked = False
        End If
        ' These lines read the property again. For Lao files, the final branch below turns both
        ' buttons back on.
        btnInsertSyllableSeparator.Enabled = (Not IsTranslatedToBraille)
        btnExecuteReplace.Enabled = (Not IsTranslatedToBraille)

        ' These checks match case exactly and each one runs, so "a.TXT" matches none of them. When
        ' nothing matches, as with an empty name, lblExt keeps its earlier text and the final
        ' branch depends on it.
        If IO.Path.GetExtension(_strFileName) = ".xtxt" Then
            Me.lblExt.Text = ".xtxt"
            Me.lblExt2.Text = "(*" & Me.lblExt.Text & " )"
            ComboFileType.Text = " Syllable Breaked Lao File"
        End If

        If IO.Path.GetExtension(_strFileName) = ".xbrl" Then
            Me.lblExt.Text = ".xbrl"
            Me.lblExt2.Text = "(*" & Me.lblExt.Text & " )"
            ComboFileType.Text = " Translated Braille File"
        End If

        If IO.Path.GetExtension(_strFileName) = ".hbrl" Then
            Me.lblExt.Text = ".hbrl"
            Me.lblExt2.Text = "(*" & Me.lblExt.Text & " )"
            ComboFileType.Text = " Non Syllable Braille File"
        End If

        If IO.Path.GetExtension(_strFileName) = ".wbrl" Then
            Me.lblExt.Text = ".wbrl"
            Me.lblExt2.Text = "(*" & Me.lblExt.Text & " )"
            ComboFileType.Text = " Wordwraped Braille File"
        End If

        If IO.Path.GetExtension(_strFileName) = ".brl" Then
            Me.lblExt.Text = ".brl"
            Me.lblExt2.Text = "(*" & Me.lblExt.Text & " )"
            ComboFileType.Text = " Finalized Braille File"
        End If

        If IO.Path.GetExtension(_strFileName) = ".txt" Then
            Me.lblExt.Text = ".txt"
            Me.lblExt2.Text = "(*" & Me.lblExt.Text & " )"
            ComboFileType.Text = " Suorce Lao File"
        End If

        ' The label, not the name, decides the font. The labels .txt and .xtxt get the
        ' proportional Lao font and clear the Braille flag, and every other label gets the Braille
        ' font.
        If Me.lblExt.Text = ".txt" Or _
            Me.lblExt.Text = ".xtxt" Then
            _isTranslatedToBraille = False
            Me.Azuki.Font = New Font(Me._dicFontFamily("QUABETO-Prop"), _
                                     getFontSize(), FontStyle.Regular)
            Me.rdbLao.Checked = True
            Me.rdbLaoMono.Checked = False
            Me.rdbBraille.Checked = False
            Me.rdbPseudo.Checked = False
            Me.rdbBraille0.Checked = False
            Me.rdbPseudo0.Checked = False

            Me.btnInsertSyllableSeparator.Enabled = True
            Me.btnExecuteReplace.Enabled = True

        Else
            Me.Azuki.Font = New Font(Me._dicFontFamily("QUABETO-Braille"), _
                                     getFontSize(), FontStyle.Regular)
            Me.rdbLao.Checked = False
            Me.rdbLaoMono.Checked = False
            Me.rdbBraille.Checked = True
            Me.rdbPseudo.Checked = False
            Me.rdbBraille0.Checked = False
            Me.rdbPseudo0.Checked = False

            Me.btnInsertSyllableSeparator.Enabled = False
            Me.btnExecuteReplace.Enabled = False
        End If
    End Sub

End Class
