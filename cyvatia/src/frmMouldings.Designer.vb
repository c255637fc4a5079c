<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMouldings
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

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
    Friend WithEvents grpButtons As System.Windows.Forms.GroupBox
    Friend WithEvents grpRecord As System.Windows.Forms.GroupBox
    Friend WithEvents txtMolId As System.Windows.Forms.TextBox
    Friend WithEvents txtSupplierNum As System.Windows.Forms.TextBox
    Friend WithEvents txtWidth As System.Windows.Forms.TextBox
    Friend WithEvents txtPrice As System.Windows.Forms.TextBox
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents txtWaste As System.Windows.Forms.TextBox
    Friend WithEvents txtUsed As System.Windows.Forms.TextBox
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents txtStock As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblNextNum As System.Windows.Forms.Label
    Friend WithEvents chkCurrent As System.Windows.Forms.CheckBox
    Friend WithEvents grpNavBtns As System.Windows.Forms.GroupBox
    Friend WithEvents gbtClose As GradedButton.GradedButton
    Friend WithEvents gbtFirst As GradedButton.GradedButton
    Friend WithEvents gbtLast As GradedButton.GradedButton
    Friend WithEvents gbtNext As GradedButton.GradedButton
    Friend WithEvents gbtBack As GradedButton.GradedButton
    Friend WithEvents gbtSave As GradedButton.GradedButton
    Friend WithEvents gbtCancel As GradedButton.GradedButton
    Friend WithEvents gbtDelete As GradedButton.GradedButton
    Friend WithEvents gbtEdit As GradedButton.GradedButton
    Friend WithEvents gbtAdd As GradedButton.GradedButton
    Friend WithEvents gbtFind As GradedButton.GradedButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtMolMarkup As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtBase As System.Windows.Forms.TextBox
    Friend WithEvents cboSupplier As System.Windows.Forms.ComboBox
    Friend WithEvents gbtSuppNum As GradedButton.GradedButton
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMouldings))
        Me.grpButtons = New System.Windows.Forms.GroupBox
        Me.gbtSuppNum = New GradedButton.GradedButton
        Me.gbtFind = New GradedButton.GradedButton
        Me.gbtAdd = New GradedButton.GradedButton
        Me.gbtEdit = New GradedButton.GradedButton
        Me.gbtDelete = New GradedButton.GradedButton
        Me.grpRecord = New System.Windows.Forms.GroupBox
        Me.cboSupplier = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtBase = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtMolMarkup = New System.Windows.Forms.TextBox
        Me.chkCurrent = New System.Windows.Forms.CheckBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtStock = New System.Windows.Forms.TextBox
        Me.txtUsed = New System.Windows.Forms.TextBox
        Me.txtWaste = New System.Windows.Forms.TextBox
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.txtPrice = New System.Windows.Forms.TextBox
        Me.txtWidth = New System.Windows.Forms.TextBox
        Me.txtSupplierNum = New System.Windows.Forms.TextBox
        Me.txtMolId = New System.Windows.Forms.TextBox
        Me.lblID = New System.Windows.Forms.Label
        Me.lblNextNum = New System.Windows.Forms.Label
        Me.grpNavBtns = New System.Windows.Forms.GroupBox
        Me.gbtBack = New GradedButton.GradedButton
        Me.gbtNext = New GradedButton.GradedButton
        Me.gbtLast = New GradedButton.GradedButton
        Me.gbtFirst = New GradedButton.GradedButton
        Me.gbtClose = New GradedButton.GradedButton
        Me.gbtSave = New GradedButton.GradedButton
        Me.gbtCancel = New GradedButton.GradedButton
        Me.grpButtons.SuspendLayout()
        Me.grpRecord.SuspendLayout()
        Me.grpNavBtns.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpButtons
        '
        Me.grpButtons.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.grpButtons.Controls.Add(Me.gbtSuppNum)
        Me.grpButtons.Controls.Add(Me.gbtFind)
        Me.grpButtons.Controls.Add(Me.gbtAdd)
        Me.grpButtons.Controls.Add(Me.gbtEdit)
        Me.grpButtons.Controls.Add(Me.gbtDelete)
        Me.grpButtons.Location = New System.Drawing.Point(359, 162)
        Me.grpButtons.Name = "grpButtons"
        Me.grpButtons.Size = New System.Drawing.Size(106, 190)
        Me.grpButtons.TabIndex = 3
        Me.grpButtons.TabStop = False
        Me.grpButtons.Tag = "1"
        '
        'gbtSuppNum
        '
        Me.gbtSuppNum.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtSuppNum.ForeColor = System.Drawing.Color.Black
        Me.gbtSuppNum.Location = New System.Drawing.Point(11, 20)
        Me.gbtSuppNum.Name = "gbtSuppNum"
        Me.gbtSuppNum.Size = New System.Drawing.Size(21, 41)
        Me.gbtSuppNum.TabIndex = 11
        Me.gbtSuppNum.Text = "S"
        Me.gbtSuppNum.UseVisualStyleBackColor = True
        '
        'gbtFind
        '
        Me.gbtFind.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtFind.ForeColor = System.Drawing.Color.Black
        Me.gbtFind.Location = New System.Drawing.Point(32, 20)
        Me.gbtFind.Name = "gbtFind"
        Me.gbtFind.Size = New System.Drawing.Size(61, 41)
        Me.gbtFind.TabIndex = 10
        Me.gbtFind.Text = "Find"
        Me.gbtFind.UseVisualStyleBackColor = True
        '
        'gbtAdd
        '
        Me.gbtAdd.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtAdd.ForeColor = System.Drawing.Color.Black
        Me.gbtAdd.Location = New System.Drawing.Point(9, 68)
        Me.gbtAdd.Name = "gbtAdd"
        Me.gbtAdd.Size = New System.Drawing.Size(86, 31)
        Me.gbtAdd.TabIndex = 9
        Me.gbtAdd.Text = "Add"
        Me.gbtAdd.UseVisualStyleBackColor = True
        '
        'gbtEdit
        '
        Me.gbtEdit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtEdit.ForeColor = System.Drawing.Color.Black
        Me.gbtEdit.Location = New System.Drawing.Point(9, 109)
        Me.gbtEdit.Name = "gbtEdit"
        Me.gbtEdit.Size = New System.Drawing.Size(86, 30)
        Me.gbtEdit.TabIndex = 8
        Me.gbtEdit.Text = "Edit"
        Me.gbtEdit.UseVisualStyleBackColor = True
        '
        'gbtDelete
        '
        Me.gbtDelete.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtDelete.ForeColor = System.Drawing.Color.Black
        Me.gbtDelete.Location = New System.Drawing.Point(12, 152)
        Me.gbtDelete.Name = "gbtDelete"
        Me.gbtDelete.Size = New System.Drawing.Size(85, 30)
        Me.gbtDelete.TabIndex = 7
        Me.gbtDelete.Text = "Delete"
        Me.gbtDelete.UseVisualStyleBackColor = True
        '
        'grpRecord
        '
        Me.grpRecord.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.grpRecord.Controls.Add(Me.cboSupplier)
        Me.grpRecord.Controls.Add(Me.Label10)
        Me.grpRecord.Controls.Add(Me.txtBase)
        Me.grpRecord.Controls.Add(Me.Label9)
        Me.grpRecord.Controls.Add(Me.txtMolMarkup)
        Me.grpRecord.Controls.Add(Me.chkCurrent)
        Me.grpRecord.Controls.Add(Me.Label8)
        Me.grpRecord.Controls.Add(Me.Label7)
        Me.grpRecord.Controls.Add(Me.Label6)
        Me.grpRecord.Controls.Add(Me.Label5)
        Me.grpRecord.Controls.Add(Me.Label4)
        Me.grpRecord.Controls.Add(Me.Label3)
        Me.grpRecord.Controls.Add(Me.Label2)
        Me.grpRecord.Controls.Add(Me.Label1)
        Me.grpRecord.Controls.Add(Me.txtStock)
        Me.grpRecord.Controls.Add(Me.txtUsed)
        Me.grpRecord.Controls.Add(Me.txtWaste)
        Me.grpRecord.Controls.Add(Me.txtNotes)
        Me.grpRecord.Controls.Add(Me.txtPrice)
        Me.grpRecord.Controls.Add(Me.txtWidth)
        Me.grpRecord.Controls.Add(Me.txtSupplierNum)
        Me.grpRecord.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpRecord.Location = New System.Drawing.Point(16, 30)
        Me.grpRecord.Name = "grpRecord"
        Me.grpRecord.Size = New System.Drawing.Size(300, 456)
        Me.grpRecord.TabIndex = 2
        Me.grpRecord.TabStop = False
        Me.grpRecord.Tag = "1"
        Me.grpRecord.Text = " Moulding Record  "
        '
        'cboSupplier
        '
        Me.cboSupplier.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSupplier.ForeColor = System.Drawing.Color.Black
        Me.cboSupplier.FormattingEnabled = True
        Me.cboSupplier.Location = New System.Drawing.Point(21, 54)
        Me.cboSupplier.MaxLength = 30
        Me.cboSupplier.Name = "cboSupplier"
        Me.cboSupplier.Size = New System.Drawing.Size(255, 26)
        Me.cboSupplier.TabIndex = 20
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(83, 210)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(85, 21)
        Me.Label10.TabIndex = 19
        Me.Label10.Tag = "1"
        Me.Label10.Text = "Base price"
        '
        'txtBase
        '
        Me.txtBase.BackColor = System.Drawing.Color.White
        Me.txtBase.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBase.Location = New System.Drawing.Point(88, 232)
        Me.txtBase.MaxLength = 6
        Me.txtBase.Name = "txtBase"
        Me.txtBase.ReadOnly = True
        Me.txtBase.Size = New System.Drawing.Size(68, 25)
        Me.txtBase.TabIndex = 18
        Me.txtBase.Tag = "2"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(195, 208)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(85, 20)
        Me.Label9.TabIndex = 17
        Me.Label9.Tag = "1"
        Me.Label9.Text = "Markup"
        '
        'txtMolMarkup
        '
        Me.txtMolMarkup.BackColor = System.Drawing.Color.White
        Me.txtMolMarkup.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMolMarkup.Location = New System.Drawing.Point(199, 232)
        Me.txtMolMarkup.MaxLength = 6
        Me.txtMolMarkup.Name = "txtMolMarkup"
        Me.txtMolMarkup.ReadOnly = True
        Me.txtMolMarkup.Size = New System.Drawing.Size(68, 25)
        Me.txtMolMarkup.TabIndex = 16
        Me.txtMolMarkup.Tag = "2"
        '
        'chkCurrent
        '
        Me.chkCurrent.AutoSize = True
        Me.chkCurrent.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkCurrent.Cursor = System.Windows.Forms.Cursors.No
        Me.chkCurrent.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCurrent.ForeColor = System.Drawing.Color.Navy
        Me.chkCurrent.Location = New System.Drawing.Point(181, 412)
        Me.chkCurrent.Name = "chkCurrent"
        Me.chkCurrent.Size = New System.Drawing.Size(87, 22)
        Me.chkCurrent.TabIndex = 7
        Me.chkCurrent.Text = "Current  "
        Me.chkCurrent.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkCurrent.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(205, 345)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(83, 20)
        Me.Label8.TabIndex = 15
        Me.Label8.Tag = "1"
        Me.Label8.Text = "Stock (mt)"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(104, 345)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(64, 20)
        Me.Label7.TabIndex = 14
        Me.Label7.Tag = "1"
        Me.Label7.Text = "Used"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(17, 345)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 20)
        Me.Label6.TabIndex = 13
        Me.Label6.Tag = "1"
        Me.Label6.Text = "Waste%"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(17, 256)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 20)
        Me.Label5.TabIndex = 12
        Me.Label5.Tag = "1"
        Me.Label5.Text = "Notes"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(139, 146)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(106, 20)
        Me.Label4.TabIndex = 11
        Me.Label4.Tag = "1"
        Me.Label4.Text = "Cost (£.p)"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(21, 146)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 20)
        Me.Label3.TabIndex = 10
        Me.Label3.Tag = "1"
        Me.Label3.Text = "Width (mm)"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(21, 91)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 20)
        Me.Label2.TabIndex = 9
        Me.Label2.Tag = "1"
        Me.Label2.Text = "Supplier number"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(21, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 21)
        Me.Label1.TabIndex = 8
        Me.Label1.Tag = "1"
        Me.Label1.Text = "Supplier"
        '
        'txtStock
        '
        Me.txtStock.BackColor = System.Drawing.Color.White
        Me.txtStock.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStock.Location = New System.Drawing.Point(212, 367)
        Me.txtStock.MaxLength = 4
        Me.txtStock.Name = "txtStock"
        Me.txtStock.ReadOnly = True
        Me.txtStock.Size = New System.Drawing.Size(64, 25)
        Me.txtStock.TabIndex = 7
        Me.txtStock.Tag = "2"
        '
        'txtUsed
        '
        Me.txtUsed.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUsed.Location = New System.Drawing.Point(108, 369)
        Me.txtUsed.MaxLength = 10
        Me.txtUsed.Name = "txtUsed"
        Me.txtUsed.ReadOnly = True
        Me.txtUsed.Size = New System.Drawing.Size(75, 23)
        Me.txtUsed.TabIndex = 6
        Me.txtUsed.TabStop = False
        '
        'txtWaste
        '
        Me.txtWaste.BackColor = System.Drawing.Color.White
        Me.txtWaste.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWaste.Location = New System.Drawing.Point(25, 369)
        Me.txtWaste.MaxLength = 2
        Me.txtWaste.Name = "txtWaste"
        Me.txtWaste.ReadOnly = True
        Me.txtWaste.Size = New System.Drawing.Size(54, 23)
        Me.txtWaste.TabIndex = 5
        Me.txtWaste.Tag = "2"
        '
        'txtNotes
        '
        Me.txtNotes.AcceptsReturn = True
        Me.txtNotes.BackColor = System.Drawing.Color.White
        Me.txtNotes.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(21, 280)
        Me.txtNotes.MaxLength = 100
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ReadOnly = True
        Me.txtNotes.Size = New System.Drawing.Size(246, 61)
        Me.txtNotes.TabIndex = 4
        Me.txtNotes.Tag = "2"
        '
        'txtPrice
        '
        Me.txtPrice.BackColor = System.Drawing.Color.White
        Me.txtPrice.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrice.Location = New System.Drawing.Point(143, 170)
        Me.txtPrice.MaxLength = 6
        Me.txtPrice.Name = "txtPrice"
        Me.txtPrice.ReadOnly = True
        Me.txtPrice.Size = New System.Drawing.Size(85, 25)
        Me.txtPrice.TabIndex = 3
        Me.txtPrice.Tag = "2"
        '
        'txtWidth
        '
        Me.txtWidth.BackColor = System.Drawing.Color.White
        Me.txtWidth.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWidth.Location = New System.Drawing.Point(21, 170)
        Me.txtWidth.MaxLength = 3
        Me.txtWidth.Name = "txtWidth"
        Me.txtWidth.ReadOnly = True
        Me.txtWidth.Size = New System.Drawing.Size(75, 25)
        Me.txtWidth.TabIndex = 2
        Me.txtWidth.Tag = "2"
        '
        'txtSupplierNum
        '
        Me.txtSupplierNum.BackColor = System.Drawing.Color.White
        Me.txtSupplierNum.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSupplierNum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSupplierNum.Location = New System.Drawing.Point(21, 111)
        Me.txtSupplierNum.MaxLength = 20
        Me.txtSupplierNum.Name = "txtSupplierNum"
        Me.txtSupplierNum.ReadOnly = True
        Me.txtSupplierNum.Size = New System.Drawing.Size(256, 25)
        Me.txtSupplierNum.TabIndex = 1
        Me.txtSupplierNum.Tag = "2"
        '
        'txtMolId
        '
        Me.txtMolId.BackColor = System.Drawing.Color.Yellow
        Me.txtMolId.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMolId.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMolId.Location = New System.Drawing.Point(359, 114)
        Me.txtMolId.MaxLength = 10
        Me.txtMolId.Name = "txtMolId"
        Me.txtMolId.Size = New System.Drawing.Size(106, 26)
        Me.txtMolId.TabIndex = 0
        Me.txtMolId.Tag = ""
        '
        'lblID
        '
        Me.lblID.BackColor = System.Drawing.Color.LightSkyBlue
        Me.lblID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID.Location = New System.Drawing.Point(387, 81)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(64, 20)
        Me.lblID.TabIndex = 4
        Me.lblID.Text = "ID num."
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNextNum
        '
        Me.lblNextNum.AutoSize = True
        Me.lblNextNum.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lblNextNum.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNextNum.Location = New System.Drawing.Point(316, 30)
        Me.lblNextNum.Name = "lblNextNum"
        Me.lblNextNum.Size = New System.Drawing.Size(0, 16)
        Me.lblNextNum.TabIndex = 6
        Me.lblNextNum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpNavBtns
        '
        Me.grpNavBtns.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.grpNavBtns.Controls.Add(Me.gbtBack)
        Me.grpNavBtns.Controls.Add(Me.gbtNext)
        Me.grpNavBtns.Controls.Add(Me.gbtLast)
        Me.grpNavBtns.Controls.Add(Me.gbtFirst)
        Me.grpNavBtns.Location = New System.Drawing.Point(16, 494)
        Me.grpNavBtns.Name = "grpNavBtns"
        Me.grpNavBtns.Size = New System.Drawing.Size(277, 61)
        Me.grpNavBtns.TabIndex = 7
        Me.grpNavBtns.TabStop = False
        Me.grpNavBtns.Tag = "1"
        '
        'gbtBack
        '
        Me.gbtBack.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtBack.ForeColor = System.Drawing.Color.Black
        Me.gbtBack.Location = New System.Drawing.Point(63, 15)
        Me.gbtBack.Name = "gbtBack"
        Me.gbtBack.Size = New System.Drawing.Size(80, 31)
        Me.gbtBack.TabIndex = 7
        Me.gbtBack.Text = "< Back"
        Me.gbtBack.UseVisualStyleBackColor = True
        '
        'gbtNext
        '
        Me.gbtNext.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtNext.ForeColor = System.Drawing.Color.Black
        Me.gbtNext.Location = New System.Drawing.Point(143, 15)
        Me.gbtNext.Name = "gbtNext"
        Me.gbtNext.Size = New System.Drawing.Size(80, 31)
        Me.gbtNext.TabIndex = 6
        Me.gbtNext.Text = "Next >"
        Me.gbtNext.UseVisualStyleBackColor = True
        '
        'gbtLast
        '
        Me.gbtLast.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtLast.ForeColor = System.Drawing.Color.Black
        Me.gbtLast.Location = New System.Drawing.Point(217, 15)
        Me.gbtLast.Name = "gbtLast"
        Me.gbtLast.Size = New System.Drawing.Size(43, 31)
        Me.gbtLast.TabIndex = 5
        Me.gbtLast.Text = ">l"
        Me.gbtLast.UseVisualStyleBackColor = True
        '
        'gbtFirst
        '
        Me.gbtFirst.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtFirst.ForeColor = System.Drawing.Color.Black
        Me.gbtFirst.Location = New System.Drawing.Point(19, 15)
        Me.gbtFirst.Name = "gbtFirst"
        Me.gbtFirst.Size = New System.Drawing.Size(42, 31)
        Me.gbtFirst.TabIndex = 4
        Me.gbtFirst.Text = "l<"
        Me.gbtFirst.UseVisualStyleBackColor = True
        '
        'gbtClose
        '
        Me.gbtClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.gbtClose.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtClose.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtClose.Location = New System.Drawing.Point(359, 509)
        Me.gbtClose.Name = "gbtClose"
        Me.gbtClose.Size = New System.Drawing.Size(85, 38)
        Me.gbtClose.TabIndex = 8
        Me.gbtClose.Text = "Close"
        Me.gbtClose.UseVisualStyleBackColor = True
        '
        'gbtSave
        '
        Me.gbtSave.Enabled = False
        Me.gbtSave.Font = New System.Drawing.Font("Arial", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtSave.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtSave.Location = New System.Drawing.Point(367, 426)
        Me.gbtSave.Name = "gbtSave"
        Me.gbtSave.Size = New System.Drawing.Size(85, 40)
        Me.gbtSave.TabIndex = 9
        Me.gbtSave.Text = "Save"
        Me.gbtSave.UseVisualStyleBackColor = True
        '
        'gbtCancel
        '
        Me.gbtCancel.Enabled = False
        Me.gbtCancel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtCancel.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtCancel.Location = New System.Drawing.Point(367, 375)
        Me.gbtCancel.Name = "gbtCancel"
        Me.gbtCancel.Size = New System.Drawing.Size(85, 30)
        Me.gbtCancel.TabIndex = 10
        Me.gbtCancel.Text = "Cancel"
        Me.gbtCancel.UseVisualStyleBackColor = True
        '
        'frmMouldings
        '
        Me.AcceptButton = Me.gbtFind
        Me.AutoScaleBaseSize = New System.Drawing.Size(8, 19)
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.gbtClose
        Me.ClientSize = New System.Drawing.Size(482, 576)
        Me.Controls.Add(Me.gbtCancel)
        Me.Controls.Add(Me.gbtSave)
        Me.Controls.Add(Me.gbtClose)
        Me.Controls.Add(Me.grpNavBtns)
        Me.Controls.Add(Me.lblNextNum)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.txtMolId)
        Me.Controls.Add(Me.grpRecord)
        Me.Controls.Add(Me.grpButtons)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMouldings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Moulding Record"
        Me.grpButtons.ResumeLayout(False)
        Me.grpRecord.ResumeLayout(False)
        Me.grpRecord.PerformLayout()
        Me.grpNavBtns.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region
End Class
