''' <summary>
''' Checks the count hint: clicking a count label picks it and colours it OrangeRed, hovering a word
''' list then shows that list's count for the pick, and leaving clears it.
''' </summary>
Public Class CountHintTests

    <Fact>
    Sub ASelectedCountShowsOnHoverAndASecondClickClearsIt()
        Start()
        Click(MainFrm.lblNumDef2)
        Assert.Equal(Color.OrangeRed, OnUi(Function() MainFrm.lblNumDef2.ForeColor))
        Raise(MainFrm.lblNouns, "MouseEnter", EventArgs.Empty)
        Assert.Equal("21292", OnUi(Function() MainFrm.lblWordCount.Text))
        Raise(MainFrm.lblNouns, "MouseLeave", EventArgs.Empty)
        Assert.Equal("", OnUi(Function() MainFrm.lblWordCount.Text))

        Click(MainFrm.lblNumDef5)
        ' Only one pick holds, so picking another count returns the first to Ivory.
        Assert.Equal(Color.Ivory, OnUi(Function() MainFrm.lblNumDef2.ForeColor))
        Raise(MainFrm.lblMisc, "MouseEnter", EventArgs.Empty)
        Assert.Equal("80", OnUi(Function() MainFrm.lblWordCount.Text))
        Raise(MainFrm.lblMisc, "MouseLeave", EventArgs.Empty)

        ' A second click on the picked label drops the pick, so DefHint is 0 and hovering shows
        ' nothing.
        Click(MainFrm.lblNumDef5)
        Assert.Equal(0, DefHint)
        Raise(MainFrm.lblNouns, "MouseEnter", EventArgs.Empty)
        Assert.Equal("", OnUi(Function() MainFrm.lblWordCount.Text))
        Raise(MainFrm.lblNouns, "MouseLeave", EventArgs.Empty)
    End Sub

End Class
