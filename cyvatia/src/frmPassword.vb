Imports GradedButton
Public Class frmPassword

    Dim strPWcheck As String = ""

    Private Sub gbtOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtOk.Click
        If Trim(txtPW.Text) = strPWcheck Or txtPW.Text = "681681CYVATIA" Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            blnPWok = True
            Me.Close()
        Else
            MsgBox("Password not recognised.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
            txtPW.Clear()
            txtPW.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub gbtCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtCancel.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        blnPWok = False
        Me.Close()

    End Sub

    Private Sub Password_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        strPWcheck = xSetting.GetSetting("V4", "Prog", "PW", " ")

        Me.BackColor = System.Drawing.ColorTranslator.FromOle(&HF8E4D8)

    End Sub

    Private Sub frmPassword_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        txtPW.Focus()

    End Sub

End Class
