' Exports a DataTable of work tickets through COM automation to a new Excel workbook, saved as an
' .xls file on the desktop. CreateExcelReport writes a bold header row and one row per DataRow,
' then autofits, saves and shuts Excel down through QuitExcel. QuitExcel closes the workbook
' without saving, quits Excel and passes each object to ReleaseObject.
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices

Module modExcel

    ''' <summary>
    ''' Returns False only when filling the cells fails, for example when dtXL lacks one of the nine
    ''' column names read below. Exceptions from starting Excel or from saving reach the caller.
    ''' </summary>
    Public Function CreateExcelReport(ByVal dtXL As DataTable) As Boolean
        'creates an EXCEL report of the current table. 

        Dim sFile As String, sPath As String
        Dim missing_value As Object = System.Reflection.Missing.Value
        Dim xlApp As Excel.Application
        Dim xlWorkbook As Excel.Workbook
        Dim xlWorksheet As Excel.Worksheet
        Dim xlRange As Excel.Range
        Dim iRowCount As Integer ' NOTA we will need some way of optionally limiting the range.

        xlApp = CType(CreateObject("Excel.Application"), Excel.Application)
        xlWorkbook = xlApp.Workbooks.Add(missing_value)
        xlWorksheet = CType(xlWorkbook.Worksheets(1), Excel.Worksheet)

        Dim trow As DataRow

        ' Row 1 holds the headers and the counter is incremented before each write, so with three
        ' DataRows the data fills rows 2 to 4.
        iRowCount = 1

        Try
            Globals.SetAllCursors(Cursors.WaitCursor)
            ' Need to create at least 5 columns, with 1st row containing the names of hte fields

            ' NOTA  If we drop some fields then it would just be necessary to change these two blocks to the required columns.
            xlRange = CType(xlWorksheet.Rows(1, Type.Missing), Excel.Range)
            xlRange.Font.Bold = True

            With xlWorksheet
                .Cells(1, 1) = " Name"
                .Cells(1, 2) = " Phone"
                .Cells(1, 3) = " Job Num. "
                .Cells(1, 4) = " Mol. Id."
                .Cells(1, 5) = " Rebate"
                .Cells(1, 6) = " Mount"
                .Cells(1, 7) = " Description"
                .Cells(1, 8) = " Complete by - "
                .Cells(1, 9) = " Location "
            End With

            For Each trow In dtXL.Rows
                iRowCount += 1
                With xlWorksheet
                    .Cells(iRowCount, 1) = trow.Item("Name")
                    .Cells(iRowCount, 2) = trow.Item("PhoneNumber")
                    .Cells(iRowCount, 3) = trow.Item("WorkTicketID")
                    .Cells(iRowCount, 4) = trow.Item("MolID")
                    .Cells(iRowCount, 5) = trow.Item("Rebate")
                    .Cells(iRowCount, 6) = trow.Item("Mount")
                    .Cells(iRowCount, 7) = trow.Item("Description")
                    .Cells(iRowCount, 8) = trow.Item("DateCollected")
                    .Cells(iRowCount, 9) = trow.Item("Location")

                End With
            Next

        Catch ex As Exception
            MsgBox("Problem loading data into Excel sheet." & vbCrLf & ex.Message, MsgBoxStyle.Exclamation)
            QuitExcel(xlApp, xlWorkbook, xlWorksheet)
            Return False
        Finally
            ' Restores the default cursor whether filling succeeded or failed.
            Globals.SetAllCursors(Cursors.Default)
        End Try

        Dim sDate As String = strExcelDat

        ' Slashes cannot appear in a file name, so dd/mm/yyyy becomes dd_mm_yyyy.
        sDate = Replace(sDate, "/", "_") ' date Format is dd/mm/yyyy
        sFile = "\JobSheets-" & sDate & ".xls"
        sPath = My.Computer.FileSystem.SpecialDirectories.Desktop & sFile

        xlWorksheet.Columns.AutoFit() 'change Column size to fit available text

        ' Must come before QuitExcel, which closes the workbook with SaveChanges set to False and
        ' would otherwise discard the sheet.
        xlWorkbook.SaveAs(sPath, Excel.XlFileFormat.xlWorkbookNormal, _
                               Type.Missing, Type.Missing, Type.Missing, Type.Missing, Excel.XlSaveAsAccessMode.xlExclusive, _
                               Type.Missing, Type.Missing, _
                               Type.Missing, Type.Missing, Type.Missing)
        QuitExcel(xlApp, xlWorkbook, xlWorksheet)

        GC.Collect()

        Return True

    End Function

    ''' <summary>
    ''' Releases the worksheet first and the application last, so each owner is closed or quit only
    ''' after its child is released.
    ''' </summary>
    Private Sub QuitExcel(ByVal xlApp As Excel.Application, ByVal xlWorkbook As Excel.Workbook, ByVal xlWorksheet As Excel.Worksheet)
        ReleaseObject(xlWorksheet)
        xlWorkbook.Close(False, Type.Missing, Type.Missing)
        ReleaseObject(xlWorkbook)
        xlApp.Quit()
        ReleaseObject(xlApp)
    End Sub
    ''' <summary>
    ''' ReleaseComObject decrements the COM wrapper's reference count. Assigning Nothing only clears
    ''' this ByVal copy, so the caller's variable still holds the reference.
    ''' </summary>
    Private Sub ReleaseObject(ByVal obj As Object)
        Try
            Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub

End Module
