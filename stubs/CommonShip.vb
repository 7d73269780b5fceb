' Stand-in for the host's CommonShip library: carrier detection from a tracking number, the
' contact and web-response objects, and the signature pad (a device, here a form signed with the
' mouse).
Imports System.Drawing.Imaging
Imports System.Text.RegularExpressions

Namespace CommonShip

    Public NotInheritable Class BarCode
        ' The carriers' public number formats; group 1 is the tracking number within a raw scan.
        Private Shared ReadOnly formats(,) As String = {
            {"^(1Z[0-9A-Z]{16})$", "UPS"},
            {"^420(?:\d{5}|\d{9})(9[1-5]\d{18,20})$", "USPS"},
            {"^(9[1-5]\d{18,20})$", "USPS"},
            {"^([A-Z]{2}\d{9}US)$", "USPS"},
            {"^96\d{5}(\d{15})$", "FedEx"},
            {"^\d{22}(\d{12})$", "FedEx"},
            {"^(\d{12}|\d{15})$", "FedEx"},
            {"^(\d{10}|JJD\d{18})$", "DHL"}}

        ''' <summary>
        ''' The carrier (UPS, FedEx, USPS, DHL) of a tracking number or raw barcode scan, "" when
        ''' its form is unknown. A recognised scan is cut to its tracking number in trackingNo.
        ''' </summary>
        Public Shared Function ShippingCo(ByRef trackingNo As String) As String
            Dim scan As String = Regex.Replace(If(trackingNo, ""), "\s", "").ToUpper()
            For i As Integer = 0 To formats.GetUpperBound(0)
                Dim found As Match = Regex.Match(scan, formats(i, 0))
                If found.Success Then
                    trackingNo = found.Groups(1).Value
                    Return formats(i, 1)
                End If
            Next
            Return String.Empty
        End Function
    End Class

    Public Class _baseContact
        Public ContactID As Long
        Public CompanyName As String = String.Empty
        Public FName As String = String.Empty
        Public LName As String = String.Empty
        Public Addr1 As String = String.Empty
        Public City As String = String.Empty
        Public State As String = String.Empty
        Public Zip As String = String.Empty
        Public Country As String = String.Empty
        Public Tel As String = String.Empty
        Public Email As String = String.Empty
        Public CellPhone As String = String.Empty
        Public CellDomain As String = String.Empty

        Public ReadOnly Property CityStateZip As String
            Get
                Return String.Format("{0}, {1} {2}", City, State, Zip)
            End Get
        End Property
    End Class

    Public Class baseWebResponse_Shipment
        ''' <summary>1-based, of baseWebResponse_Package.</summary>
        Public Packages As New Collection
        ''' <summary>1-based, of alert texts.</summary>
        Public ShipmentAlerts As New Collection
    End Class

    Public Class baseWebResponse_Package
        Public PackageID As String = String.Empty
        Public TrackingNo As String = String.Empty
        Public ServiceCode As String = String.Empty
        Public LabelImage As String = String.Empty
        Public LabelCODImage As String = String.Empty
        Public LabelCustomsImage As String = String.Empty
        Public Recipient As _baseContact
    End Class

    ''' <summary>
    ''' The signature pad: the customer signs with the mouse. Save writes the signature to
    ''' Signature_FileName as Signature_ImageType and sets Signature_IsSaved; Cancel leaves it False.
    ''' </summary>
    Public NotInheritable Class _SigPlusPad
        Public Shared Signature_FileName As String = String.Empty
        Public Shared Signature_ImageType As ImageFormat = ImageFormat.Tiff
        Public Shared Signature_IsSaved As Boolean

        Public Shared Sub SigPlusPad_ShowForm()
            Signature_IsSaved = False
            Using pad As Form = NewDialog("Sign Here", 400, 200), ink As New Bitmap(400, 150)
                Using g As Graphics = Graphics.FromImage(ink)
                    g.Clear(Color.White)
                End Using
                Dim canvas As PictureBox = AddControl(Of PictureBox)(pad, String.Empty, 0, 0, 400)
                canvas.Height = 150
                canvas.Image = ink
                Dim last As Point? = Nothing
                AddHandler canvas.MouseDown, Sub(sender, e) last = e.Location
                AddHandler canvas.MouseUp, Sub(sender, e) last = Nothing
                AddHandler canvas.MouseMove,
                    Sub(sender, e)
                        If Not last.HasValue Then Return
                        Using g As Graphics = Graphics.FromImage(ink)
                            g.DrawLine(Pens.Black, last.Value, e.Location)
                        End Using
                        last = e.Location
                        canvas.Invalidate()
                    End Sub
                AddButton(pad, "Save", DialogResult.OK, 200, 165)
                AddButton(pad, "Cancel", DialogResult.Cancel, 300, 165)
                If DialogResult.OK = pad.ShowDialog() Then
                    ink.Save(Signature_FileName, Signature_ImageType)
                    Signature_IsSaved = True
                End If
            End Using
        End Sub
    End Class

End Namespace
