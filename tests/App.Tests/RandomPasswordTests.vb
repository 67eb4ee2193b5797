' The rules of RandomPassword.Generate, one path each.
Public Class RandomPasswordTests

    ''' <summary>
    ''' Small sets keep the expected classes easy to write in the regexes below.
    ''' </summary>
    Private Const SpecialText As String = "!@#"
    Private Const BracketText As String = "[]"

    Private Shared Function Characters(ByVal minLength As String, ByVal maxLength As String, ByVal lower As Boolean, ByVal upper As Boolean, ByVal numbers As Boolean,
                                       ByVal higherAlphaRatio As Boolean, ByVal ambiguous As Boolean, ByVal special As Boolean, ByVal brackets As Boolean) As String
        ' Only the character branch is ticked; word phrase and pattern are off and their options
        ' are blank.
        Return RandomPassword.Generate(True, False, minLength, maxLength, lower, upper, numbers, higherAlphaRatio, ambiguous, special, SpecialText, brackets, BracketText,
                                       "", "", "", "", 0, String.Empty, False, "")
    End Function

    <Fact>
    Public Sub PatternGivesOneCharacterForEachPatternCharacter()
        ' The pattern wins although both other branches are ticked. In lunsb\l\\-x, each of l, u,
        ' n, s and b draws one character, \l gives a literal l, \\ a literal backslash, and - and
        ' x stand for themselves: eight characters in all.
        Dim password = RandomPassword.Generate(True, True, "30", "30", True, True, True, False, False, True, SpecialText, True, BracketText,
                                               "3", "9", "", "-", 0, String.Empty, True, "lunsb\l\\-x")
        Assert.Matches("^[a-z][A-Z][0-9][!@#][\[\]]l\\-x$", password)
    End Sub

    <Fact>
    Public Sub CharactersComeFromEachTickedClassWithoutLookAlikes()
        ' Twenty rounds, since one random result could pass by chance.
        For attempt = 1 To 20
            Dim password = Characters("8", "10", True, True, True, False, False, True, True)
            ' With ambiguous characters off, none of I, l, 1, |, O, 0 or o may appear; both given
            ' sets are free of them.
            Assert.Matches("^(?=.*[a-z])(?=.*[A-Z])(?=.*[0-9])(?=.*[!@#])(?=.*[\[\]])[^Il1|O0o]{8,10}$", password)
        Next
        ' Look-alikes come back when they are allowed: digits alone, 200 of them, hold a 0 or a 1.
        Assert.Matches("[01]", Characters("200", "200", False, False, True, False, True, False, False))
    End Sub

    <Fact>
    Public Sub BlankLengthsGiveOneCharacterOfEachClass()
        ' Val of a blank string is 0, so the length is 0 and the fill loop adds nothing: just one
        ' lower-case letter and one digit, two characters.
        Assert.Matches("^(?=.*[a-z])(?=.*[0-9])..$", Characters("", "", True, False, True, False, False, False, False))
    End Sub

    <Fact>
    Public Sub HigherAlphaRatioMakesMostCharactersLetters()
        For attempt = 1 To 20
            ' Starting from one letter, one digit and one special character, letters are added
            ' while twice their count is at most 20, reaching 11 letters; the remaining 7 places
            ' come from every class.
            Dim password = Characters("20", "20", True, False, True, True, False, True, False)
            Assert.True(password.Count(Function(c) Char.IsLetter(c)) > 10, password)
        Next
    End Sub

    <Fact>
    Public Sub WordPhraseJoinsShortWordsFromTheListThenCharacters()
        ' The same word list the generator reads, copied beside the test binaries.
        Dim words = IO.File.ReadAllLines(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "App_Data", "words.txt"))
        ' Three words of at most 5 letters, each with one % on one side, joined by _, followed by
        ' 4 digits with 0 and 1 removed.
        Dim password = RandomPassword.Generate(True, True, "4", "4", False, False, True, False, False, False, "", False, "",
                                               "3", "5", "%", "_", 0, String.Empty, False, "")
        Dim phrase = password.Substring(0, password.Length - 4).Split("_"c)
        ' The last four characters are the character branch; everything before them is the phrase.
        Assert.Matches("^[2-9]{4}$", password.Substring(password.Length - 4))
        Assert.Equal(3, phrase.Length)
        For Each word In phrase
            ' Xor holds because each word gets exactly one % character, either before it or after
            ' it.
            Assert.True(word.StartsWith("%") Xor word.EndsWith("%"), word)
            Assert.Contains(word.Trim("%"c), words.Where(Function(w) w.Length <= 5))
        Next
    End Sub

    <Fact>
    Public Sub NothingTickedGivesAnEmptyPassword()
        ' Both branches are off, so the ticked classes are ignored and nothing is generated.
        Assert.Equal("", RandomPassword.Generate(False, False, "8", "12", True, True, True, False, False, False, "", False, "", "3", "8", "", "-", 0, String.Empty, False, ""))
    End Sub

End Class
