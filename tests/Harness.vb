Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading
Imports Mono.Data.Sqlite

''' <summary>
''' Runs a scenario on an STA thread of its own, as the program runs, and hands each modal dialog
''' that opens to the next queued step. A dialog with no step left is closed and reported.
''' </summary>
Public Class Ui
    ''' <summary>
    ''' Steps are used first in, first out: each modal dialog that hand_Dialogs finds takes the next
    ''' one. Run asserts the queue is empty at the end, so a step whose dialog never opened fails
    ''' the test.
    ''' </summary>
    Private ReadOnly steps As New Queue(Of Action(Of Form))
    ''' <summary>
    ''' Dialogs already given a step while they stay visible. Only the scenario thread reads or
    ''' changes this list, from timer ticks and VisibleChanged handlers.
    ''' </summary>
    Private ReadOnly seen As New List(Of Form)
    ''' <summary>
    ''' Filled on the scenario thread by failed steps and by dialogs with no step. Run reads it
    ''' after the thread has been joined, and it also adds the timeout message here.
    ''' </summary>
    Private ReadOnly errors As New List(Of String)
    ''' <summary>The caption and text of each dialog handed to a step, in order.</summary>
    Public ReadOnly Dialogs As New List(Of String)

    ''' <summary>Queues a step for the next modal dialog.</summary>
    Public Function Then_(ByVal stepAction As Action(Of Form)) As Ui
        ' Returning Me lets calls be chained. The order of the calls is the order in which dialogs
        ' are matched to steps.
        steps.Enqueue(stepAction)
        Return Me
    End Function

    ''' <summary>Queues the answer to the next message box, which must have this caption.</summary>
    Public Function Answer(ByVal caption As String, Optional ByVal result As DialogResult = DialogResult.OK) As Ui
        ' The step sets DialogResult on the modal form instead of clicking a button, and that ends
        ' the dialog with this result. If the caption does not match, the assertion throws;
        ' hand_Dialogs records the failure and cancels the dialog.
        Return Then_(Sub(box)
                         Assert.Equal(caption, box.Text)
                         box.DialogResult = result
                     End Sub)
    End Function

    ''' <summary>Queues a click on the button of the next dialog that has this text.</summary>
    Public Function Click(ByVal buttonText As String, Optional ByVal before As Action(Of Form) = Nothing) As Ui
        ' The before action runs first, so it can fill in fields before the click. If no button
        ' has this text, Find returns Nothing and the click throws, and that is recorded as a
        ' failed step.
        Return Then_(Sub(dialog)
                         If before IsNot Nothing Then before(dialog)
                         Find(Of Button)(dialog, Function(b) b.Text = buttonText).PerformClick()
                     End Sub)
    End Function

    ''' <summary>Queues the dashboard's click on a button, then the steps for the screen it opens, which closes after them.</summary>
    Public Function FromDashboard(Of TScreen As Form)(ByVal button As Func(Of PackageProcessingCenter, Button), ByVal steps As Action(Of TScreen)) As Ui
        ' Each dialog is cast to the parameter type of its step, so a dialog of another type fails
        ' that step. The screen's step runs inside the modal loop of the button click, so the
        ' center closes only after the screen's step has closed the screen.
        Return Then_(Sub(center As PackageProcessingCenter)
                         button(center).PerformClick()
                         center.Close()
                     End Sub).Then_(Sub(screen As TScreen)
                                        steps(screen)
                                        screen.Close()
                                    End Sub)
    End Function

    ''' <summary>Runs the scenario: the launcher opens, and its button is clicked.</summary>
    Public Sub FromLauncher(ByVal button As Func(Of TestForm, Button))
        ' The launcher is shown modeless, so hand_Dialogs never takes it. Everything modal that
        ' the click opens is handled before PerformClick returns, and then the Using block
        ' disposes the launcher.
        Run(Sub()
                Using launcher As New TestForm
                    launcher.Show()
                    button(launcher).PerformClick()
                End Using
            End Sub)
    End Sub

    ''' <summary>Queues the report preview dialog's answer, then, for Preview, the lines of the report shown.</summary>
    Public Function Report(ByVal lines As List(Of String), Optional ByVal choice As String = "Preview") As Ui
        ' This queues a click on the button whose text is choice. For any choice other than
        ' Preview, no preview dialog follows, so nothing more is queued.
        Click(choice)
        If choice <> "Preview" Then Return Me
        ' The preview's document is cast to the report document type, and its lines are appended
        ' to the caller's list. Closing the preview ends its modal loop, so the scenario goes on.
        Return Then_(Sub(preview As PrintPreviewDialog)
                         lines.AddRange(CType(preview.Document, RaldeViaReports._ReportDocument).Lines)
                         preview.Close()
                     End Sub)
    End Function

    ''' <summary>
    ''' The scenario runs on a new STA thread, which Windows Forms needs. The Windows Forms timer
    ''' ticks only while this thread pumps messages, which is mainly inside the message loops of
    ''' modal dialogs, so steps only ever run in those loops.
    ''' </summary>
    Public Sub Run(ByVal scenario As Action)
        Dim failure As Exception = Nothing
        Dim thread As New Thread(
            Sub()
                Using timer As New System.Windows.Forms.Timer With {.Interval = 50}
                    AddHandler timer.Tick, AddressOf hand_Dialogs
                    timer.Start()
                    Try
                        scenario()
                    Catch ex As Exception
                        failure = ex
                    End Try
                End Using
            End Sub)
        thread.SetApartmentState(ApartmentState.STA)
        thread.Start()
        ' The scenario gets 120 seconds. If it takes longer, the timeout is reported together with
        ' any dialog errors, but the thread is not stopped.
        If Not thread.Join(TimeSpan.FromSeconds(120)) Then errors.Add("scenario timed out")
        ' Rethrowing through ExceptionDispatchInfo keeps the scenario's own stack trace in the
        ' test failure.
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
        ' All recorded dialog problems are joined with line feeds into a single test failure.
        If 0 < errors.Count Then Throw New Xunit.Sdk.XunitException(String.Join(vbLf, errors))
        Assert.Empty(steps)
    End Sub

    Private Sub hand_Dialogs(ByVal sender As Object, ByVal e As EventArgs)
        ' The open forms are copied to an array, so the loop works on a fixed set of forms.
        For Each dialog As Form In Application.OpenForms.OfType(Of Form)().ToArray()
            ' Modeless forms, hidden forms and forms that already have a step are skipped.
            If Not dialog.Modal OrElse Not dialog.Visible OrElse seen.Contains(dialog) Then Continue For
            seen.Add(dialog)
            ' When a dialog is hidden it is removed from seen, so the same form shown again counts
            ' as a new dialog and takes a new step.
            AddHandler dialog.VisibleChanged, Sub() If Not dialog.Visible Then seen.Remove(dialog)
            ' The step is taken when the dialog is found, not when it runs. That keeps the queue
            ' order tied to the order in which dialogs are found. With the queue empty, Nothing is
            ' taken, and the posted call records an error.
            Dim stepAction As Action(Of Form) = If(0 < steps.Count, steps.Dequeue(), Nothing)
            ' Each dialog found is recorded as "caption: message", including one that has no step.
            Dialogs.Add(dialog.Text & ": " & Message(dialog))
            ' The step is posted to the dialog's message queue, so it runs after this tick handler
            ' has returned. A step that opens another modal dialog then pumps that dialog's loop,
            ' and later ticks find the new dialog there.
            dialog.BeginInvoke(New MethodInvoker(
                Sub()
                    Try
                        If stepAction Is Nothing Then Throw New InvalidOperationException("no step for this dialog")
                        stepAction(dialog)
                    Catch ex As Exception
                        errors.Add(String.Format("{0} [{1}]: {2}", dialog.Text, Message(dialog), ex.Message))
                        ' Cancelling closes the modal dialog, so a failed step does not leave the
                        ' scenario waiting until the timeout.
                        dialog.DialogResult = DialogResult.Cancel
                    End Try
                End Sub))
        Next
    End Sub

    ''' <summary>The text of a message box.</summary>
    Public Shared Function Message(ByVal dialog As Form) As String
        ' The text is read through reflection from a non-public instance field named msgbox_text.
        ' A form whose type has no such field gives an empty string.
        Dim field As FieldInfo = dialog.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
        Return If(field Is Nothing, String.Empty, CStr(field.GetValue(dialog)))
    End Function

    ''' <summary>The first control of type T under parent that matches.</summary>
    Public Shared Function Find(Of T As Control)(ByVal parent As Control, ByVal match As Func(Of T, Boolean)) As T
        ' The search is depth-first and pre-order: a child's own controls are searched before its
        ' next sibling. Nothing is returned when no control of type T matches.
        For Each child As Control In parent.Controls
            Dim found As T = TryCast(child, T)
            If found IsNot Nothing AndAlso match(found) Then Return found
            found = Find(child, match)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function
End Class

''' <summary>What a user does to a control, raised through the control's own event methods.</summary>
Public Module Act
    Private Sub raise(ByVal target As Object, ByVal method As String, ByVal args As EventArgs)
        ' The protected On… methods are called directly, so the control's handlers run without
        ' real input or focus. If the named method is not found, GetMethod returns Nothing and the
        ' call throws.
        target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, New Object() {args})
    End Sub

    Public Sub Key(ByVal control As Control, Optional ByVal pressed As Keys = Keys.Enter)
        raise(control, "OnKeyDown", New KeyEventArgs(pressed))
    End Sub

    ''' <summary>Types the text, then presses Enter.</summary>
    Public Sub Enter(ByVal control As Control, ByVal text As String)
        ' The text is set before the key is raised, so KeyDown handlers read the new text.
        control.Text = text
        Key(control)
    End Sub

    Public Sub Leave(ByVal control As Control)
        ' This raises OnLostFocus, not the Leave event.
        raise(control, "OnLostFocus", EventArgs.Empty)
    End Sub

    Public Sub DoubleClick(ByVal list As ListView, ByVal index As Integer)
        ' Clearing the selection first leaves only the given row selected when the double-click
        ' handlers read SelectedItems.
        list.SelectedItems.Clear()
        list.Items(index).Selected = True
        raise(list, "OnDoubleClick", EventArgs.Empty)
    End Sub

    Public Sub Link(ByVal label As LinkLabel)
        ' The first link of the label is clicked, so the label must have at least one link.
        raise(label, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(label.Links(0)))
    End Sub

    ''' <summary>The texts of the list's rows, columns joined with "|".</summary>
    Public Function Rows(ByVal list As ListView) As List(Of String)
        ' SubItems starts with the item's own text. For example, a row "101" with the columns
        ' "Shelf A" and "Box" gives "101|Shelf A|Box".
        Return list.Items.Cast(Of ListViewItem)().Select(Function(item) String.Join("|", item.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))).ToList()
    End Function
End Module

''' <summary>
''' A working folder like the one stubs/start.sh makes, with the databases under the names that
''' TestForm uses; it is the current directory while the test runs.
''' </summary>
Public Class Workspace
    ''' <summary>
    ''' On this platform a backslash is an ordinary file-name character, so each of these paths
    ''' names a single file in the current directory.
    ''' </summary>
    Public Const MainDb As String = "c:\raldevia\RaldeVia.mdb"
    Public Const PackagesDb As String = "c:\raldevia\RaldeVia_MailboxPackages.mdb"
    Public Const CenterPackagesDb As String = "c:\Network\PN101\data\RaldeVia_MailboxPackages.mdb"
    Public Const CenterMainDb As String = "c:\Network\PN101\data\RaldeVia.mdb"
    ''' <summary>
    ''' Found by walking up from the test binaries to the first folder that contains stubs. The
    ''' setup scripts and templates are read from there.
    ''' </summary>
    Public Shared ReadOnly Top As String = find_Top(AppDomain.CurrentDomain.BaseDirectory)
    ''' <summary>
    ''' These are the program's shared default settings. Each Workspace resets the values the tests
    ''' depend on, in memory, without calling Save.
    ''' </summary>
    Friend Shared ReadOnly Settings As Global.MailBox.My.MySettings = Global.MailBox.My.MySettings.Default

    Public Sub New()
        ' Every Workspace gets its own empty folder, named with a GUID without hyphens.
        Dim folder As String = Path.Combine(Path.GetTempPath(), "mailbox-tests", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        ' The current directory is process-wide. Every relative database path used by the tests
        ' and by the program resolves here.
        Environment.CurrentDirectory = folder
        For Each dbFolder As String In {"c:\raldevia", "c:\Network\PN101\data"}
            ' SQLite creates the database file if it is missing, so the first Execute on each name
            ' creates it and loads its schema.
            Execute(dbFolder & "\RaldeVia.mdb", File.ReadAllText(Path.Combine(Top, "stubs", "RaldeVia.sql")))
            Execute(dbFolder & "\RaldeVia_MailboxPackages.mdb", File.ReadAllText(Path.Combine(Top, "src", "RaldeVia_MailboxPackages.sql")))
            For Each template As String In Directory.GetFiles(Path.Combine(Top, "src", "Templates"))
                File.Copy(template, dbFolder & "\" & Path.GetFileName(template))
            Next
        Next
        ' The reports database is created only under the first database folder.
        Execute("c:\raldevia\Reports.mdb", File.ReadAllText(Path.Combine(Top, "stubs", "Reports.sql")))
        With Workspace.Settings
            .UpgradeRequired = False
            ' Every print job goes to the PDF queue, which Printouts reads. Print options start
            ' unchecked and each copy count is 1, so the outcome does not depend on earlier tests.
            .Job_ReceiptPrinter_Name = "PDF" : .Job_LabelPrinter_Name = "PDF" : .Job_LaserPrinter_Name = "PDF"
            .JobPrintNotice_ReceiptPrinter_Copies = 1 : .JobPrintNotice_LabelPrinter_Copies = 1
            .JobPackageLabel_LabelPrinter_Copies = 1 : .JobSignatureSheet_LaserPrinter_Copies = 1
            .PrintNotice_Checked = False : .PackageLabel_Checked = False : .SignatureSheet_Checked = False
            .Email_Checked = False : .SMS_Checked = False : .Email_Checked_MbHolder = True : .SMS_Checked_MbHolder = False
            .PackageReportFromDate_Checked = False : .PackageReportToDate_Checked = False : .PackageReport_RemeberDates = False
        End With
    End Sub

    Private Shared Function find_Top(ByVal folder As String) As String
        While Not Directory.Exists(Path.Combine(folder, "stubs"))
            ' TrimEnd is needed because BaseDirectory ends with a separator, and GetDirectoryName
            ' would otherwise only strip that separator instead of going up a level.
            folder = Path.GetDirectoryName(folder.TrimEnd(Path.DirectorySeparatorChar))
        End While
        Return folder
    End Function

    ''' <summary>Runs SQL on a database of the folder and returns the first value.</summary>
    Public Shared Function Execute(ByVal db As String, ByVal sql As String, ByVal ParamArray values() As Object) As Object
        ' A new connection is opened for each call. ExecuteScalar returns the first column of the
        ' first row, or Nothing when the statement returns no rows.
        Using connection As New SqliteConnection("Data Source=" & db & ";Journal Mode=WAL"), command As SqliteCommand = connection.CreateCommand()
            connection.Open()
            command.CommandText = sql
            For i As Integer = 0 To values.Length - 1
                ' Values are bound by position: the first value is @p0, the second @p1, and so on.
                command.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Return command.ExecuteScalar()
        End Using
    End Function

    ''' <summary>Checks a package in, days old, straight into a packages database.</summary>
    Public Shared Sub AddPackage(ByVal db As String, ByVal mailbox As Integer, ByVal name As String, ByVal carrier As String, ByVal trackingNo As String,
                                 Optional ByVal daysOld As Integer = 0, Optional ByVal packageClass As String = "Mailbox Holder", Optional ByVal barcodeScan As String = "")
        ' SQLite works out ReceivedDate from local time now, shifted by @p6. For example, daysOld
        ' 3 gives "-3 days", three days before now. Location and notes are fixed.
        Execute(db, "INSERT INTO Mailbox_Packages (MailboxNo, MailboxName, CarrierName, TrackingNo, PackageClass, BarCodeScan, ReceivedDate, Location, CheckInNotes) " &
                    "VALUES (@p0, @p1, @p2, @p3, @p4, @p5, datetime('now', 'localtime', @p6), 'Shelf A', 'Box')",
                mailbox, name, carrier, trackingNo, packageClass, barcodeScan, String.Format("-{0} days", daysOld))
    End Sub

    ''' <summary>How many files this process holds open under the database's name.</summary>
    Public Shared Function OpenFiles(ByVal db As String) As Integer
        ' This lists the process's open descriptors under /proc and counts the links whose target
        ' ends with "/" followed by the database name. It therefore works only on Linux.
        Using process As Process = Process.Start(New ProcessStartInfo("ls", "-l /proc/" & Process.GetCurrentProcess().Id & "/fd") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Return process.StandardOutput.ReadToEnd().Split(ChrW(10)).Count(Function(line) line.EndsWith("/" & db))
        End Using
    End Function

    ''' <summary>Points the email setup beside a packages database at a server on this machine.</summary>
    Public Shared Sub SetEmailServer(ByVal dbFolder As String, ByVal port As Integer)
        ' The file gets three lines: the loopback host, the port and an empty third line.
        File.WriteAllLines(dbFolder & "\EmailSetup.txt", {"127.0.0.1", port.ToString(), String.Empty})
    End Sub
End Class

''' <summary>The PDF files that cups-pdf writes for the queue PDF, read as text.</summary>
Public Class Printouts
    ''' <summary>
    ''' The folder in the user's home where files printed to the PDF queue appear.
    ''' </summary>
    Private Shared ReadOnly folder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
    ''' <summary>
    ''' Files that already exist when the object is created, so later listings only count new
    ''' printouts.
    ''' </summary>
    Private ReadOnly before As New HashSet(Of String)

    Public Sub New()
        Directory.CreateDirectory(folder)
        before.UnionWith(Directory.GetFiles(folder))
    End Sub

    ''' <summary>The text of each file printed since New, waiting for count of them.</summary>
    Public Function Texts(ByVal count As Integer) As List(Of String)
        ' The folder is polled every half second for up to 30 seconds until count new files exist.
        ' The result can still hold fewer files when the deadline passes, or more files than
        ' count.
        Dim deadline As Date = Date.Now.AddSeconds(30)
        Dim printed As String() = {}
        Do
            Thread.Sleep(500)
            printed = Directory.GetFiles(folder).Where(Function(f) Not before.Contains(f)).OrderBy(Function(f) File.GetLastWriteTime(f)).ToArray()
        Loop Until count <= printed.Length OrElse deadline < Date.Now
        ' After the wait, the folder is listed again after 1.5 seconds, so a file still being
        ' written is read whole. Files are ordered by last write time, oldest first.
        Thread.Sleep(1500)
        printed = Directory.GetFiles(folder).Where(Function(f) Not before.Contains(f)).OrderBy(Function(f) File.GetLastWriteTime(f)).ToArray()
        Return printed.Select(AddressOf pdf_Text).ToList()
    End Function

    Private Shared Function pdf_Text(ByVal file As String) As String
        ' pdftotext with -layout keeps the page's columns, and "-" sends the text to standard
        ' output. The file name is quoted in case it contains spaces.
        Using process As Process = Process.Start(New ProcessStartInfo("pdftotext", String.Format("-layout ""{0}"" -", file)) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Return process.StandardOutput.ReadToEnd()
        End Using
    End Function
End Class

''' <summary>A mail server on the loopback address that keeps each message it is sent.</summary>
Public Class MailServer
    Implements IDisposable
    ''' <summary>
    ''' Port 0 lets the system pick a free loopback port. Port reads the actual port after Start.
    ''' </summary>
    Private ReadOnly listener As New TcpListener(IPAddress.Loopback, 0)
    ''' <summary>Recipient and data of each message.</summary>
    Public ReadOnly Messages As New List(Of KeyValuePair(Of String, String))

    Public Sub New()
        listener.Start()
        ' A background thread does not keep the test process alive.
        Dim thread As New Thread(AddressOf serve) With {.IsBackground = True}
        thread.Start()
    End Sub

    Public ReadOnly Property Port As Integer
        Get
            Return CType(listener.LocalEndpoint, IPEndPoint).Port
        End Get
    End Property

    ''' <summary>
    ''' Clients are served one at a time with a bare SMTP exchange. The server greets with 220 and
    ''' answers each line with 250, except DATA, which gets 354 and then 250 after the lone ".", and
    ''' QUIT. The loop ends when Dispose stops the listener, because the blocked accept then throws
    ''' and the exception is swallowed.
    ''' </summary>
    Private Sub serve()
        Try
            Do
                Using client As TcpClient = listener.AcceptTcpClient(), stream As NetworkStream = client.GetStream(),
                      reader As New StreamReader(stream), writer As New StreamWriter(stream) With {.AutoFlush = True, .NewLine = vbCrLf}
                    writer.WriteLine("220 localhost")
                    Dim recipient As String = String.Empty
                    Do
                        Dim line As String = reader.ReadLine()
                        ' QUIT or a closed connection ends the session with 221.
                        If line Is Nothing OrElse line.StartsWith("QUIT", StringComparison.OrdinalIgnoreCase) Then writer.WriteLine("221 bye") : Exit Do
                        ' Only the last RCPT of a session is kept. For example, "RCPT TO:<a@b>"
                        ' becomes "a@b": the text after the first colon, trimmed of spaces and
                        ' angle brackets.
                        If line.StartsWith("RCPT", StringComparison.OrdinalIgnoreCase) Then recipient = line.Substring(line.IndexOf(":"c) + 1).Trim(" "c, "<"c, ">"c)
                        If line.StartsWith("DATA", StringComparison.OrdinalIgnoreCase) Then
                            writer.WriteLine("354 go on")
                            Dim data As New Text.StringBuilder
                            Do
                                line = reader.ReadLine()
                                If line Is Nothing OrElse line = "." Then Exit Do
                                data.AppendLine(line)
                            Loop
                            SyncLock Messages
                                Messages.Add(New KeyValuePair(Of String, String)(recipient, data.ToString()))
                            End SyncLock
                        End If
                        writer.WriteLine("250 ok")
                    Loop
                End Using
            Loop
        Catch ex As Exception
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Stopping the listener ends the serve loop.
        listener.Stop()
    End Sub
End Class
