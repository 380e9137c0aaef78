''' <summary>
''' Checks MainForm2's helpers and two shared lookups against fixed values or ranges; helpers on the
''' form get a fresh form per test, disposed by Using, while ResourceNameMapper and ImageResources
''' need no form.
''' </summary>
Public Class HelperTests
    <Fact>
    Public Sub ComputeMd5HashGivesUppercaseHexOrEmpty()
        Using form As New MainForm2
            ' The expected value is the known MD5 of "abc" as uppercase hex without separators;
            ' null gives an empty string, not an exception.
            Assert.Equal("900150983CD24FB0D6963F7D28E17F72", form.ComputeMd5Hash("abc"))
            Assert.Equal("", form.ComputeMd5Hash(Nothing))
        End Using
    End Sub

    <Fact>
    Public Sub NextEvenRandomIsEvenFromTwoToTwelve()
        Using form As New MainForm2
            For i As Integer = 1 To 50
                Dim x As Integer = form.NextEvenRandom()
                Assert.InRange(x, 2, 12)
                Assert.Equal(0, x Mod 2)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub MapResourceNameMapsKnownKeysAndFallsBack()
        Assert.Equal("k", ResourceNameMapper.MapResourceName("@cl40"))
        Assert.Equal("l", ResourceNameMapper.MapResourceName("unknown"))
    End Sub

    <Fact>
    Public Sub SplashBackgroundIsThere()
        Assert.IsType(Of System.Drawing.Bitmap)(ImageResources.PictureJ)
    End Sub

    <Fact>
    Public Sub RandomUpperLettersOfLengthGivesThatManyLettersFromAToZ()
        Using form As New MainForm2
            Dim letters As String = String.Concat(Enumerable.Range(0, 200).Select(Function(i) form.RandomUpperLettersOfLength(5)))
            Assert.Equal(1000, letters.Length)
            Assert.All(letters, Sub(c) Assert.InRange(c, "A"c, "Z"c))
            ' 200 calls of 5 letters give 1000 characters; requiring a Z shows the top of the
            ' range is reachable.
            Assert.Contains("Z", letters)
        End Using
    End Sub
End Class
