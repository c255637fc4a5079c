''' <summary>
''' Edits two user options kept through Common.xSetting: what follows the collection date, and a
''' footer text. On load, the stored Collection value selects a radio button. Empty means none,
''' "Default" means date only, and anything else is a custom message shown in the text box. Whenever
''' the form closes, both values are written back in the same encoding.
''' </summary>
Public Class frmFooters
    Private Sub frmFooters_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Dim sText As String = ""

        If Me.rdoNone.Checked Then
            ' The three branches mirror the Select Case in load, so a saved value reloads as the
            ' same choice.
            Common.xSetting.SaveSetting("User", "Options", "Collection", "")
        ElseIf Me.rdoDateOnly.Checked Then
            Common.xSetting.SaveSetting("User", "Options", "Collection", "Default")
        Else
            ' An empty message saves as "" and reloads as none. A message of "Default" reloads as
            ' date only.
            Common.xSetting.SaveSetting("User", "Options", "Collection", Me.txtDateMessage.Text)
        End If

        Common.xSetting.SaveSetting("User", "Options", "Footer", Me.txtFooter.Text)

    End Sub

    Private Sub Footers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim sFooter As String
        Dim sDateData As String

        ' With nothing stored, the fallback "Default" selects date only.
        sDateData = Common.xSetting.GetSetting("User", "Options", "Collection", "Default")
        sFooter = Common.xSetting.GetSetting("User", "Options", "Footer", "")

        Me.BackColor = System.Drawing.ColorTranslator.FromOle(&HF8E4D8)

        Select Case sDateData
            Case ""
                Me.rdoNone.Checked = True
            Case "Default"
                Me.rdoDateOnly.Checked = True
            Case Else
                Me.rdoDateMessage.Checked = True
                Me.txtDateMessage.Enabled = True
                Me.txtDateMessage.Text = sDateData
        End Select
        Me.txtFooter.Text = sFooter

        ToolTip1.SetToolTip(txtDateMessage, "Message after collection date (max. 30 characters).")
        ToolTip1.SetToolTip(txtFooter, "Footer message (max. 115 characters).")


    End Sub

    Private Sub gbtOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtOK.Click
        ' Closing raises FormClosing, which is where the settings are saved.
        Me.Close()
    End Sub

Private Sub rdoDateMessage_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoDateMessage.CheckedChanged
    If Me.rdoDateMessage.Checked Then
        Me.txtDateMessage.Enabled = True
        Me.txtDateMessage.Focus()
    Else
        ' Leaving the custom option clears the message, so it is not kept if another choice is
        ' saved.
        Me.txtDateMessage.Text = ""
        Me.txtDateMessage.Enabled = False
    End If
End Sub

End Class
