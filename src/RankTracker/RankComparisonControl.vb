' Compares the user's own site metrics with those of a row picked in a grid and shows a difference
' for each metric. Selecting a row copies its cells into the Selected labels. Each difference is
' then computed from the texts of the Own and Selected labels, and its colour is set to blue for a
' favourable or equal result and red otherwise. The Own labels are read but never written here, so
' they must already hold values when a row is selected. ClearResults empties every label, and two
' link labels open fixed web pages.
Namespace RankTracker
Public Class RankComparisonControl

    Private Sub ValueCommerceLink_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ValueCommerceLink.LinkClicked
        ' Process.Start hands the URL to the system's default handler, which normally opens it in
        ' the browser.
        System.Diagnostics.Process.Start("http://ck.jp.ap.valuecommerce.com/servlet/referral?sid=YOUR_SID&pid=YOUR_PID")
    End Sub

    Private Sub YahooDirectoryLink_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles YahooDirectoryLink.LinkClicked
        System.Diagnostics.Process.Start("http://dir.yahoo.co.jp/pg/submit/guide/index.html")
    End Sub

    ''' <summary>
    ''' Only the Text of each label is reset. The ForeColor set by SelectionChanged stays, and a
    ''' later selection sets it again.
    ''' </summary>
    Public Sub ClearResults()
        Me.EngineValue.Text = ""
        Me.KeywordValue.Text = ""
        Me.OwnDomainAgeValue.Text = ""
        Me.SelectedDomainAgeValue.Text = ""
        Me.DifferenceDomainAgeValue.Text = ""
        Me.OwnGoogleLinksValue.Text = ""
        Me.SelectedGoogleLinksValue.Text = ""
        Me.DifferenceGoogleLinksValue.Text = ""
        Me.OwnPageRankValue.Text = ""
        Me.SelectedPageRankValue.Text = ""
        Me.DifferencePageRankValue.Text = ""
        Me.OwnKeywordValue.Text = ""
        Me.SelectedKeywordValue.Text = ""
        Me.DifferenceKeywordValue.Text = ""
        Me.OwnYahooCategoryValue.Text = ""
        Me.SelectedYahooCategoryValue.Text = ""
        Me.DifferenceYahooCategoryValue.Text = ""
        Me.OwnYahooLinksValue.Text = ""
        Me.SelectedYahooLinksValue.Text = ""
        Me.DifferenceYahooLinksValue.Text = ""
        Me.OwnRankValue.Text = ""
        Me.SelectedRankValue.Text = ""
        Me.DifferenceRankValue.Text = ""
        Me.OwnLastUpdatedValue.Text = ""
        Me.SelectedLastUpdatedValue.Text = ""
        Me.DifferenceLastUpdatedValue.Text = ""
    End Sub

    Private Sub ComparisonGrid_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComparisonGrid.SelectionChanged
        ' SelectionChanged also fires when the selection becomes empty, for example when rows are
        ' removed, and then there is no row to copy.
        If Me.ComparisonGrid.SelectedRows.Count = 0 Then Exit Sub
        Dim oRow As DataGridViewRow = Me.ComparisonGrid.SelectedRows(0)
        ' Cells are read by fixed position: 3 rank, 4 page rank, 5 and 6 link counts, 7 domain
        ' age, 8 category, 9 keyword rates, 10 last updated. Reordering the grid's columns changes
        ' which label gets which value.
        Me.SelectedRankValue.Text = oRow.Cells(3).Value
        Me.SelectedPageRankValue.Text = oRow.Cells(4).Value
        Me.SelectedGoogleLinksValue.Text = oRow.Cells(5).Value
        Me.SelectedYahooLinksValue.Text = oRow.Cells(6).Value
        Me.SelectedDomainAgeValue.Text = oRow.Cells(7).Value
        Me.SelectedYahooCategoryValue.Text = oRow.Cells(8).Value
        Me.SelectedKeywordValue.Text = oRow.Cells(9).Value
        Me.SelectedLastUpdatedValue.Text = oRow.Cells(10).Value

        ' This is shared scratch space for the numeric sections, and each section assigns it
        ' before reading it.
        Dim difference As Integer

        ' The differences of the row shown before are cleared first, so none is left beside this row.
        Me.DifferenceRankValue.Text = ""
        Me.DifferencePageRankValue.Text = ""
        Me.DifferenceGoogleLinksValue.Text = ""
        Me.DifferenceYahooLinksValue.Text = ""
        Me.DifferenceDomainAgeValue.Text = ""
        Me.DifferenceLastUpdatedValue.Text = ""
        Me.DifferenceYahooCategoryValue.Text = ""
        Me.DifferenceKeywordValue.Text = ""

        ' Returns before any difference is computed, so the difference labels stay empty.
        If Me.SelectedRankValue.Text = "" Then Exit Sub

        ' Sections run in order and share one Catch, so the first value that fails to parse ends
        ' the pass silently. Later difference labels stay empty.
        Try
            '順位(google)
            If Not IsNumeric(Me.OwnRankValue.Text) Then
                ' A non-numeric own rank is shown as it is, in red, in place of a difference.
                Me.DifferenceRankValue.Text = Me.OwnRankValue.Text
                Me.DifferenceRankValue.ForeColor = Drawing.Color.Red
            Else
                ' Rank subtracts own from selected, the reverse of the sections below, so a lower
                ' own rank number comes out positive. For example, own 3 and selected 8 give 5 in
                ' blue.
                difference = Int(Me.SelectedRankValue.Text) - Int(Me.OwnRankValue.Text)
                Me.DifferenceRankValue.Text = difference

                If difference >= 0 Then
                    Me.DifferenceRankValue.ForeColor = Drawing.Color.Blue
                Else
                    Me.DifferenceRankValue.ForeColor = Drawing.Color.Red
                End If

            End If

            'ページランク
            If Not IsNumeric(Me.OwnPageRankValue.Text) Then
                Me.DifferencePageRankValue.Text = Me.OwnPageRankValue.Text
                Me.DifferencePageRankValue.ForeColor = Drawing.Color.Red
            Else
                ' When the own value is numeric but the selected one is not, the own value is
                ' shown in blue instead of a difference.
                If Not IsNumeric(Me.SelectedPageRankValue.Text) Then
                    Me.DifferencePageRankValue.Text = Me.OwnPageRankValue.Text
                    Me.DifferencePageRankValue.ForeColor = Drawing.Color.Blue
                Else
                    ' Int converts the text through Double and floors it, so "4.9" becomes 4. Own
                    ' 5 and selected 3 give 2 in blue.
                    difference = Int(Me.OwnPageRankValue.Text) - Int(Me.SelectedPageRankValue.Text)
                    Me.DifferencePageRankValue.Text = difference
                    If difference >= 0 Then
                        Me.DifferencePageRankValue.ForeColor = Drawing.Color.Blue
                    Else
                        Me.DifferencePageRankValue.ForeColor = Drawing.Color.Red
                    End If
                End If
            End If

            'google被リンク
            If Not IsNumeric(Me.OwnGoogleLinksValue.Text) Then
                Me.DifferenceGoogleLinksValue.Text = Me.OwnGoogleLinksValue.Text
                Me.DifferenceGoogleLinksValue.ForeColor = Drawing.Color.Red
            Else
                If Not IsNumeric(Me.SelectedGoogleLinksValue.Text) Then
                    Me.DifferenceGoogleLinksValue.Text = Me.OwnGoogleLinksValue.Text
                    Me.DifferenceGoogleLinksValue.ForeColor = Drawing.Color.Blue
                Else
                    ' This uses the same own-minus-selected rule and colours as page rank, and the
                    ' Yahoo link section below repeats it.
                    difference = Int(Me.OwnGoogleLinksValue.Text) - Int(Me.SelectedGoogleLinksValue.Text)
                    Me.DifferenceGoogleLinksValue.Text = difference
                    If difference >= 0 Then
                        Me.DifferenceGoogleLinksValue.ForeColor = Drawing.Color.Blue
                    Else
                        Me.DifferenceGoogleLinksValue.ForeColor = Drawing.Color.Red
                    End If
                End If
            End If

            'yahoo被リンク
            If Not IsNumeric(Me.OwnYahooLinksValue.Text) Then
                Me.DifferenceYahooLinksValue.Text = Me.OwnYahooLinksValue.Text
                Me.DifferenceYahooLinksValue.ForeColor = Drawing.Color.Red
            Else
                If Not IsNumeric(Me.SelectedYahooLinksValue.Text) Then
                    Me.DifferenceYahooLinksValue.Text = Me.OwnYahooLinksValue.Text
                    Me.DifferenceYahooLinksValue.ForeColor = Drawing.Color.Blue
                Else
                    difference = Int(Me.OwnYahooLinksValue.Text) - Int(Me.SelectedYahooLinksValue.Text)
                    Me.DifferenceYahooLinksValue.Text = difference
                    If difference >= 0 Then
                        Me.DifferenceYahooLinksValue.ForeColor = Drawing.Color.Blue
                    Else
                        Me.DifferenceYahooLinksValue.ForeColor = Drawing.Color.Red
                    End If
                End If
            End If

            '-----------------------------'
            'ドメイン年齢
            '-----------------------------'
            Dim nen1 As String = ""
            Dim gatsu1 As String = ""
            Dim nen2 As String = ""
            Dim gatsu2 As String = ""

            ' The age text holds a year count before "年" and a month count before "ヶ月". A part is
            ' taken only when its marker is found after position 0. Once a year part is found, the
            ' month search runs on the text after "年".
            Dim ageText As String = Me.OwnDomainAgeValue.Text
            If ageText.IndexOf("年") > 0 Then '年がある
                nen1 = ageText.Substring(0, ageText.IndexOf("年"))
                ageText = ageText.Substring(ageText.IndexOf("年") + 1)
            End If
            If ageText.IndexOf("ヶ月") > 0 Then 'ヶ月がある
                gatsu1 = ageText.Substring(0, ageText.IndexOf("ヶ月"))
            End If

            ageText = Me.SelectedDomainAgeValue.Text
            If ageText.IndexOf("年") > 0 Then '年がある
                nen2 = ageText.Substring(0, ageText.IndexOf("年"))
                ageText = ageText.Substring(ageText.IndexOf("年") + 1)

            End If
            If ageText.IndexOf("ヶ月") > 0 Then 'ヶ月がある
                gatsu2 = ageText.Substring(0, ageText.IndexOf("ヶ月"))
            End If

            ' The own side is checked first, so when both ages lack both parts, the selected age
            ' is shown with a "- " prefix in red.
            If nen1 = "" And gatsu1 = "" Then
                Me.DifferenceDomainAgeValue.Text = "- " & Me.SelectedDomainAgeValue.Text
                Me.DifferenceDomainAgeValue.ForeColor = Drawing.Color.Red
            ElseIf nen2 = "" And gatsu2 = "" Then
                Me.DifferenceDomainAgeValue.Text = "+ " & Me.OwnDomainAgeValue.Text
                Me.DifferenceDomainAgeValue.ForeColor = Drawing.Color.Blue
            Else
                ' For example, own "3年4ヶ月" is 40 months and selected "1年10ヶ月" is 22 months. That
                ' is 18 months, shown as "+ 1年6ヶ月" in blue.
                Dim month As Integer = Int(nen1) * 12 + Int(gatsu1)
                Dim month2 As Integer = Int(nen2) * 12 + Int(gatsu2)
                Dim monthDiff As Integer = month - month2
                If monthDiff >= 0 Then
                    Me.DifferenceDomainAgeValue.Text = "+ " & Int(monthDiff / 12) & "年" & monthDiff Mod 12 & "ヶ月"
                    Me.DifferenceDomainAgeValue.ForeColor = Drawing.Color.Blue
                Else
                    ' The month count is made positive so that Int(/12) and Mod give non-negative
                    ' years and months, and the sign is carried only by the "- " prefix.
                    monthDiff = monthDiff * -1
                    Me.DifferenceDomainAgeValue.Text = "- " & Int(monthDiff / 12) & "年" & monthDiff Mod 12 & "ヶ月"
                    Me.DifferenceDomainAgeValue.ForeColor = Drawing.Color.Red
                End If
            End If

            'ドメイン年齢ここまで

            '-----------------------------'
            '最終更新日
            '-----------------------------'
            Dim CalculationDate = Date.Parse(Me.OwnLastUpdatedValue.Text)
            ' Both dates go through Date.Parse with the current culture. The span is own minus
            ' selected, so a more recent own update gives a positive day count.
            Dim Calculation As TimeSpan = CalculationDate.Subtract(Date.Parse(Me.SelectedLastUpdatedValue.Text))

            ' The "0" format rounds TotalDays to a whole number, so 2.6 days shows as "3日". Both
            ' branches write the same text and differ only in colour, with blue for zero or more.
            If Calculation.TotalDays.ToString("0") >= 0 Then
                Me.DifferenceLastUpdatedValue.Text = Calculation.TotalDays.ToString("0") & "日"
                Me.DifferenceLastUpdatedValue.ForeColor = Drawing.Color.Blue
            Else
                Me.DifferenceLastUpdatedValue.Text = Calculation.TotalDays.ToString("0") & "日"
                Me.DifferenceLastUpdatedValue.ForeColor = Drawing.Color.Red
            End If

            '最終更新日ここまで

            '-----------------------------'
            'yahooカテゴリ&キーワード出現率
            '-----------------------------'
            If Me.OwnYahooCategoryValue.Text = "登録なし" Then
                ' The own category text is always shown. The colour alone tells whether it equals
                ' "登録なし" (red) or anything else (blue).
                Me.DifferenceYahooCategoryValue.Text = Me.OwnYahooCategoryValue.Text
                Me.DifferenceYahooCategoryValue.ForeColor = Drawing.Color.Red
            Else
                Me.DifferenceYahooCategoryValue.Text = Me.OwnYahooCategoryValue.Text
                Me.DifferenceYahooCategoryValue.ForeColor = Drawing.Color.Blue
            End If


            Dim rateDiffs As String = ""
            ' Each keyword text is a list of "label:rate%" entries split on ChrW(12288). The loop
            ' stops one short of the end and so skips the final element. That element is empty
            ' when the text ends with the separator, as the string built below does.
            Dim ownRates As String() = Me.OwnKeywordValue.Text.Split(ChrW(12288))
            Dim selectedRates As String() = Me.SelectedKeywordValue.Text.Split(ChrW(12288))
            Dim ownRate, selectedRate As String
            Dim rateDiff As Double

            For index As Integer = 0 To ownRates.Length - 2

                ownRate = ownRates(index) 'こっち表示 
                ' Entries are paired by position, not by label. The label written to the output
                ' comes from the own entry.
                selectedRate = selectedRates(index)

                rateDiffs = rateDiffs & ownRate.Split(":")(0) & ":"


                ' For example, own "kw:3.50%" and selected "kw:1.25%" add "kw:2.25%" to the
                ' output. CDbl parses with the current culture.
                rateDiff = CDbl(ownRate.Split(":")(1).Replace("%", "")) - CDbl(selectedRate.Split(":")(1).Replace("%", ""))

                rateDiffs = rateDiffs & rateDiff.ToString("0.00") & "%　"

            Next

            ' The whole list is assigned only after every entry has parsed, so a failed entry
            ' leaves this label empty rather than partly filled.
            Me.DifferenceKeywordValue.Text = rateDiffs

        Catch ex As Exception


        End Try

    End Sub

    ''' <summary>
    ''' The handler is empty, so loading sets nothing up. The labels keep their designer text until
    ''' ClearResults runs or a row is selected.
    ''' </summary>
    Private Sub RankComparisonControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub
End Class
End Namespace
