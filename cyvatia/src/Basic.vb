''' <summary>
''' Prices a single picture frame job from the entered size, one or two moulding codes, mount, glass
''' and sundries, then shows, prints or previews the result as a quote. Input handlers only mark the
''' form as changed through blnBasicChanged. gbtPrice_Click does the whole calculation, clears that
''' flag and enables the quote and quantity menus, and those menus re-run the price if the flag is
''' still set. The price parts are kept in the form's Single fields so that the breakdown and Clear
''' can reach them. Each print or preview builds a new PrintDocument, and the WithEvents field sends
''' its page event to prtQuote_PrintPage. On closing, the session's price count is added to a stored
''' running total.
''' </summary>
Public Class Basic
    ''' <summary>
    ''' Bold fonts shared by both moulding boxes. The TextChanged handlers swap between them by code
    ''' length, and Basic_Disposed releases them, so they must stay alive for the life of the form.
    ''' </summary>
    Private ReadOnly fntMolSmall As New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
    Private ReadOnly fntMolLarge As New Font("Microsoft Sans Serif", 12, FontStyle.Bold)

    ''' <summary>
    ''' Goes up by one each time gbtPrice_Click runs to its end; exits at a validation check don't
    ''' count. At close it is added to the stored total.
    ''' </summary>
    Dim intstat As Integer = 0          'Price counter
    Dim sngFramePrice As Single = 0.0F
    Dim sngMountPrice As Single = 0.0F
    Dim sngGlassPrice As Single = 0.0F
    Dim sngSundPrice As Single = 0.0F       'Needed for breakdown
    ''' <summary>
    ''' Set by every input handler and cleared only at the end of a complete price run. The quote
    ''' and quantity menus use it to tell whether the price on screen still matches the inputs.
    ''' </summary>
    Dim blnBasicChanged As Boolean = False

    ''' <summary>
    ''' Sets the margin box's range, decimals and step for the chosen unit. The 306 ceiling stays
    ''' only if no unit button is checked. Setting Maximum below the current Value makes the
    ''' NumericUpDown pull Value down to the new ceiling; for example, a value of 25 becomes 12 when
    ''' inches is chosen.
    ''' </summary>
    Private Sub MeasurementSystem()
        With nudMargin
            .Maximum = 306
            If rdoInches.Checked Then
                ' Inches step in quarters up to 12, centimetres in halves up to 30, and
                ' millimetres in fives up to 300.
                .Maximum = 12
                .DecimalPlaces = 2
                .Increment = 0.25
            ElseIf rdoCm.Checked Then
                .Maximum = 30
                .DecimalPlaces = 1
                .Increment = 0.5
            ElseIf rdoMm.Checked Then
                .Maximum = 300
                .DecimalPlaces = 0
                .Increment = 5
            End If
        End With
    End Sub
    ''' <summary>
    ''' Declared WithEvents, so assigning a new PrintDocument moves the PrintPage handler onto it;
    ''' each print or preview makes a new document.
    ''' </summary>
    Private WithEvents prtQuote As System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' A new preview dialog is created for every preview in Button1_Click.
    ''' </summary>
    Private WithEvents preQuote As MyPrintPreviewDialogWithPrinterSelect
    ''' <summary>
    ''' Reloads the mount, glass and sundries lists from the stored labels and puts each one back to
    ''' "None". The sort flags are read as text and converted to Boolean for Sorted. Because Sorted
    ''' is set first, when sorting is on, the fixed entries added below fall into order among the
    ''' loaded labels.
    ''' </summary>
    Private Sub RenewLabels()
        Dim xS As New xmlReg(True)
        cboMount.Sorted = xS.GetSetting("User", "Sort", "MtAlpha", "False")
        cboGlass.Sorted = xS.GetSetting("User", "Sort", "GlAlpha", "False")
        cboSundries.Sorted = xS.GetSetting("User", "Sort", "SundAlpha", "False")

        Common.MountLabels(cboMount, cboMount.Text)      'Load Mount labels
        ' The margin only applies with a mount, and the mount is reset to None below, so the
        ' margin box is locked here.
        nudMargin.Enabled = False
        Common.GlassLabels(cboGlass, cboGlass.Text)      'Load Glass labels
        Common.SundriesLabels(cboSundries)      'Load Sundries labels

        ' The fixed entries are added after the stored labels have loaded.
        ' cboMount_SelectedIndexChanged tests for the text "None".
        cboMount.Items.Add("None")              'Add words that can't be modified
        cboMount.Text = "None"
        cboGlass.Items.Add("None")
        cboGlass.Text = "None"
        cboSundries.Items.Add("Extra Cost")
        cboSundries.Items.Add("None")
        cboSundries.Text = "None"
        ' The saved unit button is restored first so that MeasurementSystem sizes the margin box
        ' for that unit.
        Common.Measurement(rdoInches, rdoCm, rdoMm)     'load measurement system
        MeasurementSystem()
    End Sub
    ''' <summary>
    ''' Returns the form to a blank job. It closes the shared database connection, empties the
    ''' inputs and the price, reloads the lists, and zeroes every price field, including the
    ''' module-level moulding quantities and extra cost. It also resets both rim objects so no old
    ''' moulding data reaches the next price or tooltip. The quote and quantity menus stay disabled
    ''' until a new price is worked.
    ''' </summary>
    Private Sub Clear()
        Me.Cursor = Cursors.Default
        CloseConnection(cnnV3)
        txtX.Clear()
        txtY.Clear()
        txtMoulding.Clear()
        txtMoulding2.Clear()
        txtMoulding2.Enabled = False
        txtPrice.Clear()
        RenewLabels()
        lstSundries.Items.Clear()
        mnuQuote.Enabled = False
        mnuQuantity.Enabled = False
        numFrame.Text = "1"
        lblIn.Visible = False
        lblOut.Visible = False
        nudDisc.Visible = False
        lblLowStock.Text = ""
        lblBasDep.Text = ""
        ttMol.SetToolTip(txtMoulding, "")
        ttMol.SetToolTip(txtMoulding2, "")
        txtX.Focus()
        cRimOut.Reset()
        cRimIn.Reset()
        sngMountPrice = 0.0F
        sngGlassPrice = 0.0F
        sngFramePrice = 0.0F
        sngMolQuantity = 0.0F
        sngMol2Quantity = 0.0F
        sngSundPrice = 0.0F
        sngExCost = 0.0F
        sngPrice = 0.0F
        sngX = 0.0F
        sngY = 0.0F
        ' Zeroed here because RenewLabels does not reset the margin value; the box is locked again
        ' because the mount is back to None.
        nudMargin.Value = 0
        nudMargin.Enabled = False
    End Sub
    Private Sub MnuExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Ends the whole application, so modeless windows such as the calculator or the mouldings list
    ''' close with this form.
    ''' </summary>
    Private Sub Basic_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Application.Exit()
    End Sub
    ''' <summary>
    ''' Asks for confirmation with a summary of the prices issued, runs the backup, and only then
    ''' saves the new running total. Either a No answer or a backup that reports it was abandoned
    ''' cancels the close. In both cases the total is not saved, and the session count carries on.
    ''' </summary>
    Private Sub Basic_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim strMessage, strBackupPath, strBackupMessage As String
        Dim blnBackedup As Boolean
        Dim intTotalStat As Integer

        strMessage = ""
        strBackupMessage = ""
        strBackupPath = xSetting.GetSetting("V4", "Options", "Backup", _
                                                          "Click here to set automatic backup path.")
        intTotalStat = CInt(Val(xSetting.GetSetting("V4", "Prog", "Stat", "0")))

        ' Only the first running copy mentions the backup, and only when a real path has replaced
        ' the placeholder text.
        If Instance() = 1 AndAlso strBackupPath <> "Click here to set automatic backup path." Then
            strBackupMessage = "Database & Values files will be copied to - " & strBackupPath
        End If
        ' For example, a stored total of 40 and 3 prices this session gives "3 prices were issued
        ' during this session (43 in total)."
        Select Case intstat
            Case 0
                strMessage = "No prices were issued this session."
            Case 1
                strMessage = "One price was issued during this session (" & _
                                intTotalStat + intstat & " in total)."
            Case Else
                strMessage = intstat & " prices were issued during this session (" & _
                                intTotalStat + intstat & " in total)."
        End Select
        If Not msgExit(strMessage & vbCrLf & strBackupMessage & vbCrLf & "EXIT, quite sure?   ") Then
            e.Cancel = True
            Exit Sub
        End If
        ' Backup reports back through blnBackedup. False means the backup was abandoned, so
        ' closing stops here.
        Backup(blnBackedup)     'backup Db file if option is set
        If Not blnBackedup Then 'aborted....
            e.Cancel = True
            Exit Sub
        End If
        Common.KillFiles()
        ' Saved last, after the files are removed, so a cancelled close never adds to the stored
        ' total.
        xSetting.SaveSetting("V4", "Prog", "Stat", intTotalStat + intstat)
    End Sub
    ''' <summary>
    ''' The order matters. FirstRun creates the settings and values files before the database check,
    ''' and both happen before Clear and RenewLabels read labels and settings. strProgMode is set
    ''' once the form is ready. Later copies of the program show their instance number in the title
    ''' so they can be told apart.
    ''' </summary>
    Private Sub Basic_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim MyBackColour As System.Drawing.Color
        ' One OLE colour value is converted once and applied to every group box and label below so
        ' they match.
        MyBackColour = System.Drawing.ColorTranslator.FromOle(16311512)
        grpRebate.BackColor = MyBackColour
        grpMoulding.BackColor = MyBackColour
        grpMount.BackColor = MyBackColour
        grpGlass.BackColor = MyBackColour
        grpSundries.BackColor = MyBackColour
        lstSundries.BackColor = MyBackColour
        grpMain.BackColor = MyBackColour
        lblDisc.BackColor = MyBackColour
        lblBasDep.BackColor = MyBackColour
        lblLowStock.BackColor = MyBackColour
        ' The ampersand before P makes Alt+P press the price button.
        gbtPrice.Text = "Total" & vbCrLf & "&Price"
        CentreForm(Me)          'centre form on screen
        FirstRun()              'Check for settings, create them(or values files) if empty
        DbUpgradeCheck()        'Upgrade Db if required
        Clear()                 'Set default settings
        RenewLabels()
        strProgMode = "Basic"
        If Instance() > 1 Then  'show instance number in title
            Me.Text = Me.Text & " * " & Instance() & " *"
        End If
    End Sub
    ''' <summary>
    ''' FormGraphics is given the current client size on every repaint, so the drawing follows
    ''' resizing.
    ''' </summary>
    Private Sub Basic_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        FormGraphics(Me, Me.DisplayRectangle.Width, Me.DisplayRectangle.Height)
    End Sub
    ''' <summary>
    ''' Works out the total price. It checks both dimensions and each moulding code, turns the size
    ''' into a rebate size and then into millimetres, and gets the mount, glass, sundries and
    ''' moulding costs into the form fields. It then combines them with any discount, rounds per
    ''' frame, multiplies by the frame count and applies the minimum charge before filling in the
    ''' tooltips, breakdown and deposit. Any early exit leaves blnBasicChanged set and intstat
    ''' unchanged.
    ''' </summary>
    Private Sub gbtPrice_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles gbtPrice.Click
        Dim intUnit As Integer
        Dim sngX1, sngY1, sngPrice1, sngPrice2, sngFPrice As Single
        Dim strOutTool As String = ""
        Dim strInTool As String = ""
        Dim intMinCharge As Integer
        Dim sngDisc As Single

        sngFPrice = 0.0F
        ' A missing or non-numeric setting reads as 0 through Val, which turns off the
        ' minimum-charge test below.
        intMinCharge = CInt(Val(xSetting.GetSetting("User", "Options", "MinCharge", "0")))
        ' Trimmed in place so the database lookups and the empty tests below see the code without
        ' spaces.
        txtMoulding.Text = Trim(txtMoulding.Text)
        txtMoulding2.Text = Trim(txtMoulding2.Text)
        If txtX.Text = "" Or _
               txtY.Text = "" Then
            MsgBox("Complete both dimensions first.")
            txtX.Focus()
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' "GUEST" and an empty box skip the database check; an empty box later means no frame
        ' cost. An unknown code stops pricing. A code for which DeletedMol returns False only
        ' raises a warning, and pricing goes on.
        Select Case txtMoulding.Text
            Case "GUEST"

            Case ""

            Case Else
                If Not MouldingInDatabase(txtMoulding.Text) Then
                    MsgBox("Moulding " & txtMoulding.Text & " is not in database.", _
                                    MsgBoxStyle.Information)
                    txtMoulding.Focus()
                    txtMoulding.SelectAll()
                    Exit Sub
                Else
                    If Not DeletedMol(txtMoulding.Text) Then
                        MsgBox("Moulding (" & txtMoulding.Text & ") has been marked as 'discontinued'.", _
                                                MsgBoxStyle.Information)
                    End If
                End If
        End Select
        ' The second code is checked only while its box is enabled through gbtPlus.
        If txtMoulding2.Enabled Then
            Select Case txtMoulding2.Text
                Case "GUEST"
                    ' Both jumps land just after the Select, the same place that falling through
                    ' would reach.
                    GoTo PastDbCheck
                Case ""
                    GoTo PastDbCheck
                Case Else
                    If Not MouldingInDatabase(txtMoulding2.Text) Then
                        MsgBox("Moulding " & txtMoulding2.Text & " is not in database.", _
                                        MsgBoxStyle.Information, _
                                        "Moulding Unavailable")
                        txtMoulding2.Focus()
                        txtMoulding2.SelectAll()
                        Exit Sub
                    Else
                        If Not DeletedMol(txtMoulding2.Text) Then
                            MsgBox("Moulding (" & txtMoulding2.Text & ") has been marked as 'discontinued'.", _
                                                MsgBoxStyle.Information, _
                                                "Moulding Unavailable")
                        End If
                    End If
            End Select
        End If
PastDbCheck:
        'deal with first moulding
        Me.Cursor = Cursors.WaitCursor
        ' Unit codes passed to Common.Convert are inches 1, mm 2 and cm 3. Centimetres is the
        ' fall-through case, so it also applies when no button is checked.
        If rdoInches.Checked Then            'establish units of measure
            intUnit = 1
        ElseIf rdoMm.Checked Then
            intUnit = 2
        Else
            intUnit = 3
        End If
        ' Val reads the leading number and ignores the rest, so "16.5in" gives 16.5 and text with
        ' no number gives 0.
        sngX1 = CSng(Val(txtX.Text))        'convert numeric strings to numbers
        sngY1 = CSng(Val(txtY.Text))        '##################################
        ' The margin is applied while the sizes are still in the entered unit, which is the unit
        ' nudMargin is in. Only then are both sizes converted.
        GetRebateSize(sngX1, sngY1, nudMargin.Value)
        Common.Convert(intUnit, sngX1, sngY1)          'convert sizes to mm
        SizeWarning()
        ' Each of these writes its result into the form field passed to it. The breakdown and
        ' Clear read and reset those same fields.
        MountPrice(cboMount, sngMountPrice)     'get price of mount as typed and calculate retail
        GlassPrice(cboGlass, sngGlassPrice)     'get price of glass as typed and calculate retail
        SundriesPrice(lstSundries, sngSundPrice) 'get cost of extras
        ' With no first moulding the frame costs nothing. Otherwise RimCost2 is given both
        ' moulding boxes and the frame count, and it prices them together.
        If txtMoulding.Text = "" Then
            sngFramePrice = 0.0F
        Else
            sngFramePrice = RimCost2(txtMoulding, txtMoulding2, numFrame, lblLowStock)  'calculate moulding cost for both mouldings
        End If
        sngPrice1 = TotalPrice(sngFramePrice, sngMountPrice, sngGlassPrice, sngSundPrice, _
                           nudDisc, txtPrice)
        ' Rounding is done per frame before multiplying, so the total is the rounded single-frame
        ' price times the count unless the minimum charge replaces it.
        sngPrice2 = WholePounds(sngPrice1)   'calculate value for single frame
        sngFPrice = sngPrice2 * CSng(numFrame.Value)        'calculate value for multiple frames
        ' The minimum applies only to a non-zero total. For example, a minimum of 25, a single
        ' frame at 8 and 2 frames gives 16, which is raised to 25 and shown in navy. A zero total
        ' stays zero and takes the other colour.
        If sngFPrice > 0 And sngFPrice < intMinCharge Then           'if there is a minimum setting and...
            sngFPrice = intMinCharge                                 'current frame price is too low
            txtPrice.ForeColor = System.Drawing.Color.Navy
        Else
            txtPrice.ForeColor = System.Drawing.ColorTranslator.FromOle(192)
        End If
        ' The -1 asks for the locale's default number of decimals. TriState.True gives a leading
        ' zero, and TriState.False shows negatives with a minus sign rather than brackets.
        txtPrice.Text = FormatCurrency(sngFPrice, -1, TriState.True, TriState.False) 'convert total price to screen
        If txtMoulding2.Text = "" Then
            strInTool = ""                     'provide a tooltip
        End If
        'add tooltip detail if required
        If txtMoulding.Text <> "" And Not cRimOut Is Nothing Then
            If txtMoulding2.Enabled And txtMoulding2.Text <> "" _
                       And Not cRimIn Is Nothing Then
                sngX1 = cRimOut.Quantity / 100
                sngX1 = FormatTo2Places(sngX1, 2)
                sngX1 = sngX1 * numFrame.Value
                strOutTool = MolSupp_Num(txtMoulding.Text) & vbCrLf & _
                                    sngX1 & " Mts. needed." & vbCrLf & _
                                    cRimOut.Stock & " mts. in stock."
                sngY1 = cRimIn.Quantity / 100
                sngY1 = FormatTo2Places(sngY1, 2)
                sngY1 = sngY1 * numFrame.Value
                strInTool = MolSupp_Num(txtMoulding2.Text) & vbCrLf & _
                              sngY1 & " Mts. needed." & vbCrLf & _
                              cRimIn.Stock & " mts. in stock."
            Else
                sngX1 = cRimOut.Quantity / 100
                sngX1 = FormatTo2Places(sngX1, 2)
                sngX1 = sngX1 * numFrame.Value
                strOutTool = MolSupp_Num(txtMoulding.Text) & vbCrLf & _
                                    sngX1 & " Mts. needed." & vbCrLf & _
                                    cRimOut.Stock & " mts. in stock."
            End If
        End If
        If Trim(txtMoulding.Text) <> "" Then
            ttMol.SetToolTip(txtMoulding, strOutTool)
        Else : strOutTool = "No Moulding"
        End If
        ' txtMoulding2_TextChanged blanks this tooltip on every edit, so it is set again here only
        ' when a code is present.
        If Trim(txtMoulding2.Text) <> "" Then
            ttMol.SetToolTip(txtMoulding2, strInTool)
        End If
        ' The discount counts only while its box is shown; a hidden box passes 0 to the breakdown
        ' whatever its value.
        If Not nudDisc.Visible Then
            sngDisc = 0
        Else
            sngDisc = CSng(nudDisc.Value)
        End If
        PriceBreakdown(sngFramePrice, sngMountPrice, sngGlassPrice, sngSundPrice, sngDisc, _
                               numFrame.Value)
        ' Any stored percentage other than the text "0" turns the deposit on. Deposit fills the
        ' label from the formatted price, and the heading is added in front afterwards.
        If xSetting.GetSetting("User", "Percent", "Deposit", "0") <> "0" Then 'calculate deposit
            Deposit(txtPrice.Text, lblBasDep.Text)      'calculate deposit value
            lblBasDep.Text = "Deposit -" & vbCrLf & lblBasDep.Text
        End If
        ' Reached only by a complete run. Enabling the menus, counting the price and clearing the
        ' changed flag together mark the price on screen as current.
        mnuQuantity.Enabled = True
        mnuQuote.Enabled = True
        intstat += 1
        blnBasicChanged = False
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub gbtClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles gbtClear.Click
        Clear()
    End Sub
    ''' <summary>
    ''' Switches the second, inner moulding box on or off. Turning it off clears the code first,
    ''' which fires txtMoulding2_TextChanged and resets cRimIn, so a removed inner moulding is not
    ''' carried into the next price.
    ''' </summary>
    Private Sub gbtPlus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles gbtPlus.Click
        If Not txtMoulding2.Enabled Then
            txtMoulding2.Enabled = True
            lblIn.Visible = True
            lblOut.Visible = True
            txtMoulding2.Focus()
        Else
            txtMoulding2.Clear()
            txtMoulding2.Enabled = False
            lblIn.Visible = False
            lblOut.Visible = False
            txtMoulding.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Clicking the discount label shows or hides the discount box, but only when a non-zero
    ''' discount percentage is stored; with zero the box is forced hidden. Each time the box is
    ''' shown it is refilled with the stored percentage, replacing any value typed earlier.
    ''' </summary>
    Private Sub lblDisc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDisc.Click
        Dim sngDisc As Single
        sngDisc = CSng(Val(xSetting.GetSetting("User", "Percent", "Discount", "0")))
        If sngDisc = 0 Then
            nudDisc.Visible = False     'hide discount box if no value provided.
            Exit Sub
        End If
        If Not nudDisc.Visible Then
            nudDisc.Visible = True
        Else : nudDisc.Visible = False
        End If
        If nudDisc.Visible Then
            nudDisc.Text = sngDisc
        End If
        blnBasicChanged = True
    End Sub
    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        Dim f As New frmMessage

        ' The text goes into the shared strMessage field before the message form opens; nothing is
        ' passed to the form directly.
        strMessage = vbCrLf & " Landerix Basic " & vbCrLf & "  (ver. 4.4.9) " & vbCrLf & "© J. Smith 2021"
        f.StartPosition = FormStartPosition.CenterParent
        f.ShowDialog()
    End Sub
    Private Sub mnuCustLabels_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCustLabels.Click
        Dim f As New frmCustomise
        Try
            f.StartPosition = FormStartPosition.CenterParent
            f.ShowDialog()
            f.Dispose()
        Catch ex As Exception
            MsgBox("There was a problem loading the Customise Labels form -" & vbCrLf & _
                        "Try closing the program and restarting it." & vbCrLf & ex.Message, _
                       MsgBoxStyle.Information)
        End Try
    End Sub
    ''' <summary>
    ''' After the values form closes, the form is cleared so the lists and prices reload with any
    ''' changed values. A load failure returns before that step.
    ''' </summary>
    Private Sub mnuValues_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuValues.Click
        Dim f As New frmValues
        Try
            f.StartPosition = FormStartPosition.CenterParent
            f.ShowDialog()
            f.Dispose()
        Catch ex As Exception
            MsgBox("There was a problem loading the Values form -" & vbCrLf & _
                        "Try closing the program and restarting it." & vbCrLf & ex.Message, _
                       MsgBoxStyle.Information)
            Exit Sub
        End Try
        gbtClear.PerformClick()
    End Sub
    Private Sub mnuMolLengths_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMolLengths.Click
        Dim f As New frmMolLengths
        Try
            With f
                .StartPosition = FormStartPosition.CenterParent
                .ShowDialog()
                .Dispose()
            End With
        Catch ex As Exception
            MsgBox("There was a problem loading the Moulding Lengths form -" & vbCrLf & _
                        "Try closing the program and restarting it." & vbCrLf & ex.Message, _
                      MsgBoxStyle.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Shown modelessly, so the user can keep working on this form; Basic_FormClosed ends it along
    ''' with the application.
    ''' </summary>
    Private Sub mnuCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalc.Click
        Dim f As New Form1
        Try
            f.StartPosition = FormStartPosition.CenterScreen
            f.Show()
        Catch ex As Exception
            MsgBox("There was a problem loading the Calculator form -" & vbCrLf & ex.Message, _
                        MsgBoxStyle.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Both size boxes use the same keystroke filter, so they accept the same characters.
    ''' </summary>
    Private Sub txtX_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtX.KeyPress
        NumbersOnly(e)
    End Sub
    Private Sub txtY_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtY.KeyPress
        NumbersOnly(e)
    End Sub
    ''' <summary>
    ''' Each unit button's handler runs both when it is checked and when another button unchecks it.
    ''' strSizeMode changes only on the checked call, but MeasurementSystem and the margin reset run
    ''' on both. The margin goes back to 0 because its number means something different in the new
    ''' unit. Focus moves to the moulding box once both sizes are filled and no code is, and
    ''' otherwise back to the width.
    ''' </summary>
    Private Sub rdoInches_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoInches.CheckedChanged
        If rdoInches.Checked Then strSizeMode = "Inches"
        MeasurementSystem()
        rdoInches.ForeColor = System.Drawing.Color.Black
        rdoCm.ForeColor = System.Drawing.Color.Gray
        rdoMm.ForeColor = System.Drawing.Color.Gray
        nudMargin.Value = 0
        blnBasicChanged = True
        If txtMoulding.Text = "" And txtY.Text <> "" And txtX.Text <> "" Then
            txtMoulding.Focus()
        Else
            txtX.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as the inches handler, with centimetres highlighted.
    ''' </summary>
    Private Sub rdoCm_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoCm.CheckedChanged
        If rdoCm.Checked Then strSizeMode = "Cm"
        MeasurementSystem()
        rdoInches.ForeColor = System.Drawing.Color.Gray
        rdoCm.ForeColor = System.Drawing.Color.Black
        rdoMm.ForeColor = System.Drawing.Color.Gray
        nudMargin.Value = 0
        blnBasicChanged = True
        If txtMoulding.Text = "" And txtY.Text <> "" And txtX.Text <> "" Then
            txtMoulding.Focus()
        Else
            txtX.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as the inches handler, with millimetres highlighted.
    ''' </summary>
    Private Sub rdoMm_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoMm.CheckedChanged
        If rdoMm.Checked Then strSizeMode = "Mm"
        MeasurementSystem()
        rdoInches.ForeColor = System.Drawing.Color.Gray
        rdoCm.ForeColor = System.Drawing.Color.Gray
        rdoMm.ForeColor = System.Drawing.Color.Black
        nudMargin.Value = 0
        blnBasicChanged = True
        If txtMoulding.Text = "" And txtY.Text <> "" And txtX.Text <> "" Then
            txtMoulding.Focus()
        Else
            txtX.Focus()
        End If
    End Sub
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        Dim f As New frmMouldings
        ' strSql is a shared field set before the mouldings form opens, giving a query sorted by
        ' supplier and then code. The form is modeless.
        strSql = "SELECT * FROM Mouldings ORDER BY Supplier, MolID"
        Try
            f.StartPosition = FormStartPosition.CenterScreen
            f.Show()
        Catch ex As Exception
            MsgBox("There was a problem loading the Moulding code form -" & vbCrLf & ex.Message _
                        , MsgBoxStyle.Information)
        End Try
    End Sub
    Private Sub cboSundries_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSundries.SelectedIndexChanged
        ' Adds to the sundries list only while the combo box has focus, so setting its text in
        ' RenewLabels does not add "None" as a sundry. Any change still marks the price as out of
        ' date.
        If cboSundries.Focused Then                    'If user clicks on combobox
            SundriesList(cboSundries, lstSundries)
        End If
        blnBasicChanged = True
    End Sub
    ''' <summary>
    ''' Removes the selected sundry. A plain extra cost is recognised by its 15-character prefix.
    ''' Taking the text from character 15 keeps the "£", so "Extra cost of £5.00" gives "£5.00",
    ''' which goes through ConvertCurr before CSng. The amount is taken off sngExCost before the
    ''' item is removed, and any other sundry is simply removed.
    ''' </summary>
    Private Sub lstSundries_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstSundries.MouseDoubleClick
        'double clicking removes item
        Dim str As String

        ' A double-click on empty space selects nothing, so there is nothing to remove.
        If lstSundries.SelectedItem Is Nothing Then Exit Sub
        If Strings.Left(lstSundries.SelectedItem.ToString, 15) = "Extra cost of £" Then
            str = Mid(lstSundries.SelectedItem.ToString, 15)
            ConvertCurr(str)
            sngExCost = sngExCost - CSng(str)
        ElseIf RemoveExCost(cboSundries, lstSundries.SelectedItem.ToString) Then
            ' An extra cost with a description ("Fillet £5.00") has its amount after the last "£".
            str = Mid(lstSundries.SelectedItem.ToString, InStrRev(lstSundries.SelectedItem.ToString, "£"))
            ConvertCurr(str)
            sngExCost = sngExCost - CSng(str)
        End If
        lstSundries.Items.Remove(lstSundries.SelectedItem)
        blnBasicChanged = True
    End Sub
    Private Sub lstSundries_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstSundries.MouseDown
        Dim str As String

        ' A right-click does the same removal as a double-click, on whichever item is already
        ' selected; other buttons are ignored.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If lstSundries.SelectedItem Is Nothing Then Exit Sub
            If Strings.Left(lstSundries.SelectedItem.ToString, 15) = "Extra cost of £" Then
                str = Mid(lstSundries.SelectedItem.ToString, 15)
                ConvertCurr(str)
                sngExCost = sngExCost - CSng(str)
            ElseIf RemoveExCost(cboSundries, lstSundries.SelectedItem.ToString) Then
                str = Mid(lstSundries.SelectedItem.ToString, InStrRev(lstSundries.SelectedItem.ToString, "£"))
                ConvertCurr(str)
                sngExCost = sngExCost - CSng(str)
            End If
            lstSundries.Items.Remove(lstSundries.SelectedItem)
            blnBasicChanged = True
        End If
    End Sub
    Private Sub mnuQuantity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuQuantity.Click
        ' If the inputs changed since the last price, the price is worked again first. If the flag
        ' is still set afterwards, the re-run stopped at a validation check, so the quantities are
        ' not shown for inputs that have no price.
        If blnBasicChanged = True Then
            MsgBox("Details have changed since 'Total Price' was clicked." & vbCrLf & "Note new price.", MsgBoxStyle.Exclamation, "Oops.")
            gbtPrice.PerformClick()
            If blnBasicChanged Then Exit Sub
        End If
        Quantity(numFrame.Value, txtMoulding2.Text)
    End Sub
    Private Sub mnuOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptions.Click
        Dim f As New frmBasicOptions
        With f
            .StartPosition = FormStartPosition.CenterParent
            .ShowDialog()
            .Dispose()
        End With
    End Sub
    Private Sub mnuHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp.Click
        ' The help PDF opens through its file association with the Open verb. Close only frees
        ' this Process object; the viewer stays open.
        Dim p As New Process
        Try
            With p
                .StartInfo.FileName = AppExe_Path() & "\HelpFiles\OBVITEC4basicHelp.pdf"
                .StartInfo.WindowStyle = ProcessWindowStyle.Maximized
                .StartInfo.Verb = "Open"
                .Start()
                .Close()
            End With
            Application.DoEvents()
        Catch ex As Exception
            MsgBox("Problem opening Help file." & vbCrLf & ex.Message _
                   & vbCrLf & ex.Source, MsgBoxStyle.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Switches the program type, which needs a restart. A trial copy restarts at once. When no
    ''' seller code is stored ("?" is the default), the program number from GetProgNum is shown, the
    ''' typed code is upper-cased and compared with that number after it has passed through
    ''' Fibonacci. A match is saved and the program restarts. A stored code is compared the same way
    ''' against a fresh number, and on a mismatch it is deleted, so the next attempt prompts again.
    ''' </summary>
    Private Sub mnuUpGrade_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUpGrade.Click
        Dim strSNum As String
        Dim strInputNum As String
        Dim intReply As Integer
        Dim strMsg As String
        Dim strPrompt As String
        Dim strPNum As String

        If blnTrial Then            ' all ready for premier - no need to upgrade
            System.Windows.Forms.Application.Restart()
            Exit Sub
        End If
        ' This local xmlReg hides the shared xSetting for the rest of the method.
        Dim xSetting As New xmlReg(True)
        strSNum = xSetting.GetSetting("V4", "Start", "SellerNum2", _
                                                      "?")
        intReply = MsgBox("Do you wish to Upgrade the program?   " & vbCrLf & _
                      "       Program restart required.   ", _
                        MsgBoxStyle.Question + MsgBoxStyle.OkCancel + _
                        MsgBoxStyle.DefaultButton2, _
                        " Change program type.")
        ' Cancel is the default button, so pressing Enter leaves the program unchanged.
        If intReply = vbCancel Then
            Exit Sub
        End If
        Select Case strSNum
            Case "?"        'Vendor num. not entered before
                strPNum = ""
                GetProgNum(strPNum)
                strMsg = "To upgrade to Landerix Premier quote this number to your vendor - " _
                                & strPNum & vbCrLf & _
                                "Then enter the enabling code in the box below."
                strPrompt = "Enter upgrade code (no spaces)."
                strInputNum = InputBox(strMsg, strPrompt)
                strInputNum = UCase(strInputNum)
                Fibonacci(strPNum)
                If strInputNum = strPNum Then
                    MsgBox("Thank you - code registered." & _
                                    vbCrLf & "Program will now restart.")
                    xSetting.SaveSetting("V4", "Start", "SellerNum", strPNum)
                    System.Windows.Forms.Application.Restart()
                Else
                    MsgBox("Sorry - Incorrect code.", MsgBoxStyle.Exclamation)
                End If
            Case Else
                Dim strNew As String = ""
                GetProgNum(strNew)
                Fibonacci(strNew)
                If strNew = strSNum Then
                    MsgBox("Thank you - code already registered." & _
                                    vbCrLf & "Program will now restart.")
                    xSetting.SaveSetting("V4", "Start", "SellerNum", strSNum)
                    System.Windows.Forms.Application.Restart()
                Else
                    MsgBox("Sorry - Incorrect code." & vbCrLf & _
                                    "  Contact vendor.", _
                                   MsgBoxStyle.Exclamation)
                    xSetting.DeleteSetting("V4", "Start", "SellerNum2")
                End If
        End Select
    End Sub
    Private Sub mnuQuote_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim strQuoteTitle As String
        Dim intQuoteCopies As Integer

        strQuoteTitle = xSetting.GetSetting("User", "Options", "QuoteTitle", "Quotation")
        intQuoteCopies = xSetting.GetSetting("User", "Options", "PrintCopies", "1")
        If intQuoteCopies > 0 Then
            Try
                prtQuote = New System.Drawing.Printing.PrintDocument()
                prtQuote.DocumentName = strQuoteTitle
                prtQuote.PrinterSettings.Copies = intQuoteCopies
                prtQuote.Print()
            Catch ex As Exception
                MsgBox("There is a problem printing the Quote." & vbCrLf & ex.Message() _
                            & vbCrLf & ex.Source(), _
                        MsgBoxStyle.Information)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Draws the whole one-page quote. After PointUnits, every position is in points, built as inch
    ''' times a layout number; with inch at 0.72 the left margin is 0.72 × 60 = 43.2, stored as 43.
    ''' Text is gathered first from the controls and settings. Then the page gets either a full
    ''' heading or, on letterhead paper, only the VAT number, date and reference, followed by the
    ''' job lines stepping down the page and the notes and footer at fixed heights.
    ''' </summary>
    Private Sub prtQuote_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles prtQuote.PrintPage
        Dim fntFooter As System.Drawing.Font
        Dim fntBody, fntBold, fntCourier As System.Drawing.Font
        Dim fntBigBold, fntTitle, fntPartHead, fntHead As System.Drawing.Font
        Dim strFont As String
        Dim strReg As String = ""
        Dim strTax As String = ""
        Dim strVatNum As String = ""
        Dim sngX, sngY As Single
        Dim inch As Decimal = 0.72D
        Dim leftmargin As Integer = inch * 60
        ' The running vertical position of the body lines, which moves down the page after each
        ' line. 0.72 * 320 rounds to 230 points.
        Dim intLineY As Integer = inch * 320
        Dim col1, col3, col4, col5 As Integer
        Dim blnLetterHead As Boolean
        Dim strCompany As String = ""
        Dim strAddLine1 As String = ""
        Dim strAddLine2 As String = ""
        Dim strTown As String = ""
        Dim strDate As String = ""
        Dim strDocName As String = ""
        Dim strPostcode As String = ""
        Dim strPhone As String = ""
        Dim strRef As String = ""
        Dim strDimensions As String = ""
        Dim strMoulding As String = ""
        Dim strMount As String = ""
        Dim strGlass As String = ""
        Dim strSundries As String = ""
        Dim strQuantity As String = ""
        Dim strPrice As String = ""
        Dim strDiscount As String = ""
        Dim strNotes As String = ""
        Dim intNumber As Integer

        '   Set up fonts that will be used.
        strFont = xSetting.GetSetting("User", "Options", "InvFont", "Arial")         'define font except for calculations
        fntBody = New System.Drawing.Font("Arial", 10, FontStyle.Regular)            'don't change
        fntBold = New System.Drawing.Font("Arial", 10, FontStyle.Bold)               '#############
        fntBigBold = New System.Drawing.Font("Arial", 14, FontStyle.Bold) '
        fntTitle = New System.Drawing.Font("Arial", 12, FontStyle.Bold)   '
        fntCourier = New System.Drawing.Font(strFont, 12, FontStyle.Bold) 'Change most fonts
        fntFooter = New System.Drawing.Font("Arial", 8, FontStyle.Regular)
        fntPartHead = New System.Drawing.Font(strFont, 18, FontStyle.Bold)
        fntHead = New System.Drawing.Font("Arial", 18, FontStyle.Bold)
        ' The letterhead setting is stored as "True" or "False" text and converted to Boolean.
        blnLetterHead = xSetting.GetSetting("User", "Options", "Letterhead", _
                                                             "False")
        strDocName = xSetting.GetSetting("User", "Options", "QuoteTitle", _
                                                           "Quotation")
        'set graphics to 'points'
        PointUnits(e.Graphics, prtQuote)
        'Set up column position for columns 1, 3, 4 and 5
        col1 = leftmargin + inch * 180
        col3 = leftmargin + inch * 280
        col4 = leftmargin + inch * 490
        col5 = leftmargin + inch * 640
        'Establish date
        strDate = "Date - " & Today.ToShortDateString
        'Get the shop's own name, address and phone for the heading
        GetAddress(strCompany, strAddLine1, strAddLine2, strTown, strPostcode, strPhone)
        ' When GetAddress returns only the "Tel. " prefix there is no number, so the phone line is
        ' left blank.
        If strPhone = "Tel. " Then
            strPhone = ""
        End If
        'Get size of rebate (the bit that holds the glazing)
        sngX = CSng(Trim(txtX.Text))
        sngY = CSng(Trim(txtY.Text))
        GetRebateSize(sngX, sngY, nudMargin.Value)
        strDimensions = "Rebate size - " & CStr(sngX) & " x " & CStr(sngY)
        If rdoInches.Checked Then
            strDimensions = strDimensions & " Inches"
        ElseIf rdoCm.Checked Then
            strDimensions = strDimensions & " Cm."
        ElseIf rdoMm.Checked Then
            strDimensions = strDimensions & " Mm."
        End If
        'compile moulding id
        If txtMoulding2.Text <> "" Then strMoulding = txtMoulding.Text & " + " & _
            txtMoulding2.Text _
            Else strMoulding = txtMoulding.Text
        strMoulding = "Moulding ID - " & strMoulding
        'Compile mount id
        strMount = "Mount - " & cboMount.Text
        'compile glass type
        strGlass = "Glass - " & cboGlass.Text
        'compile list of items for sundries
        If lstSundries.Items.Count = 0 Then
            strSundries = ""
        Else
            strSundries = ""
            ' Each sundry is followed by ", ", including the last one.
            For intNumber = 0 To lstSundries.Items.Count - 1
                strSundries = strSundries & lstSundries.Items(intNumber).ToString & ", "
            Next
        End If
        'compile and provide quantity
        strQuantity = "Quantity - " & numFrame.Text
        'set and compile price
        strPrice = txtPrice.Text
        ' The tax lines appear only when TaxReg reports registration.
        If TaxReg() Then
            strTax = Tax()
            'Calculate Tax
            strVatNum = xSetting.GetSetting("User", "Options", "VATNum", "")
            strVatNum = strTax & " num. " & strVatNum
            Dim sngTaxratio As Single
            TaxPercent(sngTaxratio)
            ' The tax shown is the part already inside the price. At a 20% rate the fraction is
            ' 0.2 / 1.2 ≈ 0.1667, so a total of 120.00 shows 20.00 of tax.
            sngTaxratio = (sngTaxratio / 100) / (1 + (sngTaxratio / 100))
            strReg = FormatCurrency(sngTaxratio * CSng(strPrice), -1, TriState.True, TriState.False)
        End If
        'set and compile discount
        If nudDisc.Visible Then strDiscount = strDiscount & " (inc. " & _
                nudDisc.Text & "% disc.)" Else strDiscount = ""
        'Compile the contents of the Notes field
        strNotes = xSetting.GetSetting("User", "Options", "Footer", "Default")
        ' The "Default" placeholder means no notes were set.
        If strNotes = "Default" Then strNotes = ""
        ' Without letterhead paper, the shop's details are drawn in the stored header colour,
        ' which defaults to blue's ARGB value, with rules across the top and bottom.
        If Not blnLetterHead Then
            Dim grfHeader As System.Drawing.Graphics
            '((((Draw letter header details
            grfHeader = e.Graphics

            Dim lngColor As Long
            lngColor = CLng(xSetting.GetSetting("User", "Options", "HeaderCol", _
                                                             System.Drawing.Color.Blue.ToArgb))
            Dim strokeBrush As System.Drawing.Brush = New System.Drawing.SolidBrush( _
                            System.Drawing.Color.FromArgb(lngColor))
            grfHeader.DrawString(strCompany, fntPartHead, strokeBrush, leftmargin, inch * 60)
            grfHeader.DrawString(strAddLine1, fntCourier, strokeBrush, leftmargin, inch * 90)
            grfHeader.DrawString(strTown, fntCourier, strokeBrush, leftmargin, inch * 110)
            grfHeader.DrawString(strPostcode, fntCourier, strokeBrush, leftmargin, inch * 130)
            grfHeader.DrawString(strPhone, fntCourier, strokeBrush, inch * 630, inch * 65)
            ' The coloured brush is disposed once the details are drawn. The text after this uses
            ' the shared stock brushes, which are not disposed.
            strokeBrush.Dispose()
            grfHeader.DrawString(strVatNum, fntTitle, System.Drawing.Brushes.Black, _
                              inch * 590, inch * 150)
            grfHeader.DrawString(strDate, fntTitle, System.Drawing.Brushes.Black, _
                              inch * 630, inch * 200)
            grfHeader.DrawLine(System.Drawing.Pens.Black, leftmargin, inch * 180, _
                                inch * 780, inch * 180)
            grfHeader.DrawLine(System.Drawing.Pens.Black, leftmargin, inch * 970, _
                                inch * 780, inch * 970)
            grfHeader.DrawString(strRef, fntTitle, System.Drawing.Brushes.Black, inch * 280, inch * 250)

            grfHeader = Nothing
        Else
            'leterhead on paper. Print date as thats all....
            Dim grfHeader As System.Drawing.Graphics
            grfHeader = e.Graphics

            grfHeader.DrawString(strVatNum, fntTitle, System.Drawing.Brushes.Black, _
                          inch * 590, inch * 210)
            grfHeader.DrawString(strDate, fntTitle, System.Drawing.Brushes.Black, _
                              inch * 630, inch * 230)
            grfHeader.DrawString(strRef, fntTitle, System.Drawing.Brushes.Black, inch * 280, inch * 250)
            grfHeader.DrawLine(System.Drawing.Pens.Black, leftmargin, inch * 970, _
                                inch * 780, inch * 970)
            grfHeader = Nothing
        End If
        'Print sub header
        Dim gr1 As System.Drawing.Graphics
        gr1 = e.Graphics
        'Deal with title of document - 'Quotation' 'Estimate' 'Estimation' etc.'
        gr1.DrawString(prtQuote.DocumentName, fntBigBold, System.Drawing.Brushes.Blue, leftmargin, intLineY)

        ' Each step is rounded to a whole point. 0.72 × 60 = 43.2 becomes 43, so the dimensions
        ' line sits at 230 + 43 = 273, and each 0.72 × 30 = 21.6 step below becomes 22.
        intLineY = intLineY + CInt(inch * 60)
        gr1.DrawString(strDimensions, fntTitle, System.Drawing.Brushes.Black, col1, intLineY)

        intLineY = intLineY + CInt(inch * 30)
        gr1.DrawString(strMoulding, fntTitle, System.Drawing.Brushes.Black, col1, intLineY)

        intLineY = intLineY + CInt(inch * 30)
        gr1.DrawString(strMount, fntTitle, System.Drawing.Brushes.Black, col1, intLineY)

        intLineY = intLineY + CInt(inch * 30)
        gr1.DrawString(strGlass, fntTitle, System.Drawing.Brushes.Black, col1, intLineY)

        intLineY = intLineY + CInt(inch * 30)
        gr1.DrawString(strSundries, fntTitle, System.Drawing.Brushes.Black, col1, intLineY)

        intLineY = intLineY + CInt(inch * 30)
        gr1.DrawString(strQuantity, fntTitle, System.Drawing.Brushes.Black, col1, intLineY)

        intLineY = intLineY + CInt(inch * 30)
        gr1.DrawString(strDiscount, fntTitle, System.Drawing.Brushes.Black, col1, intLineY)

        intLineY = intLineY + CInt(inch * 30)
        gr1.DrawString("Total Price - " & strPrice, fntHead, System.Drawing.Brushes.Black, col1, intLineY)

        ' A 28-unit step, 20.16 rounded to 20, places the tax note just under the large total.
        intLineY = intLineY + CInt(inch * 28)
        If TaxReg() Then
            gr1.DrawString("(" & strTax & " " & strReg & ")", fntBody, System.Drawing.Brushes.Black, col1, intLineY)
        End If
        intLineY = intLineY + CInt(inch * 60)
        gr1.DrawString("Notes -", fntBigBold, System.Drawing.Brushes.Blue, leftmargin, intLineY)
        ' Notes over 75 characters are drawn in the smaller 8-point footer font.
        If Len(strNotes) > 75 Then
            gr1.DrawString(strNotes, fntFooter, System.Drawing.Brushes.Blue, leftmargin, inch * 1000)
        Else
            gr1.DrawString(strNotes, fntBody, System.Drawing.Brushes.Blue, leftmargin, inch * 1000)
        End If
        'print date in footer
        If strStaff = "" Then
            gr1.DrawString("(Printed " & strDate & ")", fntFooter, System.Drawing.Brushes.Gray, leftmargin, inch * 1020)
        Else
            gr1.DrawString("(Printed " & strDate & ", " & strStaff & ")", fntFooter, System.Drawing.Brushes.Gray, leftmargin, inch * 1020)

        End If
        gr1 = Nothing
        ' The fonts are created on each page call, so they are all released here before the method
        ' ends.
        fntBody.Dispose() : fntBold.Dispose() : fntBigBold.Dispose() : fntTitle.Dispose()
        fntCourier.Dispose() : fntFooter.Dispose() : fntPartHead.Dispose() : fntHead.Dispose()
        ' A single page: printing stops after this call.
        e.HasMorePages = False
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' Previews the quote with a choice of printer. The document name carries the next quote
    ''' number, and assigning prtQuote moves PrintPage onto the new document. The shared
    ''' prtPreviewDoc is pointed at the same document before the dialog uses it. The stored quote
    ''' number is advanced at the end of the handler on every path.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim intQNum As Integer
        Dim strDocName As String


        intQNum = CInt(xSetting.GetSetting("V4", "Quotes", "Num", "1"))
        strDocName = xSetting.GetSetting("User", "Options", "QuoteTitle", "Quotation")

        preQuote = New MyPrintPreviewDialogWithPrinterSelect()
        prtQuote = New System.Drawing.Printing.PrintDocument()
        prtQuote.DocumentName = strDocName & " - " & intQNum
        prtPreviewDoc = prtQuote
        ' The page draws txtPrice, so with no worked price there is nothing to preview.
        If txtPrice.Text <> "" Then
            Try

                With preQuote
                    .Document = prtPreviewDoc
                    .AutoScale = True
                    .ControlBox = True
                    .WindowState = FormWindowState.Maximized
                    .StartPosition = FormStartPosition.CenterParent
                    .ShowDialog()
                End With
            Catch ex As Exception
                MsgBox("Unable to show print preview." & vbCrLf & "Check a printer is installed.", _
                       MsgBoxStyle.Information)
            End Try
        Else
            MsgBox("No price to print!", MsgBoxStyle.Exclamation)
        End If
        xSetting.SaveSetting("V4", "Quotes", "Num", intQNum + 1)
    End Sub

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        ' ImportDb2 runs on this thread, so the wait cursor stays on until it returns.
        Me.Cursor = Cursors.WaitCursor
        ImportDb2()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub MenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem15.Click
        Me.Cursor = Cursors.WaitCursor
        ExportDb()
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Prints the quote, working the price again first if anything changed; the check after
    ''' PerformClick stops printing when that re-run exits at a validation check. A copies setting
    ''' of 0 prints nothing and keeps the number. The number goes up in Finally, so a failed print
    ''' still uses it.
    ''' </summary>
    Private Sub mnuQuote_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuQuote.Click
        If blnBasicChanged = True Then
            MsgBox("Details have changed since 'Total Price' was clicked." & vbCrLf & _
                       "Note new price.", MsgBoxStyle.Exclamation, "Oops.")
            gbtPrice.PerformClick()
            If blnBasicChanged Then Exit Sub
        End If
        Dim strQuoteTitle As String
        Dim intQuoteCopies As Integer
        Dim intQNum As Integer
        strQuoteTitle = xSetting.GetSetting("User", "Options", "QuoteTitle", "Quotation")
        ' The stored copies text is converted to Integer on assignment.
        intQuoteCopies = xSetting.GetSetting("User", "Options", "PrintCopies", "1")
        intQNum = CInt(xSetting.GetSetting("V4", "Quotes", "Num", "1"))
        If intQuoteCopies > 0 Then
            Try
                prtQuote = New System.Drawing.Printing.PrintDocument()
                prtQuote.DocumentName = strQuoteTitle & " - " & CStr(intQNum)
                prtQuote.PrinterSettings.Copies = intQuoteCopies
                prtQuote.Print()
            Catch ex As Exception
                MsgBox("There is a problem printing the Quote." & vbCrLf & ex.Message() _
                            & vbCrLf & ex.Source(), _
                        MsgBoxStyle.Information)
            Finally
                'Update quote number
                xSetting.SaveSetting("V4", "Quotes", "Num", intQNum + 1)

            End Try
        End If

    End Sub
    Private Sub mnuLabelsValues_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLabelsValues.Click
        ' Each help video is played by its file name through PlayMP4.
        PlayMP4("OBVITEC4BasicLabelsValues.mp4")
    End Sub
    Private Sub mnuGivePrices_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGivePrices.Click
        PlayMP4("OBVITEC4BasicPricing.mp4")
    End Sub
    Private Sub mnuManageDb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuManageDb.Click
        PlayMP4("OBVITEC4BasicManageDB.mp4")
    End Sub

    ''' <summary>
    ''' Switches to the smaller font for codes over four characters. If the outer code is erased
    ''' while an inner one remains, the inner code moves up so an inner moulding never stands alone.
    ''' Setting Text here runs this handler once more, and on that second pass the outer box is
    ''' filled, so it goes no further. Resetting cRimOut drops the quantities worked for the old
    ''' code.
    ''' </summary>
    Private Sub txtMoulding_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMoulding.TextChanged
        If Len(txtMoulding.Text) > 4 Then
            txtMoulding.Font = fntMolSmall
        Else : txtMoulding.Font = fntMolLarge
        End If
        If txtMoulding.Text = "" And txtMoulding2.Text <> "" Then
            txtMoulding.Text = txtMoulding2.Text
            txtMoulding2.Text = ""
        End If
        cRimOut.Reset()
        blnBasicChanged = True
    End Sub

    ''' <summary>
    ''' Editing the inner code drops its old quantities and blanks its tooltip until the next price
    ''' run.
    ''' </summary>
    Private Sub txtMoulding2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMoulding2.TextChanged
        If Len(txtMoulding2.Text) > 4 Then
            txtMoulding2.Font = fntMolSmall
        Else : txtMoulding2.Font = fntMolLarge
        End If
        cRimIn.Reset()
        ttMol.SetToolTip(txtMoulding2, "")
        blnBasicChanged = True
    End Sub

    ''' <summary>
    ''' Releases the two shared moulding fonts when the form itself is disposed.
    ''' </summary>
    Private Sub Basic_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        fntMolSmall.Dispose()
        fntMolLarge.Dispose()
    End Sub

    ''' <summary>
    ''' Any size edit marks the shown price as out of date.
    ''' </summary>
    Private Sub txtX_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtX.TextChanged
        blnBasicChanged = True
    End Sub

    Private Sub txtY_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtY.TextChanged
        blnBasicChanged = True
    End Sub

    ''' <summary>
    ''' The margin only applies with a mount: choosing "None" zeroes and locks it, and any other
    ''' mount unlocks it.
    ''' </summary>
    Private Sub cboMount_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMount.SelectedIndexChanged
        If cboMount.SelectedItem.ToString <> "None" Then
            nudMargin.Enabled = True
        Else
            nudMargin.Value = 0
            nudMargin.Enabled = False
        End If

        blnBasicChanged = True
    End Sub

    Private Sub cboGlass_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboGlass.SelectedIndexChanged
        blnBasicChanged = True
    End Sub

    ''' <summary>
    ''' A new frame count makes the multiplied total out of date.
    ''' </summary>
    Private Sub numFrame_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numFrame.ValueChanged
        blnBasicChanged = True
    End Sub

    Private Sub itmUpdateMol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmUpdateMol.Click
        Dim f As New Update
        With f
            .StartPosition = FormStartPosition.CenterParent
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    Private Sub itmCSV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmCSV.Click
        AppFile()
    End Sub

    Private Sub lstSundries_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstSundries.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Relabels the groups to show what the size boxes mean. With a margin of 2 in centimetres, the
    ''' mount group reads "Mount with 2 Cm margin" and the entered size is the picture's;
    ''' gbtPrice_Click passes it with the margin to GetRebateSize. The "&amp;&amp;" displays a
    ''' single ampersand, since one "&amp;" marks an access key.
    ''' </summary>
    Private Sub nudMargin_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudMargin.ValueChanged
        Dim sngMargin As Single = 0
        Dim intSizeOption As Integer = 0
        If nudMargin.Value = 0 Then
            grpMount.Text = "Mount && margin"
            grpRebate.Text = "Rebate Size"

        Else : grpMount.Text = "Mount with " & CStr(nudMargin.Value) & " " & strSizeMode & " margin"
            grpRebate.Text = "Picture Size"
        End If
        blnBasicChanged = True
    End Sub
End Class
