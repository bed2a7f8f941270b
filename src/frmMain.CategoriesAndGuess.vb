' Handles the mouse for the main form's clickable labels: ten category labels, a hint stepper,
' Search, Lookup and Help, plus dragging the form by its client area. Labels show Ivory when idle,
' Cyan on hover and Lime while pressed. An action fires only on MouseUp with the pointer still
' inside the label, so pressing and then sliding off cancels it. Shared flags gate everything:
' while TimerIsOn is set, hover and press colours and all clicks are ignored, and while RhymeIsOn
' is set, clicks and form dragging are ignored. A category click sets WhichList and calls
' RandomWord; Search compares the guess with WordToMatch, picks WhichScroll and starts Timer1;
' Hint steps CurrentDef through EditDefs.
Option Strict Off
Option Explicit On

Partial Public Class frmMain
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Lime marks the pressed state, but only while TimerIsOn is False, so pressing during a timed
    ''' display gives no visual feedback, matching MouseUp's refusal to act then.
    ''' </summary>
    Private Sub lblFood_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblFood.MouseDown
        If Not TimerIsOn Then
            lblFood.ForeColor = System.Drawing.Color.Lime
        End If
    End Sub
    ''' <summary>
    ''' Hover turns the label Cyan and, for DefHint 1, 2, 3 or 5, puts the matching Food list string
    ''' into lblWordCount. Any other DefHint value, such as 0 or 4, matches no Case and leaves
    ''' lblWordCount as it was, normally empty because MouseLeave clears it.
    ''' </summary>
    Private Sub lblFood_MouseEnter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblFood.MouseEnter
        If Not TimerIsOn Then
            lblFood.ForeColor = System.Drawing.Color.Cyan
            ' The DefHint-to-suffix map 1→A, 2→B, 3→C, 5→D is repeated in every category's
            ' MouseEnter, so adding or changing a hint level means editing all ten Select blocks
            ' the same way.
            Select Case DefHint
                Case 1
                    lblWordCount.Text = ListFoodA
                Case 2
                    lblWordCount.Text = ListFoodB
                Case 3
                    lblWordCount.Text = ListFoodC
                Case 5
                    lblWordCount.Text = ListFoodD
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Leave runs without checking TimerIsOn, so it always restores Ivory and clears lblWordCount,
    ''' even during a timed display, and it also undoes a Lime press colour.
    ''' </summary>
    Private Sub lblFood_MouseLeave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblFood.MouseLeave
        lblFood.ForeColor = System.Drawing.Color.Ivory
        lblWordCount.Text = ""
    End Sub
    ''' <summary>
    ''' Work happens on release, not on press, and only when neither RhymeIsOn nor TimerIsOn is set;
    ''' otherwise the press colour from MouseDown stays until MouseLeave resets it.
    ''' </summary>
    Private Sub lblFood_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblFood.MouseUp
        If Not RhymeIsOn AndAlso Not TimerIsOn Then
            ' MouseUp coordinates are relative to the label that got the press, so a release after
            ' dragging off it gives values outside its size. The comparisons are strict: with an
            ' 80-pixel-wide label, a release at X = 80 or X = 0 counts as outside, recolours Ivory
            ' and picks no word.
            If eventArgs.X > 0 And eventArgs.Y > 0 And eventArgs.X < lblFood.Width And eventArgs.Y < lblFood.Height Then
                'hover
                lblFood.ForeColor = System.Drawing.Color.Cyan
                ' WhichList is assigned first so it already holds the Food constant when
                ' RandomWord runs.
                WhichList = Food
                'process words
                RandomWord()
            Else
                'default
                lblFood.ForeColor = System.Drawing.Color.Ivory
            End If
        End If
    End Sub
    ''' <summary>
    ''' Military follows the same press, hover, leave and release pattern as Food; only the label,
    ''' its four list strings and its WhichList constant differ.
    ''' </summary>
    Private Sub lblMilitary_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblMilitary.MouseDown
        If Not TimerIsOn Then
            lblMilitary.ForeColor = System.Drawing.Color.Lime
        End If
    End Sub
    ''' <summary>
    ''' DefHint 1, 2, 3 or 5 selects the Military A, B, C or D string; other values leave
    ''' lblWordCount unchanged.
    ''' </summary>
    Private Sub lblMilitary_MouseEnter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblMilitary.MouseEnter
        If Not TimerIsOn Then
            lblMilitary.ForeColor = System.Drawing.Color.Cyan
            Select Case DefHint
                Case 1
                    lblWordCount.Text = ListMilitaryA
                Case 2
                    lblWordCount.Text = ListMilitaryB
                Case 3
                    lblWordCount.Text = ListMilitaryC
                Case 5
                    lblWordCount.Text = ListMilitaryD
            End Select
        End If
    End Sub
    Private Sub lblMilitary_MouseLeave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblMilitary.MouseLeave
        lblMilitary.ForeColor = System.Drawing.Color.Ivory
        lblWordCount.Text = ""
    End Sub
    ''' <summary>
    ''' A release inside the label sets WhichList to Military and then draws a word; a release
    ''' outside only resets the colour.
    ''' </summary>
    Private Sub lblMilitary_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblMilitary.MouseUp
        If Not RhymeIsOn AndAlso Not TimerIsOn Then
            If eventArgs.X > 0 And eventArgs.Y > 0 And eventArgs.X < lblMilitary.Width And eventArgs.Y < lblMilitary.Height Then
                'hover
                lblMilitary.ForeColor = System.Drawing.Color.Cyan
                WhichList = Military
                'process words
                RandomWord()
            Else
                'default
                lblMilitary.ForeColor = System.Drawing.Color.Ivory
            End If
        End If
    End Sub
    ''' <summary>
    ''' Things uses the same pattern, with the Things list strings and the Things constant.
    ''' </summary>
    Private Sub lblThings_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblThings.MouseDown
        If Not TimerIsOn Then
            lblThings.ForeColor = System.Drawing.Color.Lime
        End If
    End Sub
    ''' <summary>
    ''' Case 4 is absent here as in every category, so DefHint 4 shows no word-count text on hover.
    ''' </summary>
    Private Sub lblThings_MouseEnter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblThings.MouseEnter
        If Not TimerIsOn Then
            lblThings.ForeColor = System.Drawing.Color.Cyan
            Select Case DefHint
                Case 1
                    lblWordCount.Text = ListThingsA
                Case 2
                    lblWordCount.Text = ListThingsB
                Case 3
                    lblWordCount.Text = ListThingsC
                Case 5
                    lblWordCount.Text = ListThingsD
            End Select
        End If
    End Sub
    Private Sub lblThings_MouseLeave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblThings.MouseLeave
        lblThings.ForeColor = System.Drawing.Color.Ivory
        lblWordCount.Text = ""
    End Sub
    ''' <summary>
    ''' The bounds check must pass in full, since And evaluates all four comparisons; a release on
    ''' the label's top or left edge pixel (X or Y equal to 0) is treated as outside.
    ''' </summary>
    Private Sub lblThings_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblThings.MouseUp
        If Not RhymeIsOn AndAlso Not TimerIsOn Then
            If eventArgs.X > 0 And eventArgs.Y > 0 And eventArgs.X < lblThings.Width And eventArgs.Y < lblThings.Height Then
                'hover
                lblThings.ForeColor = System.Drawing.Color.Cyan
                WhichList = Things
                'process words
                RandomWord()
            Else
                'default
                lblThings.ForeColor = System.Drawing.Color.Ivory
            End If
        End If
    End Sub
    ''' <summary>
    ''' Legal repeats the category pattern with its own list strings and WhichList constant.
    ''' </summary>
    Private Sub lblLegal_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblLegal.MouseDown
        If Not TimerIsOn Then
            lblLegal.ForeColor = System.Drawing.Color.Lime
        End If
    End Sub
    Private Sub lblLegal_MouseEnter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblLegal.MouseEnter
        If Not TimerIsOn Then
            lblLegal.ForeColor = System.Drawing.Color.Cyan
            Select Case DefHint
                Case 1
                    lblWordCount.Text = ListLegalA
                Case 2
                    lblWordCount.Text = ListLegalB
                Case 3
                    lblWordCount.Text = ListLegalC
                Case 5
                    lblWordCount.Text = ListLegalD
            End Select
        End If
    End Sub
    Private Sub lblLegal_MouseLeave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblLegal.MouseLeave
        lblLegal.ForeColor = System.Drawing.Color.Ivory
        lblWordCount.Text = ""
    End Sub
    ''' <summary>
    ''' Both RhymeIsOn and TimerIsOn must be False before a Legal click can reach RandomWord.
    ''' </summary>
    Private Sub lblLegal_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblLegal.MouseUp
        If Not RhymeIsOn AndAlso Not TimerIsOn Then
            If eventArgs.X > 0 And eventArgs.Y > 0 And eventArgs.X < lblLegal.Width And eventArgs.Y < lblLegal.Height Then
                'hover
                lblLegal.ForeColor = System.Drawing.Color.Cyan
                WhichList = Legal
                'process words
                RandomWord()
            Else
                'default
                lblLegal.ForeColor = System.Drawing.Color.Ivory
            End If
        End If
    End Sub
    ''' <summary>
    ''' Science repeats the category pattern with its own list strings and WhichList constant.
    ''' </summary>
    Private Sub lblScience_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblScience.MouseDown
        If Not TimerIsOn Then
            lblScience.ForeColor = System.Drawing.Color.Lime
        End If
    End Sub
    Private Sub lblScience_MouseEnter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblScience.MouseEnter
        If Not TimerIsOn Then
            lblScience.ForeColor = System.Drawing.Color.Cyan
            Select Case DefHint
                Case 1
                    lblWordCount.Text = ListScienceA
                Case 2
                    lblWordCount.Text = ListScienceB
                Case 3
                    lblWordCount.Text = ListScienceC
                Case 5
                    lblWordCount.Text = ListScienceD
            End Select
        End If
    End Sub
    Private Sub lblScience_MouseLeave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblScience.MouseLeave
        lblScience.ForeColor = System.Drawing.Color.Ivory
        lblWordCount.Text = ""
    End Sub
    ''' <summary>
    ''' A Science click inside bounds sets WhichList to Science before calling RandomWord.
    ''' </summary>
    Private Sub lblScience_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblScience.MouseUp
        If Not RhymeIsOn AndAlso Not TimerIsOn Then
            If eventArgs.X > 0 And eventArgs.Y > 0 And eventArgs.X < lblScience.Width And eventArgs.Y < lblScience.Height Then
                'hover
                lblScience.ForeColor = System.Drawing.Color.Cyan
                WhichList = Science
                'process words
                RandomWord()
            Else
                'default
                lblScience.ForeColor = System.Drawing.Color.Ivory
            End If
        End If
    End Sub
    ''' <summary>
    ''' Religion repeats the category pattern with its own list strings and WhichList constant.
    ''' </summary>
    Private Sub lblReligion_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblReligion.MouseDown
        If Not TimerIsOn Then
            lblReligion.ForeColor = System.Drawing.Color.Lime
        End If
    End Sub
    Private Sub lblReligion_MouseEnter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblReligion.MouseEnter
        If Not TimerIsOn Then
            lblReligion.ForeColor = System.Drawing.Color.Cyan
            Select Case DefHint
                Case 1
                    lblWordCount.Text = ListReligionA
                Case 2
                    lblWordCount.Text = ListReligionB
                Case 3
                    lblWordCount.Text = ListReligionC
                Case 5
                    lblWordCount.Text = ListReligionD
            End Select
        End If
    End Sub
    Private Sub lblReligion_MouseLeave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblReligion.MouseLeave
        lblReligion.ForeColor = System.Drawing.Color.Ivory
        lblWordCount.Text = ""
    End Sub
    ''' <summary>
    ''' A Religion click inside bounds sets WhichList to Religion before calling RandomWord.
    ''' </summary>
    Private Sub lblReligion_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblReligion.MouseUp
        If Not RhymeIsOn AndAlso Not TimerIsOn Then
            If eventArgs.X > 0 And eventArgs.Y > 0 And eventArgs.X < lblReligion.Width And eventArgs.Y < lblReligion.Height Then
                'hover
                lblReligion.ForeColor = System.Drawing.Color.Cyan
                WhichList = Religion
                'process words
                RandomWord()
            Else
                'default
                lblReligion.ForeColor = System.Drawing.Color.Ivory
            End If
        End If
    End Sub
    ''' <summary>
    ''' Animal repeats the category pattern with its own list strings and WhichList constant.
    ''' </summary>
    Private Sub lblAnimal_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblAnimal.MouseDown
        If Not TimerIsOn Then
            lblAnimal.ForeColor = System.Drawing.Color.Lime
        End If
    End Sub
    Private Sub lblAnimal_MouseEnter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblAnimal.MouseEnter
        If Not TimerIsOn Then
            lblAnimal.ForeColor = System.Drawing.Color.Cyan
            Select Case DefHint
                Case 1
                    lblWordCount.Text = ListAnimalA
                Case 2
                    lblWordCount.Text = ListAnimalB
                Case 3
                    lblWordCount.Text = ListAnimalC
                Case 5
                    lblWordCount.Text = ListAnimalD
            End Select
        End If
    End Sub
    Private Sub lblAnimal_MouseLeave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblAnimal.MouseLeave
        lblAnimal.ForeColor = System.Drawing.Color.Ivory
        lblWordCount.Text = ""
    End Sub
    ''' <summary>
    ''' An Animal click inside bounds sets WhichList to Animal before calling RandomWord.
    ''' </summary>
    Private Sub lblAnimal_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblAnimal.MouseUp
        If Not RhymeIsOn AndAlso Not TimerIsOn Then
            If eventArgs.X > 0 And eventArgs.Y > 0 And eventArgs.X < lblAnimal.Width And eventArgs.Y < lblAnimal.Height Then
                'hover
                lblAnimal.ForeColor = System.Drawing.Color.Cyan
                WhichList = Animal
                'process words
                RandomWord()
            Else
                'default
                lblAnimal.ForeColor = System.Drawing.Color.Ivory
            End If
        End If
    End Sub
    ''' <summary>
    ''' Places repeats the category pattern with its own list strings and WhichList constant.
    ''' </summary>
    Private Sub lblPlaces_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblPlaces.MouseDown
        If Not TimerIsOn Then
            lblPlaces.ForeColor = System.Drawing.Color.Lime
        End If
    End Sub
    Private Sub lblPlaces_MouseEnter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblPlaces.MouseEnter
        If Not TimerIsOn Then
            lblPlaces.ForeColor = System.Drawing.Color.Cyan
            Select Case DefHint
                Case 1
                    lblWordCount.Text = ListPlacesA
                Case 2
                    lblWordCount.Text = ListPlacesB
                Case 3
                    lblWordCount.Text = ListPlacesC
                Case 5
                    lblWordCount.Text = ListPlacesD
            End Select
        End If
    End Sub
    Private Sub lblPlaces_MouseLeave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblPlaces.MouseLeave
        lblPlaces.ForeColor = System.Drawing.Color.Ivory
        lblWordCount.Text = ""
    End Sub
    ''' <summary>
    ''' A Places click inside bounds sets WhichList to Places before calling RandomWord.
    ''' </summary>
    Private Sub lblPlaces_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblPlaces.MouseUp
        If Not RhymeIsOn AndAlso Not TimerIsOn Then
            If eventArgs.X > 0 And eventArgs.Y > 0 And eventArgs.X < lblPlaces.Width And eventArgs.Y < lblPlaces.Height Then
                'hover
                lblPlaces.ForeColor = System.Drawing.Color.Cyan
                WhichList = Places
                'process words
                RandomWord()
            Else
                'default
                lblPlaces.ForeColor = System.Drawing.Color.Ivory
            End If
        End If
    End Sub
    ''' <summary>
    ''' Medical repeats the category pattern with its own list strings and WhichList constant.
    ''' </summary>
    Private Sub lblMedical_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblMedical.MouseDown
        If Not TimerIsOn Then
            lblMedical.ForeColor = System.Drawing.Color.Lime
        End If
    End Sub
    Private Sub lblMedical_MouseEnter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblMedical.MouseEnter
        If Not TimerIsOn Then
            lblMedical.ForeColor = System.Drawing.Color.Cyan
            Select Case DefHint
                Case 1
                    lblWordCount.Text = ListMedicalA
                Case 2
                    lblWordCount.Text = ListMedicalB
                Case 3
                    lblWordCount.Text = ListMedicalC
                Case 5
                    lblWordCount.Text = ListMedicalD
            End Select
        End If
    End Sub
    Private Sub lblMedical_MouseLeave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblMedical.MouseLeave
        lblMedical.ForeColor = System.Drawing.Color.Ivory
        lblWordCount.Text = ""
    End Sub
    ''' <summary>
    ''' A Medical click inside bounds sets WhichList to Medical before calling RandomWord.
    ''' </summary>
    Private Sub lblMedical_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblMedical.MouseUp
        If Not RhymeIsOn AndAlso Not TimerIsOn Then
            If eventArgs.X > 0 And eventArgs.Y > 0 And eventArgs.X < lblMedical.Width And eventArgs.Y < lblMedical.Height Then
                'hover
                lblMedical.ForeColor = System.Drawing.Color.Cyan
                WhichList = Medical
                'process words
                RandomWord()
            Else
                'default
                lblMedical.ForeColor = System.Drawing.Color.Ivory
            End If
        End If
    End Sub
    ''' <summary>
    ''' People repeats the category pattern with its own list strings and WhichList constant.
    ''' </summary>
    Private Sub lblPeople_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblPeople.MouseDown
        If Not TimerIsOn Then
            lblPeople.ForeColor = System.Drawing.Color.Lime
        End If
    End Sub
    Private Sub lblPeople_MouseEnter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblPeople.MouseEnter
        If Not TimerIsOn Then
            lblPeople.ForeColor = System.Drawing.Color.Cyan
            Select Case DefHint
                Case 1
                    lblWordCount.Text = ListPeopleA
                Case 2
                    lblWordCount.Text = ListPeopleB
                Case 3
                    lblWordCount.Text = ListPeopleC
                Case 5
                    lblWordCount.Text = ListPeopleD
            End Select
        End If
    End Sub
    Private Sub lblPeople_MouseLeave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblPeople.MouseLeave
        lblPeople.ForeColor = System.Drawing.Color.Ivory
        lblWordCount.Text = ""
    End Sub
    ''' <summary>
    ''' A People click inside bounds sets WhichList to People before calling RandomWord.
    ''' </summary>
    Private Sub lblPeople_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblPeople.MouseUp
        If Not RhymeIsOn AndAlso Not TimerIsOn Then
            If eventArgs.X > 0 And eventArgs.Y > 0 And eventArgs.X < lblPeople.Width And eventArgs.Y < lblPeople.Height Then
                'hover
                lblPeople.ForeColor = System.Drawing.Color.Cyan
                WhichList = People
                'process words
                RandomWord()
            Else
                'default
                lblPeople.ForeColor = System.Drawing.Color.Ivory
            End If
        End If
    End Sub
    ''' <summary>
    ''' The Hint label uses the same colour states as the categories but leaves lblWordCount
    ''' untouched.
    ''' </summary>
    Private Sub lblHint_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblHint.MouseDown
        If Not TimerIsOn Then
            lblHint.ForeColor = System.Drawing.Color.Lime
        End If
    End Sub
    ''' <summary>
    ''' Unlike the category labels, hovering Hint only recolours it and writes nothing to
    ''' lblWordCount.
    ''' </summary>
    Private Sub lblHint_MouseEnter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblHint.MouseEnter
        If Not TimerIsOn Then
            lblHint.ForeColor = System.Drawing.Color.Cyan
        End If
    End Sub
    ''' <summary>
    ''' Leaving does not clear lblWordCount here, because the Hint handlers never write to it.
    ''' </summary>
    Private Sub lblHint_MouseLeave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblHint.MouseLeave
        lblHint.ForeColor = System.Drawing.Color.Ivory
    End Sub
    ''' <summary>
    ''' Besides the usual flags, Timer1.Enabled must be False, so a hint click is ignored while
    ''' Timer1 runs even if TimerIsOn has been cleared, and lblDefinition is not replaced
    ''' mid-display.
    ''' </summary>
    Private Sub lblHint_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblHint.MouseUp
        If Not RhymeIsOn AndAlso Not TimerIsOn AndAlso Not Timer1.Enabled Then
            If eventArgs.X > 0 And eventArgs.Y > 0 And eventArgs.X < lblHint.Width And eventArgs.Y < lblHint.Height Then
                'hover
                lblHint.ForeColor = System.Drawing.Color.Cyan
                ' Stepping needs TotalDefs above zero and more than one entry in AllDefs; with
                ' exactly one entry the click only recolours the label, and lblDefinition and the
                ' hint count keep their text.
                If TotalDefs > 0 Then
                    If AllDefs.Length > 1 Then
                        ' CurrentDef cycles from 0 to TotalDefs - 1 and wraps. With TotalDefs = 3
                        ' and CurrentDef = 2, 2 + 1 = 3 equals TotalDefs, so CurrentDef goes back
                        ' to 0; from 0 or 1 it just increments.
                        If CurrentDef + 1 = TotalDefs Then
                            CurrentDef = 0
                        Else
                            CurrentDef = CurrentDef + 1
                        End If
                        ' EditDefs is indexed by CurrentDef, whose highest value is TotalDefs - 1,
                        ' so EditDefs must hold at least TotalDefs entries.
                        lblDefinition.Text = EditDefs(CurrentDef)
                        ' Because + binds tighter than &, CurrentDef + 1 is added before the text
                        ' is joined: CurrentDef 0 with TotalDefs 3 gives "Hint 1 of 3", so the
                        ' shown number is one-based.
                        lblHint.Text = "Hint " & CurrentDef + 1 & " of " & TotalDefs
                    End If
                End If
            Else
                'default
                lblHint.ForeColor = System.Drawing.Color.Ivory
            End If
        End If
    End Sub
    ''' <summary>
    ''' Dragging with the left button moves the form by the pointer's offset from the grab point
    ''' stored on MouseDown. Grabbed at (10, 20) and moved to (15, 22), the form shifts right 5 and
    ''' down 2; the form then sits under the pointer again, so the grab point stays valid for later
    ''' moves.
    ''' </summary>
    Private Sub frmMain_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        If Not RhymeIsOn Then
            If eventArgs.Button = System.Windows.Forms.MouseButtons.Left Then
                Me.Location = New System.Drawing.Point(Me.Left + (eventArgs.X - Xpos), Me.Top + (eventArgs.Y - Ypos))
            End If
        End If
    End Sub
    ''' <summary>
    ''' The grab point is in client coordinates and is recorded only when RhymeIsOn is False, the
    ''' same condition MouseMove checks, so a drag never uses a point stored under a different mode.
    ''' </summary>
    Private Sub frmMain_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        If Not RhymeIsOn Then
            Xpos = eventArgs.X
            Ypos = eventArgs.Y
        End If
    End Sub
    ''' <summary>
    ''' Search uses the same Lime press colour, gated on TimerIsOn.
    ''' </summary>
    Private Sub lblSearch_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblSearch.MouseDown
        If Not TimerIsOn Then
            lblSearch.ForeColor = System.Drawing.Color.Lime
        End If
    End Sub
    ''' <summary>
    ''' Search hover recolours only and shows no word-count text.
    ''' </summary>
    Private Sub lblSearch_MouseEnter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblSearch.MouseEnter
        If Not TimerIsOn Then
            lblSearch.ForeColor = System.Drawing.Color.Cyan
        End If
    End Sub
    Private Sub lblSearch_MouseLeave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblSearch.MouseLeave
        lblSearch.ForeColor = System.Drawing.Color.Ivory
    End Sub
    ''' <summary>
    ''' Search checks the typed guess. Either result hides the letter hints, shows a result label,
    ''' sets TimerIsOn and starts Timer1; only the lookup call and the WhichScroll value differ
    ''' between the branches.
    ''' </summary>
    Private Sub lblSearch_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblSearch.MouseUp
        If Not RhymeIsOn AndAlso Not TimerIsOn Then
            If eventArgs.X > 0 And eventArgs.Y > 0 And eventArgs.X < lblSearch.Width And eventArgs.Y < lblSearch.Height Then
                'hover
                lblSearch.ForeColor = System.Drawing.Color.Cyan
                ' If help text is showing, it is cleared and the Help label reset first, so the
                ' result display does not mix with help text.
                If HelpIsOn Then
                    txtDefinition.Text = ""
                    lblHelp.ForeColor = System.Drawing.Color.Ivory : HelpIsOn = False
                End If
                ' LCase on both sides makes the match case-insensitive, so "Apple" matches
                ' "apple". An empty guess always takes the Try Again branch, even if WordToMatch
                ' is also empty.
                If txtUserWord.Text <> "" And LCase(WordToMatch) = LCase(txtUserWord.Text) Then
                    lblDisplayFirstLetter.Hide()
                    lblDisplayNumOfLetters.Hide()
                    lblUserResult.Text = "Correct!"
                    lblUserResult.Show()
                    ' TimerIsOn is raised before the Dictionary call, so every handler here
                    ' ignores input while that call and the following timer run; these handlers
                    ' only ever set it to True.
                    TimerIsOn = True
                    Call Dictionary(WordToMatch, True)
                    ' Timer1 ticks every 50 ms for the correct-guess display. The Try Again branch
                    ' does not set Interval, so Timer1 runs there at whatever interval it already
                    ' has.
                    Timer1.Interval = 50
                    ' FlashLight marks the correct-guess scroll and TryAgain below marks the
                    ' wrong-guess one. The value is set before Timer1.Start.
                    WhichScroll = FlashLight 'fancy definition
                    TimerIsOn = True
                    ' The wait cursor is set just before Timer1 starts, to signal the coming timed
                    ' display.
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                    Timer1.Start()
                Else
                    ' As in the correct branch, the first-letter and letter-count hints are hidden
                    ' before the result text is shown.
                    lblDisplayFirstLetter.Hide()
                    lblDisplayNumOfLetters.Hide()
                    lblUserResult.Text = "Try Again"
                    lblUserResult.Show()
                    'get definition
                    TimerIsOn = True
                    ' A wrong guess calls Definition on WordToMatch, not Dictionary, still with
                    ' True, before choosing the TryAgain scroll.
                    Call Definition(WordToMatch, True)
                    WhichScroll = TryAgain 'fancy definition
                    TimerIsOn = True
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                    ' Timer1 is started only after WhichScroll is assigned, so the first tick
                    ' already sees TryAgain.
                    Timer1.Start()
                End If
            Else
                'default
                lblSearch.ForeColor = System.Drawing.Color.Ivory
            End If
        End If
    End Sub
    ''' <summary>
    ''' Lookup follows the same Lime press rule as the other labels.
    ''' </summary>
    Private Sub lblLookup_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblLookup.MouseDown
        If Not TimerIsOn Then
            lblLookup.ForeColor = System.Drawing.Color.Lime
        End If
    End Sub
    ''' <summary>
    ''' Lookup hover recolours only.
    ''' </summary>
    Private Sub lblLookup_MouseEnter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblLookup.MouseEnter
        If Not TimerIsOn Then
            lblLookup.ForeColor = System.Drawing.Color.Cyan
        End If
    End Sub
    Private Sub lblLookup_MouseLeave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblLookup.MouseLeave
        lblLookup.ForeColor = System.Drawing.Color.Ivory
    End Sub
    ''' <summary>
    ''' Lookup looks up the typed text as given, with no comparison against WordToMatch, and passes
    ''' False rather than True; it does not start Timer1 or change WhichScroll.
    ''' </summary>
    Private Sub lblLookup_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblLookup.MouseUp
        If Not RhymeIsOn AndAlso Not TimerIsOn Then
            If eventArgs.X > 0 And eventArgs.Y > 0 And eventArgs.X < lblLookup.Width And eventArgs.Y < lblLookup.Height Then
                'hover
                If HelpIsOn Then
                    txtDefinition.Text = ""
                    lblHelp.ForeColor = System.Drawing.Color.Ivory : HelpIsOn = False
                End If
                lblLookup.ForeColor = System.Drawing.Color.Cyan
                'execute
                TimerIsOn = True
                Call Dictionary(txtUserWord.Text, False)
            Else
                'default
                lblLookup.ForeColor = System.Drawing.Color.Ivory
            End If
        End If
    End Sub
    ''' <summary>
    ''' Help shows Lime on press under the same TimerIsOn rule as the other labels.
    ''' </summary>
    Private Sub lblHelp_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblHelp.MouseDown
        If Not TimerIsOn Then
            lblHelp.ForeColor = System.Drawing.Color.Lime
        End If
    End Sub
    ''' <summary>
    ''' Hover recolours Help to Cyan only while help is off, so while help is showing the label
    ''' keeps its colour; Search and Lookup reset it to Ivory when they switch help off.
    ''' </summary>
    Private Sub lblHelp_MouseEnter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblHelp.MouseEnter
        If Not TimerIsOn Then
            If Not HelpIsOn Then lblHelp.ForeColor = System.Drawing.Color.Cyan
        End If
    End Sub
End Class
