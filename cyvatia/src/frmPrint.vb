' Prints and previews an invoice and its work tickets for the invoice number held in intInvPrint.
' GetWTData fills a dataset with one joined customer and work-ticket row per ticket. AssignVar and
' AssignJobVar turn the row at the shared currentRow index into string and number fields, which
' the two PrintPage handlers then draw. The invoice handler walks rows from currentRow onward and
' spreads them over pages. The work-ticket handler draws only the row currentRow points at, so the
' click handlers set currentRow before each Print or preview. The EndPrint and closing handlers
' reset the shared counters and the global selections.
Option Explicit On 

Imports System.Drawing.Text
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Convert

Public Class frmPrint
    ''' <summary>
    ''' Holds the joined Customers/WorkTickets rows for one invoice in the table named
    ''' "WorkTickets", ordered by WorkTicketID, so a row index is also the ticket's position on the
    ''' invoice.
    ''' </summary>
    Private dstWorkTickets As DataSet
    Private dadWorkTickets As OleDbDataAdapter
    ''' <summary>
    ''' Declared WithEvents so that Print and the preview dialogs raise prtInv_PrintPage once per
    ''' invoice page.
    ''' </summary>
    Private WithEvents prtInv As New PrintDocument
    ''' <summary>
    ''' Declared WithEvents so that each Print raises prtWT_PrintPage for the single ticket at
    ''' currentRow.
    ''' </summary>
    Private WithEvents prtWT As New PrintDocument
    Private WithEvents preinv As MyPrintPreviewDialogWithPrinterSelect
    Private WithEvents preWT As MyPrintPreviewDialogWithPrinterSelect
    Private blnSaveToPdf As Boolean
    ''' <summary>
    ''' currentRow is a cursor shared by the print loops, the preview loops and both page handlers;
    ''' intPage numbers the invoice header; intTotalJobs is set by InvoiceTotal and marks the last
    ''' invoice page.
    ''' </summary>
    Private intInv, intPage, intTotalJobs, currentRow As Integer
    Private strName As String = "", strCust As String = "", strTel As String = "", strCustAd As String = "", strWt As String = "", strNumWT As String = "", _
    strInv As String = "", strInvDate As String = "", strDesc As String = "", strRebate As String = "", _
    strMol As String = "", strMol2 As String = "", strMount As String = "", strGlass As String = "", strSund As String = "", _
    strNotes As String = "", strCost As String = "", strQuantity As String = "", strMargin As String = "", strStaff2 As String = "", strDateRec As String = "", strDateCollect As String = ""
    ''' <summary>
    ''' sngTotal is the running subtotal of the jobs drawn on the current invoice page; sngDep1
    ''' keeps the last deposit read that was not -1; sngSetDep is the deposit percentage setting,
    ''' where zero turns off every deposit line.
    ''' </summary>
    Private sngTotal, sngVATfact, sngDep1, sngWTDep, sngSetDep As Single
    Private fntAddLarge, fntHeader, fntTitle, fntBody, fntBldBody, fntBldAdd, fntSm, fntTot As Font
    ''' <summary>
    ''' Mount colours found by GetColour, in MountBd order; an array of one empty colour means there
    ''' is nothing to draw.
    ''' </summary>
    Private arrCol(0) As Color
    Private colMt As Color
    ''' <summary>
    ''' Every layout coordinate is multiplied by this factor and rounded, so a design value of 60
    ''' becomes ToInt32(43.2) = 43 drawing units.
    ''' </summary>
    Private decFactor As Decimal = 0.72D
    Private xSetting As New xmlReg(True)

#Region "Main printed matter"

    ''' <summary>
    ''' Enables or disables the print, cancel, copies and save controls together; gbtPrint_Click
    ''' turns them off while a job is being sent.
    ''' </summary>
    Private Sub Buttons(ByVal onoff As Boolean)
        gbtPrint.Enabled = onoff
        gbtCancel.Enabled = onoff
        grpCopies.Enabled = onoff
        chkSaveToFile.Enabled = onoff
    End Sub

    ''' <summary>
    ''' Header fonts take the family from the InvFont setting, defaulting to Arial, while body,
    ''' total and small fonts are always Arial; both page handlers call this on every page, so a
    ''' settings change shows on the next page drawn.
    ''' </summary>
    Private Sub GetFonts()
        'gets font from settings
        Dim strInvFont As String = xSetting.GetSetting("User", "Options", "InvFont", "Arial")
        fntAddLarge = New Font(strInvFont, 16, FontStyle.Bold, GraphicsUnit.Point)
        fntTitle = New Font(strInvFont, 14, FontStyle.Bold, GraphicsUnit.Point)
        fntHeader = New Font(strInvFont, 10, FontStyle.Bold, GraphicsUnit.Point)
        fntBldAdd = New Font(strInvFont, 12, FontStyle.Bold, GraphicsUnit.Point)
        fntTot = New Font("Arial", 16, FontStyle.Bold, GraphicsUnit.Point)
        fntBody = New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        fntBldBody = New Font("Arial", 12, FontStyle.Bold, GraphicsUnit.Point)
        fntSm = New Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Point)
    End Sub

    ''' <summary>
    ''' Moves Line down the page by reference; the return value is never set, so callers rely only
    ''' on the changed argument.
    ''' </summary>
    Private Function LineSpace(ByRef Line As Integer) As Integer
        'increse line space down the page according graphic hight
        Select Case Line
            Case Is < System.Convert.ToInt32(99 * decFactor)
                Line = System.Convert.ToInt32(100 * decFactor)
            Case 100 To System.Convert.ToInt32(300 * decFactor)
                Line = Line + System.Convert.ToInt32(70 * decFactor)
            Case System.Convert.ToInt32(301 * decFactor) To System.Convert.ToInt32(1000 * decFactor)
                Line = Line + System.Convert.ToInt32(40 * decFactor)
            Case Else
                Line = Line + System.Convert.ToInt32(40 * decFactor)
        End Select
    End Function

    ''' <summary>
    ''' Finds the mount board colours for one job's mount text and stores them in arrCol for
    ''' prtWT_PrintPage to draw as swatches.
    ''' </summary>
    Private Sub GetColour(ByVal strMountText As String)
        Dim dbrColours As OleDbDataReader = Nothing
        Dim ocmColours As OleDbCommand = Nothing
        Dim strColSql As String = _
        "SELECT MountBd, Colour " & _
               "FROM MountBd " & _
               "ORDER BY MountBd"
        ' Any connection already held in the shared cnnV3 is closed before it is replaced, so only
        ' one connection is held at a time.
        CloseConnection(cnnV3)
        Try
            cnnV3 = New OleDbConnection(DBConnection)
            ocmColours = New OleDbCommand(strColSql, cnnV3)
            cnnV3.Open()
        Catch ex As Exception
            MsgBox("Unable to connect to DataBase." & vbCrLf & _
            ex.Message & vbCrLf & ex.Source)
            ' On connection failure arrCol keeps whatever it held before.
            Exit Sub
        End Try
        Try
            dbrColours = ocmColours.ExecuteReader
            If dbrColours.HasRows Then
                Dim intCount As Integer = 0
                ' Each MountBd name that occurs inside the uppercased mount text adds one colour;
                ' the HTML colour string is turned into a Color by ColorTranslator.FromHtml.
                While dbrColours.Read
                    Dim strMtBd As String
                    Dim str As String = UCase(strMountText)
                    Dim intMounts As Integer = InStr(str, dbrColours.Item("MountBd"))
                    If intMounts > 0 Then
                        ' ReDim Preserve grows the array one slot per match and starts at index 0,
                        ' overwriting whatever sat there from an earlier job.
                        ReDim Preserve arrCol(intCount)
                        strMtBd = Mid(str, intMounts, Len(dbrColours.Item("MountBd")))
                        arrCol(intCount) = ColorTranslator.FromHtml(dbrColours.Item("Colour"))
                        intCount = intCount + 1
                    End If
                End While
            Else : ReDim arrCol(0)
            End If
        Catch ex As Exception
            MsgBox("Unable retrieve colours." & vbCrLf & _
            ex.Message & vbCrLf & ex.Source, MsgBoxStyle.Information)
            Exit Sub
        Finally
            dbrColours.Close()
            CloseConnection(cnnV3)
        End Try
    End Sub

    ''' <summary>
    ''' Loads every ticket on invoice intInvPrint, joined to its customer, into dstWorkTickets; both
    ''' page handlers and both click handlers call it before reading rows.
    ''' </summary>
    Private Sub GetWTData()
        'get data from db
        strSql = _
        "SELECT Customers.*, WorkTickets.* " & _
            "FROM Customers " & _
                "INNER JOIN WorkTickets ON Customers.CustID = WorkTickets.CustID " & _
            "WHERE InvNum =" & intInvPrint & " " & _
            "ORDER BY WorkTicketID"

        ' Customer columns are read from the first row and job columns from later rows, so the
        ' select list keeps both tables. Columns in both tables are read later as
        ' "Customers.CustID" and "WorkTickets.Notes".
        DBConnection()
        cnnV3 = New OleDbConnection(DBConnection)
        cnnV3.Open()
        Try
            Try
                dadWorkTickets = New OleDbDataAdapter(strSql, cnnV3)
                dstWorkTickets = New DataSet
                dadWorkTickets.SelectCommand.CommandText = strSql
                Dim cmbWorkTickets As OleDbCommandBuilder = New OleDbCommandBuilder(dadWorkTickets)
                dadWorkTickets.Fill(dstWorkTickets, "WorkTickets")
            Catch ex As Exception
                MsgBox("Exception thrown." & vbCrLf & _
                ex.Message & vbCrLf & ex.Source)
            End Try
        Finally
            ' The Finally closes cnnV3 whether or not Fill failed; on failure the dataset exists
            ' but its table may be missing, and later table lookups raise errors in the callers.
            CloseConnection(cnnV3)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the invoice-level fields (date, invoice label, customer, telephone, address and staff)
    ''' from the first row of the dataset, because these values are the same on every ticket of the
    ''' invoice.
    ''' </summary>
    Private Sub AssignVar()
        Dim index As Integer = 0
        Dim strNam, strTitle, strFirst As String
        strNam = ""
        strTitle = ""
        strFirst = ""

        With dstWorkTickets.Tables("WorkTickets")
            ' strInv is overwritten here with an "Invoice Num. - " label; prtInv_PrintPage draws
            ' its own "Invoice no." header before calling this routine, and the work ticket prints
            ' this version.
            strInvDate = "Date - " & CStr(.Rows(index).Item("DateReceived"))
            strInv = "Invoice Num. - " & CStr(.Rows(index).Item("InvNum"))
            'if db input is '' instead of ' the SQL ignores it
            'so change if present
            strNam = .Rows(index).Item("Name")
            strNam = Replace(strNam, "''", "'")
            If Not IsDBNull(.Rows(index).Item("Title")) Then strTitle = .Rows(index).Item("Title")
            If Not IsDBNull(.Rows(currentRow).Item("FirstName")) Then strFirst = .Rows(index).Item("FirstName")
            Common.AddDot(strTitle)
            ' With no title and no first name the customer reads as the name plus id, for example
            ' name N with CustID 42 gives "N (Id.42)"; otherwise title, first name and name are
            ' joined with spaces before the id.
            If strTitle = "" And strFirst = "" Then
                strCust = strNam & " (Id." & CStr(.Rows(index).Item("Customers.CustID")) & ")"
            Else : strCust = strTitle & " " & strFirst & " " & strNam & " (Id." & CStr(.Rows(index).Item("Customers.CustID")) & ")"
            End If
            If Not IsDBNull(.Rows(index).Item("PhoneNumber")) Then strTel = .Rows(index).Item("PhoneNumber")
            If Not IsDBNull(.Rows(index).Item("StreetAddress")) Then strCustAd = .Rows(index).Item("StreetAddress")
            ' City and post code are appended on new lines, so the address block drawn at the
            ' customer position spans up to three lines.
            If Not IsDBNull(.Rows(index).Item("City")) Then strCustAd = strCustAd & vbCrLf & CStr(.Rows(index).Item("City"))
            If Not IsDBNull(.Rows(index).Item("PostCode")) Then strCustAd = strCustAd & vbCrLf & CStr(.Rows(index).Item("PostCode"))
            ' Staff comes from the row at currentRow rather than the first row, so the work ticket
            ' shows who issued that particular ticket.
            If IsDBNull(.Rows(currentRow).Item("Staff")) Then
                strStaff2 = ""
            Else : strStaff2 = .Rows(currentRow).Item("Staff")
            End If
        End With
    End Sub

    ''' <summary>
    ''' Turns the row at currentRow into the job fields drawn by both page handlers and adds its
    ''' cost to the page subtotal; calling it twice for one row counts that cost twice in sngTotal.
    ''' </summary>
    Private Sub AssignJobVar()
        Dim blnColl As Boolean

        With dstWorkTickets.Tables("WorkTickets")
            blnColl = CType(.Rows(currentRow).Item("Collected"), Boolean)
            strWt = "Work Ticket Num. - " & CStr(.Rows(currentRow).Item("WorkTicketID"))
            ' Position within the invoice, for example currentRow 1 of 5 rows gives "2/5".
            strNumWT = (currentRow + 1) & "/" & .Rows.Count
            strDesc = CStr(.Rows(currentRow).Item("Description"))
            strDesc = Replace(strDesc, "''", "'")
            strDateRec = "Received " & CStr(.Rows(currentRow).Item("DateReceived"))
            ' The Collected flag decides the wording, and DateCollected serves both as the
            ' collection date and as the promised date.
            If blnColl Then strDateCollect = "Collected " & CStr(.Rows(currentRow).Item("DateCollected")) _
            Else : strDateCollect = "For Collection on " & CStr(.Rows(currentRow).Item("DateCollected"))
            strQuantity = "Quantity " & CStr(.Rows(currentRow).Item("Quantity"))
            ' A null or empty mount margin becomes "0", which makes prtWT_PrintPage skip the
            ' margin line.
            If Not IsDBNull(.Rows(currentRow).Item("MountCol")) Then _
            strMargin = .Rows(currentRow).Item("MountCol") Else strMargin = "0"
            If strMargin = "" Then strMargin = "0"

            'Check Molding
            strMol = .Rows(currentRow).Item("MolID")
            ' The guest and zero moulding IDs from SpecialRecords get readable labels; any other
            ' ID gets the nine-character prefix "Mol.ID - ", which prtWT_PrintPage strips with
            ' Mid(strMol, 10).
            If strMol = SpecialRecords.GetGuestRecord() Then
                strMol = "GUEST"
            ElseIf strMol = SpecialRecords.GetZeroID() Then
                strMol = "No Moulding"
            Else : strMol = "Mol.ID - " & strMol
            End If
            'Check for Inner Molding
            If Trim(CStr(.Rows(currentRow).Item("Mol2ID"))) <> "" Then
                ' The fifteen-character prefix "Inner Mol.ID - " is later removed with
                ' Mid(strMol2, 16) to recover the ID.
                strMol2 = "Inner Mol.ID - " & CStr(.Rows(currentRow).Item("Mol2ID"))
            Else : strMol2 = ""
            End If

            'check rebate
            strRebate = .Rows(currentRow).Item("Rebate")
            'Get mount and colours
            strMount = .Rows(currentRow).Item("Mount")
            ' Mount text starting with "None" clears the colours; anything else is passed
            ' unaltered to GetColour, which runs a database query for each job.
            If Mid(Trim(strMount), 1, 4) = "None" Then
                strMount = "No Mount"
                ReDim arrCol(0)
            Else : GetColour(.Rows(currentRow).Item("Mount"))
            End If
            'check for glass
            strGlass = .Rows(currentRow).Item("Glass")
            If Mid(Trim(strGlass), 1, 4) = "None" Then strGlass = "No Glass"
            'sundry
            If IsDBNull(.Rows(currentRow).Item("Other")) Then
                strSund = ""
            Else : strSund = CStr(.Rows(currentRow).Item("Other"))
            End If
            'check for notes
            If IsDBNull(.Rows(currentRow).Item("WorkTickets.Notes")) Then
                strNotes = ""
            Else : strNotes = .Rows(currentRow).Item("WorkTickets.Notes")
            End If
            'Deposit
            Dim sngDep As Single
            ' The deposit percentage setting is reread per job; a zero value hides the deposit
            ' lines on both documents.
            sngSetDep = CType(xSetting.GetSetting("User", "Percent", "Deposit", "0"), Single)
            If IsDBNull(.Rows(currentRow).Item("Deposit")) Then
                sngDep = 0
            Else
                sngDep = .Rows(currentRow).Item("Deposit")
                sngWTDep = sngDep
            End If
            ' A deposit of -1 leaves sngDep1 as it was, so the invoice then shows the deposit of
            ' an earlier row.
            If sngDep <> -1 Then sngDep1 = sngDep

            'check cost
            strCost = FormatCurrency(.Rows(currentRow).Item("Cost"), , TriState.True, TriState.False)
            sngTotal = sngTotal + CSng(Val(.Rows(currentRow).Item("Cost")))
        End With
    End Sub

    ''' <summary>
    ''' Sums Cost over all tickets of the invoice with its own query and records the ticket count in
    ''' intTotalJobs; the invoice handler compares that count with currentRow to decide whether this
    ''' page carries the grand total.
    ''' </summary>
    Private Function InvoiceTotal(ByVal invnum As Integer) As Single
        'add all sales relating to this invoice
        Dim cDb As New cDatabase
        Dim intCount As Integer
        Dim sngValue As Single

        Dim dtSales As DataTable = _
        cDb.sqlSelect("SELECT Cost FROM WorkTickets WHERE InvNum = " & invnum & "")

        ' When the query returns Nothing, both the total and intTotalJobs are set to zero.
        If Not dtSales Is Nothing Then
            For intCount = 0 To dtSales.Rows.Count - 1 Step 1
                sngValue = sngValue + CType(dtSales.Rows(intCount).Item("Cost"), Single)
            Next
            intTotalJobs = dtSales.Rows.Count()
            Return sngValue
        Else : intTotalJobs = 0
        Return 0
        End If
    End Function

    ''' <summary>
    ''' Draws one invoice page, continuing from currentRow; the header is drawn again on every page
    ''' and the loop stops when the page is full.
    ''' </summary>
    Private Sub prtInv_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles prtInv.PrintPage
        'prints invoice
        Dim intC As Integer = System.Convert.ToInt32(60 * decFactor)
        Dim stradL1, stradL2, stradt1, stradt2, stradt3, _
        strCollection, strFooter, strDetailImg As String
        stradL1 = ""
        stradL2 = ""
        stradt1 = ""
        stradt2 = ""
        stradt3 = ""
        Dim strTax As String = ""
        Dim strDate As String = "Date - " & Today.ToShortDateString
        Dim blnLhImg, blnLh As Boolean
        Dim intTop As Integer
        intTop = System.Convert.ToInt32(320 * decFactor)
        blnLh = CType(xSetting.GetSetting("User", "Options", "Letterhead", "false"), Boolean)
        ' Letterhead means a preprinted page, so no business heading is drawn; LetterHeadImg draws
        ' a bitmap heading instead.
        blnLhImg = CType(xSetting.GetSetting("User", "Print", "LetterHeadImg", "false"), Boolean)

        PointUnits(e.Graphics, prtInv)
        'Get fonts from user settings
        GetFonts()
        ' The subtotal is reset per page, so a "Sub total" line covers only the jobs drawn on this
        ' page.
        sngTotal = 0
        Dim intC1 As Integer = intC + System.Convert.ToInt32(180 * decFactor)
        Dim intC2 As Integer = intC + System.Convert.ToInt32(290 * decFactor)
        Dim intC3 As Integer = intC + System.Convert.ToInt32(490 * decFactor)
        Dim intC4 As Integer = intC + System.Convert.ToInt32(640 * decFactor)
        e.PageSettings.Margins.Bottom = System.Convert.ToInt32(50 * decFactor)
        GetAddress(strName, stradL1, stradL2, stradt1, stradt2, stradt3)
        ' A bare "Tel. " label with nothing after it is blanked so it is not printed alone.
        If stradt3 = "Tel. " Then stradt3 = ""
        'Is VAT required and for what rate
        If TaxReg() Then
            strTax = xSetting.GetSetting("User", "Options", "VATNum", "")
            TaxPercent(sngVATfact)
            strTax = Tax() & " num. " & strTax
            ' The rate is turned into the tax share of a tax-inclusive amount: 20 becomes 0.2 and
            ' then 0.2 / 1.2 = 0.1667, so a total of 120 shows tax of 20.
            sngVATfact = sngVATfact / 100
            sngVATfact = sngVATfact / (1 + sngVATfact)
        End If
        strInv = "Invoice no. - " & intInvPrint.ToString
        ' The page number is drawn in the header, so intPage must be 1 before the first page; the
        ' click handlers and prtInv_EndPrint see to that.
        strInv = strInv & " (page " & intPage.ToString & ")"
        ' From here on any runtime error jumps to ErrPrint, which resets the cursor and shows a
        ' message; the page then ends with HasMorePages left unset.
        On Error GoTo ErrPrint
        GetWTData()
        Cursor = Cursors.WaitCursor

        If blnLh = False And blnLhImg = False Then
            ' The header colour is stored as an ARGB integer text, defaulting to blue, and
            ' converted back with Color.FromArgb.
            Dim lngHeaderCol As Long = CType(xSetting.GetSetting("User", "Options", "HeaderCol", Color.Blue.ToArgb.ToString), Long)
            Dim textColor As Brush = New System.Drawing.SolidBrush(Color.FromArgb(CInt(lngHeaderCol)))
            With e.Graphics
                .DrawString(strName, fntAddLarge, textColor, intC, System.Convert.ToInt32(60 * decFactor))
                If stradL2 = "" Then
                    .DrawString(stradL1, fntBody, textColor, intC, System.Convert.ToInt32(90 * decFactor))
                    .DrawString(stradt1, fntBody, textColor, intC, System.Convert.ToInt32(110 * decFactor))
                Else
                    .DrawString(stradL1, fntBody, textColor, intC, System.Convert.ToInt32(85 * decFactor))
                    .DrawString(stradL2, fntBody, textColor, intC, System.Convert.ToInt32(100 * decFactor))
                    .DrawString(stradt1, fntBody, textColor, intC, System.Convert.ToInt32(115 * decFactor))
                End If
                .DrawString(stradt2, fntBody, textColor, intC, System.Convert.ToInt32(130 * decFactor))
                ' The telephone line is drawn in the larger bold address font at the top right.
                .DrawString(stradt3, fntBldAdd, textColor, System.Convert.ToInt32(630 * decFactor), System.Convert.ToInt32(65 * decFactor))
                .DrawString(strTax, fntBldBody, Brushes.Black, System.Convert.ToInt32(590 * decFactor), System.Convert.ToInt32(150 * decFactor))
                .DrawString(strInv, fntBldBody, Brushes.Black, System.Convert.ToInt32(280 * decFactor), System.Convert.ToInt32(250 * decFactor))
                .DrawLine(Pens.Black, intC, System.Convert.ToInt32(180 * decFactor), System.Convert.ToInt32(780 * decFactor), System.Convert.ToInt32(180 * decFactor))
            End With
        Else
            With e.Graphics
                ' With Letterhead on and LetterHeadImg off, only the tax number and invoice label
                ' are drawn, lower down, leaving room for the preprinted heading.
                If blnLhImg = True Then
                    strDetailImg = App_Path() & "letterhead.bmp"
                    'check for image
                    If System.IO.File.Exists(strDetailImg) = False Then
                        MsgBox("Unable to find Letterhead image." + vbCrLf + _
                        "Invoice will be printed without Heading Image.", _
                        MsgBoxStyle.Exclamation, "Check file path")
                    Else
                        'set as image
                        Dim ppcBG As Image
                        ppcBG = Bitmap.FromFile(IO.Path.GetFullPath(strDetailImg))
                        .DrawImage(ppcBG, intC, System.Convert.ToInt32(60 * decFactor))
                        ' The bitmap is loaded and disposed on each page, so the file is not held
                        ' open between pages.
                        ppcBG.Dispose()
                    End If
                End If
                .DrawString(strTax, fntBldBody, Brushes.Black, System.Convert.ToInt32(590 * decFactor), System.Convert.ToInt32(210 * decFactor))
                .DrawString(strInv, fntBldBody, Brushes.Black, System.Convert.ToInt32(280 * decFactor), System.Convert.ToInt32(250 * decFactor))
            End With
        End If
        'invoice info
        AssignVar()
        With e.Graphics
            'print each job
            For currentRow = currentRow To dstWorkTickets.Tables("WorkTickets").Rows.Count - 1
                ' Each job uses 18 + 36 = 54 units starting at 230, so jobs begin at 230, 284 and
                ' so on up to 554; the eighth would begin at 608, which is over 576, so seven jobs
                ' fit on a page and Exit For leaves currentRow on the unprinted row.
                If intTop > System.Convert.ToInt32(800 * decFactor) Then Exit For
                AssignJobVar()
                Dim strMt As String = ""
                ' Mount text over 20 characters is cut to its first 24 characters plus " ....".
                If Len(strMount) > 20 Then strMt = Mid(strMount, 1, 24) & " ...." _
                Else : strMt = strMount
                ' The date, customer, telephone and address are drawn again on every pass at fixed
                ' positions, so they appear once per page even if no job changes them.
                .DrawString(strInvDate, fntBody, Brushes.Black, System.Convert.ToInt32(620 * decFactor), System.Convert.ToInt32(250 * decFactor))
                .DrawString(strCust, fntBody, Brushes.Black, intC, System.Convert.ToInt32(210 * decFactor))
                .DrawString(strTel, fntBody, Brushes.Black, intC2 + System.Convert.ToInt32(50 * decFactor), System.Convert.ToInt32(210 * decFactor))
                .DrawString(strCustAd, fntBody, Brushes.Black, intC, System.Convert.ToInt32(230 * decFactor))
                .DrawString(strWt, fntBody, Brushes.Black, intC, intTop)
                .DrawString(strDesc, fntBody, Brushes.Black, System.Convert.ToInt32(270 * decFactor), intTop)
                .DrawString(strQuantity, fntBody, Brushes.Black, intC3, intTop)
                intTop = intTop + System.Convert.ToInt32(25 * decFactor)
                .DrawString(strRebate, fntBody, Brushes.Black, intC, intTop)
                'add inner molding
                If strMol2 <> "" Then strMol = strMol & vbCrLf & strMol2
                ' A job with no moulding, mount or glass shows its sundry text in the mount column
                ' in place of those fields.
                If strMol = "No Moulding" And strMt = "No Mount" And strGlass = "No Glass" Then
                    .DrawString(strMol, fntBody, Brushes.Black, intC1 - System.Convert.ToInt32(15 * decFactor), intTop)
                    .DrawString(strSund, fntBody, Brushes.Black, intC2 + System.Convert.ToInt32(10 * decFactor), intTop)
                    .DrawString(strCost, fntBody, Brushes.Black, intC4, intTop)
                Else
                    .DrawString(strMol, fntBody, Brushes.Black, intC1 - System.Convert.ToInt32(15 * decFactor), intTop)
                    .DrawString(strMt, fntBody, Brushes.Black, intC2 + System.Convert.ToInt32(10 * decFactor), intTop)
                    .DrawString(strGlass, fntBody, Brushes.Black, intC3, intTop)
                    .DrawString(strCost, fntBody, Brushes.Black, intC4, intTop)
                End If
                intTop = intTop + System.Convert.ToInt32(50 * decFactor)
            Next 'currentRow
            'print totals
            strCollection = xSetting.GetSetting("User", "Options", "Collection", "Default")
            ' An empty Collection setting prints nothing; "Default" in any case prints the
            ' collection text of the last job processed; anything else is appended after that
            ' text.
            Select Case UCase(strCollection)
                Case ""
                    strCollection = ""
                Case UCase("Default")
                    strCollection = strDateCollect
                Case Else
                    strCollection = strDateCollect & " - " & strCollection
            End Select
            Dim sngTot, sngToPay As Single
            Dim strToPay As String
            ' The grand total comes from the database, not from the per-page sngTotal, so it
            ' covers every ticket on the invoice.
            sngTot = InvoiceTotal(intInvPrint)
            If sngSetDep <> 0 Then
                Dim strPaid As String
                strPaid = ""
                ' For example, a total of 100 with a deposit of 30 prints "to pay - 70.00"; a
                ' deposit above the total takes the "minus" wording.
                sngToPay = sngTot - sngDep1
                strToPay = FormatCurrency(sngToPay, 2, TriState.True, TriState.False, TriState.UseDefault)
                strPaid = FormatCurrency(sngDep1, , TriState.True, TriState.False, TriState.UseDefault)
                If sngToPay < 0 Then
                    .DrawString("Deposit paid " & strPaid & " (minus " & strToPay & ").", fntBldBody, Brushes.Red, intC, System.Convert.ToInt32(925 * decFactor))
                Else
                    .DrawString("Deposit paid " & strPaid & " (to pay - " & strToPay & ").", fntBldBody, Brushes.Red, intC, System.Convert.ToInt32(925 * decFactor))
                End If
            End If
            ' currentRow equals the ticket count only after the loop has run past the last row, so
            ' the grand total, tax and discount print on the final page and earlier pages show a
            ' page subtotal.
            If intTotalJobs = currentRow Then
                .DrawString("Total   " & FormatCurrency(sngTot, , TriState.True, TriState.False, TriState.UseDefault), fntTot, Brushes.Black, System.Convert.ToInt32(590 * decFactor), System.Convert.ToInt32(900 * decFactor))
                ' The tax amount is drawn only when a tax number line was built, that is when
                ' TaxReg returned true.
                If strTax <> "" Then .DrawString("(" & Tax() & " amount - " & FormatCurrency(sngTot * sngVATfact, , TriState.True, TriState.False, TriState.UseDefault) & ")", fntBldBody, Brushes.Black, intC, System.Convert.ToInt32(900 * decFactor))
                If sngTotalDisc <> 0 Then .DrawString("Inc. total discount of " & FormatCurrency(sngTotalDisc, , TriState.True, TriState.False, TriState.UseDefault), fntBody, Brushes.Blue, System.Convert.ToInt32(565 * decFactor), System.Convert.ToInt32(869 * decFactor))
            Else
                .DrawString("Sub total   " & FormatCurrency(sngTotal, , TriState.True, TriState.False, TriState.UseDefault), fntBody, Brushes.Black, System.Convert.ToInt32(590 * decFactor), System.Convert.ToInt32(900 * decFactor))
                .DrawString("(This page)", fntBody, Brushes.Black, System.Convert.ToInt32(590 * decFactor), System.Convert.ToInt32(920 * decFactor))
            End If
            'print footer
            .DrawLine(Pens.Black, intC, System.Convert.ToInt32(970 * decFactor), System.Convert.ToInt32(780 * decFactor), System.Convert.ToInt32(970 * decFactor))
            .DrawString(strCollection, fntBody, Brushes.Black, intC, System.Convert.ToInt32(980 * decFactor))
            strFooter = xSetting.GetSetting("User", "Options", "Footer", "")
            ' Footers over 75 characters use the small font, 51 to 75 the body font at the left
            ' margin, and up to 50 the body font moved right to 274.
            Select Case Len(strFooter)
                Case Is > 75
                    .DrawString(strFooter, fntSm, Brushes.Blue, intC, System.Convert.ToInt32(1005 * decFactor))
                Case Is > 50
                    .DrawString(strFooter, fntBody, Brushes.Blue, intC, System.Convert.ToInt32(1005 * decFactor))
                Case Else
                    .DrawString(strFooter, fntBody, Brushes.Blue, intC2 + System.Convert.ToInt32(30 * decFactor), System.Convert.ToInt32(1005 * decFactor))
            End Select
            If strStaff2 = "" Then _
            .DrawString("(Printed " & strDate & ")", fntSm, Brushes.Gray, intC, System.Convert.ToInt32(1030 * decFactor)) _
            Else : .DrawString("(Printed " & strDate & ", " & strStaff2 & ")", fntSm, Brushes.Gray, intC, System.Convert.ToInt32(1030 * decFactor))
        End With

        ' Another page is requested only if the job area passed 590 and rows remain; with seven
        ' jobs intTop reaches 608, so a page holding seven or more jobs continues when rows are
        ' left.
        If intTop > System.Convert.ToInt32(820 * decFactor) And currentRow < intTotalJobs Then
            e.HasMorePages = True
            intPage = intPage + 1
        Else
            e.HasMorePages = False
        End If
        ' DoEvents keeps the form responsive between pages of a long job.
        Application.DoEvents()
        Cursor = Cursors.Default
        Exit Sub

ErrPrint:
        Cursor = Cursors.Default

        ' Error number 5 is reported as a cancelled job; every other error shows its number and
        ' description.
        If Err.Number = 5 Then
            MsgBox("Print job cancelled.")
            Exit Sub
        End If
        MsgBox("Printer problem" & vbCrLf & _
        "Unable to print (Invoice)" & vbCrLf & Err.Number & ", " & Err.Description)

    End Sub

    ''' <summary>
    ''' Draws one work ticket for the row at currentRow, with moulding quantities, stock, mount
    ''' swatches and deposit status; it always reports a single page.
    ''' </summary>
    Private Sub prtWT_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles prtWT.PrintPage
        Dim intMargin As Integer = System.Convert.ToInt32(60 * decFactor)
        ' The three columns fall at 151, 295 and 439 after scaling.
        Dim intMarg1 As Integer = System.Convert.ToInt32(intMargin + 150 * decFactor)
        Dim intMarg2 As Integer = System.Convert.ToInt32(intMargin + 350 * decFactor)
        Dim intMarg3 As Integer = System.Convert.ToInt32(intMargin + 550 * decFactor)
        Dim intMolWaste, intMolWidth, intInnerWidth As Integer
        Dim intTop As Integer = System.Convert.ToInt32(120 * decFactor)
        Dim sngwMolQuan, sngrMolQuan As Single
        Dim strGMol, strGMol2, strTol2, strTolMol, strMol2Notes As String
        Dim strMolNotes As String
        strGMol = ""
        strTolMol = ""
        strGMol2 = ""
        strTol2 = ""
        strMol2Notes = ""
        strMolNotes = ""
        Dim blnLh As Boolean = CType(xSetting.GetSetting("User", "Options", "Letterhead", "false"), Boolean)

        PointUnits(e.Graphics, prtWT)
        'Get fonts from user settings

        GetFonts()
        ' The business name is read from the address settings for the ticket heading.
        strName = xSetting.GetSetting("User", "Address", "Name", "Landerix Pictures")
        AssignVar()
        AssignJobVar()
        Try
            '***************************************
            'Check for Inner Molding
            'get details to allow adding requred 
            'molding to be ordered
            '***************************************
            intInnerWidth = 0
            ' The inner moulding is worked out first so its width can be added to the outer
            ' moulding's before MolQuantity. Swapping the two blocks would lose it.
            If Trim(strMol2) <> "" Then
                'check for guest moulding
                If Trim(Mid(strMol2, 16)) = "GUEST" Then
                    ' A guest inner moulding needs no order, so its quantity is zero and no width
                    ' is added to the outer moulding.
                    sngrMolQuan = 0
                Else
                    'get right moulding details
                    Common.GetMolDetails(Mid(strMol2, 16), strGMol2, strTol2, strMol2Notes, intMolWidth, intMolWaste)
                    strGMol2 = strGMol2 & " " & strTol2
                    ' MolQuantity receives the moulding label, width, waste, rebate and quantity
                    ' text, and its result is printed as metres needed.
                    sngrMolQuan = Common.MolQuantity(strMol2, intMolWidth, intMolWaste, strRebate, strQuantity)
                    intInnerWidth = intMolWidth
                End If
            End If

            'Check for Molding
            '*******************************************
            'get required moulding for mounted print
            'and complete entire working of this section
            'and then repeat for Inner Mol
            '*******************************************
            If strMol <> "No Moulding" Then
                'check for guest moulding
                If strMol = "GUEST" Then
                    sngwMolQuan = 0
                Else
                    ' Mid(strMol, 10) removes the "Mol.ID - " prefix to get the moulding ID.
                    Common.GetMolDetails(Mid(strMol, 10), strGMol, strTolMol, strMolNotes, intMolWidth, intMolWaste)
                    strGMol = strGMol & " " & strTolMol
                    ' Adding the inner width makes the outer quantity cover both mouldings stacked
                    ' together.
                    intMolWidth = intMolWidth + intInnerWidth
                    sngwMolQuan = Common.MolQuantity(strMol, intMolWidth, intMolWaste, strRebate, strQuantity)
                End If
            End If
            'print out data
            With e.Graphics
                If blnLh = False Then
                    Dim lngHeaderCol As Long = CType(xSetting.GetSetting("User", "Options", "HeaderCol", Color.Blue.ToArgb.ToString), Long)
                    Dim textColor As Brush = New System.Drawing.SolidBrush(Color.FromArgb(CInt(lngHeaderCol)))
                    .DrawString(strName, fntTitle, textColor, intMargin, intTop)
                End If
                ' intTop starts at 86, so this first LineSpace takes the fallback branch to 115
                ' and the next one moves it to 165.
                LineSpace(intTop)
                .DrawString(strDateCollect, fntBldBody, Brushes.Red, intMarg2 + 30 * decFactor, intTop + 20 * decFactor)
                'Line spaces
                LineSpace(intTop)
                .DrawString(strWt, fntBldBody, Brushes.Black, intMargin, intTop)
                .DrawString(strNumWT, fntBldBody, Brushes.Black, intMarg2, intTop)
                .DrawString(strInv, fntBldBody, Brushes.Black, intMarg3, intTop)
                LineSpace(intTop)
                .DrawString(strCust, fntBldBody, Brushes.Black, intMargin, intTop)
                .DrawString(strTel, fntBldBody, Brushes.Black, intMarg2, intTop)
                .DrawString(strDateRec, fntBody, Brushes.Black, intMarg3, intTop)
                'Line spaces
                LineSpace(intTop)

                .DrawLine(Pens.Black, intMargin, intTop, intMarg3 + 120 * decFactor, intTop)
                'Line spaces
                LineSpace(intTop)

                .DrawString(strDesc, fntBldBody, Brushes.Chocolate, intMargin, intTop)
                .DrawString(strQuantity, fntBody, Brushes.Black, intMarg2, intTop)
                .DrawString("Rebate " & strRebate, fntBody, Brushes.Black, intMarg3, intTop)
                LineSpace(intTop)

                .DrawString(strMol, fntBody, Brushes.Black, intMargin, intTop)
                .DrawString(strGMol, fntBody, Brushes.Gray, intMarg1, intTop)
                If strMol <> "No Moulding" Then
                    ' The outer moulding line adds the quantity needed, its notes, and the stock
                    ' level with today's date; no-moulding jobs print only the label.
                    .DrawString(sngwMolQuan & " + metres needed.", fntBody, Brushes.Gray, intMarg3, intTop)
                    intTop = intTop + System.Convert.ToInt32(20 * decFactor)
                    .DrawString(strMolNotes, fntSm, Brushes.Gray, intMarg1, intTop)
                    .DrawString(Common.MolStock(Mid(strMol, 10)) & " mts. in stock. " & Today, fntSm, Brushes.Gray, intMarg3, intTop)
                End If
                'Line spaces
                LineSpace(intTop)

                .DrawString(strMol2, fntBody, Brushes.Black, intMargin, intTop)
                .DrawString(strGMol2, fntBody, Brushes.Gray, intMarg1, intTop)
                If strMol2 <> "" Then
                    ' The inner moulding extras are skipped when its quantity is zero, which
                    ' includes a guest inner moulding.
                    If sngrMolQuan <> 0 Then
                        .DrawString(sngrMolQuan & " + metres needed.", fntBody, Brushes.Gray, intMarg3, intTop)
                        intTop = intTop + System.Convert.ToInt32(20 * decFactor)
                        .DrawString(strMol2Notes, fntSm, Brushes.Gray, intMarg1, intTop)
                        .DrawString(Common.MolStock(Mid(strMol2, 16)) & " mts. in stock.", fntSm, Brushes.Gray, intMarg3, intTop)
                    End If
                End If
                'Line spaces
                LineSpace(intTop)

                .DrawString("Mount - ", fntBody, Brushes.Gray, intMargin, intTop)
                .DrawString(strMount, fntBldBody, Brushes.Black, intMargin + 52 * decFactor, intTop - 1 * decFactor)

                'colour code
                If arrCol(0) <> Nothing And strMount <> "No Mount" Then
                    Dim Scol As SolidBrush
                    'Ellipse Size
                    Dim intELx As Integer = System.Convert.ToInt32(150 * decFactor)
                    ' Each colour is a filled circle of about 32 units with a grey outline, the
                    ' first at 403 across and each next one 37 units to the right.
                    For intX As Integer = 0 To UBound(arrCol)
                        Scol = New SolidBrush(arrCol(intX))
                        .FillEllipse(Scol, intMarg2 + intELx, intTop, 45 * decFactor, 45 * decFactor)
                        .DrawEllipse(Pens.Gray, intMarg2 + intELx, intTop, 45 * decFactor, 45 * decFactor)
                        intELx = intELx + System.Convert.ToInt32(52 * decFactor)
                        Scol.Dispose()
                    Next
                    ' The colours are cleared after drawing so the next ticket does not reuse
                    ' them.
                    ReDim arrCol(0)
                End If
                If strMount <> "No Mount" Then
                    ' Two squares, 108 inside 180, share the same centre (36 units in on each
                    ' side), drawing a mount around an opening.
                    .DrawRectangle(Pens.Gray, intMarg2 + 50 * decFactor, intTop + 200 * decFactor, 150 * decFactor, 150 * decFactor)
                    .DrawRectangle(Pens.Gray, intMarg2, intTop + 150 * decFactor, 250 * decFactor, 250 * decFactor)
                End If
                'Line spaces
                LineSpace(intTop)

                ' The margin line and its spacing appear only when a non-zero margin was recorded.
                If strMargin <> "0" Then
                    .DrawString("Mount margin - ", fntBody, Brushes.Gray, intMargin, intTop)
                    .DrawString(strMargin & " mm.", fntBldBody, Brushes.Black, intMargin + 148 * decFactor, intTop - 1 * decFactor)
                    'Line spaces
                    LineSpace(intTop)
                End If

                .DrawString("Glass - ", fntBody, Brushes.Gray, intMargin, intTop)
                .DrawString(strGlass, fntBldBody, Brushes.Blue, intMargin + 52 * decFactor, intTop - 1 * decFactor)
                'Line spaces
                LineSpace(intTop)

                .DrawString(strSund, fntBldBody, Brushes.Blue, intMargin, intTop)
                'Line spaces
                LineSpace(intTop)

                .DrawString(strNotes, fntBody, Brushes.Black, intMargin, intTop)
                'Line spaces
                LineSpace(intTop)
                ' The four extra spacings leave room between the notes and the cost.
                LineSpace(intTop)
                LineSpace(intTop)
                LineSpace(intTop)

                .DrawString(strCost, fntBldBody, Brushes.Black, intMargin, intTop)
                'Line spaces
                LineSpace(intTop)
                'print deposit if set
                If sngSetDep <> 0 Then
                    Dim sngDep, sngTot, sngToPay As Single
                    Dim strToPay, strDep As String
                    ' The ticket shows the whole-invoice position, using the invoice total and the
                    ' deposit from GetInvDeposit rather than this row's own deposit.
                    sngTot = InvoiceTotal(intInvPrint)
                    sngDep = GetInvDeposit(intInvPrint)
                    strDep = FormatCurrency(sngDep, , TriState.True, TriState.False, TriState.UseDefault)
                    sngToPay = sngTot - sngDep
                    strToPay = FormatCurrency(sngToPay, 2, TriState.True, TriState.False, TriState.UseDefault)
                    ' The exact comparison with zero prints "Paid in full" only when the total and
                    ' deposit are equal; any remainder, positive or negative, prints the deposit
                    ' sentence.
                    Select Case sngToPay
                        Case 0
                            .DrawString("Paid in full", fntBody, Brushes.Red, intMargin, intTop)
                        Case Else
                            .DrawString("Deposit on Invoice Total " & strDep & " paid. (" & strToPay & " to pay).", fntBody, Brushes.Red, intMargin, intTop)
                    End Select
                End If
                'Line spaces
                LineSpace(intTop)
                LineSpace(intTop)

                .DrawString("Notes - ", fntBldBody, Brushes.Black, intMargin, intTop)
                'Line spaces
                LineSpace(intTop)

                ' The footer rule and the staff line are at fixed positions near the foot of the
                ' page, whatever intTop has reached.
                .DrawLine(Pens.Black, intMargin, 990 * decFactor, 780 * decFactor, 990 * decFactor)
                If strStaff2 <> "" Then .DrawString("(Issued by - " & strStaff2 & ")", fntBody, Brushes.Gray, intMargin, 1020 * decFactor)
            End With
            Application.DoEvents()
            ' Each ticket is its own one-page document, so the caller repeats Print once per
            ' ticket.
            e.HasMorePages = False

        Catch ex As Exception
            MsgBox("Error occurred at PrintWT." & vbCrLf & _
            ex.Message & vbCrLf & ex.Source, MsgBoxStyle.Information)
        End Try
    End Sub

#End Region

    Private Sub gbtCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles gbtCancel.Click
        ' Sets the global cancel flag before closing, for code elsewhere that checks it.
        blnCancelPrint = True
        Close()
    End Sub

    Private Sub frmPrint_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Clears the global print choices so the next opening of the form starts without a ticket
        ' filter or a chosen printer.
        strPrintWtInv = ""
        sngDep = 0
        strPrinterName = ""
    End Sub

    Private Sub frmPrint_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Sets a fixed background colour from an OLE colour value.
        Me.BackColor = ColorTranslator.FromOle(&HF8E4D8)
        Buttons(True)
        'get to last settings used
        nudPrint.Text = xSetting.GetSetting("User", "Options", "InvCopies", "1")
        nudWT.Text = xSetting.GetSetting("User", "Options", "WTCopies", "1")

        blnCancelPrint = False
        gbtPrint.Focus()
    End Sub

    ''' <summary>
    ''' Sends the invoice and then the work tickets to the printer, or hands over to PDFControl when
    ''' saving to file is selected, and always closes the form afterwards.
    ''' </summary>
    Private Sub gbtPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles gbtPrint.Click
        Select Case blnSaveToPdf
            Case True
                PDFControl()
                ' Unchecking the box runs chkSaveToFile_CheckedChanged, which restores the copy
                ' counts and re-enables the copies group.
                chkSaveToFile.Checked = False
                Exit Sub
            Case Else
                intCopies = CInt(nudPrint.Text)
                intWTCopies = CInt(nudWT.Text)
        End Select

        Buttons(False)
        Cursor = Cursors.WaitCursor

        ' Both counters must start fresh, or the invoice would begin part-way through the rows or
        ' show the wrong page number.
        currentRow = 0
        intPage = 1

        Try
            'print invoice
            If intCopies > 0 Then
                With prtInv
                    If strPrinterName <> "" Then .PrinterSettings.PrinterName = strPrinterName
                    .DocumentName = "Invoice"
                    .PrinterSettings.Copies = System.Convert.ToInt16(intCopies)
                    .Print()
                End With
            End If
            Application.DoEvents()
            If intWTCopies > 0 Then
                ' The rows are fetched again so the loop below counts the tickets of this invoice.
                GetWTData()
                ' currentRow is the field the page handler reads, so each Print call draws the
                ' ticket at the loop's current index.
                For currentRow = 0 To dstWorkTickets.Tables("WorkTickets").Rows.Count - 1
                    ' In "WT" mode only the ticket whose ID matches intWTPrint is printed, and the
                    ' loop stops after it; otherwise every ticket on the invoice becomes its own
                    ' print job.
                    If strPrintWtInv = "WT" Then
                        If intWTPrint = CInt(dstWorkTickets.Tables("WorkTickets").Rows(currentRow).Item("WorkTicketID")) Then
                            With prtWT
                                If strPrinterName <> "" Then .PrinterSettings.PrinterName = strPrinterName
                                .PrinterSettings.Copies = System.Convert.ToInt16(intWTCopies)
                                .DocumentName = "Work Ticket"
                                .Print()
                            End With
                            Exit For
                        End If
                    Else
                        With prtWT
                            If strPrinterName <> "" Then .PrinterSettings.PrinterName = strPrinterName
                            .PrinterSettings.Copies = System.Convert.ToInt16(intWTCopies)
                            .DocumentName = "Work Ticket"
                            .Print()
                        End With
                    End If
                    Application.DoEvents()
                Next
            End If
        Catch ex As Exception
            MsgBox("Print error." & vbCrLf & _
                    ex.Message & vbCrLf & ex.Source, MsgBoxStyle.Exclamation, "Oops")
        Finally
            Cursor = Cursors.Default
            ' The chosen printer is cleared after any outcome, so a later print uses the default
            ' printer unless another is selected.
            strPrinterName = ""
            Close()
        End Try
    End Sub

    ''' <summary>
    ''' Shows the invoice in a maximised modal preview, starting from the first row and page 1.
    ''' </summary>
    Private Sub gbtPrevInv_Click(ByVal sender As Object, ByVal e As EventArgs) Handles gbtPrevInv.Click
        preinv = New MyPrintPreviewDialogWithPrinterSelect
        currentRow = 0
        intPage = 1

        Try
            With preinv
                ' The invoice document is handed to the shared prtPreviewDoc before the dialog is
                ' shown.
                prtPreviewDoc = prtInv
                .AutoScale = True
                .ControlBox = True
                .WindowState = FormWindowState.Maximized
                .StartPosition = FormStartPosition.CenterParent
                .ShowDialog()
            End With
        Catch ex As Exception
            MsgBox("Unable to show print preview." & vbCrLf & _
                   "Check a printer is installed.", MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Previews work tickets one after another, each in the same modal dialog, with currentRow set
    ''' to the ticket being shown.
    ''' </summary>
    Private Sub gbtPrevWt_Click(ByVal sender As Object, ByVal e As EventArgs) Handles gbtPrevWt.Click
        GetWTData()
        preWT = New MyPrintPreviewDialogWithPrinterSelect

        With preWT
            prtPreviewDoc = prtWT
            .AutoScale = True
            .ControlBox = True
            .WindowState = FormWindowState.Maximized
            .StartPosition = FormStartPosition.CenterParent
        End With
        Try
            For currentRow = 0 To dstWorkTickets.Tables("WorkTickets").Rows.Count - 1
                If strPrintWtInv = "WT" Then
                    ' In "WT" mode rows with other IDs are skipped, and only the matching ticket
                    ' is shown before the loop ends.
                    If intWTPrint <> CInt(dstWorkTickets.Tables("WorkTickets").Rows(currentRow).Item("WorkTicketID")) Then
                        Continue For
                    End If
                    preWT.ShowDialog()
                    Exit For
                End If
                ' Outside "WT" mode the dialog opens once per ticket, the next one appearing after
                ' the previous preview is closed.
                preWT.ShowDialog()
            Next
        Catch ex As Exception
            MsgBox("Unable to show print preview." & vbCrLf & _
                   "Check a printer is installed.", MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub prtWT_EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles prtWT.EndPrint
        ' The connection is closed once the ticket document has finished.
        CloseConnection(cnnV3)
    End Sub

    Private Sub prtInv_EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles prtInv.EndPrint
        ' Resetting here means a later print or preview of the invoice starts again at row 0 and
        ' page 1.
        currentRow = 0
        intPage = 1
        CloseConnection(cnnV3)
    End Sub

    Private Sub frmPrint_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Clears the global invoice and ticket selections when the form closes.
        intInvPrint = 0
        strPrintWtInv = ""
        intWTPrint = 0
        intInvPrint = 0
    End Sub

    Private Sub chkSaveToFile_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSaveToFile.CheckedChanged
        ' Saving to file sets both copy counts to zero and locks them; unchecking restores the
        ' saved counts and unlocks them.
        If chkSaveToFile.Checked Then
            blnSaveToPdf = True
            nudPrint.Value = 0
            nudWT.Value = 0
            grpCopies.Enabled = False
        Else
            blnSaveToPdf = False
            nudPrint.Text = xSetting.GetSetting("User", "Options", "InvCopies", "1")
            nudWT.Text = xSetting.GetSetting("User", "Options", "WTCopies", "1")
            grpCopies.Enabled = True

        End If
    End Sub

End Class
