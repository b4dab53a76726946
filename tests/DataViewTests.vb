<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The rules by which Google.GetDataView and AmazonJP.GetDataView turn the clients' results into
''' rows, fed with result objects built here.
''' </summary>
Public Class DataViewTests

    <Fact>
    Public Sub GoogleRowsAreNumberedFromTheSeedAndLeaveZeroTotalsNull()
        Dim result As New GoogleSearchResult With {.startIndex = 3, .searchQuery = "q", .resultElements = {
            New ResultElement With {.title = "a", .URL = "http://a/"}, New ResultElement With {.title = "b"}}}
        ' The first argument seeds AutoID, so the two rows get 5 and 6, while the result's
        ' startIndex of 3 is copied unchanged into every row.
        Dim view As DataView = Google.GetDataView(5, result)
        Assert.Equal(5, view(0)("AutoID"))
        Assert.Equal(6, view(1)("AutoID"))
        ' estimatedTotalResultsCount and searchTime are left at zero here and come out as DBNull,
        ' so a zero in either is taken as no value.
        Assert.Equal(DBNull.Value, view(0)("EstimatedTotalResultsCount"))
        Assert.Equal(DBNull.Value, view(1)("SearchTime"))
        Assert.Equal(3, view(1)("StartIndex"))
        Assert.Equal("q", view(1)("SearchQuery"))
        ' The second element has no URL, and its column keeps DBNull rather than an empty string.
        Assert.Equal(DBNull.Value, view(1)("URL"))
    End Sub

    <Fact>
    Public Sub NoGoogleResultGivesAnEmptyViewWithAllItsColumns()
        ' Even a Nothing result yields the full table: nine columns in this fixed order and no
        ' rows.
        Dim view As DataView = Google.GetDataView(1, Nothing)
        Assert.Equal(0, view.Count)
        Assert.Equal("AutoID EstimatedTotalResultsCount StartIndex EndIndex SearchQuery SearchTime Title URL Snippet",
                     String.Join(" ", From c As DataColumn In view.Table.Columns Select c.ColumnName))
    End Sub

    <Fact>
    Public Sub AmazonRowsGetPlaceholdersTheFirstAuthorAndThePriceOfTheFirstListing()
        Dim priced As New Offers With {.Offer = {New Offer With {.OfferListing = {New OfferListing With {.Price = New Price With {.FormattedPrice = "￥ 1,000"}}}}}}
        Dim items() As Item = {
            Nothing,
            New Item With {.ItemAttributes = New ItemAttributes With {.Author = {"first", "second"}}},
            New Item With {.ItemAttributes = New ItemAttributes, .Offers = New Offers With {.Offer = {New Offer}}},
            New Item With {.ItemAttributes = New ItemAttributes, .Offers = New Offers With {.Offer = {New Offer With {.OfferListing = {New OfferListing}}}}},
            New Item With {.ItemAttributes = New ItemAttributes, .Offers = priced, .SmallImage = New Image With {.URL = "http://img/s.jpg"},
                           .CustomerReviews = New CustomerReviews With {.AverageRating = 4.5D, .TotalReviews = "12"}}}
        Dim view As DataView = AmazonJP.GetDataView(items, 1)

        ' Five items give four rows: the Nothing item is skipped and AutoID counts only the kept
        ' rows from the seed 1, so the last row gets 4, not 5.
        Assert.Equal(4, view.Count)
        Assert.Equal(1, view(0)("AutoID"))
        Assert.Equal(4, view(3)("AutoID"))
        Assert.Equal("first", view(0)("Author"))
        Assert.Equal("No Author", view(1)("Author"))
        Assert.Equal("images/NoBookCover.jpg", view(0)("SmallImage"))
        Assert.Equal("images/NoBookCover.jpg", view(0)("LargeImage"))
        Assert.Equal("http://img/s.jpg", view(3)("SmallImage"))
        Assert.Equal("Not Listed", view(0)("ListPrice"))
        Assert.Equal("No Title", view(0)("Title"))
        ' AmazonPrice depends on how far the offer chain reaches: no Offers (row 0) or an Offer
        ' without OfferListing (row 1) gives DBNull, a listing without Price gives Not Listed, and
        ' a priced listing gives its FormattedPrice.
        Assert.Equal(DBNull.Value, view(0)("AmazonPrice"))
        Assert.Equal(DBNull.Value, view(1)("AmazonPrice"))
        Assert.Equal("Not Listed", view(2)("AmazonPrice"))
        Assert.Equal("￥ 1,000", view(3)("AmazonPrice"))
        Assert.Equal(DBNull.Value, view(0)("AverageRating"))
        ' The decimal rating 4.5 is stored as the string 4.5.
        Assert.Equal("4.5", view(3)("AverageRating"))
        Assert.Equal("12", view(3)("TotalReviews"))
    End Sub
End Class
