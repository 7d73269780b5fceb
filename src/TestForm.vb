''' <summary>
''' Each button handler builds hard-coded database file paths, and two of them also set a fixed user
''' name. Each handler then passes these values to one Open_ method of _MailboxPackage. The
''' mailboxes button passes only the main database path. The processing-center and email buttons
''' pass the main, mailbox-packages and reports paths plus the user name, in that argument order.
''' Each handler sets its paths on its own, so editing one leaves the other handlers unchanged.
''' </summary>
Public Class TestForm

    Private Sub cmdOpenMailbox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpenMailbox.Click
        Dim PathToRaldeViaDB As String = "c:\raldevia\RaldeVia.mdb"

        _MailboxPackage.Open_MailboxesForm(PathToRaldeViaDB)
    End Sub

    Private Sub cmdProcessingCenter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProcessingCenter.Click
        Dim PathToRaldeViaDB As String = "c:\Network\PN101\data\RaldeVia.mdb"
        Dim PathToReportsDB As String = "c:\raldevia\Reports.mdb"
        Dim PathToMailboxPackagesDB As String = "c:\Network\PN101\data\RaldeVia_MailboxPackages.mdb"
        Dim LoggedInUser As String = "Jordan"

        _MailboxPackage.Open_PackageProcessingCenter(PathToRaldeViaDB, PathToMailboxPackagesDB, PathToReportsDB, LoggedInUser)
    End Sub

    Private Sub cmdOpenEmailBoxHolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpenEmailBoxHolder.Click
        Dim PathToRaldeViaDB As String = "c:\raldevia\RaldeVia.mdb"
        Dim PathToReportsDB As String = "c:\raldevia\Reports.mdb"
        Dim PathToMailboxPackagesDB As String = "c:\raldevia\RaldeVia_MailboxPackages.mdb"
        Dim LoggedInUser As String = "Casey"

        _MailboxPackage.Open_EmailBoxHolder(PathToRaldeViaDB, PathToMailboxPackagesDB, PathToReportsDB, LoggedInUser)
    End Sub
End Class
