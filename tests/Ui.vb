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
    ''' Runs the step and hands each modal dialog it opens to the next answer; a dialog left over is
    ''' closed. Returns each dialog's message (a message box's text, else the dialog's title).
    ''' </summary>
    Function Answering(ByVal [step] As Action, ParamArray answers() As Action(Of Form)) As List(Of String)
        Dim messages As New List(Of String)
        Dim pending As New Queue(Of Action(Of Form))(answers)
        Dim seen As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                Dim dialog As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal AndAlso f.Visible AndAlso Not seen.Contains(f))
                If dialog Is Nothing Then Return
                seen.Add(dialog)
                Dim text As FieldInfo = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                messages.Add(If(text Is Nothing, dialog.Text, CStr(text.GetValue(dialog))))
                Try
                    If pending.Count > 0 Then pending.Dequeue()(dialog) Else dialog.Close()
                Catch ex As Exception
                    messages.Add("answer failed: " & ex.Message)
                    dialog.Close()
                End Try
            End Sub
        timer.Start()
        Try
            [step]()
            Application.DoEvents()
        Finally
            timer.Dispose()
        End Try
        Return messages
    End Function

    ''' <summary>Clicks the dialog's button with this text.</summary>
    Function Press(ByVal buttonText As String) As Action(Of Form)
        Return Sub(dialog) AllControls(dialog).OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = buttonText).PerformClick()
    End Function

    ''' <summary>Types the path into a file dialog's "File name:" box and clicks Open or Save.</summary>
    Function ChooseFile(ByVal path As String) As Action(Of Form)
        Return Sub(dialog)
                   Dim label As Label = AllControls(dialog).OfType(Of Label)().First(Function(l) l.Text = "File name:")
                   AllControls(dialog).OfType(Of ComboBox)().OrderBy(Function(c) Math.Abs(c.Top - label.Top)).First().Text = path
                   Press(If(dialog.Text = "Open", "Open", "Save"))(dialog)
               End Sub
    End Function

    Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    Function TempFile(ByVal name As String, ByVal content As String) As String
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "tneditor-tests")
        IO.Directory.CreateDirectory(folder)
        Dim path As String = IO.Path.Combine(folder, name)
        IO.File.WriteAllText(path, content, New Text.UTF8Encoding(False))
        Return path
    End Function
End Module
