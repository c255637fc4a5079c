<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOptions))
        Me.tabOptions = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.lblSpecOrder = New System.Windows.Forms.Label
        Me.txtSpecOrder = New System.Windows.Forms.TextBox
        Me.chkWholePounds = New System.Windows.Forms.CheckBox
        Me.gbtSetPW = New GradedButton.GradedButton
        Me.chkPreView = New System.Windows.Forms.CheckBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtMinCharge = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtLowStock = New System.Windows.Forms.TextBox
        Me.txtWaste = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtInvNum = New System.Windows.Forms.TextBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.grpArchive = New System.Windows.Forms.GroupBox
        Me.gbtCleanup = New GradedButton.GradedButton
        Me.lblProg = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.gbtUpdate = New GradedButton.GradedButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.gbtSample = New GradedButton.GradedButton
        Me.gbtNewDB = New GradedButton.GradedButton
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.grpLetterhead = New System.Windows.Forms.GroupBox
        Me.rdoSimpleStyle = New System.Windows.Forms.RadioButton
        Me.rdoImage = New System.Windows.Forms.RadioButton
        Me.grpSimpleInvoice = New System.Windows.Forms.GroupBox
        Me.gbtFont = New GradedButton.GradedButton
        Me.gbtCol = New GradedButton.GradedButton
        Me.pbx1 = New System.Windows.Forms.PictureBox
        Me.rdoLetterhead = New System.Windows.Forms.RadioButton
        Me.grpFooter = New System.Windows.Forms.GroupBox
        Me.grpCopies = New System.Windows.Forms.GroupBox
        Me.chkPrintDisc = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.nudWT = New System.Windows.Forms.NumericUpDown
        Me.nudInv = New System.Windows.Forms.NumericUpDown
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.chkDefaultSize = New System.Windows.Forms.CheckBox
        Me.grpCol = New System.Windows.Forms.GroupBox
        Me.gbtLower = New GradedButton.GradedButton
        Me.gbtUpper = New GradedButton.GradedButton
        Me.pbxLower = New System.Windows.Forms.PictureBox
        Me.pbxUpper = New System.Windows.Forms.PictureBox
        Me.chkDefault = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblX = New System.Windows.Forms.Label
        Me.txtWarnY = New System.Windows.Forms.TextBox
        Me.txtWarnX = New System.Windows.Forms.TextBox
        Me.grpMeasurement = New System.Windows.Forms.GroupBox
        Me.rdoInches = New System.Windows.Forms.RadioButton
        Me.rdoMm = New System.Windows.Forms.RadioButton
        Me.rdoCm = New System.Windows.Forms.RadioButton
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.Label3 = New System.Windows.Forms.Label
        Me.ChkLBClosed = New System.Windows.Forms.CheckedListBox
        Me.grpTurnaround = New System.Windows.Forms.GroupBox
        Me.lblCollDate = New System.Windows.Forms.Label
        Me.nudTurnround = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.grpPWF = New System.Windows.Forms.GroupBox
        Me.grpJobsPerDay = New System.Windows.Forms.GroupBox
        Me.lblJobsUsed = New System.Windows.Forms.Label
        Me.nudJobs = New System.Windows.Forms.NumericUpDown
        Me.chkUse = New System.Windows.Forms.CheckBox
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.grpBackup = New System.Windows.Forms.GroupBox
        Me.lblBackup = New System.Windows.Forms.Label
        Me.chkBackup = New System.Windows.Forms.CheckBox
        Me.grpNetwork = New System.Windows.Forms.GroupBox
        Me.lblNetwork = New System.Windows.Forms.Label
        Me.chkNetwork = New System.Windows.Forms.CheckBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Label9 = New System.Windows.Forms.Label
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.FontDialog1 = New System.Windows.Forms.FontDialog
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.gbtSave = New GradedButton.GradedButton
        Me.gbtCancel = New GradedButton.GradedButton
        Me.gbtFooter = New GradedButton.GradedButton
        Me.tabOptions.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.grpArchive.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.grpLetterhead.SuspendLayout()
        Me.grpSimpleInvoice.SuspendLayout()
        CType(Me.pbx1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFooter.SuspendLayout()
        Me.grpCopies.SuspendLayout()
        CType(Me.nudWT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudInv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.grpCol.SuspendLayout()
        CType(Me.pbxLower, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxUpper, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.grpMeasurement.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.grpTurnaround.SuspendLayout()
        CType(Me.nudTurnround, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPWF.SuspendLayout()
        Me.grpJobsPerDay.SuspendLayout()
        CType(Me.nudJobs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        Me.grpBackup.SuspendLayout()
        Me.grpNetwork.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabOptions
        '
        Me.tabOptions.Controls.Add(Me.TabPage1)
        Me.tabOptions.Controls.Add(Me.TabPage2)
        Me.tabOptions.Controls.Add(Me.TabPage4)
        Me.tabOptions.Controls.Add(Me.TabPage3)
        Me.tabOptions.Controls.Add(Me.TabPage6)
        Me.tabOptions.Controls.Add(Me.TabPage5)
        Me.tabOptions.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.tabOptions.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabOptions.Location = New System.Drawing.Point(19, 18)
        Me.tabOptions.Name = "tabOptions"
        Me.tabOptions.SelectedIndex = 0
        Me.tabOptions.Size = New System.Drawing.Size(431, 291)
        Me.tabOptions.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.lblSpecOrder)
        Me.TabPage1.Controls.Add(Me.txtSpecOrder)
        Me.TabPage1.Controls.Add(Me.chkWholePounds)
        Me.TabPage1.Controls.Add(Me.gbtSetPW)
        Me.TabPage1.Controls.Add(Me.chkPreView)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.txtMinCharge)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.txtLowStock)
        Me.TabPage1.Controls.Add(Me.txtWaste)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.txtInvNum)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(423, 262)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Program"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'lblSpecOrder
        '
        Me.lblSpecOrder.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpecOrder.Location = New System.Drawing.Point(245, 83)
        Me.lblSpecOrder.Name = "lblSpecOrder"
        Me.lblSpecOrder.Size = New System.Drawing.Size(86, 37)
        Me.lblSpecOrder.TabIndex = 35
        Me.lblSpecOrder.Text = "Special Order charge"
        '
        'txtSpecOrder
        '
        Me.txtSpecOrder.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSpecOrder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSpecOrder.Location = New System.Drawing.Point(337, 89)
        Me.txtSpecOrder.MaxLength = 5
        Me.txtSpecOrder.Name = "txtSpecOrder"
        Me.txtSpecOrder.Size = New System.Drawing.Size(48, 26)
        Me.txtSpecOrder.TabIndex = 34
        '
        'chkWholePounds
        '
        Me.chkWholePounds.AutoSize = True
        Me.chkWholePounds.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkWholePounds.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkWholePounds.ForeColor = System.Drawing.Color.Black
        Me.chkWholePounds.Location = New System.Drawing.Point(284, 180)
        Me.chkWholePounds.Name = "chkWholePounds"
        Me.chkWholePounds.Size = New System.Drawing.Size(92, 20)
        Me.chkWholePounds.TabIndex = 33
        Me.chkWholePounds.Text = "Whole £'s"
        Me.chkWholePounds.UseVisualStyleBackColor = True
        '
        'gbtSetPW
        '
        Me.gbtSetPW.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtSetPW.ForeColor = System.Drawing.Color.Black
        Me.gbtSetPW.Location = New System.Drawing.Point(26, 180)
        Me.gbtSetPW.Name = "gbtSetPW"
        Me.gbtSetPW.Size = New System.Drawing.Size(168, 28)
        Me.gbtSetPW.TabIndex = 32
        Me.gbtSetPW.Text = "Set/Change password"
        Me.gbtSetPW.UseVisualStyleBackColor = True
        '
        'chkPreView
        '
        Me.chkPreView.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPreView.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPreView.Location = New System.Drawing.Point(26, 133)
        Me.chkPreView.Name = "chkPreView"
        Me.chkPreView.Size = New System.Drawing.Size(166, 28)
        Me.chkPreView.TabIndex = 30
        Me.chkPreView.Text = "Connect to PreView"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(245, 37)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(77, 37)
        Me.Label10.TabIndex = 29
        Me.Label10.Text = "Minimum Charge"
        '
        'txtMinCharge
        '
        Me.txtMinCharge.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMinCharge.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMinCharge.Location = New System.Drawing.Point(338, 37)
        Me.txtMinCharge.MaxLength = 5
        Me.txtMinCharge.Name = "txtMinCharge"
        Me.txtMinCharge.Size = New System.Drawing.Size(48, 26)
        Me.txtMinCharge.TabIndex = 28
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(245, 133)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(86, 35)
        Me.Label8.TabIndex = 27
        Me.Label8.Text = "Low Stock level"
        '
        'txtLowStock
        '
        Me.txtLowStock.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLowStock.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLowStock.Location = New System.Drawing.Point(337, 133)
        Me.txtLowStock.MaxLength = 5
        Me.txtLowStock.Name = "txtLowStock"
        Me.txtLowStock.Size = New System.Drawing.Size(48, 26)
        Me.txtLowStock.TabIndex = 26
        '
        'txtWaste
        '
        Me.txtWaste.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWaste.Location = New System.Drawing.Point(140, 89)
        Me.txtWaste.MaxLength = 3
        Me.txtWaste.Name = "txtWaste"
        Me.txtWaste.Size = New System.Drawing.Size(58, 26)
        Me.txtWaste.TabIndex = 24
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(13, 92)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(124, 28)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "Default wastage %"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(21, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(116, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Current Inv. num."
        '
        'txtInvNum
        '
        Me.txtInvNum.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInvNum.Location = New System.Drawing.Point(140, 37)
        Me.txtInvNum.MaxLength = 8
        Me.txtInvNum.Name = "txtInvNum"
        Me.txtInvNum.Size = New System.Drawing.Size(68, 26)
        Me.txtInvNum.TabIndex = 3
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Transparent
        Me.TabPage2.Controls.Add(Me.grpArchive)
        Me.TabPage2.Controls.Add(Me.lblProg)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(423, 262)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Database"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'grpArchive
        '
        Me.grpArchive.Controls.Add(Me.gbtCleanup)
        Me.grpArchive.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpArchive.Location = New System.Drawing.Point(38, 18)
        Me.grpArchive.Name = "grpArchive"
        Me.grpArchive.Size = New System.Drawing.Size(154, 92)
        Me.grpArchive.TabIndex = 24
        Me.grpArchive.TabStop = False
        Me.grpArchive.Text = "Database Utilites"
        '
        'gbtCleanup
        '
        Me.gbtCleanup.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtCleanup.ForeColor = System.Drawing.Color.Black
        Me.gbtCleanup.Location = New System.Drawing.Point(39, 37)
        Me.gbtCleanup.Name = "gbtCleanup"
        Me.gbtCleanup.Size = New System.Drawing.Size(77, 28)
        Me.gbtCleanup.TabIndex = 25
        Me.gbtCleanup.Text = "OK..."
        Me.gbtCleanup.UseVisualStyleBackColor = True
        '
        'lblProg
        '
        Me.lblProg.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProg.Location = New System.Drawing.Point(29, 212)
        Me.lblProg.Name = "lblProg"
        Me.lblProg.Size = New System.Drawing.Size(269, 19)
        Me.lblProg.TabIndex = 23
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.gbtUpdate)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(233, 18)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(154, 92)
        Me.GroupBox3.TabIndex = 22
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Bulk update from file"
        '
        'gbtUpdate
        '
        Me.gbtUpdate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtUpdate.ForeColor = System.Drawing.Color.Black
        Me.gbtUpdate.Location = New System.Drawing.Point(39, 37)
        Me.gbtUpdate.Name = "gbtUpdate"
        Me.gbtUpdate.Size = New System.Drawing.Size(77, 28)
        Me.gbtUpdate.TabIndex = 0
        Me.gbtUpdate.Text = "OK..."
        Me.gbtUpdate.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.gbtSample)
        Me.GroupBox2.Controls.Add(Me.gbtNewDB)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(72, 139)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(279, 92)
        Me.GroupBox2.TabIndex = 21
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Import new/sample database"
        '
        'gbtSample
        '
        Me.gbtSample.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtSample.ForeColor = System.Drawing.Color.Black
        Me.gbtSample.Location = New System.Drawing.Point(161, 38)
        Me.gbtSample.Name = "gbtSample"
        Me.gbtSample.Size = New System.Drawing.Size(68, 28)
        Me.gbtSample.TabIndex = 2
        Me.gbtSample.Text = "Sample"
        Me.gbtSample.UseVisualStyleBackColor = True
        '
        'gbtNewDB
        '
        Me.gbtNewDB.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtNewDB.ForeColor = System.Drawing.Color.Black
        Me.gbtNewDB.Location = New System.Drawing.Point(50, 38)
        Me.gbtNewDB.Name = "gbtNewDB"
        Me.gbtNewDB.Size = New System.Drawing.Size(68, 28)
        Me.gbtNewDB.TabIndex = 1
        Me.gbtNewDB.Text = "New"
        Me.gbtNewDB.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.grpLetterhead)
        Me.TabPage4.Controls.Add(Me.grpFooter)
        Me.TabPage4.Controls.Add(Me.grpCopies)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(423, 262)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Print "
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'grpLetterhead
        '
        Me.grpLetterhead.Controls.Add(Me.rdoSimpleStyle)
        Me.grpLetterhead.Controls.Add(Me.rdoImage)
        Me.grpLetterhead.Controls.Add(Me.grpSimpleInvoice)
        Me.grpLetterhead.Controls.Add(Me.rdoLetterhead)
        Me.grpLetterhead.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpLetterhead.Location = New System.Drawing.Point(19, 14)
        Me.grpLetterhead.Name = "grpLetterhead"
        Me.grpLetterhead.Size = New System.Drawing.Size(255, 167)
        Me.grpLetterhead.TabIndex = 13
        Me.grpLetterhead.TabStop = False
        Me.grpLetterhead.Text = "Invoice Letterhead options"
        '
        'rdoSimpleStyle
        '
        Me.rdoSimpleStyle.AutoSize = True
        Me.rdoSimpleStyle.ForeColor = System.Drawing.Color.MediumBlue
        Me.rdoSimpleStyle.Location = New System.Drawing.Point(118, 54)
        Me.rdoSimpleStyle.Name = "rdoSimpleStyle"
        Me.rdoSimpleStyle.Size = New System.Drawing.Size(130, 20)
        Me.rdoSimpleStyle.TabIndex = 11
        Me.rdoSimpleStyle.TabStop = True
        Me.rdoSimpleStyle.Text = "Use simple style"
        Me.rdoSimpleStyle.UseVisualStyleBackColor = True
        '
        'rdoImage
        '
        Me.rdoImage.AutoSize = True
        Me.rdoImage.ForeColor = System.Drawing.Color.MediumBlue
        Me.rdoImage.Location = New System.Drawing.Point(17, 54)
        Me.rdoImage.Name = "rdoImage"
        Me.rdoImage.Size = New System.Drawing.Size(95, 20)
        Me.rdoImage.TabIndex = 10
        Me.rdoImage.TabStop = True
        Me.rdoImage.Text = "Use Image"
        Me.rdoImage.UseVisualStyleBackColor = True
        '
        'grpSimpleInvoice
        '
        Me.grpSimpleInvoice.Controls.Add(Me.gbtFont)
        Me.grpSimpleInvoice.Controls.Add(Me.gbtCol)
        Me.grpSimpleInvoice.Controls.Add(Me.pbx1)
        Me.grpSimpleInvoice.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSimpleInvoice.Location = New System.Drawing.Point(17, 85)
        Me.grpSimpleInvoice.Name = "grpSimpleInvoice"
        Me.grpSimpleInvoice.Size = New System.Drawing.Size(215, 69)
        Me.grpSimpleInvoice.TabIndex = 10
        Me.grpSimpleInvoice.TabStop = False
        Me.grpSimpleInvoice.Text = "Simple invoice address style"
        '
        'gbtFont
        '
        Me.gbtFont.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtFont.ForeColor = System.Drawing.Color.Black
        Me.gbtFont.Location = New System.Drawing.Point(127, 28)
        Me.gbtFont.Name = "gbtFont"
        Me.gbtFont.Size = New System.Drawing.Size(68, 27)
        Me.gbtFont.TabIndex = 11
        Me.gbtFont.Text = "Font"
        Me.gbtFont.UseVisualStyleBackColor = True
        '
        'gbtCol
        '
        Me.gbtCol.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtCol.ForeColor = System.Drawing.Color.Black
        Me.gbtCol.Location = New System.Drawing.Point(44, 28)
        Me.gbtCol.Name = "gbtCol"
        Me.gbtCol.Size = New System.Drawing.Size(67, 27)
        Me.gbtCol.TabIndex = 10
        Me.gbtCol.Text = "Colour"
        Me.gbtCol.UseVisualStyleBackColor = True
        '
        'pbx1
        '
        Me.pbx1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pbx1.Location = New System.Drawing.Point(19, 28)
        Me.pbx1.Name = "pbx1"
        Me.pbx1.Size = New System.Drawing.Size(19, 27)
        Me.pbx1.TabIndex = 9
        Me.pbx1.TabStop = False
        '
        'rdoLetterhead
        '
        Me.rdoLetterhead.AutoSize = True
        Me.rdoLetterhead.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoLetterhead.ForeColor = System.Drawing.Color.MediumBlue
        Me.rdoLetterhead.Location = New System.Drawing.Point(17, 26)
        Me.rdoLetterhead.Name = "rdoLetterhead"
        Me.rdoLetterhead.Size = New System.Drawing.Size(198, 20)
        Me.rdoLetterhead.TabIndex = 9
        Me.rdoLetterhead.TabStop = True
        Me.rdoLetterhead.Text = "Use own printed letterhead"
        Me.rdoLetterhead.UseVisualStyleBackColor = True
        '
        'grpFooter
        '
        Me.grpFooter.Controls.Add(Me.gbtFooter)
        Me.grpFooter.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFooter.Location = New System.Drawing.Point(19, 187)
        Me.grpFooter.Name = "grpFooter"
        Me.grpFooter.Size = New System.Drawing.Size(255, 56)
        Me.grpFooter.TabIndex = 6
        Me.grpFooter.TabStop = False
        Me.grpFooter.Text = "Footer message"
        '
        'grpCopies
        '
        Me.grpCopies.Controls.Add(Me.chkPrintDisc)
        Me.grpCopies.Controls.Add(Me.Label4)
        Me.grpCopies.Controls.Add(Me.Label5)
        Me.grpCopies.Controls.Add(Me.nudWT)
        Me.grpCopies.Controls.Add(Me.nudInv)
        Me.grpCopies.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCopies.Location = New System.Drawing.Point(289, 14)
        Me.grpCopies.Name = "grpCopies"
        Me.grpCopies.Size = New System.Drawing.Size(110, 229)
        Me.grpCopies.TabIndex = 3
        Me.grpCopies.TabStop = False
        Me.grpCopies.Text = "Print copies"
        '
        'chkPrintDisc
        '
        Me.chkPrintDisc.AutoSize = True
        Me.chkPrintDisc.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrintDisc.ForeColor = System.Drawing.Color.MediumBlue
        Me.chkPrintDisc.Location = New System.Drawing.Point(6, 113)
        Me.chkPrintDisc.Name = "chkPrintDisc"
        Me.chkPrintDisc.Size = New System.Drawing.Size(112, 19)
        Me.chkPrintDisc.TabIndex = 4
        Me.chkPrintDisc.Text = "Show Discount"
        Me.chkPrintDisc.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(21, 149)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 21)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Work Ticket"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(21, 28)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 19)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Invoice"
        '
        'nudWT
        '
        Me.nudWT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudWT.Location = New System.Drawing.Point(24, 173)
        Me.nudWT.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudWT.Name = "nudWT"
        Me.nudWT.ReadOnly = True
        Me.nudWT.Size = New System.Drawing.Size(58, 25)
        Me.nudWT.TabIndex = 1
        Me.nudWT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudWT.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudInv
        '
        Me.nudInv.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudInv.Location = New System.Drawing.Point(24, 49)
        Me.nudInv.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudInv.Name = "nudInv"
        Me.nudInv.ReadOnly = True
        Me.nudInv.Size = New System.Drawing.Size(58, 25)
        Me.nudInv.TabIndex = 0
        Me.nudInv.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudInv.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.chkDefaultSize)
        Me.TabPage3.Controls.Add(Me.grpCol)
        Me.TabPage3.Controls.Add(Me.GroupBox1)
        Me.TabPage3.Controls.Add(Me.grpMeasurement)
        Me.TabPage3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(423, 262)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Sizing/ Colour"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'chkDefaultSize
        '
        Me.chkDefaultSize.AutoSize = True
        Me.chkDefaultSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDefaultSize.Location = New System.Drawing.Point(32, 218)
        Me.chkDefaultSize.Name = "chkDefaultSize"
        Me.chkDefaultSize.Size = New System.Drawing.Size(192, 21)
        Me.chkDefaultSize.TabIndex = 9
        Me.chkDefaultSize.Text = "Default Size and Location"
        Me.chkDefaultSize.UseVisualStyleBackColor = True
        Me.chkDefaultSize.Visible = False
        '
        'grpCol
        '
        Me.grpCol.Controls.Add(Me.gbtLower)
        Me.grpCol.Controls.Add(Me.gbtUpper)
        Me.grpCol.Controls.Add(Me.pbxLower)
        Me.grpCol.Controls.Add(Me.pbxUpper)
        Me.grpCol.Controls.Add(Me.chkDefault)
        Me.grpCol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCol.Location = New System.Drawing.Point(292, 28)
        Me.grpCol.Name = "grpCol"
        Me.grpCol.Size = New System.Drawing.Size(106, 185)
        Me.grpCol.TabIndex = 6
        Me.grpCol.TabStop = False
        Me.grpCol.Text = "Colour"
        '
        'gbtLower
        '
        Me.gbtLower.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtLower.ForeColor = System.Drawing.Color.Black
        Me.gbtLower.Location = New System.Drawing.Point(12, 118)
        Me.gbtLower.Name = "gbtLower"
        Me.gbtLower.Size = New System.Drawing.Size(84, 25)
        Me.gbtLower.TabIndex = 6
        Me.gbtLower.Text = "Lower"
        Me.gbtLower.UseVisualStyleBackColor = True
        '
        'gbtUpper
        '
        Me.gbtUpper.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtUpper.ForeColor = System.Drawing.Color.Black
        Me.gbtUpper.Location = New System.Drawing.Point(10, 22)
        Me.gbtUpper.Name = "gbtUpper"
        Me.gbtUpper.Size = New System.Drawing.Size(84, 25)
        Me.gbtUpper.TabIndex = 5
        Me.gbtUpper.Text = "Upper"
        Me.gbtUpper.UseVisualStyleBackColor = True
        '
        'pbxLower
        '
        Me.pbxLower.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pbxLower.Location = New System.Drawing.Point(10, 83)
        Me.pbxLower.Name = "pbxLower"
        Me.pbxLower.Size = New System.Drawing.Size(86, 28)
        Me.pbxLower.TabIndex = 4
        Me.pbxLower.TabStop = False
        '
        'pbxUpper
        '
        Me.pbxUpper.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pbxUpper.Location = New System.Drawing.Point(10, 55)
        Me.pbxUpper.Name = "pbxUpper"
        Me.pbxUpper.Size = New System.Drawing.Size(86, 28)
        Me.pbxUpper.TabIndex = 3
        Me.pbxUpper.TabStop = False
        '
        'chkDefault
        '
        Me.chkDefault.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDefault.Location = New System.Drawing.Point(10, 157)
        Me.chkDefault.Name = "chkDefault"
        Me.chkDefault.Size = New System.Drawing.Size(86, 18)
        Me.chkDefault.TabIndex = 2
        Me.chkDefault.Text = "Default"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblX)
        Me.GroupBox1.Controls.Add(Me.txtWarnY)
        Me.GroupBox1.Controls.Add(Me.txtWarnX)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(22, 138)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(230, 65)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Size Warning (Mm.)"
        '
        'lblX
        '
        Me.lblX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblX.Location = New System.Drawing.Point(101, 28)
        Me.lblX.Name = "lblX"
        Me.lblX.Size = New System.Drawing.Size(29, 18)
        Me.lblX.TabIndex = 2
        Me.lblX.Text = "X"
        Me.lblX.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtWarnY
        '
        Me.txtWarnY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWarnY.Location = New System.Drawing.Point(139, 28)
        Me.txtWarnY.MaxLength = 4
        Me.txtWarnY.Name = "txtWarnY"
        Me.txtWarnY.Size = New System.Drawing.Size(67, 23)
        Me.txtWarnY.TabIndex = 1
        '
        'txtWarnX
        '
        Me.txtWarnX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWarnX.Location = New System.Drawing.Point(24, 28)
        Me.txtWarnX.MaxLength = 4
        Me.txtWarnX.Name = "txtWarnX"
        Me.txtWarnX.Size = New System.Drawing.Size(67, 23)
        Me.txtWarnX.TabIndex = 0
        '
        'grpMeasurement
        '
        Me.grpMeasurement.Controls.Add(Me.rdoInches)
        Me.grpMeasurement.Controls.Add(Me.rdoMm)
        Me.grpMeasurement.Controls.Add(Me.rdoCm)
        Me.grpMeasurement.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMeasurement.Location = New System.Drawing.Point(22, 28)
        Me.grpMeasurement.Name = "grpMeasurement"
        Me.grpMeasurement.Size = New System.Drawing.Size(230, 74)
        Me.grpMeasurement.TabIndex = 4
        Me.grpMeasurement.TabStop = False
        Me.grpMeasurement.Text = "Default measurement system"
        '
        'rdoInches
        '
        Me.rdoInches.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoInches.Location = New System.Drawing.Point(10, 28)
        Me.rdoInches.Name = "rdoInches"
        Me.rdoInches.Size = New System.Drawing.Size(76, 27)
        Me.rdoInches.TabIndex = 0
        Me.rdoInches.Text = "Inches"
        '
        'rdoMm
        '
        Me.rdoMm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoMm.Location = New System.Drawing.Point(163, 28)
        Me.rdoMm.Name = "rdoMm"
        Me.rdoMm.Size = New System.Drawing.Size(58, 27)
        Me.rdoMm.TabIndex = 2
        Me.rdoMm.Text = "Mm."
        '
        'rdoCm
        '
        Me.rdoCm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoCm.Location = New System.Drawing.Point(96, 28)
        Me.rdoCm.Name = "rdoCm"
        Me.rdoCm.Size = New System.Drawing.Size(58, 27)
        Me.rdoCm.TabIndex = 1
        Me.rdoCm.Text = "Cm."
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Label3)
        Me.TabPage6.Controls.Add(Me.ChkLBClosed)
        Me.TabPage6.Controls.Add(Me.grpTurnaround)
        Me.TabPage6.Controls.Add(Me.grpPWF)
        Me.TabPage6.Location = New System.Drawing.Point(4, 25)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(423, 262)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Turnround"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(303, 46)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 16)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Days Closed"
        '
        'ChkLBClosed
        '
        Me.ChkLBClosed.CheckOnClick = True
        Me.ChkLBClosed.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkLBClosed.ForeColor = System.Drawing.Color.MediumBlue
        Me.ChkLBClosed.FormattingEnabled = True
        Me.ChkLBClosed.Items.AddRange(New Object() {"Sunday", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday"})
        Me.ChkLBClosed.Location = New System.Drawing.Point(297, 65)
        Me.ChkLBClosed.Name = "ChkLBClosed"
        Me.ChkLBClosed.Size = New System.Drawing.Size(109, 144)
        Me.ChkLBClosed.TabIndex = 8
        '
        'grpTurnaround
        '
        Me.grpTurnaround.Controls.Add(Me.lblCollDate)
        Me.grpTurnaround.Controls.Add(Me.nudTurnround)
        Me.grpTurnaround.Controls.Add(Me.Label1)
        Me.grpTurnaround.Location = New System.Drawing.Point(9, 24)
        Me.grpTurnaround.Name = "grpTurnaround"
        Me.grpTurnaround.Size = New System.Drawing.Size(252, 69)
        Me.grpTurnaround.TabIndex = 7
        Me.grpTurnaround.TabStop = False
        '
        'lblCollDate
        '
        Me.lblCollDate.AutoSize = True
        Me.lblCollDate.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCollDate.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblCollDate.Location = New System.Drawing.Point(23, 41)
        Me.lblCollDate.Name = "lblCollDate"
        Me.lblCollDate.Size = New System.Drawing.Size(125, 16)
        Me.lblCollDate.TabIndex = 6
        Me.lblCollDate.Text = "(Collection date - )"
        '
        'nudTurnround
        '
        Me.nudTurnround.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudTurnround.Location = New System.Drawing.Point(182, 16)
        Me.nudTurnround.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.nudTurnround.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudTurnround.Name = "nudTurnround"
        Me.nudTurnround.Size = New System.Drawing.Size(48, 25)
        Me.nudTurnround.TabIndex = 4
        Me.nudTurnround.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudTurnround.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(34, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(127, 16)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Default turnaround"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpPWF
        '
        Me.grpPWF.Controls.Add(Me.grpJobsPerDay)
        Me.grpPWF.Controls.Add(Me.chkUse)
        Me.grpPWF.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPWF.ForeColor = System.Drawing.Color.Black
        Me.grpPWF.Location = New System.Drawing.Point(9, 99)
        Me.grpPWF.Name = "grpPWF"
        Me.grpPWF.Size = New System.Drawing.Size(268, 140)
        Me.grpPWF.TabIndex = 3
        Me.grpPWF.TabStop = False
        Me.grpPWF.Text = "Predictive Workflow"
        '
        'grpJobsPerDay
        '
        Me.grpJobsPerDay.Controls.Add(Me.lblJobsUsed)
        Me.grpJobsPerDay.Controls.Add(Me.nudJobs)
        Me.grpJobsPerDay.ForeColor = System.Drawing.Color.MediumBlue
        Me.grpJobsPerDay.Location = New System.Drawing.Point(28, 64)
        Me.grpJobsPerDay.Name = "grpJobsPerDay"
        Me.grpJobsPerDay.Size = New System.Drawing.Size(213, 69)
        Me.grpJobsPerDay.TabIndex = 2
        Me.grpJobsPerDay.TabStop = False
        Me.grpJobsPerDay.Text = "Items/day"
        '
        'lblJobsUsed
        '
        Me.lblJobsUsed.AutoSize = True
        Me.lblJobsUsed.Location = New System.Drawing.Point(95, 33)
        Me.lblJobsUsed.Name = "lblJobsUsed"
        Me.lblJobsUsed.Size = New System.Drawing.Size(75, 16)
        Me.lblJobsUsed.TabIndex = 3
        Me.lblJobsUsed.Text = "(Items in -)"
        '
        'nudJobs
        '
        Me.nudJobs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudJobs.ForeColor = System.Drawing.Color.Black
        Me.nudJobs.Location = New System.Drawing.Point(24, 29)
        Me.nudJobs.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.nudJobs.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudJobs.Name = "nudJobs"
        Me.nudJobs.Size = New System.Drawing.Size(65, 24)
        Me.nudJobs.TabIndex = 2
        Me.nudJobs.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudJobs.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkUse
        '
        Me.chkUse.AutoSize = True
        Me.chkUse.ForeColor = System.Drawing.Color.MediumBlue
        Me.chkUse.Location = New System.Drawing.Point(52, 38)
        Me.chkUse.Name = "chkUse"
        Me.chkUse.Size = New System.Drawing.Size(181, 20)
        Me.chkUse.TabIndex = 0
        Me.chkUse.Text = "Use Predictive Workflow"
        Me.chkUse.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.grpBackup)
        Me.TabPage5.Controls.Add(Me.grpNetwork)
        Me.TabPage5.Location = New System.Drawing.Point(4, 25)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(423, 262)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Netwk/BkUp"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'grpBackup
        '
        Me.grpBackup.Controls.Add(Me.lblBackup)
        Me.grpBackup.Controls.Add(Me.chkBackup)
        Me.grpBackup.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBackup.Location = New System.Drawing.Point(43, 129)
        Me.grpBackup.Name = "grpBackup"
        Me.grpBackup.Size = New System.Drawing.Size(336, 93)
        Me.grpBackup.TabIndex = 2
        Me.grpBackup.TabStop = False
        Me.grpBackup.Text = "Backup"
        '
        'lblBackup
        '
        Me.lblBackup.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBackup.Enabled = False
        Me.lblBackup.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBackup.Location = New System.Drawing.Point(19, 46)
        Me.lblBackup.Name = "lblBackup"
        Me.lblBackup.Size = New System.Drawing.Size(298, 37)
        Me.lblBackup.TabIndex = 2
        Me.lblBackup.Text = "Click here to set automatic backup path."
        Me.lblBackup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkBackup
        '
        Me.chkBackup.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBackup.Location = New System.Drawing.Point(67, 18)
        Me.chkBackup.Name = "chkBackup"
        Me.chkBackup.Size = New System.Drawing.Size(202, 19)
        Me.chkBackup.TabIndex = 1
        Me.chkBackup.Text = "Use automatic backup"
        '
        'grpNetwork
        '
        Me.grpNetwork.Controls.Add(Me.lblNetwork)
        Me.grpNetwork.Controls.Add(Me.chkNetwork)
        Me.grpNetwork.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpNetwork.Location = New System.Drawing.Point(43, 9)
        Me.grpNetwork.Name = "grpNetwork"
        Me.grpNetwork.Size = New System.Drawing.Size(336, 111)
        Me.grpNetwork.TabIndex = 1
        Me.grpNetwork.TabStop = False
        Me.grpNetwork.Text = "Network database file. "
        '
        'lblNetwork
        '
        Me.lblNetwork.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNetwork.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblNetwork.Enabled = False
        Me.lblNetwork.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNetwork.Location = New System.Drawing.Point(19, 55)
        Me.lblNetwork.Name = "lblNetwork"
        Me.lblNetwork.Size = New System.Drawing.Size(298, 47)
        Me.lblNetwork.TabIndex = 0
        Me.lblNetwork.Text = "Click here to locate network database"
        Me.lblNetwork.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkNetwork
        '
        Me.chkNetwork.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNetwork.Location = New System.Drawing.Point(77, 18)
        Me.chkNetwork.Name = "chkNetwork"
        Me.chkNetwork.Size = New System.Drawing.Size(201, 28)
        Me.chkNetwork.TabIndex = 0
        Me.chkNetwork.Text = "Use networked database"
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.BackColor = System.Drawing.Color.LightYellow
        Me.ToolTip1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ToolTip1.InitialDelay = 300
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.DefaultExt = "mdb"
        Me.OpenFileDialog1.FileName = "v2"
        Me.OpenFileDialog1.InitialDirectory = "C:"
        Me.OpenFileDialog1.Title = "Locate v2.mdb file."
        '
        'Label9
        '
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(19, 321)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(427, 19)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "Label9"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label9.Visible = False
        '
        'ColorDialog1
        '
        Me.ColorDialog1.AnyColor = True
        Me.ColorDialog1.Color = System.Drawing.Color.SteelBlue
        Me.ColorDialog1.SolidColorOnly = True
        '
        'FontDialog1
        '
        Me.FontDialog1.AllowVerticalFonts = False
        Me.FontDialog1.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.FontDialog1.FontMustExist = True
        Me.FontDialog1.MaxSize = 10
        Me.FontDialog1.MinSize = 10
        Me.FontDialog1.ScriptsOnly = True
        Me.FontDialog1.ShowEffects = False
        '
        'gbtSave
        '
        Me.gbtSave.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtSave.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtSave.Location = New System.Drawing.Point(471, 245)
        Me.gbtSave.Name = "gbtSave"
        Me.gbtSave.Size = New System.Drawing.Size(67, 37)
        Me.gbtSave.TabIndex = 16
        Me.gbtSave.Text = "Save"
        Me.gbtSave.UseVisualStyleBackColor = True
        '
        'gbtCancel
        '
        Me.gbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.gbtCancel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtCancel.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtCancel.Location = New System.Drawing.Point(471, 181)
        Me.gbtCancel.Name = "gbtCancel"
        Me.gbtCancel.Size = New System.Drawing.Size(67, 28)
        Me.gbtCancel.TabIndex = 17
        Me.gbtCancel.Text = "Cancel"
        Me.gbtCancel.UseVisualStyleBackColor = True
        '
        'gbtFooter
        '
        Me.gbtFooter.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtFooter.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtFooter.Location = New System.Drawing.Point(36, 22)
        Me.gbtFooter.Name = "gbtFooter"
        Me.gbtFooter.Size = New System.Drawing.Size(196, 28)
        Me.gbtFooter.TabIndex = 18
        Me.gbtFooter.Text = "Show Invoice footer options"
        Me.gbtFooter.UseVisualStyleBackColor = True
        '
        'frmOptions
        '
        Me.AcceptButton = Me.gbtSave
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.gbtCancel
        Me.ClientSize = New System.Drawing.Size(565, 357)
        Me.Controls.Add(Me.gbtCancel)
        Me.Controls.Add(Me.gbtSave)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.tabOptions)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Options"
        Me.tabOptions.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.grpArchive.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.grpLetterhead.ResumeLayout(False)
        Me.grpLetterhead.PerformLayout()
        Me.grpSimpleInvoice.ResumeLayout(False)
        CType(Me.pbx1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFooter.ResumeLayout(False)
        Me.grpCopies.ResumeLayout(False)
        Me.grpCopies.PerformLayout()
        CType(Me.nudWT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudInv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.grpCol.ResumeLayout(False)
        CType(Me.pbxLower, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxUpper, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpMeasurement.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.grpTurnaround.ResumeLayout(False)
        Me.grpTurnaround.PerformLayout()
        CType(Me.nudTurnround, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPWF.ResumeLayout(False)
        Me.grpPWF.PerformLayout()
        Me.grpJobsPerDay.ResumeLayout(False)
        Me.grpJobsPerDay.PerformLayout()
        CType(Me.nudJobs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.grpBackup.ResumeLayout(False)
        Me.grpNetwork.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabOptions As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents grpMeasurement As System.Windows.Forms.GroupBox
    Friend WithEvents rdoInches As System.Windows.Forms.RadioButton
    Friend WithEvents rdoMm As System.Windows.Forms.RadioButton
    Friend WithEvents rdoCm As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblX As System.Windows.Forms.Label
    Friend WithEvents txtWarnY As System.Windows.Forms.TextBox
    Friend WithEvents txtWarnX As System.Windows.Forms.TextBox
    Friend WithEvents txtInvNum As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents grpCopies As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents nudWT As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudInv As System.Windows.Forms.NumericUpDown
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents txtWaste As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtLowStock As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtMinCharge As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents grpFooter As System.Windows.Forms.GroupBox
    Friend WithEvents lblProg As System.Windows.Forms.Label
    Friend WithEvents grpCol As System.Windows.Forms.GroupBox
    Friend WithEvents chkPreView As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents chkDefault As System.Windows.Forms.CheckBox
    Friend WithEvents pbxUpper As System.Windows.Forms.PictureBox
    Friend WithEvents pbxLower As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents chkNetwork As System.Windows.Forms.CheckBox
    Friend WithEvents grpNetwork As System.Windows.Forms.GroupBox
    Friend WithEvents lblNetwork As System.Windows.Forms.Label
    Friend WithEvents grpBackup As System.Windows.Forms.GroupBox
    Friend WithEvents chkBackup As System.Windows.Forms.CheckBox
    Friend WithEvents lblBackup As System.Windows.Forms.Label
    Friend WithEvents grpArchive As System.Windows.Forms.GroupBox
    Friend WithEvents gbtSave As GradedButton.GradedButton
    Friend WithEvents gbtCancel As GradedButton.GradedButton
    Friend WithEvents gbtSetPW As GradedButton.GradedButton
    Friend WithEvents gbtUpdate As GradedButton.GradedButton
    Friend WithEvents gbtCleanup As GradedButton.GradedButton
    Friend WithEvents gbtNewDB As GradedButton.GradedButton
    Friend WithEvents gbtUpper As GradedButton.GradedButton
    Friend WithEvents gbtLower As GradedButton.GradedButton
    Friend WithEvents chkWholePounds As System.Windows.Forms.CheckBox
    Friend WithEvents gbtSample As GradedButton.GradedButton
    Friend WithEvents grpLetterhead As System.Windows.Forms.GroupBox
    Friend WithEvents rdoImage As System.Windows.Forms.RadioButton
    Friend WithEvents grpSimpleInvoice As System.Windows.Forms.GroupBox
    Friend WithEvents gbtFont As GradedButton.GradedButton
    Friend WithEvents gbtCol As GradedButton.GradedButton
    Friend WithEvents pbx1 As System.Windows.Forms.PictureBox
    Friend WithEvents rdoLetterhead As System.Windows.Forms.RadioButton
    Friend WithEvents rdoSimpleStyle As System.Windows.Forms.RadioButton
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nudTurnround As System.Windows.Forms.NumericUpDown
    Friend WithEvents grpPWF As System.Windows.Forms.GroupBox
    Friend WithEvents grpJobsPerDay As System.Windows.Forms.GroupBox
    Friend WithEvents nudJobs As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkUse As System.Windows.Forms.CheckBox
    Friend WithEvents lblJobsUsed As System.Windows.Forms.Label
    Friend WithEvents lblCollDate As System.Windows.Forms.Label
    Friend WithEvents lblSpecOrder As System.Windows.Forms.Label
    Friend WithEvents txtSpecOrder As System.Windows.Forms.TextBox
    Friend WithEvents chkPrintDisc As System.Windows.Forms.CheckBox
    Friend WithEvents chkDefaultSize As System.Windows.Forms.CheckBox
    Friend WithEvents grpTurnaround As System.Windows.Forms.GroupBox
    Friend WithEvents ChkLBClosed As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents gbtFooter As GradedButton.GradedButton
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
End Class
