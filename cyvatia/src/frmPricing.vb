Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System.Data


Partial Public Class frmPricing
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Long is 64-bit in .NET, and both fields start at 0.
    ''' </summary>
    Dim xx As Long
    ''' <summary>
    ''' Dim at class level declares a Private field, so xx and yy can be reached only from code
    ''' inside frmPricing.
    ''' </summary>
    Dim yy As Long
    ''' <summary>
    ''' WithEvents lets methods of this class attach through Handles clauses, and assigning a new
    ''' object to such a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    ''' <summary>
    ''' Friend lets any code in the same assembly that holds a frmPricing instance reach these menu
    ''' items, while code outside the assembly cannot.
    ''' </summary>
    Friend WithEvents QuotesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mtsImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mtsExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mtsExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FindQuoteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mtsMolLengths As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mtsQuantity As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mtsCalc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ManageDatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mtsCustomers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mtsWT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mtsMouldings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mtsCustomise As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mtsValues As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mtsOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mtsHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mtsBasic As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHowTo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GivePricesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetUpLabelsValuesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveWorkTicketsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ManageDatabaseIIToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mtsPrintQuote As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mtsMts As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' tabMain is a WithEvents TabPage field separate from the plain tbpMain field declared further
    ''' down, and the two refer to the same page only if code assigns them so.
    ''' </summary>
    Friend WithEvents tabMain As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal, and with Option Strict Off it can be assigned to the
    ''' Single price fields below with no explicit conversion, silently narrowing it.
    ''' </summary>
    Friend WithEvents nudDisc As System.Windows.Forms.NumericUpDown
    Friend WithEvents grpRebate As System.Windows.Forms.GroupBox
    Friend WithEvents lblTimes As System.Windows.Forms.Label
    Friend WithEvents txtY As System.Windows.Forms.TextBox
    ''' <summary>
    ''' TextBox.Text is a String, and under Option Strict Off using it where a number is expected
    ''' converts at run time, so text such as "12.5" becomes 12.5, while non-numeric text raises an
    ''' InvalidCastException.
    ''' </summary>
    Friend WithEvents txtX As System.Windows.Forms.TextBox
    Friend WithEvents grpMoulding As System.Windows.Forms.GroupBox
    Friend WithEvents lblOut As System.Windows.Forms.Label
    Friend WithEvents lblIn As System.Windows.Forms.Label
    Friend WithEvents txtMoulding2 As System.Windows.Forms.TextBox
    Friend WithEvents txtMoulding As System.Windows.Forms.TextBox
    Friend WithEvents grpMount As System.Windows.Forms.GroupBox
    Friend WithEvents cboMount As System.Windows.Forms.ComboBox
    Friend WithEvents grpGlass As System.Windows.Forms.GroupBox
    Friend WithEvents cboGlass As System.Windows.Forms.ComboBox
    Friend WithEvents grpSundries As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' ListBox.Items holds Object entries, so values read back from lstSundries must be converted
    ''' before they can be used as numbers.
    ''' </summary>
    Friend WithEvents lstSundries As System.Windows.Forms.ListBox
    Friend WithEvents cboSundries As System.Windows.Forms.ComboBox
    Friend WithEvents txtPrice As System.Windows.Forms.TextBox
    Friend WithEvents numFrame As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' These buttons come from the GradedButton namespace rather than Windows Forms, but Handles
    ''' clauses in this class can still attach to their events.
    ''' </summary>
    Friend WithEvents gbtClear As GradedButton.GradedButton
    Friend WithEvents gbtPrice As GradedButton.GradedButton
    Friend WithEvents gbtSuppNum As GradedButton.GradedButton
    Friend WithEvents gbtPlus As GradedButton.GradedButton
    Friend WithEvents gbtReset As GradedButton.GradedButton
    Friend WithEvents gbtSave As GradedButton.GradedButton
    Friend WithEvents gbtAdd As GradedButton.GradedButton
    Friend WithEvents PrintQuoteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EMailQuoteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mtsMolTable As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mtsCsvFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tabJobs As System.Windows.Forms.TabPage
    Friend WithEvents grpJobs As System.Windows.Forms.GroupBox
    Friend WithEvents lstJobs As System.Windows.Forms.ListBox
    Friend WithEvents grpInvTotal As System.Windows.Forms.GroupBox
    Friend WithEvents lblInvTotal As System.Windows.Forms.Label
    Friend WithEvents PreviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnFrontTab As System.Windows.Forms.Button
    Friend WithEvents lblColDate As System.Windows.Forms.Label
    Friend WithEvents ttInvDesc As System.Windows.Forms.ToolTip
    Friend WithEvents lblDeposit As System.Windows.Forms.Label
    Friend WithEvents txtDeposit As System.Windows.Forms.TextBox
    Friend WithEvents nudMargin As System.Windows.Forms.NumericUpDown
    Friend WithEvents cboStaffLabels As System.Windows.Forms.ComboBox
    Friend WithEvents mtsMolCode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtDimen As System.Windows.Forms.TextBox
    Friend WithEvents mtsAbout As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' components is Private and not WithEvents, so no Handles clause can use it, and it stays
    ''' Nothing until code assigns a container.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    ''' <summary>
    ''' The print and file dialogs start as Nothing like every other field here, so calling
    ''' ShowDialog on one before it is created raises a NullReferenceException.
    ''' </summary>
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ttMol As System.Windows.Forms.ToolTip
    Friend WithEvents lblLowStock As System.Windows.Forms.Label
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents Button1 As System.Windows.Forms.Button
    ''' <summary>
    ''' Both start as Nothing, and the data set holds rows only after the adapter fills it.
    ''' </summary>
    Private dadWorkTickets As OleDbDataAdapter
    Private dstWorkTickets As DataSet
    ''' <summary>
    ''' Starts at 0, which is also a valid row index, so this value alone cannot show that no row
    ''' has been chosen.
    ''' </summary>
    Dim currentRow As Integer
    ' vars for old metric pricing system :
    ' ~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
    Dim sngMountPrice As Single
    ''' <summary>
    ''' These price fields are Single, which keeps about seven significant digits, so amounts from
    ''' 100,000.00 up cannot hold every cent; 123456.78 is stored as 123456.78125.
    ''' </summary>
    Dim sngGlassPrice As Single
    ''' <summary>
    ''' Under Option Strict Off, a Double or Decimal value assigned to any of these Single fields
    ''' narrows implicitly; for example, 19.99 becomes the nearest Single, 19.98999977111816.
    ''' </summary>
    Dim sngFramePrice As Single
    Dim sngSundPrice As Single
    Dim sngTotalPrice As Single         'sngTotalPrice = price of item
    ''' <summary>
    ''' Adding Single values repeatedly builds up rounding error, so adding 0.1 ten times into a
    ''' Single total gives about 1.0000001 rather than exactly 1.
    ''' </summary>
    Dim sngTotal As Single            'sngTotal = running total
    Dim sngJobTotal As Single           'job total (including frame)
    Dim intTabNum As Integer
    ''' <summary>
    ''' Booleans here start False, Integers 0 and Strings Nothing, so any read before the first
    ''' assignment sees those values.
    ''' </summary>
    Dim blnConserv As Boolean
    Dim blnCheck As Boolean
    Dim blnError As Boolean
    Dim strCaption As String
    Dim strCaption2 As String
    Dim strJobdetails As String
    ''' <summary>
    ''' tbpMain is not WithEvents, so no Handles clause can bind to its events, and it is Nothing
    ''' until assigned.
    ''' </summary>
    Dim tbpMain As TabPage

    '*** converted to .NET var'S : ****
    Dim intStat As Integer
    Dim blnChanged As Boolean
    Dim intJobTag As Integer
    ''' <summary>
    ''' sngFtSize is a Single like the price fields, so the same implicit narrowing under Option
    ''' Strict Off applies when a Double or Decimal is assigned to it.
    ''' </summary>
    Dim sngFtSize As Single
End Class
