Public Class AboutTests

    <Fact>
    Sub AboutShowsThePanelWithTheDesignersTextAndCloseHidesIt()
        Start()
        Click(MainFrm.lblAbout)
        Assert.True(OnUi(Function() MainFrm.pnlAbout.Visible))
        Assert.Equal(132, OnUi(Function() MainFrm.pnlAbout.Top))
        ' No registration is in the registry, so the labels keep what the designer gave them.
        Assert.Equal("30 Day Evaluation", OnUi(Function() MainFrm.lblProductId.Text))
        Assert.Equal("", OnUi(Function() MainFrm.lblOwner.Text))
        Click(MainFrm.lblCloseAbout)
        Assert.False(OnUi(Function() MainFrm.pnlAbout.Visible))
    End Sub

End Class
