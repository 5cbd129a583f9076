'Drives KnowledgePaksSearch as a caller does, against the stand-in server started in-process.
Public Class StandInServerFixture
    Implements IDisposable

    Public ReadOnly Server As New KbOnlineServer.KbOnlineServer

    Public Sub New()
        'Take a free loopback port, then send the library's requests there as to a proxy
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Me.Server.Start(port)
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & port)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Me.Server.Stop()
    End Sub
End Class

Public Class KnowledgePaksSearchTests
    Implements IClassFixture(Of StandInServerFixture)

    ''' <summary>
    ''' Taking the fixture makes xUnit build it once and share it across this class's tests.
    ''' </summary>
    Public Sub New(ByVal fixture As StandInServerFixture)
    End Sub

    Private Shared Function Ids(ByVal results As KnowledgePaksDataSet.SearchResultsDataTable) As String()
        Return (From row As KnowledgePaksDataSet.SearchResultsRow In results Select row.SolutionId).ToArray()
    End Function

    <Fact()> _
    Public Sub ConnectLogsInOnlyWithTheRightPassword()
        Dim kpaks As New KnowledgePaksSearch
        Assert.True(kpaks.Connect("jsmith", "Pa55word"))
        Assert.True(kpaks.IsConnected)
        Assert.False(kpaks.Connect("jsmith", "wrong"))
        Assert.False(kpaks.IsConnected)
        Assert.True(kpaks.Connect("akhan", "R&D+Ops=1"))
        Assert.Throws(Of InvalidOperationException)(Function() New KnowledgePaksSearch().Connect())
    End Sub

    <Fact()> _
    Public Sub SearchReturnsTheServersHits()
        Dim kpaks As New KnowledgePaksSearch
        kpaks.Connect("jsmith", "Pa55word")
        Dim results As KnowledgePaksDataSet.SearchResultsDataTable = kpaks.Search("network printer", 1)

        Assert.Equal(4, kpaks.Hits)
        ' The query has two words, so each object scores matched words over two, giving 1.0 or
        ' 0.5; equal scores are ordered by ascending Id, which puts KB1001 before KB3002.
        Assert.Equal(New String() {"KB1001", "KB3002", "KB1002", "KB3003"}, Ids(results))
        Dim first As KnowledgePaksDataSet.SearchResultsRow = results(0)
        Assert.Equal("HOWTO", first.SolutionType)
        Assert.Equal("How to install a network printer in Windows", first.Title)
        Assert.Equal("Add a shared printer from the network with the Add Printer wizard.", first.Description)
        Assert.Equal("Windows/Printing", first.Taxonomy)
        Assert.Equal("WINDOWS", first.ChannelAlias)
        Assert.Equal(1.0F, first.ResultScore)
        Assert.Equal(0.5F, results(2).ResultScore)
        Assert.EndsWith("&k2dockey=KB1001&username=jsmith", first.ViewSolutionUrl)
    End Sub

    <Fact()> _
    Public Sub SearchPagesThroughTheHits()
        Dim kpaks As New KnowledgePaksSearch
        kpaks.Connect("jsmith", "Pa55word")
        kpaks.ResultsPerPage = 2
        ' With two hits per page, page 2 skips the first two ranked hits; four hits make MaxPage
        ' 2, so page 3 is expected to throw.
        Assert.Equal(New String() {"KB1001", "KB3002"}, Ids(kpaks.Search("network printer", 1)))
        Assert.Equal(New String() {"KB1002", "KB3003"}, Ids(kpaks.Search("network printer", 2)))
        Assert.Equal(2, kpaks.MaxPage)
        Assert.Throws(Of ApplicationException)(Function() kpaks.Search("network printer", 3))

        Assert.Throws(Of ArgumentOutOfRangeException)(Sub() kpaks.ResultsPerPage = 0)
        Assert.Throws(Of ArgumentOutOfRangeException)(Sub() kpaks.ResultsPerPage = 251)
    End Sub

    <Fact()> _
    Public Sub SearchWithUserAndPasswordLogsInAsThatUser()
        Dim kpaks As New KnowledgePaksSearch
        Assert.Equal(7, kpaks.Search("jsmith", "Pa55word", "how to").Count)
        Dim results As KnowledgePaksDataSet.SearchResultsDataTable = kpaks.Search("bjones", "Secret1", "how to")
        Assert.Equal(2, kpaks.Hits)
        For Each row As KnowledgePaksDataSet.SearchResultsRow In results
            Assert.Equal("OFFICE", row.ChannelAlias)
        Next
    End Sub

    <Fact()> _
    Public Sub SearchNeedsALoginAndAQuery()
        Dim kpaks As New KnowledgePaksSearch
        Assert.Throws(Of InvalidOperationException)(Function() kpaks.Search("printer"))
        kpaks.Connect("jsmith", "Pa55word")
        Assert.Equal(0, kpaks.Search("").Count)
    End Sub

End Class
