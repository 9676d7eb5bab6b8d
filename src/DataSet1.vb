''' <summary>
''' The data file's DataSet: one table, データテーブル, with its columns in the order that open_file
''' selects them.
''' </summary>
Public Class DataSet1
    Inherits DataSet

    Public Sub New()
        MyBase.New("DataSet1")
        Dim aTable As New DataTable("データテーブル")
        aTable.Columns.Add("code", GetType(String))
        aTable.Columns.Add("image", GetType(String))
        aTable.Columns.Add("key", GetType(String))
        aTable.Columns.Add("memo", GetType(String))
        aTable.Columns.Add("sort", GetType(Integer))
        aTable.Columns.Add("title", GetType(String))
        aTable.Columns.Add("url", GetType(String))
        aTable.Columns.Add("url1", GetType(String))
        aTable.Columns.Add("ch", GetType(Boolean))
        Me.Tables.Add(aTable)
    End Sub

    Public ReadOnly Property データテーブル() As DataTable
        Get
            Return Me.Tables("データテーブル")
        End Get
    End Property
End Class
