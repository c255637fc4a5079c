''' <summary>
''' A dialog that collects a guest moulding width and cost per metre and, on OK, writes them to the
''' shared values sngGuestWidth, sngGuestCost and blnSpecOrder. Load sets the special-order box from
''' blnSpecOrder and hides it unless strProgMode is "Premier". The cost box is rebuilt from
''' strCurrencyText on every key, with two implied decimals. Cancel zeroes the boxes and closes
''' without touching the shared values.
''' </summary>
Public Class GuestMol

    ''' <summary>
    ''' Raw digits typed into the cost box, with no decimal point.
    ''' </summary>
    Dim strCurrencyText As String = ""

    Private Sub gbtGMolCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles gbtGMolCancel.Click
        txtGWidth.Text = "0"
        txtGCost.Text = "0"
        strCurrencyText = ""
        Me.Close()
    End Sub


    Private Sub GuestMol_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim strCurrencySymbol As String = ""
        If strProgMode <> "Premier" Then chkSpecOrder.Visible = False
        Me.BackColor = ColorTranslator.FromOle(16311512)
        Call CurrencySymbol(strCurrencySymbol)

        ' The label keeps its designed text when the symbol is "£".
        If strCurrencySymbol <> "£" Then
            Label2.Text = "Price/metre" & vbCrLf & "(" & strCurrencySymbol & "0.00)"
        End If

        If blnSpecOrder = True Then
            chkSpecOrder.Checked = True
        Else
            chkSpecOrder.Checked = False
        End If
        If Me.Text.Length > 16 Then Label4.Text = UCase(Me.Text)
    End Sub

    Private Sub gbtOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtOk.Click
        'Return guest moulding width and cost if entered
        If txtGWidth.Text = "" Then
            MsgBox("Please enter a Guest Moulding width (Mm.).", MsgBoxStyle.Information)
            txtGWidth.Focus()
            Return
        End If
        If txtGCost.Text = "" Then
            ' Restart the digit buffer so the next entry begins a fresh amount.
            strCurrencyText = ""
            MsgBox("Please enter a Guest Moulding cost per mtr.", MsgBoxStyle.Information)
            txtGCost.Focus()
            Return
        End If
        If chkSpecOrder.Checked = True Then
            blnSpecOrder = True
        Else
            blnSpecOrder = False
        End If
        sngGuestCost = CType(txtGCost.Text, Single)
        ' Width is typed in millimetres and divided by 10, so 25 is stored as 2.5.
        sngGuestWidth = CType(txtGWidth.Text, Single) / 10
        Me.Close()
    End Sub

    Private Sub txtGWidth_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGWidth.KeyPress
        NumbersNoPoint(e)
    End Sub

    Private Sub txtGCost_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGCost.KeyPress

        If txtGCost.ReadOnly Then
            e.Handled = True
            Return
        End If
        ' Only digits and backspace pass; any other key beeps and is dropped.
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) AndAlso e.KeyChar <> vbBack Then
            Beep()
            e.Handled = True
            Return
        End If

        If e.KeyChar = vbBack Then
            If strCurrencyText.Length > 0 Then
                strCurrencyText = strCurrencyText.Substring(0, strCurrencyText.Length - 1)
            End If
        Else
            strCurrencyText &= e.KeyChar
        End If

        ' Last two digits become pence: "5" shows "0.05", "12" shows "0.12", "1234" shows "12.34".
        Select Case strCurrencyText.Length
            Case 0
                txtGCost.Text = ""
            Case 1
                txtGCost.Text = "0.0" & strCurrencyText
            Case 2
                txtGCost.Text = "0." & strCurrencyText
            Case Is > 2
                txtGCost.Text = strCurrencyText.Substring(0, strCurrencyText.Length - 2) & "." & strCurrencyText.Substring(strCurrencyText.Length - 2)
        End Select
        ' The text was replaced wholesale, so the caret is put back at the end.
        txtGCost.Select(txtGCost.Text.Length, 0)
        ' Stops the textbox from also inserting the key itself.
        e.Handled = True
    End Sub


End Class
