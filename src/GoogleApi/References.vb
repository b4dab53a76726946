Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace GoogleApi
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="GoogleSearchBinding", [Namespace]:="urn:GoogleSearch")>  _
    Public Class GoogleSearchService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Sub New()
            ' The base constructor runs first, so the fixed endpoint set next replaces whatever
            ' Url it sets; a caller can still change Url before calling doGoogleSearch.
            MyBase.New
            Me.Url = "http://api.google.com/search/beta2"
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:GoogleSearchAction", RequestNamespace:="urn:GoogleSearch", ResponseNamespace:="urn:GoogleSearch")>  _
        Public Function doGoogleSearch(ByVal key As String, ByVal q As String, ByVal start As Integer, ByVal maxResults As Integer, ByVal filter As Boolean, ByVal restrict As String, ByVal safeSearch As Boolean, ByVal lr As String, ByVal ie As String, ByVal oe As String) As <System.Xml.Serialization.SoapElementAttribute("return")> GoogleSearchResult
            ' Invoke serializes the ten arguments in this order as RPC-encoded parameters of
            ' doGoogleSearch in the urn:GoogleSearch namespace and posts them to Url with the
            ' urn:GoogleSearchAction action; a SOAP fault surfaces as a SoapException and a
            ' transport failure as a WebException, and neither is caught here.
            Dim results() As Object = Me.Invoke("doGoogleSearch", New Object() {key, q, start, maxResults, filter, restrict, safeSearch, lr, ie, oe})
            ' Only the first response part, the element named return, is read; a part of any other
            ' type makes the cast throw InvalidCastException.
            Return CType(results(0),GoogleSearchResult)
        End Function
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.SoapTypeAttribute("GoogleSearchResult", "urn:GoogleSearch")>  _
    Public Class GoogleSearchResult
        
        '''<remarks/>
        Public resultElements() As ResultElement
        
        '''<remarks/>
        Public estimatedTotalResultsCount As Integer
        
        '''<remarks/>
        Public searchQuery As String
        
        '''<remarks/>
        Public startIndex As Integer
        
        '''<remarks/>
        Public endIndex As Integer
        
        '''<remarks/>
        Public searchTime As Double
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.SoapTypeAttribute("ResultElement", "urn:GoogleSearch")>  _
    Public Class ResultElement
        
        '''<remarks/>
        Public snippet As String
        
        '''<remarks/>
        Public title As String
        
        '''<remarks/>
        Public URL As String
    End Class
End Namespace
