' Stand-in for Azuki's editor control (see Document.vb): a multi-line TextBox that shows and
' edits its Document. Properties that only change how the real control paints hold their
' value; PageLines draws a separator under every PageLines-th line.
Imports System.Drawing
Imports System.Reflection
Imports System.Windows.Forms

Namespace Sgry.Azuki

    <Flags>
    Public Enum DrawingOption
        DrawsSpace = 1
        DrawsFullWidthSpace = 2
        DrawsTab = 4
        DrawsEol = 8
        HighlightsCurrentLine = 16
        ShowsLineNumber = 32
        ShowsHRuler = 64
        ShowsDirtBar = 128
        HighlightsMatchedBracket = 256
        DrawsEof = 512
    End Enum

    Public Enum ViewType
        WrappedProportional
        Draft
    End Enum

    Public Class FontInfo
        Public Property Name As String
        Public Property Size As Integer
        Public Property Style As FontStyle
    End Class

    Public Class ColorScheme
        Public Property WhiteSpaceColor As Color
    End Class

End Namespace

Namespace Sgry.Azuki.WinForms

    Public Class AzukiControl
        Inherits TextBox

        Private _document As Document
        Private _pageLines As Integer

        Public Sub New()
            Multiline = True
            AcceptsReturn = True
            AcceptsTab = True
            HideSelection = False
            MaxLength = Integer.MaxValue
            ScrollBars = ScrollBars.Vertical
            ' No TextBox menu of its own: the program's ContextMenuStrip is the menu.
            ContextMenu = Nothing
            Document = New Document()
        End Sub

        Public Property Document As Document
            Get
                Return _document
            End Get
            Set(value As Document)
                If _document IsNot Nothing Then _document.View = Nothing
                _document = value
                MyBase.Text = value.Text
                value.View = Me
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                Return _document.Text
            End Get
            Set(value As String)
                MyBase.Text = value
            End Set
        End Property

        Public Property IsReadOnly As Boolean
            Get
                Return [ReadOnly]
            End Get
            Set(value As Boolean)
                [ReadOnly] = value
            End Set
        End Property

        Public Property FontInfo As FontInfo
            Get
                Return New FontInfo With {.Name = Font.Name, .Size = CInt(Font.Size), .Style = Font.Style}
            End Get
            Set(value As FontInfo)
                Font = New Font(value.Name, value.Size, value.Style)
            End Set
        End Property

        ''' <summary>Lines per page: over 0, a separator is drawn under every PageLines-th line.</summary>
        Public Property PageLines As Integer
            Get
                Return _pageLines
            End Get
            Set(value As Integer)
                _pageLines = value
                Invalidate()
            End Set
        End Property

        Public Property ColorScheme As New ColorScheme
        Public Property ConvertsFullWidthSpaceToSpace As Boolean
        Public Property ConvertsTabToSpaces As Boolean
        Public Property DrawingOption As DrawingOption
        Public Property DrawsEofMark As Boolean
        Public Property DrawsSpace As Boolean
        Public Property FirstVisibleLine As Integer
        Public Property HighlightsCurrentLine As Boolean
        Public Property HighlightsMatchedBracket As Boolean
        Public Property LeftMargin As Integer
        Public Property ScrollPos As Point
        Public Property ScrollsBeyondLastLine As Boolean
        Public Property ShowsDirtBar As Boolean
        Public Property ShowsHRuler As Boolean
        Public Property ShowsHScrollBar As Boolean
        Public Property ShowsLineNumber As Boolean
        Public Property TabWidth As Integer
        Public Property UseCtrlTabToMoveFocus As Boolean
        Public Property UsesTabForIndent As Boolean
        Public Property ViewType As ViewType
        Public Property ViewWidth As Integer

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            _document.Record(MyBase.Text)
            MyBase.OnTextChanged(e)
        End Sub

        ''' <summary>Undo, redo and select all go through the Document, as in the editor it stands for.</summary>
        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
            Select Case keyData
                Case Keys.Control Or Keys.Z
                    _document.Undo()
                Case Keys.Control Or Keys.Y
                    _document.Redo()
                Case Keys.Control Or Keys.A
                    _document.SetSelection(0, _document.Length)
                Case Else
                    Return MyBase.ProcessCmdKey(msg, keyData)
            End Select
            ScrollToCaret()
            Return True
        End Function

        ''' <summary>Enter puts CR+LF in the document, as the editor it stands for does (Mono's TextBox puts LF).</summary>
        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If e.Handled OrElse e.KeyChar <> ChrW(13) OrElse [ReadOnly] Then Return
            SelectedText = vbCrLf
            e.Handled = True
        End Sub

        ''' <summary>
        ''' The height that anchoring gives counts as set, as in the editor it stands for: Mono's TextBox
        ''' goes back to the last height set by hand when its font changes, short of its anchors.
        ''' </summary>
        Protected Overrides Sub SetBoundsCore(x As Integer, y As Integer, width As Integer, height As Integer, specified As BoundsSpecified)
            MyBase.SetBoundsCore(x, y, width, height, specified Or BoundsSpecified.Height)
        End Sub

        Protected Overrides Sub WndProc(ByRef m As Message)
            MyBase.WndProc(m)
            Const WM_PAINT As Integer = &HF
            If m.Msg = WM_PAINT AndAlso _pageLines > 0 Then DrawPageSeparators()
        End Sub

        Private Sub DrawPageSeparators()
            ' Mono's GetPositionFromCharIndex adds the scroll offset where it should take it away.
            Dim view As Object = GetType(TextBoxBase).GetField("document", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Me)
            Dim scrolled As Integer = CInt(view.GetType().GetProperty("ViewPortY", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(view))
            Using g As Graphics = CreateGraphics(), pen As New Pen(Color.Red)
                For line As Integer = _pageLines To _document.LineCount - 1 Step _pageLines
                    Dim y As Integer = GetPositionFromCharIndex(_document.GetLineHeadIndex(line)).Y - 2 * scrolled - 1
                    If y > ClientSize.Height Then Exit For
                    If y >= 0 Then g.DrawLine(pen, 0, y, ClientSize.Width, y)
                Next
            End Using
        End Sub
    End Class

End Namespace
