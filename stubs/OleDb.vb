' Stand-in for the Jet OLE DB provider (a Windows DLL; Mono's own System.Data.OleDb is an empty
' shell). It holds only what the form calls, and hands each statement to SQLite through
' Mono.Data.Sqlite, on the file that the connection string's Data Source names.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Enum OleDbType
        UnsignedTinyInt
        VarWChar
    End Enum

    Public Class OleDbConnection
        Public Property ConnectionString As String
    End Class

    Public Class OleDbParameter
        Public Property Value As Object

        Public Sub New(ByVal name As String, ByVal dataType As OleDbType, ByVal size As Integer, ByVal sourceColumn As String)
        End Sub

        Friend Sub New(ByVal value As Object)
            Me.Value = value
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Inherits Global.System.Collections.Generic.List(Of OleDbParameter)

        ' OLE DB binds ? markers by position: the name plays no part.
        Public Function AddWithValue(ByVal name As String, ByVal value As Object) As OleDbParameter
            Dim parameter As New OleDbParameter(value)
            Add(parameter)
            Return parameter
        End Function
    End Class

    Public Class OleDbCommand
        Public Property CommandText As String
        Public Property Connection As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection
    End Class

    Public Class OleDbDataAdapter
        Public Property SelectCommand As OleDbCommand
        Public Property InsertCommand As OleDbCommand
        Public ReadOnly Property TableMappings As New Global.System.Data.Common.DataTableMappingCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand With {.CommandText = selectCommandText, .Connection = selectConnection}
        End Sub

        ' Runs SelectCommand: the rows of a SELECT are added to the DataSet, a statement that
        ' returns none (UPDATE) adds no table.
        Public Function Fill(ByVal dataSet As DataSet) As Integer
            Dim settings As New Global.System.Data.Common.DbConnectionStringBuilder
            settings.ConnectionString = SelectCommand.Connection.ConnectionString
            Dim file As String = Global.System.IO.Path.GetFullPath(CStr(settings("Data Source")))
            Using connection As New SqliteConnection("Data Source=" & file & ";FailIfMissing=True")
                Dim command As New SqliteCommand(SelectCommand.CommandText, connection)
                For Each parameter As OleDbParameter In SelectCommand.Parameters
                    command.Parameters.Add(New SqliteParameter() With {.Value = parameter.Value})
                Next
                Return New SqliteDataAdapter(command).Fill(dataSet)
            End Using
        End Function
    End Class
End Namespace
