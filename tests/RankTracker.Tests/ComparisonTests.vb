Imports System.Globalization
Imports System.Reflection

''' <summary>The rival-site comparison (ライバルサイト比較) and the first tab's 結果クリア, through MainForm as a user works them.</summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class ComparisonTests

    Private _form As RankTracker.MainForm
    ''' <summary>
    ''' The search server started for the comparison tab; it is stopped after each test along with
    ''' the form.
    ''' </summary>
    Private _server As Process

    <TearDown>
    Public Sub CloseForm()
        CloseMainForm(_form)
        StopSearchServer(_server)
    End Sub

    ''' <summary>Opens the comparison tab the user's way (その他機能, the program's wait, the tab) with the sites given as name, url pairs; keywords 1 "温泉", 2 "SEO", 2 "SEO ツール".</summary>
    Private Sub OpenComparisonTab(ByVal ParamArray sites() As String)
        ' Started before MainForm opens, so the form's first page loads can reach it.
        _server = StartSearchServer(True)
        _form = OpenMainForm(SiteXml(ProxySettings(), sites), WordXml("1", "温泉", "2", "SEO", "2", "SEO ツール"))
        OpenOtherTab(_form, "ComparisonTab")
    End Sub

    ''' <summary>
    ''' Picks the site in the given row as the user does and clicks 解析実行; returns the new result tab's control.
    ''' The program waits for each page without a limit: past 30 seconds its waits are ended, so that
    ''' a page that never completes fails the test instead of hanging it.
    ''' </summary>
    Private Function AnalyseSite(ByVal row As Integer) As RankTracker.RankComparisonControl
        Dim sites As DataGridView = Ctl(Of DataGridView)(_form, "ComparisonSiteGrid")
        ' Choosing a row in the site grid fills the keyword list with that site's keywords;
        ' Pump(50) lets that handler run before analysing.
        sites.CurrentCell = sites.Rows(row).Cells(1)
        Pump(50)
        Dim deadline As DateTime = DateTime.Now.AddSeconds(30)
        Using watchdog As New Timer With {.Interval = 100, .Enabled = True}
            ' A WinForms timer fires only while messages are processed, which the click does while
            ' it waits for pages. After 30 seconds, setting _isInitialized to True ends the form's
            ' waits so that the test fails instead of hanging.
            AddHandler watchdog.Tick, Sub() If DateTime.Now > deadline Then GetType(RankTracker.MainForm).GetField("_isInitialized", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(_form, True)
            Click(Ctl(Of Button)(_form, "AnalyzeComparisonButton"))
        End Using
        ' The new result tab is expected at index 0 of ComparisonTabs.
        Return CType(Ctl(Of TabControl)(_form, "ComparisonTabs").TabPages(0).Controls(0), RankTracker.RankComparisonControl)
    End Function

    Private Function Grid(ByVal result As RankTracker.RankComparisonControl) As DataGridView
        Return Ctl(Of DataGridView)(result, "ComparisonGrid")
    End Function

    Private Function Shown(ByVal result As RankTracker.RankComparisonControl, ByVal ParamArray labels() As String) As String()
        ' The colour name is appended only to Difference labels, so a value reads like "-2 Red".
        Return labels.Select(Function(n) Ctl(Of Label)(result, n).Text & If(n.StartsWith("Difference"), " " & Ctl(Of Label)(result, n).ForeColor.Name, "")).ToArray()
    End Function

    ''' <summary>A domain's age in months as the program counts it from the WHOIS creation date: days / 30, rounded.</summary>
    Private Shared Function Months(ByVal created As String) As Integer
        ' CInt rounds halves to the even number. 365 days gives 12.17, which becomes 12 months.
        Return CInt((DateTime.Now - DateTime.Parse(created)).TotalDays / 30)
    End Function

    Private Shared Function Age(ByVal months As Integer) As String
        ' For example, 27 months gives 27 \ 12 = 2 and 27 Mod 12 = 3, so "2年3ヶ月".
        Return (months \ 12) & "年" & (months Mod 12) & "ヶ月"
    End Function

    ''' <summary>A page's Last-Modified (GMT) as the browser's document.lastModified gives it, local time.</summary>
    Private Shared Function Modified(ByVal day As String) As String
        ' The added Z marks the day as UTC and Parse turns it into local time. The escaped slashes
        ' stay literal whatever the culture's date separator is, so in a UTC+9 zone "2011-03-01"
        ' becomes "03/01/2011 09:00:00".
        Return DateTime.Parse(day & "Z", CultureInfo.InvariantCulture).ToString("MM\/dd\/yyyy HH:mm:ss", CultureInfo.InvariantCulture)
    End Function

    <Test>
    Public Sub AnalyseListsTheTopFivePagesOfTheSitesKeywordAndARowShowsItsDifferences()
        OpenComparisonTab("Travel", "http://travel-guide.example.net/", "SEO Tools", "http://www.seo-tools.example.com/")
        Dim result As RankTracker.RankComparisonControl = AnalyseSite(1)
        Dim words As DataGridView = Ctl(Of DataGridView)(_form, "ComparisonKeywordGrid")
        ' Only the rows of the chosen site stay visible, so both keywords of site 2 are listed.
        Assert.That(words.Rows.Cast(Of DataGridViewRow).Where(Function(r) r.Visible).Select(Function(r) r.Cells(2).Value), [Is].EqualTo({"SEO", "SEO ツール"}))
        ' The result tab is titled with the site name and the keyword, joined by " - ".
        Assert.That(Ctl(Of TabControl)(_form, "ComparisonTabs").SelectedTab.Text, [Is].EqualTo("SEO Tools - SEO"))

        Dim rows As DataGridView = Grid(result)
        Assert.That(Column(rows, 0)(0), [Is].EqualTo("SEO for food blogs | Cooking Lab"))
        Assert.That(Column(rows, 1), [Is].EqualTo({"http://cooking-lab.example.com/seo-for-food-blogs/", "http://rank-check.example.jp/", "http://www.seo-tools.example.com/",
                                                   "http://rank-check.example.jp/blog/", "http://www.seo-tools.example.com/keyword/"}))
        Assert.That(Column(rows, 2), [Is].EqualTo({"1", "2", "3", "4", "5"}))
        ' Expected ages are worked out from the current clock with the same formula, so the test
        ' still holds as time passes.
        Assert.That(Column(rows, 7), [Is].EqualTo({"2012-08-20", "2007-06-26", "2003-04-15", "2007-06-26", "2003-04-15"}.Select(Function(d) Age(Months(d)))))
        Assert.That(Column(rows, 8), [Is].EqualTo({"登録なし", "登録なし", "登録済み", "登録なし", "登録済み"}))
        ' Column 9 holds several word:percentage entries separated by ideographic spaces
        ' (ChrW(12288)); only the "SEO:" entry is checked.
        Assert.That(Column(rows, 9).Select(Function(v) v.Split(ChrW(12288)).Single(Function(w) w.StartsWith("SEO:"))), [Is].EqualTo({"SEO:11.11%", "SEO:13.95%", "SEO:11.11%", "SEO:12.00%", "SEO:11.36%"}))
        Assert.That(Column(rows, 10), [Is].EqualTo({"2012-09-03", "2011-03-12", "2011-03-01", "2011-03-20", "2010-12-05"}.Select(AddressOf Modified)))
        ' The site's own page is third in the list, so its own rank is 3 and its date is that of
        ' the third row.
        Assert.That(Shown(result, "EngineValue", "KeywordValue", "OwnRankValue", "OwnDomainAgeValue", "OwnYahooCategoryValue", "OwnLastUpdatedValue"),
                    [Is].EqualTo({"Google", "SEO", "3", Age(Months("2003-04-15")), "登録済み", Modified("2011-03-01")}))

        ' The first row shows at once, then the row the user picks.
        Assert.That(Shown(result, "SelectedRankValue", "DifferenceRankValue", "DifferenceDomainAgeValue", "DifferenceYahooCategoryValue", "DifferenceLastUpdatedValue"),
                    [Is].EqualTo({"1", "-2 Red", "+ " & Age(Months("2003-04-15") - Months("2012-08-20")) & " Blue", "登録済み Blue", "-552日 Red"}))
        rows.CurrentCell = rows.Rows(2).Cells(0)
        ' Row 2 is the site's own page, so every difference is zero and drawn blue.
        Assert.That(Shown(result, "SelectedRankValue", "DifferenceRankValue", "DifferenceDomainAgeValue", "DifferenceLastUpdatedValue", "DifferenceKeywordValue"),
                    [Is].EqualTo({"3", "0 Blue", "+ 0年0ヶ月 Blue", "0日 Blue", ":0.00%　SEO:0.00%　 ControlText"}))
        ' A row whose date the user has emptied shows no difference from the row before.
        rows.Rows(3).Cells(10).Value = ""
        rows.CurrentCell = rows.Rows(3).Cells(0)
        ' Emptying the date cell of row 3 leaves the last-updated difference blank.
        Assert.That(Ctl(Of Label)(result, "DifferenceLastUpdatedValue").Text, [Is].Empty)
        Assert.That(Messages, [Is].Empty)
    End Sub

    <Test>
    Public Sub AnalyseOnYahooReadsYahoosResultsAndTheSitesYahooRank()
        OpenComparisonTab("Travel", "http://travel-guide.example.net/", "SEO Tools", "http://www.seo-tools.example.com/")
        Ctl(Of RadioButton)(_form, "YahooCompareRadio").Checked = True
        Dim result As RankTracker.RankComparisonControl = AnalyseSite(1)
        Assert.That(Column(Grid(result), 1), [Is].EqualTo({"http://cooking-lab.example.com/seo-for-food-blogs/", "http://rank-check.example.jp/", "http://www.seo-tools.example.com/",
                                                           "http://rank-check.example.jp/blog/", "http://www.seo-tools.example.com/keyword/"}))
        Assert.That(Shown(result, "EngineValue", "OwnRankValue"), [Is].EqualTo({"Yahoo", "3"}))
    End Sub

    <Test>
    Public Sub AKeywordWithFewerThanFivePagesListsThosePages()
        OpenComparisonTab("Tabi", "http://www.tabi-navi.example.co.jp/", "SEO Tools", "http://www.seo-tools.example.com/")
        Dim result As RankTracker.RankComparisonControl = AnalyseSite(0)
        ' EquivalentTo ignores order, so only the set of the two pages listed is fixed.
        Assert.That(Column(Grid(result), 1), [Is].EquivalentTo({"http://www.tabi-navi.example.co.jp/", "http://www.tabi-navi.example.co.jp/onsen/"}))
        Assert.That(Messages, [Is].Empty)
    End Sub

    <Test>
    Public Sub ASiteWithoutKeywordsIsAskedForOneAndAnUnknownSiteComparesAsUnrankedWithNoAgeNorListing()
        OpenComparisonTab("Travel", "http://travel-guide.example.net/", "Unknown", "http://www.unknown.example.com/", "Empty", "http://empty.example.jp/")
        Dim sites As DataGridView = Ctl(Of DataGridView)(_form, "ComparisonSiteGrid")
        sites.CurrentCell = sites.Rows(2).Cells(1)
        ' The site in row 2 has no keywords, so analysing it raises only the keyword prompt and
        ' opens no result tab.
        Click(Ctl(Of Button)(_form, "AnalyzeComparisonButton"))
        Assert.That(Messages, [Is].EqualTo({"キーワードを選択してください。"}))
        Assert.That(Ctl(Of TabControl)(_form, "ComparisonTabs").TabCount, [Is].EqualTo(0))

        ' The own page answers 404, WHOIS has no match and the directory no entry.
        Dim result As RankTracker.RankComparisonControl = AnalyseSite(1)
        ' The unknown site is not ranked (圏外), has no WHOIS age (-) and no directory entry, and
        ' its keyword share is 0.00%.
        Assert.That(Shown(result, "OwnRankValue", "OwnDomainAgeValue", "OwnYahooCategoryValue", "OwnKeywordValue"), [Is].EqualTo({"圏外", "-", "登録なし", ":0.00%　SEO:0.00%　"}))
        ' With its page answering 404, the own last-updated date comes out as about the time of
        ' the run, so it is only checked to be within a minute of now.
        Assert.That(DateTime.Now - DateTime.Parse(Ctl(Of Label)(result, "OwnLastUpdatedValue").Text, CultureInfo.InvariantCulture), [Is].LessThan(TimeSpan.FromMinutes(1)))
        Assert.That(Shown(result, "DifferenceRankValue", "DifferenceDomainAgeValue", "DifferenceYahooCategoryValue"),
                    [Is].EqualTo({"圏外 Red", "- " & Age(Months("2012-08-20")) & " Red", "登録なし Red"}))
        ' The count stays at the single keyword prompt from earlier, so this analysis raised no
        ' message.
        Assert.That(Messages.Count, [Is].EqualTo(1))
    End Sub

    <Test>
    Public Sub ResultClearEmptiesTheShownKeywordsRanksAndKeepsTheirLastRanks()
        ' Dates are set to today so these stored ranks count as the current day's ranks.
        Dim today As String = DateTime.Now.ToString("yyyyMMdd")
        _form = OpenMainForm(SiteXml("", "Alpha", "http://alpha.example.jp/", "Beta", "http://beta.example.jp/"),
                             "<WordConfig><Word><Item id=""1"" pid=""1"" sword=""a"" lastdate=""" & today & """ lastGoogleRank=""3"" lastYahooRank=""5"" />" &
                             "<Item id=""2"" pid=""2"" sword=""b"" lastdate=""" & today & """ lastGoogleRank=""4"" lastYahooRank=""6"" /></Word></WordConfig>")
        Dim results As DataGridView = Ctl(Of DataGridView)(_form, "ResultsGrid")
        ' Unchecking Alpha hides row 0, the row of its keyword "a".
        Ctl(Of DataGridView)(_form, "SiteGrid").Rows(0).Cells(1).Value = False
        Assert.That(results.Rows(0).Visible, [Is].False)

        Click(Ctl(Of Button)(_form, "ClearButton"))
        ' The hidden row keeps every value: 3 and 3 in cells 5 and 6, and 5 and 5 in cells 9 and
        ' 10.
        Assert.That({5, 6, 9, 10}.Select(Function(c) CStr(results.Rows(0).Cells(c).Value)), [Is].EqualTo({"3", "3", "5", "5"}))
        ' For the shown row, clearing empties cells 5 and 9 but keeps 4 and 6 in cells 6 and 10,
        ' which hold the stored last ranks.
        Assert.That({5, 6, 9, 10}.Select(Function(c) CStr(results.Rows(1).Cells(c).Value)), [Is].EqualTo({"", "4", "", "6"}))
    End Sub

End Class
