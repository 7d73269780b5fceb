<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TestForm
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
        Me.cmdOpenMailbox = New System.Windows.Forms.Button
        Me.cmdProcessingCenter = New System.Windows.Forms.Button
        Me.cmdOpenEmailBoxHolder = New System.Windows.Forms.Button
        Me.chkHoldForPickup = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'cmdOpenMailbox
        '
        Me.cmdOpenMailbox.Location = New System.Drawing.Point(62, 77)
        Me.cmdOpenMailbox.Name = "cmdOpenMailbox"
        Me.cmdOpenMailbox.Size = New System.Drawing.Size(156, 47)
        Me.cmdOpenMailbox.TabIndex = 1
        Me.cmdOpenMailbox.Text = "Open Mailboxes"
        Me.cmdOpenMailbox.UseVisualStyleBackColor = True
        '
        'cmdProcessingCenter
        '
        Me.cmdProcessingCenter.Location = New System.Drawing.Point(33, 162)
        Me.cmdProcessingCenter.Name = "cmdProcessingCenter"
        Me.cmdProcessingCenter.Size = New System.Drawing.Size(210, 47)
        Me.cmdProcessingCenter.TabIndex = 2
        Me.cmdProcessingCenter.Text = "Open Package Processing Center"
        Me.cmdProcessingCenter.UseVisualStyleBackColor = True
        '
        'cmdOpenEmailBoxHolder
        '
        Me.cmdOpenEmailBoxHolder.Location = New System.Drawing.Point(33, 224)
        Me.cmdOpenEmailBoxHolder.Name = "cmdOpenEmailBoxHolder"
        Me.cmdOpenEmailBoxHolder.Size = New System.Drawing.Size(210, 47)
        Me.cmdOpenEmailBoxHolder.TabIndex = 3
        Me.cmdOpenEmailBoxHolder.Text = "Open Email Box Holder Form"
        Me.cmdOpenEmailBoxHolder.UseVisualStyleBackColor = True
        '
        'chkHoldForPickup
        '
        Me.chkHoldForPickup.AutoSize = True
        Me.chkHoldForPickup.Location = New System.Drawing.Point(86, 139)
        Me.chkHoldForPickup.Name = "chkHoldForPickup"
        Me.chkHoldForPickup.Size = New System.Drawing.Size(99, 17)
        Me.chkHoldForPickup.TabIndex = 4
        Me.chkHoldForPickup.Text = "Hold for Pickup"
        Me.chkHoldForPickup.UseVisualStyleBackColor = True
        '
        'TestForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(303, 312)
        Me.Controls.Add(Me.chkHoldForPickup)
        Me.Controls.Add(Me.cmdOpenEmailBoxHolder)
        Me.Controls.Add(Me.cmdProcessingCenter)
        Me.Controls.Add(Me.cmdOpenMailbox)
        Me.Name = "TestForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TestForm"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdOpenMailbox As System.Windows.Forms.Button
    Friend WithEvents cmdProcessingCenter As System.Windows.Forms.Button
    Friend WithEvents cmdOpenEmailBoxHolder As System.Windows.Forms.Button
    Friend WithEvents chkHoldForPickup As System.Windows.Forms.CheckBox
End Class
