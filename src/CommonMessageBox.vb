''' <summary>
''' The program's message boxes, captioned with the application title.
''' </summary>
Public NotInheritable Class CommonMessageBox

    ''' <summary>
    ''' The private constructor stops the class from being created, so callers use only the shared
    ''' methods.
    ''' </summary>
    Private Sub New()
    End Sub

    Public Shared Sub ShowError(ByVal strMessage As String)
        ' The caption is the assembly title from My.Application.Info, and each of the three Show
        ' methods offers only an OK button and returns nothing.
        MessageBox.Show(strMessage, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    Public Shared Sub ShowWarning(ByVal strMessage As String)
        MessageBox.Show(strMessage, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End Sub

    Public Shared Sub ShowInformation(ByVal strMessage As String)
        MessageBox.Show(strMessage, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>Returns DialogResult.OK or DialogResult.Cancel.</summary>
    Public Shared Function ShowConfirm(ByVal strMessage As String) As DialogResult
        ' Closing the box with Escape or its close button also gives Cancel.
        Return MessageBox.Show(strMessage, My.Application.Info.Title, MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
    End Function
End Class
