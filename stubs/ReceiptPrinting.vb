' Stand-in for the host's ReceiptPrinting library: a print job's printers and copies, and the
' dialog that sets them up.

Namespace ReceiptPrinting

    Public Class _PrinterForAJob
        Public JobName As String = String.Empty
        Public ReceiptPrinter_Enabled As Boolean
        Public ReceiptPrinter_Name As String = String.Empty
        Public ReceiptPrinter_Copies As Integer
        Public LabelPrinter_Enabled As Boolean
        Public LabelPrinter_Name As String = String.Empty
        Public LabelPrinter_Copies As Integer
        Public LaserPrinter_Enabled As Boolean
        Public LaserPrinter_Name As String = String.Empty
        Public LaserPrinter_Copies As Integer
        Public IsApplySettings As Boolean
    End Class

    Public NotInheritable Class _PrinterSetup
        Public Shared job As _PrinterForAJob

        ''' <summary>
        ''' For each printer that the job enables, a choice among the installed printers and a
        ''' copies box. OK writes them back to the job and sets IsApplySettings; Cancel does not.
        ''' </summary>
        Public Shared Sub Open_PrinterSetupForm()
            job.IsApplySettings = False
            Using dlg As Form = NewDialog("Printer Setup: " & job.JobName, 400, 150)
                Dim receipt = add_Printer(dlg, "Receipt Printer:", job.ReceiptPrinter_Enabled, job.ReceiptPrinter_Name, job.ReceiptPrinter_Copies, 10)
                Dim label = add_Printer(dlg, "Label Printer:", job.LabelPrinter_Enabled, job.LabelPrinter_Name, job.LabelPrinter_Copies, 45)
                Dim laser = add_Printer(dlg, "Laser Printer:", job.LaserPrinter_Enabled, job.LaserPrinter_Name, job.LaserPrinter_Copies, 80)
                AddButton(dlg, "OK", DialogResult.OK, 200, 115)
                AddButton(dlg, "Cancel", DialogResult.Cancel, 300, 115)
                If DialogResult.OK = dlg.ShowDialog() Then
                    If job.ReceiptPrinter_Enabled Then job.ReceiptPrinter_Name = receipt.Item1.Text : job.ReceiptPrinter_Copies = CInt(receipt.Item2.Value)
                    If job.LabelPrinter_Enabled Then job.LabelPrinter_Name = label.Item1.Text : job.LabelPrinter_Copies = CInt(label.Item2.Value)
                    If job.LaserPrinter_Enabled Then job.LaserPrinter_Name = laser.Item1.Text : job.LaserPrinter_Copies = CInt(laser.Item2.Value)
                    job.IsApplySettings = True
                End If
            End Using
        End Sub

        Private Shared Function add_Printer(ByVal dlg As Form, ByVal caption As String, ByVal isEnabled As Boolean, ByVal printerName As String, ByVal copies As Integer, ByVal y As Integer) As Tuple(Of ComboBox, NumericUpDown)
            If Not isEnabled Then Return Nothing
            AddControl(Of Label)(dlg, caption, 10, y + 3, 95)
            Dim copiesBox As NumericUpDown = AddControl(Of NumericUpDown)(dlg, String.Empty, 320, y, 60)
            copiesBox.Value = copies
            Return Tuple.Create(AddPrinterList(dlg, printerName, 110, y), copiesBox)
        End Function
    End Class

End Namespace
