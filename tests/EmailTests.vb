''' <summary>Email MailBox Holder (E1, E2), opened from the launcher.</summary>
Public Class EmailTests
    ''' <summary>
    ''' Each test instance constructs its own Workspace, which the tests then use through shared
    ''' calls.
    ''' </summary>
    Private ReadOnly workspace As New Workspace

    <Fact>
    Public Sub EnterOnAMailbox_EmailsAndTextsTheLetterNoticeToTheSelectedHolder()
        Dim status As String = Nothing
        ' The email settings point at this local server's port, so both the email and the SMS
        ' message land in server.Messages.
        Using server As New MailServer
            Workspace.SetEmailServer("c:\raldevia", server.Port)
            Dim ui As New Ui
            ui.Then_(Sub(screen As EmailBoxHolder)
                         screen.chkSendEmail.Checked = True
                         screen.chkSendSMS.Checked = True
                         ' Entering a mailbox with both boxes checked sends at once. The mailbox
                         ' box is then expected to be empty and the expiry date to read six months
                         ' from today.
                         Enter(screen.txtMailboxNo, "101")
                         status = String.Join("|", screen.lblEmailSendStatus.Text, screen.lblSMSSendStatus.Text, screen.txtMailboxNo.Text, screen.txtExpDate.Text = Date.Today.AddMonths(6).ToString("d"))
                         screen.Close()
                     End Sub)
            ui.FromLauncher(Function(launcher) launcher.cmdOpenEmailBoxHolder)

            Assert.Equal("Successful !!!|Successful !!!||True", status)
            ' Messages are keyed by recipient: first the holder's email address, then the SMS
            ' gateway address.
            Assert.Equal({"maria@example.com", "5552013344@vtext.com"}, server.Messages.Select(Function(m) m.Key))
            Assert.Matches("Subject: You have a letter in your Mailbox[\s\S]*Dear Maria Rossi,[\s\S]*You have a letter in your mailbox at Corner Mail Center", server.Messages(0).Value)
            Assert.Contains("Corner Mail Center: Maria Rossi, you have a letter in your mailbox.", server.Messages(1).Value)
        End Using
    End Sub

    <Fact>
    Public Sub SendNeedsAName_AFailedSendShowsFailed_NextClears_AndTheOptionsAreRemembered()
        ' Port 1 is used so the sends in this test are expected to fail.
        Workspace.SetEmailServer("c:\raldevia", 1)
        Dim seen As New List(Of String)
        Dim ui As New Ui
        ui.Then_(Sub(screen As EmailBoxHolder)
                     screen.chkSendEmail.Checked = False
                     screen.chkSendSMS.Checked = True
                     ' Sending before a mailbox is chosen raises "Select Name!".
                     screen.cmdSendEmail.PerformClick()
                     screen.txtMailboxNo.Text = "102"
                     Leave(screen.txtMailboxNo)
                     screen.cmdSendEmail.PerformClick()
                     seen.Add(String.Join("|", screen.txtMailboxName.Text, screen.lblSMSSendStatus.Text, screen.lblSMSSendStatus.ForeColor.Name, screen.lblEmailSendStatus.Text))
                     screen.txtMailboxNo.Text = "103"
                     Leave(screen.txtMailboxNo)
                     ' After a lookup, no file handle on the main database may remain open.
                     seen.Add(Workspace.OpenFiles(Workspace.MainDb).ToString())
                     ' Next Mailbox is expected to clear the number, the name list, the expiry
                     ' date and the status labels.
                     screen.cmdNextMailbox.PerformClick()
                     seen.Add(String.Join("|", screen.txtMailboxNo.Text, screen.txtMailboxName.Items.Count, screen.txtExpDate.Text, screen.lblSMSSendStatus.Text))
                     screen.cmdEmailSetup.PerformClick()
                     screen.Close()
                 End Sub).Answer("Select Name!").Click("OK", Sub(setup) setup.Controls.OfType(Of TextBox)().ElementAt(1).Text = "2525")
        ui.FromLauncher(Function(launcher) launcher.cmdOpenEmailBoxHolder)

        Assert.Equal({"Tom Zhang|Failed ...|Red|", "0", "|0||"}, seen)
        Assert.Equal({"127.0.0.1", "2525"}, File.ReadAllLines("c:\raldevia\EmailSetup.txt").Take(2))
        ' The checkbox choices made on the screen must persist into the settings.
        Assert.Equal({False, True}, {Workspace.Settings.Email_Checked_MbHolder, Workspace.Settings.SMS_Checked_MbHolder})
    End Sub
End Class
