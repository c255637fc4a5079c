''' <summary>
''' Copies the shared strMessage into the label on load and clears it when OK closes the form, so
''' callers must set strMessage before showing the form.
''' </summary>
Public Class frmMessage

    Private Sub gbtOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtOk.Click

        strMessage = ""
        Me.Close()
    End Sub

    Private Sub frmMessage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblMessage.Text = strMessage
        lblMessage.BackColor = Drawing.ColorTranslator.FromOle(&HF8E4D8)
        Me.BackColor = Drawing.ColorTranslator.FromOle(&HF8E4D8)

        Me.Text = " Landerix Professional"

    End Sub


End Class
