Option Strict On
Option Explicit On

Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Printing
''' <summary>
''' A TextBox that prints its text. With WordWrap on, the text wraps at the page width; with it off,
''' each line prints on its own and is cut at the right edge.
''' </summary>
Public Class PRNTextBox

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    '----------------------------------------------------------------------------------------------
    '        DEFINE OBJECT VARIABLES for printing classes; 
    '----------------------------------------------------------------------------------------------

    'Create our PrintPreviewDialog; note the variable name
    Friend PPView As New PrintPreviewDialog()        ' view reprt prior to printing 
    Friend PSetup As New PageSetupDialog()           ' any print setup changes - margins, printer

    '                       -----  SPECIFY ACTUAL PRINT DOCUMENT
    Friend WithEvents PD As PrintDocument

    'using basic print method, prints default 
    Public Sub PrintPreview()
        PD = New PrintDocument()
        ' Handing the document's own settings to the dialog makes accepted changes apply to PD.
        PSetup.PageSettings = PD.DefaultPageSettings
        '       no need specify pagesetup settings here; they form part of the print 
        '       LETS us do page setup changes / other settings in the printdialog control
        '       as a result of changing PSetup, new page settings are changed appropriately
        'IF we preferred to specify our own margin setings etc; we would do it here 
        ' using PSetup
        If PSetup.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The preview opens only when the page setup is accepted.
            PPView.Document = PD
            PPView.ShowDialog()
        End If
    End Sub

    Public Sub Print()
        PD = New PrintDocument()
        PSetup.PageSettings = PD.DefaultPageSettings
        If PSetup.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Prints straight to the printer after page setup, with no preview and no printer
            ' dialog.
            PD.Print()
        End If

    End Sub

    '---------------------------------------------------------------------------------------------
    '               DEFINE PRINT_PAGE EVENT
    '      Prints the textbox contents 
    '
    ' note that FITTING THE PAGE is taken into account in the margins and in font size choice
    ' IF using default A4 paper width etc then for LANDSCAPE the page scrolls off  the right
    ' side of the screen , so better to reduce the Paper sizes if possible

    Private Sub PD_PrintPage( _
        ByVal sender As Object, _
        ByVal e As PrintPageEventArgs _
        ) Handles PD.PrintPage
        '----------------------------------------------------------------------------------------
        '           Plan for both WordWrap and not
        '   Determines size Available 
        '   set margin values
        'other variables needed
        'Do the printing
        '   with word wrap; add new text line if greater than remaining height
        '            if not; then check remaining height
        '-----------------------------------------------------------------------------------------

        HundredthsOnMonoPrinter(e.Graphics, PD)

        '               VARIABLES kept between pages
        Static iChars As Integer        ' position in the text, when WordWrap is set
        'Used for multi-page document printing to track our position 
        'in the lines, when no WordWrap 
        Static iStartLine As Integer

        '           DEFINE INITIAL VARIABLES

        Dim X As Integer             '  x coord
        ' iChars and iStartLine are Static, so they survive between page events and are reset only
        ' when the last page is printed.
        Dim Y As Integer             '  y coord

        Dim Printfont As Font = Font ' font of the textbox


        '---------------------------------------------------------------------------------------
        '                  DETERMINE  The Page Width and Height
        '---------------------------------------------------------------------------------------

        '      page setup settings are grouped after e.g PSetup.pagesettings()
        '      two types of information are separately stored in the Page Settings object
        'Page_width and height (PaperSize)

        '       PRINTING AREA  

        Dim ps As PageSettings = PD.DefaultPageSettings


        'Page Margin values, in hundredths of an inch, are grouped along
        'with our Page settings. We can get these values from the
        '.Margins property object

        'we now set work area to the total paper leaving the page margins
        ' effectively the work area is on inner edge of margins

        Dim PageHeight As Integer = ps.PaperSize.Height - ps.Margins.Top - ps.Margins.Bottom
        ' Taken from the sheet's own size. The margin outline below is drawn before the landscape
        ' swap, so it uses these unswapped values.
        Dim PageWidth As Integer = ps.PaperSize.Width - ps.Margins.Left - ps.Margins.Right

        'initialise X and Y
        X = PD.DefaultPageSettings.Margins.Left
        Y = PD.DefaultPageSettings.Margins.Top

        'Releases ps object
        ps = Nothing


        '=====================================================================
        '           DRAW  A RECTANGLE TO INDICATE MARGINS
        '=====================================================================

        e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(X, Y, PageWidth, PageHeight))

        'swap  pagewidth and height in case of landscape
        If PD.DefaultPageSettings.Landscape Then
            Dim temp As Integer = PageHeight
            PageHeight = PageWidth
            PageWidth = temp
        End If
        '=================================================================================
        '       FIT all lines on page
        '           develop suitable print zone, leaving for string print margin; so
        '           we fit page exactly

        '    lines_per_page = fix(page_height / lineheight) - 1
        '=================================================================================

        Dim LinesPerPage As Integer = CType(Fix(PageHeight / Printfont.Height), Integer) - 1

        'Create a rectangle for the print zone

        Dim PrintArea As RectangleF = New RectangleF(X, Y, PageWidth, PageHeight)
        ' LinesPerPage is one less than the number of whole lines that fit. A page height of 900
        ' and a 15-unit font give 60 - 1 = 59.
        Dim iLinesFilled As Integer     ' index of the line being printed

        '     define a string format placeholder; used for 
        'measuring text width and height; set to use no wrap so each line
        '    is cut at the page width and ends with an ellipsis

        Dim SF As StringFormat

        If Not WordWrap Then    '########################################################
            SF = New StringFormat(StringFormatFlags.NoWrap)
            SF.Trimming = StringTrimming.EllipsisWord   'line is truncated flush to the right 
            For iLinesFilled = iStartLine To System.Math.Min(iStartLine + LinesPerPage - 1, _
                               Lines.Length - 1)
                e.Graphics.DrawString(Lines(iLinesFilled), _
                        Printfont, Brushes.Black, _
                        New RectangleF(X, Y + (Printfont.Height * _
                        (iLinesFilled - iStartLine)), PageWidth, Printfont.Height), SF)
            Next

            iStartLine += LinesPerPage

            ' After the loop, iLinesFilled is one past the last line printed, so it equals
            ' Lines.Length once the text is done. An empty box gives 0 and ends at once.
            If iLinesFilled >= Lines.Length Then
                e.HasMorePages = False
                ' Reset so the next print starts at the first line.
                iStartLine = 0
            Else
                e.HasMorePages = True
            End If
            Return
        End If

        '     define a string format placeholder; used for 
        'measuring text width and height

        SF = New StringFormat(StringFormatFlags.LineLimit)


        '-----------------------------------------------------------------------------
        '   Now  MEASURE THE STRING; take all of current text
        '-------------------------------------------------------------------------------
        Dim Chars_fitted_in_line As Integer
        Dim lines_filled As Integer
        ' Mid is 1-based, so iChars + 1 starts at the first unprinted character. LineLimit counts
        ' only whole lines that fit the area, and the same area is used for drawing below.
        e.Graphics.MeasureString(Mid(Me.Text, iChars + 1), _
                        Printfont, New SizeF(PageWidth, PageHeight), _
                        SF, Chars_fitted_in_line, lines_filled)


        ' moving through printing we reach the end of the page but more text remains
        ' we need to be able to find the last word break ( if any) on this page to
        ' restart the printing of the next page   

        If lines_filled = LinesPerPage AndAlso _
           iChars + Chars_fitted_in_line < Me.Text.Length AndAlso _
           (Me.Text.Substring(iChars + Chars_fitted_in_line, 1) <> " " And _
            Me.Text.Substring(iChars + Chars_fitted_in_line, 1) <> vbLf) Then
            ' When the page is full and the cut falls inside a word, this backs up to the last
            ' space or line feed. For "abc def" cut after 5 characters, it backs up to the space
            ' at 3, and the +1 keeps the space, so "abc " prints and the next page starts with
            ' "def".
            While Chars_fitted_in_line > 0 AndAlso _
            (Me.Text.Substring(iChars + Chars_fitted_in_line, 1) <> " " AndAlso _
            Me.Text.Substring(iChars + Chars_fitted_in_line, 1) <> vbLf)
                Chars_fitted_in_line = Chars_fitted_in_line - 1
            End While
            Chars_fitted_in_line = Chars_fitted_in_line + 1
        End If
        ' now when the string is printed it ends on a word

        e.Graphics.DrawString(Me.Text.Substring(iChars, Chars_fitted_in_line), _
                    Printfont, Brushes.Black, PrintArea, SF)

        iChars = iChars + Chars_fitted_in_line

        'END of printing test
        If iChars < Me.Text.Length Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
            ' Reset so the next print starts from the beginning of the text.
            iChars = 0
        End If
    End Sub

End Class
