''' <summary>
''' Merges one customer's work tickets into another's. On load every customer is listed. The first
''' list click fixes the source customer. Typing in the text box scrolls the list to a match, and a
''' click on a different customer picks the target and enables OK. OK moves every WorkTickets row
''' from the first customer's ID to the second's, reports it and closes the form.
''' </summary>
Public Class frmMergeCust
    Private tblCust As DataTable
    Private currentRow As Integer

    ''' <summary>
    ''' Replaces tblCust with the query result and resets currentRow to the first row.
    ''' </summary>
    Private Sub GetData(ByVal sql As String)
        Dim db As New cDatabase

        tblCust = db.sqlSelect(sql)
        currentRow = 0

    End Sub

    ''' <summary>
    ''' Each row becomes one item, "CustID  Name  FirstName  PhoneNumber". Putting the ID first lets
    ''' Val read it back from the item text later.
    ''' </summary>
    Private Sub FillList(ByVal tbl As DataTable)
        Dim z As Integer

        With tbl
            For z = 0 To .Rows.Count - 1
                lstCustList.Items.Add(.Rows(z)("CustID").ToString & "  " & _
                                      .Rows(z)("Name").ToString & "  " & _
                                      .Rows(z)("FirstName").ToString & "  " & _
                                      .Rows(z)("PhoneNumber").ToString)
            Next
        End With

    End Sub


    Private Sub frmMergeCust_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.BackColor = ColorTranslator.FromOle(&HF8E4D8)
        ' Ordering by name means the search in KeyUp lands on the alphabetically first matching
        ' customer.
        strCustSql = "SELECT CustID, Name, FirstName, PhoneNumber FROM Customers ORDER BY Name, FirstName"
        GetData(strCustSql)
        FillList(tblCust)
        lblInfo.Text = "Select 1st. Customer."

    End Sub

    Private Sub gbtOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtOk.Click
        ' Val reads the leading number of the chosen item text, so "57  Smith  Ann  555-1234"
        ' gives 57.
        Dim intNewCustID As Integer = CInt(Val(txtMergeName.Text))
        Dim db As New cDatabase

        ' See if we have a WorkTicket match
        Dim sqlWhere As String = "WHERE CustID = " & Val(lblFirstCust.Text) & ""
        ' Only ticket ownership changes; the first customer's own row stays, which is why the
        ' message says it can now be deleted.
        Dim sql As String = "UPDATE WorkTickets SET CustID = " & intNewCustID & " " & sqlWhere

        Dim cnUpdate As New OleDb.OleDbConnection(DBConnection())
        Dim cmd As New OleDb.OleDbCommand
        Try
            cnUpdate.Open()
            cmd.CommandText = sql
            cmd.Connection = cnUpdate
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("Unable to merge the two sets of records." & vbCrLf & ex.Message, vbInformation, "Oops!")
            ' The Finally block still closes the connection, while the success message and form
            ' close are skipped.
            Exit Sub
        Finally
            If Not cnUpdate Is Nothing Then
                If cnUpdate.State = ConnectionState.Open Then
                    cnUpdate.Close()
                End If
                cnUpdate.Dispose()
            End If
        End Try

        MsgBox("All " & lblFirstCust.Text & " WorkTicket records" & vbCrLf _
              & "are now listed under" & vbCrLf _
              & txtMergeName.Text & vbCrLf _
              & lblFirstCust.Text & " may now be safely deleted.", vbInformation)

        Me.Close()
    End Sub

    Private Sub gbtCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtCancel.Click
        Me.Close()

    End Sub

    Private Sub txtMergeName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMergeName.KeyPress
        ' Backspace is always let through so the user can correct the entry.
        If e.KeyChar = Chr(Keys.Back) Then Exit Sub

        ' Only the first character typed is passed to OnlyLetters; later keys are not checked
        ' here.
        If Len(txtMergeName.Text) = 0 Then
            Call OnlyLetters(e)
        End If

    End Sub

    Private Sub txtMergeName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMergeName.KeyUp
        Dim z As Integer
        Dim intFoundit As Integer
        If txtMergeName.Text = "" Then Exit Sub
        lstCustList.Visible = True
        ' Scans items in list order and stops at the first one FindName reports through
        ' intFoundit, selecting it and scrolling it to the top.
        For z = 0 To lstCustList.Items.Count - 1
            Call FindName(CStr(lstCustList.Items.Item(z)), txtMergeName.Text, intFoundit)
            If intFoundit > 0 Then
                lstCustList.SelectedItem = lstCustList.Items.Item(z)
                lstCustList.TopIndex = z
                Exit For
            End If
        Next

    End Sub

    Private Sub lstCustList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstCustList.Click

        ' An empty label means the source customer has not been chosen yet.
        If lblFirstCust.Text = "" Then
            lblFirstCust.Text = lstCustList.SelectedItem.ToString
            lstCustList.Visible = False
            txtMergeName.Text = ""
            lblInfo.Text = "Now choose 2nd. Customer to merge with."
            txtMergeName.Focus()
        ElseIf lstCustList.SelectedItem.ToString <> lblFirstCust.Text Then
            txtMergeName.Text = lstCustList.SelectedItem.ToString
            txtMergeName.BackColor = Color.White
            lstCustList.Visible = False
            gbtOk.Enabled = True
            lblOk.Visible = True
            lblOk.Text = "To merge " & vbCrLf & lblFirstCust.Text & " records" & vbCrLf _
                       & "with " & vbCrLf _
                       & txtMergeName.Text & " records" & vbCrLf _
                       & "Click 'OK'"

        End If


    End Sub

    ''' <summary>
    ''' Focus is set once the form is shown, so typing goes straight to the search box.
    ''' </summary>
    Private Sub frmMergeCust_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        txtMergeName.Focus()

    End Sub
End Class
