<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomers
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCustomers))
        Me.grpButtons = New System.Windows.Forms.GroupBox()
        Me.gbtDelete = New GradedButton.GradedButton()
        Me.gbtEdit = New GradedButton.GradedButton()
        Me.gbtAdd = New GradedButton.GradedButton()
        Me.gbtFind = New GradedButton.GradedButton()
        Me.grpNavBtns = New System.Windows.Forms.GroupBox()
        Me.gbtLast = New GradedButton.GradedButton()
        Me.gbtFirst = New GradedButton.GradedButton()
        Me.gbtBack = New GradedButton.GradedButton()
        Me.gbtNext = New GradedButton.GradedButton()
        Me.gbtExit = New GradedButton.GradedButton()
        Me.grpCustomer = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtEMail = New System.Windows.Forms.TextBox()
        Me.lnkEMail = New System.Windows.Forms.LinkLabel()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.txtPostcode = New System.Windows.Forms.TextBox()
        Me.txtTown = New System.Windows.Forms.TextBox()
        Me.txtStreet = New System.Windows.Forms.TextBox()
        Me.txtInitial = New System.Windows.Forms.TextBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.gbtSave = New GradedButton.GradedButton()
        Me.gbtCancel = New GradedButton.GradedButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabCustRecord = New System.Windows.Forms.TabPage()
        Me.tabCustStats = New System.Windows.Forms.TabPage()
        Me.grpStats1 = New System.Windows.Forms.GroupBox()
        Me.lblEarlRes = New System.Windows.Forms.Label()
        Me.lblEarliestJob = New System.Windows.Forms.Label()
        Me.lblDateRes = New System.Windows.Forms.Label()
        Me.lblAvRes = New System.Windows.Forms.Label()
        Me.lblTotRes = New System.Windows.Forms.Label()
        Me.lblJobsRes = New System.Windows.Forms.Label()
        Me.lblLastJob = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblTotSpend = New System.Windows.Forms.Label()
        Me.lblNumJobs = New System.Windows.Forms.Label()
        Me.grpButtons.SuspendLayout()
        Me.grpNavBtns.SuspendLayout()
        Me.grpCustomer.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tabCustRecord.SuspendLayout()
        Me.tabCustStats.SuspendLayout()
        Me.grpStats1.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpButtons
        '
        Me.grpButtons.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.grpButtons.Controls.Add(Me.gbtDelete)
        Me.grpButtons.Controls.Add(Me.gbtEdit)
        Me.grpButtons.Controls.Add(Me.gbtAdd)
        Me.grpButtons.Controls.Add(Me.gbtFind)
        Me.grpButtons.Location = New System.Drawing.Point(340, 77)
        Me.grpButtons.Name = "grpButtons"
        Me.grpButtons.Size = New System.Drawing.Size(96, 221)
        Me.grpButtons.TabIndex = 4
        Me.grpButtons.TabStop = False
        Me.grpButtons.Tag = "1"
        '
        'gbtDelete
        '
        Me.gbtDelete.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtDelete.ForeColor = System.Drawing.Color.Black
        Me.gbtDelete.Location = New System.Drawing.Point(10, 167)
        Me.gbtDelete.Name = "gbtDelete"
        Me.gbtDelete.Size = New System.Drawing.Size(76, 28)
        Me.gbtDelete.TabIndex = 7
        Me.gbtDelete.Text = "Delete"
        Me.gbtDelete.UseVisualStyleBackColor = True
        '
        'gbtEdit
        '
        Me.gbtEdit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtEdit.ForeColor = System.Drawing.Color.Black
        Me.gbtEdit.Location = New System.Drawing.Point(10, 122)
        Me.gbtEdit.Name = "gbtEdit"
        Me.gbtEdit.Size = New System.Drawing.Size(76, 28)
        Me.gbtEdit.TabIndex = 6
        Me.gbtEdit.Text = "Edit"
        Me.gbtEdit.UseVisualStyleBackColor = True
        '
        'gbtAdd
        '
        Me.gbtAdd.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtAdd.ForeColor = System.Drawing.Color.Black
        Me.gbtAdd.Location = New System.Drawing.Point(10, 77)
        Me.gbtAdd.Name = "gbtAdd"
        Me.gbtAdd.Size = New System.Drawing.Size(76, 28)
        Me.gbtAdd.TabIndex = 5
        Me.gbtAdd.Text = "New"
        Me.gbtAdd.UseVisualStyleBackColor = True
        '
        'gbtFind
        '
        Me.gbtFind.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtFind.ForeColor = System.Drawing.Color.Black
        Me.gbtFind.Location = New System.Drawing.Point(10, 23)
        Me.gbtFind.Name = "gbtFind"
        Me.gbtFind.Size = New System.Drawing.Size(76, 37)
        Me.gbtFind.TabIndex = 4
        Me.gbtFind.Text = "Find"
        Me.gbtFind.UseVisualStyleBackColor = True
        '
        'grpNavBtns
        '
        Me.grpNavBtns.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.grpNavBtns.Controls.Add(Me.gbtLast)
        Me.grpNavBtns.Controls.Add(Me.gbtFirst)
        Me.grpNavBtns.Controls.Add(Me.gbtBack)
        Me.grpNavBtns.Controls.Add(Me.gbtNext)
        Me.grpNavBtns.Location = New System.Drawing.Point(22, 459)
        Me.grpNavBtns.Name = "grpNavBtns"
        Me.grpNavBtns.Size = New System.Drawing.Size(264, 60)
        Me.grpNavBtns.TabIndex = 5
        Me.grpNavBtns.TabStop = False
        Me.grpNavBtns.Tag = "1"
        '
        'gbtLast
        '
        Me.gbtLast.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtLast.ForeColor = System.Drawing.Color.Black
        Me.gbtLast.Location = New System.Drawing.Point(206, 20)
        Me.gbtLast.Name = "gbtLast"
        Me.gbtLast.Size = New System.Drawing.Size(39, 28)
        Me.gbtLast.TabIndex = 9
        Me.gbtLast.Text = ">l"
        Me.gbtLast.UseVisualStyleBackColor = True
        '
        'gbtFirst
        '
        Me.gbtFirst.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtFirst.ForeColor = System.Drawing.Color.Black
        Me.gbtFirst.Location = New System.Drawing.Point(20, 20)
        Me.gbtFirst.Name = "gbtFirst"
        Me.gbtFirst.Size = New System.Drawing.Size(38, 28)
        Me.gbtFirst.TabIndex = 8
        Me.gbtFirst.Text = "l<"
        Me.gbtFirst.UseVisualStyleBackColor = True
        '
        'gbtBack
        '
        Me.gbtBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtBack.ForeColor = System.Drawing.Color.Black
        Me.gbtBack.Location = New System.Drawing.Point(58, 20)
        Me.gbtBack.Name = "gbtBack"
        Me.gbtBack.Size = New System.Drawing.Size(76, 28)
        Me.gbtBack.TabIndex = 7
        Me.gbtBack.Text = "< &Back"
        Me.gbtBack.UseVisualStyleBackColor = True
        '
        'gbtNext
        '
        Me.gbtNext.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtNext.ForeColor = System.Drawing.Color.Black
        Me.gbtNext.Location = New System.Drawing.Point(131, 20)
        Me.gbtNext.Name = "gbtNext"
        Me.gbtNext.Size = New System.Drawing.Size(77, 28)
        Me.gbtNext.TabIndex = 6
        Me.gbtNext.Text = "&Next >"
        Me.gbtNext.UseVisualStyleBackColor = True
        '
        'gbtExit
        '
        Me.gbtExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.gbtExit.Font = New System.Drawing.Font("Arial", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtExit.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtExit.Location = New System.Drawing.Point(330, 474)
        Me.gbtExit.Name = "gbtExit"
        Me.gbtExit.Size = New System.Drawing.Size(95, 33)
        Me.gbtExit.TabIndex = 5
        Me.gbtExit.Text = "Close"
        Me.gbtExit.UseVisualStyleBackColor = True
        '
        'grpCustomer
        '
        Me.grpCustomer.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.grpCustomer.Controls.Add(Me.Label9)
        Me.grpCustomer.Controls.Add(Me.txtEMail)
        Me.grpCustomer.Controls.Add(Me.lnkEMail)
        Me.grpCustomer.Controls.Add(Me.lblTitle)
        Me.grpCustomer.Controls.Add(Me.txtTitle)
        Me.grpCustomer.Controls.Add(Me.Label7)
        Me.grpCustomer.Controls.Add(Me.Label6)
        Me.grpCustomer.Controls.Add(Me.Label5)
        Me.grpCustomer.Controls.Add(Me.Label4)
        Me.grpCustomer.Controls.Add(Me.Label3)
        Me.grpCustomer.Controls.Add(Me.Label2)
        Me.grpCustomer.Controls.Add(Me.Label1)
        Me.grpCustomer.Controls.Add(Me.txtNotes)
        Me.grpCustomer.Controls.Add(Me.txtPhone)
        Me.grpCustomer.Controls.Add(Me.txtPostcode)
        Me.grpCustomer.Controls.Add(Me.txtTown)
        Me.grpCustomer.Controls.Add(Me.txtStreet)
        Me.grpCustomer.Controls.Add(Me.txtInitial)
        Me.grpCustomer.Controls.Add(Me.txtName)
        Me.grpCustomer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCustomer.Location = New System.Drawing.Point(22, 21)
        Me.grpCustomer.Name = "grpCustomer"
        Me.grpCustomer.Size = New System.Drawing.Size(298, 432)
        Me.grpCustomer.TabIndex = 6
        Me.grpCustomer.TabStop = False
        Me.grpCustomer.Tag = "1"
        Me.grpCustomer.Text = "Customer record"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(111, 233)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(106, 18)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "EMail"
        '
        'txtEMail
        '
        Me.txtEMail.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtEMail.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEMail.ForeColor = System.Drawing.Color.Black
        Me.txtEMail.Location = New System.Drawing.Point(111, 254)
        Me.txtEMail.MaxLength = 50
        Me.txtEMail.Name = "txtEMail"
        Me.txtEMail.Size = New System.Drawing.Size(163, 23)
        Me.txtEMail.TabIndex = 18
        Me.txtEMail.Tag = "2"
        '
        'lnkEMail
        '
        Me.lnkEMail.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkEMail.Location = New System.Drawing.Point(111, 258)
        Me.lnkEMail.Name = "lnkEMail"
        Me.lnkEMail.Size = New System.Drawing.Size(173, 19)
        Me.lnkEMail.TabIndex = 17
        Me.lnkEMail.Tag = "1"
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.Navy
        Me.lblTitle.Location = New System.Drawing.Point(19, 28)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(48, 18)
        Me.lblTitle.TabIndex = 15
        Me.lblTitle.Tag = "1"
        Me.lblTitle.Text = "Title"
        '
        'txtTitle
        '
        Me.txtTitle.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTitle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitle.ForeColor = System.Drawing.Color.Black
        Me.txtTitle.Location = New System.Drawing.Point(22, 46)
        Me.txtTitle.MaxLength = 5
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(59, 25)
        Me.txtTitle.TabIndex = 2
        Me.txtTitle.Tag = "2"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(99, 28)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(146, 18)
        Me.Label7.TabIndex = 13
        Me.Label7.Tag = "1"
        Me.Label7.Text = "Initial/First Name"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(17, 83)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(67, 14)
        Me.Label6.TabIndex = 12
        Me.Label6.Tag = "1"
        Me.Label6.Text = "Surname"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(16, 114)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(125, 18)
        Me.Label5.TabIndex = 11
        Me.Label5.Tag = "1"
        Me.Label5.Text = "Street address"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(19, 184)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(125, 15)
        Me.Label4.TabIndex = 10
        Me.Label4.Tag = "1"
        Me.Label4.Text = "Town/City"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(16, 233)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 18)
        Me.Label3.TabIndex = 9
        Me.Label3.Tag = "1"
        Me.Label3.Text = "Post Code"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(17, 283)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(125, 18)
        Me.Label2.TabIndex = 8
        Me.Label2.Tag = "1"
        Me.Label2.Text = "Phone"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(17, 335)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(125, 18)
        Me.Label1.TabIndex = 7
        Me.Label1.Tag = "1"
        Me.Label1.Text = "Notes"
        '
        'txtNotes
        '
        Me.txtNotes.AcceptsReturn = True
        Me.txtNotes.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.ForeColor = System.Drawing.Color.Black
        Me.txtNotes.Location = New System.Drawing.Point(19, 356)
        Me.txtNotes.MaxLength = 50
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.Size(259, 60)
        Me.txtNotes.TabIndex = 6
        Me.txtNotes.Tag = "2"
        '
        'txtPhone
        '
        Me.txtPhone.AcceptsReturn = True
        Me.txtPhone.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhone.ForeColor = System.Drawing.Color.Black
        Me.txtPhone.Location = New System.Drawing.Point(18, 304)
        Me.txtPhone.MaxLength = 15
        Me.txtPhone.Multiline = True
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(211, 28)
        Me.txtPhone.TabIndex = 5
        Me.txtPhone.Tag = "2"
        Me.txtPhone.WordWrap = False
        '
        'txtPostcode
        '
        Me.txtPostcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPostcode.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPostcode.ForeColor = System.Drawing.Color.Black
        Me.txtPostcode.Location = New System.Drawing.Point(18, 254)
        Me.txtPostcode.MaxLength = 10
        Me.txtPostcode.Name = "txtPostcode"
        Me.txtPostcode.Size = New System.Drawing.Size(87, 23)
        Me.txtPostcode.TabIndex = 4
        Me.txtPostcode.Tag = "2"
        '
        'txtTown
        '
        Me.txtTown.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTown.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTown.ForeColor = System.Drawing.Color.Black
        Me.txtTown.Location = New System.Drawing.Point(19, 202)
        Me.txtTown.MaxLength = 30
        Me.txtTown.Multiline = True
        Me.txtTown.Name = "txtTown"
        Me.txtTown.Size = New System.Drawing.Size(211, 28)
        Me.txtTown.TabIndex = 3
        Me.txtTown.Tag = "2"
        '
        'txtStreet
        '
        Me.txtStreet.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtStreet.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStreet.ForeColor = System.Drawing.Color.Black
        Me.txtStreet.Location = New System.Drawing.Point(18, 135)
        Me.txtStreet.MaxLength = 50
        Me.txtStreet.Multiline = True
        Me.txtStreet.Name = "txtStreet"
        Me.txtStreet.Size = New System.Drawing.Size(259, 46)
        Me.txtStreet.TabIndex = 2
        Me.txtStreet.Tag = "2"
        '
        'txtInitial
        '
        Me.txtInitial.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInitial.ForeColor = System.Drawing.Color.Black
        Me.txtInitial.Location = New System.Drawing.Point(102, 46)
        Me.txtInitial.MaxLength = 15
        Me.txtInitial.Name = "txtInitial"
        Me.txtInitial.Size = New System.Drawing.Size(176, 25)
        Me.txtInitial.TabIndex = 1
        Me.txtInitial.Tag = "2"
        '
        'txtName
        '
        Me.txtName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.ForeColor = System.Drawing.Color.Black
        Me.txtName.Location = New System.Drawing.Point(102, 79)
        Me.txtName.MaxLength = 30
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(175, 25)
        Me.txtName.TabIndex = 0
        Me.txtName.Tag = "2"
        '
        'gbtSave
        '
        Me.gbtSave.Enabled = False
        Me.gbtSave.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtSave.ForeColor = System.Drawing.Color.Black
        Me.gbtSave.Location = New System.Drawing.Point(348, 389)
        Me.gbtSave.Name = "gbtSave"
        Me.gbtSave.Size = New System.Drawing.Size(77, 37)
        Me.gbtSave.TabIndex = 10
        Me.gbtSave.Text = "Save"
        Me.gbtSave.UseVisualStyleBackColor = True
        '
        'gbtCancel
        '
        Me.gbtCancel.Enabled = False
        Me.gbtCancel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtCancel.ForeColor = System.Drawing.Color.Black
        Me.gbtCancel.Location = New System.Drawing.Point(348, 327)
        Me.gbtCancel.Name = "gbtCancel"
        Me.gbtCancel.Size = New System.Drawing.Size(77, 27)
        Me.gbtCancel.TabIndex = 11
        Me.gbtCancel.Text = "Cancel"
        Me.gbtCancel.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.BackColor = System.Drawing.Color.LightYellow
        Me.ToolTip1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ToolTip1.InitialDelay = 300
        Me.ToolTip1.ReshowDelay = 100
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabCustRecord)
        Me.TabControl1.Controls.Add(Me.tabCustStats)
        Me.TabControl1.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(31, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(467, 566)
        Me.TabControl1.TabIndex = 12
        '
        'tabCustRecord
        '
        Me.tabCustRecord.Controls.Add(Me.grpCustomer)
        Me.tabCustRecord.Controls.Add(Me.gbtSave)
        Me.tabCustRecord.Controls.Add(Me.gbtCancel)
        Me.tabCustRecord.Controls.Add(Me.grpNavBtns)
        Me.tabCustRecord.Controls.Add(Me.gbtExit)
        Me.tabCustRecord.Controls.Add(Me.grpButtons)
        Me.tabCustRecord.Location = New System.Drawing.Point(4, 27)
        Me.tabCustRecord.Name = "tabCustRecord"
        Me.tabCustRecord.Padding = New System.Windows.Forms.Padding(3)
        Me.tabCustRecord.Size = New System.Drawing.Size(459, 535)
        Me.tabCustRecord.TabIndex = 0
        Me.tabCustRecord.Text = "Cust. ID -"
        Me.tabCustRecord.UseVisualStyleBackColor = True
        '
        'tabCustStats
        '
        Me.tabCustStats.Controls.Add(Me.grpStats1)
        Me.tabCustStats.Location = New System.Drawing.Point(4, 27)
        Me.tabCustStats.Name = "tabCustStats"
        Me.tabCustStats.Padding = New System.Windows.Forms.Padding(3)
        Me.tabCustStats.Size = New System.Drawing.Size(459, 535)
        Me.tabCustStats.TabIndex = 1
        Me.tabCustStats.Text = "Stats."
        Me.tabCustStats.UseVisualStyleBackColor = True
        '
        'grpStats1
        '
        Me.grpStats1.BackColor = System.Drawing.Color.LightCyan
        Me.grpStats1.Controls.Add(Me.lblEarlRes)
        Me.grpStats1.Controls.Add(Me.lblEarliestJob)
        Me.grpStats1.Controls.Add(Me.lblDateRes)
        Me.grpStats1.Controls.Add(Me.lblAvRes)
        Me.grpStats1.Controls.Add(Me.lblTotRes)
        Me.grpStats1.Controls.Add(Me.lblJobsRes)
        Me.grpStats1.Controls.Add(Me.lblLastJob)
        Me.grpStats1.Controls.Add(Me.Label10)
        Me.grpStats1.Controls.Add(Me.lblTotSpend)
        Me.grpStats1.Controls.Add(Me.lblNumJobs)
        Me.grpStats1.Location = New System.Drawing.Point(61, 96)
        Me.grpStats1.Name = "grpStats1"
        Me.grpStats1.Size = New System.Drawing.Size(336, 323)
        Me.grpStats1.TabIndex = 1
        Me.grpStats1.TabStop = False
        Me.grpStats1.Text = "Customer Statistics"
        '
        'lblEarlRes
        '
        Me.lblEarlRes.AutoSize = True
        Me.lblEarlRes.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEarlRes.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblEarlRes.Location = New System.Drawing.Point(190, 57)
        Me.lblEarlRes.Name = "lblEarlRes"
        Me.lblEarlRes.Size = New System.Drawing.Size(18, 20)
        Me.lblEarlRes.TabIndex = 9
        Me.lblEarlRes.Text = "0"
        '
        'lblEarliestJob
        '
        Me.lblEarliestJob.AutoSize = True
        Me.lblEarliestJob.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEarliestJob.Location = New System.Drawing.Point(67, 57)
        Me.lblEarliestJob.Name = "lblEarliestJob"
        Me.lblEarliestJob.Size = New System.Drawing.Size(104, 20)
        Me.lblEarliestJob.TabIndex = 8
        Me.lblEarliestJob.Text = "Earliest job -"
        '
        'lblDateRes
        '
        Me.lblDateRes.AutoSize = True
        Me.lblDateRes.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDateRes.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblDateRes.Location = New System.Drawing.Point(190, 228)
        Me.lblDateRes.Name = "lblDateRes"
        Me.lblDateRes.Size = New System.Drawing.Size(18, 20)
        Me.lblDateRes.TabIndex = 7
        Me.lblDateRes.Text = "0"
        '
        'lblAvRes
        '
        Me.lblAvRes.AutoSize = True
        Me.lblAvRes.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAvRes.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblAvRes.Location = New System.Drawing.Point(190, 181)
        Me.lblAvRes.Name = "lblAvRes"
        Me.lblAvRes.Size = New System.Drawing.Size(20, 24)
        Me.lblAvRes.TabIndex = 6
        Me.lblAvRes.Text = "0"
        '
        'lblTotRes
        '
        Me.lblTotRes.AutoSize = True
        Me.lblTotRes.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotRes.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblTotRes.Location = New System.Drawing.Point(190, 138)
        Me.lblTotRes.Name = "lblTotRes"
        Me.lblTotRes.Size = New System.Drawing.Size(20, 24)
        Me.lblTotRes.TabIndex = 5
        Me.lblTotRes.Text = "0"
        '
        'lblJobsRes
        '
        Me.lblJobsRes.AutoSize = True
        Me.lblJobsRes.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJobsRes.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblJobsRes.Location = New System.Drawing.Point(190, 95)
        Me.lblJobsRes.Name = "lblJobsRes"
        Me.lblJobsRes.Size = New System.Drawing.Size(20, 24)
        Me.lblJobsRes.TabIndex = 4
        Me.lblJobsRes.Text = "0"
        '
        'lblLastJob
        '
        Me.lblLastJob.AutoSize = True
        Me.lblLastJob.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastJob.Location = New System.Drawing.Point(91, 228)
        Me.lblLastJob.Name = "lblLastJob"
        Me.lblLastJob.Size = New System.Drawing.Size(80, 20)
        Me.lblLastJob.TabIndex = 3
        Me.lblLastJob.Text = "Last job -"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(40, 185)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(131, 20)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Average spend -"
        '
        'lblTotSpend
        '
        Me.lblTotSpend.AutoSize = True
        Me.lblTotSpend.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotSpend.Location = New System.Drawing.Point(64, 142)
        Me.lblTotSpend.Name = "lblTotSpend"
        Me.lblTotSpend.Size = New System.Drawing.Size(107, 20)
        Me.lblTotSpend.TabIndex = 1
        Me.lblTotSpend.Text = "Total spend -"
        '
        'lblNumJobs
        '
        Me.lblNumJobs.AutoSize = True
        Me.lblNumJobs.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumJobs.Location = New System.Drawing.Point(32, 99)
        Me.lblNumJobs.Name = "lblNumJobs"
        Me.lblNumJobs.Size = New System.Drawing.Size(139, 20)
        Me.lblNumJobs.TabIndex = 0
        Me.lblNumJobs.Text = "Number of Jobs -"
        '
        'frmCustomers
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.CancelButton = Me.gbtExit
        Me.ClientSize = New System.Drawing.Size(529, 603)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCustomers"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Customers"
        Me.grpButtons.ResumeLayout(False)
        Me.grpNavBtns.ResumeLayout(False)
        Me.grpCustomer.ResumeLayout(False)
        Me.grpCustomer.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.tabCustRecord.ResumeLayout(False)
        Me.tabCustStats.ResumeLayout(False)
        Me.grpStats1.ResumeLayout(False)
        Me.grpStats1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpButtons As System.Windows.Forms.GroupBox
    Friend WithEvents grpNavBtns As System.Windows.Forms.GroupBox
    Friend WithEvents grpCustomer As System.Windows.Forms.GroupBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents txtInitial As System.Windows.Forms.TextBox
    Friend WithEvents txtStreet As System.Windows.Forms.TextBox
    Friend WithEvents txtTown As System.Windows.Forms.TextBox
    Friend WithEvents txtPostcode As System.Windows.Forms.TextBox
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lnkEMail As System.Windows.Forms.LinkLabel
    Friend WithEvents txtEMail As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents gbtExit As GradedButton.GradedButton
    Friend WithEvents gbtNext As GradedButton.GradedButton
    Friend WithEvents gbtBack As GradedButton.GradedButton
    Friend WithEvents gbtFirst As GradedButton.GradedButton
    Friend WithEvents gbtSave As GradedButton.GradedButton
    Friend WithEvents gbtCancel As GradedButton.GradedButton
    Friend WithEvents gbtFind As GradedButton.GradedButton
    Friend WithEvents gbtAdd As GradedButton.GradedButton
    Friend WithEvents gbtEdit As GradedButton.GradedButton
    Friend WithEvents gbtDelete As GradedButton.GradedButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabCustRecord As System.Windows.Forms.TabPage
    Friend WithEvents tabCustStats As System.Windows.Forms.TabPage
    Friend WithEvents grpStats1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblDateRes As System.Windows.Forms.Label
    Friend WithEvents lblAvRes As System.Windows.Forms.Label
    Friend WithEvents lblTotRes As System.Windows.Forms.Label
    Friend WithEvents lblJobsRes As System.Windows.Forms.Label
    Friend WithEvents lblLastJob As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblTotSpend As System.Windows.Forms.Label
    Friend WithEvents lblNumJobs As System.Windows.Forms.Label
    Friend WithEvents lblEarlRes As System.Windows.Forms.Label
    Friend WithEvents lblEarliestJob As System.Windows.Forms.Label
    Friend WithEvents gbtLast As GradedButton.GradedButton
End Class
