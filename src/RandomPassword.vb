Imports System.Security.Cryptography
Imports System.Text

Namespace Passwordstate

    Public Class RandomPassword

        Private Const LowerCaseLetters As String = "abcdefghijklmnopqrstuvwxyz"
        Private Const UpperCaseLetters As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
        Private Const Digits As String = "0123456789"

        ' Makes a string of MinLength to MaxLength characters, each drawn with a cryptographic random source from the chosen
        ' character classes: lower-case letters, upper-case letters and digits.
        Public Shared Function Generate(ByVal RandomCharacters As Boolean, ByVal WordPhrases As Boolean, ByVal MinLength As Integer, ByVal MaxLength As Integer,
                                        ByVal LowerCase As Boolean, ByVal UpperCase As Boolean, ByVal Numbers As Boolean, ByVal SpecialCharacters As Boolean,
                                        ByVal Brackets As Boolean, ByVal Spaces As Boolean, ByVal SpecialCharacterList As String, ByVal ExcludeCharacters As Boolean,
                                        ByVal ExcludedCharacterList As String, ByVal MinWords As Integer, ByVal MaxWords As Integer, ByVal WordCase As String,
                                        ByVal WordSeparator As String, ByVal NumberOfNumbers As Integer, ByVal Pattern As String, ByVal UsePattern As Boolean,
                                        ByVal GeneratorName As String) As String

            ' The pool joins the chosen classes in the order lower, upper, digits: all three give
            ' 62 characters, and digits alone give 10. When no class is chosen and the length is
            ' above zero, NextNumber gets a Count of 0 and its Mod throws.
            Dim Characters As String = ""
            If LowerCase Then Characters &= LowerCaseLetters
            If UpperCase Then Characters &= UpperCaseLetters
            If Numbers Then Characters &= Digits

            ' The provider lives only for this call, and the Using disposes it once the string has
            ' been built and returned.
            Using Random As New RNGCryptoServiceProvider()
                ' Draws the length from MinLength to MaxLength inclusive. With 2 and 5, Count is
                ' 4, NextNumber gives 0 to 3, and the length is 2 to 5. MaxLength must not be
                ' below MinLength, or Count is zero or negative and NextNumber throws.
                Dim Length As Integer = MinLength + NextNumber(Random, MaxLength - MinLength + 1)
                Dim Password As New StringBuilder()

                For I As Integer = 1 To Length
                    Password.Append(Characters(NextNumber(Random, Characters.Length)))
                Next

                Return Password.ToString()
            End Using

        End Function

        ' A random number from 0 to Count - 1.
        Private Shared Function NextNumber(ByVal Random As RandomNumberGenerator, ByVal Count As Integer) As Integer

            ' Bytes(3) declares four bytes, the size of one UInt32.
            Dim Bytes(3) As Byte
            Random.GetBytes(Bytes)
            ' The remainder is always below Count, so it fits an Integer.
            Return CInt(BitConverter.ToUInt32(Bytes, 0) Mod CUInt(Count))

        End Function

    End Class

End Namespace
