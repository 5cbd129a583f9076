Imports System.Net
Imports System.Xml
Imports System.Web

''' <summary>
''' Holds the credentials, proxy settings and session state for a remote search service. Connect
''' must succeed before Search is called: Connect posts the credentials and keeps an authorization
''' string, Search sends that string with each query, and ParseSearchResults turns the reply into
''' table rows and a hit count.
''' </summary>
Public Class KnowledgePaksSearch
    ''' <summary>
    ''' Connect posts to LoginUrl and Search posts to SearchUrl. ViewLinkUrl is the prefix of each
    ''' result row's view link, so it already carries a query string and later parameters are added
    ''' with "&amp;".
    ''' </summary>
    Private Const LoginUrl As String = "http://www.kb-online.example/ssxml/RenmeBex/getChannels.asp"
    Private Const SearchUrl As String = "http://www.kb-online.example/ssxml/resultsxml.asp"
    Private Const ViewUrl As String = "http://www.kb-online.example/ssxml/viewxml.asp"
    Private Const ViewLinkUrl As String = "http://www.kb-online.example/kpaksonline/kpol.asp?ViewLink=true&SkipHeader=false"

    ''' <summary>
    ''' Goes through the property setter, so the 1 to 250 range check also applies to the default.
    ''' </summary>
    Public Sub New()
        Me.ResultsPerPage = 10
    End Sub

    Private kpaksUserName As String
    Private kpaksPassword As String
    Private hitsPerPage As Integer
    ''' <summary>
    ''' Only Connect sets this to True, and only when the login reply contains RAC-ID. The UserName
    ''' and Password setters clear it, so changed credentials require a new Connect before
    ''' searching.
    ''' </summary>
    Private loggedIn As Boolean
    ''' <summary>
    ''' Built by Connect from the login reply and sent with every search request.
    ''' </summary>
    Private authString As String
    ''' <summary>
    ''' The total hit count reported by the server for the query across all pages, not the number of
    ''' rows in the current table.
    ''' </summary>
    Private resultCount As Long
    ''' <summary>
    ''' Replaced by ParseSearchResults on every search. Search returns this same instance.
    ''' </summary>
    Private resultsTable As KnowledgePaksDataSet.SearchResultsDataTable
    Private netCredentials As NetworkCredential

    Property UserName() As String
        Get
            Return Me.kpaksUserName
        End Get
        Set(ByVal Value As String)
            ' An empty string is rejected as well as Nothing, and both raise
            ' ArgumentNullException.
            If String.IsNullOrEmpty(Value) Then
                Throw New ArgumentNullException("value", "UserName cannot be null.")
            End If
            Me.kpaksUserName = Value
            Me.loggedIn = False
        End Set
    End Property

    Property Password() As String
        Get
            Return Me.kpaksPassword
        End Get
        Set(ByVal Value As String)
            Me.kpaksPassword = Value
            Me.loggedIn = False
        End Set
    End Property

    Property ProxyCredentials() As NetworkCredential
        Get
            Return Me.netCredentials
        End Get
        Set(ByVal Value As NetworkCredential)
            Me.netCredentials = Value
        End Set
    End Property

    Property ResultsPerPage() As Integer
        Get
            Return Me.hitsPerPage
        End Get
        Set(ByVal Value As Integer)
            ' Accepts 1 through 250 inclusive. Any other value throws and leaves the previous page
            ' size in place.
            If Value < 1 Or Value > 250 Then
                Throw New ArgumentOutOfRangeException("value", "Value must be between 1 and 250")
            Else
                Me.hitsPerPage = Value
            End If
        End Set
    End Property

    Public Property IsConnected() As Boolean
        Get
            Return Me.loggedIn
        End Get
        Private Set(ByVal Value As Boolean)
            Me.loggedIn = Value
        End Set
    End Property

    Public Property Hits() As Long
        Get
            Return Me.resultCount
        End Get
        Private Set(ByVal Value As Long)
            Me.resultCount = Value
        End Set
    End Property

    ReadOnly Property MaxPage() As Integer
        Get
            ' The Long by Integer division gives a Double, which is rounded up. For example, 23
            ' hits at 10 per page gives 2.3, so MaxPage is 3, and 0 hits gives 0.
            Return CInt(Math.Ceiling(Hits / ResultsPerPage))
        End Get
    End Property

    Public Function Connect(ByVal userName As String, ByVal password As String) As Boolean
        'Public method; exposed to user
        'Connects to Knowledge-Paks online server to retrieve authorization string for future searches
        Me.UserName = userName
        ' Assigning through the properties validates the user name and clears the connected flag
        ' before reconnecting.
        Me.Password = password
        Return Connect()
    End Function

    Public Function Connect() As Boolean
        'Connects to Knowledge-Paks online server to retrieve authorization string for future searches

        Me.IsConnected = False
        Dim tempChannelString As String
        Dim myPostData As String
        ' Only the user name is required, so an empty password is still posted.
        If String.IsNullOrEmpty(Me.UserName) Then
            Throw New InvalidOperationException("UserName must be assigned a value prior to connecting to Knowledge-Paks Online server")
        End If

        ' Both values are URL-encoded so that characters such as & or = cannot split the form
        ' fields.
        myPostData = String.Format("username={0}&password={1}", HttpUtility.UrlEncode(Me.UserName), HttpUtility.UrlEncode(Me.Password))
        Dim channelResults As String = CommonProcedures.SendPostRequest(LoginUrl, myPostData, Me.ProxyCredentials)

        Dim xmlChannels As XmlDocument
        Dim xmlRac As XmlNode
        xmlChannels = New XmlDocument
        xmlChannels.LoadXml(channelResults)
        ' RAC-ID is the only success test. If it is missing, the method returns False without
        ' throwing.
        xmlRac = xmlChannels.DocumentElement.SelectSingleNode("/XMLSUBMIT/RAC-ID")
        If xmlRac IsNot Nothing Then
            Me.IsConnected = True
        Else
            'This is for a failed login
            Me.IsConnected = False
            Return Me.IsConnected
        End If
        Try
            ' If RAC-CHANNELS is missing, SelectSingleNode returns Nothing and reading InnerText
            ' throws. The handler then clears the session and rethrows with the original exception
            ' attached as the inner exception.
            tempChannelString = xmlChannels.SelectSingleNode("/XMLSUBMIT/RAC-CHANNELS").InnerText
            Me.authString = "SWare=SLIC_BITE=" & tempChannelString & "RACID=authorization validRTitles=LIC_TITLE= = "
        Catch ex As Exception
            Me.authString = String.Empty
            Me.IsConnected = False
            Throw New ApplicationException("Received an unexpected server response to login request", ex)
        End Try
        Return Me.IsConnected
    End Function

    'Overloaded Search methods
    Public Function Search(ByVal userName As String, ByVal password As String, ByVal queryText As String) As KnowledgePaksDataSet.SearchResultsDataTable
        ' Reconnects only when the given credentials differ from the stored ones. The result of
        ' Connect is not checked here, so a failed login shows up as the not-connected exception
        ' in the search below, unless the query is empty.
        If Not String.Equals(userName, Me.UserName, StringComparison.CurrentCultureIgnoreCase) _
                Or Not String.Equals(password, Me.Password, StringComparison.CurrentCultureIgnoreCase) Then
            Connect(userName, password)
        End If
        Return Search(queryText, 1)
    End Function

    Public Function Search(ByVal queryText As String) As KnowledgePaksDataSet.SearchResultsDataTable
        ' Defaults to the first page of results.
        Return Search(queryText, 1)
    End Function

    Public Function Search(ByVal queryText As String, ByVal resultPageNumber As Integer) As KnowledgePaksDataSet.SearchResultsDataTable
        'Public Method: carries out a search of the Knowledge-Paks Online Server and populates
        'the resultsTable DataSet with the results of that search

        If String.IsNullOrEmpty(queryText) Then
            'For an empty query text just return an empty table
            Return New KnowledgePaksDataSet.SearchResultsDataTable
        End If

        ' Cleared before the connection check, so a search that throws leaves Hits at 0.
        Me.Hits = 0

        If Not Me.IsConnected Then
            Throw New InvalidOperationException("Must connect to Knowledge-Paks Online server prior to performing a search.")
        End If

        ' Only the text fields need encoding; the page size and page number are integers.
        queryText = HttpUtility.UrlEncode(queryText)
        Dim myData As String = "Authstring=" & HttpUtility.UrlEncode(Me.authString) & "&QueryText=" & queryText _
                & "&numhits=" & Me.ResultsPerPage & "&CurrentPage=" & resultPageNumber _
                & "&username=" & HttpUtility.UrlEncode(Me.UserName)

        Dim searchResults As String = CommonProcedures.SendPostRequest(SearchUrl, myData, Me.ProxyCredentials)
        ' Replaces resultsTable and sets Hits before the page check below reads them.
        ParseSearchResults(searchResults)

        'Throw an error if the user is asking for a page greater than the number of possible pages
        If Me.Hits > 0 AndAlso resultPageNumber > Me.MaxPage Then
            Throw New ApplicationException("Requested page number is out of range.")
        End If
        Return Me.resultsTable
    End Function


    Private Sub ParseSearchResults(ByVal searchResponse As String)
        'Private method: Called by Search
        'When called this method is assumed to have received a valid
        'response from the Knowledge-Paks Online server and is given
        'the response to process in searchResponse

        Dim newRow As KnowledgePaksDataSet.SearchResultsRow
        ' A new table on each call keeps rows from earlier searches from building up.
        Me.resultsTable = New KnowledgePaksDataSet.SearchResultsDataTable
        Dim xmlResults As New XmlDocument
        Dim i As Integer
        xmlResults.LoadXml(searchResponse)
        ' The XPath is absolute from the document root. A reply with no KNOBJECT elements produces
        ' zero rows.
        Dim ResultsList As XmlNodeList = xmlResults.DocumentElement.SelectNodes("/RESULTS/KNOBJECT")
        For i = 0 To ResultsList.Count - 1
            newRow = resultsTable.NewSearchResultsRow
            ' Each element read here must be present, otherwise the NullReferenceException
            ' propagates out of Search.
            newRow.SolutionId = ResultsList.Item(i).SelectSingleNode("KEY").Attributes("DOC-ID").Value
            newRow.SolutionType = ResultsList.Item(i).SelectSingleNode("KEY").Attributes("DOC-TYPE").Value
            newRow.Title = ResultsList.Item(i).SelectSingleNode("TITLE").InnerText
            newRow.Description = ResultsList.Item(i).SelectSingleNode("DESCRIPTION").InnerText
            newRow.Taxonomy = ResultsList.Item(i).SelectSingleNode("TAXONOMY_PATH_0").InnerText
            newRow.ChannelAlias = ResultsList.Item(i).SelectSingleNode("CHANNEL").Attributes("NAME").Value
            ' Invariant culture makes the decimal point parse the same way whatever the machine's
            ' locale.
            newRow.ResultScore = Single.Parse(ResultsList.Item(i).SelectSingleNode("SCORE").InnerText, Globalization.CultureInfo.InvariantCulture)
            ' The link is ViewLinkUrl followed by the document id as given and the URL-encoded
            ' user name.
            newRow.ViewSolutionUrl = ViewLinkUrl & "&k2dockey=" & newRow.SolutionId & "&username=" & HttpUtility.UrlEncode(Me.UserName)
            Me.resultsTable.AddSearchResultsRow(newRow)
        Next
        ' HITS is read after the rows are added and holds the server's total, which MaxPage uses.
        Me.Hits = Integer.Parse(xmlResults.DocumentElement.SelectSingleNode("/RESULTS/HITS").InnerText)
    End Sub

End Class
