' Prints a one-page quote, keeps a flag saying the price is stale whenever a pricing input
' changes, and handles the moulding boxes, pence-style price entry and editing or deleting invoice
' jobs. The input handlers set blnChanged. The print and email handlers check it first: if it is
' set, they click gbtPrice and stop instead of sending an old price. Printing builds a new
' prtPremQuote document whose PrintPage handler draws the quote from the QuoteDetails strings and
' settings values. Shared form state includes blnChanged, the moulding captions, the currency
' entry buffer, arJobs (kept index-parallel with lstJobs items) and the invoice total label.
Partial Public Class frmPricing
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Both moulding boxes share these two fonts: 10 pt when the text is longer than six
    ''' characters, 12 pt otherwise. The form owns them and frees them only in its Disposed handler.
    ''' </summary>
    Private ReadOnly fntMolSmall As New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
    Private ReadOnly fntMolLarge As New Font("Microsoft Sans Serif", 12, FontStyle.Bold)

    ''' <summary>
    ''' Draws the whole quote on one page. The header comes in one of two layouts: drawn company
    ''' text when both letterhead settings are off, otherwise an optional bitmap with the tax number
    ''' and date moved lower. The detail lines then run down from a running Y position.
    ''' </summary>
    Private Sub prtPremQuote_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles prtPremQuote.PrintPage
        Dim blnLetterHead As Boolean
        Dim blnLetterImage As Boolean
        Dim strVatNum As String = ""
        Dim strVatNum2 As String = ""
        Dim sngVat As Single

        Dim decScale As Decimal
        Dim intLeftMargin, intLineY As Integer

        Dim strCompany, strAddLine1, strAddLine2, strTown, strPostcode, strPhone, strInvdate, strFooter As String
        Dim strRebate, strDiscount, strMolID, strQuantity, strYmm, strMount, strGlass, strSundry, strPrice As String
        Dim prnmol, prnmt As Font
        Dim prnneed, prnopt, prnhead, prnsub, prnstat As Font
        Dim prnprint As Font
        Dim strFont As String
        Dim strToday As String

        strCompany = ""
        strAddLine1 = ""
        strAddLine2 = ""
        strTown = ""
        strPostcode = ""
        strPhone = ""
        strDiscount = ""
        strInvdate = ""
        strRebate = ""
        strMolID = ""
        strQuantity = ""
        strYmm = ""
        strMount = ""
        strGlass = ""
        strSundry = ""
        strFooter = ""
        strPrice = ""
        strToday = ""

        ' All page positions scale by this factor. For example, intLeftMargin = 60 × 0.72 = 43.2,
        ' stored as 43, and intLineY = 320 × 0.72 = 230.4, stored as 230.
        decScale = 0.72D
        intLeftMargin = decScale * 60
        intLineY = decScale * 320 'space before start after margin

        ' Only the company name (18 pt) and the sub-lines (12 pt) use this user-chosen face; every
        ' other font is fixed Arial.
        strFont = xSetting.GetSetting("User", "Options", "InvFont", "Arial")
        prnprint = New Font(strFont, 18, FontStyle.Bold)
        prnneed = New Font("Arial", 18, FontStyle.Bold)

        prnopt = New Font("Arial", 10, FontStyle.Bold)
        prnhead = New Font("Arial", 14, FontStyle.Bold)
        prnmol = New Font("Arial", 10, FontStyle.Regular)
        prnmt = New Font("Arial", 12, FontStyle.Bold)
        prnsub = New Font(strFont, 12, FontStyle.Bold)
        prnstat = New Font("Arial", 8, FontStyle.Regular)

        'Reads Yes/No from Reg
        blnLetterHead = xSetting.GetSetting("User", "Options", "Letterhead", "false")
        ' The stored setting text is converted implicitly to Boolean, so it must read as
        ' True/False for the layout choice at the header branch to work.
        blnLetterImage = xSetting.GetSetting("User", "Print", "LetterHeadImg", "false")

        Dim intCol1 As Integer
        Dim col2, col3 As Integer
        Dim strpage As String

        strpage = xSetting.GetSetting("User", "Options", "QuoteTitle", "Quotation")


        'LINE UP COLLUMNS
        intCol1 = intLeftMargin + 180 * decScale
        col2 = intLeftMargin + 280 * decScale
        col3 = intLeftMargin + 490 * decScale
        Dim x As Integer
        x = intLeftMargin + 640 * decScale
        ' This same text is drawn at the top right and again in the grey "(Printed ...)" line at
        ' the page foot.
        strToday = "Date - " & Today.ToShortDateString

        'set point up to make units the same for printing or screen
        PointUnits(e.Graphics, prtPremQuote)

        'Get Company name and Address
        GetAddress(strCompany, strAddLine1, strAddLine2, strTown, strPostcode, strPhone)
        ' A phone value that is only the bare "Tel. " label counts as no number, so nothing is
        ' drawn in the phone position.
        If strPhone = "Tel. " Then strPhone = ""

        ' These eight strings, filled here, are the detail lines printed below. strPrice must
        ' convert to a number for the tax line worked out further down.
        QuoteDetails(strRebate, strMolID, strMount, strGlass, strSundry, strPrice, strQuantity, strDiscount)

        strVatNum = xSetting.GetSetting("User", "Options", "VATNum", "")
        If strVatNum <> "" Then
            strVatNum = "VAT num. " & strVatNum
            sngVat = Val(xSetting.GetSetting("User", "Percent", "Vat", "0"))
        End If
        ' An empty tax number leaves both tax strings empty, so neither header tax text nor the
        ' tax share under the total is drawn.
        strVatNum = xSetting.GetSetting("User", "Options", "VATNum", "")
        If strVatNum <> "" Then
            strVatNum = Tax() & " num. " & strVatNum
            'calculate percentage Price inc. vat for actual amount
            sngVat = Val(xSetting.GetSetting("User", "Percent", "Vat", "0"))
            ' Turns a percentage into the share of a tax-inclusive price. For example, 20 gives
            ' 0.2 / 1.2 = 0.1667, so a price of 120 shows a tax of 20.00.
            sngVat = sngVat / 100 / (1 + sngVat / 100)

            ' The formatting arguments force a leading zero before the decimal point and show
            ' negatives with a minus sign rather than brackets.
            strVatNum2 = "(" & Tax() & " - " & _
           FormatCurrency(sngVat * CSng(strPrice), , TriState.True, TriState.False) & ")"

        End If


        strFooter = xSetting.GetSetting("User", "Options", "Footer", "Default")
        ' "Default" is the marker for no footer, so an empty string is drawn at the foot.
        If strFooter = "Default" Then strFooter = ""

        'Printing Starts
        'Create Brush as used to read Letterhead Color from Registry
        Dim cp As Long
        Dim brushHead As Drawing.Brush

        ' The drawn header is used only when neither the plain-letterhead nor the letterhead-image
        ' option is on. Either option leaves the top of the page for the letterhead.
        If blnLetterHead = False And blnLetterImage = False Then
            ' The colour is stored as an ARGB integer; with no setting, the header is drawn in
            ' blue.
            cp = xSetting.GetSetting("User", "Options", "HeaderCol", Color.Blue.ToArgb)     'color
            'Set Color for Letterhead
            brushHead = New SolidBrush(Color.FromArgb(cp))
            'Print Header details
            With e.Graphics

                'Draw company heading on Page
                .DrawString(strCompany, prnprint, brushHead, intLeftMargin, 60 * decScale)
                .DrawString(strAddLine1, prnsub, brushHead, intLeftMargin, 90 * decScale)
                .DrawString(strTown, prnsub, brushHead, intLeftMargin, 110 * decScale)
                .DrawString(strPostcode, prnsub, brushHead, intLeftMargin, 130 * decScale)

                ' The phone sits in a right-hand column at x = 630 × 0.72 = 453.6, level with the
                ' company name.
                .DrawString(strPhone, prnsub, brushHead, 630 * decScale, 65 * decScale)
                brushHead.Dispose()

                'Tax number from Vat registry setting
                .DrawString(strVatNum, prnmt, Brushes.Black, 590 * decScale, 150 * decScale)
                'Date is at a line under
                .DrawString(strToday, prnmt, Brushes.Black, 630 * decScale, 200 * decScale)

                ' The rule under the header is at y = 180 × 0.72 = 129.6. The second rule, at 970
                ' × 0.72 = 698.4, sits just above the footer text.
                .DrawLine(Pens.Black, intLeftMargin, 180 * decScale, 780 * decScale, 180 * decScale)
                .DrawLine(Pens.Black, intLeftMargin, 970 * decScale, 780 * decScale, 970 * decScale)

                'Destination
                .DrawString(strInvdate, prnmt, Brushes.Black, 280 * decScale, 250 * decScale)
            End With
        Else
            ' With a letterhead, the tax number and date go down to y 210 and 230 (scaled) to
            ' clear the pre-printed or imaged heading area.
            With e.Graphics
                If blnLetterImage = True Then
                    'Print letterhead bitmap
                    Dim my_Filepath As String = App_Path() & "letterhead.bmp"
                    ' A missing bitmap only warns. The page still prints, without the image.
                    If System.IO.File.Exists(my_Filepath) = False Then
                        MsgBox("Unable to find Letterhead image." & vbCrLf & "Invoice will be printed without Heading Image.", MsgBoxStyle.Exclamation, "Check file path")
                    Else
                        'File is OK so now create my_image 
                        Dim MyImage As Image = Bitmap.FromFile(IO.Path.GetFullPath(my_Filepath))
                        ' The image is drawn at its own size from the left margin and y = 43.2,
                        ' with no scaling to the page.
                        .DrawImage(MyImage, intLeftMargin, 60 * decScale)
                        ' Disposing releases the bitmap, and with it the lock that Bitmap.FromFile
                        ' holds on the file.
                        MyImage.Dispose()
                    End If
                End If

                .DrawString(strVatNum, prnmt, Brushes.Black, 590 * decScale, 210 * decScale)
                .DrawString(strToday, prnmt, Brushes.Black, 630 * decScale, 230 * decScale)
                .DrawString(strInvdate, prnmt, Brushes.Black, 280 * decScale, 250 * decScale)
                .DrawLine(Pens.Black, intLeftMargin, 970 * decScale, 780 * decScale, 970 * decScale)
            End With
        End If

        'Print details
        With e.Graphics
            'Quote HEADER in Bold print... header Blue
            .DrawString(prtPremQuote.DocumentName, prnhead, Brushes.Blue, intLeftMargin, intLineY)

            'Print sub paragraph of details
            intLineY += CInt(60 * decScale)
            ' Line positions, traced: the title is at 230, then +CInt(43.2) = 43 gives 273 for
            ' this line. Each following line adds CInt(21.6) = 22, so the total lands at 427.
            .DrawString(strRebate, prnmt, Brushes.Black, intCol1, intLineY)
            intLineY += CInt(30 * decScale)
            .DrawString(strMolID, prnmt, Brushes.Black, intCol1, intLineY)
            intLineY += CInt(30 * decScale)
            .DrawString(strMount, prnmt, Brushes.Black, intCol1, intLineY)
            intLineY += CInt(30 * decScale)
            .DrawString(strGlass, prnmt, Brushes.Black, intCol1, intLineY)
            intLineY += CInt(30 * decScale)
            .DrawString(strSundry, prnmt, Brushes.Black, intCol1, intLineY)
            intLineY += CInt(30 * decScale)
            .DrawString(strQuantity, prnmt, Brushes.Black, intCol1, intLineY)
            intLineY += CInt(30 * decScale)
            .DrawString(strDiscount, prnmt, Brushes.Black, intCol1, intLineY)
            intLineY += CInt(30 * decScale)
            .DrawString("Total Price - " & strPrice, prnneed, Brushes.Black, intCol1, intLineY)
            ' The tax share goes CInt(20.16) = 20 below the total (447), and Notes comes 43
            ' further down (490).
            intLineY += CInt(28 * decScale)
            ' Only drawn when a tax number is set, because strVatNum2 is filled only in that case.
            If strVatNum2 <> "" Then .DrawString(strVatNum2, prnmol, Brushes.Black, intCol1, intLineY)
            intLineY += CInt(60 * decScale)

            .DrawString("Notes -", prnhead, Brushes.Blue, intLeftMargin, intLineY)
            ' The footer and printed date use fixed positions (720 and 734.4), not the running Y,
            ' so long detail text does not push them down.
            .DrawString(strFooter, prnmol, Brushes.Blue, intLeftMargin, 1000 * decScale)
            .DrawString("(Printed " & strToday & ")", prnstat, Brushes.Gray, intLeftMargin, 1020 * decScale)
        End With

        ' The fonts are created on every PrintPage call, so each call releases its own set here.
        prnprint.Dispose() : prnneed.Dispose() : prnopt.Dispose() : prnhead.Dispose()
        prnmol.Dispose() : prnmt.Dispose() : prnsub.Dispose() : prnstat.Dispose()
        ' A quote is always a single page.
        e.HasMorePages = False
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Any size edit marks the calculated price as stale. Print and email then insist on
    ''' recalculating first.
    ''' </summary>
    Private Sub txtX_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtX.TextChanged
        blnChanged = True
    End Sub

    Private Sub txtY_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtY.TextChanged
        blnChanged = True
    End Sub

    Private Sub txtMoulding_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles txtMoulding.MouseEnter
        ' ttMol is also used for the invoice-total tip, so clearing it first stops a previous tip
        ' from lingering over this box.
        ttMol.RemoveAll()
        ' Shown below the box after the tip's own enter handler has run: on Mono that handler hides
        ' a tip shown before it, a tip over the cursor ends the hover, and an empty one is a box.
        If strCaption <> "" Then BeginInvoke(New MethodInvoker(Sub() ttMol.Show(strCaption, txtMoulding, 0, txtMoulding.Height)))
    End Sub

    ''' <summary>
    ''' Font size follows the text length: for example, "AB1234" (6 characters) keeps 12 pt, while
    ''' "AB12345" drops to 10 pt.
    ''' </summary>
    Private Sub txtMoulding_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMoulding.TextChanged
        If Len(txtMoulding.Text) > 6 Then
            txtMoulding.Font = fntMolSmall
        Else
            txtMoulding.Font = fntMolLarge
        End If

        ' An empty first box takes over the second box's text, so a single moulding always ends up
        ' in the first box. The assignment fires this handler again with non-empty text, which
        ' stops the move repeating.
        If txtMoulding.Text = "" And txtMoulding2.Text <> "" Then
            txtMoulding.Text = txtMoulding2.Text
            txtMoulding2.Text = ""
        End If
        ' Once a moulding has been looked up (cRimOut exists), any text change resets it and its
        ' tooltip caption and marks the price stale. Before any lookup, typing here sets no flag.
        If cRimOut IsNot Nothing Then
            cRimOut.Reset()
            strCaption = ""
            blnChanged = True
        End If
    End Sub

    Private Sub txtMoulding2_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles txtMoulding2.MouseEnter
        ttMol.RemoveAll()
        If strCaption2 <> "" Then BeginInvoke(New MethodInvoker(Sub() ttMol.Show(strCaption2, txtMoulding2, 0, txtMoulding2.Height)))
    End Sub

    Private Sub txtMoulding2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMoulding2.TextChanged
        If Len(txtMoulding2.Text) > 6 Then
            txtMoulding2.Font = fntMolSmall
        Else
            txtMoulding2.Font = fntMolLarge
        End If
        ' Same rule for the second moulding, tied to cRimIn and strCaption2.
        If cRimIn IsNot Nothing Then
            cRimIn.Reset()
            strCaption2 = ""
            blnChanged = True
        End If
    End Sub

    ''' <summary>
    ''' The shared moulding fonts live for the form's lifetime and are freed only here, never per
    ''' box.
    ''' </summary>
    Private Sub frmPricing_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        fntMolSmall.Dispose()
        fntMolLarge.Dispose()
    End Sub

    Private Sub cboMount_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMount.SelectedIndexChanged
        ' Choosing "None" zeroes and locks the margin, so a quote without a mount carries no
        ' margin. Any other mount enables the margin and shows it in dark red.
        If cboMount.SelectedItem.ToString <> "None" Then
            nudMargin.Enabled = True
            nudMargin.ForeColor = Color.DarkRed
        Else
            nudMargin.Value = 0
            nudMargin.ForeColor = Color.Black
            nudMargin.Enabled = False
        End If
        blnChanged = True
    End Sub

    Private Sub cboGlass_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboGlass.SelectedIndexChanged
        blnChanged = True
    End Sub

    Private Sub lstSundries_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstSundries.SelectedIndexChanged
        blnChanged = True
    End Sub

    Private Sub numFrame_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numFrame.ValueChanged
        blnChanged = True
    End Sub

    Private Sub nudDisc_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudDisc.ValueChanged
        blnChanged = True
    End Sub

    ''' <summary>
    ''' strSql and strView are set before the dialog opens, so anything reading them while the list
    ''' loads sees the Mounts query and view name.
    ''' </summary>
    Private Sub mtsMts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mtsMts.Click
        Dim mts As New frmList
        strSql = "SELECT * FROM MountBd ORDER BY Supplier,MountBd"
        strView = "Mounts"
        Try
            mts.StartPosition = FormStartPosition.CenterParent
            mts.ShowDialog()
            mts.Dispose()
        Catch ex As Exception
            MsgBox("There was a problem loading the Mounts list -" & _
                    vbCrLf & "Try closing the program and restarting it." & vbCrLf & ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the price as if typing into a till: digits go into strCurrencyText, and the last two
    ''' are shown as pence. For example, typing 1, 2, 3, 4 shows 0.01, 0.12, 1.23, 12.34, and a
    ''' backspace then gives 1.23.
    ''' </summary>
    Private Sub txtPrice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrice.KeyPress
        Dim intDigits As Integer

        ' The price box stays locked until it is double-clicked, and a locked box swallows every
        ' key.
        If txtPrice.ReadOnly Then
            e.Handled = True
            Exit Sub
        End If
        ' The digit buffer belongs to one box at a time. Moving to this box starts from empty, so
        ' any text already shown is replaced rather than extended.
        If Not objCurrencyBox Is txtPrice Then
            strCurrencyText = ""
            objCurrencyBox = txtPrice
        End If
        'Only digits and backspace are accepted
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) AndAlso (e.KeyChar <> vbBack) Then
            Beep()
            e.Handled = True
            Exit Sub
        End If
        'Data input
        'Pounds and pence handier.
        If (e.KeyChar = vbBack) Then
            'Backspace
            If strCurrencyText.Length > 0 Then
                strCurrencyText = strCurrencyText.Substring(0, strCurrencyText.Length - 1)
            End If
        Else
            strCurrencyText = strCurrencyText & e.KeyChar
        End If
        ' One digit is padded to "0.0d" and two to "0.dd"; any more are split before the last two.
        intDigits = strCurrencyText.Length
        If intDigits = 0 Then
            txtPrice.Text = ""
        ElseIf intDigits = 1 Then
            txtPrice.Text = "0.0" & strCurrencyText
        ElseIf intDigits = 2 Then
            txtPrice.Text = "0." & strCurrencyText
        ElseIf intDigits > 2 Then
            txtPrice.Text = strCurrencyText.Substring(0, strCurrencyText.Length - 2) & _
                "." & strCurrencyText.Substring(strCurrencyText.Length - 2)
        End If
        ' Setting Text moves the caret, so it is put back at the end to keep the right-to-left
        ' entry feel.
        txtPrice.Select(txtPrice.Text.Length, 0)
        ' The key is marked handled because Text has already been set, which stops the key's own
        ' character being inserted as well.
        e.Handled = True
    End Sub

    Private Sub txtPrice_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtPrice.MouseDoubleClick
        'Unlock the price box
        If txtPrice.ReadOnly Then
            txtPrice.ReadOnly = False
            txtPrice.ForeColor = Color.Green
        End If
    End Sub

    ''' <summary>
    ''' A stale price shows a warning and triggers a recalculation, then returns, so the user must
    ''' choose Print again to get the new figure.
    ''' </summary>
    Private Sub PrintQuoteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintQuoteToolStripMenuItem.Click
        'Print same details as invoice
        If blnChanged Then
            MsgBox("Details have changed since 'Total Price' was clicked." & vbCrLf & "Note new price.", MsgBoxStyle.Exclamation, "Oops.")
            gbtPrice.PerformClick()
            Exit Sub
        End If
        'Send to printer
        Dim strDoc As String = xSetting.GetSetting("User", "Options", "QuoteTitle", "Quotation")
        ' The copy count comes from settings; zero or a negative number prints nothing.
        Dim intCopies As Integer = xSetting.GetSetting("User", "Options", "PrintCopies", "1")
        If intCopies <= 0 Then Exit Sub
        Try
            ' prtPremQuote is a WithEvents field, so assigning a new document moves the PrintPage
            ' handler onto it. Its DocumentName is what the page draws as the blue heading.
            prtPremQuote = New Printing.PrintDocument
            With prtPremQuote
                .DocumentName = strDoc
                .PrinterSettings.Copies = intCopies
                .Print()
            End With
        Catch ex As Exception
            MsgBox("There is a problem printing the Quote." & vbCrLf & _
                   ex.Message & vbCrLf & ex.Source, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same stale-price guard as printing, then sends the quote details as a plain-text
    ''' email body.
    ''' </summary>
    Private Sub EMailQuoteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EMailQuoteToolStripMenuItem.Click
        'Send quote by EMail
        If blnChanged Then
            MsgBox("Details have changed since 'Total Price' was clicked." & vbCrLf & "Note new price.", MsgBoxStyle.Exclamation, "Oops.")
            gbtPrice.PerformClick()
            Exit Sub
        End If

        Dim frmMail As frmEMail
        Dim strRebate As String = ""
        Dim strGlass As String = ""
        Dim strQuantity As String = ""
        Dim strDiscount As String = ""
        Dim strTo, strMain As String
        frmMail = New frmEMail
        Dim xReg As New xmlReg(True)
        strTo = xReg.GetSetting("User", "Address", "EMail", "info@framing-shop.example")
        strMain = ""

        ' strMol, strMt, strSund and strPrice are not locals here, so QuoteDetails writes into
        ' values declared outside this method.
        QuoteDetails(strRebate, strMol, strMt, strGlass, strSund, strPrice, strQuantity, strDiscount)

        strMain = "QUOTATION - Issued " & Today & ", " & Environment.NewLine
        strMain = strMain & strRebate & ", " & Environment.NewLine
        strMain = strMain & strMol & ", " & Environment.NewLine
        strMain = strMain & strMt & ", " & Environment.NewLine
        strMain = strMain & strGlass & ", " & Environment.NewLine
        strMain = strMain & strSund & ", " & Environment.NewLine
        strMain = strMain & strQuantity & " " & Environment.NewLine
        strMain = strMain & "Total Price - " & strPrice

        ' The address dialog leaves its answer in strEMailAddress.
        Dim email As New GetEMail
        email.ShowDialog()
        email.Dispose()
        ' An empty address is taken as a cancel, and no mail is sent.
        If strEMailAddress = "" Then Exit Sub
        SendMail(strEMailAddress, "Quote for framing", strMain)
    End Sub

    Private Sub mtsMolTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mtsMolTable.Click
        With New Update
            .StartPosition = FormStartPosition.CenterParent
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    Private Sub mtsCsvFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mtsCsvFile.Click
        AppFile() 'just used to import
    End Sub

    Private Sub PreviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreviewToolStripMenuItem.Click
        Preview()
    End Sub

    ''' <summary>
    ''' Shows an item's full text as a tooltip only when it is wider than the list; narrower items
    ''' clear the tip.
    ''' </summary>
    Private Sub lstJobs_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstJobs.MouseMove
        Dim pt As Point = lstJobs.PointToClient(MousePosition)
        ' MousePosition is in screen coordinates and is converted first. IndexFromPoint gives -1
        ' when the pointer is not over an item.
        Dim i As Integer = lstJobs.IndexFromPoint(pt)
        Dim s As String
        Dim g As Graphics

        If i > -1 Then
            s = lstJobs.Items.Item(i).ToString
            g = lstJobs.CreateGraphics()
            If g.MeasureString(s, lstJobs.Font).Width > _
                lstJobs.ClientRectangle.Width Then

                ttInvDesc.SetToolTip(lstJobs, s)
            Else
                ttInvDesc.SetToolTip(lstJobs, "")
            End If

            g.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Selecting a job offers Edit, Delete or Cancel. Edit loads the job back into the inputs, and
    ''' Delete removes it and renumbers the list.
    ''' </summary>
    Private Sub lstJobs_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstJobs.SelectedIndexChanged
        Dim blnStandard As Boolean
        Dim arSund As Array
        Dim arSundSettings As Array
        Dim si As Integer
        Dim i As Integer
        Dim dblExtra As Double
        Dim strEdit As String
        Dim strSi As String
        Dim intJob As Integer
        Dim intRestLen As Integer
        Dim intNumLen As Integer
        Dim strSettingName As String
        Dim strJobLine As String
        Dim strResult As String
        Dim clr As Color

        clr = Color.PaleGoldenrod

        'Edit or delete the selected job
        If lstJobs.SelectedItem Is Nothing Then Exit Sub

        ' Ignored while a job is already being updated, because the button text then reads "Update
        ' Invoice".
        If gbtAdd.Text <> "Add to Invoice" Then Exit Sub

        Dim clOldJob As New clJob
        ' Relies on arJobs and lstJobs staying index-aligned. Every add and remove must touch
        ' both.
        clOldJob = arJobs(lstJobs.SelectedIndex)
        strEdit = lstJobs.SelectedItem.ToString
        Dim job As EditDelete = New EditDelete
        job.lblJobNum.Text = "Job " & strEdit
        job.ShowDialog()
        strResult = job.Result
        Select Case strResult
            Case "Edit"
                ' Editing locks the job list, clears and colours the inputs, and switches the add
                ' button to update mode until the job is saved.
                blnStandard = True
                lstJobs.Enabled = False
                Clear()
                gbtClear.Enabled = False
                ColBoxes(clr)
                gbtAdd.Enabled = True
                gbtAdd.Text = "Update Invoice"
                txtDimen.Text = "Mm"
                txtX.Text = clOldJob.Xmm
                txtY.Text = clOldJob.Ymm
                ' The zero-moulding ID marks a job without a first moulding, so the box is left
                ' empty.
                If GetZeroID() = clOldJob.MolID Then
                    txtMoulding.Text = ""
                Else
                    txtMoulding.Text = clOldJob.MolID
                End If
                If clOldJob.Mol2Id <> "" Then
                    txtMoulding2.Enabled = True
                    txtMoulding2.BackColor = clr
                    txtMoulding2.Text = clOldJob.Mol2Id
                End If
                cboMount.BackColor = clr
                txtPrice.Text = FormatCurrency(clOldJob.Price, , TriState.True, TriState.False, TriState.UseDefault)
                ' The job's price is taken out of the invoice total while it is being edited.
                lblInvTotal.Text = FormatCurrency(Val(GetNumberFromString(lblInvTotal.Text)) - Val(clOldJob.Price), 2, TriState.True, TriState.UseDefault, TriState.UseDefault)
                cboMount.Text = clOldJob.Mount
                cboGlass.Text = clOldJob.Glass
                If clOldJob.Sundries <> vbNullString Then
                    ' Sundries are stored as one ", "-joined string. Each entry whose name matches
                    ' no setting name (column 0 of the settings array) is treated as a custom
                    ' extra, and its number is added to sngExCost.
                    arSund = Split(clOldJob.Sundries, ", ")
                    lstSundries.Items.AddRange(arSund)
                    arSundSettings = xSetting.GetAllSettings("User", "Sundries")  'only convert once
                    For si = 0 To lstSundries.Items.Count - 1
                        strSi = lstSundries.Items.Item(si).ToString
                        If IsArray(arSundSettings) Then
                            ' blnStandard ends True on the first match; otherwise the last
                            ' comparison leaves it False.
                            For i = LBound(arSundSettings) To UBound(arSundSettings)
                                strSettingName = arSundSettings.GetValue(i, 0).ToString  'first column holds the setting names
                                If strSettingName = strSi Then  'If matching just continue with next item
                                    blnStandard = True
                                    Exit For
                                Else
                                    blnStandard = False
                                End If
                            Next i

                            If blnStandard = False Then
                                dblExtra = GetNumberFromString(strSi)
                                sngExCost = sngExCost + CSng(dblExtra)
                            End If
                        End If
                    Next
                End If
                If clOldJob.Discount <> "" Then
                    nudDisc.Visible = True
                    nudDisc.Value = CDec(clOldJob.Discount)
                Else
                    nudDisc.Visible = False
                End If
                nudMargin.Value = CInt(clOldJob.Margin)
                numFrame.Value = clOldJob.Number
                TabControl1.SelectedTab = tabMain
                ' Loading the fields fired the change handlers, so the flag is cleared to treat
                ' the loaded job's price as current.
                blnChanged = False
            Case "Delete"
                ' The price leaves the total before the job is removed from both arJobs and the
                ' list.
                lblInvTotal.Text = FormatCurrency(Val(GetNumberFromString(lblInvTotal.Text)) - Val(clOldJob.Price), 2, TriState.True, TriState.UseDefault, TriState.UseDefault)
                arJobs.Remove(clOldJob)
                lstJobs.Items.Remove(lstJobs.SelectedItem)

                'Update list for Deletion
                For intJob = 0 To lstJobs.Items.Count - 1
                    strJobLine = lstJobs.Items.Item(intJob).ToString
                    ' Renumbers from the leading number that Val reads. For example, after job 2
                    ' is deleted, "3 Frame" has a one-character number and becomes "2 Frame".
                    intNumLen = Len(CStr(Val(strJobLine)))
                    intRestLen = Len(strJobLine) - intNumLen
                    strSi = intJob + 1
                    lstJobs.Items.Item(intJob) = strSi & Mid(strJobLine, intNumLen + 1, intRestLen)
                Next
                MsgBox("Job " & strEdit & " has been removed from list.", MsgBoxStyle.Information)
                JobTabText()
            Case "Cancel"
                lstJobs.ClearSelected()
        End Select
        ' Clears the default EditDelete instance, so the next selection gets a fresh dialog.
        My.Forms.EditDelete = Nothing
    End Sub

    ''' <summary>
    ''' Any change to the invoice total recalculates the deposit display.
    ''' </summary>
    Private Sub lblInvTotal_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblInvTotal.TextChanged
        If lblInvTotal.Text <> "" Then
            Deposit(lblInvTotal.Text, txtDeposit.Text)
        End If
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        'default the screen focus to x txt
        'not allowed to switch to the jobs tab while a job is being updated
        If TabControl1.SelectedTab Is tabMain Then
            txtX.Focus()
        End If
        ' While a job is being updated, the jobs tab bounces straight back to the main tab.
        If TabControl1.SelectedTab Is tabJobs And gbtAdd.Text = "Update Invoice" Then
            TabControl1.SelectedTab = tabMain
            MsgBox("Finish updating Job first!", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Going back to the front tab clears the stale-price flag.
    ''' </summary>
    Private Sub btnFrontTab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFrontTab.Click
        TabControl1.SelectedTab = tbpMain
        blnChanged = False
    End Sub

    Private Sub grpInvTotal_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpInvTotal.MouseEnter
        Dim sngTaxPercent As Single
        Dim strTip As String
        ttMol.RemoveAll()
        ' The ex-tax tip appears only when there is a total and TaxReg() is true; otherwise the
        ' tip stays cleared.
        If Not (lblInvTotal.Text = "") AndAlso TaxReg() Then
            Dim sngExTax As Single
            strTip = ""
            'Calculations from Pricing to find formatted amount
            Dim strTotal As String
            strTotal = lblInvTotal.Text
            TaxPercent(sngTaxPercent)
            ConvertCurr(strTotal)
            'now strTotal is a number
            sngExTax = strTotal
            'FORMAT: the price with tax exclusive
            sngExTax = sngExTax * (100 / (sngTaxPercent + 100))
            ' The ex-tax figure above is the total × 100 / (rate + 100). For example, 120.00 at
            ' 20% gives 120 × 100 / 120 = 100.00.
            strTip = "Total ex. " & Tax() & " (" & sngTaxPercent & "%)  " & vbCrLf & FormatCurrency(sngExTax, , TriState.True, TriState.False)
            ttMol.SetToolTip(grpInvTotal, strTip)
        End If
    End Sub

End Class
