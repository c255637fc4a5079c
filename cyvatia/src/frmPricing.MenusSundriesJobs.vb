' Event handlers for the pricing form's menus, Reset button, sundries list and job list.
' gbtAdd_Click builds a job from the current controls plus a description dialog, stores it in
' arJobs with a numbered line in lstJobs, and adds its price to the invoice total label. Sundries
' are lstSundries items whose ", "-joined text is capped at 120 characters. Removing a sundry that
' carries a £ amount lowers the shared extra-cost total sngExCost. Several menus set shared values
' such as strSql, strView or strMessage and then open a modal dialog.
Imports System.Data.OleDb

Partial Public Class frmPricing
	Inherits System.Windows.Forms.Form

#Region "Declarations"


#End Region

	'RESET ==============================================================================
	Private Sub gbtReset_Click(ByVal sender As System.Object, _
		ByVal e As System.EventArgs) Handles gbtReset.Click

		' With no jobs listed the form resets at once; otherwise the user must confirm, and No is
		' the default button, so pressing Enter keeps the jobs.
		If lstJobs.Items.Count = 0 Then
			ResetForm()
		ElseIf lstJobs.Items.Count > 0 Then
			Dim intResponse As Integer = MsgBox("Clear Jobs and start over?", _
			  MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2)
			If intResponse = vbNo Then Exit Sub
			ResetForm()
		End If

	End Sub

	Private Sub txtY_KeyPress(ByVal sender As Object, _
	  ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtY.KeyPress
		' Each keystroke in txtY is passed to NumbersOnly before the text box receives it.
		NumbersOnly(e)
	End Sub

	Private Sub mtsCustomise_Click(ByVal sender As Object, _
	  ByVal e As System.EventArgs) Handles mtsCustomise.Click

		Dim frmCustomise As frmCustomise
		'check password is set
		Dim szPW As String = xSetting.GetSetting("V4", "Prog", "PW", " ")
		frmCustomise = New frmCustomise
		If Trim(szPW) = "" Then
			Try
				frmCustomise.StartPosition = FormStartPosition.CenterParent
				frmCustomise.ShowDialog()
			Catch exc As Exception
				MsgBox("There was a problem loading the Customise Labels form -" + ControlChars.CrLf + _
				 "Try closing the program and restarting it." + ControlChars.CrLf + _
				 exc.Message, MsgBoxStyle.Information)
			Finally
				' Finally clicks Reset whether or not the dialog loaded, and that handler asks for
				' confirmation when jobs are listed.
				gbtReset.PerformClick()
			End Try

		Else

			Dim frmPassword As frmPassword = New frmPassword
			frmPassword.ShowDialog()
			frmPassword.Dispose()


			' blnPWok is a shared flag read after the password dialog closes; unless it is True
			' the Customise form is never shown, though it is still disposed below.
			If blnPWok = True Then
				Try
					frmCustomise.StartPosition = FormStartPosition.CenterParent
					frmCustomise.ShowDialog()
				Catch exc As Exception

					MsgBox("There was a problem loading the Customise Labels form -" + ControlChars.CrLf + _
					 "Try closing the program and restarting it." + ControlChars.CrLf + _
					 exc.Message, MsgBoxStyle.Information)
				Finally
					gbtReset.PerformClick()
				End Try
			End If

		End If
		frmCustomise.Dispose()

	End Sub

	Private Sub mtsValues_Click(ByVal sender As Object, _
	  ByVal e As System.EventArgs) Handles mtsValues.Click
		Dim frmValues As frmValues

		' Same password gate as the Customise menu: a missing or blank PW setting skips the
		' password dialog.
		Dim szPW As String = xSetting.GetSetting("V4", "Prog", "PW", " ")
		frmValues = New frmValues
		If Trim(szPW) = "" Then
			Try
				frmValues.StartPosition = FormStartPosition.CenterParent
				frmValues.ShowDialog()
			Catch exc As Exception
				MsgBox("There was a problem loading the Values form -" + ControlChars.CrLf + _
				"Try closing the program and restarting it." + ControlChars.CrLf + _
				 exc.Message, MsgBoxStyle.Information)
			Finally
				gbtReset.PerformClick()
			End Try

		Else
			Dim frmPassword As frmPassword = New frmPassword
			frmPassword.ShowDialog()
			frmPassword.Dispose()

			' The Values form opens only when the shared blnPWok flag is True after the password
			' dialog.
			If blnPWok = True Then
				Try
					frmValues.StartPosition = FormStartPosition.CenterParent
					frmValues.ShowDialog()
				Catch exc As Exception
					MsgBox("There was a problem loading the Values form -" + ControlChars.CrLf + _
					 "Try closing the program and restarting it." + ControlChars.CrLf + _
					 exc.Message, MsgBoxStyle.Information)
				Finally
					gbtReset.PerformClick()
				End Try
			End If

		End If
		frmValues.Dispose()
	End Sub

	Private Sub cboSundries_SelectedIndexChanged(ByVal sender As Object, _
		 ByVal e As System.EventArgs) Handles cboSundries.SelectedIndexChanged
		'formats sundries list and displays it in a listbox...

		If Me.cboSundries.Focused = True Then
			' Builds the same ", "-joined text that gbtAdd_Click stores, so the length check
			' measures the real Sundries value; for items "A" and "BB" it gives "A, BB".
			Dim x As Integer
			Dim strSundries As String = ""
			For x = 0 To lstSundries.Items.Count - 1
				If x = lstSundries.Items.Count - 1 Then
					strSundries += lstSundries.Items(x).ToString
				Else
					strSundries += lstSundries.Items(x).ToString + ", "
				End If
			Next x

			' The joined current list, the ", " separator when the list has items, and the new
			' item's text must not pass 120 characters, the Sundries limit shown to the user. If
			' it would, nothing is added.
			If Len(strSundries & Me.cboSundries.SelectedItem.ToString) + Math.Min(lstSundries.Items.Count, 1) * 2 > 120 Then
				MsgBox("Sorry, selecting this item will make Sundries too large for database." + _
				  ControlChars.CrLf + "(maximum of 120 total characters/spaces.)" & _
				  ControlChars.CrLf & "Tip- try making list items shorter (in 'Customise Labels')", _
				  MsgBoxStyle.Exclamation, "Oops")
				Exit Sub
			End If

			' Only reached when the new item fits: with "A, BB" (5 characters), adding "CCC" gives
			' 5 + 3 + 2 = 10.
			SundriesList(Me.cboSundries, Me.lstSundries)

		End If

	End Sub

	Private Sub lstSundries_DoubleClick(ByVal sender As Object, _
	 ByVal e As System.EventArgs) Handles lstSundries.DoubleClick
		Dim strCost As String

		' An entry beginning with the 15-character prefix "Extra cost of £" is an extra cost; Mid
		' from position 15 keeps the text from the £ sign on, which goes through ConvertCurr
		' before its value is taken off sngExCost.
		If Microsoft.VisualBasic.Left(CStr(Me.lstSundries.SelectedItem), 15) = "Extra cost of £" Then
			strCost = Microsoft.VisualBasic.Mid(CStr(Me.lstSundries.SelectedItem), 15)
			ConvertCurr(strCost)
			sngExCost -= CSng(strCost)

		ElseIf RemoveExCost(Me.cboSundries, CStr(Me.lstSundries.SelectedItem)) Then
			Dim intPx As Integer, strExCost As String
			Dim sngCost As Single
			Dim strTxt = CStr(Me.lstSundries.SelectedItem)
			intPx = InStr(strTxt, "£", CompareMethod.Text)
			strExCost = Mid(strTxt, intPx + 1)
			' Implicit conversion from the String to Single; the running total is then held at
			' zero or above.
			sngCost = strExCost
			sngExCost -= sngCost
			If sngExCost < 0 Then sngExCost = 0
		End If

		Me.lstSundries.Items.Remove(Me.lstSundries.SelectedItem)
		' Sets the combo's text back to "Choose" after the item is removed.
		Me.cboSundries.Text = "Choose"

	End Sub

	Private Sub lstSundries_MouseDown(ByVal sender As Object, _
	ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstSundries.MouseDown
		Dim strCost As String
		' Right-click does the same as a double-click on the selected item: it subtracts any extra
		' cost, then removes the item.
		If e.Button = MouseButtons.Right Then

			If Microsoft.VisualBasic.Left(CStr(Me.lstSundries.SelectedItem), 15) = "Extra cost of £" Then
				strCost = Microsoft.VisualBasic.Mid(CStr(Me.lstSundries.SelectedItem), 15)
				ConvertCurr(strCost)
				sngExCost -= CSng(strCost)

			ElseIf RemoveExCost(Me.cboSundries, CStr(Me.lstSundries.SelectedItem)) Then
				Dim intPx As Integer, strExCost As String
				Dim sngCost As Single
				Dim strTxt = CStr(Me.lstSundries.SelectedItem)
				intPx = InStr(strTxt, "£", CompareMethod.Text)
				strExCost = Mid(strTxt, intPx + 1)
				sngCost = strExCost
				sngExCost -= sngCost
				If sngExCost < 0 Then sngExCost = 0
			End If


			Me.lstSundries.Items.Remove(Me.lstSundries.SelectedItem)
			Me.cboSundries.Text = "Choose"
		End If

	End Sub

	Private Sub mtsQuantity_Click(ByVal sender As Object, _
		ByVal e As System.EventArgs) Handles mtsQuantity.Click
		'shows the 'Quantity' form...
		If blnChanged Then
			MsgBox("Details have changed since 'Total Price' was clicked." + ControlChars.CrLf + _
			 "Note new price.", MsgBoxStyle.Exclamation, "Oops.")
			gbtPrice.PerformClick()
			If blnChanged Then Exit Sub
		End If

		' Passes the frame count and the second moulding code to Quantity.
		Quantity(Me.numFrame.Value, Me.txtMoulding2.Text)

	End Sub

	Private Sub mtsMolLengths_Click(ByVal sender As Object, _
		ByVal e As System.EventArgs) Handles mtsMolLengths.Click
		'shows the 'Moulding Lengths' form...
		Dim frmMolLengths As New frmMolLengths
		Try
			frmMolLengths.StartPosition = FormStartPosition.CenterParent
			frmMolLengths.ShowDialog()
			frmMolLengths.Dispose()

		Catch exc As Exception
			MsgBox("There was a problem loading the Moulding Lengths form -" + _
			  ControlChars.CrLf + "Try closing the program and restarting it." + _
			  ControlChars.CrLf + exc.Message, MsgBoxStyle.Information)
		End Try
	End Sub

	Private Sub mtsAbout_Click(ByVal sender As Object, _
	ByVal e As System.EventArgs) Handles mtsAbout.Click
		'shows the 'About' form...

		Dim frmMessage As New frmMessage
		' strMessage is a shared string assigned before frmMessage is shown.
		strMessage = (ControlChars.CrLf + " Landerix Professional" + _
		  ControlChars.CrLf + "  (ver. 4.4.16) " + ControlChars.CrLf + _
		  "© J. Smith 2024")
		frmMessage.StartPosition = FormStartPosition.CenterParent
		frmMessage.ShowDialog()
	End Sub

#Region "Add button"

	Private Sub gbtAdd_Click(ByVal sender As Object, _
	  ByVal e As System.EventArgs) Handles gbtAdd.Click

		' A job cannot be added before a price has been calculated.
		If txtPrice.Text = "" Then
			Beep()
			Exit Sub
		End If


		'checks if changes have been made to frame details...
		If blnChanged Then
			MsgBox("Selection has changed since 'Price' was clicked." + ControlChars.CrLf + _
			  "Note new price.", MsgBoxStyle.Information)
			gbtPrice.PerformClick()
			Exit Sub
		End If

		Dim clArTemp As clJob

		' A PaleGoldenrod price box marks edit mode: the job at lstJobs.SelectedIndex in arJobs is
		' updated rather than a new one created, so the two collections must keep the same order.
		If Me.txtPrice.BackColor <> Color.PaleGoldenrod Then
			clArTemp = New clJob
		Else
			clArTemp = CType(arJobs(lstJobs.SelectedIndex), clJob)
		End If

		Dim frmDescn As frmJobDescriptions = New frmJobDescriptions

		If clArTemp.Description <> "" Then
			frmDescn.txtDescription.Text = clArTemp.Description
		End If

		If Me.cboMount.Text = "None" Then
			frmDescn.txtMountDesc.Text = ""
		Else
			frmDescn.txtMountDesc.Text = clArTemp.MountCol
		End If

		If clArTemp.Notes <> "" Then
			 frmDescn.txtJobNotes.Text = clArTemp.Notes
		End If

		frmDescn.ShowDialog()

		' If blnCancelDesc is True after the dialog returns, the add is abandoned before any job
		' field is written.
		If blnCancelDesc = True Then
			frmDescn.Close()
			Exit Sub
		End If


		clArTemp.Glass = Me.cboGlass.Text
		clArTemp.Mount = Me.cboMount.Text
		clArTemp.Price = GetNumberFromString(Me.txtPrice.Text)
		clArTemp.Number = Me.numFrame.Value
		' A discount is stored only while its control is visible; otherwise the field is an empty
		' string.
		If Me.nudDisc.Visible = True Then
			clArTemp.Discount = Me.nudDisc.Value
		Else
			clArTemp.Discount = ""
		End If

		'checks moulding inputs...
		Dim strMoulding As String
		strMoulding = Trim(Me.txtMoulding.Text)
		' An empty moulding code stores the ID from GetZeroID, "GUEST" stores the ID from
		' GetGuestRecord, and anything else stores the trimmed code.
		If strMoulding = "" Then
			clArTemp.MolID = GetZeroID()

		ElseIf strMoulding = "GUEST" Then
			clArTemp.MolID = GetGuestRecord()

		Else
			clArTemp.MolID = Trim(Me.txtMoulding.Text)

		End If

		' The job's quantities come from cRimOut and cRimIn, paired with the first and second
		' moulding.
		clArTemp.Quantity = cRimOut.Quantity
		clArTemp.Mol2Id = Me.txtMoulding2.Text
		clArTemp.Quantity2 = cRimIn.Quantity

		'joins sundries in a string...
		Dim strSundries As String = ""
		If lstSundries.Items.Count = 0 Then
			strSundries = ""
		Else

			For Each itmItem As Object In lstSundries.Items
				strSundries += CStr(itmItem) & ", "
			Next
			' Drops the trailing ", " added after the last item: "Glass, Mount, " (14 characters)
			' becomes "Glass, Mount".
			strSundries = Mid(strSundries, 1, strSundries.Length - 2)

		End If


		clArTemp.Sundries = strSundries
		clArTemp.Xmm = txtX.Text
		clArTemp.Ymm = txtY.Text
		clArTemp.Margin = Me.nudMargin.Value

		'uses dialog form...
		clArTemp.Description = frmDescn.txtDescription.Text
		clArTemp.MountCol = frmDescn.txtMountDesc.Text
		clArTemp.Notes = frmDescn.txtJobNotes.Text
		' Location is set to strWS, whose first character the Work Tickets query compares with the
		' workstation ID.
		clArTemp.Location = strWS

		frmDescn.Dispose()
		frmDescn = Nothing
		''finally add to arrayList
		If Me.txtPrice.BackColor <> Color.PaleGoldenrod Then
			' Only new jobs are appended; an edited job is already in arJobs.
			arJobs.Add(clArTemp)
		End If

		If Me.txtPrice.BackColor <> Color.PaleGoldenrod Then
			' New lines are numbered from 1 by the arJobs count, so the third job reads "3 -
			' description"; an edit rewrites its line with SelectedIndex + 1, which keeps the same
			' number.
			Me.lstJobs.Items.Add(arJobs.Count.ToString & " - " & clArTemp.Description)
			
		Else
				Me.lstJobs.Items(lstJobs.SelectedIndex) = CStr(lstJobs.SelectedIndex + 1) & " - " & clArTemp.Description
		End If

		' Parses the current total out of the label's currency text, adds this job's price, and
		' shows the sum as currency with two decimals.
		Me.lblInvTotal.Text = FormatCurrency(Val(GetNumberFromString(Me.lblInvTotal.Text)) + Val(clArTemp.Price), 2, TriState.True)
		Me.gbtSave.Enabled = True
		Me.gbtAdd.Text = "Add to Invoice"
		Me.lstJobs.Enabled = True
		Me.gbtClear.Enabled = True
		' Returns the form to the add state: boxes are recoloured white, the list selection is
		' cleared, the tab text is refreshed and the Jobs tab is shown.
		ColBoxes(Color.White)
		Me.lstJobs.ClearSelected()
		JobTabText()
		Me.TabControl1.SelectedTab = Me.tabJobs

	End Sub

#End Region

	Private Sub TabControl1_DrawItem(ByVal sender As Object, _
		ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl1.DrawItem

		' The tab headers are drawn by DrawTabs.
		DrawTabs(e, Me.TabControl1)

	End Sub

	Private Sub gbtClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
	  Handles gbtClear.Click
		' Closes the cnnV3 connection before Clear runs.
		CloseConnection(cnnV3)
		Clear()
	End Sub

	Private Sub mtsHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
	  Handles mtsHelp.Click
		Dim p As New Process
		Try
			With p
				' Opens the help PDF in the program folder with the shell "Open" verb; Close
				' releases the Process object but leaves the viewer running.
				.StartInfo.FileName = AppExe_Path() + "\HelpFiles\OBVITEC4Help.pdf"
				.StartInfo.WindowStyle = ProcessWindowStyle.Normal
				.StartInfo.Verb = "Open"
				.Start()
				.Close()
			End With
		Catch xc As Exception
			MsgBox("Problem opening Help file." & ControlChars.CrLf & xc.Message & ControlChars.CrLf & _
			 xc.Source, MsgBoxStyle.Exclamation)
		End Try
	End Sub

	Private Sub mtsMouldings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
	  mtsMouldings.Click
		'shows the 'Mouldings' form...
		Dim frmList As New frmList

		'creates list via SQL String...
		strSql = "SELECT MolID,Supplier, [Supplier No], Price, Stock FROM Mouldings " & _
				   "WHERE [Current] = " & True & " ORDER BY Supplier, MolID"

		'creates view table (and name of form)
		strView = "Mouldings"

		' strSql and strView are assigned before the dialog opens; concatenating True puts the
		' text True into the SQL, so only current mouldings are listed.
		Try
			frmList.StartPosition = FormStartPosition.CenterParent
			frmList.ShowDialog()
			frmList.Dispose()

		Catch exc As Exception
			MsgBox("There was a problem loading the Mouldings list -" + _
			ControlChars.CrLf + _
			  "Try closing the program and restarting it." + _
			  ControlChars.CrLf + exc.Message, MsgBoxStyle.Information)
		End Try

	End Sub

	Private Sub mtsCustomers_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
	  mtsCustomers.Click
		'shows the 'Customers' form...
		Dim frmCustomers As New frmCustomers
		' strCustSql is assigned before the Customers form is shown, listing all customers by
		' name.
		strCustSql = "SELECT * FROM Customers ORDER BY Name"
		Try
			frmCustomers.StartPosition = FormStartPosition.CenterParent
			frmCustomers.ShowDialog()
			frmCustomers.Dispose()
		Catch exc As Exception
			MsgBox("There was a problem loading the Customers records -" + _
			ControlChars.CrLf + _
			  "Try closing the program and restarting it." + _
			  ControlChars.CrLf + exc.Message, MsgBoxStyle.Information)
		End Try

	End Sub


	Private Sub mtsWT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mtsWT.Click
		'shows the 'Work Tickets' list...
		Dim FrmList As New frmList
		' Workstation ID defaults to "0". The query lists tickets not yet collected whose Location
		' starts with the first character of that ID, with any quote doubled.
		Dim szWS As String = xSetting.GetSetting("V4", "Options", "WorkStationID", "0")
		strSql = "SELECT WorkTickets.*, Customers.* FROM Customers INNER JOIN WorkTickets ON " & _
				  "Customers.CustID = WorkTickets.CustID" & _
				  " WHERE Collected = " & False & _
				   " AND LEFT(Location, 1) = '" & Replace(szWS, "'", "''") & "' ORDER BY Name"

		'creates view table (and name of form)
		strView = "WorkTickets"

		Try
			FrmList.StartPosition = FormStartPosition.CenterParent
			FrmList.ShowDialog()
			FrmList.Dispose()
		Catch exc As Exception
			MsgBox("There was a problem loading the Work Ticket list -" + _
			ControlChars.CrLf + _
			  "Try closing the program and restarting it." + _
			  ControlChars.CrLf + exc.Message, MsgBoxStyle.Information)
		End Try

	End Sub

	Private Sub mtsExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
	  mtsExport.Click
		' Shows the wait cursor while ExportDb runs.
		Cursor = Cursors.WaitCursor
		ExportDb()
		Cursor = Cursors.Default
	End Sub

	Private Sub mtsImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
	  mtsImport.Click
		ImportDb2()
		Dim intResult As Integer = 0
		' intResult starts at 0 and is passed to InvNumCheck after the import; the value it holds
		' afterwards is saved as the InvNum setting.
		InvNumCheck(intResult)
		xSetting.SaveSetting("User", "Options", "InvNum", intResult.ToString)
	End Sub

End Class
