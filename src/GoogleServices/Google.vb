' Runs a Google web search and returns the hits as a DataView for binding. GoogleSearch calls the
' search service and passes the result to GetDataView, which fills a table from CreateDataTable
' with one row per hit, numbered from start + 1. Unlike the Amazon searches, a failed call still
' yields an empty view; only a Nothing query returns Nothing.
Imports wd02.GoogleApi
Imports System.Data


Namespace GoogleServices
Public Class Google
	''' <summary>
	''' By default this asks for ten results from offset 0, with filtering on and results limited to
	''' the lang_ja language restriction.
	''' </summary>
	Public Shared Function GoogleSearch(ByVal query As String, Optional ByVal key As String = "YOUR_GOOGLE_API_KEY", Optional ByVal start As Integer = 0, Optional ByVal maxResults As Integer = 10, Optional ByVal filter As Boolean = True, Optional ByVal restrict As String = "", Optional ByVal safeSearch As Boolean = False, Optional ByVal languageRestrict As String = "lang_ja", Optional ByVal inputEncoding As String = "", Optional ByVal outputEncoding As String = "") As DataView

		If query Is Nothing Then Return Nothing

		Dim gss As New GoogleSearchService
        Dim gsr As GoogleSearchResult = Nothing

        Try
			gsr = gss.doGoogleSearch(key, query, start, maxResults, filter, restrict, safeSearch, languageRestrict, inputEncoding, outputEncoding)
		Catch ex As Exception
		End Try

		' The seed is start + 1, so a search from offset 20 numbers its rows from 21.
		Return GetDataView(start + 1, gsr)
	End Function

    Public Shared Function GetDataView(ByVal seed As Integer, ByVal results As GoogleSearchResult) As DataView

        Dim row As DataRow
        Dim resultElement As ResultElement
        Dim dt As DataTable = CreateDataTable(seed)

		If (Not results Is Nothing) Then
            For i As Integer = 0 To results.resultElements.GetUpperBound(0)

				row = dt.NewRow()
				' The summary fields are copied onto every row. Zero values are left DBNull rather
				' than stored as 0.
				If results.estimatedTotalResultsCount <> 0 Then row("EstimatedTotalResultsCount") = results.estimatedTotalResultsCount
				If results.startIndex <> 0 Then row("StartIndex") = results.startIndex
				If results.endIndex <> 0 Then row("EndIndex") = results.endIndex
				If Not results.searchQuery Is Nothing Then row("SearchQuery") = results.searchQuery
				If results.searchTime <> 0 Then row("SearchTime") = results.searchTime.ToString

                resultElement = results.resultElements(i)
                With resultElement

                    If Not .title Is Nothing Then row("Title") = .title

                    If Not .URL Is Nothing Then row("URL") = .URL

                    If Not .snippet Is Nothing Then row("Snippet") = .snippet

                End With

                dt.Rows.Add(row)

            Next

		End If

		Return New DataView(dt)
	End Function

	''' <summary>
	''' Columns match what GetDataView writes: AutoID counts up from seed, the three count fields
	''' are integers, and the rest are strings.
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

		colList.Add(New DataColumn("EstimatedTotalResultsCount", GetType(System.Int32)))
		colList.Add(New DataColumn("StartIndex", GetType(System.Int32)))
		colList.Add(New DataColumn("EndIndex", GetType(System.Int32)))
		colList.Add(New DataColumn("SearchQuery", GetType(System.String)))
		colList.Add(New DataColumn("SearchTime", GetType(System.String)))

		colList.Add(New DataColumn("Title", GetType(System.String)))
		colList.Add(New DataColumn("URL", GetType(System.String)))
		colList.Add(New DataColumn("Snippet", GetType(System.String)))

		Return dt
	End Function
End Class

End Namespace
