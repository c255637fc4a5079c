Partial Class frmValues

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Friend WithEvents tabValues As System.Windows.Forms.TabControl
    Friend WithEvents tabMount As System.Windows.Forms.TabPage
    Friend WithEvents tabGlass As System.Windows.Forms.TabPage
    Friend WithEvents tabSundries As System.Windows.Forms.TabPage
    Friend WithEvents tabPercent As System.Windows.Forms.TabPage
    Friend WithEvents tabFrame As System.Windows.Forms.TabPage
    Friend WithEvents cboMountVal As System.Windows.Forms.ComboBox
    Friend WithEvents cboGlassVal As System.Windows.Forms.ComboBox
    Friend WithEvents txtGlassVal As System.Windows.Forms.TextBox
    Friend WithEvents txtMountVal As System.Windows.Forms.TextBox
    Friend WithEvents lblReminder As System.Windows.Forms.Label
    Friend WithEvents lblMtReminder As System.Windows.Forms.Label
    Friend WithEvents txtGlBase As System.Windows.Forms.TextBox
    Friend WithEvents txtMtBase As System.Windows.Forms.TextBox
    Friend WithEvents cboSundVal As System.Windows.Forms.ComboBox
    Friend WithEvents txtSundVal As System.Windows.Forms.TextBox
    Friend WithEvents lblSundRem As System.Windows.Forms.Label
    Friend WithEvents grpValType As System.Windows.Forms.GroupBox
    Friend WithEvents lblValTpe As System.Windows.Forms.Label
    Friend WithEvents rboSingleVal As System.Windows.Forms.RadioButton
    Friend WithEvents rboPerimVal As System.Windows.Forms.RadioButton
    Friend WithEvents rboAreaVal As System.Windows.Forms.RadioButton
    Friend WithEvents txtFrameBase As System.Windows.Forms.TextBox
    Friend WithEvents lblFrameBase As System.Windows.Forms.Label
    Friend WithEvents txtMolMarkup As System.Windows.Forms.TextBox
    Friend WithEvents lblMolMarkup As System.Windows.Forms.Label
    Friend WithEvents txtMolLengthMarkup As System.Windows.Forms.TextBox
    Friend WithEvents lblMolLengthMarkup As System.Windows.Forms.Label
    Friend WithEvents txtVat As System.Windows.Forms.TextBox
    Friend WithEvents lblVat As System.Windows.Forms.Label
    Friend WithEvents txtDeposit As System.Windows.Forms.TextBox
    Friend WithEvents lblDeposit As System.Windows.Forms.Label
    Friend WithEvents lblDiscount As System.Windows.Forms.Label
    Friend WithEvents lblRetail As System.Windows.Forms.Label
    Friend WithEvents lblRetail1 As System.Windows.Forms.Label
    Friend WithEvents lblRetail2 As System.Windows.Forms.Label
    Friend WithEvents PrintPreviewDialog2 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents grpButtons As System.Windows.Forms.GroupBox
    Friend WithEvents SaveFileDialog2 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog2 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ttpPence As System.Windows.Forms.ToolTip
    Friend WithEvents txtBase As System.Windows.Forms.TextBox
    Friend WithEvents lblBase As System.Windows.Forms.Label
    Friend WithEvents nudDisc As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grpVAT As System.Windows.Forms.GroupBox
    Friend WithEvents gbtClose As GradedButton.GradedButton
    Friend WithEvents gbtPrint As GradedButton.GradedButton
    Friend WithEvents gbtRestore As GradedButton.GradedButton
    Friend WithEvents gbtBackup As GradedButton.GradedButton
    Friend WithEvents gbtFrameSave As GradedButton.GradedButton
    Friend WithEvents gbtMountSave As GradedButton.GradedButton
    Friend WithEvents gbtGlassSave As GradedButton.GradedButton
    Friend WithEvents gbtSundSave As GradedButton.GradedButton
    Friend WithEvents gbtPercentSave As GradedButton.GradedButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblTaxAbb As System.Windows.Forms.Label
    Friend WithEvents txtTaxAbb As System.Windows.Forms.TextBox
    Friend WithEvents chkNotVat As System.Windows.Forms.CheckBox
    Friend WithEvents chkSample As System.Windows.Forms.CheckBox
    Friend WithEvents lblUpperMarkup As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtVATNum As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmValues))
        Me.tabValues = New System.Windows.Forms.TabControl
        Me.tabFrame = New System.Windows.Forms.TabPage
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblUpperMarkup = New System.Windows.Forms.Label
        Me.gbtFrameSave = New GradedButton.GradedButton
        Me.lblMolLengthMarkup = New System.Windows.Forms.Label
        Me.txtMolLengthMarkup = New System.Windows.Forms.TextBox
        Me.lblMolMarkup = New System.Windows.Forms.Label
        Me.txtMolMarkup = New System.Windows.Forms.TextBox
        Me.lblFrameBase = New System.Windows.Forms.Label
        Me.txtFrameBase = New System.Windows.Forms.TextBox
        Me.tabMount = New System.Windows.Forms.TabPage
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.gbtMountSave = New GradedButton.GradedButton
        Me.lblRetail = New System.Windows.Forms.Label
        Me.txtMtBase = New System.Windows.Forms.TextBox
        Me.lblMtReminder = New System.Windows.Forms.Label
        Me.txtMountVal = New System.Windows.Forms.TextBox
        Me.cboMountVal = New System.Windows.Forms.ComboBox
        Me.tabGlass = New System.Windows.Forms.TabPage
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.gbtGlassSave = New GradedButton.GradedButton
        Me.lblRetail1 = New System.Windows.Forms.Label
        Me.txtGlBase = New System.Windows.Forms.TextBox
        Me.lblReminder = New System.Windows.Forms.Label
        Me.txtGlassVal = New System.Windows.Forms.TextBox
        Me.cboGlassVal = New System.Windows.Forms.ComboBox
        Me.tabSundries = New System.Windows.Forms.TabPage
        Me.gbtSundSave = New GradedButton.GradedButton
        Me.lblBase = New System.Windows.Forms.Label
        Me.txtBase = New System.Windows.Forms.TextBox
        Me.lblRetail2 = New System.Windows.Forms.Label
        Me.grpValType = New System.Windows.Forms.GroupBox
        Me.rboAreaVal = New System.Windows.Forms.RadioButton
        Me.rboPerimVal = New System.Windows.Forms.RadioButton
        Me.rboSingleVal = New System.Windows.Forms.RadioButton
        Me.lblValTpe = New System.Windows.Forms.Label
        Me.lblSundRem = New System.Windows.Forms.Label
        Me.txtSundVal = New System.Windows.Forms.TextBox
        Me.cboSundVal = New System.Windows.Forms.ComboBox
        Me.tabPercent = New System.Windows.Forms.TabPage
        Me.chkNotVat = New System.Windows.Forms.CheckBox
        Me.gbtPercentSave = New GradedButton.GradedButton
        Me.grpVAT = New System.Windows.Forms.GroupBox
        Me.lblTaxAbb = New System.Windows.Forms.Label
        Me.txtTaxAbb = New System.Windows.Forms.TextBox
        Me.txtVATNum = New System.Windows.Forms.TextBox
        Me.txtVat = New System.Windows.Forms.TextBox
        Me.lblVat = New System.Windows.Forms.Label
        Me.nudDisc = New System.Windows.Forms.NumericUpDown
        Me.lblDiscount = New System.Windows.Forms.Label
        Me.lblDeposit = New System.Windows.Forms.Label
        Me.txtDeposit = New System.Windows.Forms.TextBox
        Me.PrintPreviewDialog2 = New System.Windows.Forms.PrintPreviewDialog
        Me.grpButtons = New System.Windows.Forms.GroupBox
        Me.chkSample = New System.Windows.Forms.CheckBox
        Me.gbtBackup = New GradedButton.GradedButton
        Me.gbtRestore = New GradedButton.GradedButton
        Me.gbtPrint = New GradedButton.GradedButton
        Me.gbtClose = New GradedButton.GradedButton
        Me.SaveFileDialog2 = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog
        Me.ttpPence = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.tabValues.SuspendLayout()
        Me.tabFrame.SuspendLayout()
        Me.tabMount.SuspendLayout()
        Me.tabGlass.SuspendLayout()
        Me.tabSundries.SuspendLayout()
        Me.grpValType.SuspendLayout()
        Me.tabPercent.SuspendLayout()
        Me.grpVAT.SuspendLayout()
        CType(Me.nudDisc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabValues
        '
        Me.tabValues.Controls.Add(Me.tabFrame)
        Me.tabValues.Controls.Add(Me.tabMount)
        Me.tabValues.Controls.Add(Me.tabGlass)
        Me.tabValues.Controls.Add(Me.tabSundries)
        Me.tabValues.Controls.Add(Me.tabPercent)
        Me.tabValues.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.tabValues.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabValues.Location = New System.Drawing.Point(29, 37)
        Me.tabValues.Name = "tabValues"
        Me.tabValues.SelectedIndex = 0
        Me.tabValues.Size = New System.Drawing.Size(374, 231)
        Me.tabValues.TabIndex = 2
        '
        'tabFrame
        '
        Me.tabFrame.Controls.Add(Me.Label9)
        Me.tabFrame.Controls.Add(Me.lblUpperMarkup)
        Me.tabFrame.Controls.Add(Me.gbtFrameSave)
        Me.tabFrame.Controls.Add(Me.lblMolLengthMarkup)
        Me.tabFrame.Controls.Add(Me.txtMolLengthMarkup)
        Me.tabFrame.Controls.Add(Me.lblMolMarkup)
        Me.tabFrame.Controls.Add(Me.txtMolMarkup)
        Me.tabFrame.Controls.Add(Me.lblFrameBase)
        Me.tabFrame.Controls.Add(Me.txtFrameBase)
        Me.tabFrame.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabFrame.Location = New System.Drawing.Point(4, 26)
        Me.tabFrame.Name = "tabFrame"
        Me.tabFrame.Size = New System.Drawing.Size(366, 201)
        Me.tabFrame.TabIndex = 0
        Me.tabFrame.Text = "Frame"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(118, 28)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(61, 17)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "(default)"
        '
        'lblUpperMarkup
        '
        Me.lblUpperMarkup.AutoSize = True
        Me.lblUpperMarkup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUpperMarkup.Location = New System.Drawing.Point(94, 81)
        Me.lblUpperMarkup.Name = "lblUpperMarkup"
        Me.lblUpperMarkup.Size = New System.Drawing.Size(61, 17)
        Me.lblUpperMarkup.TabIndex = 10
        Me.lblUpperMarkup.Text = "(default)"
        '
        'gbtFrameSave
        '
        Me.gbtFrameSave.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtFrameSave.ForeColor = System.Drawing.Color.Black
        Me.gbtFrameSave.Location = New System.Drawing.Point(278, 152)
        Me.gbtFrameSave.Name = "gbtFrameSave"
        Me.gbtFrameSave.Size = New System.Drawing.Size(68, 28)
        Me.gbtFrameSave.TabIndex = 8
        Me.gbtFrameSave.Text = "Save"
        Me.gbtFrameSave.UseVisualStyleBackColor = True
        '
        'lblMolLengthMarkup
        '
        Me.lblMolLengthMarkup.Location = New System.Drawing.Point(24, 120)
        Me.lblMolLengthMarkup.Name = "lblMolLengthMarkup"
        Me.lblMolLengthMarkup.Size = New System.Drawing.Size(125, 37)
        Me.lblMolLengthMarkup.TabIndex = 5
        Me.lblMolLengthMarkup.Text = "Lengths of moulding markup"
        '
        'txtMolLengthMarkup
        '
        Me.txtMolLengthMarkup.BackColor = System.Drawing.Color.Yellow
        Me.txtMolLengthMarkup.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMolLengthMarkup.Location = New System.Drawing.Point(179, 125)
        Me.txtMolLengthMarkup.Name = "txtMolLengthMarkup"
        Me.txtMolLengthMarkup.Size = New System.Drawing.Size(67, 25)
        Me.txtMolLengthMarkup.TabIndex = 4
        '
        'lblMolMarkup
        '
        Me.lblMolMarkup.Location = New System.Drawing.Point(24, 66)
        Me.lblMolMarkup.Name = "lblMolMarkup"
        Me.lblMolMarkup.Size = New System.Drawing.Size(96, 38)
        Me.lblMolMarkup.TabIndex = 3
        Me.lblMolMarkup.Text = "Moulding markup"
        '
        'txtMolMarkup
        '
        Me.txtMolMarkup.BackColor = System.Drawing.Color.Yellow
        Me.txtMolMarkup.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMolMarkup.Location = New System.Drawing.Point(179, 72)
        Me.txtMolMarkup.Name = "txtMolMarkup"
        Me.txtMolMarkup.Size = New System.Drawing.Size(67, 25)
        Me.txtMolMarkup.TabIndex = 2
        '
        'lblFrameBase
        '
        Me.lblFrameBase.Location = New System.Drawing.Point(24, 28)
        Me.lblFrameBase.Name = "lblFrameBase"
        Me.lblFrameBase.Size = New System.Drawing.Size(106, 18)
        Me.lblFrameBase.TabIndex = 1
        Me.lblFrameBase.Text = "Frame Base"
        '
        'txtFrameBase
        '
        Me.txtFrameBase.BackColor = System.Drawing.Color.Yellow
        Me.txtFrameBase.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFrameBase.Location = New System.Drawing.Point(179, 23)
        Me.txtFrameBase.Name = "txtFrameBase"
        Me.txtFrameBase.Size = New System.Drawing.Size(67, 25)
        Me.txtFrameBase.TabIndex = 0
        '
        'tabMount
        '
        Me.tabMount.Controls.Add(Me.Label5)
        Me.tabMount.Controls.Add(Me.Label4)
        Me.tabMount.Controls.Add(Me.Label3)
        Me.tabMount.Controls.Add(Me.gbtMountSave)
        Me.tabMount.Controls.Add(Me.lblRetail)
        Me.tabMount.Controls.Add(Me.txtMtBase)
        Me.tabMount.Controls.Add(Me.lblMtReminder)
        Me.tabMount.Controls.Add(Me.txtMountVal)
        Me.tabMount.Controls.Add(Me.cboMountVal)
        Me.tabMount.Location = New System.Drawing.Point(4, 26)
        Me.tabMount.Name = "tabMount"
        Me.tabMount.Size = New System.Drawing.Size(366, 201)
        Me.tabMount.TabIndex = 1
        Me.tabMount.Text = "Mount"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(270, 37)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 17)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Start from"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(191, 37)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(36, 17)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Cost"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(24, 37)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(97, 17)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Mount Label"
        '
        'gbtMountSave
        '
        Me.gbtMountSave.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtMountSave.ForeColor = System.Drawing.Color.Black
        Me.gbtMountSave.Location = New System.Drawing.Point(278, 152)
        Me.gbtMountSave.Name = "gbtMountSave"
        Me.gbtMountSave.Size = New System.Drawing.Size(68, 28)
        Me.gbtMountSave.TabIndex = 9
        Me.gbtMountSave.Text = "Save"
        Me.gbtMountSave.UseVisualStyleBackColor = True
        '
        'lblRetail
        '
        Me.lblRetail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRetail.Location = New System.Drawing.Point(38, 128)
        Me.lblRetail.Name = "lblRetail"
        Me.lblRetail.Size = New System.Drawing.Size(154, 19)
        Me.lblRetail.TabIndex = 8
        Me.lblRetail.Text = "Retail (pence sq/Cm)"
        '
        'txtMtBase
        '
        Me.txtMtBase.BackColor = System.Drawing.Color.Yellow
        Me.txtMtBase.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMtBase.Location = New System.Drawing.Point(274, 68)
        Me.txtMtBase.Name = "txtMtBase"
        Me.txtMtBase.Size = New System.Drawing.Size(67, 25)
        Me.txtMtBase.TabIndex = 6
        '
        'lblMtReminder
        '
        Me.lblMtReminder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMtReminder.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblMtReminder.Location = New System.Drawing.Point(38, 157)
        Me.lblMtReminder.Name = "lblMtReminder"
        Me.lblMtReminder.Size = New System.Drawing.Size(213, 18)
        Me.lblMtReminder.TabIndex = 4
        Me.lblMtReminder.Text = "Remember to 'Save' each value. >"
        '
        'txtMountVal
        '
        Me.txtMountVal.BackColor = System.Drawing.Color.Yellow
        Me.txtMountVal.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMountVal.Location = New System.Drawing.Point(184, 68)
        Me.txtMountVal.Name = "txtMountVal"
        Me.txtMountVal.Size = New System.Drawing.Size(67, 25)
        Me.txtMountVal.TabIndex = 2
        '
        'cboMountVal
        '
        Me.cboMountVal.BackColor = System.Drawing.Color.Yellow
        Me.cboMountVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMountVal.Location = New System.Drawing.Point(19, 68)
        Me.cboMountVal.Name = "cboMountVal"
        Me.cboMountVal.Size = New System.Drawing.Size(154, 25)
        Me.cboMountVal.TabIndex = 1
        '
        'tabGlass
        '
        Me.tabGlass.Controls.Add(Me.Label8)
        Me.tabGlass.Controls.Add(Me.Label7)
        Me.tabGlass.Controls.Add(Me.Label6)
        Me.tabGlass.Controls.Add(Me.gbtGlassSave)
        Me.tabGlass.Controls.Add(Me.lblRetail1)
        Me.tabGlass.Controls.Add(Me.txtGlBase)
        Me.tabGlass.Controls.Add(Me.lblReminder)
        Me.tabGlass.Controls.Add(Me.txtGlassVal)
        Me.tabGlass.Controls.Add(Me.cboGlassVal)
        Me.tabGlass.Location = New System.Drawing.Point(4, 26)
        Me.tabGlass.Name = "tabGlass"
        Me.tabGlass.Size = New System.Drawing.Size(366, 201)
        Me.tabGlass.TabIndex = 2
        Me.tabGlass.Text = "Glass"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(270, 37)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(70, 17)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "Start from"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(191, 37)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(36, 17)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Cost"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(29, 37)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(94, 17)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Glass Label"
        '
        'gbtGlassSave
        '
        Me.gbtGlassSave.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtGlassSave.ForeColor = System.Drawing.Color.Black
        Me.gbtGlassSave.Location = New System.Drawing.Point(278, 152)
        Me.gbtGlassSave.Name = "gbtGlassSave"
        Me.gbtGlassSave.Size = New System.Drawing.Size(68, 28)
        Me.gbtGlassSave.TabIndex = 10
        Me.gbtGlassSave.Text = "Save"
        Me.gbtGlassSave.UseVisualStyleBackColor = True
        '
        'lblRetail1
        '
        Me.lblRetail1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRetail1.Location = New System.Drawing.Point(38, 128)
        Me.lblRetail1.Name = "lblRetail1"
        Me.lblRetail1.Size = New System.Drawing.Size(154, 19)
        Me.lblRetail1.TabIndex = 9
        Me.lblRetail1.Text = "Retail (pence sq/Cm)"
        '
        'txtGlBase
        '
        Me.txtGlBase.BackColor = System.Drawing.Color.Yellow
        Me.txtGlBase.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGlBase.Location = New System.Drawing.Point(274, 68)
        Me.txtGlBase.Name = "txtGlBase"
        Me.txtGlBase.Size = New System.Drawing.Size(67, 25)
        Me.txtGlBase.TabIndex = 4
        '
        'lblReminder
        '
        Me.lblReminder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReminder.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblReminder.Location = New System.Drawing.Point(38, 157)
        Me.lblReminder.Name = "lblReminder"
        Me.lblReminder.Size = New System.Drawing.Size(216, 18)
        Me.lblReminder.TabIndex = 3
        Me.lblReminder.Text = "Remember to 'Save' each value. >"
        '
        'txtGlassVal
        '
        Me.txtGlassVal.BackColor = System.Drawing.Color.Yellow
        Me.txtGlassVal.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGlassVal.Location = New System.Drawing.Point(184, 68)
        Me.txtGlassVal.Name = "txtGlassVal"
        Me.txtGlassVal.Size = New System.Drawing.Size(67, 25)
        Me.txtGlassVal.TabIndex = 1
        '
        'cboGlassVal
        '
        Me.cboGlassVal.BackColor = System.Drawing.Color.Yellow
        Me.cboGlassVal.Location = New System.Drawing.Point(19, 68)
        Me.cboGlassVal.Name = "cboGlassVal"
        Me.cboGlassVal.Size = New System.Drawing.Size(154, 25)
        Me.cboGlassVal.TabIndex = 0
        '
        'tabSundries
        '
        Me.tabSundries.Controls.Add(Me.gbtSundSave)
        Me.tabSundries.Controls.Add(Me.lblBase)
        Me.tabSundries.Controls.Add(Me.txtBase)
        Me.tabSundries.Controls.Add(Me.lblRetail2)
        Me.tabSundries.Controls.Add(Me.grpValType)
        Me.tabSundries.Controls.Add(Me.lblSundRem)
        Me.tabSundries.Controls.Add(Me.txtSundVal)
        Me.tabSundries.Controls.Add(Me.cboSundVal)
        Me.tabSundries.Location = New System.Drawing.Point(4, 26)
        Me.tabSundries.Name = "tabSundries"
        Me.tabSundries.Size = New System.Drawing.Size(366, 201)
        Me.tabSundries.TabIndex = 3
        Me.tabSundries.Text = "Sundries"
        '
        'gbtSundSave
        '
        Me.gbtSundSave.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtSundSave.ForeColor = System.Drawing.Color.Black
        Me.gbtSundSave.Location = New System.Drawing.Point(278, 152)
        Me.gbtSundSave.Name = "gbtSundSave"
        Me.gbtSundSave.Size = New System.Drawing.Size(68, 28)
        Me.gbtSundSave.TabIndex = 12
        Me.gbtSundSave.Text = "Save"
        Me.gbtSundSave.UseVisualStyleBackColor = True
        '
        'lblBase
        '
        Me.lblBase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBase.Location = New System.Drawing.Point(278, 111)
        Me.lblBase.Name = "lblBase"
        Me.lblBase.Size = New System.Drawing.Size(68, 18)
        Me.lblBase.TabIndex = 11
        Me.lblBase.Text = "Start from"
        '
        'txtBase
        '
        Me.txtBase.BackColor = System.Drawing.Color.Yellow
        Me.txtBase.Enabled = False
        Me.txtBase.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBase.Location = New System.Drawing.Point(278, 83)
        Me.txtBase.Name = "txtBase"
        Me.txtBase.Size = New System.Drawing.Size(58, 25)
        Me.txtBase.TabIndex = 10
        '
        'lblRetail2
        '
        Me.lblRetail2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRetail2.Location = New System.Drawing.Point(77, 120)
        Me.lblRetail2.Name = "lblRetail2"
        Me.lblRetail2.Size = New System.Drawing.Size(173, 18)
        Me.lblRetail2.TabIndex = 9
        Me.lblRetail2.Text = "Retail (pence Cm or sq/Cm)"
        '
        'grpValType
        '
        Me.grpValType.Controls.Add(Me.rboAreaVal)
        Me.grpValType.Controls.Add(Me.rboPerimVal)
        Me.grpValType.Controls.Add(Me.rboSingleVal)
        Me.grpValType.Controls.Add(Me.lblValTpe)
        Me.grpValType.Location = New System.Drawing.Point(48, 9)
        Me.grpValType.Name = "grpValType"
        Me.grpValType.Size = New System.Drawing.Size(278, 65)
        Me.grpValType.TabIndex = 7
        Me.grpValType.TabStop = False
        '
        'rboAreaVal
        '
        Me.rboAreaVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rboAreaVal.Location = New System.Drawing.Point(163, 37)
        Me.rboAreaVal.Name = "rboAreaVal"
        Me.rboAreaVal.Size = New System.Drawing.Size(106, 18)
        Me.rboAreaVal.TabIndex = 3
        Me.rboAreaVal.Text = "x Area"
        '
        'rboPerimVal
        '
        Me.rboPerimVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rboPerimVal.Location = New System.Drawing.Point(19, 37)
        Me.rboPerimVal.Name = "rboPerimVal"
        Me.rboPerimVal.Size = New System.Drawing.Size(144, 18)
        Me.rboPerimVal.TabIndex = 2
        Me.rboPerimVal.Text = "x Perimeter"
        '
        'rboSingleVal
        '
        Me.rboSingleVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rboSingleVal.Location = New System.Drawing.Point(163, 18)
        Me.rboSingleVal.Name = "rboSingleVal"
        Me.rboSingleVal.Size = New System.Drawing.Size(106, 19)
        Me.rboSingleVal.TabIndex = 1
        Me.rboSingleVal.Text = "Single value"
        '
        'lblValTpe
        '
        Me.lblValTpe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValTpe.Location = New System.Drawing.Point(10, 18)
        Me.lblValTpe.Name = "lblValTpe"
        Me.lblValTpe.Size = New System.Drawing.Size(153, 19)
        Me.lblValTpe.TabIndex = 0
        Me.lblValTpe.Text = "Is this value to be ....?"
        '
        'lblSundRem
        '
        Me.lblSundRem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSundRem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblSundRem.Location = New System.Drawing.Point(38, 157)
        Me.lblSundRem.Name = "lblSundRem"
        Me.lblSundRem.Size = New System.Drawing.Size(212, 18)
        Me.lblSundRem.TabIndex = 5
        Me.lblSundRem.Text = "Remember to 'Save' each value. >"
        '
        'txtSundVal
        '
        Me.txtSundVal.BackColor = System.Drawing.Color.Yellow
        Me.txtSundVal.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSundVal.Location = New System.Drawing.Point(202, 83)
        Me.txtSundVal.Name = "txtSundVal"
        Me.txtSundVal.Size = New System.Drawing.Size(57, 25)
        Me.txtSundVal.TabIndex = 3
        '
        'cboSundVal
        '
        Me.cboSundVal.BackColor = System.Drawing.Color.Yellow
        Me.cboSundVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSundVal.Location = New System.Drawing.Point(29, 83)
        Me.cboSundVal.Name = "cboSundVal"
        Me.cboSundVal.Size = New System.Drawing.Size(153, 25)
        Me.cboSundVal.Sorted = True
        Me.cboSundVal.TabIndex = 2
        '
        'tabPercent
        '
        Me.tabPercent.Controls.Add(Me.chkNotVat)
        Me.tabPercent.Controls.Add(Me.gbtPercentSave)
        Me.tabPercent.Controls.Add(Me.grpVAT)
        Me.tabPercent.Controls.Add(Me.nudDisc)
        Me.tabPercent.Controls.Add(Me.lblDiscount)
        Me.tabPercent.Controls.Add(Me.lblDeposit)
        Me.tabPercent.Controls.Add(Me.txtDeposit)
        Me.tabPercent.Location = New System.Drawing.Point(4, 26)
        Me.tabPercent.Name = "tabPercent"
        Me.tabPercent.Size = New System.Drawing.Size(366, 201)
        Me.tabPercent.TabIndex = 4
        Me.tabPercent.Text = "% + VAT"
        '
        'chkNotVat
        '
        Me.chkNotVat.AutoSize = True
        Me.chkNotVat.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkNotVat.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNotVat.Location = New System.Drawing.Point(41, 21)
        Me.chkNotVat.Name = "chkNotVat"
        Me.chkNotVat.Size = New System.Drawing.Size(148, 19)
        Me.chkNotVat.TabIndex = 20
        Me.chkNotVat.Text = "Not VAT registered"
        Me.chkNotVat.UseVisualStyleBackColor = True
        '
        'gbtPercentSave
        '
        Me.gbtPercentSave.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtPercentSave.ForeColor = System.Drawing.Color.Black
        Me.gbtPercentSave.Location = New System.Drawing.Point(278, 152)
        Me.gbtPercentSave.Name = "gbtPercentSave"
        Me.gbtPercentSave.Size = New System.Drawing.Size(68, 28)
        Me.gbtPercentSave.TabIndex = 19
        Me.gbtPercentSave.Text = "Save"
        Me.gbtPercentSave.UseVisualStyleBackColor = True
        '
        'grpVAT
        '
        Me.grpVAT.Controls.Add(Me.lblTaxAbb)
        Me.grpVAT.Controls.Add(Me.txtTaxAbb)
        Me.grpVAT.Controls.Add(Me.txtVATNum)
        Me.grpVAT.Controls.Add(Me.txtVat)
        Me.grpVAT.Controls.Add(Me.lblVat)
        Me.grpVAT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpVAT.Location = New System.Drawing.Point(14, 46)
        Me.grpVAT.Name = "grpVAT"
        Me.grpVAT.Size = New System.Drawing.Size(196, 134)
        Me.grpVAT.TabIndex = 17
        Me.grpVAT.TabStop = False
        Me.grpVAT.Text = "VAT number && details"
        '
        'lblTaxAbb
        '
        Me.lblTaxAbb.AutoSize = True
        Me.lblTaxAbb.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaxAbb.Location = New System.Drawing.Point(6, 99)
        Me.lblTaxAbb.Name = "lblTaxAbb"
        Me.lblTaxAbb.Size = New System.Drawing.Size(111, 16)
        Me.lblTaxAbb.TabIndex = 20
        Me.lblTaxAbb.Text = "Tax abbreviation"
        '
        'txtTaxAbb
        '
        Me.txtTaxAbb.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxAbb.Location = New System.Drawing.Point(116, 95)
        Me.txtTaxAbb.MaxLength = 10
        Me.txtTaxAbb.Name = "txtTaxAbb"
        Me.txtTaxAbb.Size = New System.Drawing.Size(65, 25)
        Me.txtTaxAbb.TabIndex = 21
        '
        'txtVATNum
        '
        Me.txtVATNum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVATNum.Location = New System.Drawing.Point(14, 22)
        Me.txtVATNum.MaxLength = 15
        Me.txtVATNum.Name = "txtVATNum"
        Me.txtVATNum.Size = New System.Drawing.Size(161, 25)
        Me.txtVATNum.TabIndex = 0
        '
        'txtVat
        '
        Me.txtVat.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVat.Location = New System.Drawing.Point(116, 63)
        Me.txtVat.Name = "txtVat"
        Me.txtVat.Size = New System.Drawing.Size(59, 25)
        Me.txtVat.TabIndex = 0
        '
        'lblVat
        '
        Me.lblVat.Location = New System.Drawing.Point(46, 67)
        Me.lblVat.Name = "lblVat"
        Me.lblVat.Size = New System.Drawing.Size(64, 20)
        Me.lblVat.TabIndex = 1
        Me.lblVat.Text = "VAT%"
        Me.lblVat.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nudDisc
        '
        Me.nudDisc.BackColor = System.Drawing.Color.White
        Me.nudDisc.DecimalPlaces = 1
        Me.nudDisc.Increment = New Decimal(New Integer() {25, 0, 0, 65536})
        Me.nudDisc.Location = New System.Drawing.Point(278, 104)
        Me.nudDisc.Maximum = New Decimal(New Integer() {975, 0, 0, 65536})
        Me.nudDisc.Name = "nudDisc"
        Me.nudDisc.ReadOnly = True
        Me.nudDisc.Size = New System.Drawing.Size(57, 23)
        Me.nudDisc.TabIndex = 16
        Me.nudDisc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ttpPence.SetToolTip(Me.nudDisc, "% off total price")
        '
        'lblDiscount
        '
        Me.lblDiscount.Location = New System.Drawing.Point(253, 82)
        Me.lblDiscount.Name = "lblDiscount"
        Me.lblDiscount.Size = New System.Drawing.Size(93, 20)
        Me.lblDiscount.TabIndex = 7
        Me.lblDiscount.Text = "Discount %"
        Me.lblDiscount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDeposit
        '
        Me.lblDeposit.Location = New System.Drawing.Point(264, 16)
        Me.lblDeposit.Name = "lblDeposit"
        Me.lblDeposit.Size = New System.Drawing.Size(82, 23)
        Me.lblDeposit.TabIndex = 5
        Me.lblDeposit.Text = "Deposit %"
        Me.lblDeposit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDeposit
        '
        Me.txtDeposit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeposit.Location = New System.Drawing.Point(284, 46)
        Me.txtDeposit.Name = "txtDeposit"
        Me.txtDeposit.Size = New System.Drawing.Size(51, 25)
        Me.txtDeposit.TabIndex = 4
        '
        'PrintPreviewDialog2
        '
        Me.PrintPreviewDialog2.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog2.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog2.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog2.Enabled = True
        Me.PrintPreviewDialog2.Icon = CType(resources.GetObject("PrintPreviewDialog2.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog2.Name = "PrintPreviewDialog2"
        Me.PrintPreviewDialog2.Visible = False
        '
        'grpButtons
        '
        Me.grpButtons.Controls.Add(Me.chkSample)
        Me.grpButtons.Controls.Add(Me.gbtBackup)
        Me.grpButtons.Controls.Add(Me.gbtRestore)
        Me.grpButtons.Controls.Add(Me.gbtPrint)
        Me.grpButtons.Controls.Add(Me.gbtClose)
        Me.grpButtons.Location = New System.Drawing.Point(422, 62)
        Me.grpButtons.Name = "grpButtons"
        Me.grpButtons.Size = New System.Drawing.Size(95, 206)
        Me.grpButtons.TabIndex = 7
        Me.grpButtons.TabStop = False
        '
        'chkSample
        '
        Me.chkSample.AutoSize = True
        Me.chkSample.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSample.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSample.ForeColor = System.Drawing.Color.MediumBlue
        Me.chkSample.Location = New System.Drawing.Point(10, 85)
        Me.chkSample.Name = "chkSample"
        Me.chkSample.Size = New System.Drawing.Size(80, 19)
        Me.chkSample.TabIndex = 12
        Me.chkSample.Text = "(Sample)"
        Me.chkSample.UseVisualStyleBackColor = True
        '
        'gbtBackup
        '
        Me.gbtBackup.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtBackup.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtBackup.Location = New System.Drawing.Point(11, 16)
        Me.gbtBackup.Name = "gbtBackup"
        Me.gbtBackup.Size = New System.Drawing.Size(72, 28)
        Me.gbtBackup.TabIndex = 11
        Me.gbtBackup.Text = "Export"
        Me.gbtBackup.UseVisualStyleBackColor = True
        '
        'gbtRestore
        '
        Me.gbtRestore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtRestore.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtRestore.Location = New System.Drawing.Point(11, 54)
        Me.gbtRestore.Name = "gbtRestore"
        Me.gbtRestore.Size = New System.Drawing.Size(72, 28)
        Me.gbtRestore.TabIndex = 10
        Me.gbtRestore.Text = "Import"
        Me.gbtRestore.UseVisualStyleBackColor = True
        '
        'gbtPrint
        '
        Me.gbtPrint.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtPrint.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtPrint.Location = New System.Drawing.Point(11, 121)
        Me.gbtPrint.Name = "gbtPrint"
        Me.gbtPrint.Size = New System.Drawing.Size(72, 28)
        Me.gbtPrint.TabIndex = 9
        Me.gbtPrint.Text = "Print"
        Me.gbtPrint.UseVisualStyleBackColor = True
        '
        'gbtClose
        '
        Me.gbtClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.gbtClose.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtClose.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtClose.Location = New System.Drawing.Point(11, 162)
        Me.gbtClose.Name = "gbtClose"
        Me.gbtClose.Size = New System.Drawing.Size(72, 27)
        Me.gbtClose.TabIndex = 8
        Me.gbtClose.Text = "Close"
        Me.gbtClose.UseVisualStyleBackColor = True
        '
        'SaveFileDialog2
        '
        Me.SaveFileDialog2.DefaultExt = "txt"
        Me.SaveFileDialog2.Filter = """Textfile .txt""|.txt"
        Me.SaveFileDialog2.InitialDirectory = "c:\"
        Me.SaveFileDialog2.Title = "  Backup Values"
        '
        'OpenFileDialog2
        '
        Me.OpenFileDialog2.DefaultExt = "txt"
        Me.OpenFileDialog2.FileName = "ValuesBackup"
        Me.OpenFileDialog2.InitialDirectory = "C:\"
        Me.OpenFileDialog2.Title = "Restore Values"
        '
        'ttpPence
        '
        Me.ttpPence.AutoPopDelay = 5000
        Me.ttpPence.BackColor = System.Drawing.Color.LightYellow
        Me.ttpPence.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ttpPence.InitialDelay = 300
        Me.ttpPence.IsBalloon = True
        Me.ttpPence.ReshowDelay = 100
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(58, 273)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(316, 24)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Label1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(58, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 17)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Label2"
        '
        'frmValues
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.CancelButton = Me.gbtClose
        Me.ClientSize = New System.Drawing.Size(535, 338)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.grpButtons)
        Me.Controls.Add(Me.tabValues)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmValues"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Program Values"
        Me.tabValues.ResumeLayout(False)
        Me.tabFrame.ResumeLayout(False)
        Me.tabFrame.PerformLayout()
        Me.tabMount.ResumeLayout(False)
        Me.tabMount.PerformLayout()
        Me.tabGlass.ResumeLayout(False)
        Me.tabGlass.PerformLayout()
        Me.tabSundries.ResumeLayout(False)
        Me.tabSundries.PerformLayout()
        Me.grpValType.ResumeLayout(False)
        Me.tabPercent.ResumeLayout(False)
        Me.tabPercent.PerformLayout()
        Me.grpVAT.ResumeLayout(False)
        Me.grpVAT.PerformLayout()
        CType(Me.nudDisc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpButtons.ResumeLayout(False)
        Me.grpButtons.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
