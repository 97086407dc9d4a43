' The stand-in server for the web hosts the program names, which can't be reached here. The
' program reaches it through the http_proxy setting, so every request arrives with its full
' address: Server.exe PORT DATAFOLDER (the stubs folder, which holds the data it answers from).
'   igoogle.vendor.example/webservice/users/<id>.xml   the licence check: always refused
'   updates.vendor.example/webservice/live/*.xml       live/update.xml, tips.xml, ads.xml
'   api.google.com/search/beta2                        the search API's SOAP service, over pages.xml
'   search.wired.com/wnews/default.asp?query=          an RSS feed of the items of news.xml
'   any other address                                  the page of pages.xml at that address
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Xml

Module Server

    Private Data As String
    Private Pages As XmlDocument
    Private Const SoapNamespace As String = "http://schemas.xmlsoap.org/soap/envelope/"

    Sub Main(ByVal Arguments() As String)
        Data = Arguments(1)
        Pages = New XmlDocument
        Pages.Load(Path.Combine(Data, "pages.xml"))
        Dim Listener As New HttpListener
        Listener.Prefixes.Add("http://+:" & Arguments(0) & "/")
        Listener.Start()
        Console.WriteLine("listening on port " & Arguments(0))
        Do
            Dim Context As HttpListenerContext = Listener.GetContext()
            Try
                Answer(Context)
            Catch e As Exception
                Console.WriteLine(e.ToString())
                Reply(Context, 500, "text/plain", e.Message)
            End Try
        Loop
    End Sub

    Private Sub Answer(ByVal Context As HttpListenerContext)
        Dim Request As HttpListenerRequest = Context.Request
        Dim Address As String = Request.Url.Host & Request.Url.AbsolutePath
        Console.WriteLine(Request.HttpMethod & " " & Request.Url.ToString())
        If Address.StartsWith("igoogle.vendor.example/webservice/users/") Then
            Reply(Context, 403, "text/plain", "Licence refused")
        ElseIf Address.StartsWith("updates.vendor.example/webservice/live/") Then
            Reply(Context, 200, "text/xml", File.ReadAllText(Path.Combine(Data, "live", Path.GetFileName(Request.Url.AbsolutePath))))
        ElseIf Address = "api.google.com/search/beta2" Then
            Dim Envelope As New XmlDocument
            Envelope.Load(Request.InputStream)
            Dim Call_ As XmlElement = Envelope.GetElementsByTagName("Body", SoapNamespace)(0).FirstChild
            ' Any non-empty key is accepted in this stub, unlike the Google SOAP search service,
            ' which faults on a key it did not issue.
            If Parameter(Call_, "key") = "" Then
                Reply(Context, 500, "text/xml", Soap("<soap:Fault><faultcode>soap:Client</faultcode><faultstring>Invalid authorization key</faultstring></soap:Fault>"))
            ElseIf Call_.LocalName = "doGoogleSearch" Then
                ' The stub reads only key, q, start and maxResults and ignores filter, restrict,
                ' safeSearch, lr, ie and oe. It does not cap maxResults at 10, unlike the Google
                ' service.
                Reply(Context, 200, "text/xml", Soap(Search(Parameter(Call_, "q"), CInt(Parameter(Call_, "start")), CInt(Parameter(Call_, "maxResults")))))
            Else
                Reply(Context, 200, "text/xml", Soap("<doSpellingSuggestionResponse xmlns=""urn:GoogleSearch""><doSpellingSuggestionResult>" & Escape(Suggestion(Parameter(Call_, "phrase"))) & "</doSpellingSuggestionResult></doSpellingSuggestionResponse>"))
            End If
        ElseIf Address = "search.wired.com/wnews/default.asp" Then
            Reply(Context, 200, "text/xml", News(Request.QueryString("query")))
        Else
            For Each Page As XmlElement In Pages.DocumentElement.ChildNodes
                If Page.GetAttribute("url") = "http://" & Address & Request.Url.Query Then
                    Reply(Context, 200, "text/html", "<html><head><title>" & Escape(Page.GetAttribute("title")) & "</title></head><body><h1>" & Escape(Page.GetAttribute("title")) & "</h1><p>" & Escape(Page.InnerText) & "</p></body></html>")
                    Exit Sub
                End If
            Next
            Reply(Context, 404, "text/plain", "Not found")
        End If
    End Sub

    Private Sub Reply(ByVal Context As HttpListenerContext, ByVal Status As Integer, ByVal ContentType As String, ByVal Body As String)
        Dim Bytes As Byte() = Encoding.UTF8.GetBytes(Body)
        Context.Response.StatusCode = Status
        Context.Response.ContentType = ContentType & "; charset=utf-8"
        Context.Response.ContentLength64 = Bytes.Length
        Context.Response.OutputStream.Write(Bytes, 0, Bytes.Length)
        Context.Response.Close()
    End Sub

    Private Function Parameter(ByVal Call_ As XmlElement, ByVal Name As String) As String
        For Each Child As XmlNode In Call_.ChildNodes
            If Child.LocalName = Name Then Return Child.InnerText
        Next
        Return ""
    End Function

    Private Function Soap(ByVal Body As String) As String
        Return "<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:soap=""" & SoapNamespace & """><soap:Body>" & Body & "</soap:Body></soap:Envelope>"
    End Function

    Private Function Escape(ByVal Text As String) As String
        Return System.Security.SecurityElement.Escape(Text)
    End Function

    Private Function Words(ByVal Text As String) As String()
        Return Regex.Split(Text.ToLowerInvariant(), "[^a-z0-9]+").Where(Function(Word) Word <> "").ToArray()
    End Function

    ' True where every word of the query stands in the text
    Private Function Holds(ByVal Text As String, ByVal Query As String) As Boolean
        Dim TextWords As String() = Words(Text)
        Return Words(Query).All(Function(Word) TextWords.Contains(Word))
    End Function

    ' The text with <b> and </b> round each word of the query
    Private Function Bold(ByVal Text As String, ByVal Query As String) As String
        For Each Word As String In Words(Query)
            Text = Regex.Replace(Text, "\b(" & Regex.Escape(Word) & ")\b", "<b>$1</b>", RegexOptions.IgnoreCase)
        Next
        Return Text
    End Function

    Private Function Search(ByVal Query As String, ByVal Start As Integer, ByVal MaxResults As Integer) As String
        Dim Clock As Stopwatch = Stopwatch.StartNew()
        Dim Found As New List(Of XmlElement)
        For Each Page As XmlElement In Pages.DocumentElement.ChildNodes
            If Words(Query).Length > 0 AndAlso Holds(Page.GetAttribute("title") & " " & Page.InnerText, Query) Then Found.Add(Page)
        Next
        Dim Result As New StringBuilder
        For Each Page As XmlElement In Found.Skip(Start).Take(MaxResults)
            Dim Text As String = Page.InnerText.Trim()
            Dim At As Integer = Math.Max(0, Regex.Match(Text, "\b" & Regex.Escape(Words(Query)(0)) & "\b", RegexOptions.IgnoreCase).Index - 60)
            Dim Snippet As String = Text.Substring(At, Math.Min(160, Text.Length - At))
            Result.Append("<ResultElement><title>" & Escape(Bold(Page.GetAttribute("title"), Query)) & "</title><snippet>" & Escape(Bold(Snippet, Query)) & "</snippet><URL>" & Escape(Page.GetAttribute("url")) & "</URL><cachedSize>" & CStr(Text.Length \ 1024 + 1) & "k</cachedSize></ResultElement>")
        Next
        ' The count here is the exact number of matching pages, not an estimate. Only three fields
        ' of the Google service's search result are sent, so estimateIsExact, searchQuery,
        ' startIndex and endIndex are missing from the response.
        Return "<doGoogleSearchResponse xmlns=""urn:GoogleSearch""><doGoogleSearchResult><estimatedTotalResultsCount>" & Found.Count & "</estimatedTotalResultsCount><searchTime>" & Clock.Elapsed.TotalSeconds.ToString(Globalization.CultureInfo.InvariantCulture) & "</searchTime><resultElements>" & Result.ToString() & "</resultElements></doGoogleSearchResult></doGoogleSearchResponse>"
    End Function

    ' For each word of the phrase that no page holds, the nearest word the pages hold
    Private Function Suggestion(ByVal Phrase As String) As String
        Dim Known As New HashSet(Of String)
        For Each Page As XmlElement In Pages.DocumentElement.ChildNodes
            Known.UnionWith(Words(Page.GetAttribute("title") & " " & Page.InnerText))
        Next
        Dim Corrected As String() = Words(Phrase)
        Dim Changed As Boolean = False
        For i As Integer = 0 To Corrected.Length - 1
            If Not Known.Contains(Corrected(i)) Then
                Dim Word As String = Corrected(i)
                Corrected(i) = Known.OrderBy(Function(Candidate) Distance(Word, Candidate)).First()
                Changed = True
            End If
        Next
        Return If(Changed, String.Join(" ", Corrected), "")
    End Function

    ' The edit distance between two words
    Private Function Distance(ByVal A As String, ByVal B As String) As Integer
        Dim D(A.Length, B.Length) As Integer
        For i As Integer = 0 To A.Length : D(i, 0) = i : Next
        For j As Integer = 0 To B.Length : D(0, j) = j : Next
        For i As Integer = 1 To A.Length
            For j As Integer = 1 To B.Length
                D(i, j) = Math.Min(Math.Min(D(i - 1, j) + 1, D(i, j - 1) + 1), D(i - 1, j - 1) + If(A(i - 1) = B(j - 1), 0, 1))
            Next
        Next
        Return D(A.Length, B.Length)
    End Function

    Private Function News(ByVal Query As String) As String
        Dim Feed As New StringBuilder("<?xml version=""1.0"" encoding=""utf-8""?><rss version=""2.0""><channel><title>Wired News</title><link>http://www.wired.com/</link><description>Wired News search</description>")
        Dim Items As New XmlDocument
        Items.Load(Path.Combine(Data, "news.xml"))
        For Each Item As XmlElement In Items.DocumentElement.ChildNodes
            If Words(Query).Length > 0 AndAlso Holds(Item("title").InnerText & " " & Item("description").InnerText & " " & Item("category").InnerText, Query) Then
                Feed.Append("<item>" & Item("category").OuterXml & Item("title").OuterXml & Item("description").OuterXml & Item("link").OuterXml & "</item>")
            End If
        Next
        Return Feed.Append("</channel></rss>").ToString()
    End Function

End Module
