<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReturnToDriver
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
        Me.grbReason = New System.Windows.Forms.GroupBox
        Me.optDropOff = New System.Windows.Forms.RadioButton
        Me.optRefusedOther = New System.Windows.Forms.RadioButton
        Me.optRefusedDamaged = New System.Windows.Forms.RadioButton
        Me.optReturnToHUB = New System.Windows.Forms.RadioButton
        Me.cmdProcess = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.grbReason.SuspendLayout()
        Me.SuspendLayout()
        '
        'grbReason
        '
        Me.grbReason.Controls.Add(Me.optDropOff)
        Me.grbReason.Controls.Add(Me.optRefusedOther)
        Me.grbReason.Controls.Add(Me.optRefusedDamaged)
        Me.grbReason.Controls.Add(Me.optReturnToHUB)
        Me.grbReason.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbReason.ForeColor = System.Drawing.Color.RoyalBlue
        Me.grbReason.Location = New System.Drawing.Point(12, 12)
        Me.grbReason.Name = "grbReason"
        Me.grbReason.Size = New System.Drawing.Size(414, 157)
        Me.grbReason.TabIndex = 37
        Me.grbReason.TabStop = False
        Me.grbReason.Text = "Select a reason for return:"
        '
        'optDropOff
        '
        Me.optDropOff.AutoSize = True
        Me.optDropOff.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDropOff.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.optDropOff.Location = New System.Drawing.Point(44, 109)
        Me.optDropOff.Name = "optDropOff"
        Me.optDropOff.Size = New System.Drawing.Size(91, 27)
        Me.optDropOff.TabIndex = 18
        Me.optDropOff.TabStop = True
        Me.optDropOff.Text = "Drop Off"
        Me.optDropOff.UseVisualStyleBackColor = True
        '
        'optRefusedOther
        '
        Me.optRefusedOther.AutoSize = True
        Me.optRefusedOther.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRefusedOther.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.optRefusedOther.Location = New System.Drawing.Point(216, 109)
        Me.optRefusedOther.Name = "optRefusedOther"
        Me.optRefusedOther.Size = New System.Drawing.Size(137, 27)
        Me.optRefusedOther.TabIndex = 17
        Me.optRefusedOther.TabStop = True
        Me.optRefusedOther.Text = "Refused Other"
        Me.optRefusedOther.UseVisualStyleBackColor = True
        '
        'optRefusedDamaged
        '
        Me.optRefusedDamaged.AutoSize = True
        Me.optRefusedDamaged.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRefusedDamaged.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.optRefusedDamaged.Location = New System.Drawing.Point(216, 52)
        Me.optRefusedDamaged.Name = "optRefusedDamaged"
        Me.optRefusedDamaged.Size = New System.Drawing.Size(167, 27)
        Me.optRefusedDamaged.TabIndex = 16
        Me.optRefusedDamaged.TabStop = True
        Me.optRefusedDamaged.Text = "Refused Damaged"
        Me.optRefusedDamaged.UseVisualStyleBackColor = True
        '
        'optReturnToHUB
        '
        Me.optReturnToHUB.AutoSize = True
        Me.optReturnToHUB.Checked = True
        Me.optReturnToHUB.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optReturnToHUB.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.optReturnToHUB.Location = New System.Drawing.Point(44, 52)
        Me.optReturnToHUB.Name = "optReturnToHUB"
        Me.optReturnToHUB.Size = New System.Drawing.Size(135, 27)
        Me.optReturnToHUB.TabIndex = 15
        Me.optReturnToHUB.TabStop = True
        Me.optReturnToHUB.Text = "Return to HUB"
        Me.optReturnToHUB.UseVisualStyleBackColor = True
        '
        'cmdProcess
        '
        Me.cmdProcess.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdProcess.ForeColor = System.Drawing.Color.Black
        Me.cmdProcess.Location = New System.Drawing.Point(56, 184)
        Me.cmdProcess.Name = "cmdProcess"
        Me.cmdProcess.Size = New System.Drawing.Size(125, 42)
        Me.cmdProcess.TabIndex = 38
        Me.cmdProcess.Text = "Process"
        Me.cmdProcess.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.Color.Black
        Me.cmdCancel.Location = New System.Drawing.Point(253, 184)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(125, 42)
        Me.cmdCancel.TabIndex = 39
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'ReturnToDriver
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(442, 238)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdProcess)
        Me.Controls.Add(Me.grbReason)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "ReturnToDriver"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Return To Driver"
        Me.grbReason.ResumeLayout(False)
        Me.grbReason.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grbReason As System.Windows.Forms.GroupBox
    Friend WithEvents optReturnToHUB As System.Windows.Forms.RadioButton
    Friend WithEvents optDropOff As System.Windows.Forms.RadioButton
    Friend WithEvents optRefusedOther As System.Windows.Forms.RadioButton
    Friend WithEvents optRefusedDamaged As System.Windows.Forms.RadioButton
    Friend WithEvents cmdProcess As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
End Class
