' Handles the mouse behaviour of the form's label-based buttons (help, close, about, show-me,
' hints, minimize) and of a label-based vertical scroll bar that drives the rich text box
' txtDefinition. Most handlers first check the shared flags RhymeIsOn and TimerIsOn and ignore
' input while either is set. MouseDown, MouseEnter and MouseLeave only change colours or images,
' and MouseUp acts only when the button is released inside the label. Timer1 is shared: the arrow
' and track handlers set WhichScroll and start it so each tick posts a scroll message, while the
' result-message cases in Timer1_Tick count ticks in Flash and clear TimerIsOn when done. The
' thumb and the box stay in step both ways: dragging the thumb scrolls the box, and the box's
' VScroll and ContentsResized events move the thumb or, with image Button(9), mark the bar as
' having nothing to scroll.
Imports System.Runtime.InteropServices
Imports Microsoft.Win32


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Leaving the label restores ivory only when help is off, so the lime colour keeps marking
    ''' help as on; while TimerIsOn is set the colour is left alone.
    ''' </summary>
    Private Sub lblHelp_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblHelp.MouseLeave
        If TimerIsOn = False Then
            If Not HelpIsOn Then lblHelp.ForeColor = Color.Ivory
        End If
    End Sub

    ''' <summary>
    ''' Toggles help in txtDefinition: turning it on loads help.rtf from the myPath folder into the
    ''' box, and turning it off empties the box. A release outside the label counts as a cancelled
    ''' click and only resets the colour.
    ''' </summary>
    Private Sub lblHelp_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblHelp.MouseUp
        If Not RhymeIsOn Then
            If TimerIsOn = False Then
                ' The release point is in label coordinates, so it must lie strictly between 0 and
                ' the label's width and height for the click to count; the other label MouseUp
                ' handlers repeat this test.
                If e.X > 0 And e.Y > 0 And e.X < lblHelp.Width And e.Y < lblHelp.Height Then
                    If HelpIsOn Then
                        lblHelp.ForeColor = Color.Ivory
                        txtDefinition.Text = ""
                        HelpIsOn = False
                    Else
                        lblHelp.ForeColor = Color.Lime
                        HelpIsOn = True
                        ' Help and definitions share the same box, so loading the help file
                        ' replaces whatever definition was shown.
                        txtDefinition.LoadFile(myPath & "\help.rtf")
                    End If
                Else
                    lblHelp.ForeColor = Color.Ivory
                End If
            End If
        End If
    End Sub


    Private Sub lblClose_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblClose.MouseDown
        If TimerIsOn = False Then lblClose.ForeColor = Color.Lime
    End Sub

    Private Sub lblClose_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblClose.MouseEnter
        If TimerIsOn = False Then lblClose.ForeColor = Color.Cyan
    End Sub

    Private Sub lblClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblClose.MouseLeave
        ' Unlike MouseEnter, this ignores TimerIsOn, so the label always returns to ivory when the
        ' pointer leaves.
        lblClose.ForeColor = Color.Ivory
    End Sub

    Private Sub lblClose_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblClose.MouseUp
        If Not RhymeIsOn Then
            If TimerIsOn = False Then
                If e.X > 0 And e.Y > 0 And e.X < lblClose.Width And e.Y < lblClose.Height Then
                    lblClose.ForeColor = Color.Cyan
                    ' Application.Exit ends every message loop, closing the whole program rather
                    ' than just this form.
                    Application.Exit()
                Else
                    lblClose.ForeColor = Color.Ivory
                End If
            End If
        End If
    End Sub

    Private Sub lblAbout_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblAbout.MouseDown
        If TimerIsOn = False Then lblAbout.ForeColor = Color.Lime
    End Sub

    Private Sub lblAbout_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAbout.MouseEnter
        If TimerIsOn = False Then lblAbout.ForeColor = Color.Cyan
    End Sub

    Private Sub lblAbout_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAbout.MouseLeave
        lblAbout.ForeColor = Color.Ivory
    End Sub

    Private Sub lblAbout_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblAbout.MouseUp
        If Not RhymeIsOn Then
            If TimerIsOn = False Then
                If e.X > 0 And e.Y > 0 And e.X < lblAbout.Width And e.Y < lblAbout.Height Then
                    lblAbout.ForeColor = Color.Cyan
                    ' BringToFront puts the about panel above the other controls before it is
                    ' placed 132 pixels from the top and shown; showing it raises
                    ' pnlAbout_VisibleChanged, which fills in the registration labels.
                    pnlAbout.BringToFront()
                    pnlAbout.Top = 132
                    pnlAbout.Show()
                Else
                    lblAbout.ForeColor = Color.Ivory
                End If
            End If
        End If
    End Sub

    Private Sub lblShowMe_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblShowMe.MouseDown
        If TimerIsOn = False Then lblShowMe.ForeColor = Color.Lime
    End Sub

    Private Sub lblShowMe_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblShowMe.MouseEnter
        If TimerIsOn = False Then lblShowMe.ForeColor = Color.Cyan
    End Sub

    Private Sub lblShowMe_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblShowMe.MouseLeave
        lblShowMe.ForeColor = Color.Ivory
    End Sub

    ''' <summary>
    ''' Reveals the current answer. Any help text is cleared first because the answer goes into the
    ''' same box that help uses.
    ''' </summary>
    Private Sub lblShowMe_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblShowMe.MouseUp
        If Not RhymeIsOn Then
            If TimerIsOn = False Then
                If e.X > 0 And e.Y > 0 And e.X < lblShowMe.Width And e.Y < lblShowMe.Height Then
                    If HelpIsOn Then
                        txtDefinition.Text = ""
                        lblHelp.ForeColor = Color.Ivory
                        HelpIsOn = False
                    End If
                    lblShowMe.ForeColor = Color.Cyan
                    ' Comparing with an empty string using > is true for any non-empty string, so
                    ' capitalising is skipped only when there is no word; for example "apple"
                    ' becomes "Apple" and is echoed into txtUserWord.
                    If WordToMatch > "" Then
                        Dim FirstChar As String = WordToMatch.Substring(0, 1)
                        WordToMatch = WordToMatch.Remove(0, 1)
                        WordToMatch = UCase(FirstChar) & WordToMatch
                        txtUserWord.Text = WordToMatch
                    End If
                    Dictionary(WordToMatch, True)
                Else
                    lblShowMe.ForeColor = Color.Ivory
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Pressing the up arrow shows its pressed image and starts Timer1 with WhichScroll set to
    ''' ScrollLineUp, so the box scrolls one line per tick until MouseUp or txtDefinition_VScroll
    ''' stops the timer. Nothing happens while the thumb shows Button(9), the image that means the
    ''' text fits and there is nothing to scroll.
    ''' </summary>
    Private Sub lblThumbTop_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblThumbTop.MouseDown
        If Not RhymeIsOn Then
            If TimerIsOn = False Then
                If Object.Equals(lblThumb.Image, Button(9)) = False Then
                    lblThumbTop.Image = Button(2)
                    WhichScroll = ScrollLineUp
                    Timer1.Start()
                End If
            End If
        End If
    End Sub

    Private Sub lblThumbTop_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblThumbTop.MouseEnter
        If Not RhymeIsOn Then
            If TimerIsOn = False Then
                ' The hover image appears only when the thumb is not already at the top, so the
                ' arrow does not look active when it cannot scroll further.
                If Object.Equals(lblThumb.Image, Button(9)) = False And lblThumb.Top >= 1 Then lblThumbTop.Image = Button(1)
            End If
        End If
    End Sub

    Private Sub lblThumbTop_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblThumbTop.MouseLeave
        If Not RhymeIsOn Then
            If TimerIsOn = False Then
                If Object.Equals(lblThumb.Image, Button(9)) = False Then lblThumbTop.Image = Button(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' On release the arrow shows the hover image if the pointer is still over it and the idle
    ''' image otherwise, then the repeating scroll is stopped.
    ''' </summary>
    Private Sub lblThumbTop_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblThumbTop.MouseUp
        If Not RhymeIsOn Then
            If TimerIsOn = False Then
                If Object.Equals(lblThumb.Image, Button(9)) = False Then
                    If e.X > 0 And e.Y > 0 And e.X < lblThumbTop.Width And e.Y < lblThumbTop.Height Then
                        lblThumbTop.Image = Button(1)
                    Else
                        lblThumbTop.Image = Button(0)
                    End If
                    If TimerIsOn = False Then Timer1.Stop()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the up arrow: images 3, 4 and 5 are the idle, hover and pressed states, and each
    ''' tick scrolls one line down.
    ''' </summary>
    Private Sub lblThumbBot_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblThumbBot.MouseDown
        If Not RhymeIsOn Then
            If TimerIsOn = False Then
                If Object.Equals(lblThumb.Image, Button(9)) = False Then
                    lblThumbBot.Image = Button(5)
                    If TimerIsOn = False Then
                        WhichScroll = ScrollLineDown
                        Timer1.Start()
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub lblThumbBot_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblThumbBot.MouseEnter
        If Not RhymeIsOn Then
            If TimerIsOn = False Then
                ' lblThumb.Top equals pnlScroll.Height minus lblThumb.Height exactly when the
                ' thumb sits at the bottom, which is where the VScroll and drag code clamp it.
                If Object.Equals(lblThumb.Image, Button(9)) = False And lblThumb.Top <> pnlScroll.Height - lblThumb.Height Then lblThumbBot.Image = Button(4)
            End If
        End If
    End Sub

    Private Sub lblThumbBot_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblThumbBot.MouseLeave
        If Not RhymeIsOn Then
            If TimerIsOn = False Then
                If Object.Equals(lblThumb.Image, Button(9)) = False Then lblThumbBot.Image = Button(3)
            End If
        End If
    End Sub

    Private Sub lblThumbBot_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblThumbBot.MouseUp
        If Not RhymeIsOn Then
            If TimerIsOn = False Then
                If Object.Equals(lblThumb.Image, Button(9)) = False Then
                    If e.X > 0 And e.Y > 0 And e.X < lblThumbBot.Width And e.Y < lblThumbBot.Height Then
                        lblThumbBot.Image = Button(4)
                    Else
                        lblThumbBot.Image = Button(3)
                    End If
                    Timer1.Stop()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The scroll cases keep firing until a MouseUp handler or txtDefinition_VScroll stops the
    ''' timer; FlashLight and TryAgain stop it themselves, and WordSearch does not.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' WhichScroll picks the job of each tick. The four scroll cases post WM_VSCROLL with the
        ' matching SB_ code, so the box keeps scrolling for as long as the arrow or track is held.
        ' The other three time the result message.
        Select Case WhichScroll
            Case ScrollLineUp
                ' PostMessageA queues the message and returns at once, so a tick never waits for
                ' the box to finish scrolling.
                PostMessageA(txtDefinition.Handle, WM_VSCROLL, SB_LINEUP, 0)
            Case ScrollLineDown
                PostMessageA(txtDefinition.Handle, WM_VSCROLL, SB_LINEDOWN, 0)
            Case ScrollPageUp
                PostMessageA(txtDefinition.Handle, WM_VSCROLL, SB_PAGEUP, 0)
            Case ScrollPageDown
                PostMessageA(txtDefinition.Handle, WM_VSCROLL, SB_PAGEDOWN, 0)
            Case FlashLight
                ' While Flash is below 15 the message alternates between lime and orange-red on
                ' every tick. When Flash reaches 13 it is moved on to 15, which stops the
                ' alternating and leaves the text yellow until Flash reaches 30.
                If Flash < 15 Then
                    If lblUserResult.ForeColor.Equals(Color.Lime) Then
                        lblUserResult.ForeColor = Color.OrangeRed
                    Else
                        lblUserResult.ForeColor = Color.Lime
                    End If
                End If
                ' Trace: ticks with Flash 0 to 12 each swap the colour, giving 13 swaps; the
                ' thirteenth tick lifts Flash to 15, and the tick that takes Flash from 29 to 30
                ' ends the message, so the whole display lasts 28 ticks.
                Flash += 1
                If Flash = 13 Then
                    Flash = 15
                    lblUserResult.ForeColor = Color.Yellow
                End If
                If Flash = 30 Then
                    ' Ending the message stops the timer, sets its interval to 100 ms, clears and
                    ' hides the result label, shows again the hint labels whose flags are on, and
                    ' clears TimerIsOn so the other handlers accept input again.
                    Timer1.Stop()
                    Timer1.Interval = 100
                    Flash = 0
                    lblUserResult.Text = ""
                    lblUserResult.Hide()
                    If LetterHint = True Then MainFrm.lblDisplayNumOfLetters.Show()
                    If FirstLetterHint = True Then MainFrm.lblDisplayFirstLetter.Show()
                    TimerIsOn = False
                    Cursor.Current = Cursors.Default
                End If

            Case TryAgain
                ' Counts 15 ticks without changing colour, then does the same cleanup as
                ' FlashLight except that the interval is left as it is.
                Flash += 1
                If Flash = 15 Then
                    Timer1.Stop()
                    Flash = 0
                    lblUserResult.Text = ""
                    lblUserResult.Hide()
                    If LetterHint = True Then MainFrm.lblDisplayNumOfLetters.Show()
                    If FirstLetterHint = True Then MainFrm.lblDisplayFirstLetter.Show()
                    TimerIsOn = False
                    Cursor.Current = Cursors.Default
                End If
            ' WordSearch never stops the timer by itself. It only toggles the message every 30
            ' ticks while TimerIsOn stays True.
            Case WordSearch
                ' Once TimerIsOn has been cleared, ticks still run and reset Flash but leave the
                ' label as it is, so the timer keeps ticking until some other code stops it.
                Flash += 1
                If Flash = 30 Then
                    Flash = 0
                    If TimerIsOn = True Then
                        If lblUserResult.Visible Then
                            lblUserResult.Hide()
                        Else
                            lblUserResult.Show()
                        End If
                    End If
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Records where within the thumb the button went down, so a drag can keep that same point
    ''' under the pointer; it is not updated while Timer1 runs.
    ''' </summary>
    Private Sub lblThumb_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblThumb.MouseDown
        If Timer1.Enabled = False Then Lscroll = e.Y
    End Sub

    ''' <summary>
    ''' Dragging the thumb: its new top is the old top minus the grab offset plus the pointer's Y,
    ''' both measured in thumb coordinates, and the text box is then scrolled to the matching
    ''' position.
    ''' </summary>
    Private Sub lblThumb_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblThumb.MouseMove
        Dim Ratio As Double
        Dim Scroll As ScrollInfo

        If RhymeIsOn Then Exit Sub
        If TimerIsOn = True Then Exit Sub
        ' Button(9) on the thumb means there is nothing to scroll, so dragging is ignored.
        If Object.Equals(lblThumb.Image, Button(9)) Then Exit Sub

        ' Only a left-button drag moves the thumb; MouseMove also fires on plain hover, which must
        ' not move it.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Add the distance the mouse has moved over the thumb decrease it.
            ' Adjust the thumb to the new location
            ' And tell the textbox to sync its position with the thumb
            Try

                ' The two tests together require the new top, lblThumb.Top - Lscroll + e.Y, to lie
                ' between 0 and pnlScroll.Height - lblThumb.Height; for example panel 220, thumb
                ' 20, top 50, grab offset 5 and pointer Y 15 give 60, which is accepted.
                If e.Y >= 0 - (lblThumb.Top - Lscroll) And e.Y + lblThumb.Top <= pnlScroll.Height - (lblThumb.Height - Lscroll) Then
                    lblThumb.Top = lblThumb.Top - Lscroll + e.Y
                    lblThumb.Image = Button(6)

                ElseIf lblThumb.Top <= 3 Then
                    ' When the move would leave the track, the thumb snaps to an end instead: to 0
                    ' with the top-end image if it was within 3 pixels of the top, or to the
                    ' bottom with the bottom-end image.
                    lblThumb.Top = 0
                    lblThumb.Image = Button(8)
                ElseIf lblThumb.Top >= (pnlScroll.Height - lblThumb.Height) Then
                    lblThumb.Top = pnlScroll.Height - lblThumb.Height
                    lblThumb.Image = Button(7)
                End If

                ' Find mulitplication factor to normalize thumb to scrollbar
                ' this will compensate for pages that include a partial line of text
                ' when the scroll bar thumb is at the bottom

                Scroll = New ScrollInfo
                Scroll.fMask = SIF_ALL
                Scroll.cbSize = Marshal.SizeOf(Scroll)
                ' Bar 1 is the vertical bar (SB_VERT); with SIF_ALL the call fills range, page and
                ' position, and cbSize must hold the structure's size for the call to accept it.
                GetScrollInfo(txtDefinition.Handle, 1, Scroll)
                ' Ratio maps thumb travel onto the scroll range: with nMax 500, nPage 100, panel
                ' 220 and thumb 20 it is 400 / 200 = 2, so a thumb top of 50 asks for position
                ' 100. That position then goes in the high word of wParam, as WM_VSCROLL expects
                ' with SB_THUMBPOSITION.
                Ratio = (Scroll.nMax - Scroll.nPage) / (pnlScroll.Height - lblThumb.Height)

                ' position is Thumb movement times delta so the
                ' deviation at the bottom of the textbox is not exaggerated

                Scroll.nPos = Ratio * lblThumb.Top

                ' Now reposition the textbox
                PostMessageA(txtDefinition.Handle, WM_VSCROLL, SB_THUMBPOSITION + 65536 * Scroll.nPos, 0)
            Finally
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Clicking the track above the thumb pages up and anywhere else pages down, repeating on each
    ''' tick until MouseUp; PageYpos keeps the click's Y in a shared field.
    ''' </summary>
    Private Sub pnlScroll_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlScroll.MouseDown
        If RhymeIsOn Then Exit Sub
        If TimerIsOn = True Then Exit Sub
        PageYpos = e.Y
        If e.Y < lblThumb.Top Then
            WhichScroll = ScrollPageUp
            Timer1.Start()
        Else
            WhichScroll = ScrollPageDown
            Timer1.Start()
        End If
    End Sub

    Private Sub pnlScroll_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlScroll.MouseLeave

        If RhymeIsOn Then Exit Sub
        If TimerIsOn = True Then Exit Sub
        ' Leaving the track redraws the centre line black over its full height, which erases any
        ' lime highlight, and clears IsScrollLineOn so the next MouseMove can draw again.
        PaintScrollBacks(pnlScroll, False, 0, pnlScroll.Height, pnlScroll.Width / 2)
        IsScrollLineOn = False
    End Sub

    ''' <summary>
    ''' Stops a held page scroll and redraws the lime highlight between the thumb and the track end
    ''' on the side of the release, since the thumb may have moved while paging; drawing errors are
    ''' swallowed.
    ''' </summary>
    Private Sub pnlScroll_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlScroll.MouseUp
        Dim bottom As Integer
        If RhymeIsOn Then Exit Sub
        If TimerIsOn = True Then Exit Sub
        Timer1.Stop()
        Try
            If e.Y < lblThumb.Top Then
                PaintScrollBacks(pnlScroll, True, 0, lblThumb.Top, pnlScroll.Width / 2)
            Else
                bottom = lblThumb.Top + lblThumb.Height
                PaintScrollBacks(pnlScroll, True, bottom, pnlScroll.Height, pnlScroll.Width / 2)
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Highlights in lime the part of the centre line between the thumb and the track end on the
    ''' pointer's side. IsScrollLineOn limits this to one drawing per entry until MouseLeave clears
    ''' the flag.
    ''' </summary>
    Private Sub pnlScroll_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlScroll.MouseMove
        Dim bottom As Integer
        If RhymeIsOn Then Exit Sub
        If TimerIsOn = True Then Exit Sub
        If Object.Equals(lblThumb.Image, Button(9)) Then Exit Sub
        If IsScrollLineOn = True Then Exit Sub
        If e.Y < lblThumb.Top Then
            PaintScrollBacks(pnlScroll, True, 0, lblThumb.Top, pnlScroll.Width / 2)
        Else
            bottom = lblThumb.Top + lblThumb.Height
            PaintScrollBacks(pnlScroll, True, bottom, pnlScroll.Height, pnlScroll.Width / 2)
        End If
    End Sub

    ''' <summary>
    ''' Lines drawn through CreateGraphics are not kept, so the next repaint of the panel removes
    ''' them.
    ''' </summary>
    Private Sub PaintScrollBacks(ByVal ScrollPanel As Control, ByVal TurnOn As Boolean, ByVal tTop As Integer, ByVal tBot As Integer, ByVal tLeft As Integer)
        ' Each call first redraws the whole centre line black, wiping any earlier highlight, then
        ' draws the tTop to tBot segment at x = tLeft in lime when TurnOn is set or black
        ' otherwise, and records which one in IsScrollLineOn.
        Dim myPen As New Pen(Color.Black, 2)
        Dim Tgraphic As System.Drawing.Graphics = ScrollPanel.CreateGraphics()
        Tgraphic.DrawLine(myPen, CInt(ScrollPanel.Width / 2), 0, CInt(ScrollPanel.Width / 2), ScrollPanel.Height)
        myPen.Dispose()
        If TurnOn Then
            myPen = New Pen(Color.Lime, 2)
            IsScrollLineOn = True
        Else
            myPen = New Pen(Color.Black, 2)
            IsScrollLineOn = False
        End If
        'middle Flash line
        Tgraphic.DrawLine(myPen, tLeft, tTop, tLeft, tBot)
        ' The graphics object and the pens both hold GDI resources, so each is disposed here
        ' rather than left for the finaliser.
        Tgraphic.Dispose()
        myPen.Dispose()
    End Sub

    ''' <summary>
    ''' Moves the thumb to match the box whenever it scrolls, including scrolls caused by the
    ''' messages posted in this file, using the inverse of the drag mapping, top = nPos / Ratio;
    ''' with Ratio 2, position 100 puts the thumb top at 50.
    ''' </summary>
    Private Sub txtDefinition_VScroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDefinition.VScroll
        Dim Scroll As ScrollInfo
        Dim Ratio As Double
        Try
            Scroll = New ScrollInfo
            Scroll.fMask = SIF_ALL
            Scroll.cbSize = Marshal.SizeOf(Scroll)
            GetScrollInfo(txtDefinition.Handle, 1, Scroll)

            ' Find multiplication factor to normalize thumb to scroll bar
            Ratio = (Scroll.nMax - Scroll.nPage) / (pnlScroll.Height - lblThumb.Height)
            ' nPos + nPage = nMax marks the last page; for example with nMax 500 and page 100 the
            ' box is at its end when nPos is 400.
            If Scroll.nPos + Scroll.nPage = Scroll.nMax Then
                ' when textbox reaches its end do not allow thumb to go
                ' further beyond scrollbar by setting to scroll bar bottom
                ' minus height of thumb. Also stop any timer event and turn of flicker.  
                lblThumb.Top = pnlScroll.Height - lblThumb.Height
                lblThumb.Image = Button(7)
                If Timer1.Enabled Then Timer1.Stop()

            ElseIf Scroll.nPos < 2 Then
                ' This is to position thumb with no scrollbar where
                ' nothing to scroll
                ' When at the top of text position thumb to 0
                ' Also stop any timer event and turn of Flicker.

                lblThumb.Top = 0
                lblThumb.Image = Button(8)

                If Timer1.Enabled Then Timer1.Stop()
            Else
                ' in any case synchronize thumb to lenght of
                ' text being scrolled
                lblThumb.Top = CInt(Scroll.nPos / Ratio)
                ' Image 6 is the thumb's middle look, used whenever it is away from both ends;
                ' images 7 and 8 are its bottom and top looks.
                lblThumb.Image = Button(6)

            End If

        Catch
            'Just in case textbox is beyond reach
        End Try
    End Sub

    Private Sub txtDefinition_ContentsResized(ByVal sender As Object, ByVal e As System.Windows.Forms.ContentsResizedEventArgs) Handles txtDefinition.ContentsResized
        ' When a user types or the size of the textbox is larger 
        ' than the window, do not allow the scrollbar thumb
        ' go beyond the height of the window. Always position the 
        ' thumb toward the top and turn on the scroll arrows. When 
        ' textbox grows smaller, nullify the scroll action, i.e.,
        ' get rid of the scroll thumb.
        If e.NewRectangle.Height > txtDefinition.Height Then
            ' A thumb already at the top gets the top-end image, which also replaces Button(9) and
            ' re-enables the bar; a thumb elsewhere keeps its image.
            If lblThumb.Top = 0 Then lblThumb.Image = Button(8)
        Else
            lblThumb.Top = 0
            ' Button(9) is the image every other scroll handler checks before acting, so setting
            ' it disables the arrows, thumb and track until the content grows again.
            lblThumb.Image = Button(9)
        End If
    End Sub

    Private Sub lblMinimize_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMinimize.MouseDown
        ' Slots 12, 11 and 10 hold the pressed, hover and idle images of the minimize button.
        lblMinimize.Image = Button(12)
    End Sub

    Private Sub lblMinimize_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMinimize.MouseEnter
        lblMinimize.Image = Button(11)
    End Sub

    Private Sub lblMinimize_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMinimize.MouseLeave
        lblMinimize.Image = Button(10)
    End Sub

    ''' <summary>
    ''' The button always returns to its idle image; the window is minimized only when the release
    ''' is inside the label.
    ''' </summary>
    Private Sub lblMinimize_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMinimize.MouseUp

        If e.X > 0 And e.Y > 0 And e.X < lblMinimize.Width And e.Y < lblMinimize.Height Then
            lblMinimize.Image = Button(10)
            Me.WindowState = FormWindowState.Minimized
        Else
            lblMinimize.Image = Button(10)
        End If
    End Sub

    ''' <summary>
    ''' Process.Start with a web address hands it to the shell, which opens it in the default
    ''' browser.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start("http://www.telvaren.example/purchase.htm")
    End Sub

    ''' <summary>
    ''' Each time the about panel becomes visible, fills its owner, company, version and
    ''' install-date labels from the program's uninstall entry under HKEY_LOCAL_MACHINE. Nothing is
    ''' filled unless the Publisher value reads successfully and matches the expected string.
    ''' </summary>
    Private Sub pnlAbout_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlAbout.VisibleChanged

        If pnlAbout.Visible Then
            Dim hkeyHive As RegistryKey
            Dim strKey As String
            Dim blnRetValue As Boolean
            Dim varValue As Object
            hkeyHive = Registry.LocalMachine
            strKey = "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\WordsWorthTrial1.5"
            blnRetValue = ReadValue(hkeyHive, strKey, "Publisher", varValue)
            ' Each later label is written only when its own read returns True, so a missing value
            ' leaves that label's previous text in place.
            If blnRetValue And varValue = "Telvaren" Then
                blnRetValue = ReadValue(hkeyHive, strKey, "RegUsersName", varValue)
                If blnRetValue Then lblOwner.Text = varValue
                blnRetValue = ReadValue(hkeyHive, strKey, "RegCompanyName", varValue)
                If blnRetValue Then lblCompany.Text = varValue
                blnRetValue = ReadValue(hkeyHive, strKey, "DisplayVersion", varValue)
                ' The version text ends with an install-date caption so that the date pieces below
                ' can be appended to it.
                If blnRetValue Then lblVersion_Date.Text = "Version: " + varValue + "     Install Date:  "
                ' Get the install Date
                blnRetValue = ReadValue(hkeyHive, strKey, "InstallDate", varValue)
                If blnRetValue Then
                    Dim strDummy As String = varValue
                    Dim months() As String = {"Jan. ", "Feb. ", "Mar. ", "Apr. ", "May ", "June ", "July ", "Aug. ", "Sept. ", "Oct. ", "Nov. ", "Dec. "}
                    ' The stored date is read by position: characters 0 and 1 are the month
                    ' number, 3 and 4 the day, and 6 to 9 the year; month number 1 picks index 0,
                    ' "Jan. ".
                    lblVersion_Date.Text += months(CDbl(strDummy.Substring(0, 2)) - 1)
                    lblVersion_Date.Text += strDummy.Substring(3, 2) & ", "
                    lblVersion_Date.Text += strDummy.Substring(6, 4)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Toggles the letter-count hint. Turning it off clears and hides both the result message and
    ''' the count label; turning it on writes the count only when NumOfLetters is positive.
    ''' SetHintDisplay runs in both directions after LetterHint changes.
    ''' </summary>
    Private Sub lblLeterHint_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblLeterHint.MouseUp
        If Not RhymeIsOn Then
            If TimerIsOn = False Then
                If e.X > 0 And e.Y > 0 And e.X < lblLeterHint.Width And e.Y < lblLeterHint.Height Then
                    If LetterHint = True Then
                        lblLeterHint.ForeColor = Color.Ivory
                        LetterHint = False
                        lblUserResult.Text = ""
                        lblUserResult.Hide()
                        lblDisplayNumOfLetters.Text = ""
                        lblDisplayNumOfLetters.Hide()
                        Call SetHintDisplay()
                    Else
                        lblLeterHint.ForeColor = Color.OrangeRed
                        LetterHint = True
                        Call SetHintDisplay()
                        If NumOfLetters > 0 Then
                            lblDisplayNumOfLetters.Text = "# of Letters: " & NumOfLetters.ToString
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub lblLeterHint_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblLeterHint.MouseDown
        If TimerIsOn = False Then lblLeterHint.ForeColor = Color.Lime
    End Sub

    Private Sub lblLeterHint_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblLeterHint.MouseEnter
        If TimerIsOn = False Then lblLeterHint.ForeColor = Color.Cyan
    End Sub

    Private Sub lblLeterHint_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblLeterHint.MouseLeave
        ' OrangeRed marks the hint as on, so leaving restores that colour rather than ivory;
        ' unlike the other hint handlers, this one ignores TimerIsOn.
        If LetterHint = True Then
            lblLeterHint.ForeColor = Color.OrangeRed
        Else
            lblLeterHint.ForeColor = Color.Ivory
        End If
    End Sub

    Private Sub lblCloseAbout_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblCloseAbout.MouseDown
        lblCloseAbout.ForeColor = Color.Lime
    End Sub

    Private Sub lblCloseAbout_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCloseAbout.MouseEnter
        lblCloseAbout.ForeColor = Color.Cyan
    End Sub

    Private Sub lblCloseAbout_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCloseAbout.MouseLeave
        lblCloseAbout.ForeColor = Color.Ivory
    End Sub

    ''' <summary>
    ''' The colour is reset on any release, and the panel hides only for a release inside the label;
    ''' the close-about handlers ignore RhymeIsOn and TimerIsOn.
    ''' </summary>
    Private Sub lblCloseAbout_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblCloseAbout.MouseUp
        lblCloseAbout.ForeColor = Color.Ivory
        If e.X > 0 And e.Y > 0 And e.X < lblCloseAbout.Width And e.Y < lblCloseAbout.Height Then
            pnlAbout.Hide()
        End If
    End Sub

    Private Sub txtDefinition_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDefinition.MouseEnter
    End Sub

    Private Sub lblFirstLetter_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblFirstLetter.MouseDown
        If TimerIsOn = False Then lblFirstLetter.ForeColor = Color.Lime
    End Sub

    Private Sub lblFirstLetter_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblFirstLetter.MouseEnter
        If TimerIsOn = False Then lblFirstLetter.ForeColor = Color.Cyan
    End Sub

    ''' <summary>
    ''' Follows the same colour rule as the letter-hint label, but only while TimerIsOn is clear.
    ''' </summary>
    Private Sub lblFirstLetter_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblFirstLetter.MouseLeave
        If TimerIsOn = False Then
            If FirstLetterHint = True Then
                lblFirstLetter.ForeColor = Color.OrangeRed
            Else
                lblFirstLetter.ForeColor = Color.Ivory
            End If
        End If
    End Sub

End Class
