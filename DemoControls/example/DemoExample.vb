''' <summary>
''' The DemoControls example: a PRNListView with a few rows and a PRNTextBox, and their print
''' members on buttons. Print list: page setup, then the preview, whose print button prints the
''' table. Print text: page setup, then straight to the printer. Preview text: page setup, then
''' the preview.
''' </summary>
Public Class DemoExample
    Inherits Form

    Private ReadOnly lvwList As New DemoControls.PRNListView With {.View = View.Details, .Dock = DockStyle.Top, .Height = 150, .FullRowSelect = True, .GridLines = True}
    Private ReadOnly txtNote As New DemoControls.PRNTextBox With {.Multiline = True, .WordWrap = True, .Dock = DockStyle.Fill, .ScrollBars = ScrollBars.Vertical}

    Public Sub New()
        Text = "DemoControls example"
        ClientSize = New Size(600, 420)

        lvwList.PrintReportTitle = "Mouldings in stock"
        lvwList.Columns.Add("Code", 80)
        lvwList.Columns.Add("Supplier", 150)
        lvwList.Columns.Add("Width (mm)", 90)
        lvwList.Columns.Add("Price/metre", 90)
        lvwList.Columns.Add("Notes", 170)
        For Each row As String() In {New String() {"A101", "Northern Mouldings", "21", "4.20", "Oak, waxed"},
                                     New String() {"A102", "Northern Mouldings", "32", "5.75", "Oak, limed"},
                                     New String() {"B210", "Hill & Sons", "15", "2.90", "Black, satin"},
                                     New String() {"C330", "Hill & Sons", "45", "9.40", "Gilt, swept profile with a deep rebate for canvas"}}
            lvwList.Items.Add(New ListViewItem(row))
        Next

        txtNote.Text = "Frames ordered before Friday are ready the following Wednesday." & vbCrLf & vbCrLf &
            "Every frame is cut from the mouldings listed above, joined with underpinned corners, " &
            "glazed with 2 mm float glass and backed with acid-free board. Please bring the artwork " &
            "flat and unframed, and tell us of any fixings you need."

        Dim bar As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 36}
        bar.Controls.Add(NewButton("Print list", Sub() lvwList.Print()))
        bar.Controls.Add(NewButton("Print text", Sub() txtNote.Print()))
        bar.Controls.Add(NewButton("Preview text", Sub() txtNote.PrintPreview()))
        ' The control added first docks last, so the text fills what the list and buttons leave.
        Controls.Add(txtNote)
        Controls.Add(lvwList)
        Controls.Add(bar)
    End Sub

    Private Shared Function NewButton(ByVal caption As String, ByVal click As Action) As Button
        Dim b As New Button With {.Text = caption, .AutoSize = True}
        AddHandler b.Click, Sub() click()
        Return b
    End Function

    Public Shared Sub Main()
        Application.Run(New DemoExample)
    End Sub

End Class
