Imports System.Reflection

''' <summary>
''' Drives the program as a user would: a MainForm as the program makes it, its private steps,
''' and answers to the modal dialogs that a step opens.
''' </summary>
Module Ui

    ReadOnly Property Settings As Global.TN_Editor.My.MySettings
        Get
            Return Global.TN_Editor.My.MySettings.Default
        End Get
    End Property

    Function OpenMainForm() As MainForm
        Dim form As New MainForm
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    Function CallPrivate(ByVal target As Object, ByVal name As String, ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, args)
    End Function

    Function GetPrivate(ByVal target As Object, ByVal name As String) As Object
        Return target.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(target)
    End Function

    ''' <summary>
    ''' Runs the step and hands each modal dialog it opens to the next answer, and returns each dialog's
    ''' message (a message box's text, else the dialog's title). An answer runs from the dialog's own
    ''' message loop, so that a dialog that the answer opens is handled too. A dialog that no answer is
    ''' left for is closed and fails the step with its message.
    ''' </summary>
    Function Answering(ByVal [step] As Action, ParamArray answers() As Action(Of Form)) As List(Of String)
        Dim messages As New List(Of String)
        Dim unexpected As New List(Of String)
        Dim pending As New Queue(Of Action(Of Form))(answers)
        Dim seen As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim answered As New Dictionary(Of Form, Date)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                Dim stuck As Form = answered.Keys.FirstOrDefault(Function(f) f.Visible AndAlso answered(f) < Date.Now.AddSeconds(-1))
                If stuck IsNot Nothing Then
                    answered.Remove(stuck)
                    unexpected.Add(stuck.Text & " stayed open after its answer")
                    stuck.Close()
                End If
                Dim dialog As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal AndAlso f.Visible AndAlso Not seen.Contains(f))
                If dialog Is Nothing Then Return
                seen.Add(dialog)
                Dim text As FieldInfo = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                messages.Add(If(text Is Nothing, dialog.Text, CStr(text.GetValue(dialog))))
                If pending.Count = 0 Then
                    unexpected.Add(messages.Last())
                    dialog.Close()
                    Return
                End If
                Dim answer As Action(Of Form) = pending.Dequeue()
                dialog.BeginInvoke(New MethodInvoker(
                    Sub()
                        Try
                            answer(dialog)
                        Catch ex As Exception
                            unexpected.Add("answer failed: " & ex.Message)
                        End Try
                        answered(dialog) = Date.Now
                    End Sub))
            End Sub
        timer.Start()
        Try
            [step]()
            Application.DoEvents()
        Finally
            timer.Dispose()
        End Try
        If unexpected.Count > 0 Then Assert.Fail("Dialog not answered as the test expects: " & String.Join(" / ", unexpected))
        Return messages
    End Function

    ''' <summary>Clicks the dialog's button with this text.</summary>
    Function Press(ByVal buttonText As String) As Action(Of Form)
        Return Sub(dialog) AllControls(dialog).OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = buttonText).PerformClick()
    End Function

    ''' <summary>
    ''' Goes to the Personal place (the folder that the dialog remembers may be gone), types the path
    ''' into a file dialog's "File name:" box and clicks Open or Save.
    ''' </summary>
    Function ChooseFile(ByVal path As String) As Action(Of Form)
        Return Sub(dialog)
                   Dim personal As Control = AllControls(dialog).First(Function(c) c.GetType().Name = "PopupButton" AndAlso c.Text = "Personal")
                   GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(personal, {EventArgs.Empty})
                   Dim label As Label = AllControls(dialog).OfType(Of Label)().First(Function(l) l.Text = "File name:")
                   AllControls(dialog).OfType(Of ComboBox)().OrderBy(Function(c) Math.Abs(c.Top - label.Top)).First().Text = path
                   Press(If(dialog.Text = "Open", "Open", "Save"))(dialog)
               End Sub
    End Function

    Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    ''' <summary>
    ''' Clicks into the control and goes to the end of its text, then sends X key events (xdotool's words, such as
    ''' "keydown f keyup f ctrl+1"), as a user's keyboard would.
    ''' </summary>
    Sub PressKeys(ByVal target As Control, ByVal keys As String)
        Dim preprocessor As New KeyPreprocessor
        Application.AddMessageFilter(preprocessor)
        Dim corner As Point = target.PointToScreen(New Point(target.Width \ 2, 10))
        Using xdotool As Process = Process.Start("xdotool", String.Format("mousemove {0} {1} click 1 sleep 0.2 key ctrl+End {2}", corner.X, corner.Y, keys))
            While Not xdotool.HasExited
                Application.DoEvents()
            End While
        End Using
        Dim settled As Date = Date.Now.AddMilliseconds(300)
        While Date.Now < settled
            Application.DoEvents()
        End While
        Application.RemoveMessageFilter(preprocessor)
    End Sub

    ''' <summary>
    ''' DoEvents skips the key preprocessing (ProcessCmdKey) that Application.Run's loop does
    ''' before a key message is dispatched; this does it, as the program's own loop would.
    ''' </summary>
    Private Class KeyPreprocessor
        Implements IMessageFilter

        Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
            Const WM_KEYFIRST As Integer = &H100, WM_KEYLAST As Integer = &H109
            Dim target As Control = Control.FromHandle(m.HWnd)
            Return m.Msg >= WM_KEYFIRST AndAlso m.Msg <= WM_KEYLAST AndAlso target IsNot Nothing AndAlso
                   target.PreProcessControlMessage(m) = PreProcessControlState.MessageProcessed
        End Function
    End Class

    Function TempFile(ByVal name As String, ByVal content As String) As String
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "tneditor-tests")
        IO.Directory.CreateDirectory(folder)
        Dim path As String = IO.Path.Combine(folder, name)
        IO.File.WriteAllText(path, content, New Text.UTF8Encoding(False))
        Return path
    End Function
End Module
