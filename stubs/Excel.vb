' Stand-in for Microsoft Excel's automation library (Microsoft.Office.Interop.Excel), which needs
' Excel itself and COM, neither to be had here. It holds only the members modExcel calls;
' CreateObject("Excel.Application") finds Application through its ProgId, and SaveAs writes a
' real .xls workbook through NPOI.
Imports System.Runtime.InteropServices
Imports NPOI.HSSF.UserModel

Namespace Global.Microsoft.Office.Interop.Excel

    Public Enum XlFileFormat
        xlWorkbookNormal = -4143
    End Enum

    Public Enum XlSaveAsAccessMode
        xlExclusive = 3
    End Enum

    <ProgId("Excel.Application")>
    Public Class Application
        Public ReadOnly Property Workbooks As New Workbooks

        ''' <summary>
        ''' Does nothing, whereas Excel's Quit shuts Excel down.
        ''' </summary>
        Public Sub Quit()
        End Sub
    End Class

    Public Class Workbooks
        Public Function Add(ByVal template As Object) As Workbook
            Return New Workbook
        End Function
    End Class

    Public Class Workbook
        Private ReadOnly sheet As New Worksheet

        ''' <summary>
        ''' Every index gives the one sheet, where Excel picks a sheet by index or name.
        ''' </summary>
        Public Function Worksheets(ByVal index As Object) As Object
            Return sheet
        End Function

        ''' <summary>
        ''' Only fileName counts: format, passwords and access mode are ignored and an .xls is
        ''' always written, unlike Excel.
        ''' </summary>
        Public Sub SaveAs(ByVal fileName As Object, ByVal fileFormat As Object, ByVal password As Object, ByVal writeResPassword As Object,
                          ByVal readOnlyRecommended As Object, ByVal createBackup As Object, ByVal accessMode As XlSaveAsAccessMode,
                          ByVal conflictResolution As Object, ByVal addToMru As Object, ByVal textCodepage As Object,
                          ByVal textVisualLayout As Object, ByVal local As Object)
            Dim book As New HSSFWorkbook
            Dim xs = book.CreateSheet("Sheet1")
            Dim boldStyle = book.CreateCellStyle()
            Dim boldFont = book.CreateFont()
            boldFont.Boldweight = NPOI.SS.UserModel.FontBoldWeight.Bold
            boldStyle.SetFont(boldFont)
            For Each kv In sheet.Values
                Dim xr = If(xs.GetRow(kv.Key.Item1 - 1), xs.CreateRow(kv.Key.Item1 - 1))
                Dim xc = xr.CreateCell(kv.Key.Item2 - 1)
                Dim v As Object = kv.Value
                If TypeOf v Is Date Then
                    ' A date is written as short-date text, where Excel keeps a date value.
                    xc.SetCellValue(CDate(v).ToShortDateString())
                ElseIf v IsNot Nothing AndAlso Not IsDBNull(v) AndAlso Not TypeOf v Is String AndAlso IsNumeric(v) Then
                    xc.SetCellValue(CDbl(v))
                ElseIf v IsNot Nothing AndAlso Not IsDBNull(v) Then
                    xc.SetCellValue(v.ToString())
                End If
                If sheet.BoldRows.Contains(kv.Key.Item1) Then xc.CellStyle = boldStyle
            Next
            If sheet.Columns.Fitted Then
                For c As Integer = 0 To sheet.Values.Keys.Select(Function(k) k.Item2).DefaultIfEmpty(0).Max() - 1
                    xs.AutoSizeColumn(c)
                Next
            End If
            Using fs As New System.IO.FileStream(CStr(fileName), System.IO.FileMode.Create)
                book.Write(fs)
            End Using
        End Sub

        ''' <summary>
        ''' Ignores its arguments and does nothing, whereas Excel's Close closes the workbook.
        ''' </summary>
        Public Sub Close(ByVal saveChanges As Object, ByVal fileName As Object, ByVal routeWorkbook As Object)
        End Sub
    End Class

    Public Class Worksheet
        Friend ReadOnly Values As New SortedDictionary(Of Tuple(Of Integer, Integer), Object)
        Friend ReadOnly BoldRows As New HashSet(Of Integer)
        Public ReadOnly Property Columns As New Columns

        Public ReadOnly Property Rows(ByVal rowIndex As Object, ByVal columnIndex As Object) As Range
            Get
                Return New Range(Me, CInt(rowIndex))
            End Get
        End Property

        Public Property Cells(ByVal row As Integer, ByVal column As Integer) As Object
            Get
                Dim v As Object = Nothing
                Values.TryGetValue(Tuple.Create(row, column), v)
                Return v
            End Get
            Set(ByVal value As Object)
                Values(Tuple.Create(row, column)) = value
            End Set
        End Property
    End Class

    Public Class Columns
        Friend Fitted As Boolean

        Public Sub AutoFit()
            Fitted = True
        End Sub
    End Class

    Public Class Range
        Public ReadOnly Property Font As RangeFont

        Friend Sub New(ByVal sheet As Worksheet, ByVal row As Integer)
            Font = New RangeFont(sheet, row)
        End Sub
    End Class

    Public Class RangeFont
        Private ReadOnly sheet As Worksheet
        Private ReadOnly row As Integer

        Friend Sub New(ByVal sheet As Worksheet, ByVal row As Integer)
            Me.sheet = sheet
            Me.row = row
        End Sub

        Public Property Bold As Boolean
            Get
                Return sheet.BoldRows.Contains(row)
            End Get
            Set(ByVal value As Boolean)
                If value Then sheet.BoldRows.Add(row) Else sheet.BoldRows.Remove(row)
            End Set
        End Property
    End Class

End Namespace
