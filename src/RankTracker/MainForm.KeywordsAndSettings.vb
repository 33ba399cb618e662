' Keeps a site's search phrases in two grids whose rows are paired by index: KeywordGrid holds id,
' site and phrase, and ResultsGrid holds the same id and phrase plus a check flag and the rank
' columns. AddKeyword and EditKeyword update both grids together. They hold _isEditing while they
' change rows, so SyncSearchBox does not overwrite KeywordTextBox. Options from OptionsForm are
' copied into fields and written to site.xml. Column visibility and the auto-search schedule are
' then reapplied. Rank history goes to one XML file per keyword under Data, and the chart code
' reads it back using a "site_id" key to draw an inverted rank axis.
Imports System.IO
Imports System.Text


Namespace RankTracker
Partial Public Class MainForm
  Inherits Form



  ''' <summary>
  ''' Adds a phrase to both grids for the site selected in SiteGrid. Nothing is added when no site
  ''' is selected, the phrase is empty, a visible row already has the same phrase, or the grid holds
  ''' 500 rows.
  ''' </summary>
  Private Sub AddKeyword(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddKeywordButton.Click
    Try
      Dim checkRow As DataGridViewRow
      If SiteGrid.SelectedRows.Count < 1 Then
        MsgBox("サイトが選択されていません。")
        Return
      End If

      Dim wkWord As String = KeywordTextBox.Text.Trim.Replace("　", " ")

      If wkWord = "" Then
        MsgBox("語句を入力してください。")
        Return
      End If

      '同一語句が存在していたら注意を表示
      For Each checkRow In KeywordGrid.Rows
        ' Hidden KeywordGrid rows are not compared, so a phrase matching only a hidden row is
        ' accepted.
        If checkRow.Visible Then
          If checkRow.Cells.Item(2).Value = wkWord Then
            MsgBox("同一語句が存在します。")
            Return
          End If
        End If
      Next

      ' The 500 limit counts all KeywordGrid rows, hidden ones included.
      If KeywordGrid.RowCount >= 500 Then
        MsgBox("これ以上追加できません。削除するか修正してください。")
        Return
      End If

      ' Adding a row can move the grid selection, which raises SyncSearchBox. With _isEditing set,
      ' that handler leaves the text box alone until both rows are filled.
      _isEditing = True

      Dim dt As DataGridViewRow
      ' Each keyword adds one row to KeywordGrid and one to ResultsGrid at the same moment, keeping
      ' their indices aligned. EditKeyword relies on this when it takes the ResultsGrid row at the
      ' KeywordGrid index.
      dt = KeywordGrid.Rows(KeywordGrid.Rows.Add(New DataGridViewRow))

      Dim resultRow As DataGridViewRow
      resultRow = ResultsGrid.Rows(ResultsGrid.Rows.Add(New DataGridViewRow))

      ' The new id is one past the last id used, so if _maxWordId is 7 the new rows get id 8. The
      ' same id goes into cell 0 of both grids.
      _maxWordId = _maxWordId + 1

      ' KeywordGrid cells are 0 for the id, 1 for the site value and 2 for the phrase. ResultsGrid
      ' uses 0 for the id, 1 for the site, 2 for the check flag, 3 for the site entry and 4 for
      ' the phrase.
      dt.Cells.Item(0).Value = _maxWordId
      dt.Cells.Item(1).Value = SiteGrid.SelectedRows(0).Cells.Item(0).Value
      dt.Cells.Item(2).Value = wkWord

      resultRow.Cells.Item(0).Value = _maxWordId
      resultRow.Cells.Item(1).Value = SiteGrid.SelectedRows(0).Cells.Item(0).Value
      ' A flag of 1 marks the new row as checked, so ApplyRowFilter keeps it visible when
      ' CheckedSitesOnlyCheckBox is on.
      resultRow.Cells.Item(2).Value = 1
      ' _siteTable is keyed by the site value as a string; the first element of that entry is
      ' stored.
      resultRow.Cells.Item(3).Value = _siteTable.Item(SiteGrid.SelectedRows(0).Cells.Item(0).Value.ToString)(0)
      resultRow.Cells.Item(4).Value = wkWord

      ' AppendWordItem is given the KeywordGrid row only after all of its cells are set.
      Call AppendWordItem(dt)

      _isEditing = False
      ' This selection is made after _isEditing is cleared, so any SelectionChanged it raises lets
      ' SyncSearchBox copy the stored phrase into the text box.
      dt.Selected = True
    Catch ex As Exception
      MsgBox(System.Reflection.MethodBase.GetCurrentMethod.ToString + ":" + ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Renames the selected keyword and wipes its rank history, both the ResultsGrid cells and the
  ''' series file. It asks for confirmation first because the history cannot be recovered.
  ''' </summary>
  Private Sub EditKeyword(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditKeywordButton.Click
    Try
      '未選択、サイトなしはマスター読込エラー
      If KeywordGrid.SelectedRows.Count < 1 Or SiteGrid.Rows.Count < 1 Then
        MsgBox("修正行が選択されていません。")
        Return
      End If
      If SiteGrid.SelectedRows.Count < 1 Then
        MsgBox("サイトが選択されていません。")
        Return
      End If
      Dim wkWord As String = KeywordTextBox.Text.Trim.Replace("　", " ")

      If wkWord = "" Then
        MsgBox("語句を入力してください。")
        Return
      End If

      Dim checkRow As DataGridViewRow
      For Each checkRow In KeywordGrid.Rows
        ' The row being edited is skipped, so saving a phrase unchanged is not reported as a
        ' duplicate.
        If checkRow.Index <> KeywordGrid.SelectedRows(0).Index Then
          If checkRow.Visible Then
            If checkRow.Cells.Item(2).Value = wkWord Then
              MsgBox("同一検索語句が存在します。")
              Return
            End If
          End If
        End If
      Next

      ' If the user answers No, the method returns before any grid cell or file is touched.
      If MsgBox("検索キーワードを修正すると検索順位履歴がクリアされます。よろしいですか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
        Return
      End If

      _isEditing = True

      Dim dt As DataGridViewRow
      Dim wkrow As DataGridViewRow
      dt = KeywordGrid.Rows(KeywordGrid.SelectedRows(0).Index)
      ' Same index as the KeywordGrid row, per the pairing made in AddKeyword.
      wkrow = ResultsGrid.Rows(KeywordGrid.SelectedRows(0).Index)
      ' The history key is the site value, "_" and the keyword id. Site "3" with id 8 gives "3_8",
      ' the same form ShowRankChart builds.
      DeleteSeriesFile(dt.Cells(1).Value & "_" & dt.Cells(0).Value)

      dt.Cells(2).Value = wkWord
      wkrow.Cells(4).Value = wkWord
      ' Clears result cells 5–28.
      wkrow.Cells(5).Value = ""
      wkrow.Cells(6).Value = ""
      wkrow.Cells(7).Value = ""
      wkrow.Cells(8).Value = ""
      wkrow.Cells(9).Value = ""
      wkrow.Cells(10).Value = ""
      wkrow.Cells(11).Value = ""
      wkrow.Cells(12).Value = ""
      wkrow.Cells(13).Value = ""
      wkrow.Cells(14).Value = ""
      wkrow.Cells(15).Value = ""
      wkrow.Cells(16).Value = ""
      wkrow.Cells(17).Value = ""
      wkrow.Cells(18).Value = ""
      wkrow.Cells(19).Value = ""
      wkrow.Cells(20).Value = ""
      wkrow.Cells(21).Value = ""
      wkrow.Cells(22).Value = ""
      wkrow.Cells(23).Value = ""
      wkrow.Cells(24).Value = ""
      wkrow.Cells(25).Value = ""
      wkrow.Cells(26).Value = ""
      wkrow.Cells(27).Value = ""
      wkrow.Cells(28).Value = ""
      ' UpdateWordItem is called only after the new phrase and the cleared cells are in place.
      UpdateWordItem(dt)
      dt.Selected = True
      ' Unlike in AddKeyword, the row is selected while _isEditing is still True, so the text box
      ' keeps what the user typed.
      _isEditing = False

    Catch ex As Exception
      MsgBox(System.Reflection.MethodBase.GetCurrentMethod.ToString + ":" + ex.Message)
    End Try
  End Sub

  Private Sub SyncSearchBox(ByVal sender As Object, ByVal e As System.EventArgs) Handles KeywordGrid.SelectionChanged
    Try
      ' Skipped during add or edit and while busy, so programmatic selection changes leave
      ' KeywordTextBox alone.
      If Not _isBusy AndAlso Not _isEditing Then

        '検索キーワード登録クリア
        If KeywordGrid.SelectedRows.Count > 0 Then
          ' Cell 2 holds the phrase, so selecting a keyword puts its text in KeywordTextBox, ready
          ' for editing.
          KeywordTextBox.Text = KeywordGrid.SelectedRows(0).Cells.Item(2).Value
        Else
          KeywordTextBox.Text = ""
        End If

      End If
    Catch ex As Exception
      MsgBox(System.Reflection.MethodBase.GetCurrentMethod.ToString + ":" + ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' The options window's values are copied into fields first, because the XML writes below read
  ''' those fields. Then site.xml is saved and the label, columns and schedule are refreshed.
  ''' </summary>
  Public Sub SaveSettings(ByVal win As OptionsForm)
    Try
      _searchCount = win.ResultCountCombo.SelectedItem
      MobileRankLimit = win.MobileCountCombo.SelectedItem
      DistinguishWww = win.DistinctRadio.Checked
      _useGoogle = win.GoogleCheck.Checked
      _useYahoo = win.YahooCheck.Checked
      _useBing = win.BingCheck.Checked
      _useBaidu = win.BaiduCheck.Checked
      _useGoogleMobile = win.GoogleMobileCheck.Checked
      _useYahooMobile = win.YahooMobileCheck.Checked
      _resultCount = win.ResultDisplayCountCombo.SelectedItem
      _mecabFolder = win.MecabPathTextBox.Text
      _mecabMojiCode = win.CharsetCombo.SelectedItem

      ' Proxy modes are "1" for the IE setting, "2" for no proxy and "3" for manual. If no radio
      ' button is checked, ProxyMode keeps its previous value.
      If win.ProxyIeRadio.Checked Then
        ProxyMode = "1"
      ElseIf win.ProxyNoneRadio.Checked Then
        ProxyMode = "2"
      ElseIf win.ProxyManualRadio.Checked Then
        ProxyMode = "3"
      End If

      ProxyHost = win.ProxyAddressTextBox.Text
      ProxyPort = win.ProxyPortTextBox.Text
      AutoSearchEnabled = win.AutoSearchCheck.Checked
      AutoSearchHour = win.HourTextBox.Text
      AutoSearchMinute = win.MinuteTextBox.Text
      'xmlに書き込み
      _siteDocument.SelectSingleNode("SiteConfig/SearchCnt").InnerText = _searchCount
      _siteDocument.SelectSingleNode("SiteConfig/SearchMobCnt").InnerText = MobileRankLimit
      _siteDocument.SelectSingleNode("SiteConfig/wwwflg").InnerText = DistinguishWww
      _siteDocument.SelectSingleNode("SiteConfig/s_google").InnerText = _useGoogle
      _siteDocument.SelectSingleNode("SiteConfig/s_yahoo").InnerText = _useYahoo
      _siteDocument.SelectSingleNode("SiteConfig/s_bing").InnerText = _useBing
      _siteDocument.SelectSingleNode("SiteConfig/s_baidu").InnerText = _useBaidu
      _siteDocument.SelectSingleNode("SiteConfig/s_googlemob").InnerText = _useGoogleMobile
      _siteDocument.SelectSingleNode("SiteConfig/s_yahoomob").InnerText = _useYahooMobile
      _siteDocument.SelectSingleNode("SiteConfig/MecabFolder").InnerText = _mecabFolder
      _siteDocument.SelectSingleNode("SiteConfig/MecabMojiCode").InnerText = _mecabMojiCode
      _siteDocument.SelectSingleNode("SiteConfig/KekkaCnt").InnerText = _resultCount
      _siteDocument.SelectSingleNode("SiteConfig/Proxyflg").InnerText = ProxyMode
      _siteDocument.SelectSingleNode("SiteConfig/ProxyAddress").InnerText = ProxyHost
      _siteDocument.SelectSingleNode("SiteConfig/ProxyPort").InnerText = ProxyPort
      _siteDocument.SelectSingleNode("SiteConfig/SearchAuto").InnerText = AutoSearchEnabled
      _siteDocument.SelectSingleNode("SiteConfig/SearchJi").InnerText = AutoSearchHour
      _siteDocument.SelectSingleNode("SiteConfig/SearchHun").InnerText = AutoSearchMinute

      ' Every save rewrites the whole of site.xml in the application folder.
      _siteDocument.Save(My.Application.Info.DirectoryPath + "\site.xml")

      ' With a search count of 100 and a mobile limit of 50, the label reads "100（ﾓﾊﾞｲﾙ：50）位まで検索".
      RankLimitLabel.Text = _searchCount.ToString + "（ﾓﾊﾞｲﾙ：" + MobileRankLimit.ToString + "）位まで検索"

      '再描画
      ApplyColumnVisibility()
      ' This runs after AutoSearchEnabled, AutoSearchHour and AutoSearchMinute have been updated
      ' above.
      ScheduleAutoSearch()

    Catch ex As Exception
      MsgBox(System.Reflection.MethodBase.GetCurrentMethod.ToString + ":" + ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Checks every site and sets every result flag to 1. The filter is then reapplied, so hidden
  ''' result rows become visible even while CheckedSitesOnlyCheckBox is on.
  ''' </summary>
  Private Sub CheckAllSites(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckAllSitesButton.Click
    Try
      Dim wkrow As DataGridViewRow

      For Each wkrow In SiteGrid.Rows
        wkrow.Cells.Item(1).Value = True
      Next

      For Each wkrow In ResultsGrid.Rows
        wkrow.Cells.Item(2).Value = 1
      Next

      ApplyRowFilter(CheckedSitesOnlyCheckBox, EventArgs.Empty)
    Catch ex As Exception
      MsgBox(System.Reflection.MethodBase.GetCurrentMethod.ToString + ":" + ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Mirror of CheckAllSites. With CheckedSitesOnlyCheckBox on, setting every flag to 0 hides every
  ''' result row.
  ''' </summary>
  Private Sub UncheckAllSites(ByVal sender As Object, ByVal e As System.EventArgs) Handles UncheckAllSitesButton.Click
    Try
      Dim wkrow As DataGridViewRow

      For Each wkrow In SiteGrid.Rows
        wkrow.Cells.Item(1).Value = False
      Next

      For Each wkrow In ResultsGrid.Rows
        wkrow.Cells.Item(2).Value = 0
      Next
      ApplyRowFilter(CheckedSitesOnlyCheckBox, EventArgs.Empty)
    Catch ex As Exception
      MsgBox(System.Reflection.MethodBase.GetCurrentMethod.ToString + ":" + ex.Message)
    End Try
  End Sub

  'チェックボックス押した時にも表示
  Private Sub ApplyRowFilter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckedSitesOnlyCheckBox.CheckedChanged
    Dim dt As DataGridViewRow
    ' With the box off, every row is shown and the view scrolls to the top. The RowCount guard
    ' avoids setting a scroll index on an empty grid, which would throw.
    If Not CheckedSitesOnlyCheckBox.Checked Then
      '表示にする
      For Each dt In ResultsGrid.Rows
        dt.Visible = True
      Next

      If ResultsGrid.RowCount > 0 Then
        ResultsGrid.FirstDisplayedScrollingRowIndex = 0
      End If
    Else
      For Each dt In ResultsGrid.Rows
        ' Only a flag of 0 hides a row, so any other flag value leaves it visible.
        If dt.Cells.Item(2).Value = 0 Then
          dt.Visible = False
        Else
          dt.Visible = True
        End If
      Next
    End If
  End Sub

  Private Sub HandleNoOp(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResultsGrid.SelectionChanged


  End Sub


  ''' <summary>
  ''' Acts only on the first page load after _isPaused is set, because Finally clears the flag. It
  ''' follows the link whose element id is built from "PR" and _currentKeyword, falling back to 1 if
  ''' that element is missing. It stores the advanced counter in SiteConfig/MaxId and reads timer
  ''' intervals from the page. Loads that arrive while the flag is clear just show the browser.
  ''' </summary>
  Private Sub OnRankPageCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles ReportBrowser.DocumentCompleted
    Try

      If _isPaused Then


        Dim Interval As String
        Dim targetURL As String = ""
        Dim targets As HtmlElementCollection = ReportBrowser.Document.Links
        Dim target As HtmlElement = ReportBrowser.Document.GetElementById("PR" + _currentKeyword)

        If target Is Nothing Then
          _currentKeyword = 1
          target = ReportBrowser.Document.GetElementById("PR" + _currentKeyword)
        End If

        If Not target Is Nothing Then
          If target.GetAttribute("href") <> "" Then
            targetURL = target.GetAttribute("href")
            ReportBrowser.Navigate(targetURL)
          End If
        End If
        ' The counter advances even when no link was found or followed. The new value is saved to
        ' site.xml at once.
        _currentKeyword = _currentKeyword + 1
        _siteDocument.SelectSingleNode("SiteConfig/MaxId").InnerText = _currentKeyword
        _siteDocument.Save(My.Application.Info.DirectoryPath + "\site.xml")
        Dim td As HtmlElement = ReportBrowser.Document.GetElementById("cntT")
        ' The interval is the element name with "cntT" removed, so the name "cntT30" gives an
        ' interval of 30000 ms. A value that is not numeric leaves the timer unchanged, and a
        ' missing element throws and is reported.
        Interval = td.Name.Replace("cntT", "")
        If IsNumeric(Interval) Then
          AutoSaveTimer.Interval = CInt(Interval) * 1000
        End If
        Dim tdw As HtmlElement = ReportBrowser.Document.GetElementById("cntW")
        ' The same rule applies to RefreshTimer, using an element named "cntW" followed by a
        ' number of seconds.
        Interval = tdw.Name.Replace("cntW", "")
        If IsNumeric(Interval) Then
          RefreshTimer.Interval = CInt(Interval) * 1000
        End If
      Else
        ReportBrowser.Visible = True
      End If

    Catch ex As Exception
      MsgBox(System.Reflection.MethodBase.GetCurrentMethod.ToString + ":" + ex.Message)
    Finally
      _isPaused = False
    End Try
  End Sub

  ''' <summary>
  ''' Clears the busy flag, re-enables the controls and stops SearchTimer. It then calls
  ''' SaveWordConfig.
  ''' </summary>
  Private Sub StopSearch(ByVal sender As Object, ByVal e As System.EventArgs) Handles StopSearchButton.Click
    Try
      _isBusy2 = False
      Call SetControlsEnabled(True)
      SearchTimer.Enabled = False
      Call SaveWordConfig()
    Catch ex As Exception
      MsgBox(System.Reflection.MethodBase.GetCurrentMethod.ToString + ":" + ex.Message)
    End Try
  End Sub
  Private Sub OpenOptionsDialog(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptionsMenuItem.Click

    ' The dialog gets a reference to this form before it opens modally. SaveSettings is public and
    ' takes an OptionsForm.
    My.Forms.OptionsForm.CurrentSettings = Me
    My.Forms.OptionsForm.ShowDialog()
  End Sub

  Private Sub OpenAboutDialog(ByVal sender As Object, ByVal e As System.EventArgs) Handles AboutMenuItem.Click
    My.Forms.AboutForm.ShowDialog()
  End Sub

  ''' <summary>
  ''' ResultsGrid result columns come in groups of four per engine: 5–8 Google, 9–12 Yahoo, 13–16
  ''' Bing, 17–20 Baidu, 21–24 Google mobile, 25–28 Yahoo mobile.
  ''' </summary>
  Private Sub ApplyColumnVisibility()
    ResultsGrid.Columns(5).Visible = _useGoogle
    ResultsGrid.Columns(6).Visible = _useGoogle
    ResultsGrid.Columns(7).Visible = _useGoogle
    ResultsGrid.Columns(8).Visible = _useGoogle

    ResultsGrid.Columns(9).Visible = _useYahoo
    ResultsGrid.Columns(10).Visible = _useYahoo
    ResultsGrid.Columns(11).Visible = _useYahoo
    ResultsGrid.Columns(12).Visible = _useYahoo

    ResultsGrid.Columns(13).Visible = _useBing
    ResultsGrid.Columns(14).Visible = _useBing
    ResultsGrid.Columns(15).Visible = _useBing
    ResultsGrid.Columns(16).Visible = _useBing

    ResultsGrid.Columns(17).Visible = _useBaidu
    ResultsGrid.Columns(18).Visible = _useBaidu
    ResultsGrid.Columns(19).Visible = _useBaidu
    ResultsGrid.Columns(20).Visible = _useBaidu

    ResultsGrid.Columns(21).Visible = _useGoogleMobile
    ResultsGrid.Columns(22).Visible = _useGoogleMobile
    ResultsGrid.Columns(23).Visible = _useGoogleMobile
    ResultsGrid.Columns(24).Visible = _useGoogleMobile

    ResultsGrid.Columns(25).Visible = _useYahooMobile
    ResultsGrid.Columns(26).Visible = _useYahooMobile
    ResultsGrid.Columns(27).Visible = _useYahooMobile
    ResultsGrid.Columns(28).Visible = _useYahooMobile
    ' The 一覧表示設定 boxes (結果サイト表示, 件数表示) keep hiding their columns after a redraw.
    SetResultSiteColumns(ShowResultSitesCheckBox, EventArgs.Empty)
    SetCountColumns(ShowCountsCheckBox, EventArgs.Empty)
  End Sub

  '順位保存xml出力
  Private Sub SaveRankHistory(ByVal knowid As String, ByVal time As String, ByVal google As Integer, ByVal yahoo As Integer, ByVal bing As Integer, ByVal baidu As Integer, ByVal googlemob As Integer, ByVal yahoomob As Integer)
    '順位データ保存フォルダpath
    Dim pathpath As String = Application.StartupPath + "\Data"
    'キーワード毎にxmlデータファイル作成
    Dim knowpath As String = Application.StartupPath + "\Data\" + knowid + ".xml"
    ' Adds one ITEM per call, with attribute D for the time, G, Y, B and H for Google, Yahoo, Bing
    ' and Baidu, and GM and YM for the two mobile ranks. The whole file is loaded and saved each
    ' time.
    Dim historyDocument As Xml.XmlDocument = New Xml.XmlDocument()
    Dim xmlE As Xml.XmlElement

    '無ければフォルダ作成
    If Not System.IO.Directory.Exists(pathpath) Then
      System.IO.Directory.CreateDirectory(pathpath)
    End If
    '無ければxml生成
    If Not System.IO.File.Exists(knowpath) Then
      CreateHistoryFile(knowpath)
    End If
    ' Without a resolver, Load does not fetch external resources such as DTDs that the file refers
    ' to.
    historyDocument.XmlResolver = Nothing
    historyDocument.Load(knowpath)
    xmlE = historyDocument.DocumentElement

    '追加しようとしている最後のデータの時間と既存の最後の時間とを比較する
    '配下のエレメントがある場合で、既存の最後の時間と書き込む時間が同じ場合には書き込み行わない
    If xmlE.ChildNodes.Count > 0 AndAlso xmlE.LastChild.Attributes("D").Value = time Then
      ' A second call with the same time string as the last ITEM writes nothing, so a repeated
      ' save adds no duplicate point.
      Return
    End If
    'xmlにデータがあり10000データ以上の場合最初のデータを削除して新規データ追加する
    If xmlE.ChildNodes.Count >= 10000 Then
      ' The oldest item is removed before appending, so a file with 10000 items stays at 10000.
      xmlE.RemoveChild(xmlE.FirstChild)
    End If
    Dim item As Xml.XmlElement
    item = historyDocument.CreateElement("ITEM")
    Dim timeA As Xml.XmlAttribute = historyDocument.CreateAttribute("D")
    Dim googleA As Xml.XmlAttribute = historyDocument.CreateAttribute("G")
    Dim yahooA As Xml.XmlAttribute = historyDocument.CreateAttribute("Y")
    Dim bingA As Xml.XmlAttribute = historyDocument.CreateAttribute("B")
    Dim baiduA As Xml.XmlAttribute = historyDocument.CreateAttribute("H")
    Dim googlemobA As Xml.XmlAttribute = historyDocument.CreateAttribute("GM")
    Dim yahoomobA As Xml.XmlAttribute = historyDocument.CreateAttribute("YM")
    timeA.Value = time
    ' The Integer ranks are stored as strings, so 12 becomes "12".
    googleA.Value = google
    yahooA.Value = yahoo
    bingA.Value = bing
    baiduA.Value = baidu
    googlemobA.Value = googlemob
    yahoomobA.Value = yahoomob
    item.Attributes.Append(timeA)
    item.Attributes.Append(googleA)
    item.Attributes.Append(yahooA)
    item.Attributes.Append(bingA)
    item.Attributes.Append(baiduA)
    item.Attributes.Append(googlemobA)
    item.Attributes.Append(yahoomobA)
    ' Items are appended at the end, so the last child is always the newest. The duplicate check
    ' above relies on that order.
    xmlE.AppendChild(item)
    historyDocument.Save(knowpath)
  End Sub

  '順位保存xml作成
  Private Sub CreateHistoryFile(ByVal whoPath As String)
    ' Writes an empty ROOT element in code page 932 (Shift_JIS) and overwrites any existing file.
    ' This gives Load a valid document to start from.
    Dim sw As New StreamWriter(whoPath, False, Encoding.GetEncoding(932))
    sw.WriteLine("<ROOT>")
    sw.WriteLine("</ROOT>")
    sw.Close()
  End Sub

  Private Sub ShowRankChart(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChartButton.Click

    If ChartKeywordGrid.SelectedRows.Count = 0 Or ChartSiteGrid.SelectedRows.Count = 0 Then
      MsgBox("検索キーワードを選択してください。")
      Return
    End If

    ' The key is the site value, "_" and the keyword id, such as "3_8". This matches the key
    ' EditKeyword uses in DeleteSeriesFile.
    Dim nowid As String = ChartKeywordGrid.SelectedRows(0).Cells.Item(1).Value & "_" & ChartKeywordGrid.SelectedRows(0).Cells.Item(0).Value
    BuildChartView(nowid)

  End Sub

  ''' <summary>
  ''' Needs a selected row in both ChartSiteGrid and ChartKeywordGrid for the title, as ShowRankChart
  ''' checks.
  ''' </summary>
  Private Sub ConfigureChart(ByRef line As dotnetCHARTING.WinForms.Chart)

    ' The title reads "site > phrase", taken from cell 1 of the selected site row and cell 2 of
    ' the selected keyword row.
    With line
      '基本的なプロパティを設定
      .Type = dotnetCHARTING.WinForms.ChartType.Combo
      .TempDirectory = "temp"
      .Debug = True
      .Use3D = False
      'グラフのタイトル
      .Title = ChartSiteGrid.SelectedRows(0).Cells.Item(1).Value & " > " & ChartKeywordGrid.SelectedRows(0).Cells.Item(2).Value

      'X軸、Y軸のタイトル
      .XAxis.Label.Text = ""
      .YAxis.Label.Text = ""

      '線グラフのデフォルトの色や太さを変更できる
      .DefaultSeries.Type = dotnetCHARTING.WinForms.SeriesType.Spline
      .DefaultSeries.Line.Width = 2

      .XAxis.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Hours
      .YAxis.Interval = 1
      .YAxis.MinimumInterval = 1

      .DefaultElement.Marker.Visible = False
      .DefaultElement.SmartLabel.Font = New Font("", 10.0F, FontStyle.Bold)
      ' Labels and tooltips show 100 minus the plotted Y value, so a point at 95 is labelled 5.
      .DefaultElement.SmartLabel.Text = "<100-%YValue>"
      .DefaultElement.ToolTip = "<100-%YValue>"

      '凡例ボックスの非表示
      .LegendBox.Visible = False
      .DefaultElement.ToolTip = "<100-%YValue>"


      ' X-axis labels are grouped in ranges of 6 on the hourly time scale set above.
      .XAxis.TimeScaleLabels.RangeIntervals.Add(6)
      .XAxis.TimeScaleLabels.Mode = dotnetCHARTING.WinForms.TimeScaleLabelMode.Default
      '凡例のname変更
      .LegendBox.DefaultEntry.Value = ""
      .LegendBox.DefaultEntry.Name = "%Name"
      '描画エリアの背景色を設定
      .PriceArea.Background.Color = Color.WhiteSmoke
      .ChartAreaLayout.Mode = dotnetCHARTING.WinForms.ChartAreaLayoutMode.MultiColumn
      .TitleBox.Position = dotnetCHARTING.WinForms.TitleBoxPosition.Left

      .TitleBox.Background.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.Five
    End With
  End Sub
  ''' <summary>
  ''' Int drops the fractional part before subtracting, so "95" gives "5" and "3.7" gives "97". A
  ''' string that is not numeric throws.
  ''' </summary>
  Private Function InvertRank(ByVal i As String) As String
    Return CDbl(100 - Int(i)).ToString
  End Function

  ''' <summary>
  ''' Builds a chart from LoadSeries data for the given key and puts it on a calculated Y axis that
  ''' shows values through InvertRank. It adds a zoomed area covering the last 14 days up to now,
  ''' with its own calculated axis. The chart is placed in a new ChartForm or in ChartGroup.
  ''' </summary>
  Private Sub BuildChartView(ByVal seriesname As String)
    Dim Chart1 As dotnetCHARTING.WinForms.Chart = New dotnetCHARTING.WinForms.Chart
    Chart1.Dock = DockStyle.Fill
    Call ConfigureChart(Chart1)
    Dim H2 As dotnetCHARTING.WinForms.SeriesCollection = LoadSeries(seriesname)
    Chart1.SeriesCollection.Add(H2)
    Chart1.YAxis = Chart1.YAxis.Calculate("検索順位", New dotnetCHARTING.WinForms.ChangeValueDelegate(AddressOf InvertRank))
    ' The fixed range of 0 to 140 keeps every chart on the same vertical scale.
    Chart1.YAxis.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange(0, 140)
    Dim Ti As DateTime = DateTime.Now()
    ' The zoom area covers Ti minus 14 days to Ti, with the zoomed span marked on the main chart
    ' by a dashed royal-blue line.
    Dim ChartArea2 As dotnetCHARTING.WinForms.ChartArea = Chart1.ChartArea.GetXZoomChartArea(Chart1.XAxis, New dotnetCHARTING.WinForms.ScaleRange(Ti.AddDays(-14), Ti), New dotnetCHARTING.WinForms.Line(Color.RoyalBlue, Drawing2D.DashStyle.Dash))
    ChartArea2.DefaultElement.ShowValue = True
    ChartArea2.Background.Color = Color.White
    Chart1.ExtraChartAreas.Add(ChartArea2)
    ChartArea2.YAxis = Chart1.YAxis.Calculate("検索順位", New dotnetCHARTING.WinForms.ChangeValueDelegate(AddressOf InvertRank))
    'ロケーションスワップ
    If ChartNewWindowCheckBox.Checked Then
      '別ウィンドウ表示
      Dim chartWindow As ChartForm = New ChartForm
      chartWindow.Text = Chart1.Title
      chartWindow.ChartGroup.Controls.Add(Chart1)
      chartWindow.Show(Me)
    Else
      '普通にウィンドウに表示
      If _chartPrimary IsNot Nothing Then _chartPrimary.Dispose()
      ChartGroup.Controls.Clear()
      ChartGroup.Controls.Add(Chart1)
      _chartPrimary = Chart1

    End If
    Chart1.Refresh()

  End Sub

End Class
End Namespace
