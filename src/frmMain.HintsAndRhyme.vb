' Handles the main form's hint and rhyme labels: it toggles a first-letter hint, shows a relation
' label while the thesaurus label is held, and finds rhymes for WordToMatch in pronunciation files
' under myPath. A rhyme search first reads the file for the word's first letter to collect the
' endings that start at a primary-stressed vowel. It then scans the full CMU file, filling
' AllPerfect with words that end the same way and AllNearPerfect with words that share the
' stressed vowel and unstressed tail. Each rhyme shown is a random filled slot, which is then
' blanked and its count lowered, so no word repeats until the lists are rebuilt. The hint toggles
' and rhyme clicks do nothing while RhymeIsOn or TimerIsOn is set, and each displayed result sets
' TimerIsOn and starts Timer1.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Const ListReligionC As Integer = 179
    ''' <summary>
    ''' These four counts are shown in lblWordCount when the pointer enters lblMisc, picked by
    ''' DefHint values 1, 2, 3 and 5 in that order.
    ''' </summary>
    Private Const ListCrapA As Integer = 8862
    Private Const ListCrapB As Integer = 1441
    Private Const ListCrapC As Integer = 374
    Private Const ListCrapD As Integer = 80
    Private Const Religion As Integer = 11
    Private Const Emotion As Integer = 13


    ''' <summary>
    ''' Toggles the first-letter hint only when the button is released inside the label. The strict
    ''' comparisons mean a release on the zero row or column, or outside the label, changes nothing.
    ''' Turning the hint off clears the result and first-letter labels, and SetHintDisplay then
    ''' repositions whichever hint is still on.
    ''' </summary>
    Private Sub lblFirstLetter_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblFirstLetter.MouseUp
        If Not RhymeIsOn Then
            If Not TimerIsOn Then
                If e.X > 0 And e.Y > 0 And e.X < lblFirstLetter.Width And e.Y < lblFirstLetter.Height Then
                    If FirstLetterHint Then
                        lblFirstLetter.ForeColor = Color.Ivory
                        FirstLetterHint = False
                        lblUserResult.Text = ""
                        lblUserResult.Hide()
                        lblDisplayFirstLetter.Text = ""
                        lblDisplayFirstLetter.Hide()
                        SetHintDisplay()
                    Else
                        lblFirstLetter.ForeColor = Color.OrangeRed
                        FirstLetterHint = True
                        SetHintDisplay()
                        ' WordToMatch > "" holds only for a non-empty word, so Chars(0) has a
                        ' character to read; with no word the label keeps whatever text it had.
                        If WordToMatch > "" Then
                            lblDisplayFirstLetter.Text = "First Letter: " & UCase(WordToMatch.Chars(0))
                        End If
                    End If
                End If
            End If
        End If
    End Sub    'lblFirstLetter_MouseUp

    ''' <summary>
    ''' Places and shows the hint labels for the flags now set. A single hint sits at Top 179; with
    ''' both on, the first-letter label moves up to 169 and the letter count down to 190 so they
    ''' stack. With neither flag set HintType stays 0 and nothing changes, and since this never
    ''' hides a label, callers hide the ones that should go.
    ''' </summary>
    Private Sub SetHintDisplay()
        Dim HintType As Integer

        If FirstLetterHint Then HintType = 1
        If LetterHint Then HintType = 2
        ' This test must come last so that both flags together override the single values assigned
        ' on the two lines above.
        If FirstLetterHint And LetterHint Then HintType = 3

        Select Case HintType
            Case 1
                lblDisplayFirstLetter.Top = 179
                lblDisplayFirstLetter.Show()
            Case 2
                lblDisplayNumOfLetters.Top = 179
                lblDisplayNumOfLetters.Show()
            Case 3
                lblDisplayFirstLetter.Top = 169
                lblDisplayNumOfLetters.Top = 190
                lblDisplayNumOfLetters.Show()
                lblDisplayFirstLetter.Show()
        End Select
    End Sub    'SetHintDisplay

    ''' <summary>
    ''' While the button is held, every hint and the result are hidden and lblRelation takes their
    ''' place; MouseUp undoes this.
    ''' </summary>
    Private Sub lblThesaurus_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblThesaurus.MouseDown
        If Not RhymeIsOn Then
            If Not TimerIsOn Then
                lblThesaurus.ForeColor = Color.OrangeRed
                If lblDisplayNumOfLetters.Visible Then lblDisplayNumOfLetters.Hide()
                If lblDisplayFirstLetter.Visible Then lblDisplayFirstLetter.Hide()
                If lblUserResult.Visible Then lblUserResult.Hide()
                lblRelation.Show()
            End If
        End If
    End Sub    'lblThesaurus_MouseDown

    Private Sub lblThesaurus_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblThesaurus.MouseEnter
        If Not TimerIsOn Then lblThesaurus.ForeColor = Color.Cyan
    End Sub

    ''' <summary>
    ''' Unlike the rhyme label, this resets the colour even while the timer runs.
    ''' </summary>
    Private Sub lblThesaurus_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblThesaurus.MouseLeave
        lblThesaurus.ForeColor = Color.Ivory
    End Sub    'lblThesaurus_MouseLeave

    ''' <summary>
    ''' Restores only the hints whose flags are on, reaching them through MainFrm; lblUserResult,
    ''' hidden on MouseDown, stays hidden.
    ''' </summary>
    Private Sub lblThesaurus_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblThesaurus.MouseUp
        If Not RhymeIsOn Then
            If Not TimerIsOn Then
                lblThesaurus.ForeColor = Color.Ivory
                lblRelation.Hide()
                If LetterHint Then Call MainFrm.lblDisplayNumOfLetters.Show()
                If FirstLetterHint Then Call MainFrm.lblDisplayFirstLetter.Show()
            End If
        End If
    End Sub    'lblThesaurus_MouseUp

    Private Sub lblRhyme_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblRhyme.MouseDown
        If Not TimerIsOn Then lblRhyme.ForeColor = Color.OrangeRed
    End Sub    'lblRhyme_MouseDown

    Private Sub lblRhyme_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblRhyme.MouseEnter
        If Not TimerIsOn Then lblRhyme.ForeColor = Color.Cyan
    End Sub

    Private Sub lblRhyme_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblRhyme.MouseLeave
        If Not TimerIsOn Then lblRhyme.ForeColor = Color.Ivory
    End Sub    'lblRhyme_MouseLeave

    ''' <summary>
    ''' The first click on a word runs RhymeSearch. Once HasBeenRhymed is set, later clicks draw
    ''' from the lists it left without reading the files again. Perfect rhymes are used up before
    ''' near ones, and when both counts reach zero the click does nothing.
    ''' </summary>
    Private Sub lblRhyme_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblRhyme.MouseUp
        If Not RhymeIsOn Then
            If Not TimerIsOn Then
                If WordToMatch > "" Then
                    Dim TempString, TempString2 As String
                    Dim X As Integer

                    If HasBeenRhymed Then
                        If TotalPerfect > 0 Then
                            ' Draws again until the slot lies inside AllPerfect and still holds a
                            ' word. Cleared slots are "" or Nothing, and <> "" treats both as
                            ' empty, so a used rhyme is never picked twice. TotalPerfect > 0 means
                            ' at least one filled slot remains, so the loop can end.
                            Do
                                'This chooses a random perfect rhyme
                                TempString = ""
                                ' Builds a slot number from three random digits, so every value
                                ' from 0 to 999 can come up. Leading zeros are stripped: "047"
                                ' becomes "47", and "000" becomes "", which Val reads as 0.
                                For X = 1 To 3
                                    TempString = TempString & (Int(Rnd() * 10)).ToString
                                Next
                                Do
                                    If TempString.StartsWith("0") Then TempString = TempString.Remove(0, 1)
                                Loop While TempString.StartsWith("0")
                            Loop Until Val(TempString) < AllPerfect.Length And Val(TempString) >= 0 And AllPerfect(CInt(Val(TempString))) <> ""
                            ' Keeps TotalPerfect equal to the number of filled slots still left.
                            TotalPerfect -= 1

                            'Now make it proper
                            TempString2 = UCase(AllPerfect(CInt(Val(TempString))).Chars(0)) & LCase$((AllPerfect(CInt(Val(TempString)))))
                            ' Upper-cases the first letter and drops the duplicate: "ORANGE" gives
                            ' "O" & "orange" = "Oorange", and removing index 1 leaves "Orange".
                            TempString2 = TempString2.Remove(1, 1)

                            'Only need this because misc hints are on label layer
                            lblUserResult.Text = TempString2
                            If lblDisplayNumOfLetters.Visible Then lblDisplayNumOfLetters.Hide()
                            If lblDisplayFirstLetter.Visible Then lblDisplayFirstLetter.Hide()

                            ' Blanking the slot after it is shown is what stops the same rhyme
                            ' coming up again.
                            AllPerfect(CInt(Val(TempString))) = ""
                            If Not lblUserResult.Visible Then
                                lblUserResult.Show()
                            End If

                            ' The displayed result hands over to Timer1 with WhichScroll set to
                            ' TryAgain. While TimerIsOn is set, the hint and rhyme handlers ignore
                            ' clicks.
                            WhichScroll = TryAgain
                            TimerIsOn = True
                            Timer1.Start()

                        ElseIf TotalNearPerfect > 0 Then
                            ' Same draw, capitalisation and display as the perfect branch, used
                            ' only after every perfect rhyme has been shown.
                            Do
                                'This chooses a random near perfect rhyme
                                TempString = ""
                                For X = 1 To 3
                                    TempString = TempString & (Int(Rnd() * 10)).ToString
                                Next
                                Do
                                    If TempString.StartsWith("0") Then TempString = TempString.Remove(0, 1)
                                Loop While TempString.StartsWith("0")
                            Loop Until Val(TempString) < AllNearPerfect.Length And Val(TempString) >= 0 And AllNearPerfect(CInt(Val(TempString))) <> ""
                            TotalNearPerfect -= 1

                            'Now make it proper
                            TempString2 = UCase(AllNearPerfect(CInt(Val(TempString))).Chars(0)) & LCase$((AllNearPerfect(CInt(Val(TempString)))))
                            TempString2 = TempString2.Remove(1, 1)

                            'Only need this because misc hints are on label layer
                            lblUserResult.Text = TempString2
                            If lblDisplayNumOfLetters.Visible Then lblDisplayNumOfLetters.Hide()
                            If lblDisplayFirstLetter.Visible Then lblDisplayFirstLetter.Hide()

                            AllNearPerfect(CInt(Val(TempString))) = ""
                            If Not lblUserResult.Visible Then
                                lblUserResult.Show()
                            End If

                            WhichScroll = TryAgain
                            TimerIsOn = True
                            Timer1.Start()
                        End If

                    ElseIf Not RhymeIsOn Then
                        ' First request for this word: builds the rhyme lists and shows the first
                        ' pick.
                        RhymeSearch()

                    End If
                End If
            End If
        End If
    End Sub    'lblRhyme_MouseUp

    ''' <summary>
    ''' Builds AllPerfect and AllNearPerfect for WordToMatch and shows one random pick, or "No
    ''' Rhymes". It reads two files under myPath\W: the one named for the word's first letter, to
    ''' find its stressed endings, and then the full CMU file, testing every line against them.
    ''' RhymeIsOn stays set for the whole run, so the rhyme click cannot start a second search.
    ''' </summary>
    Private Sub RhymeSearch()
        RhymeIsOn = True
        Dim X As Integer
        Dim AlternateImage As Boolean
        ' Holds one ending per matching pronunciation line in slots 0 to 10; StressedEndingCount
        ' is the next free slot.
        Dim StressedEndings(10) As String
        Dim StressedEndingCount As Integer
        Dim index, WordSearch As Integer
        Dim WordPosition As Integer
        Dim HasStressedEnding As Boolean = False
        AlternateImage = False
        Dim i As Integer
        StressedEndingCount = 0

        Dim ResultLine As String  'used for capture info from the file

        lblRhyme.ForeColor = Color.OrangeRed
        Cursor.Current = Cursors.WaitCursor

        Dim tempArry() As String
        Dim tempArry2() As Char
        Dim CheckLine As String
        ' Chars(0) needs WordToMatch to be non-empty, which the rhyme click checks before calling.
        Dim lookFor As String = UCase(WordToMatch.Chars(0))

        If lookFor > "" Then
            ' Maps A to Z to the file names cmua to cmuz; any other first character leaves lookFor
            ' as that character.
            Select Case lookFor
                Case Is = "A"
                    lookFor = "cmua"
                Case Is = "B"
                    lookFor = "cmub"
                Case Is = "C"
                    lookFor = "cmuc"
                Case Is = "D"
                    lookFor = "cmud"
                Case Is = "E"
                    lookFor = "cmue"
                Case Is = "F"
                    lookFor = "cmuf"
                Case Is = "G"
                    lookFor = "cmug"
                Case Is = "H"
                    lookFor = "cmuh"
                Case Is = "I"
                    lookFor = "cmui"
                Case Is = "J"
                    lookFor = "cmuj"
                Case Is = "K"
                    lookFor = "cmuk"
                Case Is = "L"
                    lookFor = "cmul"
                Case Is = "M"
                    lookFor = "cmum"
                Case Is = "N"
                    lookFor = "cmun"
                Case Is = "O"
                    lookFor = "cmuo"
                Case Is = "P"
                    lookFor = "cmup"
                Case Is = "Q"
                    lookFor = "cmuq"
                Case Is = "R"
                    lookFor = "cmur"
                Case Is = "S"
                    lookFor = "cmus"
                Case Is = "T"
                    lookFor = "cmut"
                Case Is = "U"
                    lookFor = "cmuu"
                Case Is = "V"
                    lookFor = "cmuv"
                Case Is = "W"
                    lookFor = "cmuw"
                Case Is = "X"
                    lookFor = "cmux"
                Case Is = "Y"
                    lookFor = "cmuy"
                Case Is = "Z"
                    lookFor = "cmuz"
            End Select

            ' Both lists must have at least 5000 slots; this clear depends on it. The 1000 caps
            ' below keep every listed word within the three-digit draw, 0 to 999.
            Array.Clear(AllPerfect, 0, 5000)
            Array.Clear(AllNearPerfect, 0, 5000)
            TotalPerfect = 0
            TotalNearPerfect = 0

            'The word's stressed endings decide which words rhyme with it
            'first we load wordmatchs first letter file into array
            FileOpen(3, myPath & "\W\" & lookFor, OpenMode.Input, OpenAccess.Default, OpenShare.Default)
            Do Until EOF(3)
                ' The prefix test needs the word to be followed by two spaces or by "(". For
                ' RHYME, the lines RHYME and RHYME(1) match but RHYMES does not, and each matching
                ' variant adds its own ending.
                CheckLine = LineInput(3)
                ResultLine = CheckLine
                'if first entry matches WordToMatch, we have a match
                ' A pronunciation without stress digit 1 after the double space has no ending to
                ' rhyme on, so that line is passed over.
                If CheckLine.StartsWith(UCase$(WordToMatch)) AndAlso (CheckLine.StartsWith(UCase$(WordToMatch & "  ")) Or CheckLine.StartsWith(UCase$(WordToMatch & "("))) AndAlso CheckLine.IndexOf("1", CheckLine.IndexOf("  ")) >= 0 Then
                    ' Copies the ending back from the last phoneme carrying stress digit 1. For
                    ' example, "RHYME  R AY1 M" gives "AY1 M" and "TREE  T R IY1" gives "IY1". The
                    ' first loop stops at the "1", and the second takes the rest of that phoneme
                    ' back to the space.
                    WordSearch = CheckLine.Length - 1
                    tempArry2 = CheckLine.ToCharArray()
                    CheckLine = ""
                    Do While (tempArry2(WordSearch) <> "1")
                        CheckLine = tempArry2(WordSearch) & CheckLine
                        WordSearch -= 1
                    Loop
                    Do
                        CheckLine = tempArry2(WordSearch) & CheckLine
                        WordSearch -= 1
                    Loop While tempArry2(WordSearch) <> " "
                    'load into the stressed endings
                    StressedEndings(StressedEndingCount) = CheckLine
                    ' Several endings arise when the word has more than one pronunciation line.
                    StressedEndingCount += 1
                    'if a match is found then this word's endings are used to find rhymes
                    HasStressedEnding = True
                End If
            Loop
            FileClose(3)

            ' Without a stressed ending the search falls through to "No Rhymes" below and
            ' HasBeenRhymed stays unset, so a later click searches again.
            If HasStressedEnding Then
                FileOpen(4, myPath & "\W\CMU", OpenMode.Input, OpenAccess.Default, OpenShare.Default)
                Dim EndOfWordPart As Integer
                Dim EndOfWordPart2 As Integer
                Dim FirstPartOfLine As String
                Dim DrawnSlot As String
                Dim SubPartOfLine As String
                Dim TempCheckString As String
                Dim UnstressedCount As Integer
                Dim AlreadyListed As Boolean
                Dim DoubleSpace As Integer
                Dim index2 As Integer

                Do Until EOF(4)

                    CheckLine = LineInput(4)
                    i += 1
                    ' Every 5000 lines the rhyme label swaps between Button(13) and no image and
                    ' is refreshed, giving visible activity while this loop keeps the form busy.
                    If i >= 5000 Then
                        i = 0
                        If AlternateImage Then
                            lblRhyme.Image = Button(13)
                            AlternateImage = False
                        Else
                            lblRhyme.Image = Nothing
                            AlternateImage = True
                        End If
                        lblRhyme.Refresh()
                    End If

                    ResultLine = CheckLine
                    Dim CheckLine2 As String = CheckLine
                    Dim UnstressedDigit As Char = "0"c


                    If StressedEndingCount > 0 Then
                        ' Perfect test: the line must end with a stored ending. For example, "TIME
                        ' T AY1 M" ends with "AY1 M", the ending from RHYME.
                        For index = 0 To StressedEndingCount - 1
                            'A line that ends with a stored ending is a perfect rhyme.
                            If CheckLine.EndsWith(StressedEndings(index)) Then
                                EndOfWordPart = CheckLine.IndexOf("  ")  'get first double blank of line
                                WordSearch = CheckLine.IndexOf("(")  'looking for parentheses

                                ' The word is the text before "(" on a numbered variant line,
                                ' otherwise the text before the first double space, so "TIME(1)"
                                ' and "TIME" both give "TIME".
                                If WordSearch < 0 Then
                                    If EndOfWordPart >= 0 Then
                                        TempCheckString = ResultLine.Remove(EndOfWordPart, ResultLine.Length - EndOfWordPart)
                                    End If
                                ElseIf WordSearch >= 0 Then
                                    TempCheckString = ResultLine.Remove(WordSearch, ResultLine.Length - WordSearch)
                                End If
                                'If Result is <> to WordToMatch and less than 1000 are listed then add to rhyme list
                                If Not Object.Equals(TempCheckString, UCase$(WordToMatch)) AndAlso TotalPerfect < 1000 Then
                                    ' Only the previous entry is compared, so a word is dropped
                                    ' when it repeats straight after itself, as with consecutive
                                    ' variant lines or one line matching two endings. The searched
                                    ' word itself and anything beyond 1000 entries are not listed.
                                    If TotalPerfect = 0 Then
                                        AllPerfect(TotalPerfect) = TempCheckString
                                        TotalPerfect += 1
                                    Else
                                        If Not Object.Equals(AllPerfect(TotalPerfect - 1), TempCheckString) Then
                                            AllPerfect(TotalPerfect) = TempCheckString
                                            TotalPerfect += 1
                                        End If
                                    End If
                                End If
                            End If
                        Next
                    End If
                    If StressedEndingCount > 0 Then

                        For index = 0 To StressedEndingCount - 1
                            'this divides a stored ending into its stressed vowel and the rest

                            tempArry = StressedEndings(index).Split(CChar(" "))
                            ' tempArry(0) is the stressed vowel. The loop finds the first later
                            ' phoneme carrying 0, sets WordSearch to the number of phonemes in
                            ' between, and sets SubPartOfLine to the tail from that phoneme on.
                            ' "AE1 N D AH0 L" gives "AE1", 2 and "AH0 L". An ending with no 0,
                            ' such as "AY1 M", leaves 0 and "", and EndsWith("") always holds.
                            FirstPartOfLine = tempArry(0)
                            SubPartOfLine = ""
                            WordSearch = 0
                            EndOfWordPart2 = 0
                            'splits into two parts
                            For X = 1 To tempArry.Length - 1
                                If tempArry(X).IndexOf("0") >= 0 Then
                                    WordSearch = X - 1
                                    For index2 = X To tempArry.Length - 1
                                        SubPartOfLine &= tempArry(index2)
                                        If index2 <> tempArry.Length - 1 Then
                                            SubPartOfLine &= " "
                                        End If
                                    Next
                                    Exit For
                                End If
                            Next
                            ' IndexOf takes the first place the stressed vowel appears, and the
                            ' count below covers every 0 from there to the end of the line.
                            WordPosition = CheckLine2.IndexOf(FirstPartOfLine)

                            UnstressedCount = 0
                            If WordPosition >= 0 Then
                                For X = WordPosition To CheckLine2.Length - 1
                                    If CheckLine2.Chars(X) = UnstressedDigit Then
                                        UnstressedCount += 1
                                    End If
                                Next
                                ' With exactly one unstressed vowel after it, EndOfWordPart2
                                ' becomes this line's phoneme gap, measured the same way as
                                ' WordSearch. Splitting on single spaces leaves an empty entry at
                                ' the double space, which the token match skips. In "GAMBLE  G AE1
                                ' M B AH0 L", AE1 is entry 3 and AH0 is entry 6, so the gap is 6 -
                                ' 3 - 1 = 2.
                                If UnstressedCount = 1 Then
                                    tempArry = CheckLine2.Split(CChar(" "))
                                    For index2 = 1 To tempArry.Length - 1
                                        If Object.Equals(tempArry(index2), FirstPartOfLine) Then
                                            EndOfWordPart2 = index2
                                            Exit For
                                        End If
                                    Next
                                    ' When the vowel is not a whole entry, index2 ends one past
                                    ' the last entry, this loop does not run, and EndOfWordPart2
                                    ' stays 0.
                                    For X = index2 To tempArry.Length - 1
                                        If tempArry(X).IndexOf(UnstressedDigit) >= 0 Then
                                            EndOfWordPart2 = X - index2 - 1
                                            Exit For
                                        End If
                                    Next
                                End If
                            End If

                            DoubleSpace = CheckLine.IndexOf("  ")
                            If DoubleSpace >= 0 Then
                                ' Near test: the line must hold the stressed vowel, end with the
                                ' same unstressed tail, have no 2 in its pronunciation, have at
                                ' most one 0 after the vowel, and keep the same phoneme gap; the
                                ' consonants inside the gap may differ. Against "AE1 N D AH0 L",
                                ' "GAMBLE  G AE1 M B AH0 L" passes with gap 2. Against "AY1 M",
                                ' "TIDE  T AY1 D" passes because the tail is empty and both gaps
                                ' are 0.
                                If CheckLine2.IndexOf(FirstPartOfLine) >= 0 And CheckLine2.EndsWith(SubPartOfLine) And CheckLine.IndexOf("2", DoubleSpace) < 0 And UnstressedCount < 2 And WordSearch = EndOfWordPart2 Then
                                    'Resultant word found on same line should have the same ending as matched word
                                    EndOfWordPart = CheckLine.IndexOf("  ")
                                    ' Same word extraction as in the perfect test.
                                    WordSearch = CheckLine.IndexOf("(")
                                    If WordSearch < 0 Then
                                        If EndOfWordPart >= 0 Then
                                            TempCheckString = CheckLine2.Remove(EndOfWordPart, CheckLine2.Length - EndOfWordPart)
                                        End If
                                    ElseIf WordSearch >= 0 Then
                                        TempCheckString = CheckLine2.Remove(WordSearch, CheckLine2.Length - WordSearch)
                                    End If

                                    If Not Object.Equals(TempCheckString, UCase$(WordToMatch)) AndAlso TotalNearPerfect < 1000 Then
                                        ' A word already in AllPerfect is never listed as near,
                                        ' since this scan covers the whole perfect list; repeats
                                        ' within the near list are caught only against the
                                        ' previous entry.
                                        AlreadyListed = False
                                        For index2 = 0 To TotalPerfect - 1
                                            If Object.Equals(AllPerfect(index2), TempCheckString) Then
                                                AlreadyListed = True
                                            End If
                                        Next
                                        If Not AlreadyListed Then
                                            If TotalNearPerfect = 0 Then
                                                AllNearPerfect(TotalNearPerfect) = TempCheckString
                                                TotalNearPerfect += 1
                                            Else
                                                If Not Object.Equals(AllNearPerfect(TotalNearPerfect - 1), TempCheckString) Then
                                                    AllNearPerfect(TotalNearPerfect) = TempCheckString
                                                    TotalNearPerfect += 1
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        Next
                    End If

                Loop    'read through entire CMU file
                FileClose(4)

                Dim RhymesFound As Boolean = TotalPerfect > 0 Or TotalNearPerfect > 0
                If TotalPerfect > 0 Then
                    ' Same three-digit draw as the rhyme click; the 1000-entry cap keeps every
                    ' filled slot within its range.
                    Do
                        'This chooses a random perfect rhyme
                        DrawnSlot = ""
                        For X = 1 To 3
                            DrawnSlot = DrawnSlot & (Int(Rnd() * 10)).ToString
                        Next
                        Do
                            If DrawnSlot.StartsWith("0") Then DrawnSlot = DrawnSlot.Remove(0, 1)
                        Loop While DrawnSlot.StartsWith("0")
                    Loop Until Val(DrawnSlot) < AllPerfect.Length And Val(DrawnSlot) >= 0 And AllPerfect(CInt(Val(DrawnSlot))) <> ""
                    TotalPerfect -= 1

                    'Only need this because misc hints are on label layer
                    If lblDisplayNumOfLetters.Visible Then lblDisplayNumOfLetters.Hide()
                    If lblDisplayFirstLetter.Visible Then lblDisplayFirstLetter.Hide()

                    'Now make it proper
                    TempCheckString = UCase(AllPerfect(CInt(Val(DrawnSlot))).Chars(0)) & LCase$((AllPerfect(CInt(Val(DrawnSlot)))))
                    TempCheckString = TempCheckString.Remove(1, 1)

                    lblUserResult.Text = TempCheckString
                    AllPerfect(CInt(Val(DrawnSlot))) = ""
                    If Not lblUserResult.Visible Then
                        lblUserResult.Show()
                    End If

                    WhichScroll = TryAgain
                    TimerIsOn = True
                    Timer1.Start()

                ElseIf TotalNearPerfect > 0 Then
                    ' Near rhymes are shown first only when no perfect rhyme was found.
                    Do
                        'This chooses a random near perfect rhyme
                        DrawnSlot = ""
                        For X = 1 To 3
                            DrawnSlot = DrawnSlot & (Int(Rnd() * 10)).ToString
                        Next
                        Do
                            If DrawnSlot.StartsWith("0") Then DrawnSlot = DrawnSlot.Remove(0, 1)
                        Loop While DrawnSlot.StartsWith("0")
                    Loop Until Val(DrawnSlot) < AllNearPerfect.Length And Val(DrawnSlot) >= 0 And AllNearPerfect(CInt(Val(DrawnSlot))) <> ""
                    TotalNearPerfect -= 1

                    'Only need this because misc hints are on label layer
                    If lblDisplayNumOfLetters.Visible Then lblDisplayNumOfLetters.Hide()
                    If lblDisplayFirstLetter.Visible Then lblDisplayFirstLetter.Hide()

                    'Now make it proper
                    TempCheckString = UCase(AllNearPerfect(CInt(Val(DrawnSlot))).Chars(0)) & LCase$((AllNearPerfect(CInt(Val(DrawnSlot)))))
                    TempCheckString = TempCheckString.Remove(1, 1)

                    lblUserResult.Text = TempCheckString
                    AllNearPerfect(CInt(Val(DrawnSlot))) = ""
                    If Not lblUserResult.Visible Then
                        lblUserResult.Show()
                    End If

                    WhichScroll = TryAgain
                    TimerIsOn = True
                    Timer1.Start()
                End If
                ' Tested on the counts from before the first pick, so a single rhyme is shown too.
                If RhymesFound Then
                    ' Later rhyme clicks now draw from the lists instead of searching again.
                    HasBeenRhymed = True
                Else
                    lblRhyme.Image = Nothing
                    If lblDisplayNumOfLetters.Visible Then lblDisplayNumOfLetters.Hide()
                    If lblDisplayFirstLetter.Visible Then lblDisplayFirstLetter.Hide()
                    lblUserResult.Text = "No Rhymes"
                    If Not lblUserResult.Visible Then
                        lblUserResult.Show()
                    End If
                    WhichScroll = TryAgain
                    TimerIsOn = True
                    Timer1.Start()
                End If
            Else
                lblRhyme.Image = Nothing
                If lblDisplayNumOfLetters.Visible Then lblDisplayNumOfLetters.Hide()
                If lblDisplayFirstLetter.Visible Then lblDisplayFirstLetter.Hide()
                lblUserResult.Text = "No Rhymes"
                If Not lblUserResult.Visible Then
                    lblUserResult.Show()
                End If
                WhichScroll = TryAgain
                TimerIsOn = True
                Timer1.Start()
            End If
        Else
            ' Reached only when lookFor is empty; it restores the label and cursor and leaves
            ' without reading a file.
            lblRhyme.ForeColor = Color.Ivory
            RhymeIsOn = False
            Cursor.Current = Cursors.Default
            Exit Sub
        End If
        ' Clearing RhymeIsOn here lets the next rhyme click through once the timer state set for
        ' the shown result is cleared.
        RhymeIsOn = False
        lblRhyme.ForeColor = Color.Ivory
    End Sub    'RhymeSearch


    Private Sub lblMisc_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMisc.MouseDown
        If Not TimerIsOn Then lblMisc.ForeColor = Color.Lime
    End Sub    'lblMisc_MouseDown

    Private Sub lblMisc_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMisc.MouseEnter
        If Not TimerIsOn Then
            lblMisc.ForeColor = Color.Cyan

            ' DefHint values other than 1, 2, 3 and 5 leave lblWordCount unchanged; MouseLeave
            ' clears it.
            Select Case DefHint
                Case Is = 1
                    lblWordCount.Text = ListCrapA.ToString
                Case Is = 2
                    lblWordCount.Text = ListCrapB.ToString
                Case Is = 3
                    lblWordCount.Text = ListCrapC.ToString
                Case Is = 5
                    lblWordCount.Text = ListCrapD.ToString
            End Select
        End If
    End Sub    'lblMisc_MouseEnter

    Private Sub lblMisc_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMisc.MouseLeave
        lblMisc.ForeColor = Color.Ivory
        lblWordCount.Text = ""
    End Sub    'lblMisc_MouseLeave

End Class
