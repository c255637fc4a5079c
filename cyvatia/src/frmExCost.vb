''' <summary>
''' A cost-entry dialog keeps the digits the user types in strCurrencyText and shows them in
''' txtExCost as an amount with two implied decimal places. On OK, the amount is multiplied by
''' nudTimes. If chkTax is checked, the tax is taken out using TaxPercent, and the result is added
''' to sngExCost. Both OK and Cancel clear the digit buffer before closing. On load, when TaxReg
''' returns false, GroupBox1 is disabled.
''' </summary>
Public Class frmExCost

    ''' <summary>
    ''' Holds only the raw digits typed so far, with no decimal point; txtExCost is rebuilt from it
    ''' on every key.
    ''' </summary>
    Dim strCurrencyText As String = ""

    Private Sub txtExCost_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtExCost.KeyPress

        If txtExCost.ReadOnly Then
            e.Handled = True
            Exit Sub
        End If

        ' Only the digits 0 to 9 and Backspace get through; any other key beeps and is dropped.
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) AndAlso e.KeyChar <> ControlChars.Back Then
            Beep()
            e.Handled = True
            Exit Sub
        End If

        If e.KeyChar = ControlChars.Back Then
            If strCurrencyText.Length > 0 Then
                strCurrencyText = strCurrencyText.Substring(0, strCurrencyText.Length - 1)
            End If
        Else
            strCurrencyText += e.KeyChar
        End If

        ' The last two digits become pence: "5" shows "0.05", "12" shows "0.12", and "1234" shows
        ' "12.34".
        Select Case strCurrencyText.Length
            Case 0
                txtExCost.Text = ""
            Case 1
                txtExCost.Text = "0.0" & strCurrencyText
            Case 2
                txtExCost.Text = "0." & strCurrencyText
            Case Is > 2
                txtExCost.Text = strCurrencyText.Substring(0, strCurrencyText.Length - 2) & "." & strCurrencyText.Substring(strCurrencyText.Length - 2)
        End Select

        ' Puts the caret at the end, because the whole text was just replaced.
        txtExCost.Select(txtExCost.Text.Length, 0)

        ' Stops the raw key from also being inserted into the text.
        e.Handled = True

    End Sub

    Private Sub gbtOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtOk.Click

        If txtExCost.Text = "" Then
            MsgBox("Enter an amount, or click 'Cancel'.", MsgBoxStyle.Exclamation, "Oops!")
            txtExCost.Focus()
            Exit Sub
        End If

        Dim sngCost As Single = CSng(txtExCost.Text) * System.Convert.ToSingle(nudTimes.Value)
        Dim sngVatPercent As Single

        If chkTax.Checked Then
            TaxPercent(sngVatPercent)
            ' Removes tax from a gross amount: at 20 percent, 120 becomes 120 × 100 / 120 = 100.
            sngCost *= (100 / (sngVatPercent + 100))
        End If

        sngExCost += sngCost

        strCurrencyText = ""
        Me.Close()

    End Sub

    Private Sub gbtCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtCancel.Click

        strCurrencyText = ""
        Me.Close()

    End Sub

    Private Sub frmExCost_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.BackColor = System.Drawing.ColorTranslator.FromOle(16311512)

        txtReason.Text = ""
        chkTax.Checked = False
        chkTax.Text = "inc. " + Tax()
        If Not TaxReg() Then
            Label1.Visible = True
            Label1.Text = "(not vat registered)"
            GroupBox1.Enabled = False
        End If

    End Sub

    Private Sub chkTax_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTax.CheckedChanged

        ' Label1 is shown only while chkTax is checked.
        If chkTax.Checked Then
            Label1.Visible = True
        Else
            Label1.Visible = False
        End If

    End Sub

    Private Sub txtReason_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtReason.KeyPress

        LetterNumSpace(e)

    End Sub

End Class
