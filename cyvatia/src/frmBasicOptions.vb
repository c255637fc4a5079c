''' <summary>
''' Shows the program's options (measurement system, size warning limits, waste percentage, minimum
''' charge, print-out settings and backup folder), loads them through xmlReg in Load, and writes
''' them back only when OK is confirmed. Load fills the controls and keeps three values that the
''' click handlers later update: the waste value in sngOldWaste, the header colour in lngColHead and
''' the backup path. gbtOk_Click then validates and saves them. If the waste percentage changed, it
''' also passes the old and new waste to DefaultWaste. OK and Cancel both set strClose before
''' calling Close, and FormClosing reads it. Other buttons hand database replacement and updating to
''' FreshV3, LoadSampleDB and an Update dialog.
''' </summary>
Public Class frmBasicOptions
    Private blnBackup As Boolean, strBackupPath As String = "", strClose As String = "", strSystem As String = ""
    Private strCol As String, strInvFont As String, sngOldWaste As Single
    Private colHead As Color, lngColHead As Long
    Private xOpt As New xmlReg(True)

    ''' <summary>
    ''' gbtCancel is the CancelButton but carries no DialogResult (see Load): this handler decides
    ''' whether to close.
    ''' </summary>
    Private Sub gbtCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtCancel.Click
        ' DefaultButton2 makes No the default answer, so pressing Enter keeps the form and its
        ' edits.
        If MsgBox("  Exit? (changed values not saved)    ", _
            vbYesNo + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question, _
            Nothing) = MsgBoxResult.No Then
            ' Answering No keeps the form open.
        Else
            ' strClose is set before Close so that FormClosing, which runs inside Close, sees a
            ' value other than "noClose" and lets the form shut.
            strClose = "okClose" : Me.Close()
        End If
    End Sub
    Private Sub gbtOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtOk.Click
        Dim xSaveReg As New xmlReg(True), mMessage As Integer

        ' Val yields 0 for empty text, for "0" and for text without leading digits (for example
        ' "abc"), so all three are rejected here and focus returns to the box.
        If Val(txtWarnX.Text) = 0 Then
            MsgBox("Size Warning dimension not given!")
            txtWarnX.Focus()
            Exit Sub
        End If
        If Val(txtWarnY.Text) = 0 Then
            MsgBox("Size Warning dimension not given!")
            txtWarnY.Focus()
            Exit Sub
        End If
        ' Waste is only checked for being non-blank here, because it is saved as text; CSng
        ' converts it further down when it is compared with the loaded value.
        If txtWaste.Text.Trim = "" Then
            MsgBox("Waste % not given!")
            txtWaste.Focus()
            Exit Sub
        End If

        ' Cancel returns before anything is written, so either every setting below is saved or
        ' none is.
        mMessage = MsgBox("  Save these settings?   ", MsgBoxStyle.OkCancel + MsgBoxStyle.Question)
        If mMessage = MsgBoxResult.Cancel Then Exit Sub

        If rdoInches.Checked = True Then
            strSystem = "Inches"
        ElseIf rdoCm.Checked = True Then
            strSystem = "Cm"
        Else
            ' If no radio button is checked (possible when the stored Measurement matched none of
            ' the Load cases), Mm is forced and saved.
            rdoMm.Checked = True
            strSystem = "Mm"
        End If
        xSaveReg.SaveSetting("User", "Options", "Measurement", strSystem)
        xSaveReg.SaveSetting("User", "Options", "WarnX", Val(txtWarnX.Text))
        xSaveReg.SaveSetting("User", "Options", "WarnY", Val(txtWarnY.Text))
        xSaveReg.SaveSetting("User", "Options", "Waste", txtWaste.Text)
        xSaveReg.SaveSetting("User", "Options", "MinCharge", txtMin.Text)
        ' CheckState is stored (unchecked 0, checked 1). Load reads it back into the Boolean
        ' Checked property with False as the default.
        xSaveReg.SaveSetting("User", "Options", "WholePounds", chkWholePounds.CheckState)

        If chkLetterhead.Checked = True Then
            xSaveReg.SaveSetting("User", "Options", "Letterhead", True)
        Else
            xSaveReg.SaveSetting("User", "Options", "Letterhead", False)
        End If

        xOpt.SaveSetting("User", "Options", "Footer", txtFooter.Text)
        ' lngColHead holds the ARGB value from Load, or from the last accepted colour dialog, so
        ' cancelling the dialog keeps the earlier colour.
        xSaveReg.SaveSetting("User", "Options", "HeaderCol", lngColHead)
        ' Only the font name is stored; Load always rebuilds the font at 10 point regular, so size
        ' and style picked in the font dialog are not kept.
        xSaveReg.SaveSetting("User", "Options", "InvFont", gbtFont.Font.Name)
        xSaveReg.SaveSetting("User", "Options", "PrintCopies", nudInv.Value)

        ' The label text itself is saved as the path. When the box is unchecked,
        ' chkBackup_CheckedChanged has put the prompt text there, and Load treats that exact text
        ' as "no path".
        xSaveReg.SaveSetting("V4", "Options", "Backup", lblBackup.Text)
        xSaveReg.SaveSetting("V4", "Options", "AutoBk", chkBackup.CheckState)
        xSaveReg.SaveSetting("User", "Options", "QuoteTitle", txtQuote.Text)

        ' Worked case: Load read 10, the user types 12, so 10 <> 12 and DefaultWaste receives 10
        ' and "12". An unchanged value skips the call.
        If sngOldWaste <> CSng(txtWaste.Text) Then DefaultWaste(sngOldWaste, txtWaste.Text)

        strClose = "okClose" : Me.Close()
    End Sub

    ' #### Form events  & colour etc.... ####
    Private Sub frmBasicOptions_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A close is cancelled only when strClose equals "noClose", and the field is then cleared
        ' so the next close attempt goes through.
        If strClose = "noClose" Then
            e.Cancel = True : strClose = "" : Exit Sub
        Else
            Exit Sub
        End If
    End Sub
    Private Sub frmBasicOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strCurSymb As String = ""

        ' CancelButton gives gbtCancel DialogResult.Cancel, which closes the form on Mono whatever the answer.
        gbtCancel.DialogResult = DialogResult.None
        TabPage1.BackColor = System.Drawing.ColorTranslator.FromOle(&HF8E4D8)
        TabPage2.BackColor = System.Drawing.ColorTranslator.FromOle(&HF8E4D8)
        TabPage3.BackColor = System.Drawing.ColorTranslator.FromOle(&HF8E4D8)
        TabPage4.BackColor = System.Drawing.ColorTranslator.FromOle(&HF8E4D8)
        nudInv.BackColor = System.Drawing.Color.White

        ' Each GetSetting call supplies the default used when the key is absent, for example 1016
        ' and 812 for the warning sizes.
        txtWarnX.Text = xOpt.GetSetting("User", "Options", "WarnX", "1016")
        txtWarnY.Text = xOpt.GetSetting("User", "Options", "WarnY", "812")
        txtWaste.Text = xOpt.GetSetting("User", "Options", "Waste", "10")
        ' The loaded waste is kept so gbtOk_Click can tell whether the user changed it.
        sngOldWaste = txtWaste.Text

        txtMin.Text = xOpt.GetSetting("User", "Options", "MinCharge", "0")
        ' CurrencySymbol fills strCurSymb by reference. The checkbox caption and two tooltips
        ' below use it.
        CurrencySymbol(strCurSymb)
        chkWholePounds.Text = "Whole " & strCurSymb & "'s"
        chkWholePounds.Checked = xOpt.GetSetting("User", "Options", "WholePounds", False)
        strSystem = xOpt.GetSetting("User", "Options", "Measurement", "Inches")
        ' Only the exact text "True" turns the letterhead on. Setting Checked also raises
        ' chkLetterhead_CheckedChanged, which disables the font button as well.
        If xOpt.GetSetting("User", "Options", "Letterhead", "False") = "True" Then
            chkLetterhead.Checked = True
            gbtCol.Enabled = False : pbx1.Enabled = False
        End If
        ' A stored value other than these three leaves every radio button unchecked.
        Select Case strSystem
            Case "Inches"
                rdoInches.Checked = True
            Case "Cm"
                rdoCm.Checked = True
            Case "Mm"
                rdoMm.Checked = True
        End Select

        txtFooter.Text = xOpt.GetSetting("User", "Options", "Footer", "Default")

        ' A missing key falls back to opaque blue. The value is kept as ARGB so FromArgb and
        ' ToArgb convert it back and forth unchanged.
        lngColHead = xOpt.GetSetting("User", "Options", "HeaderCol", Color.Blue.ToArgb)
        colHead = Color.FromArgb(lngColHead)
        pbx1.BackColor = colHead

        strInvFont = xOpt.GetSetting("User", "Options", "InvFont", "Arial")
        gbtFont.Font = New System.Drawing.Font(strInvFont, 10, FontStyle.Regular)
        nudInv.Value = CInt(xOpt.GetSetting("User", "Options", "PrintCopies", "1"))

        strBackupPath = xOpt.GetSetting("V4", "Options", "Backup", "Click here to set automatic backup path.")
        ' The prompt text doubles as the "not set" marker. Only a real path is shown in blue, and
        ' the last-backup date is shown only if V3.mdb exists in that folder.
        If strBackupPath <> "Click here to set automatic backup path." Then
            If System.IO.File.Exists(strBackupPath & "\V3.mdb") Then
                grpBackup.Text = "Last backed up - " & xOpt.GetSetting("V4", "Options", "LastBackup", "Not known.")
            End If
            lblBackup.Text = strBackupPath : lblBackup.ForeColor = Color.Blue
        End If

        blnBackup = xOpt.GetSetting("V4", "Options", "AutoBk", False)
        ' Changing Checked raises chkBackup_CheckedChanged. Unchecking resets the label to the
        ' prompt text, which overrides the path shown just above.
        If blnBackup = True Then chkBackup.Checked = True Else chkBackup.Checked = False

        txtQuote.Text = xOpt.GetSetting("User", "Options", "QuoteTitle", "Quotation")

        With ToolTip1
            .SetToolTip(GroupBox1, "Largest size Board/Glass stocked")
            .SetToolTip(txtWaste, "% of moulding wasted.")
            .SetToolTip(txtMin, "Minimum charge (in " & strCurSymb & "'s).")
            .SetToolTip(chkWholePounds, "Issue prices in whole " & strCurSymb & "'s." & vbCrLf & "(rounds price up.)")
            .SetToolTip(chkLetterhead, "Tick to use own printed letterhead.")
            .SetToolTip(grpCopies, "Sets the number of copies normally printed.")
            .SetToolTip(grpFooter, "Message at the bottom of Invoice/Quotes." & vbCrLf & "         (upto 115 characters/spaces)")
            .SetToolTip(gbtCol, "Sets colour of Address Header.")
            .SetToolTip(gbtFont, "Print-out address font - " & gbtFont.Font.Name)
            .SetToolTip(txtQuote, "Title for print-out. (max. 20 characters/spaces).")

            .SetToolTip(gbtUpdate, "Updates database from supplier's Excel file.")
            .SetToolTip(gbtSample, "Imports sample database and values." & vbCrLf & "Existing database is DELETED!")
            .SetToolTip(gbtNew, "Imports a new blank database." & vbCrLf & "Existing database is DELETED!")
            .SetToolTip(grpBackup, "Copies database and values files to a backup location when program is shutdown.")
        End With

        ' Forces the colour and font buttons to redraw after their fonts and enabled states were
        ' set.
        gbtCol.Refresh() : gbtFont.Refresh()
    End Sub
    Private Sub frmBasicOptions_Paint(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Runs on every repaint, passing the full width and the client display height.
        FormGraphics(Me, Me.Width, Me.DisplayRectangle.Height)
    End Sub
    Private Sub chkBackup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBackup.CheckedChanged
        If chkBackup.Checked = True Then
            lblBackup.Enabled = True
        Else
            ' Unchecking clears the group caption and label, so the path is lost on save unless
            ' the box is ticked again and a folder chosen.
            grpBackup.Text = "Backup"
            lblBackup.Enabled = False : lblBackup.Text = "Click here to set automatic backup path." : lblBackup.ForeColor = Color.Black
        End If
    End Sub
    Private Sub lblBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBackup.Click
        FolderBrowserDialog1 = New FolderBrowserDialog
        With FolderBrowserDialog1
            .RootFolder = Environment.SpecialFolder.MyComputer
            .ShowNewFolderButton = True
            .Description = "Set path for automatic backup."
        End With
        ' Cancel leaves strBackupPath and the label as they were.
        If FolderBrowserDialog1.ShowDialog() = DialogResult.Cancel Then
            Me.Cursor = Cursors.Default
            Exit Sub
        Else
            strBackupPath = FolderBrowserDialog1.SelectedPath
            lblBackup.ForeColor = Color.Blue
            lblBackup.Text = strBackupPath
        End If
    End Sub
    Private Sub txtMin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMin.KeyPress
        ' The four numeric boxes share the same key filter, which may modify or reject the key via
        ' e.
        NumbersNoPoint(e)
    End Sub
    Private Sub txtWaste_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtWaste.KeyPress
        NumbersNoPoint(e)
    End Sub
    Private Sub txtWarnX_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtWarnX.KeyPress
        NumbersNoPoint(e)
    End Sub
    Private Sub txtWarnY_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtWarnY.KeyPress
        NumbersNoPoint(e)
    End Sub
    Private Sub rdoInches_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoInches.CheckedChanged
        ' Each radio handler shows the selected unit in black and greys the other two.
        rdoInches.ForeColor = System.Drawing.Color.Black
        rdoCm.ForeColor = System.Drawing.Color.Gray
        rdoMm.ForeColor = System.Drawing.Color.Gray
    End Sub
    Private Sub rdoCm_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoCm.CheckedChanged
        rdoInches.ForeColor = System.Drawing.Color.Gray
        rdoCm.ForeColor = System.Drawing.Color.Black
        rdoMm.ForeColor = System.Drawing.Color.Gray
    End Sub
    Private Sub rdoMm_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoMm.CheckedChanged
        rdoInches.ForeColor = System.Drawing.Color.Gray
        rdoCm.ForeColor = System.Drawing.Color.Gray
        rdoMm.ForeColor = System.Drawing.Color.Black
    End Sub
    Private Sub gbtCol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtCol.Click
        ' On Cancel the colour, swatch and lngColHead stay unchanged.
        If ColorDialog1.ShowDialog = DialogResult.Cancel Then Exit Sub

        colHead = ColorDialog1.Color : pbx1.BackColor = colHead
        gbtCol.Refresh() : pbx1.Refresh()
        lngColHead = colHead.ToArgb
    End Sub
    Private Sub gbtFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtFont.Click
        ' Seeding the dialog with the current font makes it open on the face already chosen.
        FontDialog1.Font = gbtFont.Font
        If FontDialog1.ShowDialog = DialogResult.Cancel Then Exit Sub

        gbtFont.Font = FontDialog1.Font : gbtFont.Refresh()
        ' The tooltip set in Load shows the old font name, so it is rewritten here after a change.
        ToolTip1.SetToolTip(gbtFont, "Print-out address font - " & gbtFont.Font.Name)
    End Sub
    Private Sub chkLetterhead_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLetterhead.CheckedChanged
        If chkLetterhead.Checked = True Then
            ' With a printed letterhead, the header colour and address font controls are disabled;
            ' unticking enables them again.
            gbtCol.Enabled = False : pbx1.Enabled = False : gbtFont.Enabled = False
        Else
            gbtCol.Enabled = True : pbx1.Enabled = True : gbtFont.Enabled = True
        End If
    End Sub
    Private Sub TabControl1_DrawItem(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl1.DrawItem

        Dim g As Graphics = e.Graphics
        Dim p As TabPage = TabControl1.TabPages(e.Index)
        Dim font As Font = e.Font
        Dim bounds As Rectangle = TabControl1.GetTabRect(e.Index)

        Dim backgroundColor As New SolidBrush(Color.White)
        Dim textColor As New SolidBrush(Color.RoyalBlue)
        Dim sf As New StringFormat()
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center

        ' e.State is a flag set, so And with Selected is non-zero, and therefore True, only for
        ' the selected tab.
        If (e.State And DrawItemState.Selected) Then

            backgroundColor.Color = Color.RoyalBlue
            textColor.Color = Color.Yellow
            ' Inflate(2, 2) grows the selected tab by 2 pixels on every side, for example from
            ' 20x80 to 24x84.
            bounds.Inflate(2, 2)
        End If

        If TabControl1.Alignment = Windows.Forms.TabAlignment.Left Or TabControl1.Alignment = Windows.Forms.TabAlignment.Right Then
            Dim angle As Single = 90
            If TabControl1.Alignment = TabAlignment.Left Then
                angle = 270
            End If
            ' For side tabs the origin moves to the tab's centre and is rotated. Example: a left
            ' tab at (0,0) sized 20x80 has centre (10,40). After rotating 270 degrees the
            ' rectangle becomes (-40,-10) sized 80x20, so the text is laid out along the tab's
            ' length.
            Dim pt As PointF = New PointF(bounds.Left + (bounds.Width \ 2), bounds.Top + (bounds.Height \ 2))
            g.TranslateTransform(pt.X, pt.Y)
            g.RotateTransform(angle)
            bounds = New Rectangle(-(bounds.Height \ 2), -(bounds.Width \ 2), bounds.Height, bounds.Width)
        End If

        g.FillRectangle(backgroundColor, bounds)
        g.DrawString(p.Text, font, textColor, bounds, sf)
        ' The transform is reset so that later drawing with this Graphics is not rotated or
        ' shifted.
        g.ResetTransform()
        backgroundColor.Dispose()
        textColor.Dispose()
        sf.Dispose()
    End Sub
    Private Sub gbtNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtNew.Click
        Dim mMessage As Integer
        mMessage = MsgBox("Existing database file will be overwritten." & vbCrLf & _
                          "Continue?", _
                          MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2, " ! With Care !")
        ' The default button is Cancel, so only an explicit OK replaces the database.
        If mMessage = MsgBoxResult.Cancel Then Exit Sub
        ' The wait cursor is shown only while FreshV3 runs.
        Me.Cursor = Cursors.WaitCursor
        FreshV3()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub gbtFont_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        ToolTip1.SetToolTip(gbtFont, "Invoice font - " & gbtFont.Font.Name)
    End Sub
    Private Sub gbtSample_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtSample.Click
        ' Hands straight to LoadSampleDB; this handler asks no confirmation of its own, unlike
        ' gbtNew.
        LoadSampleDB()
    End Sub
    Private Sub gbtUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtUpdate.Click
        Dim ExUpdate As New Update
        With ExUpdate
            .StartPosition = FormStartPosition.CenterParent
            ' The dialog is modal and centred on this form. It is disposed explicitly because a
            ' form shown with ShowDialog is not disposed when it closes.
            .ShowDialog()
            .Dispose()
        End With
    End Sub
End Class
