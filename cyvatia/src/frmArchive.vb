Imports System.Data.OleDb
Public Class frmArchive
    Private strArchivePath As String
    Private datDelete As Date
    Private blnDropped As Boolean

#Region "Form & Control Events"

    ''' <summary>
    ''' Closing is refused while the progress bar is off zero or the maintenance group is disabled;
    ''' the orphan search returns pgb1 to zero when it finishes, so the form can be closed again
    ''' after that.
    ''' </summary>
    Private Sub frmArchive_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If pgb1.Value <> 0 Or grpMaintain.Enabled = False Then
            MsgBox("Please wait for data processing to finish.", MsgBoxStyle.Information)
            e.Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' Sets colours and tooltips, shows when 'Moulding Used' was last zeroed, and limits both date
    ''' pickers to today or earlier.
    ''' </summary>
    Private Sub frmArchive_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.BackColor = ColorTranslator.FromOle(&HF8E4D8)
        Me.gbtCancel.BackColor = ColorTranslator.FromOle(&HFFFFFF)
        With Me.ttArchive
            .SetToolTip(Me.gbtDelWT, "Deletes collected WorkTickets before chosen date.")
            .SetToolTip(Me.gbtOrphan, "Searches for unused records in Customers & Mouldings.")
            .SetToolTip(Me.gbtMerge, "Merges the WorkTickets of one customer with another." & vbCrLf & "Use if duplicate customer record has been created.")
        End With

        Dim strMolZero As String
        ' The Zeroed value is written by the zero-mouldings option in gbtGrp3_Click as a short
        ' date string. The default "0" means it has never been set.
        strMolZero = xSetting.GetSetting("V4", "Archive", "Zeroed", "0")
        ' With no zero date saved, the label falls back to the SD1 start setting. That setting is
        ' read as a file-time tick count and converted to a date.
        If strMolZero = "0" Then strMolZero = CStr(Date.FromFileTime(CLng(xSetting.GetSetting("V4", "Start", "SD1", "0"))))
        Me.lblZeroDate.Text = "Set to Zero - " & strMolZero

        ' Capping MaxDate at today keeps the delete cutoff from being set in the future.
        Me.DateTimePicker1.MaxDate = Today()

        Me.DateTimePicker2.Text = Today()
        Me.DateTimePicker2.MaxDate = Today()
    End Sub

#End Region

#Region "Group 1: Maintain Database"

    Private Sub gbtDelWT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtDelWT.Click
        ' The picker stays disabled until this button is pressed, and it is disabled again as soon
        ' as a date is confirmed or refused. Each deletion therefore starts here.
        Me.DateTimePicker1.Enabled = True
        ' The suggested cutoff is one year before now, so by default only tickets older than a
        ' year are offered for deletion.
        Me.DateTimePicker1.Value = DateAdd(DateInterval.Year, -1, Now)
        Me.lblProgress.Text = "Select date to delete records upto."
        Exit Sub
    End Sub

    Private Sub DateTimePicker1_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker1.DropDown
        ' Set when the calendar opens, so the CloseUp/GotFocus handler acts only after a real
        ' drop-down. Focus gained by tabbing alone is ignored.
        blnDropped = True
    End Sub

    ''' <summary>
    ''' CloseUp fires once, when the calendar drop-down closes. Reacting to every value change would
    ''' ask for confirmation on each click. Mono's DateTimePicker raises no CloseUp: there the
    ''' drop-down closing shows as GotFocus after DropDown.
    ''' </summary>
    Private Sub DateTimePicker1_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker1.CloseUp, DateTimePicker1.GotFocus
        If Not blnDropped Then Exit Sub
        blnDropped = False
        ' The cutoff is parsed from the picker's displayed text with CDate, so it goes through the
        ' current culture's date format.
        datDelete = CDate(DateTimePicker1.Text)
        Me.DateTimePicker1.Enabled = False
        Dim intOK As Integer
        intOK = MsgBox("Delete all WorkTicket records received before " _
                       & datDelete.ToShortDateString & "?", _
                       MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, _
                       "Are you sure?")
        If intOK = vbNo Then
            Me.DateTimePicker1.Enabled = False
            Exit Sub
        End If

        Dim cDB As cDatabase, strWhere As String
        Try
            cDB = New cDatabase
            ' Only tickets already marked Collected are removed, and the comparison is strictly
            ' less than, so tickets received on the chosen day are kept. True is concatenated as
            ' text, and the date is written as year, month and day separated by commas between #
            ' delimiters.
            strWhere = "WHERE Collected = " & True & " AND [DateReceived] < #" & Format(datDelete, "yyyy,MM,dd") & "#"
            cDB.sqlDelete("WorkTickets", strWhere)
            MsgBox("All WorkTickets received before " & datDelete.ToShortDateString & " have been deleted.", MsgBoxStyle.Information, "Done.")
        Catch exp As Exception
            MsgBox("Unable to delete WorkTickets." & vbCrLf & exp.Message, MsgBoxStyle.Information, "Oops!")
        End Try

        ' Clears the "Select date" prompt left by gbtDelWT_Click.
        Me.lblProgress.Text = ""

    End Sub

    Private Sub gbtOrphan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtOrphan.Click
        Dim intCount As Integer
        Dim strCustList() As String
        Dim strMolList() As String
        Dim intActn As Integer, intOK As Integer
        Dim intPtr As Integer, intValCount As Integer
        Dim strSQL As String = "SELECT CustID, Name, Initial, Title FROM Customers ORDER BY Name"
        ' All customers are loaded at once, ordered by name. The orphan list is therefore built in
        ' name order.
        Dim cDB As cDatabase = New cDatabase, dtCust As DataTable = cDB.sqlSelect(strSQL)      'SELECT
        ' intPtr starts at 0, so the list begins with one slot. Each find fills slot intPtr and
        ' then grows the array by one, so intPtr is always the number of entries and the last slot
        ' is empty.
        ReDim strCustList(intPtr)
        ' From here on, a runtime error in any statement is skipped and execution moves to the
        ' next statement, so the scans carry on past a failing row or query.
        On Error Resume Next

        ' gbtCancel_Click also refuses to close while the wait cursor is showing. It is re-enabled
        ' only after each search phase ends.
        Me.gbtCancel.Enabled = False    'can't cancel this process once started.
        If Not dtCust Is Nothing Then
            ' The progress maximum is the row count minus one. With the check at the end of the
            ' loop, the bar stops one step short of that. For example, 5 customers give Maximum 4,
            ' and the bar stops at 3.
            intValCount = dtCust.Rows.Count - 1   'store length of the table
            pgb1.Value = 0
            pgb1.Maximum = intValCount
            Me.lblProgress.Text = " Searching for orphan records in Customers."

            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor      'change to wait cursor

            For intCount = 0 To dtCust.Rows.Count - 1       'for each record in the table
                'Get the CustID and name
                Dim intCustID As Integer = CInt(dtCust.Rows(intCount)("CustID"))
                ' One query runs per customer. A Nothing result is taken to mean the customer has
                ' no WorkTicket, which is what makes the customer an orphan.
                Dim cDB2 = New cDatabase, dtWT As DataTable = cDB2.sqlSelect("SELECT CustID FROM WorkTickets WHERE CustID = " & intCustID & "")
                If dtWT Is Nothing Then     'if there is not a WorkTicket record for this Customer
                    Dim strListLine As String = ""
                    With dtCust
                        ' The CustID leads the line so that Val can read it back when deleting.
                        ' For example, "42 Title Initial Name" gives Val = 42, because Val stops
                        ' at the first space.
                        strListLine = CStr(intCustID) & " "
                        strListLine = strListLine & .Rows(intCount)("Title").ToString & " "
                        strListLine = strListLine & .Rows(intCount)("Initial").ToString & " "
                        strListLine = strListLine & .Rows(intCount)("Name").ToString
                    End With
                    strCustList(intPtr) = strListLine
                    intPtr = intPtr + 1

                    ReDim Preserve strCustList(intPtr)
                    ' Each line is also passed to InfoFile under the name OrphanCust. ViewInfoFile
                    ' and KillTempFiles later refer to that list as OrphanCust.txt.
                    InfoFile(strListLine, "OrphanCust")             'write info to file
                Else
                    dtWT.Dispose()   'dispose of the table
                End If
                If pgb1.Value < intValCount - 1 Then pgb1.Value += 1     'increment the progress bar but not to the end
                ' DoEvents lets the progress bar and label repaint during the loop. It also lets
                ' other UI events run, which is why Cancel was disabled first.
                Application.DoEvents()
            Next

        End If
        Me.lblProgress.Text = ""

        intValCount = 0
        System.Windows.Forms.Cursor.Current = Cursors.Default

        ' intPtr now holds the number of orphan customers found.
        Select Case intPtr
            Case 0
                MsgBox("No orphan Customer records have been found.", MsgBoxStyle.Information)
                pgb1.Value = 0
            Case Else
                intOK = MsgBox(CStr(intPtr) & " orphan Customer records have been found." & vbCrLf _
                    & "View list?", _
                    MsgBoxStyle.Information Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2)
                If intPtr > 0 Then
                    ' Viewing the list is optional. The delete prompt that follows appears whether
                    ' the answer here was Yes or No.
                    If intOK = vbYes Then ViewInfoFile("OrphanCust.txt")
                    Dim intDel As Integer
                    intDel = MsgBox("Delete these records?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2)
                    If intDel = vbYes Then
                        pgb1.Value = 0
                        pgb1.Maximum = intPtr
                        Me.lblProgress.Text = "Deleting orphan Customer records."

                        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor     'change to wait cursor
                        Dim strWhere As String
                        ' Deletion works only from the collected list. There is no second check of
                        ' WorkTickets at this point.
                        For intCount = 0 To intPtr - 1      'for each record in the reader
                            Dim intCustID As Integer = CInt(Val(strCustList(intCount)))
                            Dim cDB2 As cDatabase = New cDatabase
                            strWhere = "WHERE CustID =" & intCustID & ""
                            cDB2.sqlDelete("Customers", strWhere)                         'DELETE
                            If pgb1.Value < intPtr Then pgb1.Value += 1     'increment the progress bar
                            Application.DoEvents()
                        Next
                        System.Windows.Forms.Cursor.Current = Cursors.Default
                        MsgBox(CStr(intPtr) & " orphan Customer records have been deleted.", MsgBoxStyle.Information)
                        pgb1.Value = 0
                    End If
                End If
        End Select

        '   end of process
        Me.gbtCancel.Enabled = True
        Me.lblProgress.Text = ""

        ' The counter is reset so that the Moulding pass can reuse intPtr as its own find count.
        intPtr = 0
        'CLEAN UP:
        KillTempFiles("OrphanCust.txt")

        'SECOND: delete orphan Mouldings.
        ReDim strMolList(intPtr)
        ' Only mouldings marked Current are checked. Non-current mouldings are never reported or
        ' deleted.
        Dim strSQLMol As String = "SELECT MolID, Supplier, [Supplier No] FROM Mouldings WHERE [Current] = " & True & ""
        cDB = New cDatabase              'cDatabase
        Dim dtMol As DataTable = cDB.sqlSelect(strSQLMol)  'SELECT

        If Not dtMol Is Nothing Then
            intValCount = dtMol.Rows.Count - 1   'store length of the table
            pgb1.Value = 0
            pgb1.Maximum = intValCount
            Me.lblProgress.Text = " Searching for orphan records in Mouldings."

            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor          'change to wait cursor
            For intCount = 0 To dtMol.Rows.Count - 1        'for each record in the table
                Dim strID As String = CStr(dtMol.Rows(intCount)("MolID"))
                ' MolID is text, so it is quoted in the query. As with customers, a Nothing result
                ' counts as no WorkTicket using this moulding.
                Dim cDB2 = New cDatabase, dtWT As DataTable = cDB2.sqlSelect("SELECT WorkTicketID FROM WorkTickets WHERE MolId = '" & strID & "'")
                If dtWT Is Nothing Then     'if there is not a WorkTicket record for this Moulding
                    Dim strListLine As String = ""
                    With dtMol
                        ' The pipe marks where the ID ends, so the ID can be cut out later even if
                        ' the supplier text contains spaces.
                        strListLine = strID & "| "
                        strListLine = strListLine & CStr(.Rows(intCount)("Supplier")) & " "
                        strListLine = strListLine & CStr(.Rows(intCount)("Supplier No"))
                    End With
                    strMolList(intPtr) = strListLine
                    intPtr = intPtr + 1
                    ReDim Preserve strMolList(intPtr)
                    InfoFile(strListLine, "OrphanMol")             'write info to file
                Else
                    dtWT.Dispose()     'dispose of the table
                End If
                If pgb1.Value < intValCount - 1 Then pgb1.Value += 1     'increment the progress bar but not to the end
                Application.DoEvents()
            Next
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If

        Select Case intPtr
            Case 0
                MsgBox("No orphan Moulding records have been found.", MsgBoxStyle.Information)
                pgb1.Value = 0
            Case Else
                intOK = MsgBox(CStr(intPtr) & " orphan Moulding records have been found." & vbCrLf _
                    & "View list?", _
                    MsgBoxStyle.Information Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2)
                If intPtr > 0 Then
                    If intOK = vbYes Then ViewInfoFile("OrphanMol.txt")
                    Dim intDel As Integer
                    intDel = MsgBox("Delete these records?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2)
                    If intDel = vbYes Then
                        pgb1.Value = 0
                        pgb1.Maximum = intPtr
                        Me.lblProgress.Text = "Deleting orphan Moulding records."
                        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor         'change to wait cursor
                        Dim strWhere As String, intPipe As Integer, strMolID As String

                        For intCount = 0 To intPtr - 1      'for each record in the reader
                            ' For example, "AB12| Supplier 7" gives intPipe = 5, and Mid(…, 1, 4)
                            ' returns "AB12".
                            intPipe = InStr(strMolList(intCount), "|")        'point to '|'
                            strMolID = Mid(strMolList(intCount), 1, intPipe - 1)
                            cDB = New cDatabase
                            strWhere = "WHERE MolID ='" & strMolID & "'"
                            cDB.sqlDelete("Mouldings", strWhere)         'DELETE
                            ' The bar maximum is intPtr, but this check lets it reach only intPtr
                            ' - 1.
                            If pgb1.Value < intPtr - 1 Then pgb1.Value += 1     'increment the progress bar
                            Application.DoEvents()
                        Next
                        System.Windows.Forms.Cursor.Current = Cursors.Default
                        MsgBox(CStr(intPtr) & " orphan Moulding records have been deleted.", MsgBoxStyle.Information)
                    End If
                End If
        End Select


        'end of process
        pgb1.Value = 0
        Me.lblProgress.Text = ""
        KillTempFiles("OrphanMol.txt")
        MsgBox("Search for orphan records complete.", MsgBoxStyle.Information, "Finished.")
        ' Cancel is re-enabled only after both the Customer and Moulding phases have finished.
        Me.gbtCancel.Enabled = True
    End Sub

    Private Sub gbtCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtCancel.Click
        ' The processing loops show the wait cursor while they run and restore the default
        ' afterwards, so the cursor serves as the busy flag here.
        If System.Windows.Forms.Cursor.Current = Cursors.WaitCursor Then
            MsgBox("Please wait for data processing to complete.", MsgBoxStyle.Information)
        Else
            Me.Close()
        End If
    End Sub

    Private Sub gbtMerge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtMerge.Click
        ' The merge form runs modally and is disposed once it closes, so each click gets a new
        ' instance.
        Dim frmMerge As New frmMergeCust
        frmMerge.ShowDialog()
        frmMerge.Dispose()
    End Sub


#End Region

#Region "Group 2: Mark WorkTickets"

    Private Sub gbtMark_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtMark.Click
        ' One of the two radio buttons must be chosen. Otherwise nothing is built or run.
        If Me.radMarkCollect.Checked = False And Me.radMarkComplete.Checked = False Then
            MsgBox("Please choose whether to mark WorkTicket records as 'Completed' or 'Collected'.", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim intOK As Integer = 0, strSQL As String = "", strAction As String = ""
        ' The cutoff comes from the picker's Value. The confirmation message below shows its Text.
        Dim datMarkBefore As Date = Me.DateTimePicker2.Value
        If Me.radMarkComplete.Checked = True Then
            ' Every ticket received strictly before the cutoff is set, whatever its current state.
            strSQL = "UPDATE WorkTickets SET Completed = " & True _
                    & " WHERE DateReceived <  # " & Format(datMarkBefore, "yyyy,MM,dd") & "#"
            strAction = "Completed"
        Else
            strSQL = "UPDATE WorkTickets SET Collected = " & True _
                    & " WHERE DateReceived < # " & Format(datMarkBefore, "yyyy,MM,dd") & "#"
            strAction = "Collected"
        End If
        intOK = MsgBox("WorkTickets received before " & Me.DateTimePicker2.Text _
                       & " will marked as " & strAction & "." & vbCrLf _
                       & "Continue?", _
                       MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2)
        If intOK = vbNo Then Exit Sub

        Try
            ' The shared cnnV3 connection is closed and then rebuilt from DBConnection, so the
            ' update always runs on a newly opened connection.
            CloseConnection(cnnV3)
            cnnV3 = New OleDbConnection(DBConnection)
            cnnV3.Open()
            Dim cmdSQL As New OleDbCommand(strSQL, cnnV3)
            cmdSQL.ExecuteNonQuery()
            MsgBox("WorkTicket records have been updated.", MsgBoxStyle.Information)
        Catch exp As Exception
            MsgBox("Problem updating WorkTickets." & vbCrLf & exp.Message, MsgBoxStyle.Information, "Oops!")
        End Try

    End Sub

#End Region

    Private Sub frmArchive_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' The form's custom drawing is redone on every paint, using the current width and display
        ' height.
        FormGraphics(Me, Me.Width, Me.DisplayRectangle.Height)
    End Sub

#Region "Group 3: Maintain Mouldings"

    '        Change the supplier name in every Moulding record with one supplier name.
    '        Set the MouldUsed field to zero in every record.

    Private Sub gbtGrp3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtGrp3.Click
        If Me.radChangeSupp.Checked = False And Me.radZeroMol.Checked = False Then
            MsgBox("Please select an option.", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim intOK As Integer
        'Get new name
        If Me.radChangeSupp.Checked = True Then
            'Find out which name to change
            Dim frmSupp As New frmSupplier
            ' The supplier list is filled before the dialog is shown. Setting Items(0) as the text
            ' requires at least one supplier; with an empty list, this line throws.
            FillSupplierList(frmSupp.cboSupplier)
            frmSupp.cboSupplier.Text = frmSupp.cboSupplier.Items(0)
            frmSupp.ShowDialog()

            Dim strNew As String, strOldSupp As String = frmSupp.cboSupplier.SelectedItem
            frmSupp.Dispose()
            ' The default answer is a single space. Cancelling returns "", which exits silently.
            ' Accepting the space without typing a name produces the message below.
            strNew = InputBox("Enter new name for " & strOldSupp & " mouldings.", "Moulding Supplier", " ")
            Select Case strNew
                Case "" 'No name entered
                    Exit Sub
                Case " " 'Space entered instead of name
                    MsgBox("Enter a new Supplier name.", MsgBoxStyle.Information, "New Supplier name missing!")
                    Exit Sub
                Case Else
                    ' New supplier names are always stored in upper case.
                    strNew = UCase(strNew)
            End Select

            intOK = MsgBox("Change " & strOldSupp & " to " & strNew & "?", MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.OkCancel)
            If intOK = vbCancel Then Exit Sub

            'Make change
            Dim strSQL As String = "UPDATE Mouldings SET Supplier = ? WHERE Supplier = ?"
            Try
                CloseConnection(cnnV3)
                cnnV3 = New OleDbConnection(DBConnection)
                cnnV3.Open()
                Dim cmdSQL As New OleDbCommand(strSQL, cnnV3)
                cmdSQL.Parameters.AddWithValue("@NewSupplier", strNew)
                cmdSQL.Parameters.AddWithValue("@OldSupplier", If(strOldSupp, ""))
                cmdSQL.ExecuteNonQuery()
                MsgBox("Moulding Supplier " & strOldSupp & " has been renamed to " & strNew, MsgBoxStyle.Information)
            Catch exp As Exception
                MsgBox("Problem updating Mouldings table." & vbCrLf & exp.Message, MsgBoxStyle.Information, "Oops!")
            End Try
            ' The option is cleared, so the next click needs a fresh choice.
            Me.radChangeSupp.Checked = False
        End If

        If Me.radZeroMol.Checked = True Then
            intOK = MsgBox("'Moulding Used' in all Moulding Records will be reset to Zero." & vbCrLf & "Continue?", MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.OkCancel, "Quite Sure?")
            If intOK = vbCancel Then Exit Sub
            'Make change
            Dim strSQL As String = "UPDATE Mouldings SET Used = " & 0 & ""
            Try
                CloseConnection(cnnV3)
                cnnV3 = New OleDbConnection(DBConnection)
                cnnV3.Open()
                Dim cmdSQL As New OleDbCommand(strSQL, cnnV3)
                cmdSQL.ExecuteNonQuery()
                MsgBox("Moulding Used has been set to Zero in all moulding records.", MsgBoxStyle.Information)

                'Save the date so we know when it was set
                xSetting.SaveSetting("V4", "Archive", "Zeroed", Today.ToShortDateString)
                Me.lblZeroDate.Text = "Set to Zero - " & Today.ToShortDateString
            Catch exp As Exception
                MsgBox("Problem updating Mouldings table." & vbCrLf & exp.Message, MsgBoxStyle.Information, "Oops!")
            End Try
            Me.radZeroMol.Checked = False
            Exit Sub
        End If
    End Sub

#End Region

    Private Sub gbtSQL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtSQL.Click
        ' Only an empty box is rejected. Any other text is sent to the database as typed.
        If Me.txtSQL.Text = "" Then
            MsgBox("Enter a valid SQL statement.", MsgBoxStyle.Exclamation, "Oops")
            Exit Sub
        End If

        Dim strSQL As String = Me.txtSQL.Text
        Try
            CloseConnection(cnnV3)
            cnnV3 = New OleDbConnection(DBConnection)       'open connection 
            cnnV3.Open()
            Dim cmdSQL As OleDbCommand = New OleDbCommand(strSQL, cnnV3)        'prepare instructions
            ' The statement runs as a non-query, so a SELECT typed here returns nothing to the
            ' form.
            cmdSQL.ExecuteNonQuery()            'run instruction 
            MsgBox("SQL statement sucessfully executed." & vbCrLf _
                   & "(" & strSQL & ")", MsgBoxStyle.Information, " Done")
        Catch exp As Exception
            MsgBox("Problem executing SQL statement." & vbCrLf & exp.Message, MsgBoxStyle.Information, "Oops!")
        End Try
        ' The box is cleared whether or not the statement succeeded.
        Me.txtSQL.Clear()
    End Sub
End Class
