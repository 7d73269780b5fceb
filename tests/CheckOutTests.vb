''' <summary>Check Out Package (P1-P6), opened from the dashboard.</summary>
Public Class CheckOutTests
    ''' <summary>
    ''' Each test instance constructs its own Workspace, which the tests then use through shared
    ''' calls.
    ''' </summary>
    Private ReadOnly workspace As New Workspace
    ''' <summary>
    ''' Every package query and insert in this class targets this database, including the read-back
    ''' in stored.
    ''' </summary>
    Private Const db As String = Workspace.CenterPackagesDb

    ''' <summary>Opens Check Out from the dashboard and hands it to the step.</summary>
    Private Shared Sub check_Out(ByVal ui As Ui, ByVal steps As Action(Of CustomerPickup), ParamArray dialogs() As Action(Of Ui))
        ' The screen steps run through the dashboard's Customer Pickup button. Each dialog action
        ' is then applied to the same ui, in the order given, before the launcher's Processing
        ' Center button is used.
        ui.FromDashboard(Function(center) center.cmdCustomerPickup, steps)
        For Each dialog As Action(Of Ui) In dialogs
            dialog(ui)
        Next
        ui.FromLauncher(Function(launcher) launcher.cmdProcessingCenter)
    End Sub

    ''' <summary>Checks a package in for mailbox 101 from the dashboard's Check In, with Process &amp; Save.</summary>
    Private Shared Sub check_In(ByVal trackingNo As String)
        Dim ui As New Ui
        ' The mailbox number is committed with Leave before the tracking number is entered. The
        ' Process click must be answered with "Saved and Processed!", otherwise the check-in step
        ' does not match.
        ui.FromDashboard(Function(center) center.cmdPackageProcessing,
                         Sub(screen As MailboxPackage)
                             screen.txtMailboxNo.Text = "101"
                             Leave(screen.txtMailboxNo)
                             Enter(screen.txtPackageTrackingNo, trackingNo)
                             screen.cmdProcess.PerformClick()
                         End Sub).Answer("Saved and Processed!")
        ui.FromLauncher(Function(launcher) launcher.cmdProcessingCenter)
    End Sub

    ''' <summary>
    ''' Reads one package back as "PickedupBy|date set|Signature|CheckOutNotes". Nulls become empty
    ''' strings, and the IS NOT NULL test yields 1 or 0, so an untouched package reads "|0||".
    ''' </summary>
    Private Shared Function stored(ByVal trackingNo As String) As String
        Return CStr(Workspace.Execute(db, "SELECT ifnull(PickedupBy, '') || '|' || (PickedupDate IS NOT NULL) || '|' || ifnull(Signature, '') || '|' || ifnull(CheckOutNotes, '') FROM Mailbox_Packages WHERE TrackingNo = @p0", trackingNo))
    End Function

    <Fact>
    Public Sub Open_ListsThePackagesOverSevenDaysOld()
        ' The last argument sets the package's age in days. The 8-day package must be listed,
        ' while the 7-day one sits on the boundary and the 3-day one is too young.
        Workspace.AddPackage(db, 101, "Maria Rossi", "UPS", "1Z0000000000000008", 8)
        Workspace.AddPackage(db, 101, "Maria Rossi", "UPS", "1Z0000000000000007", 7)
        Workspace.AddPackage(db, 102, "Tom Zhang", "UPS", "1Z0000000000000003", 3)
        Dim listed As List(Of String) = Nothing
        check_Out(New Ui, Sub(screen) listed = Rows(screen.lvPackages))
        ' The one listed row joins the carrier, the tracking number, the short date eight days
        ' back and the two remaining columns.
        Assert.Equal(String.Format("UPS|1Z0000000000000008|{0:d}|Shelf A|Box", Date.Today.AddDays(-8)), Assert.Single(listed))
    End Sub

    <Fact>
    Public Sub Scan_ListsARentersBoxOrAWalkInsPackages_OrTellsWhoPickedItUp()
        ' Mailbox 101 has two packages and the walk-in Nora Quinn has two holds under mailbox 0.
        ' Ann Lee's hold is then marked picked up, so a scan of it must be refused.
        Workspace.AddPackage(db, 101, "Maria Rossi", "UPS", "1Z999AA10123456784", 8)
        Workspace.AddPackage(db, 101, "Luca Rossi", "FedEx", "123456789012")
        Workspace.AddPackage(db, 0, "Nora Quinn", "USPS", "9400100000000000000000", packageClass:="HOLD for Non-Mailbox")
        Workspace.AddPackage(db, 0, "Nora Quinn", "DHL", "1234567890", packageClass:="HOLD for Non-Mailbox")
        Workspace.AddPackage(db, 0, "Ann Lee", "DHL", "1234567891", packageClass:="HOLD for Non-Mailbox")
        Workspace.Execute(db, "UPDATE Mailbox_Packages SET PickedupBy = 'Ann Lee', PickedupDate = '12/01/2026 10:00:00' WHERE MailboxName = 'Ann Lee'")
        Dim seen As New List(Of String)
        Dim ui As New Ui
        check_Out(ui, Sub(screen)
                      ' Scanning one of a renter's packages is expected to list the whole box (two
                      ' rows), fill the holder and pickup name, show an expiry date and check only
                      ' one row.
                      Enter(screen.txtPackageTrackingNo, "123456789012")
                      seen.Add(String.Join(";", Rows(screen.lvPackages).Select(Function(r) r.Split("|"c)(1))))
                      seen.Add(String.Join("|", screen.txtMailboxNo.Text, screen.txtMailboxName.Text, screen.txtPickedupBy.Text, screen.txtExpDate.Text.Length > 0, screen.lvPackages.CheckedItems.Count))
                      ' The scanned value ends with a stored walk-in tracking number and is
                      ' expected to match it. The list then holds every package not yet picked up,
                      ' without Ann Lee's, and the tracking box is expected to be left empty.
                      Enter(screen.txtPackageTrackingNo, "420123459400100000000000000000")
                      seen.Add(String.Join(";", Rows(screen.lvPackages).Select(Function(r) r.Split("|"c)(1))))
                      seen.Add(String.Join("|", screen.txtMailboxName.Text, screen.txtPickedupBy.Text, screen.txtPackageTrackingNo.Text))
                      ' This scan is answered by the "Already Checked Out!" dialog. The final
                      ' assertion checks that its text names the signer and date written by the
                      ' UPDATE above.
                      Enter(screen.txtPackageTrackingNo, "1234567891")
                  End Sub, Sub(dialogs) dialogs.Answer("Already Checked Out!"))
        Assert.Equal({"123456789012;1Z999AA10123456784", "101|Maria Rossi|Maria Rossi|True|1",
                      "1234567890;123456789012;1Z999AA10123456784;9400100000000000000000", "Nora Quinn|Nora Quinn|"}, seen)
        Assert.EndsWith("This packaged was already picked up by Ann Lee on 12/01/2026 10:00:00", ui.Dialogs.Last())
    End Sub

    <Fact>
    Public Sub MailboxNameShowAllCheckAllAndDoubleClick_ListAndFillThePackages()
        Workspace.AddPackage(db, 101, "Maria Rossi", "UPS", "1Z999AA10123456784")
        Workspace.AddPackage(db, 102, "Tom Zhang", "USPS", "9400100000000000000000")
        Workspace.AddPackage(db, 0, "Nora Quinn", "DHL", "1234567890", packageClass:="HOLD for Non-Mailbox")
        Dim seen As New List(Of String)
        ' Formats the list as tracking numbers joined by ";" followed by "|" and the count of
        ' checked rows.
        Dim list As Func(Of CustomerPickup, String) = Function(screen) String.Join(";", Rows(screen.lvPackages).Select(Function(r) r.Split("|"c)(1))) & "|" & screen.lvPackages.CheckedItems.Count
        check_Out(New Ui, Sub(screen)
                              ' Entering an empty mailbox number raises "Mailbox# is Missing!",
                              ' which the dialog action below answers.
                              Enter(screen.txtMailboxNo, String.Empty)
                              Enter(screen.txtMailboxNo, "101")
                              seen.Add(list(screen) & "|" & screen.txtPickedupBy.Text)
                              ' Clearing Check All is expected to uncheck every row, so the count
                              ' drops from 1 to 0.
                              screen.chkCheckAll.Checked = False
                              seen.Add(list(screen))
                              ' Mailbox 0 together with a name lookup lists the walk-in's hold,
                              ' checked and with the pickup name prefilled.
                              screen.txtMailboxNo.Text = "0"
                              Enter(screen.txtMailboxName, "Nora Quinn")
                              seen.Add(list(screen) & "|" & screen.txtPickedupBy.Text)
                              screen.txtMailboxNo.Text = String.Empty
                              screen.chkCheckAll.Checked = False
                              ' Show All with an empty mailbox is expected to list all three
                              ' packages sorted by tracking number, with all three checked even
                              ' though Check All was just cleared.
                              screen.cmdShowAll.PerformClick()
                              seen.Add(list(screen))
                              ' Double-clicking the third row copies that package's tracking
                              ' number, carrier, mailbox and name into the fields. Its expiry text
                              ' is expected to start with "Expired".
                              DoubleClick(screen.lvPackages, 2)
                              seen.Add(String.Join("|", screen.txtPackageTrackingNo.Text, screen.lblCarrierName.Text, screen.txtMailboxNo.Text, screen.txtMailboxName.Text, screen.txtExpDate.Text.StartsWith("Expired")))
                          End Sub, Sub(dialogs) dialogs.Answer("Mailbox# is Missing!"))
        Assert.Equal({"1Z999AA10123456784|1|Maria Rossi", "1Z999AA10123456784|0", "1234567890|1|Nora Quinn",
                      "1234567890;1Z999AA10123456784;9400100000000000000000|3", "9400100000000000000000|USPS|102|Tom Zhang|True"}, seen)
    End Sub

    <Fact>
    Public Sub PickedUpAndSign_SavesTheSignerDateSignatureAndNotesOfTheCheckedRows()
        Workspace.AddPackage(db, 101, "Maria Rossi", "UPS", "1Z999AA10123456784")
        Workspace.AddPackage(db, 101, "Maria Rossi", "USPS", "9400100000000000000000")
        check_Out(New Ui, Sub(screen)
                              Enter(screen.txtMailboxNo, "101")
                              ' Clicking Picked Up with no signer raises "Signed By is a Required
                              ' Field!". Nothing is saved, so the signer is then filled in and the
                              ' pad is used instead.
                              screen.txtPickedupBy.Text = String.Empty
                              screen.cmdPickedup.PerformClick()
                              screen.txtPickedupBy.Text = "Luca Rossi"
                              screen.txtCheckOutNotes.Text = "ID checked"
                              ' Unchecking the second row keeps it out of the save, and the last
                              ' assertion expects it to stay "|0||".
                              screen.lvPackages.Items(1).Checked = False
                              screen.cmdSigPad.PerformClick()
                          End Sub, Sub(dialogs) dialogs.Answer("Signed By is a Required Field!").Click("Save").Answer("Saved!"))
        ' The checked row gets the signer, a pickup date, a .tif path named by 17 digits under the
        ' Signatures folder, and the notes.
        Assert.Matches("^Luca Rossi\|1\|c:\\Network\\PN101\\data\\Signatures\\\d{17}\.tif\|ID checked$", stored("1Z999AA10123456784"))
        ' The signature image must actually exist at the stored path, which is the third field.
        Assert.True(File.Exists(stored("1Z999AA10123456784").Split("|"c)(2)))
        Assert.Equal("|0||", stored("9400100000000000000000"))
    End Sub

    <Fact>
    Public Sub PickedUp_AsksForAnAdultSignatureWhenFedExRequiresIt_AndReportsTheDelivery()
        ' Both FedEx switches in Setup are turned on, and the shipments file marks this tracking
        ' number as hold-at-location requiring an adult signature.
        Workspace.Execute(Workspace.CenterMainDb, "UPDATE Setup SET FedExWebEnabled = 1, FedExHALEnabled = 1")
        File.WriteAllText("c:\Network\PN101\data\FedExShipments.txt", "123456789012 HOLD_AT_LOCATION ADULT_SIGNATURE_REQUIRED")
        check_In("123456789012")
        ' Checking the package in with those flags is expected to set its class to "FedEx Hold At
        ' Location".
        Assert.Equal("FedEx Hold At Location", Workspace.Execute(db, "SELECT PackageClass FROM Mailbox_Packages"))
        Dim reopened As String = Nothing
        check_Out(New Ui, Sub(screen)
                              Enter(screen.txtPackageTrackingNo, "123456789012")
                              ' The first click opens the disclaimer; choosing Non-Adult there
                              ' raises "Adult Signature Required!". The second click reopens the
                              ' disclaimer, which must come back with empty remarks and a
                              ' DialogResult of None.
                              screen.cmdPickedup.PerformClick()
                              screen.cmdPickedup.PerformClick()
                          End Sub,
                  Sub(dialogs) dialogs.Then_(Sub(disclaimer As AdultSigDisclaimer)
                                                 disclaimer.txtRemarks.Text = "DL D1234567"
                                                 disclaimer.cmdNonAdult.PerformClick()
                                             End Sub) _
                                      .Answer("Adult Signature Required!").Then_(Sub(disclaimer As AdultSigDisclaimer)
                                                 reopened = disclaimer.txtRemarks.Text & "|" & disclaimer.DialogResult.ToString()
                                                 disclaimer.txtRemarks.Text = "Age 30"
                                                 disclaimer.cmdAdult.PerformClick()
                                             End Sub).Click("Save").Answer("Saved!"))
        Assert.Equal("|None", reopened)
        ' Only the Adult answer is saved. Its remarks become the notes, and the signer is the
        ' mailbox 101 holder the package was checked in for.
        Assert.Matches("^Maria Rossi\|1\|.+\.tif\|Age 30$", stored("123456789012"))
        ' A completed FedEx hold pickup is expected to leave a delivery-event reply file for this
        ' tracking number containing an alert element.
        Assert.Contains("<Alert />", File.ReadAllText("c:\Network\PN101\data\PublishDeliveryEvent_123456789012_Reply.xml"))
    End Sub

    <Fact>
    Public Sub PickedUp_APlainFedExHoldPackage_IsSavedAndReportsTheDelivery()
        Workspace.Execute(Workspace.CenterMainDb, "UPDATE Setup SET FedExWebEnabled = 1, FedExHALEnabled = 1")
        Workspace.AddPackage(db, 0, "Nora Quinn", "FedEx", "123456789012", packageClass:="FedEx Hold At Location")
        check_Out(New Ui, Sub(screen)
                              Enter(screen.txtPackageTrackingNo, "123456789012")
                              ' Without an adult-signature flag, the pickup saves straight away
                              ' with no disclaimer and no signature pad, and stores the walk-in's
                              ' name.
                              screen.cmdPickedup.PerformClick()
                          End Sub, Sub(dialogs) dialogs.Answer("Saved!"))
        Assert.Matches("^Nora Quinn\|1\|", stored("123456789012"))
        Assert.Contains("<Alert />", File.ReadAllText("c:\Network\PN101\data\PublishDeliveryEvent_123456789012_Reply.xml"))
    End Sub

    <Fact>
    Public Sub ReturnToDriverAndRefused_SaveTheReasonPerRow_TheRefusalWithoutAPickupDate()
        Workspace.AddPackage(db, 101, "Maria Rossi", "UPS", "1Z999AA10123456784")
        Workspace.AddPackage(db, 101, "Maria Rossi", "USPS", "9400100000000000000000")
        Dim returned As New List(Of String)
        check_Out(New Ui, Sub(screen)
                              Enter(screen.txtMailboxNo, "101")
                              ' Return To Driver opens one ReturnToDriver form per checked row, in
                              ' list order, each titled with its tracking number. The first is
                              ' processed as a return to hub; the second is cancelled, which
                              ' raises "Failed to Process!".
                              screen.cmdReturnToDriver.PerformClick()
                              screen.txtPickedupBy.Text = "Maria Rossi"
                              ' The refusal goes through Submit and then Save on the pad, and is
                              ' answered with "Saved!".
                              screen.cmdRefused.PerformClick()
                          End Sub,
                  Sub(dialogs) dialogs.Then_(Sub(reason As ReturnToDriver)
                                                 returned.Add(reason.grbReason.Text)
                                                 reason.optReturnToHUB.Checked = True
                                                 reason.cmdProcess.PerformClick()
                                             End Sub).Then_(Sub(reason As ReturnToDriver)
                                                                returned.Add(reason.grbReason.Text)
                                                                reason.cmdCancel.PerformClick()
                                                            End Sub) _
                                      .Answer("Failed to Process!").Click("Submit").Click("Save").Answer("Saved!"))
        Assert.Equal({"Select a reason for return of 1Z999AA10123456784", "Select a reason for return of 9400100000000000000000"}, returned)
        ' The returned row stores the carrier's driver as the taker, a pickup date, no signature,
        ' and notes starting with "Return".
        Assert.Matches("^UPS driver\|1\|\|Return", stored("1Z999AA10123456784"))
        ' A refusal stores the signer, the signature and the refusal note, but leaves the pickup
        ' date unset (flag 0).
        Assert.Matches("^Maria Rossi\|0\|.+\.tif\|Refused: Damaged$", stored("9400100000000000000000"))
    End Sub

    <Fact>
    Public Sub PrintNoticeAndPickTicket_PrintTheCheckedRows_AndReportsOpens()
        Workspace.AddPackage(db, 101, "Maria Rossi", "UPS", "1Z999AA10123456784")
        Workspace.AddPackage(db, 101, "Maria Rossi", "USPS", "9400100000000000000000")
        Dim printouts As New Printouts
        Dim lines As New List(Of String)
        Dim opened As String = Nothing
        check_Out(New Ui, Sub(screen)
                              Enter(screen.txtMailboxNo, "101")
                              ' Only the first row stays checked, so both printouts must cover
                              ' that package alone.
                              screen.lvPackages.Items(1).Checked = False
                              screen.cmdPrintNotice.PerformClick()
                              screen.cmdPrintPickTicket.PerformClick()
                              screen.cmdReports.PerformClick()
                          End Sub,
                  Sub(dialogs) dialogs.Report(lines).Then_(Sub(reports)
                                                               opened = reports.Name
                                                               reports.Close()
                                                           End Sub))
        ' The notice page must name the center, the mailbox and holder, and the checked package,
        ' and must omit the unchecked one.
        Dim notice As String = Assert.Single(printouts.Texts(1))
        Assert.Matches("Corner Mail Center[\s\S]*Mailbox #: 101 +Maria Rossi[\s\S]*UPS +1Z999AA10123456784", notice)
        Assert.DoesNotContain("9400100000000000000000", notice)
        ' The last report line lists the checked package with today's date at midnight.
        Assert.Equal(String.Format("101 | Maria Rossi | UPS | 1Z999AA10123456784 | {0:d} 00:00:00 | Box | Shelf A", Date.Today), lines.Last())
        Assert.Equal("PackageReports", opened)
    End Sub
    <Fact>
    Public Sub Refused_IsNotSavedWhenThePadIsCancelled()
        Workspace.AddPackage(db, 101, "Maria Rossi", "UPS", "1Z999AA10123456784")
        Dim notes As String = Nothing
        check_Out(New Ui, Sub(screen)
                              Enter(screen.txtMailboxNo, "101")
                              screen.cmdRefused.PerformClick()
                              notes = screen.txtCheckOutNotes.Text & "|" & screen.lvPackages.Items.Count
                          End Sub, Sub(dialogs) dialogs.Click("Submit").Click("Cancel"))
        Assert.Equal("|1", notes)
        Assert.Equal("|0||", stored("1Z999AA10123456784"))
    End Sub
End Class
