<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdultSigDisclaimer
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
        Me.grb = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtRemarks = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmdAdult = New System.Windows.Forms.Button
        Me.cmdNonAdult = New System.Windows.Forms.Button
        Me.grb.SuspendLayout()
        Me.SuspendLayout()
        '
        'grb
        '
        Me.grb.Controls.Add(Me.Label6)
        Me.grb.Controls.Add(Me.txtRemarks)
        Me.grb.Controls.Add(Me.Label2)
        Me.grb.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grb.ForeColor = System.Drawing.Color.RoyalBlue
        Me.grb.Location = New System.Drawing.Point(12, 12)
        Me.grb.Name = "grb"
        Me.grb.Size = New System.Drawing.Size(397, 220)
        Me.grb.TabIndex = 37
        Me.grb.TabStop = False
        Me.grb.Text = "Record ID type and number:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label6.Location = New System.Drawing.Point(22, 147)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 46)
        Me.Label6.TabIndex = 37
        Me.Label6.Text = "ID Type" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "&& Number:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtRemarks
        '
        Me.txtRemarks.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemarks.ForeColor = System.Drawing.Color.Navy
        Me.txtRemarks.Location = New System.Drawing.Point(128, 156)
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Size = New System.Drawing.Size(234, 29)
        Me.txtRemarks.TabIndex = 36
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label2.Location = New System.Drawing.Point(30, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(332, 92)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "You must obtain a signature from someone at least 21 years old (government-issued " & _
            "photo identification required)."
        '
        'cmdAdult
        '
        Me.cmdAdult.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdult.ForeColor = System.Drawing.Color.Black
        Me.cmdAdult.Location = New System.Drawing.Point(38, 248)
        Me.cmdAdult.Name = "cmdAdult"
        Me.cmdAdult.Size = New System.Drawing.Size(135, 42)
        Me.cmdAdult.TabIndex = 38
        Me.cmdAdult.Text = "Adult"
        Me.cmdAdult.UseVisualStyleBackColor = True
        '
        'cmdNonAdult
        '
        Me.cmdNonAdult.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNonAdult.ForeColor = System.Drawing.Color.Black
        Me.cmdNonAdult.Location = New System.Drawing.Point(254, 248)
        Me.cmdNonAdult.Name = "cmdNonAdult"
        Me.cmdNonAdult.Size = New System.Drawing.Size(135, 42)
        Me.cmdNonAdult.TabIndex = 39
        Me.cmdNonAdult.Text = "Non Adult"
        Me.cmdNonAdult.UseVisualStyleBackColor = True
        '
        'AdultSigDisclaimer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(425, 300)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdNonAdult)
        Me.Controls.Add(Me.cmdAdult)
        Me.Controls.Add(Me.grb)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "AdultSigDisclaimer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Adult Signature Required"
        Me.grb.ResumeLayout(False)
        Me.grb.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grb As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtRemarks As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmdAdult As System.Windows.Forms.Button
    Friend WithEvents cmdNonAdult As System.Windows.Forms.Button
End Class
