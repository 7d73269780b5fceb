' Runs a physical inventory of held packages: the clerk picks a package class or a mailbox, and
' the matching rows are read from the database into the list view. Each scanned tracking number or
' barcode that matches is ticked and turned green as present. Every loaded item is also kept in
' colPackages, so the Both/Present/Missing options can rebuild the view from the full set.
' Scanning into an empty list first looks up that package's class and checks the matching option,
' whose handler loads the list before the scan is matched. The report button sends the rows
' currently shown to a report.
Imports CommonCode
Imports CommonCode._Trace
Imports CommonCode._MsgBox
Imports CommonMsgBox
Imports DbCode
Imports HoldAtLocation
Imports Logistics
Imports SigPadWacom
Imports System.Drawing.Printing
Imports CommonCode._DateAndTime
Imports ThermalPrinting._ShipLabel
Imports CommonCode.PostalCode
Imports RaldeViaReports._LocalReport
Imports RaldeViaReports

Public Class PackageInventory

    ''' <summary>
    ''' Resets the selection inputs but leaves the list alone; if optMbox was checked, unchecking it
    ''' here also runs its handler, which disables and empties the mailbox box.
    ''' </summary>
    Private Sub clear_Form()

        txtMailboxNo.Enabled = False
        txtMailboxNo.Text = String.Empty
        txtMailboxNo.Tag = String.Empty

        optMbox.Checked = False
        optAll.Checked = False
        optFedExHAL.Checked = False
        optNonMbox.Checked = False
        optUPSAP.Checked = False

        txtPackageTrackingNo.Text = String.Empty
        txtPackageTrackingNo.Tag = String.Empty

        lblUploadStatus.Text = String.Empty

        ' Focus goes back to the tracking box so the next scanner read lands there.
        txtPackageTrackingNo.Select()

    End Sub

    ''' <summary>
    ''' Empties both the visible list and the backing colPackages, and disables the show filters
    ''' until a load adds rows and init_ShowOptions turns them back on.
    ''' </summary>
    Private Sub clear_List()

        grbPackages.Text = "Inventory:"
        lvPackages.Items.Clear()
        colPackages.Clear()

        optShowBoth.Checked = False
        optShowBoth.Enabled = False

        optShowPresent.Checked = False
        optShowPresent.Enabled = False

        optShowMissing.Checked = False
        optShowMissing.Enabled = False

    End Sub

    ''' <summary>
    ''' Called only after a load returned True. Checking optShowBoth raises its handler, which
    ''' clears the view and re-adds every item in colPackages.
    ''' </summary>
    Private Sub init_ShowOptions()

        optShowBoth.Checked = True
        optShowBoth.Enabled = True

        optShowPresent.Checked = False
        optShowPresent.Enabled = True

        optShowMissing.Checked = False
        optShowMissing.Enabled = True

    End Sub

    Private Sub PackageInventory_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            clear_Form()
            clear_List()

            ToolTip1.IsBalloon = True
            ToolTip1.SetToolTip(optFedExHAL, "FedEx Hold at Location")
            ToolTip1.SetToolTip(optUPSAP, "UPS Access Point")
            ToolTip1.SetToolTip(optMbox, "Enter Mailbox number or leave empty for all")
            ToolTip1.SetToolTip(txtMailboxNo, "Enter Mailbox number or leave empty for all")


        Catch ex As Exception
            ErrorMessage(ex, "Failed to load " & Me.Name & " form...")
        End Try

    End Sub

    ''' <summary>
    ''' Choosing mailbox mode only enables the number box and empties the list; the packages are
    ''' loaded later, when Enter is pressed in the box or the box loses focus.
    ''' </summary>
    Private Sub optMbox_CheckedChanged(sender As Object, e As EventArgs) Handles optMbox.CheckedChanged

        Try
            If optMbox.Checked Then
                txtMailboxNo.Enabled = True
                clear_List()
                txtMailboxNo.Select()
            Else
                txtMailboxNo.Enabled = False
                txtMailboxNo.Text = String.Empty
                txtMailboxNo.Tag = String.Empty
            End If
        Catch ex As Exception
            ErrorMessage(ex, "Failed to load Mailbox Packages...")
        End Try

    End Sub

    ''' <summary>
    ''' These class strings must match the PackageClass values that get_PackageClass_byTrackingNo
    ''' selects on, or a scan will check an option that loads a different set.
    ''' </summary>
    Private Sub optFedExHAL_CheckedChanged(sender As Object, e As EventArgs) Handles optFedExHAL.CheckedChanged

        Try

            If optFedExHAL.Checked Then
                If load_Packages_byClass("FedEx Hold At Location") Then
                    init_ShowOptions()
                End If
                txtPackageTrackingNo.Select()
            End If

        Catch ex As Exception
            ErrorMessage(ex, "Failed to load FedEx HAL Packages...")
        End Try

    End Sub

    Private Sub optUPSAP_CheckedChanged(sender As Object, e As EventArgs) Handles optUPSAP.CheckedChanged

        Try

            If optUPSAP.Checked Then
                If load_Packages_byClass("UPS Access Point") Then
                    init_ShowOptions()
                End If
                txtPackageTrackingNo.Select()
            End If

        Catch ex As Exception
            ErrorMessage(ex, "Failed to load UPS AP Packages...")
        End Try

    End Sub

    Private Sub optNonMbox_CheckedChanged(sender As Object, e As EventArgs) Handles optNonMbox.CheckedChanged

        Try

            If optNonMbox.Checked Then
                If load_Packages_byClass("HOLD for Non-Mailbox") Then
                    init_ShowOptions()
                End If
                txtPackageTrackingNo.Select()
            End If

        Catch ex As Exception
            ErrorMessage(ex, "Failed to load Non-Mailbox Packages...")
        End Try

    End Sub

    ''' <summary>
    ''' Passes an empty class string to the class query.
    ''' </summary>
    Private Sub optAll_CheckedChanged(sender As Object, e As EventArgs) Handles optAll.CheckedChanged

        Try
            If optAll.Checked Then
                If load_Packages_byClass(String.Empty) Then
                    init_ShowOptions()
                End If
                txtPackageTrackingNo.Select()
            End If
        Catch ex As Exception
            ErrorMessage(ex, "Failed to load All Packages...")
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the view with every loaded item. The same ListViewItem objects are re-added, so
    ''' ticks and green colour from earlier scans survive a change of filter.
    ''' </summary>
    Private Sub optShowBoth_CheckedChanged(sender As Object, e As EventArgs) Handles optShowBoth.CheckedChanged

        Try

            If optShowBoth.Checked Then
                lvPackages.Items.Clear()
                For Each lstItem As ListViewItem In colPackages
                    lvPackages.Items.Add(lstItem)
                Next
            End If

        Catch ex As Exception
            ErrorMessage(ex, "Failed to filter Packages...")
        End Try
    End Sub
    ''' <summary>
    ''' Shows only ticked items, i.e. those scanned as present since the last load.
    ''' </summary>
    Private Sub optShowPresent_CheckedChanged(sender As Object, e As EventArgs) Handles optShowPresent.CheckedChanged

        Try

            If optShowPresent.Checked Then
                lvPackages.Items.Clear()
                For Each lstItem As ListViewItem In colPackages
                    If lstItem.Checked Then
                        lvPackages.Items.Add(lstItem)
                    End If
                Next
            End If

        Catch ex As Exception
            ErrorMessage(ex, "Failed to filter Packages...")
        End Try
    End Sub
    ''' <summary>
    ''' Shows only unticked items, the ones not yet scanned.
    ''' </summary>
    Private Sub optShowMissing_CheckedChanged(sender As Object, e As EventArgs) Handles optShowMissing.CheckedChanged

        Try

            If optShowMissing.Checked Then
                lvPackages.Items.Clear()
                For Each lstItem As ListViewItem In colPackages
                    If Not lstItem.Checked Then
                        lvPackages.Items.Add(lstItem)
                    End If
                Next
            End If

        Catch ex As Exception
            ErrorMessage(ex, "Failed to filter Packages...")
        End Try
    End Sub
    Private Sub txtMailboxNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtMailboxNo.KeyDown

        Try

            ' Enter loads the typed mailbox; the show filters are re-enabled only if at least one
            ' package came back.
            If Keys.Enter = e.KeyCode Then
                If load_Packages_byMbox(txtMailboxNo.Text) Then
                    init_ShowOptions()
                End If
            End If

        Catch ex As Exception
            ErrorMessage(ex, "Failed to load Mailbox Packages...")
        End Try

    End Sub

    ''' <summary>
    ''' Leaving the box also loads, so pressing Enter and then moving away runs the query twice,
    ''' rebuilding the list and dropping any ticks made in between.
    ''' </summary>
    Private Sub txtMailboxNo_LostFocus(sender As Object, e As EventArgs) Handles txtMailboxNo.LostFocus

        Try
            If load_Packages_byMbox(txtMailboxNo.Text) Then
                init_ShowOptions()
            End If

        Catch ex As Exception
            ErrorMessage(ex, "Failed to load Mailbox Packages...")
        End Try

    End Sub

    Private Sub txtPackageTrackingNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPackageTrackingNo.KeyDown

        Try
            ' Cleared on every key, so the previous upload result disappears as soon as the next
            ' scan starts.
            lblUploadStatus.Text = String.Empty

            Dim listItem As ListViewItem

            ' Acts only on Enter with some text; other keys just fall through.
            If Keys.Enter = e.KeyCode AndAlso 0 <> txtPackageTrackingNo.Text.Length Then
                ' With nothing loaded, the scanned package's own class picks and loads the list,
                ' so a clerk can start by scanning. The return value is ignored; if nothing loads,
                ' the match below simply fails.
                If 0 = lvPackages.Items.Count Then
                    get_PackageClass_byTrackingNo(txtPackageTrackingNo.Text)
                End If

                listItem = Nothing
                If find_TrackingNo_inListItems(txtPackageTrackingNo.Text, listItem) Then
                    ' Marks the package present; the tick is what the Present/Missing filters and
                    ' report later rely on.
                    If Nothing IsNot listItem Then
                        listItem.ForeColor = Color.Green
                        listItem.Checked = True
                        listItem.EnsureVisible()
                        ' The carrier column must read exactly "FedEx" for an upload to be
                        ' attempted, and only when both FedEx web and HAL features are on.
                        If "FedEx" = listItem.Text Then
                            If _MailboxPackage.IsFedExWebEnabled AndAlso _MailboxPackage.IsFedExHALEnabled Then
                                Dim shipmentReply As CommonShip.baseWebResponse_Shipment = New CommonShip.baseWebResponse_Shipment
                                Dim shipmentPackage As CommonShip.baseWebResponse_Package = New CommonShip.baseWebResponse_Package
                                ' The Tag holds the BarCodeScan value set in add_ListItem and is
                                ' sent as the package ID; SubItems(1) is the tracking number
                                ' column.
                                shipmentPackage.PackageID = CType(listItem.Tag, String)
                                shipmentPackage.TrackingNo = listItem.SubItems(1).Text
                                shipmentReply.Packages.Add(shipmentPackage)
                                If _FedExHAL.Process_TransferAcceptanceEvent_Request(shipmentReply) Then
                                    ' A request that succeeds but returns alerts is shown as a
                                    ' warning box instead of the success label.
                                    If 0 < shipmentReply.ShipmentAlerts.Count Then
                                        MessageBox.Show(shipmentPackage.TrackingNo & vbCr_ & shipmentReply.ShipmentAlerts(1).ToString, "FedEx Web Server", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                    Else
                                        lblUploadStatus.Text = "FedEx Upload - Successful !!!"
                                        lblUploadStatus.ForeColor = Color.Green
                                    End If
                                Else
                                    lblUploadStatus.Text = "FedEx Upload - Failed ..."
                                    lblUploadStatus.ForeColor = Color.Red
                                End If
                            End If
                        End If
                    End If
                End If
                ' The box is emptied whether or not the scan matched; an unmatched scan gives no
                ' message.
                txtPackageTrackingNo.Text = String.Empty
            End If

        Catch ex As Exception
            ErrorMessage(ex, "Failed to find the package...")
        End Try

    End Sub

    ''' <summary>
    ''' Tries a barcode-scan lookup first and falls back to a tracking-number lookup; OrElse skips
    ''' the second once the first succeeds.
    ''' </summary>
    Private Function get_PackageClass_byTrackingNo(trackingno As String) As Boolean

        get_PackageClass_byTrackingNo = False

        Dim dreader As Common.DbDataReader = Nothing
        If RaldeVia_MailboxPackagesDb.Read_Package_ByBarcodeScan(trackingno, dreader) OrElse RaldeVia_MailboxPackagesDb.Read_Package(trackingno, dreader) Then
            Dim packClass As String = _Convert.Null2DefaultValue(dreader("PackageClass"), "")
            Select Case packClass
                Case "FedEx Hold At Location"
                    optFedExHAL.Checked = True

                Case "HOLD for Non-Mailbox"
                    optNonMbox.Checked = True

                ' Checking optMbox runs its handler, which clears the list and empties the box, so
                ' the number is filled in afterwards (null becomes 0) and loaded directly rather
                ' than waiting for Enter or loss of focus.
                Case "Mailbox Holder"
                    optMbox.Checked = True
                    txtMailboxNo.Text = _Convert.Null2DefaultValue(dreader("MailboxNo"), 0)

                    If load_Packages_byMbox(txtMailboxNo.Text) Then
                        init_ShowOptions()
                    End If
                    txtPackageTrackingNo.Select()

                Case "UPS Access Point"
                    optUPSAP.Checked = True

                ' Any other class, including an empty one, falls back to the all-packages list.
                Case Else
                    optAll.Checked = True
            End Select
            ' True only when the load triggered above left items in the list.
            get_PackageClass_byTrackingNo = (0 < lvPackages.Items.Count)
        End If
        ' The reader is closed on both paths, including when neither lookup found the package.
        RaldeVia_MailboxPackagesDb.Close_dreader(dreader)

    End Function

    ''' <summary>
    ''' Matches a scan against either the tracking number column or the barcode Tag, and the first
    ''' match in view order wins. Only the visible items are searched, so packages hidden by the
    ''' current filter cannot be matched.
    ''' </summary>
    Private Function find_TrackingNo_inListItems(tracknumber As String, ByRef listItem As ListViewItem) As Boolean

        find_TrackingNo_inListItems = False

        For Each lstItem As ListViewItem In lvPackages.Items
            If tracknumber = lstItem.SubItems(1).Text Then
                listItem = lstItem
                find_TrackingNo_inListItems = True
                Exit For
            ElseIf tracknumber = lstItem.Tag Then
                listItem = lstItem
                find_TrackingNo_inListItems = True
                Exit For
            End If
        Next

    End Function

    ''' <summary>
    ''' Starts from an empty list, then adds one item per record. The result stays False for a
    ''' failed query or no records and becomes True once any record is added.
    ''' </summary>
    Private Function load_Packages_byMbox(mbox As String) As Boolean

        load_Packages_byMbox = False

        clear_List()

        Dim pack_dreader As Common.DbDataReader = Nothing
        If RaldeVia_MailboxPackagesDb.Read_Packages(mbox, pack_dreader) Then
            While pack_dreader.Read
                load_Packages_byMbox = add_ListItem(pack_dreader)
            End While
            ' The caption shows the count, e.g. twelve rows give "Inventory (12):".
            grbPackages.Text = "Inventory (" & lvPackages.Items.Count & "):"
        End If
        ' Closed whether or not the query succeeded.
        RaldeVia_MailboxPackagesDb.Close_dreader(pack_dreader)

    End Function

    ''' <summary>
    ''' Same flow as load_Packages_byMbox, but the query is by package class.
    ''' </summary>
    Private Function load_Packages_byClass(packclass As String) As Boolean

        load_Packages_byClass = False

        clear_List()

        Dim pack_dreader As Common.DbDataReader = Nothing
        If RaldeVia_MailboxPackagesDb.Read_Packages_ByClass(packclass, pack_dreader) Then
            While pack_dreader.Read
                load_Packages_byClass = add_ListItem(pack_dreader)
            End While
            grbPackages.Text = "Inventory (" & lvPackages.Items.Count & "):"
        End If
        RaldeVia_MailboxPackagesDb.Close_dreader(pack_dreader)

    End Function

    ''' <summary>
    ''' The full set from the last load, independent of the current filter; the filters rebuild
    ''' lvPackages from it and clear_List empties it.
    ''' </summary>
    Private colPackages As New List(Of ListViewItem)
    ''' <summary>
    ''' Columns are 0 carrier, 1 tracking number, 2 received date, 3 location, 4 notes, 5 class, 6
    ''' mailbox name; the scan matcher and the report read them by these indices. Null fields become
    ''' empty strings.
    ''' </summary>
    Private Function add_ListItem(dreader As Common.DbDataReader) As Boolean

        Dim dt As Date

        Dim listitem As ListViewItem = lvPackages.Items.Add(_Convert.Null2DefaultValue(dreader("CarrierName"), ""))
        listitem.SubItems.Add(_Convert.Null2DefaultValue(dreader("TrackingNo"), ""))
        ' A null received date shows as today's date rather than failing.
        dt = _Convert.Null2DefaultValue(dreader("ReceivedDate"), Date.Today)
        ' Stored as short-date text in the current culture; the report later writes this text back
        ' into ReceivedDate.
        listitem.SubItems.Add(dt.ToString("d"))
        listitem.SubItems.Add(_Convert.Null2DefaultValue(dreader("Location"), ""))
        listitem.SubItems.Add(_Convert.Null2DefaultValue(dreader("CheckInNotes"), ""))
        listitem.SubItems.Add(_Convert.Null2DefaultValue(dreader("PackageClass"), ""))
        listitem.SubItems.Add(_Convert.Null2DefaultValue(dreader("MailboxName"), ""))
        listitem.Tag = _Convert.Null2DefaultValue(dreader("BarCodeScan"), "")

        colPackages.Add(listitem)

        ' Always True, so any record read makes the caller's load count as successful.
        Return True

    End Function

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears both the selection inputs and the list, ticks included.
    ''' </summary>
    Private Sub cmdClearForm_Click(sender As Object, e As EventArgs) Handles cmdClearForm.Click

        Try
            clear_Form()
            clear_List()
        Catch ex As Exception
            ErrorMessage(ex, "Failed to clear the form...")
        End Try

    End Sub

    Private Sub cmdReport_Click(sender As Object, e As EventArgs) Handles cmdReport.Click

        Try

            Dim reportobj As _ReportObject = New _ReportObject

            'if report printer name is in the db,
            '	get it, to avoid asking the user,
            'otherwise ask the user where to print
            ReportsDb.Get_ReportPrinterName("ReportPrinter", reportobj.PrinterName)
            _ReportPreviewDialog.Open_ReportPreviewDialog(reportobj.PrinterName)
            ' Abort cancels the report; any other result goes on to preview or print.
            Select Case _ReportPreviewDialog.DialogResult

                Case DialogResult.Abort
                Case Else
                    reportobj.PrinterName = _ReportPreviewDialog.PrinterName
                    'preview report, if ignore or cancel, print it
                    reportobj.IsPreviewReport = (DialogResult.OK = _ReportPreviewDialog.DialogResult)

                    reportobj.ReportParameters.Add(_MailboxPackage.StoreOwner.CompanyName)
                    reportobj.ReportParameters.Add(_MailboxPackage.StoreOwner.Addr1)
                    reportobj.ReportParameters.Add(_MailboxPackage.StoreOwner.CityStateZip)
                    ' The fourth parameter names the filter in effect, so the printout says which
                    ' subset it holds.
                    If optShowMissing.Checked Then
                        reportobj.ReportParameters.Add("missing only")
                    ElseIf optShowPresent.Checked Then
                        reportobj.ReportParameters.Add("present only")
                    Else
                        reportobj.ReportParameters.Add("all")
                    End If
                    reportobj.ReportName = "Packages_OnHand.rpt"
                    'only report on those present on site
                    reportobj.ReportFormula = "isnull({Mailbox_Packages.PickedupBy})"

                    Dim dt As DataTable = New DataTable("Mailbox_Packages")
                    If RaldeVia_MailboxPackagesDb.Create_MailboxPackages_dtable(dt) Then
                        Dim dr As DataRow
                        ' Rows come from lvPackages, so only the currently filtered view is
                        ' reported, in view order; the barcode Tag is not copied.
                        For Each lvwItem As ListViewItem In lvPackages.Items
                            dr = dt.NewRow
                            dr("CarrierName") = lvwItem.Text
                            dr("TrackingNo") = lvwItem.SubItems(1).Text
                            dr("ReceivedDate") = lvwItem.SubItems(2).Text
                            dr("Location") = lvwItem.SubItems(3).Text
                            dr("CheckInNotes") = lvwItem.SubItems(4).Text
                            dr("PackageClass") = lvwItem.SubItems(5).Text
                            dr("MailboxName") = lvwItem.SubItems(6).Text
                            dt.Rows.Add(dr)
                        Next
                        ' With no rows the report is not run and nothing is shown to the user.
                        If 0 < dt.Rows.Count Then
                            reportobj.DatabaseTables.Add(dt)
                            'preview report
                            _LocalReport.Execute_DataTable(reportobj)
                        End If
                    End If
                    dt.Dispose()
            End Select

            reportobj = Nothing

        Catch ex As Exception
            ErrorMessage(ex, "Failed to report...")
        End Try

    End Sub

End Class
