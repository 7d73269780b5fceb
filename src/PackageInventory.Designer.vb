<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PackageInventory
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
        Me.components = New System.ComponentModel.Container()
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"FedEx", "1Z1140380392635991", "10/10/2014", "Shelf 124", "Was damaged", "UPS AP", "Jane Sample"}, -1)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PackageInventory))
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.cmdClearForm = New System.Windows.Forms.Button()
        Me.picNextTracking = New System.Windows.Forms.PictureBox()
        Me.txtMailboxNo = New System.Windows.Forms.TextBox()
        Me.optNonMbox = New System.Windows.Forms.RadioButton()
        Me.optMbox = New System.Windows.Forms.RadioButton()
        Me.optAll = New System.Windows.Forms.RadioButton()
        Me.txtPackageTrackingNo = New System.Windows.Forms.TextBox()
        Me.optFedExHAL = New System.Windows.Forms.RadioButton()
        Me.lblPackageTrackingNo = New System.Windows.Forms.Label()
        Me.optUPSAP = New System.Windows.Forms.RadioButton()
        Me.grbPackages = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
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
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cmdReport = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.optShowMissing = New System.Windows.Forms.RadioButton()
        Me.optShowPresent = New System.Windows.Forms.RadioButton()
        Me.optShowBoth = New System.Windows.Forms.RadioButton()
        Me.lblUploadStatus = New System.Windows.Forms.Label()
        Me.GroupBox4.SuspendLayout()
        CType(Me.picNextTracking, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbPackages.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cmdClearForm)
        Me.GroupBox4.Controls.Add(Me.picNextTracking)
        Me.GroupBox4.Controls.Add(Me.txtMailboxNo)
        Me.GroupBox4.Controls.Add(Me.optNonMbox)
        Me.GroupBox4.Controls.Add(Me.optMbox)
        Me.GroupBox4.Controls.Add(Me.optAll)
        Me.GroupBox4.Controls.Add(Me.txtPackageTrackingNo)
        Me.GroupBox4.Controls.Add(Me.optFedExHAL)
        Me.GroupBox4.Controls.Add(Me.lblPackageTrackingNo)
        Me.GroupBox4.Controls.Add(Me.optUPSAP)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.RoyalBlue
        Me.GroupBox4.Location = New System.Drawing.Point(12, 7)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(752, 143)
        Me.GroupBox4.TabIndex = 48
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Choose Package Class and Scan Label:"
        '
        'cmdClearForm
        '
        Me.cmdClearForm.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClearForm.ForeColor = System.Drawing.Color.Black
        Me.cmdClearForm.Location = New System.Drawing.Point(364, 21)
        Me.cmdClearForm.Name = "cmdClearForm"
        Me.cmdClearForm.Size = New System.Drawing.Size(121, 42)
        Me.cmdClearForm.TabIndex = 52
        Me.cmdClearForm.Text = "Clear Form"
        Me.cmdClearForm.UseVisualStyleBackColor = True
        '
        'picNextTracking
        '
        Me.picNextTracking.Image = CType(resources.GetObject("picNextTracking.Image"), System.Drawing.Image)
        Me.picNextTracking.Location = New System.Drawing.Point(639, 25)
        Me.picNextTracking.Name = "picNextTracking"
        Me.picNextTracking.Size = New System.Drawing.Size(96, 96)
        Me.picNextTracking.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picNextTracking.TabIndex = 43
        Me.picNextTracking.TabStop = False
        '
        'txtMailboxNo
        '
        Me.txtMailboxNo.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMailboxNo.ForeColor = System.Drawing.Color.Navy
        Me.txtMailboxNo.Location = New System.Drawing.Point(254, 105)
        Me.txtMailboxNo.Name = "txtMailboxNo"
        Me.txtMailboxNo.Size = New System.Drawing.Size(71, 29)
        Me.txtMailboxNo.TabIndex = 38
        Me.txtMailboxNo.Text = "126"
        '
        'optNonMbox
        '
        Me.optNonMbox.AutoSize = True
        Me.optNonMbox.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optNonMbox.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.optNonMbox.Location = New System.Drawing.Point(83, 74)
        Me.optNonMbox.Name = "optNonMbox"
        Me.optNonMbox.Size = New System.Drawing.Size(201, 27)
        Me.optNonMbox.TabIndex = 37
        Me.optNonMbox.Text = "Non-Mailbox Packages"
        Me.optNonMbox.UseVisualStyleBackColor = True
        '
        'optMbox
        '
        Me.optMbox.AutoSize = True
        Me.optMbox.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optMbox.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.optMbox.Location = New System.Drawing.Point(83, 106)
        Me.optMbox.Name = "optMbox"
        Me.optMbox.Size = New System.Drawing.Size(165, 27)
        Me.optMbox.TabIndex = 36
        Me.optMbox.Text = "Mailbox Packages"
        Me.optMbox.UseVisualStyleBackColor = True
        '
        'optAll
        '
        Me.optAll.AutoSize = True
        Me.optAll.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAll.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.optAll.Location = New System.Drawing.Point(492, 74)
        Me.optAll.Name = "optAll"
        Me.optAll.Size = New System.Drawing.Size(125, 27)
        Me.optAll.TabIndex = 7
        Me.optAll.Text = "All Packages"
        Me.optAll.UseVisualStyleBackColor = True
        '
        'txtPackageTrackingNo
        '
        Me.txtPackageTrackingNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPackageTrackingNo.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPackageTrackingNo.ForeColor = System.Drawing.Color.Navy
        Me.txtPackageTrackingNo.Location = New System.Drawing.Point(103, 28)
        Me.txtPackageTrackingNo.Name = "txtPackageTrackingNo"
        Me.txtPackageTrackingNo.Size = New System.Drawing.Size(242, 29)
        Me.txtPackageTrackingNo.TabIndex = 1
        Me.txtPackageTrackingNo.Text = "1Z1140380392635991"
        '
        'optFedExHAL
        '
        Me.optFedExHAL.AutoSize = True
        Me.optFedExHAL.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFedExHAL.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.optFedExHAL.Location = New System.Drawing.Point(364, 106)
        Me.optFedExHAL.Name = "optFedExHAL"
        Me.optFedExHAL.Size = New System.Drawing.Size(112, 27)
        Me.optFedExHAL.TabIndex = 6
        Me.optFedExHAL.Text = "FedEx HAL"
        Me.optFedExHAL.UseVisualStyleBackColor = True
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
        'optUPSAP
        '
        Me.optUPSAP.AutoSize = True
        Me.optUPSAP.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUPSAP.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.optUPSAP.Location = New System.Drawing.Point(364, 74)
        Me.optUPSAP.Name = "optUPSAP"
        Me.optUPSAP.Size = New System.Drawing.Size(84, 27)
        Me.optUPSAP.TabIndex = 3
        Me.optUPSAP.Text = "UPS AP"
        Me.optUPSAP.UseVisualStyleBackColor = True
        '
        'grbPackages
        '
        Me.grbPackages.Controls.Add(Me.Label1)
        Me.grbPackages.Controls.Add(Me.Label2)
        Me.grbPackages.Controls.Add(Me.Label10)
        Me.grbPackages.Controls.Add(Me.Label9)
        Me.grbPackages.Controls.Add(Me.Label4)
        Me.grbPackages.Controls.Add(Me.Label3)
        Me.grbPackages.Controls.Add(Me.lvPackages)
        Me.grbPackages.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbPackages.ForeColor = System.Drawing.Color.RoyalBlue
        Me.grbPackages.Location = New System.Drawing.Point(12, 186)
        Me.grbPackages.Name = "grbPackages"
        Me.grbPackages.Size = New System.Drawing.Size(752, 312)
        Me.grbPackages.TabIndex = 49
        Me.grbPackages.TabStop = False
        Me.grbPackages.Text = "FedEx HAL Inventory:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label1.Location = New System.Drawing.Point(15, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 20)
        Me.Label1.TabIndex = 62
        Me.Label1.Text = "[in]"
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
        Me.lvPackages.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader1, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7})
        Me.lvPackages.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvPackages.ForeColor = System.Drawing.Color.Purple
        Me.lvPackages.FullRowSelect = True
        Me.lvPackages.GridLines = True
        Me.lvPackages.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        ListViewItem2.StateImageIndex = 0
        Me.lvPackages.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem2})
        Me.lvPackages.Location = New System.Drawing.Point(15, 45)
        Me.lvPackages.MultiSelect = False
        Me.lvPackages.Name = "lvPackages"
        Me.lvPackages.Size = New System.Drawing.Size(724, 261)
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
        'ColumnHeader6
        '
        Me.ColumnHeader6.Width = 0
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Width = 0
        '
        'cmdReport
        '
        Me.cmdReport.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReport.ForeColor = System.Drawing.Color.Black
        Me.cmdReport.Location = New System.Drawing.Point(397, 504)
        Me.cmdReport.Name = "cmdReport"
        Me.cmdReport.Size = New System.Drawing.Size(134, 42)
        Me.cmdReport.TabIndex = 50
        Me.cmdReport.Text = "Report"
        Me.cmdReport.UseVisualStyleBackColor = True
        '
        'cmdExit
        '
        Me.cmdExit.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.Color.Black
        Me.cmdExit.Location = New System.Drawing.Point(609, 504)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(121, 42)
        Me.cmdExit.TabIndex = 51
        Me.cmdExit.Text = "Exit"
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'optShowMissing
        '
        Me.optShowMissing.AutoSize = True
        Me.optShowMissing.Font = New System.Drawing.Font("Arial Narrow", 11.25!)
        Me.optShowMissing.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.optShowMissing.Location = New System.Drawing.Point(169, 156)
        Me.optShowMissing.Name = "optShowMissing"
        Me.optShowMissing.Size = New System.Drawing.Size(127, 24)
        Me.optShowMissing.TabIndex = 52
        Me.optShowMissing.Text = "show missing only"
        Me.optShowMissing.UseVisualStyleBackColor = True
        '
        'optShowPresent
        '
        Me.optShowPresent.AutoSize = True
        Me.optShowPresent.Font = New System.Drawing.Font("Arial Narrow", 11.25!)
        Me.optShowPresent.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.optShowPresent.Location = New System.Drawing.Point(326, 156)
        Me.optShowPresent.Name = "optShowPresent"
        Me.optShowPresent.Size = New System.Drawing.Size(125, 24)
        Me.optShowPresent.TabIndex = 53
        Me.optShowPresent.Text = "show present only"
        Me.optShowPresent.UseVisualStyleBackColor = True
        '
        'optShowBoth
        '
        Me.optShowBoth.AutoSize = True
        Me.optShowBoth.Font = New System.Drawing.Font("Arial Narrow", 11.25!)
        Me.optShowBoth.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.optShowBoth.Location = New System.Drawing.Point(478, 156)
        Me.optShowBoth.Name = "optShowBoth"
        Me.optShowBoth.Size = New System.Drawing.Size(83, 24)
        Me.optShowBoth.TabIndex = 54
        Me.optShowBoth.Text = "show both"
        Me.optShowBoth.UseVisualStyleBackColor = True
        '
        'lblUploadStatus
        '
        Me.lblUploadStatus.AutoSize = True
        Me.lblUploadStatus.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUploadStatus.ForeColor = System.Drawing.Color.Green
        Me.lblUploadStatus.Location = New System.Drawing.Point(27, 517)
        Me.lblUploadStatus.Name = "lblUploadStatus"
        Me.lblUploadStatus.Size = New System.Drawing.Size(171, 20)
        Me.lblUploadStatus.TabIndex = 64
        Me.lblUploadStatus.Text = "FedEx Upload - Successful !!!"
        '
        'PackageInventory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(776, 558)
        Me.Controls.Add(Me.lblUploadStatus)
        Me.Controls.Add(Me.optShowBoth)
        Me.Controls.Add(Me.optShowPresent)
        Me.Controls.Add(Me.optShowMissing)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdReport)
        Me.Controls.Add(Me.grbPackages)
        Me.Controls.Add(Me.GroupBox4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PackageInventory"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Package Inventory Scan"
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.picNextTracking, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbPackages.ResumeLayout(False)
        Me.grbPackages.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents optAll As System.Windows.Forms.RadioButton
    Friend WithEvents txtPackageTrackingNo As System.Windows.Forms.TextBox
    Friend WithEvents optFedExHAL As System.Windows.Forms.RadioButton
    Friend WithEvents lblPackageTrackingNo As System.Windows.Forms.Label
    Friend WithEvents optUPSAP As System.Windows.Forms.RadioButton
    Friend WithEvents optNonMbox As System.Windows.Forms.RadioButton
    Friend WithEvents optMbox As System.Windows.Forms.RadioButton
    Friend WithEvents grbPackages As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lvPackages As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtMailboxNo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents picNextTracking As System.Windows.Forms.PictureBox
    Friend WithEvents cmdReport As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cmdClearForm As System.Windows.Forms.Button
    Friend WithEvents optShowMissing As System.Windows.Forms.RadioButton
    Friend WithEvents optShowPresent As System.Windows.Forms.RadioButton
    Friend WithEvents optShowBoth As System.Windows.Forms.RadioButton
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblUploadStatus As System.Windows.Forms.Label
End Class
