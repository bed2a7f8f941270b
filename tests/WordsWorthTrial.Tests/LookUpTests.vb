''' <summary>
''' Checks the Lookup label: the word typed in the box is looked up, and its entry or a not-found
''' message fills the definition box.
''' </summary>
Public Class LookUpTests

    Private Function LookUp(ByVal word As String) As String
        Start()
        OnUi(Sub() MainFrm.txtUserWord.Text = word)
        Click(MainFrm.lblLookup)
        Return OnUi(Function() MainFrm.txtDefinition.Text)
    End Function

    <Fact>
    Sub AWordTheDictionaryHoldsShowsItsEntry()
        Dim entry = LookUp("cat")
        Assert.StartsWith("Noun: cat" & vbCrLf & "    1. Feline mammal usually having thick soft fur and no ability to roar: domestic cats; wildcats.", entry)
        Assert.Contains("        Type of: feline, felid.", entry)
        Assert.Contains("Verb: cat", entry)
    End Sub

    <Fact>
    Sub AnInflectedWordShowsItsBaseWord()
        ' Under WWDev's suffix rules, hotter loses er to give hott and the doubled t is undone to
        ' hot, while happier finds happy only at the ier rule, after er, est and er to e have
        ' failed.
        Assert.StartsWith("Noun: box" & vbCrLf, LookUp("boxes"))
        Assert.StartsWith("Verb: try" & vbCrLf, LookUp("tried"))
        Assert.StartsWith("Adjective: hot" & vbCrLf, LookUp("hotter"))
        Assert.StartsWith("Adjective: happy" & vbCrLf, LookUp("happier"))
    End Sub

    <Fact>
    Sub AWordTheDictionaryLacksIsNotFound()
        Assert.Equal("Not found in Dictionary", LookUp("qwzxv"))
        Assert.Equal("", OnUi(Function() MainFrm.txtUserWord.Text))
    End Sub

End Class
