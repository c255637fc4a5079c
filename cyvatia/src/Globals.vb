' Shares constants, helper routines and program-wide state across the application's forms.
' Settings come from xmlReg instances created inside each routine, and DBPath chooses the database
' file that DBConnection wraps in a Jet OLE DB connection string. Lookup helpers create a
' cDatabase, call sqlSelect and treat a Nothing result as no data. The Global Variables region
' holds mutable fields that forms read and write to pass values between them, such as
' strEMailAddress from the e-mail picker. Option Strict Off lets many routines rely on implicit
' numeric and string conversions.
Option Strict Off
Option Explicit On

Imports Microsoft.Win32
Imports System.IO
Imports System.Drawing.Printing
Module Globals
    ''' <summary>
    ''' The leading and trailing spaces are part of these values, so text joined to them needs no
    ''' extra separators.
    ''' </summary>
    Public Const strProgName As String = " Landerix Professional"
    Public Const strVer As String = "  (ver. 4.4.16) "
    Public Const strProgBasic As String = " Landerix Basic "
    Public Const strBasicVer As String = "  (ver. 4.4.9) "

    Public sngExCost As Single


    Function App_Path() As String
        ' CommonAppDataPath ends in a product-version folder, and taking its parent drops that
        ' segment, so the database location stays the same across versions; the trailing backslash
        ' lets callers append a file name directly.
        Dim di As IO.DirectoryInfo = IO.Directory.GetParent(Application.CommonAppDataPath)
        Return di.FullName & "\"
    End Function

    Function AppExe_Path() As String
        Return Application.StartupPath
    End Function


    Public Function DBPath() As String
        ' Get the full path & name of database.
        Dim str_db As String
        Dim xmlReg As New xmlReg(True)

        ' Besides returning a path, this sets the global blnNetwork as a side effect.
        blnNetwork = CBool(xmlReg.GetSetting("V4", "Options", "UseNetwork", "False"))
        If blnNetwork = False Then
            DBPath = App_Path() & "V3.mdb"
        Else
            str_db = xmlReg.GetSetting("V4", "Options", "Network", "Click here to locate network database")
            ' If the configured network file is missing, the local V3.mdb is used and UseNetwork
            ' is saved as False, so later calls go straight to the local file without showing the
            ' message again.
            If File.Exists(str_db) = False Then
                MsgBox("Unable to locate networked database file.   " & vbCrLf & "Using internal database file.", MsgBoxStyle.Information)
                DBPath = App_Path() & "V3.mdb"
                xmlReg.SaveSetting("V4", "Options", "UseNetwork", "False")
            Else
                DBPath = str_db
            End If
        End If

    End Function

    Function DBConnection() As String
        ' Create an OLE DB connection string.
        Dim str_db As String
        str_db = DBPath()
        SetPermission(str_db)
        ' Mode=Share Deny None lets other connections and processes open the same file at the same
        ' time, which the networked database setup relies on.
        DBConnection = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & str_db & ";User Id=;Password=;Mode=Share Deny None;"
    End Function

    Public Function CheckID(strSearch As String) As Boolean
        '----------------------------------------------
        'Details:   Checks whether the Mouldings ID actually exists
        '----------------------------------------------
        Dim strSQL As String = "SELECT MolID FROM Mouldings WHERE TRIM(MolID) = '" & Replace(strSearch, "'", "''") & "'"
        Dim d As New cDatabase
        Dim dt As DataTable = d.sqlSelect(strSQL)

        ' The result depends only on whether sqlSelect returned a table, not on how many rows it
        ' holds.
        If dt Is Nothing Then
            Return False
        Else
            Return True
        End If


    End Function

    Public Function ValidateMolID(ByVal Mol As String) As Boolean
        '----------------------------------------------
        'Details:   Checks that moulding exists in database
        Dim strM As String = "", i As Integer = 0
        Mol = Trim(Mol)
        ' A blank or GUEST entry is accepted without any database lookup.
        Select Case Mol
            Case Is = ""
                Mol = GetSetting("V3net", "Options", "ZeroID", "?")
                Return True 'Accept blank entry
            Case Is = "GUEST"
                Return True 'Accept GUEST entry
        End Select
        Dim d As New cDatabase
        Dim dt As DataTable = d.sqlSelect("SELECT TRIM(MolID) FROM Mouldings")
        If dt IsNot Nothing Then
            For i = 0 To dt.Rows.Count - 1
                strM = dt.Rows(i).Item(0)
                ' IDs are compared after trimming, and a "?" entry is accepted only when the
                ' Mouldings table has at least one row.
                If Mol = strM Or Mol = "?" Then Return True
            Next
        End If
        ' The routine shows its own warning, so a caller only has to act on the False result.
        MsgBox("Moulding ID (" & Mol & ") not in database.", MsgBoxStyle.Exclamation)
        Return False
    End Function


    Public Sub FindBase(SundryKey As String, ByRef Base As Integer)
        Dim i As Integer

        ' Base is the numeric text after the first comma; for "FRAME,12" the comma is at 6, Mid
        ' starts at 7, and Val gives 12. Val stops at the first non-numeric character, and a key
        ' with no comma gives 0.
        i = InStr(SundryKey, ",")
        If i > 0 Then
            Base = Val(Mid(SundryKey, i + 1))
        Else
            Base = 0
        End If
    End Sub

    Sub FormGraphics(frm As Form, x As Integer, y As Integer)
        Dim gr As Graphics = frm.CreateGraphics
        Dim BrushColour1 As Color = ColorTranslator.FromOle(&HFFCF9C)
        Dim BrushColour2 As Color = ColorTranslator.FromOle(&H7B5D4A)
        Dim myRectangle As New Rectangle(0, 0, x, y)
        Dim myBrush As Drawing2D.LinearGradientBrush

        ' Only the Basic and Premier modes paint a vertical gradient from the light colour at the
        ' top to the dark colour at the bottom; any other strProgMode leaves the form unpainted,
        ' and Premier also skips painting while the Pricing form is minimised.
        Select Case strProgMode
            Case Is = "Basic"
                FormColour(BrushColour1, BrushColour2)
                myBrush = New Drawing2D.LinearGradientBrush _
                    (New Point(0, 0), New Point(0, y), BrushColour1, BrushColour2)
                myBrush.GammaCorrection = True
                gr.FillRectangle(myBrush, 0, 0, x, y)
                myBrush.Dispose()
            Case Is = "Premier"

                If Pricing.WindowState <> FormWindowState.Minimized Then
                    FormColour(BrushColour1, BrushColour2)
                    myBrush = New Drawing2D.LinearGradientBrush _
                        (New Point(0, 0), New Point(0, y), BrushColour1, BrushColour2)
                    myBrush.GammaCorrection = True
                    gr.FillRectangle(myBrush, 0, 0, x, y)
                    myBrush.Dispose()
                End If

        End Select
        gr.Dispose()


    End Sub

    Public Sub FormColour(ByRef light As Color, ByRef dark As Color)

        Dim myColorU As Long
        Dim myColorL As Long
        Dim xmlReg As New xmlReg(True)
        Dim strDefaultCol As String = xmlReg.GetSetting("V4", "Form", "DefaultCol", "true")
        ' Unless DefaultCol is "false" or another non-"true" value, the built-in blue pair is
        ' returned. Custom colours are stored as ARGB integers in text form, and defaults of the
        ' same pair are used when Upper or Lower is unset.
        If strDefaultCol = "true" Then
            light = ColorTranslator.FromOle(&HFFCF9C)
            dark = ColorTranslator.FromOle(&H7B5D4A)
            Exit Sub
        End If
        myColorU = CLng(xmlReg.GetSetting("V4", "Form", "Upper", CStr(ColorTranslator.FromOle(&HFFCF9C).ToArgb)))
        myColorL = CLng(xmlReg.GetSetting("V4", "Form", "Lower", CStr(ColorTranslator.FromOle(&H7B5D4A).ToArgb)))
        ' Color.FromArgb takes an Integer, so the Long is narrowed implicitly, which Option Strict
        ' Off allows.
        light = Color.FromArgb(myColorU)
        dark = Color.FromArgb(myColorL)
    End Sub

    Public Sub FindName(Customer As String, Name As String, ByRef Result As Integer)
        Dim strNo As String

        Customer = UCase(Customer)
        ' The leading number is measured and skipped along with the two characters after it. With
        ' Customer "12. Smith John" and Name "SMITH", strNo is "12", Mid takes five characters
        ' from position 5 giving "SMITH", and Result is 1. Only Customer is upper-cased, so Name
        ' must already be upper case to match, and a value with no leading number still skips
        ' three characters because Val gives "0".
        strNo = Val(Customer).ToString()
        Customer = Mid(Customer, Len(strNo) + 3, Len(Name))
        Result = InStr(Customer, Name)
    End Sub

    Public Sub GetAddress(ByRef Name As String, ByRef Add1 As String, ByRef Add2 As String, ByRef Town As String, ByRef Postcode As String, ByRef Phone As String)
        Dim xmlReg As New xmlReg(True)


        ' Each value falls back to its sample default when the setting under User/Address is
        ' absent.
        Name = xmlReg.GetSetting("User", "Address", "Name", "Example Framing Ltd")
        Add1 = xmlReg.GetSetting("User", "Address", "Address1", "Unit 1 Sample Estate")
        Add2 = xmlReg.GetSetting("User", "Address", "Address2", "Any Street")
        Town = xmlReg.GetSetting("User", "Address", "Town", "Sampleton")
        Postcode = xmlReg.GetSetting("User", "Address", "PostCode", "AB1 2CD")
        Phone = xmlReg.GetSetting("User", "Address", "Phone", "01632 960000")
    End Sub

    Public Sub CurrencySymbol(ByRef cur As String)
        Dim CurrDetails As String

        ' Formatting zero with no decimals in the current culture and removing the "0" leaves just
        ' the symbol; for example, "£0" becomes "£". Trim drops any space a culture puts between
        ' the symbol and the number.
        CurrDetails = Replace(FormatCurrency(0, 0), "0", "")
        cur = Trim(CurrDetails)
    End Sub


    Public Sub ConvertCurr(ByRef strAmount As String)
        ' A leading non-digit is taken as the currency symbol and removed ("£12.50" gives
        ' "12.50"); otherwise the last character is removed as a trailing symbol ("12.50€" gives
        ' "12.50").
        If Not IsNumeric(Mid(strAmount, 1, 1)) Then
            strAmount = Mid(strAmount, 2)
        Else
            strAmount = Mid(strAmount, 1, Len(strAmount) - 1)
        End If

    End Sub


    Public Function Tax() As String
        Dim xmlReg As New xmlReg(True)
        Tax = xmlReg.GetSetting("V4", "Options", "TaxAbb", "VAT")
    End Function

    Public Sub TaxPercent(ByRef percent As Single)
        Dim xmlReg As New xmlReg(True)
        ' When no Vat percentage is stored, the result is 0.
        percent = CSng(xmlReg.GetSetting("User", "Percent", "Vat", "0"))
    End Sub

    Public Function TaxReg() As Boolean
        '   Returns True if registered.
        Dim xmlReg As New xmlReg(True)
        Dim n As Integer
        n = CInt(xmlReg.GetSetting("User", "Options", "VatReg", "0"))
        ' A stored value of 1 means not registered; any other value, including the default 0,
        ' counts as registered.
        If n = 1 Then
            Return False 'not registered
        Else
            Return True 'registered
        End If
    End Function

    Public Function LightorDark(col As String) As Boolean
        Dim dblBrightness As Double
        ' FromHtml accepts "#RRGGBB" or a colour name, and GetBrightness gives HSL lightness from
        ' 0 to 1, so the function returns True for dark colours: "#000000" gives 0 and True, while
        ' "#FFFFFF" gives 1 and False.
        dblBrightness = ColorTranslator.FromHtml(col).GetBrightness()
        Select Case dblBrightness
            Case < 0.5
                Return True
            Case Else
                Return False
        End Select
    End Function


    Public Sub SetAllCursors(ByVal the_cursor As Cursor)
        Dim frm As Form
        ' Only forms open at the time of the call are changed; forms opened later keep their own
        ' cursor.
        For Each frm In My.Application.OpenForms
            frm.Cursor = the_cursor
        Next frm
    End Sub

    Sub CloseConnection(ByRef conn As OleDb.OleDbConnection)
        If conn IsNot Nothing Then
            ' Nothing is accepted, and the connection is disposed whether or not it was open.
            If conn.State = ConnectionState.Open Then conn.Close()
            conn.Dispose()
        End If

    End Sub

    Public Sub CentreForm(ByRef frm As Form)
        ' Width comes from the full screen bounds, but height comes from the working area, which
        ' excludes the taskbar. The "/" operator gives a Double that is rounded on assignment, so
        ' a 1920-wide screen and an 801-wide form give 559.5, which rounds to 560. A form larger
        ' than the screen gets a negative position.
        Dim screen_width As Integer = Screen.PrimaryScreen.Bounds.Width
        Dim screen_height As Integer = Screen.PrimaryScreen.WorkingArea.Height
        Dim x As Integer = (screen_width - frm.Width) / 2
        Dim y As Integer = (screen_height - frm.Height) / 2
        frm.Location = New Point(x, y) ' Centre form

    End Sub

    Public Function InvNumCheck(ByRef Num As Integer) As Integer
        Dim d As New cDatabase
        Dim dt As DataTable = d.sqlSelect("SELECT InvNum FROM WorkTickets")
        Dim r As Integer, n As Integer

        Dim result As Integer = 0
        If dt IsNot Nothing Then
            ' The highest InvNum is found by scanning every row, and it stays 0 when the query
            ' returns Nothing or no rows.
            For r = 0 To dt.Rows.Count - 1
                n = CInt(dt.Rows(r).Item(0))
                If n > result Then result = n
            Next
        End If
        result += 1 'Increment to new Invoice number
        ' Num is raised to at least one past the highest stored invoice number and is also
        ' returned. With a maximum of 105, Num 100 becomes 106, while Num 200 stays 200.
        If Num < result Then Num = result
        Return Num


    End Function

    Public Function GetInvDeposit(inv As Integer) As Single
        Dim r As Integer
        Dim sngTotalDep As Single = 0
        Dim dep As Single
        Dim d As New cDatabase
        Dim dt As DataTable = d.sqlSelect("SELECT Deposit FROM WorkTickets WHERE InvNum = " & inv & "")

        If dt IsNot Nothing Then
            For r = 0 To dt.Rows.Count - 1
                dep = CSng(dt.Rows(r).Item(0))
                ' A stored deposit of -1 counts as zero, and deposits from every work ticket
                ' sharing the invoice number are summed.
                If dep = -1 Then dep = 0
                sngTotalDep = sngTotalDep + dep
            Next
        End If
        Return sngTotalDep

    End Function

    Public Function MolSupp_Num(id As String) As String
        '   Get Supplier Name & Supplier Number 
        '   based on corresponding MolId number 
        Select Case id
            ' GUEST and blank IDs return an empty string without querying the database.
            Case "GUEST", ""
                Return ""
            Case Else
                Dim d As New cDatabase
                Dim dt As DataTable = d.sqlSelect("SELECT Supplier, [Supplier No] FROM Mouldings WHERE  TRIM(MolID) = '" & Replace(id, "'", "''") & "'")
                If dt IsNot Nothing Then
                    ' Supplier and Supplier No from the first matching row are joined with a
                    ' single space.
                    Return CStr(dt.Rows(0).Item(0)) & " " & CStr(dt.Rows(0).Item(1))
                Else
                    Return ""
                End If

        End Select
    End Function

    Public Function RemoveCharacter(ByRef field As String, character As String) As String

        ' The ByRef field is changed in place, and the same value is also returned.
        field = Replace(field, character, "")
        Return field
    End Function


#Region "Global Variables"

    Friend strMessage As String = ""
    Friend strOldSQL As String = ""
    Friend strView As String = ""
    Friend strPrintWtInv As String = ""
    Friend blnConvert As Boolean = False
    ''' <summary>
    ''' Pricing and frmPricing are separate fields of the same form type; FormGraphics checks only
    ''' Pricing's WindowState.
    ''' </summary>
    Friend Pricing As frmPricing
    Friend frmPricing As frmPricing
    Friend frmInvoiceCustomer As frmInvoiceCustomer
    Friend frmCust As frmCustomers
    Friend frmJobDesc As frmJobDescriptions
    Friend intCopies As Integer
    Friend intWTCopies As Integer
    Friend intInvPrint As Integer
    Friend intWTPrint As Integer
    Friend intInvNumber As Integer
    Friend intInvItems As Integer
    Friend blnCancelPrint As Boolean
    Friend blnCancelDesc As Boolean
    Friend prtPreviewDoc As PrintDocument
    Friend sngX As Single
    Friend sngY As Single
    Friend cnnV3 As OleDb.OleDbConnection
    Friend strSql As String
    Friend strCustSql As String
    Friend strMol As String
    Friend strMt As String
    Friend strSund As String
    Friend strPrice As String
    Friend sngPrice As Single
    Friend sngMolQuantity As Single
    Friend sngMol2Quantity As Single

    Friend blnSpecOrder As Boolean
    Friend datCollect As Date
    Friend strPrintDetails As String
    Friend strCustDetails As String
    Friend strID As String
    Friend sngDep As Single
    Friend sngTotalDisc As Single
    Friend colNotNeeded As Color
    Friend strNetPath As String
    Friend strBreakdownMessage As String = ""
    ''' <summary>
    ''' DBPath sets this field each time it runs.
    ''' </summary>
    Friend blnNetwork As Boolean
    ''' <summary>
    ''' FormGraphics reads this field to choose between the "Basic" and "Premier" painting.
    ''' </summary>
    Friend strProgMode As String
    Friend strPrinterName As String = ""
    Friend strSizeMode As String
    Friend datArchive As Date
    Friend blnTrial As Boolean
    Friend blnPWok As Boolean
    Friend strMolSupp As String
    ''' <summary>
    ''' GetEMail sets this to the accepted address on OK and to an empty string on Cancel.
    ''' </summary>
    Friend strEMailAddress As String
    Friend strStaff As String = ""
    Friend strWS As String = ""
    Friend strExCostDesc As String = ""
    Friend strExcelDat As String = ""
#End Region



End Module
