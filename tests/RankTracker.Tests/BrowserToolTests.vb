Imports System.IO
Imports System.Reflection

''' <summary>The jobs that load pages in a WebBrowser: keyword suggestions, keyword density and the vendor pages.</summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class BrowserToolTests

    ''' <summary>
    ''' Checkbox names read by the check-all and uncheck-all test; a missing name makes Ctl fail for
    ''' the whole list, so these names must match the form's controls.
    ''' </summary>
    Private ReadOnly PartsOfSpeech As String() = {"AdverbCheckBox", "ParticleCheckBox", "AdjectiveCheckBox", "NounCheckBox", "FillerCheckBox", "InterjectionCheckBox", "OtherCheckBox",
                                                  "AdnominalCheckBox", "ConjunctionCheckBox", "PrefixCheckBox", "SymbolCheckBox", "AuxiliaryVerbCheckBox", "VerbCheckBox"}

    ''' <summary>
    ''' Set by each test when it opens MainForm, and closed after every test by CloseForm, so a test
    ''' that fails early still does not leave its form open.
    ''' </summary>
    Private _form As RankTracker.MainForm

    <TearDown>
    Public Sub CloseForm()
        CloseMainForm(_form)
    End Sub

    ' The keyword-suggestion search button (検索).
    Private Function SearchWordButton() As Button
        Return Ctl(Of Button)(_form, "SuggestButton")
    End Function

    ''' <summary>
    ''' A search counts as done only when HistoryGrid gains a row, so the row count is taken before
    ''' the click and compared afterwards.
    ''' </summary>
    Private Sub SearchWord(ByVal keyword As String)
        Dim asked As Integer = Ctl(Of DataGridView)(_form, "HistoryGrid").RowCount
        Ctl(Of TextBox)(_form, "SuggestKeywordTextBox").Text = keyword
        Click(SearchWordButton())
        ' A keyword already in the history adds no row, so this helper suits only keywords not yet
        ' asked; cached lookups are clicked directly in the cache test.
        Assert.That(WaitFor(Function() Ctl(Of DataGridView)(_form, "HistoryGrid").RowCount > asked, 10), [Is].True)
    End Sub

    ''' <summary>
    ''' Each analysis adds one result tab to the left pane, so a grown TabCount marks a finished run
    ''' whatever URL or file was given.
    ''' </summary>
    Private Sub Analyse(ByVal urlOrFile As String)
        Dim tabs As Integer = Ctl(Of TabControl)(_form, "DensityLeftTabs").TabCount
        Ctl(Of TextBox)(_form, "SourceTextBox").Text = urlOrFile
        Click(Ctl(Of Button)(_form, "AnalyzeButton"))
        Assert.That(WaitFor(Function() Ctl(Of TabControl)(_form, "DensityLeftTabs").TabCount > tabs, 15), [Is].True)
    End Sub

    Private Function WordGrid(ByVal tab As TabPage) As DataGridView
        ' Single throws if a result tab ever holds no word grid or more than one.
        Return tab.Controls.OfType(Of DataGridView).Single()
    End Function

    <Test>
    Public Sub SearchButtonFillsTheSuggestionsOfTheTypedKeyword()
        ' The first argument carries ProxySettings(); the MeCab test passes an empty string there
        ' instead and gets the install message.
        _form = OpenMainForm(SiteXml(ProxySettings()), EmptyWord)
        OpenOtherTab(_form, "SuggestionTab")
        Click(SearchWordButton())
        ' Clicking with an empty keyword box only queues the prompt to enter a keyword; no row is
        ' added to HistoryGrid.
        Assert.That(Messages, [Is].EqualTo({"キーワードを入力してください。"}))

        SearchWord("SEO")

        Dim suggestions As List(Of String) = Column(Ctl(Of DataGridView)(_form, "SuggestionGrid"), 1)
        ' Twenty suggestions are listed, and the numbering column runs to "20", so column 0 is a
        ' 1-based position rather than a data value.
        Assert.That(suggestions.Count, [Is].EqualTo(20))
        Assert.That(suggestions.Take(2), [Is].EqualTo({"SEO 検索順位", "SEO ツール"}))
        Assert.That(Column(Ctl(Of DataGridView)(_form, "SuggestionGrid"), 0).Last(), [Is].EqualTo("20"))
        Assert.That(Column(Ctl(Of DataGridView)(_form, "HistoryGrid"), 0), [Is].EqualTo({"SEO"}))
    End Sub

    <Test>
    Public Sub AKeywordAskedBeforeAndASelectedOneShowFromTheCache()
        _form = OpenMainForm(SiteXml(ProxySettings()), EmptyWord)
        OpenOtherTab(_form, "SuggestionTab")
        SearchWord("SEO")
        SearchWord("温泉")
        Dim history As DataGridView = Ctl(Of DataGridView)(_form, "SuggestionGrid")
        ' Holds the suggestions for 温泉 so they can be compared after the cached lookups below; the
        ' variable named history refers to SuggestionGrid.
        Dim onsen As List(Of String) = Column(history, 1)
        Assert.That(onsen(0), Does.StartWith("温泉 "))

        ' The surrounding spaces are dropped, so " SEO " matches the cached "SEO" entry: its first
        ' suggestion returns and the history stays at two rows.
        Ctl(Of TextBox)(_form, "SuggestKeywordTextBox").Text = " SEO "
        Click(SearchWordButton())
        Assert.That(Column(history, 1)(0), [Is].EqualTo("SEO 検索順位"))
        Assert.That(Column(Ctl(Of DataGridView)(_form, "HistoryGrid"), 0), [Is].EqualTo({"SEO", "温泉"}))

        Dim asked As DataGridView = Ctl(Of DataGridView)(_form, "HistoryGrid")
        ' Selecting the second history row alone brings back the 温泉 list; Pump(50) lets the
        ' selection handler run before the grid is read.
        asked.CurrentCell = asked.Rows(1).Cells(0)
        Pump(50)
        Assert.That(Column(history, 1), [Is].EqualTo(onsen))
        Assert.That(Messages, [Is].Empty)
    End Sub

    <Test>
    Public Sub KeywordDensityCountsThePagesWordsWithMeCab()
        _form = OpenMainForm(SiteXml(ProxySettings()), EmptyWord)
        OpenOtherTab(_form, "KeywordDensityTab")
        Analyse("http://www.tabi-navi.example.co.jp/onsen/")

        Dim tab As TabPage = Ctl(Of TabControl)(_form, "DensityLeftTabs").TabPages(0)
        Dim words As DataGridView = WordGrid(tab)
        Assert.That(tab.Text, [Is].EqualTo("http://www.tabi-navi.example.co.jp/onsen/"))
        Assert.That(tab.Controls.OfType(Of Panel).Single().Controls.Cast(Of Control).Select(Function(c) c.Text), Has.Member("タイトル ： 箱根の温泉旅行ガイド | 旅ナビ"))
        ' Row 0 reads word, part of speech with its subtype, count and percentage, so 温泉 found 5
        ' times is listed first at 11.90%.
        Assert.That({Column(words, 0)(0), Column(words, 1)(0), Column(words, 2)(0), Column(words, 3)(0)}, [Is].EqualTo({"温泉", "名詞(一般)", "5", "11.90%"}))
        ' The top word's cell is drawn blue.
        Assert.That(words.Rows(0).Cells(0).Style.ForeColor, [Is].EqualTo(Drawing.Color.Blue))
        ' The particles の and を are not among the counted words.
        Assert.That(Column(words, 0), Has.No.Member("の").And.No.Member("を"))
        ' The analyse button is enabled again once the run ends.
        Assert.That(Ctl(Of Button)(_form, "AnalyzeButton").Enabled, [Is].True)
        Assert.That(Messages, [Is].Empty)

        ' >> moves the result tab from the left pane to the right one, << brings it back.
        Click(Ctl(Of Button)(_form, "MoveTabRightButton"))
        ' The tab page object itself moves, so the same TabPage instance is compared in each pane.
        Assert.That(Ctl(Of TabControl)(_form, "DensityRightTabs").TabPages.Cast(Of TabPage), [Is].EqualTo({tab}))
        Click(Ctl(Of Button)(_form, "MoveTabLeftButton"))
        Assert.That(Ctl(Of TabControl)(_form, "DensityLeftTabs").TabPages.Cast(Of TabPage), [Is].EqualTo({tab}))
        Assert.That(Ctl(Of TabControl)(_form, "DensityRightTabs").TabCount, [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub KeywordDensityReadsALocalHtmlFileAsAPage()
        _form = OpenMainForm(SiteXml(ProxySettings()), EmptyWord)
        OpenOtherTab(_form, "KeywordDensityTab")
        Dim file As String = Path.Combine(AppFolder, "density.html")
        ' The script text holds 旅館 but it is absent from the result, so script content is skipped
        ' while the title and body are read; 温泉 appears in both and is marked blue.
        IO.File.WriteAllText(file, "<html><head><title>温泉の宿</title><script>var 旅館;</script></head><body><p>箱根の温泉</p></body></html>")
        Analyse(file)

        Dim words As DataGridView = WordGrid(Ctl(Of TabControl)(_form, "DensityLeftTabs").TabPages(0))
        Assert.That(Column(words, 0), [Is].EquivalentTo({"箱根", "温泉"}))
        Assert.That(words.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells(0).Value = "温泉").Cells(0).Style.ForeColor, [Is].EqualTo(Drawing.Color.Blue))
    End Sub

    <Test>
    Public Sub CheckAllAndUncheckAllSetThePartsOfSpeechThatDensityNeeds()
        _form = OpenMainForm(SiteXml(ProxySettings()), EmptyWord)
        OpenOtherTab(_form, "KeywordDensityTab")
        ' Clicking with the source box still empty queues the URL or file prompt first, which is
        ' why that message comes before the part-of-speech one.
        Click(Ctl(Of Button)(_form, "AnalyzeButton"))
        Ctl(Of TextBox)(_form, "SourceTextBox").Text = "http://www.tabi-navi.example.co.jp/onsen/"

        Click(Ctl(Of Button)(_form, "UncheckAllButton"))
        Assert.That(PartsOfSpeech.Select(Function(n) Ctl(Of CheckBox)(_form, n).Checked), Has.All.False)
        Click(Ctl(Of Button)(_form, "AnalyzeButton"))
        ' Messages keeps every message in the order it was raised, so both clicks show up here.
        Assert.That(Messages, [Is].EqualTo({"URL・ファイル名を入力してください。", "抽出品詞が選択されていません。"}))

        Click(Ctl(Of Button)(_form, "CheckAllButton"))
        Assert.That(PartsOfSpeech.Select(Function(n) Ctl(Of CheckBox)(_form, n).Checked), Has.All.True)
    End Sub

    <Test>
    Public Sub KeywordDensityWithoutMeCabAsksForIt()
        ' With an empty first argument to SiteXml, analysing stops at the MeCab install prompt and
        ' the button stays enabled.
        _form = OpenMainForm(SiteXml(""), EmptyWord)
        OpenOtherTab(_form, "KeywordDensityTab")
        Ctl(Of TextBox)(_form, "SourceTextBox").Text = "http://www.tabi-navi.example.co.jp/onsen/"
        Click(Ctl(Of Button)(_form, "AnalyzeButton"))
        Assert.That(Messages, [Is].EqualTo({"Mecabをインストールしてください。"}))
        Assert.That(Ctl(Of Button)(_form, "AnalyzeButton").Enabled, [Is].True)
    End Sub

    ' Opens MainForm with the ad counter (MaxId) and the link position (SpId) as given, until both browsers show the pages they lead to.
    Private Sub OpenAtVendorPositions(ByVal maxId As Integer, ByVal spId As Integer, ByVal ad As String, ByVal link As String)
        ' The replacement works only if the generated XML holds exactly <MaxId>1</MaxId>;
        ' otherwise the counters keep their defaults and the wait below times out.
        _form = OpenMainForm(SiteXml(ProxySettings()).Replace("<MaxId>1</MaxId>", "<MaxId>" & maxId & "</MaxId><SpId>" & spId & "</SpId>"), EmptyWord)
        ' AbsoluteUri is compared as text, so the expected URLs must match exactly, trailing slash
        ' included.
        Assert.That(WaitFor(Function() Shows("ReportBrowser", ad) AndAlso Shows("PreviewBrowser", link), 10), [Is].True)
    End Sub

    Private Function Shows(ByVal browser As String, ByVal url As String) As Boolean
        Dim shown As Uri = Ctl(Of WebBrowser)(_form, browser).Url
        Return shown IsNot Nothing AndAlso shown.AbsoluteUri = url
    End Function

    Private Function Setting(ByVal name As String) As String
        ' Reads site.xml from disk, so it sees what the program has saved, not what the test
        ' passed in.
        Return LoadXml("site.xml").SelectSingleNode("SiteConfig/" & name).InnerText
    End Function

    <Test>
    Public Sub VendorPagesOpenTheNextAdAndWalkTheLinksFromSpId()
        OpenAtVendorPositions(2, 3, "http://rank-check.example.jp/", "http://www.seo-tools.example.com/keyword/")
        ' Opening at MaxId 2 and SpId 3 saves both counters one higher, 3 and 4.
        Assert.That({Setting("MaxId"), Setting("SpId")}, [Is].EqualTo({"3", "4"}))
        Dim walk As Timer = Ctl(Of Timer)(_form, "AutoSaveTimer")
        Assert.That(walk.Interval, [Is].EqualTo(5000))

        ' One tick moves the preview browser to the next link, saves SpId 5 and lengthens the
        ' interval from 5000 to 6000.
        Tick(walk)
        Assert.That(WaitFor(Function() Shows("PreviewBrowser", "http://rank-check.example.jp/"), 10), [Is].True)
        Assert.That(Setting("SpId"), [Is].EqualTo("5"))
        Assert.That(walk.Interval, [Is].EqualTo(6000))
        Assert.That(Messages, [Is].Empty)
    End Sub

    <Test>
    Public Sub VendorPagesPastTheLastAdAndLinkStartOver()
        OpenAtVendorPositions(99, 99, "http://www.seo-tools.example.com/", "http://www.seo-tools.example.com/")
        ' Counters of 99 lie past the last ad and link, so both pages fall back to the seo-tools
        ' home page and the saved values restart at 2 and 2.
        Assert.That({Setting("MaxId"), Setting("SpId")}, [Is].EqualTo({"2", "2"}))
    End Sub

End Class
