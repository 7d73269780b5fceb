<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CustomerRefused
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
        Me.grbReason = New System.Windows.Forms.GroupBox()
        Me.optOther = New System.Windows.Forms.RadioButton()
        Me.optWrongItem = New System.Windows.Forms.RadioButton()
        Me.optUnwanted = New System.Windows.Forms.RadioButton()
        Me.optShipperRequested = New System.Windows.Forms.RadioButton()
        Me.optOrderIncorrect = New System.Windows.Forms.RadioButton()
        Me.optNotOrdered = New System.Windows.Forms.RadioButton()
        Me.optLateDelivery = New System.Windows.Forms.RadioButton()
        Me.optOrderDuplicated = New System.Windows.Forms.RadioButton()
        Me.optOrderCanceled = New System.Windows.Forms.RadioButton()
        Me.optDamaged = New System.Windows.Forms.RadioButton()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.grb = New System.Windows.Forms.GroupBox()
        Me.txtReasonDesc = New System.Windows.Forms.TextBox()
        Me.cmdSubmit = New System.Windows.Forms.Button()
        Me.grbReason.SuspendLayout()
        Me.grb.SuspendLayout()
        Me.SuspendLayout()
        '
        'grbReason
        '
        Me.grbReason.Controls.Add(Me.optOther)
        Me.grbReason.Controls.Add(Me.optWrongItem)
        Me.grbReason.Controls.Add(Me.optUnwanted)
        Me.grbReason.Controls.Add(Me.optShipperRequested)
        Me.grbReason.Controls.Add(Me.optOrderIncorrect)
        Me.grbReason.Controls.Add(Me.optNotOrdered)
        Me.grbReason.Controls.Add(Me.optLateDelivery)
        Me.grbReason.Controls.Add(Me.optOrderDuplicated)
        Me.grbReason.Controls.Add(Me.optOrderCanceled)
        Me.grbReason.Controls.Add(Me.optDamaged)
        Me.grbReason.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbReason.ForeColor = System.Drawing.Color.RoyalBlue
        Me.grbReason.Location = New System.Drawing.Point(12, 12)
        Me.grbReason.Name = "grbReason"
        Me.grbReason.Size = New System.Drawing.Size(617, 238)
        Me.grbReason.TabIndex = 38
        Me.grbReason.TabStop = False
        Me.grbReason.Text = "Select a reason for return:"
        '
        'optOther
        '
        Me.optOther.AutoSize = True
        Me.optOther.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOther.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.optOther.Location = New System.Drawing.Point(44, 191)
        Me.optOther.Name = "optOther"
        Me.optOther.Size = New System.Drawing.Size(70, 27)
        Me.optOther.TabIndex = 3
        Me.optOther.TabStop = True
        Me.optOther.Text = "Other"
        Me.optOther.UseVisualStyleBackColor = True
        '
        'optWrongItem
        '
        Me.optWrongItem.AutoSize = True
        Me.optWrongItem.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWrongItem.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.optWrongItem.Location = New System.Drawing.Point(417, 144)
        Me.optWrongItem.Name = "optWrongItem"
        Me.optWrongItem.Size = New System.Drawing.Size(115, 27)
        Me.optWrongItem.TabIndex = 9
        Me.optWrongItem.TabStop = True
        Me.optWrongItem.Text = "Wrong Item"
        Me.optWrongItem.UseVisualStyleBackColor = True
        '
        'optUnwanted
        '
        Me.optUnwanted.AutoSize = True
        Me.optUnwanted.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUnwanted.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.optUnwanted.Location = New System.Drawing.Point(417, 99)
        Me.optUnwanted.Name = "optUnwanted"
        Me.optUnwanted.Size = New System.Drawing.Size(104, 27)
        Me.optUnwanted.TabIndex = 8
        Me.optUnwanted.TabStop = True
        Me.optUnwanted.Text = "Unwanted"
        Me.optUnwanted.UseVisualStyleBackColor = True
        '
        'optShipperRequested
        '
        Me.optShipperRequested.AutoSize = True
        Me.optShipperRequested.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optShipperRequested.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.optShipperRequested.Location = New System.Drawing.Point(417, 52)
        Me.optShipperRequested.Name = "optShipperRequested"
        Me.optShipperRequested.Size = New System.Drawing.Size(173, 27)
        Me.optShipperRequested.TabIndex = 7
        Me.optShipperRequested.TabStop = True
        Me.optShipperRequested.Text = "Shipper Requested"
        Me.optShipperRequested.UseVisualStyleBackColor = True
        '
        'optOrderIncorrect
        '
        Me.optOrderIncorrect.AutoSize = True
        Me.optOrderIncorrect.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOrderIncorrect.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.optOrderIncorrect.Location = New System.Drawing.Point(216, 144)
        Me.optOrderIncorrect.Name = "optOrderIncorrect"
        Me.optOrderIncorrect.Size = New System.Drawing.Size(143, 27)
        Me.optOrderIncorrect.TabIndex = 6
        Me.optOrderIncorrect.TabStop = True
        Me.optOrderIncorrect.Text = "Order Incorrect"
        Me.optOrderIncorrect.UseVisualStyleBackColor = True
        '
        'optNotOrdered
        '
        Me.optNotOrdered.AutoSize = True
        Me.optNotOrdered.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optNotOrdered.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.optNotOrdered.Location = New System.Drawing.Point(44, 144)
        Me.optNotOrdered.Name = "optNotOrdered"
        Me.optNotOrdered.Size = New System.Drawing.Size(120, 27)
        Me.optNotOrdered.TabIndex = 2
        Me.optNotOrdered.TabStop = True
        Me.optNotOrdered.Text = "Not Ordered"
        Me.optNotOrdered.UseVisualStyleBackColor = True
        '
        'optLateDelivery
        '
        Me.optLateDelivery.AutoSize = True
        Me.optLateDelivery.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLateDelivery.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.optLateDelivery.Location = New System.Drawing.Point(44, 99)
        Me.optLateDelivery.Name = "optLateDelivery"
        Me.optLateDelivery.Size = New System.Drawing.Size(126, 27)
        Me.optLateDelivery.TabIndex = 1
        Me.optLateDelivery.TabStop = True
        Me.optLateDelivery.Text = "Late Delivery"
        Me.optLateDelivery.UseVisualStyleBackColor = True
        '
        'optOrderDuplicated
        '
        Me.optOrderDuplicated.AutoSize = True
        Me.optOrderDuplicated.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOrderDuplicated.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.optOrderDuplicated.Location = New System.Drawing.Point(216, 99)
        Me.optOrderDuplicated.Name = "optOrderDuplicated"
        Me.optOrderDuplicated.Size = New System.Drawing.Size(156, 27)
        Me.optOrderDuplicated.TabIndex = 5
        Me.optOrderDuplicated.TabStop = True
        Me.optOrderDuplicated.Text = "Order Duplicated"
        Me.optOrderDuplicated.UseVisualStyleBackColor = True
        '
        'optOrderCanceled
        '
        Me.optOrderCanceled.AutoSize = True
        Me.optOrderCanceled.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOrderCanceled.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.optOrderCanceled.Location = New System.Drawing.Point(216, 52)
        Me.optOrderCanceled.Name = "optOrderCanceled"
        Me.optOrderCanceled.Size = New System.Drawing.Size(146, 27)
        Me.optOrderCanceled.TabIndex = 4
        Me.optOrderCanceled.TabStop = True
        Me.optOrderCanceled.Text = "Order Canceled"
        Me.optOrderCanceled.UseVisualStyleBackColor = True
        '
        'optDamaged
        '
        Me.optDamaged.AutoSize = True
        Me.optDamaged.Checked = True
        Me.optDamaged.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDamaged.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.optDamaged.Location = New System.Drawing.Point(44, 52)
        Me.optDamaged.Name = "optDamaged"
        Me.optDamaged.Size = New System.Drawing.Size(100, 27)
        Me.optDamaged.TabIndex = 0
        Me.optDamaged.TabStop = True
        Me.optDamaged.Text = "Damaged"
        Me.optDamaged.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.Color.Black
        Me.cmdCancel.Location = New System.Drawing.Point(420, 367)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(124, 42)
        Me.cmdCancel.TabIndex = 12
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'grb
        '
        Me.grb.Controls.Add(Me.txtReasonDesc)
        Me.grb.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grb.ForeColor = System.Drawing.Color.RoyalBlue
        Me.grb.Location = New System.Drawing.Point(12, 256)
        Me.grb.Name = "grb"
        Me.grb.Size = New System.Drawing.Size(617, 92)
        Me.grb.TabIndex = 40
        Me.grb.TabStop = False
        Me.grb.Text = "Type in a short description:"
        '
        'txtReasonDesc
        '
        Me.txtReasonDesc.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReasonDesc.ForeColor = System.Drawing.Color.Navy
        Me.txtReasonDesc.Location = New System.Drawing.Point(44, 40)
        Me.txtReasonDesc.Name = "txtReasonDesc"
        Me.txtReasonDesc.Size = New System.Drawing.Size(546, 29)
        Me.txtReasonDesc.TabIndex = 10
        '
        'cmdSubmit
        '
        Me.cmdSubmit.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSubmit.ForeColor = System.Drawing.Color.Black
        Me.cmdSubmit.Location = New System.Drawing.Point(97, 367)
        Me.cmdSubmit.Name = "cmdSubmit"
        Me.cmdSubmit.Size = New System.Drawing.Size(124, 42)
        Me.cmdSubmit.TabIndex = 11
        Me.cmdSubmit.Text = "Submit"
        Me.cmdSubmit.UseVisualStyleBackColor = True
        '
        'CustomerRefused
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(642, 421)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdSubmit)
        Me.Controls.Add(Me.grb)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.grbReason)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "CustomerRefused"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Customer Refused"
        Me.grbReason.ResumeLayout(False)
        Me.grbReason.PerformLayout()
        Me.grb.ResumeLayout(False)
        Me.grb.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grbReason As System.Windows.Forms.GroupBox
    Friend WithEvents optLateDelivery As System.Windows.Forms.RadioButton
    Friend WithEvents optOrderDuplicated As System.Windows.Forms.RadioButton
    Friend WithEvents optOrderCanceled As System.Windows.Forms.RadioButton
    Friend WithEvents optDamaged As System.Windows.Forms.RadioButton
    Friend WithEvents optOther As System.Windows.Forms.RadioButton
    Friend WithEvents optWrongItem As System.Windows.Forms.RadioButton
    Friend WithEvents optUnwanted As System.Windows.Forms.RadioButton
    Friend WithEvents optShipperRequested As System.Windows.Forms.RadioButton
    Friend WithEvents optOrderIncorrect As System.Windows.Forms.RadioButton
    Friend WithEvents optNotOrdered As System.Windows.Forms.RadioButton
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents grb As System.Windows.Forms.GroupBox
    Friend WithEvents txtReasonDesc As System.Windows.Forms.TextBox
    Friend WithEvents cmdSubmit As System.Windows.Forms.Button
End Class
