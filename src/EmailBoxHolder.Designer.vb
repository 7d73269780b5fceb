<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EmailBoxHolder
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
        Me.txtExpDate = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtMailboxName = New System.Windows.Forms.ComboBox()
        Me.cmdNextMailbox = New System.Windows.Forms.Button()
        Me.lblMailboxName = New System.Windows.Forms.Label()
        Me.lblMailboxNo = New System.Windows.Forms.Label()
        Me.txtMailboxNo = New System.Windows.Forms.TextBox()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdSendEmail = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cmdEmailSetup = New System.Windows.Forms.Button()
        Me.lblErrorMsg = New System.Windows.Forms.Label()
        Me.lblEmailSendStatus = New System.Windows.Forms.Label()
        Me.chkSendSMS = New System.Windows.Forms.CheckBox()
        Me.lblSMSSendStatus = New System.Windows.Forms.Label()
        Me.chkSendEmail = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtExpDate)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtMailboxName)
        Me.GroupBox1.Controls.Add(Me.cmdNextMailbox)
        Me.GroupBox1.Controls.Add(Me.lblMailboxName)
        Me.GroupBox1.Controls.Add(Me.lblMailboxNo)
        Me.GroupBox1.Controls.Add(Me.txtMailboxNo)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.RoyalBlue
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(312, 154)
        Me.GroupBox1.TabIndex = 39
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Enter Mailbox:"
        '
        'txtExpDate
        '
        Me.txtExpDate.AutoSize = True
        Me.txtExpDate.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExpDate.ForeColor = System.Drawing.Color.Navy
        Me.txtExpDate.Location = New System.Drawing.Point(97, 113)
        Me.txtExpDate.Name = "txtExpDate"
        Me.txtExpDate.Size = New System.Drawing.Size(77, 23)
        Me.txtExpDate.TabIndex = 38
        Me.txtExpDate.Text = "Exp Date"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label1.Location = New System.Drawing.Point(9, 113)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 23)
        Me.Label1.TabIndex = 37
        Me.Label1.Text = "Exp Date:"
        '
        'txtMailboxName
        '
        Me.txtMailboxName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtMailboxName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtMailboxName.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMailboxName.ForeColor = System.Drawing.Color.Navy
        Me.txtMailboxName.FormattingEnabled = True
        Me.txtMailboxName.Items.AddRange(New Object() {"Male", "Female"})
        Me.txtMailboxName.Location = New System.Drawing.Point(97, 71)
        Me.txtMailboxName.Name = "txtMailboxName"
        Me.txtMailboxName.Size = New System.Drawing.Size(196, 31)
        Me.txtMailboxName.TabIndex = 2
        '
        'cmdNextMailbox
        '
        Me.cmdNextMailbox.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNextMailbox.ForeColor = System.Drawing.Color.Black
        Me.cmdNextMailbox.Location = New System.Drawing.Point(191, 25)
        Me.cmdNextMailbox.Name = "cmdNextMailbox"
        Me.cmdNextMailbox.Size = New System.Drawing.Size(102, 36)
        Me.cmdNextMailbox.TabIndex = 1
        Me.cmdNextMailbox.Text = "Clear"
        Me.cmdNextMailbox.UseVisualStyleBackColor = True
        '
        'lblMailboxName
        '
        Me.lblMailboxName.AutoSize = True
        Me.lblMailboxName.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMailboxName.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblMailboxName.Location = New System.Drawing.Point(33, 75)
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
        Me.txtMailboxNo.TabIndex = 0
        Me.txtMailboxNo.Text = "126"
        '
        'cmdExit
        '
        Me.cmdExit.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.Color.Black
        Me.cmdExit.Location = New System.Drawing.Point(468, 189)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(131, 42)
        Me.cmdExit.TabIndex = 4
        Me.cmdExit.Text = "Exit"
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'cmdSendEmail
        '
        Me.cmdSendEmail.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSendEmail.ForeColor = System.Drawing.Color.Black
        Me.cmdSendEmail.Location = New System.Drawing.Point(268, 189)
        Me.cmdSendEmail.Name = "cmdSendEmail"
        Me.cmdSendEmail.Size = New System.Drawing.Size(142, 42)
        Me.cmdSendEmail.TabIndex = 3
        Me.cmdSendEmail.Text = "Send"
        Me.cmdSendEmail.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cmdEmailSetup)
        Me.GroupBox3.Controls.Add(Me.lblErrorMsg)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(340, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(308, 154)
        Me.GroupBox3.TabIndex = 42
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Note:"
        '
        'cmdEmailSetup
        '
        Me.cmdEmailSetup.Image = My.Resources.Resources.email_add_icon2
        Me.cmdEmailSetup.Location = New System.Drawing.Point(260, 49)
        Me.cmdEmailSetup.Name = "cmdEmailSetup"
        Me.cmdEmailSetup.Size = New System.Drawing.Size(42, 39)
        Me.cmdEmailSetup.TabIndex = 47
        Me.cmdEmailSetup.UseVisualStyleBackColor = True
        '
        'lblErrorMsg
        '
        Me.lblErrorMsg.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblErrorMsg.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblErrorMsg.Location = New System.Drawing.Point(11, 22)
        Me.lblErrorMsg.Name = "lblErrorMsg"
        Me.lblErrorMsg.Size = New System.Drawing.Size(289, 122)
        Me.lblErrorMsg.TabIndex = 34
        Me.lblErrorMsg.Text = "This is your daily ""You got Mail"" email notification for a Mailbox Holder. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Type in Mailbo" & _
            "x Number and press Enter key to Send Email."
        '
        'lblEmailSendStatus
        '
        Me.lblEmailSendStatus.AutoSize = True
        Me.lblEmailSendStatus.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmailSendStatus.ForeColor = System.Drawing.Color.Green
        Me.lblEmailSendStatus.Location = New System.Drawing.Point(144, 211)
        Me.lblEmailSendStatus.Name = "lblEmailSendStatus"
        Me.lblEmailSendStatus.Size = New System.Drawing.Size(82, 20)
        Me.lblEmailSendStatus.TabIndex = 61
        Me.lblEmailSendStatus.Text = "Successful !!!"
        '
        'chkSendSMS
        '
        Me.chkSendSMS.AutoSize = True
        Me.chkSendSMS.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSendSMS.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.chkSendSMS.Location = New System.Drawing.Point(25, 178)
        Me.chkSendSMS.Name = "chkSendSMS"
        Me.chkSendSMS.Size = New System.Drawing.Size(105, 27)
        Me.chkSendSMS.TabIndex = 62
        Me.chkSendSMS.Text = "Send SMS"
        Me.chkSendSMS.UseVisualStyleBackColor = True
        '
        'lblSMSSendStatus
        '
        Me.lblSMSSendStatus.AutoSize = True
        Me.lblSMSSendStatus.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSMSSendStatus.ForeColor = System.Drawing.Color.Green
        Me.lblSMSSendStatus.Location = New System.Drawing.Point(144, 182)
        Me.lblSMSSendStatus.Name = "lblSMSSendStatus"
        Me.lblSMSSendStatus.Size = New System.Drawing.Size(82, 20)
        Me.lblSMSSendStatus.TabIndex = 63
        Me.lblSMSSendStatus.Text = "Successful !!!"
        '
        'chkSendEmail
        '
        Me.chkSendEmail.AutoSize = True
        Me.chkSendEmail.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSendEmail.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.chkSendEmail.Location = New System.Drawing.Point(25, 207)
        Me.chkSendEmail.Name = "chkSendEmail"
        Me.chkSendEmail.Size = New System.Drawing.Size(113, 27)
        Me.chkSendEmail.TabIndex = 64
        Me.chkSendEmail.Text = "Send Email"
        Me.chkSendEmail.UseVisualStyleBackColor = True
        '
        'EmailBoxHolder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(661, 243)
        Me.Controls.Add(Me.chkSendEmail)
        Me.Controls.Add(Me.lblSMSSendStatus)
        Me.Controls.Add(Me.chkSendSMS)
        Me.Controls.Add(Me.lblEmailSendStatus)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.cmdSendEmail)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EmailBoxHolder"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Email MailBox Holder"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtExpDate As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtMailboxName As System.Windows.Forms.ComboBox
    Friend WithEvents cmdNextMailbox As System.Windows.Forms.Button
    Friend WithEvents lblMailboxName As System.Windows.Forms.Label
    Friend WithEvents lblMailboxNo As System.Windows.Forms.Label
    Friend WithEvents txtMailboxNo As System.Windows.Forms.TextBox
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents cmdSendEmail As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblErrorMsg As System.Windows.Forms.Label
    Friend WithEvents cmdEmailSetup As System.Windows.Forms.Button
    Friend WithEvents lblEmailSendStatus As System.Windows.Forms.Label
    Friend WithEvents chkSendSMS As System.Windows.Forms.CheckBox
    Friend WithEvents lblSMSSendStatus As System.Windows.Forms.Label
    Friend WithEvents chkSendEmail As System.Windows.Forms.CheckBox
End Class
