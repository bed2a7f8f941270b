' Loads the form's button images at start-up and runs one round of the word game: a category label
' picks a word list, RandomWord reads a random line from that list as the target word, and
' pressing Enter in txtUserWord checks the guess. Shared form fields carry the round from step to
' step. WhichList brings the chosen category into RandomWord, WordToMatch holds the target until
' the guess is checked, and WhichScroll tells Timer1 which sequence to run. RhymeIsOn and
' TimerIsOn act as a busy lock: RandomWord and the Enter handler both set TimerIsOn and leave it
' set, so no new word or guess is taken until it is cleared again. Each category label uses the
' same four handlers: hover highlights it, press turns it lime, release inside it starts a new
' word, and leaving restores it.
Option Strict Off
Option Explicit On
Partial Public Class frmMain
	Inherits System.Windows.Forms.Form
    
    ''' <summary>
    ''' Seeds Rnd with Randomize so RandomWord's draws differ between runs, then loads each image
    ''' file from the myPath folder into the matching Button slot. A missing or unreadable file
    ''' makes the Bitmap constructor throw out of this handler, and the remaining slots stay
    ''' unfilled.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim GrBut As System.Drawing.Bitmap
        ' Image slots run from 0 to 13, and the loop below fills them all. A new image needs a
        ' slot in both arrays and a loop bound that reaches it.
        Dim ButtonArray(13) As String
        Dim ButtonGG As System.Drawing.Graphics
        Dim M As Integer
        Randomize()
        ' Every entry starts with a backslash, so myPath is joined to it with no separator of its
        ' own.
        ButtonArray(0) = "\ThumbTopNormal.jpg"
        ButtonArray(1) = "\ThumbTopAlive.jpg"
        ButtonArray(2) = "\ThumbTopPushed.jpg"
        ButtonArray(3) = "\ThumbBotNormal.jpg"
        ButtonArray(4) = "\ThumbBotAlive.jpg"
        ButtonArray(5) = "\ThumbBotPushed.jpg"
        ButtonArray(6) = "\ThumbGG.jpg"
        ButtonArray(7) = "\ThumbGR.jpg"
        ButtonArray(8) = "\ThumbRG.jpg"
        ButtonArray(9) = "\ThumbRR.jpg"
        ButtonArray(10) = "\minNormal.jpg"
        ButtonArray(11) = "\minAlive.jpg"
        ButtonArray(12) = "\minPushed.jpg"
        ButtonArray(13) = "\ButHot.bmp"
        For M = 0 To 13
            GrBut = New System.Drawing.Bitmap(IO.Path.GetFullPath(myPath & ButtonArray(M)))
            ButtonGG = System.Drawing.Graphics.FromImage(GrBut)

            ButtonGG.DrawImage(GrBut, 0, 0, GrBut.Width, GrBut.Height)
            ButtonGG.Dispose()
            ' The bitmap is not disposed because Button(M) keeps using it; only the Graphics
            ' object is released.
            Button(M) = GrBut

        Next M
        ' Slot 9 is ThumbRR.jpg, so the thumb label starts with that image.
        lblThumb.Image = Button(9)
        txtUserWord.SelectionLength = 0


    End Sub

    ''' <summary>
    ''' Picks a new target word. It chooses a list file from WhichList, picks a line number from 1
    ''' to 50, reads that far into the file, and hands the line to DefCount and Definition. It does
    ''' nothing while a rhyme or timer sequence is running. Each category label's MouseUp handler
    ''' calls it after setting WhichList.
    ''' </summary>
    Sub RandomWord()
        Dim W As Integer
        Dim RanNum As String
        Dim L As String
        Dim RandomList As String
        If RhymeIsOn = False Then
            If TimerIsOn = False Then
                ' Taking the lock first stops a second click from starting another draw. TimerIsOn
                ' is still True when this method returns, so every guarded handler in this file
                ' stays inactive until it is cleared.
                TimerIsOn = True
                Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                txtUserWord.Text = ""
                lblUserResult.Hide()
                lblUserResult.Text = ""
                lblDisplayFirstLetter.Text = ""
                lblDisplayNumOfLetters.Text = ""
                txtDefinition.Text = ""
                lblDefinition.Text = ""
                lblRelation.Text = ""
                lblThesaurus.Image = Nothing
                HasBeenRhymed = False
                lblRhyme.Image = Nothing
                If HelpIsOn = True Then
                    lblHelp.ForeColor = System.Drawing.Color.Ivory
                    HelpIsOn = False
                End If
                ' A Random request is replaced by a drawn list code. After this, WhichList holds
                ' the category actually used, not Random.
                If WhichList = Random Then
                    Do
                        ' Builds a two-digit number from two random digits. A leading 0 is
                        ' dropped, so digits 0 and 7 give "7", 1 and 4 give "14", and 3 and 5 give
                        ' "35". Every value from 0 to 99 is equally likely, and the loop keeps
                        ' only 1 to 20, so each of those twenty is equally likely. The result is
                        ' used directly as a list code. It selects a file only when it matches one
                        ' of the category constants below.
                        RanNum = CStr(Int(Rnd() * 10))
                        If RanNum = "0" Then RanNum = ""
                        RanNum = RanNum & CStr(Int(Rnd() * 10))
                    Loop While Val(RanNum) >= 21 Or Val(RanNum) <= 0
                    WhichList = Val(RanNum)
                End If

                ' Case order does not matter here, since each case matches by value. Every code a
                ' label handler assigns to WhichList must have a case here.
                Select Case WhichList
                    Case Adverbs
                        RandomList = "\W\Adverbs"
                    Case Verbs
                        RandomList = "\W\Verbs"
                    Case Adjectives
                        RandomList = "\W\Adjectives"
                    Case Nouns
                        RandomList = "\W\Nouns"
                    Case People
                        RandomList = "\W\People"
                    Case Names
                        RandomList = "\W\Names"
                    Case Places
                        RandomList = "\W\Places"
                    Case Things
                        RandomList = "\W\Things"
                    Case Hardware
                        RandomList = "\W\Hardware"
                    Case Medical
                        RandomList = "\W\Medical"
                    Case Religion
                        RandomList = "\W\Religion"
                    Case Military
                        RandomList = "\W\Military"
                    Case Emotion
                        RandomList = "\W\Emotion"
                    Case Animal
                        RandomList = "\W\Animal"

                    Case Nature
                        RandomList = "\W\Nature"

                    Case Legal
                        RandomList = "\W\Legal"
                    Case Science
                        RandomList = "\W\Science"
                    Case Food
                        RandomList = "\W\Food"
                    Case Music
                        RandomList = "\W\Music"
                    Case Misc
                        RandomList = "\W\Misc"
                End Select

                ' The same two-digit draw as above, this time kept between 1 and 50. It becomes
                ' the line number to read, and each of the 50 numbers is equally likely.
                Do
                    RanNum = CStr(Int(Rnd() * 10))
                    If RanNum = "0" Then RanNum = ""
                    RanNum = RanNum & CStr(Int(Rnd() * 10))
                Loop While Val(RanNum) >= 51 Or Val(RanNum) <= 0


                ' Uses the fixed file number 9. Opening that number again before FileClose fails,
                ' so nothing else may hold it open while this runs.
                FileOpen(9, myPath & RandomList, OpenMode.Input)
                For W = 1 To Val(RanNum)
                    Try
                        L = LineInput(9)
                    Catch
                    End Try
                Next W
                FileClose(9)

                ' This is False when no line was read, since an unset L compares like an empty
                ' string, or when the line is blank. In that case WordToMatch keeps the previous
                ' target and no definition is loaded.
                If L > "" Then
                    ' Stored in lower case so the guess check and the lookups see the same form.
                    WordToMatch = LCase(L)
                    DefCount(WordToMatch)
                    Definition(LCase(WordToMatch), False)

                End If
                ' Only the cursor is restored here; TimerIsOn stays set.
                Cursor.Current = Cursors.Default
            End If
        End If
    End Sub
    
    ''' <summary>
    ''' Handles only the Enter key, and only while no rhyme or timer sequence is running. The guess
    ''' is compared with WordToMatch without regard to case, so "Apple" matches "apple". Both
    ''' outcomes hide the letter hints, show a result, set TimerIsOn and start Timer1, so a second
    ''' Enter is ignored until the lock is cleared.
    ''' </summary>
    Private Sub txtUserWord_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUserWord.KeyUp
        If RhymeIsOn = False Then
            If TimerIsOn = False Then

                If e.KeyCode = System.Windows.Forms.Keys.Return Then
                    ' Pressing Enter with help showing clears the help text and resets the Help
                    ' label before the result is shown.
                    If HelpIsOn = True Then
                        txtDefinition.Text = ""
                        lblHelp.ForeColor = System.Drawing.Color.Ivory
                        HelpIsOn = False
                    End If

                    If LCase(WordToMatch) = LCase(txtUserWord.Text) Then
                        lblDisplayFirstLetter.Hide()
                        lblDisplayNumOfLetters.Hide()
                        lblUserResult.Text = "Correct!"
                        lblUserResult.Show()
                        TimerIsOn = True
                        ' On a correct guess the Dictionary lookup runs with True; on a wrong one,
                        ' Definition runs with True.
                        Dictionary(WordToMatch, True)
                        TimerIsOn = True
                        ' The interval is set to 50 only on this path. The wrong-answer path
                        ' starts Timer1 with whatever interval it last had.
                        Timer1.Interval = 50
                        ' Set before Timer1.Start so the first tick sees it. FlashLight follows a
                        ' correct answer and TryAgain a wrong one.
                        WhichScroll = FlashLight
                        TimerIsOn = True
                        Cursor.Current = Cursors.WaitCursor
                        Timer1.Start()

                    Else

                        lblDisplayFirstLetter.Hide()
                        lblDisplayNumOfLetters.Hide()
                        lblUserResult.Text = "Try Again"
                        lblUserResult.Show()
                        TimerIsOn = True
                        ' WordToMatch is left unchanged, so the same word can be guessed again
                        ' once the lock clears.
                        Definition(WordToMatch, True)
                        WhichScroll = TryAgain
                        TimerIsOn = True
                        Cursor.Current = Cursors.WaitCursor
                        Timer1.Start()
                    End If

                End If

            End If
        End If
    End Sub

  
    ''' <summary>
    ''' Pressing turns the label lime only while idle. During a sequence, a press leaves the colour
    ''' unchanged.
    ''' </summary>
    Private Sub lblHardware_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblHardware.MouseDown
        If TimerIsOn = False Then
            
            lblHardware.ForeColor = System.Drawing.Color.Lime
        End If
    End Sub

    ''' <summary>
    ''' Hovering while idle highlights the label and shows a word count for this list. DefHint
    ''' chooses which of four counts is shown: 1, 2, 3 or 5. Any other value leaves lblWordCount as
    ''' it was, which is normally blank after the last MouseLeave.
    ''' </summary>
    Private Sub lblHardware_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblHardware.MouseEnter
        If TimerIsOn = False Then
            
            lblHardware.ForeColor = System.Drawing.Color.Cyan
            Select Case DefHint
                Case 1
                    lblWordCount.Text = CStr(ListHardwareA)

                Case 2
                    lblWordCount.Text = CStr(ListHardwareB)
                Case 3
                    lblWordCount.Text = CStr(ListHardwareC)
                Case 5
                    lblWordCount.Text = CStr(ListHardwareD)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Runs even while TimerIsOn is set, so the colour and count always reset when the pointer
    ''' leaves, including during a sequence.
    ''' </summary>
    Private Sub lblHardware_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblHardware.MouseLeave

        lblHardware.ForeColor = System.Drawing.Color.Ivory
        lblWordCount.Text = ""
    End Sub

    ''' <summary>
    ''' Windows Forms sends MouseUp to the control that received MouseDown even if the button is
    ''' released elsewhere. So the handler checks that the release point, in label coordinates, is
    ''' still inside the label. The test is strict: for a label 80 wide, X = 40 counts as inside,
    ''' but X = 0 or X = 80 counts as outside and only resets the colour. A release inside sets the
    ''' category and starts a new word.
    ''' </summary>
    Private Sub lblHardware_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblHardware.MouseUp
        If RhymeIsOn = False Then
            If TimerIsOn = False Then
                If e.X > 0 And e.Y > 0 And e.X < lblHardware.Width And e.Y < lblHardware.Height Then
                    lblHardware.ForeColor = System.Drawing.Color.Cyan
                    ' This code must have a case in RandomWord's Select Case. The same holds for
                    ' the codes set in the other label handlers.
                    WhichList = Hardware
                    RandomWord()
                Else
                    lblHardware.ForeColor = System.Drawing.Color.Ivory
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same press feedback as the Hardware label.
    ''' </summary>
    Private Sub lblAdverbs_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblAdverbs.MouseDown
        If TimerIsOn = False Then
            
            lblAdverbs.ForeColor = System.Drawing.Color.Lime
        End If

    End Sub

    ''' <summary>
    ''' Hover count for the adverb list, chosen by DefHint in the same way as for Hardware.
    ''' </summary>
    Private Sub lblAdverbs_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAdverbs.MouseEnter

        If TimerIsOn = False Then
            
            lblAdverbs.ForeColor = System.Drawing.Color.Cyan
            Select Case DefHint
                Case 1
                    lblWordCount.Text = CStr(ListAdverbsA)

                Case 2
                    lblWordCount.Text = CStr(ListAdverbsB)
                Case 3
                    lblWordCount.Text = CStr(ListAdverbsC)
                Case 5
                    lblWordCount.Text = CStr(ListAdverbsD)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Always resets, whether or not the lock is set.
    ''' </summary>
    Private Sub lblAdverbs_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAdverbs.MouseLeave
        
        lblAdverbs.ForeColor = System.Drawing.Color.Ivory
        lblWordCount.Text = ""
    End Sub

    ''' <summary>
    ''' A release inside the label selects the adverb list and draws a word. A release outside only
    ''' restores the colour.
    ''' </summary>
    Private Sub lblAdverbs_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblAdverbs.MouseUp
        If RhymeIsOn = False Then
            If TimerIsOn = False Then
                If e.X > 0 And e.Y > 0 And e.X < lblAdverbs.Width And e.Y < lblAdverbs.Height Then
                    lblAdverbs.ForeColor = System.Drawing.Color.Cyan
                    WhichList = Adverbs
                    RandomWord()
                Else
                    lblAdverbs.ForeColor = System.Drawing.Color.Ivory
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Press feedback, shown only while idle.
    ''' </summary>
    Private Sub lblNouns_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblNouns.MouseDown
        If TimerIsOn = False Then
            
            lblNouns.ForeColor = System.Drawing.Color.Lime
        End If
    End Sub
  
    ''' <summary>
    ''' Shows the noun list's count for DefHint 1, 2, 3 or 5.
    ''' </summary>
    Private Sub lblNouns_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblNouns.MouseEnter
        If TimerIsOn = False Then
            
            lblNouns.ForeColor = System.Drawing.Color.Cyan
            Select Case DefHint
                Case 1
                    lblWordCount.Text = CStr(ListNounsA)

                Case 2
                    lblWordCount.Text = CStr(ListNounsB)
                Case 3
                    lblWordCount.Text = CStr(ListNounsC)
                Case 5
                    lblWordCount.Text = CStr(ListNounsD)
            End Select
        End If
    End Sub
   
    ''' <summary>
    ''' Clears the count shown on enter so the next hovered label starts blank.
    ''' </summary>
    Private Sub lblNouns_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblNouns.MouseLeave
        
        lblNouns.ForeColor = System.Drawing.Color.Ivory
        lblWordCount.Text = ""
    End Sub

    ''' <summary>
    ''' Same bounds check as the other labels, then draws from the noun list.
    ''' </summary>
    Private Sub lblNouns_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblNouns.MouseUp
        If RhymeIsOn = False Then
            If TimerIsOn = False Then
                If e.X > 0 And e.Y > 0 And e.X < lblNouns.Width And e.Y < lblNouns.Height Then
                    lblNouns.ForeColor = System.Drawing.Color.Cyan
                    WhichList = Nouns
                    RandomWord()
                Else
                    lblNouns.ForeColor = System.Drawing.Color.Ivory
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Press feedback, shown only while idle.
    ''' </summary>
    Private Sub lblEmotion_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblEmotion.MouseDown
        If TimerIsOn = False Then
            
            lblEmotion.ForeColor = System.Drawing.Color.Lime
        End If
    End Sub

    ''' <summary>
    ''' Shows the emotion list's count for the current DefHint.
    ''' </summary>
    Private Sub lblEmotion_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblEmotion.MouseEnter
        If TimerIsOn = False Then
            
            lblEmotion.ForeColor = System.Drawing.Color.Cyan
            Select Case DefHint
                Case 1
                    lblWordCount.Text = CStr(ListEmotionA)

                Case 2
                    lblWordCount.Text = CStr(ListEmotionB)
                Case 3
                    lblWordCount.Text = CStr(ListEmotionC)
                Case 5
                    lblWordCount.Text = CStr(ListEmotionD)
            End Select
        End If
    End Sub
 
    ''' <summary>
    ''' Restores the resting colour and clears the count.
    ''' </summary>
    Private Sub lblEmotion_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblEmotion.MouseLeave
        
        lblEmotion.ForeColor = System.Drawing.Color.Ivory
        lblWordCount.Text = ""
    End Sub

    ''' <summary>
    ''' A release inside the label sets WhichList to Emotion before RandomWord reads it.
    ''' </summary>
    Private Sub lblEmotion_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblEmotion.MouseUp
        If RhymeIsOn = False Then
            If TimerIsOn = False Then
                If e.X > 0 And e.Y > 0 And e.X < lblEmotion.Width And e.Y < lblEmotion.Height Then
                    lblEmotion.ForeColor = System.Drawing.Color.Cyan
                    WhichList = Emotion
                    RandomWord()
                Else
                    lblEmotion.ForeColor = System.Drawing.Color.Ivory
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Press feedback, shown only while idle.
    ''' </summary>
    Private Sub lblNature_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblNature.MouseDown
        If TimerIsOn = False Then
            
            lblNature.ForeColor = System.Drawing.Color.Lime
        End If
    End Sub

    ''' <summary>
    ''' Shows the nature list's count for DefHint 1, 2, 3 or 5.
    ''' </summary>
    Private Sub lblNature_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblNature.MouseEnter
        If TimerIsOn = False Then
            
            lblNature.ForeColor = System.Drawing.Color.Cyan
            Select Case DefHint
                Case 1
                    lblWordCount.Text = CStr(ListNatureA)

                Case 2
                    lblWordCount.Text = CStr(ListNatureB)
                Case 3
                    lblWordCount.Text = CStr(ListNatureC)
                Case 5
                    lblWordCount.Text = CStr(ListNatureD)
            End Select
        End If
    End Sub
 
    ''' <summary>
    ''' Restores the resting colour and clears the count.
    ''' </summary>
    Private Sub lblNature_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblNature.MouseLeave
        
        lblNature.ForeColor = System.Drawing.Color.Ivory
        lblWordCount.Text = ""
    End Sub

    ''' <summary>
    ''' A release inside the label draws from the nature list. During a rhyme or timer sequence, the
    ''' release does nothing, not even a colour reset.
    ''' </summary>
    Private Sub lblNature_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblNature.MouseUp
        If RhymeIsOn = False Then
            If TimerIsOn = False Then
                If e.X > 0 And e.Y > 0 And e.X < lblNature.Width And e.Y < lblNature.Height Then
                    lblNature.ForeColor = System.Drawing.Color.Cyan
                    WhichList = Nature
                    RandomWord()
                Else
                    lblNature.ForeColor = System.Drawing.Color.Ivory
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Press feedback, shown only while idle.
    ''' </summary>
    Private Sub lblNames_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblNames.MouseDown
        If TimerIsOn = False Then
            
            lblNames.ForeColor = System.Drawing.Color.Lime
        End If
    End Sub

    ''' <summary>
    ''' Shows the names list's count for the current DefHint.
    ''' </summary>
    Private Sub lblNames_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblNames.MouseEnter
        If TimerIsOn = False Then
            
            lblNames.ForeColor = System.Drawing.Color.Cyan
            Select Case DefHint
                Case 1
                    lblWordCount.Text = CStr(ListNamesA)

                Case 2
                    lblWordCount.Text = CStr(ListNamesB)
                Case 3
                    lblWordCount.Text = CStr(ListNamesC)
                Case 5
                    lblWordCount.Text = CStr(ListNamesD)
            End Select
        End If
    End Sub
   
    ''' <summary>
    ''' Restores the resting colour and clears the count.
    ''' </summary>
    Private Sub lblNames_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblNames.MouseLeave
        
        lblNames.ForeColor = System.Drawing.Color.Ivory
        lblWordCount.Text = ""
    End Sub
   
    ''' <summary>
    ''' A release inside the label draws from the names list.
    ''' </summary>
    Private Sub lblNames_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblNames.MouseUp
        If RhymeIsOn = False Then
            If TimerIsOn = False Then
                If e.X > 0 And e.Y > 0 And e.X < lblNames.Width And e.Y < lblNames.Height Then
                    lblNames.ForeColor = System.Drawing.Color.Cyan
                    WhichList = Names
                    RandomWord()
                Else
                    lblNames.ForeColor = System.Drawing.Color.Ivory
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Press feedback, shown only while idle.
    ''' </summary>
    Private Sub lblMusic_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMusic.MouseDown
        If TimerIsOn = False Then
            
            lblMusic.ForeColor = System.Drawing.Color.Lime
        End If
       
    End Sub

    ''' <summary>
    ''' Shows the music list's count for DefHint 1, 2, 3 or 5.
    ''' </summary>
    Private Sub lblMusic_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMusic.MouseEnter
        If TimerIsOn = False Then
            
            lblMusic.ForeColor = System.Drawing.Color.Cyan
            Select Case DefHint
                Case 1
                    lblWordCount.Text = CStr(ListMusicA)

                Case 2
                    lblWordCount.Text = CStr(ListMusicB)
                Case 3
                    lblWordCount.Text = CStr(ListMusicC)
                Case 5
                    lblWordCount.Text = CStr(ListMusicD)
            End Select
        End If
    End Sub
    
    ''' <summary>
    ''' Restores the resting colour and clears the count.
    ''' </summary>
    Private Sub lblMusic_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMusic.MouseLeave
        
        lblMusic.ForeColor = System.Drawing.Color.Ivory
        lblWordCount.Text = ""
    End Sub
   
    ''' <summary>
    ''' A release inside the label draws from the music list.
    ''' </summary>
    Private Sub lblMusic_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMusic.MouseUp
        If RhymeIsOn = False Then
            If TimerIsOn = False Then
                If e.X > 0 And e.Y > 0 And e.X < lblMusic.Width And e.Y < lblMusic.Height Then
                    lblMusic.ForeColor = System.Drawing.Color.Cyan
                    WhichList = Music
                    RandomWord()
                Else
                    lblMusic.ForeColor = System.Drawing.Color.Ivory
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Press feedback, shown only while idle.
    ''' </summary>
    Private Sub lblRandom_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblRandom.MouseDown
        If TimerIsOn = False Then
            
            lblRandom.ForeColor = System.Drawing.Color.Lime
        End If
    End Sub

    ''' <summary>
    ''' The random choice has no single list to count, so "????" is shown instead. Unlike the other
    ''' labels, it appears for any DefHint above zero, including values such as 4 that the others
    ''' ignore.
    ''' </summary>
    Private Sub lblRandom_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblRandom.MouseEnter
        If TimerIsOn = False Then
            
            lblRandom.ForeColor = System.Drawing.Color.Cyan
            If DefHint > 0 Then
                lblWordCount.Text = "????"
            End If
        End If
    End Sub
   
    ''' <summary>
    ''' Restores the resting colour and clears the placeholder.
    ''' </summary>
    Private Sub lblRandom_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblRandom.MouseLeave
        
        lblRandom.ForeColor = System.Drawing.Color.Ivory
        lblWordCount.Text = ""
    End Sub
   
    ''' <summary>
    ''' Sets WhichList to Random. RandomWord then swaps it for a drawn category code before choosing
    ''' a file.
    ''' </summary>
    Private Sub lblRandom_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblRandom.MouseUp
        If RhymeIsOn = False Then
            If TimerIsOn = False Then
                If e.X > 0 And e.Y > 0 And e.X < lblRandom.Width And e.Y < lblRandom.Height Then
                    lblRandom.ForeColor = System.Drawing.Color.Cyan
                    WhichList = Random
                    RandomWord()
                Else
                    lblRandom.ForeColor = System.Drawing.Color.Ivory
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Press feedback, shown only while idle.
    ''' </summary>
    Private Sub lblVerbs_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblVerbs.MouseDown
        If TimerIsOn = False Then
            
            lblVerbs.ForeColor = System.Drawing.Color.Lime
        End If
    End Sub

    ''' <summary>
    ''' Shows the verb list's count for the current DefHint.
    ''' </summary>
    Private Sub lblVerbs_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblVerbs.MouseEnter
        If TimerIsOn = False Then
            
            lblVerbs.ForeColor = System.Drawing.Color.Cyan
            Select Case DefHint
                Case 1
                    lblWordCount.Text = CStr(ListVerbsA)

                Case 2
                    lblWordCount.Text = CStr(ListVerbsB)
                Case 3
                    lblWordCount.Text = CStr(ListVerbsC)
                Case 5
                    lblWordCount.Text = CStr(ListVerbsD)
            End Select
        End If
    End Sub
    
    ''' <summary>
    ''' Restores the resting colour and clears the count.
    ''' </summary>
    Private Sub lblVerbs_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblVerbs.MouseLeave
        
        lblVerbs.ForeColor = System.Drawing.Color.Ivory
        lblWordCount.Text = ""
    End Sub
    
    ''' <summary>
    ''' A release inside the label draws from the verb list.
    ''' </summary>
    Private Sub lblVerbs_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblVerbs.MouseUp
        If RhymeIsOn = False Then
            If TimerIsOn = False Then
                If e.X > 0 And e.Y > 0 And e.X < lblVerbs.Width And e.Y < lblVerbs.Height Then
                    lblVerbs.ForeColor = System.Drawing.Color.Cyan
                    WhichList = Verbs
                    RandomWord()
                Else
                    lblVerbs.ForeColor = System.Drawing.Color.Ivory
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Press feedback, shown only while idle.
    ''' </summary>
    Private Sub lblAdjectives_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblAdjectives.MouseDown
        If TimerIsOn = False Then
            
            lblAdjectives.ForeColor = System.Drawing.Color.Lime
        End If
    End Sub

    ''' <summary>
    ''' Shows the adjective list's count for DefHint 1, 2, 3 or 5.
    ''' </summary>
    Private Sub lblAdjectives_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAdjectives.MouseEnter
        If TimerIsOn = False Then
           
            lblAdjectives.ForeColor = System.Drawing.Color.Cyan
            Select Case DefHint
                Case 1
                    lblWordCount.Text = CStr(ListAdjectivesA)

                Case 2
                    lblWordCount.Text = CStr(ListAdjectivesB)
                Case 3
                    lblWordCount.Text = CStr(ListAdjectivesC)
                Case 5
                    lblWordCount.Text = CStr(ListAdjectivesD)
            End Select
        End If
    End Sub
   
    ''' <summary>
    ''' Restores the resting colour and clears the count.
    ''' </summary>
    Private Sub lblAdjectives_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAdjectives.MouseLeave
        
        lblAdjectives.ForeColor = System.Drawing.Color.Ivory
        lblWordCount.Text = ""
    End Sub
    
    ''' <summary>
    ''' A release inside the label draws from the adjective list. A release outside only restores
    ''' the colour.
    ''' </summary>
    Private Sub lblAdjectives_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblAdjectives.MouseUp
        If RhymeIsOn = False Then
            If TimerIsOn = False Then
                If e.X > 0 And e.Y > 0 And e.X < lblAdjectives.Width And e.Y < lblAdjectives.Height Then
                    lblAdjectives.ForeColor = System.Drawing.Color.Cyan
                    WhichList = Adjectives
                    RandomWord()
                Else
                    lblAdjectives.ForeColor = System.Drawing.Color.Ivory
                End If
            End If
        End If
    End Sub

    
End Class
