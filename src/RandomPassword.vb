Namespace Passwordstate

    ''' <summary>
    ''' Generates passwords from the password generator options. Lengths and counts arrive as the
    ''' text of the option fields and are read as Val reads them. Every random choice comes from a
    ''' cryptographic random source.
    ''' </summary>
    Public Class RandomPassword

        Private Const LowerCase As String = "abcdefghijklmnopqrstuvwxyz"
        Private Const UpperCase As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
        Private Const Numbers As String = "0123456789"
        ' Characters that are easily taken for one another.
        Private Const AmbiguousChars As String = "Il1|O0o"

        ' The word list that ships with the site, one word a line.
        Private Shared ReadOnly WordListPath As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "App_Data", "words.txt")

        Private Shared ReadOnly RandomSource As New Security.Cryptography.RNGCryptoServiceProvider()

        ''' <summary>
        ''' A pattern, when PG_GeneratePattern is ticked. Otherwise a word phrase when
        ''' PG_IncludeWordPhrases is ticked, followed by characters of the ticked classes when
        ''' PG_IncludeAlphaSpecial is ticked. PasswordListID and PasswordListName are not used.
        ''' </summary>
        Public Shared Function Generate(ByVal PG_IncludeAlphaSpecial As Boolean, ByVal PG_IncludeWordPhrases As Boolean, ByVal MinLength As String, ByVal MaxLength As String,
                                        ByVal LowerCaseChars As Boolean, ByVal UpperCaseChars As Boolean, ByVal NumberChars As Boolean, ByVal IncludeHigherAlphaRatio As Boolean,
                                        ByVal IncludeAmbiguousChars As Boolean, ByVal IncludeSpecialChars As Boolean, ByVal SpecialChars As String, ByVal IncludeBrackets As Boolean,
                                        ByVal BracketChars As String, ByVal PG_NumberOfWords As String, ByVal PG_MaximumWordLength As String, ByVal PG_PrefixAppendWords As String,
                                        ByVal PG_SeparateWordsWith As String, ByVal PasswordListID As Integer, ByVal PasswordListName As String, ByVal PG_GeneratePattern As Boolean,
                                        ByVal PG_Pattern As String) As String
            If PG_GeneratePattern Then
                Return FromPattern(PG_Pattern, SpecialChars, BracketChars)
            End If

            Dim password = ""
            If PG_IncludeWordPhrases Then
                password = WordPhrase(Val(PG_NumberOfWords), Val(PG_MaximumWordLength), PG_PrefixAppendWords, PG_SeparateWordsWith)
            End If
            If PG_IncludeAlphaSpecial Then
                Dim classes As New List(Of String)
                If LowerCaseChars Then classes.Add(LowerCase)
                If UpperCaseChars Then classes.Add(UpperCase)
                If NumberChars Then classes.Add(Numbers)
                If IncludeSpecialChars Then classes.Add(SpecialChars)
                If IncludeBrackets Then classes.Add(BracketChars)
                If Not IncludeAmbiguousChars Then
                    classes = classes.Select(Function(c) New String(c.Where(Function(ch) Not AmbiguousChars.Contains(ch)).ToArray())).ToList()
                End If
                password &= Characters(classes.Where(Function(c) c.Length > 0).ToList(), Val(MinLength), Val(MaxLength), IncludeHigherAlphaRatio)
            End If
            Return password
        End Function

        ''' <summary>
        ''' One character for each pattern character: l lower-case, u upper-case, n a digit, s a
        ''' special character, b a bracket, a backslash takes the next character as it is, and any
        ''' other character stands for itself.
        ''' </summary>
        Private Shared Function FromPattern(ByVal pattern As String, ByVal specialChars As String, ByVal bracketChars As String) As String
            Dim password As New Text.StringBuilder
            Dim i = 0
            Do While i < pattern.Length
                Select Case pattern(i)
                    Case "l"c : password.Append(Pick(LowerCase))
                    Case "u"c : password.Append(Pick(UpperCase))
                    Case "n"c : password.Append(Pick(Numbers))
                    Case "s"c : password.Append(Pick(specialChars))
                    Case "b"c : password.Append(Pick(bracketChars))
                    Case "\"c
                        i += 1
                        If i < pattern.Length Then password.Append(pattern(i))
                    Case Else : password.Append(pattern(i))
                End Select
                i += 1
            Loop
            Return password.ToString()
        End Function

        ''' <summary>
        ''' Words from the word list no longer than maximumWordLength, joined with separator. Each word
        ''' gets one of prefixAppend's characters before or after it, when it holds any.
        ''' </summary>
        Private Shared Function WordPhrase(ByVal numberOfWords As Integer, ByVal maximumWordLength As Integer, ByVal prefixAppend As String, ByVal separator As String) As String
            Dim words = IO.File.ReadAllLines(WordListPath).Select(Function(w) w.Trim()).Where(Function(w) w.Length > 0 AndAlso w.Length <= maximumWordLength).ToArray()
            Dim phrase As New List(Of String)
            For i = 1 To numberOfWords
                Dim word = words(RandomNumber(words.Length))
                If prefixAppend.Length > 0 Then
                    word = If(RandomNumber(2) = 0, Pick(prefixAppend) & word, word & Pick(prefixAppend))
                End If
                phrase.Add(word)
            Next
            Return String.Join(separator, phrase)
        End Function

        ''' <summary>
        ''' A length from minLength to maxLength, at least one character of each class. With
        ''' higherAlphaRatio, letters make up more than half of them.
        ''' </summary>
        Private Shared Function Characters(ByVal classes As List(Of String), ByVal minLength As Integer, ByVal maxLength As Integer, ByVal higherAlphaRatio As Boolean) As String
            If classes.Count = 0 Then Return ""

            Dim length = minLength + RandomNumber(Math.Max(maxLength - minLength, 0) + 1)
            Dim allChars = String.Concat(classes)
            Dim letters = New String(allChars.Where(Function(ch) Char.IsLetter(ch)).ToArray())
            Dim chars As List(Of Char) = classes.Select(Function(c) Pick(c)).ToList()
            Do While chars.Count < length
                Dim needLetter = higherAlphaRatio AndAlso letters.Length > 0 AndAlso chars.Where(Function(ch) Char.IsLetter(ch)).Count() * 2 <= length
                chars.Add(Pick(If(needLetter, letters, allChars)))
            Loop

            ' Shuffles, so that the first characters are not always one of each class in order.
            For i = chars.Count - 1 To 1 Step -1
                Dim j = RandomNumber(i + 1)
                Dim swap = chars(i)
                chars(i) = chars(j)
                chars(j) = swap
            Next
            Return New String(chars.ToArray())
        End Function

        Private Shared Function Pick(ByVal chars As String) As Char
            Return chars(RandomNumber(chars.Length))
        End Function

        ''' <summary>A uniform random number from 0 to count - 1.</summary>
        Private Shared Function RandomNumber(ByVal count As Integer) As Integer
            Dim bytes(3) As Byte
            Dim limit As UInteger = UInteger.MaxValue - UInteger.MaxValue Mod CUInt(count)
            Dim value As UInteger
            Do
                RandomSource.GetBytes(bytes)
                value = BitConverter.ToUInt32(bytes, 0)
            Loop While value >= limit
            Return CInt(value Mod CUInt(count))
        End Function

    End Class

End Namespace
