Imports System.Data.Common
Imports System.Drawing.Printing
Imports CommonCode
Imports CommonMsgBox

''' <summary>
''' The module's entry points for the host program, the store's setup that the screens share, and
''' the printouts: package notices and labels on the printers of My.Settings, and the signature
''' sheet and PICK ticket through the report library.
''' </summary>
Public Module _MailboxPackage
    ''' <summary>The user logged in to the host program; saved with each package checked in.</summary>
    Public Clerk As String = String.Empty
    Public StoreOwner As New CommonShip._baseContact
    Public IsFedExWebEnabled As Boolean
    Public IsFedExHALEnabled As Boolean

    ''' <summary>The folder Signatures beside the packages database.</summary>
    Public ReadOnly Property SignatureFolder As String
        Get
            Return _Files.Get_DirName(DbCode.RaldeVia_MailboxPackagesDb.path2db) & "\Signatures"
        End Get
    End Property

    ''' <summary>Check In Package, with the packages and reports databases beside the main one.</summary>
    Public Sub Open_MailboxesForm(ByVal pathToMainDb As String)
        Dim folder As String = _Files.Get_DirName(pathToMainDb)
        open_Screen(MailboxPackage, pathToMainDb, folder & "\RaldeVia_MailboxPackages.mdb", folder & "\Reports.mdb", Clerk)
    End Sub

    Public Sub Open_PackageProcessingCenter(ByVal pathToMainDb As String, ByVal pathToPackagesDb As String, ByVal pathToReportsDb As String, ByVal loggedInUser As String)
        open_Screen(PackageProcessingCenter, pathToMainDb, pathToPackagesDb, pathToReportsDb, loggedInUser)
    End Sub

    Public Sub Open_EmailBoxHolder(ByVal pathToMainDb As String, ByVal pathToPackagesDb As String, ByVal pathToReportsDb As String, ByVal loggedInUser As String)
        open_Screen(EmailBoxHolder, pathToMainDb, pathToPackagesDb, pathToReportsDb, loggedInUser)
    End Sub

    Private Sub open_Screen(ByVal screen As Form, ByVal pathToMainDb As String, ByVal pathToPackagesDb As String, ByVal pathToReportsDb As String, ByVal loggedInUser As String)
        set_Databases(pathToMainDb, pathToPackagesDb, pathToReportsDb)
        Clerk = loggedInUser
        screen.ShowDialog()
        screen.Dispose()
    End Sub

    ''' <summary>
    ''' Points the data modules at the databases, keeps the FedEx documents beside the packages
    ''' database, and reads the store's owner and FedEx settings from the main database.
    ''' </summary>
    Private Sub set_Databases(ByVal pathToMainDb As String, ByVal pathToPackagesDb As String, ByVal pathToReportsDb As String)
        DbCode.RaldeViaDb.path2db = pathToMainDb
        DbCode.RaldeVia_MailboxPackagesDb.path2db = pathToPackagesDb
        DbCode.ReportsDb.path2db = pathToReportsDb
        FedExWeb.FedEx_Data2XML.Path_SaveDocXML = _Files.Get_DirName(pathToPackagesDb)

        Dim reader As DbDataReader = Nothing
        If DbCode.RaldeViaDb.Read_Setup(reader) Then
            StoreOwner = New CommonShip._baseContact With {
                .CompanyName = Null2DefaultValue(reader("CompanyName"), ""), .FName = Null2DefaultValue(reader("FName"), ""),
                .LName = Null2DefaultValue(reader("LName"), ""), .Addr1 = Null2DefaultValue(reader("Addr1"), ""),
                .City = Null2DefaultValue(reader("City"), ""), .State = Null2DefaultValue(reader("State"), ""),
                .Zip = Null2DefaultValue(reader("Zip"), ""), .Country = Null2DefaultValue(reader("Country"), ""),
                .Tel = Null2DefaultValue(reader("Tel"), ""), .Email = Null2DefaultValue(reader("Email"), "")}
            IsFedExWebEnabled = Null2DefaultValue(reader("FedExWebEnabled"), False)
            IsFedExHALEnabled = Null2DefaultValue(reader("FedExHALEnabled"), False)
        End If
        reader.Close()
    End Sub

    ' << PRINTING >>

    ''' <summary>The notice for the customer, on the receipt printer.</summary>
    Public Sub Print_PackageNotice(ByVal package As MailboxPackageObject)
        Dim lines As List(Of String) = store_Lines()
        lines.AddRange(package_Lines(package))
        print_Lines(My.Settings.Job_ReceiptPrinter_Name, My.Settings.JobPrintNotice_ReceiptPrinter_Copies, lines)
    End Sub

    ''' <summary>The notice as a label, on the label printer.</summary>
    Public Sub Print_PackageNotice_Label(ByVal package As MailboxPackageObject)
        Dim lines As List(Of String) = package_Lines(package)
        lines.Insert(0, "PACKAGE NOTICE - " & StoreOwner.CompanyName)
        print_Lines(My.Settings.Job_LabelPrinter_Name, My.Settings.JobPrintNotice_LabelPrinter_Copies, lines)
    End Sub

    ''' <summary>The label stuck on the package, marked when the mailbox rental has expired.</summary>
    Public Sub Print_PackageLabel_v1(ByVal package As MailboxPackageObject, ByVal isExpired As Boolean)
        Dim lines As List(Of String) = package_Lines(package)
        If isExpired Then lines.Insert(0, "*** MAILBOX EXPIRED ***")
        print_Lines(My.Settings.Job_LabelPrinter_Name, My.Settings.JobPackageLabel_LabelPrinter_Copies, lines)
    End Sub

    ''' <summary>Check Out's notice: the customer of package and the checked rows, on the receipt printer.</summary>
    Public Sub Print_PackageNotices(ByVal lvPackages As ListView, ByVal package As MailboxPackageObject)
        Dim lines As List(Of String) = store_Lines()
        lines.Add(String.Format("Mailbox #: {0}   {1}", package.MailboxNo, package.MailboxName))
        For Each item As ListViewItem In lvPackages.CheckedItems
            lines.Add(String.Join("  ", item.Text, item.SubItems(1).Text, item.SubItems(2).Text, item.SubItems(3).Text, item.SubItems(4).Text))
        Next
        print_Lines(My.Settings.Job_ReceiptPrinter_Name, My.Settings.JobPrintNotice_ReceiptPrinter_Copies, lines)
    End Sub

    ''' <summary>The Check In list as a sheet to sign, on the laser printer.</summary>
    Public Sub Print_SignatureSheet_Report(ByVal lvPackages As ListView)
        Dim table As New DataTable("Mailbox_Packages")
        DbCode.RaldeVia_MailboxPackagesDb.Create_MailboxPackages_dtable(table)
        For Each item As ListViewItem In lvPackages.Items
            Dim row As DataRow = table.NewRow
            row("MailboxNo") = item.Text
            row("MailboxName") = CType(item.Tag, _ListItemWithObject).ItemText
            row("CarrierName") = item.SubItems(1).Text
            row("TrackingNo") = item.SubItems(2).Text
            row("CheckInNotes") = item.SubItems(3).Text
            row("Location") = item.SubItems(4).Text
            table.Rows.Add(row)
        Next
        print_Report("SignatureSheet.rpt", My.Settings.Job_LaserPrinter_Name, My.Settings.JobSignatureSheet_LaserPrinter_Copies, table)
    End Sub

    ''' <summary>Check Out's checked rows as a ticket to pick them from the shelves.</summary>
    Public Sub Print_PICK_Ticket_Report(ByVal lvPackages As ListView)
        Dim table As New DataTable("Mailbox_Packages")
        DbCode.RaldeVia_MailboxPackagesDb.Create_MailboxPackages_dtable(table)
        For Each item As ListViewItem In lvPackages.CheckedItems
            Dim row As DataRow = table.NewRow
            row("MailboxNo") = CType(item.Tag, _ListItemWithObject).ItemIndex
            row("MailboxName") = CType(item.Tag, _ListItemWithObject).ItemText
            row("CarrierName") = item.Text
            row("TrackingNo") = item.SubItems(1).Text
            row("ReceivedDate") = item.SubItems(2).Text
            row("Location") = item.SubItems(3).Text
            row("CheckInNotes") = item.SubItems(4).Text
            table.Rows.Add(row)
        Next
        print_Report("PICK_Ticket.rpt", My.Settings.Job_LaserPrinter_Name, 1, table)
    End Sub

    Private Function store_Lines() As List(Of String)
        Return New List(Of String) From {StoreOwner.CompanyName, StoreOwner.Addr1, StoreOwner.CityStateZip, StoreOwner.Tel, String.Empty, "PACKAGE NOTICE"}
    End Function

    Private Function package_Lines(ByVal package As MailboxPackageObject) As List(Of String)
        Return New List(Of String) From {
            String.Format("Mailbox #: {0}   {1}", package.MailboxNo, package.MailboxName),
            String.Format("{0}: {1}", package.CarrierName, package.TrackingNo),
            "Received: " & package.ReceivedDate.ToString("g"),
            "Location: " & package.Location,
            "Notes: " & package.Notes}
    End Function

    ''' <summary>Prints the lines, as many copies as given (none for 0).</summary>
    Private Sub print_Lines(ByVal printerName As String, ByVal copies As Integer, ByVal lines As List(Of String))
        For copy As Integer = 1 To copies
            Using document As New PrintDocument
                document.PrinterSettings.PrinterName = printerName
                AddHandler document.PrintPage,
                    Sub(sender, e)
                        Using font As New Font("Arial", 10)
                            For i As Integer = 0 To lines.Count - 1
                                e.Graphics.DrawString(lines(i), font, Brushes.Black, e.MarginBounds.Left, e.MarginBounds.Top + i * font.GetHeight(e.Graphics))
                            Next
                        End Using
                    End Sub
                document.Print()
            End Using
        Next
    End Sub

    ''' <summary>
    ''' Offers the printer in the report preview dialog, then previews the table once or prints it
    ''' as many copies as given (none for 0).
    ''' </summary>
    Private Sub print_Report(ByVal reportName As String, ByVal printerName As String, ByVal copies As Integer, ByVal table As DataTable)
        If 0 = copies Then Return
        _ReportPreviewDialog.Open_ReportPreviewDialog(printerName)
        If DialogResult.Abort = _ReportPreviewDialog.DialogResult Then Return
        Dim report As New RaldeViaReports._ReportObject With {
            .ReportName = reportName, .PrinterName = _ReportPreviewDialog.PrinterName,
            .IsPreviewReport = (DialogResult.OK = _ReportPreviewDialog.DialogResult)}
        report.ReportParameters.Add(StoreOwner.CompanyName)
        report.ReportParameters.Add(StoreOwner.Addr1)
        report.ReportParameters.Add(StoreOwner.CityStateZip)
        report.DatabaseTables.Add(table)
        For copy As Integer = 1 To If(report.IsPreviewReport, 1, copies)
            RaldeViaReports._LocalReport.Execute_DataTable(report)
        Next
    End Sub
End Module
