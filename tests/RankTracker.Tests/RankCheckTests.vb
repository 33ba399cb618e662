Imports System.IO
Imports System.Reflection

''' <summary>
''' The rank check, auto search and the two CSV exports, against the search stand-in (stubs/SearchServer),
''' which the program reaches through its own manual proxy setting.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class RankCheckTests

    ''' <summary>
    ''' A fresh form for each test, while the server process below is shared by the whole fixture.
    ''' </summary>
    Private _form As RankTracker.MainForm
    Private _server As Process

    Private Shared ReadOnly ShiftJis As Text.Encoding = Text.Encoding.GetEncoding("Shift_JIS")
    ''' <summary>
    ''' Turns Google mobile on with a mobile limit of 20 and Yahoo mobile off, for tests that read
    ''' mobile column 21.
    ''' </summary>
    Private Const Mobile As String = "<s_googlemob>True</s_googlemob><s_yahoomob>False</s_yahoomob><SearchMobCnt>20</SearchMobCnt>"

    <OneTimeSetUp>
    Public Sub StartServer()
        ' Started once, before any Open, because ProxySettings writes this server's port into
        ' site.xml; stopping it points the default proxy back at the run's server.
        _server = StartSearchServer()
    End Sub

    <OneTimeTearDown>
    Public Sub StopServer()
        StopSearchServer(_server)
    End Sub

    <TearDown>
    Public Sub CloseForm()
        CloseMainForm(_form)
    End Sub

    ''' <summary>Opens MainForm on four sites (ids 1 to 4) and the given word.xml items, through the stand-in.</summary>
    Private Function Open(ByVal settings As String, ByVal ParamArray items() As String) As DataGridView
        ' The four sites take ids 1 to 4 in this order, which is what each item's pid refers to.
        _form = OpenMainForm(SiteXml(ProxySettings() & settings, "SEO Tools", "http://www.seo-tools.example.com", "Tabi", "http://www.tabi-navi.example.co.jp",
                                     "Unknown", "http://www.unknown.example.com", "Rank Check", "http://www.rank-check.example.jp"),
                             "<WordConfig><Word>" & String.Join("", items) & "</Word></WordConfig>")
        Return Ctl(Of DataGridView)(_form, "ResultsGrid")
    End Function

    ''' <summary>A word.xml item whose last rank on every engine is last.</summary>
    Private Shared Function Word(ByVal id As Integer, ByVal pid As Integer, ByVal sword As String, ByVal last As String, Optional ByVal lastdate As String = "") As String
        ' Argument 3 fills the last rank of every engine except Yahoo mobile, which stays empty;
        ' argument 4 is the last check's date.
        Return String.Format("<Item id=""{0}"" pid=""{1}"" sword=""{2}"" lastdate=""{4}"" lastGoogleRank=""{3}"" lastYahooRank=""{3}"" lastBingRank=""{3}"" " &
                             "lastBaiduRank=""{3}"" lastGoogleMobRank=""{3}"" lastYahooMobRank="""" />", id, pid, sword, last, lastdate)
    End Function

    ''' <summary>Pumps until the running check has ended and the search button is back.</summary>
    Private Sub WaitForCheckEnd()
        Assert.That(WaitFor(Function() Ctl(Of Button)(_form, "SearchButton").Enabled, 60), [Is].True)
    End Sub

    ''' <summary>Accepts the program's save dialog, when it opens, with the given file; returns that file.</summary>
    Private Function SaveAs(ByVal name As String) As String
        Const flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
        ' The target file is deleted first, so a file left by an earlier test cannot pass the read
        ' that follows.
        Dim file As String = Path.Combine(AppFolder, name), dialog = Ctl(Of SaveFileDialog)(_form, "SaveDialog")
        ' Must be set up before the click that opens the save dialog: that dialog is modal, and
        ' this timer, ticking inside its loop, fills in the file name and presses save.
        Dim accept As New Timer With {.Interval = 50}
        IO.File.Delete(file)
        AddHandler accept.Tick, Sub()
                                    If Not Application.OpenForms.Cast(Of Form).Any(Function(f) f.GetType().Name = "DialogForm" AndAlso f.Visible) Then Return
                                    accept.Dispose()
                                    ' The dialog's file name box and save button are private
                                    ' fields of FileDialog, reached by reflection.
                                    CType(GetType(FileDialog).GetField("fileNameComboBox", flags).GetValue(dialog), ComboBox).Text = file
                                    CType(GetType(FileDialog).GetField("openSaveButton", flags).GetValue(dialog), Button).PerformClick()
                                End Sub
        accept.Start()
        Return file
    End Function

    <Test>
    Public Sub SearchButtonRanksEachCheckedKeywordOnEveryEngineAndKeepsTheRanks()
        ' Six keywords over sites 1 to 3, with last ranks chosen so that the colour check below
        ' meets each case.
        Dim grid = Open("<KekkaCnt>10</KekkaCnt>" & Mobile, Word(1, 1, "おすすめ", "9"), Word(2, 1, "SEO", "5"), Word(3, 1, "温泉", "圏外"),
                        Word(4, 2, "温泉", ""), Word(5, 3, "おすすめ", "2"), Word(6, 1, "zzqx", ""))
        Click(Ctl(Of Button)(_form, "SearchButton"))
        WaitForCheckEnd()

        ' Expected alike on every engine, keyword by keyword in grid order.
        Dim ranks = {"11", "3", "圏外", "1", "圏外", "圏外"}
        For Each rankColumn In {5, 9, 13, 17, 21}
            Assert.That(Column(grid, rankColumn), [Is].EqualTo(ranks), "column " & rankColumn)
        Next
        Assert.That(Column(grid, 7), [Is].EqualTo({"14", "6", "2", "2", "14", "該当なし"}))
        ' Colour follows the change from the last rank: 9 to 11 and 2 to 圏外 give Red, 5 to 3 and
        ' empty to 1 give Blue, and 圏外 to 圏外 and empty to 圏外 give Black.
        Assert.That(grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(5).Style.ForeColor.Name), [Is].EqualTo({"Red", "Blue", "Black", "Blue", "Red", "Black"}))
        Dim words = LoadXml("word.xml")
        For Each attribute In {"lastGoogleRank", "lastYahooRank", "lastBingRank", "lastBaiduRank", "lastGoogleMobRank"}
            Assert.That(words.SelectNodes("//Item/@" & attribute).Cast(Of XmlNode).Select(Function(a) a.Value), [Is].EqualTo(ranks), attribute)
        Next
        Assert.That(words.SelectSingleNode("//Item/@lastdate").Value, [Is].EqualTo(Now.ToString("yyyyMMdd")))
        ' History goes to Data as site id, underscore, keyword id: keyword 1 on site 1 is 1_1.xml,
        ' and keyword 5 on site 3 is 3_5.xml.
        Dim history = LoadXml(Path.Combine("Data", "1_1.xml")).SelectNodes("ROOT/ITEM")
        Assert.That(history.Cast(Of XmlElement).Select(Function(i) i.OuterXml),
                    [Is].EqualTo({"<ITEM D=""" & Now.ToString("yyyy/MM/dd") & """ G=""11"" Y=""11"" B=""11"" H=""11"" GM=""11"" YM=""-1"" />"}))
        ' A 圏外 rank is saved as -1, the same value the Yahoo mobile engine, which is off, gets
        ' above.
        Assert.That(LoadXml(Path.Combine("Data", "3_5.xml")).SelectSingleNode("ROOT/ITEM/@G").Value, [Is].EqualTo("-1"))
        Assert.That(Messages, [Is].Empty)
    End Sub

    <Test>
    Public Sub AFailedRankRequestIsShownAndLeavesTheRankUnsaved()
        ' Only Google mobile is on, and ProxyPort 1, where nothing listens, makes its one request
        ' fail.
        Dim grid = Open("<s_google>False</s_google><s_yahoo>False</s_yahoo><s_bing>False</s_bing><s_baidu>False</s_baidu>" & Mobile, Word(1, 1, "SEO", ""))
        _form.ProxyPort = "1"
        Click(Ctl(Of Button)(_form, "SearchButton"))

        Assert.That(WaitFor(Function() Messages.Count = 1, 30), [Is].True)
        Assert.That(Column(grid, 21), [Is].EqualTo({""}))
        ' OpenMainForm removed Data, so its absence shows that no history was written.
        Assert.That(Directory.Exists(Path.Combine(AppFolder, "Data")), [Is].False)
    End Sub

    <Test>
    Public Sub StopButtonHaltsARunningCheck()
        Dim grid = Open("", Word(1, 1, "SEO", ""), Word(2, 2, "温泉", ""))
        Click(Ctl(Of Button)(_form, "SearchButton"))
        ' Waits for the first keyword's Google rank, so the stop comes after one keyword and
        ' before the second is done.
        Assert.That(WaitFor(Function() CStr(grid.Rows(0).Cells(5).Value) <> "", 30), [Is].True)
        Click(Ctl(Of Button)(_form, "StopSearchButton"))
        ' Long enough for the check to reach the second keyword had the stop not taken effect.
        Pump(1500)

        Assert.That(grid.Rows(1).Cells(5).Value, [Is].Null)
        Assert.That(Ctl(Of Button)(_form, "SearchButton").Enabled, [Is].True)
        ' The rank got before the stop is still saved; the keyword not reached keeps its empty
        ' value.
        Assert.That(LoadXml("word.xml").SelectNodes("//Item/@lastGoogleRank").Cast(Of XmlNode).Select(Function(a) a.Value), [Is].EqualTo({"3", ""}))
    End Sub

    <Test>
    Public Sub SiteWithNoCheckedKeywordEndsTheCheckWithoutARank()
        Dim grid = Open("", Word(1, 1, "SEO", ""))
        ' Unticks the only site by its cell value, so the check has no keyword to rank.
        Ctl(Of DataGridView)(_form, "SiteGrid").Rows(0).Cells(1).Value = 0
        Click(Ctl(Of Button)(_form, "SearchButton"))
        WaitForCheckEnd()

        Assert.That(grid.Rows(0).Cells(5).Value, [Is].Null)
        ' The check ends on its own, with the stop button back off.
        Assert.That(Ctl(Of Button)(_form, "StopSearchButton").Enabled, [Is].False)
        Assert.That(Directory.Exists(Path.Combine(AppFolder, "Data")), [Is].False)
        Assert.That(Messages, [Is].Empty)
    End Sub

    <Test>
    Public Sub AutoSearchStartsTheCheckAtTheSetTime()
        ' Two minutes ahead, so the timer must wait between one and two minutes for the set
        ' minute.
        Dim at = Now.AddMinutes(2)
        Dim grid = Open("<SearchAuto>True</SearchAuto><SearchJi>" & at.ToString("HH") & "</SearchJi><SearchHun>" & at.ToString("mm") & "</SearchHun>",
                        Word(1, 1, "SEO", "9", Now.ToString("yyyyMMdd")))
        Dim timer = Ctl(Of Timer)(_form, "AutoSearchTimer")
        Assert.That(timer.Enabled, [Is].True)
        Assert.That(timer.Interval, [Is].InRange(60000, 120000))
        ' Today's lastdate keeps the last rank 9 on show before the check runs.
        Assert.That(Column(grid, 5), [Is].EqualTo({"9"}))
        ' Fires the tick at once instead of waiting out the interval.
        Tick(timer)
        WaitForCheckEnd()

        Assert.That(Column(grid, 5), [Is].EqualTo({"3"}))
    End Sub

    <Test>
    Public Sub ResultsCsvHoldsTheResultGridInShiftJis()
        Open("", Word(1, 1, "SEO", "5"))
        Click(Ctl(Of Button)(_form, "SearchButton"))
        WaitForCheckEnd()
        Dim export = Ctl(Of Button)(_form, "ExportResultsButton")
        Click(export)
        ' After the first click, RefreshTimer is running; the test fires its tick and returns to
        ' the first tab, and only the second click below reaches the save dialog that SaveAs
        ' answers.
        Assert.That(Ctl(Of Timer)(_form, "RefreshTimer").Enabled, [Is].True)
        Tick(Ctl(Of Timer)(_form, "RefreshTimer"))
        Ctl(Of TabControl)(_form, "MainTabs").SelectedIndex = 0
        Dim file = SaveAs("results.csv")
        Click(export)

        Dim csv = IO.File.ReadAllText(file, ShiftJis)
        ' Header cells hold a CRLF inside their quotes, so each engine name and its column title
        ' share one cell.
        Assert.That(csv, Does.StartWith("""サイト名"",""検索キーワード"",""Google" & vbCrLf & "順位"",""Google" & vbCrLf & "前回"","))
        ' The one row holds rank 3, previous 5, count 6 and the result page title for each of four
        ' engines, and the file ends with CRLF.
        Assert.That(csv, Does.EndWith("""Baidu" & vbCrLf & "結果ページ""" & vbCrLf & """SEO Tools"",""SEO""," &
                                       String.Join(",", Enumerable.Repeat("""3"",""5"",""6"",""SEOツール比較 - 無料で使える検索順位チェックツール""", 4)) & vbCrLf))
        Assert.That(Messages, [Is].EqualTo({file & "を出力しました。"}))
    End Sub

    ''' <summary>
    ''' Writes keyword 1's history (2024/01/02, 01/04 and 01/07), then on the history CSV tab exports
    ''' 2024/01/startDay to 2024/01/05 for the keyword in the given row.
    ''' </summary>
    Private Sub ExportHistory(ByVal onlyDaysWithHistory As Boolean, ByVal startDay As Integer, ByVal keywordRow As Integer)
        Directory.CreateDirectory(Path.Combine(AppFolder, "Data"))
        ' Keyword 1 on site 1 gets three history items with the same ranks each day, with GM and
        ' YM at -1.
        IO.File.WriteAllText(Path.Combine(AppFolder, "Data", "1_1.xml"), "<ROOT>" & String.Concat({"02", "04", "07"}.Select(
            Function(d) "<ITEM D=""2024/01/" & d & """ G=""3"" Y=""4"" B=""5"" H=""6"" GM=""-1"" YM=""-1"" />")) & "</ROOT>")
        OpenOtherTab(_form, "HistoryCsvTab")
        Ctl(Of MonthCalendar)(_form, "StartDateCalendar").SetDate(New Date(2024, 1, startDay))
        Ctl(Of MonthCalendar)(_form, "EndDateCalendar").SetDate(New Date(2024, 1, 5))
        Ctl(Of CheckBox)(_form, "HistoryDaysOnlyCheckBox").Checked = onlyDaysWithHistory
        ' The selected row picks the keyword whose history file is read.
        Ctl(Of DataGridView)(_form, "CsvGrid").Rows(keywordRow).Selected = True
        Click(Ctl(Of Button)(_form, "ExportHistoryButton"))
    End Sub

    ''' <summary>
    ''' Without the day filter, every day of the period gets a line, blank for days without history;
    ''' with it, only days holding an item remain, and the item after the end day is left out either
    ''' way.
    ''' </summary>
    <TestCase(False, "01 02 03 04 05"), TestCase(True, "02 04")>
    Public Sub HistoryCsvHoldsTheSavedRanksOfTheChosenDays(ByVal onlyDaysWithHistory As Boolean, ByVal days As String)
        Open("", Word(1, 1, "SEO", ""), Word(2, 1, "温泉", ""))
        Dim file = SaveAs("history.csv")
        ExportHistory(onlyDaysWithHistory, 1, 0)

        Dim lines = IO.File.ReadAllLines(file, ShiftJis)
        Assert.That(lines(0), [Is].EqualTo("""日付"",""Google順位"",""Yahoo順位"",""Bing順位"",""Baidu順位"",""Googleモバイル順位"",""Yahooモバイル順位"""))
        Assert.That(lines.Skip(1), [Is].EqualTo(days.Split(" "c).Select(Function(d) """2024/01/" & d & """," &
                                                If(d = "02" OrElse d = "04", """3"",""4"",""5"",""6"",""-1"",""-1""", """"","""","""","""","""","""""))))
    End Sub

    <Test>
    Public Sub HistoryCsvRefusesAReversedPeriodAndAKeywordWithoutHistory()
        Open("", Word(1, 1, "SEO", ""), Word(2, 1, "温泉", ""))
        ' A start day after the end day is refused before any dialog opens, since no SaveAs is
        ' waiting for this export.
        ExportHistory(False, 6, 0)
        SaveAs("history.csv")
        ' Row 1 is keyword 2, which has no history file.
        ExportHistory(False, 1, 1)

        Assert.That(Messages, [Is].EqualTo({"出力期間が正しく入力されていません。", "履歴データファイルが存在しません。"}))
    End Sub

    <TestCase("20", "11"), TestCase("10", "圏外")>
    Public Sub GoogleMobileReadsPagesOfTenUpToTheMobileLimit(ByVal mobileLimit As String, ByVal rank As String)
        ' Only the mobile limit changes: at 20, two pages of ten are read and the keyword is found
        ' at 11; at 10, one page is read and it is out of range.
        Dim grid = Open(Mobile.Replace(">20<", ">" & mobileLimit & "<"), Word(1, 1, "おすすめ", ""))
        Click(Ctl(Of Button)(_form, "SearchButton"))
        WaitForCheckEnd()

        Assert.That(Column(grid, 21), [Is].EqualTo({rank}))
    End Sub

    <TestCase("False", "2"), TestCase("True", "圏外")>
    Public Sub WwwIsIgnoredOrToldApartAsSet(ByVal tellApart As String, ByVal rank As String)
        ' One keyword on site 4; the same results rank it 2 when wwwflg is False and leave it out
        ' of range when it is True.
        Dim grid = Open("<wwwflg>" & tellApart & "</wwwflg><s_google>True</s_google><s_yahoo>True</s_yahoo><s_bing>True</s_bing><s_baidu>True</s_baidu>",
                        Word(1, 4, "SEO", ""))
        Click(Ctl(Of Button)(_form, "SearchButton"))
        WaitForCheckEnd()

        For Each rankColumn In {5, 9, 13, 17}
            Assert.That(Column(grid, rankColumn), [Is].EqualTo({rank}), "column " & rankColumn)
        Next
    End Sub

End Class
