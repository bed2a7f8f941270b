''' <summary>
''' Starts the program once as a player does, through WWDevCOM_h.main on a thread of its own, and
''' acts on its windows on that thread.
''' </summary>
Module Player

    Private started As Boolean

    Sub Start()
        If started Then Return
        started = True
        Dim program As New Thread(AddressOf main) With {.IsBackground = True}
        program.SetApartmentState(ApartmentState.STA)
        program.Start()
        Do Until MainFrm.IsHandleCreated AndAlso OnUi(Function() MainFrm.Visible)
            Thread.Sleep(50)
        Loop
    End Sub

    Function OnUi(Of T)(ByVal f As Func(Of T)) As T
        Return CType(MainFrm.Invoke(f), T)
    End Function

    Sub OnUi(ByVal a As Action)
        MainFrm.Invoke(a)
    End Sub

    ''' <summary>
    ''' Raises a control's event through its own On method, as Windows Forms does for input.
    ''' </summary>
    Sub Raise(ByVal control As Control, ByVal name As String, ByVal args As EventArgs)
        OnUi(Sub() GetType(Control).GetMethod("On" & name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, New Object() {args}))
    End Sub

    ''' <summary>
    ''' A press and a release inside the control.
    ''' </summary>
    Sub Click(ByVal control As Control)
        Raise(control, "MouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Raise(control, "MouseUp", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
    End Sub

    ''' <summary>
    ''' Waits while Timer1 plays out a result.
    ''' </summary>
    Sub WaitForTimer()
        Do While TimerIsOn
            Thread.Sleep(20)
        Loop
    End Sub

End Module
