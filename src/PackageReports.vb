''' <summary>
''' A reporting form for mailbox packages: each link click turns the date pickers and filter
''' controls into a caption list and a selection formula, then hands them to the report runner.
''' Every report handler follows the same sequence: look up the saved report printer, show the
''' preview/print dialog, stop on Abort, call one of the set_ReportHeader helpers to fill the
''' positional parameter collection and the base date formula, then prefix or append its own filter
''' and choose the .rpt file. The helpers share the form's controls as input: dtpFrom/dtpTo (their
''' Checked state picks the date branch) and cmbPackageClass (picks mailbox-holder or non-mailbox
''' rows). Date-picker states and, optionally, the dates themselves are saved to My.Settings on
''' close and restored on load. The customer and pickup-name combos are filled from the database
''' only when their load buttons are pressed.
''' </summary>
Public Class PackageReports

#Region "form events"

    ''' <summary>
    ''' Saves the checkbox states of both pickers and the remember flag every time, but the date
    ''' values only when remembering is on. PackageReports_Load reads these same settings back, so
    ''' the setting names must stay matched between the two handlers.
    ''' </summary>
    Private Sub PackageReports_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        My.Settings.PackageReportFromDate_Checked = dtpFrom.Checked
        My.Settings.PackageReportToDate_Checked = dtpTo.Checked
        My.Settings.PackageReport_RemeberDates = chkRemeberDates.Checked
        ' With remembering off, the saved dates keep whatever values were stored the last time
        ' remembering was on.
        If chkRemeberDates.Checked Then
            My.Settings.PackageReportFromDate = dtpFrom.Value
            My.Settings.PackageReportToDate = dtpTo.Value
        End If
        ' Without Save the values would live only in memory and be lost when the application
        ' exits.
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Clears the two text inputs and restores the picker states from settings. Any failure, such
    ''' as an unreadable setting, is shown as a load error rather than stopping the form.
    ''' </summary>
    Private Sub PackageReports_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            txtMailboxNo.Text = String.Empty
            txtPackageTrackingNo.Text = String.Empty
            ' The checked states are restored before the dates because the date restore below is
            ' conditional on them.
            dtpFrom.Checked = My.Settings.PackageReportFromDate_Checked
            dtpTo.Checked = My.Settings.PackageReportToDate_Checked
            chkRemeberDates.Checked = My.Settings.PackageReport_RemeberDates
            ' A date is restored only when remembering is on and that picker is checked, so an
            ' unchecked picker keeps its default value. And evaluates both sides, which is
            ' harmless here because both operands are plain Boolean properties.
            If chkRemeberDates.Checked And dtpFrom.Checked Then dtpFrom.Value = My.Settings.PackageReportFromDate
            If chkRemeberDates.Checked And dtpTo.Checked Then dtpTo.Value = My.Settings.PackageReportToDate
        Catch ex As Exception
            CommonCode._MsgBox.ErrorMessage(ex, "Failed to load " & Me.Name & " form...", "")
        End Try
    End Sub

    ''' <summary>
    ''' Refills the customer combo from all mailbox names. The reader is passed ByRef so
    ''' Read_MailboxNames_All can open it, and it is closed here after the loop.
    ''' </summary>
    Private Sub load_CustomerNames()
        Dim objReader As Common.DbDataReader = Nothing
        cmbCustomerName.Items.Clear()
        ' Rows are read only when the DB call reports success; otherwise the combo stays empty
        ' after the Clear above.
        If DbCode.RaldeVia_MailboxPackagesDb.Read_MailboxNames_All(objReader) Then
            While objReader.Read
                ' Each MailboxName value goes through Null2DefaultValue with "" as the default
                ' before being added, so the combo gets one item per row in reader order,
                ' duplicates included.
                cmbCustomerName.Items.Add(CommonCode._Convert.Null2DefaultValue(objReader.Item("MailboxName"), ""))
            End While
        End If
        ' Reached on both the success and the failure path, so the reader close runs whether or
        ' not rows were read. Exceptions thrown inside the loop skip it and go to the caller's
        ' Catch.
        DbCode.RaldeVia_MailboxPackagesDb.Close_dreader(objReader)
    End Sub

    ''' <summary>
    ''' Same pattern as load_CustomerNames, but fills the proof-of-delivery combo from the
    ''' PickedupBy column of Read_PickupNames_All.
    ''' </summary>
    Private Sub load_PickupNames()
        Dim objReader As Common.DbDataReader = Nothing
        cmbPOD_byCustomer.Items.Clear()
        ' On a failed read the combo is left cleared.
        If DbCode.RaldeVia_MailboxPackagesDb.Read_PickupNames_All(objReader) Then
            While objReader.Read
                cmbPOD_byCustomer.Items.Add(CommonCode._Convert.Null2DefaultValue(objReader.Item("PickedupBy"), ""))
            End While
        End If
        DbCode.RaldeVia_MailboxPackagesDb.Close_dreader(objReader)
    End Sub

#End Region

#Region "reports..."

    ''' <summary>
    ''' Builds the parameters and record-selection formula for the received-packages report, split
    ''' by package class. It appends company name, address line, city/state/zip, then the date
    ''' caption, in that order, and writes the formula through ByRef. The date branch depends on
    ''' which pickers are checked: both give the from/to range, From alone ends at today, To alone
    ''' starts at a fixed lower bound, and neither gives no date filter. Every path returns True and
    ''' sets a non-empty formula.
    ''' </summary>
    Private Function set_ReportHeader_ByClass( _
        ByRef parms As Microsoft.VisualBasic.Collection, _
        ByRef formula As String) As Boolean

        ' The collection is positional, so these three store-owner fields must stay first. Callers
        ' add further items after the date caption.
        parms.Add(_MailboxPackage.StoreOwner.CompanyName)
        parms.Add(_MailboxPackage.StoreOwner.Addr1)
        parms.Add(_MailboxPackage.StoreOwner.CityStateZip)
        ' Starts empty and is always overwritten by one of the branches below before it is added.
        Dim dateHeader As String = String.Empty
        ' "Mailbox Holder" selects rows with a mailbox number above zero. Any other combo text
        ' selects rows with MailboxNo = 0 and may also filter on PackageClass.
        If "Mailbox Holder" = cmbPackageClass.Text Then
            ' Both pickers checked gives a closed range. The To day is extended to 23:59:59 so
            ' packages received late on that day are still included.
            If dtpFrom.Checked And dtpTo.Checked Then
                dateHeader = String.Format("from {0} to {1}" _
                    , dtpFrom.Value.Date.ToString("d") _
                    , dtpTo.Value.Date.ToString("d") _
                )
                ' Doubled braces in String.Format produce literal braces, so
                ' {{Mailbox_Packages.MailboxNo}} becomes the report field
                ' {Mailbox_Packages.MailboxNo}. For example, a From of month 3 day 5 and a To of
                ' month 3 day 9 yield DateTime (year, 3, 5, 0, 0, 0) to DateTime (year, 3, 9, 23,
                ' 59, 59).
                formula = String.Format("{{Mailbox_Packages.MailboxNo}} > 0 and {{Mailbox_Packages.ReceivedDate}} in DateTime ({0}, {1}, {2}, 0, 0, 0) to DateTime ({3}, {4}, {5}, 23, 59, 59)" _
                    , dtpFrom.Value.Year _
                    , dtpFrom.Value.Month _
                    , dtpFrom.Value.Day _
                    , dtpTo.Value.Year _
                    , dtpTo.Value.Month _
                    , dtpTo.Value.Day _
                )
            ElseIf dtpFrom.Checked Then
                ' With only From checked, the caption and the formula both use today's date as the
                ' end, read at the moment the report is run.
                dateHeader = String.Format("from {0} to {1}" _
                    , dtpFrom.Value.Date.ToString("d") _
                    , System.DateTime.Today.Date.ToString("d") _
                )
                ' Same range shape as above, with the upper bound taken from
                ' System.DateTime.Today, so the range always covers the whole current day.
                formula = String.Format("{{Mailbox_Packages.MailboxNo}} > 0 and {{Mailbox_Packages.ReceivedDate}} in DateTime ({0}, {1}, {2}, 0, 0, 0) to DateTime ({3}, {4}, {5}, 23, 59, 59)" _
                    , dtpFrom.Value.Year _
                    , dtpFrom.Value.Month _
                    , dtpFrom.Value.Day _
                    , System.DateTime.Today.Year _
                    , System.DateTime.Today.Month _
                    , System.DateTime.Today.Day _
                )
            ElseIf dtpTo.Checked Then
                ' With only To checked, the caption reads "from the beginning" and the formula
                ' uses a fixed start date instead of a picker value.
                dateHeader = String.Format("from the beginning to {0}" _
                    , dtpTo.Value.Date.ToString("d") _
                )
                ' Only three format arguments exist here, so the placeholders stop at {2}.
                formula = String.Format("{{Mailbox_Packages.MailboxNo}} > 0 and {{Mailbox_Packages.ReceivedDate}} in DateTime (2014, 11, 01, 0, 0, 0) to DateTime ({0}, {1}, {2}, 23, 59, 59)" _
                    , dtpTo.Value.Year _
                    , dtpTo.Value.Month _
                    , dtpTo.Value.Day _
                )
            Else
                ' Neither picker is checked, so the formula keeps only the mailbox-holder
                ' condition.
                dateHeader = "with no date restrictions"
                formula = "{Mailbox_Packages.MailboxNo} > 0"
            End If
        Else
            ' The combo's prompt text. While it is still showing, no class is filtered and only
            ' the MailboxNo = 0 condition applies.
            Const select_pack_class = "Select Package Class"
            If dtpFrom.Checked And dtpTo.Checked Then
                dateHeader = String.Format("from {0} to {1}" _
                    , dtpFrom.Value.Date.ToString("d") _
                    , dtpTo.Value.Date.ToString("d") _
                )
                ' Prompt still selected: the class argument passed below has no placeholder in the
                ' format string, so String.Format ignores it and the formula has no PackageClass
                ' test.
                If select_pack_class = cmbPackageClass.Text Then
                    ' Non-mailbox rows within the full From..To range, for every package class.
                    formula = String.Format("{{Mailbox_Packages.MailboxNo}} = 0 and {{Mailbox_Packages.ReceivedDate}} in DateTime ({0}, {1}, {2}, 0, 0, 0) to DateTime ({3}, {4}, {5}, 23, 59, 59)" _
                        , dtpFrom.Value.Year _
                        , dtpFrom.Value.Month _
                        , dtpFrom.Value.Day _
                        , dtpTo.Value.Year _
                        , dtpTo.Value.Month _
                        , dtpTo.Value.Day _
                        , cmbPackageClass.Text _
                    )
                Else
                    ' The class name is {6}, after the six date parts. Single quotes are doubled
                    ' so the quoted literal stays intact, e.g. a class named O'Brien becomes
                    ' 'O''Brien'.
                    formula = String.Format("{{Mailbox_Packages.MailboxNo}} = 0 and {{Mailbox_Packages.PackageClass}} = '{6}' and {{Mailbox_Packages.ReceivedDate}} in DateTime ({0}, {1}, {2}, 0, 0, 0) to DateTime ({3}, {4}, {5}, 23, 59, 59)" _
                        , dtpFrom.Value.Year _
                        , dtpFrom.Value.Month _
                        , dtpFrom.Value.Day _
                        , dtpTo.Value.Year _
                        , dtpTo.Value.Month _
                        , dtpTo.Value.Day _
                        , cmbPackageClass.Text.Replace("'", "''") _
                    )
                End If
            ElseIf dtpFrom.Checked Then
                ' The open-ended From case for non-mailbox packages ends at today, as in the
                ' mailbox-holder branch.
                dateHeader = String.Format("from {0} to {1}" _
                    , dtpFrom.Value.Date.ToString("d") _
                    , System.DateTime.Today.Date.ToString("d") _
                )
                If select_pack_class = cmbPackageClass.Text Then
                    formula = String.Format("{{Mailbox_Packages.MailboxNo}} = 0 and {{Mailbox_Packages.ReceivedDate}} in DateTime ({0}, {1}, {2}, 0, 0, 0) to DateTime ({3}, {4}, {5}, 23, 59, 59)" _
                        , dtpFrom.Value.Year _
                        , dtpFrom.Value.Month _
                        , dtpFrom.Value.Day _
                        , System.DateTime.Today.Year _
                        , System.DateTime.Today.Month _
                        , System.DateTime.Today.Day _
                        , cmbPackageClass.Text _
                    )
                Else
                    ' Same as the closed-range class filter, with today's year, month and day in
                    ' {3}..{5}.
                    formula = String.Format("{{Mailbox_Packages.MailboxNo}} = 0 and {{Mailbox_Packages.PackageClass}} = '{6}' and {{Mailbox_Packages.ReceivedDate}} in DateTime ({0}, {1}, {2}, 0, 0, 0) to DateTime ({3}, {4}, {5}, 23, 59, 59)" _
                        , dtpFrom.Value.Year _
                        , dtpFrom.Value.Month _
                        , dtpFrom.Value.Day _
                        , System.DateTime.Today.Year _
                        , System.DateTime.Today.Month _
                        , System.DateTime.Today.Day _
                        , cmbPackageClass.Text.Replace("'", "''") _
                    )
                End If
            ElseIf dtpTo.Checked Then
                ' The To-only case for non-mailbox packages uses the same fixed start as the
                ' mailbox-holder branch.
                dateHeader = String.Format("from the beginning to {0}" _
                    , dtpTo.Value.Date.ToString("d") _
                )
                ' Prompt still selected, so the extra class argument is not referenced by the
                ' format string.
                If select_pack_class = cmbPackageClass.Text Then
                    formula = String.Format("{{Mailbox_Packages.MailboxNo}} = 0 and {{Mailbox_Packages.ReceivedDate}} in DateTime (2014, 11, 01, 0, 0, 0) to DateTime ({0}, {1}, {2}, 23, 59, 59)" _
                        , dtpTo.Value.Year _
                        , dtpTo.Value.Month _
                        , dtpTo.Value.Day _
                        , cmbPackageClass.Text _
                    )
                Else
                    ' Only three date parts come before the class here, so the class is {3}, not
                    ' {6} as in the branches above. Keep the index in step with the argument list
                    ' when editing.
                    formula = String.Format("{{Mailbox_Packages.MailboxNo}} = 0 and {{Mailbox_Packages.PackageClass}} = '{3}' and {{Mailbox_Packages.ReceivedDate}} in DateTime (2014, 11, 01, 0, 0, 0) to DateTime ({0}, {1}, {2}, 23, 59, 59)" _
                        , dtpTo.Value.Year _
                        , dtpTo.Value.Month _
                        , dtpTo.Value.Day _
                        , cmbPackageClass.Text.Replace("'", "''") _
                    )
                End If
            Else
                ' The undated non-mailbox case: only the MailboxNo = 0 test, plus a class test
                ' when a real class is chosen.
                dateHeader = "with no date restrictions"
                If select_pack_class = cmbPackageClass.Text Then
                    formula = "{Mailbox_Packages.MailboxNo} = 0"
                Else
                    ' Built by concatenation, not String.Format, so the braces are written single
                    ' here. The class text is quote-doubled the same way as in the formatted
                    ' branches.
                    formula = "{Mailbox_Packages.MailboxNo} = 0 and {Mailbox_Packages.PackageClass} = '" & cmbPackageClass.Text.Replace("'", "''") & "'"
                End If
            End If
        End If
        ' The caption is always the fourth parameter, after the three store-owner lines.
        parms.Add(dateHeader)
        ' No path returns False, so the callers' If around this call always goes on to run the
        ' report.
        Return True
    End Function

    ''' <summary>
    ''' Mirrors set_ReportHeader_ByClass in structure, parameter order and branch choice, but every
    ''' date test is on PickedupDate rather than ReceivedDate, so the range selects packages by when
    ''' they were picked up.
    ''' </summary>
    Private Function set_ReportHeader_ByClass_CheckOut( _
        ByRef parms As Microsoft.VisualBasic.Collection, _
        ByRef formula As String) As Boolean

        parms.Add(_MailboxPackage.StoreOwner.CompanyName)
        parms.Add(_MailboxPackage.StoreOwner.Addr1)
        parms.Add(_MailboxPackage.StoreOwner.CityStateZip)
        Dim dateHeader As String = String.Empty
        ' Same split as the received report: "Mailbox Holder" means MailboxNo > 0, and any other
        ' text means MailboxNo = 0 with an optional class test.
        If "Mailbox Holder" = cmbPackageClass.Text Then
            If dtpFrom.Checked And dtpTo.Checked Then
                dateHeader = String.Format("from {0} to {1}" _
                    , dtpFrom.Value.Date.ToString("d") _
                    , dtpTo.Value.Date.ToString("d") _
                )
                ' Closed From..To range on the pickup date, with the To day running through
                ' 23:59:59.
                formula = String.Format("{{Mailbox_Packages.MailboxNo}} > 0 and {{Mailbox_Packages.PickedupDate}} in DateTime ({0}, {1}, {2}, 0, 0, 0) to DateTime ({3}, {4}, {5}, 23, 59, 59)" _
                    , dtpFrom.Value.Year _
                    , dtpFrom.Value.Month _
                    , dtpFrom.Value.Day _
                    , dtpTo.Value.Year _
                    , dtpTo.Value.Month _
                    , dtpTo.Value.Day _
                )
            ElseIf dtpFrom.Checked Then
                dateHeader = String.Format("from {0} to {1}" _
                    , dtpFrom.Value.Date.ToString("d") _
                    , System.DateTime.Today.Date.ToString("d") _
                )
                formula = String.Format("{{Mailbox_Packages.MailboxNo}} > 0 and {{Mailbox_Packages.PickedupDate}} in DateTime ({0}, {1}, {2}, 0, 0, 0) to DateTime ({3}, {4}, {5}, 23, 59, 59)" _
                    , dtpFrom.Value.Year _
                    , dtpFrom.Value.Month _
                    , dtpFrom.Value.Day _
                    , System.DateTime.Today.Year _
                    , System.DateTime.Today.Month _
                    , System.DateTime.Today.Day _
                )
            ElseIf dtpTo.Checked Then
                dateHeader = String.Format("from the beginning to {0}" _
                    , dtpTo.Value.Date.ToString("d") _
                )
                ' The To-only case starts from the same fixed lower bound used throughout this
                ' form.
                formula = String.Format("{{Mailbox_Packages.MailboxNo}} > 0 and {{Mailbox_Packages.PickedupDate}} in DateTime (2014, 11, 01, 0, 0, 0) to DateTime ({0}, {1}, {2}, 23, 59, 59)" _
                    , dtpTo.Value.Year _
                    , dtpTo.Value.Month _
                    , dtpTo.Value.Day _
                )
            Else
                dateHeader = "with no date restrictions"
                formula = "{Mailbox_Packages.MailboxNo} > 0"
            End If
        Else
            ' Placeholder text that means "no class chosen". It must match the combo's prompt
            ' exactly, including case, because the comparison is a plain string equality.
            Const select_pack_class = "Select Package Class"
            If dtpFrom.Checked And dtpTo.Checked Then
                dateHeader = String.Format("from {0} to {1}" _
                    , dtpFrom.Value.Date.ToString("d") _
                    , dtpTo.Value.Date.ToString("d") _
                )
                If select_pack_class = cmbPackageClass.Text Then
                    formula = String.Format("{{Mailbox_Packages.MailboxNo}} = 0 and {{Mailbox_Packages.PickedupDate}} in DateTime ({0}, {1}, {2}, 0, 0, 0) to DateTime ({3}, {4}, {5}, 23, 59, 59)" _
                        , dtpFrom.Value.Year _
                        , dtpFrom.Value.Month _
                        , dtpFrom.Value.Day _
                        , dtpTo.Value.Year _
                        , dtpTo.Value.Month _
                        , dtpTo.Value.Day _
                        , cmbPackageClass.Text _
                    )
                Else
                    ' Class filter at {6} after six date parts. The quote doubling keeps names
                    ' containing an apostrophe inside the literal.
                    formula = String.Format("{{Mailbox_Packages.MailboxNo}} = 0 and {{Mailbox_Packages.PackageClass}} = '{6}' and {{Mailbox_Packages.PickedupDate}} in DateTime ({0}, {1}, {2}, 0, 0, 0) to DateTime ({3}, {4}, {5}, 23, 59, 59)" _
                        , dtpFrom.Value.Year _
                        , dtpFrom.Value.Month _
                        , dtpFrom.Value.Day _
                        , dtpTo.Value.Year _
                        , dtpTo.Value.Month _
                        , dtpTo.Value.Day _
                        , cmbPackageClass.Text.Replace("'", "''") _
                    )
                End If
            ElseIf dtpFrom.Checked Then
                dateHeader = String.Format("from {0} to {1}" _
                    , dtpFrom.Value.Date.ToString("d") _
                    , System.DateTime.Today.Date.ToString("d") _
                )
                If select_pack_class = cmbPackageClass.Text Then
                    formula = String.Format("{{Mailbox_Packages.MailboxNo}} = 0 and {{Mailbox_Packages.PickedupDate}} in DateTime ({0}, {1}, {2}, 0, 0, 0) to DateTime ({3}, {4}, {5}, 23, 59, 59)" _
                        , dtpFrom.Value.Year _
                        , dtpFrom.Value.Month _
                        , dtpFrom.Value.Day _
                        , System.DateTime.Today.Year _
                        , System.DateTime.Today.Month _
                        , System.DateTime.Today.Day _
                        , cmbPackageClass.Text _
                    )
                Else
                    formula = String.Format("{{Mailbox_Packages.MailboxNo}} = 0 and {{Mailbox_Packages.PackageClass}} = '{6}' and {{Mailbox_Packages.PickedupDate}} in DateTime ({0}, {1}, {2}, 0, 0, 0) to DateTime ({3}, {4}, {5}, 23, 59, 59)" _
                        , dtpFrom.Value.Year _
                        , dtpFrom.Value.Month _
                        , dtpFrom.Value.Day _
                        , System.DateTime.Today.Year _
                        , System.DateTime.Today.Month _
                        , System.DateTime.Today.Day _
                        , cmbPackageClass.Text.Replace("'", "''") _
                    )
                End If
            ElseIf dtpTo.Checked Then
                dateHeader = String.Format("from the beginning to {0}" _
                    , dtpTo.Value.Date.ToString("d") _
                )
                If select_pack_class = cmbPackageClass.Text Then
                    formula = String.Format("{{Mailbox_Packages.MailboxNo}} = 0 and {{Mailbox_Packages.PickedupDate}} in DateTime (2014, 11, 01, 0, 0, 0) to DateTime ({0}, {1}, {2}, 23, 59, 59)" _
                        , dtpTo.Value.Year _
                        , dtpTo.Value.Month _
                        , dtpTo.Value.Day _
                        , cmbPackageClass.Text _
                    )
                Else
                    ' With only To checked the class is argument {3}, since only three date parts
                    ' come before it.
                    formula = String.Format("{{Mailbox_Packages.MailboxNo}} = 0 and {{Mailbox_Packages.PackageClass}} = '{3}' and {{Mailbox_Packages.PickedupDate}} in DateTime (2014, 11, 01, 0, 0, 0) to DateTime ({0}, {1}, {2}, 23, 59, 59)" _
                        , dtpTo.Value.Year _
                        , dtpTo.Value.Month _
                        , dtpTo.Value.Day _
                        , cmbPackageClass.Text.Replace("'", "''") _
                    )
                End If
            Else
                dateHeader = "with no date restrictions"
                If select_pack_class = cmbPackageClass.Text Then
                    formula = "{Mailbox_Packages.MailboxNo} = 0"
                Else
                    ' Undated class filter, concatenated with doubled quotes as in the
                    ' received-date version.
                    formula = "{Mailbox_Packages.MailboxNo} = 0 and {Mailbox_Packages.PackageClass} = '" & cmbPackageClass.Text.Replace("'", "''") & "'"
                End If
            End If
        End If
        ' Fourth parameter: the date caption, in the same position as in the other header
        ' builders.
        parms.Add(dateHeader)
        Return True
    End Function

    ''' <summary>
    ''' Used by the package-history report. It appends the three store-owner lines and a date
    ''' caption, and restricts to rows with MailboxNo &gt; 0 on ReceivedDate. There is no
    ''' package-class logic, and the formula is never empty, even with both pickers unchecked.
    ''' </summary>
    Private Function set_ReportHeader_ByMBox( _
        ByRef parms As Microsoft.VisualBasic.Collection, _
        ByRef formula As String) As Boolean

        parms.Add(_MailboxPackage.StoreOwner.CompanyName)
        parms.Add(_MailboxPackage.StoreOwner.Addr1)
        parms.Add(_MailboxPackage.StoreOwner.CityStateZip)
        Dim dateHeader As String = String.Empty
        ' Same four-way date choice as the class builders: both, From only (to today), To only
        ' (from the fixed start), or none.
        If dtpFrom.Checked And dtpTo.Checked Then
            dateHeader = String.Format("from {0} to {1}" _
                , dtpFrom.Value.Date.ToString("d") _
                , dtpTo.Value.Date.ToString("d") _
            )
            ' The MailboxNo > 0 prefix appears in each branch, so the caller's mailbox-number
            ' filter is always combined with it by "and".
            formula = String.Format("{{Mailbox_Packages.MailboxNo}} > 0 and {{Mailbox_Packages.ReceivedDate}} in DateTime ({0}, {1}, {2}, 0, 0, 0) to DateTime ({3}, {4}, {5}, 23, 59, 59)" _
                , dtpFrom.Value.Year _
                , dtpFrom.Value.Month _
                , dtpFrom.Value.Day _
                , dtpTo.Value.Year _
                , dtpTo.Value.Month _
                , dtpTo.Value.Day _
            )
        ElseIf dtpFrom.Checked Then
            dateHeader = String.Format("from {0} to {1}" _
                , dtpFrom.Value.Date.ToString("d") _
                , System.DateTime.Today.Date.ToString("d") _
            )
            formula = String.Format("{{Mailbox_Packages.MailboxNo}} > 0 and {{Mailbox_Packages.ReceivedDate}} in DateTime ({0}, {1}, {2}, 0, 0, 0) to DateTime ({3}, {4}, {5}, 23, 59, 59)" _
                , dtpFrom.Value.Year _
                , dtpFrom.Value.Month _
                , dtpFrom.Value.Day _
                , System.DateTime.Today.Year _
                , System.DateTime.Today.Month _
                , System.DateTime.Today.Day _
            )
        ElseIf dtpTo.Checked Then
            dateHeader = String.Format("from the beginning to {0}" _
                , dtpTo.Value.Date.ToString("d") _
            )
            formula = String.Format("{{Mailbox_Packages.MailboxNo}} > 0 and {{Mailbox_Packages.ReceivedDate}} in DateTime (2014, 11, 01, 0, 0, 0) to DateTime ({0}, {1}, {2}, 23, 59, 59)" _
                , dtpTo.Value.Year _
                , dtpTo.Value.Month _
                , dtpTo.Value.Day _
            )
        Else
            dateHeader = "with no date restrictions"
            ' With no dates, the only condition left is that a mailbox number is present.
            formula = "{Mailbox_Packages.MailboxNo} > 0"
        End If
        parms.Add(dateHeader)
        Return True
    End Function

    ''' <summary>
    ''' Header builder for the proof-of-pickup signature sheets. It filters on PickedupDate only,
    ''' returns an empty formula when neither picker is checked, and adds a fifth parameter: the
    ''' signature folder path.
    ''' </summary>
    Private Function set_ReportHeader_ByPOD( _
        ByRef parms As Microsoft.VisualBasic.Collection, _
        ByRef formula As String) As Boolean

        parms.Add(_MailboxPackage.StoreOwner.CompanyName)
        parms.Add(_MailboxPackage.StoreOwner.Addr1)
        parms.Add(_MailboxPackage.StoreOwner.CityStateZip)
        Dim dateHeader As String = String.Empty
        If dtpFrom.Checked And dtpTo.Checked Then
            dateHeader = String.Format("from {0} to {1}" _
                , dtpFrom.Value.Date.ToString("d") _
                , dtpTo.Value.Date.ToString("d") _
            )
            ' No mailbox or class condition here. The POD callers add their own pickup, carrier,
            ' person or tracking filters around this range.
            formula = String.Format("{{Mailbox_Packages.PickedupDate}} in DateTime ({0}, {1}, {2}, 0, 0, 0) to DateTime ({3}, {4}, {5}, 23, 59, 59)" _
                , dtpFrom.Value.Year _
                , dtpFrom.Value.Month _
                , dtpFrom.Value.Day _
                , dtpTo.Value.Year _
                , dtpTo.Value.Month _
                , dtpTo.Value.Day _
            )
        ElseIf dtpFrom.Checked Then
            dateHeader = String.Format("from {0} to {1}" _
                , dtpFrom.Value.Date.ToString("d") _
                , System.DateTime.Today.Date.ToString("d") _
            )
            formula = String.Format("{{Mailbox_Packages.PickedupDate}} in DateTime ({0}, {1}, {2}, 0, 0, 0) to DateTime ({3}, {4}, {5}, 23, 59, 59)" _
                , dtpFrom.Value.Year _
                , dtpFrom.Value.Month _
                , dtpFrom.Value.Day _
                , System.DateTime.Today.Year _
                , System.DateTime.Today.Month _
                , System.DateTime.Today.Day _
            )
        ElseIf dtpTo.Checked Then
            dateHeader = String.Format("from the beginning to {0}" _
                , dtpTo.Value.Date.ToString("d") _
            )
            formula = String.Format("{{Mailbox_Packages.PickedupDate}} in DateTime (2014, 11, 01, 0, 0, 0) to DateTime ({0}, {1}, {2}, 23, 59, 59)" _
                , dtpTo.Value.Year _
                , dtpTo.Value.Month _
                , dtpTo.Value.Day _
            )
        Else
            dateHeader = "with no date restrictions"
            ' An empty formula tells the callers to use their filter alone instead of joining it
            ' with "and".
            formula = ""
        End If
        parms.Add(dateHeader)
        ' Appends a trailing backslash to SignatureFolder, so a folder "X" is passed as "X\". This
        ' is the fifth positional parameter, after the date caption.
        parms.Add(String.Format("{0}\", _MailboxPackage.SignatureFolder))
        Return True
    End Function

    ''' <summary>
    ''' Date-only header for the by-customer history. It works like set_ReportHeader_ByPOD, but on
    ''' ReceivedDate, has no mailbox-number test and adds no folder parameter. With neither picker
    ''' checked it leaves the formula empty.
    ''' </summary>
    Private Function set_ReportHeader( _
        ByRef parms As Microsoft.VisualBasic.Collection, _
        ByRef formula As String) As Boolean

        parms.Add(_MailboxPackage.StoreOwner.CompanyName)
        parms.Add(_MailboxPackage.StoreOwner.Addr1)
        parms.Add(_MailboxPackage.StoreOwner.CityStateZip)
        Dim dateHeader As String = String.Empty
        If dtpFrom.Checked And dtpTo.Checked Then
            dateHeader = String.Format("from {0} to {1}" _
                , dtpFrom.Value.Date.ToString("d") _
                , dtpTo.Value.Date.ToString("d") _
            )
            ' Received-date range only. The caller prepends the customer-name test when a customer
            ' is chosen.
            formula = String.Format("{{Mailbox_Packages.ReceivedDate}} in DateTime ({0}, {1}, {2}, 0, 0, 0) to DateTime ({3}, {4}, {5}, 23, 59, 59)" _
                , dtpFrom.Value.Year _
                , dtpFrom.Value.Month _
                , dtpFrom.Value.Day _
                , dtpTo.Value.Year _
                , dtpTo.Value.Month _
                , dtpTo.Value.Day _
            )
        ElseIf dtpFrom.Checked Then
            dateHeader = String.Format("from {0} to {1}" _
                , dtpFrom.Value.Date.ToString("d") _
                , System.DateTime.Today.Date.ToString("d") _
            )
            formula = String.Format("{{Mailbox_Packages.ReceivedDate}} in DateTime ({0}, {1}, {2}, 0, 0, 0) to DateTime ({3}, {4}, {5}, 23, 59, 59)" _
                , dtpFrom.Value.Year _
                , dtpFrom.Value.Month _
                , dtpFrom.Value.Day _
                , System.DateTime.Today.Year _
                , System.DateTime.Today.Month _
                , System.DateTime.Today.Day _
            )
        ElseIf dtpTo.Checked Then
            dateHeader = String.Format("from the beginning to {0}" _
                , dtpTo.Value.Date.ToString("d") _
            )
            formula = String.Format("{{Mailbox_Packages.ReceivedDate}} in DateTime (2014, 11, 01, 0, 0, 0) to DateTime ({0}, {1}, {2}, 23, 59, 59)" _
                , dtpTo.Value.Year _
                , dtpTo.Value.Month _
                , dtpTo.Value.Day _
            )
        Else
            dateHeader = "with no date restrictions"
            ' Empty when undated, so a report with no customer chosen runs with no selection
            ' formula at all.
            formula = ""
        End If
        parms.Add(dateHeader)
        Return True
    End Function

#End Region

#Region "reports events"

    ''' <summary>
    ''' Report of packages not yet picked up. It runs the received-date class header, picks the .rpt
    ''' by whether the mailbox-holder class is selected, and prefixes the formula with a null test
    ''' on PickedupBy.
    ''' </summary>
    Private Sub lklAllPackagesButSigned_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lklAllPackagesButSigned.LinkClicked
        Try
            Me.Cursor = Cursors.WaitCursor
            ' A fresh report object per click, so parameters from an earlier run never carry over
            ' into the collection.
            Dim obj As New RaldeViaReports._ReportObject
            ' Looks up the stored printer name under the "ReportPrinter" key and writes it into
            ' obj.PrinterName. That name is then offered as the dialog's initial choice.
            DbCode.ReportsDb.Get_ReportPrinterName("ReportPrinter", obj.PrinterName)
            ' The dialog's result decides everything after it: Abort cancels, OK means preview,
            ' and any other result prints to the chosen printer.
            CommonMsgBox._ReportPreviewDialog.Open_ReportPreviewDialog(obj.PrinterName)
            ' Exiting inside Try still runs Finally, so the wait cursor is reset even on cancel.
            If CommonMsgBox._ReportPreviewDialog.DialogResult = Windows.Forms.DialogResult.Abort Then Exit Sub
            obj.PrinterName = CommonMsgBox._ReportPreviewDialog.PrinterName
            ' Only OK turns preview on. Any other non-Abort result sends the report straight to
            ' the printer.
            obj.IsPreviewReport = (CommonMsgBox._ReportPreviewDialog.DialogResult = Windows.Forms.DialogResult.OK)
            ' obj.ReportParameters and obj.ReportFormula are passed ByRef, so the helper fills the
            ' object's own collection and formula directly.
            If set_ReportHeader_ByClass(obj.ReportParameters, obj.ReportFormula) Then
                ' This check must use the same literal as the helper so the chosen .rpt matches
                ' the MailboxNo condition the helper wrote.
                If "Mailbox Holder" = cmbPackageClass.Text Then
                    obj.ReportName = "PackagesOnHand_NotSigned.rpt"
                Else
                    obj.ReportName = "Packages_OnHand.rpt"
                End If
                ' set_ReportHeader_ByClass sets a formula in every branch. The empty case here
                ' only prevents a dangling "and".
                If 0 = obj.ReportFormula.Length Then
                    ' isnull on PickedupBy selects packages that have no pickup name recorded.
                    obj.ReportFormula = "isnull({Mailbox_Packages.PickedupBy})"
                Else
                    obj.ReportFormula = String.Format("isnull({{Mailbox_Packages.PickedupBy}}) and {0}", obj.ReportFormula)
                End If
                ' The object now carries the printer, preview flag, report file, parameters and
                ' final formula.
                RaldeViaReports._LocalReport.Execute_ODBC(obj)
            End If
            ' Releases this handler's reference. The next click builds a new object anyway.
            obj = Nothing
        Catch ex As Exception
            CommonCode._MsgBox.ErrorMessage(ex, "Failed to report [" & lklAllPackagesButSigned.Text & "]...", "")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The counterpart for packages already picked up. It uses the pickup-date header and "not
    ''' isnull" on PickedupBy, so the date range applies to when packages left rather than when they
    ''' arrived.
    ''' </summary>
    Private Sub lklAllPackagesSigned_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lklAllPackagesSigned.LinkClicked
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim obj As New RaldeViaReports._ReportObject
            DbCode.ReportsDb.Get_ReportPrinterName("ReportPrinter", obj.PrinterName)
            CommonMsgBox._ReportPreviewDialog.Open_ReportPreviewDialog(obj.PrinterName)
            If CommonMsgBox._ReportPreviewDialog.DialogResult = Windows.Forms.DialogResult.Abort Then Exit Sub
            obj.PrinterName = CommonMsgBox._ReportPreviewDialog.PrinterName
            obj.IsPreviewReport = (CommonMsgBox._ReportPreviewDialog.DialogResult = Windows.Forms.DialogResult.OK)
            If set_ReportHeader_ByClass_CheckOut(obj.ReportParameters, obj.ReportFormula) Then
                If "Mailbox Holder" = cmbPackageClass.Text Then
                    ' Chosen only for the mailbox-holder class. Every other class, including the
                    ' prompt, uses Packages_CheckOut.rpt.
                    obj.ReportName = "PackagesOnHand_Signed.rpt"
                Else
                    obj.ReportName = "Packages_CheckOut.rpt"
                End If
                If 0 = obj.ReportFormula.Length Then
                    ' The inverse of the on-hand test: only rows whose PickedupBy is not null.
                    obj.ReportFormula = "not isnull({Mailbox_Packages.PickedupBy})"
                Else
                    obj.ReportFormula = String.Format("not isnull({{Mailbox_Packages.PickedupBy}}) and {0}", obj.ReportFormula)
                End If
                RaldeViaReports._LocalReport.Execute_ODBC(obj)
            End If
            obj = Nothing
        Catch ex As Exception
            CommonCode._MsgBox.ErrorMessage(ex, "Failed to report [" & lklAllPackagesSigned.Text & "]...", "")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Package history, optionally for one mailbox. The mailbox number is prepended to the date
    ''' formula, and a caption for it is added as the fifth report parameter.
    ''' </summary>
    Private Sub lklMailboxPackageHistory_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lklMailboxPackageHistory.LinkClicked
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim obj As New RaldeViaReports._ReportObject
            DbCode.ReportsDb.Get_ReportPrinterName("ReportPrinter", obj.PrinterName)
            CommonMsgBox._ReportPreviewDialog.Open_ReportPreviewDialog(obj.PrinterName)
            If CommonMsgBox._ReportPreviewDialog.DialogResult = Windows.Forms.DialogResult.Abort Then Exit Sub
            obj.PrinterName = CommonMsgBox._ReportPreviewDialog.PrinterName
            obj.IsPreviewReport = (CommonMsgBox._ReportPreviewDialog.DialogResult = Windows.Forms.DialogResult.OK)
            If set_ReportHeader_ByMBox(obj.ReportParameters, obj.ReportFormula) Then
                obj.ReportName = "PackagesHistory.rpt"
                ' Default caption when the mailbox box is blank. It is replaced only when a number
                ' is typed.
                Dim mbox_txt As String = "for all mailboxes"
                If 0 = obj.ReportFormula.Length Then
                    ' The blank test is on length, so a box holding only spaces still counts as
                    ' filled.
                    If 0 <> txtMailboxNo.Text.Length Then
                        ' Val reads only the leading numeric part, so "12A" filters on mailbox 12
                        ' and non-numeric text gives 0. The caption below still shows the text
                        ' exactly as typed.
                        obj.ReportFormula = "{Mailbox_Packages.MailboxNo} = " & Val(txtMailboxNo.Text)
                        mbox_txt = String.Format("for mailbox #{0}", txtMailboxNo.Text)
                    End If
                Else
                    If 0 <> txtMailboxNo.Text.Length Then
                        ' The mailbox test goes first and is joined by "and" to the MailboxNo > 0
                        ' and date conditions from the helper.
                        obj.ReportFormula = String.Format("{{Mailbox_Packages.MailboxNo}} = {0} and {1}", Val(txtMailboxNo.Text), obj.ReportFormula)
                        mbox_txt = String.Format("for mailbox #{0}", txtMailboxNo.Text)
                    End If
                End If
                ' Added after the helper's four items, making it the fifth positional parameter.
                obj.ReportParameters.Add(mbox_txt)
                RaldeViaReports._LocalReport.Execute_ODBC(obj)
            End If
            obj = Nothing
        Catch ex As Exception
            CommonCode._MsgBox.ErrorMessage(ex, "Failed to report [" & lklMailboxPackageHistory.Text & "]...", "")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' History for one customer name, over the received-date range from set_ReportHeader. Choosing
    ''' no customer leaves the date filter alone, and both empty gives an unfiltered report.
    ''' </summary>
    Private Sub lklMailboxPackageHistoryByCustomer_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lklMailboxPackageHistoryByCustomer.LinkClicked
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim obj As New RaldeViaReports._ReportObject
            DbCode.ReportsDb.Get_ReportPrinterName("ReportPrinter", obj.PrinterName)
            CommonMsgBox._ReportPreviewDialog.Open_ReportPreviewDialog(obj.PrinterName)
            If CommonMsgBox._ReportPreviewDialog.DialogResult = Windows.Forms.DialogResult.Abort Then Exit Sub
            obj.PrinterName = CommonMsgBox._ReportPreviewDialog.PrinterName
            obj.IsPreviewReport = (CommonMsgBox._ReportPreviewDialog.DialogResult = Windows.Forms.DialogResult.OK)
            If set_ReportHeader(obj.ReportParameters, obj.ReportFormula) Then
                obj.ReportName = "PackagesHistory_ByCustomer.rpt"
                ' Stays empty when no customer is chosen, but it is still added as the fifth
                ' parameter so the parameter count does not change.
                Dim customer_txt As String = String.Empty
                If 0 = obj.ReportFormula.Length Then
                    ' Any text other than the prompt, including an empty string or a name typed by
                    ' hand, is treated as a customer name to match exactly.
                    If "Select Customer Name" <> cmbCustomerName.Text Then
                        ' Used when there is no date formula. Quotes are doubled so names with
                        ' apostrophes match, e.g. O'Neil is written as 'O''Neil'.
                        obj.ReportFormula = "{Mailbox_Packages.MailboxName} = '" & cmbCustomerName.Text.Replace("'", "''") & "'"
                        customer_txt = String.Format("for customer: {0}", cmbCustomerName.Text)
                    End If
                Else
                    If "Select Customer Name" <> cmbCustomerName.Text Then
                        obj.ReportFormula = String.Format("{{Mailbox_Packages.MailboxName}} = '{0}' and {1}", cmbCustomerName.Text.Replace("'", "''"), obj.ReportFormula)
                        customer_txt = String.Format("for customer: {0}", cmbCustomerName.Text)
                    End If
                End If
                ' Always added, even as an empty string, to keep the parameter positions fixed.
                obj.ReportParameters.Add(customer_txt)
                RaldeViaReports._LocalReport.Execute_ODBC(obj)
            End If
            obj = Nothing
        Catch ex As Exception
            CommonCode._MsgBox.ErrorMessage(ex, "Failed to report [" & lklMailboxPackageHistoryByCustomer.Text & "]...", "")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' This link only shows a warning message and builds no report.
    ''' </summary>
    Private Sub lklPackageCompensations_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lklPackageCompensations.LinkClicked
        CommonCode._MsgBox.WarningMessage("Doesn't work yet!", "", "")
    End Sub

    ''' <summary>
    ''' Signature sheet of every pickup in the date range. An empty PickedupBy is excluded by a
    ''' not-equal-to-empty-string test.
    ''' </summary>
    Private Sub lklPOD_byDateRange_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lklPOD_byDateRange.LinkClicked
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim obj As New RaldeViaReports._ReportObject
            DbCode.ReportsDb.Get_ReportPrinterName("ReportPrinter", obj.PrinterName)
            CommonMsgBox._ReportPreviewDialog.Open_ReportPreviewDialog(obj.PrinterName)
            If CommonMsgBox._ReportPreviewDialog.DialogResult = Windows.Forms.DialogResult.Abort Then Exit Sub
            obj.PrinterName = CommonMsgBox._ReportPreviewDialog.PrinterName
            obj.IsPreviewReport = (CommonMsgBox._ReportPreviewDialog.DialogResult = Windows.Forms.DialogResult.OK)
            If set_ReportHeader_ByPOD(obj.ReportParameters, obj.ReportFormula) Then
                obj.ReportName = "ProofOfPickup_SignatureSheet.rpt"
                If 0 = obj.ReportFormula.Length Then
                    ' No date formula came back, so the pickup test alone selects every signed
                    ' package.
                    obj.ReportFormula = "{Mailbox_Packages.PickedupBy} <> ''"
                Else
                    obj.ReportFormula = String.Format("{{Mailbox_Packages.PickedupBy}} <> '' and {0}", obj.ReportFormula)
                End If
                RaldeViaReports._LocalReport.Execute_ODBC(obj)
            End If
            obj = Nothing
        Catch ex As Exception
            CommonCode._MsgBox.ErrorMessage(ex, "Failed to report [" & lklPOD_byDateRange.Text & "]...", "")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Signature sheet limited to one carrier. The carrier test is appended after the date range,
    ''' and the combo's text is used as entered.
    ''' </summary>
    Private Sub lklPOD_byCarrier_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lklPOD_byCarrier.LinkClicked
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim obj As New RaldeViaReports._ReportObject
            DbCode.ReportsDb.Get_ReportPrinterName("ReportPrinter", obj.PrinterName)
            CommonMsgBox._ReportPreviewDialog.Open_ReportPreviewDialog(obj.PrinterName)
            If CommonMsgBox._ReportPreviewDialog.DialogResult = Windows.Forms.DialogResult.Abort Then Exit Sub
            obj.PrinterName = CommonMsgBox._ReportPreviewDialog.PrinterName
            obj.IsPreviewReport = (CommonMsgBox._ReportPreviewDialog.DialogResult = Windows.Forms.DialogResult.OK)
            If set_ReportHeader_ByPOD(obj.ReportParameters, obj.ReportFormula) Then
                obj.ReportName = "ProofOfPickup_SignatureSheet.rpt"
                If 0 = obj.ReportFormula.Length Then
                    ' Undated case: pickup test plus carrier, with quotes in the carrier name
                    ' doubled.
                    obj.ReportFormula = "{Mailbox_Packages.PickedupBy} <> '' and {Mailbox_Packages.CarrierName} = '" & cmbCarrierName.Text.Replace("'", "''") & "'"
                Else
                    ' Argument order matters here: {0} is the date formula and {1} is the quoted
                    ' carrier name.
                    obj.ReportFormula = String.Format("{{Mailbox_Packages.PickedupBy}} <> '' and {0} and {{Mailbox_Packages.CarrierName}} = '{1}'", obj.ReportFormula, cmbCarrierName.Text.Replace("'", "''"))
                End If
                RaldeViaReports._LocalReport.Execute_ODBC(obj)
            End If
            obj = Nothing
        Catch ex As Exception
            CommonCode._MsgBox.ErrorMessage(ex, "Failed to report [" & lklPOD_byCarrier.Text & "]...", "")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Signature sheet for one pickup person, matched exactly against PickedupBy using the text of
    ''' the names combo.
    ''' </summary>
    Private Sub lklPOD_byPickupPerson_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lklPOD_byPickupPerson.LinkClicked
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim obj As New RaldeViaReports._ReportObject
            DbCode.ReportsDb.Get_ReportPrinterName("ReportPrinter", obj.PrinterName)
            CommonMsgBox._ReportPreviewDialog.Open_ReportPreviewDialog(obj.PrinterName)
            If CommonMsgBox._ReportPreviewDialog.DialogResult = Windows.Forms.DialogResult.Abort Then Exit Sub
            obj.PrinterName = CommonMsgBox._ReportPreviewDialog.PrinterName
            obj.IsPreviewReport = (CommonMsgBox._ReportPreviewDialog.DialogResult = Windows.Forms.DialogResult.OK)
            If set_ReportHeader_ByPOD(obj.ReportParameters, obj.ReportFormula) Then
                obj.ReportName = "ProofOfPickup_SignatureSheet.rpt"
                If 0 = obj.ReportFormula.Length Then
                    ' An exact match on the name already implies the name is not empty, so no
                    ' separate not-empty test is added.
                    obj.ReportFormula = "{Mailbox_Packages.PickedupBy} = '" & cmbPOD_byCustomer.Text.Replace("'", "''") & "'"
                Else
                    ' The placeholders are used out of order: the name is {1} and goes first, and
                    ' the date formula {0} follows it.
                    obj.ReportFormula = String.Format("{{Mailbox_Packages.PickedupBy}} = '{1}' and {0}", obj.ReportFormula, cmbPOD_byCustomer.Text.Replace("'", "''"))
                End If
                RaldeViaReports._LocalReport.Execute_ODBC(obj)
            End If
            obj = Nothing
        Catch ex As Exception
            CommonCode._MsgBox.ErrorMessage(ex, "Failed to report [" & lklPOD_byPickupPerson.Text & "]...", "")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The link and the Enter key in the tracking box both go through report_POD_byTrackingNo. Each
    ''' caller supplies its own cursor handling and error message.
    ''' </summary>
    Private Sub lklPOD_byTrackingNo_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lklPOD_byTrackingNo.LinkClicked
        Try
            Me.Cursor = Cursors.WaitCursor
            report_POD_byTrackingNo()
        Catch ex As Exception
            CommonCode._MsgBox.ErrorMessage(ex, "Failed to report [" & lklPOD_byTrackingNo.Text & "]...", "")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Runs the tracking-number report when Enter is pressed in the box. Other keys do nothing
    ''' beyond the cursor change and reset.
    ''' </summary>
    Private Sub txtPackageTrackingNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPackageTrackingNo.KeyDown
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Only Enter runs the report. A scanner that ends each scan with Enter therefore runs
            ' one report per scan.
            If e.KeyCode = Keys.Enter Then
                report_POD_byTrackingNo()
                ' Cleared only after the report call returns, so a failed run jumps to Catch and
                ' keeps the text for another try.
                txtPackageTrackingNo.Text = String.Empty
            End If
        Catch ex As Exception
            CommonCode._MsgBox.ErrorMessage(ex, "Failed to report [" & lklPOD_byTrackingNo.Text & "]...", "")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Shared body of the tracking-number sheet. It does not catch errors itself, so both callers
    ''' wrap it in Try/Catch. It uses a nested If instead of Exit Sub because there is no Finally
    ''' here to rely on.
    ''' </summary>
    Private Sub report_POD_byTrackingNo()
        Dim obj As New RaldeViaReports._ReportObject
        DbCode.ReportsDb.Get_ReportPrinterName("ReportPrinter", obj.PrinterName)
        CommonMsgBox._ReportPreviewDialog.Open_ReportPreviewDialog(obj.PrinterName)
        ' On Abort nothing else runs except releasing the report object below.
        If CommonMsgBox._ReportPreviewDialog.DialogResult <> Windows.Forms.DialogResult.Abort Then
            obj.PrinterName = CommonMsgBox._ReportPreviewDialog.PrinterName
            obj.IsPreviewReport = (CommonMsgBox._ReportPreviewDialog.DialogResult = Windows.Forms.DialogResult.OK)
            If set_ReportHeader_ByPOD(obj.ReportParameters, obj.ReportFormula) Then
                obj.ReportName = "ProofOfPickup_SignatureSheet.rpt"
                If 0 = obj.ReportFormula.Length Then
                    ' {0} appears twice, so one value is tested against both TrackingNo and
                    ' BarCodeScan. The parentheses keep the "or" from binding to the pickup test.
                    obj.ReportFormula = String.Format("{{Mailbox_Packages.PickedupBy}} <> '' and ({{Mailbox_Packages.TrackingNo}} = '{0}' or {{Mailbox_Packages.BarCodeScan}} = '{0}')", txtPackageTrackingNo.Text.Replace("'", "''"))
                Else
                    ' The date formula sits between the pickup test and the parenthesised
                    ' tracking/barcode "or". {1} is reused for both fields.
                    obj.ReportFormula = String.Format("{{Mailbox_Packages.PickedupBy}} <> '' and {0} and ({{Mailbox_Packages.TrackingNo}} = '{1}' or {{Mailbox_Packages.BarCodeScan}} = '{1}')", obj.ReportFormula, txtPackageTrackingNo.Text.Replace("'", "''"))
                End If
                CommonCode._Debug.Print_(obj.ReportFormula)
                RaldeViaReports._LocalReport.Execute_ODBC(obj)
            End If
        End If
        obj = Nothing
    End Sub

    ''' <summary>
    ''' Closing the form raises FormClosing, which saves the picker settings.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Loads the customer names only on demand. Any database error is reported here rather than in
    ''' load_CustomerNames.
    ''' </summary>
    Private Sub cmdLoadNames_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLoadNames.Click
        Try
            Call load_CustomerNames()
            ' Cleared after the reload so the combo shows no leftover text from before.
            cmbCustomerName.Text = String.Empty
        Catch ex As Exception
            CommonCode._MsgBox.ErrorMessage(ex, "Failed to load Customer names...", "")
        End Try
    End Sub

    ''' <summary>
    ''' Same on-demand load for the pickup-person combo used by the by-person signature sheet.
    ''' </summary>
    Private Sub cmdPOD_LoadNames_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPOD_LoadNames.Click
        Try
            Call load_PickupNames()
            cmbPOD_byCustomer.Text = String.Empty
        Catch ex As Exception
            CommonCode._MsgBox.ErrorMessage(ex, "Failed to load PickedUpBy names...", "")
        End Try
    End Sub

#End Region

End Class
