''' <summary>
''' The running site at the address in SITE: a page fetched, or its form posted back with the hidden
''' state fields of the answer before, as a browser does.
''' </summary>
Public Class Site

    Private Shared Function Client() As WebClient
        Return New WebClient With {.Encoding = Text.Encoding.UTF8}
    End Function

    Public Shared Function [Get](ByVal page As String) As String
        Using web As WebClient = Client()
            Return web.DownloadString(Environment.GetEnvironmentVariable("SITE") & page)
        End Using
    End Function

    ''' <summary>fields: name, value, name, value, ...</summary>
    Public Shared Function Post(ByVal page As String, ByVal previous As String, ByVal ParamArray fields() As String) As String
        Dim form As New Specialized.NameValueCollection
        For Each hidden As Match In Regex.Matches(previous, "<input type=""hidden"" name=""(\w+)"" id=""\w+"" value=""([^""]*)""")
            form(hidden.Groups(1).Value) = Web.HttpUtility.HtmlDecode(hidden.Groups(2).Value)
        Next
        For i As Integer = 0 To fields.Length - 1 Step 2
            form(fields(i)) = fields(i + 1)
        Next
        Using web As WebClient = Client()
            Return Text.Encoding.UTF8.GetString(web.UploadValues(Environment.GetEnvironmentVariable("SITE") & page, form))
        End Using
    End Function

    ''' <summary>The targets of the result links of a DataList.</summary>
    Public Shared Function Links(ByVal html As String) As List(Of String)
        Return (From m As Match In Regex.Matches(html, "<a href='([^']*)'>") Select m.Groups(1).Value).ToList()
    End Function
End Class
