<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInvoiceCustomer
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
    Friend WithEvents grpCustomer As System.Windows.Forms.GroupBox
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents calCollect As System.Windows.Forms.MonthCalendar
    Friend WithEvents gbtCancel As GradedButton.GradedButton
    Friend WithEvents gbtNewCust As GradedButton.GradedButton
    Friend WithEvents gbtOk As GradedButton.GradedButton
    Friend WithEvents lblItemsIn As System.Windows.Forms.Label
    Friend WithEvents cboSearch As System.Windows.Forms.ComboBox
    Friend WithEvents lblDateCollect As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInvoiceCustomer))
        Me.grpCustomer = New System.Windows.Forms.GroupBox
        Me.cboSearch = New System.Windows.Forms.ComboBox
        Me.calCollect = New System.Windows.Forms.MonthCalendar
        Me.gbtOk = New GradedButton.GradedButton
        Me.gbtNewCust = New GradedButton.GradedButton
        Me.lblID = New System.Windows.Forms.Label
        Me.lblPhone = New System.Windows.Forms.Label
        Me.lblAddress = New System.Windows.Forms.Label
        Me.lblDateCollect = New System.Windows.Forms.Label
        Me.gbtCancel = New GradedButton.GradedButton
        Me.lblItemsIn = New System.Windows.Forms.Label
        Me.grpCustomer.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpCustomer
        '
        Me.grpCustomer.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.grpCustomer.Controls.Add(Me.cboSearch)
        Me.grpCustomer.Controls.Add(Me.calCollect)
        Me.grpCustomer.Controls.Add(Me.gbtOk)
        Me.grpCustomer.Controls.Add(Me.gbtNewCust)
        Me.grpCustomer.Controls.Add(Me.lblID)
        Me.grpCustomer.Controls.Add(Me.lblPhone)
        Me.grpCustomer.Controls.Add(Me.lblAddress)
        Me.grpCustomer.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCustomer.Location = New System.Drawing.Point(19, 18)
        Me.grpCustomer.Name = "grpCustomer"
        Me.grpCustomer.Size = New System.Drawing.Size(451, 187)
        Me.grpCustomer.TabIndex = 2
        Me.grpCustomer.TabStop = False
        Me.grpCustomer.Text = " Details"
        '
        'cboSearch
        '
        Me.cboSearch.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboSearch.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboSearch.DropDownHeight = 100
        Me.cboSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSearch.IntegralHeight = False
        Me.cboSearch.Location = New System.Drawing.Point(22, 30)
        Me.cboSearch.MaxDropDownItems = 15
        Me.cboSearch.Name = "cboSearch"
        Me.cboSearch.Size = New System.Drawing.Size(310, 24)
        Me.cboSearch.TabIndex = 21
        '
        'calCollect
        '
        Me.calCollect.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.calCollect.Location = New System.Drawing.Point(107, 0)
        Me.calCollect.MinDate = New Date(2006, 1, 1, 0, 0, 0, 0)
        Me.calCollect.Name = "calCollect"
        Me.calCollect.TabIndex = 17
        Me.calCollect.Visible = False
        '
        'gbtOk
        '
        Me.gbtOk.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtOk.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtOk.Location = New System.Drawing.Point(355, 115)
        Me.gbtOk.Name = "gbtOk"
        Me.gbtOk.Size = New System.Drawing.Size(77, 37)
        Me.gbtOk.TabIndex = 20
        Me.gbtOk.Text = "OK"
        Me.gbtOk.UseVisualStyleBackColor = True
        '
        'gbtNewCust
        '
        Me.gbtNewCust.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtNewCust.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtNewCust.Location = New System.Drawing.Point(355, 68)
        Me.gbtNewCust.Name = "gbtNewCust"
        Me.gbtNewCust.Size = New System.Drawing.Size(77, 27)
        Me.gbtNewCust.TabIndex = 19
        Me.gbtNewCust.Text = "New"
        Me.gbtNewCust.UseVisualStyleBackColor = True
        '
        'lblID
        '
        Me.lblID.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblID.Location = New System.Drawing.Point(352, 28)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(76, 22)
        Me.lblID.TabIndex = 6
        Me.lblID.Text = "Id"
        '
        'lblPhone
        '
        Me.lblPhone.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhone.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblPhone.Location = New System.Drawing.Point(19, 143)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(269, 19)
        Me.lblPhone.TabIndex = 5
        Me.lblPhone.Text = "Telephone"
        '
        'lblAddress
        '
        Me.lblAddress.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddress.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblAddress.Location = New System.Drawing.Point(19, 65)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(298, 83)
        Me.lblAddress.TabIndex = 4
        Me.lblAddress.Text = "Address"
        '
        'lblDateCollect
        '
        Me.lblDateCollect.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDateCollect.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDateCollect.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDateCollect.ForeColor = System.Drawing.Color.Black
        Me.lblDateCollect.Location = New System.Drawing.Point(38, 247)
        Me.lblDateCollect.Name = "lblDateCollect"
        Me.lblDateCollect.Size = New System.Drawing.Size(203, 28)
        Me.lblDateCollect.TabIndex = 6
        Me.lblDateCollect.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gbtCancel
        '
        Me.gbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.gbtCancel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtCancel.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtCancel.Location = New System.Drawing.Point(384, 247)
        Me.gbtCancel.Name = "gbtCancel"
        Me.gbtCancel.Size = New System.Drawing.Size(77, 28)
        Me.gbtCancel.TabIndex = 18
        Me.gbtCancel.Text = "Cancel"
        Me.gbtCancel.UseVisualStyleBackColor = True
        '
        'lblItemsIn
        '
        Me.lblItemsIn.AutoSize = True
        Me.lblItemsIn.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblItemsIn.Location = New System.Drawing.Point(38, 230)
        Me.lblItemsIn.Name = "lblItemsIn"
        Me.lblItemsIn.Size = New System.Drawing.Size(51, 17)
        Me.lblItemsIn.TabIndex = 19
        Me.lblItemsIn.Text = "Label1"
        '
        'frmInvoiceCustomer
        '
        Me.AcceptButton = Me.gbtOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.CancelButton = Me.gbtCancel
        Me.ClientSize = New System.Drawing.Size(493, 318)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblItemsIn)
        Me.Controls.Add(Me.gbtCancel)
        Me.Controls.Add(Me.lblDateCollect)
        Me.Controls.Add(Me.grpCustomer)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmInvoiceCustomer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "  Customer Details"
        Me.TopMost = True
        Me.grpCustomer.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
