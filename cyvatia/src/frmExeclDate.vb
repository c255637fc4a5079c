''' <summary>
''' Lets the user pick a date on a calendar; OK stores the selection start as a short date string in
''' the shared strExcelDat and hides the calendar.
''' </summary>
Public Class frmExeclDate

    Private Sub gbtOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtOk.Click
        strExcelDat = calExc.SelectionStart.ToShortDateString
        calExc.Visible = False

    End Sub

    Private Sub frmExeclDate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.BackColor = ColorTranslator.FromOle(&HF8E4D8)


    End Sub
End Class
