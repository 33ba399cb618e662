Imports System.IO
Imports System.Reflection

''' <summary>
''' Drives the program's own MainForm as the program joins it: its controls, handlers and timers.
''' </summary>
Public Module Harness

    ''' <summary>The program's folder (site.xml, word.xml, Data\ sit here), where the runner also sits.</summary>
    Public ReadOnly AppFolder As String = AppDomain.CurrentDomain.BaseDirectory

    ''' <summary>Texts of the message boxes the program showed, each closed as soon as it opened.</summary>
    Public ReadOnly Messages As New List(Of String)

    Private WithEvents _closer As Timer

    Public Const EmptySite As String = "<SiteConfig><MaxId>1</MaxId><SearchCnt>100</SearchCnt><Site /></SiteConfig>"
    Public Const EmptyWord As String = "<WordConfig><Word /></WordConfig>"

    Public Function SiteXml(ByVal settings As String, ByVal ParamArray sites() As String) As String
        Dim items As String = ""
        For i As Integer = 0 To sites.Length - 1 Step 2
            items &= String.Format("<Item id=""{0}"" name=""{1}"" url=""{2}"" />", i \ 2 + 1, sites(i), sites(i + 1))
        Next
        Return "<SiteConfig><MaxId>1</MaxId><SearchCnt>100</SearchCnt>" & settings & "<Site>" & items & "</Site></SiteConfig>"
    End Function

    ''' <summary>Keywords as pid, word pairs; ids run from 1.</summary>
    Public Function WordXml(ByVal ParamArray words() As String) As String
        Dim items As String = ""
        For i As Integer = 0 To words.Length - 1 Step 2
            items &= String.Format("<Item id=""{0}"" pid=""{1}"" sword=""{2}"" lastdate="""" lastGoogleRank="""" lastYahooRank="""" />", i \ 2 + 1, words(i), words(i + 1))
        Next
        Return "<WordConfig><Word>" & items & "</Word></WordConfig>"
    End Function

    ''' <summary>Writes site.xml and word.xml beside the program, clears its Data folder and opens MainForm.</summary>
    Public Function OpenMainForm(ByVal site As String, ByVal word As String) As RankTracker.MainForm
        File.WriteAllText(Path.Combine(AppFolder, "site.xml"), site)
        File.WriteAllText(Path.Combine(AppFolder, "word.xml"), word)
        If Directory.Exists(Path.Combine(AppFolder, "Data")) Then Directory.Delete(Path.Combine(AppFolder, "Data"), True)
        Messages.Clear()
        If _closer Is Nothing Then
            _closer = New Timer With {.Interval = 50}
            _closer.Start()
        End If
        Dim form As New RankTracker.MainForm()
        form.Show()
        Pump(200)
        Return form
    End Function

    Public Sub CloseMainForm(ByVal form As Form)
        If form IsNot Nothing AndAlso Not form.IsDisposed Then
            form.Close()
            form.Dispose()
        End If
        Pump(50)
    End Sub

    ''' <summary>A control or other member of the form by its name.</summary>
    Public Function Ctl(Of T)(ByVal owner As Object, ByVal name As String) As T
        Const flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic
        Dim prop As PropertyInfo = owner.GetType().GetProperty(name, flags)
        If prop IsNot Nothing Then Return CType(prop.GetValue(owner, Nothing), T)
        Return CType(owner.GetType().GetField(name, flags).GetValue(owner), T)
    End Function

    ''' <summary>Raises the control's Click as a user's click does, whichever tab it is on.</summary>
    Public Sub Click(ByVal control As Object)
        control.GetType().GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {GetType(EventArgs)}, Nothing).Invoke(control, {EventArgs.Empty})
        Pump(50)
    End Sub

    Public Sub Pump(ByVal milliseconds As Integer)
        Dim until As DateTime = DateTime.Now.AddMilliseconds(milliseconds)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop While DateTime.Now < until
    End Sub

    ''' <summary>Pumps the message loop until the condition holds; False when the time runs out.</summary>
    Public Function WaitFor(ByVal condition As Func(Of Boolean), ByVal seconds As Integer) As Boolean
        Dim until As DateTime = DateTime.Now.AddSeconds(seconds)
        Do Until condition()
            If DateTime.Now > until Then Return False
            Pump(20)
        Loop
        Return True
    End Function

    Public Function Column(ByVal grid As DataGridView, ByVal index As Integer) As List(Of String)
        Dim values As New List(Of String)
        For Each row As DataGridViewRow In grid.Rows
            If Not row.IsNewRow Then values.Add(If(row.Cells(index).Value Is Nothing, "", row.Cells(index).Value.ToString()))
        Next
        Return values
    End Function

    Public Function LoadXml(ByVal name As String) As XmlDocument
        Dim doc As New XmlDocument
        doc.Load(Path.Combine(AppFolder, name))
        Return doc
    End Function

    Public SearchPort As Integer

    ''' <summary>
    ''' Starts the search stand-in (stubs/SearchServer) on a free local port and makes it the default
    ''' proxy, as http_proxy does; it ends when its standard input closes (StopSearchServer).
    ''' </summary>
    Public Function StartSearchServer(Optional ByVal whois As Boolean = False) As Process
        Dim info As New ProcessStartInfo("mono", "SearchServer.exe 0" & If(whois, "", " --no-whois")) With {
            .WorkingDirectory = AppFolder, .UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True}
        Dim server As Process = Process.Start(info)
        SearchPort = CInt(server.StandardOutput.ReadLine().Split(" "c)(1))
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("127.0.0.1", SearchPort)
        Return server
    End Function

    Public Sub StopSearchServer(ByVal server As Process)
        If server Is Nothing Then Return
        server.StandardInput.Close()
        If Not server.WaitForExit(5000) Then server.Kill()
        If RunServer IsNot Nothing AndAlso server IsNot RunServer Then
            SearchPort = RunPort
            Net.WebRequest.DefaultWebProxy = New Net.WebProxy("127.0.0.1", RunPort)
        End If
    End Sub

    ''' <summary>site.xml settings that send the program's requests through the stand-in (manual proxy) and name the MeCab stand-in.</summary>
    Public Function ProxySettings() As String
        Return "<MecabFolder>" & Path.GetFullPath(Path.Combine(AppFolder, "../../../../../stubs/mecab")) & "</MecabFolder><MecabMojiCode>utf-8</MecabMojiCode>" &
            "<Proxyflg>3</Proxyflg><ProxyAddress>127.0.0.1</ProxyAddress><ProxyPort>" & SearchPort & "</ProxyPort>"
    End Function

    Private Sub CloseMessageBoxes(ByVal sender As Object, ByVal e As EventArgs) Handles _closer.Tick
        For Each open As Form In Application.OpenForms.Cast(Of Form).ToList()
            If open.GetType().Name = "MessageBoxForm" Then
                Dim text As FieldInfo = open.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                Messages.Add(If(text Is Nothing, open.Text, CStr(text.GetValue(open))))
                open.Close()
            End If
        Next
    End Sub

    ''' <summary>Raises the timer's Tick, as when the time it waits for has passed.</summary>
    Public Sub Tick(ByVal timer As Timer)
        GetType(Timer).GetMethod("OnTick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(timer, {EventArgs.Empty})
        Pump(20)
    End Sub

    ''' <summary>Opens a tab of その他機能 as a user does: その他機能, the program's sponsor wait there (RefreshTimer, its time passed), then the tab.</summary>
    Public Sub OpenOtherTab(ByVal form As RankTracker.MainForm, ByVal tab As String)
        Ctl(Of TabControl)(form, "MainTabs").SelectedTab = Ctl(Of TabPage)(form, "AdvancedTab")
        Tick(Ctl(Of Timer)(form, "RefreshTimer"))
        Ctl(Of TabControl)(form, "SecondaryTabs").SelectedTab = Ctl(Of TabPage)(form, tab)
        Pump(50)
    End Sub

    ''' <summary>The stand-in of the whole run (SearchStandIn); a test's own one gives way to it when stopped.</summary>
    Public RunServer As Process
    Public RunPort As Integer

End Module

''' <summary>
''' MainForm opens the vendor's pages at every start, and a page that fails shows a message: one
''' search stand-in answers them for the whole run.
''' </summary>
<SetUpFixture>
Public Class SearchStandIn

    <OneTimeSetUp>
    Public Sub StartForTheRun()
        RunServer = StartSearchServer()
        RunPort = SearchPort
    End Sub

    <OneTimeTearDown>
    Public Sub StopForTheRun()
        StopSearchServer(RunServer)
    End Sub

End Class
