' Queries the Amazon product service for books and flattens the returned items into a DataView for
' page binding. Each of the three search functions builds a request, wraps it in a one-element
' request array with the subscription id, calls the service, and passes the first item list of the
' response to GetDataView with a row-number seed. GetDataView fills a table shaped by
' CreateDataTable, whose AutoID column numbers the rows from that seed. When the call fails or no
' response comes back, the search functions return Nothing rather than an empty view.
Imports wd02.AmazonApi
Imports System.Data


Namespace AmazonServices
Public Class AmazonJP
	Private Const SubscriptionId As String = "YOUR_AMAZON_SUBSCRIPTION_ID"

	''' <summary>
	''' Looks up one item by its ISBN, sent as the item id, and returns its row numbered from 1. A
	''' Nothing ISBN returns Nothing without calling the service.
	''' </summary>
	Public Shared Function SearchBookByISBN(ByVal isbn As String) As DataView

		If isbn Is Nothing Then Return Nothing

		Dim svc As New AWSECommerceService

		Dim ItemLkReq As New ItemLookupRequest


		With ItemLkReq
			.ItemId = New String() {isbn}
			' Asks for every response group so that the image, price, rank and review fields read
			' by GetDataView can be filled; all three searches use the same list.
			.ResponseGroup = New String() {"Small", "Medium", "Large", "Images", "ItemAttributes", "OfferFull", "SalesRank", "Reviews"}
		End With

		Dim itemLkup As New ItemLookup

		With itemLkup
			.SubscriptionId = SubscriptionId
			' The service takes an array of requests. Only this one is sent, and only the first
			' item list of the response is read later.
			.Request = New wd02.AmazonApi.ItemLookupRequest(0) {ItemLkReq}
		End With

		Dim resp As ItemLookupResponse = Nothing

		' Any exception from the call is swallowed and resp stays Nothing, which the check below
		' turns into a Nothing result for the caller.
		Try
			svc.Timeout = 5000
			resp = svc.ItemLookup(itemLkup)
		Catch
		End Try

		If resp Is Nothing Then Return Nothing

		Return GetDataView(resp.Items(0).Item, 1)
	End Function

	''' <summary>
	''' Lists books under a browse node, ordered by sales rank, one result page at a time; page is
	''' passed straight through as the item page.
	''' </summary>
	Public Shared Function SearchBooksByNode(ByVal CategoryId As String, ByVal page As Integer) As DataView

        Dim svc As New AWSECommerceService

        Dim ItemSrRequest As New ItemSearchRequest


		With ItemSrRequest
			.SearchIndex = "Books"
			.Sort = "salesrank"
			.ResponseGroup = New String() {"Small", "Medium", "Large", "Images", "ItemAttributes", "OfferFull", "SalesRank", "Reviews"}
			.BrowseNode = CategoryId
			.ItemPage = page
		End With

		Dim ItemSearch As New ItemSearch

		With ItemSearch
			.SubscriptionId = SubscriptionId
            .Request = New wd02.AmazonApi.ItemSearchRequest(0) {ItemSrRequest}
		End With

		Dim resp As ItemSearchResponse = Nothing

        Dim seed As Integer

		Try
			svc.Timeout = 5000
			resp = svc.ItemSearch(ItemSearch)
		Catch
		End Try

		If resp Is Nothing Then Return Nothing

		' Continues the numbering from earlier pages at ten rows per page: page 3 gives (3 - 1) *
		' 10 + 1 = 21, so its rows are 21, 22 and so on.
		seed = (page - 1) * 10 + 1

		Return GetDataView(resp.Items(0).Item, seed)
	End Function

    ''' <summary>
    ''' Searches books either by a raw power query or by any mix of author, title and keywords. If
    ''' all four are Nothing, it returns Nothing without calling the service.
    ''' </summary>
    Public Shared Function SearchBooks(ByVal Author As String, _
    ByVal Title As String, ByVal Keywords As String, ByVal PowerSearch As String, ByVal page As Integer) As DataView

        If (PowerSearch Is Nothing) AndAlso (Author Is Nothing) AndAlso (Title Is Nothing) AndAlso (Keywords Is Nothing) Then Return Nothing

        Dim svc As New AWSECommerceService

        Dim ItemSrRequest As New ItemSearchRequest

        With ItemSrRequest
            .SearchIndex = "Books"
            .ResponseGroup = New String() {"Small", "Medium", "Large", "Images", "ItemAttributes", "OfferFull", "SalesRank", "Reviews"}

            ' A power query wins: when it is given, Author, Title and Keywords are ignored even if
            ' set. Only non-Nothing fields are set, so an empty string is still sent to the
            ' service.
            If Not PowerSearch Is Nothing Then
                .Power = PowerSearch
            Else
                If Not Author Is Nothing Then .Author = Author
                If Not Title Is Nothing Then .Title = Title
                If Not Keywords Is Nothing Then .Keywords = Keywords
            End If

            .ItemPage = page
        End With

        Dim ItemSearch As New ItemSearch

        With ItemSearch
            .SubscriptionId = SubscriptionId
            .Request = New wd02.AmazonApi.ItemSearchRequest(0) {ItemSrRequest}
        End With

        Dim resp As ItemSearchResponse = Nothing
        Dim seed As Integer

        Try
            svc.Timeout = 5000
            resp = svc.ItemSearch(ItemSearch)
        Catch
        End Try

        If resp Is Nothing Then Return Nothing

        ' Uses the same numbering as SearchBooksByNode, so page 1 starts at 1 and page 2 at 11.
        seed = (page - 1) * 10 + 1

        Return GetDataView(resp.Items(0).Item, seed)
    End Function

	''' <summary>
	''' Turns each non-Nothing item into one row. Nothing items are skipped and take no AutoID, so
	''' the numbering stays consecutive. A Nothing array yields an empty view that still has all the
	''' columns.
	''' </summary>
	Public Shared Function GetDataView(ByVal results() As Item, ByVal seed As Integer) As DataView

		Dim row As DataRow
        Dim dt As DataTable = CreateDataTable(seed)

		If (Not results Is Nothing) Then

			For Each result As Item In results

				If Not result Is Nothing Then
					row = dt.NewRow()

                    ' ASIN, SalesRank, AmazonURL and Binding stay DBNull when absent. The image
                    ' and text fields below get a placeholder image path or fixed text instead.
                    If Not result.ASIN Is Nothing Then row("ASIN") = result.ASIN

                    If Not result.SalesRank Is Nothing Then row("SalesRank") = result.SalesRank

                    If Not result.DetailPageURL Is Nothing Then row("AmazonURL") = result.DetailPageURL

                    If Not result.SmallImage Is Nothing Then
                        row("SmallImage") = result.SmallImage.URL
                    Else
                        row("SmallImage") = "images/NoBookCover.jpg"
                    End If

                    If Not result.MediumImage Is Nothing Then
                        row("MediumImage") = result.MediumImage.URL
                    Else
                        row("MediumImage") = "images/NoBookCover.jpg"
                    End If

                    If Not result.LargeImage Is Nothing Then
                        row("LargeImage") = result.LargeImage.URL
                    Else
                        row("LargeImage") = "images/NoBookCover.jpg"
                    End If

                    If Not result.ItemAttributes.Binding Is Nothing Then row("Binding") = result.ItemAttributes.Binding

                    If Not result.ItemAttributes.PublicationDate Is Nothing Then
                        row("PublicationDate") = result.ItemAttributes.PublicationDate
                    Else
                        row("PublicationDate") = "No PublicationDate"
                    End If

                    If Not result.ItemAttributes.Publisher Is Nothing Then
                        row("Publisher") = result.ItemAttributes.Publisher
                    Else
                        row("Publisher") = "No Publisher"
                    End If

                    If Not result.ItemAttributes.ListPrice Is Nothing Then
                        row("ListPrice") = result.ItemAttributes.ListPrice.FormattedPrice
                    Else
                        row("ListPrice") = "Not Listed"
                    End If

                    If Not result.ItemAttributes.Title Is Nothing Then
                        row("Title") = result.ItemAttributes.Title
                    Else
                        row("Title") = "No Title"
                    End If

                    If Not result.ItemAttributes.Author Is Nothing Then
                        ' Only the first listed author is stored.
                        row("Author") = result.ItemAttributes.Author(0)
                    Else
                        row("Author") = "No Author"
                    End If

                    ' Only the first listing of the first offer is read. AmazonPrice is set to Not
                    ' Listed only when that listing exists without a price, and it stays DBNull
                    ' when there are no offers or no listings.
                    If Not result.Offers Is Nothing Then
                        Dim myOffer As Offer() = result.Offers.Offer
                        If Not myOffer Is Nothing Then
                            If Not myOffer(0).OfferListing Is Nothing Then
                                If Not myOffer(0).OfferListing(0).Price Is Nothing Then
                                    row("AmazonPrice") = myOffer(0).OfferListing(0).Price.FormattedPrice
                                Else
                                    row("AmazonPrice") = "Not Listed"
                                End If

                            End If
                        End If
                    End If

                    If Not result.CustomerReviews Is Nothing Then
                        ' Rating and review count are stored as text because every column except
                        ' AutoID is a string.
                        row("AverageRating") = result.CustomerReviews.AverageRating.ToString
                        row("TotalReviews") = result.CustomerReviews.TotalReviews.ToString
                    End If

                    ' Adding the row is what assigns its AutoID from the column's counter.
                    dt.Rows.Add(row)

                End If
            Next

		End If

		Return New DataView(dt)
	End Function

	''' <summary>
	''' Builds the empty table that GetDataView fills: an AutoID column that starts at seed and
	''' steps by 1, then string columns for every book field, so prices and dates are kept as the
	''' service formatted them.
	''' </summary>
	Public Shared Function CreateDataTable(ByVal seed As Integer) As DataTable

		Dim dt As New DataTable
		Dim col As DataColumn
		Dim colList As DataColumnCollection

		colList = dt.Columns

		' デフォルトのインデックスを作成するための列を追加
		col = New DataColumn
		col.DataType = System.Type.GetType("System.Int32")
		col.ColumnName = "AutoID"
		col.AutoIncrement = True
		col.AutoIncrementSeed = seed
		col.AutoIncrementStep = 1

		colList.Add(col)

        colList.Add(New DataColumn("ASIN", GetType(System.String)))
		colList.Add(New DataColumn("SmallImage", GetType(System.String)))
		colList.Add(New DataColumn("MediumImage", GetType(System.String)))
		colList.Add(New DataColumn("LargeImage", GetType(System.String)))
		colList.Add(New DataColumn("AmazonURL", GetType(System.String)))
		colList.Add(New DataColumn("Title", GetType(System.String)))
		colList.Add(New DataColumn("Author", GetType(System.String)))
		colList.Add(New DataColumn("ListPrice", GetType(System.String)))
		colList.Add(New DataColumn("SalesRank", GetType(System.String)))
		colList.Add(New DataColumn("PublicationDate", GetType(System.String)))
		colList.Add(New DataColumn("Publisher", GetType(System.String)))
		colList.Add(New DataColumn("Binding", GetType(System.String)))
		colList.Add(New DataColumn("AverageRating", GetType(System.String)))
        colList.Add(New DataColumn("TotalReviews", GetType(System.String)))
        colList.Add(New DataColumn("ProductGroup", GetType(System.String)))
        colList.Add(New DataColumn("AmazonPrice", GetType(System.String)))

		Return dt
	End Function

End Class
End Namespace
