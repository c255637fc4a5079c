''' <summary>
''' A form that builds a moulding code from a width in millimetres and a cost per metre, and shows
''' it in the result label when that label is clicked. On load it sets the back colour and labels
''' the cost box "Pence" or "Cents" according to the currency symbol. Both text boxes pass
''' keystrokes to modFormat.NumbersNoPoint. The code is "#", then the price part, then a width
''' letter from CodeWidth. Clear empties both boxes and puts the prompt back in the label.
''' </summary>
Public Class Moulding_Code

    Private Sub lblResult_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblResult.Click
        ' Work out the code for mouldings
        Dim intMm As Integer        ' Actual width in millimetres
        Dim intCost As Integer      ' Cost in pence
        Dim intPrice As Integer     ' Price part of the code

        ' Validation
        If txtCodeWidth.Text = "" Then
            MsgBox("Please enter a width", MsgBoxStyle.Exclamation, "Oops!")
            txtCodeWidth.Focus()
            Exit Sub
        End If

        If txtCodeCost.Text = "" Then
            MsgBox("Please enter a cost", MsgBoxStyle.Exclamation, "Oops!")
            txtCodeCost.Focus()
            Exit Sub
        End If

        intMm = CInt(txtCodeWidth.Text)
        ' "/" gives a Double and CInt rounds it to even, so a cost of 250 gives 35, 255 (35.5)
        ' gives 36 and 245 (34.5) gives 34.
        intCost = CInt(txtCodeCost.Text)
        ' Price part is (Cost + 100) / 10
        intPrice = CInt((intCost + 100) / 10)

        ' does the work
        lblResult.Text = "#" & intPrice.ToString & CodeWidth(intMm)

    End Sub

    Private Sub gbtDone_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles gbtDone.Click
        Me.Close()
    End Sub

    Private Sub Moulding_Code_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Standard form colour etc
        Me.BackColor = ColorTranslator.FromOle(&HF8E4D8)

        Dim strCurr As String = ""      ' Currency symbol
        Dim strMoney As String = ""     ' Currency name for label

        Call Globals.CurrencySymbol(strCurr)
        ' Only an exact "£" selects Pence, and any other symbol gives Cents.
        If strCurr = "£" Then
            strMoney = "Pence"
        Else
            strMoney = "Cents"
        End If
        lblCodeCost.Text = "Cost/mtr. (" & strMoney & ")"
        txtCodeWidth.Focus()

    End Sub

    ''' <summary>
    ''' The first band whose exclusive upper limit exceeds the width wins, so 30 gives D and 31
    ''' gives E. Zero and negatives give A. At 95 or more the message appears but "!!" is still
    ''' returned, so the label reads like "#35!!".
    ''' </summary>
    Private Function CodeWidth(ByVal intMm As Integer) As String
        ' Get measurement from mm to Morso
        Dim result As String

        If intMm < 11 Then
            result = "A"
        ElseIf intMm < 19 Then
            result = "B"
        ElseIf intMm < 25 Then
            result = "C"
        ElseIf intMm < 31 Then
            result = "D"
        ElseIf intMm < 38 Then
            result = "E"
        ElseIf intMm < 45 Then
            result = "F"
        ElseIf intMm < 55 Then
            result = "G"
        ElseIf intMm < 68 Then
            result = "H"
        ElseIf intMm < 80 Then
            result = "J"
        ElseIf intMm < 95 Then
            result = "K"
        Else
            MsgBox("Too wide for Morso!", MsgBoxStyle.Exclamation, "Oops!")
            result = "!!"
        End If

        Return result

    End Function

    Private Sub txtCodeWidth_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodeWidth.KeyPress
        ' No decimal point, no alpha characters
        Call modFormat.NumbersNoPoint(e)
    End Sub

    Private Sub txtCodeCost_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodeCost.KeyPress
        Call modFormat.NumbersNoPoint(e)
    End Sub

    Private Sub Moulding_Code_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Focus set during Load can be lost before the form is visible, so it is set again here.
        txtCodeWidth.Focus()
    End Sub

    Private Sub gbtClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles gbtClear.Click
        ' Tidy up
        txtCodeCost.Clear()
        txtCodeWidth.Clear()
        ' This restores the prompt, since clicking the label is what produces the code.
        lblResult.Text = "Click for code"
        txtCodeWidth.Focus()
    End Sub
End Class
