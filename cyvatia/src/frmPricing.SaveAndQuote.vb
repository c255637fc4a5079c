' Saves the priced jobs as work-ticket rows under one invoice number, updates moulding stock, and
' opens the form's secondary dialogs (options, calculator, supplier number, print preview and help
' videos). On save, the customer dialog sets the shared strCustDetails and the invoice number is
' chosen. One WorkTickets row is then inserted per job in arJobs, with stock adjusted after each
' successful insert. The ticket IDs are read back for the print form, and the next invoice number
' is stored before the form resets. Dialogs return results through shared fields such as
' strCustDetails, strID, blnPWok and blnCancelPrint, so each is read right after its dialog
' closes. QuoteDetails builds the text pieces of a quote from the current inputs.
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Linq
Imports System.IO
Imports System.Xml.Serialization
Imports System.Management

Partial Public Class frmPricing
    Inherits System.Windows.Forms.Form


#Region "Buttons & CheckBoxes"

    Private Sub gbtSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtSave.Click
        '   Save details
        Dim intInv As Int32
        Dim frm As frmPrint
        Dim strTicketIDs As String = ""
        Dim x As New xmlReg(True)
        ' Holds the last connection opened in the job loop so the outer Catch can close it.
        Dim cnnJob As System.Data.OleDb.OleDbConnection = Nothing

        strStaff = cboStaffLabels.Text

        ' Checked before the button is disabled, so an empty list leaves Save usable.
        If lstJobs.Items.Count = 0 Then
            MsgBox("No Job details to save!", vbExclamation)
            Exit Sub
        End If

        gbtSave.Enabled = False

        ' Cleared so that only the customer dialog's value counts: still empty afterwards means no
        ' customer was given, and "Cancelled" means the user backed out.
        strCustDetails = ""
        '   Get Customer Details
        Try
            Dim frm2 As New frmInvoiceCustomer

            frm2.StartPosition = FormStartPosition.CenterParent

            frm2.ShowDialog()
            frm2.Dispose()


            If strCustDetails = "" Then
                MsgBox("Customer details needed to save with the invoice!", MsgBoxStyle.Information)
                Exit Sub
            ElseIf strCustDetails = "Cancelled" Then
                gbtSave.Enabled = True
                Exit Sub
            End If

            '   Get Invoice Number
            Me.Cursor = Cursors.WaitCursor
            Dim intCheck As Int32
            ' The invoice number is the larger of the stored "InvNum" setting (default 1) and the
            ' value left in intInv after InvNumCheck; e.g. stored 105 and 103 from InvNumCheck
            ' gives 105.
            intCheck = Val(x.GetSetting("User", "Options", "InvNum", "1"))

            InvNumCheck(intInv)
            If intCheck > intInv Then intInv = intCheck

            '   Get deposit
            If txtDeposit.Visible = True Then
                ' A blank deposit counts as 0; non-numeric text stops the save and re-enables the
                ' button.
                If txtDeposit.Text = "" Then txtDeposit.Text = "0"
                If Not IsNumeric(txtDeposit.Text) Then
                    MsgBox("Please enter a number for the deposit.", MsgBoxStyle.Exclamation)
                    gbtSave.Enabled = True
                    Exit Sub
                End If
                sngDep = txtDeposit.Text
            Else : sngDep = 0
            End If

            ' Iterates arJobs rather than lstJobs, opening a fresh connection per job; the whole
            ' table is filled so the command builder can derive an INSERT from the SELECT.
            For intRec As Integer = 0 To arJobs.Count - 1

                Dim objJob As New clJob

                objJob = DirectCast(arJobs(intRec), clJob)

                Dim strSQL As String = "SELECT * FROM WorkTickets ORDER BY WorkTicketID"
                '   Open connection
                Dim cnn As New System.Data.OleDb.OleDbConnection(DBConnection)
                cnnJob = cnn
                cnn.Open()

                '   Make data adapter and command
                Dim da As New OleDbDataAdapter(strSQL, cnn)
                da.SelectCommand = New System.Data.OleDb.OleDbCommand(strSQL, cnn)

                '   Set command builders
                Dim cb As New OleDbCommandBuilder(da)

                '   Make dataset 
                Dim dsm As New DataSet(), tbl As DataTable

                '   Fill dataset & get table
                da.Fill(dsm, "WorkTickets")
                tbl = dsm.Tables("WorkTickets")

                '   Open new record
                da.InsertCommand = cb.GetInsertCommand

                With objJob


                    '   Get Record
                    Dim rowNew As DataRow
                    rowNew = tbl.NewRow
                    ' Columns are set by ordinal position, so this relies on the column order that
                    ' SELECT * returns; column 0 is not set here.
                    rowNew(1) = intInv
                    rowNew(2) = Val(strCustDetails)
                    rowNew(3) = .Price      ' price
                    rowNew(4) = .MolID
                    rowNew(5) = .Mount & ", " & .MountCol   ' mount and mount column
                    rowNew(6) = .Glass
                    rowNew(7) = .Sundries
                    ' Outer size adds the margin on both sides, e.g. Xmm 300, Ymm 200, Margin 50
                    ' gives "400 X 300Mm".
                    rowNew(8) = (.Xmm + (.Margin * 2)) & " X " & (.Ymm + (.Margin * 2)) & "Mm"
                    rowNew(9) = .Notes
                    rowNew(10) = Replace(.Description, "'", "''")
                    ' Takes the label text from its 11th character onward and wraps it in #
                    ' characters.
                    rowNew(11) = "#" & Mid(lblColDate.Text, 11) & "#"
                    rowNew(12) = Today
                    rowNew(13) = False  'Printed
                    rowNew(14) = False  'Removed (deleted)
                    rowNew(15) = .Number    'Quantity
                    rowNew(16) = .Mol2Id    'Moulding 2 ID
                    rowNew(17) = .Margin
                    rowNew(18) = .Location      'Location
                    If cboStaffLabels.Visible = True Then
                        rowNew(19) = CStr(cboStaffLabels.SelectedItem)
                    End If
                    ' Only the first job gets the real deposit; after each job a non-zero sngDep
                    ' becomes -1, so a deposit of 20 over three jobs stores 20, -1, -1.
                    rowNew(20) = sngDep
                    '   Add record
                    Try
                        tbl.Rows.Add(rowNew)
                        da.Update(dsm, "WorkTickets")
                    Catch exA As Exception
                        MsgBox("Unable to save to DataBase." & vbCrLf & _
                            exA.Message & vbCrLf & exA.Source, MsgBoxStyle.Exclamation)
                        ' A failed insert skips this job's stock and discount steps; the Finally
                        ' still closes the connection.
                        Continue For
                    Finally
                        CloseConnection(cnn)
                    End Try
                    ' These stock steps run only when the insert above succeeded.
                    Dim sngM1WW, sngM1DD, sngM2WW, sngM2DD As Integer

                    ' With two mouldings, stock is worked out for each from its own details, and
                    ' the size variables are reset between them so the second lookup starts from
                    ' zero.
                    If .Mol2Id <> "" Then       'Action stock
                        GetMolDetails(.MolID, "", "", "", sngM1WW, sngM1DD)
                        sngMolQuantity = MolQuantity(.MolID, sngM1WW, sngM1DD, .Xmm & " X " & .Ymm & "Mm", .Number)
                        GetMolStock(.MolID, sngMolQuantity)
                        sngM1WW = Nothing
                        sngM1DD = Nothing
                        GetMolDetails(.Mol2Id, "", "", "", sngM1WW, sngM1DD)
                        sngMol2Quantity = MolQuantity(.Mol2Id, sngM1WW, sngM1DD, .Xmm & " X " & .Ymm & "Mm", .Number)
                        GetMolStock(.Mol2Id, sngMol2Quantity)
                    ElseIf SpecialRecords.GetZeroID <> .MolID Then   'Action stock
                        GetMolDetails(.MolID, "", "", "", sngM2WW, sngM2DD)
                        sngMolQuantity = MolQuantity(.MolID, sngM2WW, sngM2DD, .Xmm & " X " & .Ymm & "Mm", .Number)
                        GetMolStock(.MolID, sngMolQuantity)
                    End If
                    ' Discount is added to sngTotalDisc only when the PrintDisc setting is true
                    ' and the job has a discount.
                    Dim blnPrintDisc As Boolean = xSetting.GetSetting("User", "Options", "PrintDisc", "false")
                    If blnPrintDisc = True And .Discount <> "" Then sngTotalDisc += DiscAmount(.Price, .Discount)
                    ' Lets the UI process messages between jobs during a long save.
                    Application.DoEvents()
                End With
                If sngDep <> 0 Then
                    sngDep = -1
                Else : sngDep = 0
                End If
            Next
            ' Reset after the loop so the -1 marker does not carry into the next save.
            sngDep = 0
            '   Get the ID number of the tickets just saved, so that they can be printed.
            Dim tbl2 As DataTable
            Dim db As New cDatabase
            ' Selects by invoice number, so every ticket stored under intInv is listed, not just
            ' those inserted in this run.
            tbl2 = db.sqlSelect("SELECT WorkTicketID FROM WorkTickets WHERE InvNum = " & intInv & "")
            If Not tbl2 Is Nothing Then
                ' With strTicketIDs starting empty, the result has a leading separator, such as ",
                ' 12, 13".
                For intTic As Int32 = 0 To tbl2.Rows.Count - 1
                    ' With strTicketIDs starting empty, the result is a list with a leading
                    ' separator, such as ", 12, 13".
                    strTicketIDs &= ", " & tbl2.Rows(intTic).Item("WorkTicketID")
                Next
            End If

        Catch exG As Exception
            ' On an unexpected error the next invoice number is still advanced, connections are
            ' closed, and the cursor and Save button are restored.
            MsgBox("There is a problem continuing - " _
                   & vbCrLf & "Try clicking 'Reset', " _
                   & vbCrLf & "Or quote this message to your vendor." _
                   & vbCrLf & exG.Message, MsgBoxStyle.Exclamation)
            xSetting.SaveSetting("User", "Options", "InvNum", (intInv + 1).ToString)
            CloseConnection(cnnV3)
            If cnnJob IsNot Nothing Then cnnJob.Close()
            Me.Cursor = Cursors.Default
            gbtSave.Enabled = True
            Exit Sub

        Finally
            ' Finally also runs on the Exit Sub paths inside the Try, so the cursor is reset after
            ' each of them.
            CloseConnection(cnnV3)      'close connection.
            Me.Cursor = Cursors.Default
        End Try

        frm = New frmPrint

        If lstJobs.Items.Count = 0 Then
            MsgBox("    No Jobs to print.", MsgBoxStyle.Information, "Oops!")
            gbtSave.Enabled = True
            Exit Sub
        Else
            strPrintWtInv = ""
            frm.lblInvInfo.Text = "Invoice Number " & intInv & vbCrLf & _
            "work ticket(s) " & strTicketIDs & vbCrLf & _
            "has been saved."

            intInvPrint = intInv
            '   Update xml file with next invoice number
            xSetting.SaveSetting("User", "Options", "InvNum", (intInv + 1).ToString)
            frm.StartPosition = FormStartPosition.CenterParent
            frm.ShowDialog()
            frm.Dispose()
            ' The colon-joined statements belong to the single-line If, so all three run only when
            ' printing was cancelled.
            If blnCancelPrint = True Then blnCancelPrint = False : _
                strCustDetails = "" : strTicketIDs = ""
        End If


        TabControl1.SelectedTab = tabMain

        ' After the reset, Save and Add stay disabled until a new job is entered.
        ResetForm()

        gbtSave.Enabled = False
        gbtAdd.Enabled = False

    End Sub

    Private Sub mtsOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mtsOptions.Click
        '   Button to get to the Options form.
        Dim strPW As String = xSetting.GetSetting("V4", "Prog", "PW", " ")
        Dim frm As New frmOptions
        '   Test if there's a password
        If Trim(strPW) = "" Then
            Try
                frm.ShowDialog()
            Catch ex As Exception
                MsgBox("There was a problem loading the Options form -" & _
                    vbCrLf & "Try closing the program and restarting it." & _
                    vbCrLf & ex.Message, MsgBoxStyle.Information)
            End Try
        Else
            Dim frm2 As New frmPassword
            frm2.ShowDialog()
            frm2.Dispose()
            ' blnPWok is set by the password dialog; when it is false, Options is not shown but is
            ' still disposed below.
            If blnPWok = True Then
                Try
                    frm.ShowDialog()
                Catch ex As Exception
                    MsgBox("There was a problem loading the Options form -" & _
                        vbCrLf & "Try closing the program and restarting it." & _
                        vbCrLf & ex.Message, MsgBoxStyle.Information)
                End Try
            End If
        End If
        frm.Dispose()

    End Sub

#End Region

    Private Sub frmPricing_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

        FormGraphics(Me, Me.DisplayRectangle.Width, Me.DisplayRectangle.Height)

    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        ' A stored discount of 0 hides the discount box and leaves blnChanged alone; otherwise
        ' each click toggles the box, loads the stored percent, and marks the price as stale.
        Dim sngD As Single = Val(xSetting.GetSetting("User", "Percent", "Discount", "0"))
        If sngD = 0 Then nudDisc.Visible = False : Exit Sub
        If nudDisc.Visible = False Then nudDisc.Visible = True Else nudDisc.Visible = False
        If nudDisc.Visible = True Then nudDisc.Text = sngD
        blnChanged = True
    End Sub

    Private Sub frmPricing_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        '   Hide the initial form if still visible.
        frmStart.Hide()
        If txtX.Text = "" Then txtX.Focus()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        '   Print preview.
        If blnChanged = True Then
            MsgBox("Details have changed since 'Total Price' was clicked." & vbCrLf & _
                "Note new price.", MsgBoxStyle.Exclamation, "Oops.")
            gbtPrice.PerformClick()
            Exit Sub
        End If
        '   Initialise the print preview
        prePremQuote = New PrintPreviewDialog
        prtPremQuote = New PrintDocument
        prtPremQuote.DocumentName = "Quotation"
        Try
            With prePremQuote
                .Document = prtPremQuote
                .AutoScale = True
                .ControlBox = True
                .WindowState = FormWindowState.Maximized
                .StartPosition = FormStartPosition.CenterParent
                .ShowDialog()
            End With
        Catch exo As Exception
            MsgBox("Unable to show print preview." & _
                vbCrLf & "Check a printer is installed.", MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub mtsCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mtsCalc.Click
        ' The calculator is shown modeless and is not disposed here.
        Dim frm As New Form1
        Try
            frm.StartPosition = FormStartPosition.CenterScreen
            frm.Show()
        Catch ex As Exception
            MsgBox("There was a problem loading the Calculator form -" & _
                vbCrLf & ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub

    Private Sub gbtSuppNum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtSuppNum.Click

        Dim frm As New frmSuppNum
        Try
            frm.StartPosition = FormStartPosition.CenterParent
            frm.ShowDialog()
            frm.Dispose()

        Catch ex As Exception
            MsgBox("There was a problem loading the Supplier Number form -" & _
                vbCrLf & ex.Message, MsgBoxStyle.Information)
            Exit Sub
        End Try


        ' strID is set by the supplier-number dialog; empty means nothing was chosen.
        If strID = "" Then Exit Sub

        If Not txtMoulding2.Enabled Then
            txtMoulding.Text = strID
        End If

        ' With the second moulding enabled, the ID fills the first empty box; if both are filled,
        ' strID is kept and the user is asked to clear one.
        If txtMoulding2.Enabled Then
            If txtMoulding.Text = "" Then
                txtMoulding.Text = strID
            ElseIf txtMoulding2.Text = "" Then
                txtMoulding2.Text = strID
            ElseIf txtMoulding.Text <> "" And txtMoulding2.Text <> "" Then
                MsgBox("Please clear one of the Moulding ID boxes.   ", MsgBoxStyle.Information)
                Exit Sub
            End If
        End If
        strID = ""

    End Sub

#Region "Menu Strip"

    Private Sub mtsBasic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mtsBasic.Click

        Dim x As New xmlReg(True)
        Dim intAnswer As Int32

        intAnswer = MsgBox("Do you wish to use the Basic program?   " & vbCrLf & _
                           "    Program will close and restart.   ", _
                           MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, " Change program type.")

        If intAnswer = MsgBoxResult.No Then Exit Sub

        ' Non-trial copies read the old SellerNum before it is overwritten, then store the program
        ' number as SellerNum and the old value as SellerNum2, so the order of these calls
        ' matters.
        If blnTrial = False Then
            Dim strSellerNum As String = x.GetSetting("V4", "Start", "SellerNum", "?")
            Dim strProgNum As String = ""
            GetProgNum(strProgNum)
            BasicCheck(strProgNum)
            x.SaveSetting("V4", "Start", "SellerNum", strProgNum)
            x.SaveSetting("V4", "Start", "SellerNum2", strSellerNum)
        End If

        ' Restart reloads the program so the changed settings take effect.
        Application.Restart()

    End Sub

    Private Sub SetUpLabelsValuesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetUpLabelsValuesToolStripMenuItem.Click
        ' Each help item plays its own video file through PlayMP4.
        PlayMP4("OBVITEC4LabelsValues.mp4")
    End Sub

    Private Sub GivePricesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GivePricesToolStripMenuItem.Click
        PlayMP4("OBVITEC4Pricing.mp4")
    End Sub

    Private Sub SaveWorkTicketsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveWorkTicketsToolStripMenuItem.Click
        PlayMP4("OBVITEC4Saving.mp4")
    End Sub

    Private Sub ManageDatabaseIIToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManageDatabaseIIToolStripMenuItem.Click
        PlayMP4("OBVITEC4ManageDB.mp4")
    End Sub

#End Region

    ''' <summary>
    ''' Fills each ByRef string with a labelled quote line taken from the current form inputs, for
    ''' use when a quotation is produced.
    ''' </summary>
    Public Sub QuoteDetails(ByRef rebate As String, ByRef mol As String, ByRef mount As String, ByRef glass As String, _
             ByRef sundries As String, ByRef price As String, ByRef quantity As String, ByRef disc As String)

        '   Collect together all details for the quote
        Dim sngX As Single = Trim(txtX.Text), sngY As Single = Trim(txtY.Text)
        Dim intLoop As Integer

        ' Called with sngX and sngY; the rebate text uses their values after the call.
        GetRebateSize(sngX, sngY, nudMargin.Value)
        rebate = "Rebate size - " & sngX & " x " & sngY

        rebate &= " " & strSizeMode

        If txtMoulding2.Text <> "" Then
            ' Two mouldings are joined with " + ", e.g. "Moulding ID - A + B".
            mol = txtMoulding.Text & " + " & txtMoulding2.Text
        Else : mol = txtMoulding.Text
        End If
        mol = "Moulding ID - " & mol
        mount = "Mount - " & cboMount.Text
        glass = "Glass - " & cboGlass.Text
        If lstSundries.Items.Count = 0 Then
            sundries = ""
        Else
            sundries = ""
            For intLoop = 0 To lstSundries.Items.Count - 1
                ' Each sundry is followed by ", ", so two items give "A, B, " with a trailing
                ' separator.
                sundries &= lstSundries.Items(intLoop).ToString & ", "
            Next
        End If
        price = txtPrice.Text
        quantity = "Quantity - " & numFrame.Text
        ' The discount note appears only while the discount box is visible.
        If nudDisc.Visible = True Then
            disc = " (inc. " & nudDisc.Text & "% disc.)"
        Else
            disc = ""
        End If
    End Sub

End Class
