''' <summary>
''' The Basic screen. It opens only with a Basic code, so the tests begin at the form,
''' shown as on a first start that loads the sample database.
''' </summary>
Public Class BasicTests
    Inherits ProgramTest

    ''' <summary>
    ''' Settings are written and read through the program's own xmlReg, so the values a test sets or
    ''' checks are the ones the screens see.
    ''' </summary>
    Private ReadOnly xReg As New cyvatia.xmlReg(True)
    ''' <summary>
    ''' Field initializers run before the constructor body, so this captures the thread's culture
    ''' before New switches it to en-GB, and Dispose can put it back for the next test.
    ''' </summary>
    Private ReadOnly culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture

    ''' <summary>A UK shop: pounds and dd/MM/yyyy.</summary>
    Public Sub New()
        ' The expected texts depend on this culture: "£97.10" and "£31.50" need the pound sign,
        ' and the short dates need day-first order.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
    End Sub

    Public Overrides Sub Dispose()
        MyBase.Dispose()
        ' The base teardown runs first and the culture is restored last, so that teardown still
        ' runs under en-GB.
        Threading.Thread.CurrentThread.CurrentCulture = culture
    End Sub

    ''' <summary>
    ''' The form is shown while a Modal answers Yes to any dialog that loading raises. DoEvents lets
    ''' the messages queued by Show run while that answer is still in force, and the Modal is
    ''' disposed before the test starts its own.
    ''' </summary>
    Private Function BasicScreen() As cyvatia.Basic
        Dim b As New cyvatia.Basic
        Using modal As New Modal(DialogResult.Yes)
            b.Show()
            Application.DoEvents()
        End Using
        Return b
    End Function

    <Fact>
    Public Sub BasicPricesAFrameShowsItsBreakdownPrintsAndPreviewsTheQuote()
        ' The footer is a fresh GUID-based marker, and PrintedText is given the same marker to
        ' pick out the quote from this run.
        Dim marker As String = "Basic quote " & Guid.NewGuid().ToString("N").ToUpper()
        Dim b As cyvatia.Basic = BasicScreen()
        xReg.SaveSetting("User", "Options", "Footer", marker)
        b.txtX.Text = "12" : b.txtY.Text = "16"
        b.txtMoulding.Text = "A101"
        b.cboMount.SelectedItem = "Single mount"
        b.nudMargin.Value = 2
        b.cboGlass.SelectedItem = "Float glass"
        b.gbtPrice.PerformClick()
        Assert.Equal("£97.10", b.txtPrice.Text)
        Dim breakdown As String = ""
        ' A Modal with no fixed answers only runs the OnForm handlers. Each handler reads what it
        ' needs and closes its form, so the menu click that opened the form returns.
        Using modal As New Modal()
            modal.OnForm(Of cyvatia.Breakdown)(Sub(f)
                                                  breakdown = f.lblBreakdown.Text & f.lblQuantity.Text
                                                  f.Close()
                                              End Sub)
            b.mnuQuantity.PerformClick()
            b.mnuQuote.PerformClick()
            Dim printer As String = ""
            Dim page As Bitmap = Nothing
            ' The printer button is found by its name among the ToolStrip items, and Single makes
            ' the test fail if there is no such button or more than one.
            modal.OnForm(Of cyvatia.MyPrintPreviewDialogWithPrinterSelect)(Sub(f)
                                                                              printer = f.Controls.OfType(Of ToolStrip)().SelectMany(Function(t) t.Items.Cast(Of ToolStripItem)()).Single(Function(i) i.Name = "btPrinter").Text
                                                                              ' As Mono's preview renders its pages.
                                                                              Dim preview As New Printing.PreviewPrintController
                                                                              ' The preview controller is wrapped so printing goes
                                                                              ' through the status dialog as usual, but the pages
                                                                              ' are drawn into images that can be inspected after
                                                                              ' Print returns.
                                                                              f.Document.PrintController = New PrintControllerWithStatusDialog(preview)
                                                                              f.Document.Print()
                                                                              page = CType(preview.GetPreviewPageInfo()(0).Image, Bitmap)
                                                                              f.Close()
                                                                          End Sub)
            b.Button1.PerformClick()
            Assert.Equal("Choose Printer", printer)
            ' No message boxes were shown while the breakdown and the quote were produced.
            Assert.Empty(modal.Texts)
            ' The notes (blue, at the left) lie below the footer line (the lowest dark row across the middle), as on paper.
            Dim lineY As Integer = Enumerable.Range(0, page.Height).Last(Function(y) page.GetPixel(page.Width \ 2, y).GetBrightness() < 0.3)
            ' notesY is the lowest row with a strongly blue pixel (blue above 150, red below 100)
            ' in the left quarter of the page.
            Dim notesY As Integer = Enumerable.Range(0, page.Height).Last(Function(y) Enumerable.Range(0, page.Width \ 4).Any(Function(x) page.GetPixel(x, y).B > 150 AndAlso page.GetPixel(x, y).R < 100))
            ' The notes must fall no more than a twentieth of the page height below the line,
            ' which is 55 rows on a page 1100 pixels high.
            Assert.InRange(notesY, lineY, lineY + page.Height \ 20)
        End Using
        Assert.Contains("Frame -  £34.63", breakdown)
        Assert.Contains("At least 2.19 metres of moulding", breakdown)
        Assert.Equal("3", xReg.GetSetting("V4", "Quotes", "Num"))
        Dim quote As String = PrintedText(marker)
        Assert.Contains("Quotation - 1", quote)
        ' A 12 x 16 picture with a 2-inch margin on each side gives 12 + 2 + 2 = 16 by 16 + 2 + 2
        ' = 20.
        Assert.Contains("Rebate size - 16 x 20 Inches", quote)
        Assert.Contains("Price - £97.10", quote)
    End Sub

    <Fact>
    Public Sub BasicMenusOpenMouldingLengthsAboutHelpAndVideos()
        Dim b As cyvatia.Basic = BasicScreen()
        Dim total As String = "", about As String = ""
        Using modal As New Modal()
            modal.OnForm(Of cyvatia.frmMolLengths)(Sub(f)
                                                      f.txtMolLength.Text = "A101"
                                                      f.txtQuan.Text = "3"
                                                      f.gbtCost.PerformClick()
                                                      total = f.txtTotal.Text
                                                      f.gbtClose.PerformClick()
                                                  End Sub)
            b.mnuMolLengths.PerformClick()
            modal.OnForm(Of cyvatia.frmMessage)(Sub(f)
                                                   about = f.lblMessage.Text
                                                   f.gbtOk.PerformClick()
                                               End Sub)
            b.mnuAbout.PerformClick()
            b.mnuHelp.PerformClick()
            b.mnuGivePrices.PerformClick()
            Assert.Empty(modal.Texts)
        End Using
        ' The sample's lengths markup (2.5) times £3.50 a metre, three metres, with 20% VAT.
        Assert.Equal("£31.50", total)
        Assert.Contains("Basic", about)
        Dim log As String = Environment.GetEnvironmentVariable("CYVATIA_OPENED_LOG")
        For i As Integer = 1 To 50
            If File.Exists(log) AndAlso File.ReadAllLines(log).Length >= 2 Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Dim opened() As String = File.ReadAllLines(log)
        ' Paths may be logged with backslashes, so they are normalised before the ending is
        ' compared.
        Assert.Contains(opened, Function(l) l.Replace("\", "/").EndsWith("/HelpFiles/OBVITEC4basicHelp.pdf"))
        Assert.Contains(opened, Function(l) l.Replace("\", "/").EndsWith("/HowTo/OBVITEC4BasicPricing.mp4"))
    End Sub

    <Fact>
    Public Sub BasicExitGivesTheSessionSummaryAndBacksUpToTheChosenFolder()
        Dim b As cyvatia.Basic = BasicScreen()
        Dim backup As String = Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments, "Backup")
        Directory.CreateDirectory(backup)
        xReg.SaveSetting("V4", "Options", "Backup", backup)
        b.txtX.Text = "10" : b.txtY.Text = "8" : b.txtMoulding.Text = "A102"
        b.gbtPrice.PerformClick()
        ' No to the first exit keeps the screen and counts nothing; the second is answered Yes.
        Using modal As New Modal(DialogResult.No, DialogResult.Yes)
            b.mnuExit.PerformClick()
            b.mnuExit.PerformClick()
            ' Each exit click shows one message. The second is the one answered Yes, and it
            ' carries the session summary.
            Assert.Equal(2, modal.Texts.Count)
            Assert.StartsWith("One price was issued during this session (1 in total).", modal.Texts.Last())
        End Using
        Assert.False(b.Visible)
        ' The backup folder now holds a copy of the database file and a byte-for-byte copy of
        ' User.xml.
        Assert.True(File.Exists(Path.Combine(backup, "V3.mdb")))
        Assert.Equal(File.ReadAllText(cyvatia.App_Path() & "User.xml"), File.ReadAllText(Path.Combine(backup, "User.xml")))
        Assert.Equal("1", xReg.GetSetting("V4", "Prog", "Stat"))
    End Sub

    <Fact>
    Public Sub WholePoundsRoundsUpOnlyAPriceWithPence()
        xReg.SaveSetting("User", "Options", "WholePounds", "True")
        ' With WholePounds on, 12.3 rounds up to 13, and 13.0, which has no pence, stays 13.
        Assert.Equal({13.0F, 13.0F}, {cyvatia.WholePounds(12.3F), cyvatia.WholePounds(13.0F)})
    End Sub

    <Fact>
    Public Sub BasicRemovingADescribedExtraCostTakesItOffThePrice()
        Dim b As cyvatia.Basic = BasicScreen()
        b.txtX.Text = "12" : b.txtY.Text = "16" : b.txtMoulding.Text = "A101"
        b.gbtPrice.PerformClick()
        Dim before As String = b.txtPrice.Text
        Using modal As New Modal()
            modal.OnForm(Of cyvatia.frmExCost)(Sub(f)
                                                  f.txtExCost.Text = "5"
                                                  f.txtReason.Text = "Fillet"
                                                  f.gbtOk.PerformClick()
                                              End Sub)
            b.cboSundries.SelectedItem = "Extra Cost"
            ' SundriesList is called directly with the combo and the list. Picking "Extra Cost"
            ' opens frmExCost, where the handler enters £5 for "Fillet".
            cyvatia.SundriesList(b.cboSundries, b.lstSundries)
        End Using
        b.gbtPrice.PerformClick()
        Assert.NotEqual(before, b.txtPrice.Text)
        b.lstSundries.SelectedIndex = 0
        ' The double-click handler is not public, so it is invoked through reflection with a
        ' left-button, two-click event on the selected first item. This removes the extra cost,
        ' and the price then returns to its earlier value.
        GetType(cyvatia.Basic).GetMethod("lstSundries_MouseDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(b, {b.lstSundries, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0)})
        b.gbtPrice.PerformClick()
        Assert.Equal(before, b.txtPrice.Text)
    End Sub

    <Fact>
    Public Sub BasicOptionsCancelAnsweredNoKeepsTheFormOpen()
        Dim b As cyvatia.Basic = BasicScreen()
        Dim openAfterNo As Boolean
        Using modal As New Modal(DialogResult.No)
            modal.OnForm(Of cyvatia.frmBasicOptions)(Sub(f)
                                                        f.gbtCancel.PerformClick()
                                                        ' The timer fires 300 ms later, after the No to the
                                                        ' exit prompt has been handled. It disposes itself
                                                        ' first so it fires only once, then records whether
                                                        ' the form is still shown.
                                                        Dim t As New Timer With {.Interval = 300}
                                                        AddHandler t.Tick, Sub()
                                                                               t.Dispose()
                                                                               openAfterNo = f.Visible
                                                                               f.Close()
                                                                           End Sub
                                                        t.Start()
                                                    End Sub)
            b.mnuOptions.PerformClick()
            ' The prompt is matched exactly, leading and trailing spaces included.
            Assert.Equal({"  Exit? (changed values not saved)    "}, modal.Texts)
        End Using
        Assert.True(openAfterNo)
    End Sub

End Class
