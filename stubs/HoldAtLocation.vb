' Stand-in for the FedEx hold-at-location web service, a server that can't be had here. Each
' exchange checks the packages itself and keeps its request and reply as XML in
' FedExWeb.FedEx_Data2XML.Path_SaveDocXML, as <Request>_<tracking#>_Request.xml / _Reply.xml.
Imports System.IO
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
            Return exchange("PublishDeliveryEvent", shipment, If(signatureFile, String.Empty))
        End Function

        ''' <summary>
        ''' A package fails with an alert unless its number is a FedEx one and, for a delivery, its
        ''' signature file exists. The reply gives the tracking number cut from a scan and the
        ''' service from its form: 15 digits are Ground, others Express.
        ''' </summary>
        Private Shared Function exchange(ByVal request As String, ByVal shipment As baseWebResponse_Shipment, ByVal signatureFile As String) As Boolean
            Try
                For Each package As baseWebResponse_Package In shipment.Packages
                    Dim trackingNo As String = package.TrackingNo
                    Dim alert As String = String.Empty
                    If "FedEx" <> BarCode.ShippingCo(trackingNo) Then
                        alert = "Invalid FedEx tracking number."
                    ElseIf signatureFile IsNot Nothing AndAlso Not File.Exists(signatureFile) Then
                        alert = "Signature image is missing."
                    End If
                    If 0 <> alert.Length Then shipment.ShipmentAlerts.Add(alert)
                    package.TrackingNo = trackingNo
                    package.ServiceCode = If(15 = trackingNo.Length, "FedEx Ground", "FedEx Express")

                    Dim fileName As String = String.Format("{0}\{1}_{2}_", FedExWeb.FedEx_Data2XML.Path_SaveDocXML, request, trackingNo)
                    save_XML(fileName & "Request.xml", request & "Request", "PackageID", package.PackageID, "TrackingNo", trackingNo, "SignatureFile", signatureFile)
                    save_XML(fileName & "Reply.xml", request & "Reply", "TrackingNo", trackingNo, "ServiceCode", package.ServiceCode, "Alert", alert)
                Next
                Return True
            Catch ex As Exception
                Debug.WriteLine(ex.Message)
                Return False
            End Try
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
