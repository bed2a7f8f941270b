''' <summary>
''' Checks the player's aids, each driven by clicking its label: stepping through masked
''' definitions, the letter-count and first-letter hints, Show Me and the help text.
''' </summary>
Public Class HintTests

    <Fact>
    Sub HintShowsTheNextMaskedDefinitionAndWraps()
        Start()
        ' Nouns are drawn until a word has more than one definition, so the next hint differs from
        ' the first.
        Do
            Click(MainFrm.lblNouns)
        Loop Until TotalDefs > 1
        Dim first = CurrentDef
        Click(MainFrm.lblHint)
        ' With 3 definitions and first at 2, the next is (2 + 1) Mod 3 = 0, the first again.
        Assert.Equal((first + 1) Mod TotalDefs, CurrentDef)
        Assert.Equal(EditDefs(CurrentDef), OnUi(Function() MainFrm.lblDefinition.Text))
        Assert.Equal("Hint " & CurrentDef + 1 & " of " & TotalDefs, OnUi(Function() MainFrm.lblHint.Text))
    End Sub

    <Fact>
    Sub LetterHintsShowTheLengthAndTheFirstLetterUntilClickedAgain()
        Start()
        Click(MainFrm.lblPlaces)
        Click(MainFrm.lblLeterHint)
        Click(MainFrm.lblFirstLetter)
        Assert.Equal("# of Letters: " & WordToMatch.Length, OnUi(Function() MainFrm.lblDisplayNumOfLetters.Text))
        Assert.Equal("First Letter: " & UCase(WordToMatch(0)), OnUi(Function() MainFrm.lblDisplayFirstLetter.Text))
        Assert.True(OnUi(Function() MainFrm.lblDisplayNumOfLetters.Visible And MainFrm.lblDisplayFirstLetter.Visible))
        ' Clicking each hint label again hides its label and clears its flag.
        Click(MainFrm.lblLeterHint)
        Click(MainFrm.lblFirstLetter)
        Assert.False(OnUi(Function() MainFrm.lblDisplayNumOfLetters.Visible Or MainFrm.lblDisplayFirstLetter.Visible))
        Assert.False(LetterHint Or FirstLetterHint)
    End Sub

    <Fact>
    Sub ShowMeGivesTheWordCapitalisedAndItsEntry()
        Start()
        Click(MainFrm.lblVerbs)
        Dim word = WordToMatch
        Click(MainFrm.lblShowMe)
        ' For try the box reads Try: only the first letter is raised.
        Assert.Equal(UCase(word(0)) & word.Substring(1), OnUi(Function() MainFrm.txtUserWord.Text))
        Assert.Contains("Verb: " & word & vbCrLf, OnUi(Function() MainFrm.txtDefinition.Text))
    End Sub

    <Fact>
    Sub HelpShowsTheHelpTextAndASecondClickClearsIt()
        Start()
        Click(MainFrm.lblHelp)
        Assert.StartsWith("How to play WordsWorth", OnUi(Function() MainFrm.txtDefinition.Text))
        ' Help toggles, so the second click empties the box.
        Click(MainFrm.lblHelp)
        Assert.Equal("", OnUi(Function() MainFrm.txtDefinition.Text))
    End Sub

End Class
