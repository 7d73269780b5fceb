' Layout helpers for the stand-ins' dialogs, which are built in code.
Imports System.Drawing.Printing

Friend Module _Dialog
    Friend Function NewDialog(ByVal title As String, ByVal width As Integer, ByVal height As Integer) As Form
        Return New Form With {.Text = title, .ClientSize = New Size(width, height), .FormBorderStyle = FormBorderStyle.FixedDialog,
                              .StartPosition = FormStartPosition.CenterScreen, .MaximizeBox = False, .MinimizeBox = False}
    End Function

    Friend Function AddControl(Of T As {Control, New})(ByVal form As Control, ByVal text As String, ByVal x As Integer, ByVal y As Integer, ByVal width As Integer) As T
        Dim item As New T With {.Text = text, .Location = New Point(x, y), .Width = width}
        form.Controls.Add(item)
        Return item
    End Function

    Friend Function AddButton(ByVal form As Form, ByVal text As String, ByVal result As DialogResult, ByVal x As Integer, ByVal y As Integer) As Button
        Dim button As Button = AddControl(Of Button)(form, text, x, y, 90)
        button.DialogResult = result
        Return button
    End Function

    ''' <summary>A list of the installed printers with printerName selected, else the first.</summary>
    Friend Function AddPrinterList(ByVal form As Form, ByVal printerName As String, ByVal x As Integer, ByVal y As Integer) As ComboBox
        Dim printers As ComboBox = AddControl(Of ComboBox)(form, String.Empty, x, y, 200)
        printers.DropDownStyle = ComboBoxStyle.DropDownList
        For Each name As String In PrinterSettings.InstalledPrinters
            printers.Items.Add(name)
        Next
        printers.SelectedIndex = printers.Items.IndexOf(printerName)
        If printers.SelectedIndex < 0 AndAlso 0 < printers.Items.Count Then printers.SelectedIndex = 0
        Return printers
    End Function
End Module
