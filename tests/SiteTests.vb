''' <summary>
''' Each page job of the site, through the running site over HTTP, with the web-service stand-in
''' behind it.
''' </summary>
Public Class SiteTests

    ''' <summary>
    ''' google2 echoes the composed query into the txtSearchTerm1 box; the pattern expects value
    ''' before name, in the order the page renders them.
    ''' </summary>
    Private Shared Function SearchTermOne(ByVal html As String) As String
        Return Regex.Match(html, "value=""([^""]*)"" name=""txtSearchTerm1""").Groups(1).Value
    End Function

    ''' <summary>
    ''' Takes the number in the first cell of each table row, which is the numbering of the result
    ''' rows.
    ''' </summary>
    Private Shared Function RowNumbers(ByVal html As String) As List(Of Integer)
        Return (From m As Match In Regex.Matches(html, "<tr>\s*<td>(\d+)</td>") Select CInt(m.Groups(1).Value)).ToList()
    End Function

    <Fact>
    Public Sub Google1SearchFillsTheResultsAndThePageList()
        ' Posting the hidden state of a fresh GET with btnSearch set acts as a click on that
        ' button.
        Dim html As String = Site.Post("google1.aspx", Site.Get("google1.aspx"), "txtSearchTerm", "web", "btnSearch", "Search")
        Assert.Equal(Enumerable.Range(1, 10), RowNumbers(html))
        ' The pattern counts only option tags that carry a value and nothing else, so an option
        ' rendered with any further attribute is not counted.
        Assert.Equal(3, Regex.Matches(html, "<option value=""\d+"">").Count)
        Assert.Contains("<td>33</td>", html)
        html = Site.Post("google1.aspx", Site.Get("google1.aspx"), "txtSearchTerm", "データベース", "btnSearch", "Search")
        ' A term that no listed page contains leaves no rows and no page options.
        Assert.Empty(RowNumbers(html))
        Assert.Equal(0, Regex.Matches(html, "<option value=""\d+"">").Count)
    End Sub

    <Fact>
    Public Sub Google1PageChoiceShowsThatPage()
        Dim searched As String = Site.Post("google1.aspx", Site.Get("google1.aspx"), "txtSearchTerm", "web", "btnSearch", "Search")
        ' Setting __EVENTTARGET to dropPages, together with the searched page's state, imitates
        ' the postback for choosing page 2, which lists rows 11 to 20.
        Dim html As String = Site.Post("google1.aspx", searched, "txtSearchTerm", "web", "dropPages", "2", "__EVENTTARGET", "dropPages")
        Assert.Equal(Enumerable.Range(11, 10), RowNumbers(html))
    End Sub

    <Fact>
    Public Sub Google2BasicSearchSendsLanguageAndSafeSearch()
        Dim page As String = Site.Get("google2.aspx")
        Dim html As String = Site.Post("google2.aspx", page, "txtSearchTerm1", "web site:example.com", "btnSearch1", "検索")
        Assert.Equal({"http://www.web-standards.example.com/", "http://www.web-standards.example.com/guide.pdf"}, Site.Links(html))
        ' chkJapanese and chkSafeSearch become lr and safeSearch: the only example.net page
        ' matching web is Japanese and adult, so it is listed with the language limit alone and
        ' dropped once safe search is on.
        html = Site.Post("google2.aspx", page, "txtSearchTerm1", "web site:example.net", "chkJapanese", "on", "chkSafeSearch", "on", "btnSearch1", "検索")
        Assert.Empty(Site.Links(html))
        html = Site.Post("google2.aspx", page, "txtSearchTerm1", "web site:example.net", "chkJapanese", "on", "btnSearch1", "検索")
        Assert.Equal({"http://adult-web.example.net/"}, Site.Links(html))
    End Sub

    ''' <summary>Forms 2 to 7: the query that each composes, and what the stand-in lists for it.</summary>
    <Theory>
    <InlineData("txtSearchTerm2", "web", "txtSite2", "webdev.co.jp", "btnSearch2", "web site:webdev.co.jp", 7, "^http://www\.webdev\.co\.jp/")>
    <InlineData("txtSearchTerm3", "web", "dropCategory3", "site:go.jp", "btnSearch3", "web site:go.jp", 6, "^http://[^/]*\.go\.jp/")>
    <InlineData("txtSearchTerm4", "web", "radlFileType3", "pdf", "btnSearch4", "web filetype:pdf", 4, "\.pdf$")>
    <InlineData("txtSearchTerm5", "web", "dropDate", "7", "btnSearch5", "web daterange:", 8, "")>
    <InlineData("txtSearchTerm6", "http://www.webdev.co.jp/", "", "", "btnSearch6", "related:http://www.webdev.co.jp/", 6, "^http://www\.webdev\.co\.jp/web/")>
    <InlineData("txtSearchTerm7", "http://www.web-kyokai.or.jp/", "", "", "btnSearch7", "link:http://www.web-kyokai.or.jp/", 9, "")>
    Public Sub Google2FormsComposeTheirQueries(ByVal termField As String, ByVal term As String, ByVal optionField As String, ByVal optionValue As String,
                                                ByVal button As String, ByVal query As String, ByVal count As Integer, ByVal pattern As String)
        ' Each case posts one form's term, option and button; the check uses StartsWith because
        ' the date form appends a range, an empty pattern matches every link, and the empty option
        ' pair of forms 6 and 7 is posted as a blank field.
        Dim html As String = Site.Post("google2.aspx", Site.Get("google2.aspx"), termField, term, optionField, optionValue, button, "検索")
        Assert.StartsWith(query, SearchTermOne(html))
        Assert.Equal(count, Site.Links(html).Count)
        Assert.All(Site.Links(html), Sub(url) Assert.Matches(pattern, url))
    End Sub

    <Fact>
    Public Sub Google2RecentPagesUseJulianDayNumbersOfTheLastDays()
        Dim html As String = Site.Post("google2.aspx", Site.Get("google2.aspx"), "txtSearchTerm5", "web", "dropDate", "30", "btnSearch5", "検索")
        Dim range As Match = Regex.Match(SearchTermOne(html), "^web daterange:(\d+)-(\d+)$")
        Dim now As Date = Date.Now
        ' The upper end must equal today's whole Julian day number, computed with the same floor
        ' formula that ServiceStandIn uses for today.
        Assert.Equal(Math.Floor(now.ToOADate() + 2415018.5), CDbl(range.Groups(2).Value))
        ' dropDate 30 puts the two ends 30 apart, so the range starts 30 days before today.
        Assert.Equal(30, CInt(range.Groups(2).Value) - CInt(range.Groups(1).Value))
    End Sub

    <Fact>
    Public Sub Google3ListsWebAndBookResultsAndMovesBothToAPage()
        Dim html As String = Site.Post("google3.aspx", Site.Get("google3.aspx"), "txtSearchTerm", "web", "btnSearch", "Search")
        ' Web and book links are told apart by amazon in the URL; ten of each appear on the first
        ' page.
        Assert.Equal(10, Site.Links(html).Where(Function(url) Not url.Contains("amazon")).Count())
        Assert.Equal(10, Site.Links(html).Where(Function(url) url.Contains("amazon")).Count())
        Assert.Contains("images/NoBookCover.jpg", html)
        ' Choosing page 2 moves both lists: the web results start at the eleventh match, and only
        ' two books remain for the second book page.
        html = Site.Post("google3.aspx", html, "txtSearchTerm", "web", "dropPages", "2", "__EVENTTARGET", "dropPages")
        Assert.Equal("http://www.webdev.co.jp/web/11.pdf", Site.Links(html)(0))
        Assert.Equal(2, Site.Links(html).Where(Function(url) url.Contains("amazon")).Count())
        html = Site.Post("google3.aspx", Site.Get("google3.aspx"), "txtSearchTerm", "データベース", "btnSearch", "Search")
        ' データベース matches no page but one book, whose link is the detail URL built from its ASIN.
        Assert.Equal({"http://www.amazon.co.jp/exec/obidos/ASIN/4778139186/"}, Site.Links(html))
    End Sub

    <Fact>
    Public Sub RssFeedHasOneItemPerResult()
        Dim feed As New Xml.XmlDocument
        feed.LoadXml(Site.Get("GoogleRssFeed.aspx"))
        Assert.Equal("2.0", feed.DocumentElement.GetAttribute("version"))
        ' Fetched with no query string, the feed still searches rss with a daterange and names
        ' that query in its channel title.
        Assert.StartsWith("Google Search Criteria (rss daterange:", feed.SelectSingleNode("/rss/channel/title").InnerText)
        Assert.Equal(3, feed.SelectNodes("/rss/channel/item").Count)
        Assert.Equal("http://blog.rss-labo.jp/entry/1.html", feed.SelectSingleNode("/rss/channel/item/link").InnerText)
    End Sub
End Class
