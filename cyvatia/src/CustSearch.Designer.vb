<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CustSearch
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CustSearch))
        Me.gbtOk = New GradedButton.GradedButton
        Me.gbtCancel = New GradedButton.GradedButton
        Me.cboSearch = New System.Windows.Forms.ComboBox
        Me.radSurname = New System.Windows.Forms.RadioButton
        Me.radPhone = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'gbtOk
        '
        Me.gbtOk.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtOk.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtOk.Location = New System.Drawing.Point(241, 158)
        Me.gbtOk.Name = "gbtOk"
        Me.gbtOk.Size = New System.Drawing.Size(86, 28)
        Me.gbtOk.TabIndex = 6
        Me.gbtOk.Text = "OK"
        Me.gbtOk.UseVisualStyleBackColor = True
        '
        'gbtCancel
        '
        Me.gbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.gbtCancel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtCancel.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtCancel.Location = New System.Drawing.Point(31, 158)
        Me.gbtCancel.Name = "gbtCancel"
        Me.gbtCancel.Size = New System.Drawing.Size(87, 28)
        Me.gbtCancel.TabIndex = 7
        Me.gbtCancel.Text = "Cancel"
        Me.gbtCancel.UseVisualStyleBackColor = True
        '
        'cboSearch
        '
        Me.cboSearch.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboSearch.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboSearch.DropDownHeight = 100
        Me.cboSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSearch.IntegralHeight = False
        Me.cboSearch.Location = New System.Drawing.Point(12, 91)
        Me.cboSearch.MaxDropDownItems = 15
        Me.cboSearch.Name = "cboSearch"
        Me.cboSearch.Size = New System.Drawing.Size(334, 24)
        Me.cboSearch.TabIndex = 8
        '
        'radSurname
        '
        Me.radSurname.AutoSize = True
        Me.radSurname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radSurname.Location = New System.Drawing.Point(43, 49)
        Me.radSurname.Name = "radSurname"
        Me.radSurname.Size = New System.Drawing.Size(89, 22)
        Me.radSurname.TabIndex = 9
        Me.radSurname.TabStop = True
        Me.radSurname.Text = "Surname"
        Me.radSurname.UseVisualStyleBackColor = True
        '
        'radPhone
        '
        Me.radPhone.AutoSize = True
        Me.radPhone.Location = New System.Drawing.Point(216, 51)
        Me.radPhone.Name = "radPhone"
        Me.radPhone.Size = New System.Drawing.Size(97, 21)
        Me.radPhone.TabIndex = 11
        Me.radPhone.TabStop = True
        Me.radPhone.Text = "Telephone"
        Me.radPhone.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(81, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(156, 17)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Search Customers by - "
        '
        'CustSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(358, 221)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.radPhone)
        Me.Controls.Add(Me.radSurname)
        Me.Controls.Add(Me.cboSearch)
        Me.Controls.Add(Me.gbtCancel)
        Me.Controls.Add(Me.gbtOk)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CustSearch"
        Me.Text = " Customer Search"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gbtOk As GradedButton.GradedButton
    Friend WithEvents gbtCancel As GradedButton.GradedButton
    Friend WithEvents cboSearch As System.Windows.Forms.ComboBox
    Friend WithEvents radSurname As System.Windows.Forms.RadioButton
    Friend WithEvents radPhone As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
