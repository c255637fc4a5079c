' Loads the program's options from settings stores (xOpt, xReg and xSetting, each read with a
' section, a key and a default) into the form's controls. It lets the user edit them and writes
' them back when gbtSave is clicked. The same form starts database maintenance: importing a fresh
' or sample database, updating from a supplier file, archiving old records, and resizing a
' letterhead image. A set of Get*Data helpers fills shared DataSets from the current (cnnV3) and
' older (strDBv2) databases through OleDb adapters, and the caller must set strSql or strSQLSelect
' first. blnLoading is True from the start of Load until Shown, so handlers can ignore changes
' made by the code; strClose is set to "okClose" before each Me.Close in the code.
Imports System.Data.OleDb
Imports System.IO

Public Class frmOptions

    Private blnOwnID As Boolean   ' (user defined INVNUM etc)
    ''' <summary>
    ''' strSystem holds the measurement unit as "Inches", "Cm" or "Mm". strInvFont holds the invoice
    ''' font name read from the settings.
    ''' </summary>
    Private strSystem, strCol, strInvFont As String
    ''' <summary>
    ''' intCurrentInvNum is the lowest invoice number gbtSave will accept. Load sets it to the
    ''' larger of the saved InvNum and the value InvNumCheck reports.
    ''' </summary>
    Private intCurrentInvNum, currentRow As Integer


#Region "Declare V3 data variables + vars for V2 database access."

    ''' <summary>
    ''' dstTransfer is replaced by each V3 getter (GetData, GetCustData, GetWTData), and dstV2Mol by
    ''' each V2 getter. Each call creates a new DataSet, so earlier results are dropped.
    ''' </summary>
    Private dstTransfer, dstV2Mol, dstAll As DataSet
    ''' <summary>
    ''' Connection string for the older database, opened by GetV2Data, GetV2WTData and
    ''' GetV2CustData. It must hold a usable connection string before any of them runs.
    ''' </summary>
    Private strDBv2 As String = ""
    Private dadTransfer, dadV2Mol, dadAll As OleDbDataAdapter
    ''' <summary>
    ''' Only GetData assigns this field; GetCustData and GetWTData declare a local comInsert that
    ''' hides it.
    ''' </summary>
    Private comInsert, comUpdate As OleDbCommand
    ''' <summary>
    ''' Each V3 getter rebuilds strSQLInsert. strSQLSelect is the select text for GetCustData and
    ''' GetWTData, and it also replaces the CommandText in GetV2WTData and GetV2CustData.
    ''' </summary>
    Private strSQLInsert As String = ""
    Private strSQLDelete As String = ""
    Private strSQLSelect As String = ""
    Private strSQLUpdate As String = ""
    Private strTable As String = ""
    Private strV2Table As String = ""

#End Region

    ''' <summary>
    ''' Settings reader and writer shared by the whole form. Load reads through it, and gbtSave
    ''' writes through it or through a local xReg instance.
    ''' </summary>
    Private xOpt As New xmlReg(True)
    ''' <summary>
    ''' colHead and lngColHead hold the same header colour. gbtSave stores lngColHead, so anything
    ''' that changes the colour must update both.
    ''' </summary>
    Private colHead As Color
    Private lngColHead As Long

    Private blnBackup As Boolean
    ''' <summary>
    ''' Lets rdoImage_CheckedChanged tell a restored setting apart from a user click, so a restored
    ''' setting does not open the file prompts.
    ''' </summary>
    Private blnLoading As Boolean ' (check whilst form is loading)
    Private strBackupPath As String = ""
    ''' <summary>
    ''' gbtSave and gbtCancel set this to "okClose" before calling Me.Close, and FormClosing checks
    ''' it.
    ''' </summary>
    Private strClose As String = ""
    ''' <summary>
    ''' Waste % as loaded. gbtSave compares it with the edited value and calls DefaultWaste only
    ''' when they differ.
    ''' </summary>
    Private sngOldWaste As Single
    ''' <summary>
    ''' Switches the four action buttons on together; ButtonsDisabled is its mirror.
    ''' </summary>
    Private Sub ButtonsEnabled()
        gbtCancel.Enabled = True
        gbtSave.Enabled = True
        gbtNewDB.Enabled = True
        gbtUpdate.Enabled = True
    End Sub
    Private Sub ButtonsDisabled()
        gbtCancel.Enabled = False
        gbtSave.Enabled = False
        gbtNewDB.Enabled = False
        gbtUpdate.Enabled = False
    End Sub

    ''' <summary>
    ''' Builds every tooltip, putting the current currency symbol into the price-related ones. Load
    ''' calls this last so the gbtFont tooltip names the font already set by
    ''' SimpleInvoiceGroupRenew.
    ''' </summary>
    Private Sub SetToolTips()
        Dim strCurSymb As String = ""
        ' strCurSymb is passed to CurrencySymbol to be filled before the strings below use it.
        CurrencySymbol(strCurSymb)

        With ToolTip1
            .SetToolTip(txtWaste, "% of moulding wasted")
            .SetToolTip(nudTurnround, "Days")
            .SetToolTip(Label1, "Days")
            .SetToolTip(txtInvNum, "Set Invoice number (must be greater than present)" & vbCrLf _
            & "(not with networked database)")
            .SetToolTip(txtLowStock, "Quantity (in metres) below which a warning is triggered.")
            .SetToolTip(txtSpecOrder, "Set cost of special moulding order (whole " & strCurSymb & "'s).")
            .SetToolTip(GroupBox1, "Largest size Board/Glass stocked")
            .SetToolTip(txtMinCharge, "Minimum charge (in " & strCurSymb & "'s).")
            .SetToolTip(chkWholePounds, "Issue prices in whole " & strCurSymb & "'s." & vbCrLf _
            & "(rounds price up.)")
            .SetToolTip(rdoSimpleStyle, "Create Invoice letterhead from own address.")
            .SetToolTip(rdoLetterhead, "Tick to use own printed letterhead.")
            .SetToolTip(rdoImage, "Tick to use an image as letterhead.")
            .SetToolTip(grpCopies, "Sets the number of copies normally printed.")
            .SetToolTip(chkPrintDisc, "Show total amount of Discount on invoice.")
            .SetToolTip(grpFooter, "Message at the bottom of Invoice/Quotes." & vbCrLf _
                      & "         (upto 115 characters/spaces)")
            .SetToolTip(chkPreView, "Connect to 'PreView' visualisation program.")
            .SetToolTip(gbtCol, "Sets colour of Address Header.")
            .SetToolTip(gbtFont, "Invoice address font - " & gbtFont.Font.Name)
            .SetToolTip(chkDefault, "Use default Blue gradient.")
            .SetToolTip(gbtCleanup, "Transfers old records to an Archive file." & vbCrLf _
                    & "Shows Customer and Moulding records that are not used.  ")
            .SetToolTip(gbtSetPW, "Set or change password to enter 'Setup' menus." & vbCrLf _
              & "Leave blank for no password.")
            .SetToolTip(gbtUpdate, "Updates database from supplier's Excel file.")
            .SetToolTip(gbtSample, "Imports sample database and values." & vbCrLf _
              & "Existing database is DELETED!")
            .SetToolTip(gbtNewDB, "Imports a new blank database." & vbCrLf _
              & "Existing database is DELETED!")
            .SetToolTip(grpBackup, "Copies database and values files to a backup location when program is shutdown.")
            .SetToolTip(grpPWF, "Tick to set a number of jobs per day.")
            .SetToolTip(ChkLBClosed, "Tick for when closed," & vbCrLf _
            & "(Reflected in Collection date)")
        End With
    End Sub
    ''' <summary>
    ''' Scales any image into a fixed box 7.04 in wide and 1.16 in high at the screen's DPI, without
    ''' keeping the aspect ratio. For example, at 96 DPI the box is CInt(675.84) = 676 by
    ''' CInt(111.36) = 111 pixels. The caller owns the returned bitmap.
    ''' </summary>
    Private Function ResizeLetterHead(ByVal imagepath As String) As Image
        Dim i As Image = Image.FromFile(imagepath)
        Dim viRes As Integer = CInt(Me.CreateGraphics().DpiX)
        Dim viCalcualtedWidth As Integer = CInt(7.04 * viRes) '7.04in is maximum width I can get to print for an A4 page !
        Dim viCalculatedHeight As Integer = CInt(1.16 * viRes)
        Dim b As Bitmap = New Bitmap(viCalcualtedWidth, viCalculatedHeight)
        Dim g As Graphics = Graphics.FromImage(b)
        g.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        ' The whole source rectangle maps onto the whole target, so a wider or taller source image
        ' is stretched or squashed to fit.
        g.DrawImage(i, New Rectangle(0, 0, viCalcualtedWidth, viCalculatedHeight), New Rectangle(0, 0, i.Width, i.Height), GraphicsUnit.Pixel)
        g.Dispose()
        ' Disposing the source image releases the file that Image.FromFile holds open. The chosen
        ' file can then be replaced or moved.
        i.Dispose()
        Return b
    End Function
    ''' <summary>
    ''' Reloads the saved header colour and invoice font into the simple-invoice controls, so it
    ''' drops any unsaved picks. The colour is stored as the signed ARGB integer in text; the
    ''' default Color.Blue gives -16776961. It passes through CLng and then CInt, which stays inside
    ''' Integer range.
    ''' </summary>
    Private Sub SimpleInvoiceGroupRenew()
        lngColHead = CLng(xOpt.GetSetting("User", "Options", "HeaderCol", CStr(Color.Blue.ToArgb)))
        colHead = Color.FromArgb(CInt(lngColHead))
        pbx1.BackColor = colHead
        strInvFont = xOpt.GetSetting("User", "Options", "InvFont", "Arial")
        ' Only the font name is kept in the settings, so the button always shows it at 10 pt
        ' regular.
        gbtFont.Font = New Font(strInvFont, 10, FontStyle.Regular)
    End Sub

    ''' <summary>
    ''' Shows the collection date for the given turnround. When work-flow prediction is on, it also
    ''' shows the item count that CollectionDate reports through intMaxPerDay.
    ''' </summary>
    Private Sub SetDateLabels(ByVal turnround As Integer)
        Dim blnUse As Boolean
        Dim intMaxPerDay As Integer = 0

        ' intMaxPerDay starts at 0 and is passed into CollectionDate; the value left in it after
        ' the call is what lblJobsUsed shows.
        lblCollDate.Text = "(Collection date - " & CStr(CollectionDate(turnround, intMaxPerDay)) & ")"

        ' JobsPerDay is read only when prediction is on. When it is off, nudJobs keeps its
        ' designer value.
        blnUse = CBool(xOpt.GetSetting("User", "Options", "PredictWorkFlow", "False"))
        If blnUse Then
            chkUse.Checked = True
            grpJobsPerDay.Enabled = True
            nudJobs.Value = CInt(xOpt.GetSetting("User", "Options", "JobsPerDay", "1"))
            lblJobsUsed.Text = "(Items in - " & intMaxPerDay.ToString & ")"
        Else
            chkUse.Checked = False
            grpJobsPerDay.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Prepares a transfer into the current database's Mouldings table. It fills dstTransfer from
    ''' SQLstring and attaches an INSERT command whose six parameters are bound to DataRow columns
    ''' by name. On an exception it shows a message and returns before adding the parameters or
    ''' opening the connection.
    ''' </summary>
    Private Sub GetData(ByVal SQLstring As String)
        'Get the records from the v2.mdb file
        Dim err As Exception
        DBConnection()
        ' DBConnection returns the connection string for the current database; cnnV3 is shared
        ' with the other getters and with FormClosing.
        cnnV3 = New OleDbConnection(DBConnection)
        dadTransfer = New OleDbDataAdapter(SQLstring, cnnV3)
        strSQLInsert = "INSERT INTO Mouldings(MolID, Supplier, [Supplier No], Width, Price, Notes) " _
                        & " VALUES(?,?,?,?,?,?)"

        comInsert = New OleDbCommand(strSQLInsert, cnnV3)
        Application.DoEvents()
        'The Insert command defined separately as the Parameters are fed during runtime from the CELL VALUES of the DATABASE array.
        'The SQL string for OleDbDataAdapater.SelectCommand.commandText is the only string needed for filling the Dataset.
        'Everything else is done by the Data Adapter, in the background.
        Try
            dadTransfer = New OleDbDataAdapter(SQLstring, cnnV3)
            dstTransfer = New DataSet("Mouldings")
            With dadTransfer
                .SelectCommand.CommandText = SQLstring
                .InsertCommand = comInsert
                ' With AcceptChangesDuringFill off, the filled rows stay in the Added state. An
                ' Update through an adapter with this InsertCommand would then insert them, which
                ' is how rows can be copied from one source to this table.
                .AcceptChangesDuringFill = False
                .Fill(dstTransfer, "Mouldings")

            End With
        Catch err
            MsgBox("Exception thrown (at GetData)." & vbCrLf _
                    & err.Message & vbCrLf _
                    & err.Source)
            Exit Sub
        End Try

        'Files to fill the paramters regardless of the string commands used.
        With comInsert
            ' OleDb parameters are positional for the "?" placeholders, so they must be added in
            ' the same order as the VALUES list. Each one takes its value from the named source
            ' column of the row being inserted.
            .Parameters.Add("@MolID", OleDbType.VarChar, 10, "MolID")
            .Parameters.Add("@Supplier", OleDbType.VarChar, 50, "Supplier")
            .Parameters.Add("@Supplier No", OleDbType.VarChar, 50, "Supplier No")
            .Parameters.Add("@Width", OleDbType.Integer, 4, "Width")
            .Parameters.Add("@Price", OleDbType.Currency, 6, "Price")
            .Parameters.Add("@Notes", OleDbType.VarChar, 50, "Notes")
        End With
        ' The connection is left open for the caller; FormClosing passes cnnV3 to CloseConnection.
        cnnV3.Open()

    End Sub
    ''' <summary>
    ''' Fills dstV2Mol (table "V2Mouldings") from the older database with the query in strSql, which
    ''' the caller must set first.
    ''' </summary>
    Private Sub GetV2Data()
        'Get data form the v2.mdb file
        Dim err As Exception
        Dim cnnV2 As New System.Data.OleDb.OleDbConnection(strDBv2)
        cnnV2.Open()
        Application.DoEvents()

        Try
            dadV2Mol = New System.Data.OleDb.OleDbDataAdapter(strSql, cnnV2)
            dstV2Mol = New System.Data.DataSet("V2Mouldings")
            dadV2Mol.SelectCommand.CommandText = strSql
            dadV2Mol.AcceptChangesDuringFill = False
            ' The command builder attaches to dadV2Mol and generates insert, update and delete
            ' commands from the select, so the adapter can write changes back.
            Dim comdV2Mouldings As New OleDbCommandBuilder(dadV2Mol)
            dadV2Mol.Fill(dstV2Mol, "V2Mouldings")
        Catch err
            MsgBox("Exception thrown (at GetV2Data)." & vbCrLf _
                    & err.Message & vbCrLf _
                    & err.Source)
            Exit Sub
        End Try

    End Sub
    ''' <summary>
    ''' Same pattern as GetData for the Customers table, with nine parameters. Here the parameters
    ''' are added and the connection opened before the Fill. The select text comes from
    ''' strSQLSelect, which must be set first.
    ''' </summary>
    Private Sub GetCustData()
        Dim err As Exception
        Dim comInsert As System.Data.OleDb.OleDbCommand
        DBConnection()
        cnnV3 = New OleDbConnection(DBConnection)
        dadTransfer = New OleDbDataAdapter(strSQLSelect, cnnV3)
        strSQLInsert = "INSERT INTO Customers(CustID, Name, StreetAddress, City, PostCode, Title, PhoneNumber, Notes, Initial) " _
                        & " VALUES(?,?,?,?,?,?,?,?,?)"

        comInsert = New OleDbCommand(strSQLInsert, cnnV3)

        With comInsert
            ' As in GetData, the parameter order must match the nine "?" placeholders.
            .Parameters.Add("@CustID", OleDbType.Integer, 6, "CustID")
            .Parameters.Add("@Name", OleDbType.VarChar, 30, "Name")
            .Parameters.Add("@StreetAddress", OleDbType.VarChar, 50, "StreetAddress")
            .Parameters.Add("@City", OleDbType.VarChar, 30, "City")
            .Parameters.Add("@PostCode", OleDbType.VarChar, 10, "PostCode")
            .Parameters.Add("@Title", OleDbType.VarChar, 10, "Title")
            .Parameters.Add("@PhoneNumber", OleDbType.VarChar, 15, "PhoneNumber")
            .Parameters.Add("@Notes", OleDbType.VarChar, 50, "Notes")
            .Parameters.Add("@Initial", OleDbType.VarChar, 5, "Initial")
        End With
        cnnV3.Open()
        Application.DoEvents()
        Try
            dadTransfer = New OleDbDataAdapter(strSQLSelect, cnnV3)
            dstTransfer = New DataSet("Customers")
            With dadTransfer
                .SelectCommand.CommandText = strSQLSelect
                .InsertCommand = comInsert
                .AcceptChangesDuringFill = False
                .Fill(dstTransfer, "Customers")
            End With
        Catch err
            MsgBox("Exception thrown (at GetCustData)." & vbCrLf _
                    & err.Message & vbCrLf _
                    & err.Source)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern for WorkTickets, with thirteen parameters. The two dates go as OleDbType.Date
    ''' and Collected goes as OleDbType.Boolean.
    ''' </summary>
    Private Sub GetWTData()
        Dim err As Exception
        DBConnection()
        cnnV3 = New OleDbConnection(DBConnection)
        dadTransfer = New OleDbDataAdapter(strSQLSelect, cnnV3)
        strSQLInsert = "INSERT INTO WorkTickets( WorkTicketID, CustID, Cost, MolID, Mount, Glass, " _
                   & "Other, Rebate, Notes, Description, " _
                   & "DateCollected, DateReceived, Collected)" _
                   & " VALUES(?,?,?,?,?,?,?,?,?,?,?,?,?)"

        Dim comInsert As OleDbCommand
        comInsert = New OleDbCommand(strSQLInsert, cnnV3)

        With comInsert
            ' The order must follow the column list in strSQLInsert: WorkTicketID first, Collected
            ' last.
            .Parameters.Add("@WorkTicketID", OleDbType.Integer, 6, "WorkTicketID")
            .Parameters.Add("@CustID", OleDbType.Integer, 10, "CustID")
            .Parameters.Add("@Cost", OleDbType.Currency, 20, "Cost")
            .Parameters.Add("@MolID", OleDbType.VarChar, 10, "MolID")
            .Parameters.Add("@Mount", OleDbType.VarChar, 50, "Mount")
            .Parameters.Add("@Glass", OleDbType.VarChar, 30, "Glass")
            .Parameters.Add("@Other", OleDbType.VarChar, 60, "Other")
            .Parameters.Add("@Rebate", OleDbType.VarChar, 20, "Rebate")
            .Parameters.Add("@Notes", OleDbType.VarChar, 100, "Notes")
            .Parameters.Add("@Description", OleDbType.VarChar, 30, "Description")
            .Parameters.Add("@DateCollected", OleDbType.Date, 15, "DateCollected")
            .Parameters.Add("@DateReceived", OleDbType.Date, 15, "DateReceived")
            .Parameters.Add("@Collected", OleDbType.Boolean, 5, "Collected")
        End With
        cnnV3.Open()
        Application.DoEvents()
        Try
            dadTransfer = New OleDbDataAdapter(strSQLSelect, cnnV3)
            dstTransfer = New DataSet("WorkTickets")
            With dadTransfer
                .SelectCommand.CommandText = strSQLSelect
                .InsertCommand = comInsert
                .AcceptChangesDuringFill = False
                .Fill(dstTransfer, "WorkTickets")
            End With
        Catch err
            MsgBox("Exception thrown (at GetWTData)." & vbCrLf _
                    & err.Message & vbCrLf _
                    & err.Source)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Fills dstV2Mol (table "V2WT") from the older database. The query actually run is
    ''' strSQLSelect, because CommandText is replaced before Fill; the strSql set here only seeds
    ''' the adapter's constructor.
    ''' </summary>
    Private Sub GetV2WTData()
        Dim cnnV2 As OleDbConnection
        strSql = "SELECT * FROM WorkTickets"
        Dim err As Exception
        cnnV2 = New OleDbConnection(strDBv2)
        cnnV2.Open()
        Application.DoEvents()

        Try
            dadV2Mol = New OleDbDataAdapter(strSql, cnnV2)
            dstV2Mol = New DataSet("V2WT")
            dadV2Mol.SelectCommand.CommandText = strSQLSelect
            dadV2Mol.AcceptChangesDuringFill = False
            Dim comdMouldings As New OleDbCommandBuilder(dadV2Mol)
            dadV2Mol.Fill(dstV2Mol, "V2WT")
        Catch err
            MsgBox("Exception thrown (at GetV2WTData)." & vbCrLf _
                   & err.Message & vbCrLf _
                   & err.Source)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Fills dstV2Mol (table "V2Customers") from the older database. As in GetV2WTData, the query
    ''' run is strSQLSelect, with a command builder attached for write-back.
    ''' </summary>
    Private Sub GetV2CustData()
        Dim cnnV2 As New OleDbConnection(strDBv2)
        Dim err As Exception
        cnnV2.Open()
        Application.DoEvents()
        Try
            dadV2Mol = New OleDbDataAdapter(strSql, cnnV2)
            dstV2Mol = New DataSet("V2Customers")
            dadV2Mol.SelectCommand.CommandText = strSQLSelect
            dadV2Mol.AcceptChangesDuringFill = False
            Dim comdMouldings As New OleDbCommandBuilder(dadV2Mol)
            dadV2Mol.Fill(dstV2Mol, "V2Customers")
        Catch err
            MsgBox("Exception thrown (at GetV2CustData)." & vbCrLf _
              & err.Message & vbCrLf _
              & err.Source)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Appends one entry to Database_CleanUp.txt in the temp folder, creating the file if it does
    ''' not exist. The extra vbCrLf plus the newline from WriteLine leaves a blank line after each
    ''' entry.
    ''' </summary>
    Private Sub InfoFile(ByVal info As String)
        Dim strPath As String = My.Computer.FileSystem.SpecialDirectories.Temp & "Database_CleanUp.txt"
        Dim sw As StreamWriter = File.AppendText(strPath)
        info &= vbCrLf
        Try
            sw.WriteLine(info)
            sw.Flush()
            sw.Close()
        Catch err As Exception
            MsgBox("Unable to write log file." & vbCrLf & err.Message & vbCrLf & err.Source, MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' A strClose of "noClose" cancels one close and is then cleared, so the next close goes
    ''' through. gbtCancel and gbtFooter carry no DialogResult: their handlers decide whether to close.
    ''' </summary>
    Private Sub frmOptions_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If strClose = "noClose" Then
            e.Cancel = True
            strClose = ""
            Exit Sub
        End If

        ' Closes the shared V3 connection that the getters leave open.
        CloseConnection(cnnV3)
    End Sub

    ''' <summary>
    ''' Copies each saved option into its control and sets the enabled state of dependent controls.
    ''' It also works out the starting invoice number. Most settings have a default here, so a
    ''' missing key still gives a value.
    ''' </summary>
    Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim colPaleBlue As Color = ColorTranslator.FromOle(&HF8E4D8)
        Dim intV, intX, intY, intTR As Integer
        Dim strCurSymb As String = ""
        Dim strDaysClosed As String
        Dim xReg As New xmlReg(True)
        Dim c As Char, z As Integer

        ' Stays True until the Shown event, so rdoImage_CheckedChanged ignores the Checked change
        ' made from the saved setting below.
        blnLoading = True
        ' CancelButton gives gbtCancel DialogResult.Cancel; its handler decides the close instead.
        gbtCancel.DialogResult = DialogResult.None
        TabPage1.BackColor = colPaleBlue
        TabPage2.BackColor = colPaleBlue
        TabPage3.BackColor = colPaleBlue
        TabPage4.BackColor = colPaleBlue
        TabPage5.BackColor = colPaleBlue
        TabPage6.BackColor = colPaleBlue
        ChkLBClosed.BackColor = colPaleBlue
        nudInv.BackColor = Color.White
        nudWT.BackColor = Color.White

        Label9.Text = "Some values need the program restarted to take effect."
        CurrencySymbol(strCurSymb)
        chkWholePounds.Text = "Whole " & strCurSymb & "'s"

        nudInv.Text = xOpt.GetSetting("User", "Options", "InvCopies", "1")
        nudWT.Text = xOpt.GetSetting("User", "Options", "WTCopies", "1")
        txtWarnX.Text = xOpt.GetSetting("User", "Options", "WarnX", "1016")
        txtWarnY.Text = xOpt.GetSetting("User", "Options", "WarnY", "812")
        txtWaste.Text = xOpt.GetSetting("User", "Options", "Waste", "10")
        ' The stored Waste text must be numeric, because CSng throws on anything else.
        sngOldWaste = CSng(txtWaste.Text)
        ' Takes the larger of the saved number and the one InvNumCheck puts in intCurrentInvNum.
        ' For example, saved 120 and check 150 gives 150; saved 200 and check 150 gives 200.
        intV = CInt(xOpt.GetSetting("User", "Options", "InvNum", "1"))
        InvNumCheck(intCurrentInvNum)
        If intV > intCurrentInvNum Then
            intCurrentInvNum = intV
        End If
        txtInvNum.Text = intCurrentInvNum.ToString
        txtLowStock.Text = xOpt.GetSetting("User", "Options", "LowStock", "3")
        txtSpecOrder.Text = xOpt.GetSetting("User", "Options", "SpecOrder", "10")
        txtMinCharge.Text = xOpt.GetSetting("User", "Options", "MinCharge", "0")
        strSystem = xOpt.GetSetting("User", "Options", "Measurement", "Inches")
        chkWholePounds.Checked = CBool(xOpt.GetSetting("User", "Options", "WholePounds", "false"))
        rdoLetterhead.Checked = CBool(xOpt.GetSetting("User", "Options", "Letterhead", "false"))

        rdoImage.Checked = CBool(xOpt.GetSetting("User", "Print", "LetterHeadImg", "false"))
        ' Simple style is implied when neither Letterhead nor LetterHeadImg is saved as true. Only
        ' then is the simple-invoice group enabled and filled.
        If Not rdoImage.Checked And Not rdoLetterhead.Checked Then
            Me.rdoSimpleStyle.Checked = True
            grpSimpleInvoice.Enabled = True
            SimpleInvoiceGroupRenew()
        End If

        ' An unknown value leaves all three unit buttons unticked, and gbtSave then falls back to
        ' Mm.
        Select Case strSystem
            Case "Inches"
                rdoInches.Checked = True
            Case "Cm"
                rdoCm.Checked = True
            Case "Mm"
                rdoMm.Checked = True
        End Select

        ' Window size comes from the separate xSetting store. chkDefaultSize is ticked only when
        ' both values equal their defaults, 798 and 527.
        intY = CInt(xSetting.GetSetting("V4", "Prog", "MeHeight", "798"))
        intX = CInt(xSetting.GetSetting("V4", "Prog", "MeWidth", "527"))
        If intY <> 798 Or intX <> 527 Then
            chkDefaultSize.Checked = False
        Else : chkDefaultSize.Checked = True
        End If

        chkPreView.Checked = CBool(xOpt.GetSetting("User", "Options", "PreView", "false"))
        chkDefault.Checked = CBool(xOpt.GetSetting("V4", "Form", "DefaultCol", "true"))
        chkPrintDisc.Checked = CBool(xOpt.GetSetting("User", "Options", "PrintDisc", "false"))

        ' The default colours here are the same pair chkDefault_CheckedChanged applies, and the
        ' colour buttons are disabled while the default is in use.
        If chkDefault.Checked Then
            gbtUpper.Enabled = False
            gbtLower.Enabled = False
            pbxUpper.BackColor = ColorTranslator.FromOle(16764828)
            pbxLower.BackColor = ColorTranslator.FromOle(8084810)
        Else
            FormColour(pbxUpper.BackColor, pbxLower.BackColor)
        End If

        ' The prompt text also marks "not set". gbtSave stores the label text as it stands, so the
        ' prompt can be saved and read back, and it is checked for when networking is ticked.
        strNetPath = xOpt.GetSetting("V4", "Options", "Network", "Click here to locate network database")
        If strNetPath <> "Click here to locate network database" Then
            lblNetwork.Text = strNetPath
            lblNetwork.ForeColor = Color.Blue
        End If
        blnNetwork = CBool(xOpt.GetSetting("V4", "Options", "UseNetwork", "false"))
        ' With a networked database the invoice number cannot be edited here.
        If blnNetwork Then
            chkNetwork.Checked = True
            txtInvNum.Enabled = False
            Label2.Enabled = False
        Else : chkNetwork.Checked = False
            txtInvNum.Enabled = True
            Label2.Enabled = True
        End If


        ' The backup label uses the same prompt-as-marker scheme. The last-backup date is shown
        ' only if V3.mdb exists in that folder.
        strBackupPath = xOpt.GetSetting("V4", "Options", "Backup", "Click here to set automatic backup path.")
        If strBackupPath <> "Click here to set automatic backup path." Then
            If File.Exists(strBackupPath & "\V3.mdb") Then
                grpBackup.Text = "Last backed up - " & xOpt.GetSetting("V4", "Options", "LastBackup", "Not known.")
            End If
            lblBackup.Text = strBackupPath
            lblBackup.ForeColor = Color.Blue
        End If

        blnBackup = CBool(xOpt.GetSetting("V4", "Options", "AutoBk", "false"))
        If blnBackup Then
            chkBackup.Checked = True
        Else
            chkBackup.Checked = False
        End If

        ' DaysClosed holds one digit character per ticked item index, or "None". For example, "06"
        ' ticks items 0 and 6. One digit per item limits the encoding to indices 0 to 9.
        strDaysClosed = xOpt.GetSetting("User", "Options", "DaysClosed", "None")
        If strDaysClosed <> "None" Then
            For z = 0 To strDaysClosed.Length - 1
                c = strDaysClosed(z)
                ChkLBClosed.SetItemChecked(Val(c), True)
            Next
        End If

        ' SetDateLabels is called directly because nudTurnround_ValueChanged only recalculates
        ' while TabPage6 is selected.
        intTR = CInt(xOpt.GetSetting("User", "Start", "Turnround", "7"))
        nudTurnround.Value = intTR
        SetDateLabels(intTR)
        SetToolTips()

        gbtCol.Refresh()
        gbtFont.Refresh()
    End Sub
    ''' <summary>
    ''' Validates the inputs, asks for confirmation, writes every option, and, if the waste
    ''' percentage changed, passes old and new to DefaultWaste. Then it clicks the reset button on
    ''' the Pricing form and closes. Each failed check focuses the field at fault and returns
    ''' without saving anything.
    ''' </summary>
    Private Sub gbtSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtSave.Click
        Dim intMatch As Integer, msg, x As Integer
        Dim xReg As New xmlReg(True)

        ' Val turns empty or non-numeric text into 0, so either case counts as missing.
        If Val(txtWarnX.Text) = 0 Then
            MsgBox("Size Warning dimension not given!") : txtWarnX.Focus() : Exit Sub
        End If
        If Val(txtWarnY.Text) = 0 Then
            MsgBox("Size Warning dimension not given!") : txtWarnY.Focus() : Exit Sub
        End If
        If txtWaste.Text.Trim = "" Then
            MsgBox("Waste % not given!") : txtWaste.Focus() : Exit Sub
        End If
        ' A number equal to the current one is accepted. On rejection the text is restored, and
        ' its red colour from KeyUp is set back to black.
        If Val(txtInvNum.Text) < intCurrentInvNum Then
            MsgBox("New Invoice number must be greater than current number", MsgBoxStyle.Information)
            With txtInvNum
                .Text = intCurrentInvNum.ToString : .ForeColor = Color.Black : .Focus()
            End With
            Exit Sub

        End If
        If chkNetwork.Checked = True And lblNetwork.Text = "Click here to locate network database" Then
            MsgBox("Path to network database not yet set.", vbInformation + vbOKOnly) : Exit Sub
        End If
        ' Compares case-insensitively, so a backup folder D:\Bk against a network path
        ' d:\bk\V3.mdb matches. The message is only a warning and saving continues.
        intMatch = String.Compare(lblBackup.Text & "\V3.mdb", lblNetwork.Text, True)
        If intMatch = 0 Then
            MsgBox("Database backup path is illogical.", MsgBoxStyle.Exclamation)

        End If
        msg = MsgBox("  Save these settings?   ", MsgBoxStyle.OkCancel + MsgBoxStyle.Question)
        If msg = MsgBoxResult.Cancel Then Exit Sub

        xOpt.SaveSetting("User", "Start", "Turnround", nudTurnround.Text)
        ' If no unit button is ticked, Mm is both ticked and saved.
        If rdoInches.Checked = True Then
            strSystem = "Inches"
        ElseIf rdoCm.Checked = True Then
            strSystem = "Cm"
        Else
            rdoMm.Checked = True
            strSystem = "Mm"
        End If
        xOpt.SaveSetting("User", "Options", "Measurement", strSystem)
        xOpt.SaveSetting("User", "Options", "WarnX", txtWarnX.Text)
        xOpt.SaveSetting("User", "Options", "WarnY", txtWarnY.Text)
        xOpt.SaveSetting("User", "Options", "InvNum", txtInvNum.Text)
        xOpt.SaveSetting("User", "Options", "InvCopies", nudInv.Text)
        ' CStr of a CheckState stores its number, such as "1" or "0", while the letterhead flags
        ' store "true" or "false". Load reads both forms back through CBool.
        xOpt.SaveSetting("User", "Options", "PrintDisc", CStr(chkPrintDisc.CheckState))
        xOpt.SaveSetting("User", "Options", "WTCopies", nudWT.Text)
        xOpt.SaveSetting("User", "Options", "Waste", txtWaste.Text)
        xOpt.SaveSetting("User", "Options", "LowStock", txtLowStock.Text)
        xOpt.SaveSetting("User", "Options", "SpecOrder", txtSpecOrder.Text)
        xOpt.SaveSetting("User", "Options", "MinCharge", txtMinCharge.Text)
        xOpt.SaveSetting("User", "Options", "WholePounds", CStr(chkWholePounds.CheckState))
        If rdoLetterhead.Checked Then xOpt.SaveSetting("User", "Options", "Letterhead", "true") Else xOpt.SaveSetting("User", "Options", "Letterhead", "false")
        If rdoImage.Checked Then xOpt.SaveSetting("User", "Print", "LetterHeadImg", "true") Else xOpt.SaveSetting("User", "Print", "LetterHeadImg", "false")
        xReg.SaveSetting("User", "Options", "PreView", CStr(chkPreView.CheckState))

        ' Header colour and font are saved only while the simple-invoice group is enabled, so
        ' picks made under another letterhead style are dropped.
        If grpSimpleInvoice.Enabled = True Then
            xReg.SaveSetting("User", "Options", "HeaderCol", CStr(lngColHead))
            xReg.SaveSetting("User", "Options", "InvFont", gbtFont.Font.Name)
        End If

        xOpt.SaveSetting("V4", "Form", "DefaultCol", CStr(chkDefault.CheckState))
        xReg.SaveSetting("V4", "Form", "Upper", CStr(pbxUpper.BackColor.ToArgb))
        xReg.SaveSetting("V4", "Form", "Lower", CStr(pbxLower.BackColor.ToArgb))

        xReg.SaveSetting("V4", "Options", "Network", lblNetwork.Text)
        xReg.SaveSetting("V4", "Options", "UseNetwork", CStr(chkNetwork.CheckState))
        xReg.SaveSetting("V4", "Options", "Backup", lblBackup.Text)
        xReg.SaveSetting("V4", "Options", "AutoBk", CStr(chkBackup.CheckState))

        xReg.SaveSetting("User", "Options", "PredictWorkFlow", CStr(chkUse.CheckState))
        ' JobsPerDay is written only when prediction is enabled, so the earlier value is kept
        ' otherwise.
        If grpJobsPerDay.Enabled = True Then xReg.SaveSetting("User", "Options", "JobsPerDay", CStr(nudJobs.Value))

        ' Builds the digit string that Load decodes: each ticked item adds its index, for example
        ' items 0 and 6 give "06".
        Dim strClosed As String = ""
        For x = 0 To ChkLBClosed.Items.Count - 1
            If ChkLBClosed.GetItemChecked(x) = True Then
                strClosed &= CStr(x)
            End If
        Next

        If strClosed = String.Empty Then
            strClosed = "None"
        End If
        xReg.SaveSetting("User", "Options", "DaysClosed", strClosed)

        ' CSng is safe to call here only because the blank check above has passed and the key
        ' filter allows digits only.
        If sngOldWaste <> CSng(txtWaste.Text) Then
            DefaultWaste(sngOldWaste, CSng(txtWaste.Text))
        End If

        strClose = "okClose"
        ' Clicks the reset button on the Pricing form before this form closes.
        Pricing.gbtReset.PerformClick()
        Me.Close()
    End Sub

    Private Sub tabOptions_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles tabOptions.DrawItem
        DrawTabs(e, tabOptions)
    End Sub

    ''' <summary>
    ''' The selected unit is shown in black and the other two in grey; the two handlers below do the
    ''' same.
    ''' </summary>
    Private Sub rdoInches_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoInches.CheckedChanged
        rdoInches.ForeColor = Color.Black
        rdoCm.ForeColor = Color.Gray
        rdoMm.ForeColor = Color.Gray
    End Sub

    Private Sub rdoCm_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoCm.CheckedChanged
        rdoInches.ForeColor = Color.Gray
        rdoCm.ForeColor = Color.Black
        rdoMm.ForeColor = Color.Gray
    End Sub

    Private Sub rdoMm_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoMm.CheckedChanged
        rdoInches.ForeColor = Color.Gray
        rdoCm.ForeColor = Color.Gray
        rdoMm.ForeColor = Color.Black
    End Sub
    ''' <summary>
    ''' NumbersNoPoint filters the key press; the other text boxes below share the same filter.
    ''' </summary>
    Private Sub txtWarnY_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtWarnY.KeyPress
        NumbersNoPoint(e)
    End Sub
    Private Sub txtWarnX_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtWarnX.KeyPress
        NumbersNoPoint(e)
    End Sub
    Private Sub gbtCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtCancel.Click
        ' DefaultButton2 makes No the default, so pressing Enter keeps the form open.
        Dim msg = MsgBox("  Close Options form? (changed values not saved)    ", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2)
        If msg = MsgBoxResult.No Then
            ' Answering No keeps the form open.
        Else
            strClose = "okClose"
            Me.Close()
        End If

    End Sub

    Private Sub txtInvNum_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInvNum.KeyPress
        NumbersNoPoint(e)

    End Sub
    ''' <summary>
    ''' Red marks an edited invoice number until gbtSave rejects it and sets it back to black.
    ''' </summary>
    Private Sub txtInvNum_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtInvNum.KeyUp
        txtInvNum.ForeColor = Color.Red
    End Sub

    Private Sub txtZero_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        NumbersNoPoint(e)
    End Sub
    Private Sub txtWaste_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtWaste.KeyPress
        NumbersNoPoint(e)
    End Sub
    ''' <summary>
    ''' After confirmation, replaces the database through FreshV3. It then recomputes the invoice
    ''' number from the new data, saves it and makes it the new minimum, so a lower number than
    ''' before becomes acceptable.
    ''' </summary>
    Private Sub gbtNewDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtNewDB.Click
        Dim intMsg = MsgBox("Existing database file will be overwritten." & vbCrLf & "Continue?", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkCancel Or MsgBoxStyle.DefaultButton2, " ! With Care !")
        If intMsg = MsgBoxResult.Cancel Then Exit Sub
        Cursor = Cursors.WaitCursor
        FreshV3()
        Dim intInvNum As Integer = 0
        InvNumCheck(intInvNum)
        xSetting.SaveSetting("User", "Options", "InvNum", intInvNum.ToString)
        intCurrentInvNum = intInvNum : txtInvNum.Text = intInvNum.ToString
        ' The wait cursor is restored only when FreshV3 returns normally.
        Cursor = Cursors.Default

    End Sub

    Private Sub frmOptions_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' The form background is redrawn on every paint, and FormColour sets Label9's back colour;
        ' the second argument receives a colour this form does not use.
        FormGraphics(Me, Me.Width, Me.DisplayRectangle.Height)
        FormColour(Label9.BackColor, colNotNeeded)
    End Sub

    Private Sub txtLowStock_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLowStock.KeyPress
        NumbersNoPoint(e)
    End Sub

    Private Sub txtMinCharge_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMinCharge.KeyPress
        NumbersNoPoint(e)
    End Sub

    ''' <summary>
    ''' Opens the supplier update form modally and disposes it afterwards.
    ''' </summary>
    Private Sub gbtUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtUpdate.Click
        With New Update
            .StartPosition = FormStartPosition.CenterParent
            .ShowDialog()
            .Dispose()
        End With
    End Sub
    Private Sub gbtUpper_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtUpper.Click
        ' Cancelling the dialog keeps the existing swatch colour; gbtLower_Click behaves the same
        ' way.
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
        pbxUpper.BackColor = ColorDialog1.Color
    End Sub
    Private Sub gbtLower_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtLower.Click
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
        pbxLower.BackColor = ColorDialog1.Color
    End Sub
    ''' <summary>
    ''' Ticking restores the fixed default pair and locks the pickers. Unticking only unlocks them
    ''' and leaves the current colours.
    ''' </summary>
    Private Sub chkDefault_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDefault.CheckedChanged
        If Not chkDefault.Checked Then
            gbtUpper.Enabled = True : gbtLower.Enabled = True
        Else
            gbtUpper.Enabled = False : gbtLower.Enabled = False
            pbxUpper.BackColor = ColorTranslator.FromOle(16764828)
            pbxLower.BackColor = ColorTranslator.FromOle(8084810)
        End If
    End Sub

    ''' <summary>
    ''' Unticking puts the prompt text back into the label, so a later save stores the network path
    ''' as not set.
    ''' </summary>
    Private Sub chkNetwork_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNetwork.CheckedChanged
        If chkNetwork.Checked = True Then
            lblNetwork.Enabled = True
            txtInvNum.Enabled = False
            Label2.Enabled = False
        Else
            lblNetwork.Enabled = False
            lblNetwork.Text = "Click here to locate network database"
            lblNetwork.ForeColor = Color.Black
            txtInvNum.Enabled = True
            Label2.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Lets the user pick the master database. Only a file whose name ends in "V3.mdb" is accepted,
    ''' and the match is case-sensitive, so "v3.mdb" is refused.
    ''' </summary>
    Private Sub lblNetwork_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblNetwork.Click

        OpenFileDialog1 = New OpenFileDialog

        With OpenFileDialog1
            .DefaultExt = ".mdb"
            .FileName = "V3"
            .InitialDirectory = "C:"
            .AddExtension = True
            .Filter = "AccessFiles .mdb|*.mdb"
            .Title = "Locate master V3.mdb file."
        End With

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Cursor = Cursors.Default
            Exit Sub
        End If
        strNetPath = OpenFileDialog1.FileName
        If Strings.Right(strNetPath, 6) <> "V3.mdb" Then
            MsgBox("      Incorrect file!" & vbCrLf & "Please select a 'V3.mdb' file.", MsgBoxStyle.Information)
            Cursor = Cursors.Default
            Exit Sub
        End If
        lblNetwork.ForeColor = Color.Blue
        lblNetwork.Text = strNetPath
    End Sub

    ''' <summary>
    ''' Stores the chosen folder in strBackupPath and shows it in blue. gbtSave persists the label
    ''' text.
    ''' </summary>
    Private Sub lblBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBackup.Click
        'Allows the user to specify where the backup path will be.
        FolderBrowserDialog1 = New FolderBrowserDialog
        With FolderBrowserDialog1
            .RootFolder = Environment.SpecialFolder.MyComputer
            .ShowNewFolderButton = True
            .Description = "Set path for automatic backup."
        End With
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Cursor = Cursors.Default : Exit Sub
        End If
        strBackupPath = FolderBrowserDialog1.SelectedPath
        lblBackup.ForeColor = Color.Blue
        lblBackup.Text = strBackupPath
    End Sub

    ''' <summary>
    ''' Unticking clears the path back to the prompt text and resets the group caption that Load may
    ''' have set to the last-backup date.
    ''' </summary>
    Private Sub chkBackup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBackup.CheckedChanged
        If chkBackup.Checked = True Then
            lblBackup.Enabled = True
        Else
            grpBackup.Text = "Backup"
            lblBackup.Enabled = False
            lblBackup.Text = "Click here to set automatic backup path."
            lblBackup.ForeColor = Color.Black
        End If
    End Sub
    ''' <summary>
    ''' Offers an export first, then runs RecycleDb whatever the answer and shows the archive form
    ''' modally.
    ''' </summary>
    Private Sub gbtCleanup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtCleanup.Click
        'Moves records to an archive file (for the user to manually delete)
        'If they wish.
        Dim intDbExport As Integer = MsgBox("It is strongly suggested that you make a copy of the existing database file 'just in case'!" _
                                            & vbCrLf & "Make copy now?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        If intDbExport = MsgBoxResult.Yes Then ExportDb()
        Dim frmArch As frmArchive
        RecycleDb()
        frmArch = New frmArchive
        Try
            frmArch.StartPosition = FormStartPosition.CenterParent
            frmArch.ShowDialog()
            frmArch.Dispose()
        Catch ex As Exception
            MsgBox("There was a problem loading the Archive form," & vbCrLf & ex.Message, MsgBoxStyle.Information)
            Exit Sub
        End Try
    End Sub
    Private Sub gbtSetPW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtSetPW.Click
        ' Opens the password form modally and disposes it when closed.
        Dim frmPW As New frmSetPW
        frmPW.ShowDialog()
        frmPW.Dispose()
    End Sub

    ''' <summary>
    ''' Imports the sample database without a confirmation here. It then resets the invoice number
    ''' the same way gbtNewDB_Click does.
    ''' </summary>
    Private Sub gbtSample_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtSample.Click
        LoadSampleDB()
        Dim intInvNum As Integer = 0
        InvNumCheck(intInvNum)
        xSetting.SaveSetting("User", "Options", "InvNum", intInvNum.ToString)
        intCurrentInvNum = intInvNum : txtInvNum.Text = intInvNum.ToString
    End Sub

    ''' <summary>
    ''' From this point on, rdoImage changes come from the user.
    ''' </summary>
    Private Sub frmOptions_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        blnLoading = False
    End Sub
    ''' <summary>
    ''' On a user tick, disables the simple-invoice group and asks whether to choose an image. The
    ''' prompt wording depends on whether letterhead.bmp already exists. The chosen image is resized
    ''' and written to letterhead.bmp straight away; Save only stores the LetterHeadImg flag.
    ''' Answering No or cancelling leaves rdoImage ticked.
    ''' </summary>
    Private Sub rdoImage_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoImage.CheckedChanged
        If blnLoading = False Then
            If rdoImage.Checked Then
                grpSimpleInvoice.Enabled = False
                Dim strPath As String = App_Path() & "letterhead.bmp", intCh As Integer
                If File.Exists(strPath) Then
                    intCh = MsgBox("Do you want to change the letterhead image?", vbYesNo + vbQuestion)
                Else
                    intCh = MsgBox("Do you want to use an image as the Letterhead?", vbYesNo + vbQuestion)
                End If
                If intCh = MsgBoxResult.No Then Exit Sub
                With OpenFileDialog1
                    .CheckFileExists = True
                    .Filter = "Image Files (*.bmp;*.jpg;*.gif)|*.bmp;*.jpg;*.gif"
                    .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyPictures
                    .Title = "Find image for Letterhead."
                End With
                If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
                Cursor.Current = Cursors.WaitCursor
                Try
                    Dim bmp As Image = ResizeLetterHead(OpenFileDialog1.FileName)

                    Dim xP As String = IO.Path.GetFullPath(App_Path() & "letterhead.bmp")
                    bmp.Save(xP)
                    MsgBox("Image for letterhead successfully processed." & vbCrLf & "Click 'Save' to use.", MsgBoxStyle.Information)
                Catch ex As Exception
                    MsgBox("Problem processing image." & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Oops.")
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Re-reading the saved colour and font means picks made before switching style are lost.
    ''' </summary>
    Private Sub rdoSimpleStyle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoSimpleStyle.CheckedChanged
        If Me.rdoSimpleStyle.Checked = True Then
            grpSimpleInvoice.Enabled = True
            SimpleInvoiceGroupRenew()
        End If
    End Sub

    ''' <summary>
    ''' Updates colHead, the swatch, and lngColHead, which is the value gbtSave stores.
    ''' </summary>
    Private Sub gbtCol_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtCol.Click
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
        colHead = ColorDialog1.Color
        pbx1.BackColor = colHead
        gbtCol.Refresh()
        pbx1.Refresh()
        lngColHead = colHead.ToArgb()
    End Sub


    ''' <summary>
    ''' The dialog starts from the current font, but only its Name is saved, so any chosen size or
    ''' style is not kept.
    ''' </summary>
    Private Sub gbtFont_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtFont.Click
        FontDialog1.Font = gbtFont.Font()
        If FontDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
        gbtFont.Font = FontDialog1.Font
        ToolTip1.SetToolTip(gbtFont, "Invoice font - " & gbtFont.Font.Name)
    End Sub

    Private Sub rdoLetterhead_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoLetterhead.CheckedChanged
        If rdoLetterhead.Checked = True Then
            grpSimpleInvoice.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Enabling the group moves focus to nudJobs so the number can be typed straight away.
    ''' </summary>
    Private Sub chkUse_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUse.CheckedChanged
        If chkUse.Checked Then
            grpJobsPerDay.Enabled = True
            nudJobs.Focus()
        Else
            grpJobsPerDay.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Recalculating the collection date can be slow, so it runs only while TabPage6 is showing.
    ''' </summary>
    Private Sub nudTurnround_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudTurnround.ValueChanged
        If Me.tabOptions.SelectedTab Is TabPage6 Then
            Cursor.Current = Cursors.WaitCursor
            SetDateLabels(System.Convert.ToInt32(nudTurnround.Value))
            Application.DoEvents()
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub txtInvNum_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInvNum.TextChanged
        'If a lot of workticket records then check that the Invoice numbers
        'do not now reach the limit of the InvNum field (32,787).
        If Val(txtInvNum.Text) > 32000 Then
            ' Each edit above 32000 queries the database to see whether the InvNum column is
            ' Int16. If it is, the text is restored to intCurrentInvNum.
            Dim cDB As New cDatabase, dt As DataTable = cDB.sqlSelect("SELECT InvNum FROM WorkTickets")
            If dt.Columns("InvNum").DataType Is GetType(Int16) Then
                MsgBox("Sorry, Invoice number in this database cannot be larger than 32,787.", _
                         MsgBoxStyle.Exclamation, "Oops!")
                txtInvNum.Text = intCurrentInvNum.ToString
            End If
        End If

    End Sub

    Private Sub txtSpecOrder_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSpecOrder.KeyPress
        NumbersNoPoint(e)
    End Sub

    ''' <summary>
    ''' Opens the footer form modally and shows a message if it fails to load.
    ''' </summary>
    Private Sub gbtFooter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtFooter.Click
        Dim frmF As frmFooters
        frmF = New frmFooters
        Try
            frmF.StartPosition = FormStartPosition.CenterParent
            frmF.ShowDialog()
        Catch ex As Exception
            MsgBox("Problem loaded Invoice footer options form." & vbCrLf & ex.Message, MsgBoxStyle.Information)
            Exit Sub
        End Try
    End Sub


End Class
