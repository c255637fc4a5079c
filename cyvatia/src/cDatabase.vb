Imports System.Data.OleDb
Public Class cDatabase
    ''' <summary>
    ''' Connection string, read once in the constructor. Every method opens and closes its own
    ''' connection with it.
    ''' </summary>
    Private eConn As String = ""
    Sub New()
        eConn = DBConnection()
    End Sub

#Region "DML"

    ''' <summary>
    ''' Runs a command that returns no rows on a newly opened connection. The Finally disposes the
    ''' command and closes the connection even when ExecuteNonQuery throws.
    ''' </summary>
    Public Sub SaveToDatabase(ByVal sQuery As String)
        Dim eCmd As New OleDbCommand
        Dim eConnection As OleDbConnection
        eConnection = New OleDbConnection(eConn)
        eConnection.Open()
        eCmd.CommandText = sQuery

        eCmd.Connection = eConnection
        Try
            eCmd.ExecuteNonQuery()
        Finally
            eCmd.Dispose()
            CloseConn(eConnection)
        End Try
    End Sub

    ''' <summary>
    ''' Builds an INSERT statement from two parallel arrays, pairing dataNames(x) with
    ''' dataValues(x). Every value becomes a quoted literal with its single quotes doubled. For
    ''' example, names {A, B} and values {1, O'K} give INSERT INTO T(A, B) VALUES('1', 'O''K').
    ''' dataValues needs at least as many elements as dataNames. At least one name is needed,
    ''' because the last element closes the column list.
    ''' </summary>
    Public Sub sqlInsert(ByVal dataNames As Array, ByVal dataValues As Array, ByVal tableName As String)
        Dim names As String = ""
        Dim values As String = ""

        names = "INSERT INTO " & tableName & "("

        For x As Integer = 0 To UBound(dataNames)
            If x <> UBound(dataNames) Then
                names &= Replace(dataNames(x).ToString(), "'", "''") & ", "
                values &= "'" & Replace(dataValues(x).ToString(), "'", "''") & "', "
            Else
                names &= Replace(dataNames(x).ToString(), "'", "''") & ") VALUES("
                values &= "'" & Replace(dataValues(x).ToString(), "'", "''") & "')"
            End If
        Next

        SaveToDatabase(names & values)
    End Sub

    ''' <summary>
    ''' Builds an UPDATE statement. Column names go in unchanged, while values are quoted with their
    ''' quotes doubled. The condition is appended verbatim, so it must carry its own WHERE. For
    ''' example, {A, B}, {1, 2} and "WHERE Id=3" give UPDATE T SET A= '1', B= '2' WHERE Id=3. An
    ''' empty condition updates every row.
    ''' </summary>
    Public Sub sqlUpdate(ByVal dataNames As Array, ByVal dataValues As Array, _
    ByVal tableName As String, ByVal condition As String)
        Dim names As String = ""

        names = "UPDATE " & tableName & " SET "
        For x As Integer = 0 To UBound(dataNames)
            If x <> UBound(dataNames) Then
                names &= dataNames(x).ToString & "= '" & _
                Replace(dataValues(x).ToString(), "'", "''") & "', "
            Else
                names &= dataNames(x).ToString & "= '" & _
                Replace(dataValues(x).ToString(), "'", "''") & "' "
            End If
        Next

        names &= condition
        SaveToDatabase(names)
    End Sub

    ''' <summary>
    ''' The condition is appended after a space, so it must include WHERE. An empty condition
    ''' deletes every row in the table.
    ''' </summary>
    Public Sub sqlDelete(ByVal tablename As String, ByVal condition As String)
        Dim sqlquery As String = ""

        sqlquery = "DELETE FROM " & tablename
        sqlquery &= " " & condition
        SaveToDatabase(sqlquery)
    End Sub

    ''' <summary>
    ''' Returns Nothing, not an empty table, when the query yields no rows, so callers must check
    ''' for Nothing before use.
    ''' </summary>
    Public Function sqlSelect(ByVal sQuery As String) As DataTable

        Dim dt As New DataTable()
        Dim cn As OleDbConnection
        cn = New OleDbConnection(eConn)
        cn.Open()

        Dim cm As New OleDbCommand(sQuery, cn)
        Dim dr As OleDbDataReader = Nothing
        Try
            ' CloseConnection makes closing the reader also close the connection. CloseConn then
            ' finds it closed and only disposes it.
            dr = cm.ExecuteReader(CommandBehavior.CloseConnection)
            If dr.HasRows Then
                dt.Load(dr)
            Else
                dt = Nothing
            End If
        Finally
            If dr IsNot Nothing Then dr.Close()
            cm.Dispose()
            CloseConn(cn)
        End Try
        Return dt
    End Function

#End Region

    ''' <summary>
    ''' Accepts Nothing, closes the connection only if it is open, and always disposes a connection
    ''' it is given.
    ''' </summary>
    Private Sub CloseConn(ByVal conn As OleDbConnection)
        If Not (conn Is Nothing) Then
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If
            conn.Dispose()
        End If
    End Sub

End Class
