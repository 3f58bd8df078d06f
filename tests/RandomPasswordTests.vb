Imports Passwordstate
Imports Xunit

Public Class RandomPasswordTests

    Private Shared Function Generate(ByVal LowerCase As Boolean, ByVal UpperCase As Boolean, ByVal Numbers As Boolean, ByVal MinLength As Integer, ByVal MaxLength As Integer) As String
        ' Fixes every option except the three classes and the length bounds, with RandomCharacters
        ' on and WordPhrases off.
        Return RandomPassword.Generate(True, False, MinLength, MaxLength, LowerCase, UpperCase, Numbers, False, False, False, "", False, "", 0, 0, "P", "D", 0, "", False, "")
    End Function

    <Fact>
    Public Sub LengthsRunFromTheMinimumToTheMaximum()

        Dim Lengths As New HashSet(Of Integer)
        ' All 200 draws miss a given one of the four lengths with chance (3/4)^200, so the set
        ' should hold all four.
        For Draw As Integer = 1 To 200
            Lengths.Add(Generate(False, False, True, 2, 5).Length)
        Next
        Assert.Equal({2, 3, 4, 5}, Lengths.OrderBy(Function(Length) Length))

    End Sub

    <Theory>
    <InlineData(True, False, False)>
    <InlineData(False, True, False)>
    <InlineData(False, False, True)>
    <InlineData(True, True, True)>
    Public Sub CharactersComeFromEachChosenClassAndNoOther(ByVal LowerCase As Boolean, ByVal UpperCase As Boolean, ByVal Numbers As Boolean)

        ' Equal bounds fix the length at 300. With that many draws, a chosen class that never
        ' appears is very unlikely, so each Any check should match its flag.
        Dim Password As String = Generate(LowerCase, UpperCase, Numbers, 300, 300)
        Assert.Equal(300, Password.Length)
        Assert.True(Password.All(AddressOf Char.IsLetterOrDigit))
        Assert.Equal(LowerCase, Password.Any(AddressOf Char.IsLower))
        Assert.Equal(UpperCase, Password.Any(AddressOf Char.IsUpper))
        Assert.Equal(Numbers, Password.Any(AddressOf Char.IsDigit))

    End Sub

End Class
