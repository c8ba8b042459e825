' Turns a pasted quiz packet into lines of output text. The parse button first cleans the rich
' text box. It then splits the text into lines and fills the questions and answers arrays, keeping
' each answer's underlined words and wrapping the other words in parentheses. nextQuestion shows
' one tossup, or one bonus part, at a time in the question and answer boxes, and can pick a
' category by counting keyword hits. The save button appends the shown item and its category to
' the output box and calls nextQuestion again, so parse must run before save or skip.
Imports System.IO

Public Class Editor
    ''' <summary>
    ''' Set by the parse button from the option buttons; nextQuestion and the save button read it to
    ''' choose how the questions and answers arrays are laid out.
    ''' </summary>
    Dim questionType As Integer
    Const TOSSUPS As Integer = 0
    Const BONUSES As Integer = 1
    ''' <summary>
    ''' bonusPart is the index, in the current bonus's "«"-split array, of the part being shown;
    ''' maxBonusPart is that array's upper bound. nextQuestion compares the two to decide when a
    ''' bonus is finished.
    ''' </summary>
    Dim bonusPart, maxBonusPart As Integer
    Dim inBonus As Boolean
    ''' <summary>
    ''' Set by parse in bonus mode so that the first nextQuestion call shows bonus 0 instead of
    ''' advancing past it.
    ''' </summary>
    Dim firstQuestion As Boolean

    ''' <summary>
    ''' For tossups each entry is one question text. For bonuses each entry is the leadin, the part
    ''' lines and the reduced answers, each followed by "«". ReDim in parse sets the size.
    ''' </summary>
    Dim questions() As String

    ''' <summary>
    ''' For tossups each entry is a reduced answer. For bonuses, parse sets each entry to "" and the
    ''' save button builds that bonus's output line in it part by part.
    ''' </summary>
    Dim answers() As String

    ''' <summary>
    ''' Names by index, row for row with matchWords. The first empty name ends the list for keyword
    ''' matching, and PopulateCategories skips empty names.
    ''' </summary>
    Dim categories(1000) As String
    'up to 100 words per category
    Dim matchWords(1000, 100) As String

    ''' <summary>
    ''' For tossups, this is one past the tossup on screen, because nextQuestion advances it after
    ''' showing. For bonuses, it is the index of the bonus on screen.
    ''' </summary>
    Dim questionIndex As Integer

    ''' <summary>
    ''' Builds a new string one character at a time. A character whose Asc code falls in a listed
    ''' range becomes the ASCII text given, and any other character passes through. Asc uses the
    ''' system ANSI code page, so that page decides which characters hit these cases. Codes 198 and
    ''' 230 give two letters, so the result can be longer than the input.
    ''' </summary>
    Function Englishizer(ByVal strIn As String) As String
        Dim GoodText As String
        GoodText = ""
        Dim c As String
        For i = 1 To Len(strIn)
            c = Mid(strIn, i, 1)

            Select Case Asc(c)
                Case 192 To 197
                    c = "A"
                Case 198
                    c = "AE"
                Case 199
                    c = "C"
                Case 200 To 203
                    c = "E"
                Case 204 To 207
                    c = "I"
                Case 208
                    c = "D"
                Case 209
                    c = "N"
                Case 210 To 214, 216
                    c = "O"
                Case 215
                    c = "x"
                Case 217 To 220
                    c = "U"
                Case 221
                    c = "Y"
                Case 222, 254
                    c = "p"
                Case 223
                    c = "B"
                Case 224 To 229
                    c = "a"
                Case 230
                    c = "ae"
                Case 231
                    c = "c"
                Case 232 To 235
                    c = "e"
                Case 236 To 239
                    c = "i"
                Case 240, 242 To 246, 248
                    c = "o"
                Case 241
                    c = "n"
                Case 249 To 252
                    c = "u"
                Case 253, 255
                    c = "y"
            End Select
            GoodText += c
        Next
        Englishizer = GoodText
    End Function

    ''' <summary>
    ''' Replaces findText in the packet box's text through the selection, which keeps the
    ''' underlining; in the Rtf markup a non-ASCII character is escaped and would not match.
    ''' </summary>
    Private Sub ReplaceInPacket(ByVal findText As String, ByVal replaceText As String)
        Dim position As Integer
        position = txtPacket.Text.IndexOf(findText, StringComparison.Ordinal)
        While position >= 0
            txtPacket.Select(position, findText.Length)
            txtPacket.SelectedText = replaceText
            ' The search resumes after the inserted text, so a replacement that contains findText
            ' is not matched again. Ordinal comparison matches exact characters only, so case and
            ' culture never merge letters.
            position = txtPacket.Text.IndexOf(findText, position + replaceText.Length, StringComparison.Ordinal)
        End While
    End Sub

    ''' <summary>
    ''' Works in stages. It sets the mode and button captions, cleans the rich text in place, and
    ''' counts answer lines to size the arrays. It then fills the arrays in a tossup pass or a bonus
    ''' pass and shows the first item.
    ''' </summary>
    Private Sub txtParse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtParse.Click
        'get question type (tossup or bonus)
        If opTossup.Checked Then
            questionType = TOSSUPS
            framBonus.Visible = False
            cmdSave.Text = "Save Question and Go To Next Question"
            cmdNoSave.Text = "Go To Next Question Without Saving"
        Else
            questionType = BONUSES
            framBonus.Visible = True
            cmdSave.Text = "Next Bonus Part"
            cmdNoSave.Text = "Skip Bonus"
            ' With maxBonusPart at 0, nextQuestion's first bonus step (bonusPart + 2 >= 0) always
            ' enters the new-bonus branch. firstQuestion then keeps questionIndex at 0.
            firstQuestion = True
            maxBonusPart = 0
        End If

        'remove all parentheses from question text.  We'll put them in automatically later
        txtPacket.Rtf = txtPacket.Rtf.Replace("(", "")
        ' The edits go through Rtf rather than Text because assigning Text would drop the
        ' underline formatting that the answer scan reads later. A ")" that delimits the question
        ' number stays until the number is cut, then goes from the question lines.
        If txtNumberFormat.Text <> ")" Then txtPacket.Rtf = txtPacket.Rtf.Replace(")", "")
        ' Square brackets are stripped only for tossups; bonus text keeps them.
        If Not opBonus.Checked Then
            txtPacket.Rtf = txtPacket.Rtf.Replace("[", "")
            txtPacket.Rtf = txtPacket.Rtf.Replace("]", "")
        End If
        ' A "*" that marks an RTF destination, as in "{\*\generator ...}", stays.
        txtPacket.Rtf = System.Text.RegularExpressions.Regex.Replace(txtPacket.Rtf, "(?<!\{\\)\*", "")
        ' Each of the first four characters of lblSmartQuotes' text becomes a plain quote: the
        ' first two become a double quote and the last two become a single quote. The label must
        ' hold at least four characters, or Substring throws.
        ReplaceInPacket(lblSmartQuotes.Text.Substring(0, 1), """")
        ReplaceInPacket(lblSmartQuotes.Text.Substring(1, 1), """")
        ReplaceInPacket(lblSmartQuotes.Text.Substring(2, 1), "'")
        ReplaceInPacket(lblSmartQuotes.Text.Substring(3, 1), "'")
        ' Replacing through the selection, instead of through Text, keeps the underlining that the
        ' answer scan reads later.
        ReplaceInPacket("à", "a")
        ReplaceInPacket("á", "a")
        ReplaceInPacket("â", "a")
        ReplaceInPacket("ã", "a")
        ReplaceInPacket("ä", "a")
        ReplaceInPacket("å", "a")
        ReplaceInPacket("æ", "ae")
        ReplaceInPacket("ç", "c")
        ReplaceInPacket("è", "e")
        ReplaceInPacket("é", "e")
        ReplaceInPacket("ê", "e")
        ReplaceInPacket("ë", "e")
        ReplaceInPacket("ì", "i")
        ReplaceInPacket("í", "i")
        ReplaceInPacket("î", "i")
        ReplaceInPacket("ï", "i")
        ReplaceInPacket("ñ", "n")
        ReplaceInPacket("ò", "o")
        ReplaceInPacket("ó", "o")
        ReplaceInPacket("ô", "o")
        ReplaceInPacket("õ", "o")
        ReplaceInPacket("ö", "o")
        ReplaceInPacket("ù", "u")
        ReplaceInPacket("ú", "u")
        ReplaceInPacket("û", "u")
        ReplaceInPacket("ü", "u")
        ReplaceInPacket("ý", "y")
        ReplaceInPacket("ÿ", "y")
        ' Englishizer then changes each remaining accented letter of the text.
        For Each letter As Char In txtPacket.Text
            If Englishizer(letter) <> letter Then ReplaceInPacket(letter, Englishizer(letter))
        Next
        ' Positions found in this plain text are used later as selection positions in txtPacket,
        ' because Text and Select index the same characters.
        Dim newText As String = txtPacket.Text

        Dim charsToRemove() As Char
        ReDim charsToRemove(0)
        ' Lines are split on line feeds only.
        charsToRemove(0) = vbLf
        'split packet into an array of lines
        Dim allLines() As String = newText.Split(charsToRemove)

        Dim iCount As Integer
        Dim lowercaseLine, aftertrimLine As String
        Dim curStart As Integer
        Dim lcAnswerFormat As String
        Dim inAnswer As Boolean
        Dim curAnswer As String
        Dim totalQuestions, j As Integer
        Dim c As String

        ' Both sides are lowercased, so a format of "ANSWER:" also matches lines that start with
        ' "Answer:".
        lcAnswerFormat = txtAnswerFormat.Text.ToLower

        totalQuestions = 0
        For iCount = 0 To UBound(allLines)
            lowercaseLine = allLines(iCount).ToLower
            lowercaseLine = lowercaseLine.Trim()
            ' In tossup mode, every line that starts with the answer format counts as one
            ' question.
            If questionType = TOSSUPS Then
                If lowercaseLine.StartsWith(lcAnswerFormat) Then
                    totalQuestions += 1
                End If
            Else
                aftertrimLine = ""
                ' The next line is read before the test below, because And and Or evaluate both
                ' sides. The guard keeps the read inside the array on the last line.
                If iCount < UBound(allLines) Then aftertrimLine = allLines(iCount + 1).Trim()
                'add it if this line begins with "ANSWER:" and either it is the last line or the next line is empty (each bonus ends with a blank line)
                If lowercaseLine.StartsWith(lcAnswerFormat) And (iCount = UBound(allLines) Or aftertrimLine = "") Then
                    totalQuestions += 1
                End If
            End If
        Next

        'if there's whitespace on the last line of the file, the above will result in one too many answer lines.  If the last one's wrong, start with the second
        'from last
        totalQuestions -= 1

        ' ReDim n gives n + 1 slots, 0 to n. With 20 counted answers, totalQuestions becomes 19
        ' and the arrays hold indices 0 to 19.
        ReDim questions(totalQuestions)
        ReDim answers(totalQuestions)

        Dim curQuestion As Integer
        ' Index of the slot being filled. The tossup pass advances it only after an answer line,
        ' so the question lines before an answer land in the same slot.
        curQuestion = 0
        Dim sigAnswer As String

        Dim questionNumber As String
        Dim questionStart As Integer
        Dim answerChar As String
        Dim idealPosition As Integer
        Dim realPosition As Integer
        Dim realQuestion As String

        If questionType = TOSSUPS Then
            'could have prelude.  FIND IT (anything ending with a colon after something else)

            'NOTE: a LOT of stuff I did here was probably handled less elegantly than it could have been by jsut using .split.  Expect many bugs

            For iCount = 0 To UBound(allLines)
                ' Only spaces are trimmed here, unlike the counting pass, which trimmed all
                ' whitespace.
                allLines(iCount) = allLines(iCount).Trim(" "c)  'eliminate spaces before and after
                allLines(iCount) = Englishizer(allLines(iCount))
                lowercaseLine = allLines(iCount).ToLower
                If lowercaseLine.StartsWith(lcAnswerFormat) Then
                    'get the answer if this line starts with "ANSWER:"
                    lowercaseLine = lowercaseLine.Replace(";", "")
                    ' The whole line is searched for in the box text, so if the same text appears
                    ' earlier, that earlier position is used.
                    curStart = txtPacket.Text.IndexOf(allLines(iCount))

                    ' Skips the format text and the one character after it, normally a space:
                    ' "ANSWER: Paris" with "ANSWER:" gives "Paris". A line of only the format text
                    ' gives an empty answer.
                    curAnswer = Mid(allLines(iCount), txtAnswerFormat.Text.Length + 2)
                    'we add one to start point for question number
                    curStart += txtAnswerFormat.Text.Length + 1
                    sigAnswer = ""
                    ' Starting as inside an answer means the first non-underlined character opens
                    ' a "(" group.
                    inAnswer = True
                    'run through the curreng answer string and find the underlined portions by grabbing the relative positions in the string and translating them to real
                    'relative positions on screen

                    For j = 0 To curAnswer.Length - 1
                        c = curAnswer.Substring(j, 1)

                        ' Skipped characters do not change inAnswer, so quotes or "?" inside an
                        ' underlined run do not split it.
                        If c = "(" Or c = ")" Or c = "?" Or c = """" Then
                            'do nomething
                        ElseIf c = " " Then
                            If Not inAnswer Then
                                sigAnswer += ") "
                                inAnswer = True
                            Else
                                sigAnswer += " "
                            End If

                        Else
                            'for each answer, select the first two (or less is underlined shorter than two) words from answerstart and find the underlined part
                            'if first word underlined, starts with ")", we're not in answer, and the previous word is not underlined.  cont.
                            idealPosition = curStart + j
                            ' A one-character selection lets SelectionFont report that character's
                            ' underline.
                            txtPacket.Select(idealPosition, 1)


                            If (txtPacket.SelectionFont.Underline()) Then
                                If inAnswer Then
                                    sigAnswer += c
                                Else
                                    sigAnswer += ")" & c
                                    inAnswer = True
                                End If

                            Else
                                If inAnswer Then
                                    sigAnswer += "(" & c
                                    inAnswer = False
                                Else
                                    sigAnswer += c
                                End If
                            End If
                        End If
                    Next
                    ' Closes a group still open at the end of the answer, unless the last
                    ' character is already ")".
                    If Not inAnswer Then
                        If sigAnswer.Substring(sigAnswer.Length - 1) <> ")" Then sigAnswer += ")"
                    End If

                    sigAnswer = sigAnswer.Trim(" "c)
                    ' Replace is case-sensitive, so each spelling of "or" and "accept" is listed.
                    ' All of these become "|" between alternatives. The accept forms without a
                    ' leading space catch the marker at the start of the answer.
                    sigAnswer = sigAnswer.Replace(" (OR) ", "|")
                    sigAnswer = sigAnswer.Replace(" (or) ", "|")
                    sigAnswer = sigAnswer.Replace("(;)", "|")
                    sigAnswer = sigAnswer.Replace(";", "|")
                    sigAnswer = sigAnswer.Replace(" (accept) ", "|")
                    sigAnswer = sigAnswer.Replace(" (Accept) ", "|")
                    sigAnswer = sigAnswer.Replace(" (ACCEPT) ", "|")
                    sigAnswer = sigAnswer.Replace("(accept) ", "|")
                    sigAnswer = sigAnswer.Replace("(Accept) ", "|")
                    sigAnswer = sigAnswer.Replace("(ACCEPT) ", "|")
                    sigAnswer = sigAnswer.Replace("""", "")
                    ' This is a single pass, so a run of three spaces becomes two.
                    sigAnswer = sigAnswer.Replace("  ", " ")
                    sigAnswer = sigAnswer.Replace(lblRegQuotes.Text, "")
                    answers(curQuestion) = sigAnswer
                    curQuestion += 1
                Else
                    'add as a part of the question IF the line isn't simply a blank filler, as often used between questions
                    questionNumber = allLines(iCount).Trim(" "c)
                    If questionNumber.Length > 0 Then
                        'strip whitespace and get question number.  assume we can add this question as a string
                        'in this case, we add from the first position of the character found.  DONT ADd one.
                        questionStart = questionNumber.IndexOf(txtNumberFormat.Text)

                        If questionStart <> -1 Then
                            realQuestion = questionNumber.Substring(questionStart + Len(txtNumberFormat.Text))
                        Else
                            realQuestion = questionNumber
                        End If

                        ' The ")" is removed only after the number split, so a ")" delimiter can
                        ' still be found first.
                        realQuestion = realQuestion.Trim(" "c).Replace(")", "")
                        questions(curQuestion) = realQuestion
                    End If
                End If

            Next

        Else
            ' False while waiting for a bonus's first line, true while its parts are read. A blank
            ' line resets it and moves to the next slot.
            Dim onNumber As Boolean
            onNumber = False
            For iCount = 0 To UBound(allLines)
                allLines(iCount) = allLines(iCount).Trim(" "c)
                lowercaseLine = allLines(iCount).ToLower()

                'strip whitespace and get question number
                questionNumber = allLines(iCount).Trim(" "c)
                'observe first padding character to see whether we're on a new line for the next question
                If Not onNumber Then
                    ' While a new bonus is awaited, blank lines are skipped, so several blank
                    ' lines between bonuses do not use up slots.
                    If questionNumber.Length > 0 Then
                        questionStart = questionNumber.IndexOf(txtNumberFormat.Text)

                        If questionStart <> -1 Then
                            ' As for tossups, everything up to and including the delimiter is
                            ' dropped: "3. For ten points each" gives "For ten points each".
                            realQuestion = questionNumber.Substring(questionStart + Len(txtNumberFormat.Text))
                        Else
                            realQuestion = questionNumber
                        End If

                        realQuestion = realQuestion.Trim(" "c).Replace(")", "")
                        ' "«" ends each piece; nextQuestion splits on it to get the leadin, parts
                        ' and answers.
                        questions(curQuestion) = realQuestion + "«"
                        onNumber = True
                        ' Cleared because the save button builds this bonus's output line in this
                        ' slot.
                        answers(curQuestion) = ""
                    End If
                Else
                    'lines that are not answers are part of the question
                    'the only difference between this and the last block for tossups is that the question is on a new line

                    If lowercaseLine.StartsWith(lcAnswerFormat) Then
                        lowercaseLine = lowercaseLine.Replace(";", "")
                        'get the answer if this line starts with "ANSWER:"
                        idealPosition = txtPacket.Text.IndexOf(allLines(iCount))

                        ' Same offsets as the tossup pass: the format text and the character after
                        ' it are skipped, and the position points at the first answer character.
                        curAnswer = Mid(allLines(iCount), txtAnswerFormat.Text.Length + 2)
                        'we add one to start point for question number
                        idealPosition += txtAnswerFormat.Text.Length + 1

                        sigAnswer = ""
                        inAnswer = True
                        For j = 0 To curAnswer.Length - 1
                            answerChar = curAnswer.Substring(j, 1)

                            If answerChar = "(" Or answerChar = ")" Or answerChar = "?" Or answerChar = """" Then
                                'do nothing
                            ElseIf answerChar = " " Then
                                If Not inAnswer Then
                                    sigAnswer += ") "
                                    inAnswer = True
                                Else
                                    sigAnswer += " "
                                End If

                            Else
                                'for each answer, select the first two (or less is underlined shorter than two) words from answerstart and find the underlined part
                                'if first word underlined, starts with ")", we're not in answer, and the previous word is not underlined.  cont.
                                realPosition = idealPosition + j
                                txtPacket.Select(realPosition, 1)

                                If (txtPacket.SelectionFont.Underline()) Then
                                    If inAnswer Then
                                        sigAnswer += answerChar
                                    Else
                                        sigAnswer += ")" & answerChar
                                        inAnswer = True
                                    End If

                                Else
                                    If inAnswer Then
                                        sigAnswer += "(" & answerChar
                                        inAnswer = False
                                    Else
                                        sigAnswer += answerChar
                                    End If
                                End If
                            End If
                        Next
                        If Not inAnswer Then
                            If sigAnswer.Substring(sigAnswer.Length - 1) <> ")" Then sigAnswer += ")"
                        End If

                        ' Unlike tossups, accept markers are removed instead of becoming "|".
                        ' Quotes, double spaces and lblRegQuotes' text are left in.
                        sigAnswer = sigAnswer.Trim(" "c)
                        sigAnswer = sigAnswer.Replace(" (OR) ", "|")
                        sigAnswer = sigAnswer.Replace(" (or) ", "|")
                        sigAnswer = sigAnswer.Replace("(;)", "|")
                        sigAnswer = sigAnswer.Replace(";", "|")
                        sigAnswer = sigAnswer.Replace("(accept) ", "")
                        sigAnswer = sigAnswer.Replace("(Accept) ", "")
                        sigAnswer = sigAnswer.Replace("(ACCEPT) ", "")
                        questions(curQuestion) += sigAnswer + "«"
                    Else

                        If questionNumber.Length > 0 Then
                            ' Part lines keep any leading number; only ")" is removed.
                            questions(curQuestion) += questionNumber.Replace(")", "") + "«"
                        Else
                            ' A blank line ends the bonus, so the next non-blank line starts the
                            ' next slot as a leadin.
                            curQuestion += 1
                            onNumber = False
                        End If
                    End If

                End If
            Next
        End If

        ' Parsing always restarts display at the first item, whatever was shown before.
        questionIndex = 0

        nextQuestion()

    End Sub


    ''' <summary>
    ''' Loads the next tossup, or the next part of the current bonus, into the question and answer
    ''' boxes and clears the prompt. Past the last item, it shows "End of packet." When the
    ''' auto-match box is checked, it selects the category with the most keyword hits, for tossups
    ''' and for the first part of each bonus.
    ''' </summary>
    Private Sub nextQuestion()

        Dim bonusCategory As Boolean
        bonusCategory = False

        Dim lowerQuestion As String
        Dim matches() As Integer
        Dim qIter As Integer
        Dim wordIter As Integer
        Dim matchword As String
        Dim bestCategory As Integer
        Dim bestMatch As Integer

        Dim bonusQuestions() As String

        If questionIndex <= UBound(questions) Then
            If questionType = TOSSUPS Then
                ' The ";;" is the separator that the save button writes between question and
                ' answer, because it joins the two boxes directly.
                txtQuestion.Text = questions(questionIndex) + ";;"
                txtAnswer.Text = answers(questionIndex)
                questionIndex += 1
            Else
                ' A split bonus "L«P1«A1«P2«A2«P3«A3«" has an upper bound of 7 because of the
                ' trailing empty piece. The first call shows L and P1 with A1 and sets bonusPart
                ' to 1. The next calls show 3/4, then 5/6. At 7 the bonus is finished and the
                ' index moves on.
                bonusPart += 2

                If bonusPart >= maxBonusPart Then
                    bonusCategory = True
                    If firstQuestion Then
                        firstQuestion = False
                    Else
                        questionIndex += 1
                    End If

                    If questionIndex <= UBound(questions) Then
                        bonusQuestions = questions(questionIndex).Split("«")
                        maxBonusPart = UBound(bonusQuestions)
                        ' At least a leadin, one part and its answer are needed; a shorter bonus
                        ' leaves the boxes as they were.
                        If maxBonusPart >= 3 Then
                            txtQuestion.Text = bonusQuestions(0) + vbCrLf + bonusQuestions(1)
                            txtAnswer.Text = bonusQuestions(2)
                            bonusPart = 1
                            cmdSave.Text = "Next Bonus Part"
                        End If
                    End If

                Else
                    bonusQuestions = questions(questionIndex).Split("«")
                    txtQuestion.Text = bonusQuestions(bonusPart)
                    txtAnswer.Text = bonusQuestions(bonusPart + 1)
                    ' When the part shown is the last one, the caption changes, matching the save
                    ' button's own bonusPart + 2 >= maxBonusPart test.
                    If bonusPart + 2 >= maxBonusPart Then
                        cmdSave.Text = "Save Bonus and Go To Next Bonus"
                    Else
                        cmdSave.Text = "Next Bonus Part"
                    End If
                End If
            End If
        Else
            ' The save button checks for this exact text to stop saving tossups.
            txtQuestion.Text = "End of packet."
            txtAnswer.Text = ""
            txtPrompt.Text = ""
            Exit Sub
        End If

        txtPrompt.Text = ""
        lowerQuestion = txtQuestion.Text.ToLower

        'THIS CODE COUNTS WORDS AND ASSOIATES CATEGORIES WITH THE MOST AFTER 
        If chkAutoMatch.Checked AndAlso (bonusCategory Or questionType = TOSSUPS) Then
            ' ReDim gives Count + 1 slots. Indexes match list positions because the loaded names
            ' have no gaps.
            ReDim matches(lstCategories.Items.Count)
            For qIter = 0 To UBound(categories)
                If categories(qIter) = "" Then Exit For
                ' Keywords are matched as substrings, so "play" also counts inside "playwright".
                For wordIter = 0 To matchWords.GetUpperBound(1)
                    If matchWords(qIter, wordIter) = "" Then
                        Exit For
                    End If
                    matchword = matchWords(qIter, wordIter)
                    ' Lowered to match the lowercased question, so a keyword such as
                    ' "Chandrasekhar" still matches.
                    matchword = matchword.ToLower
                    matches(qIter) += GetMatchesInString(lowerQuestion, matchword)
                Next
            Next

            bestMatch = 0
            bestCategory = -1

            For qIter = 0 To UBound(matches)
                ' Strict > keeps the earliest category on a tie and leaves bestCategory at -1 when
                ' nothing matched.
                If matches(qIter) > bestMatch Then
                    bestMatch = matches(qIter)
                    bestCategory = qIter
                End If
            Next

            If bestCategory = -1 Then
                ' The list's last entry is taken; with the default list that is "Miscellaneous",
                ' which has no keywords and is reached only here.
                lstCategories.SelectedIndex = lstCategories.Items.Count - 1
            Else
                lstCategories.SelectedIndex = bestCategory
            End If
        End If

    End Sub

    ''' <summary>
    ''' Counts overlapping occurrences, because the search resumes one character after each hit:
    ''' "aa" in "aaa" counts 2. The caller stops at the first empty keyword before calling this.
    ''' </summary>
    Private Function GetMatchesInString(ByVal org As String, ByVal matcher As String)
        Dim icount As Integer
        icount = 0
        Dim startPoint As Integer
        startPoint = 0
        Dim position As Integer
        Dim gonext As Boolean

        gonext = True

        While gonext
            position = org.IndexOf(matcher, startPoint)
            If position >= 0 Then
                icount += 1
                startPoint = position + 1
            Else
                gonext = False
            End If
        End While
        GetMatchesInString = icount
    End Function


    Private Sub Editor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Tossup mode is the default until the parse button reads the option buttons.
        questionType = TOSSUPS
        LoadCategories()

    End Sub

    'make a text file in some folder
    'the first part of each line is the category.  For each subsequent part, the first is 

    Private Sub LoadCategories()
        'open file
        On Error GoTo NFound
        ' Reads categories.txt from the folder named by the programdata environment variable. Each
        ' line holds a name, then keywords, separated by ";". Any error jumps to NFound, so a
        ' missing or bad file gives the built-in defaults.
        Dim filepath As String
        filepath = Environment.GetEnvironmentVariable("programdata")
        Dim loadReader As New StreamReader(filepath & "\categories.txt")
        Dim iCount As Integer
        Dim loadStr As String
        Dim loadVals() As String
        Dim jCount As Integer
        Dim categoriesLoaded As Boolean

        ' Clearing first ensures that a shorter file leaves no names or keywords from an earlier
        ' load.
        ClearCategories()
        iCount = 0

        categoriesLoaded = False

        Dim keepGoing As Boolean
        keepGoing = True
        While keepGoing
            loadStr = loadReader.ReadLine()
            ' In VB, Nothing compares equal to String.Empty, so both the end of the file and the
            ' first blank line stop reading.
            If loadStr <> String.Empty Then
                'some data.  Categories[i] is the first member of the current line.
                loadVals = Split(loadStr, ";")
                ' More than 1001 lines, or more than 101 keywords on a line, raises an index
                ' error. The handler then replaces the file's content with the defaults.
                categories(iCount) = loadVals(0)
                For jCount = 1 To UBound(loadVals)
                    matchWords(iCount, jCount - 1) = loadVals(jCount)
                Next

                iCount += 1
                categoriesLoaded = True
            Else
                keepGoing = False
            End If
        End While
        loadReader.Close()

        ' An empty file, or one that starts with a blank line, also gives the defaults.
        If Not categoriesLoaded Then
            SetDefaultCategories()
            Exit Sub
        End If

        PopulateCategories()

        Exit Sub

        'no categories file found.  Load defaults
NFound:
        ' loadReader is Nothing when the file could not be opened.
        If loadReader IsNot Nothing Then loadReader.Close()
        SetDefaultCategories()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Resets both arrays to "", so the first-empty tests in matching and listing stop at the real
    ''' end of the list.
    ''' </summary>
    Private Sub ClearCategories()
        Dim iter, jter As Integer

        For iter = 0 To UBound(categories)
            categories(iter) = ""
            For jter = 0 To matchWords.GetUpperBound(1)
                matchWords(iter, jter) = ""
            Next
        Next
    End Sub

    ''' <summary>
    ''' Keyword rows are loaded by index, then the names are written in the same order, so row i of
    ''' keywords belongs to name i. There are 22 keyword rows and 23 names; the last name has no
    ''' keywords.
    ''' </summary>
    Private Sub SetDefaultCategories()
        ClearCategories()


        Dim i As Integer
        i = 0

        LoadCategoryMappings("president;supreme court;militia;civil war;washington;jefferson;madison;roosevelt;cabinet;governor;senator;tariff;anti-trust;democrat;republican;explorer;federalist;election;amendment", i)
        i += 1
        LoadCategoryMappings("dynasty;diplomat;historian;ruler;king;tsar;rebellion;pharaoh;reign;earl;duke;knight;queen;politician;christian democrat;prime minister;liberal;emperor;battle;rebel;revolt;succession;bce", i)
        i += 1
        LoadCategoryMappings("novel;poem;poet;drama;play;comedy;stanza;verse;sonnet;literature;booker prize;character;story;scene;stories;essay", i)
        i += 1
        LoadCategoryMappings("enzyme;dna;biologist;gene;amino;rna;organelle;phylum;cell;protein;vitamin;organ;species", i)
        i += 1
        LoadCategoryMappings("element;functional group;chemist;chemistry;molecule;acid;hydrogen;compound;carbon;temperature;sodium;catalyst;isotope;orbital", i)
        i += 1
        LoadCategoryMappings("physics;phsyicist;atom;quark;electron;fluid;proton;charge;ohm;volt;circuit;conductivity;baryon;photon;wavefunction;doppler;uncharge;matter;laser;radiation;magnetic;magnetism;webers;quantum;electric;radiation;gravity;gravitational", i)
        i += 1
        LoadCategoryMappings("prime number;theorem;abelian;counting;factorization;mathematician;matrix;integer;conjecture;calculus;geometry;algebra;geometric", i)
        i += 1
        LoadCategoryMappings("multiply;divide", i)
        i += 1
        LoadCategoryMappings("algorithm;turing;data structure;processor", i)
        i += 1
        LoadCategoryMappings("cluster;black hole;parsect;redshift;general relativity;white dwarf;white dwarves;roche;microwave background;radiation presure;Chandrasekhar;olber;Schwarzschild;rays;meteor;asteroid;crater;constellation;planet;moon", i)
        i += 1
        LoadCategoryMappings("geology;tectonic;biome;mantle;fossil;trilobite;extinction;mineral;sediment", i)
        i += 1
        LoadCategoryMappings("artist;painter;painting;tapestry;engraving;portrait;depict;sculptor;sculpture;viewer", i)
        i += 1
        LoadCategoryMappings("composer;composed;overture;symphony;aria;opera;orchestra;concerto;fugue;tenor;soprano;movement;harp;violin;trumpet;piano;folk;nocturne;ballet", i)
        i += 1
        LoadCategoryMappings("deity;deities;norse;gospel;saint;bible;torah;koran;religion;shinto;islam;judaism;christian;prophet;zeus;apollo;hyperborean;sect;resurrection;supernatural;spirit;hindu;guru;jain;voodoo;sihk;jain;proverbs;myth;belief;god;religious;zoroaster;judah", i)
        i += 1
        LoadCategoryMappings("philosopher;philosophy;philosophical;phenomenology;plato;aristotle;stoic;stoicism;skeptic;skepticism;nihilist;nihilism;induction;descartes;nietsche;thinker;ethic;kierkegaard;existence;kant;reason;intellectual;dialogue", i)
        i += 1
        LoadCategoryMappings("economist;economic;curve;inflation;externality;externalities;dead weight;welfare;price;shareholder;profit", i)
        i += 1
        LoadCategoryMappings("psychology;psychologist;freud;wundt;behavior;personality", i)
        i += 1
        LoadCategoryMappings("sociology;sociologist;milgram", i)
        i += 1
        LoadCategoryMappings("anthropology;anthropologist;meade;malinowsky;columbia;culture", i)
        i += 1
        LoadCategoryMappings("linguistics;linguist;vowel;consonant", i)
        i += 1
        LoadCategoryMappings("river;mountain;capital;population;tributary;gulf", i)
        i += 1
        LoadCategoryMappings("movie;song;videogame;video game;athlete;quaterback;pitcher;basketball;ncaa;coach;food", i)


        i = 0
        categories(i) = "United States History"
        i += 1
        categories(i) = "World History"
        i += 1
        categories(i) = "Literature"
        i += 1
        categories(i) = "Biology"
        i += 1
        categories(i) = "Chemistry"
        i += 1
        categories(i) = "Physics"
        i += 1
        categories(i) = "Noncomputational Math"
        i += 1
        categories(i) = "Computational Math"
        i += 1
        categories(i) = "Computer Science"
        i += 1
        categories(i) = "Astronomy"
        i += 1
        categories(i) = "Earth Science"
        i += 1
        categories(i) = "Art"
        i += 1
        categories(i) = "Music"
        i += 1
        categories(i) = "Religion/Mythology"
        i += 1
        categories(i) = "Philosophy"
        i += 1
        categories(i) = "Economics"
        i += 1
        categories(i) = "Psychology"
        i += 1
        categories(i) = "Sociology"
        i += 1
        categories(i) = "Anthropology"
        i += 1
        categories(i) = "Linguistics"
        i += 1
        categories(i) = "Geography"
        i += 1
        categories(i) = "Pop Culture"
        i += 1
        categories(i) = "Miscellaneous"
        i += 1

        PopulateCategories()

    End Sub

    ''' <summary>
    ''' Only row index of matchWords is written. A word listed twice in a row, such as "radiation"
    ''' for Physics, counts twice when matching.
    ''' </summary>
    Private Sub LoadCategoryMappings(ByVal keywords As String, ByVal index As Integer)
        Dim iter As Integer
        Dim allwords() As String
        ' Words are copied in order from column 0. A row of more than 101 words raises an index
        ' error.
        allwords = Split(keywords, ";")
        For iter = 0 To UBound(allwords)
            matchWords(index, iter) = allwords(iter)
        Next
    End Sub


    ''' <summary>
    ''' Adds non-empty names in array order, so list index i is category i when there are no gaps,
    ''' then selects the first entry.
    ''' </summary>
    Private Sub PopulateCategories()
        lstCategories.Items.Clear()
        For icount = 0 To UBound(categories)
            If categories(icount) <> "" Then
                lstCategories.Items.Add(categories(icount))

            End If
        Next
        lstCategories.SelectedIndex = 0
    End Sub

    Private Sub txtNoSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNoSave.Click
        nextQuestion()
    End Sub

    ''' <summary>
    ''' For tossups, questionIndex is already one past the shown item, so the second test still lets
    ''' the last tossup be saved until "End of packet." is shown.
    ''' </summary>
    Private Sub txtSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        'set output and go to next question
        'tossup
        If questionIndex <= UBound(questions) Or (questionType = TOSSUPS And txtQuestion.Text <> "End of packet.") Then
            If questionType = TOSSUPS Then

                If txtPrompt.Text <> "" Then
                    ' Writes one line per tossup: category, ";;", question, answer, and ";;" plus
                    ' the prompt when there is one, e.g. "Literature;;Who wrote
                    ' Hamlet?;;Shakespeare".
                    txtOutput.Text = txtOutput.Text + lstCategories.SelectedItem + ";;" + txtQuestion.Text + txtAnswer.Text + ";;" + txtPrompt.Text + vbCrLf
                Else
                    txtOutput.Text = txtOutput.Text + lstCategories.SelectedItem + ";;" + txtQuestion.Text + txtAnswer.Text + vbCrLf
                End If

                'bonus
            Else
                ' On the last part, that part is appended and the whole bonus goes out as one
                ' line: the scoring marker, the category, ";;", then every part ending in "@@".
                If bonusPart + 2 >= maxBonusPart Then
                    Dim catStr As String
                    If op101010.Checked Then
                        catStr = ""
                    ElseIf op1515.Checked Then
                        catStr = "(15,15)"
                    ElseIf op51015.Checked Then
                        catStr = "(5,10,15)"
                    ElseIf op5102030.Checked Then
                        catStr = "(5,10,20,30)"
                    ElseIf op551010.Checked Then
                        catStr = "(5,5,10,10)"
                    Else
                        catStr = ""
                    End If

                    If txtPrompt.Text <> "" Then
                        answers(questionIndex) = answers(questionIndex) + txtQuestion.Text + txtAnswer.Text + ";;" + txtPrompt.Text + "@@"
                    Else
                        answers(questionIndex) += txtQuestion.Text + txtAnswer.Text + "@@"
                    End If



                    answers(questionIndex) = catStr + lstCategories.SelectedItem + ";;" + answers(questionIndex) + vbCrLf
                    txtOutput.Text += answers(questionIndex)
                Else
                    ' Earlier parts only accumulate in the answers slot; nothing reaches the
                    ' output box until the last part is saved.
                    If txtPrompt.Text <> "" Then
                        answers(questionIndex) += txtQuestion.Text + txtAnswer.Text + ";;" + txtPrompt.Text + "@@"
                    Else
                        answers(questionIndex) += txtQuestion.Text + txtAnswer.Text + "@@"
                    End If
                End If
            End If

            nextQuestion()
        End If
    End Sub

    Private Sub cmdCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCopy.Click
        ' Selecting everything first makes Copy put the whole output on the clipboard.
        txtOutput.SelectAll()
        txtOutput.Copy()
    End Sub

    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        txtOutput.Clear()
    End Sub

    Private Sub cmdClearPacket_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClearPacket.Click
        txtPacket.Clear()
    End Sub

    Private Sub lstCategories_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstCategories.SelectedIndexChanged

    End Sub

    Private Sub MenuStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles MenuStrip1.ItemClicked

    End Sub

    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click

    End Sub

    Private Sub CheckForUpgradesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckForUpgradesToolStripMenuItem.Click
        Shell("explorer http://www.parserhelp.example/quizbowl/triviabot/questionparser.html", AppWinStyle.MinimizedFocus)
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        MsgBox("Trivia Bot Question Parser by Jordan Reyes.  Click the Help and Latest Version option for more information about this program.")
    End Sub

    Private Sub ClearToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearToolStripMenuItem.Click
        txtPacket.Clear()
    End Sub

    Private Sub ClearOutputToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearOutputToolStripMenuItem.Click
        txtOutput.Clear()
    End Sub

    Private Sub ClearAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearAllToolStripMenuItem.Click
        txtPacket.Clear()
        txtOutput.Clear()
    End Sub

    ''' <summary>
    ''' End stops the program at once.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        End
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SetDefaultCategories()
    End Sub

    Private Sub cmdCatUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If lstCategories.SelectedIndex > 0 Then

        End If
    End Sub

    Private Sub cmdCatReload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCatReload.Click
        ' Reloads the file, replacing the current list and keywords, or falls back to the
        ' defaults.
        LoadCategories()
    End Sub

    Private Sub cmdCustomCatHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCustomCatHelp.Click
        My.Forms.CustomCategories.Show()
    End Sub

    Private Sub HowToMakeCustomCategoriesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HowToMakeCustomCategoriesToolStripMenuItem.Click
        My.Forms.CustomCategories.Show()
    End Sub
End Class
