Public Class RhymeTests

    Private Function Rhyme() As String
        Click(MainFrm.lblRhyme)
        Dim shown = OnUi(Function() MainFrm.lblUserResult.Text)
        WaitForTimer()
        Return shown
    End Function

    ''' <summary>
    ''' The first rhyme shown for a word, after a new word has cleared the last search.
    ''' </summary>
    Private Function RhymeOf(ByVal word As String) As String
        Click(MainFrm.lblAnimal)
        WordToMatch = word
        Return Rhyme()
    End Function

    ''' <summary>
    ''' Whether one of the word's pronunciations, its own or a numbered one, ends with ending.
    ''' </summary>
    Private Function Rhymes(ByVal word As String, ByVal ending As String) As Boolean
        Return IO.File.ReadLines(IO.Path.Combine(myPath, "W", "CMU")).Any(Function(line) (line.StartsWith(UCase(word) & "  ") Or line.StartsWith(UCase(word) & "(")) And line.EndsWith(ending))
    End Function

    <Fact>
    Sub RhymeShowsAnotherRhymingWordOnEachClick()
        Start()
        Dim first = RhymeOf("cat"), second = Rhyme()
        Assert.NotEqual(first, second)
        Assert.True(Rhymes(first, " AE1 T") And Rhymes(second, " AE1 T"))
    End Sub

    <Fact>
    Sub AWordWithoutRhymesSaysSoAndOneWithASingleRhymeShowsIt()
        Start()
        Assert.Equal("No Rhymes", RhymeOf("alphabet"))
        Assert.Equal("Callander", RhymeOf("calendar"))
    End Sub

    ''' <summary>
    ''' "TREE  T R IY1" ends on its stressed vowel, and "THE  DH AH0" carries no primary stress.
    ''' </summary>
    <Fact>
    Sub AWordEndingOnItsStressOrWithAnUnstressedLineStillRhymes()
        Start()
        Assert.True(Rhymes(RhymeOf("tree"), " IY1"))
        Assert.True(Rhymes(RhymeOf("the"), " AH1"))
    End Sub

End Class
