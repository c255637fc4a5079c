' Stand-in for System.Data.OleDb.OleDbCommand, OleDbParameter, OleDbParameterCollection and
' OleDbType with the Jet provider, which Mono lacks. A command's Jet SQL is translated (JetSql.vb)
' and run by SQLite through Mono.Data.Sqlite; its ? parameters bind by position, as in OleDb, and
' their values are stored the way Jet keeps them (True as -1).
Imports System.Collections
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Enum OleDbType
        [Integer] = 3
        [Single] = 4
        Currency = 6
        [Date] = 7
        [Boolean] = 11
        VarChar = 200
    End Enum

    Public NotInheritable Class OleDbCommand
        Inherits DbCommand

        Private ReadOnly pars As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Overrides Property CommandText As String = ""
        Public Overrides Property CommandTimeout As Integer = 30
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean
        Public Overrides Property UpdatedRowSource As UpdateRowSource
        ''' <summary>
        ''' The transaction is stored but never used when the command runs, unlike OleDb, which runs
        ''' the command inside it.
        ''' </summary>
        Protected Overrides Property DbTransaction As DbTransaction
        Public Shadows Property Connection As OleDbConnection

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return Connection
            End Get
            Set(value As DbConnection)
                Connection = DirectCast(value, OleDbConnection)
            End Set
        End Property

        Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return pars
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return pars
            End Get
        End Property

        ''' <summary>
        ''' Does nothing, whereas OleDb's Cancel tries to stop the running command.
        ''' </summary>
        Public Overrides Sub Cancel()
        End Sub

        ''' <summary>
        ''' Does nothing, whereas OleDb's Prepare makes a prepared version of the command at the
        ''' data source.
        ''' </summary>
        Public Overrides Sub Prepare()
        End Sub

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New OleDbParameter
        End Function

        ' The SQLite command for this Jet command, with the parameters bound as @p0, @p1, ...
        Private Function ToSqlite() As SqliteCommand
            Dim cmd As SqliteCommand = Connection.Sqlite.CreateCommand()
            cmd.CommandText = JetSql.Translate(CommandText)
            cmd.CommandTimeout = CommandTimeout
            Dim targets As New List(Of Type)
            If pars.Cast(Of OleDbParameter).Any(Function(p) TypeOf p.Value Is String) Then targets = JetSql.ParameterTypes(Connection.Sqlite, CommandText)
            For i As Integer = 0 To pars.Count - 1
                cmd.Parameters.AddWithValue("@p" & i, pars.Item(i).StoredValue(If(i < targets.Count, targets(i), Nothing)))
            Next
            Return cmd
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            If JetSql.AlterColumn(Connection.Sqlite, CommandText) Then Return 0
            Using cmd As SqliteCommand = ToSqlite()
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using r As OleDbDataReader = ExecuteReader()
                Return If(r.Read(), r.GetValue(0), Nothing)
            End Using
        End Function

        Public Shadows Function ExecuteReader(Optional behavior As CommandBehavior = CommandBehavior.Default) As OleDbDataReader
            Return New OleDbDataReader(ToSqlite(), behavior)
        End Function

        Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
            Return ExecuteReader(behavior)
        End Function

    End Class

    Public NotInheritable Class OleDbParameter
        Inherits DbParameter

        Public Property OleDbType As OleDbType
        ''' <summary>
        ''' DbType and OleDbType are kept apart here; in OleDb setting one also sets the other.
        ''' </summary>
        Public Overrides Property DbType As DbType = DbType.Object
        Public Overrides Property Direction As ParameterDirection = ParameterDirection.Input
        Public Overrides Property IsNullable As Boolean
        Public Overrides Property ParameterName As String = ""
        Public Overrides Property Size As Integer
        Public Overrides Property SourceColumn As String = ""
        Public Overrides Property SourceColumnNullMapping As Boolean
        Public Overrides Property Value As Object

        ''' <summary>
        ''' Goes back to Object, whereas OleDb goes back to the type inferred from Value.
        ''' </summary>
        Public Overrides Sub ResetDbType()
            DbType = DbType.Object
        End Sub

        ' The value as SQLite keeps it: converted to the parameter's OleDbType when one was given,
        ' text to the type of the column it goes to, then True/False as -1/0, dates as sortable
        ' text, Currency and Single as numbers.
        Friend Function StoredValue(column As Type) As Object
            Dim v As Object = Value
            ' A parameter left at Nothing goes in as NULL here, where OleDb fails because the
            ' parameter has no default value.
            If v Is Nothing OrElse Convert.IsDBNull(v) Then Return DBNull.Value
            Select Case OleDbType
                Case OleDbType.VarChar : v = CStr(v)
                Case OleDbType.Integer : v = CInt(v)
                Case OleDbType.Single : v = CSng(v)
                Case OleDbType.Currency : v = CDec(v)
                Case OleDbType.Date : v = CDate(v)
                Case OleDbType.Boolean : v = CBool(v)
            End Select
            If TypeOf v Is String AndAlso column IsNot Nothing AndAlso column IsNot GetType(String) Then
                If column Is GetType(Date) Then
                    v = CDate(v)
                ElseIf column Is GetType(Boolean) Then
                    v = CBool(v)
                Else
                    v = Convert.ChangeType(v, column, Globalization.CultureInfo.CurrentCulture)
                End If
            End If
            If TypeOf v Is Boolean Then Return If(CBool(v), -1, 0)
            If TypeOf v Is Date Then Return JetSql.DateText(CDate(v))
            If TypeOf v Is Decimal OrElse TypeOf v Is Single Then Return CDbl(CDec(v))
            Return v
        End Function

    End Class

    Public NotInheritable Class OleDbParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly items As New List(Of OleDbParameter)

        Public Overloads Function Add(parameterName As String, oleDbType As OleDbType, Optional size As Integer = 0, Optional sourceColumn As String = "") As OleDbParameter
            Dim p As New OleDbParameter With {.ParameterName = parameterName, .OleDbType = oleDbType, .Size = size, .SourceColumn = sourceColumn}
            items.Add(p)
            Return p
        End Function

        Public Function AddWithValue(parameterName As String, value As Object) As OleDbParameter
            Dim p As New OleDbParameter With {.ParameterName = parameterName, .Value = value}
            items.Add(p)
            Return p
        End Function

        Public Overloads Overrides Function Add(value As Object) As Integer
            ' No check for null or for a parameter already held by another collection, both of
            ' which OleDb rejects with an exception.
            items.Add(DirectCast(value, OleDbParameter))
            Return items.Count - 1
        End Function

        Public Overrides Sub AddRange(values As Array)
            For Each v As Object In values
                Add(v)
            Next
        End Sub

        Default Public Shadows ReadOnly Property Item(index As Integer) As OleDbParameter
            Get
                Return items(index)
            End Get
        End Property

        Public Overrides ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property

        Public Overrides ReadOnly Property SyncRoot As Object
            Get
                Return items
            End Get
        End Property

        Public Overrides Sub Clear()
            items.Clear()
        End Sub

        Public Overrides Function Contains(value As Object) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Function Contains(value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(array As Array, index As Integer)
            DirectCast(items, ICollection).CopyTo(array, index)
        End Sub

        Public Overrides Function GetEnumerator() As IEnumerator
            Return items.GetEnumerator()
        End Function

        Protected Overrides Function GetParameter(index As Integer) As DbParameter
            Return items(index)
        End Function

        Protected Overrides Function GetParameter(parameterName As String) As DbParameter
            ' An unknown name gives index -1 and so an ArgumentOutOfRangeException, where OleDb
            ' throws IndexOutOfRangeException.
            Return items(IndexOf(parameterName))
        End Function

        Public Overrides Function IndexOf(value As Object) As Integer
            Return items.IndexOf(TryCast(value, OleDbParameter))
        End Function

        Public Overrides Function IndexOf(parameterName As String) As Integer
            Return items.FindIndex(Function(p) String.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Overrides Sub Insert(index As Integer, value As Object)
            items.Insert(index, DirectCast(value, OleDbParameter))
        End Sub

        Public Overrides Sub Remove(value As Object)
            items.Remove(DirectCast(value, OleDbParameter))
        End Sub

        Public Overrides Sub RemoveAt(index As Integer)
            items.RemoveAt(index)
        End Sub

        Public Overrides Sub RemoveAt(parameterName As String)
            ' An unknown name throws ArgumentOutOfRangeException here, not
            ' IndexOutOfRangeException as in OleDb.
            items.RemoveAt(IndexOf(parameterName))
        End Sub

        Protected Overrides Sub SetParameter(index As Integer, value As DbParameter)
            items(index) = DirectCast(value, OleDbParameter)
        End Sub

        Protected Overrides Sub SetParameter(parameterName As String, value As DbParameter)
            items(IndexOf(parameterName)) = DirectCast(value, OleDbParameter)
        End Sub

    End Class

End Namespace
