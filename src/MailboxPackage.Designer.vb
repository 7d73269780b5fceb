<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MailboxPackage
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
        Me.components = New System.ComponentModel.Container
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"126", "FedEx", "1Z1140380392635991", "Was damaged", "Shelf 124"}, -1)
        Me.optOther = New System.Windows.Forms.RadioButton
        Me.optDHL = New System.Windows.Forms.RadioButton
        Me.optUSPS = New System.Windows.Forms.RadioButton
        Me.optFedEx = New System.Windows.Forms.RadioButton
        Me.optUPS = New System.Windows.Forms.RadioButton
        Me.grbEnterMailbox = New System.Windows.Forms.GroupBox
        Me.chkFedEx_HAL = New System.Windows.Forms.CheckBox
        Me.chkUPS_AP = New System.Windows.Forms.CheckBox
        Me.txtExpDate = New System.Windows.Forms.Label
        Me.lblExpDate = New System.Windows.Forms.Label
        Me.txtMailboxName = New System.Windows.Forms.ComboBox
        Me.cmdNextMailbox = New System.Windows.Forms.Button
        Me.lblMailboxName = New System.Windows.Forms.Label
        Me.lblMailboxNo = New System.Windows.Forms.Label
        Me.txtMailboxNo = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtLocation = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtDesc = New System.Windows.Forms.TextBox
        Me.cmdPrinterSetup_PackageLabel = New System.Windows.Forms.Button
        Me.chkPackageLabel = New System.Windows.Forms.CheckBox
        Me.cmdPrinterSetup_PrintNotice = New System.Windows.Forms.Button
        Me.chkPrintNotices = New System.Windows.Forms.CheckBox
        Me.chkSignatureSheet = New System.Windows.Forms.CheckBox
        Me.chkSendEmails = New System.Windows.Forms.CheckBox
        Me.lblPackageTrackingNo = New System.Windows.Forms.Label
        Me.txtPackageTrackingNo = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lvPackages = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.cmdClearCurrent = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.cmdProcess = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.chkAutoDetect = New System.Windows.Forms.CheckBox
        Me.cmdNextTracking = New System.Windows.Forms.Button
        Me.picNextTracking = New System.Windows.Forms.PictureBox
        Me.grb = New System.Windows.Forms.GroupBox
        Me.chkSendSMS = New System.Windows.Forms.CheckBox
        Me.cmdEmailSetup = New System.Windows.Forms.Button
        Me.cmdPrinterSetup_SignatureSheet = New System.Windows.Forms.Button
        Me.lblEmailSendStatus = New System.Windows.Forms.Label
        Me.lblSMSSendStatus = New System.Windows.Forms.Label
        Me.cmdReports = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.grbEnterMailbox.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.picNextTracking, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb.SuspendLayout()
        Me.SuspendLayout()
        '
        'optOther
        '
        Me.optOther.AutoSize = True
        Me.optOther.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOther.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.optOther.Location = New System.Drawing.Point(218, 73)
        Me.optOther.Name = "optOther"
        Me.optOther.Size = New System.Drawing.Size(70, 27)
        Me.optOther.TabIndex = 7
        Me.optOther.Text = "Other"
        Me.optOther.UseVisualStyleBackColor = True
        '
        'optDHL
        '
        Me.optDHL.AutoSize = True
        Me.optDHL.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDHL.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.optDHL.Location = New System.Drawing.Point(21, 104)
        Me.optDHL.Name = "optDHL"
        Me.optDHL.Size = New System.Drawing.Size(60, 27)
        Me.optDHL.TabIndex = 4
        Me.optDHL.Text = "DHL"
        Me.optDHL.UseVisualStyleBackColor = True
        '
        'optUSPS
        '
        Me.optUSPS.AutoSize = True
        Me.optUSPS.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUSPS.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.optUSPS.Location = New System.Drawing.Point(115, 73)
        Me.optUSPS.Name = "optUSPS"
        Me.optUSPS.Size = New System.Drawing.Size(69, 27)
        Me.optUSPS.TabIndex = 5
        Me.optUSPS.Text = "USPS"
        Me.optUSPS.UseVisualStyleBackColor = True
        '
        'optFedEx
        '
        Me.optFedEx.AutoSize = True
        Me.optFedEx.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFedEx.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.optFedEx.Location = New System.Drawing.Point(115, 104)
        Me.optFedEx.Name = "optFedEx"
        Me.optFedEx.Size = New System.Drawing.Size(76, 27)
        Me.optFedEx.TabIndex = 6
        Me.optFedEx.Text = "FedEx"
        Me.optFedEx.UseVisualStyleBackColor = True
        '
        'optUPS
        '
        Me.optUPS.AutoSize = True
        Me.optUPS.Checked = True
        Me.optUPS.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUPS.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.optUPS.Location = New System.Drawing.Point(22, 73)
        Me.optUPS.Name = "optUPS"
        Me.optUPS.Size = New System.Drawing.Size(59, 27)
        Me.optUPS.TabIndex = 3
        Me.optUPS.TabStop = True
        Me.optUPS.Text = "UPS"
        Me.optUPS.UseVisualStyleBackColor = True
        '
        'grbEnterMailbox
        '
        Me.grbEnterMailbox.Controls.Add(Me.chkFedEx_HAL)
        Me.grbEnterMailbox.Controls.Add(Me.chkUPS_AP)
        Me.grbEnterMailbox.Controls.Add(Me.txtExpDate)
        Me.grbEnterMailbox.Controls.Add(Me.lblExpDate)
        Me.grbEnterMailbox.Controls.Add(Me.txtMailboxName)
        Me.grbEnterMailbox.Controls.Add(Me.cmdNextMailbox)
        Me.grbEnterMailbox.Controls.Add(Me.lblMailboxName)
        Me.grbEnterMailbox.Controls.Add(Me.lblMailboxNo)
        Me.grbEnterMailbox.Controls.Add(Me.txtMailboxNo)
        Me.grbEnterMailbox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbEnterMailbox.ForeColor = System.Drawing.Color.RoyalBlue
        Me.grbEnterMailbox.Location = New System.Drawing.Point(12, 9)
        Me.grbEnterMailbox.Name = "grbEnterMailbox"
        Me.grbEnterMailbox.Size = New System.Drawing.Size(324, 144)
        Me.grbEnterMailbox.TabIndex = 38
        Me.grbEnterMailbox.TabStop = False
        Me.grbEnterMailbox.Text = "Enter Mailbox:"
        '
        'chkFedEx_HAL
        '
        Me.chkFedEx_HAL.AutoSize = True
        Me.chkFedEx_HAL.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold)
        Me.chkFedEx_HAL.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.chkFedEx_HAL.Location = New System.Drawing.Point(93, 108)
        Me.chkFedEx_HAL.Name = "chkFedEx_HAL"
        Me.chkFedEx_HAL.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkFedEx_HAL.Size = New System.Drawing.Size(113, 27)
        Me.chkFedEx_HAL.TabIndex = 63
        Me.chkFedEx_HAL.Text = "FedEx HAL"
        Me.chkFedEx_HAL.UseVisualStyleBackColor = True
        '
        'chkUPS_AP
        '
        Me.chkUPS_AP.AutoSize = True
        Me.chkUPS_AP.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold)
        Me.chkUPS_AP.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.chkUPS_AP.Location = New System.Drawing.Point(227, 108)
        Me.chkUPS_AP.Name = "chkUPS_AP"
        Me.chkUPS_AP.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkUPS_AP.Size = New System.Drawing.Size(85, 27)
        Me.chkUPS_AP.TabIndex = 62
        Me.chkUPS_AP.Text = "UPS AP"
        Me.chkUPS_AP.UseVisualStyleBackColor = True
        '
        'txtExpDate
        '
        Me.txtExpDate.AutoSize = True
        Me.txtExpDate.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExpDate.ForeColor = System.Drawing.Color.Navy
        Me.txtExpDate.Location = New System.Drawing.Point(93, 109)
        Me.txtExpDate.Name = "txtExpDate"
        Me.txtExpDate.Size = New System.Drawing.Size(77, 23)
        Me.txtExpDate.TabIndex = 38
        Me.txtExpDate.Text = "Exp Date"
        '
        'lblExpDate
        '
        Me.lblExpDate.AutoSize = True
        Me.lblExpDate.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExpDate.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblExpDate.Location = New System.Drawing.Point(9, 109)
        Me.lblExpDate.Name = "lblExpDate"
        Me.lblExpDate.Size = New System.Drawing.Size(82, 23)
        Me.lblExpDate.TabIndex = 37
        Me.lblExpDate.Text = "Exp Date:"
        Me.lblExpDate.Visible = False
        '
        'txtMailboxName
        '
        Me.txtMailboxName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtMailboxName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtMailboxName.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMailboxName.ForeColor = System.Drawing.Color.Navy
        Me.txtMailboxName.FormattingEnabled = True
        Me.txtMailboxName.Items.AddRange(New Object() {"Male", "Female"})
        Me.txtMailboxName.Location = New System.Drawing.Point(97, 69)
        Me.txtMailboxName.Name = "txtMailboxName"
        Me.txtMailboxName.Size = New System.Drawing.Size(215, 31)
        Me.txtMailboxName.TabIndex = 2
        '
        'cmdNextMailbox
        '
        Me.cmdNextMailbox.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNextMailbox.ForeColor = System.Drawing.Color.Black
        Me.cmdNextMailbox.Location = New System.Drawing.Point(191, 24)
        Me.cmdNextMailbox.Name = "cmdNextMailbox"
        Me.cmdNextMailbox.Size = New System.Drawing.Size(121, 36)
        Me.cmdNextMailbox.TabIndex = 2
        Me.cmdNextMailbox.Text = "Clear"
        Me.cmdNextMailbox.UseVisualStyleBackColor = True
        '
        'lblMailboxName
        '
        Me.lblMailboxName.AutoSize = True
        Me.lblMailboxName.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMailboxName.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblMailboxName.Location = New System.Drawing.Point(33, 73)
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
        Me.lblMailboxNo.Location = New System.Drawing.Point(16, 31)
        Me.lblMailboxNo.Name = "lblMailboxNo"
        Me.lblMailboxNo.Size = New System.Drawing.Size(75, 23)
        Me.lblMailboxNo.TabIndex = 33
        Me.lblMailboxNo.Text = "Number:"
        '
        'txtMailboxNo
        '
        Me.txtMailboxNo.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMailboxNo.ForeColor = System.Drawing.Color.Navy
        Me.txtMailboxNo.Location = New System.Drawing.Point(97, 28)
        Me.txtMailboxNo.Name = "txtMailboxNo"
        Me.txtMailboxNo.Size = New System.Drawing.Size(88, 29)
        Me.txtMailboxNo.TabIndex = 1
        Me.txtMailboxNo.Text = "126"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.txtLocation)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.txtDesc)
        Me.GroupBox2.Controls.Add(Me.cmdPrinterSetup_PackageLabel)
        Me.GroupBox2.Controls.Add(Me.chkPackageLabel)
        Me.GroupBox2.Controls.Add(Me.cmdPrinterSetup_PrintNotice)
        Me.GroupBox2.Controls.Add(Me.chkPrintNotices)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.RoyalBlue
        Me.GroupBox2.Location = New System.Drawing.Point(12, 159)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(509, 110)
        Me.GroupBox2.TabIndex = 39
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Check In Package Options:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label10.Location = New System.Drawing.Point(214, 70)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(82, 23)
        Me.Label10.TabIndex = 50
        Me.Label10.Text = "Location:"
        '
        'txtLocation
        '
        Me.txtLocation.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLocation.ForeColor = System.Drawing.Color.Navy
        Me.txtLocation.Location = New System.Drawing.Point(302, 67)
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.Size = New System.Drawing.Size(193, 29)
        Me.txtLocation.TabIndex = 13
        Me.txtLocation.Text = "Shelf 124"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label9.Location = New System.Drawing.Point(214, 28)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 23)
        Me.Label9.TabIndex = 48
        Me.Label9.Text = "Notes:"
        '
        'txtDesc
        '
        Me.txtDesc.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDesc.ForeColor = System.Drawing.Color.Navy
        Me.txtDesc.Location = New System.Drawing.Point(279, 25)
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.Size = New System.Drawing.Size(216, 29)
        Me.txtDesc.TabIndex = 12
        Me.txtDesc.Text = "Was damaged"
        '
        'cmdPrinterSetup_PackageLabel
        '
        Me.cmdPrinterSetup_PackageLabel.Image = My.Resources.Resources.printer_add_icon
        Me.cmdPrinterSetup_PackageLabel.Location = New System.Drawing.Point(138, 63)
        Me.cmdPrinterSetup_PackageLabel.Name = "cmdPrinterSetup_PackageLabel"
        Me.cmdPrinterSetup_PackageLabel.Size = New System.Drawing.Size(42, 39)
        Me.cmdPrinterSetup_PackageLabel.TabIndex = 45
        Me.cmdPrinterSetup_PackageLabel.UseVisualStyleBackColor = True
        '
        'chkPackageLabel
        '
        Me.chkPackageLabel.AutoSize = True
        Me.chkPackageLabel.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPackageLabel.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.chkPackageLabel.Location = New System.Drawing.Point(17, 66)
        Me.chkPackageLabel.Name = "chkPackageLabel"
        Me.chkPackageLabel.Size = New System.Drawing.Size(110, 27)
        Me.chkPackageLabel.TabIndex = 9
        Me.chkPackageLabel.Text = "Print Label"
        Me.chkPackageLabel.UseVisualStyleBackColor = True
        '
        'cmdPrinterSetup_PrintNotice
        '
        Me.cmdPrinterSetup_PrintNotice.Image = My.Resources.Resources.printer_add_icon
        Me.cmdPrinterSetup_PrintNotice.Location = New System.Drawing.Point(138, 19)
        Me.cmdPrinterSetup_PrintNotice.Name = "cmdPrinterSetup_PrintNotice"
        Me.cmdPrinterSetup_PrintNotice.Size = New System.Drawing.Size(42, 39)
        Me.cmdPrinterSetup_PrintNotice.TabIndex = 43
        Me.cmdPrinterSetup_PrintNotice.UseVisualStyleBackColor = True
        '
        'chkPrintNotices
        '
        Me.chkPrintNotices.AutoSize = True
        Me.chkPrintNotices.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrintNotices.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.chkPrintNotices.Location = New System.Drawing.Point(17, 28)
        Me.chkPrintNotices.Name = "chkPrintNotices"
        Me.chkPrintNotices.Size = New System.Drawing.Size(116, 27)
        Me.chkPrintNotices.TabIndex = 8
        Me.chkPrintNotices.Text = "Print Notice"
        Me.chkPrintNotices.UseVisualStyleBackColor = True
        '
        'chkSignatureSheet
        '
        Me.chkSignatureSheet.AutoSize = True
        Me.chkSignatureSheet.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSignatureSheet.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.chkSignatureSheet.Location = New System.Drawing.Point(19, 23)
        Me.chkSignatureSheet.Name = "chkSignatureSheet"
        Me.chkSignatureSheet.Size = New System.Drawing.Size(149, 27)
        Me.chkSignatureSheet.TabIndex = 10
        Me.chkSignatureSheet.Text = "Signature Sheet"
        Me.chkSignatureSheet.UseVisualStyleBackColor = True
        '
        'chkSendEmails
        '
        Me.chkSendEmails.AutoSize = True
        Me.chkSendEmails.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSendEmails.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.chkSendEmails.Location = New System.Drawing.Point(19, 76)
        Me.chkSendEmails.Name = "chkSendEmails"
        Me.chkSendEmails.Size = New System.Drawing.Size(113, 27)
        Me.chkSendEmails.TabIndex = 11
        Me.chkSendEmails.Text = "Send Email"
        Me.chkSendEmails.UseVisualStyleBackColor = True
        '
        'lblPackageTrackingNo
        '
        Me.lblPackageTrackingNo.AutoSize = True
        Me.lblPackageTrackingNo.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPackageTrackingNo.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblPackageTrackingNo.Location = New System.Drawing.Point(8, 31)
        Me.lblPackageTrackingNo.Name = "lblPackageTrackingNo"
        Me.lblPackageTrackingNo.Size = New System.Drawing.Size(91, 23)
        Me.lblPackageTrackingNo.TabIndex = 35
        Me.lblPackageTrackingNo.Text = "Tracking#:"
        Me.lblPackageTrackingNo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtPackageTrackingNo
        '
        Me.txtPackageTrackingNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPackageTrackingNo.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPackageTrackingNo.ForeColor = System.Drawing.Color.Navy
        Me.txtPackageTrackingNo.Location = New System.Drawing.Point(103, 28)
        Me.txtPackageTrackingNo.Name = "txtPackageTrackingNo"
        Me.txtPackageTrackingNo.Size = New System.Drawing.Size(199, 29)
        Me.txtPackageTrackingNo.TabIndex = 0
        Me.txtPackageTrackingNo.Text = "1Z1140380392635991"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.lvPackages)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.RoyalBlue
        Me.GroupBox3.Location = New System.Drawing.Point(12, 275)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(752, 223)
        Me.GroupBox3.TabIndex = 40
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Process Status:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label11.Location = New System.Drawing.Point(568, 25)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(57, 20)
        Me.Label11.TabIndex = 48
        Me.Label11.Text = "Location"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label7.Location = New System.Drawing.Point(88, 25)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(47, 20)
        Me.Label7.TabIndex = 46
        Me.Label7.Text = "Carrier"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label5.Location = New System.Drawing.Point(383, 25)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(82, 20)
        Me.Label5.TabIndex = 44
        Me.Label5.Text = "Notes / Desc."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label2.Location = New System.Drawing.Point(16, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 20)
        Me.Label2.TabIndex = 42
        Me.Label2.Text = "Mbox"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label3.Location = New System.Drawing.Point(163, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 20)
        Me.Label3.TabIndex = 38
        Me.Label3.Text = "Tracking#"
        '
        'lvPackages
        '
        Me.lvPackages.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.lvPackages.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvPackages.ForeColor = System.Drawing.Color.Purple
        Me.lvPackages.FullRowSelect = True
        Me.lvPackages.GridLines = True
        Me.lvPackages.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvPackages.HideSelection = False
        Me.lvPackages.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1})
        Me.lvPackages.Location = New System.Drawing.Point(12, 48)
        Me.lvPackages.MultiSelect = False
        Me.lvPackages.Name = "lvPackages"
        Me.lvPackages.Size = New System.Drawing.Size(725, 169)
        Me.lvPackages.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lvPackages.TabIndex = 36
        Me.lvPackages.UseCompatibleStateImageBehavior = False
        Me.lvPackages.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "TITLE"
        Me.ColumnHeader1.Width = 70
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Width = 75
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Width = 220
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Width = 185
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Width = 150
        '
        'cmdClearCurrent
        '
        Me.cmdClearCurrent.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClearCurrent.ForeColor = System.Drawing.Color.Black
        Me.cmdClearCurrent.Location = New System.Drawing.Point(24, 508)
        Me.cmdClearCurrent.Name = "cmdClearCurrent"
        Me.cmdClearCurrent.Size = New System.Drawing.Size(162, 42)
        Me.cmdClearCurrent.TabIndex = 3
        Me.cmdClearCurrent.Text = "Delete Selected"
        Me.cmdClearCurrent.UseVisualStyleBackColor = True
        '
        'cmdExit
        '
        Me.cmdExit.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.Color.Black
        Me.cmdExit.Location = New System.Drawing.Point(643, 508)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(121, 42)
        Me.cmdExit.TabIndex = 6
        Me.cmdExit.Text = "Exit"
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'cmdProcess
        '
        Me.cmdProcess.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdProcess.ForeColor = System.Drawing.Color.Black
        Me.cmdProcess.Location = New System.Drawing.Point(192, 507)
        Me.cmdProcess.Name = "cmdProcess"
        Me.cmdProcess.Size = New System.Drawing.Size(165, 42)
        Me.cmdProcess.TabIndex = 4
        Me.cmdProcess.Text = "Process && Save"
        Me.cmdProcess.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.chkAutoDetect)
        Me.GroupBox4.Controls.Add(Me.cmdNextTracking)
        Me.GroupBox4.Controls.Add(Me.optOther)
        Me.GroupBox4.Controls.Add(Me.txtPackageTrackingNo)
        Me.GroupBox4.Controls.Add(Me.optFedEx)
        Me.GroupBox4.Controls.Add(Me.optDHL)
        Me.GroupBox4.Controls.Add(Me.lblPackageTrackingNo)
        Me.GroupBox4.Controls.Add(Me.optUSPS)
        Me.GroupBox4.Controls.Add(Me.picNextTracking)
        Me.GroupBox4.Controls.Add(Me.optUPS)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.RoyalBlue
        Me.GroupBox4.Location = New System.Drawing.Point(342, 9)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(422, 143)
        Me.GroupBox4.TabIndex = 41
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Scan Label:"
        '
        'chkAutoDetect
        '
        Me.chkAutoDetect.AutoSize = True
        Me.chkAutoDetect.Checked = True
        Me.chkAutoDetect.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoDetect.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAutoDetect.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.chkAutoDetect.Location = New System.Drawing.Point(203, 109)
        Me.chkAutoDetect.Name = "chkAutoDetect"
        Me.chkAutoDetect.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkAutoDetect.Size = New System.Drawing.Size(89, 24)
        Me.chkAutoDetect.TabIndex = 61
        Me.chkAutoDetect.Text = "auto detect"
        Me.chkAutoDetect.UseVisualStyleBackColor = True
        '
        'cmdNextTracking
        '
        Me.cmdNextTracking.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNextTracking.ForeColor = System.Drawing.Color.Black
        Me.cmdNextTracking.Location = New System.Drawing.Point(304, 100)
        Me.cmdNextTracking.Name = "cmdNextTracking"
        Me.cmdNextTracking.Size = New System.Drawing.Size(107, 36)
        Me.cmdNextTracking.TabIndex = 2
        Me.cmdNextTracking.Text = "Next PKG"
        Me.cmdNextTracking.UseVisualStyleBackColor = True
        '
        'picNextTracking
        '
        Me.picNextTracking.Image = My.Resources.Resources.Apps_package_icon
        Me.picNextTracking.Location = New System.Drawing.Point(308, 12)
        Me.picNextTracking.Name = "picNextTracking"
        Me.picNextTracking.Size = New System.Drawing.Size(99, 86)
        Me.picNextTracking.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picNextTracking.TabIndex = 42
        Me.picNextTracking.TabStop = False
        '
        'grb
        '
        Me.grb.Controls.Add(Me.chkSendSMS)
        Me.grb.Controls.Add(Me.cmdEmailSetup)
        Me.grb.Controls.Add(Me.chkSignatureSheet)
        Me.grb.Controls.Add(Me.chkSendEmails)
        Me.grb.Controls.Add(Me.cmdPrinterSetup_SignatureSheet)
        Me.grb.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grb.ForeColor = System.Drawing.Color.RoyalBlue
        Me.grb.Location = New System.Drawing.Point(533, 159)
        Me.grb.Name = "grb"
        Me.grb.Size = New System.Drawing.Size(231, 110)
        Me.grb.TabIndex = 42
        Me.grb.TabStop = False
        Me.grb.Text = "Process && Save Options:"
        '
        'chkSendSMS
        '
        Me.chkSendSMS.AutoSize = True
        Me.chkSendSMS.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSendSMS.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.chkSendSMS.Location = New System.Drawing.Point(19, 50)
        Me.chkSendSMS.Name = "chkSendSMS"
        Me.chkSendSMS.Size = New System.Drawing.Size(105, 27)
        Me.chkSendSMS.TabIndex = 11
        Me.chkSendSMS.Text = "Send SMS"
        Me.chkSendSMS.UseVisualStyleBackColor = True
        '
        'cmdEmailSetup
        '
        Me.cmdEmailSetup.Image = My.Resources.Resources.email_add_icon2
        Me.cmdEmailSetup.Location = New System.Drawing.Point(171, 64)
        Me.cmdEmailSetup.Name = "cmdEmailSetup"
        Me.cmdEmailSetup.Size = New System.Drawing.Size(42, 39)
        Me.cmdEmailSetup.TabIndex = 46
        Me.cmdEmailSetup.UseVisualStyleBackColor = True
        '
        'cmdPrinterSetup_SignatureSheet
        '
        Me.cmdPrinterSetup_SignatureSheet.Image = My.Resources.Resources.printer_add_icon
        Me.cmdPrinterSetup_SignatureSheet.Location = New System.Drawing.Point(171, 20)
        Me.cmdPrinterSetup_SignatureSheet.Name = "cmdPrinterSetup_SignatureSheet"
        Me.cmdPrinterSetup_SignatureSheet.Size = New System.Drawing.Size(42, 39)
        Me.cmdPrinterSetup_SignatureSheet.TabIndex = 44
        Me.cmdPrinterSetup_SignatureSheet.UseVisualStyleBackColor = True
        '
        'lblEmailSendStatus
        '
        Me.lblEmailSendStatus.AutoSize = True
        Me.lblEmailSendStatus.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmailSendStatus.ForeColor = System.Drawing.Color.Green
        Me.lblEmailSendStatus.Location = New System.Drawing.Point(366, 529)
        Me.lblEmailSendStatus.Name = "lblEmailSendStatus"
        Me.lblEmailSendStatus.Size = New System.Drawing.Size(124, 20)
        Me.lblEmailSendStatus.TabIndex = 62
        Me.lblEmailSendStatus.Text = "Email - Successful !!!"
        '
        'lblSMSSendStatus
        '
        Me.lblSMSSendStatus.AutoSize = True
        Me.lblSMSSendStatus.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSMSSendStatus.ForeColor = System.Drawing.Color.Green
        Me.lblSMSSendStatus.Location = New System.Drawing.Point(366, 508)
        Me.lblSMSSendStatus.Name = "lblSMSSendStatus"
        Me.lblSMSSendStatus.Size = New System.Drawing.Size(119, 20)
        Me.lblSMSSendStatus.TabIndex = 63
        Me.lblSMSSendStatus.Text = "SMS - Successful !!!"
        '
        'cmdReports
        '
        Me.cmdReports.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReports.ForeColor = System.Drawing.Color.Black
        Me.cmdReports.Location = New System.Drawing.Point(513, 508)
        Me.cmdReports.Name = "cmdReports"
        Me.cmdReports.Size = New System.Drawing.Size(124, 42)
        Me.cmdReports.TabIndex = 64
        Me.cmdReports.Text = "Reports"
        Me.cmdReports.UseVisualStyleBackColor = True
        '
        'MailboxPackage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(776, 558)
        Me.Controls.Add(Me.cmdReports)
        Me.Controls.Add(Me.lblSMSSendStatus)
        Me.Controls.Add(Me.lblEmailSendStatus)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.grb)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.cmdProcess)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdClearCurrent)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.grbEnterMailbox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MailboxPackage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Check In Package"
        Me.grbEnterMailbox.ResumeLayout(False)
        Me.grbEnterMailbox.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.picNextTracking, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb.ResumeLayout(False)
        Me.grb.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents optOther As System.Windows.Forms.RadioButton
    Friend WithEvents optDHL As System.Windows.Forms.RadioButton
    Friend WithEvents optUSPS As System.Windows.Forms.RadioButton
    Friend WithEvents optFedEx As System.Windows.Forms.RadioButton
    Friend WithEvents optUPS As System.Windows.Forms.RadioButton
    Friend WithEvents grbEnterMailbox As System.Windows.Forms.GroupBox
    Friend WithEvents txtMailboxNo As System.Windows.Forms.TextBox
    Friend WithEvents lblMailboxNo As System.Windows.Forms.Label
    Friend WithEvents lblMailboxName As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblPackageTrackingNo As System.Windows.Forms.Label
    Friend WithEvents txtPackageTrackingNo As System.Windows.Forms.TextBox
    Friend WithEvents chkSignatureSheet As System.Windows.Forms.CheckBox
    Friend WithEvents chkSendEmails As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrintNotices As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lvPackages As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmdNextMailbox As System.Windows.Forms.Button
    Friend WithEvents cmdClearCurrent As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents picNextTracking As System.Windows.Forms.PictureBox
    Friend WithEvents cmdProcess As System.Windows.Forms.Button
    Friend WithEvents txtMailboxName As System.Windows.Forms.ComboBox
    Friend WithEvents lblExpDate As System.Windows.Forms.Label
    Friend WithEvents txtExpDate As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmdPrinterSetup_SignatureSheet As System.Windows.Forms.Button
    Friend WithEvents cmdPrinterSetup_PrintNotice As System.Windows.Forms.Button
    Friend WithEvents cmdPrinterSetup_PackageLabel As System.Windows.Forms.Button
    Friend WithEvents chkPackageLabel As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtLocation As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtDesc As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmdNextTracking As System.Windows.Forms.Button
    Friend WithEvents grb As System.Windows.Forms.GroupBox
    Friend WithEvents cmdEmailSetup As System.Windows.Forms.Button
    Friend WithEvents lblEmailSendStatus As System.Windows.Forms.Label
    Friend WithEvents chkSendSMS As System.Windows.Forms.CheckBox
    Friend WithEvents lblSMSSendStatus As System.Windows.Forms.Label
    Friend WithEvents chkAutoDetect As System.Windows.Forms.CheckBox
    Friend WithEvents cmdReports As System.Windows.Forms.Button
    Friend WithEvents chkFedEx_HAL As System.Windows.Forms.CheckBox
    Friend WithEvents chkUPS_AP As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
