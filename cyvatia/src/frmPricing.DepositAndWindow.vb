' Handles the pricing form's deposit entry, margin and unit controls, and its window size and
' position. Deposit keystrokes feed a digit buffer (strCurrencyText) that is shared with whichever
' box objCurrencyBox names, and the box is redrawn as a two-decimal amount. The unit shown in
' txtDimen is copied into strSizeMode, which the margin caption then uses. Changes to the margin
' or the unit set blnChanged. The window size comes from saved settings when the form is shown,
' and blnSizing is true while the user drags the window edge.
Partial Public Class frmPricing
    Inherits System.Windows.Forms.Form

    Private Sub txtDeposit_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDeposit.KeyPress

        'Build the amount from the typed digits and keep the cursor after the last digit
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            ' Any key other than a digit or backspace beeps and is swallowed, so the box holds
            ' only formatted digits.
            Beep()
            e.Handled = True
            Exit Sub
        End If
        ' The buffer is shared between currency boxes, so moving to this box starts an empty
        ' buffer and ignores any text the box already shows.
        If Not objCurrencyBox Is txtDeposit Then
            strCurrencyText = ""
            objCurrencyBox = txtDeposit
        End If

        If e.KeyChar = vbBack Then ' backspace
            ' Backspace on an empty buffer changes nothing, so the box stays blank.
            If strCurrencyText.Length > 0 Then
                strCurrencyText = strCurrencyText.Substring(0, strCurrencyText.Length - 1)
            End If
        Else
            strCurrencyText &= e.KeyChar
        End If

        Select Case strCurrencyText.Length
            Case Is = 0
                txtDeposit.Text = ""
            Case Is = 1
                txtDeposit.Text = "0.0" & strCurrencyText
            Case Is = 2
                txtDeposit.Text = "0." & strCurrencyText
            ' Typing 1, 2, 3, 4 gives 0.01, 0.12, 1.23 and then 12.34, with the last two digits
            ' always read as the decimal part.
            Case Is > 2
                txtDeposit.Text = strCurrencyText.Substring(0, strCurrencyText.Length - 2) & "." & strCurrencyText.Substring(strCurrencyText.Length - 2)
        End Select

        ' The whole text is replaced, so the caret is put back at the end, and Handled keeps the
        ' raw key out of the box.
        txtDeposit.Select(txtDeposit.Text.Length, 0)
        e.Handled = True
        Exit Sub

    End Sub

    Private Sub nudMargin_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudMargin.ValueChanged

        Dim sngRatio As Single = 0
        Dim intFrame As Integer = 0

        ' "&&" shows a single ampersand in the group box caption.
        If nudMargin.Value = 0 Then
            grpMount.Text = "Mount && margin"
            grpRebate.Text = "Rebate Size"
        Else
            ' strSizeMode holds the unit set by txtDimen_TextChanged.
            grpMount.Text = "Mount with " & nudMargin.Value & " " & strSizeMode & " margin"
            grpRebate.Text = "Picture Size"
        End If

        blnChanged = True


    End Sub

    Private Sub frmPricing_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' The saved size is applied only after the form first appears, and the start form is
        ' hidden after that.
        FormSize()

        frmStart.Hide()
        Me.Cursor = Cursors.Default

        'Set focus
        If txtX.Text = "" Then txtX.Focus()

    End Sub

    Private Sub frmPricing_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        ' Setting Height raises Resize again, so this pass ends and the resized pass does the
        ' layout.
        If Me.Height > My.Computer.Screen.WorkingArea.Height Then Me.Height = My.Computer.Screen.WorkingArea.Height : Exit Sub

        rs.ResizeAllControls(Me)

        ' The moulding box's font size is recorded after each resize.
        sngFtSize = txtMoulding.Font.Size

        Application.DoEvents()

    End Sub


    Private Sub frmPricing_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd

        blnSizing = False

    End Sub

    Private Sub frmPricing_ResizeBegin(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeBegin

        blnSizing = True

    End Sub

    Private Sub FormSize()

        ' Saved values are strings converted to Integer, with 798 by 527 used when nothing is
        ' saved. A saved height of 400 is raised to the 550 floor.
        Dim MyHeight As Integer = xSetting.GetSetting("V4", "Prog", "MeHeight", "798")
        Dim MyWidth As Integer = xSetting.GetSetting("V4", "Prog", "MeWidth", "527")

        If MyHeight < 550 Then MyHeight = 550
        If MyWidth < 350 Then MyWidth = 350

        Me.Size = New Size(MyWidth, MyHeight)

        Application.DoEvents()

    End Sub

    Private Sub FormLoc()

        Dim intX As Integer = xSetting.GetSetting("V4", "Prog", "LocationX", "0")
        Dim intY As Integer = xSetting.GetSetting("V4", "Prog", "LocationY", "0")

        ' A zero in either coordinate counts as no saved position, so the form is centred.
        If intX = 0 Or intY = 0 Then
            CentreForm(Me)
        Else
            Me.Location = New Point(intX, intY)
        End If

    End Sub

    Private Sub mtsMolCode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mtsMolCode.Click

        Dim objMoulder As Moulding_Code = New Moulding_Code

        With objMoulder
            .StartPosition = FormStartPosition.CenterParent
            .ShowDialog()
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
            .Dispose()
        End With

    End Sub

    Private Sub txtDimen_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtDimen.MouseClick

        ' Each click cycles Inches, Cm, Mm and back to Inches. Setting Text also raises
        ' txtDimen_TextChanged.
        Select Case txtDimen.Text
            Case Is = "Inches"
                txtDimen.Text = "Cm"
            Case Is = "Cm"
                txtDimen.Text = "Mm"
            Case Is = "Mm"
                txtDimen.Text = "Inches"
        End Select

        MeasurementSystem()

    End Sub

    Private Sub txtDimen_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDimen.TextChanged

        strSizeMode = txtDimen.Text
        ' The margin's range follows the unit however it was set (a click, an edited job, Pre-View).
        MeasurementSystem()
        ' A unit change always clears the margin. If the margin was not zero, the group captions
        ' are reset through nudMargin_ValueChanged.
        nudMargin.Value = 0
        blnChanged = True

        ' When both dimensions are filled but no moulding is entered, focus goes to the moulding
        ' box; otherwise it goes to the width box.
        If txtMoulding.Text = "" And txtY.Text <> "" And txtX.Text <> "" Then
            txtMoulding.Focus()
        Else
            txtX.Focus()
        End If

    End Sub

    Private Sub txtDeposit_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDeposit.KeyUp
        ' The deposit box's background goes back to white on every key release.
        txtDeposit.BackColor = Color.White
    End Sub

End Class
