Imports System.Drawing
Imports System.Drawing.Printing
Imports System.IO
Imports System.Reflection
Imports dotnetCHARTING.WinForms

''' <summary>The rank chart, the history chart and their print buttons, on the two chart tabs.</summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class ChartTests

    ''' <summary>
    ''' Opened by each test through OpenWithHistory and closed after every test by CloseForm.
    ''' </summary>
    Private _form As RankTracker.MainForm

    <TearDown>
    Public Sub CloseForm()
        CloseMainForm(_form)
    End Sub

    ''' <summary>Sites Alpha (1) and Beta (2); keywords 1 "beta word" (Beta, with history) and 2 "alpha word" (Alpha, none).</summary>
    Private Sub OpenWithHistory()
        ' The word list pairs each keyword with its site number, so keyword 1 "beta word" belongs
        ' to site 2, Beta.
        _form = OpenMainForm(SiteXml("", "Alpha", "http://alpha.example.jp/", "Beta", "http://beta.example.jp/"),
                             WordXml("2", "beta word", "1", "alpha word"))
        Directory.CreateDirectory(Path.Combine(AppFolder, "Data"))
        ' History for Beta's keyword 1. G=3 and 1 plot as 97 and 99, Y=10 and 12 as 90 and 88, and
        ' B=-1 then 5 as 0 then 95, so each rank plots as 100 minus the rank and -1 plots as 0.
        File.WriteAllText(Path.Combine(AppFolder, "Data", "2_1.xml"),
            "<ROOT><ITEM D=""2026/12/01"" G=""3"" Y=""10"" B=""-1"" H=""120"" GM=""-1"" YM=""-1"" />" &
            "<ITEM D=""2026/12/02"" G=""1"" Y=""12"" B=""5"" H=""-1"" GM=""-1"" YM=""-1"" /></ROOT>")
    End Sub

    Private Sub OpenTab(ByVal tab As String)
        OpenOtherTab(_form, tab)
    End Sub

    Private Function ShownChart(ByVal group As String) As Chart
        ' The chart is read as the group box's first control, so it must be the only or front
        ' control in that group.
        Return CType(Ctl(Of GroupBox)(_form, group).Controls(0), Chart)
    End Function

    Private Function Values(ByVal s As Series) As String
        ' Gives a series as "Name: MM/dd=value ...", so one string comparison checks names, dates
        ' and plotted values together.
        Return s.Name & ": " & String.Join(" ", s.Elements.Select(Function(el) el.XDateTime.ToString("MM/dd") & "=" & el.YValue))
    End Function

    Private Sub ShowRankChartOfBetaWord()
        OpenTab("ChartTab")
        Dim sites As DataGridView = Ctl(Of DataGridView)(_form, "ChartSiteGrid")
        ' Row 1 of the site grid is Beta; the chart button uses this current cell to choose the
        ' site.
        sites.CurrentCell = sites.Rows(1).Cells(1)
        Click(Ctl(Of Button)(_form, "ChartButton"))
    End Sub

    Private Sub ShowHistoryChartOfCheckedRows(ByVal ParamArray rows() As Integer)
        OpenTab("KeywordChartTab")
        For Each row As Integer In rows
            ' Column 2 of the keyword chart grid is the checkbox that includes a keyword in the
            ' history chart.
            Ctl(Of DataGridView)(_form, "KeywordChartGrid").Rows(row).Cells(2).Value = True
        Next
        Click(Ctl(Of Button)(_form, "KeywordChartButton"))
    End Sub

    <Test>
    Public Sub RankChartShowsTheSelectedKeywordsSavedRanksOneLinePerEngine()
        OpenWithHistory()
        ShowRankChartOfBetaWord()

        Dim chart As Chart = ShownChart("ChartGroup")
        Assert.That(chart.Title, [Is].EqualTo("Beta > beta word"))
        Assert.That(chart.SeriesCollection.Select(AddressOf Values),
                    [Is].EqualTo({"Google: 12/01=97 12/02=99", "Yahoo: 12/01=90 12/02=88", "Bing: 12/01=0 12/02=95", "Baidu: 12/01=0 12/02=0"}))
        Assert.That(Messages, [Is].Empty)
    End Sub

    <Test>
    Public Sub HistoryChartShowsTheCheckedKeywordsForTheChosenEngine()
        OpenWithHistory()
        ShowHistoryChartOfCheckedRows(0)

        Dim chart As Chart = ShownChart("KeywordChartChartGroup")
        Assert.That(chart.Title, [Is].EqualTo("Google"))
        ' Google is plotted when no engine radio button is chosen, and the series name joins site
        ' and keyword as "Beta_beta word".
        Assert.That(chart.SeriesCollection.Select(AddressOf Values), [Is].EqualTo({"Beta_beta word: 12/01=97 12/02=99"}))
    End Sub

    <Test>
    Public Sub HistoryChartKeepsTheKeywordsWithHistoryWhenAnotherCheckedOneHasNone()
        OpenWithHistory()
        ShowHistoryChartOfCheckedRows(0, 1)

        ' "alpha word" has no history file, so it adds no series, and no error stops the chart.
        Assert.That(ShownChart("KeywordChartChartGroup").SeriesCollection.Select(Function(s) s.Name), [Is].EqualTo({"Beta_beta word"}))
    End Sub

    <Test>
    Public Sub HistoryChartOpensInItsOwnWindowWhenAsked()
        OpenWithHistory()
        Ctl(Of CheckBox)(_form, "KeywordChartNewWindowCheckBox").Checked = True
        ' Picking Yahoo makes the window title and the series use the Y values 10 and 12, plotted
        ' as 90 and 88.
        Ctl(Of Panel)(_form, "KeywordChartPanel").Controls.OfType(Of RadioButton)().Single(Function(r) r.Text = "Yahoo").Checked = True
        ShowHistoryChartOfCheckedRows(0)

        Dim window As RankTracker.ChartForm = Application.OpenForms.OfType(Of RankTracker.ChartForm)().Single()
        Dim chart As Chart = CType(Ctl(Of GroupBox)(window, "ChartGroup").Controls(0), Chart)
        ' The chart is held before the window closes, so its series stay readable afterwards.
        window.Close()
        Assert.That(window.Text, [Is].EqualTo("Yahoo"))
        Assert.That(chart.SeriesCollection.Select(AddressOf Values), [Is].EqualTo({"Beta_beta word: 12/01=90 12/02=88"}))
        ' When the chart opens in its own window, the tab's group box stays empty.
        Assert.That(Ctl(Of GroupBox)(_form, "KeywordChartChartGroup").Controls, [Is].Empty)
    End Sub

    <Test>
    Public Sub ChartAndPrintButtonsAskForWhatIsMissing()
        OpenWithHistory()
        OpenTab("ChartTab")
        ' Printing before any chart is shown gives the no-chart message; the next three clicks add
        ' the remaining messages in order.
        Click(Ctl(Of Button)(_form, "PrintChartButton"))
        ' With no site row selected, the chart button asks for a keyword, as it does on the
        ' history tab.
        Ctl(Of DataGridView)(_form, "ChartSiteGrid").ClearSelection()
        Click(Ctl(Of Button)(_form, "ChartButton"))
        OpenTab("KeywordChartTab")
        Click(Ctl(Of Button)(_form, "KeywordChartButton"))
        Click(Ctl(Of Button)(_form, "PrintKeywordChartButton"))

        Assert.That(Messages, [Is].EqualTo({"グラフが表示されていません。", "検索キーワードを選択してください。", "検索キーワードを選択してください。", "グラフが表示されていません。"}))
    End Sub

    ''' <summary>
    ''' Mono with no printer stops in PrintDocument.Print before the page is drawn, so the page
    ''' handler that the print button registers is run here onto a bitmap.
    ''' </summary>
    <TestCase("PrintChartButton", "OnPrintChart1Page", "ChartGroup")>
    <TestCase("PrintKeywordChartButton", "OnPrintChart2Page", "KeywordChartChartGroup")>
    Public Sub PrintButtonPrintsTheChartShownInItsTab(ByVal button As String, ByVal pageHandler As String, ByVal group As String)
        OpenWithHistory()
        ShowRankChartOfBetaWord()
        ShowHistoryChartOfCheckedRows(0)

        ' Click surfaces the handler's exception wrapped in TargetInvocationException, so the real
        ' InvalidPrinterException is read from InnerException.
        Dim ex As Exception = Assert.Throws(Of TargetInvocationException)(Sub() Click(Ctl(Of Button)(_form, button))).InnerException
        Assert.That(ex, [Is].TypeOf(Of InvalidPrinterException))
        Assert.That(ex.StackTrace, Does.Contain("PrintDocument.Print"))

        Dim chart As Bitmap = ShownChart(group).GetChartBitmap()
        ' The page is 40 pixels wider and taller than the chart, so a chart drawn at the page's
        ' top left fits fully inside it.
        Dim page As New Bitmap(chart.Width + 40, chart.Height + 40)
        Using g As Graphics = Graphics.FromImage(page)
            ' The handler is private, so it is found by reflection and called as the print system
            ' would call it; it receives a Nothing sender and empty margins.
            _form.GetType().GetMethod(pageHandler, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(_form, {Nothing, New PrintPageEventArgs(g, Rectangle.Empty, Rectangle.Empty, Nothing)})
        End Using
        ' Only every third pixel in each direction is compared, which keeps the check short while
        ' still catching a chart that was moved or scaled.
        For x As Integer = 0 To chart.Width - 1 Step 3
            For y As Integer = 0 To chart.Height - 1 Step 3
                If page.GetPixel(x, y) <> chart.GetPixel(x, y) Then Assert.Fail("printed page differs from the chart at {0},{1}", x, y)
            Next
        Next
    End Sub

End Class
