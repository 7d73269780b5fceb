<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PackageReports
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.picDropOffCompensations = New System.Windows.Forms.PictureBox()
        Me.lklPackageCompensations = New System.Windows.Forms.LinkLabel()
        Me.cmdLoadNames = New System.Windows.Forms.Button()
        Me.cmbCustomerName = New System.Windows.Forms.ComboBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.lklMailboxPackageHistoryByCustomer = New System.Windows.Forms.LinkLabel()
        Me.cmbPackageClass = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtMailboxNo = New System.Windows.Forms.TextBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.lklMailboxPackageHistory = New System.Windows.Forms.LinkLabel()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.lklAllPackagesSigned = New System.Windows.Forms.LinkLabel()
        Me.lklAllPackagesButSigned = New System.Windows.Forms.LinkLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker()
        Me.grb = New System.Windows.Forms.GroupBox()
        Me.chkRemeberDates = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtpTo = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.lklPOD_byDateRange = New System.Windows.Forms.LinkLabel()
        Me.txtPackageTrackingNo = New System.Windows.Forms.TextBox()
        Me.cmdPOD_LoadNames = New System.Windows.Forms.Button()
        Me.cmbCarrierName = New System.Windows.Forms.ComboBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.lklPOD_byCarrier = New System.Windows.Forms.LinkLabel()
        Me.cmbPOD_byCustomer = New System.Windows.Forms.ComboBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.lklPOD_byTrackingNo = New System.Windows.Forms.LinkLabel()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.lklPOD_byPickupPerson = New System.Windows.Forms.LinkLabel()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me.picDropOffCompensations, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.picDropOffCompensations)
        Me.GroupBox1.Controls.Add(Me.lklPackageCompensations)
        Me.GroupBox1.Controls.Add(Me.cmdLoadNames)
        Me.GroupBox1.Controls.Add(Me.cmbCustomerName)
        Me.GroupBox1.Controls.Add(Me.PictureBox2)
        Me.GroupBox1.Controls.Add(Me.lklMailboxPackageHistoryByCustomer)
        Me.GroupBox1.Controls.Add(Me.cmbPackageClass)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtMailboxNo)
        Me.GroupBox1.Controls.Add(Me.PictureBox4)
        Me.GroupBox1.Controls.Add(Me.lklMailboxPackageHistory)
        Me.GroupBox1.Controls.Add(Me.PictureBox5)
        Me.GroupBox1.Controls.Add(Me.PictureBox6)
        Me.GroupBox1.Controls.Add(Me.lklAllPackagesSigned)
        Me.GroupBox1.Controls.Add(Me.lklAllPackagesButSigned)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.RoyalBlue
        Me.GroupBox1.Location = New System.Drawing.Point(12, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(392, 366)
        Me.GroupBox1.TabIndex = 39
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Click Report Link to Run:"
        '
        'picDropOffCompensations
        '
        Me.picDropOffCompensations.Image = My.Resources.Resources.Reports_icon
        Me.picDropOffCompensations.Location = New System.Drawing.Point(6, 298)
        Me.picDropOffCompensations.Name = "picDropOffCompensations"
        Me.picDropOffCompensations.Size = New System.Drawing.Size(59, 62)
        Me.picDropOffCompensations.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picDropOffCompensations.TabIndex = 77
        Me.picDropOffCompensations.TabStop = False
        Me.picDropOffCompensations.Visible = False
        '
        'lklPackageCompensations
        '
        Me.lklPackageCompensations.AutoSize = True
        Me.lklPackageCompensations.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lklPackageCompensations.ForeColor = System.Drawing.Color.SaddleBrown
        Me.lklPackageCompensations.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lklPackageCompensations.Location = New System.Drawing.Point(71, 318)
        Me.lklPackageCompensations.Name = "lklPackageCompensations"
        Me.lklPackageCompensations.Size = New System.Drawing.Size(190, 23)
        Me.lklPackageCompensations.TabIndex = 76
        Me.lklPackageCompensations.TabStop = True
        Me.lklPackageCompensations.Text = "Package Compensation"
        Me.lklPackageCompensations.Visible = False
        '
        'cmdLoadNames
        '
        Me.cmdLoadNames.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLoadNames.ForeColor = System.Drawing.Color.Black
        Me.cmdLoadNames.Location = New System.Drawing.Point(284, 257)
        Me.cmdLoadNames.Name = "cmdLoadNames"
        Me.cmdLoadNames.Size = New System.Drawing.Size(98, 31)
        Me.cmdLoadNames.TabIndex = 75
        Me.cmdLoadNames.Text = "load names"
        Me.cmdLoadNames.UseVisualStyleBackColor = True
        '
        'cmbCustomerName
        '
        Me.cmbCustomerName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbCustomerName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCustomerName.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCustomerName.ForeColor = System.Drawing.Color.Navy
        Me.cmbCustomerName.FormattingEnabled = True
        Me.cmbCustomerName.Location = New System.Drawing.Point(75, 257)
        Me.cmbCustomerName.Name = "cmbCustomerName"
        Me.cmbCustomerName.Size = New System.Drawing.Size(203, 31)
        Me.cmbCustomerName.TabIndex = 74
        Me.cmbCustomerName.Text = "Select Customer Name"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.Reports_icon
        Me.PictureBox2.Location = New System.Drawing.Point(6, 230)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(59, 62)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 73
        Me.PictureBox2.TabStop = False
        '
        'lklMailboxPackageHistoryByCustomer
        '
        Me.lklMailboxPackageHistoryByCustomer.AutoSize = True
        Me.lklMailboxPackageHistoryByCustomer.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold)
        Me.lklMailboxPackageHistoryByCustomer.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lklMailboxPackageHistoryByCustomer.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lklMailboxPackageHistoryByCustomer.Location = New System.Drawing.Point(71, 231)
        Me.lklMailboxPackageHistoryByCustomer.Name = "lklMailboxPackageHistoryByCustomer"
        Me.lklMailboxPackageHistoryByCustomer.Size = New System.Drawing.Size(234, 23)
        Me.lklMailboxPackageHistoryByCustomer.TabIndex = 72
        Me.lklMailboxPackageHistoryByCustomer.TabStop = True
        Me.lklMailboxPackageHistoryByCustomer.Text = "Package History by Customer"
        '
        'cmbPackageClass
        '
        Me.cmbPackageClass.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbPackageClass.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbPackageClass.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPackageClass.ForeColor = System.Drawing.Color.Navy
        Me.cmbPackageClass.FormattingEnabled = True
        Me.cmbPackageClass.Items.AddRange(New Object() {"Mailbox Holder", "FedEx Hold at Location", "UPS Access Point", "HOLD for Non-Mailbox"})
        Me.cmbPackageClass.Location = New System.Drawing.Point(74, 79)
        Me.cmbPackageClass.Name = "cmbPackageClass"
        Me.cmbPackageClass.Size = New System.Drawing.Size(196, 31)
        Me.cmbPackageClass.TabIndex = 71
        Me.cmbPackageClass.Text = "Select Package Class"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label2.Location = New System.Drawing.Point(268, 200)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 20)
        Me.Label2.TabIndex = 56
        Me.Label2.Text = "leave blank for all"
        '
        'txtMailboxNo
        '
        Me.txtMailboxNo.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMailboxNo.ForeColor = System.Drawing.Color.Navy
        Me.txtMailboxNo.Location = New System.Drawing.Point(186, 195)
        Me.txtMailboxNo.Name = "txtMailboxNo"
        Me.txtMailboxNo.Size = New System.Drawing.Size(72, 29)
        Me.txtMailboxNo.TabIndex = 55
        Me.txtMailboxNo.Text = "123"
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = My.Resources.Resources.Reports_icon
        Me.PictureBox4.Location = New System.Drawing.Point(6, 162)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(59, 62)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 53
        Me.PictureBox4.TabStop = False
        '
        'lklMailboxPackageHistory
        '
        Me.lklMailboxPackageHistory.AutoSize = True
        Me.lklMailboxPackageHistory.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold)
        Me.lklMailboxPackageHistory.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lklMailboxPackageHistory.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lklMailboxPackageHistory.Location = New System.Drawing.Point(71, 170)
        Me.lklMailboxPackageHistory.Name = "lklMailboxPackageHistory"
        Me.lklMailboxPackageHistory.Size = New System.Drawing.Size(133, 46)
        Me.lklMailboxPackageHistory.TabIndex = 52
        Me.lklMailboxPackageHistory.TabStop = True
        Me.lklMailboxPackageHistory.Text = "Package History" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for mailbox#:"
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = My.Resources.Resources.Reports_icon
        Me.PictureBox5.Location = New System.Drawing.Point(6, 94)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(59, 62)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 51
        Me.PictureBox5.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = My.Resources.Resources.Reports_icon
        Me.PictureBox6.Location = New System.Drawing.Point(6, 26)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(59, 62)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox6.TabIndex = 50
        Me.PictureBox6.TabStop = False
        '
        'lklAllPackagesSigned
        '
        Me.lklAllPackagesSigned.AutoSize = True
        Me.lklAllPackagesSigned.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold)
        Me.lklAllPackagesSigned.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lklAllPackagesSigned.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lklAllPackagesSigned.Location = New System.Drawing.Point(71, 115)
        Me.lklAllPackagesSigned.Name = "lklAllPackagesSigned"
        Me.lklAllPackagesSigned.Size = New System.Drawing.Size(89, 23)
        Me.lklAllPackagesSigned.TabIndex = 48
        Me.lklAllPackagesSigned.TabStop = True
        Me.lklAllPackagesSigned.Text = "Check Out"
        '
        'lklAllPackagesButSigned
        '
        Me.lklAllPackagesButSigned.AutoSize = True
        Me.lklAllPackagesButSigned.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lklAllPackagesButSigned.ForeColor = System.Drawing.Color.SaddleBrown
        Me.lklAllPackagesButSigned.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lklAllPackagesButSigned.Location = New System.Drawing.Point(71, 45)
        Me.lklAllPackagesButSigned.Name = "lklAllPackagesButSigned"
        Me.lklAllPackagesButSigned.Size = New System.Drawing.Size(76, 23)
        Me.lklAllPackagesButSigned.TabIndex = 47
        Me.lklAllPackagesButSigned.TabStop = True
        Me.lklAllPackagesButSigned.Text = "On Hand"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.Mimetypes_package_x_generic_icon
        Me.PictureBox1.Location = New System.Drawing.Point(258, 18)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(128, 128)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 57
        Me.PictureBox1.TabStop = False
        '
        'dtpFrom
        '
        Me.dtpFrom.CalendarForeColor = System.Drawing.Color.DarkSlateGray
        Me.dtpFrom.CalendarTitleForeColor = System.Drawing.Color.Navy
        Me.dtpFrom.Checked = False
        Me.dtpFrom.CustomFormat = "MMMM dd, yyyy"
        Me.dtpFrom.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFrom.Location = New System.Drawing.Point(75, 32)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.ShowCheckBox = True
        Me.dtpFrom.Size = New System.Drawing.Size(210, 29)
        Me.dtpFrom.TabIndex = 54
        '
        'grb
        '
        Me.grb.Controls.Add(Me.chkRemeberDates)
        Me.grb.Controls.Add(Me.Label1)
        Me.grb.Controls.Add(Me.dtpTo)
        Me.grb.Controls.Add(Me.Label6)
        Me.grb.Controls.Add(Me.dtpFrom)
        Me.grb.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grb.ForeColor = System.Drawing.Color.RoyalBlue
        Me.grb.Location = New System.Drawing.Point(211, 380)
        Me.grb.Name = "grb"
        Me.grb.Size = New System.Drawing.Size(392, 119)
        Me.grb.TabIndex = 40
        Me.grb.TabStop = False
        Me.grb.Text = "Check to Enable Date Range:"
        '
        'chkRemeberDates
        '
        Me.chkRemeberDates.AutoSize = True
        Me.chkRemeberDates.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRemeberDates.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.chkRemeberDates.Location = New System.Drawing.Point(295, 49)
        Me.chkRemeberDates.Name = "chkRemeberDates"
        Me.chkRemeberDates.Size = New System.Drawing.Size(91, 44)
        Me.chkRemeberDates.TabIndex = 58
        Me.chkRemeberDates.Text = "Remember" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Dates"
        Me.chkRemeberDates.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label1.Location = New System.Drawing.Point(30, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 23)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = "To:"
        '
        'dtpTo
        '
        Me.dtpTo.CalendarForeColor = System.Drawing.Color.DarkSlateGray
        Me.dtpTo.CalendarTitleForeColor = System.Drawing.Color.Navy
        Me.dtpTo.Checked = False
        Me.dtpTo.CustomFormat = "MMMM dd, yyyy"
        Me.dtpTo.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTo.Location = New System.Drawing.Point(75, 77)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.ShowCheckBox = True
        Me.dtpTo.Size = New System.Drawing.Size(210, 29)
        Me.dtpTo.TabIndex = 56
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label6.Location = New System.Drawing.Point(14, 35)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 23)
        Me.Label6.TabIndex = 55
        Me.Label6.Text = "From:"
        '
        'cmdExit
        '
        Me.cmdExit.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.Color.Black
        Me.cmdExit.Location = New System.Drawing.Point(695, 505)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(98, 42)
        Me.cmdExit.TabIndex = 43
        Me.cmdExit.Text = "Exit"
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.PictureBox3)
        Me.GroupBox2.Controls.Add(Me.lklPOD_byDateRange)
        Me.GroupBox2.Controls.Add(Me.txtPackageTrackingNo)
        Me.GroupBox2.Controls.Add(Me.cmdPOD_LoadNames)
        Me.GroupBox2.Controls.Add(Me.cmbCarrierName)
        Me.GroupBox2.Controls.Add(Me.PictureBox7)
        Me.GroupBox2.Controls.Add(Me.lklPOD_byCarrier)
        Me.GroupBox2.Controls.Add(Me.cmbPOD_byCustomer)
        Me.GroupBox2.Controls.Add(Me.PictureBox8)
        Me.GroupBox2.Controls.Add(Me.lklPOD_byTrackingNo)
        Me.GroupBox2.Controls.Add(Me.PictureBox9)
        Me.GroupBox2.Controls.Add(Me.lklPOD_byPickupPerson)
        Me.GroupBox2.Controls.Add(Me.PictureBox10)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.RoyalBlue
        Me.GroupBox2.Location = New System.Drawing.Point(410, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(392, 366)
        Me.GroupBox2.TabIndex = 46
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Proof of Delivery (POD):"
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.Reports_icon
        Me.PictureBox3.Location = New System.Drawing.Point(6, 26)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(59, 62)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 71
        Me.PictureBox3.TabStop = False
        '
        'lklPOD_byDateRange
        '
        Me.lklPOD_byDateRange.AutoSize = True
        Me.lklPOD_byDateRange.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold)
        Me.lklPOD_byDateRange.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lklPOD_byDateRange.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lklPOD_byDateRange.Location = New System.Drawing.Point(72, 45)
        Me.lklPOD_byDateRange.Name = "lklPOD_byDateRange"
        Me.lklPOD_byDateRange.Size = New System.Drawing.Size(157, 23)
        Me.lklPOD_byDateRange.TabIndex = 70
        Me.lklPOD_byDateRange.TabStop = True
        Me.lklPOD_byDateRange.Text = "POD by Date Range"
        '
        'txtPackageTrackingNo
        '
        Me.txtPackageTrackingNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPackageTrackingNo.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPackageTrackingNo.ForeColor = System.Drawing.Color.Navy
        Me.txtPackageTrackingNo.Location = New System.Drawing.Point(74, 189)
        Me.txtPackageTrackingNo.Name = "txtPackageTrackingNo"
        Me.txtPackageTrackingNo.Size = New System.Drawing.Size(205, 29)
        Me.txtPackageTrackingNo.TabIndex = 69
        Me.txtPackageTrackingNo.Text = "1Z1140380392635991"
        '
        'cmdPOD_LoadNames
        '
        Me.cmdPOD_LoadNames.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPOD_LoadNames.ForeColor = System.Drawing.Color.Black
        Me.cmdPOD_LoadNames.Location = New System.Drawing.Point(283, 257)
        Me.cmdPOD_LoadNames.Name = "cmdPOD_LoadNames"
        Me.cmdPOD_LoadNames.Size = New System.Drawing.Size(98, 31)
        Me.cmdPOD_LoadNames.TabIndex = 68
        Me.cmdPOD_LoadNames.Text = "load names"
        Me.cmdPOD_LoadNames.UseVisualStyleBackColor = True
        '
        'cmbCarrierName
        '
        Me.cmbCarrierName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbCarrierName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCarrierName.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCarrierName.ForeColor = System.Drawing.Color.Navy
        Me.cmbCarrierName.FormattingEnabled = True
        Me.cmbCarrierName.Items.AddRange(New Object() {"FedEx", "UPS", "USPS", "DHL", "Other"})
        Me.cmbCarrierName.Location = New System.Drawing.Point(75, 122)
        Me.cmbCarrierName.Name = "cmbCarrierName"
        Me.cmbCarrierName.Size = New System.Drawing.Size(204, 31)
        Me.cmbCarrierName.TabIndex = 67
        Me.cmbCarrierName.Text = "Select Carrier Name"
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = My.Resources.Resources.Reports_icon
        Me.PictureBox7.Location = New System.Drawing.Point(6, 94)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(59, 62)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox7.TabIndex = 66
        Me.PictureBox7.TabStop = False
        '
        'lklPOD_byCarrier
        '
        Me.lklPOD_byCarrier.AutoSize = True
        Me.lklPOD_byCarrier.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold)
        Me.lklPOD_byCarrier.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lklPOD_byCarrier.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lklPOD_byCarrier.Location = New System.Drawing.Point(72, 94)
        Me.lklPOD_byCarrier.Name = "lklPOD_byCarrier"
        Me.lklPOD_byCarrier.Size = New System.Drawing.Size(121, 23)
        Me.lklPOD_byCarrier.TabIndex = 65
        Me.lklPOD_byCarrier.TabStop = True
        Me.lklPOD_byCarrier.Text = "POD by Carrier"
        '
        'cmbPOD_byCustomer
        '
        Me.cmbPOD_byCustomer.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbPOD_byCustomer.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbPOD_byCustomer.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPOD_byCustomer.ForeColor = System.Drawing.Color.Navy
        Me.cmbPOD_byCustomer.FormattingEnabled = True
        Me.cmbPOD_byCustomer.Location = New System.Drawing.Point(74, 257)
        Me.cmbPOD_byCustomer.Name = "cmbPOD_byCustomer"
        Me.cmbPOD_byCustomer.Size = New System.Drawing.Size(203, 31)
        Me.cmbPOD_byCustomer.TabIndex = 64
        Me.cmbPOD_byCustomer.Text = "Select Person Name"
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = My.Resources.Resources.Reports_icon
        Me.PictureBox8.Location = New System.Drawing.Point(6, 162)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(59, 62)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox8.TabIndex = 63
        Me.PictureBox8.TabStop = False
        '
        'lklPOD_byTrackingNo
        '
        Me.lklPOD_byTrackingNo.AutoSize = True
        Me.lklPOD_byTrackingNo.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lklPOD_byTrackingNo.ForeColor = System.Drawing.Color.SaddleBrown
        Me.lklPOD_byTrackingNo.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lklPOD_byTrackingNo.Location = New System.Drawing.Point(73, 163)
        Me.lklPOD_byTrackingNo.Name = "lklPOD_byTrackingNo"
        Me.lklPOD_byTrackingNo.Size = New System.Drawing.Size(146, 23)
        Me.lklPOD_byTrackingNo.TabIndex = 62
        Me.lklPOD_byTrackingNo.TabStop = True
        Me.lklPOD_byTrackingNo.Text = "POD by Tracking#"
        '
        'PictureBox9
        '
        Me.PictureBox9.Image = My.Resources.Resources.Reports_icon
        Me.PictureBox9.Location = New System.Drawing.Point(5, 232)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(59, 62)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox9.TabIndex = 53
        Me.PictureBox9.TabStop = False
        '
        'lklPOD_byPickupPerson
        '
        Me.lklPOD_byPickupPerson.AutoSize = True
        Me.lklPOD_byPickupPerson.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold)
        Me.lklPOD_byPickupPerson.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lklPOD_byPickupPerson.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lklPOD_byPickupPerson.Location = New System.Drawing.Point(72, 231)
        Me.lklPOD_byPickupPerson.Name = "lklPOD_byPickupPerson"
        Me.lklPOD_byPickupPerson.Size = New System.Drawing.Size(180, 23)
        Me.lklPOD_byPickupPerson.TabIndex = 52
        Me.lklPOD_byPickupPerson.TabStop = True
        Me.lklPOD_byPickupPerson.Text = "POD by Pickup Person"
        '
        'PictureBox10
        '
        Me.PictureBox10.Image = My.Resources.Resources.Mimetypes_application_pkcs7_signature_icon
        Me.PictureBox10.Location = New System.Drawing.Point(283, 26)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(96, 96)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox10.TabIndex = 57
        Me.PictureBox10.TabStop = False
        '
        'PackageReports
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(815, 557)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.grb)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PackageReports"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Package Valet Reports"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.picDropOffCompensations, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb.ResumeLayout(False)
        Me.grb.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents lklAllPackagesSigned As System.Windows.Forms.LinkLabel
    Friend WithEvents lklAllPackagesButSigned As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents lklMailboxPackageHistory As System.Windows.Forms.LinkLabel
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtMailboxNo As System.Windows.Forms.TextBox
    Friend WithEvents grb As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkRemeberDates As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents cmbPackageClass As System.Windows.Forms.ComboBox
    Friend WithEvents cmdLoadNames As System.Windows.Forms.Button
    Friend WithEvents cmbCustomerName As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents lklMailboxPackageHistoryByCustomer As System.Windows.Forms.LinkLabel
    Friend WithEvents picDropOffCompensations As System.Windows.Forms.PictureBox
    Friend WithEvents lklPackageCompensations As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents lklPOD_byDateRange As System.Windows.Forms.LinkLabel
    Friend WithEvents txtPackageTrackingNo As System.Windows.Forms.TextBox
    Friend WithEvents cmdPOD_LoadNames As System.Windows.Forms.Button
    Friend WithEvents cmbCarrierName As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents lklPOD_byCarrier As System.Windows.Forms.LinkLabel
    Friend WithEvents cmbPOD_byCustomer As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents lklPOD_byTrackingNo As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents lklPOD_byPickupPerson As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
End Class
