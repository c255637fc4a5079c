' Stand-in for System.Data.OleDb.OleDbDataReader with the Jet provider, which Mono lacks. It reads
' SQLite rows through Mono.Data.Sqlite and gives them as Jet does: each column typed from the
' table's Jet type (Yes/No as Boolean, Currency as Decimal, Date as Date, Long as Integer), and a
' column name found in both tables of an "A.*, B.*" join named Table.Column.
Imports System.Collections
Imports System.Data.Common
Imports System.Globalization
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Any column whose type ends up Long or Double is read here as Decimal, so a COUNT, for one,
    ''' reads as Decimal; through OleDb, Jet gives a COUNT as Integer and a Double column as Double.
    ''' </summary>
    Public NotInheritable Class OleDbDataReader
        Inherits DbDataReader

        Private ReadOnly cmd As SqliteCommand
        Private ReadOnly rdr As SqliteDataReader
        Private ReadOnly names() As String
        Private ReadOnly types() As Type

        Friend Sub New(command As SqliteCommand, behavior As CommandBehavior)
            cmd = command
            rdr = command.ExecuteReader(behavior)
            ReDim names(rdr.FieldCount - 1), types(rdr.FieldCount - 1)
            For i As Integer = 0 To names.Length - 1
                names(i) = rdr.GetName(i)
                types(i) = JetSql.JetType(rdr.GetDataTypeName(i))
                ' An expression's type is that of its first value: a sum of Currency may start whole
                ' and go on with pence, so its numbers are all read as Decimal.
                If types(i) Is Nothing Then types(i) = rdr.GetFieldType(i)
                If types(i) Is GetType(Long) OrElse types(i) Is GetType(Double) Then types(i) = GetType(Decimal)
            Next
            Dim twice = names.GroupBy(Function(n) n, StringComparer.OrdinalIgnoreCase).Where(Function(g) g.Count() > 1).Select(Function(g) g.Key).ToList()
            If twice.Count > 0 Then
                For Each col As DataRow In rdr.GetSchemaTable().Rows
                    Dim i As Integer = CInt(col("ColumnOrdinal"))
                    If twice.Contains(names(i), StringComparer.OrdinalIgnoreCase) Then names(i) = col("BaseTableName").ToString() & "." & names(i)
                Next
            End If
        End Sub

        Public Overrides Function GetSchemaTable() As DataTable
            Dim schema As DataTable = rdr.GetSchemaTable()
            For Each col As DataRow In schema.Rows
                Dim i As Integer = CInt(col("ColumnOrdinal"))
                If i < names.Length Then
                    col("ColumnName") = names(i)
                    col("DataType") = types(i)
                End If
            Next
            Return schema
        End Function

        Public Overrides Function GetValue(ordinal As Integer) As Object
            If rdr.IsDBNull(ordinal) Then Return DBNull.Value
            Dim v As Object = rdr.GetValue(ordinal)
            If v.GetType() Is types(ordinal) Then Return v
            Return Convert.ChangeType(v, types(ordinal), CultureInfo.InvariantCulture)
        End Function

        Public Overrides Function GetValues(values() As Object) As Integer
            Dim n As Integer = Math.Min(values.Length, names.Length)
            For i As Integer = 0 To n - 1
                values(i) = GetValue(i)
            Next
            Return n
        End Function

        Default Public Overrides ReadOnly Property Item(ordinal As Integer) As Object
            Get
                Return GetValue(ordinal)
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(name As String) As Object
            Get
                Return GetValue(GetOrdinal(name))
            End Get
        End Property

        Public Overrides Function GetOrdinal(name As String) As Integer
            Dim i As Integer = Array.FindIndex(names, Function(n) String.Equals(n, name, StringComparison.OrdinalIgnoreCase))
            If i < 0 Then Throw New IndexOutOfRangeException(name)
            Return i
        End Function

        Public Overrides Function GetName(ordinal As Integer) As String
            Return names(ordinal)
        End Function

        Public Overrides Function GetFieldType(ordinal As Integer) As Type
            Return types(ordinal)
        End Function

        ''' <summary>
        ''' This gives SQLite's declared type name for the column (empty for an expression), not the
        ''' OLE DB type names such as DBTYPE_I4 that the real reader reports.
        ''' </summary>
        Public Overrides Function GetDataTypeName(ordinal As Integer) As String
            Return rdr.GetDataTypeName(ordinal)
        End Function

        Public Overrides Function IsDBNull(ordinal As Integer) As Boolean
            Return rdr.IsDBNull(ordinal)
        End Function

        Public Overrides Function GetBoolean(ordinal As Integer) As Boolean
            Return Convert.ToBoolean(GetValue(ordinal))
        End Function

        Public Overrides Function GetByte(ordinal As Integer) As Byte
            Return Convert.ToByte(GetValue(ordinal))
        End Function

        Public Overrides Function GetChar(ordinal As Integer) As Char
            Return Convert.ToChar(GetValue(ordinal))
        End Function

        Public Overrides Function GetDateTime(ordinal As Integer) As Date
            Return Convert.ToDateTime(GetValue(ordinal))
        End Function

        Public Overrides Function GetDecimal(ordinal As Integer) As Decimal
            Return Convert.ToDecimal(GetValue(ordinal))
        End Function

        Public Overrides Function GetDouble(ordinal As Integer) As Double
            Return Convert.ToDouble(GetValue(ordinal))
        End Function

        Public Overrides Function GetFloat(ordinal As Integer) As Single
            Return Convert.ToSingle(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt16(ordinal As Integer) As Short
            Return Convert.ToInt16(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt32(ordinal As Integer) As Integer
            Return Convert.ToInt32(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt64(ordinal As Integer) As Long
            Return Convert.ToInt64(GetValue(ordinal))
        End Function

        Public Overrides Function GetString(ordinal As Integer) As String
            Return Convert.ToString(GetValue(ordinal))
        End Function

        Public Overrides Function GetGuid(ordinal As Integer) As Guid
            Return rdr.GetGuid(ordinal)
        End Function

        Public Overrides Function GetBytes(ordinal As Integer, dataOffset As Long, buffer() As Byte, bufferOffset As Integer, length As Integer) As Long
            Return rdr.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetChars(ordinal As Integer, dataOffset As Long, buffer() As Char, bufferOffset As Integer, length As Integer) As Long
            Return rdr.GetChars(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me)
        End Function

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return names.Length
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return rdr.HasRows
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return rdr.IsClosed
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return rdr.RecordsAffected
            End Get
        End Property

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return rdr.Depth
            End Get
        End Property

        Public Overrides Function Read() As Boolean
            Return rdr.Read()
        End Function

        Public Overrides Function NextResult() As Boolean
            Return rdr.NextResult()
        End Function

        ''' <summary>
        ''' Closing also disposes the SQLite command the reader was made from, unlike OleDb's
        ''' reader, whose command can run again after Close.
        ''' </summary>
        Public Overrides Sub Close()
            rdr.Close()
            cmd.Dispose()
        End Sub

    End Class

End Namespace
