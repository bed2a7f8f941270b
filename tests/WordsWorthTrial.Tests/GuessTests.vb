''' <summary>
''' Checks guessing: a right guess sent by the search label or by Enter reads Correct! and is hidden
''' after the timer, and a wrong guess that relates to the word names the relation.
''' </summary>
Public Class GuessTests

    <Fact>
    Sub ARightGuessByTryWordShowsTheEntryWithTheClueColoured()
        Start()
        Click(MainFrm.lblFood)
        OnUi(Sub() MainFrm.txtUserWord.Text = WordToMatch)
        Click(MainFrm.lblSearch)
        Assert.Equal("Correct!", OnUi(Function() MainFrm.lblUserResult.Text))
        ' The clue's first and last characters: under Mono a selection across a wrapped line reads
        ' as no colour.
        Dim clue = OnUi(Function() MainFrm.txtDefinition.Text.LastIndexOf(AllDefs(CurrentDef), StringComparison.OrdinalIgnoreCase))
        ' With the clue at 10 and 4 characters long, positions 10 and 13 are read.
        For Each at In {clue, clue + Len(AllDefs(CurrentDef)) - 1}
            Assert.Equal(Color.Blue, OnUi(Function()
                                              MainFrm.txtDefinition.Select(at, 1)
                                              Return MainFrm.txtDefinition.SelectionColor
                                          End Function))
        Next
        ' The result label is hidden once the timer has run.
        WaitForTimer()
        Assert.False(OnUi(Function() MainFrm.lblUserResult.Visible))
    End Sub

    <Fact>
    Sub ARightGuessByEnterIsCorrectWhateverItsCase()
        Start()
        Click(MainFrm.lblMusic)
        ' Typing in upper case still counts as right, so the check ignores case.
        OnUi(Sub() MainFrm.txtUserWord.Text = UCase(WordToMatch))
        Raise(MainFrm.txtUserWord, "KeyUp", New KeyEventArgs(Keys.Return))
        Assert.Equal("Correct!", OnUi(Function() MainFrm.lblUserResult.Text))
        WaitForTimer()
    End Sub

    <Fact>
    Sub AWrongGuessThatIsASynonymNamesTheRelationWhileTIsHeld()
        Start()
        Click(MainFrm.lblAnimal)
        ' The drawn word is replaced by a fixed one so the guess has a known relation to it.
        WordToMatch = "cat"
        OnUi(Sub() MainFrm.txtUserWord.Text = "true cat")
        Click(MainFrm.lblSearch)
        Assert.Equal("Try Again", OnUi(Function() MainFrm.lblUserResult.Text))
        Assert.Equal("Synonym", OnUi(Function() MainFrm.lblRelation.Text))
        Assert.NotNull(OnUi(Function() MainFrm.lblThesaurus.Image))
        WaitForTimer()

        ' The relation label shows while the mouse is down on lblThesaurus and hides on release.
        Raise(MainFrm.lblThesaurus, "MouseDown", Inside)
        Assert.True(OnUi(Function() MainFrm.lblRelation.Visible))
        Raise(MainFrm.lblThesaurus, "MouseUp", Inside)
        Assert.False(OnUi(Function() MainFrm.lblRelation.Visible))
    End Sub

End Class
