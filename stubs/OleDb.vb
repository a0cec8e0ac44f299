' Stand-in for the Jet OLE DB provider, which Mono lacks (its System.Data.OleDb throws
' NotImplementedException). It holds only what Form1 calls and hands the work on to SQLite
' through Mono.Data.Sqlite: the Data Source of the connection string names a SQLite file, and the
' select runs on it unchanged. Compiled into the program, these types win over System.Data's.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Public Property ConnectionString As String
    End Class

    Public Class OleDbDataAdapter
        Private ReadOnly SelectCommandText As String
        Private ReadOnly SelectConnection As OleDbConnection

        Public Sub New(ByVal SelectCommandText As String, ByVal SelectConnection As OleDbConnection)
            Me.SelectCommandText = SelectCommandText
            Me.SelectConnection = SelectConnection
        End Sub

        ' Fills the named table with the columns and types that SQLite gives.
        Public Function Fill(ByVal DataSet As DataSet, ByVal SrcTable As String) As Integer
            Dim Builder As New Common.DbConnectionStringBuilder
            Builder.ConnectionString = SelectConnection.ConnectionString
            ' Paths come joined with "\"; this platform's separator may differ.
            Dim Source As String = CStr(Builder("Data Source")).Replace("\"c, IO.Path.DirectorySeparatorChar)
            Using Cn As New SqliteConnection("Data Source=" & Source & ";FailIfMissing=True")
                Return New SqliteDataAdapter(SelectCommandText, Cn).Fill(DataSet, SrcTable)
            End Using
        End Function
    End Class
End Namespace
