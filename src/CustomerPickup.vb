' Runs the counter screen where staff check stored packages out to customers. Packages are found
' by tracking-number scan, mailbox number or non-mailbox customer name, and are listed in
' lvPackages. Every list row carries a _ListItemWithObject tag holding the package ID, mailbox
' number and name, plus a MailboxPackageObject that the FedEx delivery calls read. Pickup, refusal
' and return-to-driver all work on the checked rows: they collect a signature or notes, update the
' database one package at a time, and remove each saved row. The header fields hold shared state
' that every save reads: txtPickedupBy, txtCheckOutNotes and the signature file names.
Imports CommonCode
Imports DbCode
Imports ReceiptPrinting
Imports FedExWeb
Imports ThermalPrinting
Imports RaldeViaReports
Imports CommonMsgBox
Imports EmailNotification
Imports System.Drawing.Printing
Imports CommonShip
Imports System.IO
Imports System.IO.Packaging
Imports System.Xml
Imports System.Windows.Forms
Imports FedExWeb.FedEx_SmartPostWS
Imports HoldAtLocation._FedExHAL
Imports SigPadWacom
Imports wgssSTU

''' <summary>
''' Mailbox number 0, or an empty box, which Val also reads as 0, marks a non-mailbox customer found
''' by name; a positive number marks a rented mailbox. Many branches switch on
''' Val(txtMailboxNo.Text) for this reason.
''' </summary>
Public Class CustomerPickup
    ''' <summary>
    ''' Resets the header fields for the next customer and puts the cursor back in the
    ''' tracking-number box, ready for a scan.
    ''' </summary>
    Private Sub clear_Form()
        ' Only a positive mailbox number is cleared, so a "0" typed for non-mailbox customers
        ' stays and the form keeps working in name mode.
        If 0 < Val(txtMailboxNo.Text) Then txtMailboxNo.Text = String.Empty
        txtMailboxName.Text = String.Empty
        txtMailboxName.Items.Clear()
        txtExpDate.Text = String.Empty
        txtPackageTrackingNo.Text = String.Empty
        txtPickedupBy.Text = String.Empty
        txtPickedupBy.Items.Clear()
        txtCheckOutNotes.Text = String.Empty
        lblCarrierName.Text = String.Empty
        lblDateReceived.Text = String.Empty
        chkCheckAll.Checked = False

        txtPackageTrackingNo.Select()
    End Sub

    ''' <summary>
    ''' Empties the package list, refreshes the count in the group caption and hides the
    ''' old-packages label.
    ''' </summary>
    Private Sub clear_List()
        lvPackages.Items.Clear()
        count_List()
        lblDaysOld.Visible = False
    End Sub
    ''' <summary>
    ''' Writes the row count into the group box caption; it is called after every add or remove so
    ''' the caption stays current.
    ''' </summary>
    Private Sub count_List()
        grbReadyForPickup.Text = String.Format("Ready for Pickup ({0}):", lvPackages.Items.Count)
    End Sub

    ''' <summary>
    ''' The expiration date only means something for a rented mailbox, so its label and box are
    ''' shown only when the mailbox number is positive.
    ''' </summary>
    Private Sub chkHoldForPickup_VisibleOnOff()
        lblExpDate.Visible = 0 < Val(txtMailboxNo.Text)
        txtExpDate.Visible = lblExpDate.Visible
    End Sub

    ''' <summary>
    ''' On open, the list is pre-filled with packages that have waited too long, so staff see them
    ''' before scanning anything.
    ''' </summary>
    Private Sub CustomerPickup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            clear_Form()
            clear_List()
            ' Only packages older than 7 days are shown, as set by load_Packages_OverDaysOld.
            load_Packages_OverDaysOld(7)
        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, String.Concat("Failed to load ", Me.Name, " form..."), "")
        End Try
    End Sub

    ''' <summary>
    ''' Reads every package row and adds those whose received date is more than overDaysOld from
    ''' today by _Date.Diff_Dates. With 7, a difference of 8 is listed and a difference of 7 is not.
    ''' lblDaysOld is shown as soon as one row qualifies; the tracking-number handler later uses
    ''' that flag to clear this list. Always returns True.
    ''' </summary>
    Private Function load_Packages_OverDaysOld(ByVal overDaysOld As Integer) As Boolean
        Dim dreader As Common.DbDataReader = Nothing

        If RaldeVia_MailboxPackagesDb.Read_Packages(dreader) Then
            While dreader.Read
                If overDaysOld < _Date.Diff_Dates(dreader.Item("ReceivedDate"), Date.Today) Then
                    add_ListItem(dreader)
                    lblDaysOld.Visible = True
                End If
            End While

            ' Unchecking here raises chkCheckAll_CheckedChanged, which sets every listed row to
            ' unchecked; if the box was already unchecked, no event is raised.
            chkCheckAll.Checked = False
        End If
        ' The reader is closed whether or not Read_Packages succeeded.
        RaldeVia_MailboxPackagesDb.Close_dreader(dreader)

        count_List()
        Return True
    End Function
    ''' <summary>
    ''' Looks up one scanned tracking number and, if it is not yet picked up, fills the header
    ''' fields from it and lists it with related packages. A non-mailbox package (mailbox 0) with a
    ''' name pulls in every mailbox-0 package under that name. A mailbox package clears the list,
    ''' validates the mailbox, and lists all packages for that mailbox. Returns True only when
    ''' something was loaded; an unknown number leaves the header unchanged, and an already
    ''' picked-up one shows who took it and when.
    ''' </summary>
    Private Function load_Package(ByVal trackingNo As String) As Boolean
        Dim ret As Boolean = False
        Dim dreader As Common.DbDataReader

        CommonShip.BarCode.ShippingCo(trackingNo)

        dreader = Nothing
        ' Read_Package leaves the reader on the package's row, so the Item reads below need no
        ' Read call.
        If RaldeVia_MailboxPackagesDb.Read_Package(trackingNo, dreader) Then
            ' An empty PickedupDate means the package is still on the shelf; any value sends
            ' control to the "already checked out" message.
            If String.IsNullOrEmpty(Null2DefaultValue(dreader.Item("PickedupDate"), "").ToString) Then
                txtPackageTrackingNo.Text = Null2DefaultValue(dreader.Item("TrackingNo"), "")
                txtPackageTrackingNo.Tag = dreader.Item("PackageID")
                lblCarrierName.Text = Null2DefaultValue(dreader.Item("CarrierName"), "")
                Dim dt As Date = CDate(Null2DefaultValue(dreader.Item("ReceivedDate"), Date.Today))
                lblDateReceived.Text = dt.ToString("d")
                txtMailboxNo.Text = Null2DefaultValue(dreader.Item("MailboxNo"), "")
                txtMailboxName.Text = Null2DefaultValue(dreader.Item("MailboxName"), "")
                ' For non-mailbox customers, the stored PickedupBy is preferred and the package's
                ' name is the fallback, so the signer box is never left empty when a name exists.
                If 0 = Val(txtMailboxNo.Text) Then
                    txtPickedupBy.Text = Null2DefaultValue(dreader.Item("PickedupBy"), "")
                    If String.IsNullOrEmpty(txtPickedupBy.Text) Then
                        txtPickedupBy.Text = Null2DefaultValue(dreader.Item("MailboxName"), "")
                    End If
                Else
                    txtPickedupBy.Text = Null2DefaultValue(dreader.Item("PickedupBy"), "")
                End If


                '--> If one package for three mailbox MR, LS, TZ and one for each coming up then add each into a list
                If 0 = Val(txtMailboxNo.Text) Then
                    ' Name mode: with a name, the single-package reader is closed and replaced by
                    ' one listing every mailbox-0 package with that name. For example, scanning a
                    ' package for name "MR" lists all of MR's waiting packages.
                    If 0 <> txtMailboxName.Text.Length Then
                        RaldeVia_MailboxPackagesDb.Close_dreader(dreader)
                        ' add_ListItem checks only the row whose tracking number equals
                        ' txtPackageTrackingNo.Text, so the scanned package starts checked and the
                        ' others do not.
                        If RaldeVia_MailboxPackagesDb.Read_Packages(Val(txtMailboxNo.Text), txtMailboxName.Text, dreader) Then
                            While dreader.Read
                                add_ListItem(dreader)
                            End While
                        Else
                            ' This runs after the reader was closed and the name lookup failed, so
                            ' it reads from whatever reader Read_Packages left.
                            add_ListItem(dreader)
                        End If
                    Else
                        add_ListItem(dreader)
                    End If
                    '<--
                    ret = True
                Else
                    ' Mailbox mode replaces any earlier list with this mailbox's packages.
                    clear_List()
                    '--> LOAD MAILBOX
                    If load_Mailbox() Then
                        ' Packages are listed only when load_Mailbox succeeds, which requires the
                        ' mailbox to exist and be rented (expired still counts).
                        RaldeVia_MailboxPackagesDb.Close_dreader(dreader)
                        If RaldeVia_MailboxPackagesDb.Read_Packages(Val(txtMailboxNo.Text), dreader) Then
                            While dreader.Read
                                add_ListItem(dreader)
                            End While
                        End If
                        ret = True
                    End If
                End If

            Else
                ' Reached when the row has a PickedupDate; the same reader still gives the signer
                ' and date for the message.
                _MyMsgBox.Exclamational("This packaged was already picked up by " & Null2DefaultValue(dreader.Item("PickedupBy"), "") & " on " & Null2DefaultValue(dreader.Item("PickedupDate"), ""), "Already Checked Out!")
            End If
        End If
        ' In name mode the tracking box is cleared so the next package can be scanned straight
        ' away; in mailbox mode the number stays for reference.
        If 0 = Val(txtMailboxNo.Text) Then txtPackageTrackingNo.Text = String.Empty
        count_List()
        chkHoldForPickup_VisibleOnOff()
        RaldeVia_MailboxPackagesDb.Close_dreader(dreader)
        Return ret
    End Function
    ''' <summary>
    ''' Adds every package returned for the given mailbox number text to the list. It then checks
    ''' the header box, which checks all rows when the box was unchecked. Callers clear the list
    ''' first when they want a fresh view.
    ''' </summary>
    Private Function load_Packages(ByVal mailbox As String) As Boolean
        Dim dreader As Common.DbDataReader

        dreader = Nothing
        If RaldeVia_MailboxPackagesDb.Read_Packages(mailbox, dreader) Then
            While dreader.Read
                add_ListItem(dreader)
            End While
            ' Setting this to True raises CheckedChanged only if it was False; if it was already
            ' True, the newly added rows keep the checked state add_ListItem gave them.
            chkCheckAll.Checked = True
        End If
        RaldeVia_MailboxPackagesDb.Close_dreader(dreader)
        count_List()
        chkHoldForPickup_VisibleOnOff()
        Return True
    End Function
    ''' <summary>
    ''' Same as the single-argument form but filtered by mailbox number and name; used with "0" to
    ''' list a non-mailbox customer's packages.
    ''' </summary>
    Private Function load_Packages(ByVal mailbox As String, ByVal mailboxname As String) As Boolean
        Dim dreader As Common.DbDataReader

        dreader = Nothing
        If RaldeVia_MailboxPackagesDb.Read_Packages(mailbox, mailboxname, dreader) Then
            While dreader.Read
                add_ListItem(dreader)
            End While
            chkCheckAll.Checked = True
        End If
        RaldeVia_MailboxPackagesDb.Close_dreader(dreader)
        count_List()
        Return True
    End Function
    ''' <summary>
    ''' Turns the reader's current row into a list row with columns carrier, tracking number,
    ''' received date, location and check-in notes. That column order is what lvPackages_DoubleClick
    ''' and isAdultSignatureRequired index by. Always returns True.
    ''' </summary>
    Private Function add_ListItem(ByVal dreader As Common.DbDataReader) As Boolean
        Dim ret As Boolean = False
        Dim lvItem As ListViewItem = lvPackages.Items.Add(Null2DefaultValue(dreader.Item("CarrierName"), ""))

        Dim scanTrackingNo As String = Null2DefaultValue(dreader.Item("TrackingNo"), "")
        lvItem.SubItems.Add(scanTrackingNo)
        ' Auto-checks the row matching the scanned tracking number.
        If scanTrackingNo = txtPackageTrackingNo.Text Then lvItem.Checked = True

        ' A missing received date shows as today.
        Dim dt As Date = CDate(Null2DefaultValue(dreader.Item("ReceivedDate"), Date.Today))
        lvItem.SubItems.Add(dt.ToString("d"))

        lvItem.SubItems.Add(Null2DefaultValue(dreader.Item("Location"), ""))
        lvItem.SubItems.Add(Null2DefaultValue(dreader.Item("CheckInNotes"), ""))

        ' Non-empty PickedupBy and CheckOutNotes values overwrite the header boxes, so with
        ' several rows the last non-empty value read wins.
        If Not String.IsNullOrEmpty(Null2DefaultValue(dreader.Item("PickedupBy"), "")) Then txtPickedupBy.Text = Null2DefaultValue(dreader.Item("PickedupBy"), "")
        If Not String.IsNullOrEmpty(Null2DefaultValue(dreader.Item("CheckOutNotes"), "")) Then txtCheckOutNotes.Text = Null2DefaultValue(dreader.Item("CheckOutNotes"), "")

        '--> Adding Tag
        Dim lvItemTag As New CommonCode._ListItemWithObject
        ' ItemID holds PackageID and is the key that save_Package, save_ReturnedPackage and
        ' remove_ListItem use to target the database row.
        lvItemTag.ItemID = dreader("PackageID")
        lvItemTag.ItemIndex = Null2DefaultValue(dreader.Item("MailboxNo"), "")
        lvItemTag.ItemText = Null2DefaultValue(dreader.Item("MailboxName"), "")

        Dim lvItemObject As New MailboxPackageObject
        lvItemObject.BarCodeScan = Null2DefaultValue(dreader.Item("BarCodeScan"), "")
        lvItemObject.CarrierName = Null2DefaultValue(dreader.Item("CarrierName"), "")
        lvItemObject.TrackingNo = Null2DefaultValue(dreader.Item("TrackingNo"), "")
        lvItemObject.PackageClass = Null2DefaultValue(dreader.Item("PackageClass"), "")
        lvItemObject.SignatureFile = Null2DefaultValue(dreader.Item("Signature"), "")

        lvItemObject.IsGround = Null2DefaultValue(dreader.Item("IsGround"), False)
        lvItemTag.ItemObject = lvItemObject
        lvItem.Tag = lvItemTag
        '<---
        ret = True
        Return ret
    End Function

    ''' <summary>
    ''' Validates the mailbox number and fills its details. A rented mailbox gets its expiration
    ''' date (red with "Expired on" if past), its list of allowed pickup names, and its name, which
    ''' also becomes the default signer. Returns True only for a rented mailbox. Non-numeric text
    ''' changes nothing and returns False.
    ''' </summary>
    Private Function load_Mailbox() As Boolean
        Dim ret As Boolean = False
        Dim expDate As Date
        Dim isRented As Boolean

        If IsNumeric(txtMailboxNo.Text) Then
            If RaldeViaDb.Mailbox_GetExpirationDate(Val(txtMailboxNo.Text), expDate, isRented) Then
                ' An expired rental still loads its names and packages; only the date turns red.
                If isRented Then
                    ' Example: an expiration date of yesterday shows "Expired on <date>" in red
                    ' but still returns True.
                    If expDate < Date.Today Then
                        txtExpDate.Text = String.Format("Expired on {0}", expDate.ToString("d"))
                        txtExpDate.ForeColor = Drawing.Color.Red
                    Else
                        txtExpDate.Text = expDate.ToString("d")
                        txtExpDate.ForeColor = Drawing.Color.Navy
                    End If
                    ' The pickup-name list is rebuilt from scratch so names from a previous
                    ' mailbox do not linger.
                    txtPickedupBy.Items.Clear()
                    txtPickedupBy.Text = String.Empty
                    Dim dreader As Common.DbDataReader = Nothing
                    If RaldeViaDb.Mailbox_GetNameList(Val(txtMailboxNo.Text), dreader) Then
                        While dreader.Read
                            txtPickedupBy.Items.Add(Null2DefaultValue(dreader.Item(0), ""))
                        End While
                        dreader.Close()
                    End If
                    dreader = Nothing

                    ' The mailbox name is copied into the signer box as the default, replacing the
                    ' blank set above.
                    txtMailboxName.Text = RaldeViaDb.Mailbox_GetName(Val(txtMailboxNo.Text))
                    txtPickedupBy.Text = txtMailboxName.Text
                    ret = True
                Else
                    txtExpDate.Text = "Exists but Not Rented!"
                    txtExpDate.ForeColor = Drawing.Color.Red
                End If
            Else
                txtExpDate.Text = "Doesn't Exist!"
                txtExpDate.ForeColor = Drawing.Color.Red
            End If
        End If
        Return ret
    End Function
    ''' <summary>
    ''' Removes the first row whose tag ItemID equals packageID and refreshes the count. The loop
    ''' stops right after the removal because the collection being enumerated has changed.
    ''' </summary>
    Private Function remove_ListItem(ByVal packageID As Long) As Boolean
        Dim ret As Boolean = False
        For Each lvItem As ListViewItem In lvPackages.Items
            Dim lvItemTag As CommonCode._ListItemWithObject = lvItem.Tag
            If lvItemTag IsNot Nothing Then
                If packageID = lvItemTag.ItemID Then
                    lvPackages.Items.Remove(lvItem)
                    count_List()
                    Exit For
                End If
            End If
        Next
        Return ret
    End Function

    ''' <summary>
    ''' Leaving the mailbox box re-applies the expiration-date visibility rule for the number typed.
    ''' </summary>
    Private Sub txtMailboxNo_LostFocus(sender As Object, e As EventArgs) Handles txtMailboxNo.LostFocus
        chkHoldForPickup_VisibleOnOff()
    End Sub
    ''' <summary>
    ''' Enter in the mailbox box reloads that mailbox's packages. The package list is filled even
    ''' when load_Mailbox reports the mailbox missing or unrented; in that case the expiration box
    ''' shows the reason in red.
    ''' </summary>
    Private Sub txtMailboxNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMailboxNo.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If 0 < txtMailboxNo.Text.Length Then
                    clear_List()
                    load_Mailbox()
                    load_Packages(txtMailboxNo.Text)
                Else
                    _MyMsgBox.Exclamational("Enter valid mailbox number!", "Mailbox# is Missing!")
                End If
            End If
        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to display all the packages for selected mailbox...", "")
        End Try
    End Sub
    ''' <summary>
    ''' Enter in the name box searches by customer name, but only in non-mailbox mode; with a
    ''' positive mailbox number it does nothing.
    ''' </summary>
    Private Sub txtMailboxName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMailboxName.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' The name search always uses mailbox "0", and the searched name becomes the
                ' default signer.
                If 0 = Val(txtMailboxNo.Text) Then
                    If 0 < txtMailboxName.Text.Length Then
                        clear_List()
                        load_Packages("0", txtMailboxName.Text)
                        txtPickedupBy.Text = txtMailboxName.Text
                    Else
                        _MyMsgBox.Exclamational("Enter valid Customer name!", "Name is Missing!")
                    End If
                End If
            End If
        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to display all the packages for selected customer...", "")
        End Try
    End Sub
    ''' <summary>
    ''' Choosing a name from the drop-down does the same name search as pressing Enter.
    ''' </summary>
    Private Sub txtMailboxName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMailboxName.SelectedIndexChanged
        Try
            If 0 = Val(txtMailboxNo.Text) Then
                If txtMailboxName.SelectedItem IsNot Nothing Then
                    clear_List()
                    load_Packages("0", txtMailboxName.Text)
                    txtPickedupBy.Text = txtMailboxName.Text
                Else
                    _MyMsgBox.Exclamational("Enter valid Customer name!", "Name is Missing!")
                End If
            End If
        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to display all the packages for selected customer...", "")
        End Try
    End Sub

    ''' <summary>
    ''' Enter in the tracking box loads that package. After a successful mailbox load, focus moves
    ''' to the signer box so staff can confirm who is collecting.
    ''' </summary>
    Private Sub txtPackageTrackingNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPackageTrackingNo.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' A visible lblDaysOld means the list still holds the startup old-package view,
                ' which is cleared so only the scanned customer's packages remain.
                If lblDaysOld.Visible Then clear_List()
                lblDaysOld.Visible = False
                If 0 <> txtPackageTrackingNo.Text.Length Then
                    If load_Package(txtPackageTrackingNo.Text) Then
                        If 0 < Val(txtMailboxNo.Text) Then txtPickedupBy.Select()
                    End If
                End If
            End If
        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to find the package by tracking#...", "")
        End Try
    End Sub
    ''' <summary>
    ''' Copies the double-clicked row back into the header fields and reloads its mailbox details.
    ''' The tag's ItemIndex (mailbox number) and ItemText (name) come from add_ListItem.
    ''' </summary>
    Private Sub lvPackages_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvPackages.DoubleClick
        Try
            If lvPackages.SelectedItems Is Nothing Then Exit Sub
            If 1 > lvPackages.SelectedItems.Count Then Exit Sub
            Dim lvItem As ListViewItem = lvPackages.SelectedItems(0)
            ' Every row added by add_ListItem carries this tag.
            Dim lvItemWithObject As CommonCode._ListItemWithObject = lvItem.Tag
            txtPackageTrackingNo.Tag = lvItemWithObject.ItemID
            lblCarrierName.Text = lvItem.Text
            txtPackageTrackingNo.Text = lvItem.SubItems(1).Text
            lblDateReceived.Text = lvItem.SubItems(2).Text
            txtMailboxNo.Text = lvItemWithObject.ItemIndex.ToString
            txtMailboxName.Text = lvItemWithObject.ItemText
            load_Mailbox()
        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to display the selected package...", "")
        End Try
    End Sub

    ''' <summary>
    ''' Builds a package object from the current header fields for notice printing. PickedupDate is
    ''' set to now, and the mailbox number goes through Val, so an empty box gives 0.
    ''' </summary>
    Private Function create_PackageObject(ByRef package As MailboxPackageObject) As Boolean
        package = New MailboxPackageObject
        With package
            .CarrierName = lblCarrierName.Text
            .MailboxName = txtMailboxName.Text
            .MailboxNo = Val(txtMailboxNo.Text)
            .TrackingNo = txtPackageTrackingNo.Text
            ' A label that does not parse as a date falls back to today, so ReceivedDate is always
            ' set.
            If IsDate_(lblDateReceived.Text) Then
                .ReceivedDate = lblDateReceived.Text
            Else
                .ReceivedDate = Date.Today
            End If
            .PickedupBy = txtPickedupBy.Text
            .PickedupDate = DateTime.Now
        End With
        Return True
    End Function

    ''' <summary>
    ''' Copies the header check box state onto every listed row. The load methods set it to check or
    ''' uncheck the whole list at once.
    ''' </summary>
    Private Sub chkCheckAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCheckAll.CheckedChanged
        Try
            Dim lvItem As ListViewItem
            For Each lvItem In lvPackages.Items
                lvItem.Checked = chkCheckAll.Checked
            Next
        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to check all items...", "")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the shared printer setup dialog for the notice job, pre-filled from user settings. It
    ''' writes the choices back only when the dialog reports IsApplySettings. _PrinterSetup.job is
    ''' shared, so it is reset to Nothing afterwards.
    ''' </summary>
    Private Sub setup_Printer_PrintNotice()
        _PrinterSetup.job = New _PrinterForAJob
        With _PrinterSetup.job
            .JobName = cmdPrintNotice.Text
            .ReceiptPrinter_Enabled = True
            .ReceiptPrinter_Name = My.Settings.Job_ReceiptPrinter_Name
            .ReceiptPrinter_Copies = My.Settings.JobPrintNotice_ReceiptPrinter_Copies
            .LabelPrinter_Enabled = True
            .LabelPrinter_Name = My.Settings.Job_LabelPrinter_Name
            .LabelPrinter_Copies = My.Settings.JobPrintNotice_LabelPrinter_Copies
        End With
        ' The dialog edits _PrinterSetup.job in place; the settings are read back from it
        ' afterwards.
        _PrinterSetup.Open_PrinterSetupForm()
        With _PrinterSetup.job
            ' Printer names and copy counts are saved only when the user applies them; cancelling
            ' leaves the settings unchanged.
            If .IsApplySettings Then
                My.Settings.Job_ReceiptPrinter_Name = .ReceiptPrinter_Name
                My.Settings.JobPrintNotice_ReceiptPrinter_Copies = .ReceiptPrinter_Copies
                My.Settings.Job_LabelPrinter_Name = .LabelPrinter_Name
                My.Settings.JobPrintNotice_LabelPrinter_Copies = .LabelPrinter_Copies
                My.Settings.Save()
            End If
        End With
        _PrinterSetup.job = Nothing
    End Sub
    ''' <summary>
    ''' Prints notices for the checked rows, using the header fields as the package details. The
    ''' wait cursor is restored in Finally even when printing throws.
    ''' </summary>
    Private Sub cmdPrintNotice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintNotice.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            If lvPackages.CheckedItems IsNot Nothing AndAlso 0 < lvPackages.CheckedItems.Count Then
                Dim pkg As MailboxPackageObject = Nothing
                If create_PackageObject(pkg) Then
                    ' Print_PackageNotices receives the whole list view along with the
                    ' header-built package object.
                    Print_PackageNotices(lvPackages, pkg)
                End If
                pkg = Nothing

            Else
                _MyMsgBox.Informational("At least one package should be checked!", "Check a Package!")
            End If
        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to print Notice...", "")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Prints a pick ticket for the checked rows; nothing is printed when no row is checked.
    ''' </summary>
    Private Sub cmdPrintPickTicket_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintPickTicket.Click
        Try
            If lvPackages.CheckedItems IsNot Nothing AndAlso 0 < lvPackages.CheckedItems.Count Then
                Print_PICK_Ticket_Report(lvPackages)
            Else
                _MyMsgBox.Informational("At least one package should be checked!", "Check a Package!")
            End If
        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to print PICK ticket...", "")
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Reloads the full package list: that mailbox's packages when a number is present, otherwise a
    ''' read with an empty mailbox string.
    ''' </summary>
    Private Sub cmdShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShowAll.Click
        Try
            clear_List()
            If 0 < txtMailboxNo.Text.Length Then
                load_Mailbox()
                load_Packages(txtMailboxNo.Text)
            Else
                ' Unlike the mailbox branch, load_Mailbox is skipped here, so the expiration box
                ' keeps its previous text.
                load_Packages("")
            End If
        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to display all the packages for selected mailbox...", "")
        End Try
    End Sub

    ''' <summary>
    ''' Checks out the checked rows as "Delivered". If any FedEx hold package needs an adult
    ''' signature, the disclaimer must be answered Yes and a pad signature saved first; otherwise
    ''' nothing is saved.
    ''' </summary>
    Private Sub cmdPickedup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPickedup.Click
        Try
            ' A signature from this branch stays in _SigPlusPad.Signature_FileName, and
            ' upload_FedExPackage passes it to the FedEx call.
            If isAdultSignatureRequired() Then
                Dim answer As DialogResult = AdultSigDisclaimer.ShowDialog(Me)
                ' Disposing the default instance makes the next adult pickup open a fresh form.
                AdultSigDisclaimer.Dispose()
                ' Any answer other than Yes, including closing the dialog, blocks the release.
                If DialogResult.Yes = answer Then
                    If Not signed_bySigPlusPad() Then
                        Exit Sub
                    End If
                Else
                    _MyMsgBox.Exclamational("You must have an adult signature to release this package!", "Adult Signature Required!")
                    Exit Sub
                End If
            End If
            pickup_And_sign("Delivered")
        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to save pickup...", "")
        End Try
    End Sub
    Private Sub cmdReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReports.Click
        Try
            PackageReports.ShowDialog(Me)
            PackageReports.Dispose()
        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to load the form...", "")
        End Try
    End Sub

    ''' <summary>
    ''' Saves each checked row with the given reason ("Delivered" or "Refused") and removes each
    ''' saved row. It needs a signer name and at least one checked row. The success message appears
    ''' only when no checked rows remain; rows that failed stay checked, and FedEx failures also
    ''' turn red. Both signature file names are cleared afterwards so the next customer does not
    ''' inherit a signature.
    ''' </summary>
    Private Sub pickup_And_sign(ByVal reason As String)
        If 0 <> txtPickedupBy.Text.Length Then
            If lvPackages.CheckedItems IsNot Nothing AndAlso 0 < lvPackages.CheckedItems.Count Then
                ''Continue to checkout and sign!
                For Each lvItem As ListViewItem In New ArrayList(lvPackages.CheckedItems)
                    ' Rows are removed while looping, which is why the loop runs over an ArrayList
                    ' copy of CheckedItems instead of the live collection.
                    If save_Package(lvItem, reason) Then
                        lvPackages.Items(lvItem.Index).Remove()
                        count_List()
                    End If
                Next
                ' Any row still checked failed to save, so the form is not cleared and the failure
                ' message is shown instead.
                If lvPackages.CheckedItems IsNot Nothing AndAlso 0 = lvPackages.CheckedItems.Count Then
                    clear_Form()
                    txtPackageTrackingNo.Select()
                    _MyMsgBox.Informational(String.Format("{0} was saved successfully!", reason), "Saved!")
                Else
                    _MyMsgBox.Exclamational("Some of the packages were not processed and not saved!", "Failed to Process!")
                End If
            Else
                _MyMsgBox.Informational("At least one package should be checked!", "Check a Package!")
            End If
            ' Cleared even when nothing was checked, so a signature taken for this attempt is
            ' never reused.
            _SigPlusPad.Signature_FileName = String.Empty
            SigPadWacom._SignatureForm.Signature_FileName = String.Empty
        Else
            _MyMsgBox.Exclamational("Select or type in Customer name!", "Signed By is a Required Field!")
        End If
    End Sub
    ''' <summary>
    ''' Records one package as picked up. For FedEx rows, when FedEx web and hold-at-location are
    ''' enabled, the delivery event is published first; if that fails, the row turns red and no
    ''' database update is made. The update statements are chained on one sqlUpdate, and the string
    ''' returned by the last call is what gets executed. The result is the outcome of Execute.
    ''' </summary>
    Private Function save_Package(ByVal lvItem As ListViewItem, ByVal reason As String) As Boolean
        Dim ret As Boolean

        Dim sqlU As New CommonCode.sqlUpdate
        Dim sqlcmd As String = String.Empty
        Dim lvItemWithObject = DirectCast(lvItem.Tag, _ListItemWithObject)
        ' The carrier is read from the row's first column, so a match needs the exact text
        ' "FedEx".
        If "FedEx" = lvItem.Text Then
            If _MailboxPackage.IsFedExWebEnabled Then
                If _MailboxPackage.IsFedExHALEnabled Then
                    If Not upload_FedExPackage(lvItem, reason) Then
                        lvItem.ForeColor = Drawing.Color.Red
                        Return False
                    End If
                End If
            End If
        End If

        ' The first call starts the statement and carries the package's PackageID condition; the
        ' later calls only add more columns.
        sqlU.Qry_UPDATE("PickedupBy", txtPickedupBy.Text, sqlU.TXT_, True, False, "Mailbox_Packages", "PackageID = " & lvItemWithObject.ItemID.ToString, 1)
        ' A refusal records who refused but leaves PickedupDate empty, so the package still counts
        ' as not picked up.
        If "Refused" <> reason Then
            sqlU.Qry_UPDATE("PickedupDate", DateTime.Now.ToString, sqlU.TXT_, False, False, "UNITS", "VLUID <> 0", 1)
        End If
        ' The file name on SigPadWacom._SignatureForm is preferred; the _SigPlusPad file is used
        ' only when it is empty.
        If Not String.IsNullOrEmpty(SigPadWacom._SignatureForm.Signature_FileName) Then
            sqlU.Qry_UPDATE("Signature", SigPadWacom._SignatureForm.Signature_FileName, sqlU.TXT_, False, False, "UNITS", "VLUID <> 0", 1)
        ElseIf Not String.IsNullOrEmpty(_SigPlusPad.Signature_FileName) Then
            sqlU.Qry_UPDATE("Signature", _SigPlusPad.Signature_FileName, sqlU.TXT_, False, False, "UNITS", "VLUID <> 0", 1)
        End If
        ' This last call passes True in the fifth argument and returns the finished command that
        ' is executed below.
        sqlcmd = sqlU.Qry_UPDATE("CheckOutNotes", txtCheckOutNotes.Text, sqlU.TXT_, False, True, "UNITS", "VLUID <> 0", 1)
        ret = RaldeVia_MailboxPackagesDb.Execute(sqlcmd)
        sqlU = Nothing
        lvItemWithObject = Nothing
        Return ret
    End Function
    ''' <summary>
    ''' Publishes a delivery event to FedEx for one hold-at-location package. Rows that are not
    ''' FedEx, or that do not belong to the two hold classes, return True with no web call, so they
    ''' do not block a save. The result is True only when the request succeeds and comes back with
    ''' no shipment alerts; an alert is shown to the user with the tracking number.
    ''' </summary>
    Private Function upload_FedExPackage(ByVal lvItem As ListViewItem, ByVal reason As String) As Boolean
        Dim ret As Boolean = True
        If "FedEx" = lvItem.Text Then
            If _MailboxPackage.IsFedExWebEnabled Then
                If _MailboxPackage.IsFedExHALEnabled Then
                    Dim lvItemTag = lvItem.Tag
                    Dim lvItemObject As MailboxPackageObject = lvItemTag.ItemObject
                    ' Only these two PackageClass values are reported to FedEx; any other class
                    ' returns True.
                    If lvItemObject.PackageClass = "FedEx Hold At Location" Or lvItemObject.PackageClass = "HOLD for Non-Mailbox" Then
                        Dim returnShipment As New baseWebResponse_Shipment
                        Dim returnPackage As New baseWebResponse_Package

                        ' The package fields are reused to carry the scan, the signer, the reason
                        ' and the notes, as the inline comments show.
                        returnPackage.PackageID = lvItemObject.BarCodeScan ''BarCode
                        returnPackage.TrackingNo = lvItemObject.TrackingNo  ''FedEx Tracking#
                        returnPackage.Recipient = New _baseContact
                        returnPackage.Recipient.LName = txtPickedupBy.Text  ''SignedBy: Reason
                        returnPackage.LabelCODImage = reason                '' Delivered/Returned
                        returnPackage.LabelCustomsImage = txtCheckOutNotes.Text      ''Paper Image Document Path
                        returnShipment.Packages.Add(returnPackage)

                        ' The _SigPlusPad signature file goes with the event, so it must be set
                        ' before the save loop runs.
                        If Process_PublishDeliveryEvent_Request(_SigPlusPad.Signature_FileName, returnShipment) Then  ''From Mailbox
                            ret = (returnShipment.ShipmentAlerts.Count = 0)

                            If Not ret Then
                                System.Windows.Forms.MessageBox.Show(String.Concat(returnPackage.TrackingNo, CommonCode._Controls.vbCr_, (returnShipment.ShipmentAlerts.Item(1)).ToString), "FedEx Web Server", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
                            End If
                        Else
                            ret = False
                        End If
                    End If
                End If
            End If
        End If
        Return ret
    End Function
    ''' <summary>
    ''' Returns True if any checked FedEx row's saved transfer-acceptance reply marks it
    ''' ADULT_SIGNATURE_REQUIRED. Rows with no reply file count as not requiring it, and checking
    ''' stops at the first match.
    ''' </summary>
    Private Function isAdultSignatureRequired() As Boolean
        Dim ret As Boolean = False
        For Each lvItem As ListViewItem In lvPackages.CheckedItems
            If "FedEx" = lvItem.Text Then
                If _MailboxPackage.IsFedExWebEnabled Then
                    If _MailboxPackage.IsFedExHALEnabled Then
                        ' The reply file is found by the tracking number in column 1, for example
                        ' "<Path_SaveDocXML>\TransferAcceptance_<tracking>_Reply.xml".
                        Dim replyFile As String = String.Format("{0}\TransferAcceptance_{1}_Reply.xml", FedEx_Data2XML.Path_SaveDocXML, lvItem.SubItems(1).Text)
                        If _Files.IsFileExist(replyFile, False) Then
                            Dim xmldoc As New XmlDocument
                            Dim node As String = String.Empty
                            ' With no resolver, the XmlDocument does not fetch external DTDs or
                            ' entities while loading.
                            xmldoc.XmlResolver = Nothing
                            xmldoc.Load(replyFile)
                            Dim nodeReader As New XmlNodeReader(xmldoc)
                            ' The reader's value is only compared after both BarcodeHandlings
                            ' lookups return True.
                            If _XML.NodeReader_GetValueByNodeName(nodeReader, "BarcodeHandlings", node) Then
                                If _XML.NodeReader_GetValueByNodeName(nodeReader, "BarcodeHandlings", node) Then
                                    If "ADULT_SIGNATURE_REQUIRED" = node Then
                                        ret = True
                                        Exit For
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Next
        Return ret
    End Function

    ''' <summary>
    ''' Captures a signature on the _SigPlusPad form. It requires a signer name and at least one
    ''' checked row. The file name is set before the form opens, so the form saves the image under
    ''' it. Returns True only when the form reports the image saved. A cancel clears both the file
    ''' name and the check-out notes, including any refusal reason already typed.
    ''' </summary>
    Private Function signed_bySigPlusPad() As Boolean
        Dim ret As Boolean = False
        Try
            _SigPlusPad.Signature_FileName = String.Empty
            If 0 <> txtPickedupBy.Text.Length Then
                If lvPackages.CheckedItems IsNot Nothing AndAlso 0 < lvPackages.CheckedItems.Count Then
                    ' The file is a TIFF in the signature folder, named by the current time down
                    ' to milliseconds so that successive signatures get different names.
                    _SigPlusPad.Signature_FileName = String.Format("{0}\{1}.tif", _MailboxPackage.SignatureFolder, DateTime.Now.ToString("yyyyMMddhhmmssfff"))
                    _SigPlusPad.Signature_ImageType = Imaging.ImageFormat.Tiff
                    _SigPlusPad.SigPlusPad_ShowForm()
                    If _SigPlusPad.Signature_IsSaved Then
                        ret = True
                    Else
                        ' Clearing the name stops save_Package from recording a signature that was
                        ' never saved.
                        _SigPlusPad.Signature_FileName = String.Empty
                        txtCheckOutNotes.Text = String.Empty
                    End If
                Else
                    _MyMsgBox.Informational("At least one package should be checked!", "Check a Package!")
                End If
            Else
                _MyMsgBox.Exclamational("Select or type in Customer name!", "Pickedup By is Required Field!")
                txtPickedupBy.Select()
            End If
        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to load SigPlusPad form...", "")
        End Try
        Return ret
    End Function
    ''' <summary>
    ''' Same flow as signed_bySigPlusPad but for the SigPadWacom form. It returns False with no
    ''' message when no USB pad is found, and prompts for a rejection reason when the signer
    ''' declines.
    ''' </summary>
    Private Function signed_bySigPadWacom() As Boolean
        Dim ret As Boolean = False
        Try
            Dim usbdevice As New UsbDevicesClass
            ' Zero devices skips the form entirely.
            If 0 <> usbdevice.Count Then
                SigPadWacom._SignatureForm.Signature_FileName = String.Format("{0}\{1}.tif", _MailboxPackage.SignatureFolder, DateTime.Now.ToString("yyyyMMddhhmmssfff"))
                SigPadWacom._SignatureForm.Signature_ImageType = Imaging.ImageFormat.Tiff
                If SigPadWacom._SignatureForm.SigPadWacom_ShowForm = Windows.Forms.DialogResult.OK Then
                    ret = True
                Else
                    SigPadWacom._SignatureForm.Signature_FileName = String.Empty
                    _MyMsgBox.Exclamational("Note the reason for the Rejection!", "Rejected to Sign!")
                End If
            Else
                ret = False
            End If
        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to load SigPadWacom form...", "")
        End Try
        Return ret
    End Function


    ''' <summary>
    ''' Sends a transfer-acceptance event that hands a FedEx hold package back to FedEx, using the
    ''' same carrier, setting and class checks as upload_FedExPackage. Rows that do not qualify
    ''' return True. The result is True only when the request succeeds with no shipment alerts.
    ''' </summary>
    Private Function return_FedExPackage(ByVal lvItem As ListViewItem) As Boolean
        Dim ret As Boolean = True
        If "FedEx" = lvItem.Text Then
            If _MailboxPackage.IsFedExWebEnabled Then
                If _MailboxPackage.IsFedExHALEnabled Then
                    Dim lvItemTag = lvItem.Tag
                    Dim lvItemObject As MailboxPackageObject = lvItemTag.ItemObject
                    If lvItemObject.PackageClass = "FedEx Hold At Location" Or lvItemObject.PackageClass = "HOLD for Non-Mailbox" Then
                        Dim returnShipment As New baseWebResponse_Shipment
                        Dim returnPackage As New baseWebResponse_Package

                        returnPackage.PackageID = lvItemObject.BarCodeScan ''BarCode
                        returnPackage.TrackingNo = lvItemObject.TrackingNo  ''FedEx Tracking#
                        ' IsGround comes from the database row through add_ListItem and picks the
                        ' return service code.
                        If lvItemObject.IsGround Then
                            returnPackage.ServiceCode = "FDXG"              ''Returning it to Ground
                        Else
                            returnPackage.ServiceCode = "FDXE"              ''Returning it to Express
                        End If
                        returnShipment.Packages.Add(returnPackage)

                        ' The event is sent without a signature file, unlike the delivery event.
                        If Process_TransferAcceptanceEvent_Request(returnShipment) Then  ''From Mailbox
                            ret = (returnShipment.ShipmentAlerts.Count = 0)

                            If Not ret Then
                                System.Windows.Forms.MessageBox.Show(String.Concat(returnPackage.TrackingNo, CommonCode._Controls.vbCr_, (returnShipment.ShipmentAlerts.Item(1)).ToString), "FedEx Web Server", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
                            End If
                        Else
                            ret = False
                        End If
                    End If
                End If
            End If
        End If
        Return ret
    End Function
    ''' <summary>
    ''' Records a package handed back to the carrier's driver. Rows are updated the same way as in
    ''' save_Package: only the last Qry_UPDATE string is executed, and PickedupDate is always
    ''' stamped.
    ''' </summary>
    Private Function save_ReturnedPackage(ByVal lvItem As ListViewItem) As Boolean
        Dim ret As Boolean

        Dim sqlU As New CommonCode.sqlUpdate
        Dim sqlcmd As String = String.Empty
        Dim lvItemWithObject = DirectCast(lvItem.Tag, _ListItemWithObject)

        ' A blank signer, or one containing "driver", is replaced by the carrier name plus "
        ' driver". For example, carrier column "FedEx" stores "FedEx driver"; any other name is
        ' stored unchanged.
        If String.IsNullOrEmpty(txtPickedupBy.Text) Or _Controls.Contains(txtPickedupBy.Text, "driver", False) Then
            sqlU.Qry_UPDATE("PickedupBy", String.Concat(lvItem.Text, " driver"), sqlU.TXT_, True, False, "Mailbox_Packages", "PackageID = " & lvItemWithObject.ItemID.ToString, 1)
        Else
            sqlU.Qry_UPDATE("PickedupBy", txtPickedupBy.Text, sqlU.TXT_, True, False, "Mailbox_Packages", "PackageID = " & lvItemWithObject.ItemID.ToString, 1)
        End If

        ' The default note is written into the text box itself, so it remains for the following
        ' rows in the same return loop.
        If String.IsNullOrEmpty(txtCheckOutNotes.Text) Then
            txtCheckOutNotes.Text = "Return to driver"
        End If
        sqlU.Qry_UPDATE("CheckOutNotes", txtCheckOutNotes.Text, sqlU.TXT_, False, False, "UNITS", "VLUID <> 0", 1)

        ' The final call finishes the command that Execute runs.
        sqlcmd = sqlU.Qry_UPDATE("PickedupDate", DateTime.Now.ToString, sqlU.TXT_, False, True, "UNITS", "VLUID <> 0", 1)

        ret = RaldeVia_MailboxPackagesDb.Execute(sqlcmd)
        sqlU = Nothing
        lvItemWithObject = Nothing
        Return ret
    End Function

    ''' <summary>
    ''' Makes sure the signature folder exists before capturing, then checks the checked rows out as
    ''' "Delivered" once a signature is saved.
    ''' </summary>
    Private Sub cmdSigPad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSigPad.Click
        If _Files.Create_Folder(_MailboxPackage.SignatureFolder, True) Then
            If signed_bySigPlusPad() Then pickup_And_sign("Delivered")
        End If

    End Sub

    ''' <summary>
    ''' Opens the ReturnToDriver dialog once per checked row, passing it the row, and saves each
    ''' return while the check-out notes are non-empty. Rows are removed while looping, which is why
    ''' the loop runs over a copy. Any row left checked afterwards produces the failure message
    ''' instead of clearing the form.
    ''' </summary>
    Private Sub cmdReturnToDriver_Click(sender As Object, e As EventArgs) Handles cmdReturnToDriver.Click
        Try
            If lvPackages.CheckedItems IsNot Nothing AndAlso 0 < lvPackages.CheckedItems.Count Then
                For Each lvItem As ListViewItem In New ArrayList(lvPackages.CheckedItems)
                    ReturnToDriver.lvItem = lvItem
                    ReturnToDriver.ShowDialog(Me)
                    ' An empty notes box after the dialog skips the row, leaving it checked.
                    If Not String.IsNullOrEmpty(txtCheckOutNotes.Text) Then
                        If save_ReturnedPackage(lvItem) Then
                            lvPackages.Items(lvItem.Index).Remove()
                            count_List()
                        End If
                    End If
                Next
                If lvPackages.CheckedItems IsNot Nothing AndAlso 0 = lvPackages.CheckedItems.Count Then
                    clear_Form()
                    txtPackageTrackingNo.Select()
                    _MyMsgBox.Informational("Return was processed successfully!", "Saved!")
                Else
                    _MyMsgBox.Exclamational("Some of the packages were not processed and not saved!", "Failed to Process!")
                End If
            Else
                _MyMsgBox.Informational("At least one package should be checked!", "Check a Package!")
            End If
        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to process Package Return...", "")
        End Try
    End Sub

    ''' <summary>
    ''' Records a customer's refusal. A signer name is required, the CustomerRefused dialog must
    ''' leave check-out notes, and a pad signature must be saved. The rows are then saved with the
    ''' reason "Refused", so PickedupDate stays empty.
    ''' </summary>
    Private Sub cmdRefused_Click(sender As Object, e As EventArgs) Handles cmdRefused.Click
        Try
            If Not String.IsNullOrEmpty(txtPickedupBy.Text) Then
                CustomerRefused.ShowDialog()
                CustomerRefused.Dispose()
                ' Empty notes after the dialog stop the refusal before any signature is asked for.
                If Not String.IsNullOrEmpty(txtCheckOutNotes.Text) Then
                    If _Files.Create_Folder(_MailboxPackage.SignatureFolder, True) Then
                        ' A cancelled signature also clears the notes (see signed_bySigPlusPad),
                        ' so the refusal has to be entered again.
                        If signed_bySigPlusPad() Then pickup_And_sign("Refused")
                    End If
                End If
            Else
                _MyMsgBox.Exclamational("Select or type in Customer name!", "Signed By is a Required Field!")
                txtPickedupBy.Select()
            End If
        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to open Customer Refused form...", "")
        End Try
    End Sub
End Class
