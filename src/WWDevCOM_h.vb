Imports Microsoft.Win32
Imports Microsoft.VisualBasic
Imports WWDevCOM

''' <summary>
''' Shared state for the forms and the dictionary lookups. AllDefs and EditDefs are parallel: the
''' same index holds the raw and the masked form of one definition. Definition resizes both to
''' TotalDefs, and CurrentDef picks the clue on screen.
''' </summary>
Module WWDevCOM_h

#Region "Public Variable Declarations"
    Public MainFrm As New frmMain, _
        DemoFrm As New frmDemo, _
        myPath As String = Reflection.Assembly.GetExecutingAssembly.Location, _
        WhichList As Int32, _
        str As String, _
        LetterHint As Boolean = False, _
        FirstLetterHint As Boolean = False, _
        WordToMatch As String, _
        AllDefs(10) As String, _
        EditDefs(10) As String, _
        TotalDefs As Integer, _
        numDefs As Integer, _
        CurrentDef As Integer, _
        NumOfLetters As Int32, _
        TimerIsOn As Boolean = False, _
        DefHint As Int32 = 0
#End Region

    ''' <summary>
    ''' Widens txtDefinition to the panel width plus the passed control's border allowance. For
    ''' example, a panel of 200 and a control 204 wide with a client width of 200 give 204. Only
    ''' txtDefinition is resized, whichever control is passed.
    ''' </summary>
    Public Sub AutoSizeControl(ByVal control As Control)

        'Make the textbox the same client width as the panel 
        'containing the label
        MainFrm.txtDefinition.Width = (MainFrm.pnlDefinition.Width + _
                                        (control.Width - control.ClientSize.Width))

    End Sub

#Region "Lookup Constants"

    'values allowed for wwdGetRelated's ofRelation.
    Public Const WWDSynonyms As Integer = 0, _
                 WWDAntonyms As Integer = 1, _
                 WWDAttributes As Integer = 2, _
                 WWDCauses As Integer = 3, _
                 WWDDerived As Integer = 4, _
                 WWDEntails As Integer = 5, _
                 WWDParts As Integer = 6, _
                 WWDTypeOf As Integer = 7, _
                 WWDTypes As Integer = 8, _
                 WWDPartOf As Integer = 9, _
                 WWDParticiple As Integer = 10, _
                 WWDSeeAlso As Integer = 11, _
                 WWDSimilar As Integer = 12, _
                 WWDPlural As Integer = 13, _
                 WWDThirdPerson As Integer = 14, _
                 WWDPast As Integer = 15, _
                 WWDPastParticiple As Integer = 16, _
                 WWDPresentParticiple As Integer = 17, _
                 WWDComparitive As Integer = 18, _
                 WWDSuperlative As Integer = 19, _
                 WWDNounRoots As Integer = 20, _
                 WWDVerbRoots As Integer = 21, _
                 WWDAdjRoots As Integer = 22, _
                 WWDIrregularNouns As Integer = 23, _
                 WWDIrregularVerbs As Integer = 24, _
                 WWDIrregularAdjs As Integer = 25, _
                 WWDThesaurus As Integer = 26, _
                 WWDWordWeb As Integer = 27, _
                 WWDClosestWords As Integer = 28, _
                 WWDDefinition As Integer = 29

    'values allowed for wwdLookup's ofWordType
    Public Const WWDNoun As Integer = 0, _
                 WWDVerb As Integer = 1, _
                 WWDAdj As Integer = 2, _
                 WWDAdv As Integer = 3, _
                 WWDPreposition As Integer = 4, _
                 WWDConjunction As Integer = 5, _
                 WWDPronoun As Integer = 6, _
                 WWDInterjection As Integer = 7, _
                 WWDOtherType As Integer = 8

    'values allowed for wwdGetOptions
    Public Const WWDEnglish_Int As Integer = 0, _
                 WWDEnglish_British As Integer = 1, _
                 WWDEnglish_US As Integer = 2, _
                 WWDEnglish_CA As Integer = 3, _
                 WWDEnglish_UK As Integer = 4, _
                 WWDEnglish_AU As Integer = 5, _
                 WWDEnglish_IE As Integer = 6, _
                 WWDEnglish_NZ As Integer = 7, _
                 WWDEnglish_ZA As Integer = 8, _
                 WWDEnglish_Asia As Integer = 9, _
                 WWDUsage_Vulgar As Integer = 10, _
                 WWDUsage_Offensive As Integer = 11, _
                 WWDOpts_HideVulgar As Integer = 1, _
                 WWDOpts_TryDerived As Integer = 2, _
                 WWDOpts_MatchPart As Integer = 4, _
                 WWDOpts_HidePron As Integer = 8, _
                 WWDOpts_HideUsageExamples As Integer = 16, _
                 WWDLocales_HideOther As Integer = 0, _
                 WWDLocales_FlagOther As Integer = 1, _
                 WWDLocales_ShowOther As Integer = 2, _
                 WWDFirstRelation As Integer = 0, _
                 WWDLastRelation As Integer = 29, _
                 WWDFirstWordType As Integer = 0, _
                 WWDLastWordType As Integer = 8, _
                 WWDAllWordTypes As Integer = -1, _
                 WWDAllSenses As Integer = -1

#End Region

    ''' <summary>
    ''' Builds the full dictionary entry for lookupText into txtDefinition. When Correct is set, it
    ''' also colours the current clue's definition. TimerIsOn is cleared on every path, including an
    ''' empty lookupText.
    ''' </summary>
    Public Sub Dictionary(ByVal lookupText As String, ByVal Correct As Boolean)
        Dim j As Integer, _
            nSenses As Integer, _
            k As Integer, _
            nRoots As Integer

        If lookupText > "" Then
            MainFrm.txtDefinition.Text = ""

            Dim thisDef As String = "", _
                rel As Integer, _
                rootRel As Integer, _
                irregularRel As Integer

            ' Indexed by the relation constants WWDSynonyms (0) to WWDSimilar (12), so the entries
            ' must stay in the same order as those constants.
            Dim relNames() As String = {"Synonyms", _
                                        "Antonyms", _
                                        "Attribs", _
                                        "Causes", _
                                        "Derived", _
                                        "Entails", _
                                        "Parts", _
                                        "Type of", _
                                        "Types", _
                                        "Part of", _
                                        "Participle", _
                                        "See also", _
                                        "Similar"}

            Dim rootWord As String = ""

            ' One entry per word type from WWDNoun (0) to WWDInterjection (7), matching the loop
            ' below. WWDOtherType (8) is never queried.
            Dim rootNames() As String = {"Noun: ", _
                                         "Verb: ", _
                                         "Adjective: ", _
                                         "Adverb: ", _
                                         "Preposition: ", _
                                         "Conjunction: ", _
                                         "Pronoun: ", _
                                         "Interjection: "}

            str = ""

            'Open the WWDev Object.
            Dim MyWWDev As New WWDev
            ' The dictionary file is expected beside the executable, in the folder main leaves in
            ' myPath.
            MyWWDev.Open(myPath & "\mlo.wwd")

            Dim i As Integer
            For i = WWDNoun To WWDInterjection
                'Get the information for this word.
                MyWWDev.Lookup(lookupText, i, WWDAllSenses, True, False)

                'Get the number of senses if any for this word.
                MyWWDev.GetCount(WWDDefinition, nSenses)

                If nSenses > 0 Then

                    str = str & rootNames(i)
                    rootWord = lookupText

                    ' Only nouns, verbs and adjectives have root and irregular relations. Adding
                    ' the word-type offset keeps them aligned: a verb (1) uses root relation 21
                    ' and irregular relation 24.
                    If i <= WWDAdj Then
                        rootRel = WWDNounRoots + (i - WWDNoun)

                        'Get the root word
                        MyWWDev.GetCount(rootRel, nRoots)

                        ' The root replaces the word only when there is exactly one. With none or
                        ' several, the word as typed is shown.
                        If nRoots = 1 Then
                            MyWWDev.GetRelated(rootRel, 0, rootWord)
                        End If

                    End If

                    str = str & rootWord

                    If i <= WWDAdj Then
                        ' This lookup switches the current entry to the root word. The per-sense
                        ' Lookup below switches back to lookupText, so it must stay inside the
                        ' sense loop.
                        MyWWDev.Lookup(rootWord, i, WWDAllSenses, True, False)
                        'get all the irregular roots
                        irregularRel = WWDIrregularNouns + (i - WWDNoun)
                        MyWWDev.GetCount(irregularRel, nRoots)
                        If nRoots > 0 Then

                            str = str & " ("
                            For k = 0 To nRoots - 1
                                MyWWDev.GetRelated(irregularRel, k, thisDef)
                                str = str & thisDef
                                If k < nRoots - 1 Then str = str & ","
                            Next
                            str = str & ")"
                        End If
                    End If
                    'New Line after printing out the root word.
                    str = str & vbCrLf
                    ' Each sense needs its own Lookup before GetRelated and GetCount. Those calls
                    ' read the relations of the most recent lookup.
                    For j = 0 To nSenses - 1
                        ' By specifying a sense, you can get relations for a specific
                        ' word sense.  The order of the sense is based on the number
                        ' returned by WWDCOUNT.
                        MyWWDev.Lookup(lookupText, i, j, True, False)

                        ' Get the definition for this sense of this word.
                        MyWWDev.GetRelated(WWDDefinition, j, thisDef)

                        ' Capitalize the start of the definition in case the
                        ' the word is a adjective or preposition, in which case
                        ' the first letter is lower case.
                        Dim tmpFirst As String = thisDef.Substring(0, 1)
                        ' Needs a definition of at least one character, or Substring and Remove
                        ' throw.
                        thisDef = thisDef.Remove(0, 1)
                        thisDef = UCase(tmpFirst) & thisDef
                        ' Most definitions do not include the period at the end,
                        ' so we will add a period to the end of the definition.
                        str = str & Space(4) & Format(j + 1, "") & ". " & thisDef & "." & vbCrLf

                        ' Walks relations 0 to 12 only. Inflections, roots and the thesaurus (13
                        ' and up) are left out of the per-sense listing.
                        For rel = WWDSynonyms To WWDSimilar
                            MyWWDev.GetCount(rel, nRoots)

                            ' wwdGetCount informs how many relations
                            ' of that type there are.
                            If nRoots > 0 Then
                                str = str & Space(8) & relNames(rel) & ": "
                                For k = 0 To nRoots - 1

                                    MyWWDev.GetRelated(rel, k, thisDef)
                                    str = str & thisDef
                                    If k < nRoots - 1 Then
                                        str = str & ", "
                                    Else
                                        str = str & "." & vbCrLf
                                    End If
                                Next

                            End If
                        Next
                    Next
                    If str > "" Then
                        str = str & vbCrLf
                    End If
                End If
            Next
            If str > "" Then
                MainFrm.txtDefinition.Text = str

            Else
                MainFrm.txtUserWord.Text = ""
                MainFrm.txtDefinition.Text = "Not found in Dictionary"
            End If

            If Correct Then
                Dim endcharloc As Int32

                ' Find with Reverse finds the last occurrence of the clue's definition, which is selected so the
                ' colour set next applies to that text. If nothing is found, Find returns -1 and
                ' the colour applies at the caret. The selection is then collapsed so the text
                ' stays coloured without a visible highlight.
                endcharloc = MainFrm.txtDefinition.Find(AllDefs(CurrentDef), RichTextBoxFinds.Reverse)
                If endcharloc <> -1 Then MainFrm.txtDefinition.Select(endcharloc, Len(AllDefs(CurrentDef)))

                MainFrm.txtDefinition.SelectionColor = Color.Blue
                MainFrm.txtDefinition.SelectionLength = 0

            End If

            MyWWDev.Close()
        End If
        TimerIsOn = False

    End Sub

    ''' <summary>
    ''' With TryUserWord clear, picks a random definition of LookupText as the clue and fills the
    ''' hint labels. With it set, reports which relations of LookupText contain the player's guess.
    ''' Both branches use the two passes over word types below. They must make the same lookups, or
    ''' DefCounter would not end at TotalDefs.
    ''' </summary>
    Public Sub Definition(ByVal LookupText As String, ByVal TryUserWord As Boolean)
        Dim nDefs As Integer, _
            nRels As Integer

        If LookupText > "" Then

            Dim i As Integer
            Dim j As Integer
            Dim k As Integer
            Dim l As Integer
            Dim ThisRelationDefinition As String, _
                hiddenstring As String, _
                userword As String, _
                DefCounter As Int32 = 0

            ' Slots 0 to 12: one comma-joined list per relation from WWDSynonyms to WWDSimilar.
            Dim TempRel(WWDSimilar) As String

            For i = WWDSynonyms To WWDSimilar
                TempRel(i) = ""
            Next i

            ' remove all leading and trailing whitespace
            LookupText = LookupText.Trim
            'hide definition from hidden words display

            NumOfLetters = 0

            ' update hidden word label
            For i = 0 To LookupText.Length - 1

                ' Whitespace stays visible and every other character becomes "?". For example,
                ' "ice cream" gives "??? ?????" with NumOfLetters = 8.
                If Char.IsWhiteSpace(LookupText, i) Then
                    hiddenstring = hiddenstring & " "

                Else
                    hiddenstring = hiddenstring & "?"
                    NumOfLetters = NumOfLetters + 1
                End If

            Next 'length of word loop

            Dim byRandomNumber() As Byte


            ' Open the WWDev Object.
            Dim MyWWDev As New WWDev
            MyWWDev.Open(myPath & "\mlo.wwd")
            TotalDefs = 0

            ' The first pass only counts senses. The total sizes AllDefs and EditDefs and bounds
            ' the random pick.
            For l = WWDNoun To WWDInterjection
                ' Fetch the information for this word.
                MyWWDev.Lookup(LookupText, l, WWDAllSenses, True, False)


                ' wwdGetCount tells how many definitions there are.
                MyWWDev.GetCount(WWDDefinition, nDefs)

                If nDefs > 0 Then
                    TotalDefs = TotalDefs + nDefs
                End If


            Next l

            ' Two bytes are drawn, but only byte 0 is used as the index.
            ReDim byRandomNumber(1)

            'Check to see if Total Defs is zero prevents a run error
            If TotalDefs > 0 Then
                'Use a crypto service provider to create a random number of the
                'right number of digits to make sure that a range greater than 128
                'gets evenly distributed between 0 and 255
                Dim CryptoService As New System.Security.Cryptography.RNGCryptoServiceProvider

                ' Rejection sampling: bytes at or above TotalDefs are drawn again, so every index
                ' from 0 to TotalDefs - 1 is equally likely. With TotalDefs = 3, bytes 3 to 255
                ' are discarded.
                Do
                    CryptoService.GetBytes(byRandomNumber)
                Loop While byRandomNumber(0) >= TotalDefs
            Else

                ' Without any definition, the labels keep their previous clue. Only the timer flag
                ' and the cursor are reset.
                TimerIsOn = False
                Cursor.Current = Cursors.Default
                MyWWDev.Close()
                Exit Sub
            End If

            Array.Clear(AllDefs, 0, AllDefs.Length - 1)
            ' ReDim without Preserve discards the old contents, so the arrays hold exactly
            ' TotalDefs entries.
            ReDim AllDefs(TotalDefs - 1)

            Array.Clear(EditDefs, 0, EditDefs.Length - 1)
            ReDim EditDefs(TotalDefs - 1)

            ' The second pass repeats the lookups of the first to fill the arrays in the same
            ' order. It also collects every related word of every sense into TempRel.
            For l = WWDNoun To WWDInterjection
                ' Fetch the information for this word.
                MyWWDev.Lookup(LookupText, l, WWDAllSenses, True, False)

                ' wwdGetCount tells how many definitions there are.
                MyWWDev.GetCount(WWDDefinition, nDefs)

                If nDefs > 0 Then

                    For j = 0 To nDefs - 1
                        ' By specifying a sense, you can get relations for a specific
                        ' word sense.  The order of the sense is based on the number
                        ' returned by WWDCOUNT.
                        MyWWDev.Lookup(LookupText, l, j, True, False)

                        ' Get the definition for this sense of this word.
                        MyWWDev.GetRelated(WWDDefinition, j, ThisRelationDefinition)
                        AllDefs(DefCounter) = ThisRelationDefinition

                        ' Capitalize the start of the definition in case the
                        ' the word is a adjective or preposition, in which case
                        ' the first letter is lower case.
                        Dim UpperCap As Char = UCase(ThisRelationDefinition.Chars(0))
                        ThisRelationDefinition = ThisRelationDefinition.Remove(0, 1)
                        ThisRelationDefinition = UpperCap & ThisRelationDefinition & "."

                        ' Replace is case-sensitive, so only occurrences spelled exactly like
                        ' LookupText are masked in the clue.
                        EditDefs(DefCounter) = ThisRelationDefinition.Replace(LookupText, hiddenstring)

                        DefCounter = DefCounter + 1

                        For k = WWDSynonyms To WWDSimilar
                            MyWWDev.GetCount(k, nRels)

                            If nRels > 0 Then

                                For i = 0 To nRels - 1

                                    MyWWDev.GetRelated(k, i, ThisRelationDefinition)

                                    TempRel(k) &= ThisRelationDefinition & ", "
                                Next
                            End If
                        Next

                    Next j
                End If

            Next l

            If TryUserWord Then
                'just to protect against cheaters "your" word will never be there
                'unless it was programmed that way by developers
                If UCase(WordToMatch) <> UCase(MainFrm.txtUserWord.Text) Then
                    Dim z As Int32
                    For i = WWDSynonyms To WWDSimilar
                        ' IndexOf searches the comma-joined list as one string and is
                        ' case-sensitive. A guess that is part of a longer related word also
                        ' counts.
                        z = TempRel(i).IndexOf(MainFrm.txtUserWord.Text)
                        If z >= 0 Then
                            ' The cases follow the relation constants, in the same order as
                            ' relNames in Dictionary.
                            Select Case i
                                Case WWDSynonyms
                                    userword = userword & "Synonym, "
                                Case WWDAntonyms
                                    userword = userword & "Antonym, "
                                Case WWDAttributes
                                    userword = userword & "Attrib, "
                                Case WWDCauses
                                    userword = userword & "Cause, "
                                Case WWDDerived
                                    userword = userword & "Derived, "
                                Case WWDEntails
                                    userword = userword & "Entail, "
                                Case WWDParts
                                    userword = userword & "Part, "
                                Case WWDTypeOf
                                    userword = userword & "Type of, "
                                Case WWDTypes
                                    userword = userword & "Type, "
                                Case WWDPartOf
                                    userword = userword & "Part of, "
                                Case WWDParticiple
                                    userword = userword & "Participle, "
                                Case WWDSeeAlso
                                    userword = userword & "See also, "
                                Case WWDSimilar
                                    userword = userword & "Similar, "

                            End Select
                        End If
                    Next
                    If userword > "" Then
                        Dim thes As New Bitmap(IO.Path.GetFullPath(myPath & "\ButHot.bmp"))
                        If MainFrm.lblThesaurus.Image IsNot Nothing Then MainFrm.lblThesaurus.Image.Dispose()
                        MainFrm.lblThesaurus.Image = thes
                        ' Drops the trailing ", ". For example, "Synonym, Similar, " becomes
                        ' "Synonym, Similar".
                        MainFrm.lblRelation.Text = userword.Remove(userword.Length - 2, 2)

                    End If
                End If
            Else

                MainFrm.lblDefinition.Text = EditDefs(byRandomNumber(0))

                CurrentDef = byRandomNumber(0)

                ' Shows the index 1-based: CurrentDef = 1 with TotalDefs = 5 reads "Hint 2 of 5".
                MainFrm.lblHint.Text = "Hint " & CurrentDef + 1 & " of " & TotalDefs


                If LetterHint Then

                    If Not MainFrm.lblDisplayNumOfLetters.Visible Then
                        MainFrm.lblDisplayNumOfLetters.Show()
                    End If


                    MainFrm.lblDisplayNumOfLetters.Text = "# of Letters: " & _
                        NumOfLetters.ToString

                End If

                If FirstLetterHint Then

                    If Not MainFrm.lblDisplayFirstLetter.Visible Then
                        MainFrm.lblDisplayFirstLetter.Show()
                    End If

                    ' Uses the trimmed word, so leading spaces never become the first-letter hint.
                    MainFrm.lblDisplayFirstLetter.Text = "First Letter: " & _
                        UCase(LookupText.Chars(0))
                End If
            End If

            MyWWDev.Close()
        End If
        TimerIsOn = False
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Counts the senses of LookupText across the word types WWDNoun to WWDInterjection into
    ''' numDefs. An empty LookupText leaves numDefs unchanged.
    ''' </summary>
    Public Sub DefCount(ByVal LookupText As String)

        Dim j, nDefs As Integer


        ' If a lookup word was entered.
        If LookupText > "" Then

            ' Remove any leading and trailing white space.
            LookupText = LookupText.Trim

            ' Open the WWDev Object.
            Dim MyWWDev As New WWDev
            MyWWDev.Open(myPath & "\mlo.wwd")
            numDefs = 0


            For j = WWDNoun To WWDInterjection

                ' Fetch the information for this word.
                MyWWDev.Lookup(LookupText, j, WWDAllSenses, True, False)

                ' wwdGetCount tells how many definitions there are.
                MyWWDev.GetCount(WWDDefinition, nDefs)
                If nDefs > 0 Then

                    numDefs = numDefs + nDefs
                End If

            Next j

            MyWWDev.Close()
        End If

    End Sub

#Region "String Encryption and Decryption functions"

    ''' <summary>
    ''' Reverses EncryptString128Bit. Both must pad the key the same way and use identical IV bytes.
    ''' Invalid Base64 throws here, before the Try. A decryption error is swallowed, and whatever
    ''' was read (possibly an empty string) is returned.
    ''' </summary>
    Public Function DecryptString128Bit(ByVal vstrStringToBeDecrypted As String, _
                ByVal vstrDecryptionKey As String) As String

        ' Declare our array to store the bytes from the encrypted string
        Dim b() As Byte
        ' Declare our array to store the decrypted information.
        Dim c() As Byte
        Dim intLength As Integer
        Dim intRemainder As Integer
        Dim objRijndaelManaged As Security.Cryptography.RijndaelManaged
        Dim objMemoryStream As IO.MemoryStream
        Dim objCryptoStream As Security.Cryptography.CryptoStream
        Dim strReturnString As String
        Dim InitVectorBytes() As Byte
        InitVectorBytes = New Byte() {121, 241, 10, 1, 132, 74, 11, 39, 255, 91, 45, 78, 14, 211, 22, 62}

        ' Instantiate our Rijndael encryptor
        objRijndaelManaged = New Security.Cryptography.RijndaelManaged()
        ' Initialize our return string to an empty state
        strReturnString = String.Empty

        ' First we need to turn the input strings into a byte array. We presume
        ' that Base64 encoding was used.
        b = Convert.FromBase64String(vstrStringToBeDecrypted)

        ' We are using Pads of "X" (fill with "X")
        ' Make sure the key is at least 32 chars long
        ' If the key is > 32 chars, only the first 32 chars of the key is used.
        intLength = Len(vstrDecryptionKey)
        ' A 32-character key becomes 32 ASCII bytes, a 256-bit Rijndael key. The 16-byte IV
        ' matches the default 128-bit block. For example, "abc" becomes "abc" followed by 29 "X".
        ' Characters outside ASCII encode as "?".
        If intLength >= 32 Then
            vstrDecryptionKey = Left(vstrDecryptionKey, 32)
        Else
            ' Since the length is now known, figure out how many
            ' chars we need to pad with. (Result is 0-31)
            intLength = Len(vstrDecryptionKey)
            intRemainder = 32 - intLength
            ' Now we just pad with as many "X" as needed to fill
            ' the key to 32 chars.
            vstrDecryptionKey = vstrDecryptionKey & _
                StrDup(intRemainder, "X")
        End If

        ' Now that we have our properly sized key, get its bytes
        ' using simpler ASCII encoding (since it is just text)
        c = System.Text.Encoding.ASCII.GetBytes(vstrDecryptionKey.ToCharArray)

        ' This will contain the unencrypted stream, which may contain
        ' unprintable (null) chars. We oversize it by 1 to make sure it is
        ' not maxed out. (Avoids fatal error for MemoryStream write below)
        Dim byDecrypted(b.Length) As Byte

        ' This MemoryStream contains the encrypted bytes. Will be fed to the
        ' CryptoStream below.
        objMemoryStream = New IO.MemoryStream(b)

        Try

            ' The CryptoStream object will do the data decryption
            objCryptoStream = New Security.Cryptography.CryptoStream(objMemoryStream, _
                objRijndaelManaged.CreateDecryptor(c, InitVectorBytes), _
                Security.Cryptography.CryptoStreamMode.Read)

            ' Read in the decrypted data bytes from the CryptoStream.
            ' In effect, this will decrypt the incoming encrypted data
            ' when we read from it.
            objCryptoStream.Read(byDecrypted, 0, byDecrypted.Length)

            ' Make sure we have flushed the read buffer
            objCryptoStream.FlushFinalBlock()

            objMemoryStream.Close()
            objCryptoStream.Close()

        Catch
            ' Note that exceptions can occur if the input string
            ' to be decrypted contains invalid bytes.
        End Try

        ' Make sure to strip out any unprintable null chars which may have
        ' been inserted into the incoming string due to our oversizing of the
        ' byDecrypted array.
        strReturnString = StripNullCharacters(System.Text.Encoding.ASCII.GetString(byDecrypted))

        ' Return the now-decrypted String
        Return strReturnString

    End Function

    ''' <summary>
    ''' Pads or truncates the key to 32 characters exactly as DecryptString128Bit does. It returns
    ''' Base64 so the result can be stored as text.
    ''' </summary>
    Public Function EncryptString128Bit(ByVal vstrTextToBeEncrypted As String, _
        ByVal vstrEncryptionKey As String) As String

        ' Define a byte array which will be given the
        ' encrypted version of the incoming string
        Dim byEncrypted() As Byte

        'Declare our encryption key initialization vector
        Dim InitVectorBytes() As Byte
        InitVectorBytes = New Byte() {121, 241, 10, 1, 132, 74, 11, 39, 255, 91, 45, 78, 14, 211, 22, 62}

        Dim byKey() As Byte
        Dim intLength As Integer
        Dim intRemainder As Integer
        Dim objRijndaelManaged As Security.Cryptography.RijndaelManaged

        ' Instantiate our MemoryStream object, which is used
        ' to convert the input string to an array
        Dim objMemoryStream As New IO.MemoryStream
        Dim objCryptoStream As Security.Cryptography.CryptoStream

        Dim byInput() As Byte

        ' Make sure to strip out any nulls before creating the
        ' array to be encrypted; although nulls should not exist,
        ' in some cases they may exist, and having them here will
        ' wreak havoc on the decryption routine, since it will strip
        ' them out and cause a mismatch between the encrypted and
        ' decrypted "strings".
        vstrTextToBeEncrypted = StripNullCharacters(vstrTextToBeEncrypted)
        ' Now convert the input string to an array
        byInput = System.Text.Encoding.ASCII.GetBytes(vstrTextToBeEncrypted.ToCharArray)

        ' We are using Pads of "X" (fill with "X")
        ' Make sure the key is at least 32 chars long
        ' If the key is > 32 chars, only the first 32 chars of the key is used.
        intLength = Len(vstrEncryptionKey)
        If intLength >= 32 Then
            vstrEncryptionKey = Left(vstrEncryptionKey, 32)
        Else
            ' Since the length is now known, figure out how many
            ' chars we need to pad with. (Result is 0-31)
            intLength = Len(vstrEncryptionKey)
            intRemainder = 32 - intLength
            ' Now we just pad with as many "X" as needed to fill
            ' the key to 32 chars.
            vstrEncryptionKey = vstrEncryptionKey & _
                StrDup(intRemainder, "X")
        End If

        ' Now that we have our properly sized key, get its bytes
        ' using simpler ASCII encoding (since it is just text)
        byKey = System.Text.Encoding.ASCII.GetBytes(vstrEncryptionKey.ToCharArray)

        ' Instantiate our Rijndael encryptor
        objRijndaelManaged = New Security.Cryptography.RijndaelManaged()

        Try
            ' Define our CryptoStream encryptor based on the existing
            ' MemoryStream object and Rijndael encryptor
            objCryptoStream = New Security.Cryptography.CryptoStream( _
                objMemoryStream, _
                objRijndaelManaged.CreateEncryptor(byKey, InitVectorBytes), _
                Security.Cryptography.CryptoStreamMode.Write)

            ' Write out the bytes which represent the incoming
            ' string to be encrypted to the Crypography stream.
            ' This effectively converts the original string data
            ' into the encrypted bytes themselves
            objCryptoStream.Write(byInput, 0, byInput.Length)

            ' Just like with streams, we need to flush the final
            ' write buffer
            objCryptoStream.FlushFinalBlock()

            ' Convert the encrypted bytes back into an array,
            ' in effect reading back the encrypted bytes
            byEncrypted = objMemoryStream.ToArray()

            ' Close the CryptoStream
            objMemoryStream.Close()
            objCryptoStream.Close()
        Catch
            ' Exceptions can occur if the input string
            ' contains invalid bytes
        End Try

        ' Return the encrypted string, converting the encrypted
        ' bytes into Base64 encoding, so that the encrypted data
        ' can easily (and safely) be transported as text.
        Return Convert.ToBase64String(byEncrypted)

    End Function

    ''' <summary>
    ''' Returns the part of the string before its first null character. A string without nulls,
    ''' including an empty one, is returned unchanged. For example, "ab" &amp; vbNullChar &amp;
    ''' vbNullChar &amp; "c" gives "ab".
    ''' </summary>
    Public Function StripNullCharacters( _
        ByVal vstrStringWithNulls As String) As String

        Dim intPosition As Integer
        'The search keeps starting at the position of the first null found
        'in the original string, so the characters from there on are removed
        'one by one until the position lies past the end of the result. Only
        'the part of the string before the first null character is returned.

        intPosition = 1
        StripNullCharacters = vstrStringWithNulls

        Do While intPosition > 0
            ' InStr searches the original string while the removal works on the result. That is
            ' why the same position is found again on each pass.
            intPosition = InStr(intPosition, vstrStringWithNulls, vbNullChar)


            ' We found a null, so strip it out.
            If intPosition > 0 Then

                StripNullCharacters = Left(StripNullCharacters, intPosition - 1) & _
                    Right(StripNullCharacters, Len(StripNullCharacters) - intPosition)

            End If

            If intPosition > StripNullCharacters.Length Then

                Exit Do
            End If
        Loop
    End Function
#End Region

    ''' <summary>
    ''' Returns True when the key opens, even if ValueName is absent; Value is then Nothing. Any
    ''' failure, including a missing key, returns False and leaves Value unchanged.
    ''' </summary>
    Public Function ReadValue(ByVal ParentKey As RegistryKey, _
        ByVal SubKey As String, _
            ByVal ValueName As String, _
            ByRef Value As Object) _
            As Boolean

        Try
            Dim RegKey As RegistryKey

            ' The key is opened writable, so without write access to it the call fails and returns
            ' False.
            RegKey = ParentKey.OpenSubKey(SubKey, True)
            If RegKey Is Nothing Then

                Throw New Exception("Registry key not found.")
            End If

            Value = RegKey.GetValue(ValueName)

            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' strSubKeys is only assigned when the key opens. On False it keeps whatever the caller
    ''' passed.
    ''' </summary>
    Public Function GetAllSubKeys(ByVal ParentKey As RegistryKey, _
            ByVal SubKey As String, _
            ByRef strSubKeys() As String) As Boolean

        Try
            Dim mainKey As RegistryKey
            mainKey = ParentKey.OpenSubKey(SubKey)

            If Not mainKey Is Nothing Then
                strSubKeys = mainKey.GetSubKeyNames
                GetAllSubKeys = True
            Else
                GetAllSubKeys = False
            End If
        Catch ex As Exception
            GetAllSubKeys = False
        End Try

    End Function

    ''' <summary>
    ''' Shows the demo form and opens the main window only when fewer than 31 days have passed since
    ''' InstallDate.
    ''' </summary>
    <STAThread()> _
    Public Sub main()

        ' myPath to Mlo.wwd file
        'Shave off the executable's file name from myPath
        myPath = myPath.Remove(myPath.Length - 20, 20)

        'Opening demo form
        DemoFrm.Show()
        Dim key As String, _
            days As Long

        Dim RegValue As System.Object

        Dim hklm As RegistryKey = Registry.LocalMachine

        key = "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\WordsWorthTrial1.5"
        Dim Success As Boolean

        Success = ReadValue(hklm, key, "Publisher", RegValue)

        ' InstallDate is read only after the Publisher value matches the expected string.
        If Success And RegValue = "Telvaren" Then

            Success = ReadValue(hklm, key, "InstallDate", RegValue)
            If Success Then
                Dim ReturnedDate As DateTime = RegValue
                ' DateDiff counts calendar-day boundaries, not elapsed 24-hour periods. A check at
                ' 00:01 after an install at 23:59 the day before already counts as 1.
                days = DateDiff(DateInterval.Day, ReturnedDate, Now)
            End If
        End If

        If days < 31 Then

            MainFrm.Show()
        End If

        ' Run without a form keeps the message loop alive after the windows close. The process
        ' ends when Application.Exit is called.
        Application.Run()


    End Sub


End Module
