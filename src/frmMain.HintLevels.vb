' Drives the clickable labels and the guess box on the main form. Releasing the mouse inside
' lblMisc sets WhichList to Misc and calls RandomWord, but only while both RhymeIsOn and TimerIsOn
' are False. The four labels lblNumDef1, 2, 3 and 5 work as one exclusive toggle group: the shared
' DefHint field holds the selected number, or 0 for none. Their colours run Cyan on hover, Lime
' while pressed and OrangeRed when selected, and MouseLeave and MouseUp restore them from DefHint.
' Clicking txtUserWord clears its placeholder text.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Misc is the value lblMisc_MouseUp writes into the shared WhichList field. Nothing else in
    ''' this file reads it.
    ''' </summary>
    Private Const Misc As Integer = 19
#Region " From lblMisc "
    ''' <summary>
    ''' A release counts as a click only if the pointer is still inside the label. The handler does
    ''' nothing at all while RhymeIsOn or TimerIsOn is True.
    ''' </summary>
    Private Sub lblMisc_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMisc.MouseUp
        If RhymeIsOn = False AndAlso TimerIsOn = False Then
            ' The bounds test is strict on every side. For a label 80 pixels wide, a release at X
            ' = 0 or X = 80 is outside, and only X from 1 to 79 is inside.
            If e.X > 0 And e.Y > 0 And e.X < lblMisc.Width And e.Y < lblMisc.Height Then
                lblMisc.ForeColor = Color.Cyan
                ' WhichList is assigned first, so the shared field already holds Misc when
                ' RandomWord runs.
                WhichList = Misc
                RandomWord()
            Else
                ' On a release outside the label the colour goes back to Ivory. The label
                ' therefore stays Cyan only after a completed click.
                lblMisc.ForeColor = Color.Ivory
            End If
        End If
    End Sub

#End Region
#Region " From lblNumDefX "
    ''' <summary>
    ''' Lime is the pressed colour. MouseUp then replaces it with OrangeRed or Ivory, so Lime lasts
    ''' only while the button is held down.
    ''' </summary>
    Private Sub lblNumDef1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblNumDef1.MouseDown
        If TimerIsOn = False Then
            lblNumDef1.ForeColor = Color.Lime
        End If
    End Sub
    Private Sub lblNumDef1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblNumDef1.MouseEnter
        If TimerIsOn = False Then
            lblNumDef1.ForeColor = Color.Cyan
        End If
    End Sub
    ''' <summary>
    ''' Unlike the other handlers, MouseLeave is not gated by TimerIsOn. The label always leaves
    ''' showing its selection state from DefHint, even when the timer blocked the hover colour.
    ''' </summary>
    Private Sub lblNumDef1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblNumDef1.MouseLeave
        If DefHint = 1 Then
            lblNumDef1.ForeColor = Color.OrangeRed
        Else
            lblNumDef1.ForeColor = Color.Ivory
        End If
    End Sub
    ''' <summary>
    ''' This is a toggle with exclusive selection. For example, with DefHint = 2, clicking label 1
    ''' sets labels 5, 2 and 3 to Ivory, sets label 1 to OrangeRed and sets DefHint to 1. Clicking
    ''' label 1 again turns it Ivory and sets DefHint to 0, so no hint is selected.
    ''' </summary>
    Private Sub lblNumDef1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblNumDef1.MouseUp
        If TimerIsOn = False Then
            If e.X > 0 And e.Y > 0 And e.X < lblNumDef1.Width And e.Y < lblNumDef1.Height Then
                If DefHint = 1 Then
                    lblNumDef1.ForeColor = Color.Ivory
                    DefHint = 0
                Else
                    lblNumDef5.ForeColor = Color.Ivory
                    lblNumDef2.ForeColor = Color.Ivory
                    lblNumDef3.ForeColor = Color.Ivory
                    lblNumDef1.ForeColor = Color.OrangeRed
                    DefHint = 1
                End If
            Else
                ' A release outside the label does not change DefHint. If this label is the
                ' selected one, it turns OrangeRed again instead of staying Lime, and the others
                ' are forced to Ivory. Otherwise only this label goes back to Ivory.
                If DefHint = 1 Then
                    lblNumDef5.ForeColor = Color.Ivory
                    lblNumDef2.ForeColor = Color.Ivory
                    lblNumDef3.ForeColor = Color.Ivory
                    lblNumDef1.ForeColor = Color.OrangeRed
                Else
                    lblNumDef1.ForeColor = Color.Ivory
                End If
            End If
        End If
    End Sub
    Private Sub lblNumDef2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblNumDef2.MouseDown
        If TimerIsOn = False Then
            lblNumDef2.ForeColor = Color.Lime
        End If
    End Sub
    Private Sub lblNumDef2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblNumDef2.MouseEnter
        If TimerIsOn = False Then
            lblNumDef2.ForeColor = Color.Cyan
        End If
    End Sub
    Private Sub lblNumDef2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblNumDef2.MouseLeave
        If DefHint = 2 Then
            lblNumDef2.ForeColor = Color.OrangeRed
        Else
            lblNumDef2.ForeColor = Color.Ivory
        End If
    End Sub
    ''' <summary>
    ''' This mirrors lblNumDef1_MouseUp for value 2. A click on an unselected label clears labels 1,
    ''' 3 and 5 and claims DefHint. A click on the selected one resets DefHint to 0.
    ''' </summary>
    Private Sub lblNumDef2_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblNumDef2.MouseUp
        If TimerIsOn = False Then
            If e.X > 0 And e.Y > 0 And e.X < lblNumDef2.Width And e.Y < lblNumDef2.Height Then
                If DefHint = 2 Then
                    lblNumDef2.ForeColor = Color.Ivory
                    DefHint = 0
                Else
                    lblNumDef5.ForeColor = Color.Ivory
                    lblNumDef1.ForeColor = Color.Ivory
                    lblNumDef3.ForeColor = Color.Ivory
                    lblNumDef2.ForeColor = Color.OrangeRed
                    DefHint = 2
                End If
            Else
                ' After a drag off the label while it holds DefHint 2, its OrangeRed is restored
                ' over the Lime set by MouseDown.
                If DefHint = 2 Then
                    lblNumDef1.ForeColor = Color.Ivory
                    lblNumDef5.ForeColor = Color.Ivory
                    lblNumDef3.ForeColor = Color.Ivory
                    lblNumDef2.ForeColor = Color.OrangeRed
                Else
                    lblNumDef2.ForeColor = Color.Ivory
                End If
            End If
        End If
    End Sub
    Private Sub lblNumDef3_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblNumDef3.MouseDown
        If TimerIsOn = False Then
            lblNumDef3.ForeColor = Color.Lime
        End If
    End Sub
    Private Sub lblNumDef3_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblNumDef3.MouseEnter
        If TimerIsOn = False Then
            lblNumDef3.ForeColor = Color.Cyan
        End If
    End Sub
    Private Sub lblNumDef3_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblNumDef3.MouseLeave
        If DefHint = 3 Then
            lblNumDef3.ForeColor = Color.OrangeRed
        Else
            lblNumDef3.ForeColor = Color.Ivory
        End If
    End Sub
    ''' <summary>
    ''' Same toggle for value 3. Selecting it clears labels 1, 2 and 5 so that at most one label is
    ''' OrangeRed.
    ''' </summary>
    Private Sub lblNumDef3_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblNumDef3.MouseUp
        If TimerIsOn = False Then
            If e.X > 0 And e.Y > 0 And e.X < lblNumDef3.Width And e.Y < lblNumDef3.Height Then
                If DefHint = 3 Then
                    lblNumDef3.ForeColor = Color.Ivory
                    DefHint = 0
                Else
                    lblNumDef5.ForeColor = Color.Ivory
                    lblNumDef2.ForeColor = Color.Ivory
                    lblNumDef1.ForeColor = Color.Ivory
                    lblNumDef3.ForeColor = Color.OrangeRed
                    DefHint = 3
                End If
            Else
                If DefHint = 3 Then
                    lblNumDef1.ForeColor = Color.Ivory
                    lblNumDef2.ForeColor = Color.Ivory
                    lblNumDef5.ForeColor = Color.Ivory
                    lblNumDef3.ForeColor = Color.OrangeRed
                Else
                    lblNumDef3.ForeColor = Color.Ivory
                End If
            End If
        End If
    End Sub
    Private Sub lblNumDef5_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblNumDef5.MouseDown
        If TimerIsOn = False Then
            lblNumDef5.ForeColor = Color.Lime
        End If
    End Sub
    Private Sub lblNumDef5_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblNumDef5.MouseEnter
        If TimerIsOn = False Then
            lblNumDef5.ForeColor = Color.Cyan
        End If
    End Sub
    Private Sub lblNumDef5_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblNumDef5.MouseLeave
        If DefHint = 5 Then
            lblNumDef5.ForeColor = Color.OrangeRed
        Else
            lblNumDef5.ForeColor = Color.Ivory
        End If
    End Sub
    ''' <summary>
    ''' Same toggle for value 5. The group's numbers are 1, 2, 3 and 5, so DefHint never takes any
    ''' other non-zero value from these handlers.
    ''' </summary>
    Private Sub lblNumDef5_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblNumDef5.MouseUp
        If TimerIsOn = False Then
            If e.X > 0 And e.Y > 0 And e.X < lblNumDef5.Width And e.Y < lblNumDef5.Height Then
                If DefHint = 5 Then
                    lblNumDef5.ForeColor = Color.Ivory
                    DefHint = 0
                Else
                    lblNumDef1.ForeColor = Color.Ivory
                    lblNumDef2.ForeColor = Color.Ivory
                    lblNumDef3.ForeColor = Color.Ivory
                    lblNumDef5.ForeColor = Color.OrangeRed
                    DefHint = 5
                End If
            Else
                ' If DefHint is 5 when the release lands outside, the other three labels are reset
                ' and label 5 is coloured OrangeRed again.
                If DefHint = 5 Then
                    lblNumDef1.ForeColor = Color.Ivory
                    lblNumDef2.ForeColor = Color.Ivory
                    lblNumDef3.ForeColor = Color.Ivory
                    lblNumDef5.ForeColor = Color.OrangeRed
                Else
                    lblNumDef5.ForeColor = Color.Ivory
                End If
            End If
        End If
    End Sub
#End Region
#Region " From txtUserWord "
    ''' <summary>
    ''' The box is cleared only when its text exactly equals the placeholder. Any text the user has
    ''' typed, or an edited placeholder, is left as it is.
    ''' </summary>
    Private Sub txtUserWord_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserWord.Click
        If txtUserWord.Text = "Type your try word here." Then
            txtUserWord.Text = ""
        End If
    End Sub

#End Region

    ''' <summary>
    ''' The fields follow the order and names of the Win32 SCROLLINFO structure. All seven are
    ''' Integer, and cbSize conventionally holds the structure's size in bytes.
    ''' </summary>
    Structure ScrollInfo
        Dim cbSize As Integer
        Dim fMask As Integer
        Dim nMin As Integer
        Dim nMax As Integer
        Dim nPage As Integer
        Dim nPos As Integer
        Dim nTrackPos As Integer
    End Structure

End Class
