' Renders the work tickets of invoice intInvPrint as an A4 PDF and saves a copy in the user's
' Documents folder. PDFControl loads the tickets and the customer through GetWTData, then calls
' PDFInvoicePage once for each block of seven tickets, and finally SavePDF writes the file. For
' each ticket, AssignWtData reloads the ticket rows and fills module-level strings that the
' drawing code reads next, so those fields always describe the last ticket assigned. Totals pass
' between calls in module fields: sngTotal holds one page's subtotal, sngDep1 collects deposits
' across pages, and intTotalJobs is set by InvoiceTotal.
Imports PdfSharp
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Imports System.IO
Module modPDFprint
    ''' <summary>
    ''' intPageNum feeds the page number in the invoice tag. intTotalJobs is the ticket count from
    ''' InvoiceTotal, and it is compared with the loop index to spot the final page.
    ''' </summary>
    Private intInv, intPageNum, intTotalJobs As Integer
    Private strName As String = ""
    Private strCust As String = ""
    Private strTel As String = ""
    Private strCustAd As String = ""
    Private strCustCity As String = ""
    Private strCustPc As String = ""
    Private strWt As String = ""
    Private strNumWT As String = ""
    Private strInvDate As String = ""
    Private strDesc As String = ""
    Private strRebate As String = ""
    Private strMol As String = ""
    Private strMol2 As String = ""
    Private strMount As String = ""
    Private strGlass As String = ""
    Private strPDFSund As String = ""
    Private strCost As String = ""
    Private strQuantity As String = ""
    Private strDateRec As String = ""
    Private strDateCollect As String = ""
    ''' <summary>
    ''' sngTotal is reset for each page and summed per ticket. sngVATfact is the tax share of a
    ''' tax-inclusive amount. sngDep1 collects deposits over all pages of one invoice.
    ''' </summary>
    Private sngTotal, sngVATfact, sngDep1 As Single
    Private xmlSetting As New xmlReg(True)
    'Inv page
    Private fntAddLarge As XFont
    Private fntHeader As XFont
    Private fntTitle As XFont
    Private fntBody As XFont
    Private fntBldBody As XFont
    Private fntBldAdd As XFont
    Private fntSm As XFont
    Private fntTot As XFont
    ''' <summary>
    ''' tblWT is loaded by GetWTData and loaded again on every AssignWtData call. tblCust holds the
    ''' single customer row, read from its first row.
    ''' </summary>
    Private tblWT, tblCust As DataTable


    ''' <summary>
    ''' Header and address fonts use the InvFont setting, while body, total and small fonts are
    ''' fixed to Arial. PDFsharp needs a global font resolver before any XFont is built, so one is
    ''' installed first, and only when none is set yet.
    ''' </summary>
    Private Sub GetFonts()
        Dim strFont As String = xmlSetting.GetSetting("User", "Options", "InvFont", "Arial")
        If Fonts.GlobalFontSettings.FontResolver Is Nothing Then Fonts.GlobalFontSettings.FontResolver = New SystemFontResolver

        fntAddLarge = New XFont(strFont, 16, XFontStyle.Bold)
        fntTitle = New XFont(strFont, 14, XFontStyle.Bold)
        fntBldAdd = New XFont(strFont, 12, XFontStyle.Bold)
        fntHeader = New XFont(strFont, 10, XFontStyle.Bold)
        fntTot = New XFont("Arial", 16, XFontStyle.Bold)

        fntBody = New XFont("Arial", 10, XFontStyle.Regular)
        fntBldBody = New XFont("Arial", 12, XFontStyle.Bold)
        fntSm = New XFont("Arial", 8, XFontStyle.Regular)
    End Sub

    ''' <summary>
    ''' Adds up the cost of every ticket on the invoice and, as a side effect, stores the ticket
    ''' count in intTotalJobs. If the query gives no table, both are 0.
    ''' </summary>
    Private Function InvoiceTotal(ByVal invnum As Integer) As Single
        Dim db As New cDatabase
        Dim dt As DataTable
        Dim sngSum As Single
        Dim i As Integer

        dt = db.sqlSelect("SELECT cost FROM worktickets WHERE invnum = " & invnum & "")
        If Not dt Is Nothing Then
            For i = 0 To dt.Rows.Count - 1
                sngSum = sngSum + CSng(dt.Rows(i)("cost"))
            Next
            InvoiceTotal = sngSum
            intTotalJobs = dt.Rows.Count
        Else
            InvoiceTotal = 0
            intTotalJobs = 0
        End If
    End Function

    ''' <summary>
    ''' Loads all tickets of the invoice in ticket ID order, then loads the customer named by the
    ''' first ticket's CustID.
    ''' </summary>
    Private Sub GetWTData()
        Dim db As New cDatabase

        tblWT = db.sqlSelect("SELECT * FROM WorkTickets WHERE InvNum =" & intInvPrint & " ORDER BY WorkTicketID")
        If Not tblWT Is Nothing Then
            AssignCustData(CInt(tblWT.Rows(0)("CustID")))
        End If

    End Sub

    ''' <summary>
    ''' Builds the customer line as "Title FirstName Name (Id.n)". The phone, street, city and
    ''' postcode fields stay empty when their column is DBNull, so the page skips drawing them.
    ''' </summary>
    Private Sub AssignCustData(ByVal id As Integer)
        Dim db As New cDatabase

        tblCust = db.sqlSelect("SELECT * FROM Customers WHERE CustID =" & id & "")
        If Not tblCust Is Nothing Then
            With tblCust
                strCust = .Rows(0)("Title").ToString & " " & .Rows(0)("FirstName").ToString & " " & .Rows(0)("Name").ToString & " (Id." & .Rows(0)("CustID").ToString & ")"
                strTel = ""
                If Not IsDBNull(.Rows(0)("PhoneNumber")) Then strTel = .Rows(0)("PhoneNumber").ToString
                If Not IsDBNull(.Rows(0)("StreetAddress")) Then
                    strCustAd = .Rows(0)("StreetAddress").ToString
                Else
                    strCustAd = ""
                End If
                strCustCity = ""
                strCustPc = ""
                If Not IsDBNull(.Rows(0)("City")) Then strCustCity = .Rows(0)("City").ToString
                If Not IsDBNull(.Rows(0)("PostCode")) Then strCustPc = .Rows(0)("PostCode").ToString
            End With
        End If
    End Sub

    ''' <summary>
    ''' Reloads the invoice's tickets and copies row currentRow into the module fields used for
    ''' drawing. strNumWT shows the position, e.g. "3/10" for row 2 of 10.
    ''' </summary>
    Private Sub AssignWtData(ByVal currentRow As Integer)
        Dim db As New cDatabase
        Dim sngDep As Single
        Dim dtDateRec, dtDateCol As Date
        tblWT = db.sqlSelect("SELECT * FROM WorkTickets WHERE InvNum =" & intInvPrint & " ORDER BY WorkTicketID")
        If Not tblWT Is Nothing Then
            With tblWT
                'assign values here
                strWt = "Work Ticket Num. - " & .Rows(currentRow)("WorkTicketID")
                strNumWT = (currentRow + 1) & "/" & .Rows.Count
                dtDateCol = .Rows(currentRow)("DateCollected")
                strDateCollect = "For Collection on " & dtDateCol.ToShortDateString
                strDesc = .Rows(currentRow)("Description").ToString

                dtDateRec = .Rows(currentRow)("DateReceived")
                strDateRec = "Received " & dtDateRec.ToShortDateString
                strQuantity = "Quantity " & .Rows(currentRow)("Quantity").ToString

                ' The moulding is shown as absent when MolID equals the ID returned by
                ' SpecialRecords.GetZeroID.
                If SpecialRecords.GetZeroID() = .Rows(currentRow)("MolID").ToString Then
                    strMol = "No Moulding"
                Else
                    strMol = "Mol.ID - " & .Rows(currentRow)("MolID").ToString
                End If

                If Trim(.Rows(currentRow)("Mol2ID").ToString) <> "" Then
                    strMol2 = "Inner Mol.ID - " & .Rows(currentRow)("Mol2ID").ToString
                Else
                    strMol2 = ""
                End If

                strRebate = .Rows(currentRow)("Rebate").ToString
                strMount = .Rows(currentRow)("Mount").ToString
                ' The Mount text "None, " and the Glass text "None" are swapped for readable
                ' labels. The page checks these exact labels later to choose its layout.
                If strMount = "None, " Then
                    strMount = "No Mount"
                End If

                strGlass = .Rows(currentRow)("Glass").ToString
                If strGlass = "None" Then
                    strGlass = "No Glass"
                End If

                strPDFSund = .Rows(currentRow)("Other").ToString

                ' A null deposit counts as 0, and a deposit of -1 is left out of the running sum.
                ' sngDep1 is not reset here, so it keeps growing across pages until PDFControl or
                ' the final page clears it.
                If IsDBNull(.Rows(currentRow)("Deposit")) Then
                    sngDep = 0
                Else
                    sngDep = .Rows(currentRow)("Deposit")
                End If
                If sngDep <> -1 Then sngDep1 = sngDep1 + sngDep

                ' FormatCurrency with -1 digits uses the regional number of decimals, with a
                ' leading zero and no parentheses for negative numbers. Val reads the leading
                ' number of the cost text for the page subtotal.
                strCost = FormatCurrency(.Rows(currentRow)("Cost"), -1, TriState.True, TriState.False, TriState.UseDefault)
                sngTotal = sngTotal + CSng(Val(.Rows(currentRow)("Cost")))

            End With
        End If

    End Sub

    ' ******* PATTERN FOR WRITING PDF FILE ***********
    Public Sub PDFControl()
        ' The page number and deposit sum are reset here, before any page is drawn, so each
        ' invoice starts from zero.
        Dim pdfInvoice As New PdfDocument
        Dim i As Integer
        intPageNum = 1
        sngDep1 = 0

        Cursor.Current = Cursors.WaitCursor
        GetWTData()
        If tblCust Is Nothing = True Or tblWT Is Nothing = True Then
            Cursor.Current = Cursors.Default
            MsgBox("Unable to get data for PDF.", MsgBoxStyle.Exclamation, "Oops!")
            Exit Sub
        End If
        ' ********* one page for each 7 wt tickets *************
        For i = 0 To tblWT.Rows.Count - 1 Step 7
            ' Pages start at rows 0, 7, 14, and so on. Ten tickets give two pages, starting at
            ' rows 0 and 7.
            PDFInvoicePage(pdfInvoice, i)
        Next
        Cursor.Current = Cursors.Default

        SavePDF(pdfInvoice)
    End Sub

    ''' <summary>
    ''' Draws one page: a heading, the customer block, up to seven ticket rows, a deposit line, a
    ''' total or subtotal, and the footer. i is passed ByVal, so moving it through the ticket loop
    ''' does not change the caller's step.
    ''' </summary>
    Private Sub PDFInvoicePage(ByRef pdfInv As PdfDocument, ByVal i As Integer)
        Dim pdfPage As PdfPage = pdfInv.AddPage
        Dim gfxP As XGraphics = XGraphics.FromPdfPage(pdfPage)

        pdfPage.Orientation = PageOrientation.Portrait
        pdfPage.Size = PageSize.A4

        ' Every coordinate is multiplied by this factor. Assigning the result to an Integer rounds
        ' it, e.g. x = 60 × 0.72 = 43.2, which becomes 43.
        Dim mmCorrection As Decimal = 0.72D
        Dim lngHeaderCol As Long
        Dim sngInvTot As Single

        Dim xBrush As XBrush

        Dim x, xDesc, xMount, xQuant, xCost As Integer
        Dim yDetail, FinalItem As Integer
        Dim FooterText, strAdd1, strAdd2, strPostcode, strDate, strTag, strTown, strTelNum, strVATNum As String
        Dim blnLetterhead, blnLetterheadImg As Boolean
        Dim strLetterHeadImg As String

        Dim imgImage As XImage
        'assign values for later use...
        strAdd1 = ""
        strAdd2 = ""
        strPostcode = ""
        strTown = ""
        strTelNum = ""
        strVATNum = ""
        strTag = "Invoice Num. - " & intInvPrint & " (page " & intPageNum & ")"
        strDate = "Date - " & Now.ToShortDateString

        blnLetterhead = Common.xSetting.GetSetting("User", "Options", "Letterhead", "false")
        blnLetterheadImg = Common.xSetting.GetSetting("User", "Print", "LetterHeadImg", "false")
        ' The subtotal restarts on every page, so the "Sub total" line covers only the tickets on
        ' this page.
        sngTotal = 0

        ' left margin
        x = 60 * mmCorrection
        ' x for work ticket details
        xDesc = x + 180 * mmCorrection
        xMount = x + 290 * mmCorrection
        xQuant = x + 490 * mmCorrection
        xCost = x + 640 * mmCorrection
        ' y for detail of first work ticket
        yDetail = 350 * mmCorrection

        GetAddress(strName, strAdd1, strAdd2, strTown, strPostcode, strTelNum)
        ' A phone value of just "Tel. " carries no number, so it is dropped.
        If strTelNum = "Tel. " Then strTelNum = ""
        If TaxReg() Then
            strVATNum = Common.xSetting.GetSetting("User", "Options", "VATNum", "")
            TaxPercent(sngVATfact)
            strVATNum = Tax() & " num. " & strVATNum
            ' These two lines turn a percentage rate into the tax share of a tax-inclusive total.
            ' For example, 20 becomes 0.2, then 0.2 / 1.2 ≈ 0.1667, so a total of 120 shows tax of
            ' 20.
            sngVATfact = sngVATfact / 100
            sngVATfact = sngVATfact / (1 + sngVATfact)
        End If
        GetFonts()
        ' With neither letterhead option set, the business name and address are drawn in the saved
        ' header colour, which defaults to blue. Otherwise the page is treated as pre-printed, or
        ' an image is used instead.
        If Not blnLetterhead And Not blnLetterheadImg Then
            lngHeaderCol = Common.xSetting.GetSetting("User", "Options", "HeaderCol", Color.Blue.ToArgb)
            xBrush = New XSolidBrush(XColor.FromArgb(CInt(lngHeaderCol)))
            ' ********* Inv heading ********
            With gfxP
                .DrawString(strName, fntAddLarge, xBrush, x, 65 * mmCorrection)
                ' With no second address line, the first line and the town move down to 95 and 110
                ' so the block stays close to the postcode at 130.
                If strAdd2 = "" Then
                    .DrawString(strAdd1, fntBody, xBrush, x, 95 * mmCorrection)
                    .DrawString(strTown, fntBody, xBrush, x, 110 * mmCorrection)
                Else
                    .DrawString(strAdd1, fntBody, xBrush, x, 85 * mmCorrection)
                    .DrawString(strAdd2, fntBody, xBrush, x, 100 * mmCorrection)
                    .DrawString(strTown, fntBody, xBrush, x, 115 * mmCorrection)
                End If
                .DrawString(strPostcode, fntBody, xBrush, x, 130 * mmCorrection)
                .DrawString(strTelNum, fntBldAdd, xBrush, 630 * mmCorrection, 65 * mmCorrection)
                .DrawString(strVATNum, fntBldBody, XBrushes.Black, 600 * mmCorrection, 155 * mmCorrection)
                .DrawLine(XPens.Black, x, 170 * mmCorrection, 780 * mmCorrection, 170 * mmCorrection)
                .DrawString(strTag, fntBldBody, XBrushes.Black, 285 * mmCorrection, 270 * mmCorrection)
            End With
            ' *******************************************
        Else
            With gfxP
                If blnLetterheadImg Then
                    strLetterHeadImg = App_Path() & "letterhead.bmp"

                    ' If the image file is missing, the user gets a message and the page is still
                    ' produced without it.
                    If Not File.Exists(strLetterHeadImg) Then
                        MsgBox("Unable to find Letterhead image." & vbCrLf _
                        & "Invoice will be printed without Heading Image.", MsgBoxStyle.Exclamation, "Check file path")

                    Else
                        imgImage = XImage.FromFile(strLetterHeadImg)
                        .DrawImage(imgImage, x, 60 * mmCorrection)
                        imgImage.Dispose()
                    End If
                End If
                ' In letterhead mode the tax number is drawn lower (210 instead of 155) to leave
                ' room for the letterhead.
                .DrawString(strVATNum, fntBldBody, XBrushes.Black, 600 * mmCorrection, 210 * mmCorrection)
                .DrawString(strTag, fntBldBody, XBrushes.Black, 285 * mmCorrection, 270 * mmCorrection)
            End With
        End If
        ' Customer Heading
        With gfxP
            .DrawString(strCust, fntBody, XBrushes.Black, x, 210 * mmCorrection)
            If strTel <> "" Then .DrawString(strTel, fntBody, XBrushes.Black, xMount + 50 * mmCorrection, 210 * mmCorrection)
            If strCustAd <> "" Then .DrawString(strCustAd, fntBody, XBrushes.Black, x, 230 * mmCorrection)
            If strCustCity <> "" Then .DrawString(strCustCity, fntBody, XBrushes.Black, x, 250 * mmCorrection)
            If strCustPc <> "" Then .DrawString(strCustPc, fntBody, XBrushes.Black, x, 270 * mmCorrection)
        End With
        ' Details for each WT
        If i + 6 < tblWT.Rows.Count - 1 Then FinalItem = i + 6 Else FinalItem = tblWT.Rows.Count - 1
        For i = i To FinalItem
            AssignWtData(i)
            With gfxP
                .DrawString(strDateRec, fntBody, XBrushes.Black, 620 * mmCorrection, 250 * mmCorrection)
                Dim strMount2 As String = ""
                ' Mount text longer than 20 characters is shown as its first 24 characters plus "
                ' ....".
                If Len(strMount) > 20 Then
                    strMount2 = Mid(strMount, 1, 24) & " ...."
                Else
                    strMount2 = strMount
                End If

                .DrawString(strWt, fntBody, XBrushes.Black, x, yDetail)
                .DrawString(strDesc, fntBody, XBrushes.Black, 270 * mmCorrection, yDetail)
                .DrawString(strQuantity, fntBody, XBrushes.Black, xQuant, yDetail)
                yDetail = yDetail + CInt(25 * mmCorrection)
                .DrawString(strRebate, fntBody, XBrushes.Black, x, yDetail)

                ' A ticket with no moulding, no mount and no glass shows its sundries text in the
                ' mount column instead of mount and glass.
                If strMol = "No Moulding" And strMount2 = "No Mount" And strGlass = "No Glass" Then
                    .DrawString(strMol, fntBody, XBrushes.Black, xDesc - 15 * mmCorrection, yDetail)
                    .DrawString(strPDFSund, fntBody, XBrushes.Black, xMount + 10 * mmCorrection, yDetail)
                    .DrawString(strCost, fntBody, XBrushes.Black, xCost, yDetail)
                Else
                    .DrawString(strMol, fntBody, XBrushes.Black, xDesc - 15 * mmCorrection, yDetail)
                    If strMol2 <> "" Then .DrawString(strMol2, fntBody, XBrushes.Black, xDesc - 15 * mmCorrection, yDetail + 15)
                    .DrawString(strMount2, fntBody, XBrushes.Black, xMount + 5 * mmCorrection, yDetail)
                    .DrawString(strGlass, fntBody, XBrushes.Black, xQuant, yDetail)
                    .DrawString(strCost, fntBody, XBrushes.Black, xCost, yDetail)
                End If
            End With

            yDetail = yDetail + CInt(50 * mmCorrection)
        Next i

        sngInvTot = InvoiceTotal(intInvPrint)
        ' sngDep1 holds the deposits of this page and the earlier pages. The amount to pay
        ' subtracts it from the whole invoice total.
        If sngDep1 <> 0 Then
            Dim sngNewPayment As Single
            Dim strOwed, strDep2 As String
            strDep2 = ""
            ' For example, an invoice total of 150 with deposits of 40 so far shows "to pay" as
            ' 110.
            sngNewPayment = sngInvTot - sngDep1
            strOwed = FormatCurrency(sngNewPayment, 2, TriState.True, TriState.False, TriState.UseDefault)
            strDep2 = FormatCurrency(sngDep1, -1, TriState.True, TriState.False, TriState.UseDefault)

            gfxP.DrawString("Deposit paid " & strDep2 & " (to pay - " & strOwed & ").", fntBldBody, XBrushes.Red, x, 925 * mmCorrection)
        End If

        ' After the loop, i is one past the last row. It equals the ticket count only on the final
        ' page, e.g. 10 after rows 7–9 of ten. Only that page shows the grand total, tax and
        ' discount, while earlier pages show their own subtotal.
        If intTotalJobs = i Then
            gfxP.DrawString("Total - " & FormatCurrency(sngInvTot, -1, TriState.True, TriState.False, TriState.UseDefault), fntTot, XBrushes.Black, 590 * mmCorrection, 950 * mmCorrection)
            If strVATNum <> "" Then gfxP.DrawString("(" & Tax() & " amount - " & FormatCurrency(sngInvTot * sngVATfact, -1, TriState.True, TriState.False, TriState.UseDefault) & ")", fntBldBody, XBrushes.Black, x, 950 * mmCorrection)
            If sngTotalDisc <> 0 Then gfxP.DrawString("Inc. total discount of " & FormatCurrency(sngTotalDisc, -1, TriState.True, TriState.False, TriState.UseDefault), fntBody, XBrushes.Blue, 565 * mmCorrection, 869 * mmCorrection)
        Else
            gfxP.DrawString("Sub total - " & FormatCurrency(sngTotal, -1, TriState.True, TriState.False, TriState.UseDefault), fntBody, XBrushes.Black, 590 * mmCorrection, 950 * mmCorrection)
            gfxP.DrawString("(This page)", fntBody, XBrushes.Black, 590 * mmCorrection, 920 * mmCorrection)
        End If
        '*******************************************************************************
        ' *********** BOTTOM INFO IS PRINTED HERE *************
        FooterText = Common.xSetting.GetSetting("User", "Options", "Footer", "Default")

        ' An empty footer setting prints nothing. "Default", in any letter case, prints the
        ' collection date and a note. Any other text is appended after them. strDateCollect comes
        ' from the last ticket drawn on this page.
        Select Case UCase(FooterText)
            Case ""
                FooterText = ""
            Case "DEFAULT"
                FooterText = strDateCollect & StrDup(20, " ") & "(Please check first.)"
            Case Else
                FooterText = strDateCollect & " (Please check first.)  " & FooterText
        End Select

        With gfxP
            .DrawLine(XPens.Black, x, 1020 * mmCorrection, 780 * mmCorrection, 1020 * mmCorrection)
            .DrawString(FooterText, fntBody, XBrushes.Blue, x, 1040 * mmCorrection)
            .DrawString("(Printed " & strDate & ")", fntSm, XBrushes.Gray, x, 1060 * mmCorrection)
            ' The graphics object is disposed once the page is finished, because each page gets
            ' its own XGraphics.
            .Dispose()
        End With
        intPageNum = intPageNum + 1
        ' Discount and deposit are cleared after the final page, so they only count toward this
        ' invoice.
        If intTotalJobs = i Then
            sngTotalDisc = 0
            sngDep1 = 0
        End If

    End Sub


    ''' <summary>
    ''' Saves to a CYVATIA_Inv_Copies folder under My Documents, creating it if needed, and names
    ''' the file after the invoice number, replacing any earlier copy. The save and the optional
    ''' open share one Try, so a failure in either shows an error message.
    ''' </summary>
    Private Sub SavePDF(ByVal doc As PdfDocument)
        Dim strDirectory As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\CYVATIA_Inv_Copies"
        Dim strPDFSaveFile As String
        Dim strFileName As String = "Invoice - " & intInvPrint & ".pdf"

        If Not Directory.Exists(strDirectory) Then
            Directory.CreateDirectory(strDirectory)
        End If

        strPDFSaveFile = strDirectory & "\" & strFileName

        Try
            doc.Save(strPDFSaveFile)

            ' "No" is the default button. Choosing "Yes" starts a process with the PDF path, which
            ' opens it in the program linked to PDF files.
            Select Case MsgBox("Copy of Invoice has been saved in " & strDirectory & vbCrLf & "View PDF?" _
                , MsgBoxStyle.Information Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, strFileName)
                Case MsgBoxResult.Yes
                    Dim pdfProcess As New System.Diagnostics.Process
                    pdfProcess.StartInfo.WindowStyle = ProcessWindowStyle.Normal
                    pdfProcess.StartInfo.FileName = strPDFSaveFile
                    pdfProcess.Start()
            End Select
        Catch ex As Exception
            MsgBox("Problem saving " & strFileName & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Oops!")
        End Try
    End Sub

End Module
