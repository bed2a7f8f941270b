''' <summary>
''' Drives the main window's mouse and click handlers through the Player helpers on the program's
''' thread, and checks the window's position, its state and the word box. Since every test shares
''' the one running program, the tests that move or minimize the window put it back afterwards.
''' </summary>
Public Class WindowTests

    <Fact>
    Sub DraggingTheWindowMovesItByThePointersTravel()
        Start()
        Dim before = OnUi(Function() MainFrm.Location)
        Raise(MainFrm, "MouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
        ' The pointer travels from (10, 10) to (14, 15), so the window should move by (4, 5).
        Raise(MainFrm, "MouseMove", New MouseEventArgs(MouseButtons.Left, 0, 14, 15, 0))
        Assert.Equal(New Point(before.X + 4, before.Y + 5), OnUi(Function() MainFrm.Location))
        OnUi(Sub() MainFrm.Location = before)
    End Sub

    <Fact>
    Sub TheMinimizeImageMinimizesOnlyOnAReleaseInsideIt()
        Start()
        Raise(MainFrm.lblMinimize, "MouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 5, 0))
        Assert.Equal(FormWindowState.Normal, OnUi(Function() MainFrm.WindowState))
        Click(MainFrm.lblMinimize)
        ' The minimize may take effect after the handler returns, so this polls up to 40 times at
        ' 50 ms, about two seconds.
        For i = 1 To 40
            If OnUi(Function() MainFrm.WindowState) = FormWindowState.Minimized Then Exit For
            Thread.Sleep(50)
        Next
        Assert.Equal(FormWindowState.Minimized, OnUi(Function() MainFrm.WindowState))
        OnUi(Sub() MainFrm.WindowState = FormWindowState.Normal)
    End Sub

    <Fact>
    Sub ClickingTheWordBoxClearsOnlyThePlaceholder()
        Start()
        OnUi(Sub() MainFrm.txtUserWord.Text = "Type your try word here.")
        Raise(MainFrm.txtUserWord, "Click", EventArgs.Empty)
        Assert.Equal("", OnUi(Function() MainFrm.txtUserWord.Text))
        OnUi(Sub() MainFrm.txtUserWord.Text = "cat")
        Raise(MainFrm.txtUserWord, "Click", EventArgs.Empty)
        Assert.Equal("cat", OnUi(Function() MainFrm.txtUserWord.Text))
    End Sub

End Class
