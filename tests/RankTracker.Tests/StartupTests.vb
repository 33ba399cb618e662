''' <summary>
''' Drives the main form end to end under NUnit: each test opens it from site and keyword XML built
''' by helpers, finds controls by name and asserts on what they show. The _form field carries the
''' open form to the TearDown, which closes it after every test, pass or fail. The fixture runs in a
''' single-threaded apartment, which WinForms controls need.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class StartupTests

    Private _form As RankTracker.MainForm

    <TearDown>
    Public Sub CloseForm()
        CloseMainForm(_form)
    End Sub

    <Test>
    Public Sub StartShowsTheSitesAndKeywordsOfSiteXmlAndWordXml()
        _form = OpenMainForm(SiteXml("", "Alpha", "http://alpha.example.jp/", "Beta", "http://beta.example.jp/"),
                             WordXml("1", "alpha word", "2", "beta word"))

        Assert.That(Column(Ctl(Of DataGridView)(_form, "SiteGrid"), 2), [Is].EqualTo({"Alpha", "Beta"}))
        Assert.That(Column(Ctl(Of DataGridView)(_form, "KeywordGrid"), 2), [Is].EqualTo({"alpha word", "beta word"}))
        ' The results grid lists one row per keyword, in the order of the word XML.
        Assert.That(Column(Ctl(Of DataGridView)(_form, "ResultsGrid"), 4), [Is].EqualTo({"alpha word", "beta word"}))
        Assert.That(Ctl(Of Label)(_form, "RankLimitLabel").Text, Does.StartWith("100"))
        Assert.That(Messages, [Is].Empty)
    End Sub

    <Test>
    Public Sub TheAboutItemShowsTheProgramsNameAndVersion()
        _form = OpenMainForm(EmptySite, EmptyWord)
        Dim shown As String = Nothing
        ' The About form is read from a timer because the assertion runs only after the click
        ' returns. Each 20 ms tick looks for a visible AboutForm, and the first tick that finds
        ' one records its caption and first control's text, then closes it.
        Dim reader As New Timer With {.Interval = 20}
        AddHandler reader.Tick, Sub()
                                    Dim about As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso TypeOf f Is RankTracker.AboutForm)
                                    If about Is Nothing Then Return
                                    reader.Dispose()
                                    shown = about.Text & "|" & about.Controls(0).Text
                                    about.Close()
                                End Sub
        reader.Start()
        Click(Ctl(Of ToolStripMenuItem)(_form, "AboutMenuItem"))
        Assert.That(shown, [Is].EqualTo("RankTracker|RankTracker " & GetType(RankTracker.MainForm).Assembly.GetName().Version.ToString()))
    End Sub

    <Test>
    Public Sub OtherFeaturesOpenOnlyAfterTheSponsorWait()
        _form = OpenMainForm(SiteXml(""), EmptyWord)
        Dim wait As Timer = Ctl(Of Timer)(_form, "RefreshTimer")
        Dim other As TabControl = Ctl(Of TabControl)(_form, "SecondaryTabs")
        Ctl(Of TabControl)(_form, "MainTabs").SelectedTab = Ctl(Of TabPage)(_form, "AdvancedTab")
        Assert.That(wait.Enabled, [Is].True)
        ' 600000 ms is ten minutes.
        Assert.That(wait.Interval, [Is].EqualTo(600000))

        other.SelectedTab = Ctl(Of TabPage)(_form, "ChartTab")
        ' While the wait runs, choosing the chart tab is turned back to the archive tab.
        Assert.That(other.SelectedTab, [Is].SameAs(Ctl(Of TabPage)(_form, "ArchiveTab")))

        ' Tick raises the timer's event once by hand instead of waiting ten minutes. After that
        ' the chart tab stays selected and the timer is off.
        Tick(wait)
        other.SelectedTab = Ctl(Of TabPage)(_form, "ChartTab")
        Assert.That(other.SelectedTab, [Is].SameAs(Ctl(Of TabPage)(_form, "ChartTab")))
        Assert.That(wait.Enabled, [Is].False)
    End Sub

End Class
