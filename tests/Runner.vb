Imports System.Reflection

''' <summary>
''' Runs every Fact in this assembly on the one UI thread, with the settings reset before each,
''' and ends with "N passed, N failed". Arguments that are not a file pick tests by name.
''' Given a file, it starts the program instead, as "TNEditor.exe file" would, and prints what
''' the main window shows (StartTests reads that).
''' </summary>
Module Runner

    <STAThread>
    Function Main(ByVal args As String()) As Integer
        If args.Length > 0 AndAlso IO.File.Exists(args(0)) Then Return ReportStart(args)
        Dim passed As Integer = 0
        Dim failed As Integer = 0
        ' A step that ends the program would otherwise end the run with exit code 0.
        Dim running As String = Nothing
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() If running IsNot Nothing Then Environment.FailFast("The program ended in " & running)
        For Each type As Type In GetType(Runner).Assembly.GetTypes()
            For Each method As MethodInfo In type.GetMethods()
                If method.GetCustomAttributes(GetType(FactAttribute), False).Length = 0 OrElse _
                   (args.Length > 0 AndAlso Not args.Any(Function(name) method.Name.Contains(name))) Then Continue For
                Settings.Reset()
                running = method.Name
                Try
                    method.Invoke(Activator.CreateInstance(type), Nothing)
                    passed += 1
                Catch ex As TargetInvocationException
                    failed += 1
                    Console.WriteLine("FAIL {0}.{1}: {2}", type.Name, method.Name, ex.InnerException)
                End Try
                running = Nothing
                For Each form As Form In Application.OpenForms.Cast(Of Form).ToList()
                    form.Dispose()
                Next
            Next
        Next
        Console.WriteLine("{0} passed, {1} failed", passed, failed)
        Return If(failed = 0, 0, 1)
    End Function

    Private Function ReportStart(ByVal args As String()) As Integer
        Console.OutputEncoding = New Text.UTF8Encoding(False)
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick,
            Sub()
                Dim form As MainForm = Application.OpenForms.OfType(Of MainForm).FirstOrDefault()
                If form Is Nothing OrElse Not form.Visible Then Return
                timer.Stop()
                Console.WriteLine("{0}|{1}|{2}|{3}|{4}", form.ComboFileType.Text, form.lblExt2.Text, form.Azuki.Font.Name,
                                  form.btnExecuteReplace.Enabled, GetPrivate(form, "_strFileName"))
                Console.Write(form.Azuki.Text)
                form.Close()
            End Sub
        timer.Start()
        Global.TN_Editor.My.MyApplication.Main(args)
        Return 0
    End Function
End Module
