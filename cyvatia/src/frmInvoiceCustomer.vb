''' <summary>
''' Lets the user pick the customer for an invoice and the date the work will be collected. Each
''' time the form is activated, every customer is loaded into cboSearch as text ending in "|Id
''' &lt;number&gt;". Choosing an entry makes GetID cut out that number, GetCustData2 load the
''' customer's row into tlbCust and FillBoxes show the address and phone. The collection date starts
''' from CollectionDate with the configured turnaround and can be changed with the calCollect
''' calendar; each change of lblDateCollect recounts the items due that day. OK stores the chosen ID
''' in strCustDetails and writes the date to Pricing, while Cancel either stores "Cancelled" and
''' closes or clears the form for another choice.
''' </summary>
Public Class frmInvoiceCustomer

    Dim dadCustomers As OleDb.OleDbDataAdapter
    Dim dstCustomers As DataSet
    Dim strSql As String = ""
    Dim currentRow As Integer
    Dim tlbCust As DataTable
    Dim strCurrencyText As String = ""
    Dim intRecordID As Integer

    ''' <summary>
    ''' Loads the Customers rows whose CustID equals id into tlbCust for FillBoxes. id must be
    ''' numeric text, because CInt throws on anything else, including an empty string.
    ''' </summary>
    Private Sub GetCustData2(ByVal id As String)
        Dim objDB As cDatabase
        Dim strSql As String
        strSql = "SELECT * FROM Customers WHERE CustID = " & CInt(id) & ""
        objDB = New cDatabase
        tlbCust = objDB.sqlSelect(strSql)
    End Sub

    Private Sub FillBoxes()
        lblAddress.Text = ""
        lblPhone.Text = ""
        Dim x As Integer
        With tlbCust
            ' Leaves lblID showing the CustID of the last row in tlbCust.
            For x = 0 To .Rows.Count - 1
                lblID.Text = "Id " & .Rows(x).Item("CustID").ToString
            Next
            ' The address parts come from the row at currentRow and are joined with CRLF, so the
            ' label shows them on three lines.
            lblAddress.Text = .Rows(currentRow).Item("StreetAddress").ToString & ControlChars.CrLf & _
            .Rows(currentRow).Item("City").ToString & ControlChars.CrLf & _
            .Rows(currentRow).Item("PostCode").ToString
            lblPhone.Text = .Rows(currentRow).Item("PhoneNumber").ToString
        End With
        ' Puts back the normal background, replacing the Khaki set when the form is activated.
        cboSearch.BackColor = ColorTranslator.FromOle(16311512)
    End Sub

    Private Sub frmInvoiceCustomer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CloseConnection(cnnV3)
    End Sub

    Private Sub InvoiceCustomer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim xReg As New xmlReg(True)
        Dim ctl As Control

        For Each ctl In Me.Controls
            ctl.BackColor = ColorTranslator.FromOle(16311512)
        Next

        ' The turnaround in days comes from the user settings and defaults to "7" when none is
        ' stored.
        Dim intTurn As Integer = CInt(xSetting.GetSetting("User", "Start", "Turnround", "7"))

        Dim x As Integer = 0

        ' datCollect is shared by OK, the calendar handlers and the item count, which all read it.
        datCollect = CollectionDate(intTurn, x) 'Common.vb
        ' Setting this text also raises lblDateCollect_TextChanged, which counts the items for the
        ' date.
        lblDateCollect.Text = "Collect on - " & datCollect
        lblItemsIn.Text = "Including this invoice, there will be " & _
        CollectionDateNumbers(datCollect, intInvItems) & " item(s) for this date."

        Me.TopMost = True
        Me.Show()
        Me.cboSearch.Focus()

    End Sub

    Private Sub gbtNewCust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtNewCust.Click

        ' The connection is closed before frmCustomers opens. strCustSql is set for that form to
        ' use, and gbtAdd is clicked so it opens ready for a new customer.
        CloseConnection(cnnV3)

        frmCust = New frmCustomers

        strCustSql = "SELECT * FROM Customers ORDER BY Name"
        With frmCust
            .StartPosition = FormStartPosition.CenterScreen
            .TopMost = True
            .Show()
            .gbtAdd.PerformClick()
        End With

    End Sub

    Private Sub InvoiceCustomer_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        cboSearch.BackColor = Color.Khaki

        ' The names are reloaded each time the form is activated, so a customer added in
        ' frmCustomers shows up on return. LoadNames clears cboSearch, so its text is kept and put back.
        Dim strKeep As String = cboSearch.Text
        LoadNames() 'Load Combobox
        cboSearch.Text = strKeep

        Me.cboSearch.Focus()
    End Sub

    Private Sub gbtOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtOk.Click

        ' Only an empty box is refused. Text without a "|" still gets through and leaves
        ' strCustDetails empty, because GetID then leaves id as "".
        If cboSearch.Text = "" Then
            MsgBox("Please enter Customer details for this Invoice.", MsgBoxStyle.Exclamation)
            Application.DoEvents()
            Exit Sub
        End If

        Dim id As String = ""
        GetID(id)
        strCustDetails = id
        ' Closing raises FormClosing, which closes cnnV3.
        Pricing.lblColDate.Text = "Collect on" & ControlChars.CrLf & datCollect.ToShortDateString
        Me.Close()

    End Sub

    Private Sub frmInvoiceCustomer_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        FormGraphics(Me, Me.Width, Me.Height)
    End Sub

    Private Sub gbtCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtCancel.Click

        Dim intBack As Integer = MsgBox("Return to main form?", _
        MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2)

        ' Yes marks the invoice as cancelled for the caller. No keeps the form open but clears the
        ' selection, the details and strCustDetails.
        If intBack = vbYes Then
            strCustDetails = "Cancelled"
            Application.DoEvents()
            Me.Close()
        Else
            CloseConnection(cnnV3)
            If Not dstCustomers Is Nothing Then
                dstCustomers.Dispose()
            End If
            cboSearch.Text = ""
            cboSearch.BackColor = ColorTranslator.FromOle(16311512)
            lblAddress.Text = ""
            lblPhone.Text = ""
            lblID.Text = ""
            strCustDetails = ""
        End If

    End Sub

    Private Sub lblDateCollect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDateCollect.Click
        calCollect.RemoveAllBoldedDates()
        ' Only the current collection date is bold, so the calendar opens showing which day is
        ' set.
        calCollect.AddBoldedDate(datCollect)
        calCollect.UpdateBoldedDates()
        calCollect.BringToFront()
        calCollect.Visible = True
    End Sub

    Private Sub calCollect_DateSelected1(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles calCollect.DateSelected

        ' Today itself is accepted. Earlier days are refused and the calendar stays open.
        If calCollect.SelectionStart < Today Then
            MsgBox("Choose a date in the future!", MsgBoxStyle.Information)
            Exit Sub
        End If
        datCollect = calCollect.SelectionStart
        ' Setting the label raises lblDateCollect_TextChanged, which recounts the items for the
        ' new date.
        lblDateCollect.Text = "Collect on - " & datCollect
        calCollect.Visible = False

    End Sub

    ''' <summary>
    ''' Adds up Quantity over unfinished work tickets collected on coldate, then adds invnum. For
    ''' example, tickets of 3 and 2 with invnum 4 give 9, and with no matching tickets the result is
    ''' just invnum. The date goes inside # delimiters in yyyy,MM,dd form.
    ''' </summary>
    Private Function CollectionDateNumbers(ByVal coldate As Date, ByVal invnum As Integer) As Integer
        Dim objDB As New cDatabase
        Dim dbSql As String
        Dim dbTlb As DataTable
        Dim x, y As Integer
        dbSql = "SELECT Quantity FROM WorkTickets WHERE " & _
        "DateCollected = #" & Format$(coldate, "yyyy,MM,dd") & "# AND " & _
        "Completed = " & 0 & ""
        dbTlb = objDB.sqlSelect(dbSql)
        If Not dbTlb Is Nothing Then
            With dbTlb
                For x = 0 To .Rows.Count - 1
                    y = y + CType(.Rows(x).Item("Quantity"), Integer)
                Next
            End With
        End If
        y = y + invnum
        Return y
    End Function

    Private Sub lblDateCollect_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDateCollect.TextChanged
        ' Reads the date from character 13 onward, which begins at the last space of the "Collect
        ' on - " prefix written by the Load handler and calCollect_DateSelected1. The label must
        ' keep that prefix for the conversion to work.
        Dim dat As Date = CType(Mid(lblDateCollect.Text, 13), Date)
        lblItemsIn.Text = "Including this invoice, there will be " & _
        CollectionDateNumbers(dat, intInvItems) & " item(s) for this date."
    End Sub

    Private Sub cboSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboSearch.KeyPress

        ' Backspace passes through untouched so the user can delete.
        If e.KeyChar = ControlChars.Back Then Exit Sub

        ' Any key other than a letter or a space beeps and is suppressed. Every key is then turned
        ' to upper case.
        If Not Char.IsLetter(e.KeyChar) And e.KeyChar <> Chr(32) Then
            Beep()
            e.Handled = True
        End If
        e.KeyChar = CChar(e.KeyChar.ToString.ToUpper)

    End Sub

    ''' <summary>
    ''' Takes the ID after the "|" in cboSearch. For "SMITH JOHN - 0, |Id 42", Mid starts three
    ''' characters past "|" and gives " 42", which Trim makes "42". Without a "|", id keeps whatever
    ''' the caller passed in.
    ''' </summary>
    Private Function GetID(ByRef id As String) As String

        Dim position As Integer
        Dim strID As String = ""

        position = InStr(cboSearch.Text, "|")
        If position = 0 Then
            strID = ""
        Else
            strID = Mid(cboSearch.Text, position + 3)
            id = Trim(strID)
        End If

        Return id

    End Function

    ''' <summary>
    ''' Refills cboSearch with one entry per customer, ordered by surname and then first name, as
    ''' "Name First - Phone, |Id N". GetID relies on the "|Id " part staying at the end.
    ''' </summary>
    Private Sub LoadNames()

        Cursor.Current = Cursors.WaitCursor
        cboSearch.Items.Clear()
        cboSearch.Text = ""

        Dim objDB As cDatabase
        Dim strFind As String = cboSearch.Text
        Dim strSql As String = "SELECT PhoneNumber, CustID, Name, FirstName FROM Customers ORDER By Name, FirstName"

        objDB = New cDatabase
        Dim dbTlb As DataTable = objDB.sqlSelect(strSql)
        Dim result As String

        If Not dbTlb Is Nothing Then
            Dim x As Integer
            Dim strName As String
            Dim strFirst As String
            Dim strID As String
            Dim strPhone As String
            With dbTlb
                For x = 0 To .Rows.Count - 1
                    strPhone = .Rows(x).Item("PhoneNumber").ToString
                    strName = .Rows(x).Item("Name").ToString
                    ' Doubled apostrophes stored in Name are shown as single ones.
                    strName = strName.Replace("''", "'")
                    strFirst = .Rows(x).Item("FirstName").ToString
                    strID = .Rows(x).Item("CustId").ToString
                    result = strName & " " & strFirst & " - " & strPhone & ", " & "|" & "Id " & strID
                    cboSearch.Items.Add(result)
                Next
            End With
        End If

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Picking an entry runs the lookup chain: the ID from the text, then the row into tlbCust,
    ''' then the labels.
    ''' </summary>
    Private Sub cboSearch_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSearch.SelectedIndexChanged
        Dim id As String = ""
        GetID(id)
        GetCustData2(id)
        FillBoxes()
    End Sub

End Class
