' Stand-in for the host's CommonMsgBox library: its message boxes and the dialog that asks whether
' a report is previewed or printed, and on which printer.

Namespace CommonMsgBox

    Public NotInheritable Class _MyMsgBox
        Public Shared Function Exclamational(ByVal text As String, ByVal caption As String) As DialogResult
            Return MessageBox.Show(text, caption, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Function

        Public Shared Function Informational(ByVal text As String, ByVal caption As String) As DialogResult
            Return MessageBox.Show(text, caption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Function

        Public Shared Function Questional(ByVal text As String, ByVal caption As String) As DialogResult
            Return MessageBox.Show(text, caption, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        End Function
    End Class

    ''' <summary>
    ''' Afterwards DialogResult is OK for Preview, Ignore for Print and Abort for Cancel, and
    ''' PrinterName holds the printer chosen.
    ''' </summary>
    Public NotInheritable Class _ReportPreviewDialog
        Public Shared DialogResult As System.Windows.Forms.DialogResult
        Public Shared PrinterName As String

        Public Shared Sub Open_ReportPreviewDialog(ByVal defaultPrinter As String)
            Using dlg As Form = NewDialog("Report", 330, 90)
                Dim printers As ComboBox = AddPrinterList(dlg, defaultPrinter, 10, 12)
                AddButton(dlg, "Preview", System.Windows.Forms.DialogResult.OK, 10, 50)
                AddButton(dlg, "Print", System.Windows.Forms.DialogResult.Ignore, 115, 50)
                AddButton(dlg, "Cancel", System.Windows.Forms.DialogResult.Abort, 220, 50)
                DialogResult = dlg.ShowDialog()
                If DialogResult = System.Windows.Forms.DialogResult.Cancel Then DialogResult = System.Windows.Forms.DialogResult.Abort
                PrinterName = printers.Text
            End Using
        End Sub
    End Class

End Namespace
