' Stand-in for System.Data.OleDb with the Microsoft.Jet.OLEDB.4.0 provider, which Mono does not
' implement ("OleDb is not implemented") and which exists only on Windows. A small working
' replacement in the global namespace OleDb, so that ClsDB's "New OleDb.OleDbConnection" binds here.
' The .mdb files of this project are SQLite databases: the connection string's Data Source is
' opened through Mono.Data.Sqlite, a missing file is never created, and the SQL runs unchanged.
Imports Mono.Data.Sqlite

Namespace OleDb

    Public Class OleDbConnection
        Implements IDisposable

        Public Property ConnectionString As String = ""

        Public Function CreateCommand() As OleDbCommand
            Return New OleDbCommand() With {.Connection = Me}
        End Function

        ''' <summary>The value of "Data Source=" in the connection string.</summary>
        Friend ReadOnly Property DataSource As String
            Get
                For Each part As String In ConnectionString.Split(";"c)
                    Dim pair As String() = part.Split(New Char() {"="c}, 2)
                    If pair.Length = 2 AndAlso pair(0).Trim().Equals("Data Source", StringComparison.OrdinalIgnoreCase) Then
                        Return pair(1).Trim()
                    End If
                Next
                Return ""
            End Get
        End Property

        ''' <summary>Nothing stays open between calls: each Fill opens and closes its own connection.</summary>
        Public Sub Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

    End Class

    Public Class OleDbCommand

        Public Property CommandText As String = ""

        Public Property Connection As OleDbConnection

    End Class

    Public Class OleDbDataAdapter
        Implements IDisposable

        Private ReadOnly _command As OleDbCommand

        Public Sub New(ByVal command As OleDbCommand)
            _command = command
        End Sub

        ''' <summary>Runs the command's SQL on the SQLite file and adds the rows to the table.</summary>
        Public Function Fill(ByVal dataTable As DataTable) As Integer
            Using cn As New SqliteConnection("Data Source=" & _command.Connection.DataSource & ";FailIfMissing=True")
                Using da As New SqliteDataAdapter(_command.CommandText, cn)
                    Return da.Fill(dataTable)
                End Using
            End Using
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

    End Class

End Namespace
