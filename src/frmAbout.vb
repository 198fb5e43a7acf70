''' <summary>
''' About form that opens links and messenger contacts through the shell, and sends a contact
''' message by pointing its embedded browser at a mail script URL. That URL is built from the
''' message box, the user name and the OS name. The send handler reports progress only through the
''' button's text, timed by Delay.
''' </summary>
Public Class frmAbout
    ''' <summary>
    ''' Waits while still pumping window messages, so button text changes repaint and the form stays
    ''' responsive. Other handlers can run during the wait.
    ''' </summary>
    Private Sub Delay(ByVal dblSecs As Double)
        Dim dblWaitTil As Date
        ' The deadline is absolute, so for Delay(2) the loop ends on the first check after the
        ' start time plus two seconds.
        dblWaitTil = Now.AddSeconds(dblSecs)
        Do Until Now > dblWaitTil
            Application.DoEvents()
        Loop
    End Sub
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start("www.sampletools.example/vb")
    End Sub

    Private Sub btnSendMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendMail.Click
        ' The button is disabled first because Delay's DoEvents could otherwise deliver a second
        ' click and start a nested send.
        btnSendMail.Enabled = False
        If My.Computer.Network.IsAvailable Then
            ' Only the message text goes through EscapeDataString, and the timestamp is Now
            ' formatted by the current culture.
            WebBrowser1.Navigate("http://sampletools.example/sendmail.php?mail=contact@sampletools.example&subject= Contact Message : " & DateTime.Now & "&body=" & Uri.EscapeDataString(txtMSG.Text) & "  |  " & My.User.Name & "  |  " & My.Computer.Info.OSFullName)
            ' Navigate returns at once; the button text then changes after each Delay.
            Delay(2)
            btnSendMail.Text = "Message Sent , Thank You !"
            Delay(3)
            btnSendMail.Text = "Send Email Now !"
        Else
            ' When offline no request is made, but the same three-second text swap still runs
            ' before the button is enabled again.
            btnSendMail.Text = "No Connection..."
            Delay(3)
            btnSendMail.Text = "Send Email Now !"
        End If
        btnSendMail.Enabled = True
    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        ' Process.Start hands this URI to the shell, which opens whatever program is registered
        ' for its scheme.
        Process.Start("ymsgr:sendim?SamPorter")
    End Sub

    Private Sub LinkLabel4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        Process.Start("ymsgr:sendim?tom.baker")
    End Sub

    Private Sub LinkLabel5_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        Process.Start("ymsgr:sendim?jimrowe")
    End Sub

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
