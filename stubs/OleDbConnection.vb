' Stand-in for System.Data.OleDb.OleDbConnection with the Jet provider, which Mono lacks ("OleDb is
' not implemented"). The Jet connection string's Data Source names the database file (V3.mdb), which
' here is an SQLite file opened through Mono.Data.Sqlite. Jet's SQL is translated in JetSql.vb.
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbConnection
        Inherits DbConnection

        Private ReadOnly db As New SqliteConnection()
        Private jet As String = ""
        Private file As String = ""

        Shared Sub New()
            JetSql.RegisterFunctions()
        End Sub

        Public Sub New()
        End Sub

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return jet
            End Get
            Set(value As String)
                jet = value
                Dim parts As New DbConnectionStringBuilder With {.ConnectionString = value}
                file = If(parts.ContainsKey("Data Source"), CStr(parts("Data Source")), "")
                ' The program's paths use \ (MONO_IOMAP serves managed file calls, not SQLite's own).
                If IO.Path.DirectorySeparatorChar = "/"c Then file = file.Replace("\", "/")
                ' Like Jet, a missing file is an error rather than a new empty database.
                db.ConnectionString = "Data Source=" & file & ";FailIfMissing=True"
            End Set
        End Property

        Friend ReadOnly Property Sqlite As SqliteConnection
            Get
                Return db
            End Get
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                Return file
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return db.ServerVersion
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return db.State
            End Get
        End Property

        Public Overrides Sub Open()
            db.Open()
        End Sub

        Public Overrides Sub Close()
            db.Close()
        End Sub

        Public Overrides Sub ChangeDatabase(databaseName As String)
            db.ChangeDatabase(databaseName)
        End Sub

        Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
            Return db.BeginTransaction(isolationLevel)
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New OleDbCommand("", Me)
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then db.Dispose()
            MyBase.Dispose(disposing)
        End Sub

        ' Releases the pooled connections so the database file can be copied.
        Public Shared Sub ReleaseObjectPool()
            SqliteConnection.ClearAllPools()
        End Sub

    End Class

End Namespace
