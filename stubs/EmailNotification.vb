' Stand-in for the host's EmailNotification library: notifications built from a template beside
' the packages database and sent with System.Net.Mail through the SMTP server of the email setup.
Imports System.IO
Imports System.Net.Mail

Namespace EmailNotification

    Public Class _EmailPackage
        Public Carrier As String = String.Empty
        Public TrackingNo As String = String.Empty
        Public Notes As String = String.Empty
        Public Location As String = String.Empty
        Public CustomerName As String = String.Empty
        Public EmailTo As String = String.Empty
    End Class

    Public Class _EmailMboxPackageItem
        Public Carrier As String = String.Empty
        Public TrackingNo As String = String.Empty
        Public Notes As String = String.Empty
        Public Location As String = String.Empty
    End Class

    ''' <summary>One recipient and all of its packages.</summary>
    Public Class _EmailMboxPackageItems
        Public EmailTo As String = String.Empty
        Public CustomerName As String = String.Empty
        Public HTMLBody As String = String.Empty
        Public PackageItems As New List(Of _EmailMboxPackageItem)
    End Class

    Public NotInheritable Class _EmailSetup
        Public Shared StoreOwner As New CommonShip._baseContact
        Private Const setupFile As String = "EmailSetup.txt"

        ''' <summary>One message to each recipient, listing its packages. True when every message went.</summary>
        Public Shared Function Send_NotificationEmail(ByVal recipients As List(Of _EmailMboxPackageItems), ByVal templateName As String, ByVal folder As String) As Boolean
            Dim messages As New List(Of Tuple(Of String, String, List(Of String)))
            For Each recipient As _EmailMboxPackageItems In recipients
                Dim lines As New List(Of String)
                For Each package As _EmailMboxPackageItem In recipient.PackageItems
                    lines.Add(package_Line(package.Carrier, package.TrackingNo, package.Location, package.Notes))
                Next
                messages.Add(Tuple.Create(recipient.EmailTo, recipient.CustomerName, lines))
            Next
            Return send(messages, templateName, folder)
        End Function

        ''' <summary>One message for each package of the collection (of _EmailPackage).</summary>
        Public Shared Function Send_NotificationEmail(ByVal packages As Collection, ByVal templateName As String, ByVal folder As String) As Boolean
            Dim messages As New List(Of Tuple(Of String, String, List(Of String)))
            For Each package As _EmailPackage In packages
                Dim lines As New List(Of String) From {package_Line(package.Carrier, package.TrackingNo, package.Location, package.Notes)}
                messages.Add(Tuple.Create(package.EmailTo, package.CustomerName, lines))
            Next
            Return send(messages, templateName, folder)
        End Function

        ''' <summary>A dialog for the SMTP host, port and sender address, kept in the folder given.</summary>
        Public Shared Sub Open_EmailSetupForm(ByVal folder As String)
            Dim setup() As String = read_Setup(folder)
            Using dlg As Form = NewDialog("Email Setup", 330, 130)
                Dim names() As String = {"SMTP Host:", "Port:", "Sender:"}
                Dim boxes As New List(Of TextBox)
                For i As Integer = 0 To 2
                    AddControl(Of Label)(dlg, names(i), 10, 12 + 28 * i, 80)
                    boxes.Add(AddControl(Of TextBox)(dlg, setup(i), 95, 10 + 28 * i, 225))
                Next
                AddButton(dlg, "OK", DialogResult.OK, 130, 95)
                AddButton(dlg, "Cancel", DialogResult.Cancel, 230, 95)
                If DialogResult.OK = dlg.ShowDialog() Then
                    File.WriteAllLines(folder & "\" & setupFile, boxes.ConvertAll(Function(box) box.Text.Trim()).ToArray())
                End If
            End Using
        End Sub

        ''' <summary>Host, port and sender; the sender defaults to the store owner's address.</summary>
        Private Shared Function read_Setup(ByVal folder As String) As String()
            Dim setup() As String = {"localhost", "25", String.Empty}
            If File.Exists(folder & "\" & setupFile) Then File.ReadAllLines(folder & "\" & setupFile).CopyTo(setup, 0)
            If String.IsNullOrEmpty(setup(2)) Then setup(2) = StoreOwner.Email
            Return setup
        End Function

        Private Shared Function package_Line(ByVal ParamArray parts() As String) As String
            Return String.Join("  ", Array.FindAll(parts, Function(part) Not String.IsNullOrEmpty(part)))
        End Function

        ''' <summary>
        ''' Sends each message (recipient, customer name, package lines): the template, an .rtf one
        ''' read as its text, filled with the customer, the store and the package lines, under the
        ''' template's name as subject. True when every message went.
        ''' </summary>
        Private Shared Function send(ByVal messages As List(Of Tuple(Of String, String, List(Of String))), ByVal templateName As String, ByVal folder As String) As Boolean
            If 0 = messages.Count Then Return True
            Dim template As String
            Dim setup() As String
            Dim client As SmtpClient
            Try
                setup = read_Setup(folder)
                client = New SmtpClient(setup(0), CInt(setup(1)))
                template = File.ReadAllText(folder & "\" & templateName)
                If templateName.EndsWith(".rtf", StringComparison.OrdinalIgnoreCase) Then
                    Using rtf As New RichTextBox
                        rtf.Rtf = template
                        template = rtf.Text
                    End Using
                End If
            Catch ex As Exception
                Debug.WriteLine(ex.Message)
                Return False
            End Try
            template = template.Replace("[StoreName]", StoreOwner.CompanyName).Replace("[StoreAddress]", StoreOwner.Addr1 & ", " & StoreOwner.CityStateZip) _
                               .Replace("[StorePhone]", StoreOwner.Tel)
            Dim isSent As Boolean = True
            Using client
                For Each message As Tuple(Of String, String, List(Of String)) In messages
                    Try
                        Dim body As String = template.Replace("[CustomerName]", message.Item2).Replace("[Packages]", String.Join(vbCrLf, message.Item3))
                        Using mail As New MailMessage(setup(2), message.Item1, Path.GetFileNameWithoutExtension(templateName), body)
                            client.Send(mail)
                        End Using
                    Catch ex As Exception
                        Debug.WriteLine(ex.Message)
                        isSent = False
                    End Try
                Next
            End Using
            Return isSent
        End Function
    End Class

End Namespace
