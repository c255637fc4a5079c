<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBasicOptions
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBasicOptions))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.chkWholePounds = New System.Windows.Forms.CheckBox()
        Me.lblWaste = New System.Windows.Forms.Label()
        Me.txtMin = New System.Windows.Forms.TextBox()
        Me.lblMin = New System.Windows.Forms.Label()
        Me.txtWaste = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.gbtUpdate = New GradedButton.GradedButton()
        Me.gbtSample = New GradedButton.GradedButton()
        Me.gbtNew = New GradedButton.GradedButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblX = New System.Windows.Forms.Label()
        Me.txtWarnY = New System.Windows.Forms.TextBox()
        Me.txtWarnX = New System.Windows.Forms.TextBox()
        Me.grpMeasurement = New System.Windows.Forms.GroupBox()
        Me.rdoInches = New System.Windows.Forms.RadioButton()
        Me.rdoMm = New System.Windows.Forms.RadioButton()
        Me.rdoCm = New System.Windows.Forms.RadioButton()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.grpBackup = New System.Windows.Forms.GroupBox()
        Me.lblBackup = New System.Windows.Forms.Label()
        Me.chkBackup = New System.Windows.Forms.CheckBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.lblQuote = New System.Windows.Forms.Label()
        Me.txtQuote = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.gbtFont = New GradedButton.GradedButton()
        Me.gbtCol = New GradedButton.GradedButton()
        Me.pbx1 = New System.Windows.Forms.PictureBox()
        Me.chkLetterhead = New System.Windows.Forms.CheckBox()
        Me.grpFooter = New System.Windows.Forms.GroupBox()
        Me.txtFooter = New System.Windows.Forms.TextBox()
        Me.grpCopies = New System.Windows.Forms.GroupBox()
        Me.nudInv = New System.Windows.Forms.NumericUpDown()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.gbtOk = New GradedButton.GradedButton()
        Me.gbtCancel = New GradedButton.GradedButton()
        Me.TabControl1.SuspendLayout
        Me.TabPage1.SuspendLayout
        Me.GroupBox3.SuspendLayout
        Me.GroupBox2.SuspendLayout
        Me.GroupBox5.SuspendLayout
        Me.TabPage2.SuspendLayout
        Me.GroupBox1.SuspendLayout
        Me.grpMeasurement.SuspendLayout
        Me.TabPage3.SuspendLayout
        Me.grpBackup.SuspendLayout
        Me.TabPage4.SuspendLayout
        Me.GroupBox4.SuspendLayout
        CType(Me.pbx1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.grpFooter.SuspendLayout
        Me.grpCopies.SuspendLayout
        CType(Me.nudInv,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TabControl1.HotTrack = true
        Me.TabControl1.Location = New System.Drawing.Point(24, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(334, 242)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(326, 216)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Options"
        Me.TabPage1.UseVisualStyleBackColor = true
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkWholePounds)
        Me.GroupBox3.Controls.Add(Me.lblWaste)
        Me.GroupBox3.Controls.Add(Me.txtMin)
        Me.GroupBox3.Controls.Add(Me.lblMin)
        Me.GroupBox3.Controls.Add(Me.txtWaste)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(176, 24)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(124, 171)
        Me.GroupBox3.TabIndex = 28
        Me.GroupBox3.TabStop = false
        Me.GroupBox3.Text = "Misc."
        '
        'chkWholePounds
        '
        Me.chkWholePounds.AutoSize = true
        Me.chkWholePounds.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkWholePounds.ForeColor = System.Drawing.Color.Black
        Me.chkWholePounds.Location = New System.Drawing.Point(32, 80)
        Me.chkWholePounds.Name = "chkWholePounds"
        Me.chkWholePounds.Size = New System.Drawing.Size(76, 17)
        Me.chkWholePounds.TabIndex = 4
        Me.chkWholePounds.Text = " Whole £'s"
        Me.chkWholePounds.UseVisualStyleBackColor = true
        '
        'lblWaste
        '
        Me.lblWaste.AutoSize = true
        Me.lblWaste.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblWaste.Location = New System.Drawing.Point(29, 119)
        Me.lblWaste.Name = "lblWaste"
        Me.lblWaste.Size = New System.Drawing.Size(83, 13)
        Me.lblWaste.TabIndex = 3
        Me.lblWaste.Text = "Default Waste%"
        '
        'txtMin
        '
        Me.txtMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtMin.Location = New System.Drawing.Point(39, 43)
        Me.txtMin.MaxLength = 6
        Me.txtMin.Name = "txtMin"
        Me.txtMin.Size = New System.Drawing.Size(46, 20)
        Me.txtMin.TabIndex = 4
        '
        'lblMin
        '
        Me.lblMin.AutoSize = true
        Me.lblMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblMin.Location = New System.Drawing.Point(26, 26)
        Me.lblMin.Name = "lblMin"
        Me.lblMin.Size = New System.Drawing.Size(85, 13)
        Me.lblMin.TabIndex = 5
        Me.lblMin.Text = "Minimum Charge"
        '
        'txtWaste
        '
        Me.txtWaste.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtWaste.Location = New System.Drawing.Point(39, 136)
        Me.txtWaste.MaxLength = 6
        Me.txtWaste.Name = "txtWaste"
        Me.txtWaste.Size = New System.Drawing.Size(57, 20)
        Me.txtWaste.TabIndex = 2
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.GroupBox5)
        Me.GroupBox2.Controls.Add(Me.gbtSample)
        Me.GroupBox2.Controls.Add(Me.gbtNew)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(22, 24)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(148, 171)
        Me.GroupBox2.TabIndex = 27
        Me.GroupBox2.TabStop = false
        Me.GroupBox2.Text = "Database"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.gbtUpdate)
        Me.GroupBox5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(12, 26)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox5.Size = New System.Drawing.Size(125, 59)
        Me.GroupBox5.TabIndex = 23
        Me.GroupBox5.TabStop = false
        Me.GroupBox5.Text = "Bulk update from file"
        '
        'gbtUpdate
        '
        Me.gbtUpdate.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.gbtUpdate.ForeColor = System.Drawing.Color.Black
        Me.gbtUpdate.Location = New System.Drawing.Point(33, 32)
        Me.gbtUpdate.Margin = New System.Windows.Forms.Padding(2)
        Me.gbtUpdate.Name = "gbtUpdate"
        Me.gbtUpdate.Size = New System.Drawing.Size(58, 23)
        Me.gbtUpdate.TabIndex = 0
        Me.gbtUpdate.Text = "OK"
        Me.gbtUpdate.UseVisualStyleBackColor = true
        '
        'gbtSample
        '
        Me.gbtSample.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.gbtSample.ForeColor = System.Drawing.Color.Black
        Me.gbtSample.Location = New System.Drawing.Point(82, 122)
        Me.gbtSample.Margin = New System.Windows.Forms.Padding(2)
        Me.gbtSample.Name = "gbtSample"
        Me.gbtSample.Size = New System.Drawing.Size(51, 24)
        Me.gbtSample.TabIndex = 22
        Me.gbtSample.Text = "Sample"
        Me.gbtSample.UseVisualStyleBackColor = true
        '
        'gbtNew
        '
        Me.gbtNew.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.gbtNew.ForeColor = System.Drawing.Color.Black
        Me.gbtNew.Location = New System.Drawing.Point(8, 122)
        Me.gbtNew.Name = "gbtNew"
        Me.gbtNew.Size = New System.Drawing.Size(51, 24)
        Me.gbtNew.TabIndex = 21
        Me.gbtNew.Text = "New"
        Me.gbtNew.UseVisualStyleBackColor = true
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 7!)
        Me.Label2.Location = New System.Drawing.Point(0, 99)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(148, 20)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "Import new/sample Database"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Controls.Add(Me.grpMeasurement)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(326, 216)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Sizing"
        Me.TabPage2.UseVisualStyleBackColor = true
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblX)
        Me.GroupBox1.Controls.Add(Me.txtWarnY)
        Me.GroupBox1.Controls.Add(Me.txtWarnX)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(51, 124)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(202, 56)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = false
        Me.GroupBox1.Text = "Size Warning (Mm.)"
        '
        'lblX
        '
        Me.lblX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblX.Location = New System.Drawing.Point(90, 24)
        Me.lblX.Name = "lblX"
        Me.lblX.Size = New System.Drawing.Size(24, 16)
        Me.lblX.TabIndex = 2
        Me.lblX.Text = "X"
        Me.lblX.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtWarnY
        '
        Me.txtWarnY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtWarnY.Location = New System.Drawing.Point(126, 23)
        Me.txtWarnY.MaxLength = 4
        Me.txtWarnY.Name = "txtWarnY"
        Me.txtWarnY.Size = New System.Drawing.Size(56, 20)
        Me.txtWarnY.TabIndex = 1
        '
        'txtWarnX
        '
        Me.txtWarnX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtWarnX.Location = New System.Drawing.Point(18, 24)
        Me.txtWarnX.MaxLength = 4
        Me.txtWarnX.Name = "txtWarnX"
        Me.txtWarnX.Size = New System.Drawing.Size(56, 20)
        Me.txtWarnX.TabIndex = 0
        '
        'grpMeasurement
        '
        Me.grpMeasurement.Controls.Add(Me.rdoInches)
        Me.grpMeasurement.Controls.Add(Me.rdoMm)
        Me.grpMeasurement.Controls.Add(Me.rdoCm)
        Me.grpMeasurement.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.grpMeasurement.Location = New System.Drawing.Point(51, 31)
        Me.grpMeasurement.Name = "grpMeasurement"
        Me.grpMeasurement.Size = New System.Drawing.Size(202, 64)
        Me.grpMeasurement.TabIndex = 5
        Me.grpMeasurement.TabStop = false
        Me.grpMeasurement.Text = "Default measurement system"
        '
        'rdoInches
        '
        Me.rdoInches.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.rdoInches.Location = New System.Drawing.Point(18, 24)
        Me.rdoInches.Name = "rdoInches"
        Me.rdoInches.Size = New System.Drawing.Size(64, 24)
        Me.rdoInches.TabIndex = 0
        Me.rdoInches.Text = "Inches"
        '
        'rdoMm
        '
        Me.rdoMm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.rdoMm.Location = New System.Drawing.Point(148, 24)
        Me.rdoMm.Name = "rdoMm"
        Me.rdoMm.Size = New System.Drawing.Size(48, 24)
        Me.rdoMm.TabIndex = 2
        Me.rdoMm.Text = "Mm."
        '
        'rdoCm
        '
        Me.rdoCm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.rdoCm.Location = New System.Drawing.Point(93, 24)
        Me.rdoCm.Name = "rdoCm"
        Me.rdoCm.Size = New System.Drawing.Size(48, 24)
        Me.rdoCm.TabIndex = 1
        Me.rdoCm.Text = "Cm."
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.grpBackup)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(326, 216)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Backup"
        Me.TabPage3.UseVisualStyleBackColor = true
        '
        'grpBackup
        '
        Me.grpBackup.Controls.Add(Me.lblBackup)
        Me.grpBackup.Controls.Add(Me.chkBackup)
        Me.grpBackup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.grpBackup.Location = New System.Drawing.Point(18, 50)
        Me.grpBackup.Name = "grpBackup"
        Me.grpBackup.Size = New System.Drawing.Size(280, 116)
        Me.grpBackup.TabIndex = 3
        Me.grpBackup.TabStop = false
        Me.grpBackup.Text = "Backup"
        '
        'lblBackup
        '
        Me.lblBackup.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBackup.Enabled = false
        Me.lblBackup.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblBackup.Location = New System.Drawing.Point(16, 66)
        Me.lblBackup.Name = "lblBackup"
        Me.lblBackup.Size = New System.Drawing.Size(248, 32)
        Me.lblBackup.TabIndex = 2
        Me.lblBackup.Text = "Click here to set automatic backup path."
        Me.lblBackup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkBackup
        '
        Me.chkBackup.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkBackup.Location = New System.Drawing.Point(54, 30)
        Me.chkBackup.Name = "chkBackup"
        Me.chkBackup.Size = New System.Drawing.Size(168, 16)
        Me.chkBackup.TabIndex = 1
        Me.chkBackup.Text = "Use automatic backup"
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.Transparent
        Me.TabPage4.Controls.Add(Me.lblQuote)
        Me.TabPage4.Controls.Add(Me.txtQuote)
        Me.TabPage4.Controls.Add(Me.GroupBox4)
        Me.TabPage4.Controls.Add(Me.grpFooter)
        Me.TabPage4.Controls.Add(Me.grpCopies)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(326, 216)
        Me.TabPage4.TabIndex = 4
        Me.TabPage4.Text = "Print "
        Me.TabPage4.UseVisualStyleBackColor = true
        '
        'lblQuote
        '
        Me.lblQuote.AutoSize = true
        Me.lblQuote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblQuote.Location = New System.Drawing.Point(24, 103)
        Me.lblQuote.Name = "lblQuote"
        Me.lblQuote.Size = New System.Drawing.Size(47, 13)
        Me.lblQuote.TabIndex = 13
        Me.lblQuote.Text = "Print title"
        '
        'txtQuote
        '
        Me.txtQuote.Location = New System.Drawing.Point(24, 124)
        Me.txtQuote.MaxLength = 20
        Me.txtQuote.Name = "txtQuote"
        Me.txtQuote.Size = New System.Drawing.Size(256, 20)
        Me.txtQuote.TabIndex = 12
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.gbtFont)
        Me.GroupBox4.Controls.Add(Me.gbtCol)
        Me.GroupBox4.Controls.Add(Me.pbx1)
        Me.GroupBox4.Controls.Add(Me.chkLetterhead)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(16, 16)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(160, 77)
        Me.GroupBox4.TabIndex = 9
        Me.GroupBox4.TabStop = false
        Me.GroupBox4.Text = "Invoice address style"
        '
        'gbtFont
        '
        Me.gbtFont.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.gbtFont.Location = New System.Drawing.Point(98, 21)
        Me.gbtFont.Name = "gbtFont"
        Me.gbtFont.Size = New System.Drawing.Size(56, 24)
        Me.gbtFont.TabIndex = 11
        Me.gbtFont.Text = "Font"
        Me.gbtFont.UseVisualStyleBackColor = true
        '
        'gbtCol
        '
        Me.gbtCol.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.gbtCol.ForeColor = System.Drawing.Color.Black
        Me.gbtCol.Location = New System.Drawing.Point(36, 21)
        Me.gbtCol.Name = "gbtCol"
        Me.gbtCol.Size = New System.Drawing.Size(56, 24)
        Me.gbtCol.TabIndex = 10
        Me.gbtCol.Text = "Colour"
        Me.gbtCol.UseVisualStyleBackColor = true
        '
        'pbx1
        '
        Me.pbx1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pbx1.Location = New System.Drawing.Point(6, 21)
        Me.pbx1.Name = "pbx1"
        Me.pbx1.Size = New System.Drawing.Size(16, 24)
        Me.pbx1.TabIndex = 9
        Me.pbx1.TabStop = false
        '
        'chkLetterhead
        '
        Me.chkLetterhead.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkLetterhead.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkLetterhead.ForeColor = System.Drawing.Color.MediumBlue
        Me.chkLetterhead.Location = New System.Drawing.Point(8, 54)
        Me.chkLetterhead.Name = "chkLetterhead"
        Me.chkLetterhead.Size = New System.Drawing.Size(136, 16)
        Me.chkLetterhead.TabIndex = 5
        Me.chkLetterhead.Text = "Use own Letterhead"
        '
        'grpFooter
        '
        Me.grpFooter.Controls.Add(Me.txtFooter)
        Me.grpFooter.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.grpFooter.Location = New System.Drawing.Point(16, 154)
        Me.grpFooter.Name = "grpFooter"
        Me.grpFooter.Size = New System.Drawing.Size(272, 48)
        Me.grpFooter.TabIndex = 6
        Me.grpFooter.TabStop = false
        Me.grpFooter.Text = "Footer message"
        '
        'txtFooter
        '
        Me.txtFooter.Location = New System.Drawing.Point(8, 16)
        Me.txtFooter.MaxLength = 115
        Me.txtFooter.Name = "txtFooter"
        Me.txtFooter.Size = New System.Drawing.Size(256, 20)
        Me.txtFooter.TabIndex = 0
        Me.txtFooter.Text = "Default"
        '
        'grpCopies
        '
        Me.grpCopies.Controls.Add(Me.nudInv)
        Me.grpCopies.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.grpCopies.Location = New System.Drawing.Point(200, 16)
        Me.grpCopies.Name = "grpCopies"
        Me.grpCopies.Size = New System.Drawing.Size(88, 56)
        Me.grpCopies.TabIndex = 3
        Me.grpCopies.TabStop = false
        Me.grpCopies.Text = "Print copies"
        '
        'nudInv
        '
        Me.nudInv.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.nudInv.Location = New System.Drawing.Point(16, 24)
        Me.nudInv.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudInv.Name = "nudInv"
        Me.nudInv.ReadOnly = true
        Me.nudInv.Size = New System.Drawing.Size(48, 21)
        Me.nudInv.TabIndex = 0
        Me.nudInv.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudInv.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'FontDialog1
        '
        Me.FontDialog1.AllowVerticalFonts = false
        Me.FontDialog1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.FontDialog1.ScriptsOnly = true
        Me.FontDialog1.ShowEffects = false
        '
        'ColorDialog1
        '
        Me.ColorDialog1.AnyColor = true
        Me.ColorDialog1.Color = System.Drawing.Color.SteelBlue
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.BackColor = System.Drawing.Color.FloralWhite
        Me.ToolTip1.ForeColor = System.Drawing.Color.Maroon
        Me.ToolTip1.InitialDelay = 300
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'gbtOk
        '
        Me.gbtOk.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.gbtOk.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtOk.Location = New System.Drawing.Point(376, 207)
        Me.gbtOk.Name = "gbtOk"
        Me.gbtOk.Size = New System.Drawing.Size(56, 32)
        Me.gbtOk.TabIndex = 17
        Me.gbtOk.Text = "Save"
        Me.gbtOk.UseVisualStyleBackColor = true
        '
        'gbtCancel
        '
        Me.gbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.gbtCancel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.gbtCancel.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtCancel.Location = New System.Drawing.Point(376, 160)
        Me.gbtCancel.Name = "gbtCancel"
        Me.gbtCancel.Size = New System.Drawing.Size(56, 24)
        Me.gbtCancel.TabIndex = 18
        Me.gbtCancel.Text = "Cancel"
        Me.gbtCancel.UseVisualStyleBackColor = true
        '
        'frmBasicOptions
        '
        Me.AcceptButton = Me.gbtOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = true
        Me.CancelButton = Me.gbtCancel
        Me.ClientSize = New System.Drawing.Size(448, 276)
        Me.Controls.Add(Me.gbtCancel)
        Me.Controls.Add(Me.gbtOk)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.MaximizeBox = false
        Me.Name = "frmBasicOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Options"
        Me.TabControl1.ResumeLayout(false)
        Me.TabPage1.ResumeLayout(false)
        Me.GroupBox3.ResumeLayout(false)
        Me.GroupBox3.PerformLayout
        Me.GroupBox2.ResumeLayout(false)
        Me.GroupBox5.ResumeLayout(false)
        Me.TabPage2.ResumeLayout(false)
        Me.GroupBox1.ResumeLayout(false)
        Me.GroupBox1.PerformLayout
        Me.grpMeasurement.ResumeLayout(false)
        Me.TabPage3.ResumeLayout(false)
        Me.grpBackup.ResumeLayout(false)
        Me.TabPage4.ResumeLayout(false)
        Me.TabPage4.PerformLayout
        Me.GroupBox4.ResumeLayout(false)
        CType(Me.pbx1,System.ComponentModel.ISupportInitialize).EndInit
        Me.grpFooter.ResumeLayout(false)
        Me.grpFooter.PerformLayout
        Me.grpCopies.ResumeLayout(false)
        CType(Me.nudInv,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents grpMeasurement As System.Windows.Forms.GroupBox
    Friend WithEvents rdoInches As System.Windows.Forms.RadioButton
    Friend WithEvents rdoMm As System.Windows.Forms.RadioButton
    Friend WithEvents rdoCm As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblX As System.Windows.Forms.Label
    Friend WithEvents txtWarnY As System.Windows.Forms.TextBox
    Friend WithEvents txtWarnX As System.Windows.Forms.TextBox
    Friend WithEvents lblWaste As System.Windows.Forms.Label
    Friend WithEvents txtWaste As System.Windows.Forms.TextBox
    Friend WithEvents lblMin As System.Windows.Forms.Label
    Friend WithEvents txtMin As System.Windows.Forms.TextBox
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents pbx1 As System.Windows.Forms.PictureBox
    Friend WithEvents grpFooter As System.Windows.Forms.GroupBox
    Friend WithEvents txtFooter As System.Windows.Forms.TextBox
    Friend WithEvents chkLetterhead As System.Windows.Forms.CheckBox
    Friend WithEvents grpCopies As System.Windows.Forms.GroupBox
    Friend WithEvents nudInv As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents grpBackup As System.Windows.Forms.GroupBox
    Friend WithEvents lblBackup As System.Windows.Forms.Label
    Friend WithEvents chkBackup As System.Windows.Forms.CheckBox
    Friend WithEvents txtQuote As System.Windows.Forms.TextBox
    Friend WithEvents lblQuote As System.Windows.Forms.Label
    Friend WithEvents gbtOk As GradedButton.GradedButton
    Friend WithEvents gbtCancel As GradedButton.GradedButton
    Friend WithEvents gbtNew As GradedButton.GradedButton
    Friend WithEvents gbtCol As GradedButton.GradedButton
    Friend WithEvents gbtFont As GradedButton.GradedButton
    Friend WithEvents chkWholePounds As System.Windows.Forms.CheckBox
    Friend WithEvents gbtSample As GradedButton.GradedButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents gbtUpdate As GradedButton.GradedButton
End Class
