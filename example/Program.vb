'Logs in to the Knowledge-Paks Online server and prints one page of search results.
'Usage: dotnet run --project example -- USER PASSWORD "QUERY" [PAGE]
Module Program

    Function Main(ByVal args As String()) As Integer
        If args.Length < 3 Then
            Console.WriteLine("Usage: Example USER PASSWORD ""QUERY"" [PAGE]")
            Return 2
        End If
        Dim page As Integer = 1
        If args.Length > 3 Then page = Integer.Parse(args(3))

        Dim kpaks As New KnowledgePaksSearch
        If Not kpaks.Connect(args(0), args(1)) Then
            Console.WriteLine("Login failed for user {0}.", args(0))
            Return 1
        End If
        Dim results As KnowledgePaksDataSet.SearchResultsDataTable = kpaks.Search(args(2), page)

        Console.WriteLine("Hits: {0}  MaxPage: {1}  Page: {2}", kpaks.Hits, kpaks.MaxPage, page)
        For Each row As KnowledgePaksDataSet.SearchResultsRow In results
            Console.WriteLine("{0} | {1} | {2} | {3} | {4} | {5} | {6}", row.SolutionId, row.SolutionType, row.Title, _
                row.ChannelAlias, row.ResultScore, row.Taxonomy, row.ViewSolutionUrl)
        Next
        Return 0
    End Function

End Module
