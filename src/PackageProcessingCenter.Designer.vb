<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PackageProcessingCenter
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
    Me.Label4 = New System.Windows.Forms.Label()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.cmdExit = New System.Windows.Forms.Button()
    Me.cmdInventory = New System.Windows.Forms.Button()
    Me.cmdPackageReports = New System.Windows.Forms.Button()
    Me.cmdCustomerPickup = New System.Windows.Forms.Button()
    Me.cmdPackageProcessing = New System.Windows.Forms.Button()
    Me.GroupBox1.SuspendLayout()
    Me.SuspendLayout()
    '
    'GroupBox1
    '
    Me.GroupBox1.Controls.Add(Me.Label4)
    Me.GroupBox1.Controls.Add(Me.cmdInventory)
    Me.GroupBox1.Controls.Add(Me.cmdPackageReports)
    Me.GroupBox1.Controls.Add(Me.Label3)
    Me.GroupBox1.Controls.Add(Me.Label1)
    Me.GroupBox1.Controls.Add(Me.Label2)
    Me.GroupBox1.Controls.Add(Me.cmdCustomerPickup)
    Me.GroupBox1.Controls.Add(Me.cmdPackageProcessing)
    Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GroupBox1.ForeColor = System.Drawing.Color.RoyalBlue
    Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(657, 317)
    Me.GroupBox1.TabIndex = 39
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "Click Image Button to Enter:"
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label4.ForeColor = System.Drawing.Color.DarkSlateGray
    Me.Label4.Location = New System.Drawing.Point(485, 88)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(124, 23)
    Me.Label4.TabIndex = 52
    Me.Label4.Text = "Inventory Scan"
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label3.ForeColor = System.Drawing.Color.DarkSlateGray
    Me.Label3.Location = New System.Drawing.Point(486, 217)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(139, 23)
    Me.Label3.TabIndex = 49
    Me.Label3.Text = "Package Reports"
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.ForeColor = System.Drawing.Color.DarkSlateGray
    Me.Label1.Location = New System.Drawing.Point(157, 88)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(145, 23)
    Me.Label1.TabIndex = 48
    Me.Label1.Text = "Check In Package"
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.ForeColor = System.Drawing.Color.DarkSlateGray
    Me.Label2.Location = New System.Drawing.Point(157, 220)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(158, 23)
    Me.Label2.TabIndex = 47
    Me.Label2.Text = "Check Out Package"
    '
    'cmdExit
    '
    Me.cmdExit.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdExit.ForeColor = System.Drawing.Color.Black
    Me.cmdExit.Location = New System.Drawing.Point(539, 344)
    Me.cmdExit.Name = "cmdExit"
    Me.cmdExit.Size = New System.Drawing.Size(98, 42)
    Me.cmdExit.TabIndex = 44
    Me.cmdExit.Text = "Exit"
    Me.cmdExit.UseVisualStyleBackColor = True
    '
    'cmdInventory
    '
    Me.cmdInventory.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdInventory.ForeColor = System.Drawing.Color.Black
    Me.cmdInventory.Image = My.Resources.Resources.Ecommerce_Barcode_Scanner_icon1
    Me.cmdInventory.Location = New System.Drawing.Point(349, 35)
    Me.cmdInventory.Name = "cmdInventory"
    Me.cmdInventory.Size = New System.Drawing.Size(121, 128)
    Me.cmdInventory.TabIndex = 51
    Me.cmdInventory.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.cmdInventory.UseVisualStyleBackColor = True
    '
    'cmdPackageReports
    '
    Me.cmdPackageReports.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdPackageReports.ForeColor = System.Drawing.Color.Black
    Me.cmdPackageReports.Image = My.Resources.Resources.Mimetypes_package_x_generic_icon
    Me.cmdPackageReports.Location = New System.Drawing.Point(349, 169)
    Me.cmdPackageReports.Name = "cmdPackageReports"
    Me.cmdPackageReports.Size = New System.Drawing.Size(121, 128)
    Me.cmdPackageReports.TabIndex = 50
    Me.cmdPackageReports.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.cmdPackageReports.UseVisualStyleBackColor = True
    '
    'cmdCustomerPickup
    '
    Me.cmdCustomerPickup.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdCustomerPickup.ForeColor = System.Drawing.Color.Black
    Me.cmdCustomerPickup.Image = My.Resources.Resources.Mimetypes_application_pkcs7_signature_icon
    Me.cmdCustomerPickup.Location = New System.Drawing.Point(20, 169)
    Me.cmdCustomerPickup.Name = "cmdCustomerPickup"
    Me.cmdCustomerPickup.Size = New System.Drawing.Size(121, 128)
    Me.cmdCustomerPickup.TabIndex = 46
    Me.cmdCustomerPickup.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.cmdCustomerPickup.UseVisualStyleBackColor = True
    '
    'cmdPackageProcessing
    '
    Me.cmdPackageProcessing.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdPackageProcessing.ForeColor = System.Drawing.Color.Black
    Me.cmdPackageProcessing.Image = My.Resources.Resources.Apps_package_icon
    Me.cmdPackageProcessing.Location = New System.Drawing.Point(20, 35)
    Me.cmdPackageProcessing.Name = "cmdPackageProcessing"
    Me.cmdPackageProcessing.Size = New System.Drawing.Size(121, 128)
    Me.cmdPackageProcessing.TabIndex = 44
    Me.cmdPackageProcessing.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.cmdPackageProcessing.UseVisualStyleBackColor = True
    '
    'PackageProcessingCenter
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(683, 393)
    Me.Controls.Add(Me.cmdExit)
    Me.Controls.Add(Me.GroupBox1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "PackageProcessingCenter"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Package Valet Dashboard"
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents cmdPackageProcessing As System.Windows.Forms.Button
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents cmdCustomerPickup As System.Windows.Forms.Button
  Friend WithEvents cmdPackageReports As System.Windows.Forms.Button
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents cmdExit As System.Windows.Forms.Button
  Friend WithEvents cmdInventory As System.Windows.Forms.Button
  Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
