''' <summary>Check In Package (C1-C7), opened from the launcher's Open Mailboxes.</summary>
Public Class CheckInTests
    Private ReadOnly workspace As New Workspace

    Private Shared Sub lookup(ByVal screen As MailboxPackage, ByVal mailbox As String)
        screen.txtMailboxNo.Text = mailbox
        Leave(screen.txtMailboxNo)
    End Sub

    Private Shared Sub scan(ByVal screen As MailboxPackage, ByVal trackingNo As String)
        Enter(screen.txtPackageTrackingNo, trackingNo)
    End Sub

    Private Shared Function package(ByVal screen As MailboxPackage, ByVal row As Integer) As MailboxPackageObject
        Return CType(CType(screen.lvPackages.Items(row).Tag, CommonCode._ListItemWithObject).ItemObject, MailboxPackageObject)
    End Function

    <Fact>
    Public Sub MailboxLookup_ShowsTheRentalAndFillsTheHolders()
        Dim seen As New List(Of String)
        Dim ui As New Ui
        ui.Then_(Sub(screen As MailboxPackage)
                     For Each mailbox As String In {"101", "102", "103", "999", ""}
                         lookup(screen, mailbox)
                         seen.Add(String.Join("|", screen.txtMailboxNo.Text, screen.txtExpDate.Text, screen.txtExpDate.ForeColor.Name, screen.txtMailboxName.Text, screen.txtMailboxName.Items.Count))
                     Next
                     lookup(screen, "103")
                     screen.txtMailboxName.SelectedIndex = screen.txtMailboxName.FindStringExact("Tom Zhang")
                     seen.Add(screen.txtMailboxNo.Text & "|" & screen.txtExpDate.Text.Split(" "c)(0))
                     screen.Close()
                 End Sub)
        ui.FromLauncher(Function(launcher) launcher.cmdOpenMailbox)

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
        Workspace.AddPackage(Workspace.PackagesDb, 101, "Maria Rossi", "UPS", "1Z999AA10123456784")
        Dim listed As New List(Of String)
        Dim scanned As MailboxPackageObject = Nothing
        Dim ui As New Ui
        ui.Then_(Sub(screen As MailboxPackage)
                     lookup(screen, "101")
                     scan(screen, "420123459400100000000000000000")
                     scan(screen, "9400100000000000000000")
                     screen.txtPackageTrackingNo.Text = String.Empty
                     screen.cmdNextTracking.PerformClick()
                     scan(screen, "ABC123")
                     scan(screen, "1Z999AA10123456784")
                     scan(screen, "1Z999AA10123456784")
                     scan(screen, "9622001900000000000000123456789012")
                     listed = Rows(screen.lvPackages)
                     scanned = package(screen, 0)
                     screen.Close()
                 End Sub).Answer("Already Scanned!").Answer("Tracking# Required!").Answer("Cannot identify carrier!") _
                 .Answer("Delete?", DialogResult.Yes).Answer("Deleted!")
        ui.FromLauncher(Function(launcher) launcher.cmdOpenMailbox)

        Assert.Equal({"101|USPS|9400100000000000000000||", "101|UPS|1Z999AA10123456784||", "101|FedEx|123456789012||"}, listed)
        Assert.Equal("420123459400100000000000000000", scanned.BarCodeScan)
        Assert.Equal("Maria Rossi", scanned.MailboxName)
        Assert.Equal(0L, Workspace.Execute(Workspace.PackagesDb, "SELECT COUNT(*) FROM Mailbox_Packages"))
    End Sub

    <Fact>
    Public Sub HoldForPickup_SetsMailboxZeroAndTakesTheCustomerFromTheAddressEntry()
        Dim seen As New List(Of String)
        Dim held As MailboxPackageObject = Nothing
        Dim ui As New Ui
        ui.Then_(Sub(screen As MailboxPackage)
                     lookup(screen, String.Empty)
                     screen.chkUPS_AP.Checked = True
                     seen.Add(String.Join("|", screen.txtMailboxNo.Text, screen.optUPS.Checked, screen.grbEnterMailbox.Text))
                     screen.chkFedEx_HAL.Checked = True
                     seen.Add(String.Join("|", screen.txtMailboxNo.Text, screen.optFedEx.Checked, screen.chkUPS_AP.Checked))
                     Enter(screen.txtMailboxName, "Walk")
                     scan(screen, "123456789012")
                     held = package(screen, 0)
                     screen.Close()
                 End Sub).Then_(Sub(entry)
                                    Dim matches As ListBox = entry.Controls.OfType(Of ListBox)().Single()
                                    seen.Add(String.Join("|", matches.Items.Cast(Of String)()))
                                    matches.SelectedIndex = 0
                                    Ui.Find(Of Button)(entry, Function(b) b.Text = "OK").PerformClick()
                                End Sub)
        ui.FromLauncher(Function(launcher) launcher.cmdOpenMailbox)

        Assert.Equal({"0|True|Hold for Customer Pickup:", "0|True|False", "Walk In Smith  smith@example.com"}, seen)
        Assert.Equal({"0", "Walk In Smith", "FedEx Hold At Location", "1", "smith@example.com", "555-401-1122@tmomail.net"},
                     {held.MailboxNo.ToString(), held.MailboxName, held.PackageClass, held.CustomerID.ToString(), held.Email, held.SMS})
    End Sub

    <Fact>
    Public Sub EditDeleteAndClear_ChangeTheListAndTheEntryFields()
        Dim seen As New List(Of String)
        Dim ui As New Ui
        ui.Then_(Sub(screen As MailboxPackage)
                     lookup(screen, "101")
                     scan(screen, "1Z999AA10123456784")
                     screen.txtDesc.Text = "Wet"
                     scan(screen, "123456789012")
                     DoubleClick(screen.lvPackages, 1)
                     seen.Add(String.Join("|", screen.txtPackageTrackingNo.Text, screen.txtDesc.Text, screen.lvPackages.Items.Count))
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
End Class
