' Builds a work-ticket search query over the Customers and WorkTickets join and shows the results
' form. The user picks a criterion in cboSQL, and its change handler shows the input that
' criterion needs: the text box, the calendar or the customer name list. gbtOk_Click checks that
' input, writes the finished SELECT into the shared strSql, then opens frmWorkTickets modally and
' closes. Cancel instead writes a default query chosen by strView before closing. Closing by
' either path closes the shared cnnV3 connection.
Imports System.Data.OleDb
Public Class frmSQL

    ''' <summary>
    ''' Holds the date picked in the calendar or converted from the typed text, and is then placed
    ''' back into the query text.
    ''' </summary>
    Private datSQL As Date
    Private drdWT As OleDbDataReader
    Private cmmWT As OleDbCommand
    Private strRecord As String
    ''' <summary>
    ''' Customer ID taken from the chosen name-list entry, or 0 when the entry has no "|" marker.
    ''' </summary>
    Private intCustNum As Integer

    Private Sub frmSQL_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If drdWT IsNot Nothing Then
            drdWT.Close()
        End If

        ' Runs on every close, whether through OK, Cancel or the window button, so the shared
        ' connection is closed each time this form goes away.
        CloseConnection(cnnV3)

    End Sub

    Private Sub frmSQL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.BackColor = ColorTranslator.FromOle(&HF8E4D8)
        Dim ctlControl As Control
        For Each ctlControl In Me.Controls
            ' Only controls tagged "1" get the form's background colour; the text box is given its
            ' own colour just after.
            If ctlControl.Tag Is "1" Then
                ctlControl.BackColor = ColorTranslator.FromOle(&HF8E4D8)
            End If
        Next
        txtSQL.BackColor = Color.Khaki

        'Configure initial values.
        With cboSQL
            .Items.Add("Name")
            .Items.Add("Date Received")
            .Items.Add("Collection Date")
            .Items.Add("Invoice Number")
            .Items.Add("Work Ticket Number")
            .Items.Add("Moulding")
            .Items.Add("All records")
            .Text = "Invoice Number"
        End With
        ' Pressing Enter in any field runs the OK handler.
        Me.AcceptButton = gbtOk

    End Sub

    Private Sub gbtOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtOk.Click

        'DECLARE A STRING TO DEFINE SOME COMMON TEXT
        Dim strCommon As String

        strCommon = "SELECT WorkTickets.*, Customers.* " & _
                                "FROM Customers INNER JOIN WorkTickets " & _
                                "ON Customers.CustID = WorkTickets.CustID "

        ' The empty check applies only while the text box is visible; for "Name" it is hidden and
        ' the name list is used instead, and "All records" fills it with fixed text so it passes.
        If txtSQL.Visible = True Then
            If txtSQL.Text = "" Then
                MsgBox("Enter details.", MsgBoxStyle.Information)
                txtSQL.Focus()
                Exit Sub
            End If
        End If

        Select Case cboSQL.Text
            Case "Invoice Number"
                ' Val reads only the leading number, so "123abc" searches for 123 and "abc"
                ' searches for 0 rather than raising an error.
                strSql = strCommon & "WHERE InvNum = " & Val(txtSQL.Text) & " ORDER BY WorkTicketID"
            Case "Work Ticket Number"
                strSql = strCommon & "WHERE WorkTicketID = " & Val(txtSQL.Text)
            Case "Moulding"
                'Access not case sensitive.
                If txtSQL.Text = "" Then
                    MsgBox("Please enter as valid Moulding ID, or choose another option.", MsgBoxStyle.Information)
                    Exit Sub
                End If
                ' Single quotes are doubled, so an ID such as O'B is sent as O''B and the string
                ' literal stays closed.
                strSql = strCommon & "WHERE MolID = " & "'" & txtSQL.Text.Replace("'", "''") & "'" & "ORDER BY WorkTicketID"
            Case "Date Received"
                ' The entry must be a date before it is converted. The calendar
                ' fills the box in short-date format.
                If Not IsDate(txtSQL.Text) Then
                    MsgBox("Enter a valid date.", MsgBoxStyle.Information)
                    txtSQL.Focus()
                    Exit Sub
                End If
                ' Assigning the text to a Date converts it with the current culture, and the
                ' IsDate check just above keeps that conversion from failing.
                datSQL = txtSQL.Text
                ' The Date is turned back into text by the concatenation and compared inside
                ' quotes with LIKE.
                strSql = strCommon & "WHERE DateReceived LIKE " & "'" & datSQL & "'" & " ORDER BY WorkTicketID"
            Case "Collection Date"
                If Not IsDate(txtSQL.Text) Then
                    MsgBox("Enter a valid date.", MsgBoxStyle.Information)
                    txtSQL.Focus()
                    Exit Sub
                End If
                datSQL = txtSQL.Text
                strSql = strCommon & "WHERE DateCollected LIKE " & "'" & datSQL & "'" & " ORDER BY WorkTicketID"
            Case "All records"
                strSql = strCommon & "ORDER BY WorkTicketID"
            Case "Name"
                ' Entries built by LoadNames end in "|Id n". Mid from the pipe position plus 3
                ' skips "|Id", so "SMITH JOHN - 555, |Id 42" gives " 42", and CInt ignores the
                ' leading space to give 42.
                Dim intPipe As Integer = InStr(cboSearch.Text, "|")

                ' Text typed into the list without picking an entry has no pipe, so the query asks
                ' for CustID 0.
                If intPipe = 0 Then
                    intCustNum = 0
                Else
                    intCustNum = CInt(Mid(cboSearch.Text, intPipe + 3))
                End If

                strSql = strCommon & "WHERE WorkTickets.CustID = " & intCustNum & " ORDER BY WorkTicketID"
        End Select

        ' strSql is already set when the results form opens, and this form closes only after that
        ' dialog returns.
        Dim frmJobs As New frmWorkTickets

        Try
            frmJobs.StartPosition = FormStartPosition.CenterParent
            frmJobs.ShowDialog()
            frmJobs.Dispose()
        Catch ex As Exception
            MsgBox("There was a problem loading the WorkTickets form -" & vbNewLine & "Try closing the program and restarting it." & vbNewLine & _
                    ex.Message, MsgBoxStyle.Information)
            ' If the dialog fails, a message is shown and this search form stays open.
            Exit Sub
        End Try

        Me.Close()

    End Sub

    Private Sub cboSQL_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSQL.SelectedIndexChanged

        Dim strOption As String

        strOption = cboSQL.SelectedItem.ToString

        ' Shared settings are reset first so that a read-only box, the supplier button or the
        ' calendar left over from the last criterion does not carry over.
        txtSQL.ReadOnly = False
        txtSQL.Text = ""
        gbtSuppNum.Visible = False
        calSQL.Visible = False

        Select Case strOption

            Case "Name"
                lblSQL.Text = "Enter Name"
                txtSQL.Visible = False
                cboSearch.Visible = True
                LoadNames()
                cboSearch.Focus()
                txtSQL.Focus()

            Case "Moulding"
                lblSQL.Text = "Enter Moulding ID."
                gbtSuppNum.Visible = True
                cboSearch.Visible = False
                txtSQL.Visible = True
                cboSearch.Visible = False
                txtSQL.BackColor = Color.Khaki
                txtSQL.Focus()

            Case "Invoice Number"
                cboSearch.Visible = False
                txtSQL.Visible = True
                lblSQL.Text = "Enter Invoice Num."
                txtSQL.BackColor = Color.Khaki
                txtSQL.Focus()

            Case "Work Ticket Number"
                cboSearch.Visible = False
                txtSQL.Visible = True
                lblSQL.Text = "Enter Work Ticket"
                txtSQL.BackColor = Color.Khaki
                txtSQL.Focus()

            Case "Date Received"
                cboSearch.Visible = False
                txtSQL.Visible = True
                calSQL.Visible = True
                lblSQL.Text = "Select date"
                txtSQL.BackColor = Color.White

            Case "Collection Date"
                cboSearch.Visible = False
                txtSQL.Visible = True
                calSQL.Visible = True
                lblSQL.Text = "Select date"
                txtSQL.BackColor = Color.White

            Case "Month of W/Ts"
                cboSearch.Visible = False
                txtSQL.Visible = True
                calSQL.Visible = True
                lblSQL.Text = "Select start date"
                txtSQL.BackColor = Color.White

            ' The fixed read-only text lets the empty-entry check in gbtOk_Click pass, and the
            ' query for this option ignores the box.
            Case "All records"
                cboSearch.Visible = False
                txtSQL.Visible = True
                txtSQL.Text = "Show all records"
                txtSQL.BackColor = Color.White
                txtSQL.ReadOnly = True

            Case Else
                lblSQL.Text = ""

        End Select

    End Sub

    ''' <summary>
    ''' Cancel does not leave strSql empty. It rebuilds a default listing that depends on strView,
    ''' so the calling form still has a query to run.
    ''' </summary>
    Private Sub gbtCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtCancel.Click

        'Two forms use this one - and return to whatever call made them.

        Select Case strView
            ' One row per customer, with the number of tickets and the total of Cost.
            Case "WTval"
                strSql = "SELECT COUNT(WorkTickets.WorkTicketID)AS [NumJobs], " & _
                    "SUM(WorkTickets.Cost) AS [TotalSpend], " & _
                    "Customers.CustID, Customers.Name, Customers.PhoneNumber FROM Customers INNER JOIN WorkTickets ON " & _
                    "Customers.CustID = WorkTickets.CustID GROUP BY " & _
                    " Customers.Name, Customers.CustID, Customers.PhoneNumber"

            ' Access stores Yes/No fields as 0 for No and -1 for Yes, so this picks tickets that
            ' are neither completed nor collected.
            Case "WorkForCompletion"
                strSql = ("SELECT WorkTickets.WorkTicketID, WorkTickets.Cost, WorkTickets.Rebate, WorkTickets.Description, WorkTickets.DateCollected, " & _
                "WorkTickets.Completed, WorkTickets.Collected, Customers.Name, Customers.PhoneNumber FROM Customers INNER JOIN WorkTickets ON Customers.CustID = " & _
                "WorkTickets.CustID WHERE WorkTickets.Completed = " & 0 & " AND WorkTickets.Collected = " & 0 & _
                " ORDER BY WorkTickets.DateCollected, Customers.Name")

            ' Completed (-1) but not yet collected (0).
            Case "WorkForCollection"
                strSql = ("SELECT WorkTickets.WorkTicketID, WorkTickets.Cost, WorkTickets.Rebate, WorkTickets.Description, WorkTickets.DateCollected, " & _
                "WorkTickets.Completed, WorkTickets.Collected, Customers.Name, Customers.PhoneNumber FROM Customers INNER JOIN WorkTickets ON Customers.CustID = " & _
                "WorkTickets.CustID WHERE WorkTickets.Completed = " & -1 & " AND WorkTickets.Collected = " & 0 & _
                " ORDER BY WorkTickets.DateCollected, Customers.Name")

            ' Any other view lists every uncollected ticket, ordered by customer name.
            Case Else
                strSql = "SELECT WorkTickets.*, Customers.* " & _
                        "FROM Customers INNER JOIN WorkTickets " & _
                        "ON Customers.CustID = WorkTickets.CustID WHERE Collected = " & 0 & " ORDER BY Name"
        End Select

        Me.Close()

    End Sub

    Private Sub txtSQL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSQL.KeyDown

        'If we are looking for a name - provide the drop down list to chose it from. Else - behave as normal.

        If cboSQL.Text = "Name" Then
            txtSQL.Visible = False
            cboSearch.Visible = True
        Else
            cboSearch.Visible = False
            txtSQL.Visible = True
        End If


    End Sub

    Private Sub calSQL_DateSelected(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles calSQL.DateSelected

        ' SelectionStart is the first day of the picked range; writing it in short-date form gives
        ' text that IsDate accepts in gbtOk_Click.
        datSQL = calSQL.SelectionStart
        txtSQL.Text = datSQL.ToShortDateString
        calSQL.Visible = False

    End Sub

    Private Sub frmSQL_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated

        ' Puts focus back in the text box each time the form becomes active, for example after the
        ' supplier dialog closes.
        txtSQL.Focus()

    End Sub

    Private Sub gbtSuppNum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtSuppNum.Click

        Dim frmSupp As frmSuppNum

        frmSupp = New frmSuppNum
        Try
            frmSupp.StartPosition = FormStartPosition.CenterParent
            frmSupp.ShowDialog()
            frmSupp.Dispose()
        Catch ex As Exception
            MsgBox("There was a problem loading the Supplier Number form -" & vbNewLine & ex.Message, MsgBoxStyle.Information)
            Exit Sub
        End Try

        ' Copies the shared strID into the box and then clears it, so a later opening does not
        ' find the old value.
        txtSQL.Text = strID
        strID = ""

        ' If nothing came back, focus returns to the box so the ID can be typed in by hand.
        If txtSQL.Text <> "" Then

        Else
            txtSQL.Focus()
        End If

    End Sub

    Private Sub LoadNames()

        Dim myDatabase As cDatabase
        Dim myQuery As String
        Dim myTable As DataTable
        Dim i As Integer
        Dim strEntry As String
        Dim strName As String
        Dim strFirst As String
        Dim strCustId As String
        Dim strPhone As String

        Cursor.Current = Cursors.WaitCursor
        ' Clearing first means choosing "Name" again does not add the customers twice.
        cboSearch.Items.Clear()
        cboSearch.Text = ""

        myQuery = "SELECT PhoneNumber, CustID, Name, FirstName FROM Customers ORDER By Name, FirstName"
        myDatabase = New cDatabase
        myTable = myDatabase.sqlSelect(myQuery)

        ' If sqlSelect returns Nothing, the list stays empty and the cursor is still reset below.
        If myTable Is Nothing = False Then
            For i = 0 To myTable.Rows.Count - 1
                strPhone = myTable.Rows(i).Item("PhoneNumber").ToString
                strName = myTable.Rows(i).Item("Name").ToString
                strFirst = myTable.Rows(i).Item("FirstName").ToString
                strCustId = myTable.Rows(i).Item("CustId").ToString
                ' For example, Name "SMITH", FirstName "JOHN", phone "555" and ID 42 give "SMITH
                ' JOHN - 555, |Id 42". The "|Id " suffix must match the parsing in gbtOk_Click.
                strEntry = strName & " " & strFirst & " - " & strPhone & ", " & "|Id " & strCustId
                cboSearch.Items.Add(strEntry)
            Next

        End If

        Cursor.Current = Cursors.Default

    End Sub

    Private Sub cboSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboSearch.KeyPress

        Dim isLetter As Boolean

        ' Backspace passes through unchanged so the user can still delete.
        If e.KeyChar = ControlChars.Back Then Exit Sub

        isLetter = Char.IsLetter(e.KeyChar)

        ' Anything other than a letter or a space beeps and is discarded.
        If isLetter = False And e.KeyChar <> " "c Then
            Beep()
            e.Handled = True
        End If

        ' Letters are shown in upper case; for the moulding search the code's own note says Access
        ' text matching is not case-sensitive.
        e.KeyChar = CChar(e.KeyChar.ToString.ToUpper)

    End Sub

End Class
