Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.google.api

    ''' <summary>
    ''' SOAP client proxy of the search API's web service.
    ''' </summary>
    <WebServiceBinding(Name:="GoogleSearchBinding", [Namespace]:="urn:GoogleSearch")> _
    Public Class GoogleSearchService
        Inherits SoapHttpClientProtocol

        ''' <summary>
        ''' The endpoint is set here, and every call made through this proxy goes to that address
        ''' unless Url is changed afterwards.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.Url = "http://api.google.com/search/beta2"
        End Sub

        ''' <summary>
        ''' The SOAP action and the request and response namespaces must match the service's
        ''' binding, or the call fails or the reply does not deserialize into GoogleSearchResult.
        ''' </summary>
        <SoapDocumentMethod("urn:GoogleSearchAction", RequestNamespace:="urn:GoogleSearch", ResponseNamespace:="urn:GoogleSearch")> _
        Public Function doGoogleSearch(ByVal key As String, ByVal q As String, ByVal start As Integer, ByVal maxResults As Integer, ByVal filter As Boolean, ByVal restrict As String, ByVal safeSearch As Boolean, ByVal lr As String, ByVal ie As String, ByVal oe As String) As GoogleSearchResult
            ' Invoke sends the arguments in array order under this method's parameter names, so
            ' the order must follow the signature; the first element of the reply holds the return
            ' value.
            Dim results() As Object = Me.Invoke("doGoogleSearch", New Object() {key, q, start, maxResults, filter, restrict, safeSearch, lr, ie, oe})
            Return CType(results(0), GoogleSearchResult)
        End Function

        <SoapDocumentMethod("urn:GoogleSearchAction", RequestNamespace:="urn:GoogleSearch", ResponseNamespace:="urn:GoogleSearch")> _
        Public Function doSpellingSuggestion(ByVal key As String, ByVal phrase As String) As String
            Dim results() As Object = Me.Invoke("doSpellingSuggestion", New Object() {key, phrase})
            Return CType(results(0), String)
        End Function

    End Class

    ''' <summary>
    ''' The namespace lets the XML serializer match the reply's elements to these public fields by
    ''' name.
    ''' </summary>
    <XmlType([Namespace]:="urn:GoogleSearch")> _
    Public Class GoogleSearchResult
        Public estimatedTotalResultsCount As Integer
        Public searchTime As Double
        Public resultElements() As ResultElement
    End Class

    <XmlType([Namespace]:="urn:GoogleSearch")> _
    Public Class ResultElement
        Public title As String
        Public snippet As String
        Public URL As String
        Public cachedSize As String
    End Class

End Namespace
