Public Class StartTests

    <Fact>
    Sub MainShowsTheDemoFormAndTheMainWindowWithItsImages()
        Start()
        Assert.True(OnUi(Function() DemoFrm.Visible))
        ' A 22 by 28 thumb image shows the images were loaded.
        Assert.Equal(New Size(22, 28), OnUi(Function() MainFrm.lblThumb.Image.Size))
    End Sub

End Class
