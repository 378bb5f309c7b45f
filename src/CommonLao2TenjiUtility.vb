' Converts Lao text, mixed with ASCII numbers, Latin words, punctuation and brace-delimited notes,
' into separator-delimited syllables, into fixed-width lines, and into an ASCII character stream.
' InsertSyllableMark walks each line and cuts Lao runs with getStringSyllableLao, which uses
' isMatsuSiin, getChar and the character sets from getLaoCharsList; it also records the positions
' of syllables it cannot parse. ConvertSyllabledLao2Cr packs separated syllables greedily into
' lines of at most intCrCount characters and moves marked syllables across each wrap.
' ConvertSyllabledLao2Tenji rewrites separated text through ordered regex and string replacements
' into characters in U+0120–U+017E, then shifts that band down by 0x100. Each public method strips
' backslashes from the separator before using it as a literal, and two of them first normalize
' line breaks and pass the text through modifyLaoString. The class keeps no state between calls.
Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>
''' All members are Shared and the constructor is private, so code outside the class cannot create
''' an instance and every call goes through the class name.
''' </summary>
Public NotInheritable Class CommonLao2TenjiUtility

    ' ****
    ' *** PRIVATE CONSTRUCTOR
    ' ****
    Private Sub New()
    End Sub


    ' ****
    ' *** PUBLIC METHODS
    ' ****


    ''' <summary>
    ''' Insert syllable mark.
    ''' </summary>
    ''' <param name="sbTarget">Target StringBuilder.</param>
    ''' <param name="strSeparator">Separator syllable mark.</param>
    ''' <param name="dicErrors">Dictionary(Of Error Index, Error Syllable).</param>
    ''' <returns>Syllabled StringBuilder.</returns>
    Public Shared Function InsertSyllableMark(ByVal sbTarget As StringBuilder, ByVal strSeparator As String, ByRef dicErrors As Dictionary(Of Integer, String)) As StringBuilder

        ' ****
        ' *** PARAMETER CHECK
        ' ****

        ' StringBuilder
        ' ** not check


        ' Separator syllable mark
        ' ** not check


        ' Dictionary
        ' ** not check


        ' ****
        ' *** TARGET LIST CREATE
        ' ****

        ' Lao characters
        Dim lstLaoChars As List(Of Char) = getLaoCharsList(LaoCharsListName.lstAllCharsLao)


        ' Remove of marks
        strSeparator = strSeparator.Replace("\", "")


        ' ****
        ' *** GET SYLLABLED STRING
        ' ****

        ' String copy
        Dim strSyllabledWork As String = sbTarget.ToString
        ' Line breaks are folded to LF and then expanded to CRLF, so CRLF, a lone CR and a lone LF
        ' each end up as exactly one CRLF. Replacing CR before CRLF would instead turn every CRLF
        ' into two breaks and add empty lines.
        strSyllabledWork = strSyllabledWork.Replace(vbCrLf, vbLf)
        strSyllabledWork = strSyllabledWork.Replace(vbCr, vbLf)
        strSyllabledWork = strSyllabledWork.Replace(vbLf, vbCrLf)
        ' modifyLaoString reorders marks and can shorten the text, since it drops zero-width
        ' spaces and merges ໍ plus າ into ຳ. Every position computed below therefore refers to
        ' this normalized working string, not to sbTarget as passed.
        strSyllabledWork = modifyLaoString(strSyllabledWork)

        ' Insert syllable mark
        Dim rgxRepeat As New Regex("ຼ", RegexOptions.Compiled)
        ' Running count of ຼ characters found in syllables already processed, on this line and all
        ' earlier ones. It is added to every error position and is never reset between lines.
        Dim intIndexOffset As Integer = 0

        ' Splitting on CRLF gives one element per line. Text with no breaks gives one element, and
        ' empty text gives one empty element; that empty line produces a lone CRLF, which the
        ' final Remove deletes, so the result is empty.
        Dim strLines() As String = Split(strSyllabledWork, vbCrLf)
        Dim sbSyllabledResults As New StringBuilder
        ' Reused for every line; its Length is set back to zero before each line is built, so no
        ' text carries over from the previous line.
        Dim sbSyllabledLine As New StringBuilder
        ' Offset of the current line's first character in the normalized text, counting two
        ' characters for each CRLF. Error keys are built from it, so it must advance by exactly
        ' the text each line consumed.
        Dim intLineTargetIndex As Integer = 0
        For Each strLineTarget As String In strLines

            ' ****
            ' *** No syllable line
            ' ****

            If strLineTarget.Length = 0 Then
                ' An empty line still occupies its CRLF in the normalized text, so the offset
                ' moves by two. The line is copied with no separator, which keeps it empty in the
                ' result.
                intLineTargetIndex += 2
                sbSyllabledResults.Append(strLineTarget)
                sbSyllabledResults.Append(vbCrLf)
                Continue For
            End If

            ' ****
            ' *** Syllable line
            ' ****

            ' Reset sbSyllabledLine
            sbSyllabledLine.Length = 0

            ' Insert heding syllable mark
            sbSyllabledLine.Append(strSeparator)

            ' Insert syllable mark syllabe by syllabe
            For intIndexChar As Integer = 0 To strLineTarget.Length - 1


                ' Each case consumes a run that starts at intIndexChar. It then sets the loop
                ' variable to the run's last index, and the For loop's own step resumes just after
                ' the run. Without that assignment, characters of the run would be scanned again
                ' as new starts.
                Select Case strLineTarget(intIndexChar)
                    Case "{"c
                        ' **** 
                        ' *** noprint area
                        ' ****

                        Dim sbSyllabe As New StringBuilder

                        ' Create nonprint area syllables part
                        For intIndexNoPrint As Integer = intIndexChar To strLineTarget.Length - 1
                            ' The block is copied character by character, braces included, so
                            ' nothing inside it is split into syllables or passed to the Lao
                            ' syllable routine.
                            sbSyllabe.Append(strLineTarget(intIndexNoPrint))

                            ' A closing brace ends the block and is kept as its last character.
                            If strLineTarget(intIndexNoPrint) = "}" Then
                                intIndexChar = intIndexNoPrint
                                Exit For
                            End If

                            ' Reaching the last character also ends the block, so an unterminated
                            ' '{' takes the rest of the line as one syllable.
                            If intIndexNoPrint = strLineTarget.Length - 1 Then
                                intIndexChar = intIndexNoPrint
                                Exit For
                            End If
                        Next

                        ' Set syllable to result string
                        sbSyllabledLine.Append(strSeparator)
                        ' The block is wrapped in separators even when a separator was just
                        ' written. Doubled separators are collapsed once the whole line is built.
                        sbSyllabledLine.Append(sbSyllabe)
                        sbSyllabledLine.Append(strSeparator)

                        ' ຼ characters inside a brace block still count toward the offset applied
                        ' to later error positions, just as those in Lao syllables do.
                        intIndexOffset += getCountSubtractedIndex(sbSyllabe.ToString, rgxRepeat)


                    ' The inner loop exits on its first pass, so each parenthesis always becomes a
                    ' one-character syllable of its own, and '((' gives two syllables.
                    Case "("c, ")"c
                        ' **** 
                        ' *** Parenthesis
                        ' ****

                        Dim sbSyllabe As New StringBuilder

                        ' Create parenthesis syllable part
                        For intIndexNoPrint As Integer = intIndexChar To strLineTarget.Length - 1
                            sbSyllabe.Append(strLineTarget(intIndexNoPrint))

                            ' Set syllable to result string
                            sbSyllabledLine.Append(strSeparator)
                            sbSyllabledLine.Append(sbSyllabe)
                            sbSyllabledLine.Append(strSeparator)

                            intIndexChar = intIndexNoPrint
                            Exit For
                        Next


                    ' A run of one repeated character from space, period, comma and backslash
                    ' becomes one syllable. For example, '...' gives one syllable and '.,' gives
                    ' two, because a different character ends the run.
                    Case " "c, "."c, ","c, "\"c
                        ' **** 
                        ' *** Repeated mark area
                        ' ****

                        Dim strTargetChar As String = strLineTarget(intIndexChar)
                        ' Collects the run. strTargetChar holds the run's first character and is
                        ' the only character the run may continue with.
                        Dim sbAlphabetial As New StringBuilder

                        ' Create repeated mark syllables part
                        For intIndexWork As Integer = intIndexChar To strLineTarget.Length - 1

                            sbAlphabetial.Append(strLineTarget(intIndexWork))

                            ' The run continues only while the next character equals the first
                            ' one. Past the line end getChar returns ChrW(0), which never matches,
                            ' so the run also ends at the end of the line.
                            If strTargetChar.Contains(getChar(strLineTarget, intIndexWork + 1)) = False Then

                                ' Set syllable to result string
                                sbSyllabledLine.Append(strSeparator)
                                sbSyllabledLine.Append(sbAlphabetial)
                                sbSyllabledLine.Append(strSeparator)

                                intIndexChar = intIndexWork
                                Exit For

                            End If
                        Next


                    ' A digit starts a numeric syllable that also takes following commas, periods,
                    ' plus, minus and equals signs. '3.14+2=5' therefore stays one syllable, while
                    ' a letter, space or Lao character after it ends the run.
                    Case "0"c To "9"c
                        ' **** 
                        ' *** Numeric uni-byte area
                        ' ****

                        Dim sbNumericUniByte As New StringBuilder

                        ' Create numeric area syllables part
                        For intIndexWork As Integer = intIndexChar To strLineTarget.Length - 1
                            sbNumericUniByte.Append(strLineTarget(intIndexWork))

                            ' The test looks at the next character, so the run ends on its last
                            ' accepted character and intIndexChar lands there. ChrW(0) from
                            ' getChar closes a run at the line end.
                            If "0123456789,.+-=".Contains(getChar(strLineTarget, intIndexWork + 1)) = False Then

                                ' Set syllable to result string
                                sbSyllabledLine.Append(strSeparator)
                                sbSyllabledLine.Append(sbNumericUniByte)
                                sbSyllabledLine.Append(strSeparator)
                                intIndexChar = intIndexWork
                                Exit For

                            End If
                        Next


                    ' A Latin letter starts a syllable that takes every following printable ASCII
                    ' character, codes 32 to 126, except the vertical bar. Spaces, digits and
                    ' punctuation join it, so 'Lao 2 ' directly before a Lao letter becomes one
                    ' syllable.
                    Case "a"c To "z"c, "A"c To "Z"c
                        ' **** 
                        ' *** Alphabet uni-byte area
                        ' ****

                        Dim sbAlphabetUniByte As New StringBuilder

                        ' Create alphabet area syllables part
                        For intIndexWork As Integer = intIndexChar To strLineTarget.Length - 1
                            sbAlphabetUniByte.Append(strLineTarget(intIndexWork))

                            ' AscW of ChrW(0), returned past the line end, is 0. That lies outside
                            ' 32–126, so the run ends at the end of the line.
                            Dim intNextChar As Integer = AscW(getChar(strLineTarget, intIndexWork + 1))
                            ' Code 124 is the vertical bar. It ends the run just as a non-ASCII
                            ' character does, and it is left to the next iteration.
                            If Not (intNextChar >= 32 And intNextChar <= 126 And Not (intNextChar = 124)) Then

                                ' Set syllable to result string
                                sbSyllabledLine.Append(strSeparator)
                                sbSyllabledLine.Append(sbAlphabetUniByte)
                                sbSyllabledLine.Append(strSeparator)
                                intIndexChar = intIndexWork
                                Exit For

                            End If
                        Next


                    ' Lao characters start a syllable cut by getStringSyllableLao. Any other
                    ' character, such as a non-Latin letter or a symbol not listed above, is
                    ' copied with no separator around it and so joins the neighbouring syllable
                    ' text.
                    Case Else

                        ' lstLaoChars is built once before the loop. Membership here decides
                        ' whether the syllable routine runs at all, and that routine also stops at
                        ' the first character outside this same set.
                        If lstLaoChars.Contains(strLineTarget(intIndexChar)) Then
                            ' **** 
                            ' *** Lao characters area
                            ' ****

                            Dim intErrorIndex As Integer = -1
                            ' Working copy of the position. The syllable routine moves it by
                            ' reference to the syllable's last character, and only then is it
                            ' copied back into the loop variable.
                            Dim intIndexWork As Integer = intIndexChar
                            ' intErrorIndex starts at -1. The routine sets it to the syllable's
                            ' start index when the syllable cannot be parsed, and otherwise to a
                            ' negative code naming the branch it took.
                            Dim strSyllable As String = getStringSyllableLao(strLineTarget, intIndexWork, intErrorIndex)

                            ' Register error syllable
                            If intErrorIndex > -1 Then
                                ' Only a non-negative value marks an error. The key is the line
                                ' offset plus the error index within the line plus the ຼ count of
                                ' earlier syllables. For example, an error at index 4 on a line
                                ' starting at offset 10, with two earlier ຼ, gets key 16.
                                Dim intRepeatCount As Integer = getCountSubtractedIndex(strSyllable, rgxRepeat)
                                If intRepeatCount > 0 Then
                                    ' The error syllable is padded with one 'w' for each ຼ it
                                    ' contains, so its stored length grows by the same amount that
                                    ' intIndexOffset grows for it below.
                                    Dim strPadding As String = New String("w"c, intRepeatCount)
                                    ' Dictionary.Add throws ArgumentException when dicErrors
                                    ' already holds the key, including keys the caller placed in
                                    ' it before this call.
                                    dicErrors.Add(intLineTargetIndex + intErrorIndex + intIndexOffset, strSyllable + strPadding)
                                Else
                                    dicErrors.Add(intLineTargetIndex + intErrorIndex + intIndexOffset, strSyllable)
                                End If
                            End If

                            ' Set syllable to result string
                            sbSyllabledLine.Append(strSeparator)
                            sbSyllabledLine.Append(strSyllable)
                            sbSyllabledLine.Append(strSeparator)
                            ' The outer loop resumes after the syllable's last character, whether
                            ' or not the syllable was an error.
                            intIndexChar = intIndexWork

                            ' This syllable's ຼ count is added only after its own error key was
                            ' built, so it shifts later positions and not its own.
                            intIndexOffset += getCountSubtractedIndex(strSyllable, rgxRepeat)
                        Else
                            ' Other characters
                            sbSyllabledLine.Append(strLineTarget(intIndexChar))
                        End If

                End Select
            Next

            ' Insert ending syllable mark
            sbSyllabledLine.Append(strSeparator)

            ' Remove double syllable marks
            While sbSyllabledLine.ToString.Contains(strSeparator + strSeparator)
                ' Replace runs until no doubled separator remains. One pass turns a run of three
                ' separators into two, so a single call would not be enough.
                sbSyllabledLine.Replace(strSeparator + strSeparator, strSeparator)
            End While

            ' The finished line goes into the result followed by CRLF, so the output has the same
            ' number of lines as the normalized input.
            sbSyllabledResults.Append(sbSyllabledLine.ToString)
            sbSyllabledResults.Append(vbCrLf)
            ' Advance the offset past this line and the CRLF that followed it.
            intLineTargetIndex += strLineTarget.Length + 2

        Next

        ' Remove of last CrLf
        sbSyllabledResults.Remove(sbSyllabledResults.Length - 2, 2)

        ' A new StringBuilder is returned; sbTarget is only read and keeps its content.
        Return sbSyllabledResults

    End Function

    ''' <summary>
    ''' Splits separator-delimited text into output lines that each hold at most intCrCount
    ''' non-separator characters, packing syllables greedily. A syllable that would overflow starts
    ''' a new line, and a syllable longer than intCrCount sits on a line of its own. At each wrap
    ''' inside an input line, syllables listed in lstStarts and lstEnds can pull the previous line's
    ''' last syllable down. Empty lines are dropped. With intCrCount 4 and '|ab|cd|ef|', the result
    ''' is '|ab|cd|' CRLF '|ef|'.
    ''' </summary>
    Public Shared Function ConvertSyllabledLao2Cr(ByVal sbTarget As StringBuilder, ByVal intCrCount As Integer, ByVal strSeparator As String) As StringBuilder

        ' ****
        ' *** PARAMETER CHECK
        ' ****

        ' StringBuilder
        ' ** not check


        ' Separator syllable mark
        ' ** not check


        ' ****
        ' *** TARGET LIST CREATE
        ' ****

        ' Count of merged lines
        Dim FourRowDefult As Integer = 0

        ' Marks that must not start a line
        Dim lstEnds As New List(Of String)
        ' When a wrap would leave one of these syllables at the start of the new line, the
        ' previous line's last syllable moves down with it. Entries are compared with whole
        ' syllables; one is the control character U+0012.
        lstEnds.Add("_1")
        lstEnds.Add("_2")
        lstEnds.Add("_3")
        lstEnds.Add("_4")
        lstEnds.Add("_6")
        lstEnds.Add("_8")
        lstEnds.Add("0")
        lstEnds.Add(ChrW(&H12))
        lstEnds.Add("'")
        lstEnds.Add("1")

        ' Marks that must not end a line
        Dim lstStarts As New List(Of String)
        ' When the line just closed ends with one of these syllables, one of which is the control
        ' character U+0011, that syllable is moved to the start of the next line.
        lstStarts.Add("8")
        lstStarts.Add(ChrW(&H11))

        ' Removed marks
        Dim strBlankKeep As String = strSeparator.Replace("\", "")
        strSeparator = strSeparator.Replace("\", "")


        ' ****
        ' *** Get CrLf separated lines
        ' ****

        ' Separate by Crlf
        Dim lstLines As New List(Of String)
        ' Collects output lines in order across all input lines. FourRowDefult compares its Count
        ' with the last known count to detect that a wrap just happened.
        Dim lstCrLfMerged As New List(Of String)
        ' Each input line is wrapped on its own. Syllables from two input lines never share an
        ' output line, and the break between them is kept.
        Dim arrLines() As String = Split(sbTarget.ToString, vbCrLf)

        ' Add to List
        lstLines.Clear()
        lstLines.AddRange(arrLines)

        ' Combine CrLF separated line
        For Each taregtItem In lstLines
            ' Set Lines
            Dim arrCrLfMerged() As String = Split(taregtItem, strSeparator)


            ' CROP BLANK
            '   condition
            '     All syllables
            '   cause
            '     Nothing

            ' Remove Blank
            Dim lstCrLfMergedTrim As New List(Of String)
            ' Splitting '|a||b|' yields empty pieces at both ends and between doubled separators.
            ' They are dropped so only real syllables, including a lone space, are packed.
            For Each item In arrCrLfMerged
                If String.IsNullOrEmpty(item) = False Then
                    lstCrLfMergedTrim.Add(item)
                End If
            Next
            arrCrLfMerged = lstCrLfMergedTrim.ToArray


            ' CROP SYLLABLE ONE BY ONE
            '   condition
            '     Except one syllable
            '   cause
            '     Nothing

            ' Build The new Line
            Dim strCRaddedLine As String = ""
            For Each item In arrCrLfMerged

                ' Lengths are measured with the separators removed. strCRaddedLine holds text like
                ' '|a||b|', so only the syllable characters count toward intCrCount.
                If (strCRaddedLine.Replace(strBlankKeep, "").Length + item.Replace(strBlankKeep, "").Length) > intCrCount Then
                    ' An overflowing syllable on an empty line is not flushed first, which would
                    ' create an empty line. That is why a syllable longer than intCrCount ends up
                    ' alone on its line.
                    If strCRaddedLine.Replace(strBlankKeep, "").Length > 0 Then
                        lstCrLfMerged.Add(strCRaddedLine)
                        strCRaddedLine = ""
                    End If
                    ' A space syllable is not carried to the start of a new line; the new line
                    ' starts empty instead.
                    If item <> " " Then
                        strCRaddedLine = strBlankKeep + item + strBlankKeep
                    End If
                Else
                    ' Each syllable is appended with its own pair of separators. The doubled
                    ' separators this produces are collapsed in the final pass.
                    strCRaddedLine = strCRaddedLine + strBlankKeep + item + strBlankKeep
                End If

                ' FourRowDefult remembers how many lines had been flushed. This block therefore
                ' runs once, right after a wrap inside the current input line, and not for every
                ' syllable.
                If lstCrLfMerged.Count <> FourRowDefult Then
                    ' Keep count of merged lines
                    FourRowDefult = lstCrLfMerged.Count

                    ' ****
                    ' *** Move marks across the line break
                    ' ****

                    Dim arrSyllabausStringSyllables() As String
                    Dim lstFullSyllables As List(Of String)

                    ' Previous line
                    Dim strPreviousLine As String = lstCrLfMerged(lstCrLfMerged.Count - 1)
                    ' Doubled separators are collapsed so the previous line splits cleanly into
                    ' its syllables.
                    strPreviousLine = strPreviousLine.Replace(strBlankKeep + strBlankKeep, strBlankKeep)
                    ' Splitting on the separator leaves empty pieces from the leading and trailing
                    ' separators; the loop below filters them out.
                    arrSyllabausStringSyllables = Split(strPreviousLine, strBlankKeep)

                    ' Get PreBlock Words
                    lstFullSyllables = New List(Of String)
                    For Each strSyllable In arrSyllabausStringSyllables
                        If String.IsNullOrEmpty(strSyllable) = False Then
                            lstFullSyllables.Add(strSyllable)
                        End If
                    Next
                    arrSyllabausStringSyllables = lstFullSyllables.ToArray

                    Dim strPreviousEnd As String = ""
                    Dim strPreviousEx As String = ""
                    ' An empty syllable list leaves strPreviousEnd empty, and no entry of
                    ' lstStarts matches an empty string.
                    If arrSyllabausStringSyllables.Length > 0 Then
                        strPreviousEnd = arrSyllabausStringSyllables(arrSyllabausStringSyllables.Length - 1)
                        ' strPreviousEx is the previous line up to, but not including, the last
                        ' occurrence of its final syllable; a remainder that is only one separator
                        ' counts as empty. For '|x|8|' it is '|x|'.
                        strPreviousEx = strPreviousLine.Substring(0, strPreviousLine.LastIndexOf(strPreviousEnd))
                        If strPreviousEx = strBlankKeep Then
                            strPreviousEx = ""
                        End If
                    End If

                    ' Get NextBlock Words
                    Dim strTargetTmp As String = strCRaddedLine + strBlankKeep + item + strBlankKeep
                    strTargetTmp = strTargetTmp.Replace(strBlankKeep + strBlankKeep, strBlankKeep)
                    ' The new line's text is rebuilt and split the same way to find its first
                    ' syllable, strNextTopl.
                    arrSyllabausStringSyllables = Split(strTargetTmp, strBlankKeep)
                    lstFullSyllables = New List(Of String)
                    For Each strSyllable In arrSyllabausStringSyllables
                        If String.IsNullOrEmpty(strSyllable) = False Then
                            lstFullSyllables.Add(strSyllable)
                        End If
                    Next
                    arrSyllabausStringSyllables = lstFullSyllables.ToArray

                    ' Get NextBlock ToplWords and Next Contents words
                    Dim strNextTopl As String = ""
                    Dim strNextEx As String = ""
                    If arrSyllabausStringSyllables.Length > 0 Then
                        strNextTopl = arrSyllabausStringSyllables(0)
                        strNextEx = strTargetTmp.Substring(strTargetTmp.IndexOf(strNextTopl) + strNextTopl.Length)
                        If strNextEx = strBlankKeep Then
                            strNextEx = ""
                        End If
                    End If

                    ' Add Next CrItem
                    If String.IsNullOrEmpty(strPreviousLine.Replace(strBlankKeep, "")) = False Then
                        Dim boolIsTargetMark As Boolean = False

                        ' Does the previous line end with a starting mark?
                        If lstStarts.Contains(strPreviousEnd) Then
                            boolIsTargetMark = True
                        End If

                        ' Does the next line start with an ending mark?
                        If lstEnds.Contains(strNextTopl) Then
                            boolIsTargetMark = True
                        End If

                        ' Split Previous and Next, Add Next Mark item
                        If boolIsTargetMark = True Then
                            If strPreviousEx = "" Then
                                lstCrLfMerged(lstCrLfMerged.Count - 1) = ""
                            Else
                                lstCrLfMerged(lstCrLfMerged.Count - 1) = strPreviousEx
                            End If
                            strCRaddedLine = strBlankKeep + strPreviousEnd + strBlankKeep + strNextTopl + strBlankKeep
                            item = strNextEx
                        End If

                    End If
                End If
            Next
            ' The line still being filled is flushed when its input line ends, even if it is
            ' empty; empty entries are removed in the pass below.
            lstCrLfMerged.Add(strCRaddedLine)
            ' A line break of the text itself: no mark moves across it
            FourRowDefult = lstCrLfMerged.Count
        Next

        ' ****
        ' *** Remove double separators and empty lines
        ' ****

        Dim lstCrLfMergedNoBlank As New List(Of String)
        ' Separators in each line are collapsed and lines left empty are dropped. Empty input
        ' lines and lines emptied by moving a syllable therefore do not appear in the result.
        For intLine As Integer = 0 To lstCrLfMerged.Count - 1
            Dim strLine As String = lstCrLfMerged(intLine)
            While strLine.Contains(strBlankKeep + strBlankKeep)
                strLine = strLine.Replace(strBlankKeep + strBlankKeep, strBlankKeep)
            End While
            If strLine <> "" Then
                lstCrLfMergedNoBlank.Add(strLine)
            End If
        Next
        lstCrLfMerged = lstCrLfMergedNoBlank

        ' ****
        ' *** RETURN VALUE
        ' ****

        Dim sbResult As New StringBuilder
        ' Lines are joined with CRLF and no break follows the last one; with no lines the result
        ' is an empty StringBuilder.
        For intLine As Integer = 0 To lstCrLfMerged.Count - 1
            sbResult.Append(lstCrLfMerged(intLine))
            If intLine < lstCrLfMerged.Count - 1 Then
                sbResult.Append(vbCrLf)
            End If
        Next

        Return sbResult
    End Function

    ''' <summary>
    ''' Turns separator-delimited Lao text into a character stream. Listed Lao letters and marks,
    ''' punctuation, and the ASCII of numeric, Latin and '#' syllables are first rewritten into
    ''' U+0120–U+017E, while separators, spaces and placeholders stay in ASCII. A final loop then
    ''' shifts that band down by 0x100. Brace contents are set aside first and put back at the end
    ''' without braces or conversion. The order of steps matters: later steps must not rewrite what
    ''' earlier steps produced.
    ''' </summary>
    Public Shared Function ConvertSyllabledLao2Tenji(ByVal sbTarget As StringBuilder, ByVal strSeparator As String) As StringBuilder

        ' ****
        ' *** SYLLABLE SEPARATOR
        ' ****

        ' Copy (used in regular expressions)
        Dim strSeparatorHolder As String = strSeparator


        ' ****
        ' *** INPUT REPLACES
        ' ****

        ' Remove Marks
        strSeparator = strSeparator.Replace("\", "")


        ' ****
        ' *** LF EOF
        ' ****

        ' Copy
        Dim strLaoStreamText As String = sbTarget.ToString

        ' 改行コード置換
        strLaoStreamText = strLaoStreamText.Replace(vbCrLf, vbLf)
        ' CRLF has already been folded to LF, so remaining lone CRs become LF here, and the next
        ' step turns every LF into CRLF.
        strLaoStreamText = strLaoStreamText.Replace(vbCr, vbLf)
        strLaoStreamText = strLaoStreamText.Replace(vbLf, vbCrLf)

        ' Lao文字列の修正
        strLaoStreamText = modifyLaoString(strLaoStreamText)


        ' ****
        ' *** SEPARATOR SYLLABLE INIT
        ' ****

        ' 行頭と行末に音節用記号を追加する
        Dim arrLines() As String = Split(strLaoStreamText, vbCrLf)
        ' The text is rebuilt line by line so that every non-empty line starts and ends with a
        ' separator. The regex steps below only match syllables that sit between two separators.
        Dim laoStreamSeparated As String = ""

        For intRowTarget As Integer = 0 To arrLines.Length - 1

            ' Add top label
            If arrLines(intRowTarget).StartsWith(strSeparator) = False AndAlso _
               arrLines(intRowTarget).Length > 0 Then
                ' A separator is added only when it is missing, so lines that already carry them
                ' are unchanged, and empty lines get none.
                laoStreamSeparated += strSeparator
            End If

            laoStreamSeparated += arrLines(intRowTarget)

            ' Add end label
            If arrLines(intRowTarget).EndsWith(strSeparator) = False AndAlso _
               arrLines(intRowTarget).Length > 0 Then
                laoStreamSeparated += strSeparator
            End If

            ' Add new line
            If intRowTarget <> arrLines.Length - 1 Then
                ' CRLF goes between lines only, so the number of lines and their breaks are
                ' preserved.
                laoStreamSeparated += vbCrLf
            End If
        Next
        strLaoStreamText = laoStreamSeparated

        ' ****
        ' *** SAVE NOPRINT CONTENT
        ' ****

        ' Save nonprint area
        Dim rgxNoprint As New Regex("\{(?<value>.*?)\}", RegexOptions.Compiled)
        ' Match indices are taken on this exact string, and NI000 sees the same indices when
        ' Replace runs on it next; that is how each placeholder finds its saved content. The lazy
        ' .*? stops at the first '}', and because '.' excludes '\n', a block never spans lines.
        Dim matchNoprints As MatchCollection = rgxNoprint.Matches(strLaoStreamText)
        Dim dicMovePositions As New Dictionary(Of Integer, String)
        For Each matchEachNoprint As Match In matchNoprints
            Dim strMoveNoprint As String = matchEachNoprint.Groups("value").Value
            ' Keys are distinct match positions, so Add cannot meet a duplicate. The saved value
            ' omits the braces.
            dicMovePositions.Add(matchEachNoprint.Index, strMoveNoprint)
        Next


        ' ****
        ' *** LAO TEXT REPLACE
        ' ****

        ' nonprint { … } change
        strLaoStreamText = rgxNoprint.Replace(strLaoStreamText, AddressOf NI000)

        ' remove double separator
        While strLaoStreamText.Contains(strSeparator + strSeparator)
            ' Placeholders and the separators added above can leave runs of separators. A run of
            ' several collapses to one only after repeated passes.
            strLaoStreamText = strLaoStreamText.Replace(strSeparator + strSeparator, strSeparator)
        End While

        ' remove double-blank
        While strLaoStreamText.Contains("  ")
            strLaoStreamText = strLaoStreamText.Replace("  ", " ")
        End While

        ' remove continued blank
        While strLaoStreamText.Contains(" " + strSeparator + " ")
            ' A separator between two spaces keeps only the space before it, so with '|' as
            ' separator, ' | ' becomes ' |'. Any doubled separator this creates is collapsed in
            ' the same pass.
            strLaoStreamText = strLaoStreamText.Replace(" " + strSeparator + " ", " " + strSeparator)
            If strLaoStreamText.Contains(strSeparator + strSeparator) Then
                strLaoStreamText = strLaoStreamText.Replace(strSeparator + strSeparator, strSeparator)
            End If
        End While

        ' replace numeral
        strLaoStreamText = Regex.Replace(strLaoStreamText, strSeparatorHolder + "[0-9].*?(?=" + strSeparatorHolder + ")", AddressOf NI001)

        ' replace comment
        strLaoStreamText = Regex.Replace(strLaoStreamText, strSeparatorHolder + "[#].*?(?=" + strSeparatorHolder + ")", AddressOf NI003)

        ' replace alphabet
        strLaoStreamText = Regex.Replace(strLaoStreamText, strSeparatorHolder + "[a-zA-Z].*?(?=" + strSeparatorHolder + ")", AddressOf NI002)

        ' 記号,2段置換
        strLaoStreamText = strLaoStreamText.Replace("...", "…")
        ' This runs after '...' has become '…', so three periods are not read as '..' plus '.'. It
        ' only sees periods outside numeric and Latin syllables, because NI001, NI002 and NI003
        ' have already lifted those characters out of ASCII.
        strLaoStreamText = strLaoStreamText.Replace("..", "Ĵ")

        ' 記号,1段置換
        strLaoStreamText = strLaoStreamText.Replace("\", "Ġ")

        ' ຯ→ໆ置換
        strLaoStreamText = strLaoStreamText.Replace("ຯ"c, "ໆ"c)


        ' ໜ,ໝ → ຫນ, ຫມ
        strLaoStreamText = strLaoStreamText.Replace("ໜ", "ຫນ")
        ' ໜ and ໝ are split into ຫ plus ນ or ມ, so the consonant replacements below treat them as
        ' two ordinary consonants.
        strLaoStreamText = strLaoStreamText.Replace("ໝ", "ຫມ")

        ' ຼ→ລ置換
        strLaoStreamText = strLaoStreamText.Replace("ຼ"c, "ລ"c)

        ' 複合母音を音節単位で置換する
        strLaoStreamText = Regex.Replace(strLaoStreamText, strSeparatorHolder + "ເ.{1,2}ົ.?າ.?(?=" + strSeparatorHolder + ")", AddressOf TY27)
        ' A tone mark in front of ຳ is moved behind its replacement Ś. The plain ຳ replacement
        ' comes after these four lines; running it first would leave the tone marks in front.
        strLaoStreamText = strLaoStreamText.Replace("່ຳ", "Ś່")
        strLaoStreamText = strLaoStreamText.Replace("້ຳ", "Ś້")
        strLaoStreamText = strLaoStreamText.Replace("໊ຳ", "Ś໊")
        strLaoStreamText = strLaoStreamText.Replace("໋ຳ", "Ś໋")
        strLaoStreamText = strLaoStreamText.Replace("ຳ"c, "Ś"c)
        ' Each compound pattern starts at a separator and ends just before the next one, so it
        ' must cover the whole syllable. The trailing separator is matched only by lookahead and
        ' stays available as the start of the next syllable's match.
        strLaoStreamText = Regex.Replace(strLaoStreamText, strSeparatorHolder + ".{1,2}ົວະ(?=" + strSeparatorHolder + ")", AddressOf TY23)
        ' Matches a syllable that ends in ົ followed by ວ, with at most one character between
        ' them, such as a tone mark.
        strLaoStreamText = Regex.Replace(strLaoStreamText, strSeparatorHolder + ".{1,2}ົ.?ວ(?=" + strSeparatorHolder + ")", AddressOf TY24)
        ' ເ, one or two letters, ື, an optional mark, ອ and an optional final; ເ-ຶອ follows with
        ' the same shape.
        strLaoStreamText = Regex.Replace(strLaoStreamText, strSeparatorHolder + "ເ.{1,2}ື.?ອ.?(?=" + strSeparatorHolder + ")", AddressOf TY22)
        strLaoStreamText = Regex.Replace(strLaoStreamText, strSeparatorHolder + "ເ.{1,2}ຶ.?ອ.?(?=" + strSeparatorHolder + ")", AddressOf TY21)
        ' ເ.{1,2}ີ.?.? allows up to two characters after ີ, such as a tone mark and a final
        ' consonant.
        strLaoStreamText = Regex.Replace(strLaoStreamText, strSeparatorHolder + "ເ.{1,2}ີ.?.?(?=" + strSeparatorHolder + ")", AddressOf TY18)
        ' [ກ-ຮ] limits the one or two initial letters to the code points from ກ to ຮ, and [່-໋]
        ' allows one optional tone mark.
        strLaoStreamText = Regex.Replace(strLaoStreamText, strSeparatorHolder + "ເ[ກ-ຮ]{1,2}ັ[່-໋]?ຍ(?=" + strSeparatorHolder + ")", AddressOf TY19)
        ' ເ, one or two letters from ກ to ຮ, an optional tone mark, then ຍ as part of the vowel.
        ' TY20 turns that ຍ into the vowel's replacement.
        strLaoStreamText = Regex.Replace(strLaoStreamText, strSeparatorHolder + "ເ[ກ-ຮ]{1,2}[່-໋]?ຍ(?=" + strSeparatorHolder + ")", AddressOf TY20)
        ' The ັ-ຽ pattern needs exactly one character after ຽ, such as a final consonant.
        strLaoStreamText = Regex.Replace(strLaoStreamText, strSeparatorHolder + ".{1,2}ັ.?ຽ.(?=" + strSeparatorHolder + ")", AddressOf TY35)
        strLaoStreamText = Regex.Replace(strLaoStreamText, strSeparatorHolder + "ເ.{1,2}ິ.?.?(?=" + strSeparatorHolder + ")", AddressOf TY17)
        ' ເ-າະ is converted before ເ-ະ because ເ.{1,2}ະ also matches 'ເກາະ', with .{1,2} covering
        ' 'ກາ'. TY9 would then leave the າ in place.
        strLaoStreamText = Regex.Replace(strLaoStreamText, strSeparatorHolder + "ເ.{1,2}າະ(?=" + strSeparatorHolder + ")", AddressOf TY15)
        strLaoStreamText = Regex.Replace(strLaoStreamText, strSeparatorHolder + "ເ.{1,2}ະ(?=" + strSeparatorHolder + ")", AddressOf TY9)
        ' For the short vowels ໂ-ະ and ແ-ະ, the left vowel is dropped and its replacement is
        ' written after the consonant, followed by Ł.
        strLaoStreamText = Regex.Replace(strLaoStreamText, strSeparatorHolder + "ໂ.{1,2}ະ(?=" + strSeparatorHolder + ")", AddressOf TY13)
        strLaoStreamText = Regex.Replace(strLaoStreamText, strSeparatorHolder + "ແ.{1,2}ະ(?=" + strSeparatorHolder + ")", AddressOf TY11)

        ' 母音の置換
        strLaoStreamText = strLaoStreamText.Replace("ະ"c, "Ł"c)
        ' Single vowel signs are replaced only after the compound patterns, which need the
        ' original Lao vowels to match.
        strLaoStreamText = strLaoStreamText.Replace("ັ"c, "ľ"c)
        strLaoStreamText = strLaoStreamText.Replace("າ"c, "Ī"c)
        strLaoStreamText = strLaoStreamText.Replace("ິ"c, "ł"c)
        strLaoStreamText = strLaoStreamText.Replace("ີ"c, "Ĳ"c)
        strLaoStreamText = strLaoStreamText.Replace("ຶ"c, "ś"c)
        strLaoStreamText = strLaoStreamText.Replace("ື"c, "ĵ"c)
        strLaoStreamText = strLaoStreamText.Replace("ຸ"c, "ĭ"c)
        strLaoStreamText = strLaoStreamText.Replace("ູ"c, "ĳ"c)
        strLaoStreamText = strLaoStreamText.Replace("ົ"c, "Ń"c)
        strLaoStreamText = strLaoStreamText.Replace("ຽ"c, "ş"c)
        strLaoStreamText = strLaoStreamText.Replace("ເ"c, "ņ"c)
        strLaoStreamText = strLaoStreamText.Replace("ແ"c, "ļ"c)
        strLaoStreamText = strLaoStreamText.Replace("ໂ"c, "ŉ"c)
        ' ໃ becomes two characters: the replacement used for ໄ, followed by the one used for ໆ.
        strLaoStreamText = strLaoStreamText.Replace("ໃ", "ĺı")
        strLaoStreamText = strLaoStreamText.Replace("ໄ"c, "ĺ"c)
        strLaoStreamText = strLaoStreamText.Replace("ໆ"c, "ı"c)
        ' ໍ maps to the same character that the consonant step below uses for ອ.
        strLaoStreamText = strLaoStreamText.Replace("ໍ"c, "ŏ"c)

        ' 子音の置換
        strLaoStreamText = strLaoStreamText.Replace("ກ"c, "Ň"c)
        ' Consonants are replaced after the vowel steps, which match on the Lao letters and on ຍ,
        ' ວ and ອ used as parts of vowels.
        strLaoStreamText = strLaoStreamText.Replace("ຂ"c, "ŋ"c)
        strLaoStreamText = strLaoStreamText.Replace("ຄ"c, "ŕ"c)
        strLaoStreamText = strLaoStreamText.Replace("ງ"c, "ŝ"c)
        strLaoStreamText = strLaoStreamText.Replace("ຈ"c, "Ŋ"c)
        strLaoStreamText = strLaoStreamText.Replace("ຊ"c, "ġ"c)
        strLaoStreamText = strLaoStreamText.Replace("ຍ"c, "ř"c)
        strLaoStreamText = strLaoStreamText.Replace("ດ"c, "ń"c)
        strLaoStreamText = strLaoStreamText.Replace("ຕ"c, "Ŝ"c)
        strLaoStreamText = strLaoStreamText.Replace("ຖ"c, "Ŕ"c)
        strLaoStreamText = strLaoStreamText.Replace("ທ"c, "ĩ"c)
        strLaoStreamText = strLaoStreamText.Replace("ນ"c, "Ŏ"c)
        strLaoStreamText = strLaoStreamText.Replace("ບ"c, "Ŗ"c)
        strLaoStreamText = strLaoStreamText.Replace("ປ"c, "Ħ"c)
        strLaoStreamText = strLaoStreamText.Replace("ຜ"c, "Ő"c)
        strLaoStreamText = strLaoStreamText.Replace("ຝ"c, "Ř"c)
        strLaoStreamText = strLaoStreamText.Replace("ພ"c, "Ŀ"c)
        strLaoStreamText = strLaoStreamText.Replace("ຟ"c, "Ĥ"c)
        strLaoStreamText = strLaoStreamText.Replace("ມ"c, "ō"c)
        ' ຢ becomes two characters: Ĭ, followed by the replacement used for ຍ.
        strLaoStreamText = strLaoStreamText.Replace("ຢ", "Ĭř")
        strLaoStreamText = strLaoStreamText.Replace("ຣ"c, "Œ"c)
        strLaoStreamText = strLaoStreamText.Replace("ລ"c, "Ō"c)
        strLaoStreamText = strLaoStreamText.Replace("ວ"c, "ŗ"c)
        strLaoStreamText = strLaoStreamText.Replace("ສ"c, "œ"c)
        strLaoStreamText = strLaoStreamText.Replace("ຫ"c, "ň"c)
        strLaoStreamText = strLaoStreamText.Replace("ອ"c, "ŏ"c)
        strLaoStreamText = strLaoStreamText.Replace("ຮ"c, "Ľ"c)

        ' 声調記号の置換
        strLaoStreamText = strLaoStreamText.Replace("່"c, "Ĺ"c)
        ' Tone marks are replaced last among the Lao characters, after the compound steps have
        ' moved them next to their vowels.
        strLaoStreamText = strLaoStreamText.Replace("້"c, "Ĵ"c)
        strLaoStreamText = strLaoStreamText.Replace("໊"c, "ķ"c)
        strLaoStreamText = strLaoStreamText.Replace("໋"c, "ĸ"c)

        ' 記号
        strLaoStreamText = strLaoStreamText.Replace(" ?", "?")
        strLaoStreamText = strLaoStreamText.Replace("? ", "?")
        strLaoStreamText = strLaoStreamText.Replace("?", "şĸ")
        strLaoStreamText = strLaoStreamText.Replace(" !", "!")
        strLaoStreamText = strLaoStreamText.Replace("! ", "!")
        strLaoStreamText = strLaoStreamText.Replace("!", "şĶ")
        strLaoStreamText = strLaoStreamText.Replace(" ,", ",")
        strLaoStreamText = strLaoStreamText.Replace(", ", ",")
        strLaoStreamText = strLaoStreamText.Replace(",", "şı")
        strLaoStreamText = strLaoStreamText.Replace(" ;", ";")
        strLaoStreamText = strLaoStreamText.Replace("; ", ";")
        strLaoStreamText = strLaoStreamText.Replace(";", "şĲ")
        strLaoStreamText = strLaoStreamText.Replace(" .", ".")
        strLaoStreamText = strLaoStreamText.Replace(". ", ".")
        strLaoStreamText = strLaoStreamText.Replace(".", "şĴ")
        strLaoStreamText = strLaoStreamText.Replace(" :", ":")
        strLaoStreamText = strLaoStreamText.Replace(": ", ":")
        strLaoStreamText = strLaoStreamText.Replace(":", "şĳ")
        strLaoStreamText = strLaoStreamText.Replace(" (", "(")
        strLaoStreamText = strLaoStreamText.Replace("( ", "(")
        strLaoStreamText = strLaoStreamText.Replace("(", "ķ")
        strLaoStreamText = strLaoStreamText.Replace(" )", ")")
        strLaoStreamText = strLaoStreamText.Replace(") ", ")")
        ' Opening and closing parentheses get the same replacement.
        strLaoStreamText = strLaoStreamText.Replace(")", "ķ")
        ' The quote characters come from MainForm.SpecialChars. They get the same space removal as
        ' the marks above.
        strLaoStreamText = strLaoStreamText.Replace(" " & MainForm.SpecialChars.LeftDoubleQuote, MainForm.SpecialChars.LeftDoubleQuote)
        strLaoStreamText = strLaoStreamText.Replace(MainForm.SpecialChars.LeftDoubleQuote & " ", MainForm.SpecialChars.LeftDoubleQuote)
        strLaoStreamText = strLaoStreamText.Replace(MainForm.SpecialChars.LeftDoubleQuote, "ĸ"c)
        strLaoStreamText = strLaoStreamText.Replace(" " & MainForm.SpecialChars.RightDoubleQuote, MainForm.SpecialChars.RightDoubleQuote)
        strLaoStreamText = strLaoStreamText.Replace(MainForm.SpecialChars.RightDoubleQuote & " ", MainForm.SpecialChars.RightDoubleQuote)
        strLaoStreamText = strLaoStreamText.Replace(MainForm.SpecialChars.RightDoubleQuote, "İ"c)
        strLaoStreamText = strLaoStreamText.Replace(" …", "…")
        strLaoStreamText = strLaoStreamText.Replace("… ", "…")
        ' This also covers the '…' produced from '...' earlier.
        strLaoStreamText = strLaoStreamText.Replace("…"c, "ħ"c)

        ' remove double separator
        While strLaoStreamText.Contains(strSeparator + strSeparator)
            ' Removing spaces and characters can leave doubled separators or doubled spaces again,
            ' so the same clean-up runs a second time.
            strLaoStreamText = strLaoStreamText.Replace(strSeparator + strSeparator, strSeparator)
        End While

        ' remove double-blank
        While strLaoStreamText.Contains("  ")
            strLaoStreamText = strLaoStreamText.Replace("  ", " ")
        End While

        ' remove continued blank
        While strLaoStreamText.Contains(" " + strSeparator + " ")
            strLaoStreamText = strLaoStreamText.Replace(" " + strSeparator + " ", " " + strSeparator)
            If strLaoStreamText.Contains(strSeparator + strSeparator) Then
                strLaoStreamText = strLaoStreamText.Replace(strSeparator + strSeparator, strSeparator)
            End If
        End While

        ' Shift replaced characters back to the braille code range
        For intRowTarget As Integer = &H120 To &H17E
            ' Every character from U+0120 to U+017E moves down by 0x100 into U+0020–U+007E. This
            ' covers both the ASCII that NI001, NI002 and NI003 lifted and the replacement
            ' characters chosen above. Characters outside the band, such as placeholder digits and
            ' unlisted characters, are left as they are.
            strLaoStreamText = strLaoStreamText.Replace(ChrW(intRowTarget), ChrW(intRowTarget - &H100))
        Next


        ' ****
        ' *** REVERT NOPRINT CONTENT
        ' ****

        ' Move to noprint area
        For Each kvpNoprint As KeyValuePair(Of Integer, String) In dicMovePositions

            ' Read by movePositions
            Dim strConvertBefore As String = ChrW(7) & CStr(kvpNoprint.Key) & ChrW(7)
            ' The placeholder text matches what NI000 produced for this key. The saved content
            ' replaces it without braces and without any conversion, and the bars NI000 placed
            ' around it stay, so the content stands as its own syllable.
            Dim strConvertAfter As String = kvpNoprint.Value

            ' Revert of nonprint area(indexes)
            strLaoStreamText = strLaoStreamText.Replace(strConvertBefore, strConvertAfter)

        Next

        ' ****
        ' *** RETURN VALUE
        ' ****

        sbTarget = New StringBuilder(strLaoStreamText)

        ' 処理状態のラオ文字列を返す
        Return sbTarget

    End Function

    ''' <summary>
    ''' Replaces a brace block with its match index between BEL characters and bars, so '{abc}' at
    ''' position 7 becomes '|', BEL, '7', BEL, '|'. The saved text is put back after all
    ''' conversions.
    ''' </summary>
    Private Shared Function NI000(ByVal m As Match) As String
        Return "|" & ChrW(7) & CStr(m.Index) & ChrW(7) & "|"
    End Function

    ''' <summary>
    ''' Converts a numeric syllable: a '#' is inserted after each '|', 0 becomes 'J' and 1–9 become
    ''' 'A'–'I', then every printable ASCII character except '|' is shifted up by 0x100. With '|' as
    ''' separator, '|12' becomes '|#AB' in the shifted band, and the final shift-back restores
    ''' '|#AB'.
    ''' </summary>
    Private Shared Function NI001(ByVal m As Match) As String
        Dim strTarget As String = m.Value
        strTarget = strTarget.Replace("|", "|#")
        strTarget = strTarget.Replace("0"c, "J"c)
        For intRowTarget As Integer = &H31 To &H39
            strTarget = strTarget.Replace(ChrW(intRowTarget), ChrW(intRowTarget + &H10))
        Next
        ' The shift lifts these characters out of ASCII, so the later punctuation replacements for
        ' '.' and ',' leave them alone. '|' is exempt so later patterns that rely on it still see
        ' it.
        For intRowTarget As Integer = &H20 To &H7E
            If intRowTarget <> &H7C Then
                strTarget = strTarget.Replace(ChrW(intRowTarget), ChrW(intRowTarget + &H100))
            End If
        Next

        Return strTarget
    End Function

    ''' <summary>
    ''' Converts a syllable that begins with a Latin letter. A ',' is inserted after each '|', then
    ''' all printable ASCII except '|' is shifted up by 0x100, so '|ab' reads '|,ab' after the final
    ''' shift back.
    ''' </summary>
    Private Shared Function NI002(ByVal m As Match) As String
        Dim strTarget As String = m.Value
        strTarget = strTarget.Replace("|", "|,")
        For intRowTarget As Integer = &H20 To &H7E
            If intRowTarget <> &H7C Then
                strTarget = strTarget.Replace(ChrW(intRowTarget), ChrW(intRowTarget + &H100))
            End If
        Next

        Return strTarget
    End Function

    ''' <summary>
    ''' Converts a syllable that begins with '#' by shifting all printable ASCII except '|' up by
    ''' 0x100, with no prefix added. After the final shift back it reads as it came in, and it is
    ''' protected from the punctuation replacements in between.
    ''' </summary>
    Private Shared Function NI003(ByVal m As Match) As String
        Dim strTarget As String = m.Value
        For intRowTarget As Integer = &H20 To &H7E
            If intRowTarget <> &H7C Then
                strTarget = strTarget.Replace(ChrW(intRowTarget), ChrW(intRowTarget + &H100))
            End If
        Next

        Return strTarget
    End Function

    Private Shared Function TY002(ByVal m As Match) As String
        Dim strTarget As String = m.Value

        ' ****
        ' ***  replace alphabet
        ' ****

        For intRowTarget As Integer = &H21 To &H7E
            If intRowTarget <> &H7C Then
                If intRowTarget >= &H60 And intRowTarget <= &H7E Then
                    strTarget = strTarget.Replace(ChrW(intRowTarget), ChrW(intRowTarget - &H20 + &H100))
                Else
                    strTarget = strTarget.Replace(ChrW(intRowTarget), ChrW(intRowTarget + &H100))
                End If
            End If
        Next

        Return strTarget
    End Function

    Private Shared Function TY003(ByVal m As Match) As String
        Dim strTarget As String = m.Value

        ' ****
        ' *** replace numeral
        ' ****

        If Regex.IsMatch(strTarget, "[a-zA-Z]") Then
            ' replace alphabet
            For intRowTarget As Integer = &H21 To &H7E
                If intRowTarget <> &H7C Then
                    strTarget = strTarget.Replace(ChrW(intRowTarget), ChrW(intRowTarget + &H100))
                End If
            Next
        Else
            ' replace numeral when no-alphabet
            strTarget = strTarget.Replace("##", "ģ")
            strTarget = strTarget.Replace("0"c, "Ŋ"c)
            For intRowTarget As Integer = &H31 To &H39
                strTarget = strTarget.Replace(ChrW(intRowTarget), ChrW(intRowTarget + &H10 + &H100))
            Next

            ' replace symbols when no-alphabet
            For intRowTarget As Integer = &H21 To &H7E
                If intRowTarget <> &H7C Then
                    If intRowTarget >= &H60 And intRowTarget <= &H7E Then
                        strTarget = strTarget.Replace(ChrW(intRowTarget), ChrW(intRowTarget - &H20 + &H100))
                    Else
                        strTarget = strTarget.Replace(ChrW(intRowTarget), ChrW(intRowTarget + &H100))
                    End If
                End If
            Next
        End If

        Return strTarget
    End Function

    Private Shared Function TY004(ByVal m As Match) As String
        Dim strTarget As String = m.Value

        ' ****
        ' *** replace comment_syllable
        ' ****

        ' #→Ĭ置換
        strTarget = strTarget.Replace("#", "Ĭ")

        ' replace Comment
        For intRowTarget As Integer = &H21 To &H7E
            If intRowTarget <> &H7C Then
                If intRowTarget >= &H60 And intRowTarget <= &H7E Then
                    strTarget = strTarget.Replace(ChrW(intRowTarget), ChrW(intRowTarget - &H20 + &H100))
                Else
                    strTarget = strTarget.Replace(ChrW(intRowTarget), ChrW(intRowTarget + &H100))
                End If
            End If
        Next

        Return strTarget
    End Function

    ' TY27
    ' ເ-ົາ
    Private Shared Function TY27(ByVal m As Match) As String
        ' ເ and າ are dropped and ົ becomes Ķ, so '|ເກົາ' becomes '|ກĶ'. A tone mark written
        ' between ົ and າ ends up after Ķ.
        Return m.Value.Replace("ເ", "").Replace("າ", "").Replace("ົ"c, "Ķ"c)
    End Function

    ' TY23
    ' -ົວະ
    Private Shared Function TY23(ByVal m As Match) As String
        ' The whole ົວະ vowel is replaced with two characters, and the initial consonants before
        ' it are kept.
        Return m.Value.Replace("ົວະ", "ŅŁ")
    End Function

    ' TY24
    ' -ົວ
    Private Shared Function TY24(ByVal m As Match) As String
        ' 'ວົ' is first rewritten with ŗ, the consonant step's replacement for ວ, so a ວ initial
        ' before ົ survives. Then ົ becomes Ņ and the remaining ວ, part of the vowel, is removed,
        ' so '|ວົວ' becomes '|ŗŅ'.
        Return m.Value.Replace("ວົ", "ŗົ").Replace("ົ"c, "Ņ"c).Replace("ວ", "")
    End Function

    ' TY22
    ' ເ-ືອ
    Private Shared Function TY22(ByVal m As Match) As String
        ' An ອ initial directly before ື is kept as ŏ, the consonant step's replacement for ອ. ື
        ' becomes ő, and ເ and the remaining ອ are dropped, so '|ເກືອ' becomes '|ກő'.
        Return m.Value.Replace("ອື", "ŏő").Replace("ື"c, "ő"c).Replace("ເ", "").Replace("ອ", "")
    End Function

    ' TY21
    ' ເ-ຶອ
    Private Shared Function TY21(ByVal m As Match) As String
        ' Same steps as TY22, but for ຶ, which becomes őŁ.
        Return m.Value.Replace("ອຶ", "ŏőŁ").Replace("ຶ", "őŁ").Replace("ເ", "").Replace("ອ", "")
    End Function

    ' TY19
    ' ເ-ັຍ
    Private Shared Function TY19(ByVal m As Match) As String
        ' A ຍ initial before ັ is kept as ř. ັ becomes ĨŁ, and ເ and the vowel's ຍ are dropped, so
        ' '|ເກັຍ' becomes '|ກĨŁ'.
        Return m.Value.Replace("ຍັ", "řັ").Replace("ັ", "ĨŁ").Replace("ເ", "").Replace("ຍ", "")
    End Function

    ' TY20
    ' ເ-ຍ
    Private Shared Function TY20(ByVal m As Match) As String
        ' Tone marks in front of ຍ are first moved behind it. A doubled ຍ keeps the first one as
        ' the initial ř. The remaining ຍ becomes Ĩ and ເ is dropped, so '|ເກ່ຍ' becomes '|ກĨ່'.
        Return m.Value.Replace("່ຍ", "ຍ່").Replace("້ຍ", "ຍ້").Replace("໊ຍ", "ຍ໊").Replace("໋ຍ", "ຍ໋").Replace("ຍຍ", "řຍ").Replace("ຍ"c, "Ĩ"c).Replace("ເ", "")
    End Function

    ' TY35
    ' -ັຽ
    Private Shared Function TY35(ByVal m As Match) As String
        ' ັ becomes ĨŁ and ຽ is removed; the single character after ຽ that the pattern required is
        ' kept.
        Return m.Value.Replace("ັ", "ĨŁ").Replace("ຽ", "")
    End Function

    ' TY18
    ' ເ-ີ
    Private Shared Function TY18(ByVal m As Match) As String
        ' ີ becomes ĥ and ເ is dropped, so the vowel is written after the consonant.
        Return m.Value.Replace("ີ"c, "ĥ"c).Replace("ເ", "")
    End Function

    ' TY17
    ' ເ-ິ
    Private Shared Function TY17(ByVal m As Match) As String
        ' ິ becomes ĥŁ and ເ is dropped.
        Return m.Value.Replace("ິ", "ĥŁ").Replace("ເ", "")
    End Function

    ' TY15
    ' ເ-າະ
    Private Shared Function TY15(ByVal m As Match) As String
        ' ເ and ະ are dropped, a tone mark before າ is moved after it, and then າ becomes ŏŁ, so
        ' '|ເກາະ' becomes '|ກŏŁ'.
        Return m.Value.Replace("ເ", "").Replace("ະ", "").Replace("່າ", "າ່").Replace("້າ", "າ້").Replace("໊າ", "າ໊").Replace("໋າ", "າ໋").Replace("າ", "ŏŁ")
    End Function

    ' TY9
    ' ເ-ະ
    Private Shared Function TY9(ByVal m As Match) As String
        ' ເ is dropped and ະ becomes ņŁ, where ņ is the vowel step's replacement for ເ. In effect
        ' ເ is written after the consonant, so '|ເກະ' becomes '|ກņŁ'.
        Return m.Value.Replace("ເ", "").Replace("ະ", "ņŁ")
    End Function

    ' TY13
    ' ໂ-ະ
    Private Shared Function TY13(ByVal m As Match) As String
        ' Same as TY9, with ໂ and its replacement ŉ.
        Return m.Value.Replace("ໂ", "").Replace("ະ", "ŉŁ")
    End Function

    ' TY11
    ' ແ-ະ
    Private Shared Function TY11(ByVal m As Match) As String
        ' Same as TY9, with ແ and its replacement ļ.
        Return m.Value.Replace("ແ", "").Replace("ະ", "ļŁ")
    End Function

    ' TY900
    ' Swap tone mark and vowel
    Private Shared Function TY900(ByVal m As Match) As String
        Dim strTarget As String = m.Value
        ' The only caller is the regex in modifyLaoString, which matches exactly two characters,
        ' so the swap applies on every call and a tone mark followed by a vowel becomes the vowel
        ' followed by the tone mark.
        If strTarget.Length = 2 Then
            strTarget = strTarget(1) & strTarget(0)
        End If
        Return strTarget
    End Function


    ' ****
    ' *** PRIVATE METHODS
    ' ****


    Public Enum LaoCharsListName As Integer
        ''' <summary>
        ''' Selects the character set getLaoCharsList returns. lstAllCharsLao is the set that
        ''' InsertSyllableMark and the copy loop in getStringSyllableLao use to tell Lao characters
        ''' from all others.
        ''' </summary>
        lstSiin1
        lstSiin2
        lstSeichoMark
        lstBoinLeft
        lstBoinTop
        lstBoinBottom
        lstBoinRight1
        lstBoinRight2
        lstMatsuSiin
        lstRepeatChar
        lstAllCharsLao
    End Enum

    ''' <summary>
    ''' Builds every set as a new list on each call and returns the one requested. A caller may
    ''' therefore add to its list, as getStringSyllableLao does with ຼ, without affecting other
    ''' calls. A value cast to LaoCharsListName that matches no member throws ApplicationException.
    ''' </summary>
    Private Shared Function getLaoCharsList(ByVal enumLaoCharsListName As LaoCharsListName) As List(Of Char)

        ' Consonants 1
        Dim lstLaoChars1 As New List(Of Char)
        ' Initial consonants; ໜ and ໝ are included, and getStringSyllableLao adds ຼ to its own
        ' copy.
        lstLaoChars1.Add("ກ"c)
        lstLaoChars1.Add("ຂ"c)
        lstLaoChars1.Add("ຄ"c)
        lstLaoChars1.Add("ງ"c)
        lstLaoChars1.Add("ຈ"c)
        lstLaoChars1.Add("ສ"c)
        lstLaoChars1.Add("ຊ"c)
        lstLaoChars1.Add("ຍ"c)
        lstLaoChars1.Add("ດ"c)
        lstLaoChars1.Add("ຕ"c)
        lstLaoChars1.Add("ຖ"c)
        lstLaoChars1.Add("ທ"c)
        lstLaoChars1.Add("ນ"c)
        lstLaoChars1.Add("ບ"c)
        lstLaoChars1.Add("ປ"c)
        lstLaoChars1.Add("ຜ"c)
        lstLaoChars1.Add("ຝ"c)
        lstLaoChars1.Add("ພ"c)
        lstLaoChars1.Add("ຟ"c)
        lstLaoChars1.Add("ມ"c)
        lstLaoChars1.Add("ຢ"c)
        lstLaoChars1.Add("ລ"c)
        lstLaoChars1.Add("ຣ"c)
        lstLaoChars1.Add("ວ"c)
        lstLaoChars1.Add("ຫ"c)
        lstLaoChars1.Add("ອ"c)
        lstLaoChars1.Add("ຮ"c)
        lstLaoChars1.Add("ໜ"c)
        lstLaoChars1.Add("ໝ"c)

        ' Consonants 2
        Dim lstLaoChars2 As New List(Of Char)
        lstLaoChars2.Add("ກ"c)
        lstLaoChars2.Add("ຂ"c)
        lstLaoChars2.Add("ຄ"c)
        lstLaoChars2.Add("ງ"c)
        lstLaoChars2.Add("ຈ"c)
        lstLaoChars2.Add("ສ"c)
        lstLaoChars2.Add("ຊ"c)
        lstLaoChars2.Add("ຍ"c)
        lstLaoChars2.Add("ດ"c)
        lstLaoChars2.Add("ຕ"c)
        lstLaoChars2.Add("ຖ"c)
        lstLaoChars2.Add("ທ"c)
        lstLaoChars2.Add("ນ"c)
        lstLaoChars2.Add("ບ"c)
        lstLaoChars2.Add("ປ"c)
        lstLaoChars2.Add("ຜ"c)
        lstLaoChars2.Add("ຝ"c)
        lstLaoChars2.Add("ພ"c)
        lstLaoChars2.Add("ຟ"c)
        lstLaoChars2.Add("ມ"c)
        lstLaoChars2.Add("ຢ"c)
        lstLaoChars2.Add("ລ"c)
        lstLaoChars2.Add("ຣ"c)
        lstLaoChars2.Add("ວ"c)
        lstLaoChars2.Add("ຫ"c)
        lstLaoChars2.Add("ຮ"c)
        lstLaoChars2.Add("ຼ"c)

        ' Tone marks
        Dim lstLaoSeichoMark As New List(Of Char)
        lstLaoSeichoMark.Add("໋"c)
        lstLaoSeichoMark.Add("໊"c)
        lstLaoSeichoMark.Add("້"c)
        lstLaoSeichoMark.Add("່"c)

        ' Vowels (left)
        Dim lstLaoBoinLeft As New List(Of Char)
        lstLaoBoinLeft.Add("ເ"c)
        lstLaoBoinLeft.Add("ແ"c)
        lstLaoBoinLeft.Add("ໂ"c)
        lstLaoBoinLeft.Add("ໄ"c)
        lstLaoBoinLeft.Add("ໃ"c)

        ' Vowels (top)
        Dim lstLaoBoinTop As New List(Of Char)
        lstLaoBoinTop.Add("ິ"c)
        lstLaoBoinTop.Add("ີ"c)
        lstLaoBoinTop.Add("ຶ"c)
        lstLaoBoinTop.Add("ື"c)
        lstLaoBoinTop.Add("ັ"c)
        lstLaoBoinTop.Add("ົ"c)
        lstLaoBoinTop.Add("ໍ"c)

        ' Vowels (bottom)
        Dim lstLaoBoinBottom As New List(Of Char)
        lstLaoBoinBottom.Add("ຸ"c)
        lstLaoBoinBottom.Add("ູ"c)

        ' Vowels (right 1)
        Dim lstLaoBoinRight1 As New List(Of Char)
        ' ອ is listed as a right vowel here and also as a consonant above, which is why
        ' isMatsuSiin and getStringSyllableLao test ອ and ວ separately from the other vowels.
        lstLaoBoinRight1.Add("ະ"c)
        lstLaoBoinRight1.Add("າ"c)
        lstLaoBoinRight1.Add("ອ"c)
        lstLaoBoinRight1.Add("ຽ"c)
        lstLaoBoinRight1.Add("ຳ"c)

        ' Vowels (right 2)
        Dim lstLaoBoinRight2 As New List(Of Char)
        lstLaoBoinRight2.Add("ະ"c)

        ' Final consonants
        Dim lstLaoMatsuSiin As New List(Of Char)
        ' Letters that may close a syllable. isMatsuSiin decides from the following characters
        ' whether one actually does.
        lstLaoMatsuSiin.Add("ກ"c)
        lstLaoMatsuSiin.Add("ງ"c)
        lstLaoMatsuSiin.Add("ຍ"c)
        lstLaoMatsuSiin.Add("ດ"c)
        lstLaoMatsuSiin.Add("ນ"c)
        lstLaoMatsuSiin.Add("ບ"c)
        lstLaoMatsuSiin.Add("ມ"c)
        lstLaoMatsuSiin.Add("ວ"c)

        ' Repeat mark
        Dim lstRepeatChars As New List(Of Char)
        ' ໆ is returned as a syllable of its own and ends any syllable before it.
        lstRepeatChars.Add("ໆ"c)

        ' All Lao characters
        Dim lstAllCharsLao As New List(Of Char)
        ' Every character accepted inside a Lao syllable. The copy loop in getStringSyllableLao
        ' stops at the first character not listed here, and repeated entries do not change what
        ' Contains returns.
        lstAllCharsLao.Add("ເ"c)
        lstAllCharsLao.Add("ແ"c)
        lstAllCharsLao.Add("ໂ"c)
        lstAllCharsLao.Add("ໄ"c)
        lstAllCharsLao.Add("ໃ"c)
        lstAllCharsLao.Add("ໜ"c)
        lstAllCharsLao.Add("ໝ"c)
        lstAllCharsLao.Add("ກ"c)
        lstAllCharsLao.Add("ຂ"c)
        lstAllCharsLao.Add("ຄ"c)
        lstAllCharsLao.Add("ງ"c)
        lstAllCharsLao.Add("ຈ"c)
        lstAllCharsLao.Add("ສ"c)
        lstAllCharsLao.Add("ຊ"c)
        lstAllCharsLao.Add("ຍ"c)
        lstAllCharsLao.Add("ດ"c)
        lstAllCharsLao.Add("ຕ"c)
        lstAllCharsLao.Add("ຖ"c)
        lstAllCharsLao.Add("ທ"c)
        lstAllCharsLao.Add("ນ"c)
        lstAllCharsLao.Add("ບ"c)
        lstAllCharsLao.Add("ປ"c)
        lstAllCharsLao.Add("ຜ"c)
        lstAllCharsLao.Add("ຝ"c)
        lstAllCharsLao.Add("ພ"c)
        lstAllCharsLao.Add("ຟ"c)
        lstAllCharsLao.Add("ມ"c)
        lstAllCharsLao.Add("ຢ"c)
        lstAllCharsLao.Add("ລ"c)
        lstAllCharsLao.Add("ຣ"c)
        lstAllCharsLao.Add("ວ"c)
        lstAllCharsLao.Add("ຫ"c)
        lstAllCharsLao.Add("ຼ"c)
        lstAllCharsLao.Add("ອ"c)
        lstAllCharsLao.Add("ຮ"c)
        lstAllCharsLao.Add("໋"c)
        lstAllCharsLao.Add("໊"c)
        lstAllCharsLao.Add("້"c)
        lstAllCharsLao.Add("່"c)
        lstAllCharsLao.Add("ິ"c)
        lstAllCharsLao.Add("ີ"c)
        lstAllCharsLao.Add("ຶ"c)
        lstAllCharsLao.Add("ື"c)
        lstAllCharsLao.Add("ັ"c)
        lstAllCharsLao.Add("ົ"c)
        lstAllCharsLao.Add("ໍ"c)
        lstAllCharsLao.Add("ຸ"c)
        lstAllCharsLao.Add("ູ"c)
        lstAllCharsLao.Add("ະ"c)
        lstAllCharsLao.Add("າ"c)
        lstAllCharsLao.Add("ຍ"c)
        lstAllCharsLao.Add("ອ"c)
        lstAllCharsLao.Add("ວ"c)
        lstAllCharsLao.Add("ຽ"c)
        lstAllCharsLao.Add("ຳ"c)
        lstAllCharsLao.Add("ະ"c)
        lstAllCharsLao.Add("ກ"c)
        lstAllCharsLao.Add("ງ"c)
        lstAllCharsLao.Add("ຍ"c)
        lstAllCharsLao.Add("ດ"c)
        lstAllCharsLao.Add("ນ"c)
        lstAllCharsLao.Add("ບ"c)
        lstAllCharsLao.Add("ມ"c)
        lstAllCharsLao.Add("ວ"c)
        lstAllCharsLao.Add("ໆ"c)

        ' Return value
        Dim rtn As List(Of Char)

        ' Select list
        Select Case enumLaoCharsListName

            Case LaoCharsListName.lstSiin1
                rtn = lstLaoChars1
            Case LaoCharsListName.lstSiin2
                rtn = lstLaoChars2
            Case LaoCharsListName.lstSeichoMark
                rtn = lstLaoSeichoMark
            Case LaoCharsListName.lstBoinLeft
                rtn = lstLaoBoinLeft
            Case LaoCharsListName.lstBoinTop
                rtn = lstLaoBoinTop
            Case LaoCharsListName.lstBoinBottom
                rtn = lstLaoBoinBottom
            Case LaoCharsListName.lstBoinRight1
                rtn = lstLaoBoinRight1
            Case LaoCharsListName.lstBoinRight2
                rtn = lstLaoBoinRight2
            Case LaoCharsListName.lstMatsuSiin
                rtn = lstLaoMatsuSiin
            Case LaoCharsListName.lstRepeatChar
                rtn = lstRepeatChars
            Case LaoCharsListName.lstAllCharsLao
                rtn = lstAllCharsLao

            Case Else
                Throw New System.ApplicationException("Application Exception Error.")

        End Select

        ' Return value
        Return rtn

    End Function

    ''' <summary>
    ''' Normalizes the order of Lao marks before syllables are cut. It removes zero-width spaces,
    ''' puts a tone mark after an upper or lower vowel sign, builds ຳ from its two-part spellings
    ''' with any tone mark before it, joins a doubled ເ into ແ, and puts tone marks before ຽ. Both
    ''' InsertSyllableMark and ConvertSyllabledLao2Tenji call it, so their patterns can assume these
    ''' orders.
    ''' </summary>
    Private Shared Function modifyLaoString(ByVal strTarget As String) As String

        ' Remove zero width space ZWSP
        Dim strZWSP As Char = ChrW(&H200B)
        ' Zero-width spaces are dropped so they cannot interrupt the character-by-character
        ' syllable tests.
        strTarget = strTarget.Replace(strZWSP, "")

        ' Put tone marks after vowels
        strTarget = Regex.Replace(strTarget, "[່-໋][ັິ-ົໍ]", AddressOf TY900)

        ' Normalize ຳ
        strTarget = strTarget.Replace("ໍາ", "ຳ")
        ' Spellings with a tone mark between ໍ and າ become tone mark plus ຳ. The plain ໍາ
        ' replacement before this cannot match them, because the tone mark sits between the two
        ' parts.
        strTarget = strTarget.Replace("ໍ່າ", "່ຳ")
        strTarget = strTarget.Replace("ໍ້າ", "້ຳ")
        strTarget = strTarget.Replace("ໍ໊າ", "໊ຳ")
        strTarget = strTarget.Replace("ໍ໋າ", "໋ຳ")
        ' The reversed spelling າໍ is also accepted. A space before ຳ is removed, so ຳ attaches to
        ' the preceding consonant.
        strTarget = strTarget.Replace("າໍ", "ຳ")
        strTarget = strTarget.Replace(" ຳ", "ຳ")
        ' A tone mark written after ຳ is moved in front of it, the same order the lines above
        ' produce.
        strTarget = strTarget.Replace("ຳ່", "່ຳ")
        strTarget = strTarget.Replace("ຳ້", "້ຳ")
        strTarget = strTarget.Replace("ຳ໊", "໊ຳ")
        strTarget = strTarget.Replace("ຳ໋", "໋ຳ")

        ' Normalize ແ
        strTarget = strTarget.Replace("ເເ", "ແ")

        ' Normalize ຽ
        strTarget = strTarget.Replace("ຽ່", "່ຽ")
        ' A tone mark after ຽ is moved in front of it, the order the ຽ syllable patterns expect.
        strTarget = strTarget.Replace("ຽ້", "້ຽ")
        strTarget = strTarget.Replace("ຽ໊", "໊ຽ")
        strTarget = strTarget.Replace("ຽ໋", "໋ຽ")

        Return strTarget

    End Function

    ''' <summary>
    ''' Returns the character at intIndex, or ChrW(0) when intIndex is past the end. The lookahead
    ''' tests rely on ChrW(0) matching none of the character sets, so looking beyond the line end
    ''' simply fails the test.
    ''' </summary>
    Private Shared Function getChar(ByVal strTarget As String, ByVal intIndex As Integer) As Char
        ' Checked target string length
        If strTarget.Length - 1 >= intIndex Then
            ' Is In
            Return strTarget(intIndex)
        Else
            ' Is Out
            Return ChrW(0)
        End If
    End Function

    ''' <summary>
    ''' Decides whether the letter at intIndex closes the current syllable. It must be in the
    ''' final-consonant set, and it must not be followed by a tone mark or by a vowel sign other
    ''' than ອ and ວ. Before ອ or ວ it is also rejected when a final consonant other than ວ comes
    ''' right after them. In 'ເກີນ ' the ນ at index 3 is final; in 'ເກີນາ' it is not, because າ
    ''' follows.
    ''' </summary>
    Private Shared Function isMatsuSiin(ByVal strTarget As String, ByVal intIndex As Integer) As Boolean

        ' ****
        ' *** TARGET LIST CREATE
        ' ****

        ' Final consonants list
        Dim lstMatsuSiin As List(Of Char) = getLaoCharsList(LaoCharsListName.lstMatsuSiin)

        ' Marks list
        Dim lstMarks As List(Of Char) = getLaoCharsList(LaoCharsListName.lstSeichoMark)

        ' Vowels list(top, bottom and right)
        Dim lstBoinSimpleTop As List(Of Char) = getLaoCharsList(LaoCharsListName.lstBoinTop)
        Dim lstBoinSimpleBottom As List(Of Char) = getLaoCharsList(LaoCharsListName.lstBoinBottom)
        Dim lstBoinSimpleMoveRightPart1 As List(Of Char) = getLaoCharsList(LaoCharsListName.lstBoinRight1)

        ' Vowels list(full simple vowels)
        Dim lstBoinSimpleAll As New List(Of Char)
        lstBoinSimpleAll.AddRange(lstBoinSimpleTop)
        lstBoinSimpleAll.AddRange(lstBoinSimpleBottom)
        lstBoinSimpleAll.AddRange(lstBoinSimpleMoveRightPart1)

        ' Add ວ
        If lstBoinSimpleAll.Contains("ວ"c) = False Then
            lstBoinSimpleAll.Add("ວ"c)
        End If

        ' Target characters
        Dim strBoinO As Char = "ອ"c
        Dim strBoinV As Char = "ວ"c

        ' ****
        ' *** MATSU SIIN CHECK
        ' ****

        Dim targetChar As Char = getChar(strTarget, intIndex)
        If lstMatsuSiin.Contains(targetChar) Then
            Dim nextChar As Char = getChar(strTarget, intIndex + 1)

            If lstMarks.Contains(nextChar) Then
                ' Followed by tone mark
                Return False
            ElseIf lstBoinSimpleAll.Contains(nextChar) And Not (nextChar = strBoinO) And Not (nextChar = strBoinV) Then
                ' Followed by vowel
                Return False
            Else
                ' Traced: for 'ນວນ' at index 0, ວ is followed by the final ນ, so the result is
                ' False; for 'ນວ ' at index 0 the character after ວ is a space, so the result is
                ' True.
                If nextChar = "ວ"c Or nextChar = "ອ"c Then
                    Dim nextChar2 As Char = getChar(strTarget, intIndex + 2)
                    If lstMatsuSiin.Contains(nextChar2) And Not (nextChar2 = strBoinV) Then
                        Return False
                    End If
                End If
                Return True
            End If
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Cuts one syllable that starts at intIndex and returns it, leaving intIndex on the syllable's
    ''' last character. A decision tree keyed on the first character (ເ, ແ or ໂ, ໃ or ໄ, or a
    ''' consonant) looks ahead with getChar and isMatsuSiin to choose a tentative end i. A copy loop
    ''' then takes characters from intIndex up to i. intErrorIndex gets the start index for an
    ''' unparseable syllable and otherwise a negative code naming the branch taken.
    ''' </summary>
    Private Shared Function getStringSyllableLao(ByVal strLine As String, ByRef intIndex As Integer, ByRef intErrorIndex As Integer) As String

        ' ****
        ' *** TARGET LIST CREATE
        ' ****

        ' Lao characters list
        Dim lstLaoChars1 As List(Of Char) = getLaoCharsList(LaoCharsListName.lstSiin1)
        Dim lstLaoSeichoMark As List(Of Char) = getLaoCharsList(LaoCharsListName.lstSeichoMark)

        Dim lstBoinLeft As List(Of Char) = getLaoCharsList(LaoCharsListName.lstBoinLeft)
        Dim lstBoinTop As List(Of Char) = getLaoCharsList(LaoCharsListName.lstBoinTop)
        Dim lstBoinBottom As List(Of Char) = getLaoCharsList(LaoCharsListName.lstBoinBottom)
        Dim lstBoinRight1 As List(Of Char) = getLaoCharsList(LaoCharsListName.lstBoinRight1)
        Dim lstBoinRight2 As List(Of Char) = getLaoCharsList(LaoCharsListName.lstBoinRight2)

        Dim lstMatsuSiin As List(Of Char) = getLaoCharsList(LaoCharsListName.lstMatsuSiin)
        Dim lstRepeatChars As List(Of Char) = getLaoCharsList(LaoCharsListName.lstRepeatChar)
        Dim lstCharsLao As List(Of Char) = getLaoCharsList(LaoCharsListName.lstAllCharsLao)


        ' Add ຼ to Siin1
        If lstLaoChars1.Contains("ຼ"c) = False Then
            ' ຼ is added to this call's copy of the initial-consonant set, so it counts as a
            ' consonant in the tests below.
            lstLaoChars1.Add("ຼ"c)
        End If


        ' Vowel signs list create
        Dim lstMarksTargetRightMatches As New List(Of Char)

        ' Vowel parts that can follow a consonant: upper, lower and right vowels, plus ວ. The
        ' branches use the set to test what comes after the initial consonants or a tone mark.
        lstMarksTargetRightMatches.AddRange(lstBoinTop)
        lstMarksTargetRightMatches.AddRange(lstBoinBottom)
        lstMarksTargetRightMatches.AddRange(lstBoinRight1)

        ' Add ວ
        If lstMarksTargetRightMatches.Contains("ວ"c) = False Then
            lstMarksTargetRightMatches.Add("ວ"c)
        End If

        Dim lstPredictCounterpart As New List(Of Char)
        lstPredictCounterpart.Add("ງ"c)
        lstPredictCounterpart.Add("ຍ"c)
        lstPredictCounterpart.Add("ນ"c)
        lstPredictCounterpart.Add("ມ"c)
        lstPredictCounterpart.Add("ຣ"c)
        lstPredictCounterpart.Add("ລ"c)

        ' Target characters
        Dim strLaoO As Char = "ອ"c
        Dim strLaoV As Char = "ວ"c
        Dim strLaoA1 As Char = "ະ"c
        Dim strLaoA2 As Char = "າ"c
        Dim strLaoEY As Char = "ຽ"c
        Dim strLaoT1 As Char = "ັ"c
        Dim strLaoO2 As Char = "ົ"c
        Dim strLaoIm As Char = "ໍ"c
        Dim strLaoI1 As Char = "ິ"c
        Dim strLaoI2 As Char = "ີ"c
        Dim strLaoWha As Char = "ຶ"c
        Dim strLaoWhf As Char = "ື"c
        Dim strLaoU1 As Char = "ຸ"c
        Dim strLaoU2 As Char = "ູ"c
        Dim strLaoAm As Char = "ຳ"c
        Dim strLaoY As Char = "ຍ"c

        ' Consonant cluster lists
        Dim matchChars1 As New List(Of Char)
        Dim matchChars2 As New List(Of Char)
        Dim matchChars3 As New List(Of Char)
        Dim matchChars4 As New List(Of Char)
        Dim matchChars5 As New List(Of Char)
        Dim matchChars6 As New List(Of Char)

        ' Three kinds of initial cluster are recognized: ຫ followed by a letter from matchChars2,
        ' a letter from matchChars3 followed by ວ, and a letter from matchChars5 followed by ຣ, ລ
        ' or ຼ. VB's And binds tighter than Or, so each cluster test below reads as three
        ' alternative pairs.
        matchChars1.Add("ຫ"c)

        matchChars2.Add("ງ"c)
        matchChars2.Add("ຍ"c)
        matchChars2.Add("ນ"c)
        matchChars2.Add("ມ"c)
        matchChars2.Add("ລ"c)
        matchChars2.Add("ວ"c)
        matchChars2.Add("ຼ"c)

        matchChars3.Add("ກ"c)
        matchChars3.Add("ຂ"c)
        matchChars3.Add("ຄ"c)
        matchChars3.Add("ງ"c)
        matchChars3.Add("ຈ"c)
        matchChars3.Add("ສ"c)
        matchChars3.Add("ຊ"c)
        matchChars3.Add("ຖ"c)
        matchChars3.Add("ທ"c)
        matchChars3.Add("ລ"c)
        matchChars3.Add("ອ"c)
        matchChars3.Add("ຮ"c)
        matchChars3.Add("ຕ"c)

        matchChars4.Add("ວ"c)

        matchChars5.Add("ກ"c)
        matchChars5.Add("ຂ"c)
        matchChars5.Add("ຄ"c)
        matchChars5.Add("ງ"c)
        matchChars5.Add("ຈ"c)
        matchChars5.Add("ສ"c)
        matchChars5.Add("ຊ"c)
        matchChars5.Add("ຍ"c)
        matchChars5.Add("ດ"c)
        matchChars5.Add("ຕ"c)
        matchChars5.Add("ຖ"c)
        matchChars5.Add("ທ"c)
        matchChars5.Add("ນ"c)
        matchChars5.Add("ບ"c)
        matchChars5.Add("ປ"c)
        matchChars5.Add("ຜ"c)
        matchChars5.Add("ຝ"c)
        matchChars5.Add("ພ"c)
        matchChars5.Add("ຟ"c)
        matchChars5.Add("ມ"c)
        matchChars5.Add("ຢ"c)
        matchChars5.Add("ວ"c)
        matchChars5.Add("ອ"c)
        matchChars5.Add("ຮ"c)

        matchChars6.Add("ຣ"c)
        matchChars6.Add("ລ"c)
        matchChars6.Add("ຼ"c)


        ' ****
        ' *** GET ONE SYLLABLE
        ' ****

        ' String of one syllable
        Dim sbSymbol As New StringBuilder

        ' Repeat mark is one syllable
        Dim i As Integer = intIndex
        ' ໆ is returned alone as a complete syllable, with no error, and intIndex stays on it.
        If lstRepeatChars.Contains(strLine(i)) Then
            sbSymbol.Append(strLine(i))
            intIndex = i
            Return sbSymbol.ToString
        End If

        Select Case strLine(i)

            ' ເ must be followed by a consonant. Otherwise ເ alone is returned and reported as an
            ' error at its own index.
            Case "ເ"c
                ' Not followed by a consonant
                If lstLaoChars1.Contains(getChar(strLine, i + 1)) = False Then
                    intErrorIndex = i
                    sbSymbol.Append(strLine(i))
                    intIndex = i
                    Return sbSymbol.ToString
                End If

                ' When the character two places on is not a consonant, ເ has a single initial. The
                ' branches below match the vowel pattern that follows, and the first match sets
                ' how far i reaches.
                If lstLaoChars1.Contains(getChar(strLine, i + 2)) = False Then
                    ' Single consonant
                    If getChar(strLine, i + 2) = strLaoA1 Then
                        i = i + 2
                        intErrorIndex = -1004
                    ElseIf getChar(strLine, i + 2) = strLaoA2 And getChar(strLine, i + 3) = strLaoA1 Then
                        i = i + 3
                        intErrorIndex = -1005
                    ElseIf getChar(strLine, i + 2) = strLaoO2 And lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) And getChar(strLine, i + 4) = strLaoA2 Then
                        i = i + 4
                        intErrorIndex = -1006
                    ElseIf getChar(strLine, i + 2) = strLaoO2 And getChar(strLine, i + 3) = strLaoA2 Then
                        i = i + 3
                        intErrorIndex = -1007
                    ElseIf getChar(strLine, i + 2) = strLaoT1 And lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) And lstMatsuSiin.Contains(getChar(strLine, i + 4)) Then
                        i = i + 4
                        intErrorIndex = -1008
                    ElseIf getChar(strLine, i + 2) = strLaoT1 And lstMatsuSiin.Contains(getChar(strLine, i + 3)) Then
                        i = i + 3
                        intErrorIndex = -1009
                    ElseIf (getChar(strLine, i + 2) = strLaoI1 Or getChar(strLine, i + 2) = strLaoI2) And lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) And lstMatsuSiin.Contains(getChar(strLine, i + 4)) Then
                        ' The final consonant is included only when isMatsuSiin accepts it.
                        ' Otherwise the syllable ends at the tone mark and the consonant starts
                        ' the next syllable.
                        i = i + If(isMatsuSiin(strLine, i + 4), 4, 3)
                        intErrorIndex = -1010
                    ElseIf (getChar(strLine, i + 2) = strLaoI1 Or getChar(strLine, i + 2) = strLaoI2) And lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) Then
                        i = i + 3
                        intErrorIndex = -1011
                    ElseIf (getChar(strLine, i + 2) = strLaoI1 Or getChar(strLine, i + 2) = strLaoI2) And lstMatsuSiin.Contains(getChar(strLine, i + 3)) Then
                        ' Traced on 'ເກີນ ': ີ is followed by ນ, and isMatsuSiin accepts ນ because
                        ' a space follows, so i becomes 3 and the syllable is 'ເກີນ'. In 'ເກີນາ'
                        ' isMatsuSiin rejects it and i becomes 2.
                        i = i + If(isMatsuSiin(strLine, i + 3), 3, 2)
                        intErrorIndex = -1012
                    ElseIf getChar(strLine, i + 2) = strLaoI1 Or getChar(strLine, i + 2) = strLaoI2 Then
                        i = i + 2
                        intErrorIndex = -1013
                    ElseIf (getChar(strLine, i + 2) = strLaoWha Or getChar(strLine, i + 2) = strLaoWhf) And lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) And getChar(strLine, i + 4) = strLaoO And lstMatsuSiin.Contains(getChar(strLine, i + 5)) Then
                        i = i + If(isMatsuSiin(strLine, i + 5), 5, 4)
                        intErrorIndex = -1014
                    ElseIf (getChar(strLine, i + 2) = strLaoWha Or getChar(strLine, i + 2) = strLaoWhf) And lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) And getChar(strLine, i + 4) = strLaoO Then
                        i = i + 4
                        intErrorIndex = -1015
                    ElseIf (getChar(strLine, i + 2) = strLaoWha Or getChar(strLine, i + 2) = strLaoWhf) And getChar(strLine, i + 3) = strLaoO And lstMatsuSiin.Contains(getChar(strLine, i + 4)) Then
                        i = i + If(isMatsuSiin(strLine, i + 4), 4, 3)
                        intErrorIndex = -1016
                    ElseIf (getChar(strLine, i + 2) = strLaoWha Or getChar(strLine, i + 2) = strLaoWhf) And getChar(strLine, i + 3) = strLaoO Then
                        i = i + 3
                        intErrorIndex = -1017
                    ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 2)) And lstMatsuSiin.Contains(getChar(strLine, i + 3)) Then
                        i = i + If(isMatsuSiin(strLine, i + 3), 3, 2)
                        intErrorIndex = -1018
                    ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 2)) Then
                        i = i + 2
                        intErrorIndex = -1019
                    Else
                        ' No vowel pattern matched, so the syllable is ເ plus its consonant.
                        i = i + 1
                        intErrorIndex = -1019999
                    End If
                Else
                    ' Two consonants
                    Dim getChar3_1 As Char = getChar(strLine, i + 1)
                    Dim getChar3_2 As Char = getChar(strLine, i + 2)

                    ' A cluster followed by a final other than ວ that isMatsuSiin accepts gives a
                    ' closed syllable: ເ, two initials and the final.
                    If (matchChars1.Contains(getChar3_1) And matchChars2.Contains(getChar3_2) Or matchChars3.Contains(getChar3_1) And matchChars4.Contains(getChar3_2) Or matchChars5.Contains(getChar3_1) And matchChars6.Contains(getChar3_2)) And _
                       (lstMatsuSiin.Contains(getChar(strLine, i + 3)) And getChar(strLine, i + 3) <> strLaoV) And isMatsuSiin(strLine, i + 3) Then
                        i = i + 3
                        intErrorIndex = -1020010
                    ElseIf lstMatsuSiin.Contains(getChar3_2) And isMatsuSiin(strLine, i + 2) Then
                        i = i + 2
                        intErrorIndex = -1020
                    ElseIf Not (matchChars1.Contains(getChar3_1) And matchChars2.Contains(getChar3_2) Or matchChars3.Contains(getChar3_1) And matchChars4.Contains(getChar3_2) Or matchChars5.Contains(getChar3_1) And matchChars6.Contains(getChar3_2)) Then
                        i = i + 1
                        intErrorIndex = -1021
                    ElseIf getChar(strLine, i + 3) = strLaoA2 And getChar(strLine, i + 4) = strLaoA1 Then
                        i = i + 4
                        intErrorIndex = -1023
                    ElseIf getChar(strLine, i + 3) = strLaoO And lstLaoSeichoMark.Contains(getChar(strLine, i + 4)) Then
                        ' i stops at the second consonant, so the ອ and its tone mark go to the
                        ' next syllable.
                        i = i + 2
                        intErrorIndex = -1025
                    ElseIf getChar(strLine, i + 3) = strLaoO And lstMarksTargetRightMatches.Contains(getChar(strLine, i + 4)) Then
                        i = i + 2
                        intErrorIndex = -1026
                    ElseIf getChar(strLine, i + 3) = strLaoO And (lstMatsuSiin.Contains(getChar(strLine, i + 4)) And getChar(strLine, i + 4) <> strLaoV) Then
                        i = i + 1
                        intErrorIndex = -1027
                    ElseIf getChar(strLine, i + 3) = strLaoV And lstLaoSeichoMark.Contains(getChar(strLine, i + 4)) Then
                        i = i + 2
                        intErrorIndex = -1029
                    ElseIf getChar(strLine, i + 3) = strLaoV And getChar(strLine, i + 4) = strLaoO And lstLaoSeichoMark.Contains(getChar(strLine, i + 5)) Then
                        i = i + 3
                        intErrorIndex = -1031
                    ElseIf getChar(strLine, i + 3) = strLaoV And getChar(strLine, i + 4) = strLaoO And lstMarksTargetRightMatches.Contains(getChar(strLine, i + 5)) Then
                        i = i + 3
                        intErrorIndex = -1032
                    ElseIf getChar(strLine, i + 3) = strLaoV And getChar(strLine, i + 4) = strLaoO And (lstMatsuSiin.Contains(getChar(strLine, i + 5)) And getChar(strLine, i + 5) <> strLaoV) Then
                        i = i + 2
                        intErrorIndex = -1033
                    ElseIf getChar(strLine, i + 3) = strLaoV And getChar(strLine, i + 4) = strLaoV And lstLaoSeichoMark.Contains(getChar(strLine, i + 5)) Then
                        i = i + 3
                        intErrorIndex = -1035
                    ElseIf getChar(strLine, i + 3) = strLaoV And getChar(strLine, i + 4) = strLaoV And getChar(strLine, i + 5) = strLaoO And (lstMatsuSiin.Contains(getChar(strLine, i + 6)) And getChar(strLine, i + 6) <> strLaoV) Then
                        i = i + 3
                        intErrorIndex = -1036
                    ElseIf getChar(strLine, i + 3) = strLaoV And getChar(strLine, i + 4) = strLaoV And lstMarksTargetRightMatches.Contains(getChar(strLine, i + 5)) Then
                        i = i + 3
                        intErrorIndex = -1037
                    ElseIf getChar(strLine, i + 3) = strLaoV And getChar(strLine, i + 4) = strLaoV And (lstMatsuSiin.Contains(getChar(strLine, i + 5)) And getChar(strLine, i + 5) <> strLaoV) Then
                        i = i + 2
                        intErrorIndex = -1038
                    ElseIf getChar(strLine, i + 3) = strLaoV And lstMarksTargetRightMatches.Contains(getChar(strLine, i + 4)) Then
                        i = i + 2
                        intErrorIndex = -1039
                    ElseIf getChar(strLine, i + 3) = strLaoV And (lstMatsuSiin.Contains(getChar(strLine, i + 4)) And getChar(strLine, i + 4) <> strLaoV) Then
                        ' When the letter after ວ is a final that isMatsuSiin accepts, i stays on
                        ' the first consonant; otherwise the cut includes the ວ.
                        i = i + If(isMatsuSiin(strLine, i + 4), 1, 3)
                        intErrorIndex = -1040
                    ElseIf getChar(strLine, i + 3) = strLaoV Then
                        i = i + 3
                        intErrorIndex = -1041
                    ElseIf getChar(strLine, i + 3) = strLaoO2 And lstLaoSeichoMark.Contains(getChar(strLine, i + 4)) And getChar(strLine, i + 5) = strLaoA2 Then
                        i = i + 5
                        intErrorIndex = -1042
                    ElseIf getChar(strLine, i + 3) = strLaoO2 And getChar(strLine, i + 4) = strLaoA2 Then
                        i = i + 4
                        intErrorIndex = -1043
                    ElseIf getChar(strLine, i + 3) = strLaoT1 And lstLaoSeichoMark.Contains(getChar(strLine, i + 4)) And lstMatsuSiin.Contains(getChar(strLine, i + 5)) Then
                        i = i + 1
                        intErrorIndex = -1044
                    ElseIf getChar(strLine, i + 3) = strLaoT1 And lstMatsuSiin.Contains(getChar(strLine, i + 4)) Then
                        i = i + 1
                        intErrorIndex = -1045
                    ElseIf (getChar(strLine, i + 3) = strLaoWha Or getChar(strLine, i + 3) = strLaoWhf) And lstLaoSeichoMark.Contains(getChar(strLine, i + 4)) And getChar(strLine, i + 5) = strLaoO And lstMarksTargetRightMatches.Contains(getChar(strLine, i + 6)) Then
                        i = i + 1
                        intErrorIndex = -1046
                    ElseIf (getChar(strLine, i + 3) = strLaoWha Or getChar(strLine, i + 3) = strLaoWhf) And lstLaoSeichoMark.Contains(getChar(strLine, i + 4)) And getChar(strLine, i + 5) = strLaoO And lstLaoSeichoMark.Contains(getChar(strLine, i + 6)) Then
                        i = i + 1
                        intErrorIndex = -1047
                    ElseIf (getChar(strLine, i + 3) = strLaoWha Or getChar(strLine, i + 3) = strLaoWhf) And lstLaoSeichoMark.Contains(getChar(strLine, i + 4)) And getChar(strLine, i + 5) = strLaoO And lstMatsuSiin.Contains(getChar(strLine, i + 6)) Then
                        i = i + If(isMatsuSiin(strLine, i + 6), 6, 5)
                        intErrorIndex = -1048
                    ElseIf (getChar(strLine, i + 3) = strLaoWha Or getChar(strLine, i + 3) = strLaoWhf) And lstLaoSeichoMark.Contains(getChar(strLine, i + 4)) And getChar(strLine, i + 5) = strLaoO Then
                        i = i + 5
                        intErrorIndex = -1049
                    ElseIf (getChar(strLine, i + 3) = strLaoWha Or getChar(strLine, i + 3) = strLaoWhf) And getChar(strLine, i + 4) = strLaoO And (getChar(strLine, i + 5) = strLaoO Or getChar(strLine, i + 5) = strLaoV) And lstLaoSeichoMark.Contains(getChar(strLine, i + 6)) Then
                        i = i + 4
                        intErrorIndex = -10500141
                    ElseIf (getChar(strLine, i + 3) = strLaoWha Or getChar(strLine, i + 3) = strLaoWhf) And getChar(strLine, i + 4) = strLaoO And (getChar(strLine, i + 5) = strLaoO Or getChar(strLine, i + 5) = strLaoV) And lstMarksTargetRightMatches.Contains(getChar(strLine, i + 6)) Then
                        i = i + 4
                        intErrorIndex = -10500142
                    ElseIf (getChar(strLine, i + 3) = strLaoWha Or getChar(strLine, i + 3) = strLaoWhf) And getChar(strLine, i + 4) = strLaoO And lstMarksTargetRightMatches.Contains(getChar(strLine, i + 5)) Then
                        i = i + 1
                        intErrorIndex = -1050
                    ElseIf (getChar(strLine, i + 3) = strLaoWha Or getChar(strLine, i + 3) = strLaoWhf) And getChar(strLine, i + 4) = strLaoO And lstLaoSeichoMark.Contains(getChar(strLine, i + 5)) Then
                        i = i + 1
                        intErrorIndex = -1051
                    ElseIf (getChar(strLine, i + 3) = strLaoWha Or getChar(strLine, i + 3) = strLaoWhf) And getChar(strLine, i + 4) = strLaoO And lstMatsuSiin.Contains(getChar(strLine, i + 5)) Then
                        i = i + If(isMatsuSiin(strLine, i + 5), 5, 4)
                        intErrorIndex = -1052
                    ElseIf (getChar(strLine, i + 3) = strLaoWha Or getChar(strLine, i + 3) = strLaoWhf) And getChar(strLine, i + 4) = strLaoO Then
                        i = i + 4
                        intErrorIndex = -1053
                    ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) And getChar(strLine, i + 4) = strLaoV And (lstMarksTargetRightMatches.Contains(getChar(strLine, i + 5)) And getChar(strLine, i + 5) <> strLaoO And getChar(strLine, i + 5) <> strLaoV) Then
                        i = i + 3
                        intErrorIndex = -1056
                    ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) And getChar(strLine, i + 4) = strLaoV And lstLaoSeichoMark.Contains(getChar(strLine, i + 5)) Then
                        i = i + 3
                        intErrorIndex = -1057
                    ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) And getChar(strLine, i + 4) = strLaoV And (getChar(strLine, i + 5) = strLaoO Or getChar(strLine, i + 5) = strLaoV) And lstMarksTargetRightMatches.Contains(getChar(strLine, i + 6)) Then
                        i = i + 4
                        intErrorIndex = -1059
                    ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) And getChar(strLine, i + 4) = strLaoV And (getChar(strLine, i + 5) = strLaoO Or getChar(strLine, i + 5) = strLaoV) And lstLaoSeichoMark.Contains(getChar(strLine, i + 6)) Then
                        i = i + 4
                        intErrorIndex = -1060
                    ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) And getChar(strLine, i + 4) = strLaoV And (getChar(strLine, i + 5) = strLaoO Or getChar(strLine, i + 5) = strLaoV) And (lstMatsuSiin.Contains(getChar(strLine, i + 6)) And getChar(strLine, i + 6) <> strLaoV) Then
                        i = i + 3
                        intErrorIndex = -1061
                    ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) And getChar(strLine, i + 4) = strLaoV And (lstMatsuSiin.Contains(getChar(strLine, i + 5)) And getChar(strLine, i + 5) <> strLaoV) Then
                        i = i + If(isMatsuSiin(strLine, i + 5), 1, 4)
                        intErrorIndex = -1062
                    ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) And getChar(strLine, i + 4) = strLaoV Then
                        i = i + 4
                        intErrorIndex = -1063
                    ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) And getChar(strLine, i + 4) = strLaoO And lstMarksTargetRightMatches.Contains(getChar(strLine, i + 5)) Then
                        i = i + 3
                        intErrorIndex = -1065
                    ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) And getChar(strLine, i + 4) = strLaoO And lstLaoSeichoMark.Contains(getChar(strLine, i + 5)) Then
                        i = i + 3
                        intErrorIndex = -1066
                    ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) And getChar(strLine, i + 4) = strLaoO And (lstMatsuSiin.Contains(getChar(strLine, i + 5)) And getChar(strLine, i + 5) <> strLaoV) Then
                        i = i + 1
                        intErrorIndex = -1067
                    ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) And lstMarksTargetRightMatches.Contains(getChar(strLine, i + 4)) Then
                        i = i + 1
                        intErrorIndex = -1068
                    ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) And (lstMatsuSiin.Contains(getChar(strLine, i + 4)) And getChar(strLine, i + 4) <> strLaoO And getChar(strLine, i + 4) <> strLaoV) Then
                        i = i + If(isMatsuSiin(strLine, i + 4), 4, 3)
                        intErrorIndex = -1069
                    ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) Then
                        i = i + 3
                        intErrorIndex = -1070
                    ElseIf lstMarksTargetRightMatches.Contains(getChar(strLine, i + 3)) Then
                        i = i + 1
                        intErrorIndex = -1071
                    Else
                        ' No pattern after the cluster: ເ and the two consonants form the
                        ' syllable.
                        i = i + 2
                        intErrorIndex = -1073
                    End If

                End If

            ' ແ and ໂ follow the same scheme as ເ, with their own vowel patterns; the first two
            ' single-initial branches apply only to ແ.
            Case "ແ"c, "ໂ"c
                ' Not followed by a consonant
                If lstLaoChars1.Contains(getChar(strLine, i + 1)) = False Then
                    intErrorIndex = i
                    sbSymbol.Append(strLine(i))
                    intIndex = i
                    Return sbSymbol.ToString
                End If

                If lstLaoChars1.Contains(getChar(strLine, i + 2)) = False Then
                    ' Single consonant
                    If getChar(strLine, i) = "ແ"c And getChar(strLine, i + 2) = strLaoT1 And lstMatsuSiin.Contains(getChar(strLine, i + 3)) Then
                        i = i + 3
                        intErrorIndex = -2003
                    ElseIf getChar(strLine, i) = "ແ"c And getChar(strLine, i + 2) = strLaoT1 And lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) And lstMatsuSiin.Contains(getChar(strLine, i + 4)) Then
                        i = i + 4
                        intErrorIndex = -2004
                    ElseIf getChar(strLine, i + 2) = strLaoA1 Then
                        i = i + 2
                        intErrorIndex = -2006
                    ElseIf getChar(strLine, i + 2) = strLaoT1 And (getChar(strLine, i + 3) = strLaoY Or getChar(strLine, i + 3) = strLaoV) Then
                        i = i + 3
                        intErrorIndex = -2007
                    ElseIf getChar(strLine, i + 2) = strLaoT1 And lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) And (getChar(strLine, i + 4) = strLaoY Or getChar(strLine, i + 4) = strLaoV) Then
                        i = i + 4
                        intErrorIndex = -2008
                    ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 2)) And lstMatsuSiin.Contains(getChar(strLine, i + 3)) Then
                        i = i + If(isMatsuSiin(strLine, i + 3), 3, 2)
                        intErrorIndex = -2009
                    ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 2)) Then
                        i = i + 2
                        intErrorIndex = -2010
                    Else
                        ' No vowel pattern matched, so the syllable is the left vowel plus its
                        ' consonant.
                        i = i + 1
                        intErrorIndex = -2010999
                    End If
                Else
                    ' Two consonants
                    Dim getChar3_1 As Char = getChar(strLine, i + 1)
                    Dim getChar3_2 As Char = getChar(strLine, i + 2)

                    If (matchChars1.Contains(getChar3_1) And matchChars2.Contains(getChar3_2) Or matchChars3.Contains(getChar3_1) And matchChars4.Contains(getChar3_2) Or matchChars5.Contains(getChar3_1) And matchChars6.Contains(getChar3_2)) And _
                       (lstMatsuSiin.Contains(getChar(strLine, i + 3)) And getChar(strLine, i + 3) <> strLaoV) And isMatsuSiin(strLine, i + 3) Then
                        i = i + 3
                        intErrorIndex = -2011010
                    ElseIf lstMatsuSiin.Contains(getChar3_2) And isMatsuSiin(strLine, i + 2) Then
                        i = i + 2
                        intErrorIndex = -2011
                    ElseIf Not (matchChars1.Contains(getChar3_1) And matchChars2.Contains(getChar3_2) Or matchChars3.Contains(getChar3_1) And matchChars4.Contains(getChar3_2) Or matchChars5.Contains(getChar3_1) And matchChars6.Contains(getChar3_2)) Then
                        i = i + 1
                        intErrorIndex = -2012
                    ElseIf getChar(strLine, i + 3) = strLaoO And lstLaoSeichoMark.Contains(getChar(strLine, i + 4)) Then
                        i = i + 2
                        intErrorIndex = -2015
                    ElseIf getChar(strLine, i + 3) = strLaoO And lstMarksTargetRightMatches.Contains(getChar(strLine, i + 4)) Then
                        i = i + 2
                        intErrorIndex = -2016
                    ElseIf getChar(strLine, i + 3) = strLaoO And lstMatsuSiin.Contains(getChar(strLine, i + 4)) Then
                        i = i + 1
                        intErrorIndex = -2017
                    ElseIf getChar(strLine, i + 3) = strLaoV And lstLaoSeichoMark.Contains(getChar(strLine, i + 4)) Then
                        i = i + 2
                        intErrorIndex = -2019
                    ElseIf getChar(strLine, i + 3) = strLaoV And getChar(strLine, i + 4) = strLaoO And lstLaoSeichoMark.Contains(getChar(strLine, i + 5)) Then
                        i = i + 3
                        intErrorIndex = -2021
                    ElseIf getChar(strLine, i + 3) = strLaoV And getChar(strLine, i + 4) = strLaoO And lstMarksTargetRightMatches.Contains(getChar(strLine, i + 5)) Then
                        i = i + 3
                        intErrorIndex = -2022
                    ElseIf getChar(strLine, i + 3) = strLaoV And getChar(strLine, i + 4) = strLaoO And (lstMatsuSiin.Contains(getChar(strLine, i + 5)) And getChar(strLine, i + 5) <> strLaoV) Then
                        i = i + 2
                        intErrorIndex = -2023
                    ElseIf getChar(strLine, i + 3) = strLaoV And getChar(strLine, i + 4) = strLaoV And lstLaoSeichoMark.Contains(getChar(strLine, i + 5)) Then
                        i = i + 3
                        intErrorIndex = -2025
                    ElseIf getChar(strLine, i + 3) = strLaoV And getChar(strLine, i + 4) = strLaoV And getChar(strLine, i + 5) = strLaoO And (lstMatsuSiin.Contains(getChar(strLine, i + 6)) And getChar(strLine, i + 6) <> strLaoV) Then
                        i = i + 3
                        intErrorIndex = -2026
                    ElseIf getChar(strLine, i + 3) = strLaoV And getChar(strLine, i + 4) = strLaoV And lstMarksTargetRightMatches.Contains(getChar(strLine, i + 5)) Then
                        i = i + 3
                        intErrorIndex = -2027
                    ElseIf getChar(strLine, i + 3) = strLaoV And getChar(strLine, i + 4) = strLaoV And (lstMatsuSiin.Contains(getChar(strLine, i + 5)) And getChar(strLine, i + 5) <> strLaoV) Then
                        i = i + 2
                        intErrorIndex = -2028
                    ElseIf getChar(strLine, i + 3) = strLaoV And lstMarksTargetRightMatches.Contains(getChar(strLine, i + 4)) Then
                        i = i + 2
                        intErrorIndex = -2029
                    ElseIf getChar(strLine, i + 3) = strLaoV And (lstMatsuSiin.Contains(getChar(strLine, i + 4)) And getChar(strLine, i + 4) <> strLaoV) Then
                        i = i + If(isMatsuSiin(strLine, i + 4), 1, 3)
                        intErrorIndex = -2030
                    ElseIf getChar(strLine, i + 3) = strLaoV Then
                        i = i + 3
                        intErrorIndex = -2031
                    ElseIf getChar(strLine, i + 3) = strLaoT1 And lstLaoSeichoMark.Contains(getChar(strLine, i + 4)) And lstMatsuSiin.Contains(getChar(strLine, i + 5)) Then
                        i = i + 1
                        intErrorIndex = -2033
                    ElseIf getChar(strLine, i + 3) = strLaoT1 And lstMatsuSiin.Contains(getChar(strLine, i + 4)) Then
                        i = i + 1
                        intErrorIndex = -2034
                    ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) And getChar(strLine, i + 4) = strLaoV And (lstMarksTargetRightMatches.Contains(getChar(strLine, i + 5)) And getChar(strLine, i + 5) <> strLaoO And getChar(strLine, i + 5) <> strLaoV) Then
                        i = i + 3
                        intErrorIndex = -2037
                    ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) And getChar(strLine, i + 4) = strLaoV And lstLaoSeichoMark.Contains(getChar(strLine, i + 5)) Then
                        i = i + 3
                        intErrorIndex = -2038
                    ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) And getChar(strLine, i + 4) = strLaoV And (lstLaoChars1.Contains(getChar(strLine, i + 5)) And Not lstMatsuSiin.Contains(getChar(strLine, i + 5)) And getChar(strLine, i + 5) <> strLaoO) Then
                        i = i + 4
                        intErrorIndex = -2039
                    ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) And getChar(strLine, i + 4) = strLaoV And (getChar(strLine, i + 5) = strLaoO Or getChar(strLine, i + 5) = strLaoV) And lstMarksTargetRightMatches.Contains(getChar(strLine, i + 6)) Then
                        i = i + 4
                        intErrorIndex = -2041
                    ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) And getChar(strLine, i + 4) = strLaoV And (getChar(strLine, i + 5) = strLaoO Or getChar(strLine, i + 5) = strLaoV) And lstLaoSeichoMark.Contains(getChar(strLine, i + 6)) Then
                        i = i + 4
                        intErrorIndex = -2042
                    ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) And getChar(strLine, i + 4) = strLaoV And (getChar(strLine, i + 5) = strLaoO Or getChar(strLine, i + 5) = strLaoV) And (lstMatsuSiin.Contains(getChar(strLine, i + 6)) And getChar(strLine, i + 6) <> strLaoV) Then
                        i = i + 3
                        intErrorIndex = -2043
                    ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) And getChar(strLine, i + 4) = strLaoV And (lstMatsuSiin.Contains(getChar(strLine, i + 5)) And getChar(strLine, i + 5) <> strLaoV) And (lstMarksTargetRightMatches.Contains(getChar(strLine, i + 6)) And getChar(strLine, i + 6) <> strLaoO And getChar(strLine, i + 6) <> strLaoV) Then
                        i = i + 4
                        intErrorIndex = -2045
                    ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) And getChar(strLine, i + 4) = strLaoV And (lstMatsuSiin.Contains(getChar(strLine, i + 5)) And getChar(strLine, i + 5) <> strLaoV) And lstLaoSeichoMark.Contains(getChar(strLine, i + 6)) Then
                        i = i + 4
                        intErrorIndex = -2046
                    ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) And getChar(strLine, i + 4) = strLaoV And (lstMatsuSiin.Contains(getChar(strLine, i + 5)) And getChar(strLine, i + 5) <> strLaoV) And (getChar(strLine, i + 6) = strLaoO Or getChar(strLine, i + 6) = strLaoV) And (lstMatsuSiin.Contains(getChar(strLine, i + 7)) And getChar(strLine, i + 7) <> strLaoV) Then
                        i = i + 4
                        intErrorIndex = -2047
                    ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) And getChar(strLine, i + 4) = strLaoV And (lstMatsuSiin.Contains(getChar(strLine, i + 5)) And getChar(strLine, i + 5) <> strLaoV) Then
                        i = i + 1
                        intErrorIndex = -2048
                    ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) And getChar(strLine, i + 4) = strLaoO And lstMarksTargetRightMatches.Contains(getChar(strLine, i + 5)) Then
                        i = i + 3
                        intErrorIndex = -2050
                    ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) And getChar(strLine, i + 4) = strLaoO And lstLaoSeichoMark.Contains(getChar(strLine, i + 5)) Then
                        i = i + 3
                        intErrorIndex = -2051
                    ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) And getChar(strLine, i + 4) = strLaoO And (lstMatsuSiin.Contains(getChar(strLine, i + 5)) And getChar(strLine, i + 5) <> strLaoV) Then
                        i = i + 1
                        intErrorIndex = -2052
                    ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) And lstMarksTargetRightMatches.Contains(getChar(strLine, i + 4)) Then
                        i = i + 1
                        intErrorIndex = -2053
                    ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) And lstMatsuSiin.Contains(getChar(strLine, i + 4)) Then
                        i = i + If(isMatsuSiin(strLine, i + 4), 4, 3)
                        intErrorIndex = -2054
                    ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) Then
                        i = i + 3
                        intErrorIndex = -2055
                    ElseIf lstMarksTargetRightMatches.Contains(getChar(strLine, i + 3)) Then
                        i = i + 1
                        intErrorIndex = -2056
                    Else
                        i = i + 2
                        intErrorIndex = -2058
                    End If

                End If


            ' ໃ and ໄ take a consonant and an optional tone mark, and in the cluster case a few
            ' vowel parts. No branch here calls isMatsuSiin.
            Case "ໃ"c, "ໄ"c
                ' Not followed by a consonant
                If lstLaoChars1.Contains(getChar(strLine, i + 1)) = False Then
                    intErrorIndex = i
                    sbSymbol.Append(strLine(i))
                    intIndex = i
                    Return sbSymbol.ToString
                End If

                If lstLaoChars1.Contains(getChar(strLine, i + 2)) = False Then
                    ' Single consonant
                    If lstLaoSeichoMark.Contains(getChar(strLine, i + 2)) Then
                        i = i + 2
                        intErrorIndex = -3003
                    Else
                        i = i + 1
                        intErrorIndex = -3003999
                    End If
                Else
                    ' Two consonants
                    Dim getChar3_1 As Char = getChar(strLine, i + 1)
                    Dim getChar3_2 As Char = getChar(strLine, i + 2)

                    ' Unlike the ເ, ແ and ໂ branches, the cluster test comes first here, and there
                    ' is no closed-syllable branch before it.
                    If Not (matchChars1.Contains(getChar3_1) And matchChars2.Contains(getChar3_2) Or matchChars3.Contains(getChar3_1) And matchChars4.Contains(getChar3_2) Or matchChars5.Contains(getChar3_1) And matchChars6.Contains(getChar3_2)) Then
                        i = i + 1
                        intErrorIndex = -3004
                    ElseIf getChar(strLine, i + 3) = strLaoO And lstLaoSeichoMark.Contains(getChar(strLine, i + 4)) Then
                        i = i + 2
                        intErrorIndex = -3007
                    ElseIf getChar(strLine, i + 3) = strLaoO And lstMarksTargetRightMatches.Contains(getChar(strLine, i + 4)) Then
                        i = i + 2
                        intErrorIndex = -3008
                    ElseIf getChar(strLine, i + 3) = strLaoO And (lstMatsuSiin.Contains(getChar(strLine, i + 4)) And getChar(strLine, i + 4) <> strLaoV) Then
                        i = i + 1
                        intErrorIndex = -3009
                    ElseIf getChar(strLine, i + 3) = strLaoV And lstLaoSeichoMark.Contains(getChar(strLine, i + 4)) Then
                        i = i + 2
                        intErrorIndex = -3011
                    ElseIf getChar(strLine, i + 3) = strLaoV And getChar(strLine, i + 4) = strLaoO And (lstMatsuSiin.Contains(getChar(strLine, i + 5)) And getChar(strLine, i + 5) <> strLaoV) Then
                        i = i + 2
                        intErrorIndex = -3013
                    ElseIf getChar(strLine, i + 3) = strLaoV And getChar(strLine, i + 4) = strLaoV And (lstMatsuSiin.Contains(getChar(strLine, i + 5)) And getChar(strLine, i + 5) <> strLaoV) Then
                        i = i + 2
                        intErrorIndex = -3014
                    ElseIf getChar(strLine, i + 3) = strLaoV And lstMarksTargetRightMatches.Contains(getChar(strLine, i + 4)) Then
                        i = i + 2
                        intErrorIndex = -3015
                    ElseIf getChar(strLine, i + 3) = strLaoV And (lstMatsuSiin.Contains(getChar(strLine, i + 4)) And getChar(strLine, i + 4) <> strLaoV) Then
                        i = i + 1
                        intErrorIndex = -3016
                    ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) And getChar(strLine, i + 4) = strLaoV And lstMarksTargetRightMatches.Contains(getChar(strLine, i + 5)) Then
                        i = i + 3
                        intErrorIndex = -3019
                    ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) And getChar(strLine, i + 4) = strLaoV And lstLaoSeichoMark.Contains(getChar(strLine, i + 5)) Then
                        i = i + 3
                        intErrorIndex = -3020
                    ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) And getChar(strLine, i + 4) = strLaoV And (lstMatsuSiin.Contains(getChar(strLine, i + 5)) And getChar(strLine, i + 5) <> strLaoV) Then
                        i = i + 1
                        intErrorIndex = -3021
                    ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) And getChar(strLine, i + 4) = strLaoO And lstMarksTargetRightMatches.Contains(getChar(strLine, i + 5)) Then
                        i = i + 3
                        intErrorIndex = -3023
                    ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) And getChar(strLine, i + 4) = strLaoO And lstLaoSeichoMark.Contains(getChar(strLine, i + 5)) Then
                        i = i + 3
                        intErrorIndex = -3024
                    ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) And getChar(strLine, i + 4) = strLaoO And (lstMatsuSiin.Contains(getChar(strLine, i + 5)) And getChar(strLine, i + 5) <> strLaoV) Then
                        i = i + 1
                        intErrorIndex = -3025
                    ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) And lstMarksTargetRightMatches.Contains(getChar(strLine, i + 4)) Then
                        i = i + 1
                        intErrorIndex = -3026
                    ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) Then
                        i = i + 3
                        intErrorIndex = -3027
                    ElseIf lstMarksTargetRightMatches.Contains(getChar(strLine, i + 3)) Then
                        i = i + 1
                        intErrorIndex = -3028
                    Else
                        i = i + 2
                        intErrorIndex = -3029
                    End If

                End If


            ' A syllable that starts with a consonant. A vowel sign, tone mark or other Lao
            ' character that is not a consonant is returned alone and reported as an error.
            Case Else
                ' Syllable starting with a consonant

                If lstLaoChars1.Contains(getChar(strLine, i + 0)) = False Then
                    intErrorIndex = i
                    sbSymbol.Append(strLine(i))
                    intIndex = i
                    Return sbSymbol.ToString
                End If


                ' Consonant plus ະ; i reaches the ະ.
                If getChar(strLine, i + 1) = strLaoA1 Then
                    i = i + 1
                    intErrorIndex = -4003

                ElseIf (getChar(strLine, i + 1) = strLaoI1 Or getChar(strLine, i + 1) = strLaoI2 Or getChar(strLine, i + 1) = strLaoWha Or getChar(strLine, i + 1) = strLaoWhf Or getChar(strLine, i + 1) = strLaoU1 Or getChar(strLine, i + 1) = strLaoU2) And _
                       lstLaoSeichoMark.Contains(getChar(strLine, i + 2)) And lstMatsuSiin.Contains(getChar(strLine, i + 3)) Then
                    ' An upper or lower vowel, a tone mark and a final consonant: the final is
                    ' kept only when isMatsuSiin accepts it.
                    i = i + If(isMatsuSiin(strLine, i + 3), 3, 2)
                    intErrorIndex = -4005

                ElseIf (getChar(strLine, i + 1) = strLaoI1 Or getChar(strLine, i + 1) = strLaoI2 Or getChar(strLine, i + 1) = strLaoWha Or getChar(strLine, i + 1) = strLaoWhf Or getChar(strLine, i + 1) = strLaoU1 Or getChar(strLine, i + 1) = strLaoU2) And _
                       lstLaoSeichoMark.Contains(getChar(strLine, i + 2)) Then
                    i = i + 2
                    intErrorIndex = -4006

                ElseIf (getChar(strLine, i + 1) = strLaoI1 Or getChar(strLine, i + 1) = strLaoI2 Or getChar(strLine, i + 1) = strLaoWha Or getChar(strLine, i + 1) = strLaoWhf Or getChar(strLine, i + 1) = strLaoU1 Or getChar(strLine, i + 1) = strLaoU2) And _
                       lstMatsuSiin.Contains(getChar(strLine, i + 2)) Then
                    i = i + If(isMatsuSiin(strLine, i + 2), 2, 1)
                    intErrorIndex = -4007

                ElseIf getChar(strLine, i + 1) = strLaoI1 Or getChar(strLine, i + 1) = strLaoI2 Or getChar(strLine, i + 1) = strLaoWha Or getChar(strLine, i + 1) = strLaoWhf Or getChar(strLine, i + 1) = strLaoU1 Or getChar(strLine, i + 1) = strLaoU2 Then
                    i = i + 1
                    intErrorIndex = -4008

                ElseIf getChar(strLine, i + 1) = strLaoO2 And getChar(strLine, i + 2) = strLaoV And getChar(strLine, i + 3) = strLaoA1 Then
                    i = i + 3
                    intErrorIndex = -4010

                ElseIf getChar(strLine, i + 1) = strLaoO2 And lstLaoSeichoMark.Contains(getChar(strLine, i + 2)) And lstMatsuSiin.Contains(getChar(strLine, i + 3)) Then
                    i = i + 3
                    intErrorIndex = -4011

                ElseIf getChar(strLine, i + 1) = strLaoO2 And lstMatsuSiin.Contains(getChar(strLine, i + 2)) Then
                    i = i + 2
                    intErrorIndex = -4012

                ElseIf getChar(strLine, i + 1) = strLaoT1 And lstLaoSeichoMark.Contains(getChar(strLine, i + 2)) And getChar(strLine, i + 3) = strLaoEY And (lstMatsuSiin.Contains(getChar(strLine, i + 4)) And getChar(strLine, i + 4) <> strLaoY) Then
                    i = i + 4
                    intErrorIndex = -4015

                ElseIf getChar(strLine, i + 1) = strLaoT1 And lstLaoSeichoMark.Contains(getChar(strLine, i + 2)) And (getChar(strLine, i + 3) = strLaoO Or getChar(strLine, i + 3) = strLaoV) And (lstMatsuSiin.Contains(getChar(strLine, i + 4)) And getChar(strLine, i + 4) <> strLaoV) Then
                    i = i + 4
                    intErrorIndex = -4016

                ElseIf getChar(strLine, i + 1) = strLaoT1 And lstLaoSeichoMark.Contains(getChar(strLine, i + 2)) And lstMatsuSiin.Contains(getChar(strLine, i + 3)) Then
                    i = i + 3
                    intErrorIndex = -4017

                ElseIf getChar(strLine, i + 1) = strLaoT1 And getChar(strLine, i + 2) = strLaoEY And (lstMatsuSiin.Contains(getChar(strLine, i + 3)) And getChar(strLine, i + 3) <> strLaoY) Then
                    i = i + 3
                    intErrorIndex = -4018

                ElseIf getChar(strLine, i + 1) = strLaoT1 And (getChar(strLine, i + 2) = strLaoO Or getChar(strLine, i + 2) = strLaoV) And (lstMatsuSiin.Contains(getChar(strLine, i + 3)) And getChar(strLine, i + 3) <> strLaoV) Then
                    i = i + 3
                    intErrorIndex = -4019

                ElseIf getChar(strLine, i + 1) = strLaoT1 And (lstMatsuSiin.Contains(getChar(strLine, i + 2)) And getChar(strLine, i + 2) <> strLaoV) Then
                    i = i + 2
                    intErrorIndex = -4020

                ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 1)) And getChar(strLine, i + 2) = strLaoEY And (lstMatsuSiin.Contains(getChar(strLine, i + 3)) And getChar(strLine, i + 3) <> strLaoY) Then
                    i = i + 3
                    intErrorIndex = -4022

                ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 1)) And (getChar(strLine, i + 2) = strLaoO Or getChar(strLine, i + 2) = strLaoV) And (lstMatsuSiin.Contains(getChar(strLine, i + 3)) And getChar(strLine, i + 3) <> strLaoV) Then
                    i = i + 3
                    intErrorIndex = -4023

                ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 1)) And getChar(strLine, i + 2) = strLaoA2 And lstMatsuSiin.Contains(getChar(strLine, i + 3)) Then
                    i = i + If(isMatsuSiin(strLine, i + 3), 3, 2)
                    intErrorIndex = -4024

                ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 1)) And getChar(strLine, i + 2) = strLaoA2 Then
                    i = i + 2
                    intErrorIndex = -4025

                ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 1)) And getChar(strLine, i + 2) = strLaoAm Then
                    i = i + 2
                    intErrorIndex = -4026

                ElseIf getChar(strLine, i + 1) = strLaoEY And (lstMatsuSiin.Contains(getChar(strLine, i + 2)) And getChar(strLine, i + 2) <> strLaoY) Then
                    i = i + 2
                    intErrorIndex = -4027

                ElseIf (getChar(strLine, i + 1) = strLaoO Or getChar(strLine, i + 1) = strLaoV) And (lstMatsuSiin.Contains(getChar(strLine, i + 2)) And getChar(strLine, i + 2) <> strLaoV) Then
                    i = i + 2
                    intErrorIndex = -4028

                ElseIf getChar(strLine, i + 1) = strLaoA2 And lstMatsuSiin.Contains(getChar(strLine, i + 2)) Then
                    i = i + If(isMatsuSiin(strLine, i + 2), 2, 1)
                    intErrorIndex = -4029

                ElseIf getChar(strLine, i + 1) = strLaoA2 Then
                    i = i + 1
                    intErrorIndex = -4030

                ElseIf getChar(strLine, i + 1) = strLaoAm Then
                    i = i + 1
                    intErrorIndex = -4031

                ElseIf getChar(strLine, i + 1) = strLaoIm And lstLaoSeichoMark.Contains(getChar(strLine, i + 2)) Then
                    i = i + 2
                    intErrorIndex = -4032

                ElseIf getChar(strLine, i + 1) = strLaoIm Then
                    i = i + 1
                    intErrorIndex = -4033

                ElseIf getChar(strLine, i + 1) = "." And getChar(strLine, i + 2) = "." Then
                    ' Before '..' or a digit, minus, slash or plus, the consonant stands alone
                    ' with no error; i + 0 leaves i on the consonant.
                    i = i + 0
                    intErrorIndex = -4034

                ElseIf "0123456789-/+".Contains(getChar(strLine, i + 1)) Then
                    i = i + 0
                    intErrorIndex = -4035

                ElseIf lstLaoChars1.Contains(getChar(strLine, i + 1)) = False Then
                    intErrorIndex = i
                    i = strLine.Length - 1

                Else
                    ' Two consonants

                    Dim getChar3_1 As Char = getChar(strLine, i + 0)
                    Dim getChar3_2 As Char = getChar(strLine, i + 1)

                    If Not (matchChars1.Contains(getChar3_1) And matchChars2.Contains(getChar3_2) Or matchChars3.Contains(getChar3_1) And matchChars4.Contains(getChar3_2) Or matchChars5.Contains(getChar3_1) And matchChars6.Contains(getChar3_2)) Then
                        intErrorIndex = i
                        i = strLine.Length - 1

                    ElseIf getChar(strLine, i + 2) = strLaoA1 Then
                        i = i + 2
                        intErrorIndex = -5002
                    ElseIf (getChar(strLine, i + 2) = strLaoI1 Or getChar(strLine, i + 2) = strLaoI2 Or getChar(strLine, i + 2) = strLaoWha Or getChar(strLine, i + 2) = strLaoWhf Or getChar(strLine, i + 2) = strLaoU1 Or getChar(strLine, i + 2) = strLaoU2) And _
                           lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) And lstMatsuSiin.Contains(getChar(strLine, i + 4)) Then
                        i = i + If(isMatsuSiin(strLine, i + 4), 4, 3)
                        intErrorIndex = -5004
                    ElseIf (getChar(strLine, i + 2) = strLaoI1 Or getChar(strLine, i + 2) = strLaoI2 Or getChar(strLine, i + 2) = strLaoWha Or getChar(strLine, i + 2) = strLaoWhf Or getChar(strLine, i + 2) = strLaoU1 Or getChar(strLine, i + 2) = strLaoU2) And _
                           lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) Then
                        i = i + 3
                        intErrorIndex = -5005
                    ElseIf (getChar(strLine, i + 2) = strLaoI1 Or getChar(strLine, i + 2) = strLaoI2 Or getChar(strLine, i + 2) = strLaoWha Or getChar(strLine, i + 2) = strLaoWhf Or getChar(strLine, i + 2) = strLaoU1 Or getChar(strLine, i + 2) = strLaoU2) And _
                           lstMatsuSiin.Contains(getChar(strLine, i + 3)) Then
                        i = i + If(isMatsuSiin(strLine, i + 3), 3, 2)
                        intErrorIndex = -5006
                    ElseIf getChar(strLine, i + 2) = strLaoI1 Or getChar(strLine, i + 2) = strLaoI2 Or getChar(strLine, i + 2) = strLaoWha Or getChar(strLine, i + 2) = strLaoWhf Or getChar(strLine, i + 2) = strLaoU1 Or getChar(strLine, i + 2) = strLaoU2 Then
                        i = i + 2
                        intErrorIndex = -5007
                    ElseIf getChar(strLine, i + 2) = strLaoO2 And getChar(strLine, i + 3) = strLaoV And getChar(strLine, i + 4) = strLaoA1 Then
                        i = i + 4
                        intErrorIndex = -5009
                    ElseIf getChar(strLine, i + 2) = strLaoO2 And lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) And lstMatsuSiin.Contains(getChar(strLine, i + 4)) Then
                        i = i + 4
                        intErrorIndex = -5010
                    ElseIf getChar(strLine, i + 2) = strLaoO2 And lstMatsuSiin.Contains(getChar(strLine, i + 3)) Then
                        i = i + 3
                        intErrorIndex = -5011
                    ElseIf getChar(strLine, i + 2) = strLaoT1 And lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) And getChar(strLine, i + 4) = strLaoEY And (lstMatsuSiin.Contains(getChar(strLine, i + 5)) And getChar(strLine, i + 5) <> strLaoY) Then
                        i = i + 5
                        intErrorIndex = -5014
                    ElseIf getChar(strLine, i + 2) = strLaoT1 And lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) And (getChar(strLine, i + 4) = strLaoO Or getChar(strLine, i + 4) = strLaoV) And (lstMatsuSiin.Contains(getChar(strLine, i + 5)) And getChar(strLine, i + 5) <> strLaoV) Then
                        i = i + 5
                        intErrorIndex = -5015
                    ElseIf getChar(strLine, i + 2) = strLaoT1 And lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) And (lstMatsuSiin.Contains(getChar(strLine, i + 4)) And getChar(strLine, i + 4) <> strLaoV) Then
                        i = i + 4
                        intErrorIndex = -5016
                    ElseIf getChar(strLine, i + 2) = strLaoT1 And getChar(strLine, i + 3) = strLaoEY And (lstMatsuSiin.Contains(getChar(strLine, i + 4)) And getChar(strLine, i + 4) <> strLaoY) Then
                        i = i + 4
                        intErrorIndex = -5017
                    ElseIf getChar(strLine, i + 2) = strLaoT1 And (getChar(strLine, i + 3) = strLaoO Or getChar(strLine, i + 3) = strLaoV) And (lstMatsuSiin.Contains(getChar(strLine, i + 4)) And getChar(strLine, i + 4) <> strLaoV) Then
                        i = i + 4
                        intErrorIndex = -5018
                    ElseIf getChar(strLine, i + 2) = strLaoT1 And (lstMatsuSiin.Contains(getChar(strLine, i + 3)) And getChar(strLine, i + 3) <> strLaoV) Then
                        i = i + 3
                        intErrorIndex = -5019
                    ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 2)) And getChar(strLine, i + 3) = strLaoEY And (lstMatsuSiin.Contains(getChar(strLine, i + 4)) And getChar(strLine, i + 4) <> strLaoY) Then
                        i = i + 4
                        intErrorIndex = -5021
                    ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 2)) And (getChar(strLine, i + 3) = strLaoO Or getChar(strLine, i + 3) = strLaoV) And (lstMatsuSiin.Contains(getChar(strLine, i + 4)) And getChar(strLine, i + 4) <> strLaoV) Then
                        i = i + 4
                        intErrorIndex = -5022
                    ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 2)) And getChar(strLine, i + 3) = strLaoA2 And lstMatsuSiin.Contains(getChar(strLine, i + 4)) Then
                        i = i + If(isMatsuSiin(strLine, i + 4), 4, 3)
                        intErrorIndex = -5023
                    ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 2)) And getChar(strLine, i + 3) = strLaoA2 Then
                        i = i + 3
                        intErrorIndex = -5024
                    ElseIf lstLaoSeichoMark.Contains(getChar(strLine, i + 2)) And getChar(strLine, i + 3) = strLaoAm Then
                        i = i + 3
                        intErrorIndex = -5025
                    ElseIf getChar(strLine, i + 2) = strLaoEY And (lstMatsuSiin.Contains(getChar(strLine, i + 3)) And getChar(strLine, i + 3) <> strLaoY) Then
                        i = i + 3
                        intErrorIndex = -5026
                    ElseIf (getChar(strLine, i + 2) = strLaoO Or getChar(strLine, i + 2) = strLaoV) And (lstMatsuSiin.Contains(getChar(strLine, i + 3)) And getChar(strLine, i + 3) <> strLaoV) Then
                        i = i + 3
                        intErrorIndex = -5027
                    ElseIf getChar(strLine, i + 2) = strLaoA2 And lstMatsuSiin.Contains(getChar(strLine, i + 3)) Then
                        i = i + If(isMatsuSiin(strLine, i + 3), 3, 2)
                        intErrorIndex = -5028
                    ElseIf getChar(strLine, i + 2) = strLaoA2 Then
                        i = i + 2
                        intErrorIndex = -5029
                    ElseIf getChar(strLine, i + 2) = strLaoAm Then
                        i = i + 2
                        intErrorIndex = -5030
                    ElseIf getChar(strLine, i + 2) = strLaoIm And lstLaoSeichoMark.Contains(getChar(strLine, i + 3)) Then
                        i = i + 3
                        intErrorIndex = -5031
                    ElseIf getChar(strLine, i + 2) = strLaoIm Then
                        i = i + 2
                        intErrorIndex = -5032
                    ElseIf lstLaoChars1.Contains(getChar(strLine, i + 2)) = False Then
                        intErrorIndex = i
                        i = strLine.Length - 1
                    Else
                        intErrorIndex = i
                        i = strLine.Length - 1
                    End If

                End If

        End Select

        ' Set syllable to result string
        For intStInd As Integer = intIndex To i
            Dim targetChar As Char = getChar(strLine, intStInd)

            ' End of line
            If targetChar = ChrW(0) Then
                ' getChar returns ChrW(0) once intStInd passes the line end, which ends the
                ' syllable at the last real character.
                intIndex = intStInd - 1
                Return sbSymbol.ToString
            End If

            ' Not a Lao character
            If lstCharsLao.Contains(targetChar) = False Then
                ' A non-Lao character, such as a space or digit, ends the syllable; intIndex is
                ' left on the character before it.
                intIndex = intStInd - 1
                Return sbSymbol.ToString
            End If

            ' Next syllable starts with a left vowel
            If intStInd <> intIndex And lstBoinLeft.Contains(targetChar) Then
                intIndex = intStInd - 1
                Return sbSymbol.ToString
            End If

            ' Repeat mark
            If intStInd <> intIndex And lstRepeatChars.Contains(targetChar) Then
                intIndex = intStInd - 1
                Return sbSymbol.ToString
            End If

            sbSymbol.Append(targetChar)
        Next

        ' Reached only when every character from intIndex to i was copied, so i is the syllable's
        ' last index.
        intIndex = i
        Return sbSymbol.ToString

    End Function

    ''' <summary>
    ''' Counts the matches of r in strTarget. InsertSyllableMark calls it with its ຼ pattern to pad
    ''' error syllables and shift later error positions.
    ''' </summary>
    Private Shared Function getCountSubtractedIndex(ByVal strTarget As String, ByVal r As Regex) As Integer

        ' Return count of matches
        Return r.Matches(strTarget).Count

    End Function


End Class
