Imports System.Drawing.Printing
Imports System.Windows.Forms

''*******************************************************************************************************
''This is a Collection control that removes the deficiency in the standard Print preview Dialog of not
''allowing the user to choose a printer (therefore relying on the default system printer). With this control
''the desired printer can be selected and is remembered until the user changes it. The control is used 
''exactly like the Standard print Preview Dialog i.e. simply override the Print Preview Dialog on your form.
''
''In standard Windows trim, this create a button at the top of the print preview dialog, alongside the other
''print navigation buttons and a status strip at the bottom of the dialog with the printer name in it. The 
''colors of the buttons and the status strip matches the standard print Preview Dialog and the platform theme
''*******************************************************************************************************

Public Class MyPrintPreviewDialogWithPrinterSelect
    Inherits PrintPreviewDialog

    Private WithEvents dlgPrint As New PrintDialog
    Private WithEvents tb As ToolStrip 'toolbar
    Private WithEvents btPrint As New ToolStripButton 'Print Button
    Private WithEvents btPrinter As New ToolStripButton 'Printer Selector button
    Private WithEvents ssStatusStrip As New StatusStrip 'status strip at the bottom and it's contents
    Private WithEvents btPage As New ToolStripButton
    Private tsslPrinter As New ToolStripStatusLabel

    'Initialisations and default values for the created components
    Sub New()

        ' Runs after the base constructor, so the base dialog's toolbar already exists to look up.
        MyInitializeComponent()

    End Sub

    'Setup and add the components to the controls collection and set their defaults
    Private Sub MyInitializeComponent()

        dlgPrint.ShowNetwork = True
        ' A new PrintDocument starts on the default printer, so the status label has a name to
        ' show.
        If MyBase.Document Is Nothing Then MyBase.Document = New PrintDocument

        'Add a printer Selection Button to the toolbar and initialise
        tb = MyBase.Controls("ToolStrip1") 'Standard Print Preview Dialog does not post reference to toolbar item so we must extract the reference ourselves.
        If tb Is Nothing Then 'Mono's dialog has a ToolBar, so the printer button gets a strip of its own
            tb = New ToolStrip : MyBase.Controls.Add(tb)
            AddHandler MyBase.Controls.OfType(Of ToolBar)().First().ButtonClick, AddressOf MonoPrint
        End If
        ' Looked up by name; no item with that name gives Nothing.
        btPrint = tb.Items("PrintToolStripButton") 'Get reference to Print Button
        ' Items are appended, so the separator and the new button follow the existing buttons.
        Dim sepSeparator1 As New ToolStripSeparator : tb.Items.Add(sepSeparator1) 'add seperator line between print and printer
        btPrinter.Name = "btPrinter"
        btPrinter.Text = "Choose Printer"
        strPrinterName = ""
        btPrinter.DisplayStyle = ToolStripItemDisplayStyle.Text
        tb.Items.Add(btPrinter) 'Add printer changing button to toolbar
        btPrinter = tb.Items("btPrinter") 'Get a reference to this

        'Add Printer details strip at the bottom and add to control collection
        tsslPrinter.Text = MyBase.Document.PrinterSettings.PrinterName
        ssStatusStrip.Items.Add(tsslPrinter)
        ' A StatusStrip docks to the bottom by default.
        MyBase.Controls.Add(ssStatusStrip)

    End Sub

    'Overide the Printer setting in the Prview Dialog and store a global with this setting
    'because the Print Preview Dialog use a COPY of the Document object and
    'COPIES of the PrinterSetup and pageSetup objects 
    Private Sub btPrinter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btPrinter.Click

        ' On Cancel the current printer and the button text stay as they were.
        If dlgPrint.ShowDialog = DialogResult.OK Then
            'Printer selected
            If MyBase.Document IsNot Nothing Then
                'Set new Printer details and reset to portrait and setup button text
                MyBase.Document.PrinterSettings = dlgPrint.PrinterSettings
                ' Each new printer resets the page to portrait, so an earlier landscape choice is
                ' lost.
                MyBase.Document.DefaultPageSettings.Landscape = False
                btPrinter.Text = MyBase.Document.PrinterSettings.PrinterName
                strPrinterName = btPrinter.Text
                tsslPrinter.Text = btPrinter.Text
            End If
        End If

    End Sub

    'Mono's own Print button prints nothing: print the previewed document on the chosen printer
    Private Sub MonoPrint(ByVal sender As Object, ByVal e As ToolBarButtonClickEventArgs)
        If e.Button.ToolTipText <> "Print" Then Exit Sub
        PrintPreviewControl.Document.PrintController = New StandardPrintController 'the preview left its own
        PrintPreviewControl.Document.Print()
    End Sub

    Private Sub MyPrintPreviewDialogWithPrinterSelect_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        PrintPreviewControl.Document.PrintController = New StandardPrintController 'so its next Print prints
    End Sub

    'manuip0late the size and position of the form as required
    Private Sub MyPrintPreviewDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Sized to 90% of the primary screen, so 1920 x 1080 gives 1728 x 972; CInt rounds any
        ' fraction.
        Me.Width = CInt(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width * 0.9)
        Me.Height = CInt(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height * 0.9)

        ' Set on every Load, so each opening previews prtPreviewDoc.
        PrintPreviewControl.Document = prtPreviewDoc

        PrintPreviewControl.AutoZoom = True

        ' Centred after sizing so the new width and height are used.
        Me.CenterToScreen()

    End Sub

End Class
