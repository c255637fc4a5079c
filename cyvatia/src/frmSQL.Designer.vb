<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSQL
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents cboSQL As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSQL As System.Windows.Forms.TextBox
    Friend WithEvents lblSQL As System.Windows.Forms.Label
    Friend WithEvents calSQL As System.Windows.Forms.MonthCalendar
    Friend WithEvents gbtCancel As GradedButton.GradedButton
    Friend WithEvents gbtOk As GradedButton.GradedButton
    Friend WithEvents cboSearch As System.Windows.Forms.ComboBox
    Friend WithEvents gbtSuppNum As GradedButton.GradedButton
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSQL))
        Me.cboSQL = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtSQL = New System.Windows.Forms.TextBox
        Me.lblSQL = New System.Windows.Forms.Label
        Me.calSQL = New System.Windows.Forms.MonthCalendar
        Me.gbtCancel = New GradedButton.GradedButton
        Me.gbtOk = New GradedButton.GradedButton
        Me.gbtSuppNum = New GradedButton.GradedButton
        Me.cboSearch = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'cboSQL
        '
        Me.cboSQL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSQL.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSQL.Location = New System.Drawing.Point(163, 32)
        Me.cboSQL.Name = "cboSQL"
        Me.cboSQL.Size = New System.Drawing.Size(192, 25)
        Me.cboSQL.TabIndex = 1
        Me.cboSQL.TabStop = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(25, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(115, 28)
        Me.Label1.TabIndex = 5
        Me.Label1.Tag = "1"
        Me.Label1.Text = "Find Records by "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSQL
        '
        Me.txtSQL.BackColor = System.Drawing.Color.Khaki
        Me.txtSQL.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSQL.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSQL.Location = New System.Drawing.Point(163, 80)
        Me.txtSQL.Name = "txtSQL"
        Me.txtSQL.Size = New System.Drawing.Size(192, 25)
        Me.txtSQL.TabIndex = 6
        '
        'lblSQL
        '
        Me.lblSQL.AutoEllipsis = True
        Me.lblSQL.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSQL.Location = New System.Drawing.Point(28, 80)
        Me.lblSQL.Name = "lblSQL"
        Me.lblSQL.Size = New System.Drawing.Size(103, 37)
        Me.lblSQL.TabIndex = 7
        Me.lblSQL.Tag = "1"
        '
        'calSQL
        '
        Me.calSQL.Location = New System.Drawing.Point(111, 80)
        Me.calSQL.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.calSQL.Name = "calSQL"
        Me.calSQL.TabIndex = 9
        Me.calSQL.Visible = False
        '
        'gbtCancel
        '
        Me.gbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.gbtCancel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtCancel.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtCancel.Location = New System.Drawing.Point(202, 233)
        Me.gbtCancel.Name = "gbtCancel"
        Me.gbtCancel.Size = New System.Drawing.Size(76, 28)
        Me.gbtCancel.TabIndex = 12
        Me.gbtCancel.TabStop = False
        Me.gbtCancel.Text = "Cancel"
        Me.gbtCancel.UseVisualStyleBackColor = True
        '
        'gbtOk
        '
        Me.gbtOk.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtOk.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtOk.Location = New System.Drawing.Point(286, 233)
        Me.gbtOk.Name = "gbtOk"
        Me.gbtOk.Size = New System.Drawing.Size(76, 28)
        Me.gbtOk.TabIndex = 13
        Me.gbtOk.TabStop = False
        Me.gbtOk.Text = "OK"
        Me.gbtOk.UseVisualStyleBackColor = True
        '
        'gbtSuppNum
        '
        Me.gbtSuppNum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtSuppNum.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtSuppNum.Location = New System.Drawing.Point(137, 80)
        Me.gbtSuppNum.Name = "gbtSuppNum"
        Me.gbtSuppNum.Size = New System.Drawing.Size(19, 28)
        Me.gbtSuppNum.TabIndex = 14
        Me.gbtSuppNum.Text = "S"
        Me.gbtSuppNum.UseVisualStyleBackColor = True
        Me.gbtSuppNum.Visible = False
        '
        'cboSearch
        '
        Me.cboSearch.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboSearch.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboSearch.BackColor = System.Drawing.Color.Khaki
        Me.cboSearch.DropDownHeight = 100
        Me.cboSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSearch.IntegralHeight = False
        Me.cboSearch.Location = New System.Drawing.Point(137, 80)
        Me.cboSearch.MaxDropDownItems = 15
        Me.cboSearch.Name = "cboSearch"
        Me.cboSearch.Size = New System.Drawing.Size(225, 24)
        Me.cboSearch.TabIndex = 15
        Me.cboSearch.Visible = False
        '
        'frmSQL
        '
        Me.AcceptButton = Me.gbtOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.CancelButton = Me.gbtCancel
        Me.ClientSize = New System.Drawing.Size(391, 297)
        Me.Controls.Add(Me.cboSearch)
        Me.Controls.Add(Me.gbtSuppNum)
        Me.Controls.Add(Me.calSQL)
        Me.Controls.Add(Me.lblSQL)
        Me.Controls.Add(Me.txtSQL)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboSQL)
        Me.Controls.Add(Me.gbtCancel)
        Me.Controls.Add(Me.gbtOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSQL"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Retrieve Records"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
