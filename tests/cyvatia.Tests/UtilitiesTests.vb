Imports ExcelDataReader
Imports NPOI.HSSF.UserModel

''' <summary>
''' The Excel job sheet, a supplier's price list, the mouldings CSV, database export
''' and import, and frmArchive's utilities, on the sample database with tickets added to it.
''' </summary>
Public Class UtilitiesTests
    Inherits ProgramTest

    ''' <summary>
    ''' Shared by the constructor, which seeds the tickets, and by the tests, which query the
    ''' results.
    ''' </summary>
    Private ReadOnly db As New cyvatia.cDatabase
    Private ReadOnly home As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal)

    Public Sub New()
        ' The shipped sample database is copied over the working one each time, so every test
        ' starts from the same data plus the four tickets below.
        File.Copy(Path.Combine(cyvatia.AppExe_Path(), "FirstValues/V3.mdb"), cyvatia.App_Path() & "V3.mdb", True)
        ' CustID, MolID, collection date, days since received, completed
        For Each t As Object() In {New Object() {1, "A101", #12/22/2026#, 700, False}, New Object() {2, "B215", #12/22/2026#, 14, False},
                                   New Object() {3, "C330", #12/22/2026#, 14, True}, New Object() {1, "A102", #12/23/2026#, 14, False}}
            ' DateReceived is today minus the day count. A101, received 700 days ago, is the only
            ' ticket older than the 30-day cutoff in the archive test. Of the 12/22 tickets, C330
            ' is completed, which leaves A101 and B215 open on that date. All four share invoice
            ' number 1.
            db.SaveToDatabase("INSERT INTO WorkTickets (InvNum, CustID, MolID, DateCollected, DateReceived, Completed, Collected, Cost, Quantity, Rebate, Mount, Description, Location) " &
                              "VALUES (1, " & t(0) & ", '" & t(1) & "', #" & Format(t(2), "yyyy,MM,dd") & "#, #" & Format(Today.AddDays(-t(3)), "yyyy,MM,dd") & "#, " & t(4) & ", False, 20, 1, '10 x 8', 'Ivory', 'Print', 'Shelf A')")
        Next
        ' The Excel report is written to the Desktop, so that folder must exist.
        Directory.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.Desktop)
    End Sub

    ''' <summary>Answers the next file dialog with the given path, as a user typing it and clicking Open or Save.</summary>
    Private Shared Function FileDialog(ByVal fileName As String) As Timer
        ' Every 50 ms the timer looks for a visible form whose type name ends in
        ' CommonDialog+DialogForm, and it stops at the first one it finds, so it answers only one
        ' dialog.
        Dim tmr As New Timer With {.Interval = 50}
        AddHandler tmr.Tick, Sub()
                                 Dim f As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Visible AndAlso x.GetType().FullName.EndsWith("CommonDialog+DialogForm"))
                                 If f Is Nothing Then Exit Sub
                                 tmr.Stop()
                                 Dim all As Func(Of Control, IEnumerable(Of Control)) = Nothing
                                 ' This recursive lambda flattens all descendants of a control,
                                 ' yielding each child's own descendants before the child itself.
                                 all = Function(c) c.Controls.Cast(Of Control)().SelectMany(Function(k) all(k).Concat({k}))
                                 ' The exact type test skips ComboBox subclasses, so the editable
                                 ' drop-down box that takes the file name is the one given the
                                 ' path.
                                 all(f).OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                                 ' Clicking the dialog's AcceptButton stands for Open or Save. The
                                 ' timer is returned so that a Using block disposes it.
                                 CType(f.AcceptButton, Button).PerformClick()
                             End Sub
        tmr.Start()
        Return tmr
    End Function

    ''' <summary>
    ''' Each sheet row becomes a DataTable row, and untyped columns are added as wider rows appear.
    ''' The header row is kept as row 0, so row counts include it.
    ''' </summary>
    Private Shared Function ReadXls(ByVal fileName As String) As DataTable
        Dim t As New DataTable
        Using fs As FileStream = File.OpenRead(fileName), reader As IExcelDataReader = ExcelReaderFactory.CreateBinaryReader(fs)
            While reader.Read()
                Dim vals(reader.FieldCount - 1) As Object
                reader.GetValues(vals)
                While t.Columns.Count < vals.Length
                    t.Columns.Add()
                End While
                t.Rows.Add(vals)
            End While
        End Using
        Return t
    End Function

    <Fact>
    Public Sub ExcelReportWritesTheDaysOpenTicketsOnTheDesktop()
        Dim lst As New cyvatia.frmList
        Using modal As New Modal()
            ' When frmExeclDate opens, OnForm picks 12/22/2026 in its calendar and presses OK.
            modal.OnForm(Of cyvatia.frmExeclDate)(Sub(f)
                                                      f.calExc.SetDate(#12/22/2026#)
                                                      f.gbtOk.PerformClick()
                                                  End Sub)
            lst.XLReportToolStripMenuItem1.PerformClick()
            Assert.Equal({"Job Sheet Excel file successfully created on Desktop."}, modal.Texts)
        End Using
        ' The name is JobSheets- plus the short date with slashes turned to underscores, for
        ' example JobSheets-12_22_2026.xls. The three rows are the header, A101 and B215, since
        ' C330 is completed and A102 is for 12/23.
        Dim sheet As DataTable = ReadXls(Path.Combine(My.Computer.FileSystem.SpecialDirectories.Desktop, "JobSheets-" & Replace(#12/22/2026#.ToShortDateString, "/", "_") & ".xls"))
        Assert.Equal(3, sheet.Rows.Count)
        Assert.Equal({" Name", " Phone", " Job Num. ", " Mol. Id.", " Rebate", " Mount", " Description", " Complete by - ", " Location "}, sheet.Rows(0).ItemArray.Select(Function(v) CStr(v)).ToArray())
        Assert.Equal({"A101", "B215"}, {sheet.Rows(1)(3), sheet.Rows(2)(3)})
        Assert.Equal("Hartley", sheet.Rows(1)(0))
    End Sub

    <Fact>
    Public Sub PriceListUpdatesMarksDeletesAndAddsMouldings()
        ' B220 is a Brantwood moulding absent from the price list, and the query below expects it
        ' to be deleted.
        db.SaveToDatabase("INSERT INTO Mouldings (MolID, Supplier, [Supplier No], Width, Price, Notes, [Current]) VALUES ('B220', 'Brantwood Frames', 'RW-22', 22, 3.3, 'Red wash', True)")
        ' Another supplier's moulding under the same supplier number as B210.
        db.SaveToDatabase("INSERT INTO Mouldings (MolID, Supplier, [Supplier No], Width, Price, Notes, [Current]) VALUES ('X140', 'Other Frames', 'GL-40', 40, 5, 'Other gold', True)")
        ' A list saved from a browser, in a folder whose name has capitals.
        Dim xls As String = Path.Combine(home, "Downloads", "Brantwood FramesMouldings.xls")
        Directory.CreateDirectory(Path.GetDirectoryName(xls))
        Dim book As New HSSFWorkbook
        ' The sheet has a header and two mouldings. Strings become string cells and numbers become
        ' numeric cells.
        Dim gen = book.CreateSheet("gen")
        Dim rows As Object()() = {New Object() {"Reference", "Width", "Price/mtr", "Description"}, New Object() {"GL-40", 42, 8.25, "Gold leaf 40"}, New Object() {"SL 20", 20, 3.45, "Silver 20"}}
        For r As Integer = 0 To rows.Length - 1
            Dim row = gen.CreateRow(r)
            For c As Integer = 0 To 3
                If TypeOf rows(r)(c) Is String Then row.CreateCell(c).SetCellValue(CStr(rows(r)(c))) Else row.CreateCell(c).SetCellValue(CDbl(rows(r)(c)))
            Next
        Next
        Using fs As FileStream = File.Create(xls)
            book.Write(fs)
        End Using

        Dim upd As New cyvatia.Update
        ' Modal answers the message boxes No, OK, No in that order, and the timer answers the file
        ' dialog with the sheet's path.
        Using modal As New Modal(DialogResult.No, DialogResult.OK, DialogResult.No), dlg As Timer = FileDialog(xls)
            upd.Show()
            upd.rdoAll.Checked = True
            upd.cboOther.Text = "Brantwood Frames"
            upd.gbtOk.PerformClick()
            ' The summary shows the supplier name in lower case and counts 3 Brantwood records, of
            ' which 1 was updated.
            Assert.StartsWith("There were 3 brantwood frames moulding records in the Database." & vbNewLine & "1 have been updated.", modal.Texts.Last())
        End Using
        Dim mols As DataTable = db.sqlSelect("SELECT MolID, Width, Price, Notes FROM Mouldings WHERE Supplier LIKE 'Brantwood%' ORDER BY MolID")
        ' SL20 is the list's "SL 20" added without its space, and B220 is gone.
        Assert.Equal({"B210", "B215", "SL20"}, mols.Rows.Cast(Of DataRow).Select(Function(m) CStr(m("MolID"))).ToArray())
        ' B210 takes width 42 and price 8.25 from the GL-40 row, while X140, with the same number
        ' under another supplier, keeps 40 and 5.
        Assert.Equal({42D, 8.25D}, {CDec(mols.Rows(0)("Width")), CDec(mols.Rows(0)("Price"))})
        Assert.EndsWith("DISCONTINUED " & Today, CStr(mols.Rows(1)("Notes")))
        Assert.Equal("Silver 20", mols.Rows(2)("Notes"))
        Dim other As DataRow = db.sqlSelect("SELECT Width, Price, Notes FROM Mouldings WHERE MolID = 'X140'").Rows(0)
        Assert.Equal({40D, 5D}, {CDec(other("Width")), CDec(other("Price"))})
        Assert.Equal("Other gold", other("Notes"))
    End Sub

    <Fact>
    Public Sub CsvFileListsTheMouldingsNotDiscontinued()
        ' Notes containing DISCONTINUED keep B215 out of the CSV, while A101 with NULL notes must
        ' still be listed.
        db.sqlUpdate({"Notes"}, {"Silver flat DISCONTINUED"}, "Mouldings", "WHERE MolID = 'B215'")
        ' A moulding without notes is not discontinued.
        db.SaveToDatabase("UPDATE Mouldings SET Notes = NULL WHERE MolID = 'A101'")
        Dim csv As String = Path.Combine(home, "Mouldings.csv")
        Using modal As New Modal(), dlg As Timer = FileDialog(csv)
            cyvatia.AppFile()
        End Using
        Dim lines As String() = File.ReadAllLines(csv)
        Assert.Equal("Reference,Description,Price/mtr,Width,Waste", lines(0))
        Assert.Contains("A101,Ashdown Mouldings 2201,3.5,20,10", lines)
        Assert.DoesNotContain(lines, Function(l) l.StartsWith("B215"))
    End Sub

    <Fact>
    Public Sub DatabaseIsExportedAndImportedBack()
        ' The database is exported, a customer is added, and the copy is imported back. The
        ' missing customer and the count of 3 show the import replaced the data.
        Dim copy As String = Path.Combine(home, "Shop.mdb")
        Using modal As New Modal(), dlg As Timer = FileDialog(copy)
            cyvatia.ExportDb()
            Assert.StartsWith("Database successfully exported", modal.Texts.Single())
        End Using
        db.SaveToDatabase("INSERT INTO Customers (Name) VALUES ('Later')")
        Using modal As New Modal(DialogResult.Yes), dlg As Timer = FileDialog(copy)
            cyvatia.ImportDb2()
            Assert.StartsWith("Database successfully imported from - ", modal.Texts.Last())
        End Using
        Assert.Null(db.sqlSelect("SELECT CustID FROM Customers WHERE Name = 'Later'"))
        Assert.Equal(3, db.sqlSelect("SELECT CustID FROM Customers").Rows.Count)
    End Sub

    <Fact>
    Public Sub ArchiveMarksAndDeletesCollectedTicketsBeforeADate()
        Dim arc As New cyvatia.frmArchive
        arc.Show()
        arc.radMarkCollect.Checked = True
        ' The only ticket received before the cutoff is A101, received 700 days ago.
        Dim cutoff As Date = Today.AddDays(-30)
        arc.DateTimePicker2.Value = cutoff
        Using modal As New Modal(DialogResult.Yes)
            arc.gbtMark.PerformClick()
        End Using
        ' The Yes/No Collected field reads as -1 for True.
        Assert.Equal(-1, CInt(db.sqlSelect("SELECT Collected FROM WorkTickets WHERE MolID = 'A101'").Rows(0)(0)))

        arc.gbtDelWT.PerformClick()
        arc.DateTimePicker1.Value = cutoff
        Using modal As New Modal(DialogResult.Yes)
            ' What Mono's DateTimePicker does as its calendar drops down and closes again.
            For Each raise As String In {"OnGotFocus", "OnDropDown", "OnGotFocus"}
                ' The delete is set off by this focus and drop-down sequence on DateTimePicker1,
                ' raised through its protected methods.
                GetType(DateTimePicker).GetMethod(raise, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(arc.DateTimePicker1, {EventArgs.Empty})
            Next
            Assert.Equal({"Delete all WorkTicket records received before " & cutoff.ToShortDateString & "?", "All WorkTickets received before " & cutoff.ToShortDateString & " have been deleted."}, modal.Texts)
        End Using
        ' Only A101 was both collected and received before the cutoff, so it is the only ticket
        ' deleted.
        Assert.Equal({"A102", "B215", "C330"}, db.sqlSelect("SELECT MolID FROM WorkTickets ORDER BY MolID").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray())
    End Sub

End Class
