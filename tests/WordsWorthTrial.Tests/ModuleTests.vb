''' <summary>
''' Tests module-level helpers called without qualification: a string cipher's round trip with right
''' and wrong keys, null trimming, registry reads against a key that does not exist, and
''' AutoSizeControl's widening. The last test starts the shared program through Start and does all
''' form work on its thread through OnUi.
''' </summary>
Public Class ModuleTests

    <Fact>
    Sub EncryptedTextDecryptsWithTheSameKeyOnly()
        Dim secret = EncryptString128Bit("WordsWorth", "key")
        Assert.NotEqual("WordsWorth", secret)
        Assert.Equal("WordsWorth", DecryptString128Bit(secret, "key"))
        ' Decrypting with a different key returns something other than the plain text; the test
        ' expects a value back, not an exception.
        Assert.NotEqual("WordsWorth", DecryptString128Bit(secret, "other key"))
    End Sub

    <Fact>
    Sub StripNullCharactersKeepsWhatComesBeforeTheFirstNull()
        ' Everything from the first null on is dropped, including the "c" after it.
        Assert.Equal("ab", StripNullCharacters("ab" & vbNullChar & vbNullChar & "c"))
        Assert.Equal("abc", StripNullCharacters("abc"))
    End Sub

    <Fact>
    Sub AMissingRegistryKeyReadsNothing()
        ' Both outputs are preset so that a failed read can be seen to leave its ByRef argument
        ' untouched.
        Dim value As Object = "unchanged"
        Dim keys() As String = {"unchanged"}
        Assert.False(ReadValue(Microsoft.Win32.Registry.CurrentUser, "Software\WordsWorthTrial\NoSuchKey", "Publisher", value))
        Assert.Equal("unchanged", value)
        Assert.False(GetAllSubKeys(Microsoft.Win32.Registry.CurrentUser, "Software\WordsWorthTrial\NoSuchKey", keys))
        Assert.Equal("unchanged", keys(0))
    End Sub

    <Fact>
    Sub AutoSizeControlWidensTheDefinitionBoxByTheControlsBorder()
        Start()
        Dim border = OnUi(Function()
                              Dim box As New Panel With {.BorderStyle = BorderStyle.FixedSingle}
                              AutoSizeControl(box)
                              ' The outer width minus the client width is the border's thickness
                              ' on both sides together.
                              Return box.Width - box.ClientSize.Width
                          End Function)
        Assert.NotEqual(0, border)
        Assert.Equal(OnUi(Function() MainFrm.pnlDefinition.Width) + border, OnUi(Function() MainFrm.txtDefinition.Width))
    End Sub

End Class
