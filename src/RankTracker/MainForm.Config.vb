' Loads site and keyword settings from site.xml and word.xml in the application folder, shows them
' in several grids, and writes edits back to those files. LoadSiteConfig reads the scalar settings
' and site items and builds _siteTable. LoadWordConfig looks up each keyword's site name in that
' table, so it needs LoadSiteConfig to have run first. The Append, Update and Remove helpers each
' change one Item element and save the whole file at once, while SaveAll rebuilds both lists from
' the grids. The delete handlers set _isEditing while they remove grid rows and XML items, then
' refresh the selection and search box.
Imports System.Xml
Imports dotnetCHARTING
Imports Microsoft.Win32.Registry
Imports System.IO.Stream
Imports System.Runtime.InteropServices
Imports System.Web
Imports System.Web.UI
Imports System.Web.HttpServerUtility
Imports System.Security.Cryptography

Namespace RankTracker
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Removes the selected site's grid row and Item element, then every keyword row whose cell 1
    ''' holds that site id, with each keyword's series file and word.xml Item.
    ''' </summary>
    Private Sub DeleteSiteClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteSiteButton.Click
        If SiteGrid.SelectedRows.Count = 0 Then
            Exit Sub
        End If

        ' Index and id are read before the confirmation, from the selected row.
        Dim ri As Integer = SiteGrid.SelectedRows(0).Index
        Dim sid As Integer = CInt(SiteGrid.SelectedRows(0).Cells(0).Value)
        Dim gid As Integer = 0
        Try
            If MsgBox("サイトを削除すると検索順位履歴がクリアされます。よろしいですか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
            ' _isEditing stays True across all the removals below and is set back to False just
            ' before the refresh calls.
            _isEditing = True
            ' When the last row is selected and others exist, the row above is selected before
            ' removal so one stays selected; with 3 rows and index 2 selected, row 1 is selected
            ' and row 2 is removed.
            If SiteGrid.SelectedRows(0).Index = SiteGrid.RowCount - 1 AndAlso SiteGrid.RowCount > 1 Then
                SiteGrid.Rows(ri - 1).Selected = True
            End If

            ' The grid row goes first, then the Item element; the Integer id becomes the string
            ' RemoveSiteItem puts into its XPath.
            SiteGrid.Rows.RemoveAt(ri)
            RemoveSiteItem(sid)
            ' The walk runs from the bottom up so that RemoveAt only shifts rows already visited;
            ' with rows 0 to 4, removing row 3 leaves rows 0 to 2 at their indexes.
            Dim i As Integer = KeywordGrid.RowCount - 1
            While i >= 0
                Dim dr As DataGridViewRow = KeywordGrid.Rows(i)
                ' Cell 1 of a keyword row holds its site id, the pid attribute loaded by
                ' LoadWordConfig.
                If dr.Cells(1).Value = sid Then
                    ' The series file name joins site id and keyword id with an underscore, so
                    ' site 3 with keyword 12 gives "3_12".
                    DeleteSeriesFile(dr.Cells(1).Value & "_" & dr.Cells(0).Value)
                    gid = dr.Cells(0).Value
                    RemoveWordRow(dr.Index)
                    RemoveWordItem(gid)
                End If
                i -= 1
            End While
            _isEditing = False
            ' Both refresh handlers are called directly with the form's grids as sender, so the
            ' views match the grids after the deletions.
            OnSiteSelectionChanged(SiteGrid, EventArgs.Empty)
            SyncSearchBox(KeywordGrid, EventArgs.Empty)
        Catch ex As Exception
            ' Errors are shown with the current method's signature in front of the exception
            ' message.
            MsgBox(System.Reflection.MethodInfo.GetCurrentMethod.ToString & ":" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shows only keyword rows whose cell 1 equals zid and selects the first shown row; no other
    ''' row's selection is changed, so a hidden row can stay selected.
    ''' </summary>
    Private Sub FilterWordsBySite(ByVal zid As Integer)
        Dim isFirstSelected As Boolean = False
        For Each dr As DataGridViewRow In KeywordGrid.Rows
            If CInt(dr.Cells(1).Value) = zid Then
                dr.Visible = True
                If isFirstSelected = False Then
                    dr.Selected = True
                    isFirstSelected = True
                End If
            Else
                dr.Visible = False
            End If
        Next
    End Sub
    ''' <summary>
    ''' Each group of settings is checked through one marker element: if the marker is missing,
    ''' defaults are set, the elements are appended and site.xml is saved at once; if present, every
    ''' element of the group is read, so each one must exist.
    ''' </summary>
    Private Sub LoadSiteConfig()
        Dim ht As New Hashtable

        _siteDocument.Load(My.Application.Info.DirectoryPath & "\site.xml")
        ' MaxId and, further down, SearchCnt are read without a presence check; a missing element
        ' makes InnerText fail on Nothing.
        _currentKeyword = _siteDocument.SelectSingleNode("SiteConfig/MaxId").InnerText
        ' A missing SpId is created with value 1 and saved right away.
        If _siteDocument.SelectSingleNode("SiteConfig/SpId") Is Nothing Then
            _lastKeyword = 1
            Dim p As XmlElement = CType(_siteDocument.SelectSingleNode("SiteConfig"), XmlElement)
            Dim q As XmlElement = _siteDocument.CreateElement("SpId")
            q.InnerText = "1"
            p.AppendChild(q)
            _siteDocument.Save(My.Application.Info.DirectoryPath & "\site.xml")
        Else
            _lastKeyword = _siteDocument.SelectSingleNode("SiteConfig/SpId").InnerText
        End If
        _searchCount = _siteDocument.SelectSingleNode("SiteConfig/SearchCnt").InnerText
        ' The text from SearchCnt is converted implicitly; any value below 10 becomes 100, so 5
        ' gives 100 while 10 is kept.
        If _searchCount < 10 Then
            _searchCount = 100
        End If

        ' Only wwwflg is checked, so s_google, s_yahoo, s_bing and s_baidu must also exist
        ' whenever wwwflg does.
        If _siteDocument.SelectSingleNode("SiteConfig/wwwflg") Is Nothing Then
            DistinguishWww = True : _useGoogle = True : _useYahoo = True : _useBing = True : _useBaidu = True
            Dim p As XmlElement = CType(_siteDocument.SelectSingleNode("SiteConfig"), XmlElement)
            Dim r As XmlElement = _siteDocument.CreateElement("wwwflg")
            Dim q As XmlElement = _siteDocument.CreateElement("s_google")
            Dim u As XmlElement = _siteDocument.CreateElement("s_yahoo")
            Dim v As XmlElement = _siteDocument.CreateElement("s_bing")
            Dim t As XmlElement = _siteDocument.CreateElement("s_baidu")
            ' Booleans written into InnerText become "True" or "False", the forms CBool reads back
            ' in the Else branch.
            r.InnerText = DistinguishWww : q.InnerText = _useGoogle : u.InnerText = _useYahoo : v.InnerText = _useBing : t.InnerText = _useBaidu
            p.AppendChild(r)
            p.AppendChild(q)
            p.AppendChild(u)
            p.AppendChild(v)
            p.AppendChild(t)
            _siteDocument.Save(My.Application.Info.DirectoryPath & "\site.xml")
        Else
            DistinguishWww = CBool(_siteDocument.SelectSingleNode("SiteConfig/wwwflg").InnerText)
            _useGoogle = CBool(_siteDocument.SelectSingleNode("SiteConfig/s_google").InnerText)
            _useYahoo = CBool(_siteDocument.SelectSingleNode("SiteConfig/s_yahoo").InnerText)
            _useBing = CBool(_siteDocument.SelectSingleNode("SiteConfig/s_bing").InnerText)
            _useBaidu = CBool(_siteDocument.SelectSingleNode("SiteConfig/s_baidu").InnerText)
        End If

        ' MecabFolder marks the group holding the folder, its text encoding, the proxy mode, host
        ' and port; defaults are proxy mode "1" with an empty host and port.
        If _siteDocument.SelectSingleNode("SiteConfig/MecabFolder") Is Nothing Then
            _mecabFolder = "C:\Program Files\MeCab"
            _mecabMojiCode = "shift_jis"
            ProxyMode = "1"
            ProxyHost = ""
            ProxyPort = ""
            Dim p As XmlElement = CType(_siteDocument.SelectSingleNode("SiteConfig"), XmlElement)
            Dim q As XmlElement = _siteDocument.CreateElement("MecabFolder")
            Dim r As XmlElement = _siteDocument.CreateElement("MecabMojiCode")
            Dim s As XmlElement = _siteDocument.CreateElement("Proxyflg")
            Dim t As XmlElement = _siteDocument.CreateElement("ProxyAddress")
            Dim u As XmlElement = _siteDocument.CreateElement("ProxyPort")
            q.InnerText = _mecabFolder
            r.InnerText = _mecabMojiCode
            s.InnerText = ProxyMode
            t.InnerText = ProxyHost
            u.InnerText = ProxyPort
            p.AppendChild(q)
            p.AppendChild(r)
            p.AppendChild(s)
            p.AppendChild(t)
            p.AppendChild(u)
            _siteDocument.Save(My.Application.Info.DirectoryPath & "\site.xml")
        Else
            _mecabFolder = _siteDocument.SelectSingleNode("SiteConfig/MecabFolder").InnerText
            _mecabMojiCode = _siteDocument.SelectSingleNode("SiteConfig/MecabMojiCode").InnerText
            ProxyMode = _siteDocument.SelectSingleNode("SiteConfig/Proxyflg").InnerText
            ProxyHost = _siteDocument.SelectSingleNode("SiteConfig/ProxyAddress").InnerText
            ProxyPort = _siteDocument.SelectSingleNode("SiteConfig/ProxyPort").InnerText
        End If
        ' s_googlemob marks the mobile group, with a default limit of 20 and both mobile flags
        ' off.
        If _siteDocument.SelectSingleNode("SiteConfig/s_googlemob") Is Nothing Then
            _useGoogleMobile = False : _useYahooMobile = False : MobileRankLimit = 20
            Dim s As XmlElement = CType(_siteDocument.SelectSingleNode("SiteConfig"), XmlElement)
            Dim t As XmlElement = _siteDocument.CreateElement("s_googlemob")
            Dim u As XmlElement = _siteDocument.CreateElement("s_yahoomob")
            Dim v As XmlElement = _siteDocument.CreateElement("SearchMobCnt")
            t.InnerText = _useGoogleMobile
            u.InnerText = _useYahooMobile
            v.InnerText = MobileRankLimit
            s.AppendChild(t)
            s.AppendChild(u)
            s.AppendChild(v)
            _siteDocument.Save(My.Application.Info.DirectoryPath & "\site.xml")
        Else
            _useGoogleMobile = CBool(_siteDocument.SelectSingleNode("SiteConfig/s_googlemob").InnerText)
            ' The stored s_yahoomob value is not read; this flag is False after each load.
            _useYahooMobile = False
            MobileRankLimit = CInt(_siteDocument.SelectSingleNode("SiteConfig/SearchMobCnt").InnerText)
        End If


        ' Automatic search stores an enabled flag plus hour and minute as text, defaulting to off
        ' at "2" and "00".
        If _siteDocument.SelectSingleNode("SiteConfig/SearchAuto") Is Nothing Then
            AutoSearchEnabled = False
            AutoSearchHour = "2"
            AutoSearchMinute = "00"
            Dim r As XmlElement = CType(_siteDocument.SelectSingleNode("SiteConfig"), XmlElement)
            Dim t As XmlElement = _siteDocument.CreateElement("SearchAuto")
            Dim u As XmlElement = _siteDocument.CreateElement("SearchJi")
            Dim s As XmlElement = _siteDocument.CreateElement("SearchHun")
            t.InnerText = AutoSearchEnabled
            u.InnerText = AutoSearchHour
            s.InnerText = AutoSearchMinute
            r.AppendChild(t)
            r.AppendChild(u)
            r.AppendChild(s)
            _siteDocument.Save(My.Application.Info.DirectoryPath & "\site.xml")
        Else
            AutoSearchEnabled = CBool(_siteDocument.SelectSingleNode("SiteConfig/SearchAuto").InnerText)
            AutoSearchHour = _siteDocument.SelectSingleNode("SiteConfig/SearchJi").InnerText
            AutoSearchMinute = _siteDocument.SelectSingleNode("SiteConfig/SearchHun").InnerText
        End If

        ' KekkaCnt defaults to 100 when absent and is otherwise parsed with CInt.
        If _siteDocument.SelectSingleNode("SiteConfig/KekkaCnt") Is Nothing Then
            _resultCount = 100
            Dim r As XmlElement = CType(_siteDocument.SelectSingleNode("SiteConfig"), XmlElement)
            Dim s As XmlElement = _siteDocument.CreateElement("KekkaCnt")
            s.InnerText = _resultCount
            r.AppendChild(s)
            _siteDocument.Save(My.Application.Info.DirectoryPath & "\site.xml")
        Else
            _resultCount = CInt(_siteDocument.SelectSingleNode("SiteConfig/KekkaCnt").InnerText)
        End If


        ' With the defaults the label shows 100 for the main limit and 20 for the mobile one.
        RankLimitLabel.Text = _searchCount.ToString & "（ﾓﾊﾞｲﾙ：" & MobileRankLimit.ToString & "）位まで検索"

        ' GetElementsByTagName matches Item elements at any depth under Site, not only direct
        ' children.
        Dim xn As XmlElement = CType(_siteDocument.SelectSingleNode("SiteConfig/Site"), XmlElement)
        Dim xnList As XmlNodeList = xn.GetElementsByTagName("Item")
        For Each xe As XmlNode In xnList
            Dim siteRow As DataGridViewRow
            Dim chartSiteRow As DataGridViewRow
            Dim pageRankRow As DataGridViewRow
            Dim comparisonSiteRow As DataGridViewRow
            ' Rows.Add returns the new row's index, which is then used to fetch that row.
            siteRow = SiteGrid.Rows(SiteGrid.Rows.Add(New DataGridViewRow))
            Dim id As String = xe.Attributes("id").Value.ToString
            Dim name As String = xe.Attributes("name").Value.ToString
            siteRow.Cells(0).Value = id
            ' Cell 1 of each site row is set True on load; AppendSiteItem does not write it back.
            siteRow.Cells(1).Value = True
            siteRow.Cells(2).Value = name
            siteRow.Cells(3).Value = xe.Attributes("url").Value
            chartSiteRow = ChartSiteGrid.Rows(ChartSiteGrid.Rows.Add(New DataGridViewRow))
            chartSiteRow.Cells(0).Value = id
            chartSiteRow.Cells(1).Value = name
            pageRankRow = PageRankGrid.Rows(PageRankGrid.Rows.Add(New DataGridViewRow))
            pageRankRow.Cells(0).Value = name
            pageRankRow.Cells(1).Value = xe.Attributes("url").Value
            comparisonSiteRow = ComparisonSiteGrid.Rows(ComparisonSiteGrid.Rows.Add(New DataGridViewRow))
            comparisonSiteRow.Cells(0).Value = id
            comparisonSiteRow.Cells(1).Value = name
            ' _siteTable maps the id string to {name, url}; for a duplicate id the first Item
            ' wins, though every duplicate still gets grid rows.
            If ht.Contains(id) = False Then
                ht.Add(id, New String() {name, xe.Attributes("url").Value})
            End If
            ' _maxSiteId ends as the highest site id. A non-numeric id throws here.
            If Int(id) > _maxSiteId Then
                _maxSiteId = Int(id)
            End If
        Next xe
        ' The table is replaced as a whole after the loop, so a failure in the loop leaves the
        ' earlier table in place.
        _siteTable = ht

    End Sub

    ''' <summary>
    ''' Builds one row per keyword Item in six grids, adds any missing rank attributes to word.xml,
    ''' and tracks the highest keyword id.
    ''' </summary>
    Private Sub LoadWordConfig()
        Dim keywordRow As DataGridViewRow
        Dim comparisonRow As DataGridViewRow
        Dim resultRow As DataGridViewRow
        Dim chartRow As DataGridViewRow
        Dim keywordChartRow As DataGridViewRow
        Dim csvRow As DataGridViewRow
        Try
            _wordDocument.Load(My.Application.Info.DirectoryPath & "\word.xml")
            Dim xn As XmlElement = CType(_wordDocument.SelectSingleNode("WordConfig/Word"), XmlElement)
            Dim xnList As XmlNodeList = xn.GetElementsByTagName("Item")
            For Each xe As XmlNode In xnList
                ' Rows in KeywordGrid and ResultsGrid are added in the same pass, so each index
                ' names the same keyword in both.
                keywordRow = KeywordGrid.Rows(KeywordGrid.Rows.Add(New DataGridViewRow))
                keywordRow.Cells(0).Value = xe.Attributes("id").Value
                keywordRow.Cells(1).Value = xe.Attributes("pid").Value
                keywordRow.Cells(2).Value = xe.Attributes("sword").Value
                resultRow = ResultsGrid.Rows(ResultsGrid.Rows.Add(New DataGridViewRow))
                resultRow.Cells(0).Value = xe.Attributes("id").Value
                resultRow.Cells(1).Value = xe.Attributes("pid").Value
                resultRow.Cells(2).Value = 1
                ' The pid must be a key of _siteTable, since element 0 of the stored pair is the
                ' site name; an unknown pid throws, the Catch reports it, and rows already added
                ' stay.
                resultRow.Cells(3).Value = _siteTable.Item(xe.Attributes("pid").Value.ToString)(0)
                resultRow.Cells(4).Value = xe.Attributes("sword").Value

                ' Four rank attributes are added empty when missing so the reads below find them;
                ' lastGoogleRank, lastYahooRank and lastdate get no such default and must be
                ' present.
                If xe.Attributes("lastBingRank") Is Nothing Then
                    Dim attribute As XmlAttribute = _wordDocument.CreateAttribute("lastBingRank")
                    attribute.Value = ""
                    xe.Attributes.Append(attribute)
                End If
                If xe.Attributes("lastBaiduRank") Is Nothing Then
                    Dim attribute As XmlAttribute = _wordDocument.CreateAttribute("lastBaiduRank")
                    attribute.Value = ""
                    xe.Attributes.Append(attribute)
                End If
                If xe.Attributes("lastGoogleMobRank") Is Nothing Then
                    Dim attribute As XmlAttribute = _wordDocument.CreateAttribute("lastGoogleMobRank")
                    attribute.Value = ""
                    xe.Attributes.Append(attribute)
                End If
                If xe.Attributes("lastYahooMobRank") Is Nothing Then
                    Dim attribute As XmlAttribute = _wordDocument.CreateAttribute("lastYahooMobRank")
                    attribute.Value = ""
                    xe.Attributes.Append(attribute)
                End If

                ' Each engine uses a block of four result columns; its previous rank goes in cells
                ' 6, 10, 14, 18, 22 and 26.
                resultRow.Cells(6).Value = xe.Attributes("lastGoogleRank").Value
                resultRow.Cells(10).Value = xe.Attributes("lastYahooRank").Value
                resultRow.Cells(14).Value = xe.Attributes("lastBingRank").Value
                resultRow.Cells(18).Value = xe.Attributes("lastBaiduRank").Value
                resultRow.Cells(22).Value = xe.Attributes("lastGoogleMobRank").Value
                resultRow.Cells(26).Value = xe.Attributes("lastYahooMobRank").Value

                Dim datestr As String = xe.Attributes("lastdate").Value


                ' lastdate is compared as yyyyMMdd text with today's date; only an exact match
                ' also copies the ranks into the current-rank cells 5, 9, 13, 17, 21 and 25, and
                ' otherwise those stay empty.
                If datestr <> "" AndAlso Now.ToString("yyyyMMdd") = datestr Then
                    resultRow.Cells(5).Value = xe.Attributes("lastGoogleRank").Value
                    resultRow.Cells(9).Value = xe.Attributes("lastYahooRank").Value
                    resultRow.Cells(13).Value = xe.Attributes("lastBingRank").Value
                    resultRow.Cells(17).Value = xe.Attributes("lastBaiduRank").Value
                    resultRow.Cells(21).Value = xe.Attributes("lastGoogleMobRank").Value
                    resultRow.Cells(25).Value = xe.Attributes("lastYahooMobRank").Value
                End If


                chartRow = ChartKeywordGrid.Rows(ChartKeywordGrid.Rows.Add(New DataGridViewRow))
                chartRow.Cells(0).Value = xe.Attributes("id").Value
                chartRow.Cells(1).Value = xe.Attributes("pid").Value
                chartRow.Cells(2).Value = xe.Attributes("sword").Value

                comparisonRow = ComparisonKeywordGrid.Rows(ComparisonKeywordGrid.Rows.Add(New DataGridViewRow))
                comparisonRow.Cells(0).Value = xe.Attributes("id").Value
                comparisonRow.Cells(1).Value = xe.Attributes("pid").Value
                comparisonRow.Cells(2).Value = xe.Attributes("sword").Value

                keywordChartRow = KeywordChartGrid.Rows(KeywordChartGrid.Rows.Add(New DataGridViewRow))
                keywordChartRow.Cells(0).Value = xe.Attributes("id").Value
                keywordChartRow.Cells(1).Value = xe.Attributes("pid").Value
                keywordChartRow.Cells(2).Value = 0
                keywordChartRow.Cells(3).Value = _siteTable.Item(xe.Attributes("pid").Value.ToString)(0)
                keywordChartRow.Cells(4).Value = xe.Attributes("sword").Value

                csvRow = CsvGrid.Rows(CsvGrid.Rows.Add(New DataGridViewRow))
                csvRow.Cells(0).Value = xe.Attributes("id").Value
                csvRow.Cells(1).Value = xe.Attributes("pid").Value
                csvRow.Cells(2).Value = _siteTable.Item(xe.Attributes("pid").Value.ToString)(0)
                csvRow.Cells(3).Value = xe.Attributes("sword").Value

                ' The id attribute is converted through Int, so a non-numeric id throws and ends
                ' the load.
                If Int(xe.Attributes("id").Value) > _maxWordId Then
                    _maxWordId = Int(xe.Attributes("id").Value)
                End If
            Next xe
            ' Saving here writes any rank attributes added above back to word.xml.
            _wordDocument.Save(My.Application.Info.DirectoryPath & "\word.xml")
        Catch ex As Exception
            MsgBox(System.Reflection.MethodInfo.GetCurrentMethod.ToString & ":" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the Site and Word elements and rebuilds them from SiteGrid and KeywordGrid row order;
    ''' each Append call also saves its file on every row.
    ''' </summary>
    Private Sub SaveAll(ByVal s As Object, ByVal e As EventArgs)
        Try
            Dim xn As XmlElement = CType(_siteDocument.SelectSingleNode("SiteConfig/Site"), XmlElement)
            xn.RemoveAll()
            Dim dr As DataGridViewRow
            For Each dr In SiteGrid.Rows
                AppendSiteItem(dr)
            Next dr
            _siteDocument.Save(My.Application.Info.DirectoryPath & "\site.xml")

            ' AppendWordItem writes an empty lastdate and empty ranks, so after SaveAll no keyword
            ' keeps stored last ranks.
            Dim xne As XmlElement = CType(_wordDocument.SelectSingleNode("WordConfig/Word"), XmlElement)
            xne.RemoveAll()

            Dim dr1 As DataGridViewRow
            For Each dr1 In KeywordGrid.Rows
                AppendWordItem(dr1)
            Next dr1
            _wordDocument.Save(My.Application.Info.DirectoryPath & "\word.xml")

            MsgBox("保存しました。")
        Catch ex As Exception
            MsgBox(System.Reflection.MethodInfo.GetCurrentMethod.ToString & ":" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes cells 0, 2 and 3 as id, name and url; a cell whose Value is Nothing makes ToString
    ''' throw.
    ''' </summary>
    Private Sub AppendSiteItem(ByVal dgr As DataGridViewRow)
        Dim p As XmlElement = CType(_siteDocument.SelectSingleNode("SiteConfig/Site"), XmlElement)
        Dim q As XmlElement = _siteDocument.CreateElement("Item")
        Dim idAttr As XmlAttribute = _siteDocument.CreateAttribute("id")
        Dim nameAttr As XmlAttribute = _siteDocument.CreateAttribute("name")
        Dim urlAttr As XmlAttribute = _siteDocument.CreateAttribute("url")
        idAttr.Value = dgr.Cells(0).Value.ToString
        nameAttr.Value = dgr.Cells(2).Value.ToString
        urlAttr.Value = dgr.Cells(3).Value.ToString
        q.Attributes.Append(idAttr)
        q.Attributes.Append(nameAttr)
        q.Attributes.Append(urlAttr)
        p.AppendChild(q)
        _siteDocument.Save(My.Application.Info.DirectoryPath & "\site.xml")
    End Sub

    ''' <summary>
    ''' The id is placed into the XPath as given, and the Item found is removed from the Site
    ''' element before the file is saved.
    ''' </summary>
    Private Sub RemoveSiteItem(ByVal sid As String)
        Dim p As XmlElement = CType(_siteDocument.SelectSingleNode("SiteConfig/Site"), XmlElement)
        Dim r As XmlNode = _siteDocument.SelectSingleNode("SiteConfig/Site/Item[@id='" & sid & "']")
        p.RemoveChild(r)
        _siteDocument.Save(My.Application.Info.DirectoryPath & "\site.xml")
    End Sub
    ''' <summary>
    ''' Only name and url change; the id in cell 0 picks the Item and stays the same.
    ''' </summary>
    Private Sub UpdateSiteItem(ByVal dgr As DataGridViewRow)
        Dim siteNode As XmlNode = _siteDocument.SelectSingleNode("SiteConfig/Site/Item[@id='" & dgr.Cells(0).Value & "']")
        siteNode.Attributes("name").Value = dgr.Cells(2).Value.ToString
        siteNode.Attributes("url").Value = dgr.Cells(3).Value.ToString
        _siteDocument.Save(My.Application.Info.DirectoryPath & "\site.xml")
    End Sub

    ''' <summary>
    ''' New keyword Items get id, site id and keyword text from cells 0 to 2, with lastdate and all
    ''' six rank attributes empty.
    ''' </summary>
    Private Sub AppendWordItem(ByVal dgr As DataGridViewRow)
        Dim p As XmlElement = CType(_wordDocument.SelectSingleNode("WordConfig/Word"), XmlElement)
        Dim q As XmlElement = _wordDocument.CreateElement("Item")
        Dim idAttr As XmlAttribute = _wordDocument.CreateAttribute("id")
        Dim pidAttr As XmlAttribute = _wordDocument.CreateAttribute("pid")
        Dim swordAttr As XmlAttribute = _wordDocument.CreateAttribute("sword")
        Dim dateAttr As XmlAttribute = _wordDocument.CreateAttribute("lastdate")
        Dim googleAttr As XmlAttribute = _wordDocument.CreateAttribute("lastGoogleRank")
        Dim yahooAttr As XmlAttribute = _wordDocument.CreateAttribute("lastYahooRank")
        Dim bingAttr As XmlAttribute = _wordDocument.CreateAttribute("lastBingRank")
        Dim baiduAttr As XmlAttribute = _wordDocument.CreateAttribute("lastBaiduRank")
        Dim googleMobAttr As XmlAttribute = _wordDocument.CreateAttribute("lastGoogleMobRank")
        Dim yahooMobAttr As XmlAttribute = _wordDocument.CreateAttribute("lastYahooMobRank")
        idAttr.Value = dgr.Cells(0).Value.ToString
        pidAttr.Value = dgr.Cells(1).Value.ToString
        swordAttr.Value = dgr.Cells(2).Value.ToString
        dateAttr.Value = ""
        googleAttr.Value = ""
        yahooAttr.Value = ""
        bingAttr.Value = ""
        baiduAttr.Value = ""
        googleMobAttr.Value = ""
        yahooMobAttr.Value = ""
        q.Attributes.Append(idAttr)
        q.Attributes.Append(pidAttr)
        q.Attributes.Append(swordAttr)
        q.Attributes.Append(dateAttr)
        q.Attributes.Append(googleAttr)
        q.Attributes.Append(yahooAttr)
        q.Attributes.Append(bingAttr)
        q.Attributes.Append(baiduAttr)
        q.Attributes.Append(googleMobAttr)
        q.Attributes.Append(yahooMobAttr)
        p.AppendChild(q)
        _wordDocument.Save(My.Application.Info.DirectoryPath & "\word.xml")
    End Sub

    ''' <summary>
    ''' The id is placed into the XPath as given, and the Item found is removed from the Word
    ''' element before the file is saved.
    ''' </summary>
    Private Sub RemoveWordItem(ByVal gid As String)
        Dim p As XmlElement = CType(_wordDocument.SelectSingleNode("WordConfig/Word"), XmlElement)
        Dim r As XmlNode = _wordDocument.SelectSingleNode("WordConfig/Word/Item[@id='" & gid & "']")
        p.RemoveChild(r)
        _wordDocument.Save(My.Application.Info.DirectoryPath & "\word.xml")
    End Sub
    ''' <summary>
    ''' Only the keyword text changes; id and site id stay as stored.
    ''' </summary>
    Private Sub UpdateWordItem(ByVal dgr As DataGridViewRow)
        Dim r As XmlNode = _wordDocument.SelectSingleNode("WordConfig/Word/Item[@id='" & dgr.Cells(0).Value & "']")
        r.Attributes("sword").Value = dgr.Cells(2).Value.ToString
        _wordDocument.Save(My.Application.Info.DirectoryPath & "\word.xml")
    End Sub
    ''' <summary>
    ''' Deletes the selected keyword's rows in KeywordGrid and ResultsGrid and its word.xml Item
    ''' after a Yes/No prompt.
    ''' </summary>
    Private Sub DeleteWordClick(ByVal s As Object, ByVal e As EventArgs) Handles DeleteKeywordButton.Click
        If KeywordGrid.RowCount = 0 Then
            Exit Sub
        End If
        If KeywordGrid.SelectedRows.Count = 0 Then
            MsgBox("行を選択してください")
            Exit Sub
        End If
        ' Index and id are read from the selected row before the prompt and are used for both
        ' removals.
        Dim ri As Integer = KeywordGrid.SelectedRows(0).Index
        Dim gid As Integer = CInt(KeywordGrid.SelectedRows(0).Cells(0).Value)

        Try
            ' FilterWordsBySite hides rows without clearing their selection, so a hidden row can
            ' still be the selected one.
            If KeywordGrid.SelectedRows(0).Visible = False Then
                MsgBox("行を選択してください")
                Exit Sub
            End If
            If MsgBox("検索キーワードを削除すると検索順位履歴がクリアされます。よろしいですか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
            _isEditing = True
            RemoveWordRow(ri)
            RemoveWordItem(gid)

            _isEditing = False
            SyncSearchBox(KeywordGrid, EventArgs.Empty)
        Catch ex As Exception
            MsgBox(System.Reflection.MethodInfo.GetCurrentMethod.ToString & ":" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' KeywordGrid and ResultsGrid are filled row by row in the same loop of LoadWordConfig, so one
    ''' index names the same keyword in both. Adding, removing or sorting rows in only one of them
    ''' breaks this removal.
    ''' </summary>
    Private Sub RemoveWordRow(ByVal ri As Integer)
        KeywordGrid.Rows.RemoveAt(ri)
        ResultsGrid.Rows.RemoveAt(ri)
    End Sub

End Class
End Namespace
