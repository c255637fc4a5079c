''' <summary>
''' Serves as a dialog with two modes chosen by whether txtMolItem is visible. When it is visible,
''' OK closes only once MouldingInDatabase accepts the typed moulding. Otherwise, OK writes a query
''' filtered by the selected supplier into the shared strSql.
''' </summary>
Public Class frmSupplier
    Private ReadOnly fntMolSmall As New System.Drawing.Font("Microsoft Sans Serif", 10, FontStyle.Regular)
    Private ReadOnly fntMolLarge As New System.Drawing.Font("Microsoft Sans Serif", 12, FontStyle.Regular)

    Private Sub gbtOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtOk.Click
        If txtMolItem.Visible Then
            ' The dialog stays open on failure, with the text selected so the user can retype it.
            If Not MouldingInDatabase(txtMolItem.Text) Then
                MsgBox("Moulding " & txtMolItem.Text & " is not in database.", MsgBoxStyle.Information)
                txtMolItem.Focus()
                txtMolItem.SelectAll()
                Return
            End If
        Else
            Dim sup As String = CStr(cboSupplier.SelectedItem)
            ' Quotes are doubled as in the other queries, and the results are ordered by MolID.
            strSql = "SELECT * FROM Mouldings WHERE Supplier = '" & Replace(sup, "'", "''") & "' ORDER BY MolID"
        End If
        Me.Close()
    End Sub

    Private Sub frmSupplier_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = ColorTranslator.FromOle(16311512)
    End Sub

    Private Sub txtMolItem_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMolItem.TextChanged
        ' Six or more characters switch the box to the 10-point font, while five or fewer use the
        ' 12-point font.
        If Len(txtMolItem.Text) > 5 Then
            txtMolItem.Font = fntMolSmall
        Else
            txtMolItem.Font = fntMolLarge
        End If
    End Sub

    Private Sub frmSupplier_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Both fonts belong to the form, so they are released when the form is disposed.
        fntMolSmall.Dispose()
        fntMolLarge.Dispose()
    End Sub

    Private Sub frmSupplier_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        If txtMolItem.Visible = True Then
            ' Focus is set in Shown because a control can take focus only once the form is
            ' visible.
            txtMolItem.Focus()
        End If
    End Sub

    Private Sub cboSupplier_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboSupplier.KeyPress
        NoSpace(e)

    End Sub
End Class
