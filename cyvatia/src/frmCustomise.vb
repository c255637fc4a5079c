''' <summary>
''' Lets the user edit the business address and email and maintain four label lists (mounts, glass,
''' sundries, staff), all read and written through the xLabel settings store. On load it reads three
''' sort choices, fills the four comboboxes and then the address boxes. Each Add button stores the
''' typed label with the value "0" under its own section, and each Remove button deletes the
''' selected label and reloads that combobox; both set the V4/FirstRun/Changed flag to "True".
''' Address, email and sort choices are written only by SaveAddress, which runs from the Save button
''' and again as the form closes, after which the Pricing screen's Reset and Clear handlers are run.
''' </summary>
Public Class frmCustomise

#Region "Databases"

    ''' <summary>
    ''' Loads the stored business address into the Address tab; called once from Load after the
    ''' label lists are filled.
    ''' </summary>
    Private Sub AddressDetails()
        ' The six strings start empty and are handed to GetAddress; whatever they hold after the
        ' call is copied into the matching text boxes, so an empty value leaves its box blank.
        Dim strName As String = ""
        Dim strAddress1 As String = ""
        Dim strAddress2 As String = ""
        Dim strTown As String = ""
        Dim strPostCode As String = ""
        Dim strTel As String = ""

        GetAddress(strName, strAddress1, strAddress2, strTown, strPostCode, strTel)

        txtName.Text = strName
        txtAddress1.Text = strAddress1
        txtAddress2.Text = strAddress2
        txtTown.Text = strTown
        txtPostCode.Text = strPostCode
        txtPhone.Text = strTel
    End Sub

    Private Sub GetSundriesLabels()
        ' Get list of sundries labels.
        SundriesLabels(cboSundLabels)
    End Sub

    ''' <summary>
    ''' Unlike the sundries call, the mount, glass and staff loaders also receive the combobox's
    ''' current text. After a Remove clears Items, that text is whatever the combobox still shows.
    ''' </summary>
    Private Sub GetMountLabels()
        MountLabels(cboMtLabels, cboMtLabels.Text)
    End Sub

    Private Sub GetGlassLabels()
        ' Get list of glass labels.
        GlassLabels(cboGlLabels, cboGlLabels.Text)
    End Sub

    Private Sub GetStaffLabels()
        ' Get list of Staff labels.
        StaffLabels(cboStaffLabels, cboStaffLabels.Text)
    End Sub

#End Region

#Region "Declarations"

    Dim arMountSettings, arGlSettings, arSundSettings As Array
    ''' <summary>
    ''' Single settings store shared by every load, add, remove and save in this form.
    ''' </summary>
    Dim xLabel As New xmlReg(True)

    ''' <summary>
    ''' Trim catches input made only of spaces, which is then cleared rather than stored. A valid
    ''' label is written first and only then shown in the combobox, so the list matches storage
    ''' without a reload. Nothing here checks whether the label is already listed, so Items.Add can
    ''' show it twice.
    ''' </summary>
    Private Sub gbtMtAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtMtAdd.Click
        If Trim(txtMtLabel.Text) = "" Then
            MsgBox("     Write the label first.")
            txtMtLabel.Clear()
            txtMtLabel.Focus()
        Else
            xLabel.SaveSetting("User", "Mounts", txtMtLabel.Text, "0")
            MsgBox("" & txtMtLabel.Text & " has been added to Mount Labels.")
            ' Add the text to the combobox Items list.
            cboMtLabels.Items.Add(txtMtLabel.Text)
            ' Set the combobox text to the added text.
            cboMtLabels.Text = txtMtLabel.Text
            ' Clearing the box readies it for the next label; the combobox keeps the added text as
            ' its current selection.
            txtMtLabel.Text = ""
            ' Marks that the label lists changed; every add and remove in this form sets the same
            ' flag.
            xLabel.SaveSetting("V4", "FirstRun", "Changed", "True")
        End If
    End Sub

    ''' <summary>
    ''' SelectedIndex is -1 when nothing is picked from the list, including when text was only typed
    ''' into the combobox, so Remove works only on an existing item.
    ''' </summary>
    Private Sub gbtMtRem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtMtRem.Click
        Dim rowdeleted As String
        Dim intAnswer As Integer

        If cboMtLabels.SelectedIndex = -1 Then
            MsgBox("No label selected.")
            Exit Sub
        End If

        intAnswer = MsgBox("Remove " & cboMtLabels.SelectedItem.ToString & " label?", MsgBoxStyle.OkCancel)

        ' Only Cancel aborts; OK falls through to the delete.
        If intAnswer = MsgBoxResult.Cancel Then
            Exit Sub
        Else
            rowdeleted = xLabel.DeleteSetting("User", "Mounts", cboMtLabels.SelectedItem.ToString)
            ' DeleteSetting reports its result as a string, and "0" suppresses the confirmation.
            ' The combobox is rebuilt from storage either way, so the list shows what the store
            ' actually holds.
            If rowdeleted <> "0" Then
                MsgBox("Label and Value deleted.", , "Delete confirmed")
            End If
            ' Update combobox.
            cboMtLabels.Items.Clear()
            GetMountLabels()
            xLabel.SaveSetting("V4", "FirstRun", "Changed", "True")
        End If
    End Sub

    ''' <summary>
    ''' Same add sequence as the mount list, writing under the "Glass" section.
    ''' </summary>
    Private Sub gbtGlAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtGlAdd.Click
        If Trim(txtGlLabel.Text) = "" Then
            MsgBox("     Write the label first.")
            txtGlLabel.Clear()
            txtGlLabel.Focus()
        Else
            xLabel.SaveSetting("User", "Glass", txtGlLabel.Text, "0")
            MsgBox("" & txtGlLabel.Text & " has been added to Glass Labels.")
            ' Add the text to the combobox Items list.
            cboGlLabels.Items.Add(txtGlLabel.Text)
            ' Set the combobox text to the added text.
            cboGlLabels.Text = txtGlLabel.Text
            txtGlLabel.Text = ""
            xLabel.SaveSetting("V4", "FirstRun", "Changed", "True")
        End If
    End Sub

    ''' <summary>
    ''' Same remove sequence as the mount list, using the "Glass" section and the glass loader.
    ''' </summary>
    Private Sub gbtGlRem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtGlRem.Click
        Dim rowdeleted As String
        Dim intAnswer As Integer

        If cboGlLabels.SelectedIndex = -1 Then
            MsgBox("No label selected.")
            Exit Sub
        End If

        intAnswer = MsgBox("Remove " & cboGlLabels.SelectedItem.ToString & " label?", MsgBoxStyle.OkCancel)

        If intAnswer = MsgBoxResult.Cancel Then
            Exit Sub
        Else
            ' Attempt to remove label and then check result. 
            rowdeleted = xLabel.DeleteSetting("User", "Glass", cboGlLabels.SelectedItem.ToString)
            If rowdeleted <> "0" Then
                MsgBox("Label and Value deleted.", , "Delete confirmed")
            End If
            ' Update combobox.
            cboGlLabels.Items.Clear()
            GetGlassLabels()
            xLabel.SaveSetting("V4", "FirstRun", "Changed", "True")
        End If
    End Sub

    ''' <summary>
    ''' Same add sequence as the mount list, writing under the "Staff" section; the staff list has
    ''' no sort checkbox.
    ''' </summary>
    Private Sub gbtStaffAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtStaffAdd.Click
        If Trim(txtStaffLabel.Text) = "" Then
            MsgBox("     Write the label first.")
            txtStaffLabel.Clear()
            txtStaffLabel.Focus()
        Else
            xLabel.SaveSetting("User", "Staff", txtStaffLabel.Text, "0")
            MsgBox("" & txtStaffLabel.Text & " has been added to Staff Labels.")
            ' Add the text to the combobox Items list.
            cboStaffLabels.Items.Add(txtStaffLabel.Text)
            ' Set the combobox text to the added text.
            cboStaffLabels.Text = txtStaffLabel.Text
            txtStaffLabel.Text = ""
            xLabel.SaveSetting("V4", "FirstRun", "Changed", "True")
        End If
    End Sub

    ''' <summary>
    ''' Same remove sequence as the mount list, using the "Staff" section and the staff loader.
    ''' </summary>
    Private Sub gbtStaffRem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtStaffRem.Click
        Dim rowdeleted As String
        Dim intAnswer As Integer

        If cboStaffLabels.SelectedIndex = -1 Then
            MsgBox("No label selected.")
            Exit Sub
        End If

        intAnswer = MsgBox("Remove " & cboStaffLabels.SelectedItem.ToString & " label?", MsgBoxStyle.OkCancel)

        If intAnswer = MsgBoxResult.Cancel Then
            Exit Sub
        Else
            ' Attempt to remove label and then check result. 
            rowdeleted = xLabel.DeleteSetting("User", "Staff", cboStaffLabels.SelectedItem.ToString)
            If rowdeleted <> "0" Then
                MsgBox("Staff Name.", , "Delete confirmed")
            End If
            ' Update combobox.
            cboStaffLabels.Items.Clear()
            GetStaffLabels()
            xLabel.SaveSetting("V4", "FirstRun", "Changed", "True")
        End If
    End Sub

    ''' <summary>
    ''' Runs for every close, including the one started by the Save button. If msgExit returns
    ''' False, the close is cancelled before anything is saved.
    ''' </summary>
    Private Sub frmCustomise_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Msg As String = "  Close Labels form, quite sure?   "
        ' Check user wants to quit.
        If Not msgExit(Msg) Then
            ' Setting Cancel keeps the form open with its edits still in the text boxes.
            e.Cancel = True
            Exit Sub
        End If

        ' Save the settings. 
        SaveAddress()
        ' If module is updated then redo prices list (only if Pricing form present).
        If Not IsNothing(Pricing) Then
            ' The pricing screen is refreshed through its own buttons, so it runs the same
            ' handlers as a user click. Reset runs before Clear. Clear is invoked directly, as
            ' PerformClick does nothing on a screen disabled by this modal dialog (as on Mono).
            Pricing.gbtReset.PerformClick()
            InvokeOnClick(Pricing.gbtClear, EventArgs.Empty)
        End If
    End Sub

#End Region

#Region "Form Properties"

    ''' <summary>
    ''' Calling Show inside Load makes the window visible before the lists and address are filled.
    ''' </summary>
    Private Sub frmCustomise_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Show()

        Me.tabAddress.BackColor = ColorTranslator.FromOle(&HF8E4D8)
        Me.TabPage2.BackColor = ColorTranslator.FromOle(&HF8E4D8)
        Me.TabPage3.BackColor = ColorTranslator.FromOle(&HF8E4D8)
        Me.TabPage4.BackColor = ColorTranslator.FromOle(&HF8E4D8)
        Me.tabStaff.BackColor = ColorTranslator.FromOle(&HF8E4D8)
        Me.Label1.BackColor = ColorTranslator.FromOle(&HFFCFA5)

        ' Set sorting status of comboboxes.
        chkAlphaMt.Checked = CBool(xLabel.GetSetting("User", "Sort", "MtAlpha", "False"))
        If chkAlphaMt.Checked = True Then
            cboMtLabels.Sorted = True
        End If
        chkAlphaGlass.Checked = CBool(xLabel.GetSetting("User", "Sort", "GlAlpha", "False"))
        If chkAlphaGlass.Checked = True Then
            cboGlLabels.Sorted = True
        End If
        chkAlphaSund.Checked = CBool(xLabel.GetSetting("User", "Sort", "SundAlpha", "False"))
        If chkAlphaSund.Checked = True Then
            cboSundLabels.Sorted = True
        End If

        ' The comboboxes are filled after Sorted is set, so items are ordered as they are added.
        GetMountLabels()
        GetGlassLabels()
        GetSundriesLabels()
        GetStaffLabels()

        AddressDetails()

        ' Email is read separately from GetAddress, with a fallback used when nothing is stored.
        txtEMail.Text = xLabel.GetSetting("User", "Address", "EMail", "info@framer.example")
        ttCustomise.SetToolTip(chkAlphaMt, "Tick to show mounts list alphabetically.")
        ttCustomise.SetToolTip(chkAlphaGlass, "Tick to show glass list alphabetically.")
        ttCustomise.SetToolTip(chkAlphaSund, "Tick to show sundries list alphabetically.")
    End Sub

    ''' <summary>
    ''' Saves immediately and resets Pricing, then Close raises FormClosing, which asks for
    ''' confirmation and, if confirmed, calls SaveAddress again and runs Reset and Clear.
    ''' </summary>
    Private Sub gbtSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtSave.Click
        SaveAddress()
        Pricing.gbtReset.PerformClick()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Same add sequence as the mount list, writing under the "Sundries" section.
    ''' </summary>
    Private Sub gbtSundAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtSundAdd.Click
        If Trim(txtSundLabel.Text) = "" Then
            MsgBox("     Write the label first.")
            txtSundLabel.Clear()
            txtSundLabel.Focus()
        Else
            xLabel.SaveSetting("User", "Sundries", txtSundLabel.Text, "0")
            MsgBox("" & txtSundLabel.Text & " has been added to Sundries Labels.")
            ' Add the text to the combobox Items list.
            cboSundLabels.Items.Add(txtSundLabel.Text)
            ' Set the combobox text to the added text.
            cboSundLabels.Text = txtSundLabel.Text
            txtSundLabel.Text = ""
            xLabel.SaveSetting("V4", "FirstRun", "Changed", "True")
        End If
    End Sub

    ''' <summary>
    ''' Same remove sequence as the mount list, using the "Sundries" section and the sundries
    ''' loader.
    ''' </summary>
    Private Sub gbtSundRem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtSundRem.Click
        Dim rowdeleted As String
        Dim intAnswer As Integer

        If cboSundLabels.SelectedIndex = -1 Then
            MsgBox("No label selected.")
            Exit Sub
        End If

        intAnswer = MsgBox("Remove " & cboSundLabels.SelectedItem.ToString & " label?", MsgBoxStyle.OkCancel)

        If intAnswer = MsgBoxResult.Cancel Then
            Exit Sub
        Else
            ' Attempt to remove label and then check result. 
            rowdeleted = xLabel.DeleteSetting("User", "Sundries", cboSundLabels.SelectedItem.ToString)
            If rowdeleted <> "0" Then
                MsgBox("Label and Value deleted.", , "Delete confirmed")
            End If
            ' Update combobox.
            cboSundLabels.Items.Clear()
            GetSundriesLabels()
            xLabel.SaveSetting("V4", "FirstRun", "Changed", "True")
        End If
    End Sub

    Private Sub txtPhone_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPhone.KeyPress
        ' Only allow a number key to be accepted if Keypreview set True.
        NumbersandSpace(e)
    End Sub

    Private Sub txtVATNum_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        NumbersandSpace(e)
    End Sub

#End Region

#Region "Tab Control Name"

    ''' <summary>
    ''' Tab headers are drawn by the shared DrawTabs helper for each tab as it is painted.
    ''' </summary>
    Private Sub tabCustomise_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles tabCustomise.DrawItem
        DrawTabs(e, tabCustomise)
    End Sub

#End Region

#Region "Region"

    ''' <summary>
    ''' Runs on every repaint, so the border drawing and colouring are redone whenever the form is
    ''' invalidated.
    ''' </summary>
    Private Sub frmCustomise_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Set form border colour or image to left of form.
        FormGraphics(Me, Me.Width, Me.Height - 26)
        ' Set the colour of the not needed items.
        FormColour(Label1.BackColor, colNotNeeded)
    End Sub

#End Region

#Region "Subroutine Name"

    ''' <summary>
    ''' Writes the six address fields unconditionally, then the email only if it passes
    ''' EmailAddressCheck, then the three sort flags. An empty email box is skipped, so the stored
    ''' email stays as it was.
    ''' </summary>
    Private Sub SaveAddress()
        Dim save As Boolean
        ' Save Address values.
        xLabel.SaveSetting("User", "Address", "Name", txtName.Text)
        xLabel.SaveSetting("User", "Address", "Address1", txtAddress1.Text)
        xLabel.SaveSetting("User", "Address", "Address2", txtAddress2.Text)
        xLabel.SaveSetting("User", "Address", "Town", txtTown.Text)
        xLabel.SaveSetting("User", "Address", "PostCode", txtPostCode.Text)
        xLabel.SaveSetting("User", "Address", "Phone", txtPhone.Text)
        ' Check Email saved is viable format.
        If txtEMail.Text <> "" Then
            ' A rejected email is not written; the message and selection only point the user at
            ' it, and saving of the sort flags and a pending close still go ahead.
            If EmailAddressCheck(txtEMail.Text) Then
                xLabel.SaveSetting("User", "Address", "EMail", txtEMail.Text)
            ElseIf EmailAddressCheck(txtEMail.Text) = False Then
                MsgBox("Incorrect EMail address?", MsgBoxStyle.Exclamation, "Check Email.")
                txtEMail.Focus()
                txtEMail.SelectAll()
            End If
        End If
        ' Save list sort settings.
        If chkAlphaMt.Checked Then
            save = True
        Else
            save = False
        End If
        xLabel.SaveSetting("User", "Sort", "MtAlpha", CStr(save))

        If chkAlphaGlass.Checked Then
            save = True
        Else
            save = False
        End If
        xLabel.SaveSetting("User", "Sort", "GlAlpha", CStr(save))

        If chkAlphaSund.Checked Then
            save = True
        Else
            save = False
        End If
        xLabel.SaveSetting("User", "Sort", "SundAlpha", CStr(save))
    End Sub

#End Region

End Class
