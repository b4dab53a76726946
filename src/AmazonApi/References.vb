Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace AmazonApi
    
    ''' <summary>
    ''' Proxy for the whole service. Each operation hands its request object to the base class,
    ''' which serializes it into a SOAP envelope, posts it to Url and deserializes the reply. The
    ''' XmlInclude list registers these array types with the serializer so that members typed as
    ''' Object can carry them. Serializing an array type that is not listed here or reachable from
    ''' the declared types fails with an InvalidOperationException.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="AWSECommerceServiceBinding", [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(TransactionItem())),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BrowseNode())),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CartAddRequestItem())),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ImageSet())),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ItemAttributesLanguage())),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CartCreateRequestItem())),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(TransactionShipment())),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(String())),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CartModifyRequestItem())),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(TransactionShipmentPackage())),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Object()))>  _
    Public Class AWSECommerceService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The base constructor runs first, then the endpoint is fixed. A caller that needs another
        ''' endpoint sets Url after construction, and the new value applies to every later call made
        ''' on that instance.
        ''' </summary>
        Public Sub New()
            ' Visual Basic accepts MyBase.New only as the first statement of a constructor, so any
            ' further setup of the proxy, such as the Url below or a Timeout, has to come after
            ' this line.
            MyBase.New
            ' Plain HTTP endpoint with the service name passed in the query string. It is used for
            ' all operations, because no method overrides Url.
            Me.Url = "http://soap.amazon.co.jp/onca/soap?Service=AWSECommerceService"
        End Sub
        
        ''' <summary>
        ''' Bare style makes the request object itself the SOAP body element, named by the
        ''' XmlElement attribute on the parameter, with no wrapper around it. Literal use means its
        ''' XML follows only the serializer attributes on the request classes. Every operation sends
        ''' the same SOAPAction, so the body element name is what distinguishes one call from
        ''' another.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://soap.amazon.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function Help(<System.Xml.Serialization.XmlElementAttribute("Help", [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")> ByVal Help1 As Help) As <System.Xml.Serialization.XmlElementAttribute("HelpResponse", [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")> HelpResponse
            ' The string passed to Invoke must equal this method's name. The base class finds the
            ' method by that name to read its SOAP and XML attributes, so renaming one without the
            ' other fails at run time, not at compile time.
            Dim results() As Object = Me.Invoke("Help", New Object() {Help1})
            ' With Bare style and a single return value, the results array has exactly one entry.
            ' The reply element must be HelpResponse in the service namespace, or the base class
            ' throws before this line is reached.
            Return CType(results(0),HelpResponse)
        End Function
        
        ''' <summary>
        ''' Sends the same request without blocking the caller. The callback runs when the reply is
        ''' in, and asyncState comes back unchanged through the IAsyncResult. EndHelp has to be
        ''' called to get the result or the error.
        ''' </summary>
        Public Function BeginHelp(ByVal Help1 As Help, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The name passed is Help, not BeginHelp, because the base class reads the SOAP and
            ' XML attributes from the synchronous method and BeginHelp has none of its own.
            ' BeginInvoke returns at once, and any failure of the request is held until EndHelp
            ' collects it.
            Return Me.BeginInvoke("Help", New Object() {Help1}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must be given the IAsyncResult returned by BeginHelp. It blocks until the reply has
        ''' arrived, then rethrows any SOAP fault or transport error raised by the call.
        ''' </summary>
        Public Function EndHelp(ByVal asyncResult As System.IAsyncResult) As HelpResponse
            ' EndInvoke returns the same one-entry array that Invoke returns, so this unpacking
            ' matches the synchronous Help and the two have to change together.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' CType is a reference cast here, so a Nothing entry in results(0) would reach the
            ' caller as Nothing instead of raising an error.
            Return CType(results(0),HelpResponse)
        End Function
        
        ''' <summary>
        ''' Same shape as Help. The Invoke string, the request element ItemSearch and the reply
        ''' element ItemSearchResponse must all stay in step with this method's name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://soap.amazon.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ItemSearch(<System.Xml.Serialization.XmlElementAttribute("ItemSearch", [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")> ByVal ItemSearch1 As ItemSearch) As <System.Xml.Serialization.XmlElementAttribute("ItemSearchResponse", [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")> ItemSearchResponse
            ' Invoke blocks the calling thread until the reply has been parsed or the base class
            ' Timeout runs out. ItemSearch1 goes out as the ItemSearch body element, with each
            ' ItemSearchRequest in its Request array written as a separate Request child, so one
            ' call can carry several searches.
            Dim results() As Object = Me.Invoke("ItemSearch", New Object() {ItemSearch1})
            ' The reply's Items field is left Nothing, not set to an empty array, when the
            ' response holds no Items element, so readers must test it before indexing. Reply
            ' elements that ItemSearchResponse does not declare are skipped by the serializer
            ' without an error.
            Return CType(results(0),ItemSearchResponse)
        End Function
        
        ''' <summary>
        ''' The async pair follows the Help rules. EndItemSearch accepts only the IAsyncResult that
        ''' this method returned.
        ''' </summary>
        Public Function BeginItemSearch(ByVal ItemSearch1 As ItemSearch, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' As with BeginHelp, the base class resolves the operation by the name ItemSearch. The
            ' callback can run on a different thread from the one that made this call, so code
            ' that touches a user interface from it has to switch threads first.
            Return Me.BeginInvoke("ItemSearch", New Object() {ItemSearch1}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndItemSearch can be called from any thread, not just the one that called
        ''' BeginItemSearch, as long as it gets that call's IAsyncResult.
        ''' </summary>
        Public Function EndItemSearch(ByVal asyncResult As System.IAsyncResult) As ItemSearchResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Nothing in this method ties the IAsyncResult to ItemSearch. If one returned by
            ' another Begin method gets this far, results(0) holds that operation's reply type and
            ' this CType throws InvalidCastException.
            Return CType(results(0),ItemSearchResponse)
        End Function
        
        ''' <summary>
        ''' Same shape as Help. The Invoke string, the request element and the reply element
        ''' ItemLookupResponse must stay in step with the method name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://soap.amazon.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ItemLookup(<System.Xml.Serialization.XmlElementAttribute("ItemLookup", [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")> ByVal ItemLookup1 As ItemLookup) As <System.Xml.Serialization.XmlElementAttribute("ItemLookupResponse", [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")> ItemLookupResponse
            ' Each ItemLookupRequest holds an ItemId array written as repeated ItemId elements, so
            ' one entry can name several items, and the Request array can hold several such
            ' entries in a single HTTP call.
            Dim results() As Object = Me.Invoke("ItemLookup", New Object() {ItemLookup1})
            ' The reply reuses the Items and Item classes of ItemSearchResponse, so code that
            ' reads search results can read lookup results without change.
            Return CType(results(0),ItemLookupResponse)
        End Function
        
        ''' <summary>
        ''' The asynchronous form sends exactly the same body as ItemLookup, because both pass the
        ''' one request object under the operation name ItemLookup.
        ''' </summary>
        Public Function BeginItemLookup(ByVal ItemLookup1 As ItemLookup, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ItemLookup", New Object() {ItemLookup1}, callback, asyncState)
        End Function
        
        Public Function EndItemLookup(ByVal asyncResult As System.IAsyncResult) As ItemLookupResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A failed lookup does not reach this cast, because EndInvoke throws first. A value
            ' returned from here therefore comes from a reply the serializer accepted.
            Return CType(results(0),ItemLookupResponse)
        End Function
        
        ''' <summary>
        ''' Same shape as Help, for BrowseNodeLookup and BrowseNodeLookupResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://soap.amazon.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function BrowseNodeLookup(<System.Xml.Serialization.XmlElementAttribute("BrowseNodeLookup", [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")> ByVal BrowseNodeLookup1 As BrowseNodeLookup) As <System.Xml.Serialization.XmlElementAttribute("BrowseNodeLookupResponse", [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")> BrowseNodeLookupResponse
            ' A SOAP fault returned by the service comes out of Invoke as a SoapException, and
            ' other HTTP failures as exceptions such as WebException. No operation in this proxy
            ' catches them, so every caller has to handle them.
            Dim results() As Object = Me.Invoke("BrowseNodeLookup", New Object() {BrowseNodeLookup1})
            ' For a reply the base class has accepted, this cast does not fail, because results(0)
            ' was deserialized into the declared return type BrowseNodeLookupResponse.
            Return CType(results(0),BrowseNodeLookupResponse)
        End Function
        
        ''' <summary>
        ''' The returned IAsyncResult is the only handle on the pending call. If it is lost,
        ''' EndBrowseNodeLookup cannot be called and the reply or error is never collected.
        ''' </summary>
        Public Function BeginBrowseNodeLookup(ByVal BrowseNodeLookup1 As BrowseNodeLookup, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("BrowseNodeLookup", New Object() {BrowseNodeLookup1}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' AsyncState on the IAsyncResult given here still holds the asyncState passed to
        ''' BeginBrowseNodeLookup, which lets one shared callback tell its calls apart.
        ''' </summary>
        Public Function EndBrowseNodeLookup(ByVal asyncResult As System.IAsyncResult) As BrowseNodeLookupResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),BrowseNodeLookupResponse)
        End Function
        
        ''' <summary>
        ''' Same shape as Help, for ListSearch and ListSearchResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://soap.amazon.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ListSearch(<System.Xml.Serialization.XmlElementAttribute("ListSearch", [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")> ByVal ListSearch1 As ListSearch) As <System.Xml.Serialization.XmlElementAttribute("ListSearchResponse", [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")> ListSearchResponse
            ' Settings inherited from the base class, such as Timeout and Proxy, work like Url:
            ' there is one value per instance, and every operation sent through that instance uses
            ' it, this one included.
            Dim results() As Object = Me.Invoke("ListSearch", New Object() {ListSearch1})
            Return CType(results(0),ListSearchResponse)
        End Function
        
        Public Function BeginListSearch(ByVal ListSearch1 As ListSearch, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ListSearch", New Object() {ListSearch1}, callback, asyncState)
        End Function
        
        Public Function EndListSearch(ByVal asyncResult As System.IAsyncResult) As ListSearchResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ListSearchResponse)
        End Function
        
        ''' <summary>
        ''' Same shape as Help, for ListLookup and ListLookupResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://soap.amazon.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ListLookup(<System.Xml.Serialization.XmlElementAttribute("ListLookup", [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")> ByVal ListLookup1 As ListLookup) As <System.Xml.Serialization.XmlElementAttribute("ListLookupResponse", [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")> ListLookupResponse
            ' The request object is only read while it is serialized, so the same ListLookup
            ' instance can be sent again, or passed to BeginListLookup, unchanged.
            Dim results() As Object = Me.Invoke("ListLookup", New Object() {ListLookup1})
            ' Each call returns a newly deserialized ListLookupResponse and the proxy keeps no
            ' copy, so two calls with the same request give two separate objects.
            Return CType(results(0),ListLookupResponse)
        End Function
        
        Public Function BeginListLookup(ByVal ListLookup1 As ListLookup, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ListLookup", New Object() {ListLookup1}, callback, asyncState)
        End Function
        
        Public Function EndListLookup(ByVal asyncResult As System.IAsyncResult) As ListLookupResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ListLookupResponse)
        End Function
        
        ''' <summary>
        ''' Same shape as Help, for CustomerContentSearch and CustomerContentSearchResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://soap.amazon.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function CustomerContentSearch(<System.Xml.Serialization.XmlElementAttribute("CustomerContentSearch", [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")> ByVal CustomerContentSearch1 As CustomerContentSearch) As <System.Xml.Serialization.XmlElementAttribute("CustomerContentSearchResponse", [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")> CustomerContentSearchResponse
            ' Each call is an HTTP POST carrying a SOAP 1.1 envelope, the base class default,
            ' since no SoapVersion is set anywhere in this proxy.
            Dim results() As Object = Me.Invoke("CustomerContentSearch", New Object() {CustomerContentSearch1})
            Return CType(results(0),CustomerContentSearchResponse)
        End Function
        
        ''' <summary>
        ''' The two forms are not interchangeable halfway through. A call started here has to be
        ''' finished with EndCustomerContentSearch, because calling the synchronous
        ''' CustomerContentSearch would send a second, separate request.
        ''' </summary>
        Public Function BeginCustomerContentSearch(ByVal CustomerContentSearch1 As CustomerContentSearch, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CustomerContentSearch", New Object() {CustomerContentSearch1}, callback, asyncState)
        End Function
        
        Public Function EndCustomerContentSearch(ByVal asyncResult As System.IAsyncResult) As CustomerContentSearchResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),CustomerContentSearchResponse)
        End Function
        
        ''' <summary>
        ''' Same shape as Help, for CustomerContentLookup and CustomerContentLookupResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://soap.amazon.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function CustomerContentLookup(<System.Xml.Serialization.XmlElementAttribute("CustomerContentLookup", [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")> ByVal CustomerContentLookup1 As CustomerContentLookup) As <System.Xml.Serialization.XmlElementAttribute("CustomerContentLookupResponse", [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")> CustomerContentLookupResponse
            ' The envelope carries no SOAP headers, since no method here declares any. Everything
            ' the service receives has to be inside the request object itself.
            Dim results() As Object = Me.Invoke("CustomerContentLookup", New Object() {CustomerContentLookup1})
            Return CType(results(0),CustomerContentLookupResponse)
        End Function
        
        Public Function BeginCustomerContentLookup(ByVal CustomerContentLookup1 As CustomerContentLookup, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' A pending call can be cancelled with the base class Abort method.
            ' EndCustomerContentLookup then throws instead of returning a reply.
            Return Me.BeginInvoke("CustomerContentLookup", New Object() {CustomerContentLookup1}, callback, asyncState)
        End Function
        
        Public Function EndCustomerContentLookup(ByVal asyncResult As System.IAsyncResult) As CustomerContentLookupResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),CustomerContentLookupResponse)
        End Function
        
        ''' <summary>
        ''' Same shape as Help, for SimilarityLookup and SimilarityLookupResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://soap.amazon.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SimilarityLookup(<System.Xml.Serialization.XmlElementAttribute("SimilarityLookup", [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")> ByVal SimilarityLookup1 As SimilarityLookup) As <System.Xml.Serialization.XmlElementAttribute("SimilarityLookupResponse", [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")> SimilarityLookupResponse
            ' Invoke is synchronous. Called on a user-interface thread, it freezes that thread for
            ' the whole round trip, which the Begin and End pair below avoids.
            Dim results() As Object = Me.Invoke("SimilarityLookup", New Object() {SimilarityLookup1})
            Return CType(results(0),SimilarityLookupResponse)
        End Function
        
        Public Function BeginSimilarityLookup(ByVal SimilarityLookup1 As SimilarityLookup, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SimilarityLookup", New Object() {SimilarityLookup1}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Called inside the callback given to BeginSimilarityLookup, this returns without waiting,
        ''' because the callback runs only after the reply is in. Errors are still rethrown here, so
        ''' the callback needs its own handling.
        ''' </summary>
        Public Function EndSimilarityLookup(ByVal asyncResult As System.IAsyncResult) As SimilarityLookupResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),SimilarityLookupResponse)
        End Function
        
        ''' <summary>
        ''' Same shape as Help, for SellerLookup and SellerLookupResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://soap.amazon.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SellerLookup(<System.Xml.Serialization.XmlElementAttribute("SellerLookup", [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")> ByVal SellerLookup1 As SellerLookup) As <System.Xml.Serialization.XmlElementAttribute("SellerLookupResponse", [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")> SellerLookupResponse
            Dim results() As Object = Me.Invoke("SellerLookup", New Object() {SellerLookup1})
            Return CType(results(0),SellerLookupResponse)
        End Function
        
        Public Function BeginSellerLookup(ByVal SellerLookup1 As SellerLookup, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SellerLookup", New Object() {SellerLookup1}, callback, asyncState)
        End Function
        
        Public Function EndSellerLookup(ByVal asyncResult As System.IAsyncResult) As SellerLookupResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),SellerLookupResponse)
        End Function
        
        ''' <summary>
        ''' Same shape as Help, for CartGet and CartGetResponse. Like every call here, it is one
        ''' independent HTTP request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://soap.amazon.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function CartGet(<System.Xml.Serialization.XmlElementAttribute("CartGet", [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")> ByVal CartGet1 As CartGet) As <System.Xml.Serialization.XmlElementAttribute("CartGetResponse", [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")> CartGetResponse
            ' The proxy stores nothing between CartGet and the other cart calls. Whatever links
            ' them has to travel in the request and reply objects.
            Dim results() As Object = Me.Invoke("CartGet", New Object() {CartGet1})
            Return CType(results(0),CartGetResponse)
        End Function
        
        Public Function BeginCartGet(ByVal CartGet1 As CartGet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CartGet", New Object() {CartGet1}, callback, asyncState)
        End Function
        
        Public Function EndCartGet(ByVal asyncResult As System.IAsyncResult) As CartGetResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),CartGetResponse)
        End Function
        
        ''' <summary>
        ''' Same shape as Help, for CartAdd and CartAddResponse. A failed call throws from here, or
        ''' from EndCartAdd when called asynchronously, instead of returning a partial result.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://soap.amazon.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function CartAdd(<System.Xml.Serialization.XmlElementAttribute("CartAdd", [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")> ByVal CartAdd1 As CartAdd) As <System.Xml.Serialization.XmlElementAttribute("CartAddResponse", [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")> CartAddResponse
            ' Retrying after a transport error sends the whole CartAdd request again, and nothing
            ' in the proxy can tell whether the first attempt reached the service.
            Dim results() As Object = Me.Invoke("CartAdd", New Object() {CartAdd1})
            Return CType(results(0),CartAddResponse)
        End Function
        
        Public Function BeginCartAdd(ByVal CartAdd1 As CartAdd, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CartAdd", New Object() {CartAdd1}, callback, asyncState)
        End Function
        
        Public Function EndCartAdd(ByVal asyncResult As System.IAsyncResult) As CartAddResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),CartAddResponse)
        End Function
        
        ''' <summary>
        ''' Same shape as Help, for CartCreate and CartCreateResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://soap.amazon.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function CartCreate(<System.Xml.Serialization.XmlElementAttribute("CartCreate", [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")> ByVal CartCreate1 As CartCreate) As <System.Xml.Serialization.XmlElementAttribute("CartCreateResponse", [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")> CartCreateResponse
            Dim results() As Object = Me.Invoke("CartCreate", New Object() {CartCreate1})
            Return CType(results(0),CartCreateResponse)
        End Function
        
        Public Function BeginCartCreate(ByVal CartCreate1 As CartCreate, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CartCreate", New Object() {CartCreate1}, callback, asyncState)
        End Function
        
        Public Function EndCartCreate(ByVal asyncResult As System.IAsyncResult) As CartCreateResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),CartCreateResponse)
        End Function
        
        ''' <summary>
        ''' Same shape as Help, for CartModify and CartModifyResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://soap.amazon.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function CartModify(<System.Xml.Serialization.XmlElementAttribute("CartModify", [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")> ByVal CartModify1 As CartModify) As <System.Xml.Serialization.XmlElementAttribute("CartModifyResponse", [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")> CartModifyResponse
            Dim results() As Object = Me.Invoke("CartModify", New Object() {CartModify1})
            Return CType(results(0),CartModifyResponse)
        End Function
        
        Public Function BeginCartModify(ByVal CartModify1 As CartModify, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CartModify", New Object() {CartModify1}, callback, asyncState)
        End Function
        
        Public Function EndCartModify(ByVal asyncResult As System.IAsyncResult) As CartModifyResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),CartModifyResponse)
        End Function
        
        ''' <summary>
        ''' Same shape as Help, for CartClear and CartClearResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://soap.amazon.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function CartClear(<System.Xml.Serialization.XmlElementAttribute("CartClear", [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")> ByVal CartClear1 As CartClear) As <System.Xml.Serialization.XmlElementAttribute("CartClearResponse", [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")> CartClearResponse
            Dim results() As Object = Me.Invoke("CartClear", New Object() {CartClear1})
            Return CType(results(0),CartClearResponse)
        End Function
        
        Public Function BeginCartClear(ByVal CartClear1 As CartClear, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CartClear", New Object() {CartClear1}, callback, asyncState)
        End Function
        
        Public Function EndCartClear(ByVal asyncResult As System.IAsyncResult) As CartClearResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),CartClearResponse)
        End Function
        
        ''' <summary>
        ''' Same shape as Help, for TransactionLookup and TransactionLookupResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://soap.amazon.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function TransactionLookup(<System.Xml.Serialization.XmlElementAttribute("TransactionLookup", [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")> ByVal TransactionLookup1 As TransactionLookup) As <System.Xml.Serialization.XmlElementAttribute("TransactionLookupResponse", [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")> TransactionLookupResponse
            Dim results() As Object = Me.Invoke("TransactionLookup", New Object() {TransactionLookup1})
            Return CType(results(0),TransactionLookupResponse)
        End Function
        
        Public Function BeginTransactionLookup(ByVal TransactionLookup1 As TransactionLookup, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TransactionLookup", New Object() {TransactionLookup1}, callback, asyncState)
        End Function
        
        Public Function EndTransactionLookup(ByVal asyncResult As System.IAsyncResult) As TransactionLookupResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),TransactionLookupResponse)
        End Function
        
        ''' <summary>
        ''' Same shape as Help, for SellerListingSearch and SellerListingSearchResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://soap.amazon.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SellerListingSearch(<System.Xml.Serialization.XmlElementAttribute("SellerListingSearch", [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")> ByVal SellerListingSearch1 As SellerListingSearch) As <System.Xml.Serialization.XmlElementAttribute("SellerListingSearchResponse", [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")> SellerListingSearchResponse
            Dim results() As Object = Me.Invoke("SellerListingSearch", New Object() {SellerListingSearch1})
            Return CType(results(0),SellerListingSearchResponse)
        End Function
        
        Public Function BeginSellerListingSearch(ByVal SellerListingSearch1 As SellerListingSearch, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SellerListingSearch", New Object() {SellerListingSearch1}, callback, asyncState)
        End Function
        
        Public Function EndSellerListingSearch(ByVal asyncResult As System.IAsyncResult) As SellerListingSearchResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),SellerListingSearchResponse)
        End Function
        
        ''' <summary>
        ''' Same shape as Help, for SellerListingLookup and SellerListingLookupResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://soap.amazon.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SellerListingLookup(<System.Xml.Serialization.XmlElementAttribute("SellerListingLookup", [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")> ByVal SellerListingLookup1 As SellerListingLookup) As <System.Xml.Serialization.XmlElementAttribute("SellerListingLookupResponse", [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")> SellerListingLookupResponse
            Dim results() As Object = Me.Invoke("SellerListingLookup", New Object() {SellerListingLookup1})
            Return CType(results(0),SellerListingLookupResponse)
        End Function
        
        Public Function BeginSellerListingLookup(ByVal SellerListingLookup1 As SellerListingLookup, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SellerListingLookup", New Object() {SellerListingLookup1}, callback, asyncState)
        End Function
        
        Public Function EndSellerListingLookup(ByVal asyncResult As System.IAsyncResult) As SellerListingLookupResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),SellerListingLookupResponse)
        End Function
        
        ''' <summary>
        ''' Same shape as Help, for MultiOperation and MultiOperationResponse. The request object is
        ''' sent as one body element and comes back as one reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://soap.amazon.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function MultiOperation(<System.Xml.Serialization.XmlElementAttribute("MultiOperation", [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")> ByVal MultiOperation1 As MultiOperation) As <System.Xml.Serialization.XmlElementAttribute("MultiOperationResponse", [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")> MultiOperationResponse
            Dim results() As Object = Me.Invoke("MultiOperation", New Object() {MultiOperation1})
            Return CType(results(0),MultiOperationResponse)
        End Function
        
        Public Function BeginMultiOperation(ByVal MultiOperation1 As MultiOperation, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MultiOperation", New Object() {MultiOperation1}, callback, asyncState)
        End Function
        
        Public Function EndMultiOperation(ByVal asyncResult As System.IAsyncResult) As MultiOperationResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' As in every End method here, this cast relies on the reply type fixed by the return
            ' attribute of MultiOperation. That is why BeginMultiOperation passes the name
            ' MultiOperation and not its own.
            Return CType(results(0),MultiOperationResponse)
        End Function
    End Class
    
    ''' <summary>
    ''' Request element for Help. String fields left as Nothing are omitted from the XML rather than
    ''' sent empty, so only the fields that are set reach the service.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class Help
        
        ''' <summary>
        ''' Help carries its account fields once, at this top level. The details of each request go
        ''' in Shared and in the Request entries below.
        ''' </summary>
        Public SubscriptionId As String
        
        ''' <summary>
        ''' Help is the only request class here with AWSAccessKeyId and AssociateTag. ItemSearch and
        ''' ItemLookup have just SubscriptionId at their top level, so these two values cannot be
        ''' sent with a search or lookup through these classes.
        ''' </summary>
        Public AWSAccessKeyId As String
        
        Public AssociateTag As String
        
        ''' <summary>
        ''' Typed as String rather than Boolean, so whatever text is assigned is sent as it is;
        ''' nothing in this proxy checks or converts it.
        ''' </summary>
        Public Validate As String
        
        ''' <summary>
        ''' Bracketed because Shared is a Visual Basic keyword. The element is still written as
        ''' Shared, and it holds a single HelpRequest, unlike the repeated Request elements.
        ''' </summary>
        Public [Shared] As HelpRequest
        
        ''' <summary>
        ''' Each array entry becomes its own Request element directly under Help, with no wrapping
        ''' list element. An array that is Nothing or empty sends no Request element at all.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Request")>  _
        Public Request() As HelpRequest
    End Class
    
    ''' <summary>
    ''' Serialized in the service namespace. Without the XmlType attribute its elements would fall
    ''' outside the namespace the service reads.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class HelpRequest
        
        ''' <summary>
        ''' Free text sent as a single About element. No length or content check is made before the
        ''' request leaves.
        ''' </summary>
        Public About As String
        
        ''' <summary>
        ''' Being an enum, this always holds a value, even when never assigned. It reaches the
        ''' service only when HelpTypeSpecified is set to True.
        ''' </summary>
        Public HelpType As HelpRequestHelpType
        
        ''' <summary>
        ''' XmlSerializer pairs this flag with HelpType by name. While it is False, HelpType is left
        ''' out of the request whatever it holds. Renaming either member breaks the pairing, and the
        ''' enum would then always be written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public HelpTypeSpecified As Boolean
        
        ''' <summary>
        ''' Written as one ResponseGroup element per entry, again without a wrapper. Entries are
        ''' sent in array order, and duplicates are sent as given.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("ResponseGroup")>  _
        Public ResponseGroup() As String
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class ItemSearch
        
        ''' <summary>
        ''' Unlike Help, ItemSearch has no Shared member, so anything common to several searches
        ''' must be repeated in each ItemSearchRequest entry.
        ''' </summary>
        Public SubscriptionId As String
        
        ''' <summary>
        ''' No field of ItemSearchResponse links an Items entry back to the Request entry it
        ''' answers. When several entries are sent, the order of the reply is all a caller has to
        ''' match them up.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Request")>  _
        Public Request() As ItemSearchRequest
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class ItemSearchRequest
        
        ''' <summary>
        ''' A single String, while the reply's ItemAttributes.Author is an array, so one search
        ''' entry can carry only one Author element.
        ''' </summary>
        Public Author As String
        
        ''' <summary>
        ''' Declared as String, so it has nothing to do with the BrowseNode class in this namespace.
        ''' A node id such as 1000 must be assigned as the text "1000".
        ''' </summary>
        Public BrowseNode As String
        
        ''' <summary>
        ''' Typed as String, so a page number such as 3 must be assigned as "3". No range or format
        ''' check happens before sending, and paging through results means sending "1", "2", "3" and
        ''' so on in separate calls.
        ''' </summary>
        Public ItemPage As String
        
        ''' <summary>
        ''' Not an array, so several words go in one element. For example, "visual basic" is sent as
        ''' a single Keywords value.
        ''' </summary>
        Public Keywords As String
        
        Public Power As String
        
        ''' <summary>
        ''' Which groups are named changes nothing in this proxy. The reply is read into the same
        ''' ItemSearchResponse classes whatever is asked for, and returned elements those classes
        ''' lack are dropped.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("ResponseGroup")>  _
        Public ResponseGroup() As String
        
        ''' <summary>
        ''' Sent as text. This proxy has no list of allowed values and does not check the one
        ''' assigned.
        ''' </summary>
        Public SearchIndex As String
        
        ''' <summary>
        ''' Like SearchIndex, a free String sent as given and left out when Nothing.
        ''' </summary>
        Public Sort As String
        
        Public Title As String
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class ItemSearchResponse
        
        ''' <summary>
        ''' Matched by element name and namespace when reading. An Items element in any other
        ''' namespace would be skipped, leaving this field Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Items")>  _
        Public Items() As Items
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class ItemLookup
        
        Public SubscriptionId As String
        
        <System.Xml.Serialization.XmlElementAttribute("Request")>  _
        Public Request() As ItemLookupRequest
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class ItemLookupRequest
        
        ''' <summary>
        ''' With ItemId set to {"A", "B"}, the entry is written as two sibling ItemId elements
        ''' holding A and B, with no list element around them.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("ItemId")>  _
        Public ItemId() As String
        
        <System.Xml.Serialization.XmlElementAttribute("ResponseGroup")>  _
        Public ResponseGroup() As String
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class ItemLookupResponse
        
        ''' <summary>
        ''' The same Items class as in ItemSearchResponse, and likewise Nothing when the reply has
        ''' no Items element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Items")>  _
        Public Items() As Items
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class Items
        
        ''' <summary>
        ''' Each Item child becomes one entry. An Items element with no Item children leaves this
        ''' field Nothing rather than an empty array.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Item")>  _
        Public Item() As Item
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class Item
        
        ''' <summary>
        ''' Read as whatever text the element holds. No format or length is checked when
        ''' deserializing.
        ''' </summary>
        Public ASIN As String
        
        ''' <summary>
        ''' A String, not a Uri, so the address is neither validated nor parsed here. Callers that
        ''' need its parts must parse it themselves.
        ''' </summary>
        Public DetailPageURL As String
        
        ''' <summary>
        ''' Kept as text, so sorting on it compares strings. "10" sorts before "9" because the
        ''' character 1 comes before 9, and numeric ordering needs a conversion first.
        ''' </summary>
        Public SalesRank As String
        
        ''' <summary>
        ''' Image here is the Image class of this namespace, which holds only a URL string. No
        ''' picture data is fetched when the reply is read.
        ''' </summary>
        Public SmallImage As Image
        
        ''' <summary>
        ''' Each image size is read on its own and is Nothing when its element is missing, so one
        ''' size being present says nothing about the others.
        ''' </summary>
        Public MediumImage As Image
        
        Public LargeImage As Image
        
        ''' <summary>
        ''' Nothing unless the reply contains an ItemAttributes element for this item.
        ''' </summary>
        Public ItemAttributes As ItemAttributes
        
        ''' <summary>
        ''' Reaching a price means following Offers, then Offer(i), then OfferListing(j), then
        ''' Price, then FormattedPrice. Any link in that chain can be Nothing or missing.
        ''' </summary>
        Public Offers As Offers
        
        ''' <summary>
        ''' Nothing when the reply has no CustomerReviews element, and then there is no
        ''' AverageRating to read at all.
        ''' </summary>
        Public CustomerReviews As CustomerReviews
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class ItemAttributes
        
        ''' <summary>
        ''' Each Author element in the reply becomes one entry, in document order, with no wrapping
        ''' list element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Author")>  _
        Public Author() As String
        
        Public Binding As String
        
        ''' <summary>
        ''' Price holds only FormattedPrice, so ListPrice is display text and not a number that can
        ''' be added or compared.
        ''' </summary>
        Public ListPrice As Price
        
        ''' <summary>
        ''' A String, not a Date, so the value is kept exactly as sent, including any partial date,
        ''' and nothing tries to parse it.
        ''' </summary>
        Public PublicationDate As String
        
        Public Publisher As String
        
        Public Title As String
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class Image
        
        ''' <summary>
        ''' Kept as the string the service sent. Nothing is downloaded from it.
        ''' </summary>
        Public URL As String
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class Price
        
        ''' <summary>
        ''' Price declares no numeric amount, so any arithmetic on a price means parsing this text
        ''' first.
        ''' </summary>
        Public FormattedPrice As String
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class Offers
        
        ''' <summary>
        ''' One entry per Offer element. Nothing when the reply has no Offer element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Offer")>  _
        Public Offer() As Offer
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class Offer
        
        ''' <summary>
        ''' One entry per OfferListing element inside an Offer. Nothing when an Offer has none.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("OfferListing")>  _
        Public OfferListing() As OfferListing
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class OfferListing
        
        ''' <summary>
        ''' The same Price class as ItemAttributes.ListPrice, and likewise limited to the formatted
        ''' text.
        ''' </summary>
        Public Price As Price
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class CustomerReviews
        
        ''' <summary>
        ''' Decimal, so a missing element leaves 0, and with no matching Specified flag a zero
        ''' cannot be told apart from an absent rating. The text is parsed without regard to
        ''' culture, so 4.5 reads as 4.5 even where the local decimal separator is a comma. Text
        ''' that is not a number makes deserialization, and so the whole call, fail.
        ''' </summary>
        Public AverageRating As Decimal
        
        ''' <summary>
        ''' A String, unlike AverageRating, so a missing count stays Nothing instead of becoming 0.
        ''' Any arithmetic needs a conversion first.
        ''' </summary>
        Public TotalReviews As String
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class HelpResponse
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class BrowseNodeLookup
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class BrowseNodeLookupResponse
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class ListSearch
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class ListSearchResponse
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class ListLookup
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class ListLookupResponse
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class CustomerContentSearch
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class CustomerContentSearchResponse
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class CustomerContentLookup
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class CustomerContentLookupResponse
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class SimilarityLookup
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class SimilarityLookupResponse
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class SellerLookup
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class SellerLookupResponse
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class CartGet
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class CartGetResponse
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class CartAdd
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class CartAddResponse
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class CartCreate
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class CartCreateResponse
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class CartModify
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class CartModifyResponse
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class CartClear
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class CartClearResponse
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class TransactionLookup
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class TransactionLookupResponse
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class SellerListingSearch
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class SellerListingSearchResponse
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class SellerListingLookup
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class SellerListingLookupResponse
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class MultiOperation
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class MultiOperationResponse
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class TransactionItem
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class BrowseNode
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class CartAddRequestItem
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class ImageSet
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class ItemAttributesLanguage
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class CartCreateRequestItem
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class TransactionShipment
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class CartModifyRequestItem
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Class TransactionShipmentPackage
    End Class
End Namespace
