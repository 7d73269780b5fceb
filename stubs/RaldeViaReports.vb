' Stand-in for the host's report library. The report designer's engine, a renderer, is not rebuilt:
' a plain layout lists the report's name and parameters, then its selection formula (ODBC reports)
' or the rows of its tables, each wrapped within the margins, and shows it in a preview window or
' prints it.
Imports System.Drawing.Printing

Namespace RaldeViaReports

    Public Class _ReportObject
        Public ReportName As String = String.Empty
        Public ReportParameters As New Collection
        Public ReportFormula As String = String.Empty
        Public PrinterName As String = String.Empty
        Public IsPreviewReport As Boolean
        Public DatabaseTables As New List(Of DataTable)
    End Class

    ''' <summary>The laid-out report: its lines, drawn page by page.</summary>
    Public Class _ReportDocument
        Inherits PrintDocument
        Public ReadOnly Lines As New List(Of String)
        Private nextLine As Integer

        Protected Overrides Sub OnBeginPrint(ByVal e As PrintEventArgs)
            nextLine = 0
            MyBase.OnBeginPrint(e)
        End Sub

        Protected Overrides Sub OnPrintPage(ByVal e As PrintPageEventArgs)
            ' The preview draws in hundredths of an inch, as the margins come. Paper is drawn in
            ' points, the unit in which Mono's printer places text.
            Dim scale As Single = 1
            If Not PrintController.IsPreview Then
                e.Graphics.PageUnit = GraphicsUnit.Point
                scale = 0.72F
            End If
            Dim margins As New RectangleF(e.MarginBounds.X * scale, e.MarginBounds.Y * scale, e.MarginBounds.Width * scale, e.MarginBounds.Height * scale)
            Using font As New Font(FontFamily.GenericMonospace, 9)
                Dim y As Single = margins.Top
                While nextLine < Lines.Count
                    ' Each line wraps within the margins; one that no longer fits starts the next page.
                    Dim height As Single = Math.Max(font.GetHeight(e.Graphics), e.Graphics.MeasureString(Lines(nextLine), font, CInt(margins.Width)).Height)
                    If y > margins.Top AndAlso y + height > margins.Bottom Then Exit While
                    e.Graphics.DrawString(Lines(nextLine), font, Brushes.Black, New RectangleF(margins.Left, y, margins.Width, height))
                    y += height
                    nextLine += 1
                End While
            End Using
            e.HasMorePages = nextLine < Lines.Count
        End Sub
    End Class

    Public NotInheritable Class _LocalReport
        ''' <summary>A report on the database: its name, parameters and selection formula.</summary>
        Public Shared Sub Execute_ODBC(ByVal report As _ReportObject)
            Dim document As _ReportDocument = lay_Out(report)
            document.Lines.Add("Selection: " & report.ReportFormula)
            run(report, document)
        End Sub

        ''' <summary>A report on the tables handed in: its name, parameters and their rows.</summary>
        Public Shared Sub Execute_DataTable(ByVal report As _ReportObject)
            Dim document As _ReportDocument = lay_Out(report)
            For Each table As DataTable In report.DatabaseTables
                For Each row As DataRow In table.Rows
                    Dim values As New List(Of String)
                    For Each value As Object In row.ItemArray
                        If Not IsDBNull(value) AndAlso 0 <> value.ToString().Length Then values.Add(value.ToString())
                    Next
                    document.Lines.Add(String.Join(" | ", values))
                Next
            Next
            run(report, document)
        End Sub

        Private Shared Function lay_Out(ByVal report As _ReportObject) As _ReportDocument
            Dim document As New _ReportDocument With {.DocumentName = report.ReportName}
            document.Lines.Add(report.ReportName)
            For Each parameter As Object In report.ReportParameters
                document.Lines.Add(parameter.ToString())
            Next
            document.Lines.Add(String.Empty)
            Return document
        End Function

        Private Shared Sub run(ByVal report As _ReportObject, ByVal document As _ReportDocument)
            Using document
                If report.IsPreviewReport Then
                    Using preview As New PrintPreviewDialog With {.Document = document, .Text = report.ReportName, .WindowState = FormWindowState.Maximized}
                        preview.ShowDialog()
                    End Using
                Else
                    document.PrinterSettings.PrinterName = report.PrinterName
                    document.Print()
                End If
            End Using
        End Sub
    End Class

End Namespace
