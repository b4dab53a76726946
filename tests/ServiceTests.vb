''' <summary>
''' Google.GoogleSearch and AmazonJP's searches through the generated clients, against the web-service
''' stand-in that the test command starts (the process's http_proxy points the calls at it).
''' </summary>
Public Class ServiceTests

    <Fact>
    Public Sub GoogleSearchListsTheMatchesOfTheQuery()
        Dim view As DataView = Google.GoogleSearch("web site:ac.jp")
        Assert.Equal(6, view.Count)
        Assert.Equal(1, view(0)("AutoID"))
        ' ServiceStandIn counts matches exactly, so the estimate equals the six rows returned.
        Assert.Equal(6, view(0)("EstimatedTotalResultsCount"))
        Assert.Equal("http://www.joho-daigaku.ac.jp/web/02.html", view(0)("URL"))
        Assert.Equal("web site:ac.jp", view(5)("SearchQuery"))
        ' A Nothing query gives Nothing, not the empty view that an unreachable service gives
        ' further down.
        Assert.Null(Google.GoogleSearch(Nothing))
    End Sub

    <Fact>
    Public Sub GoogleSearchNumbersALaterWindowFromItsStart()
        ' The third argument is a zero-based start of 20: ServiceStandIn answers startIndex 21,
        ' and AutoID numbering starts there as well.
        Dim view As DataView = Google.GoogleSearch("web", , 20)
        Assert.Equal(21, view(0)("AutoID"))
        Assert.Equal(21, view(0)("StartIndex"))
    End Sub

    <Fact>
    Public Sub SearchBookByISBNFindsThatBook()
        Dim view As DataView = AmazonJP.SearchBookByISBN("4774120006")
        Assert.Equal(1, view.Count)
        Assert.Equal("Web API実践ガイド", view(0)("Title"))
        Assert.Equal("￥ 1,620", view(0)("AmazonPrice"))
        Assert.Null(AmazonJP.SearchBookByISBN(Nothing))
    End Sub

    <Fact>
    Public Sub SearchBooksByNodeListsTheNodeBySalesRank()
        Dim view As DataView = AmazonJP.SearchBooksByNode("492352", 1)
        Assert.Equal(9, view.Count)
        Dim ranks = (From row As DataRowView In view Select CInt(row("SalesRank"))).ToList()
        ' The ranks must already be in ascending order, checked against a sorted copy of
        ' themselves.
        Assert.Equal(ranks.OrderBy(Function(r) r), ranks)
        Assert.Equal("Visual Basic 実践講座", view(0)("Title"))
    End Sub

    <Fact>
    Public Sub SearchBooksByAuthor()
        Dim view As DataView = AmazonJP.SearchBooks("佐藤", Nothing, Nothing, Nothing, 1)
        Assert.Equal(1, view.Count)
        Assert.Equal("はじめてのWebプログラミング", view(0)("Title"))
        Assert.Null(AmazonJP.SearchBooks(Nothing, Nothing, Nothing, Nothing, 1))
    End Sub

    <Fact>
    Public Sub PowerWinsOverKeywords()
        ' When a Power string is given, ServiceStandIn ignores the keyword web, and both clauses
        ' must match the same book.
        Dim view As DataView = AmazonJP.SearchBooks(Nothing, Nothing, "web", "title:SOAP and publisher:情報科学社", 1)
        Assert.Equal(1, view.Count)
        Assert.Equal("SOAPとXMLの基礎", view(0)("Title"))
    End Sub

    <Fact>
    Public Sub ASecondPageOfBooksIsNumberedFromEleven()
        Dim view As DataView = AmazonJP.SearchBooks(Nothing, Nothing, "web", Nothing, 2)
        ' The second page skips ten books and two remain, so AutoID continues from 11 instead of
        ' restarting at 1.
        Assert.Equal(2, view.Count)
        Assert.Equal(11, view(0)("AutoID"))
    End Sub

    <Fact>
    Public Sub AnUnreachableServiceGivesNothingOrAnEmptyView()
        Dim proxy As IWebProxy = WebRequest.DefaultWebProxy
        ' Nothing listens on loopback port 9, so every service call through this proxy fails to
        ' connect; the proxy is process-wide, which is why parallel test runs are disabled for the
        ' assembly and the old proxy is restored in Finally.
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:9")
        Try
            Assert.Null(AmazonJP.SearchBooks(Nothing, Nothing, "web", Nothing, 1))
            Assert.Null(AmazonJP.SearchBookByISBN("4774120006"))
            ' The Google search turns the failure into the empty nine-column view, while both
            ' Amazon searches give Nothing.
            Dim view As DataView = Google.GoogleSearch("web")
            Assert.Equal(0, view.Count)
            Assert.Equal(9, view.Table.Columns.Count)
        Finally
            WebRequest.DefaultWebProxy = proxy
        End Try
    End Sub
End Class
