Imports System.IO

''' <summary>The first tab's jobs through MainForm's own buttons, grids and menu, checked in the grids and the saved XML.</summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class FirstTabTests

    ''' <summary>
    ''' The MainForm of the running test; each test opens its own through OpenMainForm, which
    ''' rewrites site.xml and word.xml first, so no settings carry over between tests.
    ''' </summary>
    Private _form As RankTracker.MainForm

    <TearDown>
    Public Sub CloseForm()
        ' CloseMainForm ignores Nothing and an already disposed form, so this also covers a test
        ' that failed before opening its form and one that closed it itself.
        CloseMainForm(_form)
    End Sub

    Private Function Grid(ByVal name As String) As DataGridView
        ' Finds the control by property or field name through reflection; a name that is neither
        ' ends in an exception rather than in Nothing.
        Return Ctl(Of DataGridView)(_form, name)
    End Function

    Private Function Items(ByVal file As String, ByVal path As String, ByVal attribute As String) As List(Of String)
        ' Reloads the file from disk on every call, so asserts see what the program last wrote
        ' rather than its grids; values come in document order, and a matched node without the
        ' attribute throws.
        Return LoadXml(file).SelectNodes(path).Cast(Of XmlNode).Select(Function(n) n.Attributes(attribute).Value).ToList()
    End Function

    ''' <summary>Runs the action on the first shown form that matches, from the message loop of the dialog the caller then opens.</summary>
    Private Sub WhenShown(ByVal match As Func(Of Form, Boolean), ByVal action As Action(Of Form))
        ' Must be called before the call that opens a modal dialog: ShowDialog blocks that call,
        ' and the dialog's own message loop keeps this timer ticking every 20 ms until a visible
        ' form matches.
        Dim timer As New Timer With {.Interval = 20}
        AddHandler timer.Tick, Sub()
                                   Dim open As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso match(f))
                                   If open Is Nothing Then Return
                                   ' Disposed before the action runs, because the action pumps
                                   ' messages (Click pumps 50 ms) and a further tick would
                                   ' otherwise run the action a second time on the same form.
                                   timer.Dispose()
                                   action(open)
                               End Sub
        timer.Start()
    End Sub

    Private Sub MouseClick(ByVal grid As DataGridView, ByVal column As Integer, ByVal row As Integer)
        ' The point is the cell's centre in the grid's client coordinates, e.g. a cell at X 40
        ' with width 20 gives X 50.
        Dim cell As Drawing.Rectangle = grid.GetCellDisplayRectangle(column, row, False)
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, cell.X + cell.Width \ 2, cell.Y + cell.Height \ 2, 0)
        ' Calls the grid's protected handlers in down, up, click order, so its own cell-click
        ' logic, such as toggling a check box cell, runs as for a real click without moving the
        ' cursor.
        For Each name As String In {"OnMouseDown", "OnMouseUp", "OnMouseClick"}
            GetType(DataGridView).GetMethod(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(grid, {e})
        Next
        Pump(50)
    End Sub

    Private Function C(ByVal owner As Object, ByVal name As String) As Object
        ' Typed as Object so the callers' Text, Checked and SelectedItem are resolved late at run
        ' time, letting one helper serve combos, check boxes, radio buttons and text boxes.
        Return Ctl(Of Object)(owner, name)
    End Function

    ''' <summary>Opens ツール → オプション, lets the action work the dialog, and returns what the dialog showed when it opened.</summary>
    Private Function UseOptions(ByVal action As Action(Of RankTracker.OptionsForm)) As String
        Dim shown As String = Nothing
        WhenShown(Function(f) TypeOf f Is RankTracker.OptionsForm,
                  Sub(f)
                      Dim o As RankTracker.OptionsForm = CType(f, RankTracker.OptionsForm)
                      ' Recorded before the action changes anything, so the result is the dialog's
                      ' state on opening: twenty values in this fixed order, joined by spaces,
                      ' with check states as True or False.
                      shown = String.Join(" ", C(o, "ResultCountCombo").Text, C(o, "MobileCountCombo").Text, C(o, "GoogleCheck").Checked, C(o, "YahooCheck").Checked, C(o, "BingCheck").Checked,
                                          C(o, "BaiduCheck").Checked, C(o, "GoogleMobileCheck").Checked, C(o, "DistinctRadio").Checked, C(o, "NoDistinctRadio").Checked, C(o, "MecabPathTextBox").Text,
                                          C(o, "CharsetCombo").Text, C(o, "ProxyIeRadio").Checked, C(o, "ProxyNoneRadio").Checked, C(o, "ProxyManualRadio").Checked, C(o, "ProxyAddressTextBox").Text,
                                          C(o, "ProxyPortTextBox").Text, C(o, "AutoSearchCheck").Checked, C(o, "HourTextBox").Text, C(o, "MinuteTextBox").Text, C(o, "ResultDisplayCountCombo").Text)
                      Try
                          action(o)
                      Finally
                          ' Closes a dialog the action left open, for instance after an assert
                          ' inside it failed, so the menu click below can return.
                          If o.Visible Then o.Close()
                      End Try
                  End Sub)
        ' Opens the dialog modally: this call returns only after the dialog has closed, by which
        ' time the handler set up above has filled shown.
        Click(Ctl(Of ToolStripMenuItem)(_form, "OptionsMenuItem"))
        Return shown
    End Function

    <Test>
    Public Sub TheOptionsDialogShowsSavesAndCancelsTheSettingsAndARestartShowsThem()
        _form = OpenMainForm(SiteXml("<SearchMobCnt>50</SearchMobCnt><wwwflg>False</wwwflg><s_google>True</s_google><s_yahoo>False</s_yahoo><s_bing>True</s_bing><s_baidu>False</s_baidu>" &
                                     "<s_googlemob>True</s_googlemob><s_yahoomob>False</s_yahoomob><MecabFolder>C:\MeCab</MecabFolder><MecabMojiCode>euc-jp</MecabMojiCode>" &
                                     "<Proxyflg>3</Proxyflg><ProxyAddress>127.0.0.1</ProxyAddress><ProxyPort>3128</ProxyPort><SearchAuto>False</SearchAuto><SearchJi>3</SearchJi>" &
                                     "<SearchHun>30</SearchHun><KekkaCnt>10</KekkaCnt>", "Alpha", "http://alpha.example.jp/"), EmptyWord)
        ' An existing folder for the folder dialog to pick; its full path is what MecabFolder must
        ' hold after saving.
        Dim folder As String = Path.Combine(AppFolder, "MeCabHere")
        Directory.CreateDirectory(folder)

        Dim shown As String = UseOptions(
            Sub(o)
                ' SelectedItem rather than Text, so each value must be one of the combo's own
                ' items.
                C(o, "ResultCountCombo").SelectedItem = "300" : C(o, "MobileCountCombo").SelectedItem = "100"
                C(o, "GoogleCheck").Checked = False : C(o, "YahooCheck").Checked = True : C(o, "BaiduCheck").Checked = True : C(o, "GoogleMobileCheck").Checked = False
                C(o, "DistinctRadio").Checked = True
                ' Set up before FolderSelectButton opens the folder dialog modally; the action
                ' puts the path on the options form's FolderDialog component and presses the open
                ' window's OK, so the dialog returns that path.
                WhenShown(Function(f) f.GetType().Name = "DialogForm",
                          Sub(f)
                              C(o, "FolderDialog").SelectedPath = folder
                              Click(f.Controls.OfType(Of Button).First(Function(b) b.Text = "OK"))
                          End Sub)
                Click(C(o, "FolderSelectButton"))
                ' The none radio is chosen while an address and port are still typed; both are
                ' saved all the same, as the checks below show.
                C(o, "CharsetCombo").SelectedItem = "utf-8" : C(o, "ProxyNoneRadio").Checked = True
                C(o, "ProxyAddressTextBox").Text = "10.0.0.1" : C(o, "ProxyPortTextBox").Text = "8080"
                C(o, "AutoSearchCheck").Checked = True : C(o, "HourTextBox").Text = "4" : C(o, "MinuteTextBox").Text = "15"
                C(o, "ResultDisplayCountCombo").SelectedItem = "100"
                Click(C(o, "SaveButton"))
            End Sub)
        ' Traced from the settings above: wwwflg False checks the second of the two distinct
        ' radios, and Proxyflg 3 checks the manual one of the three proxy radios.
        Assert.That(shown, [Is].EqualTo("100 50 True False True False True False True C:\MeCab euc-jp False False True 127.0.0.1 3128 False 3 30 10"))

        ' What the dialog must show from now on; it is compared again after a cancel and after a
        ' restart.
        Dim saved As String = "300 100 False True True True False True False " & folder & " utf-8 False True False 10.0.0.1 8080 True 4 15 100"
        Dim config As XmlNode = LoadXml("site.xml").DocumentElement
        ' The XML names come in a different order from the dialog: the two distinct radios become
        ' one wwwflg (DistinctRadio saves True), the three proxy radios one Proxyflg (the none
        ' radio saves 2, against 3 for manual), and no Yahoo mobile flag is read here.
        Assert.That(String.Join(" ", {"SearchCnt", "SearchMobCnt", "s_google", "s_yahoo", "s_bing", "s_baidu", "s_googlemob", "wwwflg", "MecabFolder", "MecabMojiCode",
                                      "Proxyflg", "ProxyAddress", "ProxyPort", "SearchAuto", "SearchJi", "SearchHun", "KekkaCnt"}.Select(Function(n) config(n).InnerText)),
                    [Is].EqualTo("300 100 False True True True False True " & folder & " utf-8 2 10.0.0.1 8080 True 4 15 100"))
        Assert.That(Ctl(Of Label)(_form, "RankLimitLabel").Text, Does.StartWith("300（ﾓﾊﾞｲﾙ：100）"))
        ' Each engine's rank column lies four after the previous one, from 5, in the dialog's
        ' order: Google off hides 5, Yahoo and Baidu on show 9 and 17, and Google mobile off hides
        ' 21.
        Assert.That({5, 9, 17, 21}.Select(Function(c) Grid("ResultsGrid").Columns(c).Visible), [Is].EqualTo({False, True, True, False}))

        ' Cancel must drop both changes: the dialog reopens with the saved values and site.xml
        ' keeps 300.
        Assert.That(UseOptions(Sub(o)
                                   C(o, "ResultCountCombo").SelectedItem = "500" : C(o, "GoogleCheck").Checked = True
                                   Click(C(o, "_CancelButton"))
                               End Sub), [Is].EqualTo(saved))
        Assert.That(LoadXml("site.xml").DocumentElement("SearchCnt").InnerText, [Is].EqualTo("300"))

        CloseMainForm(_form)
        ' The restart reads the settings back from the very site.xml the dialog wrote, rewritten
        ' unchanged before MainForm loads.
        _form = OpenMainForm(File.ReadAllText(Path.Combine(AppFolder, "site.xml")), EmptyWord)
        Assert.That(UseOptions(Sub(o) Click(C(o, "_CancelButton"))), [Is].EqualTo(saved))
        ' OpenMainForm clears Messages, so this covers only what happened since the restart.
        Assert.That(Messages, [Is].Empty)
    End Sub

    <Test>
    Public Sub SitesAreAddedChangedAndDeletedInTheGridAndSiteXml()
        _form = OpenMainForm(SiteXml("", "Alpha", "http://alpha.example.jp/"), WordXml("1", "alpha word"))
        Dim name As TextBox = Ctl(Of TextBox)(_form, "SiteNameTextBox"), url As TextBox = Ctl(Of TextBox)(_form, "UrlTextBox")

        ' Each empty field is refused with its own message; the harness closes each message box as
        ' it opens and keeps its text in order.
        name.Text = "" : url.Text = "http://beta.example.jp/"
        Click(Ctl(Of Button)(_form, "AddSiteButton"))
        name.Text = "Beta" : url.Text = ""
        Click(Ctl(Of Button)(_form, "AddSiteButton"))
        Assert.That(Messages, [Is].EqualTo({"サイト名を入力してください。", "URLを入力してください。"}))

        url.Text = "http://beta.example.jp/"
        Click(Ctl(Of Button)(_form, "AddSiteButton"))
        Assert.That(Column(Grid("SiteGrid"), 2), [Is].EqualTo({"Alpha", "Beta"}))
        ' The new site takes id 2, one above the MaxId of 1 that SiteXml writes.
        Assert.That(Items("site.xml", "SiteConfig/Site/Item", "id"), [Is].EqualTo({"1", "2"}))
        Assert.That(Items("site.xml", "SiteConfig/Site/Item", "url"), [Is].EqualTo({"http://alpha.example.jp/", "http://beta.example.jp/"}))
        Assert.That(LoadXml("site.xml").SelectSingleNode("SiteConfig/MaxId"), [Is].Not.Null)

        ' Adding leaves the new row selected, which is the row UpdateSiteButton changes next.
        Assert.That(Grid("SiteGrid").SelectedRows(0).Index, [Is].EqualTo(1))
        name.Text = "Beta 2"
        Click(Ctl(Of Button)(_form, "UpdateSiteButton"))
        Assert.That(Column(Grid("SiteGrid"), 2), [Is].EqualTo({"Alpha", "Beta 2"}))
        Assert.That(Items("site.xml", "SiteConfig/Site/Item", "name"), [Is].EqualTo({"Alpha", "Beta 2"}))

        ' With no site selected, 削除 deletes nothing.
        Grid("SiteGrid").ClearSelection()
        Click(Ctl(Of Button)(_form, "DeleteSiteButton"))
        Assert.That(Column(Grid("SiteGrid"), 2), [Is].EqualTo({"Alpha", "Beta 2"}))

        ' Deleting Alpha takes its keyword with it.
        Grid("SiteGrid").CurrentCell = Grid("SiteGrid").Rows(0).Cells(2)
        Click(Ctl(Of Button)(_form, "DeleteSiteButton"))
        Assert.That(Column(Grid("SiteGrid"), 2), [Is].EqualTo({"Beta 2"}))
        Assert.That(Items("site.xml", "SiteConfig/Site/Item", "name"), [Is].EqualTo({"Beta 2"}))
        ' Column 2 is the keyword grid's word and column 4 the results grid's keyword; both drop
        ' Alpha's keyword along with word.xml.
        Assert.That(Column(Grid("KeywordGrid"), 2), [Is].Empty)
        Assert.That(Column(Grid("ResultsGrid"), 4), [Is].Empty)
        Assert.That(Items("word.xml", "WordConfig/Word/Item", "id"), [Is].Empty)
    End Sub

    <Test>
    Public Sub KeywordsOfTheSelectedSiteAreAddedEditedAndDeletedInTheGridsAndWordXml()
        _form = OpenMainForm(SiteXml("", "Alpha", "http://alpha.example.jp/", "Beta", "http://beta.example.jp/"),
                             WordXml("1", "alpha word", "2", "beta word"))
        Dim sites As DataGridView = Grid("SiteGrid"), words As DataGridView = Grid("KeywordGrid")
        Dim word As TextBox = Ctl(Of TextBox)(_form, "KeywordTextBox")

        ' Choosing Beta's row filters the keyword grid to Beta's keywords and fills the text box;
        ' Pump lets the selection handlers run first.
        sites.CurrentCell = sites.Rows(1).Cells(2)
        Pump(50)
        Assert.That(words.Rows.Cast(Of DataGridViewRow).Where(Function(r) r.Visible).Select(Function(r) r.Cells(2).Value), [Is].EqualTo({"beta word"}))
        Assert.That(word.Text, [Is].EqualTo("beta word"))

        word.Text = "beta second"
        Click(Ctl(Of Button)(_form, "AddKeywordButton"))
        ' Column reads hidden rows too, so Alpha's keyword still shows here although only Beta's
        ' rows are visible.
        Assert.That(Column(words, 2), [Is].EqualTo({"alpha word", "beta word", "beta second"}))
        Assert.That(Column(Grid("ResultsGrid"), 3), [Is].EqualTo({"Alpha", "Beta", "Beta"}))
        Assert.That(Items("word.xml", "WordConfig/Word/Item", "id"), [Is].EqualTo({"1", "2", "3"}))
        ' The new keyword takes id 3 and the selected site's id 2 as pid; its last ranks start
        ' empty.
        Assert.That(Items("word.xml", "WordConfig/Word/Item", "pid"), [Is].EqualTo({"1", "2", "2"}))
        Assert.That(Items("word.xml", "WordConfig/Word/Item", "lastGoogleRank"), [Is].EqualTo({"", "", ""}))

        ' Making row 2 current picks the keyword that EditKeywordButton rewrites with the text
        ' box's value.
        words.CurrentCell = words.Rows(2).Cells(2)
        word.Text = "beta third"
        Click(Ctl(Of Button)(_form, "EditKeywordButton"))
        Assert.That(Column(Grid("ResultsGrid"), 4), [Is].EqualTo({"alpha word", "beta word", "beta third"}))
        Assert.That(Items("word.xml", "WordConfig/Word/Item", "sword"), [Is].EqualTo({"alpha word", "beta word", "beta third"}))

        words.CurrentCell = words.Rows(1).Cells(2)
        Click(Ctl(Of Button)(_form, "DeleteKeywordButton"))
        Assert.That(Column(words, 2), [Is].EqualTo({"alpha word", "beta third"}))
        Assert.That(Column(Grid("ResultsGrid"), 4), [Is].EqualTo({"alpha word", "beta third"}))
        ' Ids are not renumbered after a delete: removing id 2 leaves 1 and 3.
        Assert.That(Items("word.xml", "WordConfig/Word/Item", "id"), [Is].EqualTo({"1", "3"}))
    End Sub

    <Test>
    Public Sub ShowAllHideAllAndTheFilterBoxSetTheCheckedAndShownKeywordRows()
        _form = OpenMainForm(SiteXml("", "Alpha", "http://alpha.example.jp/", "Beta", "http://beta.example.jp/"),
                             WordXml("1", "alpha word", "2", "beta word"))
        Dim sites As DataGridView = Grid("SiteGrid"), results As DataGridView = Grid("ResultsGrid")
        ' Column 1 is the site grid's check box; FormattedValue gives its state as a Boolean.
        Dim ticked As Func(Of Object()) = Function() sites.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(1).FormattedValue).ToArray()
        Dim shown As Func(Of String()) = Function() results.Rows.Cast(Of DataGridViewRow).Where(Function(r) r.Visible).Select(Function(r) CStr(r.Cells(4).Value)).ToArray()
        Assert.That(ticked(), [Is].EqualTo({True, True}))

        ' Unticking every site also sets each keyword's flag in results column 2 to "0", and with
        ' only checked sites shown, no keyword row stays visible.
        Click(Ctl(Of Button)(_form, "UncheckAllSitesButton"))
        Assert.That(ticked(), [Is].EqualTo({False, False}))
        Assert.That(Column(results, 2), [Is].EqualTo({"0", "0"}))
        Assert.That(shown(), [Is].Empty)

        ' Off, this box shows every keyword whatever its site's tick; on again, it hides them.
        Ctl(Of CheckBox)(_form, "CheckedSitesOnlyCheckBox").Checked = False
        Assert.That(shown(), [Is].EqualTo({"alpha word", "beta word"}))
        Ctl(Of CheckBox)(_form, "CheckedSitesOnlyCheckBox").Checked = True
        Assert.That(shown(), [Is].Empty)

        ' Ticking Beta with the mouse ticks and shows its keywords once the cell is left.
        MouseClick(sites, 1, 1)
        sites.CurrentCell = sites.Rows(0).Cells(2)
        Assert.That(ticked(), [Is].EqualTo({False, True}))
        ' Only Beta's keyword is flagged "1"; Alpha's keeps the "0" from the untick above.
        Assert.That(Column(results, 2), [Is].EqualTo({"0", "1"}))
        Assert.That(shown(), [Is].EqualTo({"beta word"}))

        Click(Ctl(Of Button)(_form, "CheckAllSitesButton"))
        Assert.That(ticked(), [Is].EqualTo({True, True}))
        Assert.That(shown(), [Is].EqualTo({"alpha word", "beta word"}))
    End Sub

    <Test>
    Public Sub TheResultSiteAndCountBoxesHideTheirColumnsOfTheEnginesInUseAlsoAfterSavedOptions()
        _form = OpenMainForm(SiteXml("<wwwflg>True</wwwflg><s_google>True</s_google><s_yahoo>False</s_yahoo><s_bing>True</s_bing><s_baidu>True</s_baidu>", "Alpha", "http://alpha.example.jp/"), EmptyWord)
        Dim visible As Func(Of Integer(), Boolean()) = Function(cols) cols.Select(Function(c) Grid("ResultsGrid").Columns(c).Visible).ToArray()
        ' Each engine owns four columns from 5: rank, previous, count and result site, so Google
        ' is 5 to 8, Yahoo 9 to 12 and Bing 13 to 16; Yahoo is off here.
        Assert.That(visible({5, 7, 8, 9, 11, 12, 13, 15, 16}), [Is].EqualTo({True, True, True, False, False, False, True, True, True}))

        Ctl(Of CheckBox)(_form, "ShowResultSitesCheckBox").Checked = False
        ' The result-site box hides the fourth column of each engine, e.g. Google's 8 and Baidu's
        ' 20, and leaves rank and count alone.
        Assert.That(visible({5, 7, 8, 12, 16, 20}), [Is].EqualTo({True, True, False, False, False, False}))
        Ctl(Of CheckBox)(_form, "ShowCountsCheckBox").Checked = False
        ' The count box hides the third column of each engine, e.g. 7 and 19.
        Assert.That(visible({5, 6, 7, 11, 15, 19}), [Is].EqualTo({True, True, False, False, False, False}))
        ' Saved options redraw the engines' columns and keep what the two boxes hide.
        UseOptions(Sub(o) Click(C(o, "SaveButton")))
        ' After saving, rank and previous come back for the engines in use, while the count and
        ' result-site columns stay hidden as the two boxes say.
        Assert.That(visible({5, 6, 7, 8, 13, 15, 16}), [Is].EqualTo({True, True, False, False, True, False, False}))
        Ctl(Of CheckBox)(_form, "ShowResultSitesCheckBox").Checked = True
        Ctl(Of CheckBox)(_form, "ShowCountsCheckBox").Checked = True
        ' Ticking the boxes again shows count and result-site columns only for engines in use:
        ' Yahoo's 11 and 12 stay hidden, while Baidu's 19 and 20 appear.
        Assert.That(visible({7, 8, 11, 12, 15, 16, 19, 20}), [Is].EqualTo({True, True, False, False, True, True, True, True}))
    End Sub

    <Test>
    Public Sub ClosingSavesTheKeywordsRanksSoThatARestartShowsThem()
        _form = OpenMainForm(SiteXml("", "Alpha", "http://alpha.example.jp/"), WordXml("1", "alpha word"))
        Dim row As DataGridViewRow = Grid("ResultsGrid").Rows(0)
        ' Ranks are written straight into the Google, Yahoo, Bing and Baidu rank columns, as a
        ' finished check would leave them.
        row.Cells(5).Value = "3" : row.Cells(9).Value = "5" : row.Cells(13).Value = "圏外" : row.Cells(17).Value = "8"
        CloseMainForm(_form)
        ' Closing alone saves them: lastGoogleRank takes the Google column's value, and lastdate
        ' takes today's date as yyyyMMdd.
        Assert.That(Items("word.xml", "WordConfig/Word/Item", "lastGoogleRank"), [Is].EqualTo({"3"}))
        Assert.That(Items("word.xml", "WordConfig/Word/Item", "lastdate"), [Is].EqualTo({Now.ToString("yyyyMMdd")}))

        _form = OpenMainForm(File.ReadAllText(Path.Combine(AppFolder, "site.xml")), File.ReadAllText(Path.Combine(AppFolder, "word.xml")))
        row = Grid("ResultsGrid").Rows(0)
        ' After the restart, the saved rank fills both rank column 5 and previous column 6, and
        ' the text 圏外 is kept as it was.
        Assert.That({row.Cells(5).Value, row.Cells(6).Value, row.Cells(9).Value, row.Cells(13).Value, row.Cells(17).Value}, [Is].EqualTo({"3", "3", "5", "圏外", "8"}))
        Assert.That(Messages, [Is].Empty)
    End Sub

End Class
