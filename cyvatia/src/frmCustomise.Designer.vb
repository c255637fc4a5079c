<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomise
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

    Friend WithEvents tabCustomise As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents txtMtLabel As System.Windows.Forms.TextBox
    Friend WithEvents cboMtLabels As System.Windows.Forms.ComboBox
    Friend WithEvents lblMtInfo As System.Windows.Forms.Label
    Friend WithEvents txtGlLabel As System.Windows.Forms.TextBox
    Friend WithEvents cboGlLabels As System.Windows.Forms.ComboBox
    Friend WithEvents lblGlInfo As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents txtSundLabel As System.Windows.Forms.TextBox
    Friend WithEvents cboSundLabels As System.Windows.Forms.ComboBox
    Friend WithEvents lblSundInfo As System.Windows.Forms.Label
    Friend WithEvents tabAddress As System.Windows.Forms.TabPage
    Friend WithEvents grpAddress As System.Windows.Forms.GroupBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents txtTown As System.Windows.Forms.TextBox
    Friend WithEvents txtPostCode As System.Windows.Forms.TextBox
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents gbtSave As GradedButton.GradedButton
    Friend WithEvents gbtMtAdd As GradedButton.GradedButton
    Friend WithEvents gbtMtRem As GradedButton.GradedButton
    Friend WithEvents gbtGlAdd As GradedButton.GradedButton
    Friend WithEvents gbtGlRem As GradedButton.GradedButton
    Friend WithEvents gbtSundRem As GradedButton.GradedButton
    Friend WithEvents gbtSundAdd As GradedButton.GradedButton
    Friend WithEvents chkAlphaMt As System.Windows.Forms.CheckBox
    Friend WithEvents chkAlphaGlass As System.Windows.Forms.CheckBox
    Friend WithEvents chkAlphaSund As System.Windows.Forms.CheckBox
    Friend WithEvents ttCustomise As System.Windows.Forms.ToolTip
    Friend WithEvents txtEMail As System.Windows.Forms.TextBox
    Friend WithEvents tabStaff As System.Windows.Forms.TabPage
    Friend WithEvents gbtStaffRem As GradedButton.GradedButton
    Friend WithEvents gbtStaffAdd As GradedButton.GradedButton
    Friend WithEvents cboStaffLabels As System.Windows.Forms.ComboBox
    Friend WithEvents txtStaffLabel As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCustomise))
        Me.tabCustomise = New System.Windows.Forms.TabControl
        Me.tabAddress = New System.Windows.Forms.TabPage
        Me.grpAddress = New System.Windows.Forms.GroupBox
        Me.txtEMail = New System.Windows.Forms.TextBox
        Me.txtPhone = New System.Windows.Forms.TextBox
        Me.txtPostCode = New System.Windows.Forms.TextBox
        Me.txtTown = New System.Windows.Forms.TextBox
        Me.txtAddress2 = New System.Windows.Forms.TextBox
        Me.txtAddress1 = New System.Windows.Forms.TextBox
        Me.txtName = New System.Windows.Forms.TextBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.chkAlphaMt = New System.Windows.Forms.CheckBox
        Me.gbtMtRem = New GradedButton.GradedButton
        Me.gbtMtAdd = New GradedButton.GradedButton
        Me.lblMtInfo = New System.Windows.Forms.Label
        Me.cboMtLabels = New System.Windows.Forms.ComboBox
        Me.txtMtLabel = New System.Windows.Forms.TextBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.chkAlphaGlass = New System.Windows.Forms.CheckBox
        Me.gbtGlRem = New GradedButton.GradedButton
        Me.gbtGlAdd = New GradedButton.GradedButton
        Me.lblGlInfo = New System.Windows.Forms.Label
        Me.cboGlLabels = New System.Windows.Forms.ComboBox
        Me.txtGlLabel = New System.Windows.Forms.TextBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.chkAlphaSund = New System.Windows.Forms.CheckBox
        Me.gbtSundAdd = New GradedButton.GradedButton
        Me.gbtSundRem = New GradedButton.GradedButton
        Me.lblSundInfo = New System.Windows.Forms.Label
        Me.cboSundLabels = New System.Windows.Forms.ComboBox
        Me.txtSundLabel = New System.Windows.Forms.TextBox
        Me.tabStaff = New System.Windows.Forms.TabPage
        Me.Label2 = New System.Windows.Forms.Label
        Me.gbtStaffRem = New GradedButton.GradedButton
        Me.gbtStaffAdd = New GradedButton.GradedButton
        Me.cboStaffLabels = New System.Windows.Forms.ComboBox
        Me.txtStaffLabel = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.gbtSave = New GradedButton.GradedButton
        Me.ttCustomise = New System.Windows.Forms.ToolTip(Me.components)
        Me.tabCustomise.SuspendLayout()
        Me.tabAddress.SuspendLayout()
        Me.grpAddress.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.tabStaff.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabCustomise
        '
        Me.tabCustomise.Controls.Add(Me.tabAddress)
        Me.tabCustomise.Controls.Add(Me.TabPage2)
        Me.tabCustomise.Controls.Add(Me.TabPage3)
        Me.tabCustomise.Controls.Add(Me.TabPage4)
        Me.tabCustomise.Controls.Add(Me.tabStaff)
        Me.tabCustomise.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.tabCustomise.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabCustomise.Location = New System.Drawing.Point(32, 37)
        Me.tabCustomise.Multiline = True
        Me.tabCustomise.Name = "tabCustomise"
        Me.tabCustomise.SelectedIndex = 0
        Me.tabCustomise.Size = New System.Drawing.Size(384, 267)
        Me.tabCustomise.TabIndex = 0
        '
        'tabAddress
        '
        Me.tabAddress.Controls.Add(Me.grpAddress)
        Me.tabAddress.Location = New System.Drawing.Point(4, 26)
        Me.tabAddress.Name = "tabAddress"
        Me.tabAddress.Size = New System.Drawing.Size(376, 237)
        Me.tabAddress.TabIndex = 4
        Me.tabAddress.Text = "Address"
        '
        'grpAddress
        '
        Me.grpAddress.Controls.Add(Me.txtEMail)
        Me.grpAddress.Controls.Add(Me.txtPhone)
        Me.grpAddress.Controls.Add(Me.txtPostCode)
        Me.grpAddress.Controls.Add(Me.txtTown)
        Me.grpAddress.Controls.Add(Me.txtAddress2)
        Me.grpAddress.Controls.Add(Me.txtAddress1)
        Me.grpAddress.Controls.Add(Me.txtName)
        Me.grpAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpAddress.Location = New System.Drawing.Point(19, 9)
        Me.grpAddress.Name = "grpAddress"
        Me.grpAddress.Size = New System.Drawing.Size(331, 228)
        Me.grpAddress.TabIndex = 0
        Me.grpAddress.TabStop = False
        Me.grpAddress.Text = "Address details"
        '
        'txtEMail
        '
        Me.txtEMail.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtEMail.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEMail.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtEMail.Location = New System.Drawing.Point(20, 185)
        Me.txtEMail.Name = "txtEMail"
        Me.txtEMail.Size = New System.Drawing.Size(292, 23)
        Me.txtEMail.TabIndex = 6
        '
        'txtPhone
        '
        Me.txtPhone.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhone.Location = New System.Drawing.Point(136, 148)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(176, 23)
        Me.txtPhone.TabIndex = 5
        '
        'txtPostCode
        '
        Me.txtPostCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPostCode.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPostCode.Location = New System.Drawing.Point(20, 148)
        Me.txtPostCode.MaxLength = 8
        Me.txtPostCode.Name = "txtPostCode"
        Me.txtPostCode.Size = New System.Drawing.Size(96, 23)
        Me.txtPostCode.TabIndex = 4
        '
        'txtTown
        '
        Me.txtTown.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTown.Location = New System.Drawing.Point(20, 111)
        Me.txtTown.Name = "txtTown"
        Me.txtTown.Size = New System.Drawing.Size(292, 23)
        Me.txtTown.TabIndex = 3
        '
        'txtAddress2
        '
        Me.txtAddress2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress2.Location = New System.Drawing.Point(20, 74)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(292, 23)
        Me.txtAddress2.TabIndex = 2
        '
        'txtAddress1
        '
        Me.txtAddress1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress1.Location = New System.Drawing.Point(20, 46)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(292, 23)
        Me.txtAddress1.TabIndex = 1
        '
        'txtName
        '
        Me.txtName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(20, 17)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(292, 23)
        Me.txtName.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.chkAlphaMt)
        Me.TabPage2.Controls.Add(Me.gbtMtRem)
        Me.TabPage2.Controls.Add(Me.gbtMtAdd)
        Me.TabPage2.Controls.Add(Me.lblMtInfo)
        Me.TabPage2.Controls.Add(Me.cboMtLabels)
        Me.TabPage2.Controls.Add(Me.txtMtLabel)
        Me.TabPage2.Location = New System.Drawing.Point(4, 26)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(376, 237)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Mounts"
        '
        'chkAlphaMt
        '
        Me.chkAlphaMt.AutoSize = True
        Me.chkAlphaMt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAlphaMt.Location = New System.Drawing.Point(26, 168)
        Me.chkAlphaMt.Name = "chkAlphaMt"
        Me.chkAlphaMt.Size = New System.Drawing.Size(180, 20)
        Me.chkAlphaMt.TabIndex = 7
        Me.chkAlphaMt.Text = "Show List Alphabetically"
        Me.chkAlphaMt.UseVisualStyleBackColor = True
        '
        'gbtMtRem
        '
        Me.gbtMtRem.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtMtRem.Location = New System.Drawing.Point(221, 162)
        Me.gbtMtRem.Name = "gbtMtRem"
        Me.gbtMtRem.Size = New System.Drawing.Size(77, 27)
        Me.gbtMtRem.TabIndex = 6
        Me.gbtMtRem.Text = "Remove"
        Me.gbtMtRem.UseVisualStyleBackColor = True
        '
        'gbtMtAdd
        '
        Me.gbtMtAdd.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtMtAdd.Location = New System.Drawing.Point(26, 70)
        Me.gbtMtAdd.Name = "gbtMtAdd"
        Me.gbtMtAdd.Size = New System.Drawing.Size(77, 28)
        Me.gbtMtAdd.TabIndex = 5
        Me.gbtMtAdd.Text = "Add"
        Me.gbtMtAdd.UseVisualStyleBackColor = True
        '
        'lblMtInfo
        '
        Me.lblMtInfo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMtInfo.ForeColor = System.Drawing.Color.Black
        Me.lblMtInfo.Location = New System.Drawing.Point(187, 28)
        Me.lblMtInfo.Name = "lblMtInfo"
        Me.lblMtInfo.Size = New System.Drawing.Size(184, 55)
        Me.lblMtInfo.TabIndex = 4
        Me.lblMtInfo.Text = "Enter new mount label here (upto 15 characters/spaces)."
        '
        'cboMtLabels
        '
        Me.cboMtLabels.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMtLabels.Location = New System.Drawing.Point(125, 120)
        Me.cboMtLabels.Name = "cboMtLabels"
        Me.cboMtLabels.Size = New System.Drawing.Size(173, 26)
        Me.cboMtLabels.TabIndex = 1
        '
        'txtMtLabel
        '
        Me.txtMtLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMtLabel.Location = New System.Drawing.Point(26, 28)
        Me.txtMtLabel.MaxLength = 15
        Me.txtMtLabel.Name = "txtMtLabel"
        Me.txtMtLabel.Size = New System.Drawing.Size(154, 25)
        Me.txtMtLabel.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.chkAlphaGlass)
        Me.TabPage3.Controls.Add(Me.gbtGlRem)
        Me.TabPage3.Controls.Add(Me.gbtGlAdd)
        Me.TabPage3.Controls.Add(Me.lblGlInfo)
        Me.TabPage3.Controls.Add(Me.cboGlLabels)
        Me.TabPage3.Controls.Add(Me.txtGlLabel)
        Me.TabPage3.Location = New System.Drawing.Point(4, 26)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(376, 237)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Glass"
        '
        'chkAlphaGlass
        '
        Me.chkAlphaGlass.AutoSize = True
        Me.chkAlphaGlass.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAlphaGlass.Location = New System.Drawing.Point(26, 168)
        Me.chkAlphaGlass.Name = "chkAlphaGlass"
        Me.chkAlphaGlass.Size = New System.Drawing.Size(180, 20)
        Me.chkAlphaGlass.TabIndex = 8
        Me.chkAlphaGlass.Text = "Show List Alphabetically"
        Me.chkAlphaGlass.UseVisualStyleBackColor = True
        '
        'gbtGlRem
        '
        Me.gbtGlRem.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtGlRem.Location = New System.Drawing.Point(221, 162)
        Me.gbtGlRem.Name = "gbtGlRem"
        Me.gbtGlRem.Size = New System.Drawing.Size(77, 27)
        Me.gbtGlRem.TabIndex = 7
        Me.gbtGlRem.Text = "Remove"
        Me.gbtGlRem.UseVisualStyleBackColor = True
        '
        'gbtGlAdd
        '
        Me.gbtGlAdd.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtGlAdd.Location = New System.Drawing.Point(26, 70)
        Me.gbtGlAdd.Name = "gbtGlAdd"
        Me.gbtGlAdd.Size = New System.Drawing.Size(77, 28)
        Me.gbtGlAdd.TabIndex = 6
        Me.gbtGlAdd.Text = "Add"
        Me.gbtGlAdd.UseVisualStyleBackColor = True
        '
        'lblGlInfo
        '
        Me.lblGlInfo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGlInfo.ForeColor = System.Drawing.Color.Black
        Me.lblGlInfo.Location = New System.Drawing.Point(187, 28)
        Me.lblGlInfo.Name = "lblGlInfo"
        Me.lblGlInfo.Size = New System.Drawing.Size(184, 55)
        Me.lblGlInfo.TabIndex = 4
        Me.lblGlInfo.Text = "Enter new glass label here (upto 15 characters/spaces)."
        '
        'cboGlLabels
        '
        Me.cboGlLabels.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboGlLabels.Location = New System.Drawing.Point(125, 120)
        Me.cboGlLabels.Name = "cboGlLabels"
        Me.cboGlLabels.Size = New System.Drawing.Size(173, 26)
        Me.cboGlLabels.TabIndex = 1
        '
        'txtGlLabel
        '
        Me.txtGlLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGlLabel.Location = New System.Drawing.Point(26, 28)
        Me.txtGlLabel.MaxLength = 15
        Me.txtGlLabel.Name = "txtGlLabel"
        Me.txtGlLabel.Size = New System.Drawing.Size(154, 25)
        Me.txtGlLabel.TabIndex = 0
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage4.Controls.Add(Me.chkAlphaSund)
        Me.TabPage4.Controls.Add(Me.gbtSundAdd)
        Me.TabPage4.Controls.Add(Me.gbtSundRem)
        Me.TabPage4.Controls.Add(Me.lblSundInfo)
        Me.TabPage4.Controls.Add(Me.cboSundLabels)
        Me.TabPage4.Controls.Add(Me.txtSundLabel)
        Me.TabPage4.Location = New System.Drawing.Point(4, 26)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(376, 237)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Sundries"
        '
        'chkAlphaSund
        '
        Me.chkAlphaSund.AutoSize = True
        Me.chkAlphaSund.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAlphaSund.Location = New System.Drawing.Point(26, 168)
        Me.chkAlphaSund.Name = "chkAlphaSund"
        Me.chkAlphaSund.Size = New System.Drawing.Size(180, 20)
        Me.chkAlphaSund.TabIndex = 10
        Me.chkAlphaSund.Text = "Show List Alphabetically"
        Me.chkAlphaSund.UseVisualStyleBackColor = True
        '
        'gbtSundAdd
        '
        Me.gbtSundAdd.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtSundAdd.Location = New System.Drawing.Point(26, 70)
        Me.gbtSundAdd.Name = "gbtSundAdd"
        Me.gbtSundAdd.Size = New System.Drawing.Size(77, 28)
        Me.gbtSundAdd.TabIndex = 9
        Me.gbtSundAdd.Text = "Add"
        Me.gbtSundAdd.UseVisualStyleBackColor = True
        '
        'gbtSundRem
        '
        Me.gbtSundRem.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtSundRem.Location = New System.Drawing.Point(221, 162)
        Me.gbtSundRem.Name = "gbtSundRem"
        Me.gbtSundRem.Size = New System.Drawing.Size(77, 27)
        Me.gbtSundRem.TabIndex = 8
        Me.gbtSundRem.Text = "Remove"
        Me.gbtSundRem.UseVisualStyleBackColor = True
        '
        'lblSundInfo
        '
        Me.lblSundInfo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSundInfo.ForeColor = System.Drawing.Color.Black
        Me.lblSundInfo.Location = New System.Drawing.Point(187, 28)
        Me.lblSundInfo.Name = "lblSundInfo"
        Me.lblSundInfo.Size = New System.Drawing.Size(184, 55)
        Me.lblSundInfo.TabIndex = 4
        Me.lblSundInfo.Text = "Enter new sundries label here (upto 15 characters/spaces)."
        '
        'cboSundLabels
        '
        Me.cboSundLabels.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSundLabels.Location = New System.Drawing.Point(125, 120)
        Me.cboSundLabels.Name = "cboSundLabels"
        Me.cboSundLabels.Size = New System.Drawing.Size(173, 26)
        Me.cboSundLabels.Sorted = True
        Me.cboSundLabels.TabIndex = 1
        '
        'txtSundLabel
        '
        Me.txtSundLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSundLabel.Location = New System.Drawing.Point(26, 28)
        Me.txtSundLabel.MaxLength = 15
        Me.txtSundLabel.Name = "txtSundLabel"
        Me.txtSundLabel.Size = New System.Drawing.Size(154, 23)
        Me.txtSundLabel.TabIndex = 0
        '
        'tabStaff
        '
        Me.tabStaff.BackColor = System.Drawing.SystemColors.Control
        Me.tabStaff.Controls.Add(Me.Label2)
        Me.tabStaff.Controls.Add(Me.gbtStaffRem)
        Me.tabStaff.Controls.Add(Me.gbtStaffAdd)
        Me.tabStaff.Controls.Add(Me.cboStaffLabels)
        Me.tabStaff.Controls.Add(Me.txtStaffLabel)
        Me.tabStaff.Location = New System.Drawing.Point(4, 26)
        Me.tabStaff.Name = "tabStaff"
        Me.tabStaff.Size = New System.Drawing.Size(376, 237)
        Me.tabStaff.TabIndex = 5
        Me.tabStaff.Text = "Staff"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(187, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(184, 55)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Enter new Staff label here (upto 10 characters/spaces)."
        '
        'gbtStaffRem
        '
        Me.gbtStaffRem.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtStaffRem.Location = New System.Drawing.Point(221, 162)
        Me.gbtStaffRem.Name = "gbtStaffRem"
        Me.gbtStaffRem.Size = New System.Drawing.Size(77, 27)
        Me.gbtStaffRem.TabIndex = 8
        Me.gbtStaffRem.Text = "Remove"
        Me.gbtStaffRem.UseVisualStyleBackColor = True
        '
        'gbtStaffAdd
        '
        Me.gbtStaffAdd.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtStaffAdd.Location = New System.Drawing.Point(26, 70)
        Me.gbtStaffAdd.Name = "gbtStaffAdd"
        Me.gbtStaffAdd.Size = New System.Drawing.Size(77, 28)
        Me.gbtStaffAdd.TabIndex = 7
        Me.gbtStaffAdd.Text = "Add"
        Me.gbtStaffAdd.UseVisualStyleBackColor = True
        '
        'cboStaffLabels
        '
        Me.cboStaffLabels.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboStaffLabels.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboStaffLabels.Location = New System.Drawing.Point(125, 120)
        Me.cboStaffLabels.Name = "cboStaffLabels"
        Me.cboStaffLabels.Size = New System.Drawing.Size(173, 26)
        Me.cboStaffLabels.Sorted = True
        Me.cboStaffLabels.TabIndex = 2
        '
        'txtStaffLabel
        '
        Me.txtStaffLabel.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtStaffLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStaffLabel.Location = New System.Drawing.Point(26, 28)
        Me.txtStaffLabel.MaxLength = 10
        Me.txtStaffLabel.Name = "txtStaffLabel"
        Me.txtStaffLabel.Size = New System.Drawing.Size(154, 25)
        Me.txtStaffLabel.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(77, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(259, 19)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Configure Mounts/Glass/Sundries  labels"
        '
        'gbtSave
        '
        Me.gbtSave.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.gbtSave.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtSave.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtSave.Location = New System.Drawing.Point(419, 12)
        Me.gbtSave.Name = "gbtSave"
        Me.gbtSave.Size = New System.Drawing.Size(66, 37)
        Me.gbtSave.TabIndex = 5
        Me.gbtSave.Text = "Close"
        Me.gbtSave.UseVisualStyleBackColor = True
        Me.gbtSave.Visible = False
        '
        'ttCustomise
        '
        Me.ttCustomise.AutoPopDelay = 5000
        Me.ttCustomise.BackColor = System.Drawing.Color.LightYellow
        Me.ttCustomise.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ttCustomise.InitialDelay = 300
        Me.ttCustomise.ReshowDelay = 100
        Me.ttCustomise.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'frmCustomise
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.CancelButton = Me.gbtSave
        Me.ClientSize = New System.Drawing.Size(448, 326)
        Me.Controls.Add(Me.gbtSave)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tabCustomise)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmCustomise"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Customise Program Lists"
        Me.tabCustomise.ResumeLayout(False)
        Me.tabAddress.ResumeLayout(False)
        Me.grpAddress.ResumeLayout(False)
        Me.grpAddress.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.tabStaff.ResumeLayout(False)
        Me.tabStaff.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
