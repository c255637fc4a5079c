''' <summary>
''' Maintains customer records on a form: GetData loads the Customers table into tblCust, and
''' FillBoxes shows the row at currentRow in the text boxes and calls FillStats for that customer's
''' totals from WorkTickets. opMode holds "", "Add" or "Edit". Add and Edit save the four navigation
''' button states into blEn, lock the button groups and turn the Tag "2" boxes yellow and editable;
''' Save or Cancel undo this. Save inserts through a command-builder adapter or updates through a
''' parameterised command, then reloads the table; Delete runs a DELETE and reloads. Edit and Delete
''' read the customer ID back from the tab caption that FillBoxes writes, and the form refuses to
''' close while opMode is Add or Edit.
''' </summary>
Public Class frmCustomers

    ''' <summary>
    ''' Empty when idle, "Add" or "Edit" while data entry is under way; FormClosing and
    ''' gbtSave_Click branch on these exact strings.
    ''' </summary>
    Dim opMode As String
    ''' <summary>
    ''' Adapter and dataset filled by GetSaveData; the Edit branch of gbtSave_Click also assigns
    ''' this field, while the Add branch declares a local of the same name that hides it.
    ''' </summary>
    Dim dadCustomers As OleDb.OleDbDataAdapter
    Dim dstCustomers As DataSet
    ''' <summary>
    ''' Rows shown on the form, replaced whenever GetData runs; navigation and FillBoxes index it
    ''' with currentRow.
    ''' </summary>
    Private tblCust As DataTable
    ''' <summary>
    ''' Zero-based index into tblCust.Rows of the record on screen; GetData and GetSaveData reset it
    ''' to 0.
    ''' </summary>
    Private currentRow As Integer
    Dim strRecord As String
    ''' <summary>
    ''' Enabled states of First, Back, Next and Last, in that order, captured by Add and Edit and
    ''' written back at the end of Save.
    ''' </summary>
    Dim blEn(3) As Boolean

    Private Sub LockButtons()

        ' Save and Cancel stay usable only if they sit outside grpButtons and grpNavBtns, because
        ' a child of a disabled container cannot be clicked.
        grpButtons.Enabled = False
        grpNavBtns.Enabled = False
        gbtSave.Enabled = True
        gbtCancel.Enabled = True

    End Sub

    Private Sub UnLockButtons()

        grpButtons.Enabled = True
        grpNavBtns.Enabled = True
        gbtSave.Enabled = False
        gbtCancel.Enabled = False


    End Sub

    Private Sub EmptyBoxes()

        ' Leaves the prefix with no number, so the ID read by Mid from position 11 is blank until
        ' a record is shown or saved.
        tabCustRecord.Text = "Cust. ID - "
        txtName.Clear()
        txtInitial.Clear()
        txtStreet.Clear()
        txtTown.Clear()
        txtPostcode.Clear()
        txtPhone.Clear()
        txtNotes.Clear()
        txtTitle.Clear()
        txtEMail.Clear()


    End Sub

    Private Sub EmptyStats()
        lblAvRes.Text = ""
        lblDateRes.Text = ""
        lblJobsRes.Text = ""
        lblTotRes.Text = ""
        lblEarlRes.Text = ""

    End Sub

    Private Sub WhiteBoxes()

        Dim c As Control

        ' Only TextBoxes placed directly in grpCustomer are visited, and of those only ones whose
        ' Tag is "2" are locked and whitened.
        For Each c In grpCustomer.Controls
            If TypeOf c Is TextBox Then
                Dim txt As TextBox

                txt = c
                If txt.Tag Is "2" Then
                    txt.BackColor = Color.White
                    txt.ReadOnly = True
                End If
            End If
        Next c

    End Sub


    Private Sub YellowBoxes()

        Dim c As Control

        ' Mirror of WhiteBoxes over the same Tag "2" boxes: yellow background and editable,
        ' marking the fields open for Add or Edit.
        For Each c In grpCustomer.Controls
            If TypeOf c Is TextBox Then
                Dim txt As TextBox

                txt = c
                If txt.Tag Is "2" Then
                    txt.BackColor = Color.Yellow
                    txt.ReadOnly = False
                End If
            End If
        Next c


    End Sub

    Private Sub GetData(ByVal sql As String)
        'getData method
        Dim mydb As New cDatabase

        ' Any earlier table is dropped; the row index goes back to 0, so callers that then call
        ' FillBoxes show the first row of the new result.
        tblCust = mydb.sqlSelect(sql)
        currentRow = 0

    End Sub

    Private Sub GetSaveData(ByVal sql As String)

        ' Closes the shared connection before replacing it, so at most one open connection is held
        ' in cnnV3 by this method.
        If cnnV3 IsNot Nothing Then
            cnnV3.Close()
        End If

        cnnV3 = New OleDb.OleDbConnection(DBConnection())
        cnnV3.Open()

        Try
            'Get data.

            dadCustomers = New OleDb.OleDbDataAdapter(sql, cnnV3)
            dstCustomers = New DataSet()


            dadCustomers.SelectCommand.CommandText = sql
            ' The builder attaches to the adapter, so Update calls on dadCustomers can use
            ' generated INSERT, UPDATE and DELETE statements based on the SELECT text.
            Dim cmdBuildCustomers As New OleDb.OleDbCommandBuilder(dadCustomers)


            dadCustomers.Fill(dstCustomers, "Customers")

            currentRow = 0

        Catch ex As Exception
            ' Failures are reported in a message box and not rethrown, so callers continue with
            ' whatever the dataset holds.
            MsgBox("Exception thrown." & ControlChars.NewLine & ex.Message & ControlChars.NewLine & ex.Source)
        End Try

    End Sub

    Private Sub FillStats(ByVal id As Integer)

        Dim intJobsRes As Integer
        Dim sngTotCost As Single
        Dim sngAverage As Single
        Dim datEarliest As DateTime
        Dim datLatest As DateTime
        Dim mydb As New cDatabase
        Dim sql As String
        Dim tblJob As DataTable
        Dim i As Integer

        ' Takes only cost and receipt date for this customer's tickets; all figures below are
        ' computed in memory from these two columns.
        sql = "SELECT Cost, DateReceived FROM WorkTickets WHERE CustID = " & id & ""

        tblJob = mydb.sqlSelect(sql)

        ' With no table returned, the labels are blanked so they do not keep the previous
        ' customer's figures.
        If tblJob Is Nothing Then
            EmptyStats()
            Exit Sub
        End If

        intJobsRes = tblJob.Rows.Count
        datLatest = Now.AddYears(-50)
        datEarliest = Now()

        ' The start values of fifty years back and now give way to any job dated between them.
        For i = 0 To tblJob.Rows.Count - 1
            ' Example: two tickets costing 10 and 30 give a total of 40 and, with intJobsRes = 2,
            ' an average of 20.
            sngTotCost = sngTotCost + CSng(tblJob.Rows(i)("Cost"))
            If CDate(tblJob.Rows(i)("DateReceived")) > datLatest Then
                datLatest = CDate(tblJob.Rows(i)("DateReceived"))
            End If

            If CDate(tblJob.Rows(i)("DateReceived")) < datEarliest Then
                datEarliest = CDate(tblJob.Rows(i)("DateReceived"))
            End If

        Next

        ' Single-precision division of the summed cost by the ticket count.
        sngAverage = sngTotCost / intJobsRes

        lblJobsRes.Text = intJobsRes
        ' FormatCurrency uses the default number of decimals, shows a leading zero for values
        ' under one and marks negatives with a minus sign, not parentheses.
        lblTotRes.Text = FormatCurrency(sngTotCost, , TriState.True, TriState.False)
        lblAvRes.Text = FormatCurrency(sngAverage, , TriState.True, TriState.False)
        ' Dates are written day first with a fixed pattern, so they appear the same under any
        ' regional date setting.
        lblDateRes.Text = datLatest.ToString("dd/MM/yyyy")
        lblEarlRes.Text = datEarliest.ToString("dd/MM/yyyy")

    End Sub

    Private Sub FillBoxes()

        Dim r As Integer
        With tblCust
            ' Row count decides navigation: an empty table stops with a message and leaves the
            ' boxes as they were, and a single row disables the navigation group.
            Select Case .Rows.Count
                Case 0 ' No records.
                    MsgBox("No records in Customers datatable.", MsgBoxStyle.Information)
                    Exit Sub   'all stop - no records
                Case 1 ' Only one record, therefore first=Last.
                    grpNavBtns.Enabled = False  'Only this test affects navigation buttons.
                Case Else
                    grpNavBtns.Enabled = True

            End Select

            For r = 0 To .Rows.Count - 1

                tabCustRecord.Text = .Rows(r)("CustID").ToString()
            Next



            ' Item(0) is taken as the customer ID here and in FillStats below; Edit and Delete
            ' later read it back from this caption at character 11.
            tabCustRecord.Text = "Cust. ID - " & .Rows(currentRow).Item(0).ToString()
            txtName.Text = .Rows(currentRow).Item("Name").ToString
            ' Names saved by Add have their apostrophes doubled, so a stored "O''Brien" is shown
            ' as "O'Brien".
            txtName.Text = Replace(txtName.Text, "''", "'")
            txtStreet.Text = .Rows(currentRow).Item("StreetAddress").ToString
            txtTown.Text = .Rows(currentRow).Item("City").ToString
            txtPostcode.Text = .Rows(currentRow).Item("PostCode").ToString
            txtPhone.Text = .Rows(currentRow).Item("PhoneNumber").ToString
            txtNotes.Text = .Rows(currentRow).Item("Notes").ToString
            txtInitial.Text = .Rows(currentRow).Item("FirstName").ToString
            txtTitle.Text = .Rows(currentRow).Item("Title").ToString
            txtEMail.Text = .Rows(currentRow).Item("EMail").ToString
            lnkEMail.Text = .Rows(currentRow).Item("EMail").ToString
            ToolTip1.SetToolTip(lnkEMail, lnkEMail.Text)

            If .Rows.Count = 1 Then
                Text = "Customer record."
            Else
                ' Example: with 5 rows and currentRow = 2 the title reads "There are 5 Customer
                ' records.  (3 / 5)".
                Text = "There are " & .Rows.Count & " Customer records.  (" & (currentRow + 1) & " / " & .Rows.Count & ")"
            End If

            ' Stats are refreshed every time a record is shown, so navigation, Cancel, Find and
            ' Delete all update the labels.
            FillStats(CInt(.Rows(currentRow).Item(0)))


        End With
    End Sub

    ''' <summary>
    ''' Returns False only when a match is found and the user answers No; no match, a Yes answer, a
    ''' missing table or an exception all return True so the save goes ahead.
    ''' </summary>
    Private Function CheckName() As Boolean

        'checks that name+number does not already exist, 
        'returns true if OK to continue.
        Dim record As Integer
        Dim msg As Integer
        Dim testNameNumber As String
        Dim existingNameNumber As String
        Dim strPhoneEnd As String
        Dim sql As String

        Dim mydb As cDatabase
        Dim tblCheck As DataTable
        Dim custPhone As String

        Try
            mydb = New cDatabase

            sql = "SELECT Name, PhoneNumber FROM Customers"

            ' Reads every customer's name and phone, so the comparison below runs against the
            ' whole table.
            tblCheck = mydb.sqlSelect(sql) 'method to read DB records

            If tblCheck Is Nothing Then
                Return True
            End If

            With tblCheck
                For record = 0 To .Rows.Count - 1
                    ' A NULL phone becomes "0", the same token used for an empty txtPhone, so a
                    ' new customer without a phone matches a stored one without a phone.
                    If IsDBNull(.Rows(record).Item(1)) Then
                        strPhoneEnd = "0"
                    Else 'take last six digits of the phone number.
                        ' Example: "01234 567890" gives "567890", so the key for Smith is
                        ' "Smith567890"; shorter numbers are used whole.
                        strPhoneEnd = Microsoft.VisualBasic.Right(.Rows(record).Item(1).ToString(), 6)
                    End If
                    existingNameNumber = .Rows(record).Item(0).ToString & strPhoneEnd
                    'custPhone = "0" where no phone number.
                    If txtPhone.Text = "" Then
                        custPhone = "0"
                    Else
                        custPhone = Microsoft.VisualBasic.Right(txtPhone.Text, 6)
                    End If
                    testNameNumber = txtName.Text & custPhone
                    ' The match is case-sensitive and exact, and each matching row prompts
                    ' separately, so several duplicates can produce several questions.
                    If existingNameNumber = testNameNumber Then
                        msg = MsgBox("A record with this Name and Phone Number already exists." & vbCrLf & "Continue?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2)
                        If msg = vbNo Then
                            CheckName = False
                            Exit Function
                        End If
                    End If

                Next record
            End With
        Catch ex1 As Exception
            MsgBox("Problem checking existing name/phone records." & vbCrLf & ex1.Message)

        End Try
        Return True

    End Function

    Private Sub gbtExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtExit.Click

        Close()

    End Sub

    Private Sub frmCustomers_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' Closing mid-entry is cancelled so unsaved Add or Edit work is not lost; Save, Cancel or
        ' Delete must reset opMode to "" first.
        If opMode = "Add" Or opMode = "Edit" Then
            MsgBox("Please finish working on the records before exiting.   ", MsgBoxStyle.Information)
            e.Cancel = True
            Exit Sub
        End If

        CloseConnection(cnnV3)

    End Sub

    Private Sub Customers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' loads form.
        Dim c As Control
        Dim T As TabPage
        Try


            Me.Cursor = Cursors.WaitCursor
            ' Every tab page, and each of its controls tagged "1", get the same background colour.
            For Each T In TabControl1.TabPages
                T.BackColor = ColorTranslator.FromOle(&HF8E4D8)

                For Each c In T.Controls
                    If c.Tag Is "1" Then
                        c.BackColor = ColorTranslator.FromOle(&HF8E4D8)
                    End If

                Next
            Next


            GetData("SELECT * FROM Customers ORDER BY Name, FirstName")
            ' With no table the boxes stay empty, but they are still locked by WhiteBoxes below.
            If Not tblCust Is Nothing Then
                FillBoxes()
            End If

            WhiteBoxes()

            ' Outside data entry the address is shown as a clickable link; Add and Edit swap in
            ' the text box so it can be typed.
            txtEMail.Visible = False
            lnkEMail.Visible = True
            ToolTip1.SetToolTip(Me.lnkEMail, lnkEMail.Text)

            opMode = ""

        Catch ex As Exception
            MsgBox("There was a problem loading the customer form -" & vbCrLf & _
            "Try closing the progam and restarting it." & vbCrLf & ex.Message, MsgBoxStyle.Information)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub txtPhone_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPhone.KeyPress

        'allow only numbers or space.

        Call modFormat.NumbersandSpace(e)

    End Sub

    Private Sub gbtBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtBack.Click
        'fillboxes for previous record
        If tblCust Is Nothing Then
            Exit Sub
        End If

        ' currentRow is passed to the helper, and the check below reads currentRow after the call
        ' to decide whether the start of the list is reached.
        PreviousRecord(currentRow)

        If currentRow = 0 Then
            NavButtons("Start", gbtFirst, gbtBack, gbtNext, gbtLast)
        Else
            NavButtons("mid", gbtFirst, gbtBack, gbtNext, gbtLast)
        End If

        FillBoxes()

    End Sub

    Private Sub gbtNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtNext.Click
        'fillboxes for next Record


        If tblCust Is Nothing Then
            Exit Sub
        End If

        NextRecord(currentRow, tblCust)

        ' Example: with 5 rows, reaching index 4 selects the "Last" button state; any lower index
        ' selects "mid".
        If tblCust.Rows.Count - 1 = currentRow Then
            NavButtons("Last", gbtFirst, gbtBack, gbtNext, gbtLast)
        Else
            NavButtons("mid", gbtFirst, gbtBack, gbtNext, gbtLast)
        End If

        FillBoxes()

    End Sub

    Private Sub gbtAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtAdd.Click

        'adds a new record.

        blEn = New Boolean() {gbtFirst.Enabled, gbtBack.Enabled, gbtNext.Enabled, gbtLast.Enabled}
        LockButtons()
        EmptyBoxes()
        EmptyStats()

        YellowBoxes()
        LockButtons()

        gbtCancel.Enabled = True
        gbtSave.Enabled = True

        Text = "Adding a new Record."

        opMode = "Add"
        txtName.Focus()
        lnkEMail.Visible = False
        txtEMail.Visible = True
        ToolTip1.SetToolTip(Me.lnkEMail, lnkEMail.Text)

    End Sub

    ''' <summary>
    ''' Unlike Add, the boxes keep the current record's values, so Save writes them back under the
    ''' ID shown in the caption.
    ''' </summary>
    Private Sub gbtEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtEdit.Click
        'edits current record

        blEn(0) = gbtFirst.Enabled
        blEn(1) = gbtBack.Enabled
        blEn(2) = gbtNext.Enabled
        blEn(3) = gbtLast.Enabled

        LockButtons()
        YellowBoxes()
        gbtCancel.Enabled = True
        gbtSave.Enabled = True

        txtName.Focus()
        lnkEMail.Visible = False
        txtEMail.Visible = True
        Text = "Editing current Record."
        opMode = "Edit"

    End Sub

    Private Sub gbtCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtCancel.Click
        'cancel data entry.
        Dim msg As Integer
        ' DefaultButton2 makes No the default, so pressing Enter keeps the work in progress.
        msg = MsgBox("Cancel current work?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2)
        If msg = vbNo Then
            Exit Sub
        End If


        WhiteBoxes()
        UnLockButtons()
        ' Refilling from tblCust at currentRow discards the typed values; for Add this brings back
        ' the record shown before Add was pressed.
        FillBoxes()
        txtEMail.Visible = False
        lnkEMail.Visible = True

        opMode = ""

        Text = "There are " & tblCust.Rows.Count & " Customer records.  (" & (currentRow + 1) & " / " & tblCust.Rows.Count & ")"
    End Sub

    Private Sub gbtSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtSave.Click
        'Save records added or working-edited.
        'Update the database, i.e. write temporary data to the database.
        'tblCust is the datatable holding the Customers information.
        'need a dataAdapter to copy rows from the temporary table to the actual DB.
        'construct adapter (temporary Table)
        Dim CrecID As Integer
        Dim ctName As String
        Dim ctStreet As String
        Dim ctTown As String
        Dim ctPostcode As String
        Dim ctPhone As String
        Dim ctNotes As String
        Dim ctTitle As String
        Dim ctInitial As String
        Dim ctEmail As String


        ' An address that fails the check only produces a warning; the save still continues with
        ' the text as typed.
        If Trim(txtEMail.Text) <> "" Then
            If Not EmailAddressCheck(txtEMail.Text) Then
                MsgBox("Is Email address correct?", MsgBoxStyle.Information, "Check Email.")
            End If
        End If

        If opMode = "Add" Then
            'add new customer record.
            If Trim(txtStreet.Text) = "" And Trim(txtPhone.Text) = "" Then
                MsgBox("More details are needed to save this record.", MsgBoxStyle.Information)
                gbtCancel.PerformClick()
                Exit Sub
            End If

            ' CheckName returns False only when the user declines to keep a duplicate name plus
            ' phone pair.
            If Not CheckName() Then
                'name and phone no. exist.
                gbtCancel.PerformClick()
                Exit Sub
            End If

            Dim strCustomers As String
            Dim connCustomers As OleDb.OleDbConnection
            Dim dadCustomers As OleDb.OleDbDataAdapter
            Dim cmdBuildCustomers As OleDb.OleDbCommandBuilder
            Dim dst As DataSet
            Dim dtb As DataTable
            Dim rowAdd As DataRow

            strCustomers = "SELECT * FROM Customers ORDER BY Name"

            connCustomers = New OleDb.OleDbConnection(DBConnection())
            connCustomers.Open()

            dadCustomers = New OleDb.OleDbDataAdapter(strCustomers, connCustomers)
            dadCustomers.SelectCommand = New OleDb.OleDbCommand(strCustomers, connCustomers)

            cmdBuildCustomers = New OleDb.OleDbCommandBuilder(dadCustomers)

            dst = New DataSet
            ' The whole Customers table is loaded so the builder has the schema and the new row
            ' can be added to a filled DataTable.
            dadCustomers.Fill(dst, "Customers")

            dtb = dst.Tables("Customers")

            'insert command for new record

            dadCustomers.InsertCommand = cmdBuildCustomers.GetInsertCommand

            'dataRow variable to add as new row in datatable
            rowAdd = dtb.NewRow

            'populate the new rowAdd with values from the form

            rowAdd(1) = Replace(txtName.Text, "'", "''")
            rowAdd(2) = txtStreet.Text
            rowAdd(3) = txtTown.Text
            rowAdd(4) = txtPostcode.Text
            rowAdd(5) = txtTitle.Text
            rowAdd(6) = txtPhone.Text
            rowAdd(7) = txtNotes.Text
            rowAdd(8) = ""
            rowAdd(9) = txtEMail.Text
            rowAdd(10) = txtInitial.Text

            Try
                dtb.Rows.Add(rowAdd)
                ' Update sends only rows whose state is Added, which here is just rowAdd.
                dadCustomers.Update(dst, "Customers")
                MsgBox("New Record (" & txtName.Text & ") added.", MsgBoxStyle.Information)
                ' The caption gets the highest CustID after the insert, so a following Edit or
                ' Delete acts on that ID.
                tabCustRecord.Text = "Cust. ID - " & New cDatabase().sqlSelect("SELECT MAX(CustID) FROM Customers").Rows(0).Item(0).ToString()

            Catch ex1 As Exception
                MsgBox("Unable to save to DataBase." & vbCrLf _
                       & ex1.Message & vbCrLf & ex1.Source, MsgBoxStyle.Exclamation)
            Finally
                'Must close the connection here.
                CloseConnection(connCustomers)
            End Try
        End If


        If opMode = "Edit" Then

            'edit selected row to new values.

            CrecID = Val(Mid(tabCustRecord.Text, 11))
            ctName = txtName.Text
            ctStreet = txtStreet.Text
            ctTown = txtTown.Text
            ctPostcode = txtPostcode.Text
            ctPhone = txtPhone.Text
            ctNotes = txtNotes.Text
            ctInitial = txtInitial.Text
            ctTitle = txtTitle.Text

            ctEmail = txtEMail.Text
            'code to write temp. values back to the Database

            strCustSql = "UPDATE Customers SET Name = ?," & "StreetAddress = ?" _
                        & ",City = ?,PostCode = ?,Title = ?" _
                        & ",PhoneNumber = ?,Notes = ?,EMail = ?" _
                        & ",FirstName = ?  WHERE CustID = " & CrecID & ""

            cnnV3 = New OleDb.OleDbConnection(DBConnection())
            cnnV3.Open()

            Dim cmdUpdate As New OleDb.OleDbCommand(strCustSql, cnnV3)
            cmdUpdate.Parameters.AddWithValue("Name", ctName)
            cmdUpdate.Parameters.AddWithValue("StreetAddress", ctStreet)
            cmdUpdate.Parameters.AddWithValue("City", ctTown)
            cmdUpdate.Parameters.AddWithValue("PostCode", ctPostcode)
            cmdUpdate.Parameters.AddWithValue("Title", ctTitle)
            cmdUpdate.Parameters.AddWithValue("PhoneNumber", ctPhone)
            cmdUpdate.Parameters.AddWithValue("Notes", ctNotes)
            cmdUpdate.Parameters.AddWithValue("EMail", ctEmail)
            cmdUpdate.Parameters.AddWithValue("FirstName", ctInitial)

            dadCustomers = New OleDb.OleDbDataAdapter(strCustSql, cnnV3)

            dadCustomers.UpdateCommand = cmdUpdate

            Try

                ' The command runs directly; the adapter built just above is not used to send the
                ' update.
                cmdUpdate.ExecuteNonQuery()
                MsgBox("Record has been updated.")

            Catch ex As Exception
                MsgBox("Unable to update DataBase." & ControlChars.NewLine _
                       & ex.Message & ControlChars.NewLine & ex.Source)
            Finally
                CloseConnection(cnnV3)

            End Try
        End If

        UnLockButtons()
        WhiteBoxes()
        ' The states saved by Edit or Add.
        gbtFirst.Enabled = blEn(0)
        gbtBack.Enabled = blEn(1)
        gbtNext.Enabled = blEn(2)
        gbtLast.Enabled = blEn(3)

        'refresh the datasource
        strCustSql = "SELECT * FROM Customers ORDER BY Name, FirstName"

        ' The table is reloaded and currentRow reset to 0, but the boxes are not refilled, so they
        ' keep the values just saved.
        GetData(strCustSql)

        lnkEMail.Text = txtEMail.Text
        txtEMail.Visible = False
        lnkEMail.Visible = True
        ToolTip1.SetToolTip(lnkEMail, lnkEMail.Text)

        ' Save stays disabled until Add or Edit runs again.
        gbtSave.Enabled = False

        opMode = ""

    End Sub

    Private Sub gbtFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtFind.Click
        'find existing customer and fill boxes
        'search
        'does the search
        Dim SearchForm As New CustSearch

        SearchForm.StartPosition = FormStartPosition.CenterParent
        SearchForm.ShowDialog()

        ' An empty ID means the dialog closed without a selection; the dialog is disposed on both
        ' paths.
        If SearchForm.strSearchCustId = "" Then
            MsgBox("Customer not selected.")
            SearchForm.Dispose()
            Exit Sub
        End If

        strCustSql = "SELECT * FROM Customers WHERE CustID = " _
                    & CInt(SearchForm.strSearchCustId) & ""
        SearchForm.Dispose()

        ' The table now holds only the found customer, so FillBoxes sees one row and disables
        ' navigation.
        GetData(strCustSql)

        UnLockButtons()

        FillBoxes()

        ' Repeats the locking of the name box done by WhiteBoxes for Tag "2" boxes.
        txtName.BackColor = Color.White
        txtName.ReadOnly = True
    End Sub

    Private Sub txtName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtName.KeyPress

        'first char only must be a character.

        If e.KeyChar = ControlChars.Back Then Exit Sub


        ' Only the first character passes through OnlyLetters; later keystrokes are not filtered,
        ' and Backspace is let through above.
        If Len(txtName.Text) = 0 Then
            Call OnlyLetters(e)

        End If

    End Sub

    Private Sub lnkEMail_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkEMail.LinkClicked

        Call SendMail(Trim(lnkEMail.Text), "Your framing", "")

    End Sub

    Private Sub gbtDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtDelete.Click

        Dim strCus As String
        Dim iCustNo As Integer
        Dim msg As Integer

        If Mid(tabCustRecord.Text, 10) = "" Then
            MsgBox("No Customer to delete!", MsgBoxStyle.Exclamation, "Oops")
            Exit Sub
        End If

        ' Same caption parsing as Edit: the number after "Cust. ID - " becomes the key for the
        ' DELETE.
        iCustNo = Val(Mid(tabCustRecord.Text, 11))

        'delete current record

        msg = MsgBox("Really delete this Record?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, " ! With Care !")

        ' No leaves the record and restores idle mode; Yes falls through to the deletion below.
        Select Case msg
            Case vbNo
                WhiteBoxes()
                UnLockButtons()
                opMode = ""

                Text = "There are " & tblCust.Rows.Count & " Customer records.  (" & (currentRow + 1) & " / " & tblCust.Rows.Count & ")"
                Exit Sub

            Case vbYes

        End Select

        Try
            strCus = "DELETE FROM Customers WHERE CustID = " & iCustNo & ""

            ' Any earlier shared connection is closed and replaced by a new one that opens only
            ' for this command.
            CloseConnection(cnnV3)
            'alter - create new connection.
            cnnV3 = New OleDb.OleDbConnection(DBConnection())

            Dim cmdDelete As New OleDb.OleDbCommand(strCus, cnnV3)

            cmdDelete.Connection.Open()

            Dim iRecsAffected As Integer = cmdDelete.ExecuteNonQuery()

            ' Zero affected rows means no customer had that ID, which is reported instead of a
            ' success message.
            If iRecsAffected > 0 Then
                MsgBox("  Record deleted.")
            Else
                MsgBox("Unable to delete Customer.", MsgBoxStyle.Information)
            End If

        Catch ex As Exception

            MsgBox("Unable to delete Customer." & vbCrLf & ex.Message & vbCrLf & ex.Source, MsgBoxStyle.Information, "Oops!")

        Finally
            opMode = ""
            ' The connection is closed and the mode reset even when the delete fails.
            cnnV3.Close()
        End Try

        WhiteBoxes()
        UnLockButtons()
        strCustSql = "SELECT * FROM Customers ORDER BY Name, FirstName"

        ' The full list is reloaded and shown from the first row whether or not the delete
        ' succeeded.
        GetData(strCustSql)
        FillBoxes()
        opMode = ""
    End Sub

    Private Sub gbtFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtFirst.Click
        'fillboxes for first record
        If tblCust Is Nothing Then
            Exit Sub
        End If

        ' Sets the index directly, unlike Back, Next and Last, which hand currentRow to helper
        ' routines.
        currentRow = 0

        NavButtons("Start", gbtFirst, gbtBack, gbtNext, gbtLast)

        FillBoxes()

    End Sub

    Private Sub gbtLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtLast.Click

        If tblCust Is Nothing Then
            Exit Sub
        End If

        ' The "Last" button state is applied regardless of what the helper does, so it relies on
        ' the helper reaching the final row.
        LastRecord(currentRow, tblCust)

        NavButtons("Last", gbtFirst, gbtBack, gbtNext, gbtLast)

        FillBoxes()

    End Sub

    Private Sub frmCustomers_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' Repainting hands the form and its width and client height to a shared drawing routine on
        ' each Paint event.
        Call FormGraphics(Me, Me.Width, Me.DisplayRectangle.Height)
    End Sub


    Private Sub TabControl1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl1.DrawItem
        Call DrawTabs(e, TabControl1)
    End Sub

    Private Sub txtInitial_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInitial.TextChanged
        ' Example: typing "mary ann" becomes "Mary Ann"; replacing Text puts the caret at the
        ' start, so it is moved back to the end for continued typing.
        txtInitial.Text = StrConv((txtInitial.Text), VbStrConv.ProperCase)
        txtInitial.SelectionStart = txtInitial.TextLength
    End Sub
End Class
