' Decides at startup whether to open the Basic form, the frmPricing form or a 30-day trial, using
' settings kept through xmlReg. Load prepares the data files and records any failure in
' blnProblem, which Shown later reports and clears. Shown reads the stored SellerNum, and its
' length picks BasicCheck (6 characters) or Fibonacci (7 characters) to work strProgNum into the
' expected code, which is then compared with the stored one. With no stored number the trial runs,
' and gbtEnable_Click checks a typed code the same way, saves it and restarts so Shown runs the
' check again.
Imports System.IO

Public Class frmStart
    Dim strProgNum As String = ""
    ''' <summary>
    ''' Settings store used for the trial start (SD1), the one-time reset flag (SD2) and the
    ''' registered SellerNum.
    ''' </summary>
    Dim xCheck As New xmlReg(True)
    ''' <summary>
    ''' Set only by frmStart_Load and reported by frmStart_Shown, which runs after Load, so a
    ''' message box is not shown while the form is still loading.
    ''' </summary>
    Dim blnProblem As Boolean = False

    Public Sub ThirtyDaySecureTrial()
        Dim dtTest As Date, dtStart As Date
        Dim lngStart As Long
        ' A default of "0" means no start has been stored yet, either on first run or after the
        ' admin reset deleted SD1.
        lngStart = CLng(xCheck.GetSetting("V4", "Start", "SD1", "0"))
        If lngStart = 0 Then
            ' The start is kept as a file-time Long, so Date.FromFileTime below turns it back into
            ' the same day.
            lngStart = Today.ToFileTime
            Try
                xCheck.SaveSetting("V4", "Start", "SD1", CStr(lngStart))
            Catch ex As Exception
                MsgBox("Problem with start data." + vbCrLf + ex.Message + vbCrLf + ex.Source, MsgBoxStyle.Critical)
                Application.Exit()
            End Try
        End If

        dtStart = Date.FromFileTime(lngStart)
        ' Example: a start on day 0 gives dtTest on day 30, so the trial still runs on day 30 (not
        ' less than Today) and expires from day 31.
        dtTest = DateAdd("d", 30, dtStart)
        'check for date
        If dtTest < Today Then
            lblExpDate.ForeColor = Color.Red
            lblExpDate.Text = "The Evaluation Period ended on " & dtTest & " !"
            ' The admin reset box appears only while SD2 has not been marked "Used", so the trial
            ' can be reset once.
            If xCheck.GetSetting("V4", "Start", "SD2", " ") <> "Used" Then
                txtAdmin.Visible = True
            End If
            blnTrial = False
            gbtContinue.Enabled = False
        Else
            lblExpDate.Text = "Your 30 day evaluation ends on " & dtTest
            gbtContinue.Enabled = True
            blnTrial = True
        End If

    End Sub

    Private Sub frmStart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The same background colour goes on the form and on every control whose Tag marks it.
        Me.BackColor = System.Drawing.ColorTranslator.FromOle(16311512)
        Dim ctrl As Control
        For Each ctrl In Me.Controls
            If ctrl.Tag Is "1" Then
                ctrl.BackColor = System.Drawing.ColorTranslator.FromOle(16311512)
            End If
        Next


        Try
            FileCheck("V4.xml")
            FileCheck("User.xml")
            'Move Database file
            If Not File.Exists(App_Path() & "V3.mdb") And File.Exists(AppExe_Path() & "\V3.mdb") Then
                File.Copy(AppExe_Path() & "\V3.mdb", App_Path() & "V3.mdb")
            End If
            If Not File.Exists(App_Path() & "V3.mdb") Then
                File.Copy(AppExe_Path() & "\NewV3\V3.mdb", App_Path() & "V3.mdb")
            End If
        Catch ex As Exception
            ' Any copy or check failure is only flagged here and shown to the user in
            ' frmStart_Shown.
            blnProblem = True
        End Try

    End Sub

    Private Sub txtVendorNum_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVendorNum.KeyUp

        If rdoBasic.Checked = False And rdoPremier.Checked = False Then
            MsgBox("Please choose a Program to enable.  ", MsgBoxStyle.Information)
            Exit Sub
        End If

    End Sub

    Private Sub gbtContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtContinue.Click
        'Has entered 30 days trial, are choosing program type, or will exit


        If rdoBasic.Checked = False And rdoPremier.Checked = False Then
            MsgBox("Please select a program to run.   ", MsgBoxStyle.Information)
            Exit Sub
        End If
        If rdoBasic.Checked = True Then
            Dim newfrm As New Basic
            Me.Hide()
            newfrm.Show()
        ElseIf rdoPremier.Checked = True Then
            Dim newfrm1 As New frmPricing
            Me.Hide()
            newfrm1.Show()
        End If

    End Sub

    Private Sub gbtQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtQuit.Click

        Application.Exit()

    End Sub

    Private Sub gbtEnable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtEnable.Click
        'Enter this section through Enable Admin or enable number
        If txtAdmin.Visible = True AndAlso txtAdmin.Text <> "" Then
            If Trim(txtAdmin.Text) = "429429" Then
                ' With SD1 removed, ThirtyDaySecureTrial stores today as a new start after the
                ' restart.
                xCheck.DeleteSetting("V4", "Start", "SD1")
                MsgBox("Program will now close and restart for new 30 day trial.", MsgBoxStyle.Information)
                xCheck.SaveSetting("V4", "Start", "SD2", "Used")
                Application.Restart()
            Else
                MsgBox("Admin. code not recognized.", MsgBoxStyle.Information)
            End If
            txtAdmin.Visible = False
            Exit Sub
        End If
        ' A 6-character entry matches the Basic code length that Shown expects, so Basic is chosen
        ' for the user.
        If txtVendorNum.Text.Length = 6 Then
            rdoBasic.Checked = True
        End If
        Dim intTest As Integer
        Dim sTemp As String = ""

        If rdoBasic.Checked = False And rdoPremier.Checked = False Then
            MsgBox("Please choose a Program to enable.  ", MsgBoxStyle.Information)
            Exit Sub
        End If

        intTest = MsgBox("Once the correct code has been entered this program cannot be returned." & vbCrLf _
                         & "There is on-going free support from Landerix Pictures." & vbCrLf _
                         & "By clicking 'Ok' you agree to this.", _
                         MsgBoxStyle.OkCancel Or MsgBoxStyle.Critical Or MsgBoxStyle.Question)

        ' MsgBox returns 2 (Cancel) when the user declines; the typed code is cleared and nothing
        ' is checked.
        If intTest = 2 Then
            txtVendorNum.Clear()
            Exit Sub
        End If

        ' Numeric input is checked as a Basic code and anything else as a Premier code, whichever
        ' radio button is set.
        If IsNumeric(txtVendorNum.Text) Then
            BasicCheck(strProgNum)   'called from security.vb
            sTemp = Trim(txtVendorNum.Text)
        Else
            'This is the Premier button and Prog Num
            sTemp = Trim(txtVendorNum.Text)
            Fibonacci(strProgNum)
        End If

        ' On a match the code is stored as SellerNum and the restart sends control through
        ' frmStart_Shown, where its length picks the form. A wrong code closes the program.
        If String.Equals(strProgNum, sTemp) Then
            MsgBox("Thank you - code registered.")
            xCheck.SaveSetting("V4", "Start", "SellerNum", sTemp)
            Application.Restart()
        Else
            MsgBox("Sorry - Incorrect code.", MsgBoxStyle.Exclamation)
            Application.Exit()
        End If
    End Sub
    Private Sub cmdEnable_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gbtEnable.MouseDown
        'to allow reset of 30 day trial(s) only show if enable button right clicked
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' A right-click toggles the reset box, so a second right-click hides it again.
            If txtAdmin.Visible = False Then
                txtAdmin.Visible = True
                txtAdmin.Focus()
            Else
                txtAdmin.Visible = False
            End If
        End If

    End Sub

    Private Sub rdoBasic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoBasic.CheckedChanged
        If rdoBasic.Checked = True Then
            ' Basic allows up to 7 characters and Premier up to 13.
            txtVendorNum.MaxLength = 7
        Else
            txtVendorNum.MaxLength = 13
        End If
        txtVendorNum.Focus()
    End Sub

    Private Sub rdoPremier_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoPremier.CheckedChanged
            ' Reads rdoBasic rather than rdoPremier, so both handlers set the same limit whichever
            ' button fires.
            If rdoBasic.Checked = True Then
                txtVendorNum.MaxLength = 7
            Else
                txtVendorNum.MaxLength = 13
            End If

            txtVendorNum.Focus()
    End Sub

    Private Sub frmStart_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim blnTestLoadFile As Boolean

        Dim strTemp As String = ""
        Try
            ' Upper-cased so the Premier comparison below can match the code however it was typed;
            ' "0" is the default when no code is registered.
            strTemp = UCase(xCheck.GetSetting("V4", "Start", "SellerNum", "0"))
            blnTestLoadFile = CType(xSetting.GetSetting("V4", "FirstRun", "LoadValues", "True"), Boolean)
        Catch x As Exception
            'Most probable reason for error is first time they are running program
            If RecycleDb() And RecycleXml() Then
                MsgBox("Problem reading from initial data file" & vbCrLf _
                        & "Copies of your Database + Values files have been put in Recycle Bin" _
                        & "Initial file will be deleted and the program restarted." & vbCrLf _
                        & x.Message, MsgBoxStyle.Critical, "xml problem")

                IO.File.Delete(App_Path() & "V4.xml")
                Application.Restart()
            Else
                MsgBox("Data file problem, Please contact vendor." & vbCrLf _
                       & x.Message, MsgBoxStyle.Exclamation)
            End If
            ' Runs on both branches of the error path, after either message.
            RecycleXml()
        End Try
        If blnProblem Then
            MsgBox("Data file problem, Please contact vendor.", MsgBoxStyle.Exclamation)
            blnProblem = False
        End If

        ' GetProgNum fills strProgNum, which is shown to the user and also passed to the check
        ' routines below.
        GetProgNum(strProgNum)
        StartDateCheck()

        lblNum.Text = strProgNum

        Select Case Len(strTemp)
            Case 6
                'Basic Version
                BasicCheck(strProgNum)

                ' A mismatch deletes the stored SellerNum and restarts, so the next start falls
                ' through to the trial.
                If String.Equals(strProgNum, strTemp) Then
                    Dim newfrm As New Basic
                    Me.Hide()
                    newfrm.Show()
                Else
                    MsgBox("Security check failed!  ", MsgBoxStyle.Exclamation)
                    xSetting.DeleteSetting("V4", "Start", "SellerNum")
                    Application.Restart()
                End If

            Case 7
                'Premier Version  7 figs needed.
                Fibonacci(strProgNum) 'called from Security.vb

                ' strTemp is already upper case, so the generated Premier code is upper-cased
                ' before the comparison.
                If String.Equals(UCase(strProgNum), strTemp) Then
                    Dim newfrm As New frmPricing

                    Me.Hide()
                    Me.Cursor = Cursors.AppStarting
                    newfrm.Show()
                Else
                    MsgBox("Security check failed!  ", MsgBoxStyle.Exclamation)
                    xSetting.DeleteSetting("V4", "Start", "SellerNum")
                    Application.Restart()
                End If

            Case Else
                ' Any stored value that is neither 6 nor 7 characters nor the "0" default is
                ' treated as failing the check and removed.
                If strTemp <> UCase("0") Then
                    MsgBox("Security check failed!  ", MsgBoxStyle.Exclamation)
                    xSetting.DeleteSetting("V4", "Start", "SellerNum")
                    Application.Restart()
                End If
                'start 30 day trial if no vendor number in Reg.
                Me.Text = " 30 Day Trial"
                ' Sets blnTrial and enables or disables gbtContinue from the stored start date.
                ThirtyDaySecureTrial()
                lblStartNum.Text = "To enable the program" & vbCrLf & _
                                   "quote this number to Landerix Pictures - "
                lblNum.ForeColor = Color.Red
                ' Shows the program number in red for the user to quote when asking for an enable
                ' code.
                lblNum.Text = strProgNum
                txtVendorNum.Select()
        End Select


    End Sub
End Class
