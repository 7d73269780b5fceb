' A Windows form for looking up a mailbox by number or renter name, showing its rental expiry, and
' sending its holder a "letter in your mailbox" notice by email, SMS or both. Lookups start from
' the number box (Enter or losing focus) or from a pick in the name list, and all of them run
' through select_Mailbox, which fills the name list with _MboxName items. Sending wraps the
' selected item in a package object and passes it, with a message file name and the database
' folder, to _EmailSetup.Send_NotificationEmail. The number box's Tag holds the last number looked
' up, so repeated triggers for the same number skip the database. The two checkbox states are
' saved to user settings on close and restored on load.
Imports CommonCode
Imports DbCode
Imports CommonMsgBox
Imports CommonShip
Imports EmailNotification
Imports System.Data.OleDb
Imports CommonCode._Convert

Public Class EmailBoxHolder

    ''' <summary>
    ''' Folder of the mailbox packages database, set on Load and passed to every send and to the
    ''' setup form; empty until Load has run.
    ''' </summary>
    Private gDBPath As String

    ''' <summary>
    ''' Always clears the number, its Tag and the name list; with isClearStatus False the expiry and
    ''' send results stay visible after an Enter-key send.
    ''' </summary>
    Private Sub clear_Form(ByVal isClearStatus As Boolean)
        txtMailboxNo.Text = String.Empty
        txtMailboxName.Items.Clear()
        ' Needed because select_Mailbox skips any number equal to the Tag, so without it
        ' re-entering the same box after a reset would do nothing.
        txtMailboxNo.Tag = String.Empty
        If (isClearStatus) Then
            txtMailboxName.Text = String.Empty
            txtExpDate.Text = String.Empty
            lblEmailSendStatus.Text = String.Empty
            lblSMSSendStatus.Text = String.Empty
        End If
        txtMailboxNo.Select()
    End Sub

    Private Sub EmailBoxHolder_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Try
            My.Settings.SMS_Checked_MbHolder = chkSendSMS.Checked
            My.Settings.Email_Checked_MbHolder = chkSendEmail.Checked
            My.Settings.Save()

        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to save form settings...", "")
        End Try

    End Sub

    Private Sub EmailBoxHolder_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            Call clear_Form(True)
            ' Copied before any send so the notification code has the store owner.
            _EmailSetup.StoreOwner = _MailboxPackage.StoreOwner
            ' Only the directory part of the database path is kept.
            gDBPath = _Files.Get_DirName(RaldeVia_MailboxPackagesDb.path2db)
            chkSendSMS.Checked = My.Settings.SMS_Checked_MbHolder
            chkSendEmail.Checked = My.Settings.Email_Checked_MbHolder

        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to load " & Me.Name() & " form...", "")
        End Try

    End Sub

    ''' <summary>
    ''' Fills the name list with every holder from the no-argument name query; if that query returns
    ''' False, the list keeps its old items, though the text and status labels are still cleared.
    ''' </summary>
    Private Sub read_AllMailboNames()
        txtMailboxName.Text = String.Empty
        Dim odr As Common.DbDataReader = Nothing

        If (RaldeViaDb.Mailbox_GetNameList(odr)) Then
            txtMailboxName.Items.Clear()

            Do While odr.Read()
                Dim oItem As New _MboxName
                oItem.MboxNo = _Convert.Null2DefaultValue(odr("MboxNo"), 0)
                oItem.Name = _Convert.Null2DefaultValue(odr("MboxName"), "")
                oItem.Email = _Convert.Null2DefaultValue(odr("MboxEmail"), "")
                ' Phone and domain are joined with no separator, so any separator must already be
                ' in the stored domain; dashes are stripped later when the package is built.
                oItem.SMS = _Convert.Null2DefaultValue(odr("CellPhone"), "") & _Convert.Null2DefaultValue(odr("CellDomain"), "")
                txtMailboxName.Items.Add(oItem)
            Loop
            odr.Close()

            txtMailboxName.Select()
        End If

        odr = Nothing
        lblEmailSendStatus.Text = String.Empty
        lblSMSSendStatus.Text = String.Empty

    End Sub

    ''' <summary>
    ''' Numeric text that differs from the Tag leads to one of three results: rented (expiry plus
    ''' that box's names), existing but not rented, or missing (both show the full list). Empty text
    ''' shows the full list, and other non-numeric text changes nothing.
    ''' </summary>
    Private Sub select_Mailbox()
        Dim ExpDate As DateTime
        Dim isRented As Boolean
        Dim mboxName As String

        If (IsNumeric(txtMailboxNo.Text) AndAlso Not (txtMailboxNo.Tag = txtMailboxNo.Text)) Then
            If (RaldeViaDb.Mailbox_GetExpirationDate(Val(txtMailboxNo.Text), ExpDate, isRented)) Then
                ' Set before the list is refilled, so the SelectedIndexChanged fired below
                ' re-enters this method and leaves at the Tag check instead of looping.
                txtMailboxNo.Tag = txtMailboxNo.Text

                ' A box that exists but is not rented gets the full renter list, and nothing is
                ' selected.
                If (isRented) Then

                    ' Only dates before today count as expired; a box expiring today shows in
                    ' navy.
                    If (ExpDate < DateTime.Today) Then
                        txtExpDate.Text = String.Format("Expired on {0}", ExpDate.ToString("d"))
                        txtExpDate.ForeColor = Color.Red
                    Else
                        txtExpDate.Text = ExpDate.ToString("d")
                        txtExpDate.ForeColor = Color.Navy
                    End If

                    txtMailboxName.Items.Clear()
                    txtMailboxName.Text = String.Empty
                    Dim odr As Common.DbDataReader = Nothing

                    If (RaldeViaDb.Mailbox_GetNameList(Val(txtMailboxNo.Text), odr)) Then

                        Do While odr.Read()
                            Dim oItem As New _MboxName
                            ' The number comes from the text box, not the row, since this query is
                            ' already limited to that box.
                            oItem.MboxNo = Val(txtMailboxNo.Text)
                            oItem.Name = _Convert.Null2DefaultValue(odr("MboxName"), "")
                            oItem.Email = _Convert.Null2DefaultValue(odr("MboxEmail"), "")
                            oItem.SMS = _Convert.Null2DefaultValue(odr("CellPhone"), "") & _Convert.Null2DefaultValue(odr("CellDomain"), "")
                            txtMailboxName.Items.Add(oItem)
                        Loop
                        odr.Close()

                        mboxName = RaldeViaDb.Mailbox_GetName(Val(txtMailboxNo.Text))

                        ' Selects the item whose ToString text equals the box's stored name; the
                        ' loop does not stop, so with duplicate names the last match wins.
                        If (0 <> mboxName.Length) Then
                            Dim index As Integer

                            For index = 0 To txtMailboxName.Items.Count - 1

                                If (mboxName = txtMailboxName.Items(index).ToString()) Then
                                    txtMailboxName.SelectedIndex = index
                                End If

                            Next

                        End If

                        ' Fallback when nothing matched, for example three names and none equal to
                        ' the stored one, in which case index 0 is chosen.
                        If (String.IsNullOrEmpty(txtMailboxName.Text) AndAlso 0 < txtMailboxName.Items.Count) Then
                            txtMailboxName.SelectedIndex = 0
                        End If

                    End If

                    odr = Nothing
                Else
                    ' The Tag stays set here, so losing focus again on the same number does not
                    ' repeat the query.
                    txtExpDate.Text = "Exists but Not Rented!"
                    txtExpDate.ForeColor = Color.Red
                    Call read_AllMailboNames()
                End If

            Else
                txtExpDate.Text = "Doesn't Exist!"
                txtExpDate.ForeColor = Color.Red
                ' Tag is set even for a missing box, so the same bad number is not queried again
                ' on each trigger.
                txtMailboxNo.Tag = txtMailboxNo.Text
                Call read_AllMailboNames()
            End If

        ElseIf (String.Empty = txtMailboxNo.Text) Then
            ' An emptied number box brings back the full holder list.
            Call read_AllMailboNames()
        End If

    End Sub


    ''' <summary>
    ''' Ends with focus in the number box. A focus change away from the number box runs
    ''' select_Mailbox through LostFocus, which does nothing while the text still matches the Tag.
    ''' </summary>
    Private Sub set_EmailSendStatus(ByVal isok As Boolean)

        If (isok) Then
            lblEmailSendStatus.ForeColor = Color.Green
            lblEmailSendStatus.Text = "Successful !!!"
        Else
            lblEmailSendStatus.ForeColor = Color.Red
            lblEmailSendStatus.Text = "Failed ..."
        End If

        txtMailboxName.Select()
        txtMailboxNo.Select()

    End Sub

    ''' <summary>
    ''' Same as the email version, but for the SMS label.
    ''' </summary>
    Private Sub set_SMSSendStatus(ByVal isok As Boolean)

        If (isok) Then
            lblSMSSendStatus.ForeColor = Color.Green
            lblSMSSendStatus.Text = "Successful !!!"
        Else
            lblSMSSendStatus.ForeColor = Color.Red
            lblSMSSendStatus.Text = "Failed ..."
        End If

        txtMailboxName.Select()
        txtMailboxNo.Select()

    End Sub

    ''' <summary>
    ''' Collection overload, chosen by the SMS sender. Callers must have a _MboxName selected. The
    ''' result is True once Add has run, because the collection then holds at least the new package.
    ''' </summary>
    Private Function create_EmailPackageObjects(ByRef EmailPackages As Collection, ByVal isSMS As Boolean) As Boolean
        Dim oPackage As New _EmailPackage
        oPackage.Carrier = String.Empty
        oPackage.TrackingNo = String.Empty
        Dim oMboxName As _MboxName = CType(txtMailboxName.SelectedItem, _MboxName)
        oPackage.CustomerName = oMboxName.Name

        If (isSMS) Then
            ' Replace is given "-" and "", so dashes in the stored phone number do not reach the
            ' SMS address.
            oPackage.EmailTo = _Controls.Replace(oMboxName.SMS, "-", "")
        Else
            oPackage.EmailTo = oMboxName.Email
        End If

        EmailPackages.Add(oPackage)

        Return (0 < EmailPackages.Count)
    End Function

    ''' <summary>
    ''' List overload, used for email; it wraps one item with blank carrier, tracking, notes and
    ''' location in the holder's package.
    ''' </summary>
    Private Function create_EmailPackageObjects(ByRef EmailPackages As List(Of _EmailMboxPackageItems), ByVal isSMS As Boolean) As Boolean
        Dim oPackages As New _EmailMboxPackageItems
        Dim oPackageItem As New _EmailMboxPackageItem
        Dim oMboxName As _MboxName = CType(txtMailboxName.SelectedItem, _MboxName)
        oPackageItem.Carrier = String.Empty
        oPackageItem.TrackingNo = String.Empty
        oPackageItem.Notes = String.Empty
        oPackageItem.Location = String.Empty
        oPackages.CustomerName = oMboxName.Name

        If (isSMS) Then
            oPackages.EmailTo = _Controls.Replace(oMboxName.SMS, "-", "")
        Else
            oPackages.EmailTo = oMboxName.Email
        End If

        oPackages.PackageItems = New List(Of _EmailMboxPackageItem)
        oPackages.PackageItems.Add(oPackageItem)
        EmailPackages.Add(oPackages)

        Return (0 < EmailPackages.Count)
    End Function

    Private Function email_BoxHolder() As Boolean
        Dim ok As Boolean = False
        Dim EmailPackages As New List(Of _EmailMboxPackageItems)

        If (create_EmailPackageObjects(EmailPackages, False)) Then
            ' Email uses the .rtf-named message file, and overload resolution picks the List
            ' builder from the argument type.
            ok = _EmailSetup.Send_NotificationEmail(EmailPackages, "You have a letter in your Mailbox.rtf", gDBPath)
        End If

        Return ok
    End Function

    Private Function sms_BoxHolder() As Boolean
        Dim ok As Boolean = False
        Dim EmailPackages As New Collection

        If (create_EmailPackageObjects(EmailPackages, True)) Then
            ' SMS uses the .txt-named message file and the Collection builder.
            ok = _EmailSetup.Send_NotificationEmail(EmailPackages, "You have a letter in your Mailbox.txt", gDBPath)
        End If

        Return ok
    End Function

    Private Sub txtMailboxNo_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtMailboxNo.TextChanged

        ' Only non-empty text clears the results, so clear_Form's reset to empty keeps the last
        ' send status on screen.
        If (0 <> txtMailboxNo.Text.Length()) Then
            lblEmailSendStatus.Text = String.Empty
            lblSMSSendStatus.Text = String.Empty
        End If

    End Sub

    Private Sub txtMailboxNo_LostFocus(sender As Object, e As EventArgs) Handles txtMailboxNo.LostFocus

        Try
            ' Looks up the number when the user tabs or clicks away.
            select_Mailbox()

        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to load Mailbox name...", "")
        End Try

    End Sub

    Private Sub txtMailboxNo_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtMailboxNo.KeyDown

        Try

            ' Enter looks up and sends in one step, then resets the number for the next box
            ' whatever the send outcome; the cursor is restored in Finally even on error.
            If (e.KeyCode = Keys.Enter) Then
                Me.Cursor = Cursors.WaitCursor
                select_Mailbox()

                ' Only a rented box gets an item selected by select_Mailbox, so Enter on a missing
                ' or unrented box sends nothing.
                If (IsNumeric(txtMailboxNo.Text)) AndAlso (Nothing IsNot txtMailboxName.SelectedItem) Then

                    If (chkSendEmail.Checked) Then

                        If (email_BoxHolder()) Then
                            set_EmailSendStatus(True)
                        Else
                            set_EmailSendStatus(False)
                        End If

                    End If

                    If (chkSendSMS.Checked) Then

                        If (sms_BoxHolder()) Then
                            set_SMSSendStatus(True)
                        Else
                            set_SMSSendStatus(False)
                        End If

                    End If

                End If

                clear_Form(False)
            End If

        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to email...", "")

        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub txtMailboxName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtMailboxName.SelectedIndexChanged

        Try

            ' Picking a name writes that holder's box number and runs the lookup, which refills
            ' the list and reselects by stored name.
            If Not txtMailboxName.SelectedItem Is Nothing Then
                Dim item As _MboxName = CType(txtMailboxName.SelectedItem, _MboxName)
                txtMailboxNo.Text = item.MboxNo.ToString()
                select_Mailbox()
            End If

        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to load Mailbox Number...", "")
        End Try

    End Sub

    Private Sub cmdEmailSetup_Click(sender As Object, e As EventArgs) Handles cmdEmailSetup.Click

        Try
            _EmailSetup.Open_EmailSetupForm(gDBPath)

        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to open Email Setup form...", "")
        End Try

    End Sub

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub cmdNextMailbox_Click(sender As Object, e As EventArgs) Handles cmdNextMailbox.Click
        Call clear_Form(True)
    End Sub

    Private Sub cmdSendEmail_Click(sender As Object, e As EventArgs) Handles cmdSendEmail.Click

        Try
            lblEmailSendStatus.Text = String.Empty
            lblSMSSendStatus.Text = String.Empty

            ' Unlike Enter, this sends to whatever holder is already selected and does no new
            ' lookup.
            If Not txtMailboxName.SelectedItem Is Nothing Then

                If (chkSendEmail.Checked) Then

                    If (email_BoxHolder()) Then
                        set_EmailSendStatus(True)
                    Else
                        set_EmailSendStatus(False)
                    End If

                End If

                If (chkSendSMS.Checked) Then

                    If (sms_BoxHolder()) Then
                        set_SMSSendStatus(True)
                    Else
                        set_SMSSendStatus(False)
                    End If

                End If

            Else
                _MyMsgBox.Exclamational("You need to select a Mailbox Holder name in order to email!", "Select Name!")
                txtMailboxName.Select()
            End If

        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to send Email...", "")
        End Try

    End Sub
End Class
