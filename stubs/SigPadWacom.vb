' Stand-ins for the Wacom STU signature pad, a device that is not attached here: its USB device
' list is empty, and its form, if shown, has no pad to sign on and returns Cancel.
Imports System.Drawing.Imaging

Namespace SigPadWacom

    Public NotInheritable Class _SignatureForm
        Public Shared Signature_FileName As String = String.Empty
        Public Shared Signature_ImageType As ImageFormat = ImageFormat.Tiff

        Public Shared Function SigPadWacom_ShowForm() As DialogResult
            Return DialogResult.Cancel
        End Function
    End Class

End Namespace

Namespace wgssSTU

    Public Class UsbDevicesClass
        Public ReadOnly Property Count As Integer = 0
    End Class

End Namespace
