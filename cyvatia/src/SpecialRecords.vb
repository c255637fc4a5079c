' Finds or creates two special rows in the Mouldings table: a zero-width, zero-price row and the
' row whose MolID is GUEST. Each public getter asks cDatabase.sqlSelect for the row and returns
' the first MolID found. Only when that call returns Nothing does the getter call its private
' creator. Each creator opens its own OleDb connection, fills a DataSet to get the table layout,
' adds one row of fixed values, and inserts it through a data adapter. It returns the new MolID,
' or an empty string after showing the error.
Imports System.Data.OleDb
Imports System.Math
Imports System.IO
Module SpecialRecords
#Region "Create ZERO Moulding Record "
    '****************************************************************************************************************
    '   If the ZERO moulding record isn't found we create it here
    '*****************************************************************************************************************
    Public Function GetZeroID() As String
        Dim dbCon As New cDatabase
        Dim dt As DataTable

        ' GUEST is excluded because the guest row also has Width 0 and Price 0 and would otherwise
        ' match here.
        dt = dbCon.sqlSelect("SELECT MolID FROM Mouldings WHERE MolID <> 'GUEST' AND Width = 0 AND Price = 0")

        If (Not dt Is Nothing) Then
            ' If several rows have zero width and price, the first one returned wins, so the
            ' result need not be the literal ID ZERO.
            Return dt.Rows(0).Item(0).ToString
        Else
            Dim Record As String = ""
            Return CreateZeroRecord(Record)
        End If

    End Function

    ''' <summary>
    ''' Record is set to the new ID on success and is also the return value, so a caller can read
    ''' either.
    ''' </summary>
    Private Function CreateZeroRecord(ByRef Record As String) As String

        Dim cnnMouldings As OleDbConnection
        Dim cmdInsert As OleDbCommand
        Dim selectString As String
        Dim dA As OleDbDataAdapter
        Dim Ds As DataSet
        Dim Dr As DataRow
        Dim strInsert As String

        selectString = "SELECT * FROM Mouldings"
        dA = New OleDbDataAdapter()
        Ds = New DataSet()


        ' OleDb placeholders are positional, so the parameters added below must stay in the same
        ' order as this column list; their @ names are only labels.
        strInsert = "INSERT INTO Mouldings(MolID, Supplier, [Supplier No], Width, Price, " & _
                    "Notes, Waste, Used, Stock,[Current])  VALUES(?,?,?,?,?,?,?,?,?,?)"

        DBConnection()

        cnnMouldings = New OleDbConnection(DBConnection)
        cnnMouldings.Open()

        cmdInsert = New OleDbCommand(strInsert, cnnMouldings)

        Record = ""

        dA.SelectCommand = New OleDbCommand(selectString, cnnMouldings)

        With dA
            .InsertCommand = cmdInsert

            ' Fill gives the ZeroRecords table the Mouldings columns, which NewRow needs below;
            ' the loaded rows stay Unchanged and are not written back.
            .Fill(Ds, "ZeroRecords")
        End With

        With cmdInsert
            ' Each parameter's last argument is its source column, which tells Update which field
            ' of the added row to bind.
            .Parameters.Add("@MolID", OleDbType.VarChar, 10, "MolID")
            .Parameters.Add("@Supplier", OleDbType.VarChar, 50, "Supplier")
            .Parameters.Add("@Supplier No", OleDbType.VarChar, 50, "Supplier No")
            .Parameters.Add("@Width", OleDbType.Integer, 4, "Width")
            .Parameters.Add("@Price", OleDbType.Currency, 6, "Price")
            .Parameters.Add("@Notes", OleDbType.VarChar, 50, "Notes")
            .Parameters.Add("@Waste", OleDbType.Integer, 3, "Waste")
            .Parameters.Add("@Used", OleDbType.Single, 6, "Used")
            .Parameters.Add("@Stock", OleDbType.Single, 6, "Stock")
            ' This parameter has no source column, so its fixed True is what gets written for
            ' Current.
            .Parameters.Add("@Current", OleDbType.Boolean).Value = True
        End With

        Dr = Ds.Tables("ZeroRecords").NewRow

        Dr("MolID") = "ZERO"
        Dr("Supplier") = "No Moulding"
        Dr("Supplier No") = "000"
        Dr("Width") = 0
        Dr("Price") = 0.0
        Dr("Notes") = "This is the Zero moulding ID"
        Dr("Waste") = 0
        Dr("Used") = 0
        Dr("Stock") = 0
        Dr("Current") = True

        Try
            Ds.Tables("ZeroRecords").Rows.Add(Dr)
            dA.AcceptChangesDuringFill = False
            ' Update inserts only rows in the Added state, so only the one new row reaches the
            ' database.
            dA.Update(Ds, "ZeroRecords")
            MsgBox("A zero moulding record has been automatically created." & vbNewLine & "See 'Help' file for more details.", MsgBoxStyle.Information)
            Record = Dr("MolID").ToString

        Catch Ex As Exception

            MsgBox("Unable to create Zero moulding ID" & vbNewLine & Ex.Message & vbNewLine & Ex.Source)
            ' The Finally block still runs before this empty string is returned.
            Return ""

        Finally
            ' This runs on both success and failure, so the connection is closed either way.
            CloseConnection(cnnMouldings)

        End Try

        Return Record

    End Function


#End Region
#Region "Create GUEST Moulding Record"
    '****************************************************************************************************************
    '   If the GUEST moulding record isn't found we create it here
    '*****************************************************************************************************************
    Public Function GetGuestRecord() As String
        'Read the GUEST moulding record from the Mouldings table and return the ID
        Dim dbCon As New cDatabase
        Dim dt As DataTable

        ' This matches only the exact ID GUEST, unlike the zero query, which matches on width and
        ' price.
        dt = dbCon.sqlSelect("SELECT MolID FROM Mouldings WHERE MolID = 'GUEST'")

        If (Not dt Is Nothing) Then
            Return dt.Rows(0).Item(0).ToString
        Else
            Dim Record As String = ""
            ' A new empty string is passed because the creator fills Record itself.
            Return CreateGuestRecord(Record)
        End If

    End Function

    Private Function CreateGuestRecord(ByRef Record As String) As String

        Dim cnnMouldings As OleDbConnection
        Dim cmdInsert As OleDbCommand
        Dim selectString As String
        Dim dA As OleDbDataAdapter
        Dim Ds As DataSet
        Dim Dr As DataRow
        Dim insertString As String

        selectString = "SELECT * FROM Mouldings"
        dA = New OleDbDataAdapter()
        Ds = New DataSet()

        DBConnection()

        cnnMouldings = New OleDbConnection(DBConnection)
        cnnMouldings.Open()

        insertString = "INSERT INTO Mouldings(MolID, Supplier, [Supplier No], Width, Price, " & _
                    "Notes, Waste, Used, Stock,[Current])  VALUES(?,?,?,?,?,?,?,?,?,?)"

        cmdInsert = New OleDbCommand(insertString, cnnMouldings)

        Record = ""

        dA.SelectCommand = New OleDbCommand(selectString, cnnMouldings)

        With dA
            .InsertCommand = cmdInsert

            ' As in the zero case, Fill is what gives GuestRecords the columns used by NewRow.
            .Fill(Ds, "GuestRecords")
        End With

        With cmdInsert
            .Parameters.Add("@MolID", OleDbType.VarChar, 10, "MolID")
            .Parameters.Add("@Supplier", OleDbType.VarChar, 50, "Supplier")
            .Parameters.Add("@Supplier No", OleDbType.VarChar, 50, "Supplier No")
            .Parameters.Add("@Width", OleDbType.Integer, 4, "Width")
            .Parameters.Add("@Price", OleDbType.Currency, 6, "Price")
            .Parameters.Add("@Notes", OleDbType.VarChar, 50, "Notes")
            .Parameters.Add("@Waste", OleDbType.Integer, 3, "Waste")
            .Parameters.Add("@Used", OleDbType.Single, 6, "Used")
            .Parameters.Add("@Stock", OleDbType.Single, 6, "Stock")
            .Parameters.Add("@Current", OleDbType.Boolean).Value = True
        End With

        Dr = Ds.Tables("GuestRecords").NewRow

        Dr("MolID") = "GUEST"
        Dr("Supplier") = "Guest Moulding"
        Dr("Supplier No") = "000"
        Dr("Width") = 0
        Dr("Price") = 0.0
        Dr("Notes") = "This is the Guest moulding ID"
        ' The guest row differs from the zero row only in its ID, names, Waste of 10 and Current
        ' of False.
        Dr("Waste") = 10
        Dr("Used") = 0
        Dr("Stock") = 0
        Dr("Current") = False

        Try
            Ds.Tables("GuestRecords").Rows.Add(Dr)
            dA.AcceptChangesDuringFill = False

            ' Only the newly added GUEST row is in the Added state, so it is the only row
            ' inserted.
            dA.Update(Ds, "GuestRecords")

            MsgBox("A Guest moulding record has been automatically created." & vbNewLine & "See 'Help' file for more details.", MsgBoxStyle.Information)
            Record = Dr("MolID").ToString

        Catch Ex As Exception

            MsgBox("Unable to create Guest moulding ID" & vbNewLine & Ex.Message & vbNewLine & Ex.Source)

            ' Callers get an empty ID on failure, and the connection is still closed by the
            ' Finally block.
            Return ""

        Finally

            CloseConnection(cnnMouldings)

        End Try

        Return Record

    End Function

#End Region

End Module
