' Runs an automatic pass over the keyword rows of ResultsGrid and lets the user maintain the site
' list in SiteGrid. On each SearchTimer tick, ProcessNextRankRow skips to the next row whose
' column 2 holds 1, copies that row into _currentQuery, calls FetchAllEngines, then saves the six
' rank cells through SaveRankHistory and moves to the following row. Ticking a site in SiteGrid
' sets column 2 on every word row of that site, which decides which rows the pass visits. Adding
' or renaming a site updates both the grid and _siteTable, which maps the site id text to its name
' and URL; renames are copied into column 3 of the matching word rows.
Namespace RankTracker
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "自動巡回"
    Private Sub ProcessNextRankRow(ByVal sender As Object, ByVal e As EventArgs) Handles SearchTimer.Tick
        ''自動巡回
        Try
            ' Turning the timer off at the start of each tick keeps a slow fetch from overlapping
            ' the next tick. It is turned back on only at the end of a successful row.
            SearchTimer.Enabled = False
            ' _isFetchingRank is set just before the fetch and cleared after the history save, so
            ' a tick that arrives while a row is in progress does nothing.
            If _isFetchingRank = True Then
                Exit Sub
            End If
            ' _isBusy2 is the run flag. Once it is False, ticks stop processing rows, and the
            ' end-of-list branch below is the place that clears it.
            If _isBusy2 = False Then Exit Sub
            '複数繰り返し自動実行-----------------------------
            For i = _currentRowIndex To ResultsGrid.RowCount - 1
                ' Column 2 holds 1 for rows that are to be checked; OnSiteCellValueChanged writes
                ' 1 or 0 there for every word of a site. Any other value advances
                ' _currentRowIndex, so unchecked rows are passed over without being fetched.
                If ResultsGrid.Rows(_currentRowIndex).Cells(2).Value = 1 Then
                    Exit For 'この行を処理する。
                Else
                    _currentRowIndex = _currentRowIndex + 1
                End If
            Next
            ' When the index has moved past the last row, the run finishes: the controls are
            ' re-enabled and the word configuration is saved once, here.
            If ResultsGrid.Rows.Count <= _currentRowIndex Then
                _isBusy2 = False
                SetControlsEnabled(True)
                SearchTimer.Enabled = False
                SaveWordConfig()
                Exit Sub
            End If
            ' _checkStage starts from zero again for each new row.
            _checkStage = 0 '初期化
            ResultsGrid.Rows(_currentRowIndex).Selected = True
            _currentRow = ResultsGrid.Rows(_currentRowIndex)
            ' The six rank cells (5, 9, 13, 17, 21, 25) are set to an empty string when they hold
            ' nothing, so each of them holds a string before the fetch.
            If _currentRow.Cells(5).Value = Nothing Then _currentRow.Cells(5).Value = ""
            If _currentRow.Cells(9).Value = Nothing Then _currentRow.Cells(9).Value = ""
            If _currentRow.Cells(13).Value = Nothing Then _currentRow.Cells(13).Value = ""
            If _currentRow.Cells(17).Value = Nothing Then _currentRow.Cells(17).Value = ""
            If _currentRow.Cells(21).Value = Nothing Then _currentRow.Cells(21).Value = ""
            If _currentRow.Cells(25).Value = Nothing Then _currentRow.Cells(25).Value = ""
            ' Each field is read from its column of the row. WordId, SiteId and Keyword call
            ' ToString directly, so cells 0, 1 and 4 must hold a value.
            _currentQuery.WordId = ResultsGrid.Rows(_currentRowIndex).Cells(0).Value.ToString
            _currentQuery.SiteId = ResultsGrid.Rows(_currentRowIndex).Cells(1).Value.ToString
            _currentQuery.Keyword = ResultsGrid.Rows(_currentRowIndex).Cells(4).Value.ToString
            ' Each engine takes four columns: rank, previous, count and result page. Google, for
            ' example, uses 5, 6, 7 and 8, and Yahoo uses 9, 10, 11 and 12. A cell that is
            ' Nothing, or an empty string (which equals Nothing in a VB comparison), becomes "".
            _currentQuery.GooglePrevious = IIf(ResultsGrid.Rows(_currentRowIndex).Cells(6).Value = Nothing, "", ResultsGrid.Rows(_currentRowIndex).Cells(6).Value)
            _currentQuery.GoogleRank = IIf(ResultsGrid.Rows(_currentRowIndex).Cells(5).Value = Nothing, "", ResultsGrid.Rows(_currentRowIndex).Cells(5).Value)
            _currentQuery.GoogleCount = IIf(ResultsGrid.Rows(_currentRowIndex).Cells(7).Value = Nothing, "", ResultsGrid.Rows(_currentRowIndex).Cells(7).Value)
            _currentQuery.GoogleResultPage = IIf(ResultsGrid.Rows(_currentRowIndex).Cells(8).Value = Nothing, "", ResultsGrid.Rows(_currentRowIndex).Cells(8).Value)
            _currentQuery.YahooPrevious = IIf(ResultsGrid.Rows(_currentRowIndex).Cells(10).Value = Nothing, "", ResultsGrid.Rows(_currentRowIndex).Cells(10).Value)
            _currentQuery.YahooRank = IIf(ResultsGrid.Rows(_currentRowIndex).Cells(9).Value = Nothing, "", ResultsGrid.Rows(_currentRowIndex).Cells(9).Value)
            _currentQuery.YahooCount = IIf(ResultsGrid.Rows(_currentRowIndex).Cells(11).Value = Nothing, "", ResultsGrid.Rows(_currentRowIndex).Cells(11).Value)
            _currentQuery.YahooResultPage = IIf(ResultsGrid.Rows(_currentRowIndex).Cells(12).Value = Nothing, "", ResultsGrid.Rows(_currentRowIndex).Cells(12).Value)
            _currentQuery.BingPrevious = IIf(ResultsGrid.Rows(_currentRowIndex).Cells(14).Value = Nothing, "", ResultsGrid.Rows(_currentRowIndex).Cells(14).Value)
            _currentQuery.BingRank = IIf(ResultsGrid.Rows(_currentRowIndex).Cells(13).Value = Nothing, "", ResultsGrid.Rows(_currentRowIndex).Cells(13).Value)
            _currentQuery.BingCount = IIf(ResultsGrid.Rows(_currentRowIndex).Cells(15).Value = Nothing, "", ResultsGrid.Rows(_currentRowIndex).Cells(15).Value)
            _currentQuery.BingResultPage = IIf(ResultsGrid.Rows(_currentRowIndex).Cells(16).Value = Nothing, "", ResultsGrid.Rows(_currentRowIndex).Cells(16).Value)
            _currentQuery.BaiduPrevious = IIf(ResultsGrid.Rows(_currentRowIndex).Cells(18).Value = Nothing, "", ResultsGrid.Rows(_currentRowIndex).Cells(18).Value)
            _currentQuery.BaiduRank = IIf(ResultsGrid.Rows(_currentRowIndex).Cells(17).Value = Nothing, "", ResultsGrid.Rows(_currentRowIndex).Cells(17).Value)
            _currentQuery.BaiduCount = IIf(ResultsGrid.Rows(_currentRowIndex).Cells(19).Value = Nothing, "", ResultsGrid.Rows(_currentRowIndex).Cells(19).Value)
            _currentQuery.BaiduResultPage = IIf(ResultsGrid.Rows(_currentRowIndex).Cells(20).Value = Nothing, "", ResultsGrid.Rows(_currentRowIndex).Cells(20).Value)
            _currentQuery.GoogleMobilePrevious = IIf(ResultsGrid.Rows(_currentRowIndex).Cells(22).Value = Nothing, "", ResultsGrid.Rows(_currentRowIndex).Cells(22).Value)
            _currentQuery.GoogleMobileRank = IIf(ResultsGrid.Rows(_currentRowIndex).Cells(21).Value = Nothing, "", ResultsGrid.Rows(_currentRowIndex).Cells(21).Value)
            _currentQuery.GoogleMobileCount = IIf(ResultsGrid.Rows(_currentRowIndex).Cells(23).Value = Nothing, "", ResultsGrid.Rows(_currentRowIndex).Cells(23).Value)
            _currentQuery.GoogleMobileResultPage = IIf(ResultsGrid.Rows(_currentRowIndex).Cells(24).Value = Nothing, "", ResultsGrid.Rows(_currentRowIndex).Cells(24).Value)
            _currentQuery.YahooMobilePrevious = IIf(ResultsGrid.Rows(_currentRowIndex).Cells(26).Value = Nothing, "", ResultsGrid.Rows(_currentRowIndex).Cells(26).Value)
            _currentQuery.YahooMobileRank = IIf(ResultsGrid.Rows(_currentRowIndex).Cells(25).Value = Nothing, "", ResultsGrid.Rows(_currentRowIndex).Cells(25).Value)
            _currentQuery.YahooMobileCount = IIf(ResultsGrid.Rows(_currentRowIndex).Cells(27).Value = Nothing, "", ResultsGrid.Rows(_currentRowIndex).Cells(27).Value)
            _currentQuery.YahooMobileResultPage = IIf(ResultsGrid.Rows(_currentRowIndex).Cells(28).Value = Nothing, "", ResultsGrid.Rows(_currentRowIndex).Cells(28).Value)
            ' If FetchAllEngines returns False, the handler leaves with _isFetchingRank still True
            ' and the timer off. No later tick will then process a row.
            _isFetchingRank = True
            If FetchAllEngines() = False Then Exit Sub
            ' In a custom format string, "/" is replaced by the current culture's date separator,
            ' so the saved date text depends on the system culture.
            Dim tmpdate As String = DateTime.Now.ToString("yyyy/MM/dd")
            Dim tmp As String
            Dim tmp2 As String
            Dim tmp3 As String
            Dim tmp4 As String
            Dim tmp5 As String
            Dim tmp6 As String
            ' The rank cells are read again after the fetch, so the values saved are whatever the
            ' cells hold at this point. Note that the variable names do not follow column order:
            ' tmp3 comes from Yahoo (cell 9) and tmp2 from Bing (cell 13).
            If Not ResultsGrid.Rows(_currentRowIndex).Cells(5).Value = Nothing Then
                tmp = ResultsGrid.Rows(_currentRowIndex).Cells(5).Value.ToString.Trim
            Else
                tmp = ""
            End If
            If Not ResultsGrid.Rows(_currentRowIndex).Cells(9).Value = Nothing Then
                tmp3 = ResultsGrid.Rows(_currentRowIndex).Cells(9).Value.ToString.Trim
            Else
                tmp3 = ""
            End If
            If Not ResultsGrid.Rows(_currentRowIndex).Cells(13).Value = Nothing Then
                tmp2 = ResultsGrid.Rows(_currentRowIndex).Cells(13).Value.ToString.Trim
            Else
                tmp2 = ""
            End If
            If Not ResultsGrid.Rows(_currentRowIndex).Cells(17).Value = Nothing Then
                tmp5 = ResultsGrid.Rows(_currentRowIndex).Cells(17).Value.ToString.Trim
            Else
                tmp5 = ""
            End If
            If Not ResultsGrid.Rows(_currentRowIndex).Cells(21).Value = Nothing Then
                tmp4 = ResultsGrid.Rows(_currentRowIndex).Cells(21).Value.ToString.Trim
            Else
                tmp4 = ""
            End If
            If Not ResultsGrid.Rows(_currentRowIndex).Cells(25).Value = Nothing Then
                tmp6 = ResultsGrid.Rows(_currentRowIndex).Cells(25).Value.ToString.Trim
            Else
                tmp6 = ""
            End If
            ' The history key is the site id and the word id joined by an underscore. For example,
            ' site 3 and word 17 give "3_17".
            Dim tmp7 As String = ResultsGrid.Rows(_currentRowIndex).Cells(1).Value & "_" & ResultsGrid.Rows(_currentRowIndex).Cells(0).Value
            ' data1 to data6 follow column order: Google, Yahoo, Bing, Baidu, Google mobile, Yahoo
            ' mobile.
            Dim data1, data2, data3, data4, data5, data6 As Integer
            ' Both the 圏外 marker and a blank cell are stored as -1. Any other text is converted
            ' implicitly to Integer, so "12" becomes 12. Text that is not numeric throws, and the
            ' Catch below stops the run.
            If tmp = "圏外" OrElse tmp = "" Then
                data1 = -1
            Else
                data1 = tmp
            End If
            If tmp3 = "圏外" OrElse tmp3 = "" Then
                data2 = -1
            Else
                data2 = tmp3
            End If
            If tmp2 = "圏外" OrElse tmp2 = "" Then
                data3 = -1
            Else
                data3 = tmp2
            End If
            If tmp5 = "圏外" OrElse tmp5 = "" Then
                data4 = -1
            Else
                data4 = tmp5
            End If
            If tmp4 = "圏外" OrElse tmp4 = "" Then
                data5 = -1
            Else
                data5 = tmp4
            End If
            If tmp6 = "圏外" OrElse tmp6 = "" Then
                data6 = -1
            Else
                data6 = tmp6
            End If
            SaveRankHistory(tmp7, tmpdate, data1, data2, data3, data4, data5, data6)
            '次行へ 2013/7/21 自動巡回
            _currentRowIndex = _currentRowIndex + 1
            _isFetchingRank = False
            SearchTimer.Enabled = True

        Catch ex As Exception
            ' On any error the timer stays off, so the pass halts at the current row until it is
            ' started again.
            SearchTimer.Enabled = False
            MsgBox(System.Reflection.MethodInfo.GetCurrentMethod().ToString & ":" & ex.Message)
        End Try
    End Sub
#End Region
    Private Sub OnSiteCellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles SiteGrid.CellValueChanged
        Try
            ' Propagation is skipped while _isBusy is True. Only edits to column 1, the site's
            ' check box, are acted on.
            If _isBusy = False Then
                If e.ColumnIndex = 1 Then
                    ' A tick commits "1"/"0" (TrueValue/FalseValue) on .NET but True/False under Mono, where CInt(True) is -1.
                    Dim tmp As Integer = If(CBool(SiteGrid.Rows(e.RowIndex).Cells(1).Value), 1, 0)
                    For Each i As DataGridViewRow In ResultsGrid.Rows
                        ' Word rows are linked to a site when their column 1 equals the site id in
                        ' SiteGrid column 0. Each match gets the same 1 or 0 in column 2, which is
                        ' the value ProcessNextRankRow tests.
                        If i.Cells(1).Value = SiteGrid.Rows(e.RowIndex).Cells(0).Value Then
                            i.Cells(2).Value = tmp '同一番号の設定
                        End If
                    Next
                    ' The row filter is run again with the checked-sites-only check box as the
                    ' sender, so the visible rows reflect the new ticks.
                    Call ApplyRowFilter(CheckedSitesOnlyCheckBox, EventArgs.Empty)
                End If
            End If
        Catch ex As Exception
            MsgBox(System.Reflection.MethodInfo.GetCurrentMethod().ToString & ":" & ex.Message)
        End Try
    End Sub

    Private Sub OnSiteCurrentCellDirty(ByVal sender As Object, ByVal e As EventArgs) Handles SiteGrid.CurrentCellDirtyStateChanged
        Try
            ' A check box edit stays pending until the cell loses focus. Committing it here when
            ' column 1 becomes dirty makes CellValueChanged fire on the click itself.
            If SiteGrid.CurrentCellAddress.X = 1 AndAlso SiteGrid.IsCurrentCellDirty = True Then
                SiteGrid.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        Catch ex As Exception
            MsgBox(System.Reflection.MethodInfo.GetCurrentMethod().ToString & ":" & ex.Message)
        End Try
    End Sub


    Private Sub OnSiteSelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles SiteGrid.SelectionChanged
        Try
            ' _isEditing is set while Add/Update change rows and selection, so the text boxes are
            ' not overwritten mid-edit.
            If _isEditing = True Then Exit Sub
            If SiteGrid.SelectedRows.Count > 0 Then
                ' The name and URL of the first selected site fill the edit boxes. The keyword box
                ' is cleared, and the word list is narrowed to that site's id.
                SiteNameTextBox.Text = SiteGrid.SelectedRows(0).Cells(2).Value
                UrlTextBox.Text = SiteGrid.SelectedRows(0).Cells(3).Value
                KeywordTextBox.Text = ""
                FilterWordsBySite(CInt(SiteGrid.SelectedRows(0).Cells(0).Value))
                ' The URL shown at selection time is kept so that OnUpdateSiteClick can refuse any
                ' change to it.
                _selectedSiteUrl = UrlTextBox.Text
            Else
                SiteNameTextBox.Text = ""
                UrlTextBox.Text = ""
                KeywordTextBox.Text = ""
            End If
        Catch ex As Exception
            MsgBox(System.Reflection.MethodInfo.GetCurrentMethod().ToString & ":" & ex.Message)
        End Try
    End Sub

    Private Sub OnAddSiteClick(ByVal sender As Object, ByVal e As EventArgs) Handles AddSiteButton.Click
        '新規
        Try
            ' Both fields must be non-blank after trimming. The trimmed name and the trimmed URL
            ' must each differ from every existing row, and the list is limited to 100 sites.
            If SiteNameTextBox.Text.Trim = "" Then
                MsgBox("サイト名を入力してください。")
                Exit Sub
            End If
            If UrlTextBox.Text.Trim = "" Then
                MsgBox("URLを入力してください。")
                Exit Sub
            End If
            For Each i As DataGridViewRow In SiteGrid.Rows
                If i.Cells(2).Value = SiteNameTextBox.Text.Trim Then
                    MsgBox("同一サイト名が存在します。")
                    Exit Sub
                End If
                If i.Cells(3).Value = UrlTextBox.Text.Trim Then
                    MsgBox("同一URLが存在します。")
                    Exit Sub
                End If
            Next
            If SiteGrid.RowCount >= 100 Then
                MsgBox("これ以上追加できません。削除するか修正してください。")
                Exit Sub
            End If
            ' _isEditing keeps the selection handler from overwriting the text boxes while the new
            ' row is added and filled.
            _isEditing = True
            Dim dv As DataGridViewRow = SiteGrid.Rows(SiteGrid.Rows.Add(New DataGridViewRow))
            ' New ids come from incrementing _maxSiteId, so ids go up with each addition and are
            ' never taken from the current row count.
            _maxSiteId = _maxSiteId + 1
            dv.Cells(0).Value = _maxSiteId
            ' A new site starts checked.
            dv.Cells(1).Value = True
            dv.Cells(2).Value = SiteNameTextBox.Text.Trim
            dv.Cells(3).Value = UrlTextBox.Text.Trim
            Dim tmp(1) As String
            tmp(0) = SiteNameTextBox.Text.Trim 'サイト名
            tmp(1) = UrlTextBox.Text.Trim 'url
            ' _siteTable maps the id text to {site name, URL}. Hashtable.Add throws if the key
            ' already exists.
            _siteTable.Add(_maxSiteId.ToString, tmp)
            ' AppendSiteItem receives the row after all four cells and the _siteTable entry are
            ' set.
            Call AppendSiteItem(dv)
            _isEditing = False
            ' Selecting after _isEditing is cleared lets the selection handler fill the boxes and
            ' filter the words for the new site.
            dv.Selected = True
        Catch ex As Exception
            MsgBox(System.Reflection.MethodInfo.GetCurrentMethod().ToString & ":" & ex.Message)
        End Try
    End Sub

    Private Sub OnUpdateSiteClick(ByVal sender As Object, ByVal e As EventArgs) Handles UpdateSiteButton.Click
        '修正
        Try
            ' An update needs a selected row. Its URL must equal the one recorded at selection, so
            ' only the site name can change.
            If SiteGrid.SelectedRows.Count < 1 Or SiteGrid.Rows.Count < 1 Then
                MsgBox("修正行が選択されていません。")
                Exit Sub
            End If
            If SiteNameTextBox.Text.Trim = "" Then
                MsgBox("サイト名を入力してください。")
                Exit Sub
            End If
            If UrlTextBox.Text.Trim = "" Then
                MsgBox("URLを入力してください。")
                Exit Sub
            End If
            If _selectedSiteUrl <> UrlTextBox.Text.Trim Then
                MsgBox("URLは修正できません。")
                Exit Sub
            End If

            For Each i As DataGridViewRow In SiteGrid.Rows
                ' The duplicate check skips the selected row itself, so saving with an unchanged
                ' name is allowed.
                If Not i.Index = SiteGrid.SelectedRows(0).Index Then

                    If i.Cells(2).Value = SiteNameTextBox.Text.Trim Then
                        MsgBox("同一サイト名が存在します。")
                        Exit Sub
                    End If
                    If i.Cells(3).Value = UrlTextBox.Text.Trim Then
                        MsgBox("同一URLが存在します。")
                        Exit Sub
                    End If
                End If
            Next
            _isEditing = True
            ' The selected row is edited in place; its id in column 0 stays the same.
            Dim dr As DataGridViewRow = SiteGrid.Rows(SiteGrid.SelectedRows(0).Index)
            dr.Cells(2).Value = SiteNameTextBox.Text.Trim
            dr.Cells(3).Value = UrlTextBox.Text.Trim
            Call UpdateSiteItem(dr)
            ' The row is selected again while _isEditing is still True, so the selection handler
            ' leaves the text boxes as they are.
            dr.Selected = True
            _isEditing = False
            ' The existing _siteTable array for this id is changed in place rather than replaced.
            _siteTable(dr.Cells(0).Value.ToString)(0) = SiteNameTextBox.Text.Trim
            _siteTable(dr.Cells(0).Value.ToString)(1) = UrlTextBox.Text.Trim
            ' The new site name is copied into column 3 of every word row whose site id in column
            ' 1 matches this row's id.
            For Each i As DataGridViewRow In ResultsGrid.Rows
                If i.Cells(1).Value = dr.Cells(0).Value Then
                    i.Cells(3).Value = _siteTable(dr.Cells(0).Value.ToString)(0)
                End If
            Next
        Catch ex As Exception
            MsgBox(System.Reflection.MethodInfo.GetCurrentMethod().ToString & ":" & ex.Message)
        End Try
    End Sub

End Class
End Namespace
