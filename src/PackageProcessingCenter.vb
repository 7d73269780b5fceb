' Serves as a menu form: on load it fills in any printer setting still set to "(none)" from the
' reports database and saves the settings, and each button opens one package form modally,
' disposes it, and shows any exception in a message box.
Imports CommonCode

Public Class PackageProcessingCenter

  Private Sub PackageProcessingCenter_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Try
      With My.Settings
        ' Only settings still holding the "(none)" marker are looked up, so a printer already
        ' chosen is kept.
        If .Job_LaserPrinter_Name = "(none)" Then DbCode.ReportsDb.Get_ReportPrinterName("ReportPrinter", .Job_LaserPrinter_Name)
        If .Job_ReceiptPrinter_Name = "(none)" Then DbCode.ReportsDb.Get_ReportPrinterName("LabelPrinter2", .Job_ReceiptPrinter_Name)
        If .Job_LabelPrinter_Name = "(none)" Then DbCode.ReportsDb.Get_ReportPrinterName("LabelPrinter", .Job_LabelPrinter_Name)
        ' Saving keeps any looked-up names for later runs.
        .Save()
      End With

    Catch ex As Exception
      ' The error is shown, not rethrown, so the form still opens.
      _MsgBox.ErrorMessage(ex, "Failed to load " & Me.Name & " form...", "")
    End Try
  End Sub

  Private Sub cmdPackageProcessing_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPackageProcessing.Click
    Try
      ' ShowDialog blocks until the child form closes; disposing the default instance afterwards
      ' makes the next click build a fresh form.
      MailboxPackage.ShowDialog(Me)
      MailboxPackage.Dispose()
    Catch ex As Exception
      _MsgBox.ErrorMessage(ex, "Failed to load the form...", "")
    End Try
  End Sub

  Private Sub cmdCustomerPickup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCustomerPickup.Click
    Try
      CustomerPickup.ShowDialog(Me)
      CustomerPickup.Dispose()
    Catch ex As Exception
      _MsgBox.ErrorMessage(ex, "Failed to load the form...", "")
    End Try
  End Sub

  Private Sub cmdPackageReports_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPackageReports.Click
    Try
      PackageReports.ShowDialog(Me)
      PackageReports.Dispose()
    Catch ex As Exception
      _MsgBox.ErrorMessage(ex, "Failed to load the form...", "")
    End Try
  End Sub

  Private Sub cmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.Click
    Close()
  End Sub

  Private Sub cmdInventory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInventory.Click
    Try
      PackageInventory.ShowDialog(Me)
      PackageInventory.Dispose()
    Catch ex As Exception
      _MsgBox.ErrorMessage(ex, "Failed to load the form...", "")
    End Try
  End Sub
End Class
