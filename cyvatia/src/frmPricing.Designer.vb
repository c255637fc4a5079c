Partial Class frmPricing
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPricing))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tabMain = New System.Windows.Forms.TabPage
        Me.lblLowStock = New System.Windows.Forms.Label
        Me.gbtAdd = New GradedButton.GradedButton
        Me.gbtPrice = New GradedButton.GradedButton
        Me.gbtClear = New GradedButton.GradedButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.nudDisc = New System.Windows.Forms.NumericUpDown
        Me.grpRebate = New System.Windows.Forms.GroupBox
        Me.txtDimen = New System.Windows.Forms.TextBox
        Me.lblTimes = New System.Windows.Forms.Label
        Me.txtY = New System.Windows.Forms.TextBox
        Me.txtX = New System.Windows.Forms.TextBox
        Me.grpMoulding = New System.Windows.Forms.GroupBox
        Me.gbtPlus = New GradedButton.GradedButton
        Me.gbtSuppNum = New GradedButton.GradedButton
        Me.lblOut = New System.Windows.Forms.Label
        Me.lblIn = New System.Windows.Forms.Label
        Me.txtMoulding2 = New System.Windows.Forms.TextBox
        Me.txtMoulding = New System.Windows.Forms.TextBox
        Me.grpMount = New System.Windows.Forms.GroupBox
        Me.nudMargin = New System.Windows.Forms.NumericUpDown
        Me.cboMount = New System.Windows.Forms.ComboBox
        Me.grpGlass = New System.Windows.Forms.GroupBox
        Me.cboGlass = New System.Windows.Forms.ComboBox
        Me.grpSundries = New System.Windows.Forms.GroupBox
        Me.lstSundries = New System.Windows.Forms.ListBox
        Me.cboSundries = New System.Windows.Forms.ComboBox
        Me.txtPrice = New System.Windows.Forms.TextBox
        Me.numFrame = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.tabJobs = New System.Windows.Forms.TabPage
        Me.cboStaffLabels = New System.Windows.Forms.ComboBox
        Me.lblColDate = New System.Windows.Forms.Label
        Me.btnFrontTab = New System.Windows.Forms.Button
        Me.grpJobs = New System.Windows.Forms.GroupBox
        Me.lblDeposit = New System.Windows.Forms.Label
        Me.txtDeposit = New System.Windows.Forms.TextBox
        Me.lstJobs = New System.Windows.Forms.ListBox
        Me.grpInvTotal = New System.Windows.Forms.GroupBox
        Me.lblInvTotal = New System.Windows.Forms.Label
        Me.gbtSave = New GradedButton.GradedButton
        Me.gbtReset = New GradedButton.GradedButton
        Me.Button1 = New System.Windows.Forms.Button
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.ttMol = New System.Windows.Forms.ToolTip(Me.components)
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.QuotesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mtsMolTable = New System.Windows.Forms.ToolStripMenuItem
        Me.mtsCsvFile = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.mtsImport = New System.Windows.Forms.ToolStripMenuItem
        Me.mtsExport = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mtsExit = New System.Windows.Forms.ToolStripMenuItem
        Me.FindQuoteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mtsMolLengths = New System.Windows.Forms.ToolStripMenuItem
        Me.mtsMolCode = New System.Windows.Forms.ToolStripMenuItem
        Me.mtsQuantity = New System.Windows.Forms.ToolStripMenuItem
        Me.mtsPrintQuote = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintQuoteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EMailQuoteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ManageDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mtsCustomers = New System.Windows.Forms.ToolStripMenuItem
        Me.mtsWT = New System.Windows.Forms.ToolStripMenuItem
        Me.mtsMts = New System.Windows.Forms.ToolStripMenuItem
        Me.mtsMouldings = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.mtsCalc = New System.Windows.Forms.ToolStripMenuItem
        Me.PreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mtsCustomise = New System.Windows.Forms.ToolStripMenuItem
        Me.mtsValues = New System.Windows.Forms.ToolStripMenuItem
        Me.mtsOptions = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHowTo = New System.Windows.Forms.ToolStripMenuItem
        Me.GivePricesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveWorkTicketsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SetUpLabelsValuesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ManageDatabaseIIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mtsHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.mtsBasic = New System.Windows.Forms.ToolStripMenuItem
        Me.mtsAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.ttInvDesc = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.tabMain.SuspendLayout()
        CType(Me.nudDisc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpRebate.SuspendLayout()
        Me.grpMoulding.SuspendLayout()
        Me.grpMount.SuspendLayout()
        CType(Me.nudMargin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpGlass.SuspendLayout()
        Me.grpSundries.SuspendLayout()
        CType(Me.numFrame, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabJobs.SuspendLayout()
        Me.grpJobs.SuspendLayout()
        Me.grpInvTotal.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabMain)
        Me.TabControl1.Controls.Add(Me.tabJobs)
        Me.TabControl1.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.TabStop = False
        '
        'tabMain
        '
        Me.tabMain.BackColor = System.Drawing.Color.PowderBlue
        Me.tabMain.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tabMain.Controls.Add(Me.lblLowStock)
        Me.tabMain.Controls.Add(Me.gbtAdd)
        Me.tabMain.Controls.Add(Me.gbtPrice)
        Me.tabMain.Controls.Add(Me.gbtClear)
        Me.tabMain.Controls.Add(Me.Label2)
        Me.tabMain.Controls.Add(Me.nudDisc)
        Me.tabMain.Controls.Add(Me.grpRebate)
        Me.tabMain.Controls.Add(Me.grpMoulding)
        Me.tabMain.Controls.Add(Me.grpMount)
        Me.tabMain.Controls.Add(Me.grpGlass)
        Me.tabMain.Controls.Add(Me.grpSundries)
        Me.tabMain.Controls.Add(Me.txtPrice)
        Me.tabMain.Controls.Add(Me.numFrame)
        Me.tabMain.Controls.Add(Me.Label1)
        Me.tabMain.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.tabMain, "tabMain")
        Me.tabMain.Name = "tabMain"
        Me.tabMain.Tag = "0"
        '
        'lblLowStock
        '
        Me.lblLowStock.AutoEllipsis = True
        Me.lblLowStock.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblLowStock, "lblLowStock")
        Me.lblLowStock.ForeColor = System.Drawing.Color.Purple
        Me.lblLowStock.Name = "lblLowStock"
        '
        'gbtAdd
        '
        resources.ApplyResources(Me.gbtAdd, "gbtAdd")
        Me.gbtAdd.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtAdd.Name = "gbtAdd"
        Me.gbtAdd.UseVisualStyleBackColor = True
        '
        'gbtPrice
        '
        resources.ApplyResources(Me.gbtPrice, "gbtPrice")
        Me.gbtPrice.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtPrice.Name = "gbtPrice"
        Me.gbtPrice.UseVisualStyleBackColor = True
        '
        'gbtClear
        '
        Me.gbtClear.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.gbtClear, "gbtClear")
        Me.gbtClear.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtClear.Name = "gbtClear"
        Me.gbtClear.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Name = "Label2"
        '
        'nudDisc
        '
        Me.nudDisc.BackColor = System.Drawing.Color.White
        Me.nudDisc.DecimalPlaces = 1
        Me.nudDisc.ForeColor = System.Drawing.Color.Blue
        Me.nudDisc.Increment = New Decimal(New Integer() {25, 0, 0, 65536})
        resources.ApplyResources(Me.nudDisc, "nudDisc")
        Me.nudDisc.Maximum = New Decimal(New Integer() {975, 0, 0, 65536})
        Me.nudDisc.Minimum = New Decimal(New Integer() {25, 0, 0, 65536})
        Me.nudDisc.Name = "nudDisc"
        Me.nudDisc.Value = New Decimal(New Integer() {25, 0, 0, 65536})
        '
        'grpRebate
        '
        Me.grpRebate.BackColor = System.Drawing.Color.PowderBlue
        Me.grpRebate.Controls.Add(Me.txtDimen)
        Me.grpRebate.Controls.Add(Me.lblTimes)
        Me.grpRebate.Controls.Add(Me.txtY)
        Me.grpRebate.Controls.Add(Me.txtX)
        resources.ApplyResources(Me.grpRebate, "grpRebate")
        Me.grpRebate.Name = "grpRebate"
        Me.grpRebate.TabStop = False
        '
        'txtDimen
        '
        Me.txtDimen.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.txtDimen, "txtDimen")
        Me.txtDimen.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtDimen.Name = "txtDimen"
        Me.txtDimen.ReadOnly = True
        '
        'lblTimes
        '
        Me.lblTimes.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.lblTimes, "lblTimes")
        Me.lblTimes.Name = "lblTimes"
        '
        'txtY
        '
        Me.txtY.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.txtY, "txtY")
        Me.txtY.Name = "txtY"
        '
        'txtX
        '
        Me.txtX.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.txtX, "txtX")
        Me.txtX.Name = "txtX"
        '
        'grpMoulding
        '
        Me.grpMoulding.Controls.Add(Me.gbtPlus)
        Me.grpMoulding.Controls.Add(Me.gbtSuppNum)
        Me.grpMoulding.Controls.Add(Me.lblOut)
        Me.grpMoulding.Controls.Add(Me.lblIn)
        Me.grpMoulding.Controls.Add(Me.txtMoulding2)
        Me.grpMoulding.Controls.Add(Me.txtMoulding)
        resources.ApplyResources(Me.grpMoulding, "grpMoulding")
        Me.grpMoulding.Name = "grpMoulding"
        Me.grpMoulding.TabStop = False
        '
        'gbtPlus
        '
        resources.ApplyResources(Me.gbtPlus, "gbtPlus")
        Me.gbtPlus.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtPlus.Name = "gbtPlus"
        Me.gbtPlus.UseVisualStyleBackColor = True
        '
        'gbtSuppNum
        '
        resources.ApplyResources(Me.gbtSuppNum, "gbtSuppNum")
        Me.gbtSuppNum.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtSuppNum.Name = "gbtSuppNum"
        Me.gbtSuppNum.UseVisualStyleBackColor = True
        '
        'lblOut
        '
        resources.ApplyResources(Me.lblOut, "lblOut")
        Me.lblOut.ForeColor = System.Drawing.Color.Black
        Me.lblOut.Name = "lblOut"
        '
        'lblIn
        '
        resources.ApplyResources(Me.lblIn, "lblIn")
        Me.lblIn.ForeColor = System.Drawing.Color.Black
        Me.lblIn.Name = "lblIn"
        '
        'txtMoulding2
        '
        Me.txtMoulding2.BackColor = System.Drawing.Color.White
        Me.txtMoulding2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.txtMoulding2, "txtMoulding2")
        Me.txtMoulding2.Name = "txtMoulding2"
        Me.txtMoulding2.TabStop = False
        '
        'txtMoulding
        '
        Me.txtMoulding.BackColor = System.Drawing.Color.White
        Me.txtMoulding.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.txtMoulding, "txtMoulding")
        Me.txtMoulding.Name = "txtMoulding"
        '
        'grpMount
        '
        Me.grpMount.Controls.Add(Me.nudMargin)
        Me.grpMount.Controls.Add(Me.cboMount)
        resources.ApplyResources(Me.grpMount, "grpMount")
        Me.grpMount.Name = "grpMount"
        Me.grpMount.TabStop = False
        '
        'nudMargin
        '
        Me.nudMargin.BackColor = System.Drawing.Color.White
        Me.nudMargin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.nudMargin, "nudMargin")
        Me.nudMargin.Name = "nudMargin"
        '
        'cboMount
        '
        Me.cboMount.BackColor = System.Drawing.Color.White
        Me.cboMount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboMount, "cboMount")
        Me.cboMount.Name = "cboMount"
        '
        'grpGlass
        '
        Me.grpGlass.Controls.Add(Me.cboGlass)
        resources.ApplyResources(Me.grpGlass, "grpGlass")
        Me.grpGlass.Name = "grpGlass"
        Me.grpGlass.TabStop = False
        '
        'cboGlass
        '
        Me.cboGlass.BackColor = System.Drawing.Color.White
        Me.cboGlass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboGlass, "cboGlass")
        Me.cboGlass.Name = "cboGlass"
        '
        'grpSundries
        '
        Me.grpSundries.Controls.Add(Me.lstSundries)
        Me.grpSundries.Controls.Add(Me.cboSundries)
        resources.ApplyResources(Me.grpSundries, "grpSundries")
        Me.grpSundries.Name = "grpSundries"
        Me.grpSundries.TabStop = False
        '
        'lstSundries
        '
        Me.lstSundries.BackColor = System.Drawing.Color.PowderBlue
        Me.lstSundries.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.lstSundries, "lstSundries")
        Me.lstSundries.Name = "lstSundries"
        Me.lstSundries.TabStop = False
        '
        'cboSundries
        '
        Me.cboSundries.BackColor = System.Drawing.Color.White
        Me.cboSundries.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboSundries, "cboSundries")
        Me.cboSundries.Name = "cboSundries"
        '
        'txtPrice
        '
        Me.txtPrice.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.txtPrice, "txtPrice")
        Me.txtPrice.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtPrice.Name = "txtPrice"
        Me.txtPrice.ReadOnly = True
        Me.txtPrice.TabStop = False
        '
        'numFrame
        '
        Me.numFrame.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.numFrame, "numFrame")
        Me.numFrame.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.numFrame.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numFrame.Name = "numFrame"
        Me.numFrame.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'tabJobs
        '
        Me.tabJobs.BackColor = System.Drawing.Color.PowderBlue
        Me.tabJobs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabJobs.Controls.Add(Me.cboStaffLabels)
        Me.tabJobs.Controls.Add(Me.lblColDate)
        Me.tabJobs.Controls.Add(Me.btnFrontTab)
        Me.tabJobs.Controls.Add(Me.grpJobs)
        Me.tabJobs.Controls.Add(Me.gbtSave)
        Me.tabJobs.Controls.Add(Me.gbtReset)
        resources.ApplyResources(Me.tabJobs, "tabJobs")
        Me.tabJobs.Name = "tabJobs"
        '
        'cboStaffLabels
        '
        Me.cboStaffLabels.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.cboStaffLabels, "cboStaffLabels")
        Me.cboStaffLabels.ForeColor = System.Drawing.Color.DarkRed
        Me.cboStaffLabels.Name = "cboStaffLabels"
        Me.cboStaffLabels.Sorted = True
        '
        'lblColDate
        '
        resources.ApplyResources(Me.lblColDate, "lblColDate")
        Me.lblColDate.ForeColor = System.Drawing.Color.DimGray
        Me.lblColDate.Name = "lblColDate"
        '
        'btnFrontTab
        '
        Me.btnFrontTab.FlatAppearance.BorderSize = 0
        resources.ApplyResources(Me.btnFrontTab, "btnFrontTab")
        Me.btnFrontTab.ForeColor = System.Drawing.Color.MediumBlue
        Me.btnFrontTab.Name = "btnFrontTab"
        Me.btnFrontTab.UseVisualStyleBackColor = True
        '
        'grpJobs
        '
        Me.grpJobs.Controls.Add(Me.lblDeposit)
        Me.grpJobs.Controls.Add(Me.txtDeposit)
        Me.grpJobs.Controls.Add(Me.lstJobs)
        Me.grpJobs.Controls.Add(Me.grpInvTotal)
        resources.ApplyResources(Me.grpJobs, "grpJobs")
        Me.grpJobs.Name = "grpJobs"
        Me.grpJobs.TabStop = False
        '
        'lblDeposit
        '
        resources.ApplyResources(Me.lblDeposit, "lblDeposit")
        Me.lblDeposit.Name = "lblDeposit"
        '
        'txtDeposit
        '
        Me.txtDeposit.BackColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtDeposit, "txtDeposit")
        Me.txtDeposit.ForeColor = System.Drawing.Color.Black
        Me.txtDeposit.Name = "txtDeposit"
        '
        'lstJobs
        '
        Me.lstJobs.BackColor = System.Drawing.Color.Beige
        resources.ApplyResources(Me.lstJobs, "lstJobs")
        Me.lstJobs.ForeColor = System.Drawing.Color.MediumBlue
        Me.lstJobs.FormattingEnabled = True
        Me.lstJobs.Name = "lstJobs"
        '
        'grpInvTotal
        '
        Me.grpInvTotal.Controls.Add(Me.lblInvTotal)
        resources.ApplyResources(Me.grpInvTotal, "grpInvTotal")
        Me.grpInvTotal.Name = "grpInvTotal"
        Me.grpInvTotal.TabStop = False
        '
        'lblInvTotal
        '
        resources.ApplyResources(Me.lblInvTotal, "lblInvTotal")
        Me.lblInvTotal.Name = "lblInvTotal"
        '
        'gbtSave
        '
        resources.ApplyResources(Me.gbtSave, "gbtSave")
        Me.gbtSave.ForeColor = System.Drawing.Color.Black
        Me.gbtSave.Name = "gbtSave"
        Me.gbtSave.UseVisualStyleBackColor = True
        '
        'gbtReset
        '
        resources.ApplyResources(Me.gbtReset, "gbtReset")
        Me.gbtReset.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtReset.Name = "gbtReset"
        Me.gbtReset.UseVisualStyleBackColor = True
        '
        'Button1
        '
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.CheckPathExists = False
        Me.SaveFileDialog1.DefaultExt = "mdb"
        Me.SaveFileDialog1.FileName = "V3"
        resources.ApplyResources(Me.SaveFileDialog1, "SaveFileDialog1")
        Me.SaveFileDialog1.InitialDirectory = "c:\"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.DefaultExt = "mdb"
        Me.OpenFileDialog1.FileName = "V3"
        resources.ApplyResources(Me.OpenFileDialog1, "OpenFileDialog1")
        Me.OpenFileDialog1.InitialDirectory = "c:\"
        '
        'ttMol
        '
        Me.ttMol.AutoPopDelay = 5000
        Me.ttMol.BackColor = System.Drawing.Color.LightYellow
        Me.ttMol.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ttMol.InitialDelay = 250
        Me.ttMol.ReshowDelay = 100
        Me.ttMol.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'PrintPreviewDialog1
        '
        resources.ApplyResources(Me.PrintPreviewDialog1, "PrintPreviewDialog1")
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.QuotesToolStripMenuItem, Me.FindQuoteToolStripMenuItem, Me.SetupToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'QuotesToolStripMenuItem
        '
        Me.QuotesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mtsMolTable, Me.mtsCsvFile, Me.ToolStripSeparator2, Me.mtsImport, Me.mtsExport, Me.ToolStripSeparator1, Me.mtsExit})
        Me.QuotesToolStripMenuItem.ForeColor = System.Drawing.Color.MediumBlue
        Me.QuotesToolStripMenuItem.Name = "QuotesToolStripMenuItem"
        resources.ApplyResources(Me.QuotesToolStripMenuItem, "QuotesToolStripMenuItem")
        '
        'mtsMolTable
        '
        Me.mtsMolTable.BackColor = System.Drawing.Color.LightCyan
        Me.mtsMolTable.ForeColor = System.Drawing.Color.MediumBlue
        resources.ApplyResources(Me.mtsMolTable, "mtsMolTable")
        Me.mtsMolTable.Name = "mtsMolTable"
        '
        'mtsCsvFile
        '
        Me.mtsCsvFile.BackColor = System.Drawing.Color.LightCyan
        Me.mtsCsvFile.ForeColor = System.Drawing.Color.MediumBlue
        resources.ApplyResources(Me.mtsCsvFile, "mtsCsvFile")
        Me.mtsCsvFile.Name = "mtsCsvFile"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'mtsImport
        '
        Me.mtsImport.BackColor = System.Drawing.Color.LightCyan
        Me.mtsImport.ForeColor = System.Drawing.Color.MediumBlue
        Me.mtsImport.Image = My.Resources.Resources.POINT04
        Me.mtsImport.Name = "mtsImport"
        resources.ApplyResources(Me.mtsImport, "mtsImport")
        '
        'mtsExport
        '
        Me.mtsExport.BackColor = System.Drawing.Color.LightCyan
        Me.mtsExport.ForeColor = System.Drawing.Color.MediumBlue
        Me.mtsExport.Image = My.Resources.Resources.POINT02
        Me.mtsExport.Name = "mtsExport"
        resources.ApplyResources(Me.mtsExport, "mtsExport")
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.ToolStripSeparator1.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'mtsExit
        '
        Me.mtsExit.BackColor = System.Drawing.Color.LightCyan
        Me.mtsExit.ForeColor = System.Drawing.Color.MediumBlue
        Me.mtsExit.Image = My.Resources.Resources.POINT06
        Me.mtsExit.Name = "mtsExit"
        resources.ApplyResources(Me.mtsExit, "mtsExit")
        '
        'FindQuoteToolStripMenuItem
        '
        Me.FindQuoteToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mtsMolLengths, Me.mtsMolCode, Me.mtsQuantity, Me.mtsPrintQuote, Me.ToolStripSeparator3, Me.ManageDatabaseToolStripMenuItem, Me.ToolStripSeparator5, Me.mtsCalc, Me.PreviewToolStripMenuItem})
        Me.FindQuoteToolStripMenuItem.ForeColor = System.Drawing.Color.MediumBlue
        Me.FindQuoteToolStripMenuItem.Name = "FindQuoteToolStripMenuItem"
        resources.ApplyResources(Me.FindQuoteToolStripMenuItem, "FindQuoteToolStripMenuItem")
        '
        'mtsMolLengths
        '
        Me.mtsMolLengths.BackColor = System.Drawing.Color.LightCyan
        Me.mtsMolLengths.ForeColor = System.Drawing.Color.MediumBlue
        Me.mtsMolLengths.Image = My.Resources.Resources.MISC22
        Me.mtsMolLengths.Name = "mtsMolLengths"
        resources.ApplyResources(Me.mtsMolLengths, "mtsMolLengths")
        '
        'mtsMolCode
        '
        Me.mtsMolCode.BackColor = System.Drawing.Color.LightCyan
        Me.mtsMolCode.ForeColor = System.Drawing.Color.MediumBlue
        Me.mtsMolCode.Image = My.Resources.Resources.iconfinder_icon_hashtag_2867908
        Me.mtsMolCode.Name = "mtsMolCode"
        resources.ApplyResources(Me.mtsMolCode, "mtsMolCode")
        '
        'mtsQuantity
        '
        Me.mtsQuantity.BackColor = System.Drawing.Color.LightCyan
        resources.ApplyResources(Me.mtsQuantity, "mtsQuantity")
        Me.mtsQuantity.ForeColor = System.Drawing.Color.MediumBlue
        Me.mtsQuantity.Image = My.Resources.Resources.RULERS
        Me.mtsQuantity.Name = "mtsQuantity"
        '
        'mtsPrintQuote
        '
        Me.mtsPrintQuote.BackColor = System.Drawing.Color.LightCyan
        Me.mtsPrintQuote.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintQuoteToolStripMenuItem, Me.EMailQuoteToolStripMenuItem})
        resources.ApplyResources(Me.mtsPrintQuote, "mtsPrintQuote")
        Me.mtsPrintQuote.ForeColor = System.Drawing.Color.MediumBlue
        Me.mtsPrintQuote.Image = My.Resources.Resources.NOTE16
        Me.mtsPrintQuote.Name = "mtsPrintQuote"
        '
        'PrintQuoteToolStripMenuItem
        '
        Me.PrintQuoteToolStripMenuItem.BackColor = System.Drawing.Color.LightCyan
        resources.ApplyResources(Me.PrintQuoteToolStripMenuItem, "PrintQuoteToolStripMenuItem")
        Me.PrintQuoteToolStripMenuItem.ForeColor = System.Drawing.Color.MediumBlue
        Me.PrintQuoteToolStripMenuItem.Name = "PrintQuoteToolStripMenuItem"
        '
        'EMailQuoteToolStripMenuItem
        '
        Me.EMailQuoteToolStripMenuItem.BackColor = System.Drawing.Color.LightCyan
        Me.EMailQuoteToolStripMenuItem.ForeColor = System.Drawing.Color.MediumBlue
        resources.ApplyResources(Me.EMailQuoteToolStripMenuItem, "EMailQuoteToolStripMenuItem")
        Me.EMailQuoteToolStripMenuItem.Name = "EMailQuoteToolStripMenuItem"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'ManageDatabaseToolStripMenuItem
        '
        Me.ManageDatabaseToolStripMenuItem.BackColor = System.Drawing.Color.LightCyan
        Me.ManageDatabaseToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mtsCustomers, Me.mtsWT, Me.mtsMts, Me.mtsMouldings})
        Me.ManageDatabaseToolStripMenuItem.ForeColor = System.Drawing.Color.MediumBlue
        Me.ManageDatabaseToolStripMenuItem.Image = My.Resources.Resources.FILES04
        Me.ManageDatabaseToolStripMenuItem.Name = "ManageDatabaseToolStripMenuItem"
        resources.ApplyResources(Me.ManageDatabaseToolStripMenuItem, "ManageDatabaseToolStripMenuItem")
        '
        'mtsCustomers
        '
        Me.mtsCustomers.BackColor = System.Drawing.Color.LightCyan
        Me.mtsCustomers.ForeColor = System.Drawing.Color.MediumBlue
        Me.mtsCustomers.Image = My.Resources.Resources.MISC28
        Me.mtsCustomers.Name = "mtsCustomers"
        resources.ApplyResources(Me.mtsCustomers, "mtsCustomers")
        '
        'mtsWT
        '
        Me.mtsWT.BackColor = System.Drawing.Color.LightCyan
        Me.mtsWT.ForeColor = System.Drawing.Color.MediumBlue
        Me.mtsWT.Image = My.Resources.Resources.FOLDER05
        Me.mtsWT.Name = "mtsWT"
        resources.ApplyResources(Me.mtsWT, "mtsWT")
        '
        'mtsMts
        '
        Me.mtsMts.BackColor = System.Drawing.Color.LightCyan
        Me.mtsMts.ForeColor = System.Drawing.Color.MediumBlue
        resources.ApplyResources(Me.mtsMts, "mtsMts")
        Me.mtsMts.Name = "mtsMts"
        '
        'mtsMouldings
        '
        Me.mtsMouldings.BackColor = System.Drawing.Color.LightCyan
        Me.mtsMouldings.ForeColor = System.Drawing.Color.MediumBlue
        resources.ApplyResources(Me.mtsMouldings, "mtsMouldings")
        Me.mtsMouldings.Name = "mtsMouldings"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        '
        'mtsCalc
        '
        Me.mtsCalc.BackColor = System.Drawing.Color.LightCyan
        Me.mtsCalc.ForeColor = System.Drawing.Color.MediumBlue
        Me.mtsCalc.Image = My.Resources.Resources.calculator
        Me.mtsCalc.Name = "mtsCalc"
        resources.ApplyResources(Me.mtsCalc, "mtsCalc")
        '
        'PreviewToolStripMenuItem
        '
        Me.PreviewToolStripMenuItem.BackColor = System.Drawing.Color.LightCyan
        Me.PreviewToolStripMenuItem.ForeColor = System.Drawing.Color.MediumBlue
        resources.ApplyResources(Me.PreviewToolStripMenuItem, "PreviewToolStripMenuItem")
        Me.PreviewToolStripMenuItem.Name = "PreviewToolStripMenuItem"
        '
        'SetupToolStripMenuItem
        '
        Me.SetupToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mtsCustomise, Me.mtsValues, Me.mtsOptions})
        Me.SetupToolStripMenuItem.ForeColor = System.Drawing.Color.MediumBlue
        Me.SetupToolStripMenuItem.Name = "SetupToolStripMenuItem"
        resources.ApplyResources(Me.SetupToolStripMenuItem, "SetupToolStripMenuItem")
        '
        'mtsCustomise
        '
        Me.mtsCustomise.BackColor = System.Drawing.Color.LightCyan
        Me.mtsCustomise.ForeColor = System.Drawing.Color.MediumBlue
        Me.mtsCustomise.Image = My.Resources.Resources.NOTE16
        Me.mtsCustomise.Name = "mtsCustomise"
        resources.ApplyResources(Me.mtsCustomise, "mtsCustomise")
        '
        'mtsValues
        '
        Me.mtsValues.BackColor = System.Drawing.Color.LightCyan
        Me.mtsValues.ForeColor = System.Drawing.Color.MediumBlue
        Me.mtsValues.Image = My.Resources.Resources.GRAPH04
        Me.mtsValues.Name = "mtsValues"
        resources.ApplyResources(Me.mtsValues, "mtsValues")
        '
        'mtsOptions
        '
        Me.mtsOptions.BackColor = System.Drawing.Color.LightCyan
        Me.mtsOptions.ForeColor = System.Drawing.Color.MediumBlue
        Me.mtsOptions.Image = My.Resources.Resources.applications
        Me.mtsOptions.Name = "mtsOptions"
        resources.ApplyResources(Me.mtsOptions, "mtsOptions")
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHowTo, Me.mtsHelp, Me.ToolStripSeparator4, Me.mtsBasic, Me.mtsAbout})
        Me.HelpToolStripMenuItem.ForeColor = System.Drawing.Color.MediumBlue
        resources.ApplyResources(Me.HelpToolStripMenuItem, "HelpToolStripMenuItem")
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        '
        'mnuHowTo
        '
        Me.mnuHowTo.BackColor = System.Drawing.Color.LightCyan
        Me.mnuHowTo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GivePricesToolStripMenuItem, Me.SaveWorkTicketsToolStripMenuItem, Me.SetUpLabelsValuesToolStripMenuItem, Me.ManageDatabaseIIToolStripMenuItem})
        Me.mnuHowTo.ForeColor = System.Drawing.Color.MediumBlue
        Me.mnuHowTo.Image = My.Resources.Resources.LIGHTON
        Me.mnuHowTo.Name = "mnuHowTo"
        resources.ApplyResources(Me.mnuHowTo, "mnuHowTo")
        '
        'GivePricesToolStripMenuItem
        '
        Me.GivePricesToolStripMenuItem.BackColor = System.Drawing.Color.LightCyan
        Me.GivePricesToolStripMenuItem.ForeColor = System.Drawing.Color.MediumBlue
        Me.GivePricesToolStripMenuItem.Name = "GivePricesToolStripMenuItem"
        resources.ApplyResources(Me.GivePricesToolStripMenuItem, "GivePricesToolStripMenuItem")
        '
        'SaveWorkTicketsToolStripMenuItem
        '
        Me.SaveWorkTicketsToolStripMenuItem.BackColor = System.Drawing.Color.LightCyan
        Me.SaveWorkTicketsToolStripMenuItem.ForeColor = System.Drawing.Color.MediumBlue
        Me.SaveWorkTicketsToolStripMenuItem.Name = "SaveWorkTicketsToolStripMenuItem"
        resources.ApplyResources(Me.SaveWorkTicketsToolStripMenuItem, "SaveWorkTicketsToolStripMenuItem")
        '
        'SetUpLabelsValuesToolStripMenuItem
        '
        Me.SetUpLabelsValuesToolStripMenuItem.BackColor = System.Drawing.Color.LightCyan
        Me.SetUpLabelsValuesToolStripMenuItem.ForeColor = System.Drawing.Color.MediumBlue
        Me.SetUpLabelsValuesToolStripMenuItem.Name = "SetUpLabelsValuesToolStripMenuItem"
        resources.ApplyResources(Me.SetUpLabelsValuesToolStripMenuItem, "SetUpLabelsValuesToolStripMenuItem")
        '
        'ManageDatabaseIIToolStripMenuItem
        '
        Me.ManageDatabaseIIToolStripMenuItem.BackColor = System.Drawing.Color.LightCyan
        Me.ManageDatabaseIIToolStripMenuItem.ForeColor = System.Drawing.Color.MediumBlue
        Me.ManageDatabaseIIToolStripMenuItem.Name = "ManageDatabaseIIToolStripMenuItem"
        resources.ApplyResources(Me.ManageDatabaseIIToolStripMenuItem, "ManageDatabaseIIToolStripMenuItem")
        '
        'mtsHelp
        '
        Me.mtsHelp.BackColor = System.Drawing.Color.LightCyan
        Me.mtsHelp.ForeColor = System.Drawing.Color.MediumBlue
        Me.mtsHelp.Image = My.Resources.Resources.W95MBX02
        Me.mtsHelp.Name = "mtsHelp"
        resources.ApplyResources(Me.mtsHelp, "mtsHelp")
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'mtsBasic
        '
        Me.mtsBasic.BackColor = System.Drawing.Color.LightCyan
        Me.mtsBasic.ForeColor = System.Drawing.Color.MediumBlue
        Me.mtsBasic.Image = My.Resources.Resources.KEY061
        Me.mtsBasic.Name = "mtsBasic"
        resources.ApplyResources(Me.mtsBasic, "mtsBasic")
        '
        'mtsAbout
        '
        Me.mtsAbout.BackColor = System.Drawing.Color.LightCyan
        Me.mtsAbout.ForeColor = System.Drawing.Color.MediumBlue
        Me.mtsAbout.Image = My.Resources.Resources.W95MBX041
        Me.mtsAbout.Name = "mtsAbout"
        resources.ApplyResources(Me.mtsAbout, "mtsAbout")
        '
        'ttInvDesc
        '
        Me.ttInvDesc.AutoPopDelay = 5000
        Me.ttInvDesc.BackColor = System.Drawing.Color.LightYellow
        Me.ttInvDesc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ttInvDesc.InitialDelay = 250
        Me.ttInvDesc.ReshowDelay = 100
        '
        'frmPricing
        '
        Me.AcceptButton = Me.gbtPrice
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.CancelButton = Me.gbtClear
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MaximizeBox = False
        Me.Name = "frmPricing"
        Me.TabControl1.ResumeLayout(False)
        Me.tabMain.ResumeLayout(False)
        Me.tabMain.PerformLayout()
        CType(Me.nudDisc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpRebate.ResumeLayout(False)
        Me.grpRebate.PerformLayout()
        Me.grpMoulding.ResumeLayout(False)
        Me.grpMoulding.PerformLayout()
        Me.grpMount.ResumeLayout(False)
        CType(Me.nudMargin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpGlass.ResumeLayout(False)
        Me.grpSundries.ResumeLayout(False)
        CType(Me.numFrame, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabJobs.ResumeLayout(False)
        Me.grpJobs.ResumeLayout(False)
        Me.grpJobs.PerformLayout()
        Me.grpInvTotal.ResumeLayout(False)
        Me.grpInvTotal.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
