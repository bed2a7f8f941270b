Public Class RhymeTests

    Private Function Rhyme() As String
        Click(MainFrm.lblRhyme)
        Dim shown = OnUi(Function() MainFrm.lblUserResult.Text)
        WaitForTimer()
        Return shown
    End Function

    <Fact>
    Sub RhymeShowsAnotherRhymingWordOnEachClick()
        Start()
        Click(MainFrm.lblAnimal)
        WordToMatch = "cat"
        Dim first = Rhyme(), second = Rhyme()
        Assert.NotEqual(first, second)
        For Each word In {first, second}
            Assert.Contains(IO.File.ReadLines(IO.Path.Combine(myPath, "W", "CMU")), _
                            Function(line) line.StartsWith(UCase(word) & "  ") And line.EndsWith(" AE1 T"))
        Next
    End Sub

    <Fact>
    Sub AWordWithoutRhymesSaysSo()
        Start()
        Click(MainFrm.lblAnimal)
        WordToMatch = "orange"
        Assert.Equal("No Rhymes", Rhyme())
    End Sub

End Class
