' Stand-in for the host's DbCode data modules. The host keeps its data in Access databases; here
' each path2db names a SQLite file, opened through Mono.Data.Sqlite. Readers are handed out open
' and close their connection when they are closed.
Imports System.Data.Common
Imports System.Text.RegularExpressions
Imports CommonCode
Imports Mono.Data.Sqlite

Namespace DbCode

    Friend Module _Sqlite
        Private Function open_Command(ByVal path2db As String, ByVal sql As String, ByVal values() As Object) As SqliteCommand
            Dim connection As New SqliteConnection("Data Source=" & path2db & ";FailIfMissing=True;Journal Mode=WAL")
            connection.Open()
            Dim command As SqliteCommand = connection.CreateCommand()
            command.CommandText = sql
            For i As Integer = 0 To values.Length - 1
                command.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Return command
        End Function

        ''' <summary>Opens a reader on the rows of sql, values going to @p0, @p1, ...</summary>
        Friend Function Read(ByVal path2db As String, ByVal sql As String, ByRef reader As DbDataReader, ByVal ParamArray values() As Object) As Boolean
            reader = open_Command(path2db, sql, values).ExecuteReader(CommandBehavior.CloseConnection)
            Return True
        End Function

        ''' <summary>As Read, and True only when a row was found; the reader stands on it.</summary>
        Friend Function ReadRow(ByVal path2db As String, ByVal sql As String, ByRef reader As DbDataReader, ByVal ParamArray values() As Object) As Boolean
            Read(path2db, sql, reader, values)
            Return reader.Read()
        End Function

        Friend Function Execute(ByVal path2db As String, ByVal sql As String, ByVal ParamArray values() As Object) As Object
            Using command As SqliteCommand = open_Command(path2db, sql, values), connection As SqliteConnection = command.Connection
                Return command.ExecuteScalar()
            End Using
        End Function
    End Module

    ''' <summary>The main database: mailboxes, their holders, contacts and the store's setup.</summary>
    Public NotInheritable Class RaldeViaDb
        Public Shared path2db As String = String.Empty

        ''' <summary>True when the box exists; isRented and expDate as stored.</summary>
        Public Shared Function Mailbox_GetExpirationDate(ByVal mboxNo As Long, ByRef expDate As Date, ByRef isRented As Boolean) As Boolean
            Dim reader As DbDataReader = Nothing
            Dim isExist As Boolean = ReadRow(path2db, "SELECT Rented, ExpirationDate FROM Mailbox WHERE MboxNo = @p0", reader, mboxNo)
            If isExist Then
                isRented = CBool(_Convert.Null2DefaultValue(reader("Rented"), False))
                expDate = CDate(_Convert.Null2DefaultValue(reader("ExpirationDate"), Date.MinValue))
            End If
            reader.Close()
            Return isExist
        End Function

        ''' <summary>Every holder of every box.</summary>
        Public Shared Function Mailbox_GetNameList(ByRef reader As DbDataReader) As Boolean
            Return Read(path2db, "SELECT MboxNo, MboxName, MboxEmail, CellPhone, CellDomain FROM MailboxNames ORDER BY MboxName", reader)
        End Function

        ''' <summary>The holders of one box, the name first.</summary>
        Public Shared Function Mailbox_GetNameList(ByVal mboxNo As Long, ByRef reader As DbDataReader) As Boolean
            Return Read(path2db, "SELECT MboxName, MboxNo, MboxEmail, CellPhone, CellDomain FROM MailboxNames WHERE MboxNo = @p0 ORDER BY ID", reader, mboxNo)
        End Function

        ''' <summary>The renter's name, "" for an unknown box.</summary>
        Public Shared Function Mailbox_GetName(ByVal mboxNo As Long) As String
            Return _Convert.Null2DefaultValue(Execute(path2db, "SELECT MboxName FROM Mailbox WHERE MboxNo = @p0", mboxNo), "").ToString()
        End Function

        ''' <summary>The store's setup row: its owner's contact and its FedEx settings.</summary>
        Public Shared Function Read_Setup(ByRef reader As DbDataReader) As Boolean
            Return ReadRow(path2db, "SELECT * FROM Setup", reader)
        End Function
    End Class

    ''' <summary>The packages database, table Mailbox_Packages.</summary>
    Public NotInheritable Class RaldeVia_MailboxPackagesDb
        Public Shared path2db As String = String.Empty
        Private Const onHand As String = "SELECT * FROM Mailbox_Packages WHERE PickedupDate IS NULL"

        ''' <summary>Runs SQL written for the Access engine; Jet's "Delete * From" is read as "Delete From".</summary>
        Public Shared Function Execute(ByVal sqlText As String) As Boolean
            _Sqlite.Execute(path2db, Regex.Replace(sqlText, "^\s*DELETE\s+\*\s+FROM", "DELETE FROM", RegexOptions.IgnoreCase))
            Return True
        End Function

        Public Shared Function IsExist_TrackingNo(ByVal trackingNo As String) As Boolean
            Return 0 < CLng(_Sqlite.Execute(path2db, "SELECT COUNT(*) FROM Mailbox_Packages WHERE TrackingNo = @p0", trackingNo))
        End Function

        Public Shared Function Read_Package(ByVal trackingNo As String, ByRef reader As DbDataReader) As Boolean
            Return ReadRow(path2db, "SELECT * FROM Mailbox_Packages WHERE TrackingNo = @p0", reader, trackingNo)
        End Function

        Public Shared Function Read_Package_ByBarcodeScan(ByVal barcodeScan As String, ByRef reader As DbDataReader) As Boolean
            Return ReadRow(path2db, "SELECT * FROM Mailbox_Packages WHERE BarCodeScan = @p0", reader, barcodeScan)
        End Function

        ''' <summary>Every package on hand (not picked up), oldest first.</summary>
        Public Shared Function Read_Packages(ByRef reader As DbDataReader) As Boolean
            Return Read(path2db, onHand & " ORDER BY ReceivedDate", reader)
        End Function

        ''' <summary>The packages on hand for a mailbox, "" meaning all.</summary>
        Public Shared Function Read_Packages(ByVal mailbox As String, ByRef reader As DbDataReader) As Boolean
            Return Read(path2db, onHand & " AND (@p0 = '' OR MailboxNo = @p0) ORDER BY ReceivedDate", reader, mailbox)
        End Function

        Public Shared Function Read_Packages(ByVal mailbox As String, ByVal mailboxName As String, ByRef reader As DbDataReader) As Boolean
            Return Read(path2db, onHand & " AND MailboxNo = @p0 AND MailboxName = @p1 ORDER BY ReceivedDate", reader, mailbox, mailboxName)
        End Function

        ''' <summary>The packages on hand of a class, "" meaning all.</summary>
        Public Shared Function Read_Packages_ByClass(ByVal packageClass As String, ByRef reader As DbDataReader) As Boolean
            Return Read(path2db, onHand & " AND (@p0 = '' OR PackageClass = @p0) ORDER BY ReceivedDate", reader, packageClass)
        End Function

        Public Shared Function Read_MailboxNames_All(ByRef reader As DbDataReader) As Boolean
            Return Read(path2db, "SELECT DISTINCT MailboxName FROM Mailbox_Packages WHERE MailboxName <> '' ORDER BY MailboxName", reader)
        End Function

        Public Shared Function Read_PickupNames_All(ByRef reader As DbDataReader) As Boolean
            Return Read(path2db, "SELECT DISTINCT PickedupBy FROM Mailbox_Packages WHERE PickedupBy <> '' ORDER BY PickedupBy", reader)
        End Function

        Public Shared Sub Close_dreader(ByRef reader As DbDataReader)
            If reader IsNot Nothing Then reader.Close()
            reader = Nothing
        End Sub

        ''' <summary>An empty table with the columns of Mailbox_Packages.</summary>
        Public Shared Function Create_MailboxPackages_dtable(ByRef table As DataTable) As Boolean
            Dim reader As DbDataReader = Nothing
            Read(path2db, "SELECT * FROM Mailbox_Packages WHERE 0 = 1", reader)
            For i As Integer = 0 To reader.FieldCount - 1
                table.Columns.Add(reader.GetName(i), reader.GetFieldType(i))
            Next
            reader.Close()
            Return True
        End Function
    End Class

    ''' <summary>The reports database: the printer of each report key.</summary>
    Public NotInheritable Class ReportsDb
        Public Shared path2db As String = String.Empty

        ''' <summary>The printer stored for the key; an unknown key leaves printerName as it was.</summary>
        Public Shared Function Get_ReportPrinterName(ByVal reportKey As String, ByRef printerName As String) As Boolean
            Dim name As Object = _Sqlite.Execute(path2db, "SELECT PrinterName FROM ReportPrinters WHERE ReportKey = @p0", reportKey)
            If name Is Nothing OrElse IsDBNull(name) Then Return False
            printerName = name.ToString()
            Return True
        End Function
    End Class

End Namespace
