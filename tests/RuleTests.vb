Public Class RuleTests

    <Fact>
    Sub GetTrimStringGivesTextBetweenMarkersElseEmpty()
        Assert.Equal("b", GetTrimString("a[b]c[d]", "[", "]"))
        Assert.Equal("", GetTrimString("ab]c", "[", "]"))
        Assert.Equal("", GetTrimString("a[bc", "[", "]"))
        Assert.Equal("", GetTrimString("a]b[c", "[", "]"))
        Assert.Equal("", GetTrimString("a[]c", "[", "]"))
    End Sub

End Class
