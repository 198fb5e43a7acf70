' Drives Block Bad's own forms, as My.Forms makes them, on the display, the Windows folder and the
' stand-ins that tests/run.sh sets up (stubs/env.sh), with a scratch HOME for the saved settings.
Public Class MainWindowTests
    Implements IDisposable

    ''' <summary>
    ''' The program's hosts file and BB.UserSites.txt live in this folder, and the tests read them
    ''' back from here.
    ''' </summary>
    Private ReadOnly etc As String = Path.Combine(Environment.GetEnvironmentVariable("BB_WINDOWS"), "system32", "drivers", "etc")
    ''' <summary>
    ''' Files in this folder are served by name, so writing or deleting BB.Ov.txt, BB.V.txt or
    ''' BB.HostsFile.zip here decides what the program's downloads get.
    ''' </summary>
    Private ReadOnly served As String = Environment.GetEnvironmentVariable("BB_FILES")
    ''' <summary>
    ''' Every text lblST takes, in order, so a test can still find a status that was shown and then
    ''' replaced.
    ''' </summary>
    Private ReadOnly statuses As New List(Of String)
    Private ReadOnly main As frmMain

    Public Sub New()
        ' Posted callbacks then run on this thread, and WaitUntil's DoEvents loop pumps them. It
        ' is set before the form is made so the form captures it.
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        ' The program uses this same default instance. Dispose clears it, so each test builds a
        ' fresh form with only this handler attached.
        main = Global.Block_Bad.My.MyProject.Forms.frmMain
        AddHandler main.lblST.TextChanged, Sub() statuses.Add(main.lblST.Text)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Setting My.Forms instances to Nothing disposes them, so the next access creates new
        ' forms.
        Global.Block_Bad.My.MyProject.Forms.frmAbout = Nothing
        Global.Block_Bad.My.MyProject.Forms.frmMain = Nothing
    End Sub

    <Fact>
    Public Sub StartShowsTheSavedHostsFileVersions()
        SaveSetting("WelteNix Bad Block", "HostsVer", "Local", "3")
        SaveSetting("WelteNix Bad Block", "HostsVer", "Online", "4")
        main.Show()
        Assert.Equal("Local Hosts File Version : 3", main.lblLv.Text)
        Assert.Equal("Online Hosts File Version : 4", main.lblOv.Text)
        Assert.Equal("Ready...", main.lblST.Text)
    End Sub

    <Fact>
    Public Sub BlockThisSiteAddsEachSiteToTheUserSitesAndHosts()
        main.Show()
        For Each site As String In {"first.example", "second.example"}
            main.txtSite.Text = site
            ' Each press appends, so the checks below show the second block keeps the first.
            main.cmdBlockThis.PerformClick()
        Next
        ' This is checked in statuses rather than on the label, because the label may already have
        ' moved on.
        Assert.Contains("Site Blocked !", statuses)
        Dim sites() As String = File.ReadAllLines(Path.Combine(etc, "BB.UserSites.txt"))
        Dim hosts() As String = File.ReadAllLines(Path.Combine(etc, "hosts"))
        For Each site As String In {"first.example", "second.example"}
            Assert.Contains(site, sites)
            Assert.Contains("127.0.0.1  " & site, hosts)
        Next
    End Sub

    <Fact>
    Public Sub BlockBadReplacesHostsWithTheServedListAndTheBlockedSites()
        ' This user site already exists before the rebuild and must survive it.
        File.WriteAllText(Path.Combine(etc, "BB.UserSites.txt"), "kept.example" & vbNewLine)
        main.Show()
        main.txtSite.Text = "blocked.example"
        main.cmdBlockThis.PerformClick()
        ' Local 9 is below online 10, so the served one-line list is downloaded.
        PressBlockBad("9", "10", "127.0.0.1  ads.example", "All Done...")

        Dim hosts() As String = File.ReadAllLines(Path.Combine(etc, "hosts"))
        Assert.Equal("127.0.0.1  ads.example", hosts(0))
        ' The double press must still leave each user site exactly once.
        Assert.Single(hosts, "127.0.0.1  kept.example")
        Assert.Single(hosts, "127.0.0.1  blocked.example")
        ' Every non-blank line is a block entry, so nothing from the old hosts file remains.
        Assert.All(hosts, Sub(line) Assert.True(line = "" OrElse line.StartsWith("127.0.0.1  "), line))
        Assert.Equal("Local Hosts File Version : 10", main.lblLv.Text)
        Assert.Equal("Online Hosts File Version : 10", main.lblOv.Text)
    End Sub

    <Fact>
    Public Sub BlockBadLeavesHostsAloneWhenTheOnlineVersionIsNotNewerOrNotDownloaded()
        Dim before As String = File.ReadAllText(Path.Combine(etc, "hosts"))
        ' Local 10 is not below online 9, so the served list must not be fetched. If it were, the
        ' hosts comparison would show not-served.example.
        PressBlockBad("10", "9", "127.0.0.1  not-served.example", "You Don't Need To Update.!")
        Assert.Equal(before, File.ReadAllText(Path.Combine(etc, "hosts")))
        Assert.Equal("Ready...", main.lblST.Text)

        ' The program version is not served, then the hosts list is not.
        File.Delete(Path.Combine(served, "BB.V.txt"))
        PressBlockBad("10", "11", Nothing, "Downloading Failed !")
        ' Online 11 is not shown after the failure. The label keeps 9 from the previous press.
        Assert.Equal("Online Hosts File Version : 9", main.lblOv.Text)
        ' With BB.V.txt back, the next failure comes only from the deleted list.
        File.WriteAllText(Path.Combine(served, "BB.V.txt"), "1")
        PressBlockBad("10", "11", Nothing, "Downloading Failed !")
        Assert.Equal("Local Hosts File Version : 10", main.lblLv.Text)
        Assert.Equal("10", GetSetting("WelteNix Bad Block", "HostsVer", "Local"))
        Assert.Equal(before, File.ReadAllText(Path.Combine(etc, "hosts")))
    End Sub

    <Fact>
    Public Sub ReportSendsTheSiteToTheReportsMailbox()
        main.Show()
        ' The query characters must arrive whole in the mailbox body.
        main.txtSite.Text = "reported.example/?a=1&b=2"
        main.cmdReport.PerformClick()
        Assert.Contains("Report Sent , Thank You !", statuses)
        Assert.Matches("mail: reports@reports\.example\nsubject:  Reported Site .*\nbody: reported\.example/\?a=1&b=2  \|  ", Mailbox("body: reported.example"))
    End Sub

    <Fact>
    Public Sub AboutSendsTheContactMessage()
        main.Show()
        main.cmdAbout.PerformClick()
        Dim about As frmAbout = Global.Block_Bad.My.MyProject.Forms.frmAbout
        Assert.True(about.Visible)
        ' The CRLF and the & must survive the round trip.
        about.txtMSG.Text = "Name : Tester" & vbCrLf & "Message : hello & bye"
        about.btnSendMail.PerformClick()
        Assert.Equal("Send Email Now !", about.btnSendMail.Text)
        Assert.Matches("mail: contact@sampletools\.example\nsubject:  Contact Message : .*\nbody: Name : Tester\r\nMessage : hello & bye  \|  ", Mailbox("hello & bye"))
    End Sub

    ' Saves the local hosts-file version, serves the online one and its list, then presses "Block Bad"
    ' twice, as a double click does, and waits for the status that ends the job. A list not served is
    ' taken away.
    Private Sub PressBlockBad(ByVal local As String, ByVal online As String, ByVal hostsList As String, ByVal status As String)
        SaveSetting("WelteNix Bad Block", "HostsVer", "Local", local)
        File.WriteAllText(Path.Combine(served, "BB.Ov.txt"), online)
        ' Deleting the list makes the server answer 404 for it.
        If hostsList Is Nothing Then File.Delete(Path.Combine(served, "BB.HostsFile.zip")) Else File.WriteAllText(Path.Combine(served, "BB.HostsFile.zip"), hostsList & vbNewLine)
        main.Show()
        ' Only statuses from this press can satisfy the wait.
        statuses.Clear()
        main.cmdBB.PerformClick()
        main.cmdBB.PerformClick()
        ' If the status never appears, this returns after the deadline and the caller's later
        ' asserts report it.
        WaitUntil(Function() statuses.Contains(status))
    End Sub

    Private Sub WaitUntil(ByVal condition As Func(Of Boolean))
        Dim deadline As Date = Now.AddSeconds(30)
        Do Until condition() OrElse Now > deadline
            ' Pumping messages lets the form's events and posted callbacks run while the loop
            ' polls.
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
    End Sub

    Private Function Mailbox(ByVal expected As String) As String
        Dim mailboxFile As String = Environment.GetEnvironmentVariable("BB_MAILBOX")
        ' The mailbox may hold entries from earlier tests, so callers match patterns against the
        ' whole text.
        WaitUntil(Function() File.Exists(mailboxFile) AndAlso File.ReadAllText(mailboxFile).Contains(expected))
        Return File.ReadAllText(mailboxFile)
    End Function
End Class
