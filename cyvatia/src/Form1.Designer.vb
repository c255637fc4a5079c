<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.txtFirstNum = New System.Windows.Forms.TextBox
        Me.txtRetail = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.mnuFile = New System.Windows.Forms.MenuItem
        Me.mnuSettings = New System.Windows.Forms.MenuItem
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.cboCalc = New System.Windows.Forms.ComboBox
        Me.grpPrice = New System.Windows.Forms.GroupBox
        Me.gbtClear = New GradedButton.GradedButton
        Me.gbtCalc = New GradedButton.GradedButton
        Me.grpWhatIf = New System.Windows.Forms.GroupBox
        Me.gbtWhatIf = New GradedButton.GradedButton
        Me.gbtReset = New GradedButton.GradedButton
        Me.gbtReturn = New GradedButton.GradedButton
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtSize2 = New System.Windows.Forms.TextBox
        Me.txtSize1 = New System.Windows.Forms.TextBox
        Me.txtWidth = New System.Windows.Forms.TextBox
        Me.txtLength = New System.Windows.Forms.TextBox
        Me.gbtDone = New GradedButton.GradedButton
        Me.grpPrice.SuspendLayout()
        Me.grpWhatIf.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtFirstNum
        '
        Me.txtFirstNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirstNum.Location = New System.Drawing.Point(16, 72)
        Me.txtFirstNum.MaxLength = 6
        Me.txtFirstNum.Name = "txtFirstNum"
        Me.txtFirstNum.Size = New System.Drawing.Size(88, 29)
        Me.txtFirstNum.TabIndex = 0
        '
        'txtRetail
        '
        Me.txtRetail.BackColor = System.Drawing.Color.White
        Me.txtRetail.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRetail.ForeColor = System.Drawing.Color.DarkRed
        Me.txtRetail.Location = New System.Drawing.Point(160, 72)
        Me.txtRetail.Name = "txtRetail"
        Me.txtRetail.ReadOnly = True
        Me.txtRetail.Size = New System.Drawing.Size(96, 31)
        Me.txtRetail.TabIndex = 1
        Me.txtRetail.TabStop = False
        Me.txtRetail.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(119, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "net wholesale (£.p)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(143, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(131, 16)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Retail (inc. VAT)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(120, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 24)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "="
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile})
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuSettings, Me.mnuExit})
        Me.mnuFile.Text = "&File"
        '
        'mnuSettings
        '
        Me.mnuSettings.Index = 0
        Me.mnuSettings.Text = "&Settings"
        '
        'mnuExit
        '
        Me.mnuExit.Index = 1
        Me.mnuExit.Text = "E&xit"
        '
        'cboCalc
        '
        Me.cboCalc.BackColor = System.Drawing.Color.CadetBlue
        Me.cboCalc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCalc.ForeColor = System.Drawing.Color.Yellow
        Me.cboCalc.Location = New System.Drawing.Point(16, 24)
        Me.cboCalc.MaxDropDownItems = 10
        Me.cboCalc.Name = "cboCalc"
        Me.cboCalc.Size = New System.Drawing.Size(256, 24)
        Me.cboCalc.TabIndex = 8
        Me.cboCalc.Text = "Choose a calculation to perform."
        '
        'grpPrice
        '
        Me.grpPrice.Controls.Add(Me.gbtClear)
        Me.grpPrice.Controls.Add(Me.gbtCalc)
        Me.grpPrice.Controls.Add(Me.txtFirstNum)
        Me.grpPrice.Controls.Add(Me.txtRetail)
        Me.grpPrice.Controls.Add(Me.Label3)
        Me.grpPrice.Controls.Add(Me.Label1)
        Me.grpPrice.Controls.Add(Me.Label2)
        Me.grpPrice.Controls.Add(Me.cboCalc)
        Me.grpPrice.Location = New System.Drawing.Point(24, 16)
        Me.grpPrice.Name = "grpPrice"
        Me.grpPrice.Size = New System.Drawing.Size(280, 152)
        Me.grpPrice.TabIndex = 2
        Me.grpPrice.TabStop = False
        '
        'gbtClear
        '
        Me.gbtClear.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtClear.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtClear.Location = New System.Drawing.Point(26, 112)
        Me.gbtClear.Name = "gbtClear"
        Me.gbtClear.Size = New System.Drawing.Size(64, 24)
        Me.gbtClear.TabIndex = 10
        Me.gbtClear.Text = "Reset"
        Me.gbtClear.UseVisualStyleBackColor = True
        '
        'gbtCalc
        '
        Me.gbtCalc.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtCalc.ForeColor = System.Drawing.Color.Maroon
        Me.gbtCalc.Location = New System.Drawing.Point(171, 112)
        Me.gbtCalc.Name = "gbtCalc"
        Me.gbtCalc.Size = New System.Drawing.Size(85, 32)
        Me.gbtCalc.TabIndex = 9
        Me.gbtCalc.Text = "Calculate"
        Me.gbtCalc.UseVisualStyleBackColor = True
        '
        'grpWhatIf
        '
        Me.grpWhatIf.Controls.Add(Me.gbtWhatIf)
        Me.grpWhatIf.Controls.Add(Me.gbtReset)
        Me.grpWhatIf.Controls.Add(Me.gbtReturn)
        Me.grpWhatIf.Controls.Add(Me.Label7)
        Me.grpWhatIf.Controls.Add(Me.Label6)
        Me.grpWhatIf.Controls.Add(Me.Label5)
        Me.grpWhatIf.Controls.Add(Me.Label4)
        Me.grpWhatIf.Controls.Add(Me.txtSize2)
        Me.grpWhatIf.Controls.Add(Me.txtSize1)
        Me.grpWhatIf.Controls.Add(Me.txtWidth)
        Me.grpWhatIf.Controls.Add(Me.txtLength)
        Me.grpWhatIf.Location = New System.Drawing.Point(24, 25)
        Me.grpWhatIf.Name = "grpWhatIf"
        Me.grpWhatIf.Size = New System.Drawing.Size(271, 150)
        Me.grpWhatIf.TabIndex = 5
        Me.grpWhatIf.TabStop = False
        Me.grpWhatIf.Text = "Dimensions from moulding length"
        Me.grpWhatIf.Visible = False
        '
        'gbtWhatIf
        '
        Me.gbtWhatIf.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtWhatIf.ForeColor = System.Drawing.Color.Black
        Me.gbtWhatIf.Location = New System.Drawing.Point(196, 42)
        Me.gbtWhatIf.Name = "gbtWhatIf"
        Me.gbtWhatIf.Size = New System.Drawing.Size(60, 20)
        Me.gbtWhatIf.TabIndex = 13
        Me.gbtWhatIf.Text = "Calculate"
        Me.gbtWhatIf.UseVisualStyleBackColor = True
        '
        'gbtReset
        '
        Me.gbtReset.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtReset.ForeColor = System.Drawing.Color.Black
        Me.gbtReset.Location = New System.Drawing.Point(196, 71)
        Me.gbtReset.Name = "gbtReset"
        Me.gbtReset.Size = New System.Drawing.Size(60, 20)
        Me.gbtReset.TabIndex = 12
        Me.gbtReset.Text = "Reset"
        Me.gbtReset.UseVisualStyleBackColor = True
        '
        'gbtReturn
        '
        Me.gbtReturn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtReturn.ForeColor = System.Drawing.Color.Black
        Me.gbtReturn.Location = New System.Drawing.Point(196, 116)
        Me.gbtReturn.Name = "gbtReturn"
        Me.gbtReturn.Size = New System.Drawing.Size(60, 24)
        Me.gbtReturn.TabIndex = 11
        Me.gbtReturn.Text = "Return"
        Me.gbtReturn.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(121, 79)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(49, 13)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "= Y (Mm)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(29, 79)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(49, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "X ? (Mm)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(109, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Width (Mm)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(22, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Length (Mt.)"
        '
        'txtSize2
        '
        Me.txtSize2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSize2.ForeColor = System.Drawing.Color.DarkRed
        Me.txtSize2.Location = New System.Drawing.Point(112, 95)
        Me.txtSize2.MaxLength = 6
        Me.txtSize2.Name = "txtSize2"
        Me.txtSize2.ReadOnly = True
        Me.txtSize2.Size = New System.Drawing.Size(70, 26)
        Me.txtSize2.TabIndex = 3
        '
        'txtSize1
        '
        Me.txtSize1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSize1.Location = New System.Drawing.Point(16, 95)
        Me.txtSize1.MaxLength = 6
        Me.txtSize1.Name = "txtSize1"
        Me.txtSize1.Size = New System.Drawing.Size(70, 26)
        Me.txtSize1.TabIndex = 2
        '
        'txtWidth
        '
        Me.txtWidth.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWidth.Location = New System.Drawing.Point(112, 39)
        Me.txtWidth.MaxLength = 6
        Me.txtWidth.Name = "txtWidth"
        Me.txtWidth.Size = New System.Drawing.Size(52, 26)
        Me.txtWidth.TabIndex = 1
        '
        'txtLength
        '
        Me.txtLength.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLength.Location = New System.Drawing.Point(16, 39)
        Me.txtLength.MaxLength = 6
        Me.txtLength.Name = "txtLength"
        Me.txtLength.Size = New System.Drawing.Size(70, 26)
        Me.txtLength.TabIndex = 0
        '
        'gbtDone
        '
        Me.gbtDone.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.gbtDone.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtDone.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtDone.Location = New System.Drawing.Point(216, 181)
        Me.gbtDone.Name = "gbtDone"
        Me.gbtDone.Size = New System.Drawing.Size(64, 24)
        Me.gbtDone.TabIndex = 6
        Me.gbtDone.Text = "Done"
        Me.gbtDone.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AcceptButton = Me.gbtCalc
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.CancelButton = Me.gbtDone
        Me.ClientSize = New System.Drawing.Size(385, 250)
        Me.Controls.Add(Me.grpWhatIf)
        Me.Controls.Add(Me.gbtDone)
        Me.Controls.Add(Me.grpPrice)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Calculator"
        Me.grpPrice.ResumeLayout(False)
        Me.grpPrice.PerformLayout()
        Me.grpWhatIf.ResumeLayout(False)
        Me.grpWhatIf.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtRetail As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSettings As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents cboCalc As System.Windows.Forms.ComboBox
    Friend WithEvents txtFirstNum As System.Windows.Forms.TextBox
    Friend WithEvents grpPrice As System.Windows.Forms.GroupBox
    Friend WithEvents grpWhatIf As System.Windows.Forms.GroupBox
    Friend WithEvents txtLength As System.Windows.Forms.TextBox
    Friend WithEvents txtSize2 As System.Windows.Forms.TextBox
    Friend WithEvents txtSize1 As System.Windows.Forms.TextBox
    Friend WithEvents txtWidth As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents gbtReturn As GradedButton.GradedButton
    Friend WithEvents gbtReset As GradedButton.GradedButton
    Friend WithEvents gbtWhatIf As GradedButton.GradedButton
    Friend WithEvents gbtCalc As GradedButton.GradedButton
    Friend WithEvents gbtClear As GradedButton.GradedButton
    Friend WithEvents gbtDone As GradedButton.GradedButton
End Class
