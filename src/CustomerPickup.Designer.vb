<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CustomerPickup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"FedEx", "1Z1140380392635991", "10/10/2014", "Shelf 124", "Was damaged"}, -1)
        Me.grb = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblDateReceived = New System.Windows.Forms.Label()
        Me.lblCarrierName = New System.Windows.Forms.Label()
        Me.lblPackageTrackingNo = New System.Windows.Forms.Label()
        Me.txtPackageTrackingNo = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.grbEnterMailbox = New System.Windows.Forms.GroupBox()
        Me.txtMailboxName = New System.Windows.Forms.ComboBox()
        Me.txtExpDate = New System.Windows.Forms.Label()
        Me.lblExpDate = New System.Windows.Forms.Label()
        Me.cmdShowAll = New System.Windows.Forms.Button()
        Me.lblMailboxName = New System.Windows.Forms.Label()
        Me.lblMailboxNo = New System.Windows.Forms.Label()
        Me.txtMailboxNo = New System.Windows.Forms.TextBox()
        Me.grbReadyForPickup = New System.Windows.Forms.GroupBox()
        Me.lblDaysOld = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkCheckAll = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lvPackages = New System.Windows.Forms.ListView()
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cmdPrintPickTicket = New System.Windows.Forms.Button()
        Me.cmdPrintNotice = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmdSigPad = New System.Windows.Forms.Button()
        Me.txtPickedupBy = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtCheckOutNotes = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdPickedup = New System.Windows.Forms.Button()
        Me.cmdReports = New System.Windows.Forms.Button()
        Me.cmdReturnToDriver = New System.Windows.Forms.Button()
        Me.cmdRefused = New System.Windows.Forms.Button()
        Me.grb.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbEnterMailbox.SuspendLayout()
        Me.grbReadyForPickup.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'grb
        '
        Me.grb.Controls.Add(Me.Label8)
        Me.grb.Controls.Add(Me.Label7)
        Me.grb.Controls.Add(Me.lblDateReceived)
        Me.grb.Controls.Add(Me.lblCarrierName)
        Me.grb.Controls.Add(Me.lblPackageTrackingNo)
        Me.grb.Controls.Add(Me.txtPackageTrackingNo)
        Me.grb.Controls.Add(Me.PictureBox1)
        Me.grb.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grb.ForeColor = System.Drawing.Color.RoyalBlue
        Me.grb.Location = New System.Drawing.Point(369, 7)
        Me.grb.Name = "grb"
        Me.grb.Size = New System.Drawing.Size(395, 148)
        Me.grb.TabIndex = 37
        Me.grb.TabStop = False
        Me.grb.Text = "Scan Label:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label8.Location = New System.Drawing.Point(12, 110)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(85, 23)
        Me.Label8.TabIndex = 48
        Me.Label8.Text = "Received:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label7.Location = New System.Drawing.Point(28, 71)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(66, 23)
        Me.Label7.TabIndex = 47
        Me.Label7.Text = "Carrier:"
        '
        'lblDateReceived
        '
        Me.lblDateReceived.AutoSize = True
        Me.lblDateReceived.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDateReceived.ForeColor = System.Drawing.Color.Navy
        Me.lblDateReceived.Location = New System.Drawing.Point(103, 110)
        Me.lblDateReceived.Name = "lblDateReceived"
        Me.lblDateReceived.Size = New System.Drawing.Size(162, 23)
        Me.lblDateReceived.TabIndex = 46
        Me.lblDateReceived.Text = "10/10/2014 01:00 PM"
        '
        'lblCarrierName
        '
        Me.lblCarrierName.AutoSize = True
        Me.lblCarrierName.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCarrierName.ForeColor = System.Drawing.Color.Navy
        Me.lblCarrierName.Location = New System.Drawing.Point(103, 71)
        Me.lblCarrierName.Name = "lblCarrierName"
        Me.lblCarrierName.Size = New System.Drawing.Size(41, 23)
        Me.lblCarrierName.TabIndex = 45
        Me.lblCarrierName.Text = "UPS"
        Me.lblCarrierName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblPackageTrackingNo
        '
        Me.lblPackageTrackingNo.AutoSize = True
        Me.lblPackageTrackingNo.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPackageTrackingNo.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblPackageTrackingNo.Location = New System.Drawing.Point(6, 29)
        Me.lblPackageTrackingNo.Name = "lblPackageTrackingNo"
        Me.lblPackageTrackingNo.Size = New System.Drawing.Size(91, 23)
        Me.lblPackageTrackingNo.TabIndex = 37
        Me.lblPackageTrackingNo.Text = "Tracking#:"
        Me.lblPackageTrackingNo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtPackageTrackingNo
        '
        Me.txtPackageTrackingNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPackageTrackingNo.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPackageTrackingNo.ForeColor = System.Drawing.Color.Navy
        Me.txtPackageTrackingNo.Location = New System.Drawing.Point(103, 26)
        Me.txtPackageTrackingNo.Name = "txtPackageTrackingNo"
        Me.txtPackageTrackingNo.Size = New System.Drawing.Size(266, 29)
        Me.txtPackageTrackingNo.TabIndex = 2
        Me.txtPackageTrackingNo.Text = "1Z1140380392635991"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.Mimetypes_application_pkcs7_signature_icon
        Me.PictureBox1.Location = New System.Drawing.Point(293, 46)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(96, 96)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 43
        Me.PictureBox1.TabStop = False
        '
        'grbEnterMailbox
        '
        Me.grbEnterMailbox.Controls.Add(Me.txtMailboxName)
        Me.grbEnterMailbox.Controls.Add(Me.txtExpDate)
        Me.grbEnterMailbox.Controls.Add(Me.lblExpDate)
        Me.grbEnterMailbox.Controls.Add(Me.cmdShowAll)
        Me.grbEnterMailbox.Controls.Add(Me.lblMailboxName)
        Me.grbEnterMailbox.Controls.Add(Me.lblMailboxNo)
        Me.grbEnterMailbox.Controls.Add(Me.txtMailboxNo)
        Me.grbEnterMailbox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbEnterMailbox.ForeColor = System.Drawing.Color.RoyalBlue
        Me.grbEnterMailbox.Location = New System.Drawing.Point(12, 7)
        Me.grbEnterMailbox.Name = "grbEnterMailbox"
        Me.grbEnterMailbox.Size = New System.Drawing.Size(342, 148)
        Me.grbEnterMailbox.TabIndex = 39
        Me.grbEnterMailbox.TabStop = False
        Me.grbEnterMailbox.Text = "Mailbox:"
        '
        'txtMailboxName
        '
        Me.txtMailboxName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtMailboxName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtMailboxName.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMailboxName.ForeColor = System.Drawing.Color.Navy
        Me.txtMailboxName.FormattingEnabled = True
        Me.txtMailboxName.Items.AddRange(New Object() {"Male", "Female"})
        Me.txtMailboxName.Location = New System.Drawing.Point(107, 68)
        Me.txtMailboxName.Name = "txtMailboxName"
        Me.txtMailboxName.Size = New System.Drawing.Size(215, 31)
        Me.txtMailboxName.TabIndex = 64
        '
        'txtExpDate
        '
        Me.txtExpDate.AutoSize = True
        Me.txtExpDate.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExpDate.ForeColor = System.Drawing.Color.Navy
        Me.txtExpDate.Location = New System.Drawing.Point(103, 110)
        Me.txtExpDate.Name = "txtExpDate"
        Me.txtExpDate.Size = New System.Drawing.Size(77, 23)
        Me.txtExpDate.TabIndex = 40
        Me.txtExpDate.Text = "Exp Date"
        '
        'lblExpDate
        '
        Me.lblExpDate.AutoSize = True
        Me.lblExpDate.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExpDate.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblExpDate.Location = New System.Drawing.Point(15, 110)
        Me.lblExpDate.Name = "lblExpDate"
        Me.lblExpDate.Size = New System.Drawing.Size(82, 23)
        Me.lblExpDate.TabIndex = 39
        Me.lblExpDate.Text = "Exp Date:"
        '
        'cmdShowAll
        '
        Me.cmdShowAll.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdShowAll.ForeColor = System.Drawing.Color.Black
        Me.cmdShowAll.Location = New System.Drawing.Point(190, 22)
        Me.cmdShowAll.Name = "cmdShowAll"
        Me.cmdShowAll.Size = New System.Drawing.Size(132, 36)
        Me.cmdShowAll.TabIndex = 1
        Me.cmdShowAll.Text = "List PKGs"
        Me.cmdShowAll.UseVisualStyleBackColor = True
        '
        'lblMailboxName
        '
        Me.lblMailboxName.AutoSize = True
        Me.lblMailboxName.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMailboxName.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblMailboxName.Location = New System.Drawing.Point(39, 71)
        Me.lblMailboxName.Name = "lblMailboxName"
        Me.lblMailboxName.Size = New System.Drawing.Size(58, 23)
        Me.lblMailboxName.TabIndex = 34
        Me.lblMailboxName.Text = "Name:"
        '
        'lblMailboxNo
        '
        Me.lblMailboxNo.AutoSize = True
        Me.lblMailboxNo.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMailboxNo.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblMailboxNo.Location = New System.Drawing.Point(22, 29)
        Me.lblMailboxNo.Name = "lblMailboxNo"
        Me.lblMailboxNo.Size = New System.Drawing.Size(75, 23)
        Me.lblMailboxNo.TabIndex = 33
        Me.lblMailboxNo.Text = "Number:"
        '
        'txtMailboxNo
        '
        Me.txtMailboxNo.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMailboxNo.ForeColor = System.Drawing.Color.Navy
        Me.txtMailboxNo.Location = New System.Drawing.Point(107, 26)
        Me.txtMailboxNo.Name = "txtMailboxNo"
        Me.txtMailboxNo.Size = New System.Drawing.Size(77, 29)
        Me.txtMailboxNo.TabIndex = 0
        Me.txtMailboxNo.Text = "126"
        '
        'grbReadyForPickup
        '
        Me.grbReadyForPickup.Controls.Add(Me.lblDaysOld)
        Me.grbReadyForPickup.Controls.Add(Me.Label2)
        Me.grbReadyForPickup.Controls.Add(Me.chkCheckAll)
        Me.grbReadyForPickup.Controls.Add(Me.Label10)
        Me.grbReadyForPickup.Controls.Add(Me.Label9)
        Me.grbReadyForPickup.Controls.Add(Me.Label4)
        Me.grbReadyForPickup.Controls.Add(Me.Label3)
        Me.grbReadyForPickup.Controls.Add(Me.lvPackages)
        Me.grbReadyForPickup.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbReadyForPickup.ForeColor = System.Drawing.Color.RoyalBlue
        Me.grbReadyForPickup.Location = New System.Drawing.Point(12, 163)
        Me.grbReadyForPickup.Name = "grbReadyForPickup"
        Me.grbReadyForPickup.Size = New System.Drawing.Size(752, 215)
        Me.grbReadyForPickup.TabIndex = 41
        Me.grbReadyForPickup.TabStop = False
        Me.grbReadyForPickup.Text = "Ready for Pickup:"
        '
        'lblDaysOld
        '
        Me.lblDaysOld.AutoSize = True
        Me.lblDaysOld.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDaysOld.ForeColor = System.Drawing.Color.Red
        Me.lblDaysOld.Location = New System.Drawing.Point(214, 22)
        Me.lblDaysOld.Name = "lblDaysOld"
        Me.lblDaysOld.Size = New System.Drawing.Size(90, 20)
        Me.lblDaysOld.TabIndex = 62
        Me.lblDaysOld.Text = "over 7 days old"
        Me.lblDaysOld.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label2.Location = New System.Drawing.Point(48, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 20)
        Me.Label2.TabIndex = 61
        Me.Label2.Text = "Carrier"
        '
        'chkCheckAll
        '
        Me.chkCheckAll.AutoSize = True
        Me.chkCheckAll.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCheckAll.ForeColor = System.Drawing.Color.RoyalBlue
        Me.chkCheckAll.Location = New System.Drawing.Point(23, 26)
        Me.chkCheckAll.Name = "chkCheckAll"
        Me.chkCheckAll.Size = New System.Drawing.Size(15, 14)
        Me.chkCheckAll.TabIndex = 60
        Me.chkCheckAll.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label10.Location = New System.Drawing.Point(574, 22)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(82, 20)
        Me.Label10.TabIndex = 46
        Me.Label10.Text = "Notes / Desc."
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label9.Location = New System.Drawing.Point(462, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(57, 20)
        Me.Label9.TabIndex = 45
        Me.Label9.Text = "Location"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label4.Location = New System.Drawing.Point(340, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 20)
        Me.Label4.TabIndex = 43
        Me.Label4.Text = "Date Received"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label3.Location = New System.Drawing.Point(118, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 20)
        Me.Label3.TabIndex = 38
        Me.Label3.Text = "Tracking#"
        '
        'lvPackages
        '
        Me.lvPackages.CheckBoxes = True
        Me.lvPackages.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader1, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.lvPackages.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvPackages.ForeColor = System.Drawing.Color.Purple
        Me.lvPackages.FullRowSelect = True
        Me.lvPackages.GridLines = True
        Me.lvPackages.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        ListViewItem1.StateImageIndex = 0
        Me.lvPackages.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1})
        Me.lvPackages.Location = New System.Drawing.Point(15, 45)
        Me.lvPackages.MultiSelect = False
        Me.lvPackages.Name = "lvPackages"
        Me.lvPackages.Size = New System.Drawing.Size(724, 164)
        Me.lvPackages.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lvPackages.TabIndex = 3
        Me.lvPackages.UseCompatibleStateImageBehavior = False
        Me.lvPackages.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Width = 95
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Width = 220
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 115
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Width = 115
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Width = 155
        '
        'cmdPrintPickTicket
        '
        Me.cmdPrintPickTicket.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintPickTicket.ForeColor = System.Drawing.Color.Black
        Me.cmdPrintPickTicket.Location = New System.Drawing.Point(544, 384)
        Me.cmdPrintPickTicket.Name = "cmdPrintPickTicket"
        Me.cmdPrintPickTicket.Size = New System.Drawing.Size(194, 42)
        Me.cmdPrintPickTicket.TabIndex = 5
        Me.cmdPrintPickTicket.Text = "Print PICK Ticket"
        Me.cmdPrintPickTicket.UseVisualStyleBackColor = True
        '
        'cmdPrintNotice
        '
        Me.cmdPrintNotice.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintNotice.ForeColor = System.Drawing.Color.Black
        Me.cmdPrintNotice.Location = New System.Drawing.Point(292, 384)
        Me.cmdPrintNotice.Name = "cmdPrintNotice"
        Me.cmdPrintNotice.Size = New System.Drawing.Size(233, 42)
        Me.cmdPrintNotice.TabIndex = 4
        Me.cmdPrintNotice.Text = "Re-print Checked Notices"
        Me.cmdPrintNotice.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmdSigPad)
        Me.GroupBox2.Controls.Add(Me.txtPickedupBy)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.txtCheckOutNotes)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.RoyalBlue
        Me.GroupBox2.Location = New System.Drawing.Point(12, 432)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(752, 68)
        Me.GroupBox2.TabIndex = 42
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Signed By:"
        '
        'cmdSigPad
        '
        Me.cmdSigPad.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSigPad.ForeColor = System.Drawing.Color.Black
        Me.cmdSigPad.Location = New System.Drawing.Point(280, 23)
        Me.cmdSigPad.Name = "cmdSigPad"
        Me.cmdSigPad.Size = New System.Drawing.Size(77, 36)
        Me.cmdSigPad.TabIndex = 51
        Me.cmdSigPad.Text = "Sig.Pad"
        Me.cmdSigPad.UseVisualStyleBackColor = True
        '
        'txtPickedupBy
        '
        Me.txtPickedupBy.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtPickedupBy.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtPickedupBy.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPickedupBy.ForeColor = System.Drawing.Color.Navy
        Me.txtPickedupBy.FormattingEnabled = True
        Me.txtPickedupBy.Items.AddRange(New Object() {"Male", "Female"})
        Me.txtPickedupBy.Location = New System.Drawing.Point(71, 25)
        Me.txtPickedupBy.Name = "txtPickedupBy"
        Me.txtPickedupBy.Size = New System.Drawing.Size(209, 31)
        Me.txtPickedupBy.TabIndex = 6
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label11.Location = New System.Drawing.Point(371, 28)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(59, 23)
        Me.Label11.TabIndex = 50
        Me.Label11.Text = "Notes:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtCheckOutNotes
        '
        Me.txtCheckOutNotes.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCheckOutNotes.ForeColor = System.Drawing.Color.Navy
        Me.txtCheckOutNotes.Location = New System.Drawing.Point(434, 25)
        Me.txtCheckOutNotes.Name = "txtCheckOutNotes"
        Me.txtCheckOutNotes.Size = New System.Drawing.Size(305, 29)
        Me.txtCheckOutNotes.TabIndex = 7
        Me.txtCheckOutNotes.Text = "Notes...."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label1.Location = New System.Drawing.Point(15, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 23)
        Me.Label1.TabIndex = 37
        Me.Label1.Text = "Name:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmdCancel
        '
        Me.cmdCancel.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.Color.Black
        Me.cmdCancel.Location = New System.Drawing.Point(614, 506)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(124, 42)
        Me.cmdCancel.TabIndex = 9
        Me.cmdCancel.Text = "Exit"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdPickedup
        '
        Me.cmdPickedup.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPickedup.ForeColor = System.Drawing.Color.Black
        Me.cmdPickedup.Location = New System.Drawing.Point(31, 506)
        Me.cmdPickedup.Name = "cmdPickedup"
        Me.cmdPickedup.Size = New System.Drawing.Size(235, 42)
        Me.cmdPickedup.TabIndex = 8
        Me.cmdPickedup.Text = "Pickup Checked Packages"
        Me.cmdPickedup.UseVisualStyleBackColor = True
        '
        'cmdReports
        '
        Me.cmdReports.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReports.ForeColor = System.Drawing.Color.Black
        Me.cmdReports.Location = New System.Drawing.Point(478, 506)
        Me.cmdReports.Name = "cmdReports"
        Me.cmdReports.Size = New System.Drawing.Size(124, 42)
        Me.cmdReports.TabIndex = 43
        Me.cmdReports.Text = "Reports"
        Me.cmdReports.UseVisualStyleBackColor = True
        '
        'cmdReturnToDriver
        '
        Me.cmdReturnToDriver.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReturnToDriver.ForeColor = System.Drawing.Color.Black
        Me.cmdReturnToDriver.Location = New System.Drawing.Point(38, 384)
        Me.cmdReturnToDriver.Name = "cmdReturnToDriver"
        Me.cmdReturnToDriver.Size = New System.Drawing.Size(169, 42)
        Me.cmdReturnToDriver.TabIndex = 44
        Me.cmdReturnToDriver.Text = "Return to Driver"
        Me.cmdReturnToDriver.UseVisualStyleBackColor = True
        '
        'cmdRefused
        '
        Me.cmdRefused.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRefused.ForeColor = System.Drawing.Color.Black
        Me.cmdRefused.Location = New System.Drawing.Point(277, 506)
        Me.cmdRefused.Name = "cmdRefused"
        Me.cmdRefused.Size = New System.Drawing.Size(177, 42)
        Me.cmdRefused.TabIndex = 45
        Me.cmdRefused.Text = "Customer Refused"
        Me.cmdRefused.UseVisualStyleBackColor = True
        '
        'CustomerPickup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(776, 558)
        Me.Controls.Add(Me.cmdRefused)
        Me.Controls.Add(Me.cmdReturnToDriver)
        Me.Controls.Add(Me.cmdReports)
        Me.Controls.Add(Me.cmdPrintPickTicket)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.cmdPrintNotice)
        Me.Controls.Add(Me.grbEnterMailbox)
        Me.Controls.Add(Me.grb)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.grbReadyForPickup)
        Me.Controls.Add(Me.cmdPickedup)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CustomerPickup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Check Out Package"
        Me.grb.ResumeLayout(False)
        Me.grb.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbEnterMailbox.ResumeLayout(False)
        Me.grbEnterMailbox.PerformLayout()
        Me.grbReadyForPickup.ResumeLayout(False)
        Me.grbReadyForPickup.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grb As System.Windows.Forms.GroupBox
    Friend WithEvents grbEnterMailbox As System.Windows.Forms.GroupBox
    Friend WithEvents lblMailboxName As System.Windows.Forms.Label
    Friend WithEvents lblMailboxNo As System.Windows.Forms.Label
    Friend WithEvents txtMailboxNo As System.Windows.Forms.TextBox
    Friend WithEvents lblPackageTrackingNo As System.Windows.Forms.Label
    Friend WithEvents txtPackageTrackingNo As System.Windows.Forms.TextBox
    Friend WithEvents grbReadyForPickup As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lvPackages As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdPickedup As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblDateReceived As System.Windows.Forms.Label
    Friend WithEvents lblCarrierName As System.Windows.Forms.Label
    Friend WithEvents cmdShowAll As System.Windows.Forms.Button
    Friend WithEvents cmdPrintPickTicket As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtExpDate As System.Windows.Forms.Label
    Friend WithEvents lblExpDate As System.Windows.Forms.Label
    Friend WithEvents cmdPrintNotice As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtCheckOutNotes As System.Windows.Forms.TextBox
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtPickedupBy As System.Windows.Forms.ComboBox
    Friend WithEvents chkCheckAll As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdReports As System.Windows.Forms.Button
    Friend WithEvents txtMailboxName As System.Windows.Forms.ComboBox
    Friend WithEvents cmdSigPad As System.Windows.Forms.Button
    Friend WithEvents cmdReturnToDriver As System.Windows.Forms.Button
    Friend WithEvents lblDaysOld As System.Windows.Forms.Label
    Friend WithEvents cmdRefused As System.Windows.Forms.Button
End Class
