''' <summary>
''' Tests the page-rank tab's check button against a search server process started for each test and
''' reached through the proxy port in site.xml. The button stays disabled while the check runs and
''' fills each site row's rank and two counts. With an unreachable proxy port, every row is marked
''' ERROR and the check still runs to the end. TearDown closes the form and stops this test's
''' server, after which the default proxy points back at the run-wide server.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class LinkCountTests

    Private _form As RankTracker.MainForm
    Private _server As Process

    <TearDown>
    Public Sub CloseForm()
        CloseMainForm(_form)
        StopSearchServer(_server)
    End Sub

    <Test>
    Public Sub CheckFillsPageRankAndLinkCountsOfEachSite()
        _server = StartSearchServer()
        _form = OpenMainForm(SiteXml(ProxySettings(), "Tools", "http://www.seo-tools.example.com", "Check", "http://rank-check.example.jp",
                                     "Unknown", "http://unknown.example.org"), EmptyWord)
        OpenOtherTab(_form, "PageRankTab")
        Dim run As Button = Ctl(Of Button)(_form, "PageRankCheckButton")
        Dim grid As DataGridView = Ctl(Of DataGridView)(_form, "PageRankGrid")

        Click(run)
        Assert.That(run.Enabled, [Is].False)
        Assert.That(WaitFor(Function() run.Enabled, 30), [Is].True)

        ' The unknown site gets no rank but zero counts.
        Assert.That(Column(grid, 2), [Is].EqualTo({"5", "2", ""}))
        Assert.That(Column(grid, 3), [Is].EqualTo({"5", "2", "0"}))
        Assert.That(Column(grid, 4), [Is].EqualTo({"5", "2", "0"}))
        Assert.That(Messages, [Is].Empty)

        ' A rank request that fails (nothing listens at the proxy's port) marks its row and the check goes on to the end.
        _form.ProxyPort = "1"
        Click(run)
        Assert.That(WaitFor(Function() run.Enabled, 30), [Is].True)
        Assert.That(Column(grid, 2), [Is].EqualTo({"ERROR", "ERROR", "ERROR"}))
    End Sub

End Class
