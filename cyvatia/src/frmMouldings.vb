' Browses, finds, adds, edits and deletes rows of the Mouldings table through one record panel.
' GetData loads a query result into tlbMouldings, currentRow indexes into it, and FillBoxes copies
' that row into the controls; each navigation button moves currentRow and then calls FillBoxes.
' Add and Edit set opMode, and YellowBoxes plus LockButtons make the fields editable. Save
' branches on opMode: it inserts through a command builder for Add or runs an UPDATE for Edit,
' then WhiteBoxes and UnlockButtons return the form to browse mode. The shared strSql query is
' read on load and rewritten by Cancel, Delete, Closing and the supplier-number lookup.
Imports System.Data.OleDb

Public Class frmMouldings
    ''' <summary>
    ''' Holds the ID that the delete command uses as its parameter value.
    ''' </summary>
    Private strSearch As String = ""
    ''' <summary>
    ''' Mode flag: empty while browsing, "Add" or "Edit" while a record is open for change. Save,
    ''' FormClosing and cboSupplier_KeyPress all branch on it.
    ''' </summary>
    Private opMode As String = ""
    Private strOrigID As String = ""
    ''' <summary>
    ''' Collects notes from CheckMouldingRecord about optional fields left empty; the add
    ''' confirmation shows it, and Save clears it afterwards.
    ''' </summary>
    Private strMess As String = ""
    Private blnNoRecords As Boolean = False
    ''' <summary>
    ''' Enabled states of the First, Back, Next and Last buttons, captured when editing starts and
    ''' put back by Save once LockButtons has disabled the navigation group.
    ''' </summary>
    Private blEn(3) As Boolean
    ''' <summary>
    ''' Index into tlbMouldings of the row on show; FillBoxes reads it and the navigation handlers
    ''' change it.
    ''' </summary>
    Private currentRow As Integer
    ''' <summary>
    ''' Result of the last GetData; FillBoxes and every navigation handler leave early while it is
    ''' Nothing.
    ''' </summary>
    Private tlbMouldings As DataTable

    ''' <summary>
    ''' Puts the panel into edit mode: the tagged text boxes turn yellow and writable, the ID box is
    ''' locked, and Close is disabled until Save or Cancel.
    ''' </summary>
    Private Sub YellowBoxes()
        For Each BoxYellowed As Control In grpRecord.Controls
            If TypeOf (BoxYellowed) Is TextBox Then
                Dim MolText As TextBox = CType(BoxYellowed, TextBox)
                If MolText.Tag Is "2" Then
                    MolText.BackColor = Color.Yellow
                    MolText.ReadOnly = False
                End If
            End If
        Next
        'textboxes with different names
        cboSupplier.BackColor = Color.Yellow
        ' The ID is locked while editing because the Edit UPDATE takes its WHERE value from
        ' txtMolId; gbtAdd_Click unlocks it again for a new record.
        txtMolId.ReadOnly = True
        txtMolId.BackColor = Color.White
        gbtClose.Enabled = False
        chkCurrent.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Returns the panel to browse mode, the reverse of YellowBoxes; the ID box becomes the yellow
    ''' editable field because Find reads its search value from it.
    ''' </summary>
    Private Sub WhiteBoxes()
        For Each BoxWhited As Control In grpRecord.Controls
            If TypeOf (BoxWhited) Is TextBox Then
                Dim WhiteText As TextBox = CType(BoxWhited, TextBox)
                If WhiteText.Tag Is "2" Then
                    WhiteText.BackColor = Color.White
                    WhiteText.ReadOnly = True
                End If
            End If
        Next
        'textboxes with different names
        cboSupplier.BackColor = Color.White
        txtMolId.BackColor = Color.Yellow
        txtMolId.ReadOnly = False
        gbtClose.Enabled = True
        ' Only the cursor changes here; the check box itself stays enabled.
        chkCurrent.Cursor = Cursors.No
    End Sub
    ''' <summary>
    ''' Reloads the supplier list and blanks every entry field; chkCurrent is not reset.
    ''' </summary>
    Private Sub EmptyBoxes()
        Common.FillSupplierList(cboSupplier)
        cboSupplier.Text = ""
        txtSupplierNum.Clear()
        txtWidth.Clear()
        txtPrice.Clear()
        txtNotes.Clear()
        txtWaste.Clear()
        txtUsed.Clear()
        txtStock.Clear()
        txtMolId.Clear()
        txtBase.Clear()
        txtMolMarkup.Clear()
    End Sub
    ''' <summary>
    ''' While adding or editing, the action and navigation groups are disabled and only Save and
    ''' Cancel remain enabled.
    ''' </summary>
    Private Sub LockButtons()
        grpButtons.Enabled = False
        grpNavBtns.Enabled = False
        gbtSave.Enabled = True
        gbtCancel.Enabled = True
    End Sub
    Private Sub UnlockButtons()
        grpButtons.Enabled = True
        grpNavBtns.Enabled = True
        gbtSave.Enabled = False
        gbtCancel.Enabled = False
    End Sub
    ''' <summary>
    ''' Replaces tlbMouldings with the query result but leaves currentRow unchanged, so callers set
    ''' it before FillBoxes.
    ''' </summary>
    Private Sub GetData(ByVal sql As String)
        Dim moul As cDatabase = New cDatabase 'get dataset of stock
        tlbMouldings = moul.sqlSelect(sql)
    End Sub
    ''' <summary>
    ''' Copies row currentRow into the controls, putting the user defaults in place of empty or zero
    ''' waste, markup and base values.
    ''' </summary>
    Private Sub FillBoxes()
        Dim strDefBase As String
        Dim strDefMarkup As String
        ' Default base and markup come from the user settings, falling back to "400" and "4" when
        ' these are not set.
        strDefBase = Common.xSetting.GetSetting("User", "Frame", "FrameBase", "400")
        strDefMarkup = Common.xSetting.GetSetting("User", "Frame", "MolMarkup", "4")
        Dim Mdbprice As Single = 0.0
        cboSupplier.Text = ""
        If tlbMouldings Is Nothing Then
            Exit Sub
        End If
        With tlbMouldings
            ' The ID is taken from the first column rather than by name.
            txtMolId.Text = .Rows(currentRow).Item(0).ToString
            cboSupplier.SelectedText = .Rows(currentRow).Item("Supplier").ToString
            txtSupplierNum.Text = .Rows(currentRow).Item("Supplier No").ToString
            txtWidth.Text = .Rows(currentRow).Item("Width").ToString
            Mdbprice = CSng(.Rows(currentRow).Item("Price"))
            FormatBox(Mdbprice)
            txtPrice.Text = Mdbprice.ToString
            txtNotes.Text = .Rows(currentRow).Item("Notes").ToString
            txtWaste.Text = .Rows(currentRow).Item("Waste").ToString
            ' A zero or empty waste value is shown as the Options Waste setting, for example 10
            ' when that setting is absent.
            If txtWaste.Text = "0" Or txtWaste.Text = "" Then
                txtWaste.Text = Common.xSetting.GetSetting("User", "Options", "Waste", "10")
            End If
            txtUsed.Text = .Rows(currentRow).Item("Used").ToString
            txtStock.Text = .Rows(currentRow).Item("Stock").ToString
            If CBool(.Rows(currentRow).Item("Current")) Then
                chkCurrent.Checked = True
            Else
                chkCurrent.Checked = False
            End If
            ' The title only changes when there are several rows: currentRow 2 of 5 rows gives "3
            ' of 5 mouldings."
            If .Rows.Count > 1 Then
                Me.Text = (currentRow + 1) & " of " & .Rows.Count & " mouldings."
            End If
            ' With a single row there is nowhere to move, so the whole navigation group is
            ' disabled.
            If .Rows.Count = 1 Then
                grpNavBtns.Enabled = False
            Else
                grpNavBtns.Enabled = True
            End If
            ' A DBNull or "0" markup falls back to the default, so a row with markup 0 shows "4"
            ' under the fallback setting; base follows the same rule below.
            If Not IsDBNull(.Rows(currentRow).Item("MolMarkup")) Then
                txtMolMarkup.Text = .Rows(currentRow).Item("MolMarkup").ToString
            Else
                txtMolMarkup.Text = strDefMarkup
            End If
            If txtMolMarkup.Text = "0" Then
                txtMolMarkup.Text = strDefMarkup
            End If
            If Not IsDBNull(.Rows(currentRow).Item("MolBase")) Then
                txtBase.Text = .Rows(currentRow).Item("MolBase").ToString
            Else
                txtBase.Text = strDefBase
            End If
            If txtBase.Text = "0" Then
                txtBase.Text = strDefBase
            End If
        End With
        ' Blue marks a value equal to the default, compared with Val so that "400" and "400.0"
        ' both count; typing in either box turns it black.
        If Val(txtBase.Text) = Val(strDefBase) Then txtBase.ForeColor = Color.Blue Else txtBase.ForeColor = Color.Black
        If Val(txtMolMarkup.Text) = Val(strDefMarkup) Then txtMolMarkup.ForeColor = Color.Blue Else txtMolMarkup.ForeColor = Color.Black
        ' An empty Used value is shown as 0.
        If txtUsed.Text = "" Then txtUsed.Text = "0"
    End Sub
    ''' <summary>
    ''' Checks the required fields in order, and the first empty one shows a message and returns
    ''' False. Empty optional fields only add a note to strMess, and the function returns True.
    ''' </summary>
    Private Function CheckMouldingRecord() As Boolean
        If txtMolId.Text = "" Then
            MsgBox("Moulding ID needed.", MsgBoxStyle.Exclamation)
            Return False
        End If
        If cboSupplier.Text = "" Then
            MsgBox("Supplier name needed.", MsgBoxStyle.OkOnly)
            Return False
        End If
        If txtSupplierNum.Text = "" Then
            MsgBox("Supplier number needed.", MsgBoxStyle.OkOnly)
            Return False
        End If
        If txtWidth.Text = "" Then
            MsgBox("Width (in Mm) needed.", MsgBoxStyle.OkOnly)
            Return False
        End If
        If txtPrice.Text = "" Then
            MsgBox("Moulding cost (in £.p/mt) needed.", MsgBoxStyle.OkOnly)
            Return False
        End If
        If txtMolMarkup.Text = "" Then
            strMess = "Markup left as default."
        End If
        If txtNotes.Text = "" Then
            ' Empty notes become a single space, so the saved Notes value is never an empty
            ' string.
            txtNotes.Text = " "
            strMess = strMess + "Notes field left blank." & vbCrLf
        End If
        If txtWaste.Text = "" Then
            strMess = strMess + "Waste % left as default." & vbCrLf
        End If
        If txtStock.Text = "" Then
            strMess = strMess + "Stock field left at zero." & vbCrLf
        End If
        If Not chkCurrent.Checked Then
            strMess = strMess + "Not marked as 'Current'."
        End If
        Return True
    End Function
    ''' <summary>
    ''' Suggests the next ID as one more than the largest purely numeric MolID and shows it in
    ''' lblNextNum.
    ''' </summary>
    Private Sub NextNum()
        Dim intA As Integer = 0
        Dim lngNum As Long = 0
        Dim nextdb As New cDatabase
        Dim msnext As DataTable = nextdb.sqlSelect("SELECT MolID FROM Mouldings")
        If msnext IsNot Nothing Then
            For intA = 0 To msnext.Rows.Count - 1
                ' The length test skips IDs that do not round-trip through Val: "12A" gives 12
                ' (two characters against three) and "00123" gives 123 (three against five), so
                ' only plain numbers such as "123" compete for the maximum.
                If Len(CStr(msnext.Rows(intA).Item(0))) = Len(CStr(Val(msnext.Rows(intA).Item(0)))) AndAlso Val(msnext.Rows(intA).Item(0)) > lngNum Then
                    lngNum = CLng(Val(msnext.Rows(intA).Item(0)))
                End If
            Next
        End If
        'increment last no (add 1 to get next no)
        lngNum = lngNum + 1
        ' More than five digits is refused: a maximum of 99999 gives 100000, shown as unavailable.
        If Len(CStr(lngNum)) > 5 Then
            lblNextNum.Text = "NextNum - Unavailable"
        Else
            lblNextNum.Text = "NextNum - " & lngNum.ToString
        End If
    End Sub
    Private Sub gbtClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Captures the navigation states before LockButtons disables their group, so that Save can
    ''' restore them exactly.
    ''' </summary>
    Private Sub gbtEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtEdit.Click
        blEn(0) = gbtFirst.Enabled
        blEn(1) = gbtBack.Enabled
        blEn(2) = gbtNext.Enabled
        blEn(3) = gbtLast.Enabled
        YellowBoxes()
        LockButtons()
        Common.FillSupplierList(cboSupplier)
        txtPrice.Focus()
        Me.Text = "Editing current Record."
        opMode = "Edit"
    End Sub
    ''' <summary>
    ''' Trims the typed ID. GUEST or a value rejected by ValidateMolID clears the form; otherwise it
    ''' loads the rows with that MolID, with apostrophes doubled for the SQL literal, and shows the
    ''' first of them.
    ''' </summary>
    Private Sub gbtFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtFind.Click
        Dim strFindSearch As String = Trim(txtMolId.Text)
        If strFindSearch = String.Empty Then
            MsgBox("Enter Moulding ID to find", MsgBoxStyle.Information, "ID Missing")
            txtMolId.Focus()
            Exit Sub
        End If
        If strFindSearch = "GUEST" Or Not ValidateMolID(strFindSearch) Then
            txtMolId.Clear()
            txtMolId.Focus()
            EmptyBoxes()
            Exit Sub
        End If
        'get mouldings database
        GetData("SELECT * FROM Mouldings WHERE MolID ='" & Replace(strFindSearch, "'", "''") & "'")
        txtMolId.Focus()
        txtMolId.SelectAll()
        ' Reset to 0 because the new table may hold fewer rows than the old index.
        currentRow = 0
        FillBoxes()
        Me.Text = " Moulding Record - " & strFindSearch
    End Sub
    ''' <summary>
    ''' Width, waste, stock and base keys go through NumbersNoPoint, while price and markup use
    ''' NumbersOnly; this matches the Integer and Single conversions in the Edit save.
    ''' </summary>
    Private Sub txtWidth_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtWidth.KeyPress
        NumbersNoPoint(e)
    End Sub
    Private Sub txtPrice_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrice.KeyPress
        NumbersOnly(e)
    End Sub
    Private Sub txtWaste_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtWaste.KeyPress
        NumbersNoPoint(e)
    End Sub
    Private Sub txtStock_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtStock.KeyPress
        NumbersNoPoint(e)
    End Sub
    ''' <summary>
    ''' Starts a new record: it clears the fields, enters edit mode, suggests an ID and pre-fills
    ''' base and markup with the defaults shown in blue.
    ''' </summary>
    Private Sub gbtAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtAdd.Click
        EmptyBoxes()
        YellowBoxes()
        LockButtons()
        NextNum()
        ' YellowBoxes has just locked the ID, but a new record needs one typed in, so it is
        ' reopened.
        txtMolId.BackColor = Color.Yellow
        txtMolId.ReadOnly = False
        txtUsed.Text = "0"
        txtBase.Text = Common.xSetting.GetSetting("User", "Frame", "FrameBase", "400")
        txtBase.ForeColor = Color.Blue
        txtMolMarkup.Text = Common.xSetting.GetSetting("User", "Frame", "MolMarkup", "4")
        txtMolMarkup.ForeColor = Color.Blue
        Me.Text = "Adding a new Record."
        opMode = "Add"
        cboSupplier.Focus()
    End Sub
    ''' <summary>
    ''' Fills a DataSet with the whole table so the command builder can generate an INSERT for Add.
    ''' Edit instead runs a hand-built UPDATE. Both paths then return to browse mode.
    ''' </summary>
    Private Sub gbtSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtSave.Click
        Dim sSQL As String = "SELECT * FROM Mouldings"
        Dim cnn As New OleDbConnection(DBConnection)
        Dim ad As New OleDbDataAdapter(sSQL, cnn)
        ad.SelectCommand = New OleDbCommand(sSQL, cnn)
        Dim cb As New OleDbCommandBuilder(ad)
        ' Brackets make the generated commands quote column names such as "Supplier No", which
        ' contains a space.
        cb.QuotePrefix = "["
        cb.QuoteSuffix = "]"
        cnn.Open()
        Dim ds As New DataSet
        ad.Fill(ds, "Mouldings")
        Dim tbl As DataTable = ds.Tables("Mouldings")
        'add new  record
        If opMode = "Add" Then
            'check again if already entered new entry
            If txtMolId.Text = "GUEST" Or txtMolId.Text = "X" Then
                ' Each early exit closes cnn itself, because the close at the end of the method is
                ' skipped.
                MsgBox(" Sorry you can't use '" + txtMolId.Text + "' as a Moulding ID.", MsgBoxStyle.Information, "Reserved ID")
                txtMolId.Clear()
                txtMolId.Focus()
                cnn.Close()
                Exit Sub
            End If
            ' A True result from CheckID is treated as the ID already being taken.
            If CheckID(Trim(txtMolId.Text)) Then
                MsgBox("Moulding ID already in use.", MsgBoxStyle.Exclamation)
                txtMolId.Focus()
                cnn.Close()
                Exit Sub
            End If
            ' A failed check leaves the form in add mode with the buttons still locked, so the
            ' user can correct the entry and save again.
            If Not CheckMouldingRecord() Then cnn.Close() : Exit Sub
            ad.InsertCommand = cb.GetInsertCommand()
            Dim rowNew As DataRow = tbl.NewRow
            rowNew.Item("MolID") = Trim(txtMolId.Text)
            rowNew.Item("Supplier") = Trim(cboSupplier.Text)
            rowNew.Item("Supplier No") = txtSupplierNum.Text
            ' Val turns empty text into 0, so an empty stock box is stored as zero, as the
            ' CheckMouldingRecord note says.
            rowNew.Item("Width") = Val(txtWidth.Text)
            rowNew.Item("Price") = Val(txtPrice.Text)
            rowNew.Item("MolMarkup") = Val(txtMolMarkup.Text)
            rowNew.Item("MolBase") = Val(txtBase.Text)
            'write notes text
            rowNew.Item("Notes") = txtNotes.Text
            rowNew.Item("Waste") = Val(txtWaste.Text)
            rowNew.Item("Used") = 0
            rowNew.Item("Stock") = Val(txtStock.Text)
            ' When the check box is hidden, a new moulding is always saved as current.
            If chkCurrent.Visible Then
                rowNew.Item("Current") = chkCurrent.CheckState
            Else
                rowNew.Item("Current") = True
            End If
            Try
                ' The row joins the table and Update sends the generated INSERT; on failure the
                ' message is shown, but the form still returns to browse mode below.
                tbl.Rows.Add(rowNew)
                ad.Update(ds, "Mouldings")
                MsgBox("New Record (Moulding ID " & txtMolId.Text & ") added." & vbCrLf & strMess, MsgBoxStyle.Information)
            Catch exp As Exception
                MsgBox("Unable to save to DataBase." & vbCrLf & exp.ToString & vbCrLf & exp.Source, MsgBoxStyle.Exclamation)
            End Try
            lblNextNum.Text = ""
        ElseIf opMode = "Edit" Then
            ' Text values get apostrophes doubled for the SQL literals. Numbers pass through Val
            ' and then CInt or CSng, so a width of "12.7" is saved as 13.
            Dim strOrigMolds As String = Replace(txtMolId.Text, "'", "''")
            Dim strSupplier As String = Replace(cboSupplier.Text, "'", "''")
            Dim strSuppNum As String = Replace(txtSupplierNum.Text, "'", "''")
            Dim intWidth As Integer = CInt(Val(txtWidth.Text))
            Dim sdcPrice As Single = CSng(Val(txtPrice.Text))
            Dim sngMolMarkup As Single = CSng(Val(txtMolMarkup.Text))
            Dim intMolBase As Integer = CInt(Val(txtBase.Text))
            Dim strNotes As String = Replace(txtNotes.Text, "'", "''") 'disable apostrophes for write
            Dim intWaste As Integer = CInt(Val(txtWaste.Text))
            Dim intUsed As Integer = CInt(Val(txtUsed.Text))
            Dim intStock As Integer = CInt(Val(txtStock.Text))
            ' CBool of the check state gives False only for Unchecked.
            Dim blCurrent As Boolean = CBool(chkCurrent.CheckState)
            ' The WHERE clause uses txtMolId, which stays read-only during editing, so it still
            ' names the record that was loaded.
            sSQL = "UPDATE Mouldings SET Supplier = '" + strSupplier + "',[Supplier No] = '" + strSuppNum + _
                "',Width = " + CStr(intWidth) + ",Price = " + CStr(sdcPrice) + ",Notes = '" + strNotes + _
                "',Waste = " + CStr(intWaste) + ",Used = " + CStr(intUsed) + _
                ",Stock = " + CStr(intStock) + ",[Current] = " + CStr(blCurrent) + _
                ",MolMarkup = " + CStr(sngMolMarkup) + ",MolBase = " + CStr(intMolBase) + _
                " WHERE MolID = '" + strOrigMolds + "'"
            ' The shared cnnV3 is closed and reopened fresh to run the UPDATE.
            CloseConnection(cnnV3)
            cnnV3 = New OleDbConnection(DBConnection)
            cnnV3.Open()
            Dim cmd As New OleDbCommand(sSQL, cnnV3)
            ad = New OleDbDataAdapter(sSQL, cnnV3)
            ad.UpdateCommand = cmd
            Try
                ' The write itself is cmd.ExecuteNonQuery; after AcceptChanges the DataSet holds
                ' no pending rows, so ad.Update has nothing to send.
                ds.GetChanges(DataRowState.Modified)
                ds.AcceptChanges()
                cmd.ExecuteNonQuery()
                ad.Update(ds, "Mouldings")
                MsgBox("Record has been updated.", MsgBoxStyle.Information)
            Catch exp As Exception
                MsgBox("Unable to update DataBase." & vbCrLf & exp.Message & vbCrLf & exp.Source)
            End Try
            strOrigID = ""
        End If
        ' Both save paths end here, back in browse mode with the navigation buttons as they were
        ' when editing began.
        UnlockButtons()
        WhiteBoxes()
        gbtFirst.Enabled = Me.blEn(0)
        gbtBack.Enabled = Me.blEn(1)
        gbtNext.Enabled = Me.blEn(2)
        gbtLast.Enabled = Me.blEn(3)
        txtMolId.Enabled = True
        opMode = ""
        sSQL = ""
        strMess = ""
        strOrigID = ""
        Me.Text = " Moulding Record"
        cnn.Close()
        CloseConnection(cnn)
    End Sub
    ''' <summary>
    ''' Asks first, with No as the default button. Yes returns to browse mode and resets the shared
    ''' list query, but the boxes are not refilled.
    ''' </summary>
    Private Sub gbtCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtCancel.Click
        Dim response As MsgBoxResult
        response = MsgBox("Cancel current work?", MsgBoxStyle.YesNo + _
        MsgBoxStyle.DefaultButton2)
        If response = MsgBoxResult.No Then
            Exit Sub
        Else
            strSql = "SELECT * FROM Mouldings ORDER BY Supplier,MolID"
            WhiteBoxes()
            UnlockButtons()
            opMode = ""
            lblNextNum.Text = ""
            cboSupplier.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' While a record is open for change, closing asks for confirmation, and No cancels the close.
    ''' Otherwise the shared query is set back from strOldSQL.
    ''' </summary>
    Private Sub frmMouldings_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If opMode = "Add" Or opMode = "Edit" Then
            Dim response As MsgBoxResult
            response = MsgBox("Have you finished Adding/Updating record?  ", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2)
            If response = MsgBoxResult.No Then
                e.Cancel = True
                Exit Sub
            End If
        End If
        opMode = ""
        CloseConnection(cnnV3)
        Dim lowStock As Integer, xReg As New xmlReg(True)
        lowStock = CInt(xReg.GetSetting("User", "Options", "LowStock", "3"))
        strSql = strOldSQL
    End Sub
    ''' <summary>
    ''' Colours the tagged controls, adapts the cost caption, loads rows with the shared query,
    ''' applies the layout for the program mode and shows the first row.
    ''' </summary>
    Private Sub frmMouldings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim box As Control
            For Each box In Me.Controls 'set form and control colours
                If box.Tag Is "1" Then
                    box.BackColor = ColorTranslator.FromOle(16311512)
                End If
            Next
            Dim strCurr As String = ""
            CurrencySymbol(strCurr)
            ' The caption is rewritten only for a symbol other than £; "$" gives "Cost($0.00)".
            If strCurr <> "£" Then
                Label4.Text = "Cost(" & strCurr & "0.00)"
            End If
            ' Runs whatever query is in the shared strSql when the form opens.
            GetData(strSql)
            ' Outside Basic mode an empty table clears the opening list's tstMol and leaves before
            ' the mode-specific layout below is applied. Basic mode carries on.
            If tlbMouldings Is Nothing Then
                MsgBox("No records in Mouldings datatable.", MsgBoxStyle.Information)
                If Not strProgMode = "Basic" Then
                    If TypeOf ActiveForm Is frmList Then CType(ActiveForm, frmList).tstMol.Text = ""
                    Exit Sub
                End If
            End If
            ' Premier hides record navigation, and Basic shows the used and stock boxes.
            Select Case strProgMode
                Case "Premier"
                    grpNavBtns.Visible = False
                Case "Basic"
                    txtUsed.Visible = True
                    txtStock.Visible = True
            End Select
            ' currentRow is still 0 here, so the first row is shown with the Back and First
            ' buttons set for the start.
            If tlbMouldings IsNot Nothing Then
                If tlbMouldings.Rows.Count > 0 Then
                    Common.NavButtons("Start", gbtFirst, gbtBack, gbtNext, gbtLast)
                    FillBoxes()
                    WhiteBoxes()
                End If
            End If
            opMode = ""
        Catch exp As Exception
            MsgBox("There was a problem loading the mouldings form -" & vbCrLf _
                   & "Try closing the program and restarting it." & vbCrLf & exp.Message, MsgBoxStyle.Information)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Needs an ID and a confirmation, then runs a parameterised DELETE. On success it rebuilds the
    ''' list query for the current view and closes the form; on failure it reloads the full table.
    ''' </summary>
    Private Sub gbtDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtDelete.Click
        Dim cmd As OleDbCommand = Nothing, sSQL As String
        Dim response As MsgBoxResult
        If txtMolId.Text = "" Then
            MsgBox("No record to delete!", MsgBoxStyle.Exclamation, "Oops")
            Exit Sub
        End If
        CloseConnection(cnnV3)
        response = MsgBox(" Really Delete this Record?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, " ! With Care !")
        If response = MsgBoxResult.No Then
            ' Answering No also resets the shared query and returns the form to browse mode.
            strSql = "SELECT * FROM Mouldings ORDER BY Supplier,MolID"
            WhiteBoxes()
            UnlockButtons()
            opMode = ""
            Exit Sub
        ElseIf response = MsgBoxResult.Yes Then
            Try
                strSearch = txtMolId.Text
                sSQL = "DELETE FROM Mouldings WHERE MolID = ?"
                cnnV3 = New OleDbConnection(DBConnection)
                cmd = New OleDbCommand(sSQL, cnnV3)
                ' OleDb matches parameters by position against each "?", so the name given here is
                ' only a label.
                cmd.Parameters.AddWithValue("@MolID", strSearch)
                cmd.Connection.Open()
                cmd.ExecuteNonQuery()
                MsgBox("Record deleted.")

                ' reset current sql
                Dim lowStock As Integer, xReg As New xmlReg(True)
                lowStock = CInt(xReg.GetSetting("User", "Options", "LowStock", "3"))
                ' The query is rebuilt for the view named in strView; any other value leaves
                ' strSql as it was. With a LowStock setting of 3, LowMouldingStock lists current
                ' rows whose Stock is below 3.
                Select Case strView
                    Case Is = "Mouldings"
                        strSql = "SELECT MolID,Supplier, [Supplier No], Price, Stock FROM Mouldings WHERE [Current] = " _
                                    & True & " ORDER BY Supplier, MolID"
                    Case "LowMouldingStock"
                        strSql = "SELECT MolID,Supplier, [Supplier No], Price, Stock FROM Mouldings " _
                                   & " WHERE Stock < " & lowStock & " AND [Current] = " & True & " ORDER BY Supplier, MolID"
                    Case "MolSupplier"
                        strSql = "SELECT MolID,Supplier, [Supplier No], Price, Stock FROM Mouldings " _
                                  & " WHERE Supplier = '" & Replace(strMolSupp, "'", "''") & "'ORDER BY MolID"
                End Select
                cnnV3.Close()
                ' After a deletion the form closes rather than showing another record.
                Me.Close()
            Catch exp As Exception
                MsgBox("Unable to delete record." & vbCrLf & exp.Message & vbCrLf & exp.Source)
                WhiteBoxes()
                UnlockButtons()
                ' After a failed delete the whole table is reloaded, sorted by supplier and ID.
                GetData("SELECT * FROM Mouldings ORDER BY Supplier,MolID")
                FillBoxes()
                opMode = ""
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Redraws the form background and keeps lblNextNum the same colour as lblID.
    ''' </summary>
    Private Sub frmMouldings_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        FormGraphics(Me, Me.Width, Me.DisplayRectangle.Height)
        FormColour(Me.lblID.BackColor, colNotNeeded)
        Me.lblNextNum.BackColor = Me.lblID.BackColor
    End Sub
    Private Sub txtMolId_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMolId.KeyPress
        NoString(e)
    End Sub
    ''' <summary>
    ''' Opens the supplier-number dialog and then reads the shared strID it leaves behind. A
    ''' non-empty ID runs Find; an empty one just focuses the ID box.
    ''' </summary>
    Private Sub gbtSuppNum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtSuppNum.Click
        Dim frm As New frmSuppNum
        Try
            frm.StartPosition = FormStartPosition.CenterParent
            frm.ShowDialog()
            frm.Dispose()
        Catch exp As Exception
            MsgBox("There was a problem loading the Supplier Number form -" & vbCrLf _
                   & exp.Message, MsgBoxStyle.Information)
            ' A failed dialog clears strID, so the ID box ends up empty.
            strID = ""
        End Try
        txtMolId.Text = strID
        strID = ""
        ' The shared query is pointed at the single chosen ID.
        strSql = "SELECT * FROM Mouldings WHERE MolID ='" & Replace(txtMolId.Text, "'", "''") & "'"
        If Not txtMolId.Text = "" Then
            ' PerformClick sends the ID through the Find handler, including its GUEST and
            ' validation checks.
            gbtFind.PerformClick()
        Else
            txtMolId.Focus()
        End If
    End Sub
    ''' <summary>
    ''' NextRecord moves currentRow through the table; the button layout then depends on the new
    ''' position, and 5 rows with currentRow 4 gives "Last".
    ''' </summary>
    Private Sub gbtNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtNext.Click
        If tlbMouldings Is Nothing Then Exit Sub
        Common.NextRecord(currentRow, tlbMouldings)
        If tlbMouldings.Rows.Count - 1 = currentRow Then
            Common.NavButtons("Last", gbtFirst, gbtBack, gbtNext, gbtLast)
        Else
            Common.NavButtons("mid", gbtFirst, gbtBack, gbtNext, gbtLast)
        End If
        FillBoxes()
    End Sub
    Private Sub gbtBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtBack.Click
        If tlbMouldings Is Nothing Then Exit Sub
        ' After stepping back, row 0 gets the "Start" layout and any other row gets "mid".
        Common.PreviousRecord(currentRow)
        If currentRow = 0 Then
            Common.NavButtons("Start", gbtFirst, gbtBack, gbtNext, gbtLast)
        Else
            Common.NavButtons("mid", gbtFirst, gbtBack, gbtNext, gbtLast)
        End If
        FillBoxes()
    End Sub
    ''' <summary>
    ''' Jumps straight to row 0 and sets the start button layout.
    ''' </summary>
    Private Sub gbtFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtFirst.Click
        If tlbMouldings Is Nothing Then Exit Sub
        currentRow = 0
        Common.NavButtons("Start", gbtFirst, gbtBack, gbtNext, gbtLast)
        FillBoxes()
    End Sub
    ''' <summary>
    ''' LastRecord sets currentRow from the table, so the "Last" layout always applies.
    ''' </summary>
    Private Sub gbtLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtLast.Click
        If tlbMouldings Is Nothing Then Exit Sub
        Common.LastRecord(currentRow, tlbMouldings)
        Common.NavButtons("Last", gbtFirst, gbtBack, gbtNext, gbtLast)
        FillBoxes()
    End Sub
    Private Sub txtMolMarkup_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMolMarkup.KeyPress
        NumbersOnly(e)
        ' Typing marks the markup as overridden in black; FillBoxes colours it blue again whenever
        ' it matches the default.
        txtMolMarkup.ForeColor = Color.Black
    End Sub
    Private Sub txtBase_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBase.KeyPress
        NumbersNoPoint(e)
        txtBase.ForeColor = Color.Black
    End Sub
    ''' <summary>
    ''' Backspace always passes. In add or edit mode typed letters are upper-cased, so "a" becomes
    ''' "A"; while browsing every other key is swallowed.
    ''' </summary>
    Private Sub cboSupplier_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboSupplier.KeyPress
        If e.KeyChar = ControlChars.Back Then Exit Sub
        If opMode = "Edit" Or opMode = "Add" Then
            e.KeyChar = Char.ToUpper(e.KeyChar)
        Else
            e.Handled = True
        End If
    End Sub
End Class
