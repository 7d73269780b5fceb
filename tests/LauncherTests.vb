''' <summary>The program's start, the launcher's three screens and the dashboard (L1-L3, D1, D2).</summary>
Public Class LauncherTests

    <Fact>
    Public Sub Start_OpensTheLauncherWithItsThreeButtons()
        Dim buttons As New List(Of String)
        Call New Ui().Run(
            Sub()
                ' The launcher is modeless, so Ui never takes it. This timer finds it once it is
                ' visible, records its buttons and closes it.
                Dim timer As New System.Windows.Forms.Timer With {.Interval = 200}
                AddHandler timer.Tick,
                    Sub()
                        Dim launcher As TestForm = Application.OpenForms.OfType(Of TestForm)().FirstOrDefault()
                        If launcher Is Nothing OrElse Not launcher.Visible Then Return
                        timer.Stop()
                        buttons.AddRange(launcher.Controls.OfType(Of Button)().Select(Function(b) b.Text).OrderBy(Function(t) t))
                        launcher.Close()
                    End Sub
                timer.Start()
                ' The program's entry point is called with no arguments on the scenario's STA
                ' thread.
                GetType(TestForm).Assembly.EntryPoint.Invoke(Nothing, New Object() {New String() {}})
            End Sub)
        Assert.Equal({"Open Email Box Holder Form", "Open Mailboxes", "Open Package Processing Center"}, buttons)
    End Sub

    <Fact>
    Public Sub OpenMailboxes_ChecksInAgainstTheLocalMainDatabase()
        Dim workspace As New Workspace
        Dim names As New List(Of String)
        Dim ui As New Ui
        ' MailboxPackage is given to this step because Open Mailboxes opens it modally.
        ui.Then_(Sub(screen As MailboxPackage)
                     screen.txtMailboxNo.Text = "101"
                     ' Losing focus loads the names on file for the mailbox number typed.
                     Leave(screen.txtMailboxNo)
                     names.AddRange(screen.txtMailboxName.Items.Cast(Of Object).Select(Function(n) n.ToString()))
                     screen.Close()
                 End Sub)
        ui.FromLauncher(Function(launcher) launcher.cmdOpenMailbox)
        Assert.Equal({"Maria Rossi", "Luca Rossi"}, names)
        ' Opened from the launcher, the module uses the local packages database, unlike the
        ' dashboard.
        Assert.Equal(Workspace.PackagesDb, DbCode.RaldeVia_MailboxPackagesDb.path2db)
    End Sub

    <Fact>
    Public Sub ProcessingCenter_LoadsUnsetPrintersFromTheReportsDatabase_AndOpensEachScreen()
        Dim workspace As New Workspace
        ' Each printer name becomes its report key followed by Queue, so every loaded name shows
        ' which key it came from, for example ReportPrinterQueue.
        Workspace.Execute("c:\raldevia\Reports.mdb", "UPDATE ReportPrinters SET PrinterName = ReportKey || 'Queue'")
        ' The printer names stand at their defaults and an upgrade is still due, as on a machine whose settings file
        ' does not hold them yet, so the dashboard's Check In is the first opening of Check In.
        For Each folder As String In Directory.GetDirectories(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "MailBox.Tests*", SearchOption.AllDirectories)
            ' Removing the saved user settings makes Reload return the defaults, apart from the
            ' label printer saved below.
            Directory.Delete(folder, True)
        Next
        With Workspace.Settings
            ' The label printer is saved as Kept. The expected values show that a name already set
            ' is not replaced from the reports database.
            .Reload() : .UpgradeRequired = True : .Job_LabelPrinter_Name = "Kept" : .Save()
        End With
        Dim opened As New List(Of String)
        Dim ui As New Ui
        Dim closeScreen As Action(Of Form) = Sub(screen)
                                                 opened.Add(screen.Name)
                                                 screen.Close()
                                             End Sub
        ' Each button opens one modal screen. The four closeScreen steps take those screens in the
        ' order of the clicks, and Exit opens none.
        ui.Then_(Sub(center As PackageProcessingCenter)
                     ' The clerk is recorded here to compare with the clerk the email screen gets
                     ' in the last test.
                     opened.Add(_MailboxPackage.Clerk)
                     center.cmdPackageProcessing.PerformClick()
                     center.cmdCustomerPickup.PerformClick()
                     center.cmdPackageReports.PerformClick()
                     center.cmdInventory.PerformClick()
                     center.cmdExit.PerformClick()
                 End Sub).Then_(closeScreen).Then_(closeScreen).Then_(closeScreen).Then_(closeScreen)
        ui.FromLauncher(Function(launcher) launcher.cmdProcessingCenter)

        Assert.Equal({"Jordan", "MailboxPackage", "CustomerPickup", "PackageReports", "PackageInventory"}, opened)
        Assert.Equal(Workspace.CenterPackagesDb, DbCode.RaldeVia_MailboxPackagesDb.path2db)
        With Workspace.Settings
            Assert.Equal({"ReportPrinterQueue", "LabelPrinter2Queue", "Kept"}, {.Job_LaserPrinter_Name, .Job_ReceiptPrinter_Name, .Job_LabelPrinter_Name})
        End With
    End Sub

    <Fact>
    Public Sub OpenEmailBoxHolder_OpensTheScreenForTheClerk()
        Dim workspace As New Workspace
        Dim clerk As String = Nothing
        Dim ui As New Ui
        ui.Then_(Sub(screen As EmailBoxHolder)
                     clerk = _MailboxPackage.Clerk
                     screen.Close()
                 End Sub)
        ui.FromLauncher(Function(launcher) launcher.cmdOpenEmailBoxHolder)
        Assert.Equal("Casey", clerk)
        Assert.Equal(Workspace.PackagesDb, DbCode.RaldeVia_MailboxPackagesDb.path2db)
    End Sub

End Class
