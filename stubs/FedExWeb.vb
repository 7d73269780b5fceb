' Stand-in for the host's FedExWeb library: the folder where the FedEx requests and replies are
' kept as XML documents.
Namespace FedExWeb

    Public NotInheritable Class FedEx_Data2XML
        Public Shared Path_SaveDocXML As String = String.Empty
    End Class

End Namespace
