''' <summary>
''' A mailbox holder in the name lists: the box number, the name, the email address and the SMS
''' address (the cell phone joined to its carrier's mail domain). It shows as its name.
''' </summary>
Public Class _MboxName
    Public Property MboxNo As Long
    Public Property Name As String = String.Empty
    Public Property Email As String = String.Empty
    Public Property SMS As String = String.Empty

    Public Overrides Function ToString() As String
        Return Name
    End Function
End Class
