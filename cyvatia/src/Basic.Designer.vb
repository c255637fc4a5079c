<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Basic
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Basic))
        Me.grpRebate = New System.Windows.Forms.GroupBox()
        Me.lblTimes = New System.Windows.Forms.Label()
        Me.rdoMm = New System.Windows.Forms.RadioButton()
        Me.rdoCm = New System.Windows.Forms.RadioButton()
        Me.rdoInches = New System.Windows.Forms.RadioButton()
        Me.txtY = New System.Windows.Forms.TextBox()
        Me.txtX = New System.Windows.Forms.TextBox()
        Me.grpMoulding = New System.Windows.Forms.GroupBox()
        Me.gbtPlus = New GradedButton.GradedButton()
        Me.lblOut = New System.Windows.Forms.Label()
        Me.lblIn = New System.Windows.Forms.Label()
        Me.txtMoulding2 = New System.Windows.Forms.TextBox()
        Me.txtMoulding = New System.Windows.Forms.TextBox()
        Me.grpMount = New System.Windows.Forms.GroupBox()
        Me.nudMargin = New System.Windows.Forms.NumericUpDown()
        Me.cboMount = New System.Windows.Forms.ComboBox()
        Me.grpGlass = New System.Windows.Forms.GroupBox()
        Me.cboGlass = New System.Windows.Forms.ComboBox()
        Me.grpSundries = New System.Windows.Forms.GroupBox()
        Me.lstSundries = New System.Windows.Forms.ListBox()
        Me.cboSundries = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.txtPrice = New System.Windows.Forms.TextBox()
        Me.numFrame = New System.Windows.Forms.NumericUpDown()
        Me.nudDisc = New System.Windows.Forms.NumericUpDown()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.itmUpdateMol = New System.Windows.Forms.MenuItem()
        Me.itmCSV = New System.Windows.Forms.MenuItem()
        Me.MenuItem11 = New System.Windows.Forms.MenuItem()
        Me.MenuItem14 = New System.Windows.Forms.MenuItem()
        Me.MenuItem15 = New System.Windows.Forms.MenuItem()
        Me.MenuItem16 = New System.Windows.Forms.MenuItem()
        Me.mnuExit = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.mnuMolLengths = New System.Windows.Forms.MenuItem()
        Me.mnuQuote = New System.Windows.Forms.MenuItem()
        Me.mnuQuantity = New System.Windows.Forms.MenuItem()
        Me.mnuCalc = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.mnuCustLabels = New System.Windows.Forms.MenuItem()
        Me.mnuValues = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.mnuOptions = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.mnuGivePrices = New System.Windows.Forms.MenuItem()
        Me.mnuLabelsValues = New System.Windows.Forms.MenuItem()
        Me.mnuManageDb = New System.Windows.Forms.MenuItem()
        Me.mnuHelp = New System.Windows.Forms.MenuItem()
        Me.MenuItem10 = New System.Windows.Forms.MenuItem()
        Me.mnuUpGrade = New System.Windows.Forms.MenuItem()
        Me.mnuAbout = New System.Windows.Forms.MenuItem()
        Me.lblDisc = New System.Windows.Forms.Label()
        Me.ttMol = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblLowStock = New System.Windows.Forms.Label()
        Me.grpMain = New System.Windows.Forms.GroupBox()
        Me.lblBasDep = New System.Windows.Forms.Label()
        Me.gbtClear = New GradedButton.GradedButton()
        Me.gbtPrice = New GradedButton.GradedButton()
        Me.grpRebate.SuspendLayout()
        Me.grpMoulding.SuspendLayout()
        Me.grpMount.SuspendLayout()
        CType(Me.nudMargin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpGlass.SuspendLayout()
        Me.grpSundries.SuspendLayout()
        CType(Me.numFrame, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudDisc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpRebate
        '
        Me.grpRebate.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.grpRebate.Controls.Add(Me.lblTimes)
        Me.grpRebate.Controls.Add(Me.rdoMm)
        Me.grpRebate.Controls.Add(Me.rdoCm)
        Me.grpRebate.Controls.Add(Me.rdoInches)
        Me.grpRebate.Controls.Add(Me.txtY)
        Me.grpRebate.Controls.Add(Me.txtX)
        resources.ApplyResources(Me.grpRebate, "grpRebate")
        Me.grpRebate.Name = "grpRebate"
        Me.grpRebate.TabStop = False
        '
        'lblTimes
        '
        resources.ApplyResources(Me.lblTimes, "lblTimes")
        Me.lblTimes.Name = "lblTimes"
        '
        'rdoMm
        '
        Me.rdoMm.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.rdoMm, "rdoMm")
        Me.rdoMm.Name = "rdoMm"
        Me.rdoMm.UseVisualStyleBackColor = False
        '
        'rdoCm
        '
        Me.rdoCm.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.rdoCm, "rdoCm")
        Me.rdoCm.Name = "rdoCm"
        Me.rdoCm.UseVisualStyleBackColor = False
        '
        'rdoInches
        '
        Me.rdoInches.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.rdoInches, "rdoInches")
        Me.rdoInches.Name = "rdoInches"
        Me.rdoInches.UseVisualStyleBackColor = False
        '
        'txtY
        '
        resources.ApplyResources(Me.txtY, "txtY")
        Me.txtY.Name = "txtY"
        '
        'txtX
        '
        resources.ApplyResources(Me.txtX, "txtX")
        Me.txtX.Name = "txtX"
        '
        'grpMoulding
        '
        Me.grpMoulding.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.grpMoulding.Controls.Add(Me.gbtPlus)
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
        'lblOut
        '
        resources.ApplyResources(Me.lblOut, "lblOut")
        Me.lblOut.Name = "lblOut"
        '
        'lblIn
        '
        resources.ApplyResources(Me.lblIn, "lblIn")
        Me.lblIn.Name = "lblIn"
        '
        'txtMoulding2
        '
        Me.txtMoulding2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.txtMoulding2, "txtMoulding2")
        Me.txtMoulding2.Name = "txtMoulding2"
        Me.txtMoulding2.TabStop = False
        '
        'txtMoulding
        '
        Me.txtMoulding.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.txtMoulding, "txtMoulding")
        Me.txtMoulding.Name = "txtMoulding"
        '
        'grpMount
        '
        Me.grpMount.BackColor = System.Drawing.SystemColors.InactiveBorder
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
        Me.grpGlass.BackColor = System.Drawing.SystemColors.InactiveBorder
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
        Me.grpSundries.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.grpSundries.Controls.Add(Me.lstSundries)
        Me.grpSundries.Controls.Add(Me.cboSundries)
        Me.grpSundries.Controls.Add(Me.Button1)
        resources.ApplyResources(Me.grpSundries, "grpSundries")
        Me.grpSundries.Name = "grpSundries"
        Me.grpSundries.TabStop = False
        '
        'lstSundries
        '
        Me.lstSundries.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.lstSundries.BorderStyle = System.Windows.Forms.BorderStyle.None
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
        'Button1
        '
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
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
        resources.ApplyResources(Me.numFrame, "numFrame")
        Me.numFrame.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.numFrame.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numFrame.Name = "numFrame"
        Me.numFrame.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudDisc
        '
        Me.nudDisc.BackColor = System.Drawing.Color.White
        Me.nudDisc.Cursor = System.Windows.Forms.Cursors.Default
        Me.nudDisc.DecimalPlaces = 1
        resources.ApplyResources(Me.nudDisc, "nudDisc")
        Me.nudDisc.ForeColor = System.Drawing.Color.Blue
        Me.nudDisc.Increment = New Decimal(New Integer() {25, 0, 0, 65536})
        Me.nudDisc.Maximum = New Decimal(New Integer() {975, 0, 0, 65536})
        Me.nudDisc.Minimum = New Decimal(New Integer() {25, 0, 0, 65536})
        Me.nudDisc.Name = "nudDisc"
        Me.nudDisc.Value = New Decimal(New Integer() {25, 0, 0, 65536})
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItem3, Me.MenuItem4})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem9, Me.itmUpdateMol, Me.itmCSV, Me.MenuItem11, Me.MenuItem14, Me.MenuItem15, Me.MenuItem16, Me.mnuExit})
        resources.ApplyResources(Me.MenuItem1, "MenuItem1")
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 0
        resources.ApplyResources(Me.MenuItem9, "MenuItem9")
        '
        'itmUpdateMol
        '
        Me.itmUpdateMol.Index = 1
        resources.ApplyResources(Me.itmUpdateMol, "itmUpdateMol")
        '
        'itmCSV
        '
        Me.itmCSV.Index = 2
        resources.ApplyResources(Me.itmCSV, "itmCSV")
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 3
        resources.ApplyResources(Me.MenuItem11, "MenuItem11")
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 4
        resources.ApplyResources(Me.MenuItem14, "MenuItem14")
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 5
        resources.ApplyResources(Me.MenuItem15, "MenuItem15")
        '
        'MenuItem16
        '
        Me.MenuItem16.Index = 6
        resources.ApplyResources(Me.MenuItem16, "MenuItem16")
        '
        'mnuExit
        '
        Me.mnuExit.Index = 7
        resources.ApplyResources(Me.mnuExit, "mnuExit")
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuMolLengths, Me.mnuQuote, Me.mnuQuantity, Me.mnuCalc, Me.MenuItem5, Me.MenuItem6})
        resources.ApplyResources(Me.MenuItem2, "MenuItem2")
        '
        'mnuMolLengths
        '
        Me.mnuMolLengths.Index = 0
        resources.ApplyResources(Me.mnuMolLengths, "mnuMolLengths")
        '
        'mnuQuote
        '
        resources.ApplyResources(Me.mnuQuote, "mnuQuote")
        Me.mnuQuote.Index = 1
        '
        'mnuQuantity
        '
        resources.ApplyResources(Me.mnuQuantity, "mnuQuantity")
        Me.mnuQuantity.Index = 2
        '
        'mnuCalc
        '
        Me.mnuCalc.Index = 3
        resources.ApplyResources(Me.mnuCalc, "mnuCalc")
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 4
        resources.ApplyResources(Me.MenuItem5, "MenuItem5")
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 5
        resources.ApplyResources(Me.MenuItem6, "MenuItem6")
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuCustLabels, Me.mnuValues, Me.MenuItem7, Me.mnuOptions})
        resources.ApplyResources(Me.MenuItem3, "MenuItem3")
        '
        'mnuCustLabels
        '
        Me.mnuCustLabels.Index = 0
        resources.ApplyResources(Me.mnuCustLabels, "mnuCustLabels")
        '
        'mnuValues
        '
        Me.mnuValues.Index = 1
        resources.ApplyResources(Me.mnuValues, "mnuValues")
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 2
        resources.ApplyResources(Me.MenuItem7, "MenuItem7")
        '
        'mnuOptions
        '
        Me.mnuOptions.Index = 3
        resources.ApplyResources(Me.mnuOptions, "mnuOptions")
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 3
        Me.MenuItem4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem8, Me.mnuHelp, Me.MenuItem10, Me.mnuUpGrade, Me.mnuAbout})
        resources.ApplyResources(Me.MenuItem4, "MenuItem4")
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 0
        Me.MenuItem8.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuGivePrices, Me.mnuLabelsValues, Me.mnuManageDb})
        resources.ApplyResources(Me.MenuItem8, "MenuItem8")
        '
        'mnuGivePrices
        '
        Me.mnuGivePrices.Index = 0
        resources.ApplyResources(Me.mnuGivePrices, "mnuGivePrices")
        '
        'mnuLabelsValues
        '
        Me.mnuLabelsValues.Index = 1
        resources.ApplyResources(Me.mnuLabelsValues, "mnuLabelsValues")
        '
        'mnuManageDb
        '
        Me.mnuManageDb.Index = 2
        resources.ApplyResources(Me.mnuManageDb, "mnuManageDb")
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 1
        resources.ApplyResources(Me.mnuHelp, "mnuHelp")
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 2
        resources.ApplyResources(Me.MenuItem10, "MenuItem10")
        '
        'mnuUpGrade
        '
        Me.mnuUpGrade.Index = 3
        resources.ApplyResources(Me.mnuUpGrade, "mnuUpGrade")
        '
        'mnuAbout
        '
        Me.mnuAbout.Index = 4
        resources.ApplyResources(Me.mnuAbout, "mnuAbout")
        '
        'lblDisc
        '
        Me.lblDisc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDisc.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.lblDisc, "lblDisc")
        Me.lblDisc.Name = "lblDisc"
        '
        'lblLowStock
        '
        resources.ApplyResources(Me.lblLowStock, "lblLowStock")
        Me.lblLowStock.ForeColor = System.Drawing.Color.Purple
        Me.lblLowStock.Name = "lblLowStock"
        '
        'grpMain
        '
        Me.grpMain.Controls.Add(Me.lblBasDep)
        Me.grpMain.Controls.Add(Me.lblLowStock)
        Me.grpMain.Controls.Add(Me.gbtClear)
        Me.grpMain.Controls.Add(Me.gbtPrice)
        Me.grpMain.Controls.Add(Me.lblDisc)
        Me.grpMain.Controls.Add(Me.nudDisc)
        Me.grpMain.Controls.Add(Me.grpRebate)
        Me.grpMain.Controls.Add(Me.numFrame)
        Me.grpMain.Controls.Add(Me.grpMoulding)
        Me.grpMain.Controls.Add(Me.txtPrice)
        Me.grpMain.Controls.Add(Me.grpMount)
        Me.grpMain.Controls.Add(Me.grpGlass)
        Me.grpMain.Controls.Add(Me.grpSundries)
        resources.ApplyResources(Me.grpMain, "grpMain")
        Me.grpMain.Name = "grpMain"
        Me.grpMain.TabStop = False
        '
        'lblBasDep
        '
        resources.ApplyResources(Me.lblBasDep, "lblBasDep")
        Me.lblBasDep.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblBasDep.Name = "lblBasDep"
        '
        'gbtClear
        '
        Me.gbtClear.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.gbtClear, "gbtClear")
        Me.gbtClear.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtClear.Name = "gbtClear"
        Me.gbtClear.UseVisualStyleBackColor = True
        '
        'gbtPrice
        '
        resources.ApplyResources(Me.gbtPrice, "gbtPrice")
        Me.gbtPrice.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtPrice.Name = "gbtPrice"
        Me.gbtPrice.UseVisualStyleBackColor = True
        '
        'Basic
        '
        Me.AcceptButton = Me.gbtPrice
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.gbtClear
        Me.Controls.Add(Me.grpMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.Name = "Basic"
        Me.grpRebate.ResumeLayout(False)
        Me.grpRebate.PerformLayout()
        Me.grpMoulding.ResumeLayout(False)
        Me.grpMoulding.PerformLayout()
        Me.grpMount.ResumeLayout(False)
        CType(Me.nudMargin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpGlass.ResumeLayout(False)
        Me.grpSundries.ResumeLayout(False)
        CType(Me.numFrame, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDisc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpMain.ResumeLayout(False)
        Me.grpMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpRebate As System.Windows.Forms.GroupBox
    Friend WithEvents lblTimes As System.Windows.Forms.Label
    Friend WithEvents rdoMm As System.Windows.Forms.RadioButton
    Friend WithEvents rdoCm As System.Windows.Forms.RadioButton
    Friend WithEvents rdoInches As System.Windows.Forms.RadioButton
    Friend WithEvents txtY As System.Windows.Forms.TextBox
    Friend WithEvents txtX As System.Windows.Forms.TextBox
    Friend WithEvents grpMoulding As System.Windows.Forms.GroupBox
    Friend WithEvents lblOut As System.Windows.Forms.Label
    Friend WithEvents lblIn As System.Windows.Forms.Label
    Friend WithEvents txtMoulding2 As System.Windows.Forms.TextBox
    Friend WithEvents txtMoulding As System.Windows.Forms.TextBox
    Friend WithEvents grpMount As System.Windows.Forms.GroupBox
    Friend WithEvents cboMount As System.Windows.Forms.ComboBox
    Friend WithEvents grpGlass As System.Windows.Forms.GroupBox
    Friend WithEvents cboGlass As System.Windows.Forms.ComboBox
    Friend WithEvents grpSundries As System.Windows.Forms.GroupBox
    Friend WithEvents lstSundries As System.Windows.Forms.ListBox
    Friend WithEvents cboSundries As System.Windows.Forms.ComboBox
    Friend WithEvents txtPrice As System.Windows.Forms.TextBox
    Friend WithEvents numFrame As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudDisc As System.Windows.Forms.NumericUpDown
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMolLengths As System.Windows.Forms.MenuItem
    Friend WithEvents mnuQuantity As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalc As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCustLabels As System.Windows.Forms.MenuItem
    Friend WithEvents mnuValues As System.Windows.Forms.MenuItem
    Friend WithEvents mnuOptions As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAbout As System.Windows.Forms.MenuItem
    Friend WithEvents lblDisc As System.Windows.Forms.Label
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents lblLowStock As System.Windows.Forms.Label
    Friend WithEvents grpMain As System.Windows.Forms.GroupBox
    Friend WithEvents mnuUpGrade As System.Windows.Forms.MenuItem
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuGivePrices As System.Windows.Forms.MenuItem
    Friend WithEvents mnuLabelsValues As System.Windows.Forms.MenuItem
    Friend WithEvents mnuManageDb As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem15 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem16 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuQuote As System.Windows.Forms.MenuItem
    Friend WithEvents gbtPrice As GradedButton.GradedButton
    Friend WithEvents gbtClear As GradedButton.GradedButton
    Friend WithEvents gbtPlus As GradedButton.GradedButton
    Friend WithEvents lblBasDep As System.Windows.Forms.Label
    Friend WithEvents itmUpdateMol As System.Windows.Forms.MenuItem
    Friend WithEvents itmCSV As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents nudMargin As System.Windows.Forms.NumericUpDown
    Friend WithEvents ttMol As System.Windows.Forms.ToolTip
End Class
