''' <summary>
''' Prices a quantity of moulding, given as a moulding ID and a quantity. The Cost button looks up
''' the moulding's price, applies a stored markup and optional tax, and shows a per-metre figure and
''' a total. The supplier dialog hands a chosen ID back through strID, then triggers the Cost button
''' through PerformClick. Two bold fonts live as long as the form: they are swapped in as the ID
''' length changes and disposed with the form. Closing the form closes the cnnV3 connection.
''' </summary>
Public Class frmMolLengths
    Private ReadOnly fntMolSmall As New Font("Microsoft Sans Serif", 9, FontStyle.Bold)
    Private ReadOnly fntMolLarge As New Font("Microsoft Sans Serif", 10, FontStyle.Bold)

	Private Sub gbtClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtClose.Click
		Me.Close()
	End Sub

	Private Sub gbtReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtReset.Click
		lblPerMetre.Text = " /Mt."
		txtMolLength.Text = ""
		txtTotal.Text = ""
		txtMolLength.Focus()
		txtQuan.Text = "1"
	End Sub

	Private Sub gbtCost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtCost.Click

		Dim dbMyBase As cDatabase
		Dim dtblMyTable As DataTable

        Dim sngPrice As Single, sngMarkup As Single, sngTotal As Single, sngExcVatVal As Single
		Dim strMolID As String = Trim(txtMolLength.Text)

        Dim regKey As New xmlReg(True)
		' The markup is a multiplier read from the user settings, with "0" as the default, so an
		' unset markup prices every moulding at zero.
		sngMarkup = CSng(regKey.GetSetting("User", "Frame", "MolLengthsMarkup", "0"))

		If txtMolLength.Text = "" Then
			MsgBox("Please enter a Moulding ID.", MsgBoxStyle.Information)
			txtMolLength.Focus()
			Return
		End If

		dbMyBase = New cDatabase

		dtblMyTable = dbMyBase.sqlSelect("SELECT MolID, Price FROM Mouldings WHERE MolID = '" & strMolID.Replace("'", "''") & "'")

		If Not dtblMyTable Is Nothing Then
			sngPrice = CSng(dtblMyTable.Rows(0).Item("Price"))
		Else
			MsgBox("Unable to find moulding!", MsgBoxStyle.Information, "Oops.")
			txtMolLength.Focus()
			txtMolLength.SelectAll()
			Return
		End If

		' For example, a price of 2.50 with markup 1.5 and quantity 4 gives a total of 15.00 and a
		' per-metre figure of 3.75.
		sngTotal = sngPrice * sngMarkup * CSng(Val(txtQuan.Text))

		sngExcVatVal = sngPrice * sngMarkup

		If TaxReg() Then
			Dim sngVatPerc As Single
			TaxPercent(sngVatPerc)
			' Tax is added as a factor of (100 + percent) / 100, so 20 percent turns 15.00 into
			' 18.00 and 3.75 into 4.50.
			sngTotal = sngTotal * (sngVatPerc + 100) / 100
			sngExcVatVal = sngExcVatVal * (sngVatPerc + 100) / 100
		End If


        ' A digit count of -1 uses the regional default, TriState.True keeps a leading zero, and
        ' TriState.False shows negatives with a minus sign rather than in parentheses.
        lblPerMetre.Text = FormatCurrency(sngExcVatVal, -1, TriState.True, TriState.False, TriState.UseDefault) & "/Mt."

        txtTotal.Text = FormatCurrency(sngTotal, -1, TriState.True, TriState.False, TriState.UseDefault)

	End Sub

	Private Sub frmMolLengths_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
		CloseConnection(cnnV3)
	End Sub

	Private Sub frmMolLengths_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

		Dim strCurrSym As String = ""

		'setup some other stuff
		Me.BackColor = ColorTranslator.FromOle(&HF8E4D8)
		Me.GroupBox1.BackColor = ColorTranslator.FromOle(&HF8E4D8)

		CurrencySymbol(strCurrSym)

		Me.txtQuan.Text = "1"
		Me.txtMolLength.Focus()

	End Sub

	Private Sub txtQuan_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQuan.KeyPress
		NumbersOnly(e)
	End Sub

	Private Sub gbtSupp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtSupp.Click

		' Load the supplier form -
		Dim ofrmForm As New frmSuppNum
		Try
			ofrmForm.StartPosition = FormStartPosition.CenterParent
			ofrmForm.ShowDialog()
			ofrmForm.Dispose()
		Catch ex As Exception
			MsgBox("There was a problem loading the Supplier Number form -" & vbCrLf & ex.Message, MsgBoxStyle.Information)
			Exit Sub
		End Try

		' strID is read after the dialog returns and is then cleared, so a stale ID is not picked
		' up next time.
		Me.txtMolLength.Text = strID
		strID = ""

		If Me.txtMolLength.Text <> "" Then
			Me.gbtCost.PerformClick()
		Else
			Me.txtMolLength.Focus()
		End If
	End Sub

    Private Sub txtMolLength_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMolLength.TextChanged
        ' IDs longer than four characters switch to the 9pt font so they fit in the box.
        If Len(Me.txtMolLength.Text) > 4 Then
            Me.txtMolLength.Font = fntMolSmall
        Else
            Me.txtMolLength.Font = fntMolLarge
        End If
    End Sub

    Private Sub frmMolLengths_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        fntMolSmall.Dispose()
        fntMolLarge.Dispose()
    End Sub
End Class
