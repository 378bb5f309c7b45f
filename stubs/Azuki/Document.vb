' Stand-in for the Azuki editor library (Sgry.Azuki, Azuki.dll), which no package registry
' serves. Written from TN Braille Editor's own calls only: the text, a selection with anchor and
' caret, undo/redo, line indexes and literal or regex search. A Document works on its own, or
' as the content of an AzukiControl (a multi-line TextBox) that shows and edits it.
Imports System.Collections.Generic
Imports System.Text.RegularExpressions
Imports System.Windows.Forms

Namespace Sgry.Azuki

    Public Class Document
        ''' <summary>The current text: kept here so that reads need not ask the view.</summary>
        Private _text As String = ""
        Private _anchor As Integer
        Private _caret As Integer
        Private ReadOnly _undo As New Stack(Of Edit)
        Private ReadOnly _redo As New Stack(Of Edit)
        Private _replaying As Boolean
        Friend View As TextBox

        Public ReadOnly Property WordProc As New WordProc

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                Replace(value, 0, Length)
                SetSelection(0, 0)
            End Set
        End Property

        Public ReadOnly Property Length As Integer
            Get
                Return _text.Length
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As Char
            Get
                Return _text(index)
            End Get
        End Property

        Public ReadOnly Property AnchorIndex As Integer
            Get
                SyncSelection()
                Return _anchor
            End Get
        End Property

        Public ReadOnly Property CaretIndex As Integer
            Get
                SyncSelection()
                Return _caret
            End Get
        End Property

        Public ReadOnly Property LineCount As Integer
            Get
                Return GetLineIndexFromCharIndex(Length) + 1
            End Get
        End Property

        Public Function GetTextInRange(begin As Integer, [end] As Integer) As String
            Return _text.Substring(begin, [end] - begin)
        End Function

        Public Sub GetSelection(ByRef begin As Integer, ByRef [end] As Integer)
            SyncSelection()
            begin = Math.Min(_anchor, _caret)
            [end] = Math.Max(_anchor, _caret)
        End Sub

        Public Sub SetSelection(anchor As Integer, caret As Integer)
            _anchor = anchor
            _caret = caret
            If View IsNot Nothing Then View.Select(Math.Min(anchor, caret), Math.Abs(caret - anchor))
        End Sub

        Public Sub SetCaretIndex(lineIndex As Integer, columnIndex As Integer)
            Dim index As Integer = GetLineHeadIndex(lineIndex) + columnIndex
            SetSelection(index, index)
        End Sub

        ''' <summary>A line ends at CR+LF, a lone CR or a lone LF.</summary>
        Public Function GetLineIndexFromCharIndex(charIndex As Integer) As Integer
            Dim line As Integer = 0
            For i As Integer = 0 To charIndex - 1
                If _text(i) = vbLf OrElse (_text(i) = vbCr AndAlso (i + 1 >= _text.Length OrElse _text(i + 1) <> vbLf)) Then line += 1
            Next
            Return line
        End Function

        Public Function GetLineHeadIndex(lineIndex As Integer) As Integer
            Dim i As Integer = 0
            For line As Integer = 1 To lineIndex
                i = _text.IndexOfAny({CChar(vbCr), CChar(vbLf)}, i)
                If i < 0 Then Return _text.Length
                i += If(_text(i) = vbCr AndAlso i + 1 < _text.Length AndAlso _text(i + 1) = vbLf, 2, 1)
            Next
            Return i
        End Function

        ''' <summary>
        ''' Replaces [begin, end) with text. A selection inside the range moves to the end of the new
        ''' text; indexes after the range move with it.
        ''' </summary>
        Public Sub Replace(text As String, begin As Integer, [end] As Integer)
            Dim anchor As Integer = AnchorIndex
            Dim caret As Integer = CaretIndex
            Dim shift As Integer = text.Length - ([end] - begin)
            If begin <= Math.Min(anchor, caret) AndAlso Math.Max(anchor, caret) <= [end] Then
                anchor = begin + text.Length
                caret = anchor
            Else
                If anchor >= [end] Then anchor += shift Else If anchor > begin Then anchor = begin + text.Length
                If caret >= [end] Then caret += shift Else If caret > begin Then caret = begin + text.Length
            End If
            SetContent(_text.Substring(0, begin) & text & _text.Substring([end]))
            SetSelection(anchor, caret)
        End Sub

        Public Sub Undo()
            If _undo.Count = 0 Then Return
            Dim e As Edit = _undo.Pop()
            Replay(e.Position, e.NewText, e.OldText)
            _redo.Push(e)
        End Sub

        Public Sub Redo()
            If _redo.Count = 0 Then Return
            Dim e As Edit = _redo.Pop()
            Replay(e.Position, e.OldText, e.NewText)
            _undo.Push(e)
        End Sub

        Public Function FindNext(value As String, begin As Integer, [end] As Integer) As SearchResult
            If value.Length = 0 Then Return Nothing
            Dim index As Integer = _text.IndexOf(value, begin, [end] - begin, StringComparison.Ordinal)
            Return If(index < 0, Nothing, New SearchResult(index, index + value.Length))
        End Function

        Public Function FindNext(regex As Regex, begin As Integer, [end] As Integer) As SearchResult
            Dim m As Match = regex.Match(_text, begin, [end] - begin)
            Return If(m.Success, New SearchResult(m.Index, m.Index + m.Length), Nothing)
        End Function

        Public Function FindPrev(value As String, begin As Integer, [end] As Integer) As SearchResult
            If value.Length = 0 OrElse [end] - begin < value.Length Then Return Nothing
            Dim index As Integer = _text.LastIndexOf(value, [end] - 1, [end] - begin, StringComparison.Ordinal)
            Return If(index < 0, Nothing, New SearchResult(index, index + value.Length))
        End Function

        Public Function FindPrev(regex As Regex, begin As Integer, [end] As Integer) As SearchResult
            Dim found As SearchResult = Nothing
            Dim m As Match = regex.Match(_text, begin, [end] - begin)
            While m.Success
                found = New SearchResult(m.Index, m.Index + m.Length)
                m = m.NextMatch()
            End While
            Return found
        End Function

        ''' <summary>Called with the view's text whenever it changes; keeps the undo history.</summary>
        Friend Sub Record(newText As String)
            If newText = _text Then Return
            Dim prefix As Integer = 0
            Dim maxSame As Integer = Math.Min(_text.Length, newText.Length)
            While prefix < maxSame AndAlso _text(prefix) = newText(prefix)
                prefix += 1
            End While
            Dim suffix As Integer = 0
            While suffix < maxSame - prefix AndAlso _text(_text.Length - 1 - suffix) = newText(newText.Length - 1 - suffix)
                suffix += 1
            End While
            If Not _replaying Then
                _undo.Push(New Edit With {.Position = prefix,
                    .OldText = _text.Substring(prefix, _text.Length - prefix - suffix),
                    .NewText = newText.Substring(prefix, newText.Length - prefix - suffix)})
                _redo.Clear()
            End If
            _text = newText
        End Sub

        Private Sub Replay(position As Integer, removed As String, inserted As String)
            _replaying = True
            Try
                SetContent(_text.Substring(0, position) & inserted & _text.Substring(position + removed.Length))
            Finally
                _replaying = False
            End Try
            SetSelection(position + inserted.Length, position + inserted.Length)
        End Sub

        Private Sub SetContent(newText As String)
            If View Is Nothing Then Record(newText) Else View.Text = newText
        End Sub

        ''' <summary>Takes up a selection that the user made in the view.</summary>
        Private Sub SyncSelection()
            If View Is Nothing Then Return
            ' Mono's TextBox miscounts SelectionLength over line ends; SelectedText is right.
            Dim begin As Integer = View.SelectionStart
            Dim [end] As Integer = begin + View.SelectedText.Length
            If begin <> Math.Min(_anchor, _caret) OrElse [end] <> Math.Max(_anchor, _caret) Then
                _anchor = begin
                _caret = [end]
            End If
        End Sub

        Private Class Edit
            Public Position As Integer
            Public OldText As String
            Public NewText As String
        End Class
    End Class

    Public Class SearchResult
        Friend Sub New(begin As Integer, [end] As Integer)
            Me.Begin = begin
            Me.End = [end]
        End Sub

        Public ReadOnly Property Begin As Integer
        Public ReadOnly Property [End] As Integer
    End Class

    Public Class WordProc
        ''' <summary>
        ''' This stub only holds EnableWordWrap's value and nothing here reads it; in Azuki it
        ''' decides whether wrapped lines break between words rather than inside one.
        ''' </summary>
        Public Property EnableWordWrap As Boolean = True
    End Class

End Namespace
