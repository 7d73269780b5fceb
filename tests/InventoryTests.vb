''' <summary>Inventory Scan (I1-I3), opened from the dashboard.</summary>
Public Class InventoryTests
    ''' <summary>
    ''' xUnit creates a new instance for each test, so every test starts with fresh databases.
    ''' </summary>
    Private ReadOnly workspace As New Workspace
    ''' <summary>
    ''' This is the packages database the dashboard works against, as LauncherTests checks through
    ''' path2db.
    ''' </summary>
    Private Const db As String = Workspace.CenterPackagesDb

    Public Sub New()
        ' Six packages are seeded: two for mailboxes, three in classes without a mailbox (number
        ' 0), and one that is picked up below.
        Workspace.AddPackage(db, 101, "Maria Rossi", "UPS", "1Z999AA10123456784")
        Workspace.AddPackage(db, 102, "Tom Zhang", "USPS", "9400100000000000000000", barcodeScan:="420123459400100000000000000000")
        Workspace.AddPackage(db, 0, "Nora Quinn", "FedEx", "123456789012", packageClass:="FedEx Hold At Location")
        Workspace.AddPackage(db, 0, "Ann Lee", "UPS", "1ZC903288A85B3A783", packageClass:="UPS Access Point")
        Workspace.AddPackage(db, 0, "Ann Lee", "DHL", "1234567890", packageClass:="HOLD for Non-Mailbox")
        Workspace.AddPackage(db, 101, "Maria Rossi", "DHL", "1234567891")
        ' Because this package is picked up, it is not on hand, and none of the lists expected
        ' below contain it.
        Workspace.Execute(db, "UPDATE Mailbox_Packages SET PickedupBy = 'Maria Rossi', PickedupDate = '12/01/2026 10:00:00' WHERE TrackingNo = '1234567891'")
    End Sub

    Private Shared Sub inventory(ByVal ui As Ui, ByVal steps As Action(Of PackageInventory))
        ui.FromDashboard(Function(center) center.cmdInventory, steps)
    End Sub

    Private Shared Function tracking(ByVal screen As PackageInventory) As String
        ' The tracking number is the second column. The numbers are sorted so the check does not
        ' depend on the order of the rows, then joined with ";".
        Return String.Join(";", Rows(screen.lvPackages).Select(Function(r) r.Split("|"c)(1)).OrderBy(Function(t) t))
    End Function

    <Fact>
    Public Sub ChoosingAClass_ListsItsPackagesOnHand()
        Dim seen As New List(Of String)
        Dim ui As New Ui
        inventory(ui, Sub(screen)
                          screen.optMbox.Checked = True
                          ' With the mailbox class chosen, entering 101 lists only that mailbox's
                          ' package still on hand.
                          Enter(screen.txtMailboxNo, "101")
                          seen.Add(tracking(screen))
                          For Each choice As RadioButton In {screen.optFedExHAL, screen.optUPSAP, screen.optNonMbox, screen.optAll}
                              ' Each class in turn gives a list of one package, and All gives all
                              ' five on hand, which also appears in the group caption.
                              choice.Select()
                              choice.Checked = True
                              seen.Add(tracking(screen))
                          Next
                          seen.Add(screen.grbPackages.Text)
                      End Sub)
        ui.FromLauncher(Function(launcher) launcher.cmdProcessingCenter)

        Assert.Equal({"1Z999AA10123456784", "123456789012", "1ZC903288A85B3A783", "1234567890",
                      "1234567890;123456789012;1Z999AA10123456784;1ZC903288A85B3A783;9400100000000000000000", "Inventory (5):"}, seen)
    End Sub

    <Fact>
    Public Sub Scanning_PicksTheClass_ChecksTheRowGreen_AndReportsFedExRows()
        ' Both FedEx switches in the center's main database are turned on, so a scan in the
        ' hold-at-location class uploads and leaves a reply file.
        Workspace.Execute(Workspace.CenterMainDb, "UPDATE Setup SET FedExWebEnabled = 1, FedExHALEnabled = 1")
        Workspace.AddPackage(db, 102, "Tom Zhang", "UPS", "1Z999AA10123456799")
        Const reply As String = "c:\Network\PN101\data\TransferAcceptance_123456789012_Reply.xml"
        Dim seen As New List(Of String)
        Dim ui As New Ui
        inventory(ui, Sub(screen)
                          screen.optFedExHAL.Checked = True
                          ' An empty scan checks no row and writes no reply file.
                          Enter(screen.txtPackageTrackingNo, String.Empty)
                          seen.Add(String.Join("|", screen.lvPackages.Items(0).Checked, File.Exists(reply)))
                          screen.cmdClearForm.PerformClick()
                          Enter(screen.txtPackageTrackingNo, "123456789012")
                          ' After a successful scan the row is checked and green, an upload status
                          ' is shown, and the tracking box is empty again.
                          seen.Add(String.Join("|", screen.optFedExHAL.Checked, tracking(screen), screen.lvPackages.Items(0).Checked, screen.lvPackages.Items(0).ForeColor.Name, screen.lblUploadStatus.Text, screen.txtPackageTrackingNo.Text))
                          screen.cmdClearForm.PerformClick()
                          ' This value matches a stored barcode scan. The scan switches to the
                          ' mailbox class for 102 and moves focus, so the next Enter goes to the
                          ' focused control. That leaves two checked rows.
                          Enter(screen.txtPackageTrackingNo, "420123459400100000000000000000")
                          Enter(screen.ActiveControl, "1Z999AA10123456799")
                          seen.Add(String.Join("|", screen.optMbox.Checked, screen.txtMailboxNo.Text, tracking(screen), screen.lvPackages.CheckedItems.Count))
                      End Sub)
        ui.FromLauncher(Function(launcher) launcher.cmdProcessingCenter)

        Assert.Equal({"False|False", "True|123456789012|True|Green|FedEx Upload - Successful !!!|", "True|102|1Z999AA10123456799;9400100000000000000000|2"}, seen)
        Assert.True(File.Exists(reply))
    End Sub

    <Fact>
    Public Sub ShowPresentOrMissing_FilterTheScan_ClearEmptiesIt_AndTheReportHasTheRowsShown()
        Dim seen As New List(Of String)
        Dim lines As New List(Of String)
        Dim ui As New Ui
        inventory(ui, Sub(screen)
                          screen.optAll.Checked = True
                          Enter(screen.txtPackageTrackingNo, "1Z999AA10123456784")
                          Enter(screen.txtPackageTrackingNo, "1234567890")
                          ' After two scans, Present lists the two scanned packages and Missing
                          ' lists the other three. The report runs while Missing is shown.
                          screen.optShowPresent.Checked = True
                          seen.Add(tracking(screen))
                          screen.optShowMissing.Checked = True
                          seen.Add(tracking(screen))
                          screen.cmdReport.PerformClick()
                          screen.optShowBoth.Checked = True
                          seen.Add(screen.lvPackages.Items.Count.ToString())
                          screen.cmdClearForm.PerformClick()
                          seen.Add(String.Join("|", screen.lvPackages.Items.Count, screen.optAll.Checked, screen.optShowBoth.Enabled))
                      End Sub)
        ' The report steps are queued after the dashboard's steps, so they answer the report
        ' dialog that opens inside the screen's step.
        ui.Report(lines).FromLauncher(Function(launcher) launcher.cmdProcessingCenter)

        Assert.Equal({"1234567890;1Z999AA10123456784", "123456789012;1ZC903288A85B3A783;9400100000000000000000", "5", "0|False|False"}, seen)
        ' A report starts with the report file, three store lines, the filter in use and a blank
        ' line. The three missing packages follow.
        Assert.Equal({"Packages_OnHand.rpt", "Corner Mail Center", "12 Main Street", "Springfield, IL 62701", "missing only", ""}, lines.Take(6))
        Assert.Equal(3, lines.Count - 6)
        Assert.Equal(String.Format("Tom Zhang | USPS | 9400100000000000000000 | Mailbox Holder | {0:d} 00:00:00 | Box | Shelf A", Date.Today), lines.Last())
    End Sub
End Class
