Option Explicit On 

Public Class Form1

    ''' <summary>
    ''' This is read once, when the form is built. The combo items, the label choices and both
    ''' Select Case blocks all compare against this same text, so each case must match the item
    ''' added in Form1_Load exactly.
    ''' </summary>
    Private strTax As String = Tax()

    ''' <summary>
    ''' This empties the input and result boxes and both labels. Focus goes to the input only when a
    ''' calculation has been chosen.
    ''' </summary>
    Private Sub Clear()

        ' Description: Clears form, sets focus on first number.
        ' Assumptions: None.
        ' Parameters: None.
        ' Returns: None.
        ' Throws: None

        txtRetail.Clear()
        txtFirstNum.Clear()

        Label1.Text = ""
        Label2.Text = ""

        ' The prompt text stands for "nothing chosen", so input stays disabled until a real item
        ' is picked. gbtCalc_Click tests for the same text.
        If cboCalc.Text = "Choose a calculation to perform." Then
            txtFirstNum.Enabled = False
        Else
            txtFirstNum.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Each calculation routine hands back its answer through Result rather than as a return value.
    ''' </summary>
    Private Sub WholesaleRetail(ByVal FirstNum As Single, ByRef Result As Single)

        ' Description: Gets markup and VAT values, then calculates.
        ' Assumptions: None.
        ' Parameters: firstNum --- number to calculate.
        '             Result --- number returned.
        ' Returns: Calculated number.
        ' Throws: None

        Dim sngMarkup As Single
        Dim sngVat As Single
        Dim appRegistry As New xmlReg(True)

        TaxPercent(sngVat)
        ' When no Markup setting is stored, the multiplier is 2.
        sngMarkup = Val(appRegistry.GetSetting("Pricer", "Settings", "Markup", "2"))

        ' The markup is a multiplier, not a percentage. With markup 2 and VAT at 20, a wholesale
        ' price of 10 gives 10 * 2 * 120 / 100 = 24.
        Result = FirstNum * sngMarkup * (sngVat + 100) / 100

    End Sub

    Private Sub ExVat(ByVal FirstNum As Single, ByRef Result As Single)

        ' Description: Gets VAT value, divides number by VAT figure.
        ' Assumptions: None.
        ' Parameters: firstNum --- number to calculate.
        '             Result --- number returned.
        ' Returns: Calculated number.
        ' Throws: None

        Dim sngVat As Single
        Dim appRegistry As New xmlReg(True)

        TaxPercent(sngVat)
        ' This divides out the VAT. At 20, 24 * 100 / 120 = 20.
        Result = FirstNum * (100 / (sngVat + 100))

    End Sub

    Private Sub VatInPrice(ByVal FirstNum As Single, ByRef Result As Single)

        ' Description: Gets VAT value, removes VAT portion of retail price.
        ' Assumptions: None.
        ' Parameters: firstNum --- number to calculate.
        '             Result --- number returned.
        ' Returns: Calculated number.
        ' Throws: None


        Dim sngVat As Single
        Dim appRegistry As New xmlReg(True)

        TaxPercent(sngVat)
        ' This gives the VAT part of a gross price. At 20, 24 * (1 - 100 / 120) = 4.
        Result = FirstNum * (1 - 100 / (sngVat + 100))

    End Sub

    Private Sub RetailToTrade(ByVal FirstNum As Single, ByRef Result As Single)

        ' Description: Gets markup and VAT values, works out non-VAT trade price.
        ' Assumptions: None.
        ' Parameters: firstNum --- number to calculate.
        '             Result --- number returned.
        ' Returns: Calculated number.
        ' Throws: None

        ' Name: RetailToTrade
        ' Date: 11/07/2000
        ' Description: Gets values for VAT and percentage markup, calculates seller's trade non-VAT price
        '              given non-VAT retail price.

        Dim sngMarkup As Single
        Dim sngVat As Single
        Dim appRegistry As New xmlReg(True)

        TaxPercent(sngVat)
        ' Here the trade figure is a percentage, unlike the multiplier used in WholesaleRetail.
        ' When the setting is missing it falls back to 20. Val gives 0 for text with no leading
        ' number.
        sngMarkup = Val(appRegistry.GetSetting("Pricer", "Settings", "Trade", "20"))

        ' VAT must come off before the trade percentage. At VAT 20 and trade 20, 24 becomes 20 and
        ' then 16.67.
        Result = FirstNum * (100 / (sngVat + 100))  ' Need to remove VAT to start with.
        Result = Result * (100 / (sngMarkup + 100))

    End Sub

    Private Sub CostFeetToMeters(ByVal FirstNum As Single, ByRef Result As Single)

        ' Description: Converts cost per foot figure given to per metre figure.
        ' Assumptions: None.
        ' Parameters: firstNum --- number to calculate.
        '             Result --- number returned.
        ' Returns: Calculated number.
        ' Throws: None

        ' Name: CostFeetToMeters
        ' Date: 01/06/2000
        ' Description: Given a £.p/ft. value, converts to £.p/mt.

        Result = FirstNum * 3.281

    End Sub

    Private Sub SqMtToSqCm(ByVal FirstNum As Single, ByRef Result As Single)

        ' Description: Takes number of sq. metres, converts it to number of cm./
        ' Assumptions: None.
        ' Parameters: firstNum --- number to calculate.
        '             Result --- number returned.
        ' Returns: Calculated number.
        ' Throws: None

        ' Name: SqMtToSqCm
        ' Date: 01/06/2000
        ' Description: Takes number of sq. metres, converts it to number of cm.

        Result = Val(txtFirstNum.Text) / 100

    End Sub

    Private Sub gbtCalc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gbtCalc.Click

        ' Description: Gets correct numbers for VAT and markup percentages, performs calculation.
        ' Assumptions: User has chosen calculation, has entered something.
        ' Parameters: eventSender, eventArgs.
        ' Returns: Calculated number, displayed in textbox.

        ' Name: gbtCalc_Click
        ' Date: 11/07/2000
        ' Description : User clicked Calculate button, so get correct numbers for VAT and markup percentage,
        '               and perform calculation.

        Dim Result As Single
        Dim strSymbol As String = ""

        If cboCalc.Text = "Choose a calculation to perform." Then
            MsgBox("Please choose a calculation. Then enter a number.  ", MsgBoxStyle.Information, " Choose a calculation.")
            GoTo ebarly
        End If

        ' An empty box is rejected only while it is enabled. It stays disabled until a calculation
        ' is chosen.
        If txtFirstNum.Enabled And txtFirstNum.Text = "" Then
            MsgBox("Please enter a number to calculate.  ", MsgBoxStyle.Information, " Empty box !")
            txtFirstNum.Focus()
            GoTo ebarly
        End If

        CurrencySymbol(strSymbol)

        Select Case cboCalc.Text
            Case "Wholesale to Retail."
                WholesaleRetail(Val(txtFirstNum.Text), Result)
            Case "Retail, ex. " & strTax
                ExVat(Val(txtFirstNum.Text), Result)
            Case strTax & " in Retail price."
                VatInPrice(Val(txtFirstNum.Text), Result)
            Case "Retail to Trade (ex " & strTax & ")"
                RetailToTrade(Val(txtFirstNum.Text), Result)
            ' Form1_Load adds only one of these two texts, depending on the currency symbol, so
            ' both are accepted here.
            Case "£.p/ft. to £.p/mt.", strSymbol & " 0.00/ft. to " & strSymbol & " 0.00/mt."
                CostFeetToMeters(Val(txtFirstNum.Text), Result)
            Case "Inches to Mm."
                Result = Val(txtFirstNum.Text) * 25.4
            Case "Mm to Inches."
                Result = Val(txtFirstNum.Text) / 25.4
            Case "Feet to Metres."
                ' This is the same factor as the price conversion, but a length in feet is divided
                ' by it.
                Result = Val(txtFirstNum.Text) / 3.281
            Case "Sq.Mt. to Sq.Cm."
                SqMtToSqCm(Val(txtFirstNum.Text), Result)

        End Select

        ' Put txtRetail text into correct format, depending on what is being calculated.
        If cboCalc.Text = "Inches to Mm." Or cboCalc.Text = "Mm to Inches." Then
            txtRetail.Text = FormatNumber(Result, 2, TriState.True)
        ElseIf cboCalc.Text = "Feet to Metres." Or cboCalc.Text = "Sq.Mt. to Sq.Cm." Then
            txtRetail.Text = FormatNumber(Result, 2, TriState.True)
        Else
            ' Passing -1 for the digits lets the regional settings decide how many decimals the
            ' currency shows.
            txtRetail.Text = FormatCurrency(Result, -1, TriState.True, TriState.False, TriState.UseDefault)
        End If

ebarly:

    End Sub

    Private Sub txtFirstNum_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtFirstNum.KeyPress

        ' Description: Makes sure that only numbers are entered into txtFirstNum.
        ' Assumptions: None.
        ' Parameters: eventSender, eventArgs.
        ' Returns: None.

        NumbersOnly(eventArgs)

    End Sub

    Private Sub Form1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        
        ' Description: Fills in cboCalc combobox, sets other preferences.
        ' Assumptions: None.
        ' Parameters: eventSender, eventArgs.
        ' Returns: None.

        ' Adds all calculations to combo box

        Dim strSymbol As String = ""

        Me.BackColor = System.Drawing.ColorTranslator.FromOle(&HF8E4D8)
        grpWhatIf.Hide()

        txtFirstNum.Enabled = False

        ' The order of these items is the order shown in the list. Every case in gbtCalc_Click and
        ' cboCalc_SelectedIndexChanged matches on this text, not on the index.
        With cboCalc.Items
            .Add("Wholesale to Retail.")
            .Add("Retail, ex. " & strTax)
            .Add(strTax & " in Retail price.")    ' Retail price minus VAT
            .Add("Retail to Trade (ex " & strTax & ")")
            CurrencySymbol(strSymbol)
            If strSymbol <> "£" Then
                .Add(strSymbol & " 0.00/ft. to " & strSymbol & " 0.00/mt.")
            Else
                .Add("£.p/ft. to £.p/mt.")
            End If
            .Add("Inches to Mm.")
            .Add("Mm to Inches.")
            .Add("Feet to Metres.")
            .Add("Sq.Mt. to Sq.Cm.")
            .Add("Dimensions from length.")
        End With

        Label1.Text = ""
        Label2.Text = ""

    End Sub

    Private Sub gbtClear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gbtClear.Click

        ' Description: Clears display, nothing chosen.
        ' Assumptions: None.
        ' Parameters: eventSender, eventArgs.
        ' Returns: None.

        Clear()

        ' Clear runs before the prompt is restored, so it still sets focus. The next line then
        ' disables the box anyway.
        cboCalc.Text = "Choose a calculation to perform."
        txtFirstNum.Enabled = False

    End Sub

    Private Sub txtVAT_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)

        ' Description: Prevents anything but numbers being entered into VAT box.
        ' Assumptions: None.
        ' Parameters: eventSender, eventArgs.
        ' Returns: None.

        NumbersOnly(eventArgs)

    End Sub

    Private Sub txtMarkup_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)

        ' Description: Prevents anything but numbers being entered into markup box.
        ' Assumptions: None.
        ' Parameters: eventSender, eventArgs.
        ' Returns: None.

        NumbersOnly(eventArgs)

    End Sub

    Private Sub mnuSettings_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSettings.Click

        ' Description: Brings up settings dialog, opens settings form.
        ' Assumptions: None.
        ' Parameters: eventSender, eventArgs.
        ' Returns: None.

        Dim frmSet As New frmSettings

        With frmSet
            .StartPosition = FormStartPosition.CenterParent
            .ShowDialog()
        End With

        ' The settings may have changed markup or VAT, so any result still on show is cleared.
        Clear()

    End Sub

    Private Sub mnuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExit.Click

        ' Description: Ends program.
        ' Assumptions: None.
        ' Parameters: eventSender, eventArgs.
        ' Returns: None.

        Me.Close()

    End Sub

    Private Sub cboCalc_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboCalc.SelectedIndexChanged

        ' Description: Finds out what type of calculation has been chosen,
        '              labels label boxes accordingly.
        ' Assumptions: None.
        ' Parameters: eventSender, eventArgs.
        ' Returns: None.

        ' cboCalc selection changed - change labels.
        Dim strSymbol As String = ""
        Dim strPerFt As String = ""

        CurrencySymbol(strSymbol)

        ' For the pound sign, pounds and pence are shown as "£.p". Every other symbol gets a
        ' "0.00" pattern.
        If strSymbol <> "£" Then
            strPerFt = "(" & strSymbol & "0.00)"
        Else
            strPerFt = "(£.p)"
        End If

        ' Clear blanks both labels, so it has to run before the new label text is set.
        Clear()

        Select Case cboCalc.Text
            Case "Wholesale to Retail."
                Label1.Text = "net wholesale " & strPerFt
                Label2.Text = "Retail (inc. " & strTax & ")"
            Case "Retail, ex. " & strTax
                Label1.Text = "Gross retail " & strPerFt
                Label2.Text = "Retail (ex. " & strTax & ")"
            Case strTax & " in Retail price."
                Label1.Text = "Gross retail " & strPerFt
                Label2.Text = strTax & " element"
            Case "Retail to Trade (ex " & strTax & ")"
                Label1.Text = "Retail (inc. " & strTax & ")"
                Label2.Text = "Trade (ex. " & strTax & ")"
            Case (strSymbol & " 0.00/ft. to " & strSymbol & " 0.00/mt.")
                Label1.Text = strPerFt & "/ft."
                Label2.Text = strPerFt & "/mt."
            Case "£.p/ft. to £.p/mt."
                Label1.Text = "£.p/ft."
                Label2.Text = "£.p/mt."
            Case "Inches to Mm."
                Label1.Text = "Inches"
                Label2.Text = "Mm."
            Case "Mm to Inches."
                Label1.Text = "Mm."
                Label2.Text = "Inches"
            Case "Feet to Metres."
                Label1.Text = "Feet"
                Label2.Text = "Metres"
            Case "Sq.Mt. to Sq.Cm."
                Label1.Text = strSymbol & "/sq.Mt."
                ' The minor unit name follows the symbol: pence for the pound sign, cents for
                ' anything else.
                If strSymbol = "£" Then
                    Label2.Text = "pence/sq.Cm."
                Else
                    Label2.Text = "cents/sq.Cm."
                End If
            ' This choice swaps the price group for grpWhatIf. gbtReturn_Click hides it again and
            ' brings the price group back.
            Case "Dimensions from length."
                grpPrice.Hide()
                grpWhatIf.Visible = True
                grpWhatIf.Show()
                txtLength.Focus()
            ' This is reached only by text that matches no item, such as text typed into the
            ' combo.
            Case Else
                Label1.Text = strSymbol & "(0.00)/ft."
                Label2.Text = strSymbol & "(0.00)/mt."
        End Select

        txtFirstNum.Enabled = True
        txtFirstNum.Focus()

    End Sub

    Private Sub gbtDone_Click(ByVal eventSender As System.Object, ByVal e As System.EventArgs) Handles gbtDone.Click

        ' Description: Ends program.
        ' Assumptions: None.
        ' Parameters: eventSender, eventArgs.
        ' Returns: None.

        Me.Close()

    End Sub

    Private Sub gbtWhatIf_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gbtWhatIf.Click

        ' Description: Figures out what the length of second dimension should be, depending on moulding length,
        '              first dimension and moulding width.
        ' Assumptions: None.
        ' Parameters: eventSender, eventArgs.
        ' Returns: None.

        If txtSize1.Text = "" Or txtWidth.Text = "" Or txtLength.Text = "" Then
            MsgBox("Please fill in the length, width and first dimension.", MsgBoxStyle.Information, "Not enough data")
            txtSize1.Focus()
            GoTo ebarly
        End If

        Dim intMolWidth As Integer    ' Width of moulding (need to subtract x2)
        Dim sngMolLength As Single    ' Length of moulding used
        Dim sngSize1 As Single        ' First dimension
        Dim sngSize2 As Single        ' Size to work out, subract 8 for corners
        intMolWidth = CInt(txtWidth.Text)
        ' The length is typed in metres, while the width and sizes are in millimetres, so it is
        ' scaled here before the subtraction.
        sngMolLength = CSng(txtLength.Text) * 1000
        sngSize1 = CSng(txtSize1.Text)

        ' Both mitred corners eat into the moulding, so eight widths come off the length along
        ' with two of the first dimension, and the rest is split between the two remaining sides.
        ' For example, 3 m, width 20 and first size 500 gives (3000 - 160 - 1000) / 2 = 920.
        sngSize2 = (sngMolLength - (intMolWidth * 8) - (sngSize1 * 2)) / 2
        txtSize2.Text = CStr(sngSize2)

ebarly:

    End Sub

    Private Sub gbtReset_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gbtReset.Click

        ' Description: Resets grpWhatIf textboxes.
        ' Assumptions: None.
        ' Parameters: eventSender, eventArgs.
        ' Returns: None.

        txtLength.Clear()
        txtWidth.Clear()
        txtSize1.Clear()
        txtSize2.Clear()

        txtLength.Focus()

    End Sub

    Private Sub gbtReturn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gbtReturn.Click

        ' Description: Clears grpWhatIf textboxes, etc., returns to pricing calculations.
        ' Assumptions: None.
        ' Parameters: eventSender, eventArgs.
        ' Returns: None.

        txtLength.Clear()
        txtWidth.Clear()
        txtSize1.Clear()
        txtSize2.Clear()

        grpWhatIf.Hide()
        grpPrice.Show()

        cboCalc.SelectedIndex = -1
        cboCalc.Text = "Choose a calculation to perform."
        Clear()

        gbtClear.Visible = True

    End Sub

    ''' <summary>
    ''' Length accepts a decimal point, because it is entered in metres.
    ''' </summary>
    Private Sub txtLength_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtLength.KeyPress

        ' Description: Makes sure only numbers are entered into txtLength.
        ' Assumptions: None.
        ' Parameters: eventSender, eventArgs.
        ' Returns: None.

        NumbersOnly(eventArgs)

    End Sub

    ''' <summary>
    ''' Width and first size accept only whole numbers. The width is converted with CInt.
    ''' </summary>
    Private Sub txtWidth_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtWidth.KeyPress

        ' Description: Makes sure only numbers are entered into txtWidth.
        ' Assumptions: None.
        ' Parameters: eventSender, eventArgs.
        ' Returns: None.

        NumbersNoPoint(eventArgs)

    End Sub

    Private Sub txtSize1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtSize1.KeyPress

        ' Description:  Makes sure only numbers are entered into txtSize1.
        ' Assumptions: None.
        ' Parameters: eventSender, eventArgs.
        ' Returns: None.

        NumbersNoPoint(eventArgs)

    End Sub

End Class
