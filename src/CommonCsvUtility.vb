''' <summary>
''' Formats one field as CSV text by wrapping it in double quotes and doubling each embedded quote,
''' either always or only when it holds a quote, comma, CR or LF, or starts or ends with a space or
''' tab.
''' </summary>
Public NotInheritable Class CommonCsvUtility
    ''' <summary>
    ''' The private constructor prevents instances, so callers use only the shared functions.
    ''' </summary>
    Private Sub New()
        MyBase.New
    End Sub
    Public Shared Function ConvertFieldWithCsvDoubleQuoteIfNeed(ByVal Field As String) As String
        ' Field must not be Nothing, since the IndexOf call would throw.
        If Field.IndexOf(""""c) > (-1) OrElse Field.IndexOf(","c) > (-1) OrElse Field.IndexOf(ChrW(13)) > (-1) OrElse Field.IndexOf(ChrW(10)) > (-1) OrElse Field.StartsWith(" ") OrElse Field.StartsWith(vbTab) OrElse Field.EndsWith(" ") OrElse Field.EndsWith(vbTab) Then
            If (Field.IndexOf(""""c) > (-1)) Then
                ' Doubling comes before wrapping, so a"b becomes "a""b".
                Field = Field.Replace("""", """""")
            End If
            Field = """" & Field & """"
        End If
        Return Field
    End Function
    Public Shared Function ConvertFieldWithCsvDoubleQuote(ByVal Field As String) As String
        If (Field.IndexOf(""""c) > (-1)) Then
            Field = Field.Replace("""", """""")
        End If
        Field = """" & Field & """"
        Return Field
    End Function
End Class
