''' <summary>
''' Starts the program once as a player does, through WWDevCOM_h.main on a thread of its own, and
''' acts on its windows on that thread.
''' </summary>
Module Player

    Private started As Boolean

    Sub Start()
        If started Then Return
        started = True
        Dim running As New ManualResetEvent(False)
        ' The module, and with it the forms, is first touched on the program's own thread, in main.
        ' The program runs once its message loop waits for input.
        Dim program As New Thread(Sub()
                                      AddHandler Application.Idle, Sub() running.Set()
                                      main()
                                  End Sub) With {.IsBackground = True}
        program.SetApartmentState(ApartmentState.STA)
        program.Start()
        running.WaitOne()
    End Sub

    ''' <summary>
    ''' A test's own run of the program, in an application domain of its own, that it may end.
    ''' </summary>
    Function OwnRun(Of T As MarshalByRefObject)() As T
        Dim domain = AppDomain.CreateDomain(GetType(T).Name, Nothing, AppDomain.CurrentDomain.SetupInformation)
        Return CType(domain.CreateInstanceAndUnwrap(GetType(T).Assembly.FullName, GetType(T).FullName), T)
    End Function

    Function OnUi(Of T)(ByVal f As Func(Of T)) As T
        Return CType(MainFrm.Invoke(f), T)
    End Function

    Sub OnUi(ByVal a As Action)
        MainFrm.Invoke(a)
    End Sub

    ''' <summary>
    ''' A mouse event at a point inside a label.
    ''' </summary>
    Public ReadOnly Inside As New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)

    ''' <summary>
    ''' Raises a control's event through its own On method, as Windows Forms does for input. Call it
    ''' on the program's thread.
    ''' </summary>
    Sub Fire(ByVal control As Control, ByVal name As String, ByVal args As EventArgs)
        GetType(Control).GetMethod("On" & name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, New Object() {args})
    End Sub

    Sub Raise(ByVal control As Control, ByVal name As String, ByVal args As EventArgs)
        OnUi(Sub() Fire(control, name, args))
    End Sub

    ''' <summary>
    ''' A press and a release inside the control.
    ''' </summary>
    Sub Click(ByVal control As Control)
        Raise(control, "MouseDown", Inside)
        Raise(control, "MouseUp", Inside)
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
