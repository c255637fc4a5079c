' Lets the user pick one customer from a combo box filled from the Customers table, listed by
' surname or by phone number depending on which radio button is checked. Each list entry ends with
' "|Id " and the customer id, and OK cuts that id out of the combo text into strSearchCustId
' before closing. Cancel closes cnnV3 and the form without touching strSearchCustId, so the caller
' reads that public field after the form closes and an empty value means nothing was chosen.
Imports System.Data.OleDb
Public Class CustSearch
    ''' <summary>
    ''' Stays empty unless OK is pressed while the combo text contains the "|" marker.
    ''' </summary>
    Public strSearchCustId As String = ""

    Private Sub CustSearch_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = ColorTranslator.FromOle(&HF8E4D8)
        cboSearch.BackColor = Color.Khaki
        ' If this changes the radio state, its CheckedChanged handler loads the names list, and
        ' Shown loads it again once the form is visible.
        radSurname.Checked = True

    End Sub
    Private Sub CustSearch_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        LoadNames()
        cboSearch.Focus()
    End Sub
    Private Sub gbtCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtCancel.Click
        Globals.CloseConnection(cnnV3)
        Me.Close()
    End Sub
    Private Sub radPhone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radPhone.CheckedChanged
        If radPhone.Checked Then
            LoadPhoneNumbers()
        Else
            LoadNames()
        End If
        cboSearch.Focus()
    End Sub
    ''' <summary>
    ''' Switching mode raises this handler and the phone handler, one for the radio turned on and
    ''' one for the radio turned off. Each picks its loader from its own state, so the list is
    ''' rebuilt twice with the same result.
    ''' </summary>
    Private Sub radSurname_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radSurname.CheckedChanged
        If radSurname.Checked Then
            LoadNames()
        Else
            LoadPhoneNumbers()
        End If
        cboSearch.Focus()
    End Sub

    '------------------------------- Phone Numbers ------------------------------------
    Private Sub LoadPhoneNumbers()
        Dim dtb As DataTable
        Dim intRows As Integer
        Dim i As Integer
        Dim sCustId As String
        Dim sFirstName As String
        Dim sName As String
        Dim sPhone As String
        Dim sSearchString As String
        Dim sSearchText As String
        Dim sSql As String

        Cursor.Current() = Cursors.WaitCursor
        ' Clearing items and text first means a failed query, which returns Nothing, leaves an
        ' empty list rather than stale entries.
        cboSearch.Items.Clear()
        cboSearch.Text = ""
        sSearchText = cboSearch.Text
        sSql = "SELECT PhoneNumber, CustID, Name, FirstName FROM Customers ORDER By PhoneNumber"
        Dim db As New cDatabase
        dtb = db.sqlSelect(sSql)
        If dtb Is Nothing Then
        Else
            intRows = dtb.Rows.Count - 1
            For i = 0 To intRows
                sPhone = dtb.Rows(i)("PhoneNumber").ToString
                ' Spaces are removed only from the displayed number; the table is unchanged.
                sPhone = sPhone.Replace(" ", "")
                sName = dtb.Rows(i)("Name").ToString
                ' Doubled single quotes in the stored name are shown as one.
                sName = sName.Replace("''", "'")
                sFirstName = dtb.Rows(i)("FirstName").ToString
                sCustId = dtb.Rows(i)("CustId").ToString
                ' For example, phone "04 1234" for Ann Smith with id 42 becomes "041234 - Ann
                ' Smith, |Id 42". The "|Id " tail must stay last because gbtOk_Click reads the id
                ' from it.
                sSearchString = sPhone & " - " & sFirstName & " " & sName & ", |Id " & sCustId
                cboSearch.Items.Add(sSearchString)
            Next
        End If
        Cursor.Current() = Cursors.Default
    End Sub

    '------------------------------- Customer Names -----------------------------------
    Private Sub LoadNames()
        Dim dtb As DataTable
        Dim intRows As Integer
        Dim i As Integer
        Dim sCustId As String
        Dim sFirstName As String
        Dim sName As String
        Dim sPhone As String
        Dim sSearchString As String
        Dim sSearchText As String
        Dim sSql As String

        Cursor.Current() = Cursors.WaitCursor
        cboSearch.Items.Clear()
        cboSearch.Text = ""

        sSearchText = cboSearch.Text
        sSql = "SELECT PhoneNumber, CustID, Name, FirstName FROM Customers ORDER By Name, FirstName"

        Dim db As New cDatabase
        dtb = db.sqlSelect(sSql)
        If dtb Is Nothing Then

        Else

            intRows = dtb.Rows.Count - 1
            For i = 0 To intRows
                sPhone = dtb.Rows(i)("PhoneNumber").ToString
                sName = dtb.Rows(i)("Name").ToString
                sName = sName.Replace("''", "'")
                sFirstName = dtb.Rows(i)("FirstName").ToString
                sCustId = dtb.Rows(i)("CustId").ToString
                ' Uses the same "|Id " tail as the phone list, with the surname first to match the
                ' Name, FirstName sort order.
                sSearchString = sName & " " & sFirstName & " - " & sPhone & ", |Id " & sCustId

                cboSearch.Items.Add(sSearchString)

            Next
        End If
        Cursor.Current() = Cursors.Default
    End Sub
    Private Sub gbtOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtOk.Click
        ' InStr is 1-based and returns 0 when there is no "|", for example when the text was typed
        ' by hand.
        Dim intPos As Integer = InStr(cboSearch.Text, "|")
        If intPos = 0 Then
            strSearchCustId = ""
        Else
            ' Starting three characters after "|" skips "|Id". For "..., |Id 42" this yields "
            ' 42", and Trim gives "42".
            strSearchCustId = Mid(cboSearch.Text, intPos + 3)
            strSearchCustId = Trim(strSearchCustId)
        End If
        Me.Close()
    End Sub
    Private Sub cboSearch_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboSearch.KeyPress
        ' Backspace always gets through so typed text can be corrected.
        If e.KeyChar = ControlChars.Back Then Exit Sub
        If radPhone.Checked Then
            ModFormat.NumbersNoPoint(e)
        Else
            ' In name mode only letters and spaces are accepted; anything else beeps and is
            ' discarded.
            If Not Char.IsLetter(e.KeyChar) And e.KeyChar <> Chr(32) Then
                Beep()
                e.Handled = True
            End If
            ' Accepted letters are upper-cased before they reach the combo text.
            e.KeyChar = e.KeyChar.ToString.ToUpper
        End If
    End Sub

End Class
