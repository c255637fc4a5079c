' Edits the stored prices used to cost a job: the frame base and moulding markups, per-label
' mount, glass and sundry values, and the tax, deposit and discount percentages, all read from and
' written to xmlReg settings sections. Renew fills every tab from the settings store and caches
' the mount, glass and sundry label/value arrays in form fields. The combo-box selection handlers
' search those arrays to show the chosen value and its base. Each tab's Save button checks its own
' boxes, writes its section and reloads its list, and the frame save also rewrites Mouldings rows
' in the database that still carry the old default base or markup. Backup, restore and a
' plain-text printout work on the same settings file, the printout going through a temporary file
' that KillPrintFile removes.
Option Explicit On
Public Class frmValues
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'This form controls the values/prices to be employed when working out the
    'overall price for a client's job.  The two large-scale public areas associated
    'with this need to be separted - the values themselves which, once established,
    'do not generally change and the final price to the client which varies according
    'to previous work, market forces etc.  The acronym ROVAL, is applied to the original
    'price/value of a finshed product - ie., ready to sell, excluding profit and tax of 
    'any kind, this independently of the end-price (ie., retail) paid by the client.  It
    'is this realitionship between ROVAL and the end-amount, which represents the
    'profit margin on the goods and services the business provides.

    'Global variables
    Dim arMountSettings As Array
    ''' <summary>
    ''' Like the mount and sundry arrays, this is a two-column array from GetAllSettings: column 0
    ''' is the label shown in the combo box and column 1 its stored value string, for example
    ''' "12,50" for value 12 with base 50.
    ''' </summary>
    Dim arGlSettings As Array
    Dim arSundSettings As Array
    ''' <summary>
    ''' Settings interface shared by the loaders and the printout; the save handlers declare their
    ''' own local xValue, which hides this field inside them.
    ''' </summary>
    Dim xValue As New xmlReg(True)   'xml settings interface
    ''' <summary>
    ''' Unit word for prices ("Pence" or "Cents"), empty until Renew sets it from the currency
    ''' symbol.
    ''' </summary>
    Dim strPence As String = ""
    ''' <summary>
    ''' Markup as last loaded or last pushed to the database; gbtFrameSave_Click compares against it
    ''' and uses it as the old value in its UPDATE filter.
    ''' </summary>
    Dim dblOldMarkup As Double
    ''' <summary>
    ''' Frame base as last loaded or last pushed to the database, used the same way as dblOldMarkup.
    ''' </summary>
    Dim dblOldBase As Double
    Private stringToPrint As String = ""

    ''' <summary>
    ''' Fills the Frame tab, falling back to 350, 4 and 0 when a key is absent, and records the
    ''' loaded base and markup for later change detection.
    ''' </summary>
    Private Sub GetFrameSettings()
        'setting up the Frame tab values

        txtFrameBase.Text = _
            xValue.GetSetting("User", "Frame", "FrameBase", "350")

        ' Remembering the loaded base lets the frame save tell whether the user changed it and
        ' which Mouldings rows still carry the old default.
        dblOldBase = CType(txtFrameBase.Text, Double)

        txtMolMarkup.Text = _
            xValue.GetSetting("User", "Frame", "MolMarkup", "4")

        dblOldMarkup = CType(txtMolMarkup.Text, Double)

        txtMolLengthMarkup.Text = _
            xValue.GetSetting("User", "Frame", "MolLengthsMarkup", "0")

    End Sub

    ''' <summary>
    ''' Fills the percent/tax tab from TaxPercent, TaxReg and the Percent and Options settings;
    ''' deposit and discount default to 0 and the tax abbreviation to "VAT".
    ''' </summary>
    Private Sub GetPercentSettings()
        'setting the % & VAT tab values

        Dim vat As Single

        'get whether tax is applied - % from Module
        TaxPercent(vat)

        'set the value
        txtVat.Text = CStr(vat)

        'False is applied - when reading the config value, means
        'that tax IS applied., which is reflected on this form by
        'checking the 'not VAT registered' button to FALSE
        If TaxReg() Then
            ' Registered for tax, so the "not registered" box is left clear.
            chkNotVat.Checked = False
        Else
            chkNotVat.Checked = True
        End If

        ' Deposit and discount are shown as stored text; the discount goes into the up-down
        ' control through its Text property.
        txtDeposit.Text = xValue.GetSetting("User", "Percent", "Deposit", "0")
        nudDisc.Text = xValue.GetSetting("User", "Percent", "Discount", "0")
        txtVATNum.Text = xValue.GetSetting("User", "Options", "VATNum", "")
        ' The abbreviation lives in the V4 settings rather than User, which is where
        ' gbtPercentSave_Click writes it back.
        txtTaxAbb.Text = xValue.GetSetting("V4", "Options", "TaxAbb", "VAT")

        Exit Sub

    End Sub

    ''' <summary>
    ''' Reloads the mount labels into the combo box, shows the first label and fills its base box;
    ''' the value box itself is filled by cboMountVal_SelectedIndexChanged.
    ''' </summary>
    Private Sub GetMountLabels()
        'get the mount labels and bases

        'clear current list
        cboMountVal.Items.Clear()

        'get the labels & values only
        arMountSettings = _
            xValue.GetAllSettings("User", "Mounts")

        ' The loop walks the first dimension, so each row adds one label.
        Dim i As Integer
        Dim intBase As Integer

        'populate the combobox and display first two items in the array
        If IsArray(arMountSettings) Then
            ' Rows run from the lower to the upper bound of dimension 1; when the section returns
            ' no array, the list stays empty and the boxes keep their old text.
            For i = LBound(arMountSettings, 1) _
                    To UBound(arMountSettings, 1)

                cboMountVal.Items.Add( _
                    arMountSettings(i, 0))

            Next i
            'first variable
            cboMountVal.Text = CStr(arMountSettings(0, 0))

            ' FindBase reads the base out of the first row's value string into intBase, e.g. 50
            ' from "12,50".
            FindBase( _
                arMountSettings(0, 1).ToString, intBase)

            ' A zero or negative base leaves the box blank rather than showing 0.
            If intBase > 0 Then
                txtMtBase.Text = CStr(intBase)
            Else
                txtMtBase.Text = ""
            End If

        End If


    End Sub

    ''' <summary>
    ''' Same steps as GetMountLabels, but for the Glass section and its combo and base box.
    ''' </summary>
    Private Sub GetGlassLabels()
        'get the glass labels and bases

        cboGlassVal.Items.Clear()
        ' Replaces the cached glass array that cboGlassVal_SelectedIndexChanged searches.
        arGlSettings = _
            xValue.GetAllSettings("User", "Glass")

        Dim i As Integer
        Dim intBase As Integer

        'populate the combobox and display first two items in the array
        If IsArray(arGlSettings) Then
            For i = LBound(arGlSettings, 1) _
                    To UBound(arGlSettings, 1)

                cboGlassVal.Items.Add( _
                    arGlSettings(i, 0))

            Next i
            ' The first row's label becomes the combo text.
            cboGlassVal.Text = CStr(arGlSettings(0, 0))
            ' Only the base is filled here; the glass value box is filled by the selection
            ' handler.
            FindBase( _
                arGlSettings(0, 1).ToString, intBase)

            If intBase > 0 Then
                txtGlBase.Text = CStr(intBase)
            Else
                txtGlBase.Text = ""
            End If

        End If


    End Sub

    ''' <summary>
    ''' Reloads the sundry labels; unlike mounts and glass, no base is shown here, since
    ''' cboSundVal_SelectedIndexChanged fills value, base and pricing type together.
    ''' </summary>
    Private Sub GetSundriesLabels()
        'get the sundries labels and bases

        cboSundVal.Items.Clear()

        ' Replaces the cached sundries array that the selection handler and the save reload depend
        ' on.
        arSundSettings = _
            xValue.GetAllSettings("User", "Sundries")

        Dim i As Integer

        'populate the combobox and also fill the block
        'if there are any values.
        If IsArray(arSundSettings) Then
            For i = LBound(arSundSettings, 1) _
                    To UBound(arSundSettings, 1)
                cboSundVal.Items.Add( _
                    arSundSettings(i, 0))
            Next i
            ' Shows the first sundry label as the combo text.
            cboSundVal.Text = arSundSettings(0, 0).ToString
        End If


    End Sub

    ''' <summary>
    ''' Closes the form after tidying up; the tidy-up runs before Me.Close, so it has already
    ''' happened even if the user then declines in frmValues_Closing.
    ''' </summary>
    Private Sub gbtClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtClose.Click

        ' Removes the temporary printout written by GetValuesToPrint.
        KillPrintFile()

        'clear values imported, so that prices
        'on the Jobs tab page will revert to default.
        If Not IsNothing(Pricing) Then Pricing.gbtReset.PerformClick()

        ' Raises the Closing event, where the user can still cancel.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Colours the tabs, sets the tax-dependent captions, loads every tab through Renew and then
    ''' attaches tooltips.
    ''' </summary>
    Private Sub frmValues_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Dim colPaleBlue As System.Drawing.Color

        ' Converts an OLE colour value into the shared tab background colour.
        colPaleBlue = System.Drawing.ColorTranslator.FromOle(&HF8E4D8) 'pale blue

        ' The same colour is applied to each tab page and, below, to the button group.
        tabFrame.BackColor = colPaleBlue
        tabMount.BackColor = colPaleBlue
        tabGlass.BackColor = colPaleBlue
        tabSundries.BackColor = colPaleBlue
        tabPercent.BackColor = colPaleBlue

        ' The percent tab caption carries the tax name returned by Tax().
        tabPercent.Text = "% + " & Tax()

        grpButtons.BackColor = colPaleBlue

        'set the reminder/instruction labels
        FormColour(Label2.BackColor, Label1.BackColor)
        ' The reminder matters because each tab saves only its own values.
        Label1.Text = "'Save' each tab page to preserve changes."

        ' Renew must run before the tooltips because strPence is only set there, and the tooltip
        ' text is copied at the time of each call.
        Renew()

        Label2.Text = "These values are the prices charged to client."

        'tooltips
        With ttpPence
            ' Base and single-price boxes show the unit word alone; the per-area boxes below
            ' append "/Sq.Cm.".
            .SetToolTip( _
                txtFrameBase, strPence)
            .SetToolTip( _
                txtGlBase, strPence)
            .SetToolTip( _
                txtMtBase, strPence)
            .SetToolTip( _
                txtSundVal, strPence)
            .SetToolTip( _
                txtBase, strPence)

            .SetToolTip( _
                txtGlassVal, strPence & "/Sq.Cm.")
            .SetToolTip( _
                txtMountVal, strPence & "/Sq.Cm.")
            .SetToolTip( _
                txtGlassVal, strPence & "/Sq.Cm.")
            .SetToolTip( _
                lblDiscount, "Default % off Total")
            .SetToolTip( _
                txtDeposit, "% of Total")

            ' Tax-related tips include the tax name from Tax().
            .SetToolTip( _
                chkNotVat, "Tick if NOT registered for " & Tax)
            .SetToolTip( _
                 txtVat, "% added to Total")
            .SetToolTip( _
                 txtVATNum, "Leave blank if NOT registered for " & Tax)
            .SetToolTip( _
                txtTaxAbb, "Tax abbreviation to use on invoices etc. (max. 10 characters/spaces).")

            .SetToolTip( _
                gbtBackup, "Exports a copy of Labels/Values file.")
            .SetToolTip( _
                gbtRestore, "Imports a saved Labels/Values file.")
            .SetToolTip( _
                chkSample, "Tick to import sample Labels/Values file (then click 'Import').")
            .SetToolTip( _
                gbtPrint, "View/Print the Labels/Values file")
        End With

    End Sub

    ''' <summary>
    ''' Finds the row whose label equals the combo text and shows its value and base.
    ''' </summary>
    Private Sub cboGlassVal_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboGlassVal.SelectedIndexChanged
        'select the appropriate value and populate the textbox

        Dim i As Integer
        Dim intBase As Integer

        ' Without a cached array nothing is searched and the boxes keep their text.
        If IsArray(arGlSettings) Then
            ' Linear search through every row until the label matches.
            For i = LBound(arGlSettings, 1) To UBound(arGlSettings, 1)
                'find the selected glass option
                If arGlSettings(i, 0).ToString = cboGlassVal.Text Then
                    'display value
                    txtGlassVal.Text = CStr(Val(arGlSettings(i, 1)))
                    'and its base
                    FindBase( _
                        arGlSettings(i, 1), intBase)

                    ' Val reads only the leading number, so "12.5,50" shows 12.5 as the value,
                    ' while FindBase supplies the base; a base of 0 or less leaves the base box
                    ' empty.
                    If intBase > 0 Then
                        txtGlBase.Text = CStr(intBase)
                    Else
                        txtGlBase.Text = ""
                    End If

                    ' The first matching label wins; a later row with the same label is never
                    ' shown.
                    Exit For
                End If
            Next i
        End If


    End Sub

    ''' <summary>
    ''' Mount counterpart of cboGlassVal_SelectedIndexChanged: label match, Val for the value,
    ''' FindBase for the base.
    ''' </summary>
    Private Sub cboMountVal_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMountVal.SelectedIndexChanged
        'populate mount value textbox
        '
        'select the appropriate value and populate the textbox

        Dim i As Integer
        Dim intBase As Integer

        ' With no cached array the value and base boxes are left untouched.
        If IsArray(arMountSettings) Then
            For i = LBound(arMountSettings, 1) To UBound(arMountSettings, 1)
                'find the selected mount option
                If arMountSettings(i, 0).ToString = cboMountVal.Text Then
                    'display value
                    txtMountVal.Text = CStr(Val(arMountSettings(i, 1)))
                    'and its base
                    FindBase(arMountSettings(i, 1), intBase)

                    ' A non-positive base is shown as an empty box.
                    If intBase > 0 Then
                        txtMtBase.Text = CStr(intBase)
                    Else
                        txtMtBase.Text = ""
                    End If

                    ' Stops at the first row with the selected label.
                    Exit For
                End If
            Next i
        End If


    End Sub

    ''' <summary>
    ''' NumbersOnly screens keystrokes; the save handlers still test IsNumeric before writing.
    ''' </summary>
    Private Sub txtMountVal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMountVal.KeyPress
        NumbersOnly(e)
    End Sub

    Private Sub txtGlassVal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGlassVal.KeyPress
        NumbersOnly(e)
    End Sub

    ''' <summary>
    ''' Checks the mount value and base, stores them as one "value,base" string under the selected
    ''' label, reports the save and reloads the list.
    ''' </summary>
    Private Sub gbtMountSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtMountSave.Click
        'save the settings for the Mount tab

        Dim mess As New frmMessage
        Dim xValue As New xmlReg(True)

        ' IsNumeric is false for empty text, so a blank value stops the save here.
        If Not IsNumeric(txtMountVal.Text) Then
            MsgBox("Mount value must be numeric!", , "Oops")
            txtMountVal.Focus()
            txtMountVal.SelectAll()
            Exit Sub
        End If

        'record base message
        If txtMtBase.Text = "" Then txtMtBase.Text = "0"
        ' A blank base was turned into "0" just above, so only non-numeric text reaches this
        ' message.
        If Not IsNumeric(txtMtBase.Text) Then
            MsgBox("MountBase value must be numeric!", , "Oops")
            txtMtBase.Focus()
            txtMtBase.SelectAll()
            Exit Sub
        End If

        ' Keyed by the combo text; value 12 with base 50 is stored as "12,50", the form the
        ' selection handler and FindBase read back.
        xValue.SaveSetting("User", "Mounts", _
            cboMountVal.Text, _
            txtMountVal.Text & "," & txtMtBase.Text)

        'setup the message and display
        strMessage = txtMountVal.Text & " " & strPence _
                & "/sq Cm. has been saved with " _
                & cboMountVal.Text & _
                "." & vbCrLf & "Starting from " _
                & txtMtBase.Text & " " _
                & strPence

        'set the value to occur in the centre of the appliation
        mess.StartPosition = _
            FormStartPosition.CenterParent
        ' strMessage is assigned before the dialog opens, so the dialog is shown after this save's
        ' text is in place.
        mess.ShowDialog()

        'this time changes to the values HAVE been made
        xValue.SaveSetting("V4", "FirstRun", "Changed", "True")

        'Reload labels and values
        cboMountVal.Items.Clear()
        ' Reloading resets the combo to the first label rather than the one just saved.
        GetMountLabels()

    End Sub

    ''' <summary>
    ''' Glass counterpart of gbtMountSave_Click: the same checks and "value,base" format under the
    ''' Glass section, but without setting the dialog's start position.
    ''' </summary>
    Private Sub gbtGlassSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtGlassSave.Click
        'save the settings for the Glass tab

        Dim mess As New frmMessage
        Dim xValue As New xmlReg(True)

        ' An empty or non-numeric glass value ends the save before anything is written.
        If Not IsNumeric(txtGlassVal.Text) Then
            MsgBox("Glass value must be numeric!", , "Oops")
            txtGlassVal.Focus()
            txtGlassVal.SelectAll()
            Exit Sub
        End If

        'record base message
        If txtGlBase.Text = "" Then txtGlBase.Text = "0"
        ' The base box was set to "0" when blank, so this catches only non-numeric text.
        If Not IsNumeric(txtGlBase.Text) Then
            MsgBox("GlassBase value must be numeric!", , "Oops")
            txtGlBase.Focus()
            txtGlBase.SelectAll()
            Exit Sub
        End If

        ' For example, value 8 and base 0 are stored as "8,0".
        xValue.SaveSetting("User", "Glass", _
            cboGlassVal.Text, _
            txtGlassVal.Text & "," & txtGlBase.Text)

        'set up the final message
        strMessage = txtGlassVal.Text & " " & strPence _
                & "/sq Cm. has been saved with " _
                & cboGlassVal.Text & _
                "." & vbCrLf & "Starting from " _
                & txtGlBase.Text & " " _
                & strPence

        ' The dialog opens at its own default position.
        mess.ShowDialog()

        'this time changes to the values HAVE been made
        xValue.SaveSetting("V4", "FirstRun", "Changed", "True")

        'Renew the labels and values
        cboGlassVal.Items.Clear()
        ' Rebuilds the glass list and cached array from the saved settings.
        GetGlassLabels()

    End Sub

    ''' <summary>
    ''' Glass and mount bases accept the same characters as the value boxes.
    ''' </summary>
    Private Sub txtGlBase_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGlBase.KeyPress
        NumbersOnly(e)
    End Sub

    Private Sub txtMtBase_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMtBase.KeyPress
        NumbersOnly(e)
    End Sub

    ''' <summary>
    ''' Shows the selected sundry's value and base and ticks the radio button matching its pricing
    ''' type.
    ''' </summary>
    Private Sub cboSundVal_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSundVal.SelectedIndexChanged


        Dim i As Integer
        Dim intBase As Integer
        ' If no label matches, sVal stays "", which selects the single-price button and shows a
        ' value of 0.
        Dim sVal As String = ""

        'select the appropriate value and populate the textbox
        If IsArray(arSundSettings) Then
            ' Searches every row for the label in the combo box.
            For i = LBound(arSundSettings, 1) To UBound(arSundSettings, 1)

                'find the selected sundry option
                If arSundSettings(i, 0).ToString = cboSundVal.Text Then
                    'display value
                    sVal = arSundSettings(i, 1).ToString
                    ' Uses the first row with a matching label.
                    Exit For
                End If
            Next i

            ' The last character of the stored string marks the type: "25,300A" is priced by area,
            ' "25,300P" by perimeter, and a plain "25" is a single price.
            If Microsoft.VisualBasic.Right(sVal, 1) = "A" Then
                rboAreaVal.Checked = True
            ElseIf Microsoft.VisualBasic.Right(sVal, 1) = "P" Then
                rboPerimVal.Checked = True
            Else
                rboSingleVal.Checked = True
            End If

            ' Val("25,300A") gives 25, the part before the comma.
            txtSundVal.Text = CStr(Val(sVal))

            'show it's base
            FindBase(sVal, intBase)

            ' A base of 0 or less is shown as an empty box.
            If intBase > 0 Then
                txtBase.Text = CStr(intBase)
            Else
                txtBase.Text = ""
            End If
        End If

    End Sub

    ''' <summary>
    ''' Restricts the sundry value box to the characters NumbersOnly allows.
    ''' </summary>
    Private Sub txtSundVal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSundVal.KeyPress
        NumbersOnly(e)
    End Sub

    ''' <summary>
    ''' Builds the sundry value string from the value, the pricing type and, for area or perimeter,
    ''' a base, then saves it under the selected label.
    ''' </summary>
    Private Sub gbtSundSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtSundSave.Click

        Dim mess As New frmMessage
        Dim val As String = ""
        Dim base As String = ""
        Dim ms As String = ""
        Dim xValue As New xmlReg(True)

        ' The value must be numeric whatever pricing type is chosen.
        If Not IsNumeric(txtSundVal.Text) Then
            MsgBox("Value must be numeric!", , "Oops")
            txtSundVal.Focus()
            txtSundVal.SelectAll()
            Exit Sub
        End If

        'Get value transaction type
        val = txtSundVal.Text
        ' The base box is enabled only when the area or perimeter button is checked, so a single
        ' price never picks up a base.
        If txtBase.Enabled = True Then
            base = txtBase.Text
        End If
        ' Default summary line, replaced below for the area and perimeter types.
        ms = "As a Single Price."

        ' Area pricing needs a numeric, non-zero base.
        If rboAreaVal.Checked = True Then

            'update val variable
            If Not IsNumeric(txtBase.Text) Then
                MsgBox("Base value must be numeric!", , "Oops")
                txtBase.Focus()
                txtBase.SelectAll()
                Exit Sub
            End If


            ' A base of "0" or blank is refused because the starting amount must be above zero.
            If txtBase.Text = "" Or txtBase.Text = "0" Then
                MsgBox("Starting value not set (must be greater than 'zero').  ", MsgBoxStyle.Exclamation)
                txtBase.Focus()
                Exit Sub
            End If

            ' Value 25 with base 300 becomes "25,300A".
            val = val _
                    & "," & base & "A"

            ms = "To be multiplied by the Area." & vbCrLf _
                    & "Starting at " _
                    & base & " " & strPence & "."

        ElseIf rboPerimVal.Checked = True Then
            ' Perimeter pricing refuses a blank or "0" base.
            If txtBase.Text = "" Or txtBase.Text = "0" Then
                MsgBox("Starting value not set (must be greater than 'zero').  ", MsgBoxStyle.Exclamation)
                txtBase.Focus()
                Exit Sub
            End If
            ' Value 25 with base 300 becomes "25,300P".
            val = val _
                & "," & base & "P"

            ms = "To be multiplied by the Perimeter." & vbCrLf _
                    & "Starting at " _
                    & base & " " & strPence & "."

        End If

        ' A single price is stored as the bare value, with no comma and no suffix.
        xValue.SaveSetting("User", "Sundries", _
            cboSundVal.Text, _
            val)

        'set up final message
        strMessage = "A value of " & txtSundVal.Text & " " & strPence _
                    & " has been saved with " _
                    & cboSundVal.Text & "." & vbCrLf _
                    & ms

        'set the value to occur in the centre of the appliation
        mess.StartPosition = _
            FormStartPosition.CenterParent
        ' The dialog is centred on its parent.
        mess.ShowDialog()

        'this time changes to the values HAVE been made
        xValue.SaveSetting("V4", "FirstRun", "Changed", "True")

        ' Clears the list before GetSundriesLabels rebuilds it from the saved settings.
        cboSundVal.Items.Clear()

        'Reload labels and values
        GetSundriesLabels()

    End Sub

    ''' <summary>
    ''' The frame base box takes only the characters NumbersOnly allows.
    ''' </summary>
    Private Sub txtFrameBase_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFrameBase.KeyPress
        NumbersOnly(e)
    End Sub

    Private Sub txtMolMarkup_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMolMarkup.KeyPress
        NumbersOnly(e)
    End Sub

    Private Sub txtMolLengthMarkup_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMolLengthMarkup.KeyPress
        NumbersOnly(e)
    End Sub

    ''' <summary>
    ''' Applies the same key filter as the other numeric boxes.
    ''' </summary>
    Private Sub txtMarkup2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        NumbersOnly(e)
    End Sub

    ''' <summary>
    ''' Saves the frame base, moulding markup and lengths markup in that order; a changed base or
    ''' markup is also pushed to the Mouldings table, and an invalid later box stops the save after
    ''' the earlier ones were already written.
    ''' </summary>
    Private Sub gbtFrameSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtFrameSave.Click

        'Allow for the possibility of changing the FrameBase,
        'MolMarkup and MolLengthMarkups.

        Dim mess As New frmMessage
        Dim baseTotal As Double
        Dim markupTotal As Double
        Dim strObase As String = ""
        Dim strOmarkup As String = ""
        Dim xValue As New xmlReg(True)

        ' A blank box is treated as 0 before it is checked.
        If txtFrameBase.Text = "" Then txtFrameBase.Text = "0"

        If Not IsNumeric(txtFrameBase.Text) Then
            MsgBox("FrameBase value must be numeric!", , "Oops")
            txtFrameBase.Focus()
            txtFrameBase.SelectAll()
            Exit Sub
        Else
            ' The base is written to settings before any database change is tried.
            xValue.SaveSetting("User", "Frame", "FrameBase", txtFrameBase.Text)
        End If

        'Update price base on all 'Mouldings' currently using default base

        baseTotal = CType(txtFrameBase.Text, Double)

        ' The database runs only when the base differs from the remembered one; e.g. moving from
        ' 350 to 400 sets every Mouldings row whose MolBase is 350 or 0 to 400.
        If baseTotal <> dblOldBase Then

            Dim strSQL As String
            ' Loads the MolBase column into a DataSet on a separate connection.
            Dim strCheck As String = "SELECT MolBase FROM Mouldings"
            Dim cnnCheck As New OleDb.OleDbConnection(DBConnection())
            Dim daCheck As New OleDb.OleDbDataAdapter(strCheck, cnnCheck)
            Dim dCmd As OleDb.OleDbCommand
            daCheck.SelectCommand = New OleDb.OleDbCommand(strCheck, cnnCheck)
            Dim dCb2 As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(daCheck)
            dCb2.QuotePrefix = "["
            dCb2.QuoteSuffix = "]"
            cnnCheck.Open()
            Dim ds As New DataSet
            daCheck.Fill(ds, "MouldingsBase")
            cnnCheck.Close()

            ' OleDb binds "?" markers by position, so the new base must be added before the old
            ' one.
            strSQL = "UPDATE Mouldings SET MolBase = ? WHERE MolBase = ? OR MolBase = 0"

            ' cnnV3 is opened here and closed in the Finally block whether or not the update
            ' succeeds.
            cnnV3 = New OleDb.OleDbConnection(DBConnection)
            cnnV3.Open()

            dCmd = New OleDb.OleDbCommand(strSQL, cnnV3)
            ' The parameter names are labels only; their order fills the two markers.
            dCmd.Parameters.AddWithValue("@NewBase", baseTotal)
            dCmd.Parameters.AddWithValue("@OldBase", dblOldBase)
            daCheck = New OleDb.OleDbDataAdapter(strSQL, cnnV3)

            If Not IsNothing(ds) Then
                daCheck.UpdateCommand = dCmd
                Try
                    ds.GetChanges(DataRowState.Modified)
                    ds.AcceptChanges()
                    ' ExecuteNonQuery carries out the UPDATE and returns the number of rows
                    ' changed, which goes into the summary.
                    Dim numRows As Integer = dCmd.ExecuteNonQuery
                    daCheck.Update(ds, "MouldingsBase")
                    ' Only on success does the new base become the comparison value, so a failed
                    ' update is tried again on the next save.
                    strObase = numRows.ToString & " Mouldings using default Base cost have been updated."
                    'the new base becomes the one to compare against
                    dblOldBase = baseTotal
                Catch Ex As Exception
                    ' A failure is reported and the save goes on to the markup.
                    MsgBox("Unable to update DataBase (moulding base)." _
                    & vbCrLf & Ex.Message & vbCrLf & Ex.Source)
                Finally
                    cnnV3.Close()
                End Try
            End If
        End If

        'The Moulding mark-up value.
        If txtMolMarkup.Text = "" Then txtMolMarkup.Text = "0"

        ' Leaving here keeps the base already saved and any database change already made.
        If Not IsNumeric(txtMolMarkup.Text) Then
            MsgBox("Markup value must be numeric!", , "Oops")
            txtMolMarkup.Focus()
            txtMolMarkup.SelectAll()
            Exit Sub
        Else
            ' The markup is written to settings before the Mouldings update.
            xValue.SaveSetting("User", "Frame", "MolMarkup", txtMolMarkup.Text)
        End If

        'Update all 'Mouldings' currently using default markup

        markupTotal = CType(txtMolMarkup.Text, Double)

        ' Same steps as the base update, for MolMarkup; e.g. moving 4 to 5 changes rows holding 4
        ' or 0.
        If markupTotal <> dblOldMarkup Then

            Dim strSQL As String
            Dim strCheck As String = "SELECT MolMarkup FROM Mouldings"
            Dim cnnCheck As New OleDb.OleDbConnection(DBConnection())
            Dim daCheck As New OleDb.OleDbDataAdapter(strCheck, cnnCheck)
            Dim dCmd As OleDb.OleDbCommand
            daCheck.SelectCommand = New OleDb.OleDbCommand(strCheck, cnnCheck)
            Dim dCb2 As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(daCheck)
            dCb2.QuotePrefix = "["
            dCb2.QuoteSuffix = "]"
            cnnCheck.Open()
            Dim ds As New DataSet
            daCheck.Fill(ds, "Mouldings")
            cnnCheck.Close()

            ' The new markup must be added as a parameter before the old one, to match the order
            ' of the markers.
            strSQL = "UPDATE Mouldings SET MolMarkup = ? WHERE MolMarkup = ? OR MolMarkup = 0"

            'use a connection and data adapter
            cnnV3 = New OleDb.OleDbConnection(DBConnection)

            cnnV3.Open()

            dCmd = New OleDb.OleDbCommand(strSQL, cnnV3)
            dCmd.Parameters.AddWithValue("@NewMarkup", markupTotal)
            dCmd.Parameters.AddWithValue("@OldMarkup", dblOldMarkup)
            daCheck = New OleDb.OleDbDataAdapter(strSQL, cnnV3)

            If Not IsNothing(ds) Then
                daCheck.UpdateCommand = dCmd
                Try
                    ds.GetChanges(DataRowState.Modified)
                    ds.AcceptChanges()
                    ' Returns the row count for the summary message.
                    Dim numRows As Integer = dCmd.ExecuteNonQuery
                    daCheck.Update(ds, "Mouldings")

                    ' After this success the new markup becomes the value compared on the next
                    ' save.
                    strOmarkup = numRows.ToString & " Mouldings using default Markup have been updated."
                    'the new markup becomes the one to compare against
                    dblOldMarkup = markupTotal
                Catch Ex As Exception
                    ' Failure is reported; dblOldMarkup keeps its old value.
                    MsgBox("Unable to update DataBase (moulding markup)." _
                    & vbCrLf & Ex.Message & vbCrLf & Ex.Source)
                Finally
                    cnnV3.Close()
                End Try
            End If


        End If

        ' The summary box appears only if at least one database update succeeded.
        If Not (strObase = "" And strOmarkup = "") Then
            MsgBox(strObase & vbCrLf & strOmarkup, MsgBoxStyle.Information)
        End If

        ' Lengths markup is stored in settings only; no database rows are changed for it.
        If txtMolLengthMarkup.Text = "" Then txtMolLengthMarkup.Text = "0"

        If Not IsNumeric(txtMolLengthMarkup.Text) Then
            MsgBox("Lengths of moulding markup value must be numeric!", , "Oops")
            txtMolLengthMarkup.Focus()
            txtMolLengthMarkup.SelectAll()
            Exit Sub
        Else
            ' Saved under the key MolLengthsMarkup, which GetFrameSettings and the printout read.
            xValue.SaveSetting("User", "Frame", "MolLengthsMarkup", txtMolLengthMarkup.Text)
        End If


        'setup the final message
        strMessage = "Frame Base = " & txtFrameBase.Text & " " & strPence _
                & vbCrLf & "Moulding markup = " & txtMolMarkup.Text _
                & vbCrLf & "Lengths of moulding markup = " & txtMolLengthMarkup.Text

        'set the value to occur in the centre of the appliation
        mess.StartPosition = _
            FormStartPosition.CenterParent
        ' The final dialog opens only when all three boxes passed their checks.
        mess.ShowDialog()

    End Sub

    Private Sub txtVat_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVat.KeyPress
        NumbersOnly(e)
    End Sub

    Private Sub txtPriceRise_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        NumbersOnly(e)
    End Sub

    Private Sub txtDeposit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDeposit.KeyPress
        NumbersOnly(e)
    End Sub

    Private Sub txtConserv_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        NumbersOnly(e)
    End Sub

    ''' <summary>
    ''' Checks the tax registration details, then saves tax, deposit, discount, registration number,
    ''' registration flag and abbreviation together.
    ''' </summary>
    Private Sub gbtPercentSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtPercentSave.Click

        Dim mess As New frmMessage
        Dim proceed As String
        Dim xValue As New xmlReg(True)

        proceed = ""

        ' A registered business must give its number; nothing is saved until it does.
        If chkNotVat.Checked = False And txtVATNum.Text = "" Then

            MsgBox("Please enter " & Tax() & " number.", _
                MsgBoxStyle.Information + MsgBoxStyle.OkOnly, _
                Tax() & " registered!")
            txtVATNum.Focus()
            Exit Sub
        ElseIf chkNotVat.Checked = True Then
            proceed = "NOT registered for " & Tax()
        Else
            proceed = "Registered for " & Tax()
        End If

        'Check for any NoNumber situations for all of the text boxes in this
        '.tabPercent page - set to zero if no value has been entered.
        If txtVat.Text = "" Then txtVat.Text = "0"
        ' Blank tax and deposit boxes are saved as "0".
        If txtDeposit.Text = "" Then txtDeposit.Text = "0"

        xValue.SaveSetting("User", "Percent", "Vat", txtVat.Text)
        xValue.SaveSetting("User", "Percent", "Deposit", txtDeposit.Text)
        ' The up-down control's Text is saved as shown.
        xValue.SaveSetting("User", "Percent", "Discount", nudDisc.Text)
        xValue.SaveSetting("User", "Options", "VATNum", txtVATNum.Text)
        ' CheckState converts to 1 when ticked (not registered) and 0 when clear.
        xValue.SaveSetting("User", "Options", "VatReg", CInt(chkNotVat.CheckState))
        ' Written to the V4 section, the same place GetPercentSettings reads it from.
        xValue.SaveSetting("V4", "Options", "TaxAbb", txtTaxAbb.Text)

        'display what has been saved to the user
        'Get the final message
        strMessage = proceed & vbCrLf _
                & Tax() & " % = " & txtVat.Text _
                & vbCrLf & "Deposit % = " & txtDeposit.Text _
                & vbCrLf & "Discount % = " & nudDisc.Text _
                & vbCrLf & "Tax abbreviation = " & txtTaxAbb.Text

        'set the value to occur in the centre of the appliation
        mess.StartPosition = _
            FormStartPosition.CenterParent
        ' Shows the summary built from the registration status and saved percentages.
        mess.ShowDialog()


    End Sub

    ''' <summary>
    ''' The tab headers are owner-drawn by DrawTabs.
    ''' </summary>
    Private Sub tabValues_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles tabValues.DrawItem
        Call DrawTabs(e, tabValues)
    End Sub

    ''' <summary>
    ''' Builds the printout file and opens it.
    ''' </summary>
    Private Sub gbtPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtPrint.Click

        GetValuesToPrint()


    End Sub

    ''' <summary>
    ''' Copies the user's User.xml from the application folder to a file the user chooses, going by
    ''' way of the temp folder.
    ''' </summary>
    Private Sub gbtBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtBackup.Click
        'Selects a folder to which to save a copy of
        'this user's values.

        'copy User.xml to the given file-address
        Dim strNewFile As String
        Dim strFile2Copy As String
        SaveFileDialog2 = New SaveFileDialog()

        With SaveFileDialog2
            ' Offers User.xml in My Documents, limited to .xml files.
            .DefaultExt = ".xml"
            .FileName = "User"
            .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            .AddExtension = True
            .Filter = "XMLfiles .xml|*.xml"
            .Title = "Save Backup to - "
        End With
        ' The wait cursor is reset on cancel as well as at the end.
        Cursor = Cursors.WaitCursor
        Try
            ' Cancelling leaves without copying anything.
            If SaveFileDialog2.ShowDialog _
                = DialogResult.Cancel Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            strNewFile = SaveFileDialog2.FileName
            ' The source is the live settings file in the application folder.
            strFile2Copy = App_Path() & "User.xml"

            ' The second CopyFile call below has no overwrite argument, so an existing target is
            ' deleted first to avoid an exception.
            If IO.File.Exists(strNewFile) Then IO.File.Delete(strNewFile)

            'Copy to temp first, to see if that fixes the copying problem.
            With My.Computer.FileSystem
                ' The temp copy overwrites any earlier temp User.xml.
                .CopyFile(strFile2Copy, _
                    .SpecialDirectories.Temp & "User.xml", True)
                Application.DoEvents()
                ' The final copy goes from the temp folder to the chosen file.
                .CopyFile(.SpecialDirectories.Temp & "User.xml", strNewFile)
            End With

            ' Any failure in the dialog or copies is caught below and reported instead.
            MsgBox("Values successfully exported to -  " & vbCrLf & strNewFile, MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox("Error in exporting Values" & vbCrLf & ex.Message & vbCrLf & ex.Source, MsgBoxStyle.Exclamation)
        End Try

        ' Restores the normal cursor after success or failure.
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Imports values either from the sample file or from a chosen backup, sending the current
    ''' User.xml to the Recycle Bin first when it can.
    ''' </summary>
    Private Sub gbtRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtRestore.Click
        'Select a file from which the values are to be 
        'restored/imported.  Check if the File is punk,
        'then do the restoration.  Delete the current
        'values file, and restore the selected file.
        'Make sure the user is aware of current file
        'losing a backup copy.

        If chkSample.Checked Then
            ' The sample path skips the file dialog; the box is unticked so the next click asks
            ' for a file.
            LoadSampleValues()
            chkSample.Checked = False
        Else

            Dim strNewFile As String
            Dim strFile2Copy As String
            Dim i As Integer
            ' A fresh dialog is created on each click.
            OpenFileDialog2 = New OpenFileDialog()

            With OpenFileDialog2
                .DefaultExt = ".xml"
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
                .AddExtension = True
                .Filter = "XMLfiles .xml|*.xml"
                .Title = "Locate Backup file."
            End With

            ' The wait cursor stays until the import ends or is abandoned.
            Cursor = Cursors.WaitCursor
            If OpenFileDialog2.ShowDialog _
                = DialogResult.Cancel Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            strNewFile = OpenFileDialog2.FileName
            strFile2Copy = App_Path() & "User.xml"

            'Now, recycle the current User.xml file and restore the
            'user's selected file

            If RecycleXml() = False Then
                ' If recycling fails, the user chooses whether to overwrite without a backup.
                i = MsgBox("Unable to send old Values file to Recycle Bin" & vbCrLf _
                           & "Continue without a backup copy?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Careful!")
                ' No leaves the current file untouched.
                If i = MsgBoxResult.No Then
                    OpenFileDialog2.Dispose()
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            End If

            Try
                ' FileCopy overwrites the live User.xml with the chosen file.
                FileCopy(strNewFile, strFile2Copy)
                ' Renew reloads every tab from the new file, then BaseCostCheck runs.
                Renew() 'refresh values
                BaseCostCheck()

                ' The message tells the user to restart or press Reset, since only this form is
                ' refreshed here.
                MsgBox("Values successfully imported from - " & vbCrLf & strNewFile _
                    & vbCrLf & "(Restart program or click 'Reset' on Jobs tab)", MsgBoxStyle.Information)
            Catch ex As Exception
                MsgBox("Error in importing Values." & vbCrLf & ex.Message & vbCrLf & ex.Source, MsgBoxStyle.Exclamation)
            End Try

            ' Resets the cursor after success or a reported failure.
            Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Perimeter pricing needs a base, so the base box is enabled; gbtSundSave_Click reads the base
    ''' only while it is enabled.
    ''' </summary>
    Private Sub rboPerimVal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rboPerimVal.CheckedChanged
        txtBase.Enabled = True
        lblBase.Enabled = True
    End Sub

    ''' <summary>
    ''' A single price has no base, so the box is disabled and ignored on save.
    ''' </summary>
    Private Sub rboSingleVal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rboSingleVal.CheckedChanged
        txtBase.Enabled = False
        lblBase.Enabled = False
    End Sub

    ''' <summary>
    ''' Area pricing needs a base, as perimeter pricing does.
    ''' </summary>
    Private Sub rboAreaVal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rboAreaVal.CheckedChanged
        txtBase.Enabled = True
        lblBase.Enabled = True
    End Sub

    Private Sub txtBase_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBase.KeyPress
        ' Bases are whole numbers, matching the Integer that FindBase returns, so no decimal point
        ' is allowed.
        NumbersNoPoint(e)
    End Sub

    Private Sub frmValues_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Repaints the form background through FormGraphics at the current size.
        Call FormGraphics(Me, Me.Width, Me.DisplayRectangle.Height)
    End Sub

    ''' <summary>
    ''' Asks for confirmation; a False answer from msgExit cancels the close.
    ''' </summary>
    Private Sub frmValues_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        'Handle the event in the standard 'Values' manner.
        Dim msg As String = "  Close Values form, quite sure?  "
        ' Cancelling keeps the form open, but the work done in gbtClose_Click has already run.
        If msgExit(msg) = False Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' The registration number box takes only the characters NumbersandSpace allows.
    ''' </summary>
    Private Sub txtVATNum_KeyPress(ByVal sender As Object, _
                                   ByVal e As System.Windows.Forms.KeyPressEventArgs) _
                              Handles txtVATNum.KeyPress
        'Make sure that no special characters are attempted by the user.
        NumbersandSpace(e)
    End Sub

    ''' <summary>
    ''' Ticking "not registered" clears the number, so a later save stores it empty; unticking moves
    ''' focus to the number box to prompt for it.
    ''' </summary>
    Private Sub chkNotVat_CheckedChanged(ByVal sender As System.Object, _
                                         ByVal e As System.EventArgs) Handles chkNotVat.CheckedChanged

        'Clear the textbox containing the VAT number
        If chkNotVat.Checked = True Then
            txtVATNum.Clear()
        Else
            txtVATNum.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Reloads every tab from settings and sets the tax and currency captions; used on load and
    ''' after a restore.
    ''' </summary>
    Private Sub Renew()

        ' The loaders do not use strPence, so filling them before the unit word is set does no
        ' harm.
        GetFrameSettings()
        GetMountLabels()
        GetGlassLabels()
        GetSundriesLabels()
        GetPercentSettings()
        ' CurrencySymbol fills strPence with the symbol, which is then replaced by a unit word.
        CurrencySymbol(strPence)
        ' "£" gives "Pence"; any other symbol gives "Cents".
        If strPence = "£" Then
            strPence = "Pence"
        Else
            strPence = "Cents"
        End If
        lblVat.Text = Tax() & "%"
        chkNotVat.Text = "Not " & Tax() & " registered"
        grpVAT.Text = Tax() & " number && details"
        ' Clears the sample choice so a restore does not reuse it.
        chkSample.Checked = False

    End Sub

    ''' <summary>
    ''' Writes a text summary of the frame settings and every mount, glass and sundry value to a
    ''' temp file, then opens it with its default program.
    ''' </summary>
    Private Sub GetValuesToPrint()

        ' The writer below appends, so the old file is deleted first to keep each printout from
        ' repeating earlier content.
        KillPrintFile()

        ' Same temp path that KillPrintFile deletes.
        Dim strFullName As String = My.Computer.FileSystem.SpecialDirectories.Temp & "\valuestoprint.txt"
        Dim strSt As String = ""
        Dim fLen As Integer
        Dim fVal As Integer
        Dim i As Integer
        Dim strParts() As String
        Dim strString As String
        Dim iBase As Integer = 0
        Dim iSundBase As Integer
        Dim iTotal As Integer
        Dim strFrameBase As String
        Dim strMolMarkup As String
        Dim strLengthsMarkup As String
        Dim strWessMake As String

        ' Opened in append mode; it is closed before each early exit.
        Dim sw As System.IO.StreamWriter = New System.IO.StreamWriter(strFullName, True)

        ' The business name heads the printout, with a fixed name used when none is stored.
        strWessMake = xValue.GetSetting( _
            "User", "Address", "Name", "Landerix Pictures")
        strFrameBase = xValue.GetSetting( _
            "User", "Frame", "FrameBase", "0")
        strMolMarkup = xValue.GetSetting( _
            "User", "Frame", "MolMarkup", "0")
        strLengthsMarkup = xValue.GetSetting( _
            "User", "Frame", "MolLengthsMarkup", "0")

        sw.WriteLine(strWessMake)
        ' Today's date goes under the name.
        sw.WriteLine(CStr(Today) & vbCrLf)
        sw.WriteLine("Moulding Values -" & vbCrLf)
        sw.WriteLine(vbTab & "Default Moulding Markup -    " & strMolMarkup)
        sw.WriteLine(vbTab & "Default Frame Base -         " & strFrameBase)
        sw.WriteLine(vbTab & "Moulding Lengths Markup -    " & strLengthsMarkup)

        sw.WriteLine(vbCrLf)

        'Mount lables and values.
        sw.WriteLine("Mount Labels and Values - " & vbCrLf)

        ' Re-reading here also replaces the cached array the mount selection handler uses.
        arMountSettings = _
            xValue.GetAllSettings("User", "Mounts")


        If IsArray(arMountSettings) Then

            For fVal = LBound(arMountSettings, 1) _
                    To UBound(arMountSettings, 1)
                'Write label & value to file.
                strSt = arMountSettings(fVal, 0).ToString
                ' Reset per row so that a base FindBase does not set cannot carry over from the
                ' previous row.
                iBase = 0
                Call FindBase( _
                    arMountSettings(fVal, 1).ToString, iBase)
                ' "12,50" prints as "12 Pence/sq.Cm. starting at 50 Pence" when FindBase returns
                ' 50.
                strParts = _
                {Val(arMountSettings(fVal, 1)), " ", _
                strPence, "/sq.Cm. starting at ", _
                iBase, " ", strPence}
                strString = _
                    String.Concat(strParts)
                sw.WriteLine(vbTab & strSt & "  " & strString)
            Next fVal

        Else
            ' A missing section ends the printout without opening the partial file.
            sw.Close()
            MsgBox("Unable to print (Mounts).")
            Exit Sub
        End If

        sw.WriteLine(vbCrLf)

        'Glass lables and values
        sw.WriteLine("Glass Labels and Values -" & vbCrLf)

        ' Refreshes the cached glass array from the settings.
        arGlSettings = _
            xValue.GetAllSettings("User", "Glass")

        If IsArray(arGlSettings) Then
            For fLen = LBound(arGlSettings, 1) _
                    To UBound(arGlSettings, 1)

                'write glass label & value to file.

                strSt = arGlSettings(fLen, 0).ToString
                iBase = 0
                FindBase( _
                    arGlSettings(fLen, 1).ToString, iBase)
                strParts = _
                   {Val(arGlSettings(fLen, 1)), " ", _
                   strPence, "/sq.Cm. starting at ", _
                   iBase, " ", strPence}
                strString = _
                   String.Concat(strParts)

                sw.WriteLine(vbTab & strSt & "   " & strString)

            Next fLen
        Else
            sw.Close()
            MsgBox("Unable to print (Glass).")
            Exit Sub
        End If

        sw.WriteLine(vbCrLf)

        'Sundries
        sw.WriteLine("Sundries Labels and Values -" & vbCrLf)

        ' Refreshes the cached sundries array from the settings.
        arSundSettings = xValue.GetAllSettings("User", "Sundries")

        If IsArray(arSundSettings) Then
            For i = LBound(arSundSettings, 1) _
                    To UBound(arSundSettings, 1)
                iTotal = UBound(arSundSettings, 1)
                'write sundry label & value to file.

                strString = arSundSettings(i, 1).ToString
                ' FindBase parses the base from the full stored string, suffix included.
                Call FindBase(strString, iSundBase)
                strSt = arSundSettings(i, 0).ToString
                ' As in the selection handler, the last character picks the wording: "25,300A"
                ' prints "25 Pence x Area (sqCm), starting at 300 Pence." when FindBase returns
                ' 300.
                If Microsoft.VisualBasic.Right(strString, 1) = "A" Then
                    strParts = _
                        {Val(arSundSettings(i, 1)), " ", _
                        strPence, " x Area (sqCm), starting at ", _
                        iSundBase, " ", strPence, "."}
                    strString = _
                        String.Concat(strParts)
                ElseIf Microsoft.VisualBasic.Right(strString, 1) = "P" Then
                    strParts = _
                        {Val(arSundSettings(i, 1)), " ", _
                        strPence, " x Perimeter (Cm), starting at ", _
                        iSundBase, " ", strPence, "."}
                    strString = _
                        String.Concat(strParts)
                Else
                    ' A single price prints its stored string as it is, followed by "(single
                    ' price)".
                    strString = arSundSettings(i, 1).ToString & " " & strPence & " (single price)"
                End If

                sw.WriteLine(vbTab & strSt & "   " & strString)
            Next i
        Else
            sw.Close()
            MsgBox("Unable to print (Sundries).")
            Exit Sub
        End If
        sw.WriteLine(vbCrLf)

        sw.WriteLine(" Landerix Professional" & vbTab & "  (ver. 4.4.16) ")
        ' The file must be closed before another program opens it.
        sw.Close()
        sw.Dispose()

        'Now open the file

        Try
            ' Starting the .txt with the "Open" verb hands it to the program the system uses for
            ' text files.
            Dim newProc As New Process()
            With newProc
                .StartInfo.FileName = My.Computer.FileSystem.SpecialDirectories.Temp & "\valuestoprint.txt"
                .StartInfo.WindowStyle = ProcessWindowStyle.Normal
                .StartInfo.Verb = "Open"
                .Start()
                ' Close frees this Process object; the program that was started keeps running.
                .Close()
            End With
            Application.DoEvents()
        Catch ex As Exception
            MsgBox("Problem opening Values and Labels file." _
                    & vbCrLf & ex.Message _
                    & vbCrLf & ex.Source, MsgBoxStyle.Exclamation)
        End Try


    End Sub

    ''' <summary>
    ''' Deletes the temp printout if it exists: Dir returns "" when the file is absent, so Kill runs
    ''' only on an existing file.
    ''' </summary>
    Private Sub KillPrintFile()
        'Remove valuestoprint.txt from temporary folder.
        If Dir( _
            My.Computer.FileSystem.SpecialDirectories.Temp & _
            "\valuestoprint.txt", Microsoft.VisualBasic.FileAttribute.Normal) _
            <> "" Then

            Kill( _
            My.Computer.FileSystem.SpecialDirectories.Temp & "\valuestoprint.txt")
        End If
    End Sub

End Class
