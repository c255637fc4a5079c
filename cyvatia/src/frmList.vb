' Lists work tickets, mouldings, customers and mountboards from an OleDb database in one printable
' list view, choosing what to show from the shared view name strView. Menu handlers set strView
' and a SQL string, clear the list and call one of the builders (WTlist, CustWTvalues, MolList,
' CustList, MountsList or the needed-mouldings routine). Each builder adds its columns, a blank
' first row and the data rows, and some add a blank and a Total row after them. Every activation
' of the form calls RefreshList, which rebuilds the view named by strView, so closing a modal
' dialog opened from here redraws the list. Double-clicking a row uses its first column as the key
' to open the matching edit form.
Imports System.Data.OleDb
Imports System.Drawing.Color
Public Class frmList
    ''' <summary>
    ''' The adapter and DataSet are replaced on every call of WTlist and CustWTvalues and are read
    ''' only inside those two methods.
    ''' </summary>
    Dim dadWT As OleDbDataAdapter
    Dim dstWT As DataSet
    ''' <summary>
    ''' currentRow is a class field rather than a loop local. After the fill loops in WTlist and
    ''' CustWTvalues finish, it equals the number of data rows, and the Total row code that follows
    ''' relies on that value.
    ''' </summary>
    Dim currentRow As Integer
    ''' <summary>
    ''' The ListView index of the row being filled. It is currentRow + 1 because index 0 holds the
    ''' blank row added with the column headings.
    ''' </summary>
    Dim row As Integer
    ''' <summary>
    ''' Receives the currency-formatted grand total from WTlist through its ByRef parameter, and
    ''' callers append it to the form caption.
    ''' </summary>
    Dim strValue As String = ""
    ''' <summary>
    ''' Query built by a menu handler before it calls a builder. RefreshList builds its own text in
    ''' strSql instead, except for the Customers and Mounts views, which also use this field.
    ''' </summary>
    Dim strSQLView As String = ""
    ''' <summary>
    ''' Holds the last picked sundry, glass, mount, moulding ID or location, so RefreshList can
    ''' repeat the same filter when the form is reactivated.
    ''' </summary>
    Dim strItem As String = ""                                  'used as criteria in Listviews
    Dim bs As New BindingSource()
    Dim xList As xmlReg = New xmlReg(True)
    ''' <summary>
    ''' The low-stock threshold is read once, when the form is created, with "3" as the default.
    ''' LowStockToolStripMenuItem reads the setting again, but the LowMouldingStock branch of
    ''' RefreshList and the blue colouring in the needed-mouldings list use this copy.
    ''' </summary>
    Dim intLow As Integer = xList.GetSetting("User", "Options", "LowStock", "3") 'get low moulding stock level

    ''' <summary>
    ''' Shows or hides the three counter labels together. The work-ticket views and the
    ''' needed-mouldings list turn them on; MolList and the customer-value view turn them off.
    ''' </summary>
    Private Sub ShowLabels(ByVal blnShow As Boolean)
        'Prupose: control progress labels visibly
        Label1.Visible = blnShow
        Label2.Visible = blnShow
        Label3.Visible = blnShow
    End Sub

    ''' <summary>
    ''' Rebuilds whatever view strView names. It clears the list (items and columns), shows or hides
    ''' the menu items that fit the view, builds the SQL and hands it to the matching builder. It
    ''' runs on every activation, so each branch must reproduce the query its menu handler used,
    ''' including the filter kept in strItem or strMolSupp. An empty or unknown strView leaves the
    ''' list cleared and does nothing more.
    ''' </summary>
    Private Sub RefreshList()
        'Purpose: Refresh list according to current view
        'Last Modified: 2-08-09       20-04-14
        PrnListView1.Clear()
        Select Case strView
            Case "WorkTickets", "WorkForCompletion", "WorkForCollection", "WorkItemsSundries", _
            "WorkItemsGlass", "WorkItemsMount", "WorkItemsMoulding", "WorkItemsLocation"
                ' Work-ticket views hide the moulding menu, the new-record button and the moulding
                ' ID box, and offer the Excel job report instead.
                mtsMolViews.Visible = False
                mtsNewRecord.Visible = False
                tstMol.Visible = False
                XLReportToolStripMenuItem1.Visible = True
                ShowLabels(True)
                Select Case strView
                    Case "WorkTickets"      'load all records
                        ' Yes/no fields are compared as 0 for false and -1 for true throughout, so
                        ' Collected = 0 lists every ticket not yet collected, finished or not.
                        strSql = "SELECT WorkTickets.*, Customers.* FROM Customers INNER JOIN WorkTickets ON Customers.CustID = WorkTickets.CustID" & _
                        " WHERE Collected = " & 0 & " ORDER BY Name, WorkTickets.CustID, WorkTicketID"
                    Case "WorkForCompletion"
                        ' Same join, limited to tickets neither completed nor collected and
                        ' ordered by collection date first, so the earliest jobs come to the top.
                        strSql = "SELECT WorkTickets.*, Customers.* FROM Customers INNER JOIN WorkTickets ON Customers.CustID = WorkTickets.CustID" & _
                        " WHERE WorkTickets.Completed = " & 0 & " AND WorkTickets.Collected = " & 0 & " ORDER BY WorkTickets.DateCollected, Customers.Name, " & _
                        "WorkTickets.CustID, WorkTicketID"
                    Case "WorkForCollection"
                        ' Completed = -1 with Collected = 0 selects finished work still waiting to
                        ' be picked up. The column list must include every field WTlist reads by
                        ' name: WorkTicketID, Rebate, Description, Cost, PhoneNumber, Name,
                        ' DateCollected, Completed and Quantity.
                        strSql = "SELECT WorkTickets.WorkTicketID, WorkTickets.Cost, WorkTickets.Rebate, WorkTickets.Description, " & _
                        "WorkTickets.DateCollected, WorkTickets.Completed, WorkTickets.Collected, " & _
                        "WorkTickets.Quantity, Customers.Name, Customers.PhoneNumber FROM Customers INNER JOIN WorkTickets " & _
                        "ON Customers.CustID = WorkTickets.CustID WHERE WorkTickets.Completed = " & -1 & " " & _
                        "AND WorkTickets.Collected = " & 0 & " ORDER BY WorkTickets.DateCollected, Customers.Name, " & _
                        "WorkTickets.CustID, WorkTicketID"
                    Case "WorkItemsSundries"
                        ' The sundry filter matches strItem anywhere inside Other. Single quotes
                        ' in it are doubled so the text stays inside the SQL string literal; for
                        ' example, O'Neil becomes O''Neil.
                        strSql = "SELECT WorkTickets.WorkTicketID, WorkTickets.Cost, WorkTickets.Rebate, WorkTickets.Description, " & _
                        "WorkTickets.Other, WorkTickets.Quantity, WorkTickets.DateCollected, WorkTickets.Completed, WorkTickets.Collected, " & _
                       "Customers.Name, Customers.PhoneNumber FROM Customers INNER JOIN WorkTickets " & _
                        "ON Customers.CustID = WorkTickets.CustID WHERE WorkTickets.Completed = " & 0 & _
                        " AND WorkTickets.Collected = " & 0 & " AND WorkTickets.Other LIKE '%" & Replace(strItem, "'", "''") & "%' " & _
                        "ORDER BY WorkTickets.DateCollected, Customers.Name"
                    Case "WorkItemsGlass"
                        ' Same pattern as the sundries branch, applied to the Glass column.
                        strSql = "SELECT WorkTickets.WorkTicketID, WorkTickets.Cost, WorkTickets.Rebate, WorkTickets.Description, " & _
                        "WorkTickets.Glass, WorkTickets.Quantity, WorkTickets.DateCollected, WorkTickets.Completed, WorkTickets.Collected, Customers.Name, " & _
                        "Customers.PhoneNumber FROM Customers INNER JOIN WorkTickets " & _
                        "ON Customers.CustID = WorkTickets.CustID WHERE WorkTickets.Completed = " & 0 & _
                        " AND WorkTickets.Collected = " & 0 & " AND WorkTickets.Glass LIKE '%" & Replace(strItem, "'", "''") & "%' " & _
                        "ORDER BY WorkTickets.DateCollected, Customers.Name"
                    Case "WorkItemsMount"
                        ' Same pattern again, matching strItem anywhere in the Mount column.
                        strSql = "SELECT WorkTickets.WorkTicketID, WorkTickets.Cost, WorkTickets.Rebate, WorkTickets.Description, " & _
                        "WorkTickets.Mount, WorkTickets.Quantity, WorkTickets.DateCollected, WorkTickets.Completed, WorkTickets.Collected, Customers.Name, " & _
                        "Customers.PhoneNumber FROM Customers INNER JOIN WorkTickets " & _
                        "ON Customers.CustID = WorkTickets.CustID WHERE WorkTickets.Completed = " & 0 & _
                        " AND WorkTickets.Collected = " & 0 & " AND WorkTickets.Mount LIKE '%" & Replace(strItem, "'", "''") & "%' " & _
                        "ORDER BY WorkTickets.DateCollected, Customers.Name"
                    Case "WorkItemsMoulding"
                        ' Matches strItem anywhere inside MolID, with quotes doubled, among
                        ' tickets neither completed nor collected.
                        strSql = "SELECT WorkTickets.WorkTicketID, WorkTickets.Cost, WorkTickets.Rebate, WorkTickets.Description, " & _
                        "WorkTickets.MolID, WorkTickets.Quantity, WorkTickets.DateCollected, WorkTickets.Completed, WorkTickets.Collected, Customers.Name, " & _
                        "Customers.PhoneNumber FROM Customers INNER JOIN WorkTickets " & _
                        "ON Customers.CustID = WorkTickets.CustID WHERE WorkTickets.Completed = " & 0 & _
                        " AND WorkTickets.Collected = " & 0 & " AND WorkTickets.MolID LIKE '%" & Replace(strItem, "'", "''") & "%' " & _
                        "ORDER BY WorkTickets.DateCollected, Customers.Name"

                    Case "WorkItemsLocation"
                        ' Matches strItem anywhere in Location and also returns the Location
                        ' column; the rows are still filled by WTlist, which shows only its own
                        ' seven columns.
                        strSql = "SELECT WorkTickets.WorkTicketID, WorkTickets.Cost, WorkTickets.Rebate, WorkTickets.Description, " & _
                       "WorkTickets.MolID, WorkTickets.Quantity, WorkTickets.DateCollected, WorkTickets.Completed, WorkTickets.Collected, WorkTickets.Location, " & _
                       "Customers.Name, Customers.PhoneNumber FROM Customers INNER JOIN WorkTickets " & _
                       "ON Customers.CustID = WorkTickets.CustID WHERE WorkTickets.Completed = " & _
                       0 & " AND WorkTickets.Collected = " & 0 & " AND WorkTickets.Location LIKE '%" & Replace(strItem, "'", "''") & "%' " & _
                       "ORDER BY WorkTickets.DateCollected, Customers.Name"
                End Select
                PrnListView1.PrintReportTitle = "WorkTickets - " & strView
                ' WTlist sets the caption and print title from the view name and returns the grand
                ' total in strValue, which is then appended to the caption.
                WTlist(strSql, strView, strValue)
                PrnListView1.Focus()
                Text = Text & " - " & strValue

            Case "WTval"   'number of jobs & total value by Customer
                mtsMolViews.Visible = False
                mtsNewRecord.Visible = False
                tstMol.Visible = False
                ShowLabels(False)
                ' Gives one row per customer: the COUNT of tickets and the SUM of Cost, grouped by
                ' name, ID and phone so all three can be selected. Customers with no tickets drop
                ' out because of the INNER JOIN.
                strSql = "SELECT COUNT(WorkTickets.WorkTicketID)AS [NumJobs], SUM(WorkTickets.Cost) AS [TotalSpend], " & _
                "Customers.CustID, Customers.Name, Customers.PhoneNumber FROM Customers INNER JOIN WorkTickets " & _
                "ON Customers.CustID = WorkTickets.CustID " & _
                "GROUP BY  Customers.Name, Customers.CustID, Customers.PhoneNumber"
                ' CustWTvalues sorts its DefaultView by TotalSpend descending, so the biggest
                ' spenders are listed first whatever order the GROUP BY returns.
                CustWTvalues(strSql, " Work Tickets - Customers by value", strValue)
                PrnListView1.Focus()

            Case "Mouldings", "LowMouldingStock", "MolSupplier", "AllMouldings", "MouldingsNeeded", "MolUsed"
                ' Moulding views hide the work-ticket menu and the Excel report, then empty and
                ' focus the moulding ID box that mtsFindWT reads.
                mtsWTViews.Visible = False
                XLReportToolStripMenuItem1.Visible = False
                tstMol.Visible = True
                tstMol.Clear()
                tstMol.Focus()
                Select Case strView
                    Case "Mouldings"        'just current moulding stocked. 
                        ' [Current] = -1 keeps only mouldings flagged as currently stocked.
                        strSql = "SELECT MolID,Supplier, [Supplier No], Price, Stock FROM Mouldings" & _
                        " WHERE [Current] = " & -1 & " ORDER BY Supplier, MolID"

                    Case "LowMouldingStock"
                        ' Uses intLow as read when the form was created. With the default of 3, a
                        ' current moulding with Stock 3 or less appears.
                        strSql = "SELECT MolID,Supplier, [Supplier No], Price, Stock FROM Mouldings " & _
                        " WHERE Stock <= " & intLow & " AND [Current] = " & -1 & " ORDER BY Supplier, MolID"

                    Case "MouldingsNeeded"
                        ' These two views are built by their own handlers, so the branch clicks
                        ' the matching menu item and returns before the shared MolList call below.
                        NeededToolStripMenuItem.PerformClick()
                        Exit Sub

                    Case "MolUsed"
                        mtsUsed.PerformClick()
                        Exit Sub

                    Case "MolSupplier"
                        ' strMolSupp is the supplier chosen in SupplierToolStripMenuItem, kept so
                        ' this rebuild repeats that choice; its quotes are doubled for the
                        ' literal.
                        strSql = "SELECT MolID,Supplier, [Supplier No], Price, Stock FROM Mouldings " & _
                                 " WHERE Supplier = '" & Replace(strMolSupp, "'", "''") & "'" & _
                                 "ORDER BY MolID"

                    Case "AllMouldings"
                        strSql = "SELECT MolID,Supplier, [Supplier No], Price, Stock FROM Mouldings ORDER BY Supplier, MolID"

                End Select
                grpList.Text = "Mouldings List "
                ' MolList receives the view name as its title, so the caption here becomes strView
                ' followed by the total value and record count.
                MolList(strSql, strView)

            Case "Customers"
                ' The Customers view hides both view menus, the find button and the Excel report.
                ' CustList takes the group box text as its title.
                mtsMolViews.Visible = False
                mtsWTViews.Visible = False
                mtsFindWT.Visible = False
                XLReportToolStripMenuItem1.Visible = False
                grpList.Text = "Customers List"
                strSQLView = "SELECT * FROM Customers ORDER BY Name"
                CustList(strSQLView, grpList.Text)

            Case "Mounts"
                ' The Mounts view hides every menu part that does not apply to mountboards,
                ' including the moulding ID box.
                mtsWTViews.Visible = False
                mtsMolViews.Visible = False
                mtsFindWT.Visible = False
                tstMol.Visible = False
                XLReportToolStripMenuItem1.Visible = False
                grpList.Text = "Mounts List "
                ' MountsList adds the rows in the order the query returns them, so this ORDER BY
                ' alone decides the listing order.
                strSQLView = "SELECT * FROM MountBd " & _
                "ORDER BY Supplier,MountBd"
                MountsList(strSQLView, " Mountboards")
                PrnListView1.Focus()
        End Select

    End Sub

    ''' <summary>
    ''' Runs the work-ticket query into dstWT and turns each row into a list line, colouring it by
    ''' state and summing the counts and the cost. Rows follow a blank first row and are followed by
    ''' a blank and a Total row; the grand total also goes back through value. If the fill fails, it
    ''' shows the message, closes the connection and returns before any column is added.
    ''' </summary>
    Private Sub WTlist(ByVal sql As String, ByVal text As String, ByRef value As String)
        'Purpose: List WorkTickets
        'Parameters: sql - command
        '                   text - used in LV heading
        'modified: 20-04-14          13-02-15      05-07-16
        'Called from: RefreshList & WorkforCollection
        Dim strWTID As String = ""
        Dim strCost As String = ""
        Dim strRebate As String = ""
        Dim strJobdate As String = ""
        Dim strDesc As String = ""
        Dim strName As String = ""
        Dim strPhone As String = ""
        Dim ItemNumber As Integer
        Dim Count As Integer                           'tot ion LVqty of individual jobs
        Dim totOverdue As Integer                      'running total of jobs that are overdue
        Dim totCost As Single                          'grand total 
        Dim blnCompleted As Boolean
        Dim jobsDone As Integer                        'running total of items
        Dim forCompletion As Integer                   'running total of items for completion
        Dim TheDate As Date

        ' strOldSQL keeps the last list query run here; the closing handler empties it.
        strOldSQL = sql
        ' Any connection left in cnnV3 is closed first, and a fresh one is opened for this fill.
        ' It is closed again before the method ends normally.
        CloseConnection(cnnV3)
        DBConnection()
        cnnV3 = New OleDbConnection(DBConnection)
        cnnV3.Open()
        Try
            dadWT = New OleDbDataAdapter(sql, cnnV3)
            dstWT = New DataSet("WTlist")                            'create the DataSet
            dadWT.SelectCommand.CommandText = sql                    'assign command text
            Dim cb As New OleDbCommandBuilder(dadWT)                 'create the command builder
            dadWT.Fill(dstWT, "WTlist")                              'get all matching rows & populate the data adapter
        Catch exc As Exception
            MsgBox("Exception thrown (at WTlist)." & vbNewLine & exc.Message & vbNewLine & exc.Source)
            CloseConnection(cnnV3)
            Exit Sub
        End Try

        'populate list & create data table
        With PrnListView1                                   'name the heading (used in print also)
            .PrintReportTitle = text                        'report title
            Me.Text = text                                  'form title
            ' Seven columns, matched one for one by the item text plus the six SubItems added for
            ' each row below; changing one list means changing the other.
            .Columns.Add("Num", 50, HorizontalAlignment.Right)               'add the column headings
            .Columns.Add("Name", 120, HorizontalAlignment.Right)
            .Columns.Add("Phone", 110, HorizontalAlignment.Right)
            .Columns.Add("Description", 120, HorizontalAlignment.Right)       'add the column headings
            .Columns.Add("Rebate", 100, HorizontalAlignment.Right)
            .Columns.Add("Cost", 50, HorizontalAlignment.Right)
            .Columns.Add("Collect on", 85, HorizontalAlignment.Right)
            ' Index 0 is an empty spacer row. This is why data rows sit at currentRow + 1 and why
            ' the double-click handler ignores rows whose first column is empty.
            .Items.Add("")
        End With
        With dstWT.Tables("WTlist")
            ' ItemNumber is the number of tickets returned and is shown as the jobs count in the
            ' group box.
            ItemNumber = .Rows.Count()                                                     'number of records
            For currentRow = 0 To .Rows.Count - 1   'get the field values from columns
                strWTID = .Rows(currentRow).Item("WorkTicketID").ToString()
                strRebate = .Rows(currentRow).Item("Rebate").ToString()
                ' Pairs of single quotes in stored text are shown as one quote; Name gets the same
                ' treatment below.
                strDesc = Replace(.Rows(currentRow).Item("Description").ToString(), "''", "'")   'trap double qoutes
                strCost = .Rows(currentRow).Item("Cost").ToString()
                strPhone = .Rows(currentRow).Item("PhoneNumber").ToString()
                strName = Replace(.Rows(currentRow).Item("Name").ToString(), "''", "'")          'trap double qoutes
                TheDate = .Rows(currentRow).Item("DateCollected")
                strJobdate = TheDate.ToShortDateString
                blnCompleted = CBool(.Rows(currentRow).Item("Completed"))
                ' Count sums Quantity. A ticket for three frames adds 3 to the items count, while
                ' it adds only 1 to the jobs count held in ItemNumber.
                Count += CInt(.Rows(currentRow).Item("Quantity"))       'tot of individual jobs

                row = currentRow + 1
                With PrnListView1
                    .Items.Add(strWTID)                             'add to ListView
                    .Items(row).SubItems.Add(strName)
                    .Items(row).SubItems.Add(strPhone)
                    .Items(row).SubItems.Add(strDesc)
                    If strDesc.Length < 10 Then
                        .Items(row).ToolTipText = strDesc           'show full desc if hidden 
                    End If
                    .Items(row).SubItems.Add(strRebate)
                    .Items(row).SubItems.Add(FormatNumber(strCost, 2, TriState.True))
                    .Items(row).SubItems.Add(strJobdate)
                    ' An unfinished ticket turns blue and is counted for completion. A completed
                    ' ticket keeps the item's default colour.
                    If blnCompleted = False Then                    '2/08/09
                        .Items(row).ForeColor = (Color.FromArgb(0, 0, 225))
                        forCompletion = forCompletion + 1
                    End If
                    ' An unfinished ticket whose collection date is today or earlier is turned red
                    ' and moved from the for-completion count to the overdue count, so each
                    ' unfinished ticket ends in exactly one of the two counts. Example: a ticket
                    ' due yesterday first adds 1 to forCompletion, then subtracts it here and adds
                    ' 1 to totOverdue.
                    If CDate(strJobdate) <= Today() And blnCompleted = False Then  'past due no make it Red
                        .Items(row).ForeColor = (Color.FromArgb(225, 0, 0))
                        totOverdue = totOverdue + 1                                     'running total of overdue jobs
                        forCompletion = forCompletion - 1
                    End If
                    ' Black is Color.Black through the Imports line. Rows whose colour still
                    ' compares equal to it are counted as done.
                    If .Items(row).ForeColor = Black Then jobsDone = jobsDone + 1       'running total of Completed jobs
                End With
                ' The grand total covers every listed ticket's Cost, completed or not, converted
                ' from the text read above.
                totCost += CSng(strCost)                           'running total
            Next
        End With
        ' Jobs are ticket rows and items are the summed Quantity. For example, four tickets with
        ' quantities 1, 2, 1 and 3 give "(4 jobs/7 items.)".
        grpList.Text = "Work Ticket list (" & ItemNumber & " jobs/" & Count & " items.)" 'groupbox text
        ' Each counter label is shown only when its count is non-zero, so an empty category
        ' disappears instead of showing 0.
        If totOverdue = 0 Then
            Label1.Visible = False
        Else
            Label1.Visible = True
            Label1.Text = totOverdue & " Overdue"
        End If
        If forCompletion = 0 Then
            Label2.Visible = False
        Else
            Label2.Visible = True
            Label2.Text = forCompletion & " For Completion"
        End If
        If jobsDone = 0 Then
            Label3.Visible = False
        Else
            Label3.Visible = True
            Label3.Text = jobsDone & " Completed"
        End If

        'total jobs & cost to print report
        With PrnListView1
            ' After the loop, currentRow equals the number of data rows, n. With the spacer at 0,
            ' the data at 1 to n and a blank at n + 1, the Total row lands at n + 2. With no rows,
            ' currentRow is 0 and Total sits at index 2.
            .Items.Add("")
            .Items.Add("Total")
            .Items(currentRow + 2).SubItems.Add(FormatCurrency(totCost, -1, TriState.True, TriState.False))
            .Items(currentRow + 2).SubItems.Add("(" & currentRow & " Jobs)")
        End With
        '+20=vat ;NOT applied in OBVITEC
        value = FormatCurrency(totCost, -1, TriState.True, TriState.False)
        ' The total passed back uses the default number of decimals, a leading zero for amounts
        ' under 1, and a minus sign rather than parentheses for negatives.
        CloseConnection(cnnV3)
        PrnListView1.Focus()
    End Sub

    ''' <summary>
    ''' Lists each customer's ticket count and total spend, biggest spender first, followed by a
    ''' Total row. value returns the total spend plus the summed job count. An empty result shows a
    ''' message and leaves without adding columns. The wait cursor set below is put back to the
    ''' default before each of the method's returns.
    ''' </summary>
    Private Sub CustWTvalues(ByVal sql As String, ByVal text As String, ByRef value As String)
        'Purpose: Calc num of WT booked in & total value of all WT's for CPrn. records in the Customers table
        'Parameters: sql - command
        '                   text - used in LV heading
        Dim strCust As String = ""
        Dim sngTotSpend As Single
        Dim TotJobs As Single
        Dim strTotSpend As String = ""
        Dim strNumJobs As String = ""
        Dim strName As String = ""
        Dim strPhone As String = ""
        Dim strCur As String = ""

        strOldSQL = sql
        CloseConnection(cnnV3)
        Cursor = Cursors.WaitCursor                'will stay until form is initialized
        DBConnection()
        cnnV3 = New OleDbConnection(DBConnection)
        cnnV3.Open()
        Try
            dadWT = New OleDbDataAdapter(sql, cnnV3)
            dstWT = New DataSet("WTvaluelist")                       'create the DataSet
            dadWT.SelectCommand.CommandText = sql                    'assign command text
            Dim cb As New OleDbCommandBuilder(dadWT)                 'create the command builder
            dadWT.Fill(dstWT, "WTvalueList")                         'get all matching rows
            ' Sorting the DefaultView, not the SQL, orders the rows by TotalSpend descending. The
            ' loop below reads through DefaultView so it sees that order; Rows keeps the query
            ' order.
            dstWT.Tables("WTvalueList").DefaultView.Sort = "TotalSpend DESC"
        Catch exc As Exception
            MsgBox("Exception thrown (at WTvalueList) at record " & currentRow & vbNewLine & exc.Message & vbNewLine & exc.Source)
            Cursor = Cursors.Default
            CloseConnection(cnnV3)
            Exit Sub
        End Try
        ' No customers with tickets: the user is told, and the connection and cursor are reset
        ' before leaving.
        If dstWT.Tables("WTvalueList").Rows.Count = 0 Then
            MsgBox("No records to show.", vbInformation)
            CloseConnection(cnnV3)
            Cursor = Cursors.Default
            Exit Sub
        Else
            ' strCur, filled by CurrencySymbol, is used only in the spend column heading.
            CurrencySymbol(strCur)     'get form db
            With PrnListView1          'field headings
                .PrintReportTitle = text
                Me.Text = text
                .Columns.Add("Cust.ID", 75, HorizontalAlignment.Right)
                .Columns.Add("Name", 170, HorizontalAlignment.Right)
                .Columns.Add("Phone", 120, HorizontalAlignment.Right)
                .Columns.Add("Jobs", 50, HorizontalAlignment.Right)
                .Columns.Add("Total Spend (" & strCur & ")", 100, HorizontalAlignment.Right)
                .Items.Add("")
            End With
            With dstWT.Tables("WTvalueList")
                ' The same class-level currentRow drives this loop, so the error message above
                ' reports whichever value it held from the last list built.
                For currentRow = 0 To .DefaultView.Count - 1
                    strCust = .DefaultView(currentRow).Item("CustID").ToString
                    strName = .DefaultView(currentRow).Item("Name").ToString
                    strPhone = .DefaultView(currentRow).Item("PhoneNumber").ToString
                    strNumJobs = .DefaultView(currentRow).Item("NumJobs").ToString
                    strTotSpend = .DefaultView(currentRow).Item("TotalSpend").ToString

                    row = currentRow + 1
                    With PrnListView1
                        .Items.Add(strCust)                                     'get field vals - add strings to list
                        .Items(row).SubItems.Add(strName)
                        .Items(row).SubItems.Add(strPhone)
                        .Items(row).SubItems.Add(strNumJobs)
                        .Items(row).SubItems.Add(FormatNumber(strTotSpend, 2, TriState.True))

                    End With
                    ' Both totals run over every customer row. TotJobs adds up NumJobs, so
                    ' customers with 3 and 5 jobs give 8.
                    sngTotSpend += CSng(strTotSpend)     'running total
                    TotJobs += CSng(strNumJobs)       'running total
                Next
                With PrnListView1                                              'total for report
                    .Items.Add("")
                    .Items.Add("Total")
                    ' The same indexing as in WTlist: the Total row sits at the customer count +
                    ' 2. The bracket shows currentRow, the number of customer rows listed.
                    .Items(currentRow + 2).SubItems.Add(FormatCurrency(sngTotSpend, -1, TriState.True, TriState.False))
                    .Items(currentRow + 2).SubItems.Add("(" & currentRow & " Jobs)")
                End With
                ' value becomes the currency total followed by the job sum, for example the total
                ' spend then " (8 Jobs).".
                value = (FormatCurrency(sngTotSpend, -1, TriState.True, TriState.False)) & " (" & TotJobs & " Jobs)."
            End With
            ' The caption set from text a few lines up gets the value string appended.
            Text = (Text & " - " & value)

            PrnListView1.PrintReportTitle = "Customers total spend."
            ' The counter labels are emptied rather than hidden; callers hide them separately
            ' through ShowLabels.
            Label1.Text = ""
            Label2.Text = ""
            Label3.Text = ""
            PrnListView1.Focus()
        End If
        CloseConnection(cnnV3)
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Fills the list with moulding rows from cDatabase.sqlSelect, skipping rows whose supplier is
    ''' NO MOULDING or GUEST MOULDING in any letter case. Each kept row gets a value of Price times
    ''' its fifth field when that field is positive, and a Total row follows. Fields are read by
    ''' position, so the query must return MolID, Supplier, Supplier No, Price and a quantity, in
    ''' that order. Errors show a message, and the cursor is reset in Finally.
    ''' </summary>
    Private Sub MolList(ByVal sql As String, ByVal text As String)
        Dim ItemNumber As Integer    'number of records
        Dim totCost As Single   'cost total
        Dim extCost As Single
        Dim strCur As String = ""

        strOldSQL = sql
        CurrencySymbol(strCur)    'get current sym from db
        ' MolList has no counters to show, so the labels are hidden before any rows are added.
        ShowLabels(False)
        Cursor = Cursors.WaitCursor
        Try
            With PrnListView1
                .PrintReportTitle = text
                .Items.Add("")
                .Columns.Add("Mol ID", 80, HorizontalAlignment.Right)
                .Columns.Add("Supplier", 120, HorizontalAlignment.Right)
                .Columns.Add("Supplier No.", 130, HorizontalAlignment.Right)
                .Columns.Add("Price (" & strCur & ")", 70, HorizontalAlignment.Right)
                ' The fifth heading depends on the exact title text. mtsUsed passes this string,
                ' with Used as its fifth field; every other caller gets "Stock (mt)".
                If text = "Mouldings by quantity used" Then
                    .Columns.Add("Used (mt)", 85, HorizontalAlignment.Right)
                Else
                    .Columns.Add("Stock (mt)", 85, HorizontalAlignment.Right)
                End If
                .Columns.Add("Value (" & strCur & ")", 80, HorizontalAlignment.Right)
            End With
            Dim db As New cDatabase
            Dim dt As DataTable = db.sqlSelect(sql)
            Dim count As Integer
            Dim Supp As String
            If Not (dt Is Nothing) Then
                For count = 0 To dt.Rows.Count - 1
                    ' UCase makes the two supplier-name tests case-insensitive; Continue For drops
                    ' the row without advancing ItemNumber.
                    Supp = UCase(dt.Rows(count).Item(1))
                    If Supp = "NO MOULDING" Then
                        Continue For
                    ElseIf Supp = "GUEST MOULDING" Then
                        Continue For
                    Else
                        ' ItemNumber counts only the rows kept, so it, not the DataTable index,
                        ' gives the list position: the k-th kept row sits at k after the spacer.
                        ' Example: if the second table row is NO MOULDING, the third table row
                        ' becomes list item 2.
                        PrnListView1.Items.Add(dt.Rows(count).Item(0))
                        PrnListView1.Items(ItemNumber + 1).SubItems.Add(dt.Rows(count).Item(1)) 'supp name
                        PrnListView1.Items(ItemNumber + 1).SubItems.Add(dt.Rows(count).Item(2)) 'supp code
                        PrnListView1.Items(ItemNumber + 1).SubItems.Add(FormatNumber(dt.Rows(count).Item(3), 2, TriState.True))  'price
                        PrnListView1.Items(ItemNumber + 1).SubItems.Add(dt.Rows(count).Item(4))  'stock
                        ' Only a positive quantity adds to the value. Zero or negative stock shows
                        ' 0.00 and leaves the total unchanged. Example: Price 4.50 and Stock 10
                        ' give 45.00.
                        If CInt(dt.Rows(count).Item(4)) > 0 Then
                            extCost = CSng(dt.Rows(count).Item(3)) * CSng(dt.Rows(count).Item(4))  'current value
                            totCost = totCost + extCost                         'running total
                        Else
                            extCost = 0
                        End If
                        PrnListView1.Items(ItemNumber + 1).SubItems.Add(FormatNumber(extCost, 2, TriState.True))
                        ItemNumber = ItemNumber + 1 'running total of recs
                    End If
                Next
            End If
            'total for report
            PrnListView1.Items.Add("")
            PrnListView1.Items.Add("Total")
            ' The Total row is at ItemNumber + 2, after the spacer, the kept rows and one blank
            ' row; the bracket counts only the kept rows.
            PrnListView1.Items(ItemNumber + 2).SubItems.Add(FormatCurrency(totCost, -1, TriState.True, TriState.False))
            PrnListView1.Items(ItemNumber + 2).SubItems.Add("(" & ItemNumber & " Mouldings)")
            Dim value As String = FormatCurrency(totCost, -1, TriState.True, TriState.False)
            ' The caption reads as the title, the total value and the number of kept rows.
            Me.Text = text & " - " & value & " (" & ItemNumber & " records)"
        Catch exc As Exception
            MsgBox("Unable to populate list." & vbNewLine & exc.Message & vbNewLine & exc.Source, vbInformation)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Streams customers through an OleDbDataReader straight into the list. Fields are read by
    ''' ordinal, so the column order of the Customers table decides what lands where: 0 as the ID, 8
    ''' under FirstName, 1 as Name, 6 as Phone, and 2 and 3 joined as the address. No Total row is
    ''' added.
    ''' </summary>
    Private Sub CustList(ByVal sql As String, ByVal text As String)
        Dim Listitem As ListViewItem
        Dim aReader As OleDbDataReader = Nothing
        Dim aCommand As OleDbCommand = Nothing
        'connect to DB
        If Not cnnV3 Is Nothing Then    'close existing connection
            cnnV3.Close()
        End If
        Try
            DBConnection()
            cnnV3 = New OleDbConnection(DBConnection)
            aCommand = New OleDbCommand(sql, cnnV3)
            cnnV3.Open()
        Catch exc As Exception
            MsgBox("Unable to connect to DataBase." & vbNewLine & exc.Message & vbNewLine & exc.Source)
            ' A connection failure returns before the wait cursor is set, so the cursor is left
            ' unchanged.
            Exit Sub
        End Try
        'populate list
        Cursor = Cursors.WaitCursor
        Try
            With PrnListView1
                .PrintReportTitle = text
                Me.Text = text
                .Items.Add("")
                .Columns.Add("Cust ID", 60, HorizontalAlignment.Right)
                .Columns.Add("FirstName", 30, HorizontalAlignment.Right)
                .Columns.Add("Name", 150, HorizontalAlignment.Right)
                .Columns.Add("Phone", 100, HorizontalAlignment.Right)
                .Columns.Add("Address", 200, HorizontalAlignment.Right)
                aReader = aCommand.ExecuteReader()
                Do While aReader.Read()
                    Listitem = New ListViewItem(aReader(0).ToString())
                    Listitem.SubItems.Add(aReader(8).ToString())
                    Listitem.SubItems.Add(aReader(1).ToString())
                    Listitem.SubItems.Add(aReader(6).ToString())
                    ' The address column joins fields 2 and 3 with one space, so an empty second
                    ' part leaves a trailing space.
                    Listitem.SubItems.Add(aReader(2).ToString() & " " & aReader(3).ToString())
                    .Items.Add(Listitem)
                Loop
            End With
        Catch exc As Exception
            MsgBox("Unable to populate list." & vbNewLine & exc.Message & vbNewLine & exc.Source, vbInformation)
            Exit Sub
        Finally
            ' Finally closes the reader and resets the cursor whether the loop ends normally or
            ' through the Catch, whose Exit Sub still runs this block.
            If aReader IsNot Nothing Then aReader.Close()
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Lists mountboards, reading fields by name, and shows each board in its own colour. Colour
    ''' holds an integer ARGB value; it is used as the row background and written out as R,G,B text,
    ''' and white or black text is picked from LightorDark. No Total row is added, and the caption
    ''' shows the record count.
    ''' </summary>
    Private Sub MountsList(ByVal sql As String, ByVal text As String)
        'Purpose: list of Mountboards
        'Parameters: sql - command
        '                   text - used in LV heading
        Dim intJ As Integer 'current row
        Dim ItemNumber As Integer

        strOldSQL = sql
        Cursor = Cursors.WaitCursor
        Try
            With PrnListView1                                       'create heading columns in ListView
                .PrintReportTitle = text                            'print heading
                Me.Text = text
                .Items.Add("")
                .Columns.Add("Mount ID", 120, HorizontalAlignment.Right)
                .Columns.Add("Supplier", 120, HorizontalAlignment.Right)
                .Columns.Add("Supplier Code", 120, HorizontalAlignment.Right)
                .Columns.Add("Type", 100, HorizontalAlignment.Right)
                .Columns.Add("RGB Colour", 120, HorizontalAlignment.Right)

                Dim db As New cDatabase
                Dim dt As DataTable = db.sqlSelect(sql)
                If Not (dt Is Nothing) Then
                    For intJ = 0 To dt.Rows.Count - 1
                        ' CStr makes the first column plain text, which the double-click handler
                        ' later quotes back into a WHERE clause on MountBd.
                        Dim Listitem As New ListViewItem(CStr(dt.Rows(intJ).Item("MountBd")))
                        Listitem.SubItems.Add(dt.Rows(intJ).Item("Supplier"))
                        Listitem.SubItems.Add(dt.Rows(intJ).Item("SupplierNum"))
                        Listitem.SubItems.Add(dt.Rows(intJ).Item("Type"))
                        ' Color.FromArgb(Integer) unpacks the stored integer into A, R, G and B
                        ' bytes, and only R, G and B are shown. Example: 16711680 gives 255,0,0.
                        Dim c1 As System.Drawing.Color = System.Drawing.Color.FromArgb(CType(dt.Rows(intJ).Item("Colour"), Integer))
                        Listitem.SubItems.Add(c1.R & "," & c1.G & "," & c1.B)
                        Listitem.BackColor = Color.FromArgb(CType(dt.Rows(intJ).Item("Colour"), Integer))
                        ' White text is used when LightorDark returns True for the stored value,
                        ' black otherwise.
                        If LightorDark(dt.Rows(intJ).Item("Colour").ToString()) = True Then
                            Listitem.ForeColor = Color.White
                        Else
                            Listitem.ForeColor = Color.Black
                        End If
                        .Items.Add(Listitem)
                        ItemNumber = ItemNumber + 1
                    Next
                End If

            End With
            ' ItemNumber counts the rows added, so the caption reports the number of mountboards
            ' listed.
            Me.Text = text & " - (" & ItemNumber & " records)"
        Catch exc As Exception
            MsgBox("Unable to populate list." & vbNewLine & exc.Message & vbNewLine & exc.Source, vbInformation)
            Exit Sub
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    '--------------
    'Open a form
    '-------------
    Private Sub LoadWTForm(ByVal sql As String)
        'Purpose: fill strSql then load WTickets form
        strSql = sql                                 'Pass name to global varible 
        ' strSql is assigned before the dialog is constructed, so it already holds this query
        ' while the form is created and shown. The form is disposed once ShowDialog returns, and a
        ' failure while showing it is reported in a message box rather than passed on.
        Dim NewForm As New frmWorkTickets
        Try
            NewForm.StartPosition = FormStartPosition.CenterParent
            NewForm.ShowDialog()
            NewForm.Dispose()
        Catch exc As Exception
            MsgBox("There was a problem loading the WorkTickets form -" & vbNewLine & "Try closing the program and restarting it." & vbNewLine & exc.Message, vbInformation)
        End Try
    End Sub

    Private Sub LoadMouldingForm(ByVal sql As String)
        'Purpose: fill strSql then load Moulding form
        strSql = sql                                 'Pass name to global varible 
        ' Same sequence as LoadWTForm. Focus then goes back to the moulding ID box so another ID
        ' can be typed straight away.
        Dim NewForm As New frmMouldings
        Try
            NewForm.StartPosition = FormStartPosition.CenterParent
            NewForm.ShowDialog()
            NewForm.Dispose()
            tstMol.Focus()
        Catch exc As Exception
            MsgBox("There was a problem loading the Mouldings form -" & vbNewLine & "Try closing the program and restarting it." & vbNewLine & exc.Message, vbInformation)
        End Try
    End Sub

    Private Sub LoadCustomerForm(ByVal sql As String)
        'Purpose: fill strSql then load Customers form
        strSql = sql                                 'Pass name to global varible 
        ' Same sequence as LoadWTForm, for the customer form.
        Dim NewForm As New frmCustomers
        Try
            NewForm.StartPosition = FormStartPosition.CenterParent
            NewForm.ShowDialog()
            NewForm.Dispose()
        Catch exc As Exception
            MsgBox("There was a problem loading the Customers form -" & vbNewLine & "Try closing the program and restarting it." & vbNewLine & exc.Message, vbInformation)
        End Try
    End Sub

    Private Sub LoadMountForm(ByVal sql As String)
        'Purpose: fill strSql then load Mount form
        strSql = sql                                     'Pass name to global varible 
        ' Same sequence as LoadWTForm, for the mountboard form.
        Dim NewForm As New frmMounts
        Try
            NewForm.StartPosition = FormStartPosition.CenterParent
            NewForm.ShowDialog()
            NewForm.Dispose()
        Catch exc As Exception
            MsgBox("There was a problem loading the Mount form -" & vbNewLine & "Try closing the program and restarting it." & vbNewLine & exc.Message, vbInformation)
        End Try
    End Sub

    ' SUB routines to invoke on an event

    Private Sub frmList_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        'Purpose: see Option form for changes to view
        Cursor.Current = Cursors.WaitCursor
        ' RefreshList runs on every activation, including each return from a modal dialog, so the
        ' list follows the current strView and any edits made in that dialog.
        RefreshList()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub frmList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Purpose: reset these global variables
        strView = ""
        strOldSQL = ""
        CloseConnection(cnnV3)
    End Sub

    Private Sub frmList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'Purpose:     form BackColour
        grpList.BackColor = ColorTranslator.FromOle(&HF8E4D8)
        ' DoEvents lets pending messages run, and Activate asks for activation; the Activated
        ' handler is what builds the list.
        Application.DoEvents()
        Me.Activate()
    End Sub

    Private Sub frmList_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        'Purpose: Graphics
        FormGraphics(Me, Me.Width, Me.DisplayRectangle.Height)
    End Sub

    ''' <summary>
    ''' Opens the record behind the double-clicked row in its edit dialog, using the row's first
    ''' column as the key, then rebuilds the list and scrolls back to where it was. The key is a
    ''' ticket number, customer ID, moulding ID or mountboard name, depending on strView.
    ''' </summary>
    Private Sub PrnListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrnListView1.DoubleClick
        'Purpose:     View or change currently listed records on Double-click
        'Last Modified: 20-04-14         05/07/16
        Dim Index As Integer    'get index number of selected record
        Dim ThisRecord As ListViewItem
        Dim sql As String = ""
        Dim recToChange As String = ""
        ' The builders show the wait cursor while filling, and a double-click during that time is
        ' ignored.
        If Cursor = Cursors.WaitCursor Then Exit Sub                                'not ready for input
        ThisRecord = PrnListView1.SelectedItems.Item(0)
        ' The index of the top visible row is saved before any rebuild so the list can be scrolled
        ' back to the same place at the end.
        Index = PrnListView1.Items.IndexOf(PrnListView1.TopItem)
        recToChange = ThisRecord.SubItems.Item(0).Text                              'get criteria record field "Work record ID ," Supplier code, Moulding code, CustID... it varies according to the view 
        ' Spacer rows have an empty first column and total rows have "Total"; neither stands for a
        ' record.
        If recToChange = "" Or recToChange = "Total" Then                           'new/empty record
            MsgBox("Please select a valid record.", vbInformation)
            Exit Sub
        End If
        Select Case strView
            Case "MouldingsNeeded"                           'moulding orders have to be done
                ' In the needed-mouldings view, the key is a moulding ID, and every unfinished
                ' ticket using it as MolID is opened.
                sql = "SELECT WorkTickets.*, Customers.* FROM Customers INNER JOIN WorkTickets " & _
                 "ON Customers.CustID = WorkTickets.CustID" & _
                 " WHERE WorkTickets.Completed = " & 0 & " AND WorkTickets.MolID = '" & _
                 Replace(recToChange, "'", "''") & "'"
                Application.DoEvents()
                LoadWTForm(sql)

            Case "WorkTickets", "WorkForCompletion", "WorkForCollection", "WorkItemsSundries", _
            "WorkItemsGlass", "WorkItemsMount", "WorkItemsMoulding", "WorkItemsLocation"
                ' Val reads the leading digits of the key, so "123" becomes 123 and the WHERE
                ' clause compares numbers, with no quotes needed. Text with no leading digits
                ' becomes 0.
                sql = "SELECT WorkTickets.*, Customers.* FROM Customers INNER JOIN WorkTickets " & _
                        "ON Customers.CustID = WorkTickets.CustID" & _
                        " WHERE WorkTicketID =" & Val(recToChange) & ""
                Application.DoEvents()
                LoadWTForm(sql)

            Case "WTval"
                ' In the customer-value view, the first column is CustID, so all of that
                ' customer's tickets are opened, ordered by DateReceived.
                sql = "SELECT WorkTickets.*, Customers.* FROM Customers INNER JOIN WorkTickets " & _
                        "ON Customers.CustID = WorkTickets.CustID" & _
                        " WHERE WorkTickets.CustID =" & Val(recToChange) & " ORDER BY DateReceived"
                LoadWTForm(sql)
                RefreshList()

            Case "Mouldings", "LowMouldingStock", "MolSupplier", "AllMouldings", "MolUsed"             '2/08/09
                ' In the moulding views, the key is the MolID text, with quotes doubled inside the
                ' literal.
                sql = "SELECT * FROM Mouldings WHERE MolID ='" & Replace(recToChange, "'", "''") & "'"
                LoadMouldingForm(sql)
                RefreshList()
            Case "Customers"
            Case "Mounts"
                sql = "SELECT * FROM MountBd WHERE MountBd = '" & Replace(recToChange, "'", "''") & "'"
                LoadMountForm(sql)
                RefreshList()
        End Select
        ' Restores the scroll position saved before the dialog, using the rebuilt list.
        PrnListView1.TopItem = PrnListView1.Items.Item(Index)
    End Sub

    Private Sub CloseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        Try
            ' Printing is left to PrnListView1; any exception is shown as a message rather than
            ' ending the program.
            PrnListView1.Print()
        Catch exc As Exception
            MsgBox("Unable to print." & vbNewLine & exc.Message, vbInformation)
        End Try
    End Sub

    'WorkTicket views on the menu
    Private Sub WorkForCompletionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WorkForCompletionToolStripMenuItem.Click

        ' Uses the same filter as RefreshList's WorkForCompletion branch, but with named columns
        ' and a shorter sort. strView is set after WTlist, so the next activation rebuilds through
        ' RefreshList's version.
        strSQLView = "SELECT WorkTickets.WorkTicketID, WorkTickets.Cost, WorkTickets.Rebate, WorkTickets.Description, " & _
                        "WorkTickets.DateCollected, WorkTickets.Completed, WorkTickets.Collected, " & _
                        "WorkTickets.Quantity, Customers.Name, Customers.PhoneNumber FROM Customers INNER JOIN WorkTickets " & _
                        "ON Customers.CustID = WorkTickets.CustID WHERE WorkTickets.Completed = " & 0 & " " & _
                        "AND WorkTickets.Collected = " & 0 & " ORDER BY WorkTickets.DateCollected, Customers.Name, " & _
                        "WorkTicketID"

        ' ListView.Clear removes the columns as well as the items, and WTlist adds the columns
        ' again; without this, the headings would be added twice.
        PrnListView1.Clear()
        WTlist(strSQLView, " Work Tickets - still for completion.", strValue)
        strView = "WorkForCompletion"
        ' WTlist has set the caption to the title, and the grand total is appended here.
        Me.Text = Me.Text & " - " & strValue
        PrnListView1.PrintReportTitle = "Work for Completion."
    End Sub

    Private Sub WorkForCollectionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WorkForCollectionToolStripMenuItem.Click
        ' Same sequence as the completion view, with Completed = -1 for finished work not yet
        ' collected.
        strSQLView = "SELECT WorkTickets.WorkTicketID, WorkTickets.Cost, WorkTickets.Rebate, WorkTickets.Description, " & _
                "WorkTickets.DateCollected, WorkTickets.Completed, WorkTickets.Collected, " & _
                "WorkTickets.Quantity, Customers.Name, Customers.PhoneNumber FROM Customers INNER JOIN WorkTickets " & _
                "ON Customers.CustID = WorkTickets.CustID WHERE WorkTickets.Completed = " & -1 & " " & _
                "AND WorkTickets.Collected = " & 0 & " ORDER BY WorkTickets.DateCollected, Customers.Name, " & _
                "WorkTicketID"

        PrnListView1.Clear()
        WTlist(strSQLView, " Work Tickets - still for collection.", strValue)
        strView = "WorkForCollection"
        Me.Text = Me.Text & " - " & strValue
        PrnListView1.PrintReportTitle = "Work for Collection."
    End Sub

    'Moulding views on menu
    Private Sub TotalStockToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TotalStockToolStripMenuItem.Click
        ' Lists every moulding, current or not. This is the only moulding view besides mtsMolID
        ' with no [Current] filter.
        strSQLView = "SELECT MolID,Supplier, [Supplier No], Price, Stock" & _
        " FROM Mouldings ORDER BY Supplier, MolID"
        PrnListView1.Clear()
        MolList(strSQLView, " All Moulding records")
        grpList.Text = "Mouldings List "
        PrnListView1.PrintReportTitle = "All Moulding records & Value."
        strView = "AllMouldings"
    End Sub

    ''' <summary>
    ''' The threshold is read again here, so a setting changed while the form is open takes effect.
    ''' A level of 0 is treated as switched off, and the list is left unchanged.
    ''' </summary>
    Private Sub LowStockToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LowStockToolStripMenuItem.Click
        Dim Level As Integer
        Dim xList As xmlReg = New xmlReg(True)
        Level = xList.GetSetting("User", "Options", "LowStock", "3") 'get low moulding stock level
        If Level = 0 Then
            MsgBox("Low stock level not in use." & vbNewLine & "To setup - go to the 'Options' menu.", vbInformation)
            Exit Sub
        End If
        strView = "LowMouldingStock"
        ' Example: with Level 2, current mouldings with Stock 0, 1 or 2 are listed.
        strSQLView = "SELECT MolID,Supplier, [Supplier No], Price, Stock" & _
         " FROM Mouldings  WHERE Stock <= " & Level & " AND [Current] = " & -1 & " ORDER BY Supplier, MolID"
        PrnListView1.Clear()
        MolList(strSQLView, " Mouldings with Low Stock")
        grpList.Text = "Mouldings List "
        PrnListView1.PrintReportTitle = "Mouldings with Low Stock."
    End Sub

    ''' <summary>
    ''' In the work-ticket views, opens the find dialog. In the moulding views, opens the moulding
    ''' typed in tstMol after rejecting empty text, GUEST and any ID that ValidateMolID refuses.
    ''' Other views do nothing here, and every path that gets past the checks ends by rebuilding the
    ''' list.
    ''' </summary>
    Private Sub mtsFindWT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mtsFindWT.Click
        Select Case strView
            Case "WorkTickets", "WorkForCollection", "WorkForCompletion"         'find WorkTicket & display
                Dim frm1 As New frmSQL
                Try
                    frm1.StartPosition = FormStartPosition.CenterParent
                    frm1.ShowDialog()
                    frm1.Dispose()

                Catch exc As Exception
                    MsgBox("Unable to load the 'Find WorkTicket' form." & vbNewLine & exc.Message, vbInformation)
                End Try
            Case "Mouldings", "LowMouldingStock", "MolSupplier", "AllMouldings", "MouldingsNeeded", "MolUsed"
                Dim sql As String = ""
                Dim criteria As String = ""
                ' The empty test uses the raw text; the GUEST test and the query below use the
                ' trimmed text.
                If tstMol.Text = "" Then
                    MsgBox("Please enter a Moulding ID in the yellow box.   ", vbInformation)
                    tstMol.Focus()
                    Exit Sub
                End If
                ' A rejected ID clears the box and returns without rebuilding the list.
                If Trim(tstMol.Text) = "GUEST" Or (ValidateMolID(Trim(tstMol.Text)) = False) Then                   '2/06/09 Make sure its 3-characters; cant be a Guest type
                    tstMol.Clear()
                    tstMol.Focus()
                    Exit Sub
                End If
                criteria = Trim(tstMol.Text)
                sql = "SELECT * FROM Mouldings WHERE MolID ='" & Replace(criteria, "'", "''") & "'"
                LoadMouldingForm(sql)
                tstMol.Clear()
        End Select
        ' Rebuilds the current view so changes made in the dialog show up.
        RefreshList()
    End Sub

    ''' <summary>
    ''' Fills the supplier picker with the distinct supplier names, leaving out GUEST MOULDING and
    ''' NO MOULDING in any letter case, and preselects the first one. After the dialog it lists the
    ''' chosen supplier's mouldings. strMolSupp keeps the choice so RefreshList can rebuild the
    ''' MolSupplier view.
    ''' </summary>
    Private Sub SupplierToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SupplierToolStripMenuItem.Click
        Dim frm1 As New frmSupplier
        Dim n As Integer                            'cbo counter
        Dim strSqlMolSupp As String = ""
        Dim da As cDatabase
        strView = "MolSupplier"
        da = New cDatabase
        Dim dtMolSupp As DataTable = da.sqlSelect("SELECT Supplier FROM Mouldings GROUP BY Supplier")
        If Not (dtMolSupp Is Nothing) Then
            For n = 0 To dtMolSupp.Rows.Count - 1

                ' The two Case branches are empty on purpose, so those names are never added to
                ' the picker.
                Select Case (UCase(dtMolSupp.Rows(n).Item(0)))
                    Case Is = "GUEST MOULDING"
                    Case Is = "NO MOULDING"

                    Case Else
                        frm1.cboSupplier.Items.Add(CStr(dtMolSupp.Rows(n).Item(0)))
                End Select
            Next
        Else
            MsgBox("No records in database.", vbInformation)
            Exit Sub
        End If
        ' The picker starts on the first supplier name added, which becomes the default if the
        ' user just confirms.
        frm1.cboSupplier.Text = frm1.cboSupplier.Items.Item(0).ToString()
        frm1.ShowDialog()
        PrnListView1.Clear()
        ' The choice is kept in strMolSupp before the dialog is disposed; the query below quotes
        ' it with its quotes doubled.
        strMolSupp = frm1.cboSupplier.SelectedItem.ToString()
        strSqlMolSupp = "SELECT MolID,Supplier, [Supplier No], Price, Stock" & _
                " FROM Mouldings  WHERE Supplier = '" & Replace(frm1.cboSupplier.SelectedItem.ToString(), "'", "''") & _
                "'" & "ORDER BY MolID"
        frm1.Dispose()
        MolList(strSqlMolSupp, " " & strMolSupp & " mouldings")
    End Sub

    ''' <summary>
    ''' Opens the edit form that fits the current kind of view and clicks its add button once the
    ''' form is shown, so the dialog opens straight on a new record. strSql is set first to the
    ''' whole table, in the order that view uses. In the work-ticket and customer-value views,
    ''' nothing happens.
    ''' </summary>
    Private Sub mtsNewRecord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mtsNewRecord.Click
        Select Case strView
            Case "Mouldings", "LowMouldingStock", "MolSupplier", "AllMouldings", "MouldingsNeeded", "MolUsed"
                strSql = "SELECT * FROM Mouldings ORDER BY Supplier, MolID"
                Dim frm1 As New frmMouldings
                Try
                    frm1.StartPosition = FormStartPosition.CenterScreen
                    ' Shown as a dialog of this list, which is rebuilt when it is reactivated.
                    AddHandler frm1.Shown, Sub() frm1.gbtAdd.PerformClick()          'activate the add btn
                    frm1.ShowDialog()
                    frm1.Dispose()
                Catch exc As Exception
                    MsgBox("There was a problem loading the Mouldings form -" & vbNewLine & "Try closing the program and restarting it." & vbNewLine & exc.Message, vbInformation)
                End Try
            Case "Customers"
                strSql = "SELECT * FROM Customers ORDER BY Name"
                Dim frm1 As New frmCustomers
                Try
                    frm1.StartPosition = FormStartPosition.CenterScreen
                    ' The Shown event fires after the form is first displayed, so the add button
                    ' is clicked once the dialog is on screen; the same applies to the other two
                    ' branches.
                    AddHandler frm1.Shown, Sub() frm1.gbtAdd.PerformClick()          'activate the add btn
                    frm1.ShowDialog()
                    frm1.Dispose()
                Catch exc As Exception
                    MsgBox("There was a problem loading the Customers form -" & vbNewLine & "Try closing the program and restarting it." & vbNewLine & exc.Message, vbInformation)
                End Try

            Case "Mounts"
                strSql = "SELECT * FROM MountBd ORDER BY Supplier, MountBd"
                Dim frm1 As New frmMounts
                Try
                    frm1.StartPosition = FormStartPosition.CenterScreen
                    AddHandler frm1.Shown, Sub() frm1.gbtAdd.PerformClick()          'activate the add btn
                    frm1.ShowDialog()
                    frm1.Dispose()
                Catch exc As Exception
                    MsgBox("There was a problem loading the Mount form -" & vbNewLine & "Try closing the program and restarting it." & vbNewLine & exc.Message, vbInformation)
                End Try
        End Select
    End Sub

    Private Sub tstMol_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tstMol.KeyPress
        ' Enter in the moulding ID box runs the find button, which opens that moulding.
        If e.KeyChar = ChrW(Keys.Return) Then
            mtsFindWT.PerformClick()
        End If
    End Sub

    Private Sub tstMol_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tstMol.MouseEnter
        ' Hovering over the box gives it focus, so an ID can be typed without clicking first.
        tstMol.Focus()
    End Sub

    Private Sub mtsUsed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mtsUsed.Click
        ' Lists current mouldings by Used, descending. Used is the fifth field, so MolList's value
        ' column becomes Price times Used, and this exact title makes MolList head that column
        ' "Used (mt)".
        strView = "MolUsed"
        strSQLView = "SELECT MolID,Supplier, [Supplier No], Price, Used FROM Mouldings" & _
            " WHERE [Current] = " & -1 & " ORDER BY Used DESC"
        PrnListView1.Clear()
        MolList(strSQLView, "Mouldings by quantity used")
        PrnListView1.PrintReportTitle = "Mouldings by quantity used."
    End Sub

    Private Sub frmList_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
    End Sub

    Private Sub frmList_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
    End Sub

 
    Private Sub mtsCustVal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mtsCustVal.Click
        strView = "WTval"
        ' Same per-customer totals query as the WTval branch of RefreshList.
        strSQLView = "SELECT COUNT(WorkTickets.WorkTicketID)AS [NumJobs], SUM(WorkTickets.Cost) AS [TotalSpend], " & _
        "Customers.CustID, Customers.Name, Customers.PhoneNumber FROM Customers INNER JOIN WorkTickets " & _
        "ON Customers.CustID = WorkTickets.CustID " & _
        "GROUP BY  Customers.Name, Customers.CustID, Customers.PhoneNumber"

        PrnListView1.Clear()
        ' The empty literal passed for value cannot receive the result; CustWTvalues still appends
        ' the total to the caption itself.
        CustWTvalues(strSQLView, "Customers by value.", "")
        PrnListView1.PrintReportTitle = "Customers by value."
    End Sub

   
    Private Sub gbtClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtClose.Click
        Me.Close()
    End Sub

    Private Sub mtsCurrentMol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mtsCurrentMol.Click
        ' Only mouldings flagged as current, grouped by supplier.
        strView = "Mouldings"
        strSQLView = "SELECT MolID,Supplier, [Supplier No], Price, Stock" & _
         " FROM Mouldings WHERE [Current] = " & -1 & " ORDER BY Supplier, MolID"
        PrnListView1.Clear()
        MolList(strSQLView, " Current Mouldings stocked")
        grpList.Text = "Mouldings List "
        PrnListView1.PrintReportTitle = " Mouldings stocked."
    End Sub

    Private Sub mtsCurrWork_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mtsCurrWork.Click
        'list of current work tickets
        strView = "WorkTickets"
        strSQLView = "SELECT WorkTickets.*, Customers.* FROM Customers INNER JOIN WorkTickets ON Customers.CustID = WorkTickets.CustID" & _
                       " WHERE Collected = " & 0 & " ORDER BY Name, WorkTicketID"

        PrnListView1.Clear()
        WTlist(strSQLView, " Work Tickets - current.", strValue)
        Me.Text = Me.Text & " - " & strValue
        PrnListView1.Focus()
        PrnListView1.PrintReportTitle = "Current Work Tickets."
    End Sub


    ''' <summary>
    ''' Works out how much of each moulding the unfinished tickets need and compares it with stock.
    ''' It gathers the distinct MolID and Mol2ID values of those tickets into one list and removes
    ''' the empty ID, GUEST and the GetZeroID value. For each ID, it reads supplier, width, waste,
    ''' stock and price from Mouldings, totals the need over both columns with MouldingTotal, and
    ''' adds a row coloured red, blue or left as it is. Finally it counts the colours into the three
    ''' labels.
    ''' </summary>
    Private Sub NeededToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeededToolStripMenuItem.Click
        'Purpose: find all uncomplete mouldings & check stock
        'last modified: 05-07-16
        Dim db As New cDatabase
        Dim Item As ListViewItem
        Dim iToOrder As Integer                 'running total of mouldings still needing to order
        Dim iLowStock As Integer
        Dim ArList As ArrayList
        Dim sql As String
        Dim newSql As String
        Dim i As Integer
        Dim x As Integer
        Dim dtMol As DataTable
        Dim dtMol2IDs As DataTable
        Dim molQty As Single                    'total mould used
        Dim width As Integer                    'mould width 
        Dim waste As Integer                    'waste
        Dim Stock As Integer                    'current stock
        Dim intOrder As Integer                 'metres to order
        Dim currPrice As Single                 'mould price    30/04/09]
        Dim strMol2SQL As String                'SQL string
        Dim strMolSQL As String

        Me.Cursor = Cursors.WaitCursor
        ProgNeeded.Visible = True
        Text = " Mouldings Needed - Processing Records"
        ' strView is set first so that reactivation, through RefreshList, clicks this item again
        ' and repeats the whole calculation.
        strView = "MouldingsNeeded"
        PrnListView1.PrintReportTitle = "Mouldings Needed"
        Dim strCur As String = ""
        Call Globals.CurrencySymbol(strCur)
        ShowLabels(True)
        Label1.Text = ""
        Label2.Text = ""
        Label3.Text = ""
        With PrnListView1
            ' Clearing the list removes the old columns; the labels get fixed captions that are
            ' completed with counts at the end.
            .Clear()
            Label1.Text = "To Order"
            Label2.Text = "Low Stock"
            Label3.Text = "Stock Ok"
            .PrintReportTitle = "Mouldings needed."
            .Items.Add("")
            .Columns.Add("Mol ID", 90, HorizontalAlignment.Center)
            .Columns.Add("Supplier", 120, HorizontalAlignment.Center)
            .Columns.Add("Supplier No.", 135, HorizontalAlignment.Center)
            .Columns.Add("Needed", 72, HorizontalAlignment.Center) 'amount required
            .Columns.Add("Available", 72, HorizontalAlignment.Center)  'stock
            .Columns.Add("Order(mt)", 78, HorizontalAlignment.Center) 'metres to order
            .Columns.Add("Cost(" & strCur & ")", 85, HorizontalAlignment.Center)
        End With
        grpList.Text = "Processing records - please wait."
        ArList = New ArrayList
        'make a list of molIDs:
        sql = "SELECT DISTINCT MolID FROM WorkTickets WHERE Completed = " & False & " "
        newSql = "SELECT DISTINCT Mol2ID FROM WorkTickets WHERE Completed = " & False & " "
        dtMol = db.sqlSelect(sql)
        dtMol2IDs = db.sqlSelect(newSql)
        If Not (dtMol Is Nothing) Then         'gets Mouldings from 
            For i = 0 To dtMol.Rows.Count - 1
                ArList.Add(dtMol.Rows(i).Item("MolID"))
            Next
        End If
        If Not dtMol2IDs Is Nothing Then       'gets Mouldings from 'New' database
            For x = 0 To dtMol2IDs.Rows.Count - 1
                ' Contains compares by value, so an ID found in both columns is processed only
                ' once and gets a single row.
                If ArList.Contains(dtMol2IDs.Rows(x).Item("Mol2ID")) = False Then
                    ArList.Add(dtMol2IDs.Rows(x).Item("Mol2ID")) 'only inc if 'Mol2ID' not already on list
                End If
            Next
        End If
        ArList.Remove("") 'just for safety, remove items with no ID; causes prog to hang
        ArList.Remove("GUEST")
        ' GetZeroID supplies a third ID to leave out. With these removed, the progress maximum and
        ' the caption count match the number of rows added below.
        ArList.Remove(GetZeroID())
        ProgNeeded.Maximum = ArList.Count
        Me.Text = " " & ArList.Count & " Mouldings needed for current work."
        Dim SupName As String = ""
        Dim SupID As String = ""
        Dim ThisMolID As String = ""
        Dim newMolID As String = ""
        'Get moulding data:
        For i = 0 To ArList.Count - 1
            ' Each ID becomes the key for one Mouldings lookup and for two ticket queries, one on
            ' each moulding column.
            ThisMolID = ArList.Item(i).ToString
            'check the Mouldings DB:
            sql = "Select Supplier, [Supplier No], Price, Width, Waste, Stock From Mouldings " & _
            "WHERE MolID = '" & ThisMolID & "'"
            dtMol = db.sqlSelect(sql)
            If Not (dtMol Is Nothing) Then
                With dtMol
                    ' Only the first matching Mouldings row is read, so its supplier, width,
                    ' waste, stock and price drive the calculation.
                    SupName = dtMol.Rows(0).Item("Supplier").ToString
                    SupID = dtMol.Rows(0).Item("Supplier No").ToString
                    width = dtMol.Rows(0).Item("Width")
                    waste = dtMol.Rows(0).Item("Waste")
                    Stock = dtMol.Rows(0).Item("Stock")
                    currPrice = dtMol.Rows(0).Item("Price")
                End With
            End If
            strMolSQL = "SELECT Rebate, Quantity from WorkTickets WHERE MolID = '" & ThisMolID & "' AND Completed = False"
            strMol2SQL = "SELECT Rebate, Quantity from WorkTickets WHERE Mol2ID = '" & ThisMolID & "' AND Completed = False"
            ' MouldingTotal is called once for tickets that use this moulding as MolID and once
            ' for those that use it as Mol2ID, and the two results are added. FormatTo2Places then
            ' rounds the sum to two decimals.
            molQty = MouldingTotal(strMolSQL, ThisMolID, width, waste) 'get current total needed (old)
            molQty = molQty + MouldingTotal(strMol2SQL, ThisMolID, width, waste)         'add new total (if any)
            molQty = FormatTo2Places(molQty, 2)
            Stock = Stock + CInt(molQty)
            Dim strOrder As String = ""
            If molQty > Stock Then
                ' intOrder is CInt(molQty) minus Stock, so it works from the rounded quantity.
                ' CInt rounds halves to even: 4.5 becomes 4 and 5.5 becomes 6. A shortfall under
                ' half a metre gives 0. For example, needed 5.2 against Available 5 shows an order
                ' of 0, and the row is not turned red.
                intOrder = Stock - CInt(molQty)
                intOrder = intOrder * -1
                strOrder = intOrder
            Else
                strOrder = "-"
            End If
            ' The columns follow the headings: ID, supplier, supplier code, needed quantity, the
            ' Stock value as now computed, the order, and its cost.
            Item = New ListViewItem(ThisMolID)                       'new record
            Item.SubItems.Add(SupName)
            Item.SubItems.Add(SupID)
            Item.SubItems.Add(molQty)                                'total qty required
            Item.SubItems.Add(Stock)                                 'current stock
            Item.SubItems.Add(strOrder)                              'metres to order
            ' Example with intLow 3: Stock 10 and molQty 8 leave 2, which is 3 or less, so the row
            ' turns blue.
            If Stock - molQty <= intLow Then Item.ForeColor = Blue   'existing order still required; low stock warning
            If Not strOrder = "-" Then                               '2/08/09 Note stock remaining
                ' intOrder is not reset for each moulding. It is read only when strOrder holds
                ' a number, and that is set in the same pass.
                If intOrder > 0 Then Item.ForeColor = Red            'insufficient stock; place order now
            End If
            If strOrder = "-" Then                  '[Modified 13/08/09]
                Item.SubItems.Add(("-"))
            Else
                ' The order cost is the moulding price times the whole metres to order; with Price
                ' 4 and intOrder 3, it shows 12 as currency.
                Item.SubItems.Add(FormatCurrency(currPrice * intOrder, -1, TriState.True, TriState.False))
            End If
            PrnListView1.Items.Add(Item)
            ' The per-moulding texts and the quantity are emptied before the next ID.
            molQty = 0                              'reset for next record
            SupName = ""
            SupID = ""
            ThisMolID = ""
            ' DoEvents after each ID keeps the progress bar and the group text repainting during a
            ' long run.
            ProgNeeded.Value = ProgNeeded.Value + 1
            grpList.Text = "Processing records - please wait. (" & ProgNeeded.Value & "/" & ProgNeeded.Maximum & ")"
            Application.DoEvents()
        Next
        ProgNeeded.Value = 0
        ProgNeeded.Visible = False
        grpList.Text = "Mouldings needed List "
        ' Counts the rows by colour. Spacer and uncoloured rows match neither case, so Stock Ok is
        ' whatever remains of the ID count. Example: 10 IDs with 2 red and 3 blue rows give Stock
        ' Ok 5.
        For Each Item In PrnListView1.Items
            Select Case Item.ForeColor
                Case Color.Blue
                    iLowStock = iLowStock + 1
                Case Color.Red
                    iToOrder = iToOrder + 1
            End Select
        Next
        Label1.Text = "To Order " & iToOrder
        Label2.Text = "Low Stock " & iLowStock
        Label3.Text = "Stock Ok " & ArList.Count - (iToOrder + iLowStock)
        Me.Cursor = Cursors.Default
    End Sub

    'returns the total of this moulding I from current DB
    Private Function MouldingTotal(ByVal sql As String, ByVal molid As String, _
                                   ByVal width As Integer, ByVal waste As Integer) As Single
        'Purpose: Calc quantity of moulding used OR required
        'ModifiedL 12/01/09; encapsulated with cDatabase
        Dim ixRow As Integer
        ' MouldingTotal runs the given query and adds up MolQuantity for each returned ticket,
        ' passing the moulding's width and waste with that ticket's Rebate and Quantity as text. A
        ' Nothing table gives 0.
        Dim strQty As String
        Dim rebate As String
        Dim total As Single

        Dim db As New cDatabase
        Dim dt As DataTable = db.sqlSelect(sql)
        If Not (dt Is Nothing) Then
            For ixRow = 0 To dt.Rows.Count - 1
                rebate = dt.Rows(ixRow).Item("Rebate").ToString
                strQty = dt.Rows(ixRow).Item("Quantity").ToString
                total = total + MolQuantity(molid, width, waste, rebate, strQty)      'add to total for each row                    
            Next
        End If
        Return total
    End Function

    Private Sub SundriesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SundriesToolStripMenuItem.Click
        Dim frm1 As New frmSupplier
        Dim sqlWTvals As String = ""

        'get Sundries from db
        SundriesLabels(frm1.cboSupplier)
        ' SundriesLabels fills the picker, then "Choose" is added and preselected. Whatever is
        ' selected after the dialog becomes strItem and the filter on Other, so leaving "Choose"
        ' searches for that text.
        frm1.cboSupplier.Items.Add("Choose")              '2/08/09
        frm1.cboSupplier.Text = "Choose"
        frm1.Text = "Sundries list"

        frm1.StartPosition = FormStartPosition.CenterParent
        frm1.ShowDialog()
        strItem = frm1.cboSupplier.SelectedItem.ToString()
        frm1.Dispose()
        strSQLView = "SELECT WorkTickets.WorkTicketID, WorkTickets.Cost, WorkTickets.Rebate, WorkTickets.Description, " & _
             "WorkTickets.Quantity, WorkTickets.Other, WorkTickets.DateCollected, WorkTickets.Completed, WorkTickets.Collected, " & _
             "Customers.Name, Customers.PhoneNumber FROM Customers INNER JOIN WorkTickets " & _
             "ON Customers.CustID = WorkTickets.CustID WHERE WorkTickets.Completed = " & 0 & _
             " AND WorkTickets.Collected = " & 0 & " AND WorkTickets.Other LIKE '%" & Replace(strItem, "'", "''") & "%' " & _
             "ORDER BY WorkTickets.DateCollected, Customers.Name"
        PrnListView1.Clear()
        WTlist(strSQLView, " Work Tickets - still for completion with " & strItem, strValue)
        ' strView is set after WTlist so that RefreshList can rebuild this filtered view from
        ' strItem on the next activation.
        strView = "WorkItemsSundries"
        Me.Text = Me.Text & " - " & strValue
        PrnListView1.PrintReportTitle = "Work for Completion with " & strItem
    End Sub

    Private Sub GlassTypeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GlassTypeToolStripMenuItem.Click
        Dim frm1 As New frmSupplier
        Dim sqlWTvals As String = ""

        'get Glass from db
        GlassLabels(frm1.cboSupplier, frm1.cboSupplier.Text)
        frm1.Text = "Glass types"

        frm1.StartPosition = FormStartPosition.CenterParent
        frm1.ShowDialog()
        strItem = frm1.cboSupplier.SelectedItem.ToString()
        frm1.Dispose()
        strSQLView = "SELECT WorkTickets.WorkTicketID, WorkTickets.Cost, WorkTickets.Rebate, WorkTickets.Description, " & _
             "WorkTickets.Glass, WorkTickets.Quantity, WorkTickets.DateCollected, WorkTickets.Completed, WorkTickets.Collected, Customers.Name, " & _
             "Customers.PhoneNumber FROM Customers INNER JOIN WorkTickets " & _
             "ON Customers.CustID = WorkTickets.CustID WHERE WorkTickets.Completed = " & 0 & _
             " AND WorkTickets.Collected = " & 0 & " AND WorkTickets.Glass LIKE '%" & Replace(strItem, "'", "''") & "%' " & _
             "ORDER BY WorkTickets.DateCollected, Customers.Name"

        PrnListView1.Clear()
        WTlist(strSQLView, " Work Tickets - still for completion with " & strItem, strValue)
        strView = "WorkItemsGlass"
        Me.Text = Me.Text & " - " & strValue
        PrnListView1.PrintReportTitle = "Work for Completion with " & strItem
    End Sub

    Private Sub MountTypeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MountTypeToolStripMenuItem.Click
        Dim frm1 As New frmSupplier
        Dim sqlWTvals As String = ""

        'get Mount from db
        MountLabels(frm1.cboSupplier, frm1.cboSupplier.Text)
        frm1.Text = "Mount Types"

        frm1.StartPosition = FormStartPosition.CenterParent
        frm1.ShowDialog()
        strItem = frm1.cboSupplier.SelectedItem.ToString()
        frm1.Dispose()
        strSQLView = "SELECT WorkTickets.WorkTicketID, WorkTickets.Cost, WorkTickets.Rebate, WorkTickets.Description, " & _
             "WorkTickets.Mount, WorkTickets.Quantity, WorkTickets.DateCollected, WorkTickets.Completed, WorkTickets.Collected, Customers.Name, " & _
             "Customers.PhoneNumber FROM Customers INNER JOIN WorkTickets " & _
             "ON Customers.CustID = WorkTickets.CustID WHERE WorkTickets.Completed = " & 0 & _
             " AND WorkTickets.Collected = " & 0 & " AND WorkTickets.Mount LIKE '%" & Replace(strItem, "'", "''") & "%' " & _
             "ORDER BY WorkTickets.DateCollected, Customers.Name"

        PrnListView1.Clear()
        WTlist(strSQLView, " Work Tickets - still for completion with " & strItem, strValue)
        strView = "WorkItemsMount"
        Me.Text = Me.Text & " - " & strValue
        PrnListView1.PrintReportTitle = "Work for Completion with " & strItem
    End Sub

    Private Sub MouldingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MouldingToolStripMenuItem.Click
        Dim frm1 As New frmSupplier
        Dim sqlWTvals As String = ""

        'get MolID from the user
        With frm1
            ' The picker list is hidden and a text box is shown instead, so the user types the
            ' moulding ID.
            .cboSupplier.Visible = False
            .txtMolItem.Visible = True
            .Text = "Enter Moulding Id"
            .StartPosition = FormStartPosition.CenterParent
            .ShowDialog()
        End With

        ' The typed ID is trimmed and matched exactly against MolID here. An empty box gives MolID
        ' = '', which matches only tickets stored with an empty ID.
        strItem = Trim(frm1.txtMolItem.Text)
        frm1.Dispose()
        strSQLView = "SELECT WorkTickets.WorkTicketID, WorkTickets.Cost, WorkTickets.Rebate, WorkTickets.Description, " & _
             "WorkTickets.MolID, WorkTickets.Quantity, WorkTickets.DateCollected, WorkTickets.Completed, WorkTickets.Collected, Customers.Name, " & _
             "Customers.PhoneNumber FROM Customers INNER JOIN WorkTickets " & _
             "ON Customers.CustID = WorkTickets.CustID WHERE WorkTickets.Completed = " & 0 & _
             " AND WorkTickets.Collected = " & 0 & " AND WorkTickets.MolID = '" & Replace(strItem, "'", "''") & "' " & _
             "ORDER BY WorkTickets.DateCollected, Customers.Name"

        PrnListView1.Clear()
        WTlist(strSQLView, " Work Tickets - still for completion with " & strItem, strValue)
        strView = "WorkItemsMoulding"
        grpList.Text = "WorkTicket List "
        Me.Text = Me.Text & " - " & strValue
        PrnListView1.PrintReportTitle = "Work for Completion with " & strItem
    End Sub

    Private Sub mtsMolID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mtsMolID.Click
        ' Lists all mouldings ordered by ID. strView is set to AllMouldings, whose RefreshList
        ' query orders by Supplier and then MolID.
        strSQLView = "SELECT MolID,Supplier, [Supplier No], Price, Stock" & _
            " FROM Mouldings ORDER BY MolID"
        PrnListView1.Clear()
        MolList(strSQLView, " Moulding records listed by ID")
        grpList.Text = "Mouldings List "
        PrnListView1.PrintReportTitle = "All Moulding records & Value (listed by ID)."
        strView = "AllMouldings"
    End Sub

    Private Sub XLReportToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XLReportToolStripMenuItem1.Click
        'Purpose: report of JOBS to be completed
        strExcelDat = ""           'clear old date
        Dim frm1 As New frmExeclDate
        frm1.StartPosition = FormStartPosition.CenterParent
        frm1.ShowDialog()
        Dim sql As String = "SELECT WorkTickets.WorkTicketID, WorkTickets.MolID, WorkTickets.Mount, " & _
                "WorkTickets.Rebate, WorkTickets.Description, WorkTickets.DateCollected, WorkTickets.Location, " & _
        "Customers.Name, Customers.PhoneNumber FROM Customers INNER JOIN WorkTickets " & _
        "ON Customers.CustID = WorkTickets.CustID WHERE WorkTickets.Completed = " & 0 & _
        " AND WorkTickets.DateCollected LIKE '" & Replace(strExcelDat, "'", "''") & "' ORDER BY WorkTickets.DateCollected, Worktickets.WorkticketID"

        Dim da As OleDbDataAdapter
        Dim dt As DataTable
        CloseConnection(cnnV3)
        cnnV3 = New OleDbConnection(DBConnection)                       'connect to database
        cnnV3.Open()
        Try
            da = New OleDbDataAdapter(sql, cnnV3)                       'get JS data
            dt = New DataTable()
            da.SelectCommand.CommandText = sql                          'assign command text
            Dim cb As New OleDbCommandBuilder(da)                       'create the command builder
            ' The whole matching table is loaded into dt, which CreateExcelReport receives; the
            ' success or failure message depends only on its Boolean result.
            da.Fill(dt)                                                 'get all matching rows
        Catch exc As Exception
            MsgBox("Exception thrown (at XL list)." & vbNewLine & exc.Message & vbNewLine & exc.Source)
            CloseConnection(cnnV3)
            Exit Sub
        End Try

        If CreateExcelReport(dt) Then
            MsgBox("Job Sheet Excel file successfully created on Desktop.", vbInformation)
        Else
            MsgBox("Unable to create Excel Job Sheet file.", vbInformation, "Oops")
        End If
    End Sub

    Private Sub LocationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LocationToolStripMenuItem.Click
        Dim frm As New frmLocation

        'Set list location & get Moulding location from user
        frm.StartPosition = FormStartPosition.CenterParent
        ' The location comes from the dialog's combo text, so a typed value is accepted as well as
        ' a picked one.
        frm.ShowDialog()
        strItem = frm.cboLocation.Text
        frm.Dispose()
        ' An empty location returns before the list is cleared, so the current view stays as it
        ' was.
        If strItem = "" Then Exit Sub

        'get list
        strSQLView = "SELECT WorkTickets.WorkTicketID, WorkTickets.Cost, WorkTickets.Rebate, WorkTickets.Description, " & _
        "WorkTickets.MolID, WorkTickets.Quantity, WorkTickets.DateCollected, WorkTickets.Completed, WorkTickets.Collected, WorkTickets.Location, Customers.Name, " & _
        "Customers.PhoneNumber FROM Customers INNER JOIN WorkTickets " & _
        "ON Customers.CustID = WorkTickets.CustID WHERE WorkTickets.Collected = " & 0 & _
        " AND WorkTickets.Location = '" & Replace(strItem, "'", "''") & "' " & _
        "ORDER BY WorkTickets.DateCollected, Customers.Name"

        ' Location is matched exactly here among uncollected tickets, whether they are completed
        ' or not.
        PrnListView1.Clear()
        WTlist(strSQLView, " Work Tickets - still for completion at Location - " & strItem, strValue)
        strView = "WorkItemsLocation"
        grpList.Text = "WorkTicket List "
        Me.Text = Me.Text & " - " & strValue
        PrnListView1.PrintReportTitle = "Work for Completion at Location " & strItem
    End Sub


End Class
