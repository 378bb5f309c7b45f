Imports System.Text

''' <summary>
''' The Lao-to-braille core: syllable marks, translation and word wrap, on Lao lines.
''' </summary>
Public Class TranslationTests

    <Fact>
    Public Sub SyllableMarksSplitEachLineAndReportWhatCannotBeSplit()
        Dim errors As New Dictionary(Of Integer, String)
        Dim marked As String = CommonLao2TenjiUtility.InsertSyllableMark(New StringBuilder("ສະບາຍດີ" & vbCrLf & "ກາ ຂອບໃຈ"), "\|", errors).ToString()
        Assert.Equal("|ສະ|ບາຍ|ດີ|" & vbCrLf & "|ກາ| |ຂອບ|ໃຈ|", marked)
        Assert.Empty(errors)

        ' Three consonants with no vowel make no syllable: reported with where it starts.
        CommonLao2TenjiUtility.InsertSyllableMark(New StringBuilder("ກຂຄ"), "\|", errors)
        Assert.Equal("ກຂຄ", errors(0))
    End Sub

    <Fact>
    Public Sub TranslationMapsEachLetterToItsBrailleCell()
        ' From the tables: ສ→S ະ→A ບ→V າ→* ຍ→Y ດ→D ີ→2; a number takes # and the letters A-J.
        Dim braille As String = CommonLao2TenjiUtility.ConvertSyllabledLao2Tenji(New StringBuilder("|ສະ|ບາຍ|ດີ| |123|"), "\|").ToString()
        Assert.Equal("|SA|V*Y|D2| |#ABC|", braille)
    End Sub

    <Fact>
    Public Sub WordWrapBreaksBetweenSyllablesWithinTheWidth()
        Dim wrapped As String = CommonLao2TenjiUtility.ConvertSyllabledLao2Cr(New StringBuilder("|SA|V*Y|D2|KOV|:1J|" & vbCrLf), 7, "\|").ToString()
        Assert.Equal("|SA|V*Y|D2|" & vbCrLf & "|KOV|:1J|", wrapped)
        ' A mark that must not end a line ("8") stays where the text itself ends the line.
        wrapped = CommonLao2TenjiUtility.ConvertSyllabledLao2Cr(New StringBuilder("|SA|8|" & vbCrLf & "|KOV|"), 7, "\|").ToString()
        Assert.Equal("|SA|8|" & vbCrLf & "|KOV|", wrapped)
    End Sub
End Class
