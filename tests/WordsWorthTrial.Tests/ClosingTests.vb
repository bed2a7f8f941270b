''' <summary>
''' Each test ends a run of its own: Application.Exit closes and disposes every form.
''' </summary>
Public Class ClosingTests
    Inherits MarshalByRefObject

    <Fact>
    Sub CloseEndsTheProgram()
        Assert.True(OwnRun(Of ClosingTests)().ClosingEnds())
    End Sub

    <Fact>
    Sub TheDemoFormsCloseHidesItAndEndsTheProgramOnlyWithoutTheMainWindow()
        Assert.True(OwnRun(Of ClosingTests)().DemoClosingEndsOnlyWithoutTheMainWindow())
    End Sub

    Function ClosingEnds() As Boolean
        Start()
        Return ClickEnds(MainFrm.lblClose)
    End Function

    Function DemoClosingEndsOnlyWithoutTheMainWindow() As Boolean
        Start()
        Click(DemoFrm.lblClose)
        If OnUi(Function() DemoFrm.Visible Or Not MainFrm.Visible) Then Return False
        ' As when the trial is over and main never shows the main window.
        OnUi(Sub()
                 MainFrm.Hide()
                 DemoFrm.Show()
             End Sub)
        Return ClickEnds(DemoFrm.lblClose)
    End Function

    ''' <summary>
    ''' Clicks the control without waiting on the release, whose handler ends the program, and
    ''' tells whether every form is then closed.
    ''' </summary>
    Private Function ClickEnds(ByVal control As Control) As Boolean
        Raise(control, "MouseDown", Inside)
        MainFrm.BeginInvoke(Sub() Fire(control, "MouseUp", Inside))
        For i = 1 To 100
            If Application.OpenForms.Count = 0 Then Return True
            Thread.Sleep(50)
        Next
        Return False
    End Function

End Class
