' Stand-in for the host's CommonCode library: the conversion, control, date, file, XML, debug and
' message helpers and the INSERT / UPDATE builders that the MailBox screens call.
Imports System.IO
Imports System.Xml

Namespace CommonCode

    Public Module _Convert
        ''' <summary>The value, or defaultValue when it is Nothing or a database null.</summary>
        Public Function Null2DefaultValue(ByVal value As Object, ByVal defaultValue As Object) As Object
            If value Is Nothing OrElse IsDBNull(value) Then Return defaultValue
            Return value
        End Function
    End Module

    Public Module _Controls
        Public Const vbCr_ As String = vbCrLf

        Public Function Contains(ByVal text As String, ByVal find As String, ByVal isCaseSensitive As Boolean) As Boolean
            If text Is Nothing OrElse find Is Nothing Then Return False
            Return 0 <= text.IndexOf(find, If(isCaseSensitive, StringComparison.Ordinal, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Function Replace(ByVal text As String, ByVal find As String, ByVal replaceWith As String) As String
            If String.IsNullOrEmpty(text) Then Return String.Empty
            Return text.Replace(find, replaceWith)
        End Function
    End Module

    Public Module _Date
        ''' <summary>Days from the day of date1 to the day of date2, whatever their times.</summary>
        Public Function Diff_Dates(ByVal date1 As Object, ByVal date2 As Object) As Long
            Return DateDiff(DateInterval.Day, CDate(date1).Date, CDate(date2).Date)
        End Function

        Public Function IsDate_(ByVal value As Object) As Boolean
            Return IsDate(value)
        End Function
    End Module

    Public Module _Files
        ''' <summary>The path up to its last "\" or "/", or "" when it has none.</summary>
        Public Function Get_DirName(ByVal path As String) As String
            Dim cut As Integer = Math.Max(path.LastIndexOf("\"c), path.LastIndexOf("/"c))
            If cut < 0 Then Return String.Empty
            Return path.Substring(0, cut)
        End Function

        Public Function IsFileExist(ByVal path As String, ByVal isShowMessage As Boolean) As Boolean
            Dim isExist As Boolean = File.Exists(path)
            If Not isExist AndAlso isShowMessage Then _MsgBox.WarningMessage("File not found: " & path, "File Missing!")
            Return isExist
        End Function

        Public Function Create_Folder(ByVal path As String, ByVal isShowMessage As Boolean) As Boolean
            Try
                Directory.CreateDirectory(path)
                Return True
            Catch ex As Exception
                If isShowMessage Then _MsgBox.ErrorMessage(ex, "Failed to create folder " & path)
                Return False
            End Try
        End Function
    End Module

    Public Module _XML
        ''' <summary>
        ''' Reads on from the reader's position to the next element named nodeName and returns its
        ''' text in value; False when no such element follows.
        ''' </summary>
        Public Function NodeReader_GetValueByNodeName(ByVal reader As XmlNodeReader, ByVal nodeName As String, ByRef value As String) As Boolean
            While reader.Read()
                If reader.NodeType = XmlNodeType.Element AndAlso reader.Name = nodeName Then
                    value = reader.ReadString()
                    Return True
                End If
            End While
            Return False
        End Function
    End Module

    Public Module _Debug
        Public Sub Print_(ByVal ParamArray values() As String)
            Debug.WriteLine(String.Join(" ", values))
        End Sub
    End Module

    Public Class _ListItemWithObject
        Public ItemID As Long
        Public ItemIndex As Long
        Public ItemText As String = String.Empty
        Public ItemObject As Object
    End Class

    Public NotInheritable Class _MsgBox
        Public Shared Sub ErrorMessage(ByVal ex As Exception, ByVal message As String, Optional ByVal details As String = "")
            MessageBox.Show(String.Concat(message, vbCrLf, ex.Message, vbCrLf, details), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Sub

        Public Shared Sub WarningMessage(ByVal message As String, Optional ByVal caption As String = "", Optional ByVal details As String = "")
            MessageBox.Show(String.Concat(message, vbCrLf, details), If(caption = "", "Warning", caption), MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Sub
    End Class

    ''' <summary>
    ''' Builds one INSERT across calls: the call with isFirst names the table, each call adds its
    ''' field (later calls' table names are ignored), and the call with isLast returns the SQL.
    ''' </summary>
    Public Class sqlINSERT
        Inherits _sqlValue

        Private table As String
        Private ReadOnly fields As New List(Of String)
        Private ReadOnly values As New List(Of String)

        Public Function Qry_INSERT(ByVal field As String, ByVal value As String, ByVal valueType As Integer, ByVal isFirst As Boolean, ByVal isLast As Boolean, ByVal tableName As String, ByVal dbType As Integer) As String
            If isFirst Then table = tableName : fields.Clear() : values.Clear()
            fields.Add("[" & field & "]")
            values.Add(sqlValue(value, valueType))
            If Not isLast Then Return String.Empty
            Return String.Format("INSERT INTO [{0}] ({1}) VALUES ({2})", table, String.Join(", ", fields), String.Join(", ", values))
        End Function
    End Class

    ''' <summary>Same as sqlINSERT for one UPDATE; the call with isFirst also gives the WHERE.</summary>
    Public Class sqlUpdate
        Inherits _sqlValue

        Private table As String
        Private where As String
        Private ReadOnly sets As New List(Of String)

        Public Function Qry_UPDATE(ByVal field As String, ByVal value As String, ByVal valueType As Integer, ByVal isFirst As Boolean, ByVal isLast As Boolean, ByVal tableName As String, ByVal whereClause As String, ByVal dbType As Integer) As String
            If isFirst Then table = tableName : where = whereClause : sets.Clear()
            sets.Add(String.Format("[{0}] = {1}", field, sqlValue(value, valueType)))
            If Not isLast Then Return String.Empty
            Return String.Format("UPDATE [{0}] SET {1} WHERE {2}", table, String.Join(", ", sets), where)
        End Function
    End Class

    ''' <summary>The value types of the statement builders and how each is written.</summary>
    Public MustInherit Class _sqlValue
        Public Const TXT_ As Integer = 0
        Public Const NUM_ As Integer = 1
        Public Const DTE_ As Integer = 2

        ''' <summary>Text quoted with its quotes doubled, a number as given, a date as ISO text.</summary>
        Protected Shared Function sqlValue(ByVal value As String, ByVal valueType As Integer) As String
            Select Case valueType
                Case NUM_ : Return value
                Case DTE_ : Return "'" & CDate(value).ToString("yyyy-MM-dd HH:mm:ss") & "'"
                Case Else : Return "'" & If(value, "").Replace("'", "''") & "'"
            End Select
        End Function
    End Class

End Namespace
