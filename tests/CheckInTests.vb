''' <summary>Check In Package (C1-C7), opened from the launcher's Open Mailboxes.</summary>
Public Class CheckInTests
    ''' <summary>
    ''' xUnit builds a new CheckInTests for every Fact, so this Workspace is made afresh before each
    ''' test body runs; VB names ignore case, so each Workspace.… call below goes through this
    ''' field.
    ''' </summary>
    Private ReadOnly workspace As New Workspace

    ''' <summary>
    ''' The number goes in as plain text and then Leave is applied to the field; every lookup in
    ''' these tests uses this pair, and the expiry, holder list and colour are read straight after
    ''' it returns.
    ''' </summary>
    Private Shared Sub lookup(ByVal screen As MailboxPackage, ByVal mailbox As String)
        screen.txtMailboxNo.Text = mailbox
        Leave(screen.txtMailboxNo)
    End Sub

    ''' <summary>
    ''' Scans reach the screen only through Enter on the tracking field; cmdNextTracking is clicked
    ''' only with the field empty.
    ''' </summary>
    Private Shared Sub scan(ByVal screen As MailboxPackage, ByVal trackingNo As String)
        Enter(screen.txtPackageTrackingNo, trackingNo)
    End Sub

    ''' <summary>
    ''' Each list row carries its package in Tag, wrapped in a CommonCode._ListItemWithObject; both
    ''' casts throw InvalidCastException if the tag holds anything else, and Items(row) throws for a
    ''' row past the end, so a missing row fails the test here.
    ''' </summary>
    Private Shared Function package(ByVal screen As MailboxPackage, ByVal row As Integer) As MailboxPackageObject
        Return CType(CType(screen.lvPackages.Items(row).Tag, CommonCode._ListItemWithObject).ItemObject, MailboxPackageObject)
    End Function

    <Fact>
    Public Sub MailboxLookup_ShowsTheRentalAndFillsTheHolders()
        ' Each lookup appends number, expiry text, expiry colour name, holder name and holder-list
        ' count joined by "|", so one Assert.Equal checks all five lookups and the final pick.
        Dim seen As New List(Of String)
        Dim ui As New Ui
        ui.Then_(Sub(screen As MailboxPackage)
                     ' The empty entry comes last and reads back as "0" with an empty holder list,
                     ' while 999 reports 3 holders, the same count as 103 before it, so the order
                     ' of this array matters to the expected rows.
                     For Each mailbox As String In {"101", "102", "103", "999", ""}
                         lookup(screen, mailbox)
                         seen.Add(String.Join("|", screen.txtMailboxNo.Text, screen.txtExpDate.Text, screen.txtExpDate.ForeColor.Name, screen.txtMailboxName.Text, screen.txtMailboxName.Items.Count))
                     Next
                     lookup(screen, "103")
                     ' Picking Tom Zhang from 103's list moves the screen to his mailbox, 102,
                     ' which is why the last row is "102|Expired".
                     screen.txtMailboxName.SelectedIndex = screen.txtMailboxName.FindStringExact("Tom Zhang")
                     ' Only the first word of the expiry is kept, since the full "Expired on" date
                     ' was already checked for 102.
                     seen.Add(screen.txtMailboxNo.Text & "|" & screen.txtExpDate.Text.Split(" "c)(0))
                     screen.Close()
                 End Sub)
        ui.FromLauncher(Function(launcher) launcher.cmdOpenMailbox)

        ' {0:d} is the current culture's short date, so the expected text follows the machine
        ' running the test; 101 expires six months ahead in navy, 102 expired ten days ago in red.
        Assert.Equal({
            String.Format("101|{0:d}|Navy|Maria Rossi|2", Date.Today.AddMonths(6)),
            String.Format("102|Expired on {0:d}|Red|Tom Zhang|1", Date.Today.AddDays(-10)),
            "103|Exists but Not Rented!|Red||3",
            "999|Doesn't Exist!|Red||3",
            "0|Doesn't Exist!|Red||0",
            "102|Expired"}, seen)
    End Sub

    <Fact>
    Public Sub Scan_DetectsTheCarrierAndKeepsTheRawScan_AndRefusesBadScans()
        ' Mailbox 101 already has this UPS number stored, so the final COUNT(*) of 0 shows that
        ' the Yes given to "Delete?" removed that stored row.
        Workspace.AddPackage(Workspace.PackagesDb, 101, "Maria Rossi", "UPS", "1Z999AA10123456784")
        Dim listed As New List(Of String)
        Dim scanned As MailboxPackageObject = Nothing
        Dim ui As New Ui
        ui.Then_(Sub(screen As MailboxPackage)
                     lookup(screen, "101")
                     ' The raw 30-digit USPS scan is listed as 9400100000000000000000, its first
                     ' eight characters dropped; scanning that cut number again gives "Already
                     ' Scanned!".
                     scan(screen, "420123459400100000000000000000")
                     scan(screen, "9400100000000000000000")
                     ' With the field emptied, cmdNextTracking gives "Tracking# Required!", and
                     ' ABC123 matches no carrier, so neither adds a row.
                     screen.txtPackageTrackingNo.Text = String.Empty
                     screen.cmdNextTracking.PerformClick()
                     scan(screen, "ABC123")
                     scan(screen, "1Z999AA10123456784")
                     ' The UPS number is scanned twice yet is listed once, and the 34-digit FedEx
                     ' scan is listed as its last 12 digits.
                     scan(screen, "1Z999AA10123456784")
                     scan(screen, "9622001900000000000000123456789012")
                     listed = Rows(screen.lvPackages)
                     scanned = package(screen, 0)
                     screen.Close()
                 End Sub).Answer("Already Scanned!").Answer("Tracking# Required!").Answer("Cannot identify carrier!") _
                 .Answer("Delete?", DialogResult.Yes).Answer("Deleted!")
        ui.FromLauncher(Function(launcher) launcher.cmdOpenMailbox)

        ' Rows appear in scan order, each starting with the mailbox number and carrier; the
        ' refused scans leave no row.
        Assert.Equal({"101|USPS|9400100000000000000000||", "101|UPS|1Z999AA10123456784||", "101|FedEx|123456789012||"}, listed)
        ' The package object keeps the raw scan in BarCodeScan while the list shows only the cut
        ' number.
        Assert.Equal("420123459400100000000000000000", scanned.BarCodeScan)
        Assert.Equal("Maria Rossi", scanned.MailboxName)
        ' Expected as 0L, a Long, to match a 64-bit count; boxed Integer 0 and Long 0 are not
        ' equal under Assert.Equal.
        Assert.Equal(0L, Workspace.Execute(Workspace.PackagesDb, "SELECT COUNT(*) FROM Mailbox_Packages"))
    End Sub

    <Fact>
    Public Sub HoldForPickup_SetsMailboxZeroAndTakesTheCustomerFromTheAddressEntry()
        Dim seen As New List(Of String)
        Dim held As MailboxPackageObject = Nothing
        Dim boxed As MailboxPackageObject = Nothing
        Dim ui As New Ui
        ui.Then_(Sub(screen As MailboxPackage)
                     ' An empty lookup leaves mailbox 0; checking chkUPS_AP then selects optUPS
                     ' and retitles the group box "Hold for Customer Pickup:".
                     lookup(screen, String.Empty)
                     screen.chkUPS_AP.Checked = True
                     seen.Add(String.Join("|", screen.txtMailboxNo.Text, screen.optUPS.Checked, screen.grbEnterMailbox.Text))
                     ' Checking chkFedEx_HAL selects optFedEx and clears chkUPS_AP, so only one of
                     ' the two stays checked.
                     screen.chkFedEx_HAL.Checked = True
                     seen.Add(String.Join("|", screen.txtMailboxNo.Text, screen.optFedEx.Checked, screen.chkUPS_AP.Checked))
                     ' Entering "Walk" as holder name brings up the address entry the second Then_
                     ' handler answers; it lists main-database contacts whose name starts with
                     ' "Walk", as name and email with two spaces between.
                     Enter(screen.txtMailboxName, "Walk")
                     scan(screen, "123456789012")
                     ' The held package's customer data come from the contact picked there:
                     ' ContactID 1, its email, and an SMS address built from its cell phone and
                     ' domain around an @.
                     held = package(screen, 0)
                     ' After unchecking HAL, a mailbox scan goes into row 1 with the holder's own
                     ' data and CustomerID 0, as no address entry took part.
                     screen.chkFedEx_HAL.Checked = False
                     lookup(screen, "101")
                     scan(screen, "1Z999AA10123456784")
                     boxed = package(screen, 1)
                     screen.Close()
                 End Sub).Then_(Sub(entry)
                                    ' The address entry adds exactly one ListBox, its matches, so
                                    ' Single finds it; selecting row 0 copies the contact into the
                                    ' boxes, and OK closes the form through the button's
                                    ' DialogResult.
                                    Dim matches As ListBox = entry.Controls.OfType(Of ListBox)().Single()
                                    seen.Add(String.Join("|", matches.Items.Cast(Of String)()))
                                    matches.SelectedIndex = 0
                                    Ui.Find(Of Button)(entry, Function(b) b.Text = "OK").PerformClick()
                                End Sub)
        ui.FromLauncher(Function(launcher) launcher.cmdOpenMailbox)

        Assert.Equal({"0|True|Hold for Customer Pickup:", "0|True|False", "Walk In Smith  smith@example.com"}, seen)
        ' "FedEx Hold At Location" comes from chkFedEx_HAL being checked when the 12-digit FedEx
        ' number was scanned.
        Assert.Equal({"0", "Walk In Smith", "FedEx Hold At Location", "1", "smith@example.com", "555-401-1122@tmomail.net"},
                     {held.MailboxNo.ToString(), held.MailboxName, held.PackageClass, held.CustomerID.ToString(), held.Email, held.SMS})
        Assert.Equal({"101", "Maria Rossi", "0", "maria@example.com"}, {boxed.MailboxNo.ToString(), boxed.MailboxName, boxed.CustomerID.ToString(), boxed.Email})
    End Sub

    <Fact>
    Public Sub EditDeleteAndClear_ChangeTheListAndTheEntryFields()
        Dim seen As New List(Of String)
        Dim ui As New Ui
        ui.Then_(Sub(screen As MailboxPackage)
                     lookup(screen, "101")
                     scan(screen, "1Z999AA10123456784")
                     ' "Wet" is typed before the second scan, so it goes with 123456789012, not
                     ' with the UPS package already listed.
                     screen.txtDesc.Text = "Wet"
                     scan(screen, "123456789012")
                     ' Double-clicking row 1 moves that package back into the entry fields: its
                     ' number and "Wet" return there and the list drops to one row.
                     DoubleClick(screen.lvPackages, 1)
                     seen.Add(String.Join("|", screen.txtPackageTrackingNo.Text, screen.txtDesc.Text, screen.lvPackages.Items.Count))
                     ' Clear Current removes the selected UPS row, emptying the list; Next Mailbox
                     ' then blanks the mailbox, holder and tracking fields.
                     screen.lvPackages.Items(0).Selected = True
                     screen.cmdClearCurrent.PerformClick()
                     seen.Add(screen.lvPackages.Items.Count.ToString())
                     screen.cmdNextMailbox.PerformClick()
                     seen.Add(String.Join("|", screen.txtMailboxNo.Text, screen.txtMailboxName.Text, screen.txtPackageTrackingNo.Text))
                     screen.Close()
                 End Sub)
        ui.FromLauncher(Function(launcher) launcher.cmdOpenMailbox)

        Assert.Equal({"123456789012|Wet|1", "0", "||"}, seen)
    End Sub

    <Fact>
    Public Sub AddingAPackage_PrintsTheNoticeItsLabelAndThePackageLabelMarkedExpired()
        ' With both notice and package label on, one scan for expired mailbox 102 gives three
        ' printouts.
        Workspace.Settings.PrintNotice_Checked = True
        Workspace.Settings.PackageLabel_Checked = True
        Dim printouts As New Printouts
        Dim ui As New Ui
        ui.Then_(Sub(screen As MailboxPackage)
                     lookup(screen, "102")
                     screen.txtLocation.Text = "Shelf 9"
                     scan(screen, "1Z999AA10123456784")
                     screen.Close()
                 End Sub)
        ui.FromLauncher(Function(launcher) launcher.cmdOpenMailbox)

        ' Texts(3) takes three printouts; [\s\S]* spans line breaks, which "." does not by
        ' default, and " +" allows any run of spaces between mailbox number and holder.
        Dim texts As List(Of String) = printouts.Texts(3)
        Assert.Equal(3, texts.Count)
        Assert.All(texts, Sub(text) Assert.Matches("Mailbox #: 102 +Tom Zhang[\s\S]*UPS: 1Z999AA10123456784[\s\S]*Location: Shelf 9", text))
        ' Exactly one of the three carries the store's name and street, and exactly one is marked
        ' MAILBOX EXPIRED.
        Assert.Single(texts, Function(text) text.Contains("Corner Mail Center") AndAlso text.Contains("12 Main Street"))
        Assert.Single(texts, Function(text) text.Contains("MAILBOX EXPIRED"))
    End Sub

    <Fact>
    Public Sub PrintingWithZeroCopies_PrintsNothing()
        Workspace.Settings.PrintNotice_Checked = True
        ' Only the notice's receipt printer is set to 0 copies.
        Workspace.Settings.JobPrintNotice_ReceiptPrinter_Copies = 0
        Dim printouts As New Printouts
        Dim ui As New Ui
        ui.Then_(Sub(screen As MailboxPackage)
                     lookup(screen, "101")
                     scan(screen, "1Z999AA10123456784")
                     screen.Close()
                 End Sub)
        ui.FromLauncher(Function(launcher) launcher.cmdOpenMailbox)

        ' Assert.Single fails unless exactly one printout came, and Trim drops whitespace before
        ' its heading, so this checks for a single notice headed with the store name.
        Assert.StartsWith("PACKAGE NOTICE - Corner Mail Center", Assert.Single(printouts.Texts(1)).Trim())
    End Sub

    <Fact>
    Public Sub ProcessAndSave_MailsEachRecipientItsPackages_TextsThePhones_AndSavesTheRows()
        Dim status As String = Nothing
        Using server As New MailServer
            ' The mail server listens on a local port, and SetEmailServer gives the email setup in
            ' that data folder this port, so the notices are sent to it.
            Workspace.SetEmailServer("c:\Network\PN101\data", server.Port)
            Dim ui As New Ui
            ' This screen opens from the Processing Center's package button, reached through the
            ' launcher, not from Open Mailboxes.
            ui.FromDashboard(Function(center) center.cmdPackageProcessing,
                     Sub(screen As MailboxPackage)
                         screen.chkSendEmails.Checked = True
                         screen.chkSendSMS.Checked = True
                         lookup(screen, "101")
                         scan(screen, "1Z999AA10123456784")
                         scan(screen, "123456789012")
                         lookup(screen, "102")
                         scan(screen, "9400100000000000000000")
                         ' Maria's two packages and Tom's one are processed together; the list is
                         ' empty once they are saved.
                         screen.cmdProcess.PerformClick()
                         status = String.Join("|", screen.lblEmailSendStatus.Text, screen.lblSMSSendStatus.Text, screen.lvPackages.Items.Count)
                     End Sub).Answer("Saved and Processed!")
            ui.FromLauncher(Function(launcher) launcher.cmdProcessingCenter)

            Assert.Equal("Email Successful !!!|SMS Successful !!!|0", status)
            ' Emails come first, one per holder, then one text per cell gateway address.
            Assert.Equal({"maria@example.com", "tom@example.com", "5552013344@vtext.com", "5553017788@txt.att.net"}, server.Messages.Select(Function(m) m.Key))
            ' The subject is the template's file name without its extension and [CustomerName]
            ' becomes "Maria Rossi"; her mail lists both of her numbers.
            Assert.Matches("Subject: You have a package in your Mailbox[\s\S]*Dear Maria Rossi,[\s\S]*1Z999AA10123456784[\s\S]*123456789012", server.Messages(0).Value)
            ' Tom's number is absent from Maria's mail, since each recipient gets only its own
            ' packages.
            Assert.DoesNotContain("9400100000000000000000", server.Messages(0).Value)
            ' "USPS  9400…" has two spaces because each package line joins carrier, number,
            ' location and notes with two spaces and skips the empty ones.
            Assert.Contains("Corner Mail Center: Tom Zhang, you have a package to pick up. USPS  9400100000000000000000", server.Messages(3).Value)
        End Using
        ' The saved rows land in the center's packages database, with Jordan as clerk.
        Assert.Equal("101|Maria Rossi|UPS|Mailbox Holder|Jordan;101|Maria Rossi|FedEx|Mailbox Holder|Jordan;102|Tom Zhang|USPS|Mailbox Holder|Jordan",
                     Workspace.Execute(Workspace.CenterPackagesDb, "SELECT group_concat(MailboxNo || '|' || MailboxName || '|' || CarrierName || '|' || PackageClass || '|' || Clerk, ';') FROM Mailbox_Packages"))
    End Sub

    <Fact>
    Public Sub ProcessAndSave_UploadsFedExRowsFirst_AndLeavesARefusedOneRedAndUnsaved()
        ' With FedEx web and HAL switched on in Setup, FedEx rows go to the hold-at-location
        ' service before saving, and its request and reply XML land in c:\raldevia.
        Workspace.Execute(Workspace.MainDb, "UPDATE Setup SET FedExWebEnabled = 1, FedExHALEnabled = 1")
        Dim left As String = Nothing
        Dim ui As New Ui
        ui.Then_(Sub(screen As MailboxPackage)
                     lookup(screen, String.Empty)
                     screen.chkFedEx_HAL.Checked = True
                     ' The name is set as text, not entered, so no address entry opens and no
                     ' handler is queued for one.
                     screen.txtMailboxName.Text = "Nora Quinn"
                     scan(screen, "123456789012")
                     ' Choosing optFedEx forces the carrier, so ABC123, which otherwise matches no
                     ' carrier, is listed as FedEx.
                     screen.optFedEx.PerformClick()
                     scan(screen, "ABC123")
                     ' The service answers ABC123 with "Invalid FedEx tracking number.", so that
                     ' row stays red and unsaved while the accepted 123456789012 is stored.
                     screen.cmdProcess.PerformClick()
                     left = String.Join("|", Rows(screen.lvPackages).Single(), screen.lvPackages.Items(0).ForeColor.Name)
                     screen.lvPackages.Items(0).Selected = True
                     screen.cmdClearCurrent.PerformClick()
                     screen.chkFedEx_HAL.Checked = False
                     ' After the refused row is cleared, a mailbox-101 FedEx package is processed;
                     ' its reply is looked for under PublishDeliveryEvent, an exchange the held
                     ' 123456789012 never had.
                     lookup(screen, "101")
                     scan(screen, "111111111111")
                     screen.cmdProcess.PerformClick()
                     screen.Close()
                 End Sub).Answer("FedEx Web Server").Answer("Failed to Process!").Click("Save").Answer("Saved and Processed!")
        ui.FromLauncher(Function(launcher) launcher.cmdOpenMailbox)

        Assert.Equal("0|FedEx|ABC123|||Red", left)
        ' Both stored numbers have 12 digits, so IsGround is 0 and the reply's ServiceCode is
        ' FedEx Express; only a 15-digit number gets Ground.
        Assert.Equal("123456789012|0|FedEx Hold At Location;111111111111|0|Mailbox Holder",
                     Workspace.Execute(Workspace.PackagesDb, "SELECT group_concat(TrackingNo || '|' || IsGround || '|' || PackageClass, ';') FROM Mailbox_Packages"))
        Assert.Contains("<ServiceCode>FedEx Express</ServiceCode>", File.ReadAllText("c:\raldevia\TransferAcceptance_123456789012_Reply.xml"))
        Assert.False(File.Exists("c:\raldevia\PublishDeliveryEvent_123456789012_Reply.xml"))
        ' An accepted number's reply has an empty Alert element, while ABC123's carries the alert
        ' text.
        Assert.Contains("<Alert />", File.ReadAllText("c:\raldevia\PublishDeliveryEvent_111111111111_Reply.xml"))
        Assert.Contains("<Alert>Invalid FedEx tracking number.</Alert>", File.ReadAllText("c:\raldevia\TransferAcceptance_ABC123_Reply.xml"))
    End Sub

    <Fact>
    Public Sub Scan_KnowsEachCarriersNumbers_AndCutsRawScans()
        ' Each entry is raw scan, expected carrier and expected listed number: the 22-digit scan
        ' starting 96 keeps its last 15 digits, the 34-digit one its last 12, and the 30-digit one
        ' starting 420 drops its first 8.
        Dim scans()() As String = {
            New String() {"1Z999AA10123456784", "UPS", "1Z999AA10123456784"},
            New String() {"123456789012", "FedEx", "123456789012"},
            New String() {"123456789012345", "FedEx", "123456789012345"},
            New String() {"9612019123456789012345", "FedEx", "123456789012345"},
            New String() {"1001901781330001150000286486431930", "FedEx", "286486431930"},
            New String() {"9400100000000000000000", "USPS", "9400100000000000000000"},
            New String() {"420123459400100000000000000001", "USPS", "9400100000000000000001"},
            New String() {"EC123456789US", "USPS", "EC123456789US"},
            New String() {"1234567890", "DHL", "1234567890"},
            New String() {"12345", "", "12345"}}
        Dim seen As New List(Of String)
        Dim ui As New Ui
        ui.Then_(Sub(screen As MailboxPackage)
                     lookup(screen, "101")
                     For Each number() As String In scans
                         scan(screen, number(0))
                         ' An unidentified scan adds no row, so "|" & number(0) is recorded; for
                         ' 12345 that gives "|12345", equal to the expected empty carrier joined
                         ' to 12345.
                         seen.Add(If(screen.lvPackages.Items.Count = 0, "|" & number(0), screen.lvPackages.Items(0).SubItems(1).Text & "|" & screen.lvPackages.Items(0).SubItems(2).Text))
                         ' Clearing the list after each scan keeps the next one in row 0.
                         screen.lvPackages.Items.Clear()
                     Next
                     screen.Close()
                 End Sub).Answer("Cannot identify carrier!")
        ui.FromLauncher(Function(launcher) launcher.cmdOpenMailbox)

        Assert.Equal(scans.Select(Function(number) number(1) & "|" & number(2)), seen)
    End Sub

    <Fact>
    Public Sub ProcessAndSave_ShowsTheSignatureSheetOfTheList()
        ' Report(lines) collects the laid-out lines of the report that processing opens.
        Dim lines As New List(Of String)
        Dim ui As New Ui
        ui.Then_(Sub(screen As MailboxPackage)
                     screen.chkSignatureSheet.Checked = True
                     lookup(screen, "101")
                     screen.txtLocation.Text = "Shelf 3"
                     scan(screen, "1Z999AA10123456784")
                     screen.cmdProcess.PerformClick()
                     screen.Close()
                 End Sub).Report(lines).Answer("Saved and Processed!")
        ui.FromLauncher(Function(launcher) launcher.cmdOpenMailbox)

        ' The report shows its name, then each parameter (store name, street, city line), a blank
        ' line, and one row per package with values joined by " | ".
        Assert.Equal({"SignatureSheet.rpt", "Corner Mail Center", "12 Main Street", "Springfield, IL 62701", "", "101 | Maria Rossi | UPS | 1Z999AA10123456784 | Shelf 3"}, lines)
    End Sub

    <Fact>
    Public Sub SetupButtons_ChangePrintersAndEmailSetup_OpenReports_AndTheOptionsAreRemembered()
        ' The package label job starts with 0 label copies.
        Workspace.Settings.JobPackageLabel_LabelPrinter_Copies = 0
        Dim opened As String = Nothing
        Dim ui As New Ui
        ' Sets the first copies box of a printer setup form to 2 before its button is clicked.
        Dim copies As Action(Of Form) = Sub(setup) setup.Controls.OfType(Of NumericUpDown)().First().Value = 2
        ui.Then_(Sub(screen As MailboxPackage)
                     ' The queued Clicks answer, in order, the notice printers (OK), the signature
                     ' sheet (Cancel), the package label setup brought up by checking its box (OK)
                     ' and the email setup (OK, with a new SMTP host).
                     screen.cmdPrinterSetup_PrintNotice.PerformClick()
                     screen.cmdPrinterSetup_SignatureSheet.PerformClick()
                     screen.chkPackageLabel.Checked = True
                     screen.cmdEmailSetup.PerformClick()
                     screen.cmdReports.PerformClick()
                     screen.chkSendSMS.Checked = True
                     screen.Close()
                 End Sub).Click("OK", copies).Click("Cancel", copies).Click("OK", copies) _
                 .Click("OK", Sub(setup) setup.Controls.OfType(Of TextBox)().First().Text = "mail.example.test") _
                 .Then_(Sub(reports)
                            opened = reports.Name
                            reports.Close()
                        End Sub)
        ui.FromLauncher(Function(launcher) launcher.cmdOpenMailbox)

        With Workspace.Settings
            ' Cancel leaves the signature sheet's laser copies at 1 while the two OKs store 2; the
            ' notice's label printer keeps 1 because only the first copies box was changed.
            Assert.Equal({2, 1, 1, 2}, {.JobPrintNotice_ReceiptPrinter_Copies, .JobPrintNotice_LabelPrinter_Copies, .JobSignatureSheet_LaserPrinter_Copies, .JobPackageLabel_LabelPrinter_Copies})
            Assert.Equal({True, True, False}, {.PackageLabel_Checked, .SMS_Checked, .Email_Checked})
        End With
        ' The email setup writes host, port and sender one per line; only host and port are
        ' compared, the port keeping its default 25.
        Assert.Equal({"mail.example.test", "25"}, File.ReadAllLines("c:\raldevia\EmailSetup.txt").Take(2))
        Assert.Equal("PackageReports", opened)
    End Sub
End Class
