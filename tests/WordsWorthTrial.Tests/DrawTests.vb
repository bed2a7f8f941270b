''' <summary>
''' Checks drawing from a category: the drawn word must come from that category's list and show
''' masked, and every list word must have definitions.
''' </summary>
Public Class DrawTests

    ''' <summary>
    ''' Only the first 50 lines of a list count as its words.
    ''' </summary>
    Private Shared Function ListWords(ByVal list As String) As String()
        Return IO.File.ReadAllLines(IO.Path.Combine(myPath, "W", list)).Take(50).ToArray()
    End Function

    <Fact>
    Sub ACategoryDrawsOneOfItsWordsAndShowsAMaskedDefinition()
        Start()
        Click(MainFrm.lblAnimal)
        Assert.Contains(WordToMatch, ListWords("Animal"))
        Assert.Equal(EditDefs(CurrentDef), OnUi(Function() MainFrm.lblDefinition.Text))
        ' The hint label counts from 1 while CurrentDef counts from 0.
        Assert.Equal("Hint " & CurrentDef + 1 & " of " & TotalDefs, OnUi(Function() MainFrm.lblHint.Text))
        Assert.DoesNotContain(WordToMatch, EditDefs(CurrentDef))
    End Sub

    <Fact>
    Sub EveryWordThatCanBeDrawnHasADefinition()
        Start()
        For Each list In {"Adverbs", "Verbs", "Adjectives", "Nouns", "People", "Names", "Places", "Things", "Hardware", "Medical", _
                          "Religion", "Military", "Emotion", "Animal", "Nature", "Legal", "Science", "Food", "Music", "Misc"}
            Assert.Equal(50, ListWords(list).Length)
            For Each word In ListWords(list)
                ' Reset before each word, so a count left by the previous word cannot pass this
                ' one.
                numDefs = 0
                DefCount(word)
                Assert.True(numDefs > 0, list & ": " & word)
            Next
        Next
    End Sub

End Class
