''' <summary>
''' On load, sets the background colour and shows two shared message strings in the breakdown and
''' quantity labels.
''' </summary>
Public Class Breakdown
    Private Sub Breakdown_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = ColorTranslator.FromOle(&HF8E4D8)
        lblBreakdown.Text = strBreakdownMessage
        lblQuantity.Text = strMessage
    End Sub
End Class
