' Shows one mountboard record from the MountBd table and lets the user add, edit or delete records
' through the cDatabase helper. Its fields are ID, supplier, supplier number, colour and type. On
' load it runs the shared strSql query and shows the row at currentRow. Add and Edit turn the
' "2"-tagged text boxes into yellow editable fields and lock the main buttons until Save or
' Cancel. The opMode field decides whether the form may close, whether the colour box and RGB
' boxes react, and whether Save inserts or updates. The colour is stored as a signed ARGB integer
' and shown as a swatch plus three 0 to 255 RGB boxes.
Imports System.Data
Imports System.Data.OleDb

Public Class frmMounts

    ''' <summary>
    ''' Empty while viewing, "Add" or "Edit" while a record is being worked on; FormClosing refuses
    ''' to close in either working mode, so every path that ends work must reset it to "".
    ''' </summary>
    Dim opMode As String = ""
    Dim blnClose As Boolean = False
    ''' <summary>
    ''' Holds the table from the last FillBoxes query; it is reloaded on every call rather than kept
    ''' in sync with edits.
    ''' </summary>
    Dim tblMounts As DataTable
    ''' <summary>
    ''' Row of tblMounts that FillBoxes shows; nothing here assigns it, so it keeps its default of 0
    ''' and the first row of the query is shown.
    ''' </summary>
    Dim currentRow As Integer

#Region " New button states "

#Region " Lock buttons "

    ''' <summary>
    ''' Puts the form into working mode: the main button group is disabled while Save, Cancel and
    ''' the colour button become usable.
    ''' </summary>
    Private Sub LockButtons()
        grpButtons.Enabled = False
        gbtSave.Enabled = True
        gbtCancel.Enabled = True
        gbtCol.Enabled = True
    End Sub

#End Region

#Region " Unlock buttons "

    ''' <summary>
    ''' Reverse of LockButtons, used once a save, delete failure or declined delete ends working
    ''' mode.
    ''' </summary>
    Private Sub UnLockButtons()
        grpButtons.Enabled = True
        gbtSave.Enabled = False
        gbtCancel.Enabled = False
        gbtCol.Enabled = False
    End Sub

#End Region

#End Region

#Region " Set boxes colour and readonly "

    ''' <summary>
    ''' Applies one look to the "2"-tagged text boxes in both the mount and RGB groups: white and
    ''' read-only for viewing, yellow and writable for editing.
    ''' </summary>
    Private Sub Boxes(ByVal col As System.Drawing.Color, ByVal ro As Boolean)

        ' Mounts
        Dim ctrl As Control
        Dim tbox As TextBox
        For Each ctrl In grpMount.Controls

            If TypeOf ctrl Is TextBox Then
                tbox = DirectCast(ctrl, TextBox)
                If tbox.Tag Is "2" Then
                    tbox.BackColor = col
                    tbox.ReadOnly = ro
                End If
            End If

        Next

        ' RGB
        For Each ctrl In grpRGB.Controls
            If TypeOf ctrl Is TextBox Then
                tbox = DirectCast(ctrl, TextBox)
                If tbox.Tag Is "2" Then
                    tbox.BackColor = col
                    tbox.ReadOnly = ro
                End If
            End If
        Next

    End Sub

#End Region

#Region " Empty all boxes "

    ''' <summary>
    ''' Clears the same "2"-tagged boxes that Boxes styles and resets the swatch, so Add starts from
    ''' a blank record.
    ''' </summary>
    Private Sub EmptyBoxes()

        Dim ctrl As Control
        Dim tbox As TextBox
        For Each ctrl In grpMount.Controls

            If TypeOf ctrl Is TextBox Then
                tbox = DirectCast(ctrl, TextBox)
                If tbox.Tag Is "2" Then
                    tbox.Clear()
                End If
            End If

        Next

        For Each ctrl In grpRGB.Controls
            If TypeOf ctrl Is TextBox Then
                tbox = DirectCast(ctrl, TextBox)
                If tbox.Tag Is "2" Then
                    tbox.Clear()
                End If
            End If
        Next

        ' Assigning Nothing to a Color gives Color.Empty, whose ToArgb is 0, so a colour never
        ' picked is saved as "0".
        pbMountCol.BackColor = Nothing

    End Sub

#End Region

#Region " Record checks "

    ''' <summary>
    ''' Asks the database for a row whose MountBd equals the given ID, doubling single quotes so the
    ''' ID stays inside the SQL string literal.
    ''' </summary>
    Private Function CheckID(ByVal strSearch As String) As Boolean

        Dim ss2 As New cDatabase
        Dim tbl2 As DataTable
        tbl2 = ss2.sqlSelect("SELECT MountBd FROM MountBd WHERE MountBd = '" & Replace(strSearch, "'", "''") & "'")

        ' A Nothing result from sqlSelect is read as the ID being free; any returned table is read
        ' as the ID being taken.
        If tbl2 Is Nothing Then
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Checks that the ID, supplier and supplier number are filled in. A blank type only produces a
    ''' warning and the function still returns True.
    ''' </summary>
    Private Function RecordCheck() As Boolean

        If txtId.Text = "" Then
            MsgBox("Mount ID needed.")
            Return False
        End If

        If txtSupp.Text = "" Then
            MsgBox("Supplier needed.")
            Return False
        End If

        If txtSuppNum.Text = "" Then
            MsgBox("Supplier number needed.")
            Return False
        End If

        If txtType.Text = "" Then
            MsgBox("Mount type left blank.")
        End If

        Return True

    End Function

#End Region

#Region " Main arrays "

    ''' <summary>
    ''' Column names in the same order as the strWrite array built in Save; index 3 is Colour in
    ''' both, and sqlInsert and sqlUpdate pair them by position.
    ''' </summary>
    Public Function MountsArray() As Array

        Return New String(4) {"MountBd", "Supplier", "SupplierNum", "Colour", "Type"}

    End Function

#End Region

#Region " Fill boxes "

    Private Sub FillBoxes()

        Dim DgRed, DgGrn, DgBlu As Integer
        Dim DgColor As System.Drawing.Color
        Dim ss As New cDatabase
        ' strSql is the shared query string set outside this form; FormClosing later restores it
        ' from strOldSQL.
        tblMounts = ss.sqlSelect(strSql)
        If tblMounts Is Nothing Then
            Exit Sub
        End If

        If tblMounts.Rows.Count = 0 Then
            MsgBox("No records in Mounts datatable.", MsgBoxStyle.Information)
            Exit Sub
        Else

            With tblMounts

                txtId.Text = .Rows(currentRow)("MountBd").ToString
                txtSupp.Text = .Rows(currentRow)("Supplier").ToString
                txtSuppNum.Text = .Rows(currentRow)("SupplierNum").ToString
                txtType.Text = .Rows(currentRow)("Type").ToString
                ' Colour holds the integer written by ToArgb in Save. For example, opaque red
                ' stored as -65536 (&HFFFF0000) comes back as R=255, G=0, B=0.
                DgColor = System.Drawing.Color.FromArgb(CInt(.Rows(currentRow)("Colour")))
                pbMountCol.BackColor = DgColor

                DgRed = DgColor.R
                DgGrn = DgColor.G
                DgBlu = DgColor.B

                txtRGB1.Text = CStr(DgRed)
                txtRGB2.Text = CStr(DgGrn)
                txtRGB3.Text = CStr(DgBlu)

                ' Seeds the colour dialog with the loaded colour so opening it starts from the
                ' current swatch.
                clgMount.Color = pbMountCol.BackColor

            End With

        End If

    End Sub

#End Region

#Region " Close form button "

    Private Sub gbtClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtClose.Click
        blnClose = True
        Me.Close()
    End Sub

#End Region

#Region " Form closing "

    Private Sub frmMounts_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Closing is blocked mid-work. Cancel and Save clear opMode first, which lets the later
        ' Close call get through.
        If opMode = "Add" Or opMode = "Edit" Then
            MsgBox("Please finish working on the records before exiting.   ", MsgBoxStyle.Information)
            e.Cancel = True
        Else
            ' Only on a permitted close is the shared connection closed and the global query
            ' restored for the calling form.
            Globals.CloseConnection(cnnV3)
            strSql = strOldSQL
        End If

    End Sub

#End Region

#Region " Start and paint "

    Private Sub Mounts_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim ctrl As Control
        For Each ctrl In Me.Controls
            If ctrl.Tag Is "1" Then
                ' "1"-tagged controls on the form itself get a fixed background colour given as an
                ' OLE colour value.
                ctrl.BackColor = System.Drawing.ColorTranslator.FromOle(&HF8E4D8)
            End If
        Next

        Boxes(Color.White, True)
        FillBoxes()
        txtId.Focus()

    End Sub

    Private Sub Mounts_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        FormGraphics(Me, Me.Width, Me.DisplayRectangle.Height)
    End Sub

#End Region

#Region " Set colour button "

    ''' <summary>
    ''' Builds an opaque colour from the three RGB boxes. An empty or non-numeric box makes CInt
    ''' throw, and a value above 255 makes FromArgb throw; both land in the Catch.
    ''' </summary>
    Private Sub gbtCol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtCol.Click

        Try

            Dim Bl, Gr, Re As Integer
            Re = CInt(txtRGB1.Text)
            Gr = CInt(txtRGB2.Text)
            Bl = CInt(txtRGB3.Text)
            pbMountCol.BackColor = Color.FromArgb(255, Re, Gr, Bl)

        Catch ex As Exception

            MsgBox("Unable to get colour from entered RGB values.", MsgBoxStyle.Exclamation, "Incorrect values")
            txtRGB1.Focus()

        End Try

    End Sub

#End Region

#Region " Edit button "

    ''' <summary>
    ''' Needs a loaded record, since the current ID becomes the key of the UPDATE.
    ''' </summary>
    Private Sub gbtEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtEdit.Click

        If txtId.Text = "" Then
            MsgBox("No record to edit!", MsgBoxStyle.Exclamation, "Oops")
            Exit Sub
        End If

        LockButtons()

        Boxes(Color.Yellow, False)

        LockButtons()
        ' The ID is the WHERE key in Save, so it stays read-only; changing it would update a
        ' different row or none.
        txtId.BackColor = Color.White
        txtId.ReadOnly = True
        gbtCancel.Enabled = True
        gbtSave.Enabled = True
        gbtCol.Visible = True
        opMode = "Edit"
        Me.Text = " Editing record."

    End Sub

#End Region

#Region " Save button "

    ''' <summary>
    ''' Gathers the five column values in MountsArray order and refuses to save if any is empty. The
    ''' colour is never empty here, because ToArgb always yields a number.
    ''' </summary>
    Private Sub gbtSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtSave.Click

        Dim strWrite(4) As String

        strWrite(0) = txtId.Text
        strWrite(1) = txtSupp.Text
        strWrite(2) = txtSuppNum.Text
        strWrite(3) = pbMountCol.BackColor.ToArgb().ToString()
        strWrite(4) = txtType.Text

        For i As Integer = 0 To 4
            If strWrite(i) = "" Then
                MsgBox("There is a missing value." & vbCrLf _
                       & "Please fully complete the record.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        Next

        ' In Edit mode the row is updated in place, matched by its unchanged ID. In Add mode the
        ' ID is first checked with CheckID, and a taken ID stops the save while staying in Add
        ' mode.
        Select Case opMode
            Case "Edit"
                Dim ss As New cDatabase
                Dim swhere As String = "WHERE MountBd = '" & Replace(txtId.Text, "'", "''") & "'"
                ss.sqlUpdate(MountsArray(), strWrite, "MountBd", swhere)
                MsgBox("Record has been updated.", MsgBoxStyle.Information)
            Case "Add"
                If CheckID(txtId.Text) Then
                    MsgBox("Mount ID already in use!", MsgBoxStyle.Exclamation)
                    txtId.Focus()
                    Exit Sub
                Else
                    Dim ss2 As New cDatabase
                    ss2.sqlInsert(MountsArray(), strWrite, "MountBd")
                    MsgBox("New record " & strWrite(0) & " has been added.", MsgBoxStyle.Information)
                End If
        End Select

        ' Leaves working mode only after a successful write; the early exits above keep the form
        ' editable so the user can correct the input.
        UnLockButtons()
        Boxes(Color.White, True)
        opMode = ""

    End Sub

#End Region

#Region " Cancel button "

    ''' <summary>
    ''' Clearing opMode before Close is needed, otherwise FormClosing would cancel the close. Cancel
    ''' therefore discards the work by closing the whole form.
    ''' </summary>
    Private Sub gbtCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtCancel.Click

        Dim intAns As Integer
        intAns = MsgBox("Cancel current work?", MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.YesNo)
        If intAns = MsgBoxResult.No Then Exit Sub
        opMode = ""
        Me.Close()

    End Sub

#End Region

#Region " Delete button "

    Private Sub gbtDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtDelete.Click

        Dim intAns As Integer
        intAns = MsgBox("Really delete this mountboard?", MsgBoxStyle.Question _
            Or MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.YesNo, "! With Care !")

        ' Choosing No also restores the view state and clears opMode, so it works whether or not
        ' an edit was in progress.
        If intAns = MsgBoxResult.No Then
            Boxes(Color.White, True)
            UnLockButtons()
            opMode = ""
            Exit Sub
        End If

        Try
            Dim ss As New cDatabase
            Dim strWhere As String = "WHERE MountBd ='" & Replace(txtId.Text, "'", "''") & "'"
            ' A successful delete closes the form instead of moving to another record.
            ss.sqlDelete("MountBd", strWhere)
            MsgBox("Mountboard " & txtId.Text & " deleted.", MsgBoxStyle.Information)
            blnClose = True
            Me.Close()

        Catch ex As Exception

            MsgBox("Unable to delete record." & vbCrLf _
                & ex.Message & vbCrLf _
                & ex.Source)

            ' On failure the full list is requeried, ordered by supplier then ID, and the form
            ' returns to view mode showing the row at currentRow.
            strSql = "SELECT * FROM MountBd ORDER BY Supplier,MountBd"
            Boxes(Color.White, True)
            UnLockButtons()
            FillBoxes()
            opMode = ""

        End Try

    End Sub

#End Region

#Region " Add button "

    ''' <summary>
    ''' Clears the fields, opens them for input and switches to Add mode, so Save will insert and
    ''' check the ID for duplicates.
    ''' </summary>
    Private Sub gbtAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtAdd.Click
        EmptyBoxes()
        Boxes(Color.Yellow, False)
        LockButtons()
        pbMountCol.BackColor = Nothing
        Me.Text = "Adding a new Record."
        opMode = "Add"
        txtId.Focus()
    End Sub

#End Region

#Region " Key press "

    Private Sub txtId_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtId.KeyPress

        NoString(e)

    End Sub

#End Region

#Region " Colourbox click "

    Private Sub pbMountCol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbMountCol.Click

        Dim bcol As Color

        ' The swatch does nothing while viewing. In Edit mode the dialog starts from the current
        ' colour; in Add mode it keeps whatever colour it last held.
        Select Case opMode

            Case ""

                Exit Sub

            Case "Edit"

                clgMount.Color = pbMountCol.BackColor

            Case "Add"

                ' Leave it, unless we decide to put
                ' a stored colour as default

        End Select

        ' Nothing changes unless the user confirms with OK.
        If clgMount.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        bcol = clgMount.Color

        pbMountCol.BackColor = bcol
        ' Writing the RGB boxes fires their TextChanged checks, which pass because the components
        ' of a Color are always 0 to 255.
        txtRGB1.Text = CStr(bcol.R)
        txtRGB2.Text = CStr(bcol.G)
        txtRGB3.Text = CStr(bcol.B)

    End Sub

#End Region

#Region " RGB Boxes "

    Private Sub txtRGB1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRGB1.KeyPress
        NumbersNoPoint(e)
    End Sub

    ''' <summary>
    ''' Checks each change only in Add or Edit mode. Because it fires on every keystroke, typing 256
    ''' passes at "2" and "25" and is flagged only at the third digit; a value that does not parse
    ''' is flagged too.
    ''' </summary>
    Private Sub txtRGB1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRGB1.TextChanged
        If Len(txtRGB1.Text) > 0 Then
            If Not opMode = "" Then
                Dim intVal As Integer
                If Not Integer.TryParse(txtRGB1.Text, intVal) OrElse intVal > 255 Then
                    MsgBox("Incorrect value (should be 0 to 255).", MsgBoxStyle.Information)
                    txtRGB1.Focus()
                    txtRGB1.SelectAll()
                End If
            End If
        End If
    End Sub

    Private Sub txtRGB2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRGB2.KeyPress
        NumbersNoPoint(e)
    End Sub

    Private Sub txtRGB2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRGB2.TextChanged
        If Len(txtRGB2.Text) > 0 Then
            If Not opMode = "" Then
                Dim intVal As Integer
                If Not Integer.TryParse(txtRGB2.Text, intVal) OrElse intVal > 255 Then
                    MsgBox("Incorrect value (should be 0 to 255).", MsgBoxStyle.Information)
                    txtRGB2.Focus()
                    txtRGB2.SelectAll()
                End If
            End If
        End If
    End Sub

    Private Sub txtRGB3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRGB3.KeyPress
        NumbersNoPoint(e)
    End Sub

    Private Sub txtRGB3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRGB3.TextChanged
        If Len(txtRGB3.Text) > 0 Then
            If Not opMode = "" Then
                Dim intVal As Integer
                If Not Integer.TryParse(txtRGB3.Text, intVal) OrElse intVal > 255 Then
                    MsgBox("Incorrect value (should be 0 to 255).", MsgBoxStyle.Information)
                    txtRGB3.Focus()
                    txtRGB3.SelectAll()
                End If
            End If
        End If
    End Sub

#End Region

End Class
