' Drives the package check-in form: a clerk enters a mailbox number, or 0 (optionally with FedEx
' Hold at Location or UPS Access Point checked) for someone without a mailbox, then scans tracking
' numbers. Each accepted scan becomes a row in lvPackages, and the row's Tag holds a
' _ListItemWithObject wrapping the full MailboxPackageObject. Leaving the mailbox box looks the
' number up, caches it in txtMailboxNo.Tag and fills the name combo with _MboxName entries, whose
' e-mail and SMS addresses later feed the notifications. add_Package detects the carrier, rejects
' duplicates in the list and in the database, builds the object from the screen and prints its
' notices at once. The Process button then prints a signature sheet, sends notifications grouped
' by recipient and saves each row, uploading qualifying FedEx packages first; rows that fail to
' save stay listed.
Imports System.Data.OleDb
Imports System.Collections.Generic
Imports System.Drawing
Imports System.Windows.Forms

Imports System.Drawing.Imaging

Imports CommonCode
Imports CommonCode._ListItemWithObject
Imports CommonCode._Controls
Imports CommonCode._Debug

Imports CommonMsgBox._MyMsgBox
Imports CommonShip._SigPlusPad
Imports HoldAtLocation._FedExHAL

Imports ReceiptPrinting._PrinterSetup
Imports EmailNotification._EmailSetup

Partial Public Class MailboxPackage
    Private userWantsToSelectCarrier As Boolean
    ''' <summary>
    ''' Folder of the packages database, set in Load. The zip-code database for address entry, the
    ''' notification templates and the e-mail setup form are all resolved against it, so it must be
    ''' set before any of those run.
    ''' </summary>
    Private gDBPath As String
    Private UPSAP_Enabled As Boolean
    Private FedExHAL_Enabled As Boolean

    ''' <summary>
    ''' Resets the entry fields between scans. With clearCustInfo True the mailbox number, name and
    ''' expiry are kept, so add_Package can leave the customer in place for the next scan. The
    ''' default False also wipes those fields, except that the mailbox number and its lookup cache
    ''' in Tag survive while a hold box is checked, because that mode pins the number at 0.
    ''' </summary>
    Private Sub clear_Form(Optional ByVal clearCustInfo As Boolean = False)
        If (Not clearCustInfo) Then
            If (Not chkFedEx_HAL.Checked And Not chkUPS_AP.Checked) Then
                Me.txtMailboxNo.Text = String.Empty
                Me.txtMailboxNo.Tag = String.Empty
            End If
            Me.txtMailboxName.Text = String.Empty
            Me.txtMailboxName.Tag = Nothing
            Me.txtExpDate.Text = String.Empty
            ' Also drops the _MboxName entries, so no earlier customer's entry stays in the list
            ' for create_PackageObject_FromScreen to take e-mail and SMS from.
            Me.txtMailboxName.Items.Clear()
        End If
        Me.txtDesc.Text = String.Empty
        Me.txtLocation.Text = String.Empty
        Me.txtPackageTrackingNo.Text = String.Empty
        Me.txtPackageTrackingNo.Tag = String.Empty
        Me.lblEmailSendStatus.Text = String.Empty
        Me.lblSMSSendStatus.Text = String.Empty

        Me.userWantsToSelectCarrier = False
        ' Focus goes to the name box only when the number is "0", the no-mailbox case where the
        ' name is typed rather than looked up. Otherwise it goes to the mailbox box, which is
        ' empty after a full clear.
        If Me.txtMailboxNo.Text = "0" Then
            Me.txtMailboxName.Select()
        Else
            Me.txtMailboxNo.Select()
        End If
    End Sub
    Private Sub clear_List()
        Me.lvPackages.Items.Clear()
    End Sub

    ''' <summary>
    ''' Stores the five print and notify check boxes in My.Settings; read_MySettings puts them back
    ''' on the next load.
    ''' </summary>
    Private Sub MailboxPackage_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        My.Settings.PrintNotice_Checked = Me.chkPrintNotices.Checked
        My.Settings.PackageLabel_Checked = Me.chkPackageLabel.Checked
        My.Settings.SignatureSheet_Checked = Me.chkSignatureSheet.Checked
        My.Settings.Email_Checked = Me.chkSendEmails.Checked
        My.Settings.SMS_Checked = Me.chkSendSMS.Checked
        My.Settings.Save()
    End Sub
    ''' <summary>
    ''' Clears the form, restores the saved options and works out gDBPath. A failure here is
    ''' reported, but Load still completes and the form opens.
    ''' </summary>
    Private Sub MailboxPackage_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            Call clear_Form()
            Call clear_List()
            Call read_MySettings()
            ' Get_DirName is given the packages database path, so gDBPath is the folder holding
            ' that database; the address form later appends \zipcodes.mdb to it.
            Me.gDBPath = CommonCode._Files.Get_DirName(DbCode.RaldeVia_MailboxPackagesDb.path2db)

            Me.ToolTip1.IsBalloon = True
            ToolTip1.SetToolTip(Me.chkFedEx_HAL, "FedEx Hold at Location")
            ToolTip1.SetToolTip(Me.chkUPS_AP, "UPS Access Point")

        Catch ex As Exception
            CommonCode._MsgBox.ErrorMessage(ex, "Failed to load " + Me.Name + " form...", "")
        End Try
    End Sub

    ''' <summary>
    ''' Reads the carrier from the option buttons in the order DHL, FedEx, UPS, USPS. When none of
    ''' those is checked it returns Other's caption even if Other itself is unchecked, as it is
    ''' after guess_Carrier gives up.
    ''' </summary>
    Private Function get_SelectedCarrier() As String
        Select Case True
            Case Me.optDHL.Checked : Return optDHL.Text
            Case Me.optFedEx.Checked : Return optFedEx.Text
            Case Me.optUPS.Checked : Return optUPS.Text
            Case Me.optUSPS.Checked : Return optUSPS.Text
            Case Else : Return Me.optOther.Text
        End Select
    End Function
    ''' <summary>
    ''' Maps a carrier string to an option button by substring tests in the order UPS, FedEx, USPS,
    ''' DHL, and the first match wins; for example "FedEx Ground" checks FedEx. A string matching
    ''' none checks Other, which guess_Carrier reads as "not recognised". "USPS" does not contain
    ''' "UPS", so the UPS test cannot catch postal strings.
    ''' </summary>
    Private Sub set_SelectedCarrier(ByVal carrier As String)
        If (_Controls.Contains(carrier, "UPS", False)) Then Me.optUPS.Checked = True : Exit Sub
        If (_Controls.Contains(carrier, "FedEx", False)) Then Me.optFedEx.Checked = True : Exit Sub
        If (_Controls.Contains(carrier, "USPS", False)) Then Me.optUSPS.Checked = True : Exit Sub
        If (_Controls.Contains(carrier, "DHL", False)) Then Me.optDHL.Checked = True : Exit Sub
        Me.optOther.Checked = True
    End Sub
    ''' <summary>
    ''' With auto detect off, isFound is always True and the carrier already picked by the user
    ''' stays. With auto detect on, an unrecognised number unchecks Other and sets isFound False, so
    ''' add_Package does not add the package, and a recognised barcode scan is cut to its tracking
    ''' number in trackingno, that is in the tracking box that add_Package passes.
    ''' </summary>
    Private Function guess_Carrier(ByRef trackingno As String, ByRef isFound As Boolean) As String
        Dim vCarrier As String = String.Empty
        Try
            If Me.chkAutoDetect.Checked Then
                vCarrier = CommonShip.BarCode.ShippingCo(trackingno)
                Call set_SelectedCarrier(vCarrier)
                If (Me.optOther.Checked()) Then
                    Exclamational("Select the Carrier Yourself!", "Cannot identify carrier!")
                    Me.optOther.Checked = False
                    isFound = False
                    Exit Try
                End If
                isFound = True
            Else
                isFound = True
            End If

        Catch ex As Exception
            ' On an exception isFound is never assigned, so it keeps the caller's value;
            ' add_Package passes False, so the package is not added.
            Call _Debug.Print_(New String() {ex.Message})
            Me.optOther.Checked = True
            Exclamational("Select the Carrier Yourself!", "Cannot identify carrier!")
            Me.optOther.Checked = False
        End Try
        ' add_Package ignores this return value and later takes the carrier from the option
        ' buttons through get_SelectedCarrier.
        Return vCarrier
    End Function
    ''' <summary>
    ''' Compares the tracking column (subitem 2) of every listed row by string equality, warns on
    ''' the first match and returns True; an empty list returns False.
    ''' </summary>
    Private Function isExist_ListItem(ByVal trackingno As String) As Boolean
        Dim isExist As Boolean = False

        For Each item As ListViewItem In Me.lvPackages.Items
            If trackingno = item.SubItems(2).Text Then
                Exclamational("This Tracking# is already in the list! If you need to edit this entry then double-click on the list entry.", "Already Scanned!")
                isExist = True
                Exit For
            End If
        Next
        Return isExist
    End Function
    ''' <summary>
    ''' Asks the packages database whether the number is already checked in, and offers to delete
    ''' that row if it is.
    ''' </summary>
    Private Function isExist_DbItem(ByVal trackingno As String) As Boolean
        Dim isExist As Boolean = DbCode.RaldeVia_MailboxPackagesDb.IsExist_TrackingNo(trackingno)
        If (isExist AndAlso DialogResult.Yes = Questional("This Tracking# is already in the database! Do you want to Delete it?", "Delete?")) Then
            ' Single quotes are doubled inside the SQL literal; for example AB'12 becomes
            ' 'AB''12'.
            Dim sqlText As String = "Delete * From Mailbox_Packages Where [TrackingNo]='" & Strings.Replace(trackingno, "'", "''") & "'"
            If DbCode.RaldeVia_MailboxPackagesDb.Execute(sqlText) Then
                Informational("Successfully!", "Deleted!")
                Me.txtPackageTrackingNo.Text = String.Empty
            End If
        End If
        ' Still returns True after a successful delete, so add_Package does not add the package in
        ' the same pass. The tracking box has been emptied and the clerk scans again.
        Return isExist
    End Function
    ''' <summary>
    ''' Appends a row with columns 0 mailbox number, 1 carrier, 2 tracking number, 3 notes and 4
    ''' location. isExist_ListItem, the notification builders and lvPackages_DoubleClick read these
    ''' positions, so the order must not change.
    ''' </summary>
    Private Function add_ListItem(ByVal package As MailboxPackageObject) As Boolean
        Dim lItem As ListViewItem = Me.lvPackages.Items.Add(package.MailboxNo)
        lItem.SubItems.Add(package.CarrierName)
        lItem.SubItems.Add(package.TrackingNo)
        lItem.SubItems.Add(package.Notes)
        lItem.SubItems.Add(package.Location)

        ' The Tag wrapper keeps the whole package object with its row; save_Package, the
        ' notification builders and lvPackages_DoubleClick cast ItemObject back to
        ' MailboxPackageObject.
        Dim lItemTag As New CommonCode._ListItemWithObject
        lItemTag.ItemID = 0
        lItemTag.ItemIndex = package.MailboxNo
        lItemTag.ItemText = package.MailboxName
        lItemTag.ItemObject = package
        lItem.Tag = lItemTag

        ' Always reports success, so add_Package goes straight on to printing.
        Return True
    End Function

    ''' <summary>
    ''' Handles one scan. It needs both a mailbox number and a tracking number, detects the carrier,
    ''' then runs the list check, the database check and the carrier result in that order. Duplicate
    ''' warnings therefore appear even for numbers whose carrier was not recognised. Returns True
    ''' only when the row was added and printed.
    ''' </summary>
    Private Function add_Package() As Boolean
        Me.lblEmailSendStatus.Text = String.Empty
        Me.lblSMSSendStatus.Text = String.Empty

        Dim vAdded As Boolean = False
        If 0 < Me.txtMailboxNo.Text.Length Then
            If 0 < Me.txtPackageTrackingNo.Text.Length Then
                ' Keeps the text exactly as scanned before guess_Carrier runs;
                ' create_PackageObject_FromScreen stores it as BarCodeScan for the FedEx upload.
                Me.txtPackageTrackingNo.Tag = Me.txtPackageTrackingNo.Text

                Dim carrierFound As Boolean = False
                ' A property passed ByRef is copied back after the call, so
                ' txtPackageTrackingNo.Text holds whatever number guess_Carrier left, and the
                ' checks below use that number.
                Call Me.guess_Carrier(Me.txtPackageTrackingNo.Text, carrierFound)

                If Not isExist_ListItem(Me.txtPackageTrackingNo.Text) Then
                    If Not isExist_DbItem(Me.txtPackageTrackingNo.Text) Then
                        If (carrierFound) Then
                            Dim vPackage As MailboxPackageObject = create_PackageObject_FromScreen()
                            If add_ListItem(vPackage) Then
                                vAdded = checkin_Package(vPackage)
                                ' Passing True keeps the mailbox and name, so several packages for
                                ' one customer can be scanned in a row.
                                If (vAdded) Then Call Me.clear_Form(True)
                            End If
                        End If
                    End If
                End If
            Else
                Exclamational("Tracking number is required to add a package to the list!", "Tracking# Required!")
            End If
        Else
            Exclamational("Mailbox number is required to add a package to the list!", "Mailbox Required!")
        End If
        Return vAdded
    End Function

    ''' <summary>
    ''' Restores the print and notify check boxes saved by MailboxPackage_FormClosing.
    ''' </summary>
    Private Sub read_MySettings()
        ' Upgrade copies user settings over from an earlier application version. Clearing the flag
        ' stops this from repeating on every load.
        If (My.Settings.UpgradeRequired) Then
            My.Settings.Upgrade()
            My.Settings.UpgradeRequired = False
        End If

        ' Setting Checked raises the CheckedChanged handlers below. A box restored as checked
        ' while its copy counts are 0 therefore opens the printer setup form during load.
        Me.chkPrintNotices.Checked = My.Settings.PrintNotice_Checked
        Me.chkPackageLabel.Checked = My.Settings.PackageLabel_Checked
        Me.chkSignatureSheet.Checked = My.Settings.SignatureSheet_Checked
        Me.chkSendEmails.Checked = My.Settings.Email_Checked
        Me.chkSendSMS.Checked = My.Settings.SMS_Checked
    End Sub
    ''' <summary>
    ''' Fills the name combo with every mailbox holder's names. Each entry is a _MboxName carrying
    ''' its own mailbox number, so picking one can switch txtMailboxNo through
    ''' txtMailboxName_SelectedIndexChanged.
    ''' </summary>
    Private Sub read_AllMailboNames()
        Me.txtMailboxName.Text = String.Empty
        ' index check
        Dim reader As Common.DbDataReader = Nothing
        ' The old entries are replaced, and the reader closed, only when Mailbox_GetNameList
        ' succeeds; on failure the previous entries stay.
        If (DbCode.RaldeViaDb.Mailbox_GetNameList(reader)) Then
            Me.txtMailboxName.Items.Clear()
            While (reader.Read)
                Dim mboxName As New _MboxName
                mboxName.MboxNo = _Convert.Null2DefaultValue(reader("MboxNo"), 0)
                mboxName.Name = _Convert.Null2DefaultValue(reader("MboxName"), "")
                mboxName.Email = _Convert.Null2DefaultValue(reader("MboxEmail"), "")
                ' The SMS address is the cell phone and the cell domain joined with no separator;
                ' dashes are stripped later, when notifications are built.
                mboxName.SMS = String.Format("{0}{1}", _Convert.Null2DefaultValue(reader("CellPhone"), ""),
                                                            _Convert.Null2DefaultValue(reader("CellDomain"), ""))
                Me.txtMailboxName.Items.Add(mboxName)
            End While
            reader.Close()
            Me.txtMailboxName.Select()
        End If
        reader = Nothing
    End Sub
    ''' <summary>
    ''' Looks up the number in txtMailboxNo, shows its rental state in txtExpDate and fills the name
    ''' combo. txtMailboxNo.Tag holds the last number looked up, so a repeat call for the same text
    ''' does no database work; clear_Form empties the Tag to force a fresh lookup.
    ''' </summary>
    Private Sub select_Mailbox()
        ' Val reads leading digits, so "12b" counts as 12 and text with no leading number counts
        ' as 0. Zero, including the "0" of no-mailbox mode, clears the names. A negative value or
        ' an unchanged number just moves on to the tracking box.
        If (Not (0d < Val(Me.txtMailboxNo.Text)) OrElse Me.txtMailboxNo.Tag = Me.txtMailboxNo.Text) Then
            If 0d = Val(Me.txtMailboxNo.Text) Then
                Me.txtMailboxName.Items.Clear()
            ElseIf String.Empty = Me.txtMailboxNo.Text Then
                Call read_AllMailboNames()
            Else
                Me.txtPackageTrackingNo.Select()
            End If
            Exit Sub
        End If
        Dim vRentDate As DateTime
        Dim vRentStatus As Boolean
        Me.txtMailboxName.Tag = Nothing
        ' Returns False when no such mailbox exists. Otherwise vRentStatus tells whether the box
        ' is rented and vRentDate gives its expiry.
        If (DbCode.RaldeViaDb.Mailbox_GetExpirationDate(CLng(Val(Me.txtMailboxNo.Text)), vRentDate, vRentStatus)) Then
            ' The Tag is set before the names load because selecting a name below raises
            ' txtMailboxName_SelectedIndexChanged. That handler writes the number back and calls
            ' this method again, and with Tag equal to Text the second call stops at the guard. If
            ' the written number differs in form, for example "007" becomes "7", one more full
            ' lookup runs before it settles.
            Me.txtMailboxNo.Tag = Me.txtMailboxNo.Text
            If (vRentStatus) Then
                ' Only the date is compared with today, so a box expiring today still shows in
                ' navy as current. The word "Expired" later decides the label printed by
                ' checkin_Package.
                If (vRentDate < Date.Today) Then
                    Me.txtExpDate.Text = String.Format("Expired on {0}", vRentDate.ToString("d"))
                    Me.txtExpDate.ForeColor = Color.Red
                Else
                    Me.txtExpDate.Text = vRentDate.ToString("d")
                    Me.txtExpDate.ForeColor = Color.Navy
                End If
                Me.txtMailboxName.Items.Clear()
                Me.txtMailboxName.Text = String.Empty

                ' index check
                Dim reader As Common.DbDataReader = Nothing
                If (DbCode.RaldeViaDb.Mailbox_GetNameList(CLng(Val(Me.txtMailboxNo.Text)), reader)) Then
                    While (reader.Read)
                        Dim mboxName As New _MboxName
                        ' The mailbox number comes from the text box rather than the reader, since
                        ' every row here belongs to that mailbox.
                        mboxName.MboxNo = Val(Me.txtMailboxNo.Text)
                        mboxName.Name = _Convert.Null2DefaultValue(reader("MboxName"), "")
                        mboxName.Email = _Convert.Null2DefaultValue(reader("MboxEmail"), "")
                        mboxName.SMS = String.Format("{0}{1}", _Convert.Null2DefaultValue(reader("CellPhone"), ""),
                                                                    _Convert.Null2DefaultValue(reader("CellDomain"), ""))
                        Me.txtMailboxName.Items.Add(mboxName)
                    End While
                    reader.Close()

                    ' Mailbox_GetName returns the main name. The loop selects the entry whose text
                    ' equals it, and the last one wins if several do.
                    Dim getMboxName As String = DbCode.RaldeViaDb.Mailbox_GetName(CType(Val(Me.txtMailboxNo.Text), Long))
                    If (0 <> getMboxName.Length) Then
                        For i As Integer = 0 To Me.txtMailboxName.Items.Count() - 1
                            If getMboxName = Me.txtMailboxName.Items(i).ToString() Then
                                Me.txtMailboxName.SelectedIndex = i
                            End If
                        Next
                    End If

                    ' When no entry matched, the first name is chosen so SelectedItem is set for
                    ' create_PackageObject_FromScreen.
                    If (String.IsNullOrEmpty(Me.txtMailboxName.Text) AndAlso 0 < Me.txtMailboxName.Items.Count) Then
                        Me.txtMailboxName.SelectedIndex = 0
                    End If
                End If
                reader = Nothing
            Else
                ' For a known but unrented box every holder's names are offered; picking one moves
                ' to that holder's mailbox through txtMailboxName_SelectedIndexChanged.
                Me.txtExpDate.Text = "Exists but Not Rented!"
                Me.txtExpDate.ForeColor = Color.Red
                Call read_AllMailboNames()
            End If
        Else
            Me.txtExpDate.Text = "Doesn't Exist!"
            Me.txtExpDate.ForeColor = Color.Red
            ' An unknown number is cached too, so leaving the box again does not repeat the
            ' lookup.
            Me.txtMailboxNo.Tag = Me.txtMailboxNo.Text
            Call read_AllMailboNames()
        End If
        Me.txtPackageTrackingNo.Select()
    End Sub

    ''' <summary>
    ''' Clearing the send-status labels once new input starts keeps an earlier run's result from
    ''' being read as this one's.
    ''' </summary>
    Private Sub txtMailboxNo_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtMailboxNo.TextChanged
        If 0 <> Me.txtMailboxNo.Text.Length Then
            Me.lblEmailSendStatus.Text = String.Empty
            Me.lblSMSSendStatus.Text = String.Empty
        End If
    End Sub
    Private Sub txtPackageTrackingNo_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtPackageTrackingNo.TextChanged
        If 0 <> Me.txtPackageTrackingNo.Text.Length Then
            Me.lblEmailSendStatus.Text = String.Empty
            Me.lblSMSSendStatus.Text = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Enter with a numeric value moves focus to the tracking box, or adds the package straight
    ''' away when a tracking number is already typed; non-numeric text is ignored. The mailbox
    ''' lookup itself happens in txtMailboxNo_LostFocus.
    ''' </summary>
    Private Sub txtMailboxNo_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtMailboxNo.KeyDown
        Try
            If (e.KeyCode = Keys.Enter) Then

                Me.Cursor = Cursors.WaitCursor

                If (IsNumeric(Me.txtMailboxNo.Text)) Then
                    If 0 = Me.txtPackageTrackingNo.Text.Length Then
                        Me.txtPackageTrackingNo.Select()
                    Else
                        add_Package()
                    End If
                End If
            End If
        Catch ex As Exception
            CommonCode._MsgBox.ErrorMessage(ex, "Failed to add Package to the list...", "")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Enter adds the package, or sends focus back to the mailbox box when that box is empty.
    ''' </summary>
    Private Sub txtPackageTrackingNo_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtPackageTrackingNo.KeyDown
        Try
            If (e.KeyCode = Keys.Enter) Then

                Me.Cursor = Cursors.WaitCursor

                If 0 = Me.txtMailboxNo.Text.Length Then
                    Me.txtMailboxNo.Select()
                Else
                    add_Package()
                    ' In no-mailbox mode ("0") clear_Form leaves focus in the name box, so focus
                    ' is pulled back here for the next scan, whether or not the add succeeded.
                    If "0" = Me.txtMailboxNo.Text Then
                        Me.txtPackageTrackingNo.Select()
                    End If
                End If
            End If
        Catch ex As Exception
            CommonCode._MsgBox.ErrorMessage(ex, "Failed to add Package to the list...", "")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' An empty mailbox box is stored as "0", meaning no mailbox, before the lookup and before
    ''' switching between the expiry display and the hold-for-pickup boxes.
    ''' </summary>
    Private Sub txtMailboxNo_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtMailboxNo.LostFocus
        Try
            If 0 = Me.txtMailboxNo.Text.Length Then
                Me.txtMailboxNo.Text = "0"
            End If

            Call select_Mailbox()
            Call Me.chkHoldForPickup_VisibleOnOff()
        Catch ex As Exception
            CommonCode._MsgBox.ErrorMessage(ex, "Failed to load Mailbox name...", "")
        End Try
    End Sub
    ''' <summary>
    ''' Moves focus to the first empty field among mailbox, description and location.
    ''' </summary>
    Private Sub txtPackageTrackingNo_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtPackageTrackingNo.LostFocus
        If 0 = Me.txtMailboxNo.Text.Length Then
            Me.txtMailboxNo.Select()
        ElseIf 0 = Me.txtDesc.Text.Length Then
            Me.txtDesc.Select()
        ElseIf 0 = Me.txtLocation.Text.Length Then
            Me.txtLocation.Select()
        End If
    End Sub
    Private Sub txtLocation_LostFocus(sender As Object, e As System.EventArgs) Handles txtLocation.LostFocus
    End Sub

    ''' <summary>
    ''' Enter opens the shared address entry form, seeded with the typed text as company name and
    ''' showing address matches.
    ''' </summary>
    Private Sub txtMailboxName_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtMailboxName.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                Dim vAddress As New CommonShip._baseContact
                Dim frmProp As New ShipAddressEntry._FormProperties(True, True, True, True, StoreOwner.Country)
                frmProp.IsShow_AddressMatches = True

                vAddress.CompanyName = Me.txtMailboxName.Text
                ' On confirmation the chosen contact is kept in the Tag, and
                ' create_PackageObject_FromScreen prefers it over the selected _MboxName for
                ' customer ID, e-mail and SMS. Cancelling clears the Tag so no earlier contact is
                ' reused.
                If ShipAddressEntry._AddressEntry.AddressEntry_ShowForm(frmProp, DbCode.RaldeViaDb.path2db, Me.gDBPath + "\zipcodes.mdb", vAddress, True) Then
                    Me.txtMailboxName.Text = vAddress.CompanyName
                    Me.txtMailboxName.Tag = vAddress
                    Me.txtPackageTrackingNo.Select()
                Else
                    Me.txtMailboxName.Tag = Nothing
                End If
            End If
        Catch ex As Exception
            CommonCode._MsgBox.ErrorMessage(ex, "Failed to load Address Entry form...", "")
        End Try
    End Sub
    ''' <summary>
    ''' The HAL box is visible only after a lookup found no positive mailbox number (see
    ''' chkHoldForPickup_VisibleOnOff), so this moves on to scanning only in no-mailbox mode.
    ''' </summary>
    Private Sub txtMailboxName_LostFocus(sender As Object, e As System.EventArgs) Handles txtMailboxName.LostFocus
        If (Me.chkFedEx_HAL.Visible) Then
            Me.txtPackageTrackingNo.Select()
        End If
    End Sub
    ''' <summary>
    ''' Capitalises names as they are typed. A lone first character is uppercased. When the caret is
    ''' at the end with nothing selected, a one-character last word (split on spaces) is uppercased,
    ''' so typing "john s" gives "John S".
    ''' </summary>
    Private Sub txtMailboxName_TextChanged(sender As Object, e As System.EventArgs) Handles txtMailboxName.TextChanged
        Try
            If 1 = Me.txtMailboxName.Text.Length Then
                Me.txtMailboxName.Text = Me.txtMailboxName.Text.ToUpper
                Me.txtMailboxName.SelectionStart = 1
            ElseIf 1 < Me.txtMailboxName.Text.Length Then
                Dim nameList As New List(Of String)
                nameList.AddRange(Me.txtMailboxName.Text.Split(" "))

                ' Acting only when the caret is at the end keeps edits in the middle of the text
                ' from making the caret jump to the end.
                If (Me.txtMailboxName.SelectionStart = Me.txtMailboxName.Text.Length And 0 = Me.txtMailboxName.SelectionLength) Then
                    If (0 < nameList.Count) Then
                        Dim lastName As String = nameList(nameList.Count - 1)
                        If (1 = lastName.Length) Then
                            Me.txtMailboxName.Text = Me.txtMailboxName.Text.Remove(Me.txtMailboxName.Text.Length - 1, 1) & lastName.ToUpper
                            Me.txtMailboxName.SelectionStart = Me.txtMailboxName.Text.Length
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Picking a name while a positive mailbox number is shown copies that name's mailbox number
    ''' into txtMailboxNo and looks it up, so choosing from the all-names list switches mailbox. In
    ''' no-mailbox mode it only moves on to the tracking box.
    ''' </summary>
    Private Sub txtMailboxName_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles txtMailboxName.SelectedIndexChanged
        Try
            If Me.txtMailboxName.SelectedItem IsNot Nothing Then
                If 0d < Val(Me.txtMailboxNo.Text) Then
                    Dim mboxName As _MboxName = CType(Me.txtMailboxName.SelectedItem, _MboxName)
                    Me.txtMailboxNo.Text = mboxName.MboxNo.ToString
                    Call select_Mailbox()
                Else
                    Me.txtPackageTrackingNo.Select()
                End If
            End If
        Catch ex As Exception
            CommonCode._MsgBox.ErrorMessage(ex, "Failed to load Mailbox Number...", "")
        End Try
    End Sub

    ''' <summary>
    ''' Sends a FedEx package through Process_TransferAcceptanceEvent_Request and then, unless it is
    ''' held at location, through Process_PublishDeliveryEvent_Request with a pad signature.
    ''' trackingNo and packageClass are ByRef, so the returned tracking number and any
    ''' reclassification flow back into save_Package's INSERT. isGround is set from the returned
    ''' service code. The result is True when the last response checked carried no shipment alerts.
    ''' </summary>
    Private Function upload_FedExPackage(ByVal barcodescan As String, ByRef trackingNo As String, ByRef packageClass As String, ByRef isGround As Boolean) As Boolean
        Dim vSent As Boolean = False

        Dim vResponse_Shipment As New CommonShip.baseWebResponse_Shipment
        Dim vResponse_Pkg As New CommonShip.baseWebResponse_Package
        ' The request carries both the raw barcode scan and the parsed tracking number.
        vResponse_Pkg.PackageID = barcodescan
        vResponse_Pkg.TrackingNo = trackingNo
        vResponse_Shipment.Packages.Add(vResponse_Pkg)

        If (Process_TransferAcceptanceEvent_Request(vResponse_Shipment)) Then
            vResponse_Pkg = vResponse_Shipment.Packages(1)
            trackingNo = vResponse_Pkg.TrackingNo
            ' A label image containing HOLD, or a checked HAL box, makes the package Hold At
            ' Location. A package classed HAL on screen but not confirmed falls back to the
            ' general non-mailbox hold, while Mailbox Holder stays unchanged.
            If (_Controls.Contains(vResponse_Pkg.LabelImage, "HOLD", False) Or Me.chkFedEx_HAL.Checked) Then
                packageClass = "FedEx Hold At Location"
            Else
                If (packageClass = "FedEx Hold At Location") Then
                    packageClass = "HOLD for Non-Mailbox"
                End If
            End If
            isGround = _Controls.Contains(vResponse_Pkg.ServiceCode, "Ground", False)
            Call _Debug.Print_(New String() {vResponse_Pkg.TrackingNo})
            Call _Debug.Print_(New String() {vResponse_Pkg.ServiceCode})
            Call _Debug.Print_(New String() {vResponse_Pkg.LabelImage})
            ' Success means the response carried no shipment alerts; the first alert is shown in a
            ' warning box together with the tracking number.
            vSent = (0 = vResponse_Shipment.ShipmentAlerts.Count)

            If (Not packageClass = "FedEx Hold At Location") Then
                If vSent Then
                    ' For the delivery event the store owner is named as recipient, with dashes
                    ' removed from the phone, so 555-123-4567 becomes 5551234567.
                    vResponse_Pkg.Recipient = New CommonShip._baseContact
                    vResponse_Pkg.Recipient.FName = StoreOwner.FName
                    vResponse_Pkg.Recipient.LName = StoreOwner.LName
                    vResponse_Pkg.Recipient.Tel = StoreOwner.Tel.Replace("-", "")
                    vResponse_Pkg.Recipient.Email = StoreOwner.Email

                    ' The signature file name is shared state. The first FedEx package in a run
                    ' prompts for a signature, and later ones reuse the saved file until
                    ' save_Packages clears it, so the pad appears once per run after a saved
                    ' signature.
                    If (String.IsNullOrEmpty(CommonShip._SigPlusPad.Signature_FileName)) Then
                        If (sign_SigPlusPad()) Then
                            If (Process_PublishDeliveryEvent_Request(CommonShip._SigPlusPad.Signature_FileName, vResponse_Shipment)) Then
                                vSent = (0 = vResponse_Shipment.ShipmentAlerts.Count)
                                If Not vSent Then
                                    MessageBox.Show(vResponse_Pkg.TrackingNo & vbCr_ & vResponse_Shipment.ShipmentAlerts(1).ToString(), "FedEx Web Server", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                End If
                            End If
                        End If
                    Else
                        If (Process_PublishDeliveryEvent_Request(CommonShip._SigPlusPad.Signature_FileName, vResponse_Shipment)) Then
                            vSent = (0 = vResponse_Shipment.ShipmentAlerts.Count)
                            If Not vSent Then
                                MessageBox.Show(vResponse_Pkg.TrackingNo & vbCr_ & vResponse_Shipment.ShipmentAlerts(1).ToString(), "FedEx Web Server", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            End If
                        End If
                    End If
                Else
                    MessageBox.Show(vResponse_Pkg.TrackingNo & vbCr_ & vResponse_Shipment.ShipmentAlerts(1).ToString(), "FedEx Web Server", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            Else
                ' Hold At Location packages stop after the acceptance event and show only a
                ' warning if that event raised alerts.
                If (Not vSent) Then
                    MessageBox.Show(vResponse_Pkg.TrackingNo & vbCr_ & vResponse_Shipment.ShipmentAlerts(1).ToString(), "FedEx Web Server", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If
        End If

        Return vSent
    End Function

    ''' <summary>
    ''' Shows the signature pad form and records a TIFF path in the shared Signature_FileName.
    ''' Returns True only when the pad reports the signature saved.
    ''' </summary>
    Public Function sign_SigPlusPad() As Boolean
        Dim vSigned As Boolean = False
        Try
            ' The file name is built inside SignatureFolder from the current time down to
            ' milliseconds.
            CommonShip._SigPlusPad.Signature_FileName = String.Format("{0}\{1}.tif", SignatureFolder, Date.Now.ToString("yyyyMMddhhmmssfff"))
            CommonShip._SigPlusPad.Signature_ImageType = ImageFormat.Tiff
            CommonShip._SigPlusPad.SigPlusPad_ShowForm()
            If (CommonShip._SigPlusPad.Signature_IsSaved) Then
                vSigned = True
            Else
                ' Resetting the name when nothing was saved makes the next FedEx upload in the run
                ' ask again.
                CommonShip._SigPlusPad.Signature_FileName = String.Empty
            End If

        Catch ex As Exception
            CommonCode._MsgBox.ErrorMessage(ex, "Failed to load SigPlusPad form...", "")
        End Try

        Return vSigned
    End Function

    ''' <summary>
    ''' Writes one list row to Mailbox_Packages. A FedEx package, when both FedEx flags are on, is
    ''' uploaded first and its row is written only if the upload succeeds. A failed upload paints
    ''' the row red and returns False, so save_Packages leaves it in the list.
    ''' </summary>
    Private Function save_Package(ByVal lvItem As ListViewItem) As Boolean
        Dim litemwo As _ListItemWithObject = CType(lvItem.Tag, _ListItemWithObject)
        Dim package As MailboxPackageObject = CType(litemwo.ItemObject, MailboxPackageObject)

        Dim resultok As Boolean
        Dim query As New CommonCode.sqlINSERT
        Dim sqlText As String = String.Empty

        ' The table name is passed only in this first call, with its fourth argument True. The
        ' finished SQL is taken only from the last call, whose fifth argument is True.
        query.Qry_INSERT("MailboxNo", package.MailboxNo.ToString, query.NUM_, True, False, _
                         "Mailbox_Packages", 1)
        query.Qry_INSERT("MailboxName", package.MailboxName, query.TXT_, False, False, "SORZHLP", 1)
        query.Qry_INSERT("CarrierName", package.CarrierName, query.TXT_, False, False, "SORZHLP", 1)

        ' The upload must come before TrackingNo and PackageClass are added, because it may
        ' replace both through its ByRef arguments. The carrier test is an exact match on "FedEx".
        If (package.CarrierName = "FedEx" AndAlso IsFedExWebEnabled AndAlso IsFedExHALEnabled) Then
            Dim isGround As Boolean = False
            If (upload_FedExPackage(package.BarCodeScan, package.TrackingNo, package.PackageClass, isGround)) Then
                ' IsGround is written only for uploaded FedEx packages.
                query.Qry_INSERT("IsGround", isGround.ToString, query.NUM_, False, False, "SORZHLP", 1)
            Else
                lvItem.ForeColor = Color.Red
                Return False
            End If
        End If

        query.Qry_INSERT("TrackingNo", package.TrackingNo, query.TXT_, False, False, "SORZHLP", 1)

        query.Qry_INSERT("PackageClass", package.PackageClass, query.TXT_, False, False, "SORZHLP", 1)
        query.Qry_INSERT("BarCodeScan", package.BarCodeScan, query.TXT_, False, False, "SORZHLP", 1)
        query.Qry_INSERT("CustomerID", package.CustomerID.ToString, query.NUM_, False, False, "SORZHLP", 1)

        ' The received date is the save time, not the scan time held in the object's ReceivedDate.
        query.Qry_INSERT("ReceivedDate", Date.Now.ToString, query.DTE_, False, False, "SORZHLP", 1)
        query.Qry_INSERT("CheckInNotes", package.Notes, query.TXT_, False, False, "SORZHLP", 1)
        query.Qry_INSERT("Location", package.Location, query.TXT_, False, False, "SORZHLP", 1)
        sqlText = query.Qry_INSERT("Clerk", Clerk, query.TXT_, False, True, "SORZHLP", 1)
        resultok = DbCode.RaldeVia_MailboxPackagesDb.Execute(sqlText)
        query = Nothing

        package = Nothing
        litemwo = Nothing
        Return resultok
    End Function

    ''' <summary>
    ''' Builds one notification entry per list row into a Collection, reading carrier, tracking
    ''' number, notes and location from columns 1 to 4; SMS addresses have their dashes removed. The
    ''' result also counts entries that were already in the collection.
    ''' </summary>
    Private Function create_EmailPackageObjects(ByRef EmailPackages As Collection, ByVal isSMS As Boolean) As Boolean
        Dim vCreated As Boolean
        For Each lvItem As ListViewItem In Me.lvPackages.Items
            Dim package As New EmailNotification._EmailPackage
            package.Carrier = lvItem.SubItems(1).Text
            package.TrackingNo = lvItem.SubItems(2).Text
            package.Notes = lvItem.SubItems(3).Text
            package.Location = lvItem.SubItems(4).Text

            Dim litemwo As _ListItemWithObject = CType(lvItem.Tag, _ListItemWithObject)
            If (Not litemwo Is Nothing AndAlso Not litemwo.ItemObject Is Nothing) Then
                Dim mboxName As _MboxName = CType(litemwo.ItemObject, _MboxName)
                package.CustomerName = mboxName.Name
                If (isSMS) Then
                    package.EmailTo = _Controls.Replace(mboxName.SMS, "-", "")
                Else
                    package.EmailTo = mboxName.Email
                End If
            End If

            EmailPackages.Add(package)
        Next
        vCreated = (0 < EmailPackages.Count)
        Return vCreated
    End Function

    ''' <summary>
    ''' Groups list rows by recipient address so each customer gets one message listing all their
    ''' packages. For rows A and B with address x and row C with address y, the result is two
    ''' groups: x holding A's and B's items, and y holding C's. Rows without a package object, or
    ''' whose address and tracking number are both already present, are skipped.
    ''' </summary>
    Private Function create_EmailPackageObjects(ByRef EmailPackages As List(Of EmailNotification._EmailMboxPackageItems), ByVal isSMS As Boolean) As Boolean
        For itemIdx As Integer = 0 To Me.lvPackages.Items.Count - 1
            Dim packageIdx As Integer = -1
            Dim lvItem As ListViewItem = Me.lvPackages.Items(itemIdx)

            ' packageIdx starts at -1 for each row. isExist_ListItem_inCollection sets it when the
            ' address is already grouped, so a row with a new number for a known address is
            ' appended to that group.
            If Not isExist_ListItem_inCollection(EmailPackages, lvItem, isSMS, packageIdx) Then
                If (-1 < packageIdx) Then
                    Dim emailPackage As EmailNotification._EmailMboxPackageItems = EmailPackages.Item(packageIdx)
                    Dim packageItem As New EmailNotification._EmailMboxPackageItem
                    packageItem.Carrier = lvItem.SubItems(1).Text
                    packageItem.TrackingNo = lvItem.SubItems(2).Text
                    packageItem.Notes = lvItem.SubItems(3).Text
                    packageItem.Location = lvItem.SubItems(4).Text
                    emailPackage.PackageItems.Add(packageItem)
                Else
                    ' The first row for an address starts a new group from the package object
                    ' itself and creates the PackageItems list that later rows append to.
                    Dim emailPackage As New EmailNotification._EmailMboxPackageItems
                    Dim litemwo As _ListItemWithObject = CType(lvItem.Tag, _ListItemWithObject)
                    If (Not litemwo Is Nothing AndAlso Not litemwo.ItemObject Is Nothing) Then
                        Dim package As MailboxPackageObject = CType(litemwo.ItemObject, MailboxPackageObject)
                        If (isSMS) Then
                            ' SMS groups go to the phone-and-domain address with dashes removed;
                            ' for example a phone part of 555-1234 becomes 5551234.
                            emailPackage.EmailTo = _Controls.Replace(package.SMS, "-", "")
                        Else
                            emailPackage.EmailTo = package.Email
                        End If
                        emailPackage.CustomerName = package.MailboxName
                        emailPackage.HTMLBody = String.Empty

                        Dim packageItem As New EmailNotification._EmailMboxPackageItem
                        packageItem.Carrier = package.CarrierName
                        packageItem.TrackingNo = package.TrackingNo
                        packageItem.Notes = package.Notes
                        packageItem.Location = package.Location

                        emailPackage.PackageItems = New List(Of EmailNotification._EmailMboxPackageItem)
                        emailPackage.PackageItems.Add(packageItem)
                        EmailPackages.Add(emailPackage)
                    End If
                End If
            End If
        Next

        Return (0 < EmailPackages.Count)
    End Function

    ''' <summary>
    ''' Returns True, meaning skip, when the row has no package object, or when its address already
    ''' has a group and its tracking number already appears in any group. index is set to the
    ''' matching group whenever the address is found.
    ''' </summary>
    Private Function isExist_ListItem_inCollection(ByVal EmailPackages As List(Of EmailNotification._EmailMboxPackageItems), ByVal lvItem As ListViewItem, ByVal isSMS As Boolean, ByRef index As Integer) As Boolean
        Dim litemwo As _ListItemWithObject = CType(lvItem.Tag, _ListItemWithObject)

        If (Not litemwo Is Nothing AndAlso Not litemwo.ItemObject Is Nothing) Then

            Dim package As MailboxPackageObject = CType(litemwo.ItemObject, MailboxPackageObject)
            Dim emailto As String = String.Empty
            If (isSMS) Then
                emailto = _Controls.Replace(package.SMS, "-", "")
            Else
                emailto = package.Email
            End If
            ' AndAlso runs the address test first, so index is set even when the tracking test
            ' then returns False.
            Return (isExist_EmailTo_inCollection(EmailPackages, emailto, index) AndAlso
                        isExist_TrackingNo_inCollection(EmailPackages, package.TrackingNo))
        End If

        Return True
    End Function
    ''' <summary>
    ''' Linear search for the first group whose EmailTo matches exactly; index is left untouched
    ''' when none matches.
    ''' </summary>
    Private Function isExist_EmailTo_inCollection(ByVal EmailPackages As List(Of EmailNotification._EmailMboxPackageItems), ByVal emailTo As String, ByRef index As Integer) As Boolean
        For i As Integer = 0 To (EmailPackages.Count - 1)
            Dim emailPackage As EmailNotification._EmailMboxPackageItems = EmailPackages.Item(i)
            If Not (emailPackage Is Nothing) AndAlso (emailPackage.EmailTo = emailTo) Then
                index = i
                Return True
            End If
        Next

        Return False
    End Function
    ''' <summary>
    ''' Searches the items of every group, not only those of the matching address.
    ''' </summary>
    Private Function isExist_TrackingNo_inCollection(ByVal EmailPackages As List(Of EmailNotification._EmailMboxPackageItems), ByVal trackingNo As String) As Boolean
        For Each emailPackage As EmailNotification._EmailMboxPackageItems In EmailPackages
            For Each package As EmailNotification._EmailMboxPackageItem In emailPackage.PackageItems
                If Not (package Is Nothing) AndAlso (package.TrackingNo = trackingNo) Then
                    Return True
                End If
            Next
        Next

        Return False
    End Function

    ''' <summary>
    ''' Saves every row, removes each one that saved, and returns True when none are left.
    ''' </summary>
    Private Function save_Packages() As Boolean

        ' Iterating over a copy lets rows be removed from lvPackages inside the loop without
        ' breaking the enumeration.
        For Each lvItem As ListViewItem In New ArrayList(Me.lvPackages.Items)
            If (save_Package(lvItem)) Then
                Me.lvPackages.Items(lvItem.Index).Remove()
            End If
        Next

        ' Clearing the signature file here ends its reuse, so the next Process run asks for a new
        ' signature.
        CommonShip._SigPlusPad.Signature_FileName = String.Empty
        Return (0 = Me.lvPackages.Items.Count)
    End Function

    ''' <summary>
    ''' Builds the package from the entry fields. The carrier comes from the option buttons, and
    ''' BarCodeScan comes from the raw scan stored in the tracking box's Tag.
    ''' </summary>
    Private Function create_PackageObject_FromScreen() As MailboxPackageObject
        Dim package As New MailboxPackageObject

        With package
            .MailboxNo = Val(Me.txtMailboxNo.Text)
            .MailboxName = Me.txtMailboxName.Text
            .CarrierName = get_SelectedCarrier()
            .TrackingNo = Me.txtPackageTrackingNo.Text
            .ReceivedDate = Date.Now
            .PickedupBy = String.Empty
            .PickedupDate = Nothing
            .Notes = Me.txtDesc.Text
            .Location = Me.txtLocation.Text
            .BarCodeScan = Me.txtPackageTrackingNo.Tag
            ' Contact details come from the address form's contact when one was chosen, otherwise
            ' from the selected _MboxName; with neither, e-mail and SMS stay unset.
            If (Not Me.txtMailboxName.Tag Is Nothing) Then
                Dim _Customer As CommonShip._baseContact = CType(Me.txtMailboxName.Tag, CommonShip._baseContact)
                .CustomerID = _Customer.ContactID
                .Email = _Customer.Email
                .SMS = String.Format("{0}{1}", _Customer.CellPhone, _Customer.CellDomain)
            ElseIf (Me.txtMailboxName.SelectedItem IsNot Nothing) Then
                Dim mboxName As _MboxName = CType(Me.txtMailboxName.SelectedItem, _MboxName)
                .Email = mboxName.Email
                .SMS = mboxName.SMS
            End If

            ' A positive mailbox number means Mailbox Holder. With 0 the hold boxes decide and UPS
            ' Access Point is tested first, though chkHoldForPickup_CheckedChanged keeps at most
            ' one of them checked.
            If (0 < .MailboxNo) Then
                .PackageClass = "Mailbox Holder"
            Else
                If (Me.chkUPS_AP.Checked) Then
                    .PackageClass = "UPS Access Point"
                ElseIf (Me.chkFedEx_HAL.Checked) Then
                    .PackageClass = "FedEx Hold At Location"
                Else
                    .PackageClass = "HOLD for Non-Mailbox"
                End If
            End If
        End With

        Return package
    End Function

    ''' <summary>
    ''' Runs the checked steps in order: signature sheet, e-mail notices, SMS notices, then saving.
    ''' Every listed row is included in the notices before any save, so a row that then fails to
    ''' save has already been notified. The result is True only when every row was saved.
    ''' </summary>
    Private Function process_Packages() As Boolean
        Me.lblEmailSendStatus.Text = String.Empty
        Me.lblSMSSendStatus.Text = String.Empty

        If Me.chkSignatureSheet.Checked Then
            Call Print_SignatureSheet_Report(Me.lvPackages)
        End If

        If Me.chkSendEmails.Checked Then
            ' The store owner is handed to the e-mail module before each send.
            EmailNotification._EmailSetup.StoreOwner = StoreOwner
            Dim emailPackages As New List(Of EmailNotification._EmailMboxPackageItems)

            If (create_EmailPackageObjects(emailPackages, False)) Then
                ' The e-mail body uses the .rtf template and the SMS the .txt template, both
                ' looked up under gDBPath; the send result is shown in the status label.
                Call Me.set_EmailSendStatus(EmailNotification._EmailSetup.Send_NotificationEmail(emailPackages, "You have a package in your Mailbox.rtf", Me.gDBPath))
            End If
            emailPackages.Clear()
            emailPackages = Nothing
        End If

        ' SMS messages go through the same e-mail sender, addressed to each customer's
        ' phone-and-domain address.
        If Me.chkSendSMS.Checked Then
            EmailNotification._EmailSetup.StoreOwner = StoreOwner
            Dim emailPackages As New List(Of EmailNotification._EmailMboxPackageItems)

            If (create_EmailPackageObjects(emailPackages, True)) Then
                Call Me.set_SMSSendStatus(EmailNotification._EmailSetup.Send_NotificationEmail(emailPackages, "You have a package in your Mailbox.txt", Me.gDBPath))
            End If
        End If

        Call save_Packages()
        Return (0 = Me.lvPackages.Items.Count)
    End Function

    Private Sub set_EmailSendStatus(ByVal isok As Boolean)
        If (isok) Then
            Me.lblEmailSendStatus.ForeColor = Color.Green
            Me.lblEmailSendStatus.Text = "Email Successful !!!"
        Else
            Me.lblEmailSendStatus.ForeColor = Color.Red
            Me.lblEmailSendStatus.Text = "Failed to Email ..."
        End If
    End Sub
    Private Sub set_SMSSendStatus(ByVal isok As Boolean)
        If (isok) Then
            Me.lblSMSSendStatus.ForeColor = Color.Green
            Me.lblSMSSendStatus.Text = "SMS Successful !!!"
        Else
            Me.lblSMSSendStatus.ForeColor = Color.Red
            Me.lblSMSSendStatus.Text = "Failed to SMS ..."
        End If
    End Sub

    ' << PRINTERS >>
    Private Function checkin_Package(ByVal package As MailboxPackageObject) As Boolean
        ' Printing happens at scan time. A notice prints both a receipt notice and a notice label,
        ' and the package label is told whether txtExpDate shows an expired box. Returns True in
        ' every case, so add_Package clears the form after printing.
        Dim vIsAdded As Boolean = False
        If (Me.chkPrintNotices.Checked) Then
            Print_PackageNotice(package)
            Print_PackageNotice_Label(package)
        End If
        If (Me.chkPackageLabel.Checked) Then
            Print_PackageLabel_v1(package, _Controls.Contains(Me.txtExpDate.Text, "Expired", False))
        End If
        package = Nothing
        vIsAdded = True
        Return vIsAdded
    End Function

    ''' <summary>
    ''' Loads the shared receipt and label printer names and this job's copy counts into job, opens
    ''' the printer setup form, and saves the values only when they were applied there.
    ''' </summary>
    Private Sub setup_Printer_PrintNotice()
        job = New ReceiptPrinting._PrinterForAJob
        With job
            .JobName = Me.chkPrintNotices.Text
            .ReceiptPrinter_Enabled = True
            ' Printer names are shared settings, so changing the label printer here also changes
            ' it for package labels; copy counts are kept per job.
            .ReceiptPrinter_Name = My.Settings.Job_ReceiptPrinter_Name
            .ReceiptPrinter_Copies = My.Settings.JobPrintNotice_ReceiptPrinter_Copies
            .LabelPrinter_Enabled = True
            .LabelPrinter_Name = My.Settings.Job_LabelPrinter_Name
            .LabelPrinter_Copies = My.Settings.JobPrintNotice_LabelPrinter_Copies
        End With

        Call Open_PrinterSetupForm()
        With job
            If (.IsApplySettings) Then
                My.Settings.Job_ReceiptPrinter_Name = .ReceiptPrinter_Name
                My.Settings.JobPrintNotice_ReceiptPrinter_Copies = .ReceiptPrinter_Copies

                My.Settings.Job_LabelPrinter_Name = .LabelPrinter_Name
                My.Settings.JobPrintNotice_LabelPrinter_Copies = .LabelPrinter_Copies
                My.Settings.Save()
            End If
        End With
        job = Nothing
    End Sub
    ''' <summary>
    ''' Same pattern for the package label job, which uses only the label printer.
    ''' </summary>
    Private Sub setup_Printer_PackageLabel()
        job = New ReceiptPrinting._PrinterForAJob
        With job
            .JobName = Me.chkPackageLabel.Text
            .LabelPrinter_Enabled = True
            .LabelPrinter_Name = My.Settings.Job_LabelPrinter_Name
            .LabelPrinter_Copies = My.Settings.JobPackageLabel_LabelPrinter_Copies
        End With

        Call Open_PrinterSetupForm()
        With job
            If (.IsApplySettings) Then
                My.Settings.Job_LabelPrinter_Name = .LabelPrinter_Name
                My.Settings.JobPackageLabel_LabelPrinter_Copies = .LabelPrinter_Copies
                My.Settings.Save()
            End If
        End With
        job = Nothing
    End Sub
    ''' <summary>
    ''' Same pattern for the signature sheet, which prints on the laser printer.
    ''' </summary>
    Private Sub setup_Printer_SignatureSheet()
        job = New ReceiptPrinting._PrinterForAJob
        With job
            .JobName = Me.chkSignatureSheet.Text
            .LaserPrinter_Enabled = True
            .LaserPrinter_Name = My.Settings.Job_LaserPrinter_Name
            .LaserPrinter_Copies = My.Settings.JobSignatureSheet_LaserPrinter_Copies
        End With

        Call Open_PrinterSetupForm()
        With job
            If (.IsApplySettings) Then
                My.Settings.Job_LaserPrinter_Name = .LaserPrinter_Name
                My.Settings.JobSignatureSheet_LaserPrinter_Copies = .LaserPrinter_Copies
                My.Settings.Save()
            End If
        End With
        job = Nothing
    End Sub

    ''' <summary>
    ''' Starts the next customer with a full clear; in no-mailbox mode the "0" stays.
    ''' </summary>
    Private Sub cmdNextMailbox_Click(sender As System.Object, e As System.EventArgs) Handles cmdNextMailbox.Click
        Try
            Me.Cursor = Cursors.WaitCursor

            Call clear_Form()
        Catch ex As Exception
            CommonCode._MsgBox.ErrorMessage(ex, "Failed to add Package to the list...", "")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Adds the current scan, or sends focus to the mailbox box when no number is entered. The
    ''' button and its picture share this handler.
    ''' </summary>
    Private Sub cmdNextTracking_Click(sender As System.Object, e As System.EventArgs) Handles cmdNextTracking.Click, picNextTracking.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            If 0 = Me.txtMailboxNo.Text.Length Then
                Me.txtMailboxNo.Select()
                Exit Try
            End If

            Call add_Package()
        Catch ex As Exception
            CommonCode._MsgBox.ErrorMessage(ex, "Failed to add Package to the list...", "")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Removes the first selected row from the list only; the database is not touched.
    ''' </summary>
    Private Sub cmdClearCurrent_Click(sender As System.Object, e As System.EventArgs) Handles cmdClearCurrent.Click
        Try
            If Not (Me.lvPackages.SelectedItems Is Nothing) And 0 < Me.lvPackages.SelectedItems.Count Then
                Me.lvPackages.Items(Me.lvPackages.SelectedItems(0).Index).Remove()
            End If
        Catch ex As Exception
            CommonCode._MsgBox.ErrorMessage(ex, "Failed to delete currently selected Package from the form...", "")
        End Try
    End Sub
    Private Sub cmdExit_Click(sender As System.Object, e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs process_Packages and reports whether every row was saved; unsaved rows stay listed for
    ''' another try.
    ''' </summary>
    Private Sub cmdProcess_Click(sender As System.Object, e As System.EventArgs) Handles cmdProcess.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            If (process_Packages()) Then
                Informational("All packages were saved and processed successfully!", "Saved and Processed!")
            Else
                Exclamational("Some of the packages were not processed and not saved!" & Environment.NewLine &
                              "Uncheck some processing options and try again...", "Failed to Process!")
            End If
        Catch ex As Exception
            CommonCode._MsgBox.ErrorMessage(ex, "Failed to process currently selected Package...", "")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub cmdPrinterSetup_PrintNotice_Click(sender As System.Object, e As System.EventArgs) Handles cmdPrinterSetup_PrintNotice.Click
        Try
            Call setup_Printer_PrintNotice()
        Catch ex As Exception
            CommonCode._MsgBox.ErrorMessage(ex, "Failed to open Printer Setup form...", "")
        End Try
    End Sub
    Private Sub cmdPrinterSetup_PackageLabel_Click(sender As System.Object, e As System.EventArgs) Handles cmdPrinterSetup_PackageLabel.Click
        Try
            Call setup_Printer_PackageLabel()
        Catch ex As Exception
            CommonCode._MsgBox.ErrorMessage(ex, "Failed to open Printer Setup form...", "")
        End Try
    End Sub
    Private Sub cmdPrinterSetup_SignatureSheet_Click(sender As System.Object, e As System.EventArgs) Handles cmdPrinterSetup_SignatureSheet.Click
        Try
            Call setup_Printer_SignatureSheet()
        Catch ex As Exception
            CommonCode._MsgBox.ErrorMessage(ex, "Failed to open Printer Setup form...", "")
        End Try
    End Sub

    Private Sub cmdEmailSetup_Click(sender As System.Object, e As System.EventArgs) Handles cmdEmailSetup.Click
        Try
            Call Open_EmailSetupForm(Me.gDBPath)
        Catch ex As Exception
            CommonCode._MsgBox.ErrorMessage(ex, "Failed to open Email Setup form...", "")
        End Try
    End Sub

    ''' <summary>
    ''' Checking the box while both the receipt and the label copy counts are 0 opens the printer
    ''' setup form for this job.
    ''' </summary>
    Private Sub chkPrintNotices_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkPrintNotices.CheckedChanged
        Try
            If (Me.chkPrintNotices.Checked AndAlso 0 = My.Settings.JobPrintNotice_ReceiptPrinter_Copies AndAlso 0 = My.Settings.JobPrintNotice_LabelPrinter_Copies) Then
                Call setup_Printer_PrintNotice()
            End If
        Catch ex As Exception
            CommonCode._MsgBox.ErrorMessage(ex, "Failed to open Printer Setup form...", "")
        End Try
    End Sub
    ''' <summary>
    ''' Same rule for package labels, keyed on the label copy count alone.
    ''' </summary>
    Private Sub chkPackageLabel_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkPackageLabel.CheckedChanged
        Try
            If (Me.chkPackageLabel.Checked AndAlso 0 = My.Settings.JobPackageLabel_LabelPrinter_Copies) Then
                Call setup_Printer_PackageLabel()
            End If
        Catch ex As Exception
            CommonCode._MsgBox.ErrorMessage(ex, "Failed to open Printer Setup form...", "")
        End Try
    End Sub
    Private Sub chkSignatureSheet_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkSignatureSheet.CheckedChanged
        Try
            If (Me.chkSignatureSheet.Checked AndAlso 0 = My.Settings.JobSignatureSheet_LaserPrinter_Copies) Then
                Call setup_Printer_SignatureSheet()
            End If
        Catch ex As Exception
            CommonCode._MsgBox.ErrorMessage(ex, "Failed to open Printer Setup form...", "")
        End Try
    End Sub

    ''' <summary>
    ''' Moves a listed package back into the entry fields for editing and removes its row. Pressing
    ''' Enter then re-adds it through add_Package, with all checks and printing.
    ''' </summary>
    Private Sub lvPackages_DoubleClick(sender As Object, e As System.EventArgs) Handles lvPackages.DoubleClick
        Try
            If Not (Me.lvPackages.SelectedItems Is Nothing) AndAlso 0 < Me.lvPackages.SelectedItems.Count Then
                Dim item As ListViewItem = Me.lvPackages.SelectedItems(0)
                Me.txtMailboxNo.Text = item.Text
                set_SelectedCarrier(item.SubItems(1).Text)
                Dim litemwo As _ListItemWithObject = CType(item.Tag, _ListItemWithObject)
                Dim package As MailboxPackageObject = CType(litemwo.ItemObject, MailboxPackageObject)
                ' The raw scan is preferred over the stored tracking number, so carrier detection
                ' sees the original input again.
                If (Not package Is Nothing AndAlso Not String.IsNullOrEmpty(package.BarCodeScan)) Then
                    Me.txtPackageTrackingNo.Text = package.BarCodeScan
                Else
                    Me.txtPackageTrackingNo.Text = item.SubItems(2).Text
                End If
                Me.txtDesc.Text = item.SubItems(3).Text
                Me.txtLocation.Text = item.SubItems(4).Text

                ' select_Mailbox reloads the name list for the restored number, and the saved name
                ' then overrides whatever it selected.
                Call select_Mailbox()
                If (Not package Is Nothing) Then Me.txtMailboxName.Text = package.MailboxName
                ' The row must go, or add_Package's list check would reject the re-added tracking
                ' number as a duplicate.
                Me.lvPackages.Items(item.Index).Remove()
            End If

        Catch ex As Exception
            CommonCode._MsgBox.ErrorMessage(ex, "Failed to bring out Package entry...", "")
        End Try
    End Sub

    ''' <summary>
    ''' Any click on a carrier option turns auto-detect off, so guess_Carrier keeps the clerk's
    ''' choice.
    ''' </summary>
    Private Sub optCarrier_Click(sender As Object, e As System.EventArgs) Handles optDHL.Click, optFedEx.Click, optOther.Click, optUPS.Click, optUSPS.Click
        Me.chkAutoDetect.Checked = False
    End Sub

    ''' <summary>
    ''' Keeps FedEx HAL and UPS AP mutually exclusive, selects the matching carrier, and switches
    ''' the mailbox group between hold-for-pickup and normal entry.
    ''' </summary>
    Private Sub chkHoldForPickup_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkUPS_AP.CheckedChanged, chkFedEx_HAL.CheckedChanged
        Dim chk As CheckBox = CType(sender, CheckBox)
        ' Matching is by check box caption, so renaming "FedEx HAL" or "UPS AP" stops this branch.
        ' Unchecking the other box re-enters this handler, and the final state is computed from
        ' both boxes.
        If (chk.Text = "FedEx HAL" AndAlso chk.Checked) Then
            Me.chkUPS_AP.Checked = False
            Me.optFedEx.Checked = True
        ElseIf (chk.Text = "UPS AP" AndAlso chk.Checked) Then
            Me.chkFedEx_HAL.Checked = False
            Me.optUPS.Checked = True
        End If

        Dim onoff As Boolean = Me.chkUPS_AP.Checked Or Me.chkFedEx_HAL.Checked
        ' The expiry fields are hidden whenever either hold box is shown.
        Me.lblExpDate.Visible = Not (Me.chkUPS_AP.Visible Or Me.chkFedEx_HAL.Visible)
        Me.txtExpDate.Visible = Me.lblExpDate.Visible
        If (onoff) Then
            grbEnterMailbox.Text = "Hold for Customer Pickup:"
            ' Hold mode fixes the mailbox number at 0, which create_PackageObject_FromScreen turns
            ' into a hold class. With both boxes unchecked the number is emptied and entry returns
            ' to the mailbox box.
            Me.txtMailboxNo.Text = "0"
            Me.txtPackageTrackingNo.Select()
        Else
            grbEnterMailbox.Text = "Enter Mailbox:"
            Me.txtMailboxNo.Text = String.Empty
            Me.txtMailboxNo.Select()
        End If
    End Sub
    ''' <summary>
    ''' Shows the expiry fields for a positive mailbox number and the hold-for-pickup boxes
    ''' otherwise; "15" shows the expiry, while "0" shows the boxes.
    ''' </summary>
    Private Sub chkHoldForPickup_VisibleOnOff()
        Me.lblExpDate.Visible = 0d < Val(Me.txtMailboxNo.Text)
        Me.txtExpDate.Visible = Me.lblExpDate.Visible
        Me.chkUPS_AP.Visible = Not Me.lblExpDate.Visible
        Me.chkFedEx_HAL.Visible = Not Me.lblExpDate.Visible
    End Sub


    ''' <summary>
    ''' Shows the reports form modally and then disposes it; VB creates a fresh default instance on
    ''' the next click.
    ''' </summary>
    Private Sub cmdReports_Click(sender As Object, e As System.EventArgs) Handles cmdReports.Click
        Try
            Call PackageReports.ShowDialog(Me)
            Call PackageReports.Dispose()
        Catch ex As Exception
            CommonCode._MsgBox.ErrorMessage(ex, "Failed to load the form...", "")
        End Try

    End Sub

End Class
