''' <summary>
''' Lets the user pick or type an e-mail address and returns it through the shared strEMailAddress
''' field. On load, the combo box is filled with every customer whose EMail is not blank. Choosing
''' an entry reads the CustId back out of the entry's text and loads that customer's address into
''' the text box. OK stores the address only after EmailAddressCheck accepts it, and Cancel clears
''' the field before closing.
''' </summary>
Public Class GetEMail
    Private Sub FillList(ByVal sql As String)
        '------------------------------------------------------------------------------------
        ' Procedure    : FillList
        '
        ' Description  : Fill list from SQL statement in variable
        '
        ' Parameters   : [sql] is the SQL statement
        '------------------------------------------------------------------------------------
        Dim str As String

        cboCustomer.Items.Clear()
        Dim d As New cDatabase
        Dim dt As DataTable = New DataTable()
        dt = d.sqlSelect(sql)
        ' A Nothing result leaves the combo box empty, since it was already cleared above.
        If dt Is Nothing Then Return

        For i As Integer = 0 To dt.Rows.Count - 1
            ' Each entry looks like "Smith John. 0123 456 | Id- 42"; the trailing "| Id- " marker
            ' is what cboCustomer_SelectedIndexChanged searches for, so both routines must keep
            ' the same layout.
            str = dt.Rows(i).Item("Name").ToString() & " " & dt.Rows(i).Item("FirstName").ToString() & ". " & dt.Rows(i).Item("PhoneNumber").ToString() & " | Id- " & dt.Rows(i).Item("CustId").ToString()
            cboCustomer.Items.Add(str)
        Next i

    End Sub

    Private Sub GetEMail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BackColor = ColorTranslator.FromOle(&HF8E4D8)
        Dim sql As String = "SELECT CustID,Name,FirstName,PhoneNumber FROM Customers WHERE EMail <> '' ORDER BY Name, FirstName"
        FillList(sql)
        txtEAddress.Focus()
    End Sub

    Private Sub cboCustomer_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cboCustomer.KeyPress
        e.KeyChar = Char.ToUpper(e.KeyChar)
    End Sub

    Private Sub gbtCancel_Click(sender As Object, e As EventArgs) Handles gbtCancel.Click
        ' Clearing the shared field on Cancel lets code that reads strEMailAddress afterwards tell
        ' a cancelled dialog from an accepted one.
        strEMailAddress = ""
        Me.Close()
    End Sub

    Private Sub gbtOk_Click(sender As Object, e As EventArgs) Handles gbtOk.Click
        If EmailAddressCheck(txtEAddress.Text) = True Then
            strEMailAddress = txtEAddress.Text
            Me.Close()
        Else
            MsgBox("Incorrect EMail address?", MsgBoxStyle.Exclamation, "Check Email address.")
            txtEAddress.Focus()
            txtEAddress.SelectAll()
        End If
    End Sub

    Private Sub cboCustomer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCustomer.SelectedIndexChanged
        Dim intCustID As Integer, pos As Integer
        Dim sql As String
        ' InStr gives the 1-based start of "| Id-", and +6 skips those five characters plus the
        ' following space; with the marker at position 20, pos is 26 and Mid returns the digits.
        pos = InStr(cboCustomer.SelectedItem.ToString, "| Id-", CompareMethod.Binary) + 6
        intCustID = CInt(Mid(cboCustomer.SelectedItem.ToString, pos))
        sql = "SELECT EMail FROM Customers WHERE CustID = " & intCustID & ""
        Dim d As New cDatabase
        Dim dt As DataTable = d.sqlSelect(sql)
        If dt Is Nothing Then Exit Sub
        txtEAddress.Text = CStr(dt.Rows(0).Item(0))
    End Sub
End Class
