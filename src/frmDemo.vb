Option Strict Off
Option Explicit On

''' <summary>
''' The evaluation notice that main shows before the trial check.
''' </summary>
Public Class frmDemo
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblEvaluation As System.Windows.Forms.Label
    Friend WithEvents lblClose As System.Windows.Forms.Label

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblEvaluation = New System.Windows.Forms.Label()
        Me.lblClose = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Arial Rounded MT Bold", 20.25!, System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.Ivory
        Me.lblTitle.Location = New System.Drawing.Point(20, 20)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(300, 40)
        Me.lblTitle.Text = "WordsWorth Trial"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEvaluation
        '
        Me.lblEvaluation.BackColor = System.Drawing.Color.Transparent
        Me.lblEvaluation.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEvaluation.ForeColor = System.Drawing.Color.Ivory
        Me.lblEvaluation.Location = New System.Drawing.Point(20, 70)
        Me.lblEvaluation.Name = "lblEvaluation"
        Me.lblEvaluation.Size = New System.Drawing.Size(300, 26)
        Me.lblEvaluation.Text = "30 Day Evaluation"
        Me.lblEvaluation.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblClose
        '
        Me.lblClose.BackColor = System.Drawing.Color.Transparent
        Me.lblClose.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblClose.ForeColor = System.Drawing.Color.Ivory
        Me.lblClose.Location = New System.Drawing.Point(120, 110)
        Me.lblClose.Name = "lblClose"
        Me.lblClose.Size = New System.Drawing.Size(100, 36)
        Me.lblClose.Text = "Close"
        Me.lblClose.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmDemo
        '
        Me.BackColor = System.Drawing.Color.DarkBlue
        Me.ClientSize = New System.Drawing.Size(340, 160)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblEvaluation)
        Me.Controls.Add(Me.lblClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmDemo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "WordsWorth Trial"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

    ''' <summary>
    ''' Pressed is lime, hover is cyan and idle is ivory. This label is the form's only button,
    ''' since the form has no border or control box.
    ''' </summary>
    Private Sub lblClose_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblClose.MouseDown
        lblClose.ForeColor = Color.Lime
    End Sub

    Private Sub lblClose_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblClose.MouseEnter
        lblClose.ForeColor = Color.Cyan
    End Sub

    Private Sub lblClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblClose.MouseLeave
        lblClose.ForeColor = Color.Ivory
    End Sub

    Private Sub lblClose_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblClose.MouseUp
        ' A release counts as a click only strictly inside the label, with edge pixel 0 excluded,
        ' so a press dragged off and released outside is cancelled.
        If e.X > 0 And e.Y > 0 And e.X < lblClose.Width And e.Y < lblClose.Height Then
            lblClose.ForeColor = Color.Cyan
            ' The notice is hidden rather than closed or disposed.
            Me.Hide()
            ' Once the trial is over the main window is never shown, and main's Application.Run
            ' has no form to end with.
            If Not MainFrm.Visible Then Application.Exit()
        Else
            ' A cancelled press goes back to the idle colour, not the hover colour.
            lblClose.ForeColor = Color.Ivory
        End If
    End Sub

End Class
