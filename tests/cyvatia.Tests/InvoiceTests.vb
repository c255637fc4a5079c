''' <summary>
''' Work tickets saved from the Premier screen's invoice, and the invoice as PDF.
''' </summary>
Public Class InvoiceTests
    Inherits ProgramTest

    Private ReadOnly db As New cyvatia.cDatabase

    ''' <summary>
    ''' xUnit builds a new instance for each test. This copy therefore gives every test a fresh
    ''' sample database and user settings before it runs.
    ''' </summary>
    Public Sub New()
        ' The sample database and the labels that price it (FirstRun's "Yes").
        File.Copy(Path.Combine(cyvatia.AppExe_Path(), "FirstValues/V3.mdb"), cyvatia.App_Path() & "V3.mdb", True)
        File.Copy(Path.Combine(cyvatia.AppExe_Path(), "FirstValues/User.xml"), cyvatia.App_Path() & "User.xml", True)
    End Sub

    <Fact>
    Public Sub SavedJobsBecomeTicketsTakeStockAndMoveTheInvoiceNumber()
        Dim frm As New cyvatia.frmPricing
        Dim printed As Boolean
        ' Yes to FirstRun's sample database.
        Using modal As New Modal(DialogResult.Yes)
            ' The Yes answers FirstRun's question. Every later message box in this block gets OK.
            frm.Show()
            frm.txtX.Text = "10"
            frm.txtY.Text = "8"
            frm.txtMoulding.Text = "A101"
            ' Typed, as a user does; the next job must not keep it.
            frm.numFrame.Text = "2"
            frm.gbtPrice.PerformClick()
            ' Each OnForm is registered before the click that brings its dialog up. The Modal
            ' timer only handles forms that are open at one of its ticks.
            modal.OnForm(Of cyvatia.frmJobDescriptions)(Sub(f)
                                                            f.txtDescription.Text = "WEDDING"
                                                            f.txtJobNotes.Text = "Customer's own mount"
                                                            f.gbtOk.PerformClick()
                                                        End Sub)
            frm.gbtAdd.PerformClick()
            modal.OnForm(Of cyvatia.frmInvoiceCustomer)(Sub(f)
                                                            ' The customer picked here is expected back as the
                                                            ' ticket's CustID of 1.
                                                            f.cboSearch.Text = "Hartley Jane - 01947 600111, |Id 1"
                                                            f.gbtOk.PerformClick()
                                                        End Sub)
            modal.OnForm(Of cyvatia.frmPrint)(Sub(f)
                                                  ' The print dialog must show invoice 1 before the
                                                  ' save moves the number on. Cancel closes it without
                                                  ' printing.
                                                  printed = f.lblInvInfo.Text.StartsWith("Invoice Number 1")
                                                  f.gbtCancel.PerformClick()
                                              End Sub)
            frm.gbtSave.PerformClick()
        End Using
        Assert.True(printed)
        ' Single fails unless the save wrote exactly one ticket.
        Dim t As DataRow = db.sqlSelect("SELECT * FROM WorkTickets").Rows.Cast(Of DataRow).Single()
        Assert.Equal({"1", "1", "A101", "WEDDING", "2"}, {t("InvNum"), t("CustID"), t("MolID"), t("Description"), t("Quantity")}.Select(Function(v) v.ToString()))
        ' The ticket's collection date must match the program's shared datCollect.
        Assert.Equal(cyvatia.datCollect, CDate(t("DateCollected")))
        Assert.Equal("Customer's own mount", t("Notes"))
        ' Two 10 x 8 inch frames of a 20 mm moulding with 10% waste take 2.36 m of its 30.
        Dim m As DataRow = db.sqlSelect("SELECT Used, Stock FROM Mouldings WHERE MolID = 'A101'").Rows(0)
        ' Both columns are expected as whole numbers: 2 used, and 28 left of the 30 in stock.
        Assert.Equal({2, 28}, {CInt(m("Used")), CInt(m("Stock"))})
        ' The stored invoice number advances from 1 to 2 once the invoice is saved.
        Assert.Equal("2", New cyvatia.xmlReg(True).GetSetting("User", "Options", "InvNum", ""))
        Assert.Equal(1D, frm.numFrame.Value)
    End Sub

    <Fact>
    Public Sub InvoicePdfIsWrittenToMyDocumentsAndOffered()
        db.SaveToDatabase("INSERT INTO WorkTickets (InvNum, CustID, Cost, MolID, Mount, Glass, Rebate, Description, DateCollected, DateReceived, Collected, Completed, Quantity, Mol2ID) " &
                          "VALUES (7, 2, 40, 'A102', 'None, ', 'None', '300 X 200Mm', 'PRINT', #2026,12,24#, #2026,12,17#, False, False, 1, '')")
        ' intInvPrint chooses which invoice PDFControl writes.
        cyvatia.intInvPrint = 7
        Dim pdf As String = Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments, "CYVATIA_Inv_Copies", "Invoice - 7.pdf")
        ' The lines of this log are expected to include the path of each file the program opens.
        Dim log As String = Environment.GetEnvironmentVariable("CYVATIA_OPENED_LOG")
        Using modal As New Modal(DialogResult.Yes)
            cyvatia.PDFControl()
            ' The only message box is the saved-copy notice. Answering it Yes is what leads to the
            ' PDF being opened.
            Assert.Equal(1, modal.Texts.Count)
            Assert.StartsWith("Copy of Invoice has been saved in ", modal.Texts(0))
        End Using
        ' A PDF file begins with the %PDF header.
        Assert.StartsWith("%PDF", File.ReadAllText(pdf))
        ' Opening happens after PDFControl returns, so the log is polled for up to 50 × 100 ms = 5
        ' seconds.
        For i As Integer = 1 To 50
            If File.Exists(log) AndAlso File.ReadAllText(log).Contains("Invoice - 7.pdf") Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.Contains(pdf, File.ReadAllLines(log))
    End Sub

    <Fact>
    Public Sub InvoiceOverTwoPagesOwesItsTotalLessEveryDeposit()
        ' Eight tickets of 40: seven on the first page, one on the second, a deposit of 10 on each page.
        For t As Integer = 1 To 8
            ' Only tickets 1 and 8 get a deposit of 10; the others get -1. Worked: 8 × 40 = 320,
            ' less 10 + 10 = 300. Had -1 been subtracted too, the result would be 306 instead.
            db.SaveToDatabase("INSERT INTO WorkTickets (InvNum, CustID, Cost, MolID, Mount, Glass, Rebate, Description, DateCollected, DateReceived, Collected, Completed, Quantity, Mol2ID, Deposit) " &
                              "VALUES (7, 2, 40, 'A102', 'None, ', 'None', '300 X 200Mm', 'PRINT', #2026,12,24#, #2026,12,17#, False, False, 1, '', " & If(t = 1 Or t = 8, 10, -1) & ")")
        Next
        cyvatia.intInvPrint = 7
        Dim pdf As String = Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments, "CYVATIA_Inv_Copies", "Invoice - 7.pdf")
        ' No declines the offer to open the PDF.
        Using modal As New Modal(DialogResult.No)
            cyvatia.PDFControl()
        End Using
        ' Only page 2 is extracted (-f 2), and Shell waits for pdftotext to finish before the file
        ' is read.
        Shell("pdftotext -f 2 """ & pdf & """ """ & pdf & ".txt""", AppWinStyle.Hide, True)
        ' Two decimals, a leading zero and no parentheses for negatives, in the machine's currency
        ' format.
        Assert.Contains("(to pay - " & FormatCurrency(300, 2, TriState.True, TriState.False) & ")", File.ReadAllText(pdf & ".txt"))
    End Sub

    <Fact>
    Public Sub TicketsPreviewedThenPrintedReachThePrinter()
        ' Each ticket's description carries a marker, so its printed page can be found by that
        ' text.
        Dim marker As String = "PV" & Now.Ticks Mod 1000000
        db.SaveToDatabase("INSERT INTO WorkTickets (InvNum, CustID, Cost, MolID, Mount, Glass, Rebate, Description, DateCollected, DateReceived, Collected, Completed, Quantity, Mol2ID, Deposit) " &
                          "VALUES (7, 2, 40, 'A102', 'None, ', 'None', '300 X 200Mm', '" & marker & "', #2026,12,24#, #2026,12,17#, False, False, 1, '', 0)")
        ' A guest moulding's ticket orders none of it.
        db.SaveToDatabase("INSERT INTO WorkTickets (InvNum, CustID, Cost, MolID, Mount, Glass, Rebate, Description, DateCollected, DateReceived, Collected, Completed, Quantity, Mol2ID, Deposit) " &
                          "VALUES (7, 2, 40, 'GUEST', 'None, ', 'None', '300 X 200Mm', 'G" & marker & "', #2026,12,24#, #2026,12,17#, False, False, 1, '', 0)")
        cyvatia.intInvPrint = 7
        Dim f As New cyvatia.frmPrint
        ' The preview is closed once it has drawn the ticket.
        Dim doc As Printing.PrintDocument = CType(GetType(cyvatia.frmPrint).GetProperty("prtWT", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), Printing.PrintDocument)
        ' EndPrint also fires for the real print. By then no preview is open and nothing is
        ' closed.
        AddHandler doc.EndPrint, Sub(s, e)
                                     Dim preview As Form = Application.OpenForms.OfType(Of cyvatia.MyPrintPreviewDialogWithPrinterSelect)().FirstOrDefault()
                                     ' BeginInvoke defers the Close until the EndPrint handler has
                                     ' returned.
                                     If preview IsNot Nothing Then preview.BeginInvoke(New MethodInvoker(AddressOf preview.Close))
                                 End Sub
        Using modal As New Modal()
            f.Show()
            f.nudPrint.Text = "0"
            f.gbtPrevWt.PerformClick()
            f.gbtPrint.PerformClick()
            ' The preview and print ran without any message box.
            Assert.Empty(modal.Texts)
        End Using
        Assert.Contains(marker, PrintedText(marker))
        ' The GUEST ticket prints a need of 0 metres.
        Assert.Contains("0 + metres needed.", PrintedText("G" & marker))
    End Sub

End Class
