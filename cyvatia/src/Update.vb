' Bulk-updates one supplier's rows in the Mouldings table from a downloaded .xls price list. The
' user picks a supplier and a mode, then gbtOk_Click passes a lowercase file name to
' UpdateMouldings. That method reads every worksheet through GetExcelData and loads the supplier's
' database rows through GetData, which leaves cnnV3, dadTransfer, dstTransfer and comInsert set up
' for the later commands. Each row is then matched against the 'gen' sheet, with the sheet's
' Reference compared after spaces and hyphens are removed. Matched rows are updated; unmatched
' rows are deleted or marked discontinued; in "add all" mode, new sheet rows are inserted. Disable
' and Enable toggle blnUpdating, which Update_Closing checks, and every outcome is appended to a
' log file in Temp.
Imports System.IO
Imports ExcelDataReader
Imports System.Data.OleDb
Imports System.ComponentModel

Public Class Update
    ''' <summary>
    ''' Index of the database row being matched in UpdateMouldings' main loop; it is kept as a
    ''' field, so it holds the last index after a run.
    ''' </summary>
    Dim currentRow As Integer
    ''' <summary>
    ''' Filled by GetData into its "Mouldings" table and replaced on every GetData call, so after
    ''' each call it holds only the rows of the latest query.
    ''' </summary>
    Private dstTransfer As DataSet
    ''' <summary>
    ''' Filled only by AllMouldings from the 'gen$' sheet.
    ''' </summary>
    Private dstAll As DataSet
    ''' <summary>
    ''' Recreated in GetData and again before each row update, so it always points at the most
    ''' recent command text.
    ''' </summary>
    Dim dadTransfer As OleDbDataAdapter
    Dim dadV2Mol As OleDbDataAdapter
    Dim dadAll As OleDbDataAdapter
    ''' <summary>
    ''' The parameterised INSERT built in GetData; OleDb binds '?' markers by position, so its
    ''' parameters must be added in the order of the VALUES list.
    ''' </summary>
    Dim comInsert As OleDbCommand
    Dim comUpdate As OleDbCommand
    Dim strSQLInsert As String
    Dim strSQLDelete As String
    Dim strSQLSelect As String
    Dim strSQLUpdate As String
    Dim strTable As String
    Dim strV2Table As String
    ''' <summary>
    ''' Name of the supplier's update file, set by the supplier buttons or by gbtOk_Click from the
    ''' combo; an empty value makes gbtOk_Click treat the run as finished, and UpdateMouldings
    ''' clears it at the end and on most early exits.
    ''' </summary>
    Dim strFile As String
    ''' <summary>
    ''' Mode text shown under the supplier line in lblComp; it is kept in step with the radio
    ''' buttons by both CheckedChanged handlers.
    ''' </summary>
    Dim strRdo As String
    Dim strSupp As String
    ''' <summary>
    ''' VAT percentage, passed to TaxPercent at load and shown in the tooltip; prices are scaled by
    ''' (sngVat + 100) / 100, so 20 gives a factor of 1.2.
    ''' </summary>
    Dim sngVat As Single
    ''' <summary>
    ''' True between Disable and Enable; Update_Closing refuses to close the form while it is set.
    ''' </summary>
    Dim blnUpdating As Boolean = False

    ''' <summary>
    ''' gbtNext_Click steps through these four texts by comparing txtInfo.Text with them, so each
    ''' must stay distinct from the others for the steps to advance.
    ''' </summary>
    Dim strInfo1 As String = "Step 1 - Download the update file. Click the link below for Landerix (remember to sign in)." & vbNewLine & _
                             "Then click 'Next'."
    Dim strInfo1a As String = "Step 2 - Select the supplier you want to update." & vbNewLine & _
                             "Click 'Next'."
    Dim strInfo2 As String = "Step 3 - Select to update just the records already in your database, or to add all records." & vbNewLine & _
                             "Then click 'Next'."
    Dim strInfo3 As String = "Step 4 - Click 'OK' to locate the downloaded update file & start updating the database." & vbNewLine & _
                             "This will take a few minutes." & vbNewLine & vbNewLine & _
                             "Then click 'OK' to exit."

    ''' <summary>
    ''' Called at the end of a run and on the error exits that follow Disable, so the user can pick
    ''' again and the form can close.
    ''' </summary>
    Private Sub Enable()
        'enable other stuff while not updating
        grpSupplier.Enabled = True
        grpOpt.Enabled = True
        gbtOk.Enabled = True
        blnUpdating = False
    End Sub

    ''' <summary>
    ''' Called just before the long update work, so the supplier, the mode and OK cannot change and
    ''' the form refuses to close.
    ''' </summary>
    Private Sub Disable()
        'disable other stuff while updating
        grpSupplier.Enabled = False
        grpOpt.Enabled = False
        gbtOk.Enabled = False
        blnUpdating = True
    End Sub

    ''' <summary>
    ''' Appends to the same log path that UpdateMouldings later offers to open; the file is never
    ''' cleared here, so entries build up across runs.
    ''' </summary>
    Private Sub InfoFile(ByVal info As String)
        'write info to a file in Temp
        Dim strFileName As String = My.Computer.FileSystem.SpecialDirectories.Temp & "MolUpdate.txt"
        Dim sw As StreamWriter
        Dim ex As Exception

        sw = File.AppendText(strFileName)
        ' The added newline plus the one written by WriteLine leaves a blank line between entries.
        info = info & vbNewLine
        'Write Info to the file.
        Try
            sw.WriteLine(info)
            sw.Flush()
            sw.Close()
        Catch ex
            MsgBox("Unable to write log file." & vbNewLine & ex.Message & vbNewLine & ex.Source, MsgBoxStyle.Information, Nothing)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the 'gen$' worksheet through an OleDb connection string into dstAll, reports any
    ''' error, and always closes the connection in Finally.
    ''' </summary>
    Private Sub AllMouldings(ByVal from As String)
        Dim cnnX As New OleDbConnection(from)
        Try
            dadAll = New OleDbDataAdapter("SELECT * FROM [gen$]", cnnX)
            dstAll = New DataSet("AllMol")
            dadAll.Fill(dstAll, "AllMol")
        Catch ex As Exception
            MsgBox("Exception thrown (at AllMouldings)." & vbNewLine & ex.Message & vbNewLine & ex.Source)
        Finally
            CloseConnection(cnnX)
        End Try
    End Sub

    ''' <summary>
    ''' Opens a fresh cnnV3, fills dstTransfer with the rows selected by SQLstring, and prepares
    ''' comInsert as the adapter's InsertCommand; the connection is left open for the commands
    ''' UpdateMouldings runs afterwards.
    ''' </summary>
    Private Sub GetData(ByVal SQLstring As String, ByVal ParamArray values() As Object)
        Dim ex As Exception

        DBConnection()
        cnnV3 = New OleDbConnection(DBConnection)
        dadTransfer = New OleDbDataAdapter(SQLstring, cnnV3)
        strSQLInsert = "INSERT INTO Mouldings(MolID, Supplier, [Supplier No], Width, Price, Notes) " & _
                        " VALUES(?,?,?,?,?,?)"
        comInsert = New OleDbCommand(strSQLInsert, cnnV3)
        Application.DoEvents()
        Try
            dadTransfer = New OleDbDataAdapter(SQLstring, cnnV3)
            dstTransfer = New DataSet("Mouldings")
            With dadTransfer
                .SelectCommand.CommandText = SQLstring
                ' Values are bound in order to the '?' markers; in the adding loop, strWord, the
                ' raw reference and the stripped reference fill Supplier and the two Supplier No
                ' markers.
                For Each value As Object In values
                    .SelectCommand.Parameters.AddWithValue("?", value)
                Next
                .InsertCommand = comInsert
                ' The filled rows keep the Added state; the matching loop calls AcceptChanges
                ' before each adapter Update, and the insert path runs only when the fill returned
                ' no rows, so only the new row is inserted.
                .AcceptChangesDuringFill = False
                .Fill(dstTransfer, "Mouldings")
            End With
        Catch ex
            ' The error is rethrown, so UpdateMouldings reports it "at GetData" in the first call
            ' and lets the outer Catch end the adding pass in later calls.
            Throw
        End Try
        With comInsert

            ' Each parameter maps to a source column of the DataRow being inserted; OleDb ignores
            ' the names, so only their order has to follow the VALUES list.
            .Parameters.Add("@MolID", OleDbType.VarChar, 10, "MolID")
            .Parameters.Add("@Supplier", OleDbType.VarChar, 50, "Supplier")
            .Parameters.Add("@Supplier No", OleDbType.VarChar, 50, "Supplier No")
            .Parameters.Add("@Width", OleDbType.Integer, 4, "Width")
            .Parameters.Add("@Price", OleDbType.Currency, 6, "Price")
            .Parameters.Add("@Notes", OleDbType.VarChar, 50, "Notes")
        End With
        ' The connection is opened here and left open, because the update and insert commands in
        ' UpdateMouldings run on cnnV3 without opening it.
        cnnV3.Open()
    End Sub

    Private Sub UpdateMouldings(ByVal file As String)
        ' "file" will be "wessexmouldings.xls"
        Dim i As Integer = InStr(1, file, "mouldings")
        ' file must already be lowercase and contain "mouldings", which gbtOk_Click ensures. For
        ' "landerixmouldings.xls", InStr gives 9 and strWord is "landerix".
        Dim strWord As String = Mid(file, 1, i - 1)                                    'landerix from wessexmouldings.xls
        ' Drops the last four characters (".xls"), giving "landerixmouldings" as the dialog's
        ' default name.
        Dim strFileName As String = Mid(file, 1, Len(file) - 4)                        'wessexmouldings
        Dim strNoSpace As String
        Dim m As Integer, M3 As Integer
        Dim intAdded As Integer
        Dim intDeleted, intUpdated As Integer
        Dim intSkipped As Integer
        Dim intFailed As Integer
        Dim intR As Integer
        Dim intTotal As Integer
        Dim ans As Integer
        Dim sngPrice As Single
        Dim strMolID As String
        Dim strSuppNo As String
        Dim strSupplier As String
        Dim strSQL As String
        Dim strOKStatement As String
        Dim dtSheet As DataTable
        Dim drSheet As DataRow
        Dim wsettings As xmlReg

        Dim drNewRow As DataRow
        Dim intWidth As Integer
        Dim ex As Exception
        Dim strNotes As String
        Dim iDisc As Integer

        ' The dialog suggests the expected file name without its extension and lists only .xls
        ' files.
        OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        With OpenFileDialog1
            .DefaultExt = ".xls"
            .FileName = strFileName
            .InitialDirectory = Environment.SpecialFolder.MyComputer.ToString
            .AddExtension = True
            .Filter = "ExcelFiles .xls|*.xls"
            .Title = " Locate " & StrConv(strWord, VbStrConv.ProperCase) & " mouldings list (" & file & ")."
        End With
        Cursor.Current = Cursors.WaitCursor
        ' Cancelling resets the combo to its "OTHER" placeholder, so the next OK click needs a
        ' fresh supplier choice.
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            strFile = ""
            cboOther.Text = "OTHER"
            Cursor.Current = Cursors.Default
            Exit Sub
        Else
            'Check correct file selected (with supplier name)    
            strOKStatement = OpenFileDialog1.FileName
            ' A file already held open by another program is refused before any reading starts.
            If IsFileInUse(strOKStatement) Then
                MsgBox("Update file is already open." & vbNewLine & _
                       "Please close the file and try again.", MsgBoxStyle.Information, "Oops!")
                strFile = ""
                Cursor.Current = Cursors.Default
                Exit Sub
            End If
            ' The whole lowercased path is searched, folders included; for "abcmouldings.xls", a
            ' chosen path that nowhere contains "abc" is rejected.
            If InStr(1, LCase(strOKStatement), strWord) = 0 Then
                MsgBox("          Incorrect file!" & vbNewLine & _
                "Please select a '" & file & "' file.", MsgBoxStyle.Information, Nothing)
                strFile = ""
                Cursor.Current = Cursors.Default
                Exit Sub
            Else
                ' Shows the file's last-modified time; DefaultButton2 makes Cancel the default, so
                ' pressing Enter does not start the update.
                ans = MsgBox(StrConv(strWord, VbStrConv.ProperCase) & " mouldings list was last modified " & _
                            FileDateTime(strOKStatement).ToString & vbNewLine & "Continue?", _
                            MsgBoxStyle.Information + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2)
                If ans = MsgBoxResult.Cancel Then
                    strFile = ""
                    Cursor.Current = Cursors.Default
                    Exit Sub
                Else
                    ' From here on, each early exit must call Enable, or the controls stay locked
                    ' and the form cannot close.
                    Disable()

                    Dim dstExcel As DataSet = GetExcelData(strOKStatement)
                    ' GetExcelData already calls Enable and restores the cursor when it fails, so
                    ' this exit only clears strFile.
                    If dstExcel Is Nothing Then
                        strFile = ""
                        Exit Sub
                    End If

                    strSupplier = ""
                    'get all current Supplier No's in database and matching Supplier
                    'strOkStatement is excel file (with path)

                    strSQL = "SELECT * FROM Mouldings " & _
                            "WHERE Supplier = ?" & _
                            " ORDER BY [Supplier No]"
                    Application.DoEvents()
                    Try
                        ' strWord is lowercase here, while new rows added later store
                        ' UCase(strWord) as the supplier.
                        GetData(strSQL, strWord)
                    Catch ex
                        MsgBox("Exception thrown (at GetData)." & vbNewLine & ex.Message & vbNewLine & ex.Source)
                        Enable()
                        Cursor.Current = Cursors.Default
                        Exit Sub
                    End Try
                    dtSheet = New DataTable("gen")
                    ' GetExcelData names each table after its worksheet, so a sheet not called
                    ' 'gen' leaves dtSheet as Nothing, and the New DataTable above is discarded.
                    dtSheet = dstExcel.Tables("gen")       'ALL records from excel file
                    If IsNothing(dtSheet) Then
                        MsgBox("Check the WorkSheet is titled 'gen'", MsgBoxStyle.Information, "Oops!")
                        Enable()
                        Cursor.Current = Cursors.Default
                        Exit Sub
                    End If
                    ' The first sheet row became the column names, so this counts data rows only.
                    If dtSheet.Rows.Count = 0 Then
                        MsgBox("No " & StrConv(strWord, VbStrConv.ProperCase) & " mouldings in the update file.", _
                                MsgBoxStyle.Information)
                        Enable()
                        strFile = ""
                        Cursor.Current = Cursors.Default
                        Exit Sub
                    End If
                    Dim dt As DataTable = dstTransfer.Tables("Mouldings")
                    lblComp.Text = "Updating your " & strWord & " records."
                    ' m is the supplier's row count before any change; it sizes the progress bar
                    ' and is reported in the summary.
                    m = dt.Rows.Count
                    pb1.Maximum = m + 1
                    pb1.Value = 0
                    Dim blnMatched As Boolean = False
                    Dim strID As String
                    ' Each database row is compared with every sheet row until a match, so the
                    ' work grows with the product of the two row counts.
                    For currentRow = 0 To dt.Rows.Count - 1
                        'Now have a row from the database Mouldings
                        blnMatched = False
                        strSuppNo = dt.Rows(currentRow)("Supplier No").ToString
                        strID = strSuppNo
                        ' Both keys are compared with spaces and hyphens removed, so "AB 12-3" in
                        ' either place becomes "AB123".
                        RemoveCharacter(strID, " ")
                        RemoveCharacter(strID, "-")
                        For Each drSheet In dtSheet.Rows
                            'if match, then update current row
                            strNoSpace = drSheet("Reference")
                            RemoveCharacter(strNoSpace, " ")
                            RemoveCharacter(strNoSpace, "-")
                            If strID = strNoSpace Then
                                'matched - update db record using info in xls file
                                blnMatched = True
                                Try
                                intWidth = drSheet("Width")
                                If chkAddVat.Checked Then
                                    ' For example, with sngVat = 20 and Price/mtr = 10, the stored
                                    ' price is 10 × 120 / 100 = 12.
                                    sngPrice = CSng(drSheet("Price/mtr")) * ((sngVat + 100) / 100)
                                Else
                                    sngPrice = drSheet("Price/mtr")
                                End If
                                ' The existing notes are kept, with single and double quotes
                                ' removed before they are written back.
                                strNotes = dt.Rows(currentRow)("Notes").ToString
                                RemoveCharacter(strNotes, "'")
                                RemoveCharacter(strNotes, Chr(34))
                                    ' The WHERE clause uses the Supplier No as stored, not the
                                    ' stripped key, and the parameters are added in the order of
                                    ' the '?' markers: Width, Price, Notes, SupplierNo, Supplier.
                                    strSQLUpdate = "UPDATE Mouldings " & _
                                        "SET Width = ?, Price = ?, Notes = ? WHERE [Supplier No] = ? AND Supplier = ?"
                                    comUpdate = New OleDbCommand(strSQLUpdate, cnnV3)
                                    comUpdate.Parameters.AddWithValue("@Width", intWidth)
                                    comUpdate.Parameters.AddWithValue("@Price", sngPrice)
                                    comUpdate.Parameters.AddWithValue("@Notes", strNotes)
                                    comUpdate.Parameters.AddWithValue("@SupplierNo", strSuppNo)
                                    comUpdate.Parameters.AddWithValue("@Supplier", strWord)
                                    dadTransfer = New OleDbDataAdapter(strSQLUpdate, cnnV3)
                                    dadTransfer.UpdateCommand = comUpdate
                                    ' ExecuteNonQuery performs the row update; AcceptChanges marks
                                    ' every loaded row unchanged, so the adapter Update that
                                    ' follows has nothing to send, and the GetChanges result is
                                    ' not used.
                                    dstTransfer.GetChanges(DataRowState.Modified)
                                    dstTransfer.AcceptChanges()
                                    comUpdate.ExecuteNonQuery()
                                    dadTransfer.Update(dstTransfer, "Mouldings")
                                    intUpdated = intUpdated + 1
                                    lblUpdated.Text = "Updated " & intUpdated
                                Catch ex
                                    ' Any failure in this block, such as a blank Width or
                                    ' Price/mtr cell that cannot be cast, counts the row as
                                    ' skipped and logs it.
                                    intSkipped = intSkipped + 1
                                    InfoFile(strID & " - This moulding was not updated. " & vbNewLine & _
                                                 "Reason - " & ex.Message)
                                End Try
                                Exit For    'out of foreach, moving to next row in mouldings
                            End If
                            Application.DoEvents()
                        Next drSheet
                        ' The stored reference has no match in the sheet, so the supplier no
                        ' longer lists this moulding.
                        If blnMatched = False Then
                            'Supplier No is NOT in the update file
                            'So, keep if used in Worktickets - add DISCONTINUED to Notes
                            'delete if not
                            strMolID = dt.Rows(currentRow)("MolID").ToString
                            If Not MolUsedInWT(strMolID) Then
                                Try
                                    Dim sqlCommand As OleDbCommand = Nothing
                                    Dim ssubsql As String
                                    'Error thrown if does NOT delete
                                    ssubsql = "DELETE FROM Mouldings WHERE MolID = ?"
                                    ' The delete runs on a new connection; cnnV3 now refers to it,
                                    ' left open, so later commands in this loop use it.
                                    CloseConnection(cnnV3)
                                    cnnV3 = New OleDbConnection(DBConnection)
                                    sqlCommand = New OleDbCommand(ssubsql, cnnV3)
                                    sqlCommand.Parameters.AddWithValue("@MolID", strMolID)
                                    sqlCommand.Connection.Open()
                                    sqlCommand.ExecuteNonQuery()
                                    intDeleted = intDeleted + 1
                                    lblDel.Text = "Deleted " & intDeleted
                                    InfoFile(strMolID & ", " & strID & ", Deleted " & Today)
                                Catch ex
                                    intSkipped = intSkipped + 1
                                    InfoFile(strMolID & ", " & strID & ", was not Deleted " & Today & vbNewLine & ex.Message)
                                End Try
                            Else
                                'MolID is used in worktickets
                                'add DISCONTINUED to Notes
                                Dim notpos As Integer = 0
                                Dim notestring As String = ""
                                notestring = dt.Rows(currentRow)("Notes").ToString
                                'only add the DISCONTINUED date stamp if NOTES doesn't have one already
                                notpos = InStr(notestring, "DISCONTINUED")
                                If notpos = 0 Then
                                    notestring = Trim(notestring) & vbNewLine & "DISCONTINUED " & Today
                                End If
                                Try
                                    strSQLUpdate = "UPDATE Mouldings " & _
                                        "SET Notes = ? WHERE [Supplier No] = ? AND Supplier = ?"
                                    comUpdate = New OleDbCommand(strSQLUpdate, cnnV3)
                                    comUpdate.Parameters.AddWithValue("@Notes", notestring)
                                    comUpdate.Parameters.AddWithValue("@SupplierNo", strSuppNo)
                                    comUpdate.Parameters.AddWithValue("@Supplier", strWord)
                                    dadTransfer = New OleDbDataAdapter(strSQLUpdate, cnnV3)
                                    dadTransfer.UpdateCommand = comUpdate
                                    dstTransfer.GetChanges(DataRowState.Modified)
                                    dstTransfer.AcceptChanges()
                                    comUpdate.ExecuteNonQuery()
                                    dadTransfer.Update(dstTransfer, "Mouldings")
                                    iDisc = iDisc + 1
                                    lblDisc.Text = "Discontinued " & iDisc
                                    InfoFile(strMolID & ", " & strID & ", is marked as Discontinued.")
                                Catch ex
                                    intSkipped = intSkipped + 1
                                    InfoFile(strID & " - This moulding was not marked 'Discontinued'. " & vbNewLine & _
                                                 "Reason - " & ex.Message)
                                End Try
                            End If
                        End If
                        Application.DoEvents()
                        ' pb1.Maximum is m + 1, and this guard keeps Value from passing m.
                        If pb1.Value < m Then  'progress bar
                            pb1.Value = pb1.Value + 1
                        End If

                    Next currentRow
                    ' This only drops the local reference; dstTransfer still holds the table.
                    dt = Nothing
                    'Finished updating table "Mouldings" from dtSheet and deleting those not needed
                    If rdoAll.Checked Then
                        'if Addnew checked - add new records from the update file
                        pb1.Value = 0
                        ' The adding pass walks every sheet row and inserts those that have no
                        ' record for this supplier under either form of the reference.
                        lblComp.Text = "Adding new " & strWord & " records."
                        lblAdded.Enabled = True
                        Try
                            pb1.Maximum = dtSheet.Rows.Count
                            For Each drSheet In dtSheet.Rows
                                ' The lookup matches the reference as it appears in the sheet or
                                ' with spaces and hyphens removed, the form in which the stored
                                ' Supplier No and MolID below are written.
                                strSuppNo = drSheet("Reference")
                                strNoSpace = strSuppNo
                                RemoveCharacter(strNoSpace, " ")
                                RemoveCharacter(strNoSpace, "-")
                                Dim strSQLx As String = "SELECT * FROM Mouldings " & _
                                "WHERE Supplier = ? AND ([Supplier No] = ? OR [Supplier No] = ?)"
                                ' Each sheet row triggers a new GetData call, which opens a new
                                ' connection, refills dstTransfer and rebuilds comInsert; the
                                ' connection is closed at the end of the iteration.
                                GetData(strSQLx, strWord, strSuppNo, strNoSpace)
                                dadTransfer.InsertCommand = comInsert
                                'Check Supplier No exists -if not - add this record
                                m3 = dstTransfer.Tables("Mouldings").Rows.Count

                                ' New rows use the stripped reference as both Supplier No and
                                ' MolID, so "AB 12-3" is stored as "AB123".
                                strSuppNo = strNoSpace
                                strMolID = Trim(strSuppNo)

                                ' No row for this supplier with this reference, so the sheet
                                ' row is new.
                                If m3 = 0 Then
                                    'no match, add this record
                                    If IsDBNull(drSheet("Width")) Then
                                        intWidth = 0
                                    Else
                                        intWidth = drSheet("Width")
                                    End If
                                    If chkAddVat.Checked Then
                                        sngPrice = CSng(drSheet("Price/mtr")) * ((sngVat + 100) / 100)
                                    Else
                                        sngPrice = drSheet("Price/mtr")
                                    End If
                                    strNotes = drSheet("Description")
                                    RemoveCharacter(strNotes, "'")
                                    RemoveCharacter(strNotes, Chr(34))
                                    With dstTransfer.Tables("Mouldings")
                                        drNewRow = .NewRow
                                        drNewRow("MolID") = strMolID
                                        drNewRow("Supplier") = UCase(strWord)
                                        drNewRow("Supplier No") = strSuppNo
                                        drNewRow("Width") = intWidth
                                        drNewRow("Price") = sngPrice
                                        drNewRow("Notes") = strNotes
                                        ' Rows.Add marks the row as Added, so the adapter Update
                                        ' below inserts it through comInsert. intAdded is counted
                                        ' before the insert is attempted, so a failed insert is
                                        ' counted in both intAdded and intFailed.
                                        .Rows.Add(drNewRow)
                                        intAdded = intAdded + 1
                                        lblAdded.Text = "Added " & intAdded
                                    End With
                                    Try
                                        dadTransfer.AcceptChangesDuringFill = False
                                        dadTransfer.Update(dstTransfer, "Mouldings")
                                    Catch ex
                                        intFailed = intFailed + 1
                                        InfoFile(strSuppNo & " - This moulding was not added to the database. " & Now() & _
                                                      vbNewLine & "Reason - " & ex.Message)
                                    End Try
                                    Application.DoEvents()
                                End If
                                cnnV3.Close()
                                pb1.Value = pb1.Value + 1
                            Next
                        Catch ex
                            MsgBox("There is a problem copying the '" & strFileName & "' file." & vbNewLine & ex.Message, MsgBoxStyle.Information)
                            Cursor.Current = Cursors.Default
                        End Try
                    End If
                    'Save last Update time
                    wsettings = New xmlReg(True)
                    ' Stores today's date and the supplier; Update_Load shows this value in
                    ' lblDate the next time the form opens.
                    wsettings.SaveSetting("V4", "Update", "Last", Today.ToShortDateString & " " & strWord)

                    OpenFileDialog1.Dispose()
                    Enable()
                    Cursor.Current = Cursors.Default
                    lblComp.Text = ""
                    ' intFailed is left out of the total, while the skipped rows are included.
                    intTotal = intUpdated + intSkipped + intAdded + intDeleted + iDisc
                    If rdoAll.Checked Then
                        ' Only "add all" mode reports added and failed counts; m is the count from
                        ' before the run, so the wording is past tense here.
                        strOKStatement = "There were " & m & " " & strWord & " moulding records in the Database." & vbNewLine & _
                                     intUpdated & " have been updated." & vbNewLine & _
                        intSkipped & " records have been skipped." & vbNewLine & _
                        intAdded & " records have been added." & vbNewLine & _
                        intFailed & " records have failed to be added." & vbNewLine & _
                        iDisc & " records are marked as discontinued." & vbNewLine & _
                        intDeleted & " records have been deleted."
                    Else
                        strOKStatement = "There are " & m & " " & strWord & " moulding records in the Database." & vbNewLine & _
                                     intUpdated & " have been updated." & vbNewLine & _
                        intSkipped & " records have been skipped." & vbNewLine & _
                        iDisc & " records are marked as discontinued." & vbNewLine & _
                        intDeleted & " records have been deleted."
                    End If
                    InfoFile(strOKStatement)
                    intR = MsgBox(strOKStatement & vbNewLine & intTotal & " records in total." & vbNewLine & _
                        "View message file?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
                    If intR = MsgBoxResult.Yes Then
                        Try
                            Dim prcViewLog As New Process()
                            With prcViewLog
                                ' The log opens with the shell "Open" verb in whatever program the
                                ' system associates with .txt files.
                                .StartInfo.FileName = My.Computer.FileSystem.SpecialDirectories.Temp & "MolUpdate.txt"
                                .StartInfo.WindowStyle = ProcessWindowStyle.Normal
                                .StartInfo.Verb = "Open"
                                .Start()
                                .Close()
                            End With
                            Application.DoEvents()
                        Catch ex
                            MsgBox("Problem opening Message file." & vbNewLine & ex.Message & vbNewLine & ex.Source, MsgBoxStyle.Exclamation)
                            strFile = ""
                            Exit Sub
                        End Try
                    End If
                    pb1.Value = 0
                    strFile = ""
                    lblComp.Text = ""
                    'Reset radiobuttons
                    rdoAll.Checked = False
                    cboOther.Text = "OTHER"
                End If
            End If
        End If
    End Sub

    Private Sub Update_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strAddVAt As String
        Dim wsettings As xmlReg

        Me.BackColor = ColorTranslator.FromOle(16311512)
        ' "Existing records only" is the default mode each time the form opens.
        rdoUp.Checked = True
        strRdo = "(Existing records only)"
        strAddVAt = Tax()
        TaxPercent(sngVat)

        wsettings = New xmlReg(True)
        ' Shows the date and supplier saved by the last completed run, or "Unknown" if no run has
        ' been saved.
        lblDate.Text = "(Last bulk update - " & wsettings.GetSetting("V4", "Update", "Last", "Unknown") & ")"
        TTip1.SetToolTip(btnLanderix, "Use Landerix mouldings list.")
        TTip1.SetToolTip(btnFrinton, "Use Frinton mouldings list.")
        TTip1.SetToolTip(rdoUp, "Only update existing records.")
        TTip1.SetToolTip(rdoAll, "Update existing records AND add all others.")
        TTip1.SetToolTip(cboOther, "Other supplier's list.")
        TTip1.SetToolTip(chkAddVat, "Adding " & strAddVAt & " (" & sngVat & "%) to each record" & vbNewLine & "Use if NOT " & strAddVAt & " registered.")
        txtInfo.Text = strInfo1
        grpInfo.Text = "Instructions 1/4"
        gbtNext.Enabled = True

        ' The combo lists the other suppliers; "OTHER" is the placeholder that gbtOk_Click treats
        ' as no choice.
        FillSupplierList(cboOther)
        cboOther.Text = "OTHER"

    End Sub

    Private Sub gbtOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtOk.Click
        grpInfo.Enabled = False
        ' A combo choice overrides a button choice. The name keeps its first character and
        ' lowercases the rest, so "ABC" gives "AbcMouldings.xls".
        If cboOther.Text <> "OTHER" And cboOther.Text <> "" Then
            strSupp = Microsoft.VisualBasic.Left(cboOther.Text, 1) & LCase(Microsoft.VisualBasic.Mid(cboOther.Text, 2))
            strFile = strSupp & "Mouldings.xls"
            strSupp = "Update " & strSupp & " mouldings records."
            lblComp.Text = strSupp & vbNewLine & strRdo
        End If
        ' Without a supplier file, OK either closes the form or returns to step 1 of the
        ' instructions.
        If strFile = "" Then
            Dim ans As Integer
            ans = MsgBox("Finished updating?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
            If ans = MsgBoxResult.Yes Then
                Me.Close()
            Else
                grpInfo.Enabled = True
                txtInfo.Text = strInfo1
                grpInfo.Text = "Instructions 1/4"
                gbtNext.Enabled = True
                MsgBox("Please pick a supplier to update.", MsgBoxStyle.Information, "Error!")
                lblComp.Text = ""
                Exit Sub
            End If
        Else
            lblAdded.Text = "Added 0"
            lblAdded.Enabled = False
            lblDel.Text = "Deleted 0"
            lblDisc.Text = "Discontinued 0"
            lblUpdated.Text = "Updated 0"
            ' UpdateMouldings searches for a lowercase "mouldings", so the name must be lowercased
            ' here.
            UpdateMouldings(LCase(strFile))
            lblDate.Text = ""
        End If
    End Sub

    Private Sub btnLanderix_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLanderix.Click
        ' The combo still reads "OTHER" after this, so gbtOk_Click keeps this file name.
        strFile = "LanderixMouldings.xls"
        strSupp = "Update Landerix mouldings records."
        lblComp.Text = strSupp & vbNewLine & strRdo
    End Sub

    Private Sub btnFrinton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFrinton.Click
        strFile = "FrintonMouldings.xls"
        strSupp = "Update Frinton mouldings records."
        lblComp.Text = strSupp & vbNewLine & strRdo
    End Sub

    Private Sub rdoUp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoUp.CheckedChanged
        ' Either radio button's change refreshes the same label text, so both handlers give the
        ' same result.
        If rdoUp.Checked Then
            strRdo = "(Existing records only)"
        Else
            strRdo = "(+ add all records)"
        End If
        lblComp.Text = strSupp & vbNewLine & strRdo
    End Sub

    Private Sub rdoAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoAll.CheckedChanged
        If rdoAll.Checked = False Then
            strRdo = "(Existing records only)"
        Else
            strRdo = "(+ add all records)"
        End If
        lblComp.Text = strSupp & vbNewLine & strRdo
    End Sub

    Private Sub Update_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Cancels the close while an update is running; otherwise the shared connection is closed.
        If blnUpdating Then
            MsgBox("Please wait for Update to finish.", MsgBoxStyle.Information)
            e.Cancel = True
        Else
            CloseConnection(cnnV3)
        End If
    End Sub

    Private Sub gbtNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtNext.Click
        'instructions button
        Select Case txtInfo.Text
            Case strInfo1
                txtInfo.Text = strInfo1a
                grpInfo.Text = "Instructions 2/4"
            Case strInfo1a
                txtInfo.Text = strInfo2
                grpInfo.Text = "Instructions 3/4"
            Case strInfo2
                txtInfo.Text = strInfo3
                grpInfo.Text = "Instructions 4/4"
                gbtNext.Enabled = False
        End Select
    End Sub

    Private Sub llLanderix_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llLanderix.LinkClicked
        ' Opens the supplier's download page in the default browser and marks the link as visited.
        Process.Start("http://www.mouldingsupplier.example/index.html")
        llLanderix.LinkVisited = True
    End Sub

    Private Sub Update_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim ans As Integer
        ' Offers a database copy through ExportDb before any update can begin.
        ans = MsgBox("It is strongly suggested that you make a copy of the existing database file 'just in case'!" & vbNewLine & _
                            "Make copy now?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        If ans = MsgBoxResult.Yes Then
            ExportDb()
        End If
    End Sub

    ''' <summary>
    ''' Reads every worksheet of a binary .xls file into one DataSet table per sheet, named after
    ''' the sheet. On failure it closes the reader and stream, calls Enable, and returns Nothing.
    ''' </summary>
    Private Function GetExcelData(ByVal from As String) As DataSet
        Dim fs As FileStream = File.Open(from, FileMode.Open, FileAccess.Read)
        Dim reader As IExcelDataReader = Nothing

        Try
            reader = ExcelReaderFactory.CreateBinaryReader(fs)
            Dim resultDs As New DataSet
            Do
                Dim dt As DataTable = resultDs.Tables.Add(reader.Name)
                Dim blnFirst As Boolean = True
                While reader.Read()
                    Dim vals(reader.FieldCount - 1) As Object
                    reader.GetValues(vals)
                    ' The first row of each sheet becomes the column names; an empty header cell
                    ' gets a default name, and two equal headers throw, which makes the whole read
                    ' fail.
                    If blnFirst Then
                        For Each v As Object In vals
                            dt.Columns.Add(If(v Is Nothing, "", v.ToString()))
                        Next
                    Else
                        ' Later rows are added as object arrays in column order; a row longer than
                        ' the header row would throw.
                        dt.Rows.Add(vals)
                    End If
                    blnFirst = False
                End While
            Loop While reader.NextResult()
            reader.Close()
            Return resultDs

        Catch ex As Exception
            If reader IsNot Nothing Then reader.Close()
            fs.Close()
            MsgBox("Exception thrown (at GetExcelData)." & vbNewLine & ex.Message & vbNewLine & ex.Source)
            Enable()
            Cursor.Current = Cursors.Default
        End Try
    End Function

    ''' <summary>
    ''' Cuts "mouldings" and everything after it from the combo text, so "AbcMouldings" becomes
    ''' "Abc", because gbtOk_Click adds "Mouldings.xls" itself.
    ''' </summary>
    Private Sub txtOther_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim i As Integer = 0
        Dim strT As String
        i = InStr(LCase(cboOther.Text), "mouldings")

        strT = cboOther.Text
        If i <> 0 Then
            MsgBox("Only the Supplier name is needed," & vbNewLine & _
                   "('Mouldings' is added automatically).", MsgBoxStyle.Information)
            cboOther.Text = Mid(strT, 1, i - 1)
            cboOther.SelectionStart = cboOther.SelectedText.Length
            lblPrompt.Visible = True
        End If
    End Sub

    Private Function MolUsedInWT(ByVal id As String) As Boolean
        'return true if MolID is in use (found) in Worktickets as either MolID or Mol2ID, otherwise false
        'id is strMolID (from t_Mouldings.MolID)
        Dim tFnd As DataTable
        Dim wtDB As New cDatabase()
        ' Single quotes are doubled for the SQL literal, so O'Neil becomes O''Neil.
        Dim strLiteral As String = id.Replace("'", "''")
        tFnd = wtDB.sqlSelect("SELECT MolID, Mol2ID FROM WorkTickets WHERE MolID = '" & strLiteral & "' OR Mol2ID = '" & strLiteral & "'")
        ' The result depends only on whether sqlSelect returns Nothing; any returned table counts
        ' as "in use".
        If tFnd Is Nothing Then
            'MolID is NOT in WorkTickets
            Return False
        Else
            'MolID IS in WorkTickets
            Return True
        End If
    End Function

    Private Sub cboOther_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboOther.KeyPress
        'stops keypress so text not possible
        e.Handled = True
    End Sub
End Class
