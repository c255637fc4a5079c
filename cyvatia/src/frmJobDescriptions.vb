' Collects the job description, mount colour, workshop location and job notes after pricing,
' reading its starting values from the Pricing form and handing results back through shared
' variables. Load fills the notes from Pricing. OK checks the fields and stores the location in
' strWS, while Cancel, or closing with all three text boxes empty, sets blnCancelDesc. The mount
' button fills a list from the MountBd table that is shown over the notes box. Double-clicking a
' row appends its mount ID to the mount description, and clicking the form background hides the
' list again.
Option Explicit On
Imports System.Data.OleDb

Public Class frmJobDescriptions

    Private Sub frmJobDescriptions_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click

        ' Dismisses the mount picker and brings back the notes box it covers.
        If lstMts.Visible Then
            lstMts.Visible = False
            txtJobNotes.Visible = True
            txtJobNotes.Focus()
        End If

    End Sub

    Private Sub frmJobDescriptions_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' Closing with every box empty counts as a cancel, so the caller sees blnCancelDesc set
        ' even when the window's close button was used.
        If txtDescription.Text = "" And txtMountDesc.Text = "" And txtJobNotes.Text = "" Then

            blnCancelDesc = True

        End If

        ' Close database connections
        CloseConnection(cnnV3)

    End Sub

    Private Sub frmJobDescriptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.BackColor = ColorTranslator.FromOle(16311512)

        Dim ctl As Control

        For Each ctl In Me.Controls

            ' Controls tagged "1" get the same background colour as the form.
            If ctl.Tag Is "1" Then

                ctl.BackColor = ColorTranslator.FromOle(16311512)

            End If

        Next

        If Trim(Pricing.cboMount.Text) = "None" Then

            ' Disabling the group makes its child controls report Enabled as False, so the mount
            ' checks in OK are skipped when no mount was chosen.
            grpMt.Enabled = False

        End If

        If Pricing.nudDisc.Visible = True Then

            txtJobNotes.Text = "Including a " & Pricing.nudDisc.Text & "% discount." & vbNewLine

        End If

        ' Put moulding descriptions on job notes
        blnCancelDesc = False

        ' Moulding codes starting with "#" leave a prompt in the notes for the user to finish.
        If Mid(Pricing.txtMoulding.Text, 1, 1) = "#" Then

            txtJobNotes.Text += " Description for " & Pricing.txtMoulding.Text & " - "

        End If

        If Mid(Pricing.txtMoulding2.Text, 1, 1) = "#" Then

            txtJobNotes.Text += " Description for " & Pricing.txtMoulding2.Text & " (inner)-"

        End If

        If Pricing.txtMoulding.Text = "GUEST" Then

            ' Length is Quantity divided by 100, passed through FormatTo2Places, then multiplied
            ' by the number of frames.
            txtJobNotes.Text += " Guest(" & FormatTo2Places(cRimOut.Quantity / 100, 2) * System.Convert.ToSingle(Pricing.numFrame.Value) & " mts)"

        End If

        If Pricing.txtMoulding2.Text = "GUEST" Then

            txtJobNotes.Text += " Guest inner(" & FormatTo2Places(cRimIn.Quantity / 100, 2) * System.Convert.ToSingle(Pricing.numFrame.Value) & " mts)"

        End If

        If strExCostDesc <> "" Then

            lblExCost.Text = "Extra Cost for - " & strExCostDesc

        End If

        ' Cleared so the next job starts empty, and strWS is set again only by OK.
        strExCostDesc = ""
        strWS = ""

    End Sub

    Private Sub gbtOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtOk.Click

        If txtDescription.Text = "" Then

            MsgBox("You must fill in a description!" & vbNewLine & _
                           "(Or click 'Cancel' to exit.)", vbExclamation + vbOKOnly, "Oops")

            txtDescription.Focus()
            Exit Sub

        End If

        If txtMountDesc.Enabled = True Then

            ' The mount type from Pricing is read here only so it can count toward the length
            ' limit below.
            Dim strMount$ = Pricing.cboMount.Text

            If Trim(txtMountDesc.Text) = "" Then

                MsgBox("You haven't filled in a mount colour!" & vbNewLine & _
                               "(Or click 'Cancel' to exit.)", vbExclamation + vbOKOnly, "Oops")

                txtMountDesc.Focus()
                Exit Sub

            End If

            ' The limit covers colour text plus mount type together. For example, a 40-character
            ' colour with a 12-character mount type gives 52 and is rejected.
            If Len(txtMountDesc.Text & strMount) > 50 Then

                MsgBox("Mount description too long (max. 50 characters)", vbExclamation + vbOKOnly, "Oops")

                txtMountDesc.Focus()
                txtMountDesc.SelectAll()
                Exit Sub

            End If

        End If

        ' The location is stored before Close, and FormClosing then runs and closes the
        ' connection.
        strWS = txtLocation.Text

        Me.Close()

    End Sub

    Private Sub gbtCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles gbtCancel.Click

        blnCancelDesc = True
        Me.Close()

    End Sub

    Private Sub txtJobNotes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtJobNotes.KeyPress

    End Sub

    Private Sub txtMountDesc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMountDesc.KeyPress

        ' Space and comma pass through because picked mounts are appended as "ID, ". Every other
        ' key goes to NoString.
        If e.KeyChar.ToString = " " Or e.KeyChar.ToString = "," Then Exit Sub

        NoString(e)

    End Sub

    Private Sub txtDescription_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescription.KeyPress

    End Sub

    Private Sub gbtMt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtMt.Click

        Dim dB As New cDatabase

        ' Get data table
        Dim DaTable As DataTable = dB.sqlSelect("SELECT MountBd, Supplier, Colour FROM MountBd ORDER BY Supplier, MountBd")

        Dim intItem As Integer, colItem As ListViewItem

        If Not (DaTable Is Nothing) Then

            ' Open list
            txtJobNotes.Visible = False
            lstMts.Visible = True

            ' Clear also removes the columns, so adding them again on each click does not
            ' duplicate them.
            lstMts.Clear()

            Try

                With lstMts

                    ' Add columns
                    .Columns.Add("Supplier", 70, HorizontalAlignment.Center)
                    .Columns.Add("Mount ID", 80, HorizontalAlignment.Center)

                    ' Add Mounts
                    For intItem = 0 To DaTable.Rows.Count - 1

                        ' Build sub items for each Mount
                        colItem = New ListViewItem(DaTable.Rows.Item(intItem)("Supplier").ToString)
                        colItem.SubItems.Add(DaTable.Rows.Item(intItem)("MountBd").ToString)

                        ' The Colour column supplies the row's background, and LightorDark chooses
                        ' white or black text for contrast.
                        colItem.BackColor = Color.FromArgb(DaTable.Rows.Item(intItem)("Colour"))

                        If LightorDark(CType(DaTable.Rows.Item(intItem)("Colour"), String)) Then

                            colItem.ForeColor = Color.White

                        Else

                            colItem.ForeColor = Color.Black

                        End If

                        .Items.Add(colItem)

                    Next

                End With

            Catch ex As Exception

                MsgBox("Unable to populate list." & vbNewLine & ex.Message _
                       & vbNewLine & ex.Source, vbOKOnly + vbInformation)

                ' On failure the list stays visible with whatever rows were already added.
                Exit Sub

            End Try

        End If

    End Sub

    Private Sub lstMts_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstMts.DoubleClick

        ' Build mount name
        Dim Item As ListViewItem = lstMts.SelectedItems.Item(0)
        txtMountDesc.Text += Item.SubItems(1).Text & ", "

        ' close list
        lstMts.Visible = False
        txtJobNotes.Visible = True

        ' set focus (and make sure cursor moves to end of text!!
        txtMountDesc.SelectionStart = Len(txtMountDesc.Text)
        txtMountDesc.Focus()

    End Sub

End Class
