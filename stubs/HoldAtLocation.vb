' Stand-in for the FedEx hold-at-location web service, a server that can't be had here. Each
' exchange checks the packages itself and keeps its request and reply as XML in
' FedExWeb.FedEx_Data2XML.Path_SaveDocXML, as <Request>_<tracking#>_Request.xml / _Reply.xml.
' The service's shipment data is FedExShipments.txt in that folder: a line per tracking number,
' its barcode handlings after it, for example "794600000001 HOLD_AT_LOCATION".
Imports System.IO
Imports System.Linq
Imports System.Xml
Imports CommonShip

Namespace HoldAtLocation

    Public NotInheritable Class _FedExHAL
        ''' <summary>Reports the packages as accepted at the location. True when the exchange took place.</summary>
        Public Shared Function Process_TransferAcceptanceEvent_Request(ByVal shipment As baseWebResponse_Shipment) As Boolean
            Return exchange("TransferAcceptance", shipment, Nothing)
        End Function

        ''' <summary>Reports the packages as delivered against the signature image.</summary>
        Public Shared Function Process_PublishDeliveryEvent_Request(ByVal signatureFile As String, ByVal shipment As baseWebResponse_Shipment) As Boolean
            Return exchange("PublishDeliveryEvent", shipment, signatureFile)
        End Function

        ''' <summary>
        ''' A package fails with an alert unless its number is a FedEx one. The reply gives the
        ''' tracking number cut from a scan and the service from its form: 15 digits are Ground,
        ''' others Express. A transfer acceptance reply also lists the shipment's barcode handlings,
        ''' and its label reads HOLD for a package held at the location.
        ''' </summary>
        Private Shared Function exchange(ByVal request As String, ByVal shipment As baseWebResponse_Shipment, ByVal signatureFile As String) As Boolean
            Try
                For Each package As baseWebResponse_Package In shipment.Packages
                    Dim trackingNo As String = package.TrackingNo
                    Dim alert As String = String.Empty
                    If "FedEx" <> BarCode.ShippingCo(trackingNo) Then
                        alert = "Invalid FedEx tracking number."
                    End If
                    If 0 <> alert.Length Then shipment.ShipmentAlerts.Add(alert)
                    package.TrackingNo = trackingNo
                    package.ServiceCode = If(15 = trackingNo.Length, "FedEx Ground", "FedEx Express")

                    Dim fileName As String = String.Format("{0}\{1}_{2}_", FedExWeb.FedEx_Data2XML.Path_SaveDocXML, request, trackingNo)
                    save_XML(fileName & "Request.xml", request & "Request", "PackageID", package.PackageID, "TrackingNo", trackingNo, "SignatureFile", signatureFile)
                    Dim reply As New List(Of String) From {"TrackingNo", trackingNo, "ServiceCode", package.ServiceCode, "Alert", alert}
                    If "TransferAcceptance" = request Then
                        For Each handling As String In handlings_Of(trackingNo)
                            If "HOLD_AT_LOCATION" = handling Then package.LabelImage = "HOLD AT LOCATION"
                            reply.AddRange({"BarcodeHandlings", handling})
                        Next
                    End If
                    save_XML(fileName & "Reply.xml", request & "Reply", reply.ToArray())
                Next
                Return True
            Catch ex As Exception
                Debug.WriteLine(ex.Message)
                Return False
            End Try
        End Function

        ''' <summary>The barcode handlings of the tracking number in the shipment data, none when it is not there.</summary>
        Private Shared Function handlings_Of(ByVal trackingNo As String) As String()
            Dim data As String = FedExWeb.FedEx_Data2XML.Path_SaveDocXML & "\FedExShipments.txt"
            If File.Exists(data) Then
                For Each line As String In File.ReadAllLines(data)
                    Dim words() As String = line.Split(New Char() {" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
                    If 0 < words.Length AndAlso trackingNo = words(0) Then Return words.Skip(1).ToArray()
                Next
            End If
            Return New String() {}
        End Function

        ''' <summary>Writes the root element with one child for each name and value pair.</summary>
        Private Shared Sub save_XML(ByVal fileName As String, ByVal root As String, ByVal ParamArray nodes() As String)
            Using writer As XmlWriter = XmlWriter.Create(fileName, New XmlWriterSettings With {.Indent = True})
                writer.WriteStartElement(root)
                For i As Integer = 0 To nodes.Length - 1 Step 2
                    writer.WriteElementString(nodes(i), nodes(i + 1))
                Next
                writer.WriteEndElement()
            End Using
        End Sub
    End Class

End Namespace
