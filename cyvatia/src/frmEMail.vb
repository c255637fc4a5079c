''' <summary>
''' Lets the user type an email address or pick a customer to fill it in, and hands the result back
''' through the shared strEMailAddress. Loading the form queries all customers and lists those with
''' an address. Picking an entry runs a second query for that customer's address and puts it in the
''' text box. The form cancels every close unless a button handler has first set blnExit, so it can
''' only be left through Close or Cancel.
''' </summary>
Public Class frmEMail

    ''' <summary>
    ''' Set True by the buttons just before Me.Close, and put back to False when the user chooses to
    ''' stay.
    ''' </summary>
    Private blnExit As Boolean
    ''' <summary>
    ''' Holds the full customer list after loading, but each combo selection replaces it with a
    ''' one-row lookup result.
    ''' </summary>
    Private tblEMail As DataTable

    Private Sub GetCustData(ByVal query As String)
        Dim cDB As New cDatabase
        tblEMail = New DataTable
        tblEMail = cDB.sqlSelect(query)
    End Sub

    Public Sub FillList()
        If tblEMail Is Nothing Then Exit Sub
        cboCustomers.Items.Clear()
        For i As Integer = 0 To tblEMail.Rows.Count - 1
            Dim Eml As String = tblEMail.Rows(i).Item("EMail").ToString()
            ' Customers without an address are skipped, so combo indexes do not match table rows,
            ' and the selection handler uses the CustID prefix instead.
            If Eml = "" Then Continue For
            Dim CustID As String = tblEMail.Rows(i).Item("CustID").ToString()
            Dim Name As String = tblEMail.Rows(i).Item("Name").ToString()
            Dim FirstName As String = tblEMail.Rows(i).Item("FirstName").ToString()
            Dim Ph As String = tblEMail.Rows(i).Item("PhoneNumber").ToString()
            ' The item starts with the CustID, e.g. "42 Smith John. 555-1234", so Val can read 42
            ' back from it.
            Dim Item As String = CustID & " " & Name & " " & FirstName & ". " & Ph
            cboCustomers.Items.Add(Item)
        Next
    End Sub

    Private Sub frmEMail_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If blnExit = False Then e.Cancel = True
    End Sub

    Private Sub frmEMail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.BackColor = ColorTranslator.FromOle(&HF8E4D8)
        lblEMail.BackColor = ColorTranslator.FromOle(&HF8E4D8)
        lblEMail.Text = "Enter E-Mail address, or choose Customer from Database."
        Dim query As String = "SELECT CustID, Name, FirstName, PhoneNumber, EMail FROM Customers"
        GetCustData(query)
        FillList()
        txtEAddress.Focus()
    End Sub

    Private Sub gbtClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtClose.Click
        blnExit = True
        Dim ans As Integer
        Dim EMail As String = Trim(txtEAddress.Text)
        If EMail = "" Then
            ' DefaultButton2 makes Cancel the default, so pressing Enter keeps the form open.
            ans = MsgBox("No E-Mail address given." & ControlChars.CrLf & "Return to Main Form?", MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2)
            If ans = MsgBoxResult.Ok Then
                strEMailAddress = ""
            Else
                blnExit = False
                txtEAddress.Focus()
                Exit Sub
            End If
        Else
            ' Choosing OK on this prompt clears the address and closes the form anyway.
            If EmailAddressCheck(txtEAddress.Text) = False Then
                ans = MsgBox("Is Email address correct?" & ControlChars.CrLf & "Return to Main Form?", MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2, "Check Email address.")
                If ans = MsgBoxResult.Ok Then
                    strEMailAddress = ""
                    Me.Close()
                    Exit Sub
                Else
                    blnExit = False
                    txtEAddress.Focus()
                    Exit Sub
                End If
            End If
            strEMailAddress = txtEAddress.Text
        End If
        Me.Close()
    End Sub

    Private Sub gbtCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtCancel.Click
        blnExit = True
        strEMailAddress = ""
        Me.Close()
    End Sub

    Private Sub cboCustomers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCustomers.SelectedIndexChanged
        Dim item As String = cboCustomers.SelectedItem.ToString()
        ' Val reads the number at the start of the item, which is the CustID.
        Dim query As String = "SELECT EMail FROM Customers WHERE CustID = " & Val(item) & ""
        GetCustData(query)
        ' Takes the address from the first row of the lookup.
        txtEAddress.Text = tblEMail.Rows(0).Item("EMail").ToString()
    End Sub

End Class
