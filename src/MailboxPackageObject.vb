''' <summary>
''' One package as the screens carry it between the package list, the database, the notifications
''' and the printouts.
''' </summary>
Public Class MailboxPackageObject
    Public Property MailboxNo As Long
    Public Property MailboxName As String = String.Empty
    Public Property CarrierName As String = String.Empty
    Public Property TrackingNo As String = String.Empty
    Public Property BarCodeScan As String = String.Empty
    Public Property PackageClass As String = String.Empty
    Public Property CustomerID As Long
    Public Property Email As String = String.Empty
    Public Property SMS As String = String.Empty
    Public Property ReceivedDate As Date
    Public Property PickedupBy As String = String.Empty
    Public Property PickedupDate As Date
    Public Property Notes As String = String.Empty
    Public Property Location As String = String.Empty
    Public Property SignatureFile As String = String.Empty
    Public Property IsGround As Boolean
End Class
