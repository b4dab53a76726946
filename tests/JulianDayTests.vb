''' <summary>
''' The Julian day numbers of google2's recent-pages search and of the feed, and the feed's days.
''' </summary>
Public Class JulianDayTests

    <Fact>
    Public Sub BothPagesGiveTheWholeJulianDayNumber()
        ' year, month, day, hour, and the whole number of its Julian date
        Dim cases(,) As Integer = {{2000, 1, 1, 12, 2451545}, {2000, 1, 2, 6, 2451545}, {2006, 3, 15, 18, 2453810}, {1999, 7, 20, 9, 2451379}}
        For i As Integer = 0 To cases.GetUpperBound(0)
            Assert.Equal(cases(i, 4), New Google2().g2j(cases(i, 0), cases(i, 1), cases(i, 2), cases(i, 3), 0, 0))
            Assert.Equal(cases(i, 4), New GoogleRssFeed().g2j(cases(i, 0), cases(i, 1), cases(i, 2), cases(i, 3), 0, 0))
        Next
    End Sub

    <Fact>
    Public Sub TheFeedListsTheResultsOfItsLastDays()
        Dim links = Function(days As Integer) As String()
                        Dim feed As New Xml.XmlDocument
                        feed.LoadXml(Site.Get("GoogleRssFeed.aspx?q=rss&d=" & days))
                        Return (From link As Xml.XmlNode In feed.SelectNodes("/rss/channel/item/link") Select link.InnerText).ToArray()
                    End Function
        Assert.Equal({"http://blog.rss-labo.jp/entry/1.html", "http://blog.rss-labo.jp/entry/2.html"}, links(1))
        Assert.Equal(Enumerable.Range(1, 5).Select(Function(n) "http://blog.rss-labo.jp/entry/" & n & ".html"), links(30))
    End Sub
End Class
