''' <summary>
''' frmList's views and the record forms it opens (work tickets, mouldings, mounts,
''' customers), on the sample database with tickets added to it.
''' </summary>
Public Class ListsTests
    Inherits ProgramTest

    ''' <summary>
    ''' Reads back what the forms write and seeds the tickets each test uses.
    ''' </summary>
    Private ReadOnly db As New cyvatia.cDatabase

    Public Sub New()
        File.Copy(Path.Combine(cyvatia.AppExe_Path(), "FirstValues/V3.mdb"), cyvatia.App_Path() & "V3.mdb", True)
        ' Each tuple is InvNum, CustID, Cost, MolID, Quantity and Location. Quantities 1 + 1 + 2
        ' make 4 items over 3 jobs, and costs 1234.5 + 45 + 30 make 1309.5. Two tickets share
        ' location B2.
        For Each t As String In {"1, 1, 1234.5, 'A101', 1, 'A1'", "1, 1, 45, 'B210', 1, 'B2'", "2, 2, 30, 'A101', 2, 'B2'"}
            ' DateReceived is today and DateCollected five days on, both written as yyyy,MM,dd
            ' date literals.
            db.SaveToDatabase("INSERT INTO WorkTickets (InvNum, CustID, Cost, MolID, Quantity, Location, Mol2ID, Rebate, Description, DateCollected, DateReceived, Completed, Collected) " &
                              "VALUES (" & t & ", '', '20 X 16Mm', 'Frame', #" & Format(Today.AddDays(5), "yyyy,MM,dd") & "#, #" & Format(Today, "yyyy,MM,dd") & "#, False, False)")
        Next
    End Sub

    ''' <summary>
    ''' Returns the text of one column for every row. Rows with fewer sub-items, such as blank or
    ''' total rows, give "" rather than throwing.
    ''' </summary>
    Private Function Column(ByVal lst As cyvatia.frmList, ByVal col As Integer) As String()
        Return lst.PrnListView1.Items.Cast(Of ListViewItem).Select(Function(i) If(i.SubItems.Count > col, i.SubItems(col).Text, "")).ToArray()
    End Function

    <Fact>
    Public Sub WorkTicketViewsListAndCountTheTickets()
        Dim lst As New cyvatia.frmList
        lst.mtsCurrWork.PerformClick()
        ' 3 jobs counts the ticket rows; 4 items sums their quantities.
        Assert.Equal("Work Ticket list (3 jobs/4 items.)", lst.grpList.Text)
        ' A blank row sits above and below the three ticket rows, and Total comes last.
        Assert.Equal({"", "1", "2", "3", "", "Total"}, Column(lst, 0))
        ' Row 5 is the Total row, holding 1234.5 + 45 + 30 = 1309.5. A digits value of -1 uses the
        ' regional number of decimals.
        Assert.Equal(FormatCurrency(1309.5, -1, TriState.True, TriState.False), Column(lst, 1)(5))

        ' strView is set before the click, because the location filter reads it.
        cyvatia.strView = "WorkItemsLocation"
        Using modal As New Modal()
            modal.OnForm(Of cyvatia.frmLocation)(Sub(f)
                                                   f.cboLocation.Text = "B2"
                                                   f.gbtOk.PerformClick()
                                               End Sub)
            lst.LocationToolStripMenuItem.PerformClick()
        End Using
        ' Only the two tickets stored at B2 are left.
        Assert.Equal({"", "2", "3", "", "Total"}, Column(lst, 0))

        ' Customers by value with no tickets at all: the list is ready for input again.
        db.SaveToDatabase("DELETE FROM WorkTickets")
        Using modal As New Modal()
            lst.mtsCustVal.PerformClick()
            Assert.Equal({"No records to show."}, modal.Texts)
        End Using
        ' After the empty-list message the wait cursor is expected to be back to Default.
        Assert.Equal(Cursors.Default, lst.Cursor)
    End Sub

    <Fact>
    Public Sub PrintedListHoldsTheViewsTitleAndRows()
        ' Customer 2 owns the third ticket, so its new name must appear in the printed list.
        Dim marker As String = "Z" & Guid.NewGuid().ToString("N").ToUpper().Substring(0, 6)
        db.SaveToDatabase("UPDATE Customers SET Name = '" & marker & "' WHERE CustID = 2")
        Dim lst As New cyvatia.frmList
        lst.mtsCurrWork.PerformClick()
        Using modal As New Modal()
            PrintFromPreview(modal)
            lst.PrintToolStripMenuItem.PerformClick()
        End Using
        Dim printed As String = PrintedText(marker)
        Assert.Contains("Current Work Tickets.", printed)
        ' The printout must carry the same total that the list shows.
        Assert.Contains(Column(lst, 1)(5), printed)
    End Sub

    <Fact>
    Public Sub MostUsedViewIsRebuiltOnReactivation()
        ' Used is raised to 9 on B215, so it is expected in row 1 of the most-used view.
        db.sqlUpdate({"Used"}, {"9"}, "Mouldings", "WHERE MolID = 'B215'")
        Dim lst As New cyvatia.frmList
        cyvatia.strView = "Mouldings"
        lst.mtsUsed.PerformClick()
        ' What frmList_Activated runs after any dialog closes.
        lst.GetType().GetMethod("RefreshList", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(lst, Nothing)
        ' After the refresh, column 4 must still be the most-used view's Used (mt) column, not
        ' another view's layout.
        Assert.Equal("Used (mt)", lst.PrnListView1.Columns(4).Text)
        Assert.Equal("B215", Column(lst, 0)(1))
    End Sub

    <Fact>
    Public Sub MouldingFindBoxTakesAClickAndOpensTheCodeOnEnter()
        cyvatia.strView = "Mouldings"
        Dim lst As New cyvatia.frmList
        lst.Show()
        ' A click in the middle of the yellow band lands in the box.
        Assert.InRange(lst.tstMol.TextBox.Width, lst.tstMol.Width \ 2, lst.tstMol.Width)
        Dim shown As String = ""
        Using modal As New Modal()
            modal.OnForm(Of cyvatia.frmMouldings)(Sub(f)
                                                      shown = f.txtMolId.Text
                                                      f.Close()
                                                  End Sub)
            lst.tstMol.Text = "B210"
            ' No real key is pressed, so OnKeyPress is called through reflection with Return. That
            ' opens frmMouldings modally.
            lst.tstMol.TextBox.GetType().GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(lst.tstMol.TextBox, {New KeyPressEventArgs(ChrW(Keys.Return))})
        End Using
        ' The code is read inside the action, before the form closes.
        Assert.Equal("B210", shown)
    End Sub

    <Fact>
    Public Sub NewRecordFromEachListOpensAFormThatAddsIt()
        Dim lst As New cyvatia.frmList
        lst.Show()
        Using modal As New Modal()
            ' strView is switched before each click, because it decides which record form New
            ' Record opens.
            cyvatia.strView = "Mouldings"
            modal.OnForm(Of cyvatia.frmMouldings)(Sub(f)
                                                      f.txtMolId.Text = "D400"
                                                      f.cboSupplier.Text = "Carrow Supplies"
                                                      f.txtSupplierNum.Text = "SN-1"
                                                      f.txtWidth.Text = "25"
                                                      f.txtPrice.Text = "3.2"
                                                      f.gbtSave.PerformClick()
                                                      f.Close()
                                                  End Sub)
            lst.mtsNewRecord.PerformClick()
            cyvatia.strView = "Mounts"
            modal.OnForm(Of cyvatia.frmMounts)(Sub(f)
                                                   f.txtId.Text = "SAGE"
                                                   f.txtSupp.Text = "Carrow Supplies"
                                                   f.txtSuppNum.Text = "M-120"
                                                   f.txtType.Text = "Standard"
                                                   f.gbtSave.PerformClick()
                                                   f.Close()
                                               End Sub)
            lst.mtsNewRecord.PerformClick()
            cyvatia.strView = "Customers"
            modal.OnForm(Of cyvatia.frmCustomers)(Sub(f)
                                                      f.txtName.Text = "Patel"
                                                      f.txtStreet.Text = "5 High Street"
                                                      f.txtTown.Text = "York"
                                                      f.gbtSave.PerformClick()
                                                      f.Close()
                                                  End Sub)
            lst.mtsNewRecord.PerformClick()
        End Using
        ' By this test's own use, sqlSelect gives Nothing when no row matches. NotNull therefore
        ' means the record was added.
        Assert.NotNull(db.sqlSelect("SELECT * FROM Mouldings WHERE MolID = 'D400'"))
        Assert.NotNull(db.sqlSelect("SELECT * FROM MountBd WHERE MountBd = 'SAGE'"))
        Assert.NotNull(db.sqlSelect("SELECT * FROM Customers WHERE Name = 'Patel'"))
    End Sub

    <Fact>
    Public Sub EditedTicketKeepsACostOverAThousand()
        ' frmWorkTickets loads the ticket picked by the shared strSql, here ticket 1 with its cost
        ' of 1234.5.
        cyvatia.strSql = "SELECT WorkTickets.*, Customers.* FROM Customers INNER JOIN WorkTickets ON Customers.CustID = WorkTickets.CustID WHERE WorkTicketID = 1"
        Dim wt As New cyvatia.frmWorkTickets
        wt.Show()
        wt.gbtEdit.PerformClick()
        wt.txtGlass.Text = "Float glass"
        Using modal As New Modal()
            wt.gbtSave.PerformClick()
            Assert.Equal({"Record has been updated."}, modal.Texts)
        End Using
        Dim row As DataRow = db.sqlSelect("SELECT Cost, Glass, DateCollected FROM WorkTickets WHERE WorkTicketID = 1").Rows(0)
        ' Only the glass was changed, so the cost read back from the form must be stored unchanged
        ' as 1234.5.
        Assert.Equal(1234.5D, row("Cost"))
        Assert.Equal("Float glass", row("Glass"))
        ' The collection date must stay five days on after the save.
        Assert.Equal(Today.AddDays(5), row("DateCollected"))
    End Sub

    <Fact>
    Public Sub AddedCustomerCanBeEditedAtOnce()
        Dim cust As New cyvatia.frmCustomers
        cust.Show()
        ' A cancelled edit shows the record as stored again.
        Using modal As New Modal(DialogResult.Yes)
            cust.gbtEdit.PerformClick()
            cust.txtTown.Text = "Leeds"
            cust.gbtCancel.PerformClick()
        End Using
        ' Whitby is the stored town of the first customer shown.
        Assert.Equal("Whitby", cust.txtTown.Text)
        cust.gbtAdd.PerformClick()
        cust.txtName.Text = "Patel"
        cust.txtStreet.Text = "5 High Street"
        cust.txtTown.Text = "York"
        Using modal As New Modal()
            cust.gbtSave.PerformClick()
            ' An edit straight after an add must update the new record.
            cust.gbtEdit.PerformClick()
            cust.txtTown.Text = "York City"
            cust.gbtSave.PerformClick()
            Assert.Equal({"New Record (Patel) added.", "Record has been updated."}, modal.Texts)
        End Using
        ' txtTown is saved in the City column.
        Assert.Equal("York City", db.sqlSelect("SELECT City FROM Customers WHERE Name = 'Patel'").Rows(0)(0))

        ' Found by phone while another customer has no phone number at all.
        db.SaveToDatabase("UPDATE Customers SET PhoneNumber = NULL WHERE Name = 'Okafor'")
        Using search As New cyvatia.CustSearch
            search.Show()
            search.radPhone.Checked = True
            ' The phone search lists exactly one entry naming Patel.
            Assert.Single(search.cboSearch.Items.Cast(Of String)(), Function(i) i.Contains("Patel"))
        End Using
    End Sub

    <Fact>
    Public Sub CustomerWithoutJobsShowsNoDatesAndBrowsingGoesOnAfterAnAdd()
        Dim cust As New cyvatia.frmCustomers
        cust.Show()
        ' The first customer has tickets from the constructor, so a date shows. Lindqvist, next,
        ' has none, and both date labels are empty.
        Assert.Equal(Today.ToString("dd/MM/yyyy"), cust.lblEarlRes.Text)
        cust.gbtNext.PerformClick()
        Assert.Equal({"Lindqvist", "", ""}, {cust.txtName.Text, cust.lblDateRes.Text, cust.lblEarlRes.Text})
        cust.gbtAdd.PerformClick()
        cust.txtName.Text = "Patel"
        cust.txtStreet.Text = "5 High Street"
        cust.txtTown.Text = "York"
        Using modal As New Modal()
            cust.gbtSave.PerformClick()
            Assert.Equal({"New Record (Patel) added."}, modal.Texts)
        End Using
        cust.gbtNext.PerformClick()
        ' After an add, Next still steps from the first record to Lindqvist.
        Assert.Equal("Lindqvist", cust.txtName.Text)
    End Sub

    <Fact>
    Public Sub MouldingShowsTheUsersWasteForNone()
        ' The user's Waste option is 15, and B215's own waste is set to 0.
        cyvatia.xSetting.SaveSetting("User", "Options", "Waste", "15")
        db.sqlUpdate({"Waste"}, {"0"}, "Mouldings", "WHERE MolID = 'B215'")
        cyvatia.strSql = "SELECT * FROM Mouldings WHERE MolID ='B215'"
        Dim mol As New cyvatia.frmMouldings
        mol.Show()
        ' With the moulding's waste at 0, the form shows the user's 15.
        Assert.Equal("15", mol.txtWaste.Text)
    End Sub

    <Fact>
    Public Sub MountIsAddedEditedAndDeletedAndAnEmptyFieldIsRefused()
        cyvatia.strSql = "SELECT * FROM MountBd ORDER BY Supplier,MountBd"
        Dim mnt As New cyvatia.frmMounts
        mnt.Show()
        Using modal As New Modal()
            mnt.gbtAdd.PerformClick()
            mnt.txtId.Text = "SAGE"
            ' Saving with only the id must be refused with the missing-value message and add
            ' nothing.
            mnt.gbtSave.PerformClick()
            mnt.txtSupp.Text = "Carrow Supplies"
            mnt.txtSuppNum.Text = "M-120"
            mnt.txtType.Text = "Standard"
            ' The colour is stored as its ARGB integer.
            mnt.pbMountCol.BackColor = Color.FromArgb(255, 120, 140, 100)
            mnt.gbtSave.PerformClick()
            mnt.gbtEdit.PerformClick()
            mnt.txtType.Text = "Conservation"
            mnt.gbtSave.PerformClick()
            Assert.Equal({"There is a missing value." & vbCrLf & "Please fully complete the record.", "New record SAGE has been added.", "Record has been updated."}, modal.Texts)
        End Using
        Dim row As DataRow = db.sqlSelect("SELECT Type, Colour FROM MountBd WHERE MountBd = 'SAGE'").Rows(0)
        Assert.Equal("Conservation", row("Type"))
        Assert.Equal(Color.FromArgb(255, 120, 140, 100).ToArgb(), row("Colour"))
        ' Yes confirms the delete.
        Using modal As New Modal(DialogResult.Yes)
            mnt.gbtDelete.PerformClick()
        End Using
        ' Nothing, once the mount is deleted.
        Assert.Null(db.sqlSelect("SELECT * FROM MountBd WHERE MountBd = 'SAGE'"))
    End Sub

End Class
