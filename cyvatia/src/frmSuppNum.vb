''' <summary>
''' Lets the user pick a supplier and then one of that supplier's numbers from the Mouldings table.
''' On OK it looks up the matching MolID and stores it in the shared strID. Cancel resets the shared
''' strSql to list every moulding ordered by supplier. The number list is filled only after a
''' supplier is chosen, and it is cleared and refilled on each new choice. Closing the form always
''' closes the shared connection cnnV3.
''' </summary>
Public Class frmSuppNum
    Private intCount As Integer = 0

    Private Sub FillSuppBox()
        FillSupplierList(cboSupp)

    End Sub

    Private Sub FillNumBox()

        Dim cDbase As New cDatabase
        Dim i As Integer
        ' Single quotes in the supplier name are doubled so the literal stays intact, for example
        ' A'B becomes A''B. Item index 1 below is the [Supplier No] column.
        Dim dt As DataTable = cDbase.sqlSelect("SELECT MolID,[Supplier No] from Mouldings WHERE Supplier ='" & Replace(cboSupp.SelectedItem.ToString, "'", "''") & "' ORDER BY [Supplier No]")

        If dt IsNot Nothing Then
            For i = 0 To dt.Rows.Count - 1
                cboSuppNum.Items.Add(CStr(dt.Rows(i).Item(1)))
                ' intCount tallies the rows added; cboSupp_SelectedIndexChanged reads it for the
                ' label and then sets it back to zero.
                intCount += 1
            Next
        End If

    End Sub

    Private Function CheckSuppNum(ByVal text As String) As Boolean
        'Check if suppnum is in list

        Dim i As Integer
        For i = 0 To cboSuppNum.Items.Count - 1
            ' The comparison is exact and case-sensitive; typed characters are uppercased by the
            ' KeyPress handler.
            If text = cboSuppNum.Items(i).ToString Then Return True

        Next

        Return False
    End Function

    Private Sub SuppNum_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.BackColor = ColorTranslator.FromOle(16311512)
        lblComp.Text = "Choose Supplier, then Supplier's number."
        FillSuppBox()

    End Sub

    Private Sub gbtCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtCancel.Click
        ' Cancel leaves strSql as an unfiltered query rather than a supplier-specific one.
        strSql = "SELECT * FROM Mouldings ORDER BY Supplier, MolID"
        Me.Close()
    End Sub

    Private Sub gbtOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtOk.Click

        If Not CheckSuppNum(cboSuppNum.Text) Then
            MsgBox("Supplier Number entered is not on list!", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim cDbase As New cDatabase
        'Get MolID of selected Supplier no.
        Dim dt As DataTable = cDbase.sqlSelect("SELECT MolID FROM Mouldings WHERE Supplier = '" & Replace(cboSupp.SelectedItem.ToString, "'", "''") & "' AND [Supplier No] = '" & Replace(cboSuppNum.Text, "'", "''") & "'")
        If dt IsNot Nothing Then
            ' Only the first matching row is read; if a supplier number occurs twice for the
            ' supplier, the first MolID wins.
            strID = CStr(dt.Rows(0)("MolID"))
        End If

        Me.Close()

    End Sub

    Private Sub cboSupp_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSupp.SelectedIndexChanged

        cboSuppNum.Enabled = True
        ' Clearing first keeps numbers from the previously chosen supplier out of the list.
        cboSuppNum.Items.Clear()

        FillNumBox()
        ' With three rows returned the label reads "Supplier - X (3 records).", and the count is
        ' reset immediately after.
        lblComp.Text = "Supplier - " & cboSupp.SelectedItem.ToString & " (" & intCount & " records)."
        intCount = 0
        cboSuppNum.Focus()
        gbtOk.Enabled = True
    End Sub

    Private Sub frmSuppNum_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Call CloseConnection(cnnV3)

    End Sub

    Private Sub cboSuppNum_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboSuppNum.KeyPress
        'Force UpperCase
        e.KeyChar = Char.ToUpper(e.KeyChar)
    End Sub

    Private Sub cboSuppNum_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSuppNum.SelectedIndexChanged
        lblComp.Text = cboSupp.SelectedItem.ToString & " - " & cboSuppNum.SelectedItem.ToString
    End Sub
End Class
