''' <summary>
''' The database behaviours the jobs rest on, through the program's own SQL, cDatabase and the
''' functions that call it: the shipped V3.mdb, DbUpgradeCheck's changes to an older one, the
''' special mouldings, Jet's dates, Yes/No values, case and joined column names.
''' </summary>
Public Class DatabaseTests
    Inherits ProgramTest

    ''' <summary>
    ''' The program's own database wrapper, so every query here runs through the same SQL path as
    ''' the screens.
    ''' </summary>
    Private ReadOnly db As New cyvatia.cDatabase

    ' SQLite's count of schema changes: it moves with every ALTER TABLE.
    Private Function SchemaVersion() As Long
        Return CLng(db.sqlSelect("PRAGMA schema_version").Rows(0)(0))
    End Function

    ''' <summary>
    ''' Dates go in as Jet literals in the form #yyyy,MM,dd#, and the Boolean is concatenated as its
    ''' text True or False. The location is inserted between quotes with no escaping, so it must not
    ''' contain an apostrophe.
    ''' </summary>
    Private Sub AddTicket(ByVal inv As Integer, ByVal due As Date, ByVal quantity As Integer, ByVal completed As Boolean, ByVal location As String)
        db.SaveToDatabase("INSERT INTO WorkTickets (InvNum, CustID, Cost, Notes, DateCollected, DateReceived, Completed, Collected, Quantity, Location) " &
                          "VALUES (" & inv & ", 1, 42.5, 'Ticket note', #" & Format(due, "yyyy,MM,dd") & "#, # " & Format(Today, "yyyy,MM,dd") & "#, " & completed & ", False, " & quantity & ", '" & location & "')")
    End Sub

    <Fact>
    Public Sub ShippedDatabasesNeedNoUpgradeAndHoldTheSpecialMouldings()
        ' Each shipped database is copied over the working V3.mdb. The schema version is taken
        ' before DbUpgradeCheck runs, so an unchanged number shows the check altered nothing.
        For Each shipped As String In {"NewV3/V3.mdb", "FirstValues/V3.mdb"}
            File.Copy(Path.Combine(cyvatia.AppExe_Path(), shipped), cyvatia.App_Path() & "V3.mdb", True)
            Dim version As Long = SchemaVersion()
            Using modal As New Modal()
                cyvatia.DbUpgradeCheck()
                Assert.Equal("ZERO", cyvatia.GetZeroID())
                Assert.Equal("GUEST", cyvatia.GetGuestRecord())
                Assert.Empty(modal.Texts)
            End Using
            Assert.Equal(version, SchemaVersion())
        Next
    End Sub

    <Fact>
    Public Sub UpgradeCheckBringsAnOlderDatabaseUpToDateOnce()
        ' The shipped database taken back to an older version's shape, in Jet's DDL.
        For Each ddl As String In {"Mouldings DROP COLUMN MolBase", "Mouldings DROP COLUMN MolMarkup",
                                   "WorkTickets DROP COLUMN Contact", "WorkTickets DROP COLUMN Deposit", "WorkTickets DROP COLUMN Staff",
                                   "WorkTickets DROP COLUMN Location", "WorkTickets ADD COLUMN Conservation YESNO",
                                   "WorkTickets ALTER COLUMN Notes TEXT(100)", "WorkTickets ALTER COLUMN Other TEXT(60)",
                                   "Customers DROP COLUMN FirstName", "Customers ADD COLUMN Buying YESNO"}
            ' Each line is Jet DDL sent through the same save call the program uses.
            db.SaveToDatabase("ALTER TABLE " & ddl)
        Next
        ' The rows are added before the upgrade so the test can check that their values survive
        ' it.
        db.sqlInsert({"Name", "Initial"}, {"Smith", "J"}, "Customers")
        db.sqlInsert({"InvNum", "CustID", "Cost", "Notes"}, {"7", "1", "12.50", "Old note"}, "WorkTickets")

        Using modal As New Modal()
            cyvatia.DbUpgradeCheck()
            Assert.Empty(modal.Texts)
        End Using
        ' The second run must leave the schema version where the first left it, so the changes are
        ' applied only once.
        Dim version As Long = SchemaVersion()
        Using modal As New Modal()
            cyvatia.DbUpgradeCheck()
            Assert.Empty(modal.Texts)
        End Using
        Assert.Equal(version, SchemaVersion())

        Dim tickets As DataTable = db.sqlSelect("SELECT * FROM WorkTickets")
        ' Notes widened from 100 to 200 characters and Other from 60 to 120.
        Assert.Equal(200, tickets.Columns("Notes").MaxLength)
        Assert.Equal(120, tickets.Columns("Other").MaxLength)
        ' The four dropped columns come back after the first 18, in the order Location, Staff,
        ' Deposit, Contact.
        Assert.Equal({"Location", "Staff", "Deposit", "Contact"}, tickets.Columns.Cast(Of DataColumn).Skip(18).Select(Function(c) c.ColumnName))
        Assert.False(tickets.Columns.Contains("Conservation"))
        Assert.Equal("Old note", tickets.Rows(0)("Notes"))
        Assert.Equal(12.5D, tickets.Rows(0)("Cost"))
        Dim customers As DataTable = db.sqlSelect("SELECT * FROM Customers")
        Assert.False(customers.Columns.Contains("Buying"))
        ' The new FirstName column holds the "J" that was inserted as Initial.
        Assert.Equal("J", customers.Rows(0)("FirstName"))
        Assert.True(db.sqlSelect("SELECT * FROM Mouldings").Columns.Contains("MolBase"))
    End Sub

    <Fact>
    Public Sub MissingZeroMouldingIsMadeAgainAsCurrent()
        db.sqlDelete("Mouldings", "WHERE MolID = 'ZERO'")
        Using modal As New Modal()
            Assert.Equal("ZERO", cyvatia.GetZeroID())
            Assert.Equal({"A zero moulding record has been automatically created." & vbNewLine & "See 'Help' file for more details."}, modal.Texts)
        End Using
        ' frmArchive's list of current mouldings: True is the -1 that the insert stored.
        Dim current As DataTable = db.sqlSelect("SELECT MolID, Supplier, [Supplier No] FROM Mouldings WHERE [Current] = " & True & "")
        Assert.Contains("ZERO", current.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("MolID"))))
        ' Exactly one moulding other than GUEST has zero width and price, so the recreated ZERO is
        ' not a duplicate.
        Assert.Equal(1, db.sqlSelect("SELECT MolID FROM Mouldings WHERE MolID <> 'GUEST' AND Width = 0 AND Price = 0").Rows.Count)
    End Sub

    <Fact>
    Public Sub CollectionDateMovesPastADayAlreadyFull()
        cyvatia.xSetting.SaveSetting("User", "Options", "PredictWorkFlow", "True")
        cyvatia.xSetting.SaveSetting("User", "Options", "JobsPerDay", "2")
        Dim due As Date = Today.AddDays(7)
        ' With 2 jobs a day allowed, this ticket's quantity of 2 fills the due day.
        AddTicket(1, due, 2, False, "")
        ' Completed work no longer counts against its day.
        AddTicket(2, due.AddDays(1), 5, True, "")
        ' CollectionDate(7) would give the due day, which is full, so it moves to the next day.
        ' The 5 completed jobs there don't count, so that day is free.
        Assert.Equal(due.AddDays(1), cyvatia.CollectionDate(7))
    End Sub

    <Fact>
    Public Sub JoinedTicketKeepsTableNamesTypesAndIsFoundByItsDate()
        ' Every customer column but the first in CustomerArray gets a value. The apostrophe in
        ' O'Neil must reach the table intact.
        db.sqlInsert(cyvatia.CustomerArray().Cast(Of String).Skip(1).ToArray(), {"O'Neil", "1 Lane", "Town", "PC1", "Mr", "0123", "Customer note", "P", "p@x.example", "Pat"}, "Customers")
        Dim due As Date = Today.AddDays(3)
        AddTicket(5, due, 1, False, "Shelf 2")

        ' frmPrint's invoice query.
        Dim dt As DataTable = db.sqlSelect("SELECT Customers.*, WorkTickets.* FROM Customers INNER JOIN WorkTickets ON Customers.CustID = WorkTickets.CustID WHERE InvNum =5 ORDER BY WorkTicketID")
        ' Column names found in both tables carry their table's name. Names found in one table
        ' only, such as DateCollected, stay bare and keep their Jet types: a Date, a Boolean and a
        ' Decimal.
        Assert.Equal(1, dt.Rows(0)("Customers.CustID"))
        Assert.Equal("Customer note", dt.Rows(0)("Customers.Notes"))
        Assert.Equal("Ticket note", dt.Rows(0)("WorkTickets.Notes"))
        Assert.Equal(due, dt.Rows(0)("DateCollected"))
        Assert.Equal(False, dt.Rows(0)("Completed"))
        Assert.Equal(42.5D, dt.Rows(0)("Cost"))

        ' frmSQL's search by collection date, as the calendar fills it in.
        Dim strCommon As String = "SELECT WorkTickets.*, Customers.* FROM Customers INNER JOIN WorkTickets ON Customers.CustID = WorkTickets.CustID "
        Assert.Equal(1, db.sqlSelect(strCommon & "WHERE DateCollected LIKE '" & due.ToShortDateString & "' ORDER BY WorkTicketID").Rows.Count)
        ' A search with no match gives Nothing from sqlSelect, not an empty table.
        Assert.Null(db.sqlSelect(strCommon & "WHERE DateCollected LIKE '" & due.AddDays(1).ToShortDateString & "' ORDER BY WorkTicketID"))
        ' The Work Tickets list for a workstation, whose ID is the location's first letter.
        Assert.Equal(1, db.sqlSelect(strCommon & "WHERE Collected = " & False & " AND LEFT(Location, 1) = 's' ORDER BY Name").Rows.Count)
    End Sub

    <Fact>
    Public Sub CustomersByValueKeepThePence()
        db.sqlInsert({"Name"}, {"Able"}, "Customers")
        db.sqlInsert({"Name"}, {"Baker"}, "Customers")
        db.sqlInsert({"InvNum", "CustID", "Cost"}, {"1", "1", "30"}, "WorkTickets")
        db.sqlInsert({"InvNum", "CustID", "Cost"}, {"2", "2", "45.50"}, "WorkTickets")
        db.sqlInsert({"InvNum", "CustID", "Cost"}, {"3", "2", "0.25"}, "WorkTickets")
        ' frmList's customers by value: the first sum is whole, the next has pence.
        Dim dt As DataTable = db.sqlSelect("SELECT COUNT(WorkTickets.WorkTicketID)AS [NumJobs], SUM(WorkTickets.Cost) AS [TotalSpend], " &
                "Customers.CustID, Customers.Name, Customers.PhoneNumber FROM Customers INNER JOIN WorkTickets " &
                "ON Customers.CustID = WorkTickets.CustID " &
                "GROUP BY  Customers.Name, Customers.CustID, Customers.PhoneNumber")
        ' Customer 1 has a single job of 30. Customer 2 has 45.50 + 0.25 = 45.75 over two jobs.
        Assert.Equal({30D, 45.75D}, dt.Rows.Cast(Of DataRow).Select(Function(r) CDec(r("TotalSpend"))))
        Assert.Equal({1, 2}, dt.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("NumJobs"))))
    End Sub

    <Fact>
    Public Sub MouldingLookupsIgnoreCase()
        ' GUEST's note is lower case, so only UCASE lets the upper-case LIKE pattern exclude it,
        ' which leaves ZERO.
        db.sqlUpdate({"Notes"}, {"old stock - discontinued"}, "Mouldings", "WHERE MolID = 'GUEST'")
        Assert.True(cyvatia.CheckID("zero"))
        Dim csv As DataTable = db.sqlSelect("SELECT MolID, Supplier, [Supplier No], Width, Price, Waste FROM Mouldings WHERE NOT UCASE(Notes) LIKE '%DISCONTINUED%'")
        Assert.Equal({"ZERO"}, csv.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("MolID"))))
    End Sub

End Class
