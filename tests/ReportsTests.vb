''' <summary>Package Reports (R1, R2), opened from the dashboard; each report is previewed.</summary>
Public Class ReportsTests
    Private ReadOnly workspace As New Workspace
    ''' <summary>
    ''' The three store lines that every expected report carries after its file name.
    ''' </summary>
    Private Shared ReadOnly store() As String = {"Corner Mail Center", "12 Main Street", "Springfield, IL 62701"}

    ''' <summary>Opens the reports from the dashboard, runs the clicks, and previews a report for each list given.</summary>
    Private Shared Function run_Reports(ByVal clicks As Action(Of PackageReports), ByVal ParamArray reports() As List(Of String)) As Ui
        ' The dates are set before the clicks. One Preview step is queued for each list, so each
        ' given list must match one report dialog, in order.
        Dim ui As New Ui
        ui.FromDashboard(Function(center) center.cmdPackageReports,
                         Sub(screen As PackageReports)
                             screen.dtpFrom.Value = #3/3/2015#
                             screen.dtpTo.Value = #3/5/2015#
                             clicks(screen)
                         End Sub)
        For Each lines As List(Of String) In reports
            ui.Report(lines)
        Next
        Return ui
    End Function

    Private Shared Function expected(ByVal reportName As String, ByVal ParamArray rest() As String) As String()
        Dim lines As New List(Of String) From {reportName}
        lines.AddRange(store)
        lines.AddRange(rest)
        Return lines.ToArray()
    End Function

    Private Shared Function reports(ByVal count As Integer) As List(Of String)()
        ' count separate empty lists, one for each report.
        Return Enumerable.Range(0, count).Select(Function(i) New List(Of String)).ToArray()
    End Function

    <Fact>
    Public Sub OnHandAndCheckOut_SelectByClassAndDates()
        Dim shown() As List(Of String) = reports(3)
        run_Reports(Sub(screen)
                        ' Each link's selection comes from the class and the date boxes checked at
                        ' that moment. The mailbox class selects mailbox numbers above 0; other
                        ' classes select mailbox 0; with no class, only mailbox 0 is selected.
                        screen.cmbPackageClass.Text = "Mailbox Holder"
                        screen.dtpFrom.Checked = True
                        screen.dtpTo.Checked = True
                        Link(screen.lklAllPackagesButSigned)
                        screen.cmbPackageClass.Text = "UPS Access Point"
                        screen.dtpFrom.Checked = False
                        Link(screen.lklAllPackagesSigned)
                        screen.cmbPackageClass.Text = "Select Package Class"
                        screen.dtpTo.Checked = False
                        Link(screen.lklAllPackagesButSigned)
                    End Sub, shown).FromLauncher(Function(launcher) launcher.cmdProcessingCenter)

        Assert.Equal(expected("PackagesOnHand_NotSigned.rpt", "from 03/03/2015 to 03/05/2015", "",
                              "Selection: isnull({Mailbox_Packages.PickedupBy}) and {Mailbox_Packages.MailboxNo} > 0 and {Mailbox_Packages.ReceivedDate} in DateTime (2015, 3, 3, 0, 0, 0) to DateTime (2015, 3, 5, 23, 59, 59)"), shown(0))
        ' With only the end date checked, the text reads "from the beginning" and the selection
        ' uses a fixed start date.
        Assert.Equal(expected("Packages_CheckOut.rpt", "from the beginning to 03/05/2015", "",
                              "Selection: not isnull({Mailbox_Packages.PickedupBy}) and {Mailbox_Packages.MailboxNo} = 0 and {Mailbox_Packages.PackageClass} = 'UPS Access Point' and {Mailbox_Packages.PickedupDate} in DateTime (2014, 11, 01, 0, 0, 0) to DateTime (2015, 3, 5, 23, 59, 59)"), shown(1))
        Assert.Equal(expected("Packages_OnHand.rpt", "with no date restrictions", "",
                              "Selection: isnull({Mailbox_Packages.PickedupBy}) and {Mailbox_Packages.MailboxNo} = 0"), shown(2))
    End Sub

    <Fact>
    Public Sub Histories_SelectByMailboxAndByCustomer()
        Dim shown() As List(Of String) = reports(2)
        run_Reports(Sub(screen)
                        ' Both date boxes start unchecked, so the first history has no date
                        ' restriction.
                        screen.txtMailboxNo.Text = "101"
                        Link(screen.lklMailboxPackageHistory)
                        screen.cmbCustomerName.Text = "Maria Rossi"
                        screen.dtpFrom.Checked = True
                        Link(screen.lklMailboxPackageHistoryByCustomer)
                    End Sub, shown).FromLauncher(Function(launcher) launcher.cmdProcessingCenter)

        Assert.Equal(expected("PackagesHistory.rpt", "with no date restrictions", "for mailbox #101", "",
                              "Selection: {Mailbox_Packages.MailboxNo} = 101 and {Mailbox_Packages.MailboxNo} > 0"), shown(0))
        ' With From checked and To unchecked, the range ends today, so the expected text is built
        ' from Date.Today.
        Assert.Equal(expected("PackagesHistory_ByCustomer.rpt", String.Format("from 03/03/2015 to {0:d}", Date.Today), "for customer: Maria Rossi", "",
                              String.Format("Selection: {{Mailbox_Packages.MailboxName}} = 'Maria Rossi' and {{Mailbox_Packages.ReceivedDate}} in DateTime (2015, 3, 3, 0, 0, 0) to DateTime ({0}, {1}, {2}, 23, 59, 59)", Date.Today.Year, Date.Today.Month, Date.Today.Day)), shown(1))
    End Sub

    <Fact>
    Public Sub ProofOfPickup_SelectsByDatesCarrierPersonAndTrackingNumber()
        Dim shown() As List(Of String) = reports(4)
        Dim box As String = Nothing
        run_Reports(Sub(screen)
                        Link(screen.lklPOD_byDateRange)
                        screen.cmbCarrierName.Text = "UPS"
                        screen.dtpFrom.Checked = True
                        screen.dtpTo.Checked = True
                        Link(screen.lklPOD_byCarrier)
                        ' A name containing an apostrophe appears in the selection with the
                        ' apostrophe doubled.
                        screen.cmbPOD_byCustomer.Text = "Luca O'Neil"
                        screen.dtpFrom.Checked = False
                        screen.dtpTo.Checked = False
                        Link(screen.lklPOD_byPickupPerson)
                        ' Pressing Enter in the tracking box runs the report by tracking number or
                        ' barcode scan, and the box is empty afterwards.
                        Enter(screen.txtPackageTrackingNo, "1Z999AA10123456784")
                        box = screen.txtPackageTrackingNo.Text
                    End Sub, shown).FromLauncher(Function(launcher) launcher.cmdProcessingCenter)

        ' The header line for proof-of-pickup reports is the signatures folder under the center's
        ' data folder.
        Dim header As String = "c:\Network\PN101\data\Signatures\"
        Assert.Equal(expected("ProofOfPickup_SignatureSheet.rpt", "with no date restrictions", header, "", "Selection: {Mailbox_Packages.PickedupBy} <> ''"), shown(0))
        Assert.Equal(expected("ProofOfPickup_SignatureSheet.rpt", "from 03/03/2015 to 03/05/2015", header, "",
                              "Selection: {Mailbox_Packages.PickedupBy} <> '' and {Mailbox_Packages.PickedupDate} in DateTime (2015, 3, 3, 0, 0, 0) to DateTime (2015, 3, 5, 23, 59, 59) and {Mailbox_Packages.CarrierName} = 'UPS'"), shown(1))
        Assert.Equal("Selection: {Mailbox_Packages.PickedupBy} = 'Luca O''Neil'", shown(2).Last())
        Assert.Equal("Selection: {Mailbox_Packages.PickedupBy} <> '' and ({Mailbox_Packages.TrackingNo} = '1Z999AA10123456784' or {Mailbox_Packages.BarCodeScan} = '1Z999AA10123456784')", shown(3).Last())
        Assert.Equal(String.Empty, box)
    End Sub

    <Fact>
    Public Sub CancelRunsNoReport_PrintPrintsItWrapped_AndCompensationsIsNotReady()
        ' Printouts is created before the run, so only files printed by this test are counted.
        Dim printouts As New Printouts
        Dim ui As Ui = run_Reports(Sub(screen)
                                       Link(screen.lklAllPackagesButSigned)
                                       screen.cmbCarrierName.Text = "UPS"
                                       Link(screen.lklPOD_byCarrier)
                                       Link(screen.lklPackageCompensations)
                                   End Sub)
        ' Cancel answers the first report dialog, so no report runs; Print answers the second. The
        ' compensations link opens only a warning box.
        ui.Click("Cancel").Click("Print").Answer("Warning").FromLauncher(Function(launcher) launcher.cmdProcessingCenter)

        ' The selection runs past the right margin, so it is wrapped on paper.
        Assert.Matches("ProofOfPickup_SignatureSheet.rpt[\s\S]*Selection: {Mailbox_Packages.PickedupBy} <> ''[\s\S]*{Mailbox_Packages.CarrierName}\s+=\s+'UPS'", Assert.Single(printouts.Texts(1)))
        ' The last dialog recorded is the warning, as "caption: message".
        Assert.StartsWith("Warning: Doesn't work yet!", ui.Dialogs.Last())
    End Sub

    <Fact>
    Public Sub LoadNames_FillTheNameLists_AndRememberedDatesComeBack()
        Workspace.AddPackage(Workspace.CenterPackagesDb, 101, "Maria Rossi", "UPS", "1Z999AA10123456784")
        Workspace.AddPackage(Workspace.CenterPackagesDb, 102, "Tom Zhang", "UPS", "1Z999AA10123456785")
        Workspace.Execute(Workspace.CenterPackagesDb, "UPDATE Mailbox_Packages SET PickedupBy = 'Luca Rossi' WHERE MailboxNo = 101")
        Dim seen As New List(Of String)
        Dim ui As New Ui
        ui.Then_(Sub(center As PackageProcessingCenter)
                     center.cmdPackageReports.PerformClick()
                     ' The first click returns only after its screen's step exits through cmdExit.
                     ' The second click then opens the screen again for the third step, where the
                     ' remembered dates must come back.
                     center.cmdPackageReports.PerformClick()
                     center.Close()
                 End Sub).Then_(Sub(screen As PackageReports)
                                    screen.cmdLoadNames.PerformClick()
                                    screen.cmdPOD_LoadNames.PerformClick()
                                    ' The customer list holds the names on the packages, with no
                                    ' name chosen. The pickup list holds the person who picked up.
                                    seen.Add(String.Join(";", screen.cmbCustomerName.Items.Cast(Of String)()) & "|" & screen.cmbCustomerName.Text)
                                    seen.Add(String.Join(";", screen.cmbPOD_byCustomer.Items.Cast(Of String)()))
                                    screen.chkRemeberDates.Checked = True
                                    screen.dtpFrom.Checked = True
                                    screen.dtpFrom.Value = #3/3/2015#
                                    screen.dtpTo.Checked = False
                                    ' Exiting with Remember checked keeps From, checked with its
                                    ' date, and To unchecked, for the next opening.
                                    screen.cmdExit.PerformClick()
                                End Sub).Then_(Sub(screen As PackageReports)
                                                   seen.Add(String.Join("|", screen.chkRemeberDates.Checked, screen.dtpFrom.Checked, screen.dtpFrom.Value.ToString("d"), screen.dtpTo.Checked))
                                                   screen.Close()
                                               End Sub)
        ui.FromLauncher(Function(launcher) launcher.cmdProcessingCenter)

        Assert.Equal({"Maria Rossi;Tom Zhang|", "Luca Rossi", "True|True|03/03/2015|False"}, seen)
    End Sub
End Class
