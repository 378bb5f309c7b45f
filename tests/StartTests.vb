''' <summary>
''' The start: the program's own Main, given a file on the command line, opens it in MainForm.
''' </summary>
Public Class StartTests

    ''' <summary>
    ''' Runs this test assembly again under mono with quoted arguments. Runner.Main sees that the
    ''' first one is an existing file, starts the program and prints a summary line and then the
    ''' editor text.
    ''' </summary>
    Private Shared Function StartProgram(ParamArray args() As String) As String()
        Dim runner As String = GetType(StartTests).Assembly.Location
        Dim info As New ProcessStartInfo("mono", String.Join(" ", {runner}.Concat(args).Select(Function(a) """" & a & """"))) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .StandardOutputEncoding = Text.Encoding.UTF8}
        Using child As Process = Process.Start(info)
            Dim output As String = child.StandardOutput.ReadToEnd()
            ' Waits at most 60 seconds, so a program that never closes fails the test instead of
            ' hanging it.
            Assert.True(child.WaitForExit(60000))
            ' Splitting only at the first LF keeps any line ends inside the editor text intact.
            Return output.Split(New String() {vbLf}, 2, StringSplitOptions.None)
        End Using
    End Function

    <Fact>
    Public Sub StartOpensTheLaoFileGivenToIt()
        Dim text As String = "ສະບາຍດີ ປະເທດລາວ" & vbCrLf & "ຂອບໃຈ" & vbCrLf
        Dim path As String = TempFile("start.txt", text)
        Dim shown As String() = StartProgram(path)
        ' The fields are the file type, the extension label, the font, whether Translate is
        ' enabled, and _strFileName.
        Assert.Equal(" Suorce Lao File|(*.txt )|QUABETO-Prop|True|" & path, shown(0))
        Assert.Equal(text, shown(1))
    End Sub

    <Fact>
    Public Sub StartWithTheBrailleFlagOpensTheFileAsBrailleUnderANewName()
        Dim text As String = "|SA|V*Y|D2|" & vbCrLf
        Dim taken As String = TempFile("taken.xbrl", "")
        ' With a font name and an existing path after the file, the program opens the text as
        ' braille. Because taken.xbrl already exists, the expected name is taken(1).xbrl.
        Dim shown As String() = StartProgram(TempFile("start-braille.tmp", text), "QUABETO-Braille", taken)
        Assert.Equal(" Translated Braille File|(*.xbrl )|QUABETO-Braille|False|" & taken.Replace("taken.xbrl", "taken(1).xbrl"), shown(0))
        Assert.Equal(text, shown(1))
    End Sub
End Class
