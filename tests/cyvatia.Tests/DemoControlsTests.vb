''' <summary>
''' DemoControls' PRNListView prints a list as a bordered table over pages, and PRNTextBox
''' prints its text, through their own page setup and preview, on the PDF printer.
''' </summary>
Public Class DemoControlsTests
    Inherits ProgramTest

    <Fact>
    Public Sub ListPrintsOverPagesFromItsPreviewAndTextBoxPrintsItsText()
        ' Upper-case markers: pdftotext reads the printed ff and fi ligatures as blanks.
        Dim marker As String = "List " & Guid.NewGuid().ToString("N").ToUpper()
        Dim lvw As New DemoControls.PRNListView With {.View = View.Details, .PrintReportTitle = marker}
        lvw.Columns.Add("Code", 80)
        lvw.Columns.Add("Notes", 200)
        For i As Integer = 1 To 120
            lvw.Items.Add(New ListViewItem({"M" & i, "Row " & i}))
        Next
        Using modal As New Modal()
            PrintFromPreview(modal)
            lvw.Print()
        End Using
        ' A page each for about fifty rows, each headed by the title.
        Dim pages() As String = PrintedText(marker).Split(ChrW(12)).Where(Function(p) p.Trim() <> "").ToArray()
        Assert.True(pages.Length > 1)
        Assert.All(pages, Sub(p) Assert.Contains(marker, p))
        Assert.Contains("M1" & vbLf, pages.First())
        Assert.Contains("M120", pages.Last())

        Dim text As String = "Text " & Guid.NewGuid().ToString("N").ToUpper()
        Dim txt As New DemoControls.PRNTextBox With {.Multiline = True, .Text = text & vbCrLf & "Second line"}
        Using modal As New Modal()
            modal.OnForm("System.Windows.Forms.CommonDialog+DialogForm", Sub(f) f.DialogResult = DialogResult.OK)
            txt.Print()
        End Using
        Assert.Contains("Second line", PrintedText(text))
    End Sub

End Class
