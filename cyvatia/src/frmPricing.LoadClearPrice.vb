' Drives the main pricing form: it resets the form, prices a framing job and handles closing with
' a backup and usage count. ResetForm clears the job list and then triggers the Clear button,
' while Clear wipes the current job and calls RenewLabels to rebuild the combo lists, the
' collection date and the unit settings. gbtPrice_Click checks the entered sizes and moulding
' codes, then builds the frame, mount, glass and sundries prices in form-level Single fields that
' other parts of the form read. Preview fills the size and moulding boxes from an external
' estimate file. frmPricing_FormClosing adds the session's price count to a stored total.
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports gr = PdfSharp.Drawing
Imports ad = System.Drawing.Drawing2D
Imports xlApp = Microsoft.Office.Interop.Excel.Application
Imports System.Runtime.InteropServices
Partial Public Class frmPricing
    Inherits System.Windows.Forms.Form
    Private WithEvents prtPremQuote As PrintDocument
    Private WithEvents prePremQuote As PrintPreviewDialog

#Region " Clear & reset routines "
    ''' <summary>
    ''' Paints the main input controls with one colour; the second moulding box changes colour only
    ''' while it is enabled, so a disabled box keeps its own colour.
    ''' </summary>
    Private Sub ColBoxes(ByVal colBk As Color)
        txtX.BackColor = colBk
        txtY.BackColor = colBk
        txtMoulding.BackColor = colBk
        If txtMoulding2.Enabled = True Then txtMoulding2.BackColor = colBk
        cboMount.BackColor = colBk
        cboGlass.BackColor = colBk
        cboSundries.BackColor = colBk
        txtPrice.BackColor = colBk
        nudMargin.BackColor = colBk
        numFrame.BackColor = colBk
        nudDisc.BackColor = colBk
    End Sub
    ''' <summary>
    ''' Builds the Jobs tab caption from the job count and the invoice total label, e.g. 3 jobs with
    ''' a total of "45.00" gives "3 Jobs (45.00)"; with no jobs the total is left out.
    ''' </summary>
    Private Sub JobTabText()
        Select Case lstJobs.Items.Count
            Case 0
                tabJobs.Text = "Jobs"
            Case 1
                tabJobs.Text = "1 Job (" & lblInvTotal.Text & ")"
            Case Else
                tabJobs.Text = lstJobs.Items.Count & " Jobs (" & lblInvTotal.Text & ")"
        End Select
    End Sub
    ''' <summary>
    ''' Clears the current job and then loads width, length and moulding from an external estimate
    ''' file, asking the user to locate it and saving its path if the stored path does not exist.
    ''' </summary>
    Private Sub Preview()
        Dim oCnfg As New xmlReg(True)
        Dim strPreviewCopy As String = App_Path() & "PreView.txt"
        Dim strPath As String = oCnfg.GetSetting("User", "Options", "PVpath", "C:\Program Files\Pre-View\EstData.vis")
        Clear()
        Try
            Dim intSpace As Integer
            Dim strFrame As String
            Dim strWidth As String
            Dim strLength As String

            If Not System.IO.File.Exists(strPath) Then
                Beep()
                MsgBox("Unable to find the data from 'Pre-View'." & ControlChars.CrLf &
                       "- Search for file 'EstData.vis'.", MsgBoxStyle.Information)
                Dim opnPreview As New OpenFileDialog
                With opnPreview
                    .Title = "Find Pre-View data."
                    .FileName = "EstData.vis"
                    .Filter = "Pre-View data file (.vis)|*.vis"
                    .InitialDirectory = "C:\"
                    .AddExtension = True
                End With
                If (opnPreview.ShowDialog = DialogResult.Cancel) Then Exit Sub
                strPath = opnPreview.FileName
                oCnfg.SaveSetting("User", "Options", "PVpath", strPath)
            End If

            ' Reads a copy in the application folder, not the source file itself; the copy is
            ' overwritten on each run.
            FileCopy(strPath, strPreviewCopy)
            Dim strX As String = ""
            strFrame = ""
            strWidth = ""
            strLength = ""

            ' Input reads one delimited field at a time, and the first three characters pick the
            ' record type; when a type appears more than once, the last one read wins.
            FileOpen(1, strPreviewCopy, OpenMode.Input)
            While Not EOF(1)
                Input(1, strX)
                Select Case Mid(strX, 1, 3)
                    Case "fra"
                        strFrame = strX
                    Case "wid"
                        strWidth = strX
                    Case "len"
                        strLength = strX
                End Select
            End While
            FileClose(1)
            ' The Mid offsets drop the fixed prefix of each record, six characters for width and
            ' frame and seven for length.
            txtX.Text = Mid(strWidth, 7)
            txtY.Text = Mid(strLength, 8)
            strFrame = Mid(strFrame, 7)

            ' A "+" joins two mouldings, e.g. "A12+B34" puts "B34" in the second box and "A12" in
            ' the first. Clear has already disabled the second box, so clicking gbtPlus here
            ' enables it rather than clearing it.
            intSpace = InStr(strFrame, "+")
            If intSpace > 0 Then
                gbtPlus.PerformClick()
                txtMoulding2.Text = Mid(strFrame, intSpace + 1)
                strFrame = Mid(strFrame, 1, intSpace - 1)
            End If
            txtMoulding.Text = strFrame
            txtDimen.Text = "Mm"
        Catch ex As Exception
            ' File number 1 is hard-coded, so it is closed here as well, so that a failed read
            ' does not leave it open for the next run.
            FileClose(1)
            MsgBox("Problem opening Pre-View file." & ControlChars.CrLf _
                   & ex.Message & ControlChars.CrLf _
                   & ex.Source, MsgBoxStyle.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Sets the range and step of the margin control for the unit shown in txtDimen; if the text is
    ''' none of the three units, the maximum stays at 306 and the other settings are unchanged.
    ''' </summary>
    Private Sub MeasurementSystem()
        With nudMargin
            .Maximum = 306
            Select Case txtDimen.Text
                Case "Inches"
                    .Maximum = 12
                    .DecimalPlaces = 2
                    .Increment = 0.25
                Case "Cm"
                    .Maximum = 30
                    .DecimalPlaces = 1
                    .Increment = 0.5
                Case "Mm"
                    .Maximum = 300
                    .DecimalPlaces = 0
                    .Increment = 5
            End Select
        End With
    End Sub
#End Region
    ''' <summary>
    ''' Rebuilds the mount, glass and sundries lists with their placeholder entries, then resets the
    ''' collection date, the measurement unit, the visibility of the preview menu item and the
    ''' deposit fields from stored settings.
    ''' </summary>
    Private Sub RenewLabels()
        Dim oCnfg As New xmlReg(True)
        Dim intTurnroundDays As Integer  'Length of turnround
        Dim strSize As String

        ' The stored strings "True" and "False" are converted implicitly to Boolean; the
        ' placeholders are added after the lists are loaded, so a sorted list files them in
        ' alphabetical order.
        cboMount.Sorted = oCnfg.GetSetting("User", "Sort", "MtAlpha", "False")
        cboGlass.Sorted = oCnfg.GetSetting("User", "Sort", "GlAlpha", "False")
        cboSundries.Sorted = oCnfg.GetSetting("User", "Sort", "SundAlpha", "False")

        MountLabels(cboMount, cboMount.Text)
        GlassLabels(cboGlass, cboGlass.Text)
        SundriesLabels(cboSundries)

        cboMount.Items.Add("None")
        cboMount.Text = "None"

        cboGlass.Items.Add("None")
        cboGlass.Text = "None"

        cboSundries.Items.Add("Extra Cost")
        cboSundries.Items.Add("Choose")
        cboSundries.Text = "Choose"
        lstSundries.Items.Clear()

        nudMargin.Enabled = False

        intTurnroundDays = oCnfg.GetSetting("User", "Start", "Turnround", "7")
        ' The turnround days setting is stored as text and converted to an Integer before the
        ' collection date is worked out.
        datCollect = CollectionDate(intTurnroundDays, 0)
        lblColDate.Text = "Collect on " & datCollect

        ' The unit is read through xSetting rather than oCnfg and is kept in strSizeMode, which
        ' gbtPrice_Click uses to choose the conversion mode.
        strSize = xSetting.GetSetting("User", "Options", "Measurement", "Inches")
        strSizeMode = strSize
        txtDimen.Text = strSize
        MeasurementSystem()

        If oCnfg.GetSetting("User", "Options", "PreView", "False") Then
            PreviewToolStripMenuItem.Visible = True
        Else
            PreviewToolStripMenuItem.Visible = False
        End If

        ' A deposit percentage of zero, or text that Val cannot read, hides the deposit label and
        ' box.
        If Val(oCnfg.GetSetting("User", "Percent", "Deposit", "0")) = 0 Then
            lblDeposit.Visible = False
            txtDeposit.Visible = False
        Else
            lblDeposit.Visible = True
            CurrencySymbol(lblDeposit.Text)
            lblDeposit.Text = "Deposit - " & lblDeposit.Text
            txtDeposit.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' Clears one job's entries and all of its running price fields, leaving the job list alone,
    ''' and puts the form back into its "nothing priced yet" state.
    ''' </summary>
    Private Sub Clear()
        txtX.Clear()
        txtY.Clear()

        CloseConnection(cnnV3)

        txtPrice.Clear()
        lstSundries.Items.Clear()
        ' RenewLabels runs after the size and price boxes are cleared and before the controls
        ' below are reset, because it sets the combo text and the unit again.
        RenewLabels()
        numFrame.Value = 1
        gbtAdd.Enabled = False
        txtMoulding2.Enabled = False
        mtsQuantity.Enabled = False
        PrintQuoteToolStripMenuItem.Enabled = False
        mtsPrintQuote.Enabled = False

        nudDisc.Visible = False
        lblIn.Visible = False
        lblOut.Visible = False

        ' These shared totals feed the next price and the job that gets added, so stale values
        ' must not carry over into a new quote.
        sngMountPrice = 0
        sngGlassPrice = 0
        sngFramePrice = 0
        sngMolQuantity = 0
        sngMol2Quantity = 0
        sngSundPrice = 0
        sngTotalPrice = 0
        sngExCost = 0
        sngTotal = 0
        sngPrice = 0
        sngX = 0
        sngY = 0

        strCaption = ""
        strCaption2 = ""

        ttMol.Hide(txtMoulding)
        ttMol.Hide(txtMoulding2)

        lblLowStock.Text = ""
        txtPrice.ReadOnly = True

        Label2.Visible = True

        blnChanged = False
        blnSpecOrder = False
        txtX.Focus()

        ' The rim objects exist only after a moulding has been priced, so they are reset only when
        ' present.
        If Not cRimIn Is Nothing Then cRimIn.Reset()
        If Not cRimOut Is Nothing Then cRimOut.Reset()
        txtMoulding2.Clear()
        txtMoulding.Clear()

        strCurrencyText = ""
        nudMargin.Value = 0
        nudMargin.ForeColor = Color.Black
        nudMargin.Enabled = False

    End Sub
    ''' <summary>
    ''' Starts a whole new invoice: it drops every job, the totals and the deposit, reloads the
    ''' staff list and then clears the current job through the Clear button.
    ''' </summary>
    Private Sub ResetForm()
        ' Start again with new pricing form
        Dim intListSpace As Integer

        If Not cnnV3 Is Nothing Then
            cnnV3.Close()
        End If

        arJobs.Clear()

        lblInvTotal.Text = ""
        lblDeposit.Text = ""
        txtDeposit.Text = ""

        sngTotalDisc = 0
        intInvItems = 0

        gbtSave.Enabled = False
        lstJobs.Items.Clear()
        JobTabText()

        ' staff labels
        StaffLabels(cboStaffLabels, cboStaffLabels.Text)
        ' Counted before "Staff" is added, so the placeholder and the combo appear only when at
        ' least one real staff label was loaded.
        intListSpace = cboStaffLabels.Items.Count()
        If intListSpace > 0 Then
            cboStaffLabels.Visible = True
            cboStaffLabels.Items.Add("Staff")
            cboStaffLabels.Text = "Staff"
        Else
            cboStaffLabels.Visible = False
        End If
        strStaff = ""

        If xSetting.GetSetting("V4", "Options", "UseNetwork", False) = True Then
            Me.Text = " Wessex Professional (networked)"
        Else
            Me.Text = " Wessex Professional"
        End If

        TabControl1.SelectedTab = tabMain
        ' PerformClick runs the Clear button's handler as though the user had clicked it.
        gbtClear.PerformClick()

        txtDeposit.BackColor = Color.Yellow
        gbtSave.Enabled = False
        gbtAdd.Enabled = False

        txtX.Focus()
    End Sub
    ''' <summary>
    ''' Takes a moulding quantity off stock and adds it to usage for one moulding, then writes both
    ''' figures back.
    ''' </summary>
    Private Sub GetMolStock(ByVal mol As String, ByVal molquantity As Single)
        Dim dt As DataTable
        Dim field() As String = {"STOCK", "USED"}
        Dim intStock As Integer
        Dim intUsed As Integer
        Dim snglOut As Single
        Dim snglIn As Single
        Dim sngStock As Single
        Dim sngUsed As Single
        ' Doubles any single quotes so the code can be placed inside the SQL string literals
        ' below.
        Dim strMolSql As String = Replace(mol, "'", "''")

        Dim db As New cDatabase
        dt = db.sqlSelect("SELECT MolID, Used, Stock FROM Mouldings WHERE MolID = '" & strMolSql & "'")
        ' When the query returns Nothing, usage and stock both start from zero.
        If Not dt Is Nothing Then
            If IsDBNull(dt.Rows(0).Item("Used")) Then
                sngUsed = 0
            Else
                sngUsed = dt.Rows(0).Item("Used")
            End If
            If IsDBNull(dt.Rows(0).Item("Stock")) Then
                sngStock = 0
            Else
                sngStock = dt.Rows(0).Item("Stock")
            End If
        End If
        snglOut = molquantity
        sngUsed += snglOut
        ' Assigning a Single to an Integer rounds it, e.g. stock 10 minus 2.6 is 7.4 and is stored
        ' as 7, while usage 3 plus 2.6 is 5.6 and is stored as 6.
        intUsed = sngUsed
        sngStock -= snglOut
        intStock = sngStock

        Dim writevalue() As String = {intStock, intUsed}
        Dim db2 As New cDatabase
        db2.sqlUpdate(field, writevalue, "mouldings", "WHERE MolID = '" & strMolSql & "'")
    End Sub

#Region " Menu events "
    Private Sub mtsExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mtsExit.Click
        Me.Close()
    End Sub
#End Region

#Region " Form Events "
    ''' <summary>
    ''' Closing this form ends the whole application, not just this window.
    ''' </summary>
    Private Sub frmPricing_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Application.Exit()
    End Sub
    ''' <summary>
    ''' Asks for confirmation with a session summary, runs the backup, and only then closes the
    ''' connection, deletes temporary files and saves the window position and price count; a refusal
    ''' or a failed backup cancels the close.
    ''' </summary>
    Private Sub frmPricing_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim blnBackupOk As Boolean

        Dim intHeight As Integer = Me.Height
        Dim intWidth As Integer = Me.Width
        Dim intX As Integer = Me.Location.X
        Dim intY As Integer = Me.Location.Y

        Dim strMsg As String = ""
        Dim strBackupMess As String = ""
        Dim strBackupPath As String = xSetting.GetSetting("V4", "Options", "Backup", "Click here to set automatic backup path.")
        Dim intStatTotal As Integer = Val(xSetting.GetSetting("V4", "Prog", "Stat", "0"))
        Dim blnUseNetwork As Boolean = xSetting.GetSetting("V4", "Options", "UseNetwork", False)

        ' BACKUP SUBROUTINE
        If strBackupPath = "Click here to set automatic backup path." Then
        Else
            If blnUseNetwork Then
                strBackupMess = "Networked Database & the Values file will be copied to - " & strBackupPath
            Else
                strBackupMess = "Database & Values files will be copied to - " & strBackupPath
            End If
        End If

        ' intStat counts prices issued this session, e.g. a stored total of 40 and 3 this session
        ' shows "(43 in total)", and 43 is what gets saved.
        Select Case intStat        'stat
            Case 0
                strMsg = "No prices were issued this session."
            Case 1
                strMsg = "One price was issued during this session (" & intStatTotal + intStat & " in total)."
            Case Else
                strMsg = intStat & " prices were issued during this session (" & intStatTotal + intStat & " in total)."
        End Select

        If Not msgExit(strMsg & ControlChars.CrLf & strBackupMess & ControlChars.CrLf & "EXIT, quite sure?   ") Then
            e.Cancel = True
            Exit Sub
        End If

        Call Backup(blnBackupOk)
        If Not blnBackupOk Then e.Cancel = True : Exit Sub

        CloseConnection(cnnV3)
        KillFiles()

        ' The size was captured at the start; it is saved only when the window is not minimized,
        ' so the stored geometry comes from a normal or maximized window.
        If Me.WindowState <> FormWindowState.Minimized Then
            xSetting.SaveSetting("V4", "Prog", "MeHeight", intHeight)
            xSetting.SaveSetting("V4", "Prog", "MeWidth", intWidth)
            xSetting.SaveSetting("V4", "Prog", "LocationX", intX)
            xSetting.SaveSetting("V4", "Prog", "LocationY", intY)
        End If

        xSetting.SaveSetting("V4", "Prog", "Stat", intStatTotal + intStat)
    End Sub
    ''' <summary>
    ''' Colours the form, registers it in the shared Pricing reference, runs first-run and database
    ''' upgrade checks, and then resets the form for a new invoice; any failure shows a message and
    ''' restores the cursor.
    ''' </summary>
    Private Sub frmPricing_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim clrFromOle As System.Drawing.Color
        clrFromOle = ColorTranslator.FromOle(&HF8E4D8)

        Pricing = Me
        Me.Text = " Wessex Professional"
        Me.Cursor = Cursors.AppStarting
        tabMain.BackColor = clrFromOle
        tabJobs.BackColor = clrFromOle
        grpRebate.BackColor = clrFromOle
        lblInvTotal.BackColor = clrFromOle
        lblDeposit.BackColor = clrFromOle
        grpSundries.BackColor = clrFromOle
        lstSundries.BackColor = clrFromOle

        lblLowStock.BackColor = clrFromOle
        lblLowStock.Text = ""
        gbtPrice.Text = "Total" & ControlChars.CrLf & "&Price"

        Me.MaximizeBox = False
        tbpMain = tabMain
        FormLoc()

        rs.FindAllControls(Me)
        Try
            ' DoEvents lets the form process pending messages before the first-run and upgrade
            ' work starts.
            System.Windows.Forms.Application.DoEvents()
            FirstRun()

            DbUpgradeCheck()
            If Today < #1/12/2020# Then
                MsgBox("Check your computer's date is correct.   ", MsgBoxStyle.Exclamation, "Possible date error! ")
            End If
            ResetForm()
            txtX.Focus()
            intTabNum = 1
            strProgMode = "Premier"
            Me.Show()
        Catch ex As Exception
            MsgBox("Problem starting Wessex Professional." & ControlChars.CrLf & ex.Message, MsgBoxStyle.Information)
            Me.Cursor = Cursors.Default
        Finally
        End Try
    End Sub
#End Region

#Region " Button Events "

    ''' <summary>
    ''' Toggles the second moulding box; turning it off also clears its text so that pricing cannot
    ''' pick up a stale code.
    ''' </summary>
    Private Sub gbtPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtPlus.Click
        If txtMoulding2.Enabled = False Then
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
    ''' Prices the current job: it checks the sizes and moulding codes, converts the size, gathers
    ''' the component prices into the shared fields, applies rounding and the minimum charge, and
    ''' builds the stock tooltips before enabling Add and the quote printing.
    ''' </summary>
    Private Sub gbtPrice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtPrice.Click
        Dim intWidthMode As Integer
        Dim intMinCharge As Integer = Val(xSetting.GetSetting("User", "Options", "MinCharge", "0"))
        Dim strIdenCheck As String = ""
        Dim sngDisc As Single
        Dim sngEnteredX As Single
        Dim sngEnteredY As Single
        Dim sngPriceEach As Single
        Dim sngMolQuantity As Single
        Dim sngMol2Quantity As Single

        strCurrencyText = ""
        txtPrice.ReadOnly = True

        txtMoulding.Text = Trim(txtMoulding.Text)
        txtMoulding2.Text = Trim(txtMoulding2.Text)

        If txtX.Text = "" Or txtY.Text = "" Then
            MsgBox("Complete both dimensions first.")
            txtX.Focus()
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' This is a text comparison, so only an exact "0" is rejected here; other zero-valued text
        ' goes on to EnteredSizeCheck.
        If txtX.Text = "0" Or txtY.Text = "0" Then
            MsgBox("Dimension(s) cannot be zero.", MsgBoxStyle.Exclamation)
            txtX.Focus()
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' Codes that start with "#", as well as "GUEST" and an empty box, skip the database
        ' lookup. An unknown code stops pricing, while a False result from DeletedMol only warns
        ' that the moulding is discontinued and pricing goes on.
        If Mid(txtMoulding.Text, 1, 1) = "#" Then
        Else
            Select Case txtMoulding.Text
                Case "GUEST", ""
                Case Else
                    If MouldingInDatabase(txtMoulding.Text) Then
                        If DeletedMol(txtMoulding.Text) Then
                            ' continue
                        Else
                            MsgBox("Moulding (" & txtMoulding.Text & ") has been marked as 'discontinued'.", MsgBoxStyle.Information, "Moulding Unavailable")
                        End If
                    Else
                        MsgBox("Moulding " & txtMoulding.Text & " is not in database.", MsgBoxStyle.Information)
                        txtMoulding.Focus()
                        txtMoulding.SelectAll()
                        Exit Sub
                    End If
            End Select
        End If

        If txtMoulding2.Enabled Then
            If Mid(txtMoulding2.Text, 1, 1) = "#" Then
            Else
                Select Case txtMoulding2.Text
                    Case "GUEST", ""
                    Case Else
                        If MouldingInDatabase(txtMoulding2.Text) Then
                            If DeletedMol(txtMoulding2.Text) Then
                            Else
                                MsgBox("Moulding (" & txtMoulding2.Text & ") has been marked as 'discontinued'.", MsgBoxStyle.Information, "Moulding Unavailable")
                            End If
                        Else
                            MsgBox("Moulding " & txtMoulding2.Text & " is not in database.", MsgBoxStyle.Information)
                            txtMoulding2.Focus()
                            txtMoulding2.SelectAll()
                            Exit Sub
                        End If

                End Select
            End If
        End If
        ' ******** MAIN BODY of sub. **********
        Me.Cursor = Cursors.WaitCursor

        CloseConnection(cnnV3)
        gbtAdd.Enabled = False
        lblLowStock.Text = ""
        ' The unit code given to Convert is 1 for inches, 2 for millimetres and 3 for centimetres;
        ' any other unit text leaves it at 0.
        Select Case strSizeMode
            Case "Inches"
                intWidthMode = 1
            Case "Mm"
                intWidthMode = 2
            Case "Cm"
                intWidthMode = 3
        End Select

        sngEnteredX = Val(txtX.Text)
        sngEnteredY = Val(txtY.Text)

        ' The margin is applied to the entered size before the unit conversion. The later checks
        ' and prices read the form-level sngX and sngY, not these local values.
        GetRebateSize(sngEnteredX, sngEnteredY, nudMargin.Value)
        Convert(intWidthMode, sngEnteredX, sngEnteredY)

        If EnteredSizeCheck(sngX, sngY) Then
            MsgBox("Size seems too small, are the dimensions correct?", MsgBoxStyle.Question, "Just checking!")
        End If

        SizeWarning()

        MountPrice(cboMount, sngMountPrice)
        GlassPrice(cboGlass, sngGlassPrice)

        If txtMoulding.Text = "" Then
            sngFramePrice = 0
        Else
            sngFramePrice = RimCost2(txtMoulding, txtMoulding2, numFrame, lblLowStock)
        End If

        If blnSpecOrder Then
            ' The special-order setting is multiplied by 100 before it is added to the frame
            ' price, e.g. the default 10 adds 1000.
            Dim intAmount As Integer = (100 * CInt(xSetting.GetSetting("User", "Options", "SpecOrder", "10")))
            sngFramePrice += intAmount
        End If

        SundriesPrice(lstSundries, sngSundPrice)

        sngPriceEach = TotalPrice(sngFramePrice, sngMountPrice, sngGlassPrice, sngSundPrice, nudDisc, txtPrice)

        If nudDisc.Visible Then
            sngDisc = nudDisc.Value
        Else
            sngDisc = 0
        End If

        PriceBreakdown(sngFramePrice, sngMountPrice, sngGlassPrice, sngSundPrice, sngDisc, numFrame.Value)

        mtsQuantity.Enabled = True

        ' Check price limits...
        sngPriceEach = WholePounds(sngPriceEach)
        ' The per-frame price is rounded by WholePounds before it is multiplied by the frame
        ' count, so the rounding applies to each frame.
        sngTotalPrice = sngPriceEach * numFrame.Value

        ' The minimum charge replaces only a non-zero total below it, and navy text marks that it
        ' was applied, e.g. 2 frames at 12 give 24, which becomes 30 when the minimum is 30.
        If sngTotalPrice > 0 And sngTotalPrice < intMinCharge Then
            sngTotalPrice = intMinCharge
            txtPrice.ForeColor = Color.Navy
        Else
            txtPrice.ForeColor = System.Drawing.ColorTranslator.FromOle(&HC0&)
        End If

        txtPrice.Text = FormatCurrency(sngTotalPrice, -1, TriState.True, TriState.False, TriState.UseDefault)

        If txtMoulding.Text <> "" And Not cRimOut Is Nothing Then

            If txtMoulding2.Enabled And txtMoulding2.Text <> "" And Not cRimIn Is Nothing Then

                ' The rim quantity is divided by 100, rounded to two places and multiplied by the
                ' frame count, e.g. 245 becomes 2.45 and then 4.9 for two frames.
                sngMolQuantity = FormatTo2Places(cRimOut.Quantity / 100, 2)
                sngMolQuantity *= numFrame.Value

                strCaption = MolSupp_Num(txtMoulding.Text) & ControlChars.CrLf _
                       & sngMolQuantity & " Mts. needed." & ControlChars.CrLf _
                       & cRimOut.Stock & " mts. in stock."

                sngMol2Quantity = FormatTo2Places(cRimIn.Quantity / 100, 2)
                sngMol2Quantity *= numFrame.Value

                strCaption2 = MolSupp_Num(txtMoulding2.Text) & ControlChars.CrLf _
                        & sngMol2Quantity & " Mts. needed." & ControlChars.CrLf _
                        & cRimIn.Stock & " mts. in stock."
            Else

                ' With no usable inner moulding, only the outer caption is rebuilt; strCaption2
                ' keeps whatever it last held, which Clear blanks.
                sngMolQuantity = FormatTo2Places(cRimOut.Quantity / 100, 2)
                sngMolQuantity *= numFrame.Value

                strCaption = MolSupp_Num(txtMoulding.Text) & ControlChars.CrLf _
                        & sngMolQuantity & " Mts. needed." & ControlChars.CrLf _
                        & cRimOut.Stock & " mts. in stock."
            End If
        End If

        If Trim(txtMoulding.Text) <> "" Then
            ttMol.SetToolTip(txtMoulding, strCaption)

        Else
            strCaption = "No Moulding"
        End If

        If Trim(txtMoulding2.Text) <> "" Then
            ttMol.SetToolTip(txtMoulding2, strCaption2)
        End If

        mtsPrintQuote.Enabled = True
        PrintQuoteToolStripMenuItem.Enabled = True

        If cboStaffLabels.Visible Then strStaff = cboStaffLabels.Text Else strStaff = ""

        ' Now activate 'Add' button...
        If Not blnError Then
            gbtAdd.Enabled = True
        End If
        ' Record that 'Save' is simply to 'save as'.
        blnChanged = False
        ' Each successful price raises the session count that the closing summary reports and
        ' saves.
        intStat += 1
        Me.Cursor = Cursors.Default
        blnError = False
    End Sub

    ''' <summary>
    ''' Only the width box filters keystrokes here, through NumbersOnly.
    ''' </summary>
    Private Sub txtX_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtX.KeyPress
        NumbersOnly(e)
    End Sub


#End Region

End Class
