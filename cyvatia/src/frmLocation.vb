''' <summary>
''' Lets the user pick or type a location, with the result left in the combo box text. On showing,
''' the list is filled with the distinct Location values returned for uncollected tickets. Cancel
''' empties the text before closing, while OK replaces an empty entry with the word Location.
''' </summary>
Public Class frmLocation
    Private Sub frmLocation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Drawing.ColorTranslator.FromOle(&HF8E4D8)

    End Sub

    Private Sub gbtCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtCancel.Click
        cboLocation.Text = ""
        Me.Close()
    End Sub

    Private Sub frmLocation_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' Load combobox with all current locations.

        Dim strSQL As String = "SELECT DISTINCT Location FROM WorkTickets WHERE Collected = " & False & ""

        Dim db As New cDatabase
        Dim dt As DataTable
        dt = db.sqlSelect(strSQL)

        ' A Nothing table from sqlSelect leaves the list empty without raising an error, and blank
        ' Location values are skipped below.
        If Not dt Is Nothing Then

            For i As Integer = 0 To dt.Rows.Count - 1

                Dim info As String = dt.Rows(i).Item("Location").ToString
                If info <> "" Then
                    cboLocation.Items.Add(info)
                End If
            Next

        End If

        cboLocation.Focus()

    End Sub

    Private Sub gbtOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtOk.Click

        If cboLocation.Text = "" Then
            cboLocation.Text = "Location"
        End If
        Me.Close()
    End Sub

    Private Sub cboLocation_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboLocation.KeyPress
        LetterNumSpace(e)

    End Sub
End Class
