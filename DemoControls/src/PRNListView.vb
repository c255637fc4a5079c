Option Strict On
Option Explicit On

Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Drawing

''' <summary>
''' A ListView that prints its columns and rows as a bordered table over as many pages as needed.
''' Print opens page setup, then a preview, and PD_PrintPage draws each page while keeping its place
''' in the rows between calls.
''' </summary>
Public Class PRNListView

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

        ' Mono's preview has a ToolBar whose Print button prints nothing, and leaves the document
        ' on its preview controller: print it from there to the printer.
        For Each tb As ToolBar In PPView.Controls.OfType(Of ToolBar)()
            AddHandler tb.ButtonClick, Sub(s, ev)
                                           If ev.Button.ToolTipText <> "Print" Then Return
                                           PD.PrintController = New StandardPrintController
                                           PD.Print()
                                       End Sub
        Next

    End Sub

    '************************************************************************************
    '                       LISTVIEW PRINT PROPERTIES
    '             ( Default values are shown in the field declarations
    '               Not all properties need be set - if not set the default
    '               values below will be used )
    '************************************************************************************

    Private _borderColor As Color = Color.LightCyan    'used to print table borders
    Private _ColumnPadding As Integer = 5   ' distance of text within cell from cell borders

    Dim _maxCellLines As Integer = 2        ' truncate cell text after maxCellLines lines
    '
    ' truncation is indicated by trailing ellipsis (...)
    ' the whole of the cell text is included if it is fully displayed in this area
    ' (Note: cell alignment is always top left)

    '-------------------  COLOR of external borders ; end result of
    ' statement color = _borderColor
    Public Property PrintBorderColor() As Color
        Get
            Return _borderColor
        End Get
        Set(ByVal Value As Color)
            _borderColor = Value
        End Set
    End Property

    '----------------- PRINT TEXT INDENT (from border)
    Public Property PrintColumnPadding() As Integer
        Get
            Return _ColumnPadding
        End Get
        Set(ByVal Value As Integer)
            ' Values outside 1 to 24 are ignored and the previous padding is kept.
            If (Value > 0 And Value < 25) Then _ColumnPadding = Value
        End Set
    End Property

    '------------------ PRINT MAX LINES PER CELL BLOCK
    Public Property PrintMaxCellLines() As Integer
        Get
            Return _maxCellLines
        End Get
        Set(ByVal Value As Integer)
            ' Values outside 1 to 4 are ignored and the previous limit is kept.
            If (Value > 0 And Value < 5) Then _maxCellLines = Value
        End Set
    End Property


    '----------------OTHER variables ----------------------------------------
    Friend PPView As New PrintPreviewDialog() 'control on our form
    Friend PSetup As New PageSetupDialog()
    '
    Friend VSpacing As Integer = 2 ' distance between cell blocks

    Friend WithEvents PD As PrintDocument   ' actual document to be printed and its page print event

    '------------------  REPORT TITLES
    Public Property PrintReportTitle() As String
        Get
            Return _ReportTitle
        End Get
        Set(ByVal Value As String)
            _ReportTitle = Value
        End Set
    End Property

    '------------------    SHOW DATE AND PAGE NUMBER?
    Dim _PrintReportDate As Boolean = False ' print report date

    Public Property PrintReportDate() As Boolean
        Get
            Return _PrintReportDate
        End Get
        Set(ByVal Value As Boolean)
            _PrintReportDate = Value
        End Set
    End Property

    Dim _PrintPageNumbers As Boolean = False   ' add page no., if  printing a multi-page listviewer

    Public Property PrintPageNumbers() As Boolean
        Get
            Return _PrintPageNumbers
        End Get
        Set(ByVal Value As Boolean)
            _PrintPageNumbers = Value

        End Set
    End Property

    '------------------------ TITLES 
    Dim _PrintReportTitle As Boolean = False    ' print report title
    Dim _ReportTitle As String = ""             ' title for report

    Dim _TitleSmallFont As New Font("Arial", 8, FontStyle.Regular)  'font for date, no.

    Public Property PrintTitleSmallFont() As Font
        Get
            Return _TitleSmallFont
        End Get
        Set(ByVal Value As Font)
            _TitleSmallFont = Value
        End Set
    End Property


    Dim _TitleLargeFont As New Font("Arial", 14, FontStyle.Regular) 'font for title

    Public Property PrintTitlelargeFont() As Font
        Get
            Return _TitleLargeFont
        End Get
        Set(ByVal Value As Font)
            _TitleLargeFont = Value
        End Set
    End Property
    '---------------------  title COLOR
    Dim _TitlesBrush As New SolidBrush(Color.DarkBlue)

    Public Property PrintTitlesColor() As Color
        Get
            Return _TitlesBrush.Color
        End Get
        Set(ByVal Value As Color)
            ' Only the colour is exposed, so a new brush is built each time it changes.
            _TitlesBrush = New SolidBrush(Value)
        End Set
    End Property

    '************************************************************************************
    '                               PRINT METHODS
    '************************************************************************************

    '--------------   PRINT METHOD   -----------------

    Public Sub Print()

        '------------ Create the printdocument that will be used
        ' to print our document
        PD = New PrintDocument()
        '-------  if the user wishes to adjust the page settings
        '         use the systems pagesetupdialog control

        PSetup.PageSettings = PD.DefaultPageSettings ' must give default pagesettings for printer
        ' The dialog was handed PD.DefaultPageSettings itself, so accepted changes reach the
        ' document directly. The preview below opens whatever the dialog returns.
        PSetup.ShowDialog()

        '---------------------------------------------------------------------
        '                      USE PAGE/PAPER WIDTH and HEIGHT properties
        'set up original values; done once for this document only 
        ' if the orientation of the printer is switched from within the print
        ' pagepreview window, the settings below change but do not then affect 
        ' the size of the remaining cells
        '-----------------------------------------------------------------------
        PWidth = PD.DefaultPageSettings.PaperSize.Width
        PHeight = PD.DefaultPageSettings.PaperSize.Height

        '--------------------------------------------------------------------- 
        '                      PAGE SETTINGS:  MARGIN SIZES properties
        X = PD.DefaultPageSettings.Margins.Left
        Y = PD.DefaultPageSettings.Margins.Top
        '
        ' usually  landscape is wider than it is high
        If PD.DefaultPageSettings.Landscape Then
            ' PaperSize gives the sheet's own width and height, not turned for orientation, so
            ' they are swapped for landscape. A sheet 850 wide and 1100 high becomes 1100 wide and
            ' 850 high.
            Dim temp As Integer = PWidth
            PWidth = PHeight
            PHeight = temp
        End If

        PageWidth = PWidth - (PD.DefaultPageSettings.Margins.Left + PD.DefaultPageSettings.Margins.Right)
        PageHeight = PHeight - (PD.DefaultPageSettings.Margins.Top + PD.DefaultPageSettings.Margins.Bottom)

        '              Set the printdocument for the print preview dialog
        PPView.Document = PD
        'initialise the top left corner of the printed page 
        X = PD.DefaultPageSettings.Margins.Left
        Y = PD.DefaultPageSettings.Margins.Top

        'set initial Page Number 
        PageNo = 0

        '             Now show the print preview dialog
        '      this activates the following print routine
        PPView.ShowDialog()


    End Sub

    '*****************************************************************
    '                       PRINT EVENT
    '*****************************************************************

    Private Sub PD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD.PrintPage

        ' Static keeps the next row to print between page events. It goes back to 0 only after the
        ' last page, so the next document starts at the first row.
        Static startrow As Integer  '+++++++++ row number of start row of next printed page

        HundredthsOnMonoPrinter(e.Graphics, PD)

        ' PageNo goes back to 0 on the first page of each run, so the first page is numbered 1.
        If startrow = 0 Then PageNo = 0
        PageNo += 1                                            '++++++++ page number

        '------------------------------------------------
        '                 MODIFY WRITE AREA
        '
        '       page dimensions after removal of margins
        '------------------------------------------------
        PageWidth = PWidth - (PD.DefaultPageSettings.Margins.Left + PD.DefaultPageSettings.Margins.Right)
        PageHeight = PHeight - (PD.DefaultPageSettings.Margins.Top + PD.DefaultPageSettings.Margins.Bottom)


        '---------------------------------------------------------
        'initialise upper left of printed page 
        '---------------------------------------------------------
        X = PD.DefaultPageSettings.Margins.Left
        Y = PD.DefaultPageSettings.Margins.Top

        '--------------------------------------------------------------
        '                  Work Out Column Widths
        '   Store each column width in an Integer Array 
        '   Total Width stored in a variable named "TWidth"
        '--------------------------------------------------------------
        Dim colWidth(Me.Columns.Count - 1) As Integer

        Dim TWidth As Integer
        ' TWidth is the sum of the on-screen column widths, and each column gets the same share of
        ' the printable width. If every column is zero wide, TWidth is 0 and the width conversion
        ' below throws.
        For i As Integer = 0 To Me.Columns.Count - 1
            colWidth(i) = Me.Columns(i).Width

            TWidth += colWidth(i)
        Next i

        ' The date, page number and title are drawn on every page and move Y down. They also set
        ' Ytop, where the vertical borders start.
        Me.PrintPageHeader(e.Graphics)  ' print date, page no. and title

        '------------------------------------------------
        '        printing the individual values
        '   Declare required variables
        '------------------------------------------------
        '            BRUSH, FONT, PEN

        Dim Nfont As Font = Font
        Dim NBrush As New SolidBrush(Color.Black)

        Dim SBrush As Brush = Brushes.Black


        Dim P As New Pen(_borderColor, 1)
        '--------- FOR DETERMINING CELL SIZE / STRING WIDTH
        '          STRINGFORMAT variable --- so we can
        '          determine our string width

        Dim SFormat As New StringFormat

        Dim NStr As String ' to hold the strings to print

        '                  STRING FORMAT


        ' StringFormat; used for measuring string
        SFormat.Trimming = StringTrimming.None


        ' no longer change this string format; since we are wanting to
        ' store not only the Height of the cell areas to be printed
        ' but also the width as well;  both of these affect the text 
        ' area


        '------------------------------------------------
        '               PRINT THE HEADER VALUES
        '------------------------------------------------

        For i As Integer = 0 To Me.Columns.Count - 1

            ' cellWidth = colWidth * (PageWidth - Columns.Count * padding) / TWidth, rounded to an
            ' Integer. With PageWidth 650, three columns, padding 5, TWidth 300 and a column 100
            ' wide: 100 * 635 / 300 = 211.67, so 212. X then advances by cellWidth + padding, so a
            ' row fills about PageWidth. Column headers are drawn again on every page.
            NStr = Me.Columns(i).Text

            ' set Cell WIDTH allowing for column padding 
            cellWidth = CType((colWidth(i) * (PageWidth - ((Columns.Count - 0) * _ColumnPadding))) / TWidth, Integer)

            '------------------------------------------------------------------
            '              DEFINE STORAGE BOX FOR TEXT; GET TEXT SIZE
            '-----------------------------------------------------------------
            Dim s As SizeF = e.Graphics.MeasureString(NStr, Nfont)
            ' Header text is measured without a width limit, and its height is capped at
            ' _maxCellLines lines of the control's font.
            s.Height = Math.Min(s.Height, (Nfont.GetHeight(e.Graphics) * _maxCellLines))
            '             CELL HEIGHT max ( _maxCellLines lines )
            cellHeight = CType(s.Height, Integer)

            '- draw the border and text area rectangle
            '----------------------- DRAW TABLE OUTLINES / CELL

            Dim r As New Rectangle(X, Y, _
                                             cellWidth + _ColumnPadding, cellHeight)

            '  Draw Rectangle area for header
            e.Graphics.DrawRectangle(P, r)

            '---------------------------------------------------------------
            '         DEFINE RECTANGLAR TEXT AREA

            Dim pr As RectangleF = New RectangleF(X + _ColumnPadding, Y, _
                        cellWidth - (1 * _ColumnPadding), cellHeight)

            '-------- HEADER ALIGNMENT
            '   blocks of text are always top aligned 
            '   horizontal alignment is changeable
            Select Case Columns(i).TextAlign

                ' HorizontalAlignment has only these three values, so the alignment is always set
                ' for the current column.
                Case HorizontalAlignment.Center
                    SFormat.Alignment = StringAlignment.Center

                Case HorizontalAlignment.Left
                    SFormat.Alignment = StringAlignment.Near

                Case HorizontalAlignment.Right
                    SFormat.Alignment = StringAlignment.Far

            End Select

            '------------------------------------------------
            '         DRAW COLUMN HEADERS
            '------------------------------------------------

            e.Graphics.DrawString(NStr, Nfont, NBrush, pr, SFormat)

            '--------------------------------------------------------------
            '                     MOVE TO NEXT CELL
            '     modify coordinates for starting next cell block
            '--------------------------------------------------------------
            X = X + cellWidth + _ColumnPadding

        Next

        'Move to next cell row
        Y = Y + cellHeight + VSpacing


        ' From here on, text that does not fit its cell ends in an ellipsis. The header row above
        ' was drawn without trimming.
        SFormat.Trimming = StringTrimming.EllipsisCharacter

        '======================================================================
        '                       PRINT LISTVIEW TEXT
        '     FROM startrow TO whole No of rows OR To end of this page 
        '======================================================================
        Dim Liststr As String    'store listview contents here
        Dim cellFont As Font        ' font of the listview 

        ' Starts at the row where the previous page stopped. An empty list draws only the header
        ' row and its borders.
        For RowNo As Integer = startrow To Items.Count - 1
            '----------------------------------------------------------------------
            '               NEXT  "ROW"; print from leftmost column
            X = PD.DefaultPageSettings.Margins.Left

            ' we need TALLEST CELL BLOCK
            ' so start with 0 height 
            ' whilst in each column; then at the end = final cellHeight
            ' increment Y

            Dim RowHt As Integer = 0

            ' Subitem colNo is sized by colWidth(colNo), so subitems beyond the last column are
            ' not printed.
            For colNo As Integer = 0 To Math.Min(Me.Items(RowNo).SubItems.Count, Me.Columns.Count) - 1

                Liststr = Me.Items(RowNo).SubItems(colNo).Text

                ' set the Cell WIDTH allowing for reduction to FIT COLUMNS ON PAGE
                cellWidth = CType((colWidth(colNo) * (PageWidth - ((Columns.Count - 0) * _ColumnPadding))) / TWidth, Integer)

                ' The item's font and colour are used for all of its subitems.
                cellFont = Me.Items(RowNo).Font

                SBrush = New SolidBrush(Me.Items(RowNo).ForeColor)

                ' Text is measured in a box one cell wide and at most 100 units high.
                Dim BRect As SizeF = New SizeF(cellWidth - _ColumnPadding, 100)  ' definition of text extent area

                Dim s As SizeF = e.Graphics.MeasureString(Liststr, cellFont, BRect, SFormat)
                ' Height is capped at _maxCellLines lines, then VSpacing is added. With a 14-unit
                ' line, 2 lines and VSpacing 2, the result is min(measured, 28) + 2, so 30 at
                ' most.
                s.Height = Math.Min(s.Height, (cellFont.GetHeight(e.Graphics) * _maxCellLines)) + VSpacing


                '==============================================================================
                '      CELL BLOCK HEIGHT for current cell
                '      if greater than current cell block height reset cell height 
                '------------------------------------------------------------------------------
                If s.Height > RowHt Then
                    ' RowHt ends as the tallest cell of the row, and the whole row advances by
                    ' that height.
                    RowHt = CType(s.Height, Integer)
                End If

                ' ----- ALIGNMENT   OF TEXT IN CELL
                '   blocks of text are always top aligned 
                '    horizontal alignment is changeable
                Select Case Columns(colNo).TextAlign
                    Case HorizontalAlignment.Center
                        SFormat.Alignment = StringAlignment.Center

                    Case HorizontalAlignment.Left
                        SFormat.Alignment = StringAlignment.Near

                    Case HorizontalAlignment.Right
                        SFormat.Alignment = StringAlignment.Far

                End Select

                '     Draw the cell at new X
                '---------------------------------------------------------------
                '         DEFINE RECTANGLE FOR TEXT
                '  we subtract the vertical spacing here again
                Dim PR As RectangleF = New RectangleF(X + _ColumnPadding, _
                                                      Y, cellWidth - _ColumnPadding, _
                                                      s.Height - VSpacing)


                ' The text rectangle leaves out the VSpacing added above, so text beyond the
                ' capped lines is cut with an ellipsis.
                e.Graphics.DrawString(Liststr, cellFont, SBrush, PR, SFormat)
                SBrush.Dispose()

                ' Move along the page to appropriate column necessary for next text
                X = X + cellWidth + _ColumnPadding

            Next


            'Move to next cell row
            Y = Y + RowHt + VSpacing

            ' draw a line below the row
            If PD.DefaultPageSettings.Landscape Then
                e.Graphics.DrawLine(P, PD.DefaultPageSettings.Margins.Left, Y, PD.DefaultPageSettings.Margins.Left + PageWidth, Y)

            Else
                e.Graphics.DrawLine(P, PD.DefaultPageSettings.Margins.Left, Y, PD.DefaultPageSettings.Margins.Left + PageWidth + 1, Y)
            End If
            '*****************************************************************
            '                   END OF PAGE
            '    Should we print another page ?
            '      ie Are there more rows to print? 
            ' Current Y will be at the end of the current row - but
            '    we use it for the top of the next row
            ' if we are near the bottom of the current page
            ' print another page
            '*****************************************************************
            If Y > (0.95 * (PHeight - PD.DefaultPageSettings.Margins.Bottom)) Then

                ' then if there are more rows to print
                ' we draw the borders and then continue
                ' on another page
                ' (Note: Y above must be at the end of the last row within the array )

                X = PD.DefaultPageSettings.Margins.Left
                ' This block runs once Y passes 95% of the paper height less the bottom margin.
                ' With paper 1100 high and a 100 margin, that is past 950. The test comes after
                ' the row is drawn, so the last row on a page can end below that point. Vertical
                ' borders are drawn only now, from Ytop to the end of the last row, using the same
                ' width formula so they fall on the cell edges.
                For i As Integer = 0 To Me.Columns.Count - 1

                    ' draw the vertical column border
                    e.Graphics.DrawLine(P, X, Ytop, X, Y)

                    ' set Cell WIDTH allowing for column padding per column value 
                    cellWidth = CType((colWidth(i) * (PageWidth - ((Columns.Count - 0) * _ColumnPadding))) / TWidth, Integer)
                    X = X + cellWidth + _ColumnPadding

                Next

                ' After the loop X is the right edge of the last cell, so this line closes the
                ' table on the right.
                e.Graphics.DrawLine(P, X, Ytop, X, Y)

                '            Now print  bottom line on page
                e.Graphics.DrawLine(P, PD.DefaultPageSettings.Margins.Left, Y, PD.DefaultPageSettings.Margins.Left + PageWidth, Y)

                ' We now have another page, set startrow
                ' startrow is the row to continue from 
                ' we check in every loop to see if we are past the bottom 
                ' of the viewing area ( 95 percent is my definition to allow for
                ' reduced outside margin )


                e.HasMorePages = True

                ' The next page event resumes after the last row drawn here, and draws the header,
                ' titles and column headers again.
                startrow = RowNo + 1


                ' Leaving here skips the end-of-table code below, which would set HasMorePages to
                ' False and reset startrow.
                Exit Sub

            End If

        Next


        '==================================================================
        '      if we have reached here all rows have been printed
        '          set end of table
        '==================================================================

        X = PD.DefaultPageSettings.Margins.Left
        ' Reached only when every row is printed. The borders are closed the same way as at a page
        ' break.
        For i As Integer = 0 To Me.Columns.Count - 1

            ' draw the vertical column border
            e.Graphics.DrawLine(P, X, Ytop, X, Y)

            ' set Cell WIDTH allowing for column padding per column value 
            cellWidth = CType((colWidth(i) * (PageWidth - ((Columns.Count - 0) * _ColumnPadding))) / TWidth, Integer)
            X = X + cellWidth + _ColumnPadding

        Next

        e.Graphics.DrawLine(P, X, Ytop, X, Y)

        '            Now print  bottom line on page
        e.Graphics.DrawLine(P, PD.DefaultPageSettings.Margins.Left, Y, PD.DefaultPageSettings.Margins.Left + PageWidth - _ColumnPadding, Y)

        '============================================================
        '       complete printing 
        '============================================================

        e.HasMorePages = False

        '+++++++++++++++  reset for next document

        startrow = 0


    End Sub


    '---------------------  PRINT PAGE HEADER
    '--------------------- REPORT NAME and DATE

    Private Sub PrintPageHeader(ByRef G As Graphics)
        '------------------------------------------------
        '         INCORPORATE PAGE MARGINS
        '------------------------------------------------
        Dim PageWidth As Integer = PWidth - (PD.DefaultPageSettings.Margins.Left + PD.DefaultPageSettings.Margins.Right)
        ' These locals hide the class fields of the same name. The header changes only the class
        ' X, Y and Ytop, and it starts drawing at the top-left margin corner set by the caller.
        Dim PageHeight As Integer = PHeight - (PD.DefaultPageSettings.Margins.Top + PD.DefaultPageSettings.Margins.Bottom)

        '                 STRING FORMAT set to far for page number and date
        Dim SFormat As New StringFormat
        ' Far alignment in a rectangle as wide as the printable area puts the page number flush
        ' right, on the same line as the date at the left.
        SFormat.Alignment = StringAlignment.Far


        '------------------------------------------------
        '               PRINT DATE
        '------------------------------------------------

        If _PrintReportDate Then
            G.DrawString("PRINTED ON " & Today().ToShortDateString, _
            _TitleSmallFont, Brushes.DarkGray, X, Y)
        End If

        '--------------------------------------------------
        '           PRINT PAGE No
        '--------------------------------------------------


        'for these we need a variable Page No, inserted into the page printing event
        If _PrintPageNumbers Then
            G.DrawString("PAGE No " & PageNo.ToString, _
                       _TitleSmallFont, Brushes.DarkGray, _
                        New RectangleF(X, Y, PageWidth, _TitleSmallFont.GetHeight(G)), SFormat)

        End If

        ' place small spacing on page and new coordinates

        If PrintReportDate Or PrintPageNumbers Then
            ' Y drops by one small-font line plus VSpacing only when a date or page number was
            ' drawn.
            Y = Y + CType((_TitleSmallFont.GetHeight(G) + VSpacing), Integer)
        End If
        '                TITLE


        If Not _ReportTitle.Trim = "" Then

            ' The title prints whenever its text is not blank. PrintReportTitle must not be
            ' Nothing, since Trim is called on it. Y then moves down 1.5 title lines, which leaves
            ' half a line of space below the title.
            SFormat.Alignment = StringAlignment.Center
            G.DrawString(_ReportTitle, _TitleLargeFont, _
            _TitlesBrush, New RectangleF(X, Y, PageWidth, _TitleLargeFont.GetHeight(G)), SFormat)
            ' place static on page and readjust corrdinates
            Y = Y + CType(1.5 * _TitleLargeFont.GetHeight(G), Integer)
        End If

        'start Table at Y = Ypos after the titles
        'so reset Ytop for the Table
        Ytop = Y

    End Sub

    '********************************************************************************
    '                                 VARIABLES ( for printing events )
    '              CELL WIDTH, CELL HEIGHT, FONT, BRUSH ,PEN;
    '                     Print Tables - as Listviewer 
    '
    '   PAGE COORDINATES (top left hand corner) to be incremented/decremented 
    '                    as printing proceeds
    '********************************************************************************


    Dim cellWidth As Integer              ' calculated every loop according to chars

    Dim cellHeight As Integer

    Dim PageWidth As Integer    ' page dimension  after removal of  margins
    Dim PageHeight As Integer   ' page dimension after removal of margins

    ''' <summary>
    ''' X and Y are shared by Print, PD_PrintPage and PrintPageHeader, and are reset to the top-left
    ''' margin corner at the start of each page.
    ''' </summary>
    Private X As Integer   ' current x coordinate on the printed page
    Private Y As Integer   ' current y coordinate on the printed page
    'word wrap requires start of each line to be known
    Dim Ytop As Integer 'top of current printed block 

    ''' <summary>
    ''' Set once in Print and already swapped for landscape.
    ''' </summary>
    Dim PWidth As Integer       ' printer paper width
    Dim PHeight As Integer      ' printer paper height

    Dim PageNo As Integer       ' store current page no; needed for printing page numbers

End Class
