''' <summary>
''' Checks that GetTrimString returns the text after the first opening marker up to the next closing
''' one, and empty when a marker is missing, out of order or encloses nothing; and that Double mode
''' separates 2.0 from 2.3.
''' </summary>
Public Class RuleTests

    <Fact>
    Sub GetTrimStringGivesTextBetweenMarkersElseEmpty()
        Assert.Equal("b", GetTrimString("a[b]c[d]", "[", "]"))
        Assert.Equal("", GetTrimString("ab]c", "[", "]"))
        Assert.Equal("", GetTrimString("a[bc", "[", "]"))
        Assert.Equal("", GetTrimString("a]b[c", "[", "]"))
        Assert.Equal("", GetTrimString("a[]c", "[", "]"))
    End Sub

    <Fact>
    Sub ComparerOrdersDoublesLessThanHalfApart()
        Dim Comparer As New ListViewItemComparer(0, SortOrder.Ascending, ListViewItemComparer.ComparerMode.Double)
        Assert.True(Comparer.Compare(New ListViewItem("2.3"), New ListViewItem("2.0")) > 0)
        Assert.True(Comparer.Compare(New ListViewItem("2.0"), New ListViewItem("2.3")) < 0)
    End Sub

End Class
