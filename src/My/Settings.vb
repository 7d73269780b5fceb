Namespace My

    Partial Friend NotInheritable Class MySettings

        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            ' Mono saves a string setting still at its default as empty text; assigned ones keep "(none)".
            Me.Job_ReceiptPrinter_Name = Me.Job_ReceiptPrinter_Name : Me.Job_LabelPrinter_Name = Me.Job_LabelPrinter_Name : Me.Job_LaserPrinter_Name = Me.Job_LaserPrinter_Name
        End Sub

    End Class

End Namespace
