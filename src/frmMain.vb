Imports System.IO
''' <summary>
''' A Windows Forms window that keeps the system hosts file in line with a downloaded block list and
''' lets the user add their own names to block. Clicking the check button starts BackgroundWorker2,
''' which fetches three small text files into the hosts folder. Its completion handler may offer a
''' program update, stores the online list version, and starts BackgroundWorker1 only when that
''' version is higher than the local one. BackgroundWorker1 then fetches the list, and its
''' completion handler overwrites hosts, re-appends the user's names and records the version as
''' local. The Lv and Ov fields carry version strings between these handlers, and the settings store
''' keeps them across runs.
''' </summary>
Public Class frmMain
    ''' <summary>
    ''' Falls back to "C:\" when the registry value is missing; every file this form reads or writes
    ''' sits under this folder's system32\drivers\etc.
    ''' </summary>
    Dim WinDir As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows NT\CurrentVersion\", "SystemRoot", "C:\")
    ''' <summary>
    ''' Both hold text read from settings and are compared with Val, so "12" against "9" compares as
    ''' 12 &gt; 9 rather than as strings.
    ''' </summary>
    Dim Lv, Ov As String
    Dim NewVersion, MyVersion, Link As String
    Dim UserSiteLines As String
    ''' <summary>
    ''' Spins on the UI thread and pumps messages with DoEvents, so the form keeps repainting and
    ''' other events such as clicks can run before the caller continues.
    ''' </summary>
    Private Sub Delay(ByVal dblSecs As Double)
        Dim dblWaitTil As Date
        dblWaitTil = Now.AddSeconds(dblSecs)
        Do Until Now > dblWaitTil
            Application.DoEvents()
        Loop
    End Sub
    Private Sub cmdBB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBB.Click
        ' Both workers write into the same folder, and worker 2's completion can start worker 1,
        ' so a click during either one is ignored.
        If BackgroundWorker1.IsBusy OrElse BackgroundWorker2.IsBusy Then Exit Sub
        If My.Computer.Network.IsAvailable = True Then

            lblST.Text = "Getting Online Version..."
            lblST.ForeColor = Color.Red

            BackgroundWorker2.RunWorkerAsync()
        Else
            lblST.Text = "No Connection !"
            lblST.ForeColor = Color.Red
            Call Delay(3)
            lblST.Text = "Ready..."
            lblST.ForeColor = Color.Black
        End If
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' Connection timeout is 100000 ms, and the final True overwrites any earlier copy of the
        ' file.
        My.Computer.Network.DownloadFile("http://updates.example/files/BB.HostsFile.zip", WinDir + "\system32\drivers\etc\" + "BB.HostsFile.txt", "", "", False, 100000, True)
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' On a failed download, hosts and the stored versions are left as they were.
        If e.Error IsNot Nothing Then
            lblST.Text = "Downloading Failed !"
            lblST.ForeColor = Color.Red
            Exit Sub
        End If
        ' Ov still holds the online version read in worker 2's completion handler, so local and
        ' online become equal and the next check reports no update.
        SaveSetting("WelteNix Bad Block", "HostsVer", "Online", Ov)
        SaveSetting("WelteNix Bad Block", "HostsVer", "Local", Ov)
        lblLv.ForeColor = Color.Black
        lblOv.ForeColor = Color.Black

        lblST.Text = "Downloading Completed."
        lblST.ForeColor = Color.Green

        ' Replaces hosts with the downloaded list, which drops user entries; the lines below add
        ' them back.
        FileCopy(WinDir + "\system32\drivers\etc\BB.HostsFile.txt", WinDir + "\system32\drivers\etc\hosts")

        ' Opening in Append mode creates an empty user list when none exists, so the StreamReader
        ' below finds a file on first use.
        FileOpen(6, WinDir + "\system32\drivers\etc\BB.UserSites.txt", OpenMode.Append)
        FileClose(6)

        Dim ReadMyFile As New StreamReader(WinDir + "\system32\drivers\etc\BB.UserSites.txt")

        UserSiteLines = ""
        While ReadMyFile.Peek <> -1
            UserSiteLines = UserSiteLines & vbNewLine & "127.0.0.1" & "  " & ReadMyFile.ReadLine() & vbNewLine
        End While
        ReadMyFile.Close()

        FileOpen(5, WinDir + "\system32\drivers\etc\hosts", OpenMode.Append)
        Print(5, UserSiteLines)
        FileClose(5)

        Call Delay(2)

        Lv = GetSetting("WelteNix Bad Block", "HostsVer", "Local", 0)
        Ov = GetSetting("WelteNix Bad Block", "HostsVer", "Online", 0)

        lblLv.Text = "Local Hosts File Version : " + Lv
        lblOv.Text = "Online Hosts File Version : " + Ov

        lblST.Text = "All Done..."
        lblST.ForeColor = Color.Fuchsia

    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Runs at every start, so the program's own version used by the update check is always
        ' "1".
        SaveSetting("WelteNix Bad Block", "HostsVer", "Version", "1")

        If My.Computer.Network.IsAvailable = True Then
            lblST.Text = "Ready..."
            lblST.ForeColor = Color.Black
        Else
            lblST.Text = "No Connection !"
            lblST.ForeColor = Color.Red
        End If

        ' Returns 0 when nothing has been saved yet, which makes any positive online version look
        ' newer.
        Lv = GetSetting("WelteNix Bad Block", "HostsVer", "Local", 0)
        Ov = GetSetting("WelteNix Bad Block", "HostsVer", "Online", 0)

        lblLv.Text = "Local Hosts File Version : " + Lv
        lblOv.Text = "Online Hosts File Version : " + Ov
    End Sub

    Private Sub BackgroundWorker2_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork

        ' Each file holds one line: the online list version, the newest program version and the
        ' program download link. An error in any call ends the work, and the completion handler
        ' then reports failure.
        My.Computer.Network.DownloadFile("http://updates.example/files/BB.Ov.txt", WinDir + "\system32\drivers\etc\" + "BB.Ov.txt", "", "", False, 300000, True)
        My.Computer.Network.DownloadFile("http://updates.example/files/BB.V.txt", WinDir + "\system32\drivers\etc\" + "BB.V.txt", "", "", False, 300000, True)
        My.Computer.Network.DownloadFile("http://updates.example/files/BB.Link.txt", WinDir + "\system32\drivers\etc\" + "BB.Link.txt", "", "", False, 300000, True)

    End Sub

    Private Sub BackgroundWorker2_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            lblST.Text = "Downloading Failed !"
            lblST.ForeColor = Color.Red
            Exit Sub
        End If

        MyVersion = GetSetting("WelteNix Bad Block", "HostsVer", "Version", "1")

        FileOpen(9, WinDir + "\system32\drivers\etc\BB.V.txt", OpenMode.Input, OpenAccess.Read)
        NewVersion = LineInput(9)
        FileClose(9)

        ' Val turns non-numeric text into 0, so a file that holds no number never triggers the
        ' prompt; "2" against "1" does.
        If Val(NewVersion) > Val(MyVersion) Then
            If MsgBox("There Is A New Version Of Block Bad ! Do You Want To DownLoad It ? " + vbNewLine + " Your Version : " + MyVersion + vbNewLine + " New Version : " + NewVersion, vbQuestion + vbYesNo, " New Version Of Block Bad ! ") = vbYes Then

                FileOpen(11, WinDir + "\system32\drivers\etc\BB.Link.txt", OpenMode.Input, OpenAccess.Read)
                Link = LineInput(11)
                FileClose(11)

                If Link.StartsWith("http://", StringComparison.OrdinalIgnoreCase) OrElse Link.StartsWith("https://", StringComparison.OrdinalIgnoreCase) Then
                    Process.Start(Link)
                End If

            End If
        End If

        ' The online list version is saved before the comparison, so the label shows it even when
        ' no download follows.
        FileOpen(1, WinDir + "\system32\drivers\etc\BB.Ov.txt", OpenMode.Input, OpenAccess.Read)
        Ov = LineInput(1)
        FileClose(1)

        SaveSetting("WelteNix Bad Block", "HostsVer", "Online", Ov)

        Lv = GetSetting("WelteNix Bad Block", "HostsVer", "Local", 0)
        Ov = GetSetting("WelteNix Bad Block", "HostsVer", "Online", 0)

        lblLv.Text = "Local Hosts File Version : " + Lv
        lblOv.Text = "Online Hosts File Version : " + Ov

        ' On first run Lv is "0", so an online "5" starts the list download. IsBusy is already
        ' false here, so starting worker 1 is allowed.
        If Val(Ov) > Val(Lv) Then
            lblLv.ForeColor = Color.Red
            lblOv.ForeColor = Color.Green

            lblST.Text = "Downloading Online Hosts File..."
            lblST.ForeColor = Color.Red

            BackgroundWorker1.RunWorkerAsync()
        Else
            lblLv.ForeColor = Color.Black
            lblOv.ForeColor = Color.Black

            lblST.Text = "You Don't Need To Update.!"
            lblST.ForeColor = Color.Blue

            Call Delay(3)

            lblST.Text = "Ready..."
            lblST.ForeColor = Color.Black
        End If

    End Sub

    Private Sub cmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReport.Click
        ' Stays disabled through the delays, because DoEvents would otherwise let a second click
        ' run this handler again.
        cmdReport.Enabled = False
        If My.Computer.Network.IsAvailable = True Then
            ' The site text is escaped before being added to the query. The body also carries the
            ' Windows user name and OS name, separated by " | ".
            Web.Navigate("http://reports.example/sendmail.php?mail=reports@reports.example&subject= Reported Site " & Date.Now & "&body=" & Uri.EscapeDataString(txtSite.Text) & "  |  " & My.User.Name & "  |  " & My.Computer.Info.OSFullName)

            lblST.Text = "Sending Report..."
            lblST.ForeColor = Color.Red

            Call Delay(2)

            lblST.Text = "Report Sent , Thank You !"
            lblST.ForeColor = Color.Green

            Call Delay(3)

            lblST.Text = "Ready..."
            lblST.ForeColor = Color.Black

        Else
            lblST.Text = "No Connection !"
            lblST.ForeColor = Color.Red
        End If
        cmdReport.Enabled = True

    End Sub

    Private Sub cmdBlockThis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBlockThis.Click

        ' Each block appends a "localhost" line as well as the typed name, so the list gains two
        ' lines per click.
        FileOpen(2, WinDir + "\system32\drivers\etc\BB.UserSites.txt", OpenMode.Append)
        Print(2, "localhost" & vbNewLine)
        Print(2, txtSite.Text & vbNewLine)
        FileClose(2)

        Dim ReadMyFile As New StreamReader(WinDir + "\system32\drivers\etc\BB.UserSites.txt")

        UserSiteLines = ""
        ' Every stored name is appended to hosts again, not only the one just added.
        While ReadMyFile.Peek <> -1
            UserSiteLines = UserSiteLines & vbNewLine & "127.0.0.1" & "  " & ReadMyFile.ReadLine() & vbNewLine
        End While
        ReadMyFile.Close()

        FileOpen(5, WinDir + "\system32\drivers\etc\hosts", OpenMode.Append)
        Print(5, UserSiteLines)
        FileClose(5)

        lblST.Text = "Site Blocked !"
        lblST.ForeColor = Color.Green

        Call Delay(2)

        lblST.Text = "Ready..."
        lblST.ForeColor = Color.Black

    End Sub

    Private Sub lnkMe_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkMe.LinkClicked
        Process.Start("https://profiles.example/author/about")
    End Sub

    Private Sub cmdAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAbout.Click
        ' Shows the default instance of the about form without blocking this window.
        frmAbout.Show()
    End Sub
End Class
