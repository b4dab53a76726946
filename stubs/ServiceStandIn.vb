' Stand-in for the two SOAP services that the site calls and that are gone: the Google SOAP Search
' API (doGoogleSearch at http://api.google.com/search/beta2) and Amazon's E-Commerce Service, Japan,
' 2005-10-05 (ItemSearch and ItemLookup at http://soap.amazon.co.jp/onca/soap). It is not part of
' the site. It listens on 127.0.0.1, on the port given as its argument, as the HTTP proxy that the
' site's Mono process reaches through http_proxy; it answers those two hosts itself, searching the
' pages in pages.tsv and the books in books.tsv, and refuses every other host.
Module ServiceStandIn
    Private Const AmazonNamespace As String = "http://webservices.amazon.com/AWSECommerceService/2005-10-05"

    Private Class Page
        Public Url, Host, Language, Title, Text As String
        Public Age As Integer
        Public Adult As Boolean
        Public Links() As String
    End Class

    Private Class Book
        Public Asin, Title, Publisher, Binding, Published, ListPrice, OfferPrice, Rating, Reviews As String
        Public SalesRank As Integer
        Public Authors(), Nodes(), Images() As String
    End Class

    Private Pages As List(Of Page)
    Private Books As List(Of Book)

    Sub Main(ByVal args() As String)
        Pages = (From f In ReadTable("pages.tsv") Select New Page With {.Url = f(0), .Host = New Uri(f(0)).Host, .Language = f(1), .Age = CInt(f(2)), .Adult = f(3) = "1", .Title = f(4), .Text = f(5), .Links = f(6).Split(","c, StringSplitOptions.RemoveEmptyEntries)}).ToList()
        Books = (From f In ReadTable("books.tsv") Select New Book With {.Asin = f(0), .Title = f(1), .Authors = f(2).Split(";"c), .Publisher = f(3), .Binding = f(4), .Published = f(5), .ListPrice = f(6), .OfferPrice = f(7), .SalesRank = CInt(f(8)), .Nodes = f(9).Split(" "c), .Images = f(10).Split(" "c), .Rating = f(11), .Reviews = f(12)}).ToList()
        Dim listener As New TcpListener(IPAddress.Loopback, Integer.Parse(args(0)))
        listener.Start()
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Threading.ThreadPool.QueueUserWorkItem(Sub() Serve(client))
        Loop
    End Sub

    Private Function ReadTable(ByVal name As String) As IEnumerable(Of String())
        Return File.ReadAllLines(Path.Combine(AppContext.BaseDirectory, name)).Skip(1).Select(Function(line) line.Split(ControlChars.Tab))
    End Function

    ''' <summary>
    ''' Reads one proxied request (absolute URL in the request line), answers it and closes the
    ''' connection.
    ''' </summary>
    Private Sub Serve(ByVal client As TcpClient)
        Using client
            Dim stream As NetworkStream = client.GetStream()
            Dim head As New MemoryStream
            Do Until head.Length >= 4 AndAlso Encoding.ASCII.GetString(head.ToArray(), CInt(head.Length) - 4, 4) = vbCrLf & vbCrLf
                Dim b As Integer = stream.ReadByte()
                If b < 0 Then Return
                head.WriteByte(CByte(b))
            Loop
            Dim lines() As String = Encoding.ASCII.GetString(head.ToArray()).Split(New String() {vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
            Dim target As String = lines(0).Split(" "c)(1)
            Dim length As Integer = 0
            For Each line As String In lines.Skip(1)
                Dim name As String = line.Split(":"c)(0).Trim().ToLowerInvariant()
                If name = "content-length" Then length = Integer.Parse(line.Substring(line.IndexOf(":"c) + 1).Trim())
                If name = "expect" Then Send(stream, "100 Continue", Nothing)
            Next
            Dim body(length - 1) As Byte
            Dim read As Integer = 0
            Do While read < length
                Dim n As Integer = stream.Read(body, read, length - read)
                If n = 0 Then Return
                read += n
            Loop
            Dim host As String = If(target.StartsWith("http://"), New Uri(target).Host, "")
            If host <> "api.google.com" AndAlso host <> "soap.amazon.co.jp" Then
                Send(stream, "502 Bad Gateway", Nothing)
                Return
            End If
            Try
                Dim request As XElement = XDocument.Parse(Encoding.UTF8.GetString(body)).Root.Elements().First(Function(e) e.Name.LocalName = "Body").Elements().First()
                Send(stream, "200 OK", If(host = "api.google.com", DoGoogleSearch(request), AmazonOperation(request)))
            Catch ex As Exception
                ' Any failure answers 500 with an empty body, whereas a SOAP service answers 500
                ' with a Fault element inside the envelope.
                Send(stream, "500 Internal Server Error", Nothing)
            End Try
        End Using
    End Sub

    Private Sub Send(ByVal stream As Stream, ByVal status As String, ByVal answer As XElement)
        Dim body() As Byte = New Byte() {}
        If answer IsNot Nothing Then
            Dim envelope = <SOAP-ENV:Envelope xmlns:SOAP-ENV="http://schemas.xmlsoap.org/soap/envelope/" xmlns:xsd="http://www.w3.org/2001/XMLSchema"><SOAP-ENV:Body><%= answer %></SOAP-ENV:Body></SOAP-ENV:Envelope>
            body = Encoding.UTF8.GetBytes(envelope.ToString(SaveOptions.DisableFormatting))
        End If
        Dim head As String = "HTTP/1.1 " & status & vbCrLf
        If Not status.StartsWith("100") Then head &= "Content-Type: text/xml; charset=utf-8" & vbCrLf & "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf
        Dim bytes() As Byte = Encoding.ASCII.GetBytes(head & vbCrLf)
        stream.Write(bytes, 0, bytes.Length)
        stream.Write(body, 0, body.Length)
    End Sub

    Private Function Arg(ByVal parent As XElement, ByVal name As String) As String
        Dim found As XElement = parent.Elements().FirstOrDefault(Function(e) e.Name.LocalName = name)
        Return If(found Is Nothing, "", found.Value)
    End Function

    Private Function Bare(ByVal url As String) As String
        Return url.ToLowerInvariant().Replace("http://", "").TrimEnd("/"c)
    End Function

    ''' <summary>
    ''' doGoogleSearch: all plain words of q in the title or text; site:, filetype:, daterange: (in
    ''' Julian day numbers, a page's day being today's less its age), link: and related:; lr lang_ja
    ''' keeps Japanese pages and safeSearch drops adult ones.
    ''' </summary>
    Private Function DoGoogleSearch(ByVal request As XElement) As XElement
        Dim watch As Stopwatch = Stopwatch.StartNew()
        Dim q As String = Arg(request, "q")
        ' Only q, start, safeSearch, lr and maxResults are read; the key, filter, restrict, ie and
        ' oe arguments are ignored, whereas the public Google service refused a call without a
        ' valid key with a SOAP fault.
        Dim start As Integer = CInt(Arg(request, "start"))
        Dim safeSearch As Boolean = Boolean.Parse(Arg(request, "safeSearch"))
        Dim languageJapanese As Boolean = Arg(request, "lr") = "lang_ja"
        Dim today As Integer = CInt(Math.Floor(Date.Now.ToOADate() + 2415018.5))
        Dim found As List(Of Page) = Pages.Where(Function(p) (Not languageJapanese OrElse p.Language = "ja") AndAlso Not (safeSearch AndAlso p.Adult)).ToList()
        For Each word As String In q.Split(" "c, StringSplitOptions.RemoveEmptyEntries)
            Dim colon As Integer = word.IndexOf(":"c)
            Dim value As String = word.Substring(colon + 1).ToLowerInvariant()
            Select Case If(colon > 0, word.Substring(0, colon).ToLowerInvariant(), "")
                Case "site"
                    found = found.Where(Function(p) p.Host = value OrElse p.Host.EndsWith("." & value)).ToList()
                Case "filetype"
                    found = found.Where(Function(p) New Uri(p.Url).AbsolutePath.ToLowerInvariant().EndsWith("." & value)).ToList()
                Case "daterange"
                    Dim first As Integer = CInt(value.Split("-"c)(0)), last As Integer = CInt(value.Split("-"c)(1))
                    found = found.Where(Function(p) today - p.Age >= first AndAlso today - p.Age <= last).ToList()
                Case "link"
                    found = found.Where(Function(p) p.Links.Any(Function(l) Bare(l) = Bare(value))).ToList()
                Case "related"
                    found = found.Where(Function(p) p.Host = Bare(value).Split("/"c)(0) AndAlso Bare(p.Url) <> Bare(value)).ToList()
                Case Else
                    found = found.Where(Function(p) (p.Title & " " & p.Text).IndexOf(word, StringComparison.OrdinalIgnoreCase) >= 0).ToList()
            End Select
        Next
        ' maxResults is used as given with no upper bound, while the public Google service allowed
        ' at most ten results a call.
        Dim window As List(Of Page) = found.Skip(start).Take(CInt(Arg(request, "maxResults"))).ToList()
        ' The snippet carries the page's whole text and the total count is exact, where the public
        ' service returned a short excerpt and an estimate.
        Return <ns1:doGoogleSearchResponse SOAP-ENV:encodingStyle="http://schemas.xmlsoap.org/soap/encoding/" xmlns:SOAP-ENV="http://schemas.xmlsoap.org/soap/envelope/" xmlns:ns1="urn:GoogleSearch">
                   <return xsi:type="ns1:GoogleSearchResult">
                       <resultElements xsi:type="SOAP-ENC:Array" SOAP-ENC:arrayType=<%= "ns1:ResultElement[" & window.Count & "]" %> xmlns:SOAP-ENC="http://schemas.xmlsoap.org/soap/encoding/">
                           <%= From p In window Select <item xsi:type="ns1:ResultElement"><snippet xsi:type="xsd:string"><%= p.Text %></snippet><title xsi:type="xsd:string"><%= p.Title %></title><URL xsi:type="xsd:string"><%= p.Url %></URL></item> %>
                       </resultElements>
                       <estimatedTotalResultsCount xsi:type="xsd:int"><%= found.Count %></estimatedTotalResultsCount>
                       <searchQuery xsi:type="xsd:string"><%= q %></searchQuery>
                       <startIndex xsi:type="xsd:int"><%= start + 1 %></startIndex>
                       <endIndex xsi:type="xsd:int"><%= start + window.Count %></endIndex>
                       <searchTime xsi:type="xsd:double"><%= watch.Elapsed.TotalSeconds.ToString("R", CultureInfo.InvariantCulture) %></searchTime>
                   </return>
               </ns1:doGoogleSearchResponse>
    End Function

    ''' <summary>
    ''' ItemLookup: the books whose ASIN is among ItemId. ItemSearch: Keywords (title, authors or
    ''' publisher), Title, Author, or Power's "field:value and ..." clauses, BrowseNode, Sort
    ''' salesrank, and ten books a page from ItemPage.
    ''' </summary>
    Private Function AmazonOperation(ByVal operation As XElement) As XElement
        Dim request As XElement = operation.Elements().First(Function(e) e.Name.LocalName = "Request")
        Dim found As IEnumerable(Of Book)
        If operation.Name.LocalName = "ItemLookup" Then
            Dim ids = (From e In request.Elements() Where e.Name.LocalName = "ItemId" Select e.Value).ToList()
            found = Books.Where(Function(b) ids.Contains(b.Asin))
        Else
            Dim clauses As New List(Of String())
            If Arg(request, "Power") <> "" Then
                For Each clause As String In Arg(request, "Power").Split(New String() {" and "}, StringSplitOptions.RemoveEmptyEntries)
                    clauses.Add(New String() {clause.Split(":"c)(0).Trim().ToLowerInvariant(), clause.Substring(clause.IndexOf(":"c) + 1).Trim()})
                Next
            Else
                For Each field As String In New String() {"Keywords", "Title", "Author"}
                    If Arg(request, field) <> "" Then clauses.Add(New String() {field.ToLowerInvariant(), Arg(request, field)})
                Next
            End If
            found = Books.Where(Function(b) clauses.All(Function(c) Matches(b, c(0), c(1))))
            Dim node As String = Arg(request, "BrowseNode")
            If node <> "" Then found = found.Where(Function(b) b.Nodes.Contains(node))
            If Arg(request, "Sort") = "salesrank" Then found = found.OrderBy(Function(b) b.SalesRank)
            Dim page As Integer = If(Arg(request, "ItemPage") = "", 1, CInt(Arg(request, "ItemPage")))
            found = found.Skip((page - 1) * 10).Take(10)
        End If
        ' The answer holds only Items with Item elements: the OperationRequest, Items/Request,
        ' TotalResults and TotalPages parts of the public Amazon answer are left out, and no
        ' access key is checked.
        Dim answer = <Response><Items><%= From b In found Select ItemXml(b) %></Items></Response>
        For Each e As XElement In answer.DescendantsAndSelf()
            e.Name = XName.Get(e.Name.LocalName, AmazonNamespace)
        Next
        answer.Name = XName.Get(operation.Name.LocalName & "Response", AmazonNamespace)
        Return answer
    End Function

    Private Function Matches(ByVal b As Book, ByVal field As String, ByVal value As String) As Boolean
        Dim text As String
        Select Case field
            Case "title" : text = b.Title
            Case "author" : text = String.Join(" ", b.Authors)
            Case "publisher" : text = b.Publisher
            Case "keywords" : text = b.Title & " " & String.Join(" ", b.Authors) & " " & b.Publisher
            Case Else : Return False
        End Select
        Return text.IndexOf(value, StringComparison.OrdinalIgnoreCase) >= 0
    End Function

    Private Function ItemXml(ByVal b As Book) As XElement
        Return <Item>
                   <ASIN><%= b.Asin %></ASIN>
                   <DetailPageURL><%= "http://www.amazon.co.jp/exec/obidos/ASIN/" & b.Asin & "/" %></DetailPageURL>
                   <SalesRank><%= b.SalesRank %></SalesRank>
                   <%= If(b.Images(0) = "", Nothing, {<SmallImage><URL><%= b.Images(0) %></URL></SmallImage>, <MediumImage><URL><%= b.Images(1) %></URL></MediumImage>, <LargeImage><URL><%= b.Images(2) %></URL></LargeImage>}) %>
                   <ItemAttributes>
                       <%= From a In b.Authors Select <Author><%= a %></Author> %>
                       <Binding><%= b.Binding %></Binding>
                       <ListPrice><FormattedPrice><%= b.ListPrice %></FormattedPrice></ListPrice>
                       <PublicationDate><%= b.Published %></PublicationDate>
                       <Publisher><%= b.Publisher %></Publisher>
                       <Title><%= b.Title %></Title>
                   </ItemAttributes>
                   <%= If(b.OfferPrice = "", Nothing, <Offers><Offer><OfferListing><Price><FormattedPrice><%= b.OfferPrice %></FormattedPrice></Price></OfferListing></Offer></Offers>) %>
                   <%= If(b.Rating = "", Nothing, <CustomerReviews><AverageRating><%= b.Rating %></AverageRating><TotalReviews><%= b.Reviews %></TotalReviews></CustomerReviews>) %>
               </Item>
    End Function
End Module
