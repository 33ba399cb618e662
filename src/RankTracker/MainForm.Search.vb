' Sets up the rank-tracking form on load: it labels the result grid's per-engine columns, loads
' word and site settings while the busy flag is raised, fills the report date pickers and arms a
' daily auto-search timer. BeginSearch and ResetSearchState start or stop SearchTimer and switch
' the input controls through SetControlsEnabled, and BeginSearch resets the position counters
' before the timer starts. On close, SaveWordConfig copies each grid row's ranks into the matching
' Item node of the word XML document and writes it to word.xml. RankColor maps a previous and
' current rank pair to a display color.
Imports System.Drawing
Imports System.Threading
Imports Microsoft.Win32
Imports System.Xml
Imports System.Web


Namespace RankTracker
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents GoogleCompareRadio As System.Windows.Forms.RadioButton
    Friend WithEvents ComparisonResultGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ComparisonTabs As System.Windows.Forms.TabControl
    Friend WithEvents ComparisonBrowser As System.Windows.Forms.WebBrowser
    Friend WithEvents AutoSearchTimer As System.Windows.Forms.Timer
    Friend WithEvents ClearButton As System.Windows.Forms.Button

    '自動検索時刻

    '自動検索が有効か
    '追加用

    Private Sub HandleFormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            '見出し
            Me.ResultsGrid.Columns(5).HeaderText = "Google" + vbCrLf + "順位"         'Google順位
            Me.ResultsGrid.Columns(6).HeaderText = "Google" + vbCrLf + "前回" 'Google前回順位
            Me.ResultsGrid.Columns(7).HeaderText = "Google" + vbCrLf + "件数"          'Google件数	
            Me.ResultsGrid.Columns(8).HeaderText = "Google" + vbCrLf + "結果ページ"      'Google結果ページ
            Me.ResultsGrid.Columns(9).HeaderText = "Yahoo" + vbCrLf + "順位"             'Yahoo順位	
            Me.ResultsGrid.Columns(10).HeaderText = "Yahoo" + vbCrLf + "前回"            'Yahoo前回順位
            Me.ResultsGrid.Columns(11).HeaderText = "Yahoo" + vbCrLf + "件数"              'Yahoo件数	
            Me.ResultsGrid.Columns(12).HeaderText = "Yahoo" + vbCrLf + "結果ページ"           'Yahoo結果ページ
            Me.ResultsGrid.Columns(13).HeaderText = "Bing" + vbCrLf + "順位"              'Bing順位	
            Me.ResultsGrid.Columns(14).HeaderText = "Bing" + vbCrLf + "前回"              'Bing前回順位
            Me.ResultsGrid.Columns(15).HeaderText = "Bing" + vbCrLf + "件数"              'Bing件数	
            Me.ResultsGrid.Columns(16).HeaderText = "Bing" + vbCrLf + "結果ページ"          'Bing結果ページ
            Me.ResultsGrid.Columns(17).HeaderText = "Baidu" + vbCrLf + "順位"              'Baidu順位	
            Me.ResultsGrid.Columns(18).HeaderText = "Baidu" + vbCrLf + "前回"              'Baidu前回順位
            Me.ResultsGrid.Columns(19).HeaderText = "Baidu" + vbCrLf + "件数"              'Baidu件数	
            Me.ResultsGrid.Columns(20).HeaderText = "Baidu" + vbCrLf + "結果ページ"          'Baidu結果ページ

            Me.ResultsGrid.Columns(21).HeaderText = "Gモバ" + vbCrLf + "順位"             'Gモバ順位	
            Me.ResultsGrid.Columns(22).HeaderText = "Gモバ" + vbCrLf + "前回"             'Gモバ前回順位
            Me.ResultsGrid.Columns(23).HeaderText = "Gモバ" + vbCrLf + "件数"             'Gモバ件数
            Me.ResultsGrid.Columns(24).HeaderText = "Gモバ" + vbCrLf + "結果ページ"         'Gモバ結果ページ

            Me.ResultsGrid.Columns(25).HeaderText = "Yモバ" + vbCrLf + "順位"             'Yモバ順位	
            Me.ResultsGrid.Columns(26).HeaderText = "Yモバ" + vbCrLf + "前回"             'Yモバ前回順位
            Me.ResultsGrid.Columns(27).HeaderText = "Yモバ" + vbCrLf + "件数"             'Yモバ件数
            Me.ResultsGrid.Columns(28).HeaderText = "Yモバ" + vbCrLf + "結果ページ"         'Yモバ結果ページ



            ' _isBusy is raised here and cleared only after the configs are loaded and the search
            ' tab is selected, so it brackets every loading step.
            Me._isBusy = True                  '一覧読込中
            Me._isPaused = True    'cbMode有効かどうか
            _isAutoSearch = True       '起動時フラグ
            Me.PreviewBrowser.Visible = False          'ikkoちゃんさん休止のお知らせ
            Me.ReportBrowser.Visible = False          'ikkoちゃんさん休止のお知らせ

            ' ResetSearchState runs before any config is loaded, so SearchTimer is already stopped
            ' and the inputs are enabled before rows exist.
            Call ResetSearchState()
            Call LoadSiteConfig()                   '１ワードあたり最低20行確保
            Call LoadWordConfig()       '追加


            _closeRequested = False                  'フォーム終了フラグ
            ' 600000 ms is ten minutes.
            Me.RefreshTimer.Interval = 600000
            Me.ReportBrowser.Navigate("http://www.vendor.example/PR/IKKO.htm")
            Me.PreviewBrowser.Navigate("http://www.vendor.example/PR/PR2.htm")
            Me.MainTabs.SelectedTab = Me.SearchTab
            Me._isBusy = False                 '一覧読込終了


            ' These handlers are called directly with empty event args after _isBusy is cleared,
            ' so the dependent views are filled from the freshly loaded data.
            Me.OnSiteSelectionChanged(SiteGrid, System.EventArgs.Empty)       '一覧取得
            Me.SyncSearchBox(KeywordGrid, System.EventArgs.Empty)       '日時取得

            Me.ChartGroup.Dock = DockStyle.Fill

            Call ApplyColumnVisibility()                     'URL取得    

            ' The default report range is the last 30 days, from today minus 30 to today, and both
            ' text boxes mirror the calendars as yyyy/MM/dd.
            Me.StartDateCalendar.SelectionStart = DateTime.Now.AddDays(-30)
            Me.StartDateCalendar.SelectionEnd = DateTime.Now.AddDays(-30)
            Me.EndDateCalendar.SelectionStart = DateTime.Now
            Me.EndDateCalendar.SelectionEnd = DateTime.Now
            Me.StartDateTextBox.Text = Me.StartDateCalendar.SelectionStart.ToString("yyyy/MM/dd")
            Me.EndDateTextBox.Text = Me.EndDateCalendar.SelectionStart.ToString("yyyy/MM/dd")
            Me.CsvColumnsTextBox.Text = "CSVの出力項目は、" & vbCrLf & _
                    "「日付」「Google順位」「Yahoo順位」「Bing順位」「Baidu順位」" & vbCrLf & _
                    "となります。" & vbCrLf & _
                    "検索履歴がない日付は、" & vbCrLf & _
                    "「日付」のみ出力され順位が空の行が出力されます。"

            ' Scheduling comes last, once the settings it reads have been loaded.
            Call ScheduleAutoSearch()
        Catch ex As Exception
            ' Any exception shows the method signature and message, and every load step after the
            ' failing one is skipped.
            MsgBox(System.Reflection.MethodInfo.GetCurrentMethod.ToString() & ":" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Arms AutoSearchTimer to fire at the next occurrence of AutoSearchHour:AutoSearchMinute; when
    ''' auto-search is off it only disables the timer.
    ''' </summary>
    Private Sub ScheduleAutoSearch()
        Try
            If Me.AutoSearchEnabled = False Then
                Me.AutoSearchTimer.Enabled = False
                Return
            End If
            Dim yoyaku As DateTime = DateTime.Now
            ' Builds today's target time from the date text plus hour and minute; if CDate cannot
            ' parse the parts, the exception lands in the catch below.
            Dim time As DateTime = CDate(yoyaku.ToString("yyyy/MM/dd") + " " + Me.AutoSearchHour + ":" + Me.AutoSearchMinute)
            ' Example: at 14:30 with a 09:00 setting the target has passed, so it moves to 09:00
            ' tomorrow, 18.5 hours ahead.
            If yoyaku > time Then
                '時刻を過去に入力した場合は次の日にする。
                time = time.AddDays(1)

            End If
            Dim ts As TimeSpan = time.Subtract(yoyaku)
            ' The interval is in milliseconds, so the 18.5-hour example gives 66,600,000. Because
            ' the target is at most about one day ahead, the value stays within the Integer
            ' property's range.
            Me.AutoSearchTimer.Interval = ts.TotalSeconds * 1000
            Me.AutoSearchTimer.Enabled = True
        Catch ex As Exception
            MsgBox("自動検索の設定に失敗しました。　" & System.Reflection.MethodInfo.GetCurrentMethod.ToString() & ":" & ex.Message)
        End Try
    End Sub
    '終了時：一覧保存
    Private Sub HandleFormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Saving at close writes the ranks currently in the grid into the last-rank attributes
            ' of the word document.
            Call SaveWordConfig()                     '一覧保存
        Catch ex As Exception
            MsgBox(System.Reflection.MethodInfo.GetCurrentMethod.ToString() & ":" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' For each grid row, finds the Item whose id equals cell 0. If the four desktop rank cells are
    ''' all set, it copies each non-empty rank, the mobile ones included, into its attribute and
    ''' stamps lastdate as yyyyMMdd. The whole document is then saved once.
    ''' </summary>
    Private Sub SaveWordConfig()
        Dim dgvr As DataGridViewRow
        Dim node As XmlNode
        For Each dgvr In Me.ResultsGrid.Rows
            node = Me._wordDocument.SelectSingleNode("WordConfig/Word/Item[@id='" & dgvr.Cells(0).Value & "']")

            ' VB's And evaluates all four checks. A row is skipped when any of cells 5, 9, 13 or
            ' 17 is Nothing; the mobile cells 21 and 25 take no part in this test.
            If Not dgvr.Cells(5).Value Is Nothing And _
             Not dgvr.Cells(9).Value Is Nothing And _
             Not dgvr.Cells(13).Value Is Nothing And _
             Not dgvr.Cells(17).Value Is Nothing Then

                ' Comparing with = Nothing treats an empty string as Nothing, so an empty cell
                ' leaves the stored attribute unchanged.
                If Not dgvr.Cells(5).Value = Nothing Then node.Attributes("lastGoogleRank").Value = dgvr.Cells(5).Value.ToString()
                If Not dgvr.Cells(9).Value = Nothing Then node.Attributes("lastYahooRank").Value = dgvr.Cells(9).Value.ToString()
                If Not dgvr.Cells(13).Value = Nothing Then node.Attributes("lastBingRank").Value = dgvr.Cells(13).Value.ToString()
                If Not dgvr.Cells(17).Value = Nothing Then node.Attributes("lastBaiduRank").Value = dgvr.Cells(17).Value.ToString()
                If Not dgvr.Cells(21).Value = Nothing Then node.Attributes("lastGoogleMobRank").Value = dgvr.Cells(21).Value.ToString()
                If Not dgvr.Cells(25).Value = Nothing Then node.Attributes("lastYahooMobRank").Value = dgvr.Cells(25).Value.ToString()
                node.Attributes("lastdate").Value = Now.ToString("yyyyMMdd")
            End If
        Next
        ' Overwrites word.xml in the application's directory.
        _wordDocument.Save(My.Application.Info.DirectoryPath + "\word.xml")
    End Sub

    ''' <summary>
    ''' Returns the form to idle: SearchTimer stops, _checkStage goes back to 0, _isBusy2 is cleared
    ''' and the inputs are re-enabled.
    ''' </summary>
    Private Sub ResetSearchState()            '検索待機状態
        ' Stopping SearchTimer halts the search loop that BeginSearch starts.
        Me.SearchTimer.Enabled = False                             '検索実行停止
        Me._checkStage = 0
        Me._isBusy2 = False
        Me.SetControlsEnabled(True)
    End Sub
    '順位変動チェック
    Private Function RankColor(ByVal CompLeft As String, ByVal CompRight As String) As Color
        ' Compares the previous rank (left) with the current rank (right), where a lower number is
        ' better. For example, 8 to 3 gives Blue, 3 to 8 gives Red, and equal ranks give Black.
        Dim tmpColor As Color = System.Drawing.Color.Black       '基本は黒

        'まず１回目は遺跡の色は青
        If CompLeft = "圏外" Or CompLeft = "" Then
            If CompRight = "圏外" Then
                tmpColor = System.Drawing.Color.Black       '基本は黒
            Else
                tmpColor = System.Drawing.Color.Blue
            End If

        Else
            ' Falling from a ranked position to 圏外 is shown in Red.
            If CompRight = "圏外" Then
                tmpColor = System.Drawing.Color.Red
            Else
                ' CInt throws on text that is not numeric. Nothing here catches it, so the
                ' exception reaches the caller.
                If CInt(CompLeft) = CInt(CompRight) Then
                    tmpColor = System.Drawing.Color.Black       '基本は黒
                ElseIf CInt(CompLeft) > CInt(CompRight) Then
                    tmpColor = System.Drawing.Color.Blue
                Else
                    tmpColor = System.Drawing.Color.Red
                End If
            End If
        End If
        Return tmpColor
    End Function

    ''' <summary>
    ''' Resets the row position and _isFetchingRank, marks _isBusy2 and locks the inputs before
    ''' SearchTimer starts, so the first tick begins at row 0.
    ''' </summary>
    Private Sub BeginSearch(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchButton.Click           '検索ボタンクリック(単一)

        Try
            '検索位置リセット
            Me._currentRowIndex = 0
            Me._isFetchingRank = False

            Me._isBusy2 = True
            Me.SetControlsEnabled(False)                       '検索実行中
            ' Enabling SearchTimer drives the search, and the position counters above are reset
            ' first.
            Me.SearchTimer.Enabled = True                             '検索実行開始

        Catch ex As Exception
            MsgBox(System.Reflection.MethodInfo.GetCurrentMethod.ToString() & ":" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Switches the input groups and action buttons together, and the stop button always takes the
    ''' opposite state. The grid is set enabled regardless of the argument.
    ''' </summary>
    Private Sub SetControlsEnabled(ByVal enb As Boolean)
        Me.SiteGroup.Enabled = enb                          '検索条件
        Me.SearchSettingsGroup.Enabled = enb                          'モード
        Me.KeywordGroup.Enabled = enb                          '検索エンジン設定
        Me.ResultsGrid.Enabled = True                            'grid
        Me.SearchButton.Enabled = enb                          '検索ボタン
        Me.StopSearchButton.Enabled = Not enb                      '中止ボタン
        Me.ClearButton.Enabled = enb
        Me.ExportResultsButton.Enabled = enb                           'モード
    End Sub

End Class
End Namespace
