' Stand-in for the Jet OLE DB text driver, which Mono's System.Data.OleDb does not have: the
' members that open_file calls, reading a comma-separated text file as the driver does.
Imports System.Collections.Generic
Imports System.IO
Imports System.Text.RegularExpressions
Imports Microsoft.VisualBasic.FileIO

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Public Property ConnectionString() As String = ""

        ''' <summary>The folder named by Data Source.</summary>
        Friend ReadOnly Property Folder() As String
            Get
                Dim aMatch As Match = Regex.Match(ConnectionString, "Data Source=([^;]*)", RegexOptions.IgnoreCase)
                Return aMatch.Groups(1).Value.TrimEnd("\"c, "/"c)
            End Get
        End Property

        ''' <summary>HDR=YES: the first line holds the column names.</summary>
        Friend ReadOnly Property HasHeader() As Boolean
            Get
                Return Regex.IsMatch(ConnectionString, "HDR=YES", RegexOptions.IgnoreCase)
            End Get
        End Property
    End Class

    Public Class OleDbCommand
        Public Property Connection() As OleDbConnection
        Public Property CommandText() As String = ""
    End Class

    Public Class OleDbDataAdapter
        Public Property SelectCommand() As OleDbCommand

        ''' <summary>
        ''' Reads the file named in the SELECT's brackets, as Shift_JIS, and adds the selected
        ''' columns of each line to the table as unchanged rows. Returns the number of rows added.
        ''' </summary>
        Public Function Fill(ByVal dataTable As DataTable) As Integer
            Dim aQuery As Match = Regex.Match(SelectCommand.CommandText, "SELECT\s+(.+?)\s+FROM\s+\[(.+)\]", RegexOptions.IgnoreCase)
            Dim aSelected As String() = Array.ConvertAll(aQuery.Groups(1).Value.Split(","c), Function(s) s.Trim())
            Dim aPath As String = Path.Combine(SelectCommand.Connection.Folder, aQuery.Groups(2).Value)
            Dim aCount As Integer = 0
            Using aParser As New TextFieldParser(aPath, Text.Encoding.GetEncoding("Shift_JIS"))
                aParser.SetDelimiters(",")
                aParser.HasFieldsEnclosedInQuotes = True
                aParser.TrimWhiteSpace = False
                Dim aNames As New List(Of String)
                If SelectCommand.Connection.HasHeader AndAlso Not aParser.EndOfData Then
                    aNames.AddRange(aParser.ReadFields())
                End If
                Dim aIndexes As New List(Of Integer)
                For Each aName As String In aSelected
                    Dim aIndex As Integer = aNames.FindIndex(Function(n) String.Equals(n, aName, StringComparison.OrdinalIgnoreCase))
                    If aIndex < 0 Then Throw New DataException("No value given for one or more required parameters: " & aName)
                    aIndexes.Add(aIndex)
                Next
                While Not aParser.EndOfData
                    Dim aFields As String() = aParser.ReadFields()
                    Dim aRow As DataRow = dataTable.NewRow()
                    For i As Integer = 0 To aSelected.Length - 1
                        Dim aField As String = If(aIndexes(i) < aFields.Length, aFields(aIndexes(i)), "")
                        aRow(aSelected(i)) = If(aField = "", CObj(DBNull.Value), aField)
                    Next
                    dataTable.Rows.Add(aRow)
                    aRow.AcceptChanges()
                    aCount += 1
                End While
            End Using
            Return aCount
        End Function
    End Class

End Namespace
