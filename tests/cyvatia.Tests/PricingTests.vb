Imports System.Reflection

''' <summary>
''' The Premier screen (frmPricing) and the tools it opens, on the sample database
''' and labels (FirstRun's "Yes").
''' </summary>
Public Class PricingTests
    Inherits ProgramTest

    ''' <summary>
    ''' Runs after the base constructor has rebuilt the data folder, so both copies overwrite files
    ''' already there (hence True); every test in this class then starts from the sample database
    ''' and labels.
    ''' </summary>
    Public Sub New()
        File.Copy(Path.Combine(cyvatia.AppExe_Path(), "FirstValues/V3.mdb"), cyvatia.App_Path() & "V3.mdb", True)
        File.Copy(Path.Combine(cyvatia.AppExe_Path(), "FirstValues/User.xml"), cyvatia.App_Path() & "User.xml", True)
    End Sub

    ''' <summary>The Premier screen as Continue opens it.</summary>
    Private Function Premier() As cyvatia.frmPricing
        ' The form is shown inside a Modal that answers Yes, so a message box raised while it
        ' loads is accepted instead of blocking. The Modal is disposed before the form is
        ' returned, so any later prompt needs a Modal of its own.
        Dim frm As New cyvatia.frmPricing
        Using modal As New Modal(DialogResult.Yes)
            frm.Show()
        End Using
        Return frm
    End Function

    ''' <summary>Raises a control's event as a user's mouse does (its protected On... method).</summary>
    Private Shared Sub Raise(ByVal ctl As Control, ByVal method As String, ByVal e As EventArgs)
        ' GetMethod matches on the name and on the exact runtime type of e, so a MouseEventArgs
        ' finds OnMouseClick(MouseEventArgs). If no overload matches, GetMethod gives Nothing and
        ' the Invoke call throws.
        ctl.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(ctl, {e})
    End Sub

    Private Shared Sub Choose(ByVal cbo As ComboBox, ByVal item As String)
        ' The combo gets focus before its selection changes, as it would when a user picks from
        ' it.
        cbo.Focus()
        cbo.SelectedItem = item
    End Sub

    ''' <summary>A 400 x 300 mm job with a 50 mm mount margin, added to the invoice as "PRINT".</summary>
    Private Shared Sub AddMountedJob(ByVal frm As cyvatia.frmPricing)
        ' Two clicks take the units box to "Mm", as the pricing test asserts after the same pair,
        ' so the sizes below are millimetres.
        Raise(frm.txtDimen, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Raise(frm.txtDimen, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        frm.txtX.Text = "400"
        frm.txtY.Text = "300"
        frm.txtMoulding.Text = "A101"
        Choose(frm.cboMount, "Single mount")
        frm.nudMargin.Value = 50
        ' Price comes before Add so that the job goes onto the invoice with a computed price.
        frm.gbtPrice.PerformClick()
        ' Add opens the job-descriptions form modally. The OnForm handler fills it while it is
        ' shown, and its OK closes it, so PerformClick returns with the job added.
        Using modal As New Modal()
            modal.OnForm(Of cyvatia.frmJobDescriptions)(Sub(f)
                                                            f.txtDescription.Text = "PRINT"
                                                            f.txtMountDesc.Text = "IVORY"
                                                            f.gbtOk.PerformClick()
                                                        End Sub)
            frm.gbtAdd.PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub FrameIsPricedFromItsMouldingsMountGlassSundriesQuantityAndDiscount()
        Dim frm As cyvatia.frmPricing = Premier()
        Raise(frm.txtDimen, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Raise(frm.txtDimen, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Assert.Equal("Mm", frm.txtDimen.Text)
        frm.txtX.Text = "400"
        frm.txtY.Text = "300"
        frm.txtMoulding.Text = "A101"
        ' Plus makes room for a second moulding, so both A101 and B215 go into the price.
        frm.gbtPlus.PerformClick()
        frm.txtMoulding2.Text = "B215"
        Choose(frm.cboMount, "Single mount")
        frm.nudMargin.Value = 50
        Choose(frm.cboGlass, "Float glass")
        ' Each sundry chosen is appended to lstSundries in turn, which gives the two-item order
        ' asserted after pricing.
        Choose(frm.cboSundries, "Hanging cord")
        Choose(frm.cboSundries, "Backing board")
        frm.numFrame.Value = 2
        ' Label2's click is raised before Price, so whatever it sets is part of the price compared
        ' below.
        Raise(frm.Label2, "OnClick", EventArgs.Empty)
        frm.gbtPrice.PerformClick()
        Assert.Equal({"Hanging cord", "Backing board"}, frm.lstSundries.Items.Cast(Of String))
        ' FormatCurrency with -1 digits uses the culture's own digit count, TriState.True gives a
        ' leading zero and TriState.False gives no parentheses for negatives. The expected text is
        ' therefore built the way the current culture prints 251.88.
        Assert.Equal(FormatCurrency(251.88, -1, TriState.True, TriState.False), frm.txtPrice.Text)
        ' Only the tooltip's first line, up to the first carriage return, is compared.
        Assert.Equal("Ashdown Mouldings 2201", frm.ttMol.GetToolTip(frm.txtMoulding).Split(ControlChars.Cr)(0))
        ' An empty label means this job raises no low-stock warning on the sample stock.
        Assert.Equal("", frm.lblLowStock.Text)
    End Sub

    <Fact>
    Public Sub ExtraCostTakenThreeTimesComesOffWholeWithItsLine()
        ' The caller's culture is kept so the Finally block can restore it for later tests on the
        ' same thread.
        Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        ' The shop's locale (the README's start command): the line reads "Extra cost of £...".
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
        Try
            Dim frm As cyvatia.frmPricing = Premier()
            frm.txtX.Text = "10"
            frm.txtY.Text = "8"
            frm.txtMoulding.Text = "A101"
            frm.gbtPrice.PerformClick()
            ' The untouched price is kept as the baseline; under en-GB its first character is the
            ' pound sign, which Substring(1) drops below.
            Dim plain As String = frm.txtPrice.Text
            Using modal As New Modal()
                modal.OnForm(Of cyvatia.frmExCost)(Sub(f)
                                                       f.txtExCost.Text = "5.00"
                                                       f.nudTimes.Value = 3
                                                       f.gbtOk.PerformClick()
                                                   End Sub)
                ' Choosing "Extra Cost" opens frmExCost modally, and the handler above answers it
                ' with 5.00 taken three times.
                Choose(frm.cboSundries, "Extra Cost")
            End Using
            ' 5.00 × 3 = 15.00: a single line carries the whole amount, not three lines.
            Assert.Equal("Extra cost of £15.00", frm.lstSundries.Items(0))
            frm.gbtPrice.PerformClick()
            ' Fifteen pounds and VAT at 20%.
            Assert.Equal(CDec(plain.Substring(1)) + 18D, CDec(frm.txtPrice.Text.Substring(1)))
            ' The line is selected before the double-click, so the double-click acts on it.
            ' Pricing again must then give back exactly the baseline, which shows all three 5.00s
            ' leave together.
            frm.lstSundries.SelectedIndex = 0
            Raise(frm.lstSundries, "OnDoubleClick", EventArgs.Empty)
            frm.gbtPrice.PerformClick()
            Assert.Equal(plain, frm.txtPrice.Text)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    <Fact>
    Public Sub BreakdownShowsThePartsAndTheMetresNeeded()
        Dim frm As cyvatia.frmPricing = Premier()
        frm.txtX.Text = "10"
        frm.txtY.Text = "8"
        frm.txtMoulding.Text = "B215"
        ' Two frames of 10 × 8 in moulding B215; the breakdown below reports both the count and
        ' the metres for that quantity.
        frm.numFrame.Value = 2
        frm.gbtPrice.PerformClick()
        Dim parts As String = "", metres As String = ""
        Using modal As New Modal()
            ' Breakdown is modal, so its labels are read inside the handler, before Close lets
            ' PerformClick return.
            modal.OnForm(Of cyvatia.Breakdown)(Sub(f)
                                                   parts = f.lblBreakdown.Text
                                                   metres = f.lblQuantity.Text
                                                   f.Close()
                                               End Sub)
            frm.mtsQuantity.PerformClick()
        End Using
        Assert.Contains("Items -    2", parts)
        ' The metres text begins with a line break, and the frame count sits on its own line.
        Assert.Equal(ControlChars.CrLf & "At least 2.28 metres of moulding will be needed." & ControlChars.CrLf & "(2 frames)", metres)
        ' Two of B215's four metres leaves it under the low-stock mark of 3.
        Call New cyvatia.cDatabase().sqlUpdate({"Stock"}, {"2"}, "Mouldings", "WHERE MolID = 'B215'")
        ' Pricing again makes the form read the changed stock row.
        frm.gbtPrice.PerformClick()
        Assert.StartsWith("Low stock (Moulding ID - B215)!", frm.lblLowStock.Text)
    End Sub

    <Fact>
    Public Sub SupplierNumberFindsTheMouldingID()
        Dim frm As cyvatia.frmPricing = Premier()
        Using modal As New Modal()
            ' The supplier and its number are both chosen inside the dialog. OK then writes the
            ' matching moulding ID back into the main form's moulding box.
            modal.OnForm(Of cyvatia.frmSuppNum)(Sub(f)
                                                    f.cboSupp.SelectedItem = "Brantwood Frames"
                                                    f.cboSuppNum.SelectedItem = "SL-15"
                                                    f.gbtOk.PerformClick()
                                                End Sub)
            frm.gbtSuppNum.PerformClick()
        End Using
        Assert.Equal("B215", frm.txtMoulding.Text)
    End Sub

    <Fact>
    Public Sub MouldingLengthIsPricedPerMetreWithVat()
        ' The lengths form is shown on its own, with no pricing form behind it.
        Dim f As New cyvatia.frmMolLengths
        f.Show()
        f.txtMolLength.Text = "A102"
        f.txtQuan.Text = "3"
        ' 5.20 × 3 = 15.60, × 2.5 = 39.00, × 1.2 = 46.80.
        f.gbtCost.PerformClick()
        ' 5.20 a metre, the sample's lengths markup of 2.5 (a multiplier), VAT at 20%.
        Assert.Equal(FormatCurrency(46.8, -1, TriState.True, TriState.False), f.txtTotal.Text)
    End Sub

    <Fact>
    Public Sub MouldingLengthsBoxForAnUnknownCodeLeavesTheProgramRunning()
        Dim frm As cyvatia.frmPricing = Premier()
        ' The finalizer takes a round's dialog, box and fonts in any order; the program fell when a
        ' font went first, within some ten rounds.
        For i As Integer = 1 To 20
            ' Each round opens the lengths form from the menu, asks for a code the sample lacks
            ' and closes the form, leaving one dialog behind per round.
            Using modal As New Modal()
                modal.OnForm(Of cyvatia.frmMolLengths)(Sub(f)
                                                           f.txtMolLength.Text = "Z999"
                                                           f.gbtCost.PerformClick()
                                                           f.gbtClose.PerformClick()
                                                       End Sub)
                frm.mtsMolLengths.PerformClick()
                ' Exactly one message per round: the not-found box and nothing else.
                Assert.Equal({"Unable to find moulding!"}, modal.Texts)
            End Using
        Next
        ' Collect, then waiting for pending finalizers, then Collect again finalizes every form
        ' left by the twenty rounds and then frees what those finalizers released. The form must
        ' still be visible afterwards.
        GC.Collect() : GC.WaitForPendingFinalizers() : GC.Collect()
        Assert.True(frm.Visible)
    End Sub

    <Fact>
    Public Sub MouldingCodeComesFromCostAndWidth()
        Dim f As New cyvatia.Moulding_Code
        f.Show()
        f.txtCodeWidth.Text = "27"
        f.txtCodeCost.Text = "245"
        ' The result is computed by the result label's own click from the width and cost boxes,
        ' and its text is compared whole.
        Raise(f.lblResult, "OnClick", EventArgs.Empty)
        Assert.Equal("#34D", f.lblResult.Text)
    End Sub

    <Fact>
    Public Sub QuoteIsEMailedToTheChosenCustomer()
        Dim frm As cyvatia.frmPricing = Premier()
        frm.txtX.Text = "10"
        frm.txtY.Text = "8"
        frm.txtMoulding.Text = "A101"
        frm.gbtPrice.PerformClick()
        Using modal As New Modal()
            modal.OnForm(Of cyvatia.GetEMail)(Sub(f)
                                                  ' FindString returns the first entry that begins
                                                  ' with the given text, ignoring case. If nothing
                                                  ' matched it would return -1, which clears the
                                                  ' selection.
                                                  f.cboCustomer.SelectedIndex = f.cboCustomer.FindString("Lindqvist")
                                                  f.gbtOk.PerformClick()
                                              End Sub)
            frm.EMailQuoteToolStripMenuItem.PerformClick()
        End Using
        ' The base class deleted this log before the test began. The loop waits up to 50 × 100 ms,
        ' five seconds, for the mailto line to appear.
        Dim log As String = Environment.GetEnvironmentVariable("CYVATIA_OPENED_LOG")
        For i As Integer = 1 To 50
            If File.Exists(log) AndAlso File.ReadAllText(log).Contains("mailto:anna@") Then Exit For
            Threading.Thread.Sleep(100)
        Next
        ' The last line is the newest entry written to the log.
        Dim mail As String = File.ReadAllLines(log).Last()
        Assert.StartsWith("mailto:anna@example.com?subject=Quote for framing&body=QUOTATION - Issued ", mail)
        ' %0D%0A is the URL encoding of CR LF, so the body holds the moulding line on a line of
        ' its own.
        Assert.Contains("%0D%0AMoulding ID - A101, %0D%0A", mail)
        ' The body ends with the price exactly as the form shows it.
        Assert.EndsWith("%0D%0ATotal Price - " & frm.txtPrice.Text, mail)
    End Sub

    <Fact>
    Public Sub JobsAreAddedDeletedAndTheTotalAndDepositFollow()
        Dim frm As cyvatia.frmPricing = Premier()
        AddMountedJob(frm)
        ' GetNumberFromString pulls the number out of the currency text; after one job the invoice
        ' total is that job's price.
        Dim first As Decimal = CDec(cyvatia.GetNumberFromString(frm.lblInvTotal.Text))
        ' The front tab, then Clear, empty the inputs, so the second job is priced on its own.
        frm.btnFrontTab.PerformClick()
        frm.gbtClear.PerformClick()
        frm.txtX.Text = "10"
        frm.txtY.Text = "8"
        frm.txtMoulding.Text = "C330"
        frm.gbtPrice.PerformClick()
        Dim second As Decimal = CDec(cyvatia.GetNumberFromString(frm.txtPrice.Text))
        Using modal As New Modal()
            modal.OnForm(Of cyvatia.frmJobDescriptions)(Sub(f)
                                                            f.txtDescription.Text = "POSTER"
                                                            f.gbtOk.PerformClick()
                                                        End Sub)
            frm.gbtAdd.PerformClick()
        End Using
        ' 73.42 + 28.92 = 102.34, which is the invoice total asserted next.
        Assert.Equal({73.42D, 28.92D}, {first, second})
        Assert.Equal(FormatCurrency(102.34, 2, TriState.True), frm.lblInvTotal.Text)
        ' The sample's deposit is 25%.
        Assert.Equal("25.59", frm.txtDeposit.Text)
        Using modal As New Modal()
            modal.OnForm(Of cyvatia.EditDelete)(Sub(f) f.gbtDelete.PerformClick())
            ' Selecting a job is what opens EditDelete, so the selection has to be made inside the
            ' Modal.
            frm.lstJobs.SelectedIndex = 0
            Assert.Equal({"Job 1 - PRINT has been removed from list."}, modal.Texts)
        End Using
        ' The remaining job is renumbered as 1.
        Assert.Equal({"1 - POSTER"}, frm.lstJobs.Items.Cast(Of String))
        Assert.Equal(second, CDec(cyvatia.GetNumberFromString(frm.lblInvTotal.Text)))
        ' Reset asks first; the Modal's Yes lets the job list clear.
        Using modal As New Modal(DialogResult.Yes)
            frm.gbtReset.PerformClick()
            Assert.Equal({"Clear Jobs and start over?"}, modal.Texts)
        End Using
        Assert.Equal(0, frm.lstJobs.Items.Count)
    End Sub

    <Fact>
    Public Sub EditedJobKeepsAMarginOverTwelveMillimetres()
        Dim frm As cyvatia.frmPricing = Premier()
        AddMountedJob(frm)
        Using modal As New Modal()
            modal.OnForm(Of cyvatia.EditDelete)(Sub(f) f.gbtEdit.PerformClick())
            ' Edit loads the selected job back into the form. The Add button then reads as an
            ' update, and the job's units and margin come back as they were entered.
            frm.lstJobs.SelectedIndex = 0
        End Using
        Assert.Equal("Update Invoice", frm.gbtAdd.Text)
        Assert.Equal("Mm", frm.txtDimen.Text)
        Assert.Equal(50D, frm.nudMargin.Value)
    End Sub

    <Fact>
    Public Sub PreViewFileFillsSizesAndMouldingsInMillimetres()
        Dim vis As String = Path.Combine(Path.GetTempPath(), "EstData.vis")
        ' One line of quoted key=value fields; "A101+B215" splits into the first and second
        ' moulding boxes, as the next assertion shows.
        File.WriteAllText(vis, """frame=A101+B215"",""width=400"",""length=300""" & vbCrLf)
        Dim frm As cyvatia.frmPricing = Premier()
        Dim reg As New cyvatia.xmlReg(True)
        reg.SaveSetting("User", "Options", "PVpath", vis)
        reg.SaveSetting("User", "Options", "PreView", "True")
        ' Clear reads the labels and options again.
        frm.gbtClear.PerformClick()
        Assert.True(frm.PreviewToolStripMenuItem.Available)
        frm.PreviewToolStripMenuItem.PerformClick()
        ' The file gives no units, yet the form reports Mm.
        Assert.Equal({"400", "300", "A101", "B215", "Mm"}, {frm.txtX.Text, frm.txtY.Text, frm.txtMoulding.Text, frm.txtMoulding2.Text, frm.txtDimen.Text})
        Choose(frm.cboMount, "Single mount")
        frm.nudMargin.Value = 50
        ' Choosing the mount after the preview load must leave the 50 mm margin as it was set.
        Assert.Equal(50D, frm.nudMargin.Value)
        File.Delete(vis)
    End Sub

    <Fact>
    Public Sub CalculatorTakesItsMarkupFromSettingsAndStaysUsable()
        Dim calc As New cyvatia.Form1
        calc.Show()
        Using modal As New Modal()
            modal.OnForm(Of cyvatia.frmSettings)(Sub(f)
                                                     f.txtMarkup.Text = "3"
                                                     ' Save stores a markup of 3 that the calculator uses
                                                     ' from then on.
                                                     f.gbtSave.PerformClick()
                                                 End Sub)
            calc.mnuSettings.PerformClick()
        End Using
        ' The calculator must be usable again once the settings dialog has closed.
        Assert.True(calc.Enabled)
        calc.cboCalc.SelectedItem = "Wholesale to Retail."
        calc.txtFirstNum.Text = "10"
        calc.gbtCalc.PerformClick()
        ' Ten at a markup of 3, with VAT at 20%.
        Assert.Equal(FormatCurrency(36, -1, TriState.True, TriState.False), calc.txtRetail.Text)

        ' Dimensions from a length: all three sizes are asked for, and the choice opens again
        ' after Return.
        calc.cboCalc.SelectedItem = "Dimensions from length."
        calc.txtSize1.Text = "10"
        Using modal As New Modal()
            ' Only the first size is filled, so the what-if asks for the other two and computes
            ' nothing.
            calc.gbtWhatIf.PerformClick()
            Assert.Equal({"Please fill in the length, width and first dimension."}, modal.Texts)
        End Using
        calc.gbtReturn.PerformClick()
        calc.cboCalc.SelectedItem = "Dimensions from length."
        ' Choosing the option again after Return brings the what-if group back.
        Assert.True(calc.grpWhatIf.Visible)
    End Sub

    <Fact>
    Public Sub ExitSumsUpTheSessionBacksUpAndKeepsTheWindow()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "cyvatia-exit-backup")
        Directory.CreateDirectory(folder)
        Dim reg As New cyvatia.xmlReg(True)
        ' All three settings are saved before the form exists, so it reads them when it loads.
        reg.SaveSetting("V4", "Options", "Backup", folder)
        reg.SaveSetting("V4", "Prog", "MeHeight", "847")
        reg.SaveSetting("V4", "Prog", "MeWidth", "600")
        Dim frm As cyvatia.frmPricing = Premier()
        ' Shown sizes the window; the window manager's events follow.
        For i As Integer = 1 To 10
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Next
        ' Size takes width first: MeWidth 600 and MeHeight 847.
        Assert.Equal(New Size(600, 847), frm.Size)
        frm.txtX.Text = "10"
        frm.txtY.Text = "8"
        frm.gbtPrice.PerformClick()
        ' The form is moved so the location saved at exit can be told apart from the starting one.
        frm.Location = New Point(120, 40)
        Dim e As New FormClosingEventArgs(CloseReason.UserClosing, False)
        Using modal As New Modal(DialogResult.Yes)
            ' The handler is called directly with event arguments the test holds, so e.Cancel can
            ' be read afterwards and the form is not actually closed.
            GetType(cyvatia.frmPricing).GetMethod("frmPricing_FormClosing", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {frm, e})
            ' One Price click makes "One price" for this session. The question holds the backup
            ' folder saved above.
            Assert.Equal({"One price was issued during this session (1 in total)." & vbCrLf & "Database & Values files will be copied to - " & folder & vbCrLf & "EXIT, quite sure?   "}, modal.Texts)
        End Using
        ' Cancel left False means the exit was accepted.
        Assert.False(e.Cancel)
        ' An ordinal sort fixes the order of the file names, so the list compares as a sequence.
        Assert.Equal({"User.xml", "V3.mdb"}, Directory.GetFiles(folder).Select(Function(p) Path.GetFileName(p)).OrderBy(Function(n) n, StringComparer.Ordinal))
        ' The saved location and height are the form's own values at the moment of closing.
        Assert.Equal({frm.Location.X.ToString(), frm.Location.Y.ToString(), frm.Height.ToString()}, {reg.GetSetting("V4", "Prog", "LocationX", ""), reg.GetSetting("V4", "Prog", "LocationY", ""), reg.GetSetting("V4", "Prog", "MeHeight", "")})
        Directory.Delete(folder, True)
    End Sub

    <Fact>
    Public Sub ExitRefusedForAMissingBackupSavesNothing()
        Dim reg As New cyvatia.xmlReg(True)
        reg.SaveSetting("V4", "Options", "Backup", Path.Combine(Path.GetTempPath(), "cyvatia-no-such-folder"))
        Dim frm As cyvatia.frmPricing = Premier()
        frm.txtX.Text = "10"
        frm.txtY.Text = "8"
        frm.gbtPrice.PerformClick()
        Dim e As New FormClosingEventArgs(CloseReason.UserClosing, False)
        ' Yes to exit, No to closing without the backup and without its copy.
        Using modal As New Modal(DialogResult.Yes, DialogResult.No, DialogResult.No)
            GetType(cyvatia.frmPricing).GetMethod("frmPricing_FormClosing", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {frm, e})
            ' Texts(1) is the second message, the one that follows the exit question.
            Assert.StartsWith("Unable to find Backup location", modal.Texts(1))
        End Using
        ' Cancel set to True keeps the program open.
        Assert.True(e.Cancel)
        ' An empty Stat shows the refused exit wrote no session statistics.
        Assert.Equal("", reg.GetSetting("V4", "Prog", "Stat", ""))
    End Sub

    <Fact>
    Public Sub HelpAndHowToOpenFilesShippedBesideTheProgram()
        Dim frm As cyvatia.frmPricing = Premier()
        frm.mtsHelp.PerformClick()
        frm.GivePricesToolStripMenuItem.PerformClick()
        Dim log As String = Environment.GetEnvironmentVariable("CYVATIA_OPENED_LOG")
        For i As Integer = 1 To 50
            ' Waits up to five seconds for the video entry, the second of the two files opened.
            If File.Exists(log) AndAlso File.ReadAllText(log).Contains(".mp4") Then Exit For
            Threading.Thread.Sleep(100)
        Next
        ' Only the log lines naming the help or how-to files are kept; each must be the path of a
        ' file that exists.
        Dim opened As String() = File.ReadAllLines(log).Where(Function(l) l.Contains("HelpFiles") OrElse l.Contains("HowTo")).ToArray()
        Assert.Equal(2, opened.Length)
        Assert.All(opened, Sub(p) Assert.True(File.Exists(p), p))
        Dim about As String = ""
        Using modal As New Modal()
            modal.OnForm(Of cyvatia.frmMessage)(Sub(f)
                                                    about = f.lblMessage.Text
                                                    f.gbtOk.PerformClick()
                                                End Sub)
            frm.mtsAbout.PerformClick()
        End Using
        ' The about text must carry the program's version string.
        Assert.Contains("(ver. 4.4.16)", about)
    End Sub

    <Fact>
    Public Sub PreviewWithPrinterChoicePrintsThePreviewedDocument()
        Dim doc As New Printing.PrintDocument
        Dim printed As Integer
        AddHandler doc.PrintPage, Sub(s, e)
                                      ' Pages drawn by a preview controller are not counted, so
                                      ' only a real print from the preview raises the count.
                                      If Not doc.PrintController.IsPreview Then printed += 1
                                  End Sub
        ' The document is set before the dialog is created, so the dialog has a document to
        ' preview.
        cyvatia.prtPreviewDoc = doc
        Dim dlg As New cyvatia.MyPrintPreviewDialogWithPrinterSelect
        Dim items As String() = {}
        Using modal As New Modal()
            modal.OnForm(Of cyvatia.MyPrintPreviewDialogWithPrinterSelect)(
                Sub(f)
                    ' The captions of every ToolStrip item are gathered here, so the printer
                    ' choice can be checked after the dialog closes.
                    items = f.Controls.OfType(Of ToolStrip)().SelectMany(Function(t) t.Items.Cast(Of ToolStripItem)).Select(Function(i) i.Text).ToArray()
                    ' Mono's preview has a ToolBar; its first button is Print.
                    Dim bar As ToolBar = f.Controls.OfType(Of ToolBar)().FirstOrDefault()
                    ' If no ToolBar is found, nothing prints and the count stays at 0, so the
                    ' assertion below fails.
                    If bar IsNot Nothing Then Raise(bar, "OnButtonClick", New ToolBarButtonClickEventArgs(bar.Buttons(0)))
                    f.Close()
                End Sub)
            dlg.ShowDialog()
        End Using
        ' ShowDialog leaves the form undisposed, so it is disposed here.
        dlg.Dispose()
        Assert.Equal(1, printed)
        Assert.Contains("Choose Printer", items)
    End Sub

End Class
