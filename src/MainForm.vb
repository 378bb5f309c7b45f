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

End Class
