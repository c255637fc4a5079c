''' <summary>
''' The Setup menu's screens (Customise, Values, Options with the password and footers)
''' and where what they save is read.
''' </summary>
Public Class SetupTests
    Inherits ProgramTest

    ''' <summary>
    ''' xUnit builds a new class instance for each test, so each test has its own settings object.
    ''' </summary>
    Private ReadOnly xReg As New cyvatia.xmlReg(True)

    ''' <summary>
    ''' Runs after the base constructor has rebuilt the data folder, so this setting is written into
    ''' the fresh copy.
    ''' </summary>
    Public Sub New()
        ' A program past its first start (FirstRun would ask about the sample database).
        xReg.SaveSetting("V4", "FirstRun", "LoadValues", "False")
    End Sub

    <Fact>
    Public Sub CustomiseLabelShowsInThePricingListOnClose()
        Dim frm As New cyvatia.frmPricing
        frm.Show()
        ' Added; quite sure to close; the shipped e-mail default is refused, the rest is saved.
        Using modal As New Modal(DialogResult.OK, DialogResult.Yes, DialogResult.OK)
            modal.OnForm(Of cyvatia.frmCustomise)(Sub(f)
                                                      ' The mount labels live on TabPage2, so that tab is
                                                      ' chosen before the label is added.
                                                      f.tabCustomise.SelectedTab = f.TabPage2
                                                      f.txtMtLabel.Text = "Gold slip"
                                                      f.gbtMtAdd.PerformClick()
                                                      f.txtName.Text = "Setup Framers"
                                                      ' Closing the form is what raises the last two
                                                      ' messages: the close question, then the refused
                                                      ' e-mail address.
                                                      f.Close()
                                                  End Sub)
            frm.mtsCustomise.PerformClick()
            Assert.Equal({"Gold slip has been added to Mount Labels.", "  Close Labels form, quite sure?   ", "Incorrect EMail address?"}, modal.Texts)
        End Using
        ' The combo items are compared as strings, because the items are held as Object.
        Assert.Contains("Gold slip", frm.cboMount.Items.Cast(Of Object)().Select(Function(i) i.ToString()))
        ' The name is saved even though the e-mail address was refused.
        Assert.Equal("Setup Framers", xReg.GetSetting("User", "Address", "Name", ""))
    End Sub

    <Fact>
    Public Sub NotVatRegisteredClearsTheNumberAndIsSaved()
        Dim f As New cyvatia.frmValues
        f.Show()
        f.tabValues.SelectedTab = f.tabPercent
        f.txtVATNum.Text = "123 4567 89"
        ' Ticking the box clears the VAT number straight away, before any save.
        f.chkNotVat.Checked = True
        Assert.Equal("", f.txtVATNum.Text)
        Using modal As New Modal()
            ' The confirmation form is closed so that the Save click can return.
            modal.OnForm(Of cyvatia.frmMessage)(Sub(m) m.Close())
            f.gbtPercentSave.PerformClick()
        End Using
        ' TaxReg reads back the saved state, which is now False.
        Assert.False(cyvatia.TaxReg())
    End Sub

    <Fact>
    Public Sub FrameBaseSaveMovesOnlyMouldingsOnTheOldDefault()
        Dim db As New cyvatia.cDatabase
        ' The sample database replaces the shipped one, so the moulding IDs below exist.
        File.Copy(Path.Combine(cyvatia.AppExe_Path(), "FirstValues/V3.mdb"), cyvatia.App_Path() & "V3.mdb", True)
        ' The shipped default is 400: A101 is on it, A102 has its own, B210 none (0).
        db.SaveToDatabase("UPDATE Mouldings SET MolBase = 400 WHERE MolID = 'A101'")
        db.SaveToDatabase("UPDATE Mouldings SET MolBase = 999 WHERE MolID = 'A102'")
        Dim f As New cyvatia.frmValues
        f.Show()
        f.txtFrameBase.Text = "420"
        Using modal As New Modal()
            modal.OnForm(Of cyvatia.frmMessage)(Sub(m) m.Close())
            f.gbtFrameSave.PerformClick()
            ' Single requires exactly one message, which carries the count of mouldings moved.
            Assert.StartsWith("4 Mouldings using default Base cost have been updated.", modal.Texts.Single())
        End Using
        ' The bases are keyed by MolID, so each one is checked by name.
        Dim bases = db.sqlSelect("SELECT MolID, MolBase FROM Mouldings WHERE MolID IN ('A101', 'A102', 'B210')").Rows.Cast(Of DataRow)().ToDictionary(Function(r) r("MolID").ToString(), Function(r) CInt(r("MolBase")))
        Assert.Equal(420, bases("A101"))
        Assert.Equal(999, bases("A102"))
        ' B210 moves with A101, so a base of 0 counts as the default, just as 400 does.
        Assert.Equal(420, bases("B210"))
    End Sub

    ''' <summary>Runs the clicks on a modal Options form; gives the click during which it closed.</summary>
    Private Function OptionsClosedBy(ByVal modal As Modal, ByVal ParamArray clicks() As Func(Of cyvatia.frmOptions, Button)) As Integer
        ' clicking holds the number of the click in progress, and closedBy holds the click during
        ' which the form closed, or 0 if it never closed.
        Dim clicking As Integer, closedBy As Integer
        modal.OnForm(Of cyvatia.frmOptions)(Sub(f)
                                                f.tabOptions.SelectedTab = f.TabPage4
                                                ' The handler is added before any click. It ignores
                                                ' a cancelled close and keeps only the first real
                                                ' one.
                                                AddHandler f.FormClosing, Sub(s, e) If Not e.Cancel AndAlso closedBy = 0 Then closedBy = clicking
                                                For Each c In clicks
                                                    clicking += 1
                                                    ' The counter rises before each click, so a close
                                                    ' raised by the second click records 2.
                                                    c(f).PerformClick()
                                                Next
                                            End Sub)
        ' ShowDialog blocks until the OnForm handler's clicks close the form; Using then disposes
        ' it.
        Using options As New cyvatia.frmOptions()
            options.ShowDialog()
        End Using
        Return closedBy
    End Function

    <Fact>
    Public Sub FooterButtonKeepsOptionsOpenAndSavesTheFooter()
        Using modal As New Modal(DialogResult.Yes)
            modal.OnForm(Of cyvatia.frmFooters)(Sub(f)
                                                    f.txtFooter.Text = "Thank you"
                                                    f.rdoNone.Checked = True
                                                    f.gbtOK.PerformClick()
                                                End Sub)
            ' Footers, then Cancel answered Yes: only Cancel closes Options.
            Assert.Equal(2, OptionsClosedBy(modal, Function(f) f.gbtFooter, Function(f) f.gbtCancel))
        End Using
        Assert.Equal("Thank you", xReg.GetSetting("User", "Options", "Footer", ""))
        ' An empty value, not the "Default" fallback, shows the None choice was saved.
        Assert.Equal("", xReg.GetSetting("User", "Options", "Collection", "Default"))
    End Sub

    <Fact>
    Public Sub NewDatabaseThenSaveKeepsItsInvoiceNumber()
        ' The invoice number starts at 8, so the 1 asserted below can only come from the new
        ' database.
        xReg.SaveSetting("User", "Options", "InvNum", "8")
        Dim frm As New cyvatia.frmPricing
        frm.Show()
        Using modal As New Modal()
            modal.OnForm(Of cyvatia.frmOptions)(Sub(f)
                                                    f.tabOptions.SelectedTab = f.TabPage2
                                                    f.gbtNewDB.PerformClick()
                                                    f.gbtSave.PerformClick()
                                                End Sub)
            frm.mtsOptions.PerformClick()
        End Using
        ' A new database followed by Save resets the invoice number to 1.
        Assert.Equal("1", xReg.GetSetting("User", "Options", "InvNum", ""))
    End Sub

    <Fact>
    Public Sub OptionsCancelAnsweredNoStaysOpen()
        Using modal As New Modal(DialogResult.No, DialogResult.Yes)
            ' The first Cancel is answered No and keeps the form open; the second is answered Yes
            ' and closes it on click 2, after two prompts.
            Assert.Equal(2, OptionsClosedBy(modal, Function(f) f.gbtCancel, Function(f) f.gbtCancel))
            Assert.Equal(2, modal.Texts.Count)
        End Using
    End Sub

    <Fact>
    Public Sub PasswordSetInOptionsIsRequiredAndAWrongOneRefused()
        Dim frm As New cyvatia.frmPricing
        frm.Show()
        Dim optionsShown As Integer
        Using modal As New Modal()
            ' With no password set yet, Options opens directly and its set-password button takes
            ' this form.
            modal.OnForm(Of cyvatia.frmSetPW)(Sub(f)
                                                  f.txtPW.Text = "FRAME42"
                                                  f.txtConfirm.Text = "FRAME42"
                                                  f.gbtOk.PerformClick()
                                              End Sub)
            modal.OnForm(Of cyvatia.frmOptions)(Sub(f)
                                                    optionsShown += 1
                                                    f.gbtSetPW.PerformClick()
                                                    f.Close()
                                                End Sub)
            frm.mtsOptions.PerformClick()
        End Using
        ' The password is stored under V4/Prog exactly as typed.
        Assert.Equal("FRAME42", xReg.GetSetting("V4", "Prog", "PW", ""))
        Using modal As New Modal()
            modal.OnForm(Of cyvatia.frmPassword)(Sub(f)
                                                     f.txtPW.Text = "WRONG99"
                                                     f.gbtOk.PerformClick()
                                                     ' After the refusal, Cancel leaves the password
                                                     ' form, so Options never opens and the count stays
                                                     ' at 1.
                                                     f.gbtCancel.PerformClick()
                                                 End Sub)
            modal.OnForm(Of cyvatia.frmOptions)(Sub(f)
                                                    optionsShown += 1
                                                    f.Close()
                                                End Sub)
            frm.mtsOptions.PerformClick()
            ' One message only: the refusal of the wrong password.
            Assert.Equal({"Password not recognised."}, modal.Texts)
        End Using
        Assert.Equal(1, optionsShown)
        Using modal As New Modal()
            modal.OnForm(Of cyvatia.frmPassword)(Sub(f)
                                                     f.txtPW.Text = "FRAME42"
                                                     f.gbtOk.PerformClick()
                                                 End Sub)
            modal.OnForm(Of cyvatia.frmOptions)(Sub(f)
                                                    optionsShown += 1
                                                    f.Close()
                                                End Sub)
            ' The right password opens Options, bringing the count to 2.
            frm.mtsOptions.PerformClick()
        End Using
        Assert.Equal(2, optionsShown)
    End Sub

    <Fact>
    Public Sub InvoiceDrawsTheLetterheadImage()
        File.Copy(Path.Combine(cyvatia.AppExe_Path(), "FirstValues/V3.mdb"), cyvatia.App_Path() & "V3.mdb", True)
        ' The row's InvNum of 7 matches intInvPrint set below, so the invoice prints this row.
        Call New cyvatia.cDatabase().SaveToDatabase("INSERT INTO WorkTickets (InvNum, CustID, Cost, MolID, Mount, Glass, Rebate, Description, DateCollected, DateReceived, Collected, Completed, Quantity, Mol2ID) " &
                          "VALUES (7, 2, 40, 'A102', 'None, ', 'None', '300 X 200Mm', 'PRINT', #2026,12,24#, #2026,12,17#, False, False, 1, '')")
        ' A plain yellow bitmap makes the letterhead easy to find on the page.
        Using b As New Bitmap(676, 111)
            Using g As Graphics = Graphics.FromImage(b)
                g.Clear(Color.Yellow)
            End Using
            b.Save(cyvatia.App_Path().TrimEnd("\"c) & "/letterhead.bmp")
        End Using
        xReg.SaveSetting("User", "Print", "LetterHeadImg", "true")
        cyvatia.intInvPrint = 7
        Dim f As New cyvatia.frmPrint
        ' The invoice that frmPrint's Print button prints, its page kept as an image.
        Dim doc As Printing.PrintDocument = CType(GetType(cyvatia.frmPrint).GetProperty("prtInv", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), Printing.PrintDocument)
        ' A PreviewPrintController draws the pages to images instead of sending them to a printer.
        doc.PrintController = New Printing.PreviewPrintController
        Using modal As New Modal()
            doc.Print()
            ' The print must finish without raising any message box.
            Assert.Empty(modal.Texts)
        End Using
        Dim page As Image = CType(doc.PrintController, Printing.PreviewPrintController).GetPreviewPageInfo()(0).Image
        Using shot As New Bitmap(page)
            ' The image is drawn from 43 pt across and 43 pt down.
            Assert.Equal(Color.Yellow.ToArgb(), shot.GetPixel(CInt(shot.Width * 100 / 827), CInt(shot.Height * 100 / 1169)).ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub BackupAtExitCopiesDatabaseValuesAndLetterhead()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "cyvatia-backup-test")
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Directory.CreateDirectory(folder)
        ' The file is not a real image; only its copy is checked.
        File.WriteAllText(cyvatia.App_Path().TrimEnd("\"c) & "/letterhead.bmp", "image")
        xReg.SaveSetting("V4", "Options", "Backup", folder)
        xReg.SaveSetting("User", "Print", "LetterHeadImg", "true")
        Dim ok As Boolean
        ' Backup reports its outcome through ok, passed by reference.
        cyvatia.Backup(ok)
        Assert.True(ok)
        ' An ordinal sort puts upper-case names before lower-case ones, so the letterhead file
        ' comes last.
        Assert.Equal({"User.xml", "V3.mdb", "letterhead.bmp"}, Directory.GetFiles(folder).Select(Function(p) Path.GetFileName(p)).OrderBy(Function(n) n, StringComparer.Ordinal))
        Directory.Delete(folder, True)
    End Sub

End Class
