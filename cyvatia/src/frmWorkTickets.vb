' Shows the work tickets returned by the shared query in strSql one row at a time, and lets the
' user edit, delete or print the ticket on screen. On load, GetData fills tblWT and FillRecord
' copies row currentRow into the controls; each navigation handler moves currentRow and calls
' FillRecord again. Edit sets opMode to "Edit", locks navigation and opens the tagged boxes. Save
' reads the controls back into a positional UPDATE, then reloads with GetData and restores the row
' index. opMode gates closing, the calendar, the location picker and the tooltips, and the two
' currency key handlers share one digit buffer.
Imports System.Data.OleDb

Public Class frmWorkTickets

    ''' <summary>
    ''' Holds "Edit" while a ticket is being edited and is reset to "" by Save, Cancel and Delete.
    ''' FormClosing refuses to close while it is "Add" or "Edit", and several click and hover
    ''' handlers check it before acting.
    ''' </summary>
    Dim opMode As String

    ''' <summary>
    ''' Digits typed so far in the active currency box, with no decimal point; the box text is
    ''' rebuilt from this buffer on every key.
    ''' </summary>
    Dim strCurrencyText As String = ""
    ''' <summary>
    ''' The currency box, txtCost or txtDeposit, that last took a digit; typing in the other box
    ''' empties the buffer first.
    ''' </summary>
    Dim objCurrencyBox As Control

    Dim dadWT As OleDbDataAdapter
    Dim dstWT As DataSet
    ''' <summary>
    ''' Set only by GetData; FillRecord and the navigation handlers read rows from it.
    ''' </summary>
    Dim tblWT As DataTable
    ''' <summary>
    ''' Zero-based index into tblWT.Rows of the ticket on screen; FillRecord expects it to be in
    ''' range.
    ''' </summary>
    Dim currentRow As Integer

    Dim strRecord As String = ""

    Dim intCust As Integer

    Dim strSQLCust As String = ""

    ''' <summary>
    ''' Index 0 to 3 hold First, Back, Next and Last in that order; Edit fills it and Save writes it
    ''' back.
    ''' </summary>
    Dim blEn(3) As Boolean   'Array to contain enabled or disabled state for navigation buttons

    ''' <summary>
    ''' Puts the form in edit state, with both button groups disabled and only Save and Cancel
    ''' enabled; UnLockButtons is the exact reverse.
    ''' </summary>
    Private Sub LockButtons()
        Me.grpButtons.Enabled = False
        Me.grpNavBtns.Enabled = False
        Me.gbtSave.Enabled = True
        Me.gbtCancel.Enabled = True
    End Sub

    Private Sub UnLockButtons()
        Me.grpButtons.Enabled = True
        Me.grpNavBtns.Enabled = True
        Me.gbtSave.Enabled = False
        Me.gbtCancel.Enabled = False
    End Sub

    ''' <summary>
    ''' Opens for editing only the TextBoxes directly inside grpWT whose Tag is "2", plus quantity,
    ''' margin and the location label. Controls nested deeper than grpWT's own children are not
    ''' visited.
    ''' </summary>
    Private Sub YellowBoxes()
        For Each ctl As Control In Me.grpWT.Controls

            If TypeOf (ctl) Is TextBox Then
                With DirectCast(ctl, TextBox)
                    If .Tag Is "2" Then
                        .BackColor = Color.Yellow
                        .ReadOnly = False
                    End If
                End With
            End If
        Next

        Me.nudQuantity.BackColor = Color.Yellow
        Me.nudQuantity.ReadOnly = False
        ' FillRecord disables the margin box when MountCol is null, so it is re-enabled here for
        ' editing.
        Me.nudMargin.Enabled = True
        Me.nudMargin.BackColor = Color.Yellow
        Me.nudMargin.ReadOnly = False
        Me.lblLocation.BackColor = Color.Yellow
        Me.lblLocation.Enabled = True
        ' Editing starts on the moulding ID box.
        Me.txtMol.Focus()
    End Sub

    ''' <summary>
    ''' Reverses YellowBoxes and also disables lblLocation; it runs after load, Save, Cancel and a
    ''' declined delete.
    ''' </summary>
    Private Sub ReadOnlyBoxes()
        For Each ctl As Control In Me.grpWT.Controls

            If TypeOf (ctl) Is TextBox Then
                With DirectCast(ctl, TextBox)
                    If .Tag Is "2" Then
                        .ReadOnly = True
                        .BackColor = Color.White
                    End If
                End With
            End If
        Next
        ' This clears the digit buffer shared by the cost and deposit key handlers, so the next
        ' edit starts from an empty amount. During one edit, the buffer is emptied whenever
        ' typing moves to the other box.
        strCurrencyText = ""
        Me.nudQuantity.ReadOnly = True
        Me.nudQuantity.BackColor = Color.White
        Me.nudMargin.ReadOnly = True
        Me.nudMargin.BackColor = Color.White
        ' Gives the label the same background the Load handler sets.
        Me.lblLocation.BackColor = ColorTranslator.FromOle(16311512)
        Me.lblLocation.Enabled = False
    End Sub

    ''' <summary>
    ''' Used when the query returns no rows; besides locking the tagged boxes it empties their text.
    ''' It does not touch lblLocation or the currency buffer.
    ''' </summary>
    Private Sub EmptyBoxes()
        For Each ctl As Control In Me.grpWT.Controls
            If TypeOf (ctl) Is TextBox Then
                With DirectCast(ctl, TextBox)
                    If .Tag Is "2" Then
                        .ReadOnly = True
                        .BackColor = Color.White
                        .Text = ""
                    End If
                End With
            End If
        Next

        Me.nudQuantity.ReadOnly = True
        Me.nudQuantity.BackColor = Color.White
        Me.nudMargin.ReadOnly = True
        Me.nudMargin.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Builds tooltip text for one moulding as "Supplier SupplierNo", a line break, then Notes,
    ''' matched on the trimmed MolID. Single quotes in strId are doubled so the literal stays one
    ''' SQL string. Only the first returned row is read, so a returned table must hold at least one
    ''' row. strTT is left unchanged when sqlSelect returns Nothing.
    ''' </summary>
    Private Sub MolDetails(ByVal strId As String, ByRef strTT As String)
        Dim tblMol As DataTable
        Dim db As New cDatabase

        tblMol = db.sqlSelect("SELECT Supplier, [Supplier No], Notes FROM Mouldings WHERE TRIM(MolID) = '" & Replace(strId, "'", "''") & "'")

        If tblMol IsNot Nothing Then
            With tblMol
                strTT = .Rows(0).Item(0).ToString & " " & .Rows(0).Item(1).ToString & vbNewLine & .Rows(0).Item(2).ToString
            End With
            tblMol = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Closes the shared cnnV3 if it exists, opens a new connection, and fills table "WorkTickets"
    ''' of a new dstWT from strSql. tblWT is not assigned here. Save calls it just before its
    ''' UPDATE, and Save's Finally then clears dstWT.
    ''' </summary>
    Private Sub GetWTData()
        Dim cmdWT As OleDbCommandBuilder
        Dim exExcept As Exception

        If Not cnnV3 Is Nothing Then
            cnnV3.Close()
        End If
        DBConnection()
        cnnV3 = New OleDbConnection(DBConnection)
        cnnV3.Open()


        Try

            dadWT = New OleDbDataAdapter(strSql, cnnV3)
            dstWT = New DataSet("WorkTickets")
            dadWT.SelectCommand.CommandText = strSql
            ' The command builder derives insert, update and delete commands for the adapter from
            ' its select text.
            cmdWT = New OleDbCommandBuilder(dadWT)
            dadWT.Fill(dstWT, "WorkTickets")
            currentRow = 0

        Catch exExcept
            MsgBox("Exception thrown (at GetWTData)." & vbNewLine & exExcept.Message & vbNewLine & exExcept.Source)
            Exit Sub
        End Try
        ' Reached only when the fill succeeds, because the Catch leaves the method.
        intInvPrint = 0
    End Sub

    ''' <summary>
    ''' Copies row currentRow of tblWT into every display control; the rows hold both ticket and
    ''' customer columns. An empty table shows a message, blanks the boxes and closes the form. Any
    ''' failure inside the Try, such as a missing column or a value outside a NumericUpDown's range,
    ''' shows the exception and leaves the controls partly filled.
    ''' </summary>
    Private Sub FillRecord()
        Dim strCustomerName As String = ""
        Dim strCustomerTitle As String
        Dim strCustomerFirst As String
        Dim strSize As String
        Dim intPos As Integer
        Dim wtDeposit As Single
        Dim invDeposit As Single
        Dim objReg As New xmlReg(True)

        ' Cleared before the empty-table check so they never keep the previous ticket's values.
        txtMount.Text = ""
        txtMol.Text = ""
        txtMol2.Text = ""

        If tblWT.Rows.Count = 0 Then
            MsgBox("No Records to show.", MsgBoxStyle.Information)
            EmptyBoxes()
            Me.Close()
            Exit Sub
        End If

        Try
            With tblWT

                ' A single row also marks the print as work-ticket based, which gbtPrint uses to
                ' set intWTPrint.
                If .Rows.Count = 1 Then
                    strPrintWtInv = "WT"
                    Me.grpNavBtns.Enabled = False
                Else
                    Me.grpNavBtns.Enabled = True
                End If

                ' InvNum "0" means no invoice. The exact "Invoice" newline "None" text is what
                ' gbtPrint tests to refuse printing. intInvNumber changes only when an invoice
                ' exists.
                If .Rows(currentRow).Item("InvNum").ToString = "0" Then
                    Me.lblInv.Text = "Invoice" & vbNewLine & "None"
                Else
                    Me.lblInv.Text = "Invoice" & vbNewLine & .Rows(currentRow).Item("InvNum").ToString
                    intInvNumber = .Rows(currentRow).Item("InvNum")
                End If

                Me.lblRec.Text = .Rows(currentRow).Item("DateReceived").ToString
                ' Save and Delete read the ID back with Mid from position 14, just past the
                ' 13-character "WorkTicket - " prefix, so "WorkTicket - 57" gives 57.
                Me.grpWT.Text = "WorkTicket - " & .Rows(currentRow).Item("WorkTicketID").ToString

                ' Doubled single quotes in the stored text are shown as one.
                Me.lblDesc.Text = Replace(.Rows(currentRow).Item("Description").ToString, "''", "'")
                Me.txtMol.Text = Trim(.Rows(currentRow).Item("MolID").ToString)
                Me.txtMol2.Text = .Rows(currentRow).Item("Mol2ID").ToString

                ' The guest and zero IDs are shown as words. Save turns "NONE" back into GetZeroID
                ' before writing.
                If Me.txtMol.Text = GetGuestRecord() Then
                    Me.txtMol.Text = "GUEST"
                ElseIf Me.txtMol.Text = GetZeroID() Then
                    Me.txtMol.Text = "NONE"
                End If


                '---------------  REBATE  --------------
                strSize = .Rows(currentRow).Item("Rebate").ToString
                ' Splits the stored rebate at the first lower- or upper-case x. For "300 X 400Mm",
                ' intPos is 5, Val("300 X") gives 300 and Val(" 400Mm") gives 400. With no x at
                ' all, intPos is 0, so the X box shows 0 and the Y box shows the leading number.
                intPos = InStr(strSize, "x")

                If intPos = 0 Then
                    intPos = InStr(strSize, "X")
                End If

                Me.txtSizeX.Text = Val(Mid(strSize, 1, intPos))
                Me.txtSizeY.Text = Val(Mid(strSize, intPos + 1))
                '----------------------------------------

                Me.txtMount.Text = .Rows(currentRow).Item("Mount").ToString
                Me.txtGlass.Text = .Rows(currentRow).Item("Glass").ToString
                If IsDBNull(.Rows(currentRow).Item("Other")) Then
                    txtOther.Text = ""
                Else
                    Me.txtOther.Text = .Rows(currentRow).Item("Other").ToString
                End If
                If IsDBNull(.Rows(currentRow).Item("WorkTickets.Notes")) Then
                    Me.txtNotes.Text = ""
                Else
                    Me.txtNotes.Text = .Rows(currentRow).Item("WorkTickets.Notes").ToString
                End If

                ' Both columns are assigned directly as Booleans, so a null here falls into the
                ' Catch.
                Me.chkCompleted.Checked = .Rows(currentRow).Item("Completed")
                Me.chkCollect.Checked = .Rows(currentRow).Item("Collected")

                With tblWT
                    strCustomerTitle = .Rows(currentRow).Item("Title").ToString
                    strCustomerFirst = .Rows(currentRow).Item("FirstName").ToString
                End With

                AddDot(strCustomerFirst)
                AddDot(strCustomerTitle)
                '---- Put customer name together with name/initial/title
                If strCustomerTitle = "" And strCustomerFirst = "" Then
                    Me.lblCust.Text = Replace(.Rows(currentRow).Item("Name").ToString, "''", "'")
                Else
                    Me.lblCust.Text = strCustomerTitle & strCustomerFirst & Replace(.Rows(currentRow).Item("Name").ToString, "''", "'")
                End If
                '-----

                Me.lblCustDetails.Text = .Rows(currentRow).Item("StreetAddress").ToString & _
                    vbNewLine & .Rows(currentRow).Item("City").ToString & "   " & _
                    .Rows(currentRow).Item("PostCode").ToString & vbNewLine & _
                    .Rows(currentRow).Item("PhoneNumber").ToString

                ' The link and its tooltip are blanked for a null address, so the previous
                ' ticket's address does not linger.
                If Not IsDBNull(.Rows(currentRow).Item("EMail")) Then
                    Me.llbEMail.Text = .Rows(currentRow).Item("EMail").ToString
                    Me.ttWorkTicket.SetToolTip(Me.llbEMail, Me.llbEMail.Text)
                Else
                    Me.llbEMail.Text = ""
                    Me.ttWorkTicket.SetToolTip(Me.llbEMail, "")
                End If

                ' A null margin shows the minimum and disables the box; the non-null branch does
                ' not change Enabled.
                If Not (IsDBNull(.Rows(currentRow).Item("MountCol"))) Then
                    nudMargin.Value = .Rows(currentRow).Item("MountCol")
                Else
                    nudMargin.Value = nudMargin.Minimum
                    nudMargin.Enabled = False

                End If

                ' A stored quantity of 0 is shown as 1.
                If .Rows(currentRow).Item("Quantity").ToString = "0" Then
                    nudQuantity.Value = 1
                Else
                    nudQuantity.Value = CInt(.Rows(currentRow).Item("Quantity"))
                End If

                ' The -1 asks for the regional number of decimals, and grouping is turned off.
                ' Save reads this text with Val, which stops at a comma, so "1,234.50" would read
                ' as 1 while "1234.50" reads as 1234.5.
                Me.txtCost.Text = FormatNumber(.Rows(currentRow).Item("Cost"), -1, TriState.UseDefault, TriState.UseDefault, TriState.False)

                ' A null or empty location shows the placeholder "Location", which Save writes
                ' back as an empty string.
                If IsDBNull(.Rows(currentRow).Item("Location")) Then
                    lblLocation.Text = "Location"
                ElseIf CStr(.Rows(currentRow).Item("Location")) = String.Empty Then
                    lblLocation.Text = "Location"
                Else
                    lblLocation.Text = CStr(.Rows(currentRow).Item("Location"))
                End If

                ' "Collected" appears only when the box is ticked and CollectedDate accepts the
                ' stored date; otherwise the label starts with "Collect on ". Save and the
                ' calendar handler rely on that prefix.
                If Me.chkCollect.Checked And CollectedDate(.Rows(currentRow).Item("DateCollected")) Then
                    Me.lblCollect.Text = "Collected " & .Rows(currentRow).Item("DateCollected").ToString
                Else
                    Me.lblCollect.Text = "Collect on " & .Rows(currentRow).Item("DateCollected").ToString
                End If

                ' With more than one row, this title is replaced further down by the record
                ' position.
                If Not IsDBNull(.Rows(currentRow).Item("Staff")) Then
                    Me.Text = "WorkTicket Record, issued by " & CStr(.Rows(currentRow).Item("Staff"))
                Else
                    Me.Text = "WorkTicket Record"
                End If

                ' A deposit percent setting of 0 hides both deposit controls. Save tests the same
                ' setting to decide whether its UPDATE includes a Deposit column.
                If Val(objReg.GetSetting("User", "Percent", "Deposit", "0")) = 0 Then
                    Me.lblDeposit.Visible = False
                    Me.txtDeposit.Visible = False

                Else

                    Me.lblDeposit.Visible = True
                    Me.txtDeposit.Visible = True

                    If IsDBNull(.Rows(currentRow).Item("Deposit")) Then
                        Me.lblDeposit.Text = "No Deposit"
                        Me.txtDeposit.Visible = False
                    Else

                        wtDeposit = .Rows(currentRow).Item("Deposit")
                        invDeposit = GetInvDeposit(.Rows(currentRow).Item("InvNum"))

                        ' The ticket's Deposit picks the display, but the amount shown is always
                        ' the invoice's. A value of -1 shows it in the label, 0 shows "No
                        ' Deposit", and any other value shows it in the still-visible box. Save
                        ' writes "-1" whenever the box is hidden.
                        Select Case wtDeposit
                            Case -1
                                Me.lblDeposit.Text = "Invoice Deposit " & FormatCurrency(invDeposit, , True, False)
                                Me.txtDeposit.Visible = False

                            Case 0 'When there is no Deposit.
                                Me.lblDeposit.Text = "No Deposit"
                                Me.txtDeposit.Visible = False
                            Case Else
                                Me.lblDeposit.Text = "Invoice deposit "
                                Me.txtDeposit.Text = FormatNumber(invDeposit, 2, True, False)
                        End Select
                    End If

                End If


                If IsDBNull(.Rows(currentRow).Item("Contact")) Then
                    Me.chkContact.Checked = False
                ElseIf CStr(.Rows(currentRow).Item("Contact")) = "" Then
                    Me.chkContact.Checked = False
                Else
                    ' Changing Checked raises chkContact_CheckedChanged, which puts today's date
                    ' in the caption. The next line must run after it so the stored contact text
                    ' replaces that date.
                    Me.chkContact.Checked = True
                    Me.chkContact.Text = "Cust. contacted" & vbNewLine & CStr(.Rows(currentRow).Item("Contact"))
                End If

                If .Rows.Count = 1 Then
                    Me.lblRecords.Text = "This query has" & vbNewLine & "one record."
                Else
                    Me.lblRecords.Text = "This query has" & vbNewLine & .Rows.Count & " records."
                    ' Positions are shown 1-based, so row index 2 of 5 reads " 3 out of 5
                    ' Records".
                    Me.Text = " " & (currentRow + 1) & " out of " & .Rows.Count & " Records"
                End If


            End With

        Catch exExcept As Exception
            MsgBox("Exception thrown (at FillRecord)." & vbNewLine & exExcept.Message & vbNewLine & exExcept.Source)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Same connection handling as GetWTData, but it fills table "WTCust", assigns tblWT from it
    ''' and resets currentRow to 0. On failure tblWT keeps its earlier value, which is Nothing on
    ''' first load, so Load closes the form.
    ''' </summary>
    Private Sub GetData()
        Dim cmdWT As OleDbCommandBuilder
        Dim exExcept As Exception

        If Not cnnV3 Is Nothing Then
            cnnV3.Close()
        End If
        DBConnection()
        cnnV3 = New OleDbConnection(DBConnection)
        cnnV3.Open()

        Try

            dadWT = New OleDbDataAdapter(strSql, cnnV3)
            dadWT.SelectCommand.CommandText = strSql
            cmdWT = New OleDbCommandBuilder(dadWT)
            dstWT = New DataSet("WTCust")
            dadWT.Fill(dstWT, "WTCust")
            tblWT = dstWT.Tables("WTCust")
            currentRow = 0
        Catch exExcept
            MsgBox("Exception thrown (at GetData) - Unable to show record." & vbNewLine & exExcept.Message & vbNewLine & exExcept.Source)
            Exit Sub
        End Try


    End Sub

    ''' <summary>
    ''' Only warns and never stops the save. Save still stores Val of the text, which is 0 for a
    ''' value such as "abc".
    ''' </summary>
    Private Sub ValidateCost()
        If Not IsNumeric(txtCost.Text) Then
            MsgBox("Cost must be numeric!", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Goes through FormClosing, which refuses to close while editing.
    ''' </summary>
    Private Sub gbtClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtClose.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Fills Q1 and Q2 with the lengths MolQuantity returns for the current size and quantity. The
    ''' second moulding is looked up first because the width left by its lookup is added to the
    ''' first moulding's width before that quantity is worked out. Q2 is assigned only when Mol2 is
    ''' non-empty and not "GUEST". Q1 is assigned only when Mol is neither "NONE" nor "GUEST".
    ''' Otherwise the caller's value stays.
    ''' </summary>
    Private Sub ShowMolQuantities(ByRef Q1 As Single, ByRef Q2 As Single, ByVal Mol As String, ByVal Mol2 As String)
        Dim intWidth As Integer
        Dim intWaste As Integer
        Dim M, M2 As Single
        Dim strSize, strQty As String
        Dim strM1 As String = ""
        Dim strM2 As String = ""

        ' Stays 0 unless the second moulding is looked up, so the first quantity then uses its own
        ' width alone.
        Dim intMol2Width As Integer = 0

        ' Builds the size as, for example, "300X400" from the two boxes; the quantity is the
        ' up-down value converted to text.
        strSize = txtSizeX.Text + "X" + txtSizeY.Text
        strQty = nudQuantity.Value

        strM2 = Mol2
        If strM2 = "" Then GoTo NoMol2
        If strM2 = "GUEST" Then
            M2 = 0
            GoTo NoMol2
        End If
        Dim strM2Supplier, strM2SuppNum, strM2Notes As String
        strM2Supplier = "" : strM2SuppNum = "" : strM2Notes = ""

        GetMolDetails(strM2, strM2Supplier, strM2SuppNum, strM2Notes, intWidth, intWaste)
        '800 ---- Put supplier and supplier number together
        strM2Supplier = strM2Supplier & " " & strM2SuppNum
        M2 = MolQuantity(strM2, intWidth, intWaste, strSize, strQty)

        intMol2Width = intWidth
        Q2 = M2

NoMol2:
        strM1 = Mol
        If strM1 = "NONE" Then GoTo NoMol1
        If strM1 = "GUEST" Then
            M = 0
            GoTo NoMol1
        End If

        Dim strMolSupplier, strMolSuppNum, strMolNotes As String
        strMolSupplier = "" : strMolSuppNum = "" : strMolNotes = ""

        GetMolDetails(strM1, strMolSupplier, strMolSuppNum, strMolNotes, intWidth, intWaste)
        '800 ---- Put supplier and supplier number together
        strMolSupplier = strMolSupplier & " " & strMolSuppNum
        ' This adds the second moulding's width, which is 0 when there is none, before the first
        ' quantity is calculated.
        intWidth = intWidth + intMol2Width
        M = MolQuantity(strM1, intWidth, intWaste, strSize, strQty)
        Q1 = M

NoMol1:


    End Sub


    ''' <summary>
    ''' Closing is blocked while editing. Otherwise the shared connection is closed, the caller's
    ''' query is restored from strOldSQL, and the print marker is cleared so the next form starts
    ''' clean.
    ''' </summary>
    Private Sub frmWorkTickets_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If opMode = "Add" Or opMode = "Edit" Then
            MsgBox("Please finish working on the records before exiting.   ", MsgBoxStyle.Information)
            e.Cancel = True
            Exit Sub
        End If

        Call CloseConnection(cnnV3)
        strSql = strOldSQL
        strPrintWtInv = ""
    End Sub

    ''' <summary>
    ''' Colours the Tag "1" controls and shows the form before querying, so the wait cursor is
    ''' visible while GetData runs. The form closes when no table could be loaded. Finally restores
    ''' the cursor even when loading throws.
    ''' </summary>
    Private Sub frmWorkTickets_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objCtl As Control

        Try
            For Each objCtl In Me.Controls
                If objCtl.Tag Is "1" Then objCtl.BackColor = ColorTranslator.FromOle(16311512)

            Next

            Me.lblRecords.BackColor = ColorTranslator.FromOle(10252634)
            Me.lblLocation.BackColor = ColorTranslator.FromOle(16311512)

            Me.chkCollect.BackColor = ColorTranslator.FromOle(16311512)
            Me.chkCompleted.BackColor = ColorTranslator.FromOle(16311512)
            Me.chkContact.BackColor = ColorTranslator.FromOle(16311512)

            Me.Show()
            Me.Cursor = Cursors.WaitCursor

            Call GetData()
            Call CurrencySymbol(Me.lblCur.Text)
            If Not tblWT Is Nothing Then

                Call NavButtons("Start", Me.gbtFirst, Me.gbtBack, Me.gbtNext, Me.gbtLast)
                Call FillRecord()
            Else
                Me.Close()
            End If

            Call ReadOnlyBoxes()

            Me.txtMol.SelectionStart = Len(Me.txtMol.Text)
            ' Browsing mode, so the hover tooltips and closing are allowed.
            opMode = ""

        Catch exExcept As Exception
            MsgBox("There was a problem loading the work ticket form -" & vbNewLine & _
            "Try closing the program and restarting it." & vbNewLine & exExcept.Message, MsgBoxStyle.Information)
            Exit Sub
        Finally
            Me.Cursor = Cursors.Default
        End Try

        ' Processes pending window messages before the handler returns.
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' After NextRecord moves currentRow, the last index selects the "Last" button layout. With 5
    ''' rows, reaching index 4 gives "Last" and any lower index gives "mid".
    ''' </summary>
    Private Sub gbtNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtNext.Click
        Call NextRecord(currentRow, tblWT)

        If (tblWT.Rows.Count) - 1 = currentRow Then
            Call NavButtons("Last", Me.gbtFirst, Me.gbtBack, Me.gbtNext, Me.gbtLast)
        Else
            Call NavButtons("mid", Me.gbtFirst, Me.gbtBack, Me.gbtNext, Me.gbtLast)
        End If

        Call FillRecord()
    End Sub

    ''' <summary>
    ''' Index 0 after stepping back selects the "Start" layout.
    ''' </summary>
    Private Sub gbtBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtBack.Click
        Call PreviousRecord(currentRow)
        If currentRow = 0 Then
            Call NavButtons("Start", Me.gbtFirst, Me.gbtBack, Me.gbtNext, Me.gbtLast)
        Else
            Call NavButtons("mid", Me.gbtFirst, Me.gbtBack, Me.gbtNext, Me.gbtLast)
        End If
        Call FillRecord()
    End Sub

    Private Sub gbtFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtFirst.Click
        currentRow = 0
        Call NavButtons("Start", Me.gbtFirst, Me.gbtBack, Me.gbtNext, Me.gbtLast)
        Call FillRecord()
    End Sub

    ''' <summary>
    ''' LastRecord moves currentRow to the final row before the buttons and fields are refreshed.
    ''' </summary>
    Private Sub gbtLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtLast.Click
        Call LastRecord(currentRow, tblWT)
        Call NavButtons("Last", Me.gbtFirst, Me.gbtBack, Me.gbtNext, Me.gbtLast)
        Call FillRecord()
    End Sub

    ''' <summary>
    ''' No is the default answer. On Yes the boxes are locked again and the edit colours and cursors
    ''' are restored, but the row is not reloaded. Typed values stay on screen until the next
    ''' FillRecord.
    ''' </summary>
    Private Sub gbtCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtCancel.Click
        Dim intOK As Integer

        intOK = MsgBox("Cancel current work?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2)
        If intOK = vbNo Then Exit Sub

        Call UnLockButtons()
        Call ReadOnlyBoxes()

        Me.lblCollect.ForeColor = Color.Black
        Me.lblCollect.Cursor = Cursors.No
        Me.chkCollect.ForeColor = Color.Black
        Me.chkCollect.Cursor = Cursors.No
        Me.chkCompleted.ForeColor = Color.Black
        Me.chkCompleted.Cursor = Cursors.No
        Me.lblLocation.ForeColor = Color.MediumBlue
        Me.chkContact.ForeColor = Color.Black

        opMode = ""
    End Sub

    ''' <summary>
    ''' The calendar opens only in Edit mode.
    ''' </summary>
    Private Sub lblCollect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCollect.Click

        If opMode = "Edit" Then
            Me.calCollect.Visible = True
            Me.lblCollect.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' The received date is parsed from lblRec's text with the current culture. An earlier date is
    ''' rejected and leaves the calendar open. A valid one is written after the "Collect on "
    ''' prefix, which Save reads back by position.
    ''' </summary>
    Private Sub calCollect_DateSelected(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles calCollect.DateSelected
        Dim datCollected, datReceived As Date

        datCollected = Me.calCollect.SelectionStart
        datReceived = Me.lblRec.Text

        If datCollected < datReceived Then
            MsgBox("Please choose a date AFTER the job was received!", MsgBoxStyle.Information)
        Else
            Me.lblCollect.Text = "Collect on " & datCollected.ToShortDateString
            Me.calCollect.Visible = False
        End If


    End Sub

    ''' <summary>
    ''' Collected tickets cannot be edited. The four navigation states are saved to blEn before
    ''' LockButtons disables the group, so Save can put them back.
    ''' </summary>
    Private Sub gbtEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtEdit.Click
        If Me.chkCollect.Checked = True Then
            MsgBox("Unable to Edit a Collected Work Ticket.", MsgBoxStyle.Information)
            Exit Sub
        End If
        blEn(0) = Me.gbtFirst.Enabled : blEn(1) = Me.gbtBack.Enabled : blEn(2) = Me.gbtNext.Enabled : blEn(3) = Me.gbtLast.Enabled

        Call LockButtons()

        Call YellowBoxes()

        Me.chkCollect.ForeColor = Color.OrangeRed
        Me.chkCompleted.ForeColor = Color.OrangeRed
        Me.chkContact.ForeColor = Color.OrangeRed
        Me.lblCollect.ForeColor = Color.OrangeRed

        Me.chkCollect.Cursor = Cursors.Default
        Me.chkCompleted.Cursor = Cursors.Default
        Me.chkContact.Cursor = Cursors.Default

        Me.txtMol.SelectionStart = Len(Me.txtMol.Text)

        opMode = "Edit"
        Me.lblCollect.Cursor = Cursors.Hand
        Me.lblLocation.Cursor = Cursors.Hand
    End Sub

    ''' <summary>
    ''' Writes the edited ticket only in Edit mode; in every case it then relocks the boxes and
    ''' reloads the rows. If Collected is ticked without Completed, the user chooses first. Yes
    ''' ticks Completed, No saves as is, and Cancel stops without saving.
    ''' </summary>
    Private Sub gbtSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtSave.Click
        Dim strSQL, strMount, strGlass, strOther, strSize, strNotes, _
            strMol, strMol2, strCollected, strCompleted, strMountCol, strLocation, strDeposit, strContact As String

        Dim blCollected, blCompleted As Boolean
        Dim intQty As Integer
        Dim sngCost As Single
        Dim cmdSql As OleDbCommand
        Dim intSavedRow, intWTNum, intMsg As Integer
        Dim exExcept As Exception

        strSQL = ""
        strMol = "" : strMount = "" : strGlass = "" : strOther = "" : _
        strSize = "" : strNotes = "" : strCollected = "" : strCompleted = "" : _
        strMol2 = "" : strMountCol = "" : strLocation = "" : strDeposit = "" : strContact = ""

        If Me.chkCompleted.Checked = False And Me.chkCollect.Checked = True Then

            intMsg = MsgBox(" Mark this Job as 'Completed' ?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, Nothing)

            Select Case intMsg
                Case MsgBoxResult.Yes
                    Me.chkCompleted.Checked = True
                Case MsgBoxResult.Cancel
                    Exit Sub

            End Select


        End If

        If opMode = "Edit" Then

            '------------------ Get field values
            Dim strCollectDate As String = Mid(Me.lblCollect.Text, 12)
            Dim strContDate As String = ""
            ' GetData resets currentRow to 0, so the index is kept here for restoring later.
            intSavedRow = currentRow
            ' Position 14 is just past "WorkTicket - ", so "WorkTicket - 57" gives 57.
            intWTNum = Val(Mid(Me.grpWT.Text, 14))
            sngCost = Val(Me.txtCost.Text)

            If Me.txtMol.Text = "NONE" Then
                strMol = GetZeroID()
            Else
                strMol = Me.txtMol.Text
            End If

            strMount = Me.txtMount.Text
            strGlass = Me.txtGlass.Text
            strOther = Me.txtOther.Text
            ' Writes the rebate in the "300 X 400Mm" form, which FillRecord's split at the X
            ' parses back into 300 and 400.
            strSize = Me.txtSizeX.Text & " X " & _
                Me.txtSizeY.Text & "Mm"
            strNotes = Me.txtNotes.Text

            intQty = nudQuantity.Value

            strMountCol = nudMargin.Value

            ' Ticking Collected stores today's date. Otherwise Mid from position 11 keeps what
            ' follows the 10-character "Collect on", beginning with its space.
            If Me.chkCollect.Checked Then
                strCollectDate = Today.ToShortDateString
            Else
                strCollectDate = Mid(Me.lblCollect.Text, 11)
            End If

            If Me.lblLocation.Text = "Location" Then
                strLocation = ""
            Else
                strLocation = Me.lblLocation.Text
            End If

            ' A hidden box stores "-1", the value FillRecord shows as an invoice deposit. The
            ' value is sent only when the deposit setting is non-zero.
            If Me.txtDeposit.Visible = False Then
                strDeposit = "-1"
            Else
                strDeposit = Me.txtDeposit.Text
            End If


            ' Unchecked converts to False, while Checked and Indeterminate both convert to True.
            blCollected = CBool(Me.chkCollect.CheckState)
            blCompleted = CBool(Me.chkCompleted.CheckState)


            strMol2 = Me.txtMol2.Text
            Call ValidateCost()

            ' An invalid ID goes through the Cancel button's prompt; if the user answers No there,
            ' the form stays in Edit mode.
            If ValidateMolID(strMol) = False Then
                Me.gbtCancel.PerformClick()
                Exit Sub
            End If

            If strMol2 <> " " Then
                If ValidateMolID(strMol2) = False Then
                    Me.gbtCancel.PerformClick()
                    Exit Sub
                End If
            End If


            ' Position 18 skips "Cust. contacted" (15 characters) and the two-character line
            ' break, leaving the date line. When unticked, the empty string is written and clears
            ' Contact.
            If chkContact.Checked = True Then
                strContDate = Mid(Me.chkContact.Text, 18)

            End If

            Call GetWTData()

            Try
                Call CloseConnection(cnnV3)
                cnnV3 = New OleDbConnection(DBConnection)
                cnnV3.Open()

                ' Must test the same setting that chose the SET list, so the number of parameters
                ' matches the placeholders.
                Dim blNoDeposit As Boolean = (Val(xSetting.GetSetting("User", "Percent", "Deposit", "0")) = 0)

                If blNoDeposit Then

                    strSQL = "UPDATE WorkTickets SET Cost = ?, MolID = ?, Mount = ?, Glass = ?, Other = ?, " & _
                        "Rebate = ?, Notes = ?, DateCollected = ?, Collected = ?, Completed = ?, Quantity = ?, " & _
                        "Mol2ID = ?, MountCol = ?, Location = ?, Contact = ? WHERE WorkTicketID = ?"
                Else

                    strSQL = "UPDATE WorkTickets SET Cost = ?, MolID = ?, Mount = ?, Glass = ?, Other = ?, " & _
                        "Rebate = ?, Notes = ?, DateCollected = ?, Collected = ?, Completed = ?, Quantity = ?, " & _
                        "Mol2ID = ?, MountCol = ?, Location = ?, Deposit = ?, Contact = ? WHERE WorkTicketID = ?"
                End If


                ' OleDb binds ? placeholders by position, not by name, so the AddWithValue calls
                ' must follow the SET order exactly. Deposit is inserted only when the column is
                ' present.
                cmdSql = New OleDbCommand(strSQL, cnnV3)
                With cmdSql.Parameters
                    .AddWithValue("?", sngCost)
                    .AddWithValue("?", strMol)
                    .AddWithValue("?", strMount)
                    .AddWithValue("?", strGlass)
                    .AddWithValue("?", strOther)
                    .AddWithValue("?", strSize)
                    .AddWithValue("?", strNotes)
                    .AddWithValue("?", strCollectDate)
                    .AddWithValue("?", blCollected)
                    .AddWithValue("?", blCompleted)
                    .AddWithValue("?", intQty)
                    .AddWithValue("?", strMol2)
                    .AddWithValue("?", strMountCol)
                    .AddWithValue("?", strLocation)
                    If Not blNoDeposit Then
                        .AddWithValue("?", strDeposit)
                    End If
                    .AddWithValue("?", strContDate)
                    .AddWithValue("?", intWTNum)
                End With
                ' The affected-row count is not checked, so the success message also appears when
                ' no row has that WorkTicketID.
                cmdSql.ExecuteNonQuery()

                MsgBox("Record has been updated.", MsgBoxStyle.Information)


            Catch exExcept
                MsgBox("Unable to update DataBase." & vbNewLine & exExcept.Message & vbNewLine & exExcept.Source)
            Finally
                ' Runs whether or not the update succeeded.
                dstWT.Clear()
                Call CloseConnection(cnnV3)
            End Try

        End If

        ' Also reached after a failed update, so the form always leaves edit state here.
        opMode = ""
        strSQL = ""

        Call ReadOnlyBoxes()
        Call UnLockButtons()

        ' GetData reloads the rows and resets currentRow to 0. The index kept in intSavedRow before
        ' the update is restored afterwards.
        Call GetData()
        ' Restores the navigation states saved by Edit, since UnLockButtons enabled the whole
        ' group.
        Me.gbtFirst.Enabled = blEn(0) : Me.gbtBack.Enabled = blEn(1) : Me.gbtNext.Enabled = blEn(2) : Me.gbtLast.Enabled = blEn(3)

        ' FillRecord is not called here, so the controls keep the values as they were before the
        ' reload.
        currentRow = intSavedRow

        Me.txtMol.SelectionStart = Len(Me.txtMol.Text)
        Me.lblCollect.ForeColor = Color.Black
        Me.lblCollect.Cursor = Cursors.No
        Me.chkCollect.ForeColor = Color.Black
        Me.chkCollect.Cursor = Cursors.No
        Me.chkCompleted.ForeColor = Color.Black
        Me.chkCompleted.Cursor = Cursors.No
        Me.gbtEdit.Enabled = True
        Me.lblLocation.ForeColor = Color.MediumBlue
        Me.chkContact.ForeColor = Color.Black
        Me.chkContact.Cursor = Cursors.No

    End Sub

    Private Sub txtSizeX_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSizeX.KeyPress
        Call NumbersNoPoint(e)
    End Sub

    Private Sub txtSizeY_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSizeY.KeyPress
        Call NumbersNoPoint(e)
    End Sub

    ''' <summary>
    ''' Printing needs an invoice number. intWTPrint is read from position 13, the space before the
    ''' ID, which Val skips. If frmPrint leaves blnCancelPrint set, the flag is reset and the print
    ''' marker is kept; otherwise the marker is cleared.
    ''' </summary>
    Private Sub gbtPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtPrint.Click
        Dim frmPrintDlg As New frmPrint

        If Me.lblInv.Text = "Invoice" & vbNewLine & "None" Then
            MsgBox("Sorry, unable to print without an invoice number.", MsgBoxStyle.Information)
            Exit Sub
        End If

        If strPrintWtInv = "WT" Then intWTPrint = Val(Mid(Me.grpWT.Text, 13))

        intInvPrint = Val(Mid(Me.lblInv.Text, 8))
        strStaff = ""

        frmPrintDlg.StartPosition = FormStartPosition.CenterParent

        frmPrintDlg.lblInvInfo.Text = "Invoice number " & intInvNumber & " and work ticket(s)" & vbNewLine & "from Work Ticket records."

        frmPrintDlg.ShowDialog()
        frmPrintDlg.Dispose()

        If blnCancelPrint = True Then
            blnCancelPrint = False
        Else
            strPrintWtInv = ""
        End If

    End Sub

    Private Sub frmWorkTickets_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Call FormGraphics(Me, Me.Width, Me.DisplayRectangle.Height)


        Dim bgCol As Color
        Call FormColour(colNotNeeded, bgCol)

    End Sub

    ''' <summary>
    ''' Collected tickets cannot be deleted, and No is the default answer. On Yes the ticket is
    ''' deleted by its integer ID from the caption, and Finally closes the form whatever the
    ''' outcome. opMode is cleared before Me.Close so FormClosing does not block it.
    ''' </summary>
    Private Sub gbtDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtDelete.Click
        Dim intDel As Integer
        Dim intWTNum As Integer
        Dim strDel As String
        Dim exExcept As Exception
        Dim cmdDel As OleDbCommand = Nothing

        If Me.chkCollect.Checked = True Then
            MsgBox("Unable to delete a collected Work Ticket.", MsgBoxStyle.Information)
            Exit Sub
        End If

        intWTNum = Val(Mid(Me.grpWT.Text, 14))

        intDel = MsgBox(" Really delete this Work Ticket?  ", MsgBoxStyle.YesNo + _
        MsgBoxStyle.DefaultButton2, " ! With Care !")

        Select Case intDel
            Case MsgBoxResult.No
                Call ReadOnlyBoxes()
                Call UnLockButtons()
                opMode = ""
                Exit Sub
            Case MsgBoxResult.Yes
                Try
                    strDel = "DELETE FROM WorkTickets WHERE WorkTicketID = " & intWTNum & ""

                    CloseConnection(cnnV3)
                    cnnV3 = New OleDbConnection(DBConnection)
                    cmdDel = New OleDbCommand(strDel, cnnV3)

                    cmdDel.Connection.Open()
                    cmdDel.ExecuteNonQuery()

                    MsgBox("  Record deleted.")
                Catch exExcept
                    MsgBox("Unable to delete Work Ticket." & vbNewLine & exExcept.Message & vbNewLine & exExcept.Source)
                Finally
                    opMode = ""
                    cnnV3.Close()
                    Me.Close()
                End Try


        End Select

    End Sub

    Private Sub llbEMail_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbEMail.LinkClicked
        Call SendMail(Trim(Me.llbEMail.Text), "Your framing", "")
    End Sub

    ''' <summary>
    ''' Does nothing during Edit or for "NONE". The tooltip adds metres needed from the first
    ''' quantity of ShowMolQuantities and the stock from MolStock. sngMolAmt starts at 0, so a
    ''' "GUEST" moulding shows 0 metres needed.
    ''' </summary>
    Private Sub txtMol_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMol.MouseEnter
        Dim strTT As String
        Dim intMolStock As Integer
        Dim sngMolAmt As Single
        Dim sngOtherMolAmt As Single


        '-- Save time when Edit is active
        If opMode = "Edit" Then Exit Sub
        '-- Initialise variables
        strTT = ""

        If txtMol.Text <> "NONE" Then

            intMolStock = MolStock(txtMol.Text)
            Call MolDetails(txtMol.Text, strTT)

            Call Me.ShowMolQuantities(sngMolAmt, sngOtherMolAmt, Trim(Me.txtMol.Text), Trim(Me.txtMol2.Text))

            strTT = strTT & " (" & sngMolAmt & " mts. needed)." & vbNewLine & _
                intMolStock & " mts. in stock."

            '800  ----  Implementing ToolTip for mould information
            Me.ttWorkTicket.ToolTipTitle = ""
            Me.ttWorkTicket.ToolTipIcon = ToolTipIcon.Info

            Me.ttWorkTicket.Show(strTT, Me.txtMol)

        End If
    End Sub

    Private Sub txtMol_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMol.MouseLeave
        Me.ttWorkTicket.Hide(Me.txtMol)

    End Sub

    ''' <summary>
    ''' The two amounts are passed in swapped order, so sngMolAmt receives the second moulding's
    ''' quantity, and that is the figure the tooltip shows.
    ''' </summary>
    Private Sub txtMol2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMol2.MouseEnter
        Dim strTT As String
        Dim intMolStock As Integer
        Dim sngMolAmt As Single
        Dim sngOtherMolAmt As Single


        '-- Save time when Edit is active
        If opMode = "Edit" Then Exit Sub
        '-- Initialise variables
        strTT = ""

        If Trim(Me.txtMol2.Text) <> "" Then


            intMolStock = MolStock(txtMol2.Text)

            Call MolDetails(txtMol2.Text, strTT)

            Call Me.ShowMolQuantities(sngOtherMolAmt, sngMolAmt, Trim(Me.txtMol.Text), Trim(Me.txtMol2.Text))

            strTT = strTT & " (" & sngMolAmt & " mts. needed)." & vbNewLine & _
                intMolStock & " mts. in stock."

            '800  ----  Implementing ToolTip for mould information
            Me.ttWorkTicket.ToolTipTitle = ""
            Me.ttWorkTicket.Show(strTT, Me.txtMol2)
        End If
    End Sub

    ''' <summary>
    ''' Every accepted key rebuilds the whole text from the buffer as an amount with two fixed
    ''' decimals. Since ReadOnlyBoxes empties the buffer, the first digit of an edit replaces the
    ''' displayed cost. Typing 1, 2, 3, 4 shows 0.01, 0.12, 1.23, 12.34, and a backspace then
    ''' returns 1.23.
    ''' </summary>
    Private Sub txtCost_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCost.KeyPress

        Dim keyChar As Char = e.KeyChar


        If Me.txtCost.ReadOnly = True Then
            e.Handled = True
            Exit Sub
        End If

        ' Both currency boxes share one buffer, so moving to this box starts a fresh amount
        ' instead of continuing the deposit digits.
        If Not objCurrencyBox Is Me.txtCost Then
            strCurrencyText = ""
            objCurrencyBox = Me.txtCost
        End If


        ' Validate that only numbers are pressed (0 to 9)
        If ((keyChar < "0"c) Or (keyChar > "9"c)) AndAlso keyChar <> ControlChars.Back Then
            Beep()
            e.Handled = True
            Exit Sub
        End If

        ' Add the key to the name of the currency.
        If e.KeyChar = ControlChars.Back Then
            ' Handles backspace as a special case.
            If strCurrencyText.Length > 0 Then
                strCurrencyText = strCurrencyText.Substring(0, strCurrencyText.Length - 1)
            End If
        Else
            ' Appends the pressed key to the end of the currency text.
            strCurrencyText = strCurrencyText & e.KeyChar
        End If

        ' Makes sure the text is the right length before placing the decimal point.
        Select Case strCurrencyText.Length

            Case 0
                ' length of the text from zero to two is assumed decimal.
                txtCost.Text = ""

            Case 1
                ' length of the text from zero to two is assumed decimal.
                txtCost.Text = "0.0" & strCurrencyText

            Case 2
                ' length of the text from zero to two is assumed decimal.
                txtCost.Text = "0." & strCurrencyText

            ' For the buffer "1234", the first two digits and the last two are joined as "12.34".
            Case Is > 2

                ' places a decimal point before the last two digits.
                txtCost.Text = strCurrencyText.Substring(0, _
                    strCurrencyText.Length - 2) & "." & _
                    strCurrencyText.Substring(strCurrencyText.Length - 2)
        End Select

        ' Selects the end of the text for when text is centered.
        txtCost.Select(txtCost.Text.Length, 0)

        ' Prevents the text box from handling the KeyPress event.
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Works only in Edit mode and opens frmLocation modally, seeded with the current text, which
    ''' may be the placeholder. Cancel keeps the previous text; any other result takes the combo's
    ''' text.
    ''' </summary>
    Private Sub lblLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblLocation.Click
        Dim objLoc As frmLocation
        Dim strPrev As String

        If opMode <> "Edit" Then
            Exit Sub
        Else
            strPrev = Me.lblLocation.Text
            objLoc = New frmLocation
            objLoc.cboLocation.Text = Me.lblLocation.Text
            objLoc.ShowDialog()
            If objLoc.DialogResult = Windows.Forms.DialogResult.Cancel Then
                Me.lblLocation.Text = strPrev
                objLoc.Dispose()
                Exit Sub
            Else
                Me.lblLocation.Text = objLoc.cboLocation.Text
                objLoc.Dispose()
                Exit Sub
            End If
        End If

    End Sub

    ''' <summary>
    ''' Outside Edit, the tooltip shows only text longer than 8 characters, so the 8-character
    ''' placeholder "Location" never gets one.
    ''' </summary>
    Private Sub lblLocation_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblLocation.MouseEnter
        If opMode <> "Edit" Then
            If Len(lblLocation.Text) <= 8 Then Exit Sub
            Me.ttWorkTicket.ToolTipTitle = "Location"
            Me.ttWorkTicket.Show(Me.lblLocation.Text, Me.lblLocation)
        End If
    End Sub

    Private Sub lblLocation_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblLocation.MouseLeave
        Me.ttWorkTicket.Hide(Me.lblLocation)
    End Sub

    Private Sub txtMol2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMol2.MouseLeave
        Me.ttWorkTicket.Hide(Me.txtMol2)
    End Sub

    ''' <summary>
    ''' Ticking stamps today's date on the second line, which Save reads back from position 18.
    ''' Unticking restores the bare caption.
    ''' </summary>
    Private Sub chkContact_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkContact.CheckedChanged
        If chkContact.Checked = True Then
            chkContact.Text = "Cust. contacted" & vbNewLine & Today
        Else
            chkContact.Text = "Cust. contacted"
        End If
    End Sub

    ''' <summary>
    ''' Same digit buffer and two-decimal rebuild as the cost box. For example, typing 5 then 0
    ''' shows 0.05 then 0.50.
    ''' </summary>
    Private Sub txtDeposit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDeposit.KeyPress
        Dim keyChar As Char = e.KeyChar


        If Me.txtDeposit.ReadOnly = True Then
            e.Handled = True
            Exit Sub
        End If

        ' Moving here from the cost box empties the shared buffer, so cost digits never carry into
        ' the deposit.
        If Not objCurrencyBox Is Me.txtDeposit Then
            strCurrencyText = ""
            objCurrencyBox = Me.txtDeposit
        End If


        ' Validate that only numbers are pressed (0 to 9)
        If ((keyChar < "0"c) Or (keyChar > "9"c)) AndAlso keyChar <> ControlChars.Back Then
            Beep()
            e.Handled = True
            Exit Sub
        End If

        ' Add the key to the name of the currency.
        If e.KeyChar = ControlChars.Back Then
            ' Handles backspace as a special case.
            If strCurrencyText.Length > 0 Then
                strCurrencyText = strCurrencyText.Substring(0, strCurrencyText.Length - 1)
            End If
        Else
            ' Appends the pressed key to the end of the currency text.
            strCurrencyText = strCurrencyText & e.KeyChar
        End If

        ' Makes sure the text is the right length before placing the decimal point.
        Select Case strCurrencyText.Length

            Case 0
                ' length of the text from zero to two is assumed decimal.
                txtDeposit.Text = ""

            Case 1
                ' length of the text from zero to two is assumed decimal.
                txtDeposit.Text = "0.0" & strCurrencyText

            Case 2
                ' length of the text from zero to two is assumed decimal.
                txtDeposit.Text = "0." & strCurrencyText

            Case Is > 2

                ' places a decimal point before the last two digits.
                txtDeposit.Text = strCurrencyText.Substring(0, _
                    strCurrencyText.Length - 2) & "." & _
                    strCurrencyText.Substring(strCurrencyText.Length - 2)
        End Select

        ' Selects the end of the text for when text is centered.
        txtDeposit.Select(txtDeposit.Text.Length, 0)

        ' Prevents the text box from handling the KeyPress event.
        e.Handled = True
    End Sub
End Class
