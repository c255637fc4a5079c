<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWorkTickets
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents grpCust As System.Windows.Forms.GroupBox
    Friend WithEvents grpWT As System.Windows.Forms.GroupBox
    Friend WithEvents grpNavBtns As System.Windows.Forms.GroupBox
    Friend WithEvents grpButtons As System.Windows.Forms.GroupBox
    Friend WithEvents lblCust As System.Windows.Forms.Label
    Friend WithEvents lblInv As System.Windows.Forms.Label
    Friend WithEvents lblRecords As System.Windows.Forms.Label
    Friend WithEvents txtMol As System.Windows.Forms.TextBox
    Friend WithEvents txtMount As System.Windows.Forms.TextBox
    Friend WithEvents txtGlass As System.Windows.Forms.TextBox
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents lblRec As System.Windows.Forms.Label
    Friend WithEvents lblDesc As System.Windows.Forms.Label
    Friend WithEvents txtCost As System.Windows.Forms.TextBox
    Friend WithEvents lblCollect As System.Windows.Forms.Label
    Friend WithEvents txtOther As System.Windows.Forms.TextBox
    Friend WithEvents calCollect As System.Windows.Forms.MonthCalendar
    Friend WithEvents chkCollect As System.Windows.Forms.CheckBox
    Friend WithEvents lblCustDetails As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSizeX As System.Windows.Forms.TextBox
    Friend WithEvents txtSizeY As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtMol2 As System.Windows.Forms.TextBox
    Friend WithEvents llbEMail As System.Windows.Forms.LinkLabel
    Friend WithEvents ttWorkTicket As System.Windows.Forms.ToolTip
    Friend WithEvents gbtClose As GradedButton.GradedButton
    Friend WithEvents gbtCancel As GradedButton.GradedButton
    Friend WithEvents gbtSave As GradedButton.GradedButton
    Friend WithEvents gbtNext As GradedButton.GradedButton
    Friend WithEvents gbtBack As GradedButton.GradedButton
    Friend WithEvents gbtLast As GradedButton.GradedButton
    Friend WithEvents gbtFirst As GradedButton.GradedButton
    Friend WithEvents gbtDelete As GradedButton.GradedButton
    Friend WithEvents gbtEdit As GradedButton.GradedButton
    Friend WithEvents gbtPrint As GradedButton.GradedButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents nudQuantity As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblCur As System.Windows.Forms.Label
    Friend WithEvents nudMargin As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblLocation As System.Windows.Forms.Label
    Friend WithEvents lblDeposit As System.Windows.Forms.Label
    Friend WithEvents chkContact As System.Windows.Forms.CheckBox
    Friend WithEvents grpActions As System.Windows.Forms.GroupBox
    Friend WithEvents txtDeposit As System.Windows.Forms.TextBox
    Friend WithEvents chkCompleted As System.Windows.Forms.CheckBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWorkTickets))
        Me.grpCust = New System.Windows.Forms.GroupBox()
        Me.llbEMail = New System.Windows.Forms.LinkLabel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblCustDetails = New System.Windows.Forms.Label()
        Me.lblRec = New System.Windows.Forms.Label()
        Me.lblInv = New System.Windows.Forms.Label()
        Me.lblCust = New System.Windows.Forms.Label()
        Me.grpWT = New System.Windows.Forms.GroupBox()
        Me.txtDeposit = New System.Windows.Forms.TextBox()
        Me.lblDeposit = New System.Windows.Forms.Label()
        Me.lblCur = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.nudQuantity = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.calCollect = New System.Windows.Forms.MonthCalendar()
        Me.txtMol2 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSizeY = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblCollect = New System.Windows.Forms.Label()
        Me.txtCost = New System.Windows.Forms.TextBox()
        Me.lblDesc = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.txtOther = New System.Windows.Forms.TextBox()
        Me.txtGlass = New System.Windows.Forms.TextBox()
        Me.txtMount = New System.Windows.Forms.TextBox()
        Me.txtSizeX = New System.Windows.Forms.TextBox()
        Me.txtMol = New System.Windows.Forms.TextBox()
        Me.nudMargin = New System.Windows.Forms.NumericUpDown()
        Me.grpNavBtns = New System.Windows.Forms.GroupBox()
        Me.gbtFirst = New GradedButton.GradedButton()
        Me.gbtLast = New GradedButton.GradedButton()
        Me.gbtBack = New GradedButton.GradedButton()
        Me.gbtNext = New GradedButton.GradedButton()
        Me.gbtClose = New GradedButton.GradedButton()
        Me.grpButtons = New System.Windows.Forms.GroupBox()
        Me.gbtPrint = New GradedButton.GradedButton()
        Me.gbtEdit = New GradedButton.GradedButton()
        Me.gbtDelete = New GradedButton.GradedButton()
        Me.lblRecords = New System.Windows.Forms.Label()
        Me.chkCollect = New System.Windows.Forms.CheckBox()
        Me.chkCompleted = New System.Windows.Forms.CheckBox()
        Me.ttWorkTicket = New System.Windows.Forms.ToolTip(Me.components)
        Me.gbtCancel = New GradedButton.GradedButton()
        Me.gbtSave = New GradedButton.GradedButton()
        Me.lblLocation = New System.Windows.Forms.Label()
        Me.chkContact = New System.Windows.Forms.CheckBox()
        Me.grpActions = New System.Windows.Forms.GroupBox()
        Me.grpCust.SuspendLayout()
        Me.grpWT.SuspendLayout()
        CType(Me.nudQuantity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMargin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpNavBtns.SuspendLayout()
        Me.grpButtons.SuspendLayout()
        Me.grpActions.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpCust
        '
        Me.grpCust.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.grpCust.Controls.Add(Me.llbEMail)
        Me.grpCust.Controls.Add(Me.Label3)
        Me.grpCust.Controls.Add(Me.lblCustDetails)
        Me.grpCust.Controls.Add(Me.lblRec)
        Me.grpCust.Controls.Add(Me.lblInv)
        Me.grpCust.Controls.Add(Me.lblCust)
        Me.grpCust.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCust.Location = New System.Drawing.Point(19, 21)
        Me.grpCust.Name = "grpCust"
        Me.grpCust.Size = New System.Drawing.Size(423, 120)
        Me.grpCust.TabIndex = 0
        Me.grpCust.TabStop = False
        Me.grpCust.Tag = "1"
        Me.grpCust.Text = "Customer"
        '
        'llbEMail
        '
        Me.llbEMail.AutoSize = True
        Me.llbEMail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llbEMail.Location = New System.Drawing.Point(288, 96)
        Me.llbEMail.Name = "llbEMail"
        Me.llbEMail.Size = New System.Drawing.Size(0, 17)
        Me.llbEMail.TabIndex = 5
        Me.llbEMail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(298, 55)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(105, 19)
        Me.Label3.TabIndex = 4
        Me.Label3.Tag = "1"
        Me.Label3.Text = "Received"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCustDetails
        '
        Me.lblCustDetails.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustDetails.Location = New System.Drawing.Point(19, 46)
        Me.lblCustDetails.Name = "lblCustDetails"
        Me.lblCustDetails.Size = New System.Drawing.Size(259, 65)
        Me.lblCustDetails.TabIndex = 3
        Me.lblCustDetails.Tag = "1"
        '
        'lblRec
        '
        Me.lblRec.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRec.Location = New System.Drawing.Point(298, 74)
        Me.lblRec.Name = "lblRec"
        Me.lblRec.Size = New System.Drawing.Size(105, 18)
        Me.lblRec.TabIndex = 2
        Me.lblRec.Tag = "1"
        '
        'lblInv
        '
        Me.lblInv.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInv.Location = New System.Drawing.Point(298, 18)
        Me.lblInv.Name = "lblInv"
        Me.lblInv.Size = New System.Drawing.Size(105, 37)
        Me.lblInv.TabIndex = 1
        Me.lblInv.Tag = "1"
        '
        'lblCust
        '
        Me.lblCust.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCust.Location = New System.Drawing.Point(19, 18)
        Me.lblCust.Name = "lblCust"
        Me.lblCust.Size = New System.Drawing.Size(259, 28)
        Me.lblCust.TabIndex = 0
        Me.lblCust.Tag = "1"
        '
        'grpWT
        '
        Me.grpWT.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.grpWT.Controls.Add(Me.txtDeposit)
        Me.grpWT.Controls.Add(Me.lblDeposit)
        Me.grpWT.Controls.Add(Me.lblCur)
        Me.grpWT.Controls.Add(Me.Label6)
        Me.grpWT.Controls.Add(Me.nudQuantity)
        Me.grpWT.Controls.Add(Me.Label5)
        Me.grpWT.Controls.Add(Me.Label4)
        Me.grpWT.Controls.Add(Me.calCollect)
        Me.grpWT.Controls.Add(Me.txtMol2)
        Me.grpWT.Controls.Add(Me.Label2)
        Me.grpWT.Controls.Add(Me.txtSizeY)
        Me.grpWT.Controls.Add(Me.Label1)
        Me.grpWT.Controls.Add(Me.lblCollect)
        Me.grpWT.Controls.Add(Me.txtCost)
        Me.grpWT.Controls.Add(Me.lblDesc)
        Me.grpWT.Controls.Add(Me.txtNotes)
        Me.grpWT.Controls.Add(Me.txtOther)
        Me.grpWT.Controls.Add(Me.txtGlass)
        Me.grpWT.Controls.Add(Me.txtMount)
        Me.grpWT.Controls.Add(Me.txtSizeX)
        Me.grpWT.Controls.Add(Me.txtMol)
        Me.grpWT.Controls.Add(Me.nudMargin)
        Me.grpWT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpWT.Location = New System.Drawing.Point(19, 159)
        Me.grpWT.Name = "grpWT"
        Me.grpWT.Size = New System.Drawing.Size(307, 431)
        Me.grpWT.TabIndex = 1
        Me.grpWT.TabStop = False
        Me.grpWT.Tag = "1"
        Me.grpWT.Text = "Work Ticket "
        '
        'txtDeposit
        '
        Me.txtDeposit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeposit.Location = New System.Drawing.Point(96, 390)
        Me.txtDeposit.Name = "txtDeposit"
        Me.txtDeposit.Size = New System.Drawing.Size(54, 23)
        Me.txtDeposit.TabIndex = 13
        Me.txtDeposit.Tag = "2"
        '
        'lblDeposit
        '
        Me.lblDeposit.AutoEllipsis = True
        Me.lblDeposit.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeposit.Location = New System.Drawing.Point(0, 390)
        Me.lblDeposit.Name = "lblDeposit"
        Me.lblDeposit.Size = New System.Drawing.Size(90, 38)
        Me.lblDeposit.TabIndex = 22
        Me.lblDeposit.Text = "deposit"
        Me.lblDeposit.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCur
        '
        Me.lblCur.AutoSize = True
        Me.lblCur.Font = New System.Drawing.Font("Arial", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCur.ForeColor = System.Drawing.Color.Black
        Me.lblCur.Location = New System.Drawing.Point(18, 342)
        Me.lblCur.Name = "lblCur"
        Me.lblCur.Size = New System.Drawing.Size(21, 22)
        Me.lblCur.TabIndex = 21
        Me.lblCur.Text = "$"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(165, 347)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(61, 17)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "Quantity"
        '
        'nudQuantity
        '
        Me.nudQuantity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudQuantity.Location = New System.Drawing.Point(232, 342)
        Me.nudQuantity.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudQuantity.Name = "nudQuantity"
        Me.nudQuantity.ReadOnly = True
        Me.nudQuantity.Size = New System.Drawing.Size(46, 24)
        Me.nudQuantity.TabIndex = 19
        Me.nudQuantity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudQuantity.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(19, 55)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 19)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "Rebate (mm)"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(154, 92)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 19)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Mol2.ID"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'calCollect
        '
        Me.calCollect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.calCollect.Location = New System.Drawing.Point(-10, 157)
        Me.calCollect.MinDate = New Date(2006, 1, 1, 0, 0, 0, 0)
        Me.calCollect.Name = "calCollect"
        Me.calCollect.TabIndex = 12
        Me.calCollect.Visible = False
        '
        'txtMol2
        '
        Me.txtMol2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMol2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMol2.Location = New System.Drawing.Point(211, 92)
        Me.txtMol2.Name = "txtMol2"
        Me.txtMol2.ReadOnly = True
        Me.txtMol2.Size = New System.Drawing.Size(77, 26)
        Me.txtMol2.TabIndex = 16
        Me.txtMol2.Tag = "2"
        Me.txtMol2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(182, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 19)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "X"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'txtSizeY
        '
        Me.txtSizeY.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSizeY.Location = New System.Drawing.Point(211, 55)
        Me.txtSizeY.Name = "txtSizeY"
        Me.txtSizeY.ReadOnly = True
        Me.txtSizeY.Size = New System.Drawing.Size(58, 25)
        Me.txtSizeY.TabIndex = 14
        Me.txtSizeY.Tag = "2"
        Me.txtSizeY.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(19, 92)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 19)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Mol.ID"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblCollect
        '
        Me.lblCollect.Cursor = System.Windows.Forms.Cursors.No
        Me.lblCollect.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCollect.Location = New System.Drawing.Point(168, 390)
        Me.lblCollect.Name = "lblCollect"
        Me.lblCollect.Size = New System.Drawing.Size(126, 17)
        Me.lblCollect.TabIndex = 11
        Me.lblCollect.Text = "collection date"
        '
        'txtCost
        '
        Me.txtCost.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCost.ForeColor = System.Drawing.Color.Black
        Me.txtCost.Location = New System.Drawing.Point(38, 337)
        Me.txtCost.Name = "txtCost"
        Me.txtCost.ReadOnly = True
        Me.txtCost.Size = New System.Drawing.Size(83, 27)
        Me.txtCost.TabIndex = 10
        Me.txtCost.Tag = "2"
        Me.txtCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblDesc
        '
        Me.lblDesc.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDesc.Location = New System.Drawing.Point(19, 28)
        Me.lblDesc.Name = "lblDesc"
        Me.lblDesc.Size = New System.Drawing.Size(269, 27)
        Me.lblDesc.TabIndex = 9
        Me.lblDesc.Tag = "1"
        '
        'txtNotes
        '
        Me.txtNotes.AcceptsReturn = True
        Me.txtNotes.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(19, 258)
        Me.txtNotes.MaxLength = 200
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ReadOnly = True
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(269, 73)
        Me.txtNotes.TabIndex = 6
        Me.txtNotes.Tag = "2"
        '
        'txtOther
        '
        Me.txtOther.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOther.Location = New System.Drawing.Point(19, 203)
        Me.txtOther.MaxLength = 120
        Me.txtOther.Multiline = True
        Me.txtOther.Name = "txtOther"
        Me.txtOther.ReadOnly = True
        Me.txtOther.Size = New System.Drawing.Size(269, 44)
        Me.txtOther.TabIndex = 5
        Me.txtOther.Tag = "2"
        '
        'txtGlass
        '
        Me.txtGlass.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGlass.Location = New System.Drawing.Point(19, 166)
        Me.txtGlass.Name = "txtGlass"
        Me.txtGlass.ReadOnly = True
        Me.txtGlass.Size = New System.Drawing.Size(250, 23)
        Me.txtGlass.TabIndex = 4
        Me.txtGlass.Tag = "2"
        '
        'txtMount
        '
        Me.txtMount.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMount.Location = New System.Drawing.Point(19, 129)
        Me.txtMount.Name = "txtMount"
        Me.txtMount.ReadOnly = True
        Me.txtMount.Size = New System.Drawing.Size(198, 23)
        Me.txtMount.TabIndex = 3
        Me.txtMount.Tag = "2"
        '
        'txtSizeX
        '
        Me.txtSizeX.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSizeX.Location = New System.Drawing.Point(115, 55)
        Me.txtSizeX.Name = "txtSizeX"
        Me.txtSizeX.ReadOnly = True
        Me.txtSizeX.Size = New System.Drawing.Size(58, 25)
        Me.txtSizeX.TabIndex = 2
        Me.txtSizeX.Tag = "2"
        Me.txtSizeX.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMol
        '
        Me.txtMol.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMol.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMol.Location = New System.Drawing.Point(68, 92)
        Me.txtMol.Name = "txtMol"
        Me.txtMol.ReadOnly = True
        Me.txtMol.Size = New System.Drawing.Size(80, 26)
        Me.txtMol.TabIndex = 1
        Me.txtMol.Tag = "2"
        Me.txtMol.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nudMargin
        '
        Me.nudMargin.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudMargin.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudMargin.Location = New System.Drawing.Point(232, 129)
        Me.nudMargin.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.nudMargin.Name = "nudMargin"
        Me.nudMargin.ReadOnly = True
        Me.nudMargin.Size = New System.Drawing.Size(52, 22)
        Me.nudMargin.TabIndex = 10
        Me.nudMargin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'grpNavBtns
        '
        Me.grpNavBtns.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.grpNavBtns.Controls.Add(Me.gbtFirst)
        Me.grpNavBtns.Controls.Add(Me.gbtLast)
        Me.grpNavBtns.Controls.Add(Me.gbtBack)
        Me.grpNavBtns.Controls.Add(Me.gbtNext)
        Me.grpNavBtns.Location = New System.Drawing.Point(19, 610)
        Me.grpNavBtns.Name = "grpNavBtns"
        Me.grpNavBtns.Size = New System.Drawing.Size(217, 55)
        Me.grpNavBtns.TabIndex = 3
        Me.grpNavBtns.TabStop = False
        Me.grpNavBtns.Tag = "1"
        '
        'gbtFirst
        '
        Me.gbtFirst.Location = New System.Drawing.Point(7, 14)
        Me.gbtFirst.Name = "gbtFirst"
        Me.gbtFirst.Size = New System.Drawing.Size(29, 28)
        Me.gbtFirst.TabIndex = 10
        Me.gbtFirst.Text = "l<"
        Me.gbtFirst.UseVisualStyleBackColor = True
        '
        'gbtLast
        '
        Me.gbtLast.Location = New System.Drawing.Point(178, 14)
        Me.gbtLast.Name = "gbtLast"
        Me.gbtLast.Size = New System.Drawing.Size(28, 28)
        Me.gbtLast.TabIndex = 9
        Me.gbtLast.Text = ">l"
        Me.gbtLast.UseVisualStyleBackColor = True
        '
        'gbtBack
        '
        Me.gbtBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtBack.ForeColor = System.Drawing.Color.Black
        Me.gbtBack.Location = New System.Drawing.Point(38, 14)
        Me.gbtBack.Name = "gbtBack"
        Me.gbtBack.Size = New System.Drawing.Size(68, 28)
        Me.gbtBack.TabIndex = 8
        Me.gbtBack.Text = "< Back"
        Me.gbtBack.UseVisualStyleBackColor = True
        '
        'gbtNext
        '
        Me.gbtNext.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtNext.ForeColor = System.Drawing.Color.Black
        Me.gbtNext.Location = New System.Drawing.Point(108, 14)
        Me.gbtNext.Name = "gbtNext"
        Me.gbtNext.Size = New System.Drawing.Size(67, 28)
        Me.gbtNext.TabIndex = 7
        Me.gbtNext.Text = "Next >"
        Me.gbtNext.UseVisualStyleBackColor = True
        '
        'gbtClose
        '
        Me.gbtClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.gbtClose.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtClose.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtClose.Location = New System.Drawing.Point(251, 623)
        Me.gbtClose.Name = "gbtClose"
        Me.gbtClose.Size = New System.Drawing.Size(78, 29)
        Me.gbtClose.TabIndex = 6
        Me.gbtClose.Text = "Close"
        Me.gbtClose.UseVisualStyleBackColor = True
        '
        'grpButtons
        '
        Me.grpButtons.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.grpButtons.Controls.Add(Me.gbtPrint)
        Me.grpButtons.Controls.Add(Me.gbtEdit)
        Me.grpButtons.Controls.Add(Me.gbtDelete)
        Me.grpButtons.Location = New System.Drawing.Point(347, 159)
        Me.grpButtons.Name = "grpButtons"
        Me.grpButtons.Size = New System.Drawing.Size(96, 147)
        Me.grpButtons.TabIndex = 2
        Me.grpButtons.TabStop = False
        Me.grpButtons.Tag = "1"
        '
        'gbtPrint
        '
        Me.gbtPrint.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtPrint.ForeColor = System.Drawing.Color.Black
        Me.gbtPrint.Location = New System.Drawing.Point(10, 22)
        Me.gbtPrint.Name = "gbtPrint"
        Me.gbtPrint.Size = New System.Drawing.Size(76, 28)
        Me.gbtPrint.TabIndex = 5
        Me.gbtPrint.Text = "Print"
        Me.gbtPrint.UseVisualStyleBackColor = True
        '
        'gbtEdit
        '
        Me.gbtEdit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtEdit.ForeColor = System.Drawing.Color.Black
        Me.gbtEdit.Location = New System.Drawing.Point(10, 67)
        Me.gbtEdit.Name = "gbtEdit"
        Me.gbtEdit.Size = New System.Drawing.Size(76, 28)
        Me.gbtEdit.TabIndex = 4
        Me.gbtEdit.Text = "Edit"
        Me.gbtEdit.UseVisualStyleBackColor = True
        '
        'gbtDelete
        '
        Me.gbtDelete.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtDelete.ForeColor = System.Drawing.Color.Black
        Me.gbtDelete.Location = New System.Drawing.Point(10, 110)
        Me.gbtDelete.Name = "gbtDelete"
        Me.gbtDelete.Size = New System.Drawing.Size(76, 27)
        Me.gbtDelete.TabIndex = 3
        Me.gbtDelete.Text = "Delete"
        Me.gbtDelete.UseVisualStyleBackColor = True
        '
        'lblRecords
        '
        Me.lblRecords.BackColor = System.Drawing.Color.CornflowerBlue
        Me.lblRecords.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRecords.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecords.ForeColor = System.Drawing.Color.White
        Me.lblRecords.Location = New System.Drawing.Point(336, 619)
        Me.lblRecords.Name = "lblRecords"
        Me.lblRecords.Size = New System.Drawing.Size(106, 46)
        Me.lblRecords.TabIndex = 4
        '
        'chkCollect
        '
        Me.chkCollect.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.chkCollect.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkCollect.Cursor = System.Windows.Forms.Cursors.No
        Me.chkCollect.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCollect.ForeColor = System.Drawing.Color.Black
        Me.chkCollect.Location = New System.Drawing.Point(15, 144)
        Me.chkCollect.Name = "chkCollect"
        Me.chkCollect.Size = New System.Drawing.Size(86, 37)
        Me.chkCollect.TabIndex = 5
        Me.chkCollect.Tag = "1"
        Me.chkCollect.Text = "Collected"
        Me.chkCollect.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.chkCollect.UseVisualStyleBackColor = False
        '
        'chkCompleted
        '
        Me.chkCompleted.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.chkCompleted.CheckAlign = System.Drawing.ContentAlignment.TopCenter
        Me.chkCompleted.Cursor = System.Windows.Forms.Cursors.No
        Me.chkCompleted.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCompleted.ForeColor = System.Drawing.Color.Black
        Me.chkCompleted.Location = New System.Drawing.Point(15, 12)
        Me.chkCompleted.Name = "chkCompleted"
        Me.chkCompleted.Size = New System.Drawing.Size(86, 37)
        Me.chkCompleted.TabIndex = 6
        Me.chkCompleted.Tag = "1"
        Me.chkCompleted.Text = "Completed"
        Me.chkCompleted.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkCompleted.UseVisualStyleBackColor = False
        '
        'ttWorkTicket
        '
        Me.ttWorkTicket.AutoPopDelay = 6000
        Me.ttWorkTicket.BackColor = System.Drawing.Color.LightYellow
        Me.ttWorkTicket.InitialDelay = 300
        Me.ttWorkTicket.ReshowDelay = 100
        Me.ttWorkTicket.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'gbtCancel
        '
        Me.gbtCancel.Enabled = False
        Me.gbtCancel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtCancel.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtCancel.Location = New System.Drawing.Point(356, 325)
        Me.gbtCancel.Name = "gbtCancel"
        Me.gbtCancel.Size = New System.Drawing.Size(76, 28)
        Me.gbtCancel.TabIndex = 8
        Me.gbtCancel.Text = "Cancel"
        Me.gbtCancel.UseVisualStyleBackColor = True
        '
        'gbtSave
        '
        Me.gbtSave.Enabled = False
        Me.gbtSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtSave.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtSave.Location = New System.Drawing.Point(348, 369)
        Me.gbtSave.Name = "gbtSave"
        Me.gbtSave.Size = New System.Drawing.Size(92, 37)
        Me.gbtSave.TabIndex = 9
        Me.gbtSave.Text = "Save"
        Me.gbtSave.UseVisualStyleBackColor = True
        '
        'lblLocation
        '
        Me.lblLocation.AutoEllipsis = True
        Me.lblLocation.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.lblLocation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLocation.Enabled = False
        Me.lblLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLocation.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblLocation.Location = New System.Drawing.Point(11, 54)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(96, 33)
        Me.lblLocation.TabIndex = 11
        Me.lblLocation.Tag = "1"
        Me.lblLocation.Text = "Location"
        '
        'chkContact
        '
        Me.chkContact.AutoSize = True
        Me.chkContact.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.chkContact.CheckAlign = System.Drawing.ContentAlignment.TopCenter
        Me.chkContact.Cursor = System.Windows.Forms.Cursors.No
        Me.chkContact.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkContact.ForeColor = System.Drawing.Color.Black
        Me.chkContact.Location = New System.Drawing.Point(13, 96)
        Me.chkContact.Name = "chkContact"
        Me.chkContact.Size = New System.Drawing.Size(94, 36)
        Me.chkContact.TabIndex = 12
        Me.chkContact.Tag = "1"
        Me.chkContact.Text = "Cust. contacted"
        Me.chkContact.UseVisualStyleBackColor = False
        '
        'grpActions
        '
        Me.grpActions.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.grpActions.Controls.Add(Me.lblLocation)
        Me.grpActions.Controls.Add(Me.chkContact)
        Me.grpActions.Controls.Add(Me.chkCollect)
        Me.grpActions.Controls.Add(Me.chkCompleted)
        Me.grpActions.Location = New System.Drawing.Point(335, 417)
        Me.grpActions.Name = "grpActions"
        Me.grpActions.Size = New System.Drawing.Size(116, 190)
        Me.grpActions.TabIndex = 13
        Me.grpActions.TabStop = False
        Me.grpActions.Tag = "1"
        '
        'frmWorkTickets
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.CancelButton = Me.gbtClose
        Me.ClientSize = New System.Drawing.Size(475, 678)
        Me.Controls.Add(Me.grpActions)
        Me.Controls.Add(Me.gbtSave)
        Me.Controls.Add(Me.gbtCancel)
        Me.Controls.Add(Me.gbtClose)
        Me.Controls.Add(Me.lblRecords)
        Me.Controls.Add(Me.grpButtons)
        Me.Controls.Add(Me.grpNavBtns)
        Me.Controls.Add(Me.grpWT)
        Me.Controls.Add(Me.grpCust)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWorkTickets"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "WorkTicket Record"
        Me.grpCust.ResumeLayout(False)
        Me.grpCust.PerformLayout()
        Me.grpWT.ResumeLayout(False)
        Me.grpWT.PerformLayout()
        CType(Me.nudQuantity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMargin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpNavBtns.ResumeLayout(False)
        Me.grpButtons.ResumeLayout(False)
        Me.grpActions.ResumeLayout(False)
        Me.grpActions.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
