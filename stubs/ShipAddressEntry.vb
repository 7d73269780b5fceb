' Stand-in for the host's address entry dialog: a non-mailbox customer's name, email and cell
' phone, with the main database's contacts whose names match listed to pick from.
Imports System.Data.Common
Imports CommonShip

Namespace ShipAddressEntry

    Public Class _FormProperties
        Public IsShow_AddressMatches As Boolean
        Public Country As String

        Public Sub New(ByVal isShowName As Boolean, ByVal isShowEmail As Boolean, ByVal isShowPhone As Boolean, ByVal isShowCellPhone As Boolean, ByVal country As String)
            Me.Country = country
        End Sub
    End Class

    Public NotInheritable Class _AddressEntry
        Private Const contactColumns As String = "ContactID, CompanyName, Email, CellPhone, CellDomain"

        ''' <summary>
        ''' On OK the contact of that name is picked, or the entry is stored as a new contact when
        ''' none has it, and handed back with its ContactID; Cancel returns False.
        ''' </summary>
        Public Shared Function AddressEntry_ShowForm(ByVal properties As _FormProperties, ByVal path2db As String, ByVal path2zipdb As String, ByRef contact As _baseContact, ByVal isSave As Boolean) As Boolean
            Using dlg As Form = NewDialog("Customer", 330, 265)
                Dim names() As String = {"Name:", "Email:", "Cell Phone:", "Cell Domain:"}
                Dim boxes As New List(Of TextBox)
                For i As Integer = 0 To 3
                    AddControl(Of Label)(dlg, names(i), 10, 12 + 28 * i, 80)
                    boxes.Add(AddControl(Of TextBox)(dlg, String.Empty, 95, 10 + 28 * i, 225))
                Next
                Dim matches As ListBox = AddControl(Of ListBox)(dlg, String.Empty, 10, 125, 310)
                matches.Height = 95
                matches.Visible = properties.IsShow_AddressMatches
                Dim found As New List(Of _baseContact)
                AddHandler boxes(0).TextChanged,
                    Sub()
                        If Not properties.IsShow_AddressMatches Then Return
                        matches.Items.Clear()
                        found.Clear()
                        Dim reader As DbDataReader = Nothing
                        DbCode.Read(path2db, "SELECT " & contactColumns & " FROM Contacts WHERE CompanyName LIKE @p0 || '%' ORDER BY CompanyName", reader, boxes(0).Text)
                        While reader.Read()
                            found.Add(read_Contact(reader))
                            matches.Items.Add(found(found.Count - 1).CompanyName & "  " & found(found.Count - 1).Email)
                        End While
                        reader.Close()
                    End Sub
                AddHandler matches.SelectedIndexChanged,
                    Sub()
                        If matches.SelectedIndex < 0 Then Return
                        Dim match As _baseContact = found(matches.SelectedIndex)
                        boxes(1).Text = match.Email : boxes(2).Text = match.CellPhone : boxes(3).Text = match.CellDomain
                        boxes(0).Text = match.CompanyName
                    End Sub
                boxes(0).Text = contact.CompanyName
                AddButton(dlg, "OK", DialogResult.OK, 130, 230)
                AddButton(dlg, "Cancel", DialogResult.Cancel, 230, 230)
                If DialogResult.OK <> dlg.ShowDialog() Then Return False

                Dim values() As Object = {boxes(0).Text.Trim(), boxes(1).Text.Trim(), boxes(2).Text.Trim(), boxes(3).Text.Trim(), properties.Country}
                Dim id As Object = DbCode.Execute(path2db, "SELECT ContactID FROM Contacts WHERE CompanyName = @p0", values)
                If isSave AndAlso id Is Nothing Then
                    id = DbCode.Execute(path2db, "INSERT INTO Contacts (CompanyName, Email, CellPhone, CellDomain, Country) VALUES (@p0, @p1, @p2, @p3, @p4); SELECT last_insert_rowid()", values)
                ElseIf isSave Then
                    DbCode.Execute(path2db, "UPDATE Contacts SET Email = @p1, CellPhone = @p2, CellDomain = @p3 WHERE CompanyName = @p0", values)
                End If
                contact = New _baseContact With {.ContactID = CLng(If(id, 0L)), .CompanyName = values(0), .Email = values(1), .CellPhone = values(2), .CellDomain = values(3), .Country = values(4)}
                Return True
            End Using
        End Function

        Private Shared Function read_Contact(ByVal reader As DbDataReader) As _baseContact
            Return New _baseContact With {.ContactID = reader.GetInt64(0), .CompanyName = reader(1).ToString(), .Email = reader(2).ToString(),
                                          .CellPhone = reader(3).ToString(), .CellDomain = reader(4).ToString()}
        End Function
    End Class

End Namespace
