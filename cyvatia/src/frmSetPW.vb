''' <summary>
''' Dialog that sets or clears the program password stored through xSetting under "V4", "Prog",
''' "PW". When shown, it loads any stored password into the first box and selects it. OK saves only
''' when both boxes match and the length is zero or at least five. An empty entry is stored as a
''' single space, which the Shown handler trims back to no password. Keystrokes in both boxes go
''' through NoString.
''' </summary>
Public Class frmSetPW

    Private Sub gbtOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtOk.Click
        Dim intPWLength As Integer
        ' Matching is checked before length, so mismatched boxes never save anything.
        If txtConfirm.Text <> txtPW.Text Then
            MsgBox("Passwords do not match.", MsgBoxStyle.Exclamation)
        Else
            intPWLength = Len(txtPW.Text)
            ' For example, "abcd" (4) falls to the warning branch, while "abcde" (5) is saved.
            If intPWLength > 4 Then
                xSetting.SaveSetting("V4", "Prog", "PW", txtPW.Text)
                DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            ElseIf intPWLength = 0 Then
                ' A blank password clears the setting by writing a space rather than an empty
                ' string.
                xSetting.SaveSetting("V4", "Prog", "PW", " ")
                DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                MsgBox("Password should be 5 characters or more.", MsgBoxStyle.Information)
                ' Focusing and selecting the whole entry lets the user retype it straight away.
                txtPW.Focus()
                txtPW.SelectionStart = 0
                txtPW.SelectionLength = Len(txtPW.Text)
                Exit Sub
            End If
        End If
    End Sub

    Private Sub gbtCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmSetPW_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = ColorTranslator.FromOle(&HF8E4D8) ' RGB(216, 228, 248)
        Label1.Text = "Enter password (5 - 12 characters)." & vbCrLf & _
            "Confirm in lower box."
    End Sub

    Private Sub frmSetPW_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        Dim ckPword As String
        ' The default of a space means a missing setting takes the same path as a cleared one.
        ckPword = xSetting.GetSetting("V4", "Prog", "PW", " ")
        If Trim(ckPword) = "" Then
            txtPW.Focus()
        Else
            ' go to existing password
            txtPW.Text = Trim(ckPword)
            txtPW.Focus()
            txtPW.SelectionStart = 0
            txtPW.SelectionLength = Len(txtPW.Text)
        End If
    End Sub

    Private Sub txtPW_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPW.KeyPress
        NoString(e)
    End Sub

    Private Sub txtConfirm_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtConfirm.KeyPress
        NoString(e)
    End Sub
End Class
