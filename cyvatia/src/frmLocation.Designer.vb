<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLocation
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
    Friend WithEvents gbtCancel As GradedButton.GradedButton
    Friend WithEvents gbtOk As GradedButton.GradedButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.gbtCancel = New GradedButton.GradedButton
        Me.gbtOk = New GradedButton.GradedButton
        Me.cboLocation = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'gbtCancel
        '
        Me.gbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.gbtCancel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtCancel.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtCancel.Location = New System.Drawing.Point(144, 61)
        Me.gbtCancel.Name = "gbtCancel"
        Me.gbtCancel.Size = New System.Drawing.Size(78, 29)
        Me.gbtCancel.TabIndex = 7
        Me.gbtCancel.Text = "Cancel"
        Me.gbtCancel.UseVisualStyleBackColor = True
        '
        'gbtOk
        '
        Me.gbtOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.gbtOk.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtOk.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtOk.Location = New System.Drawing.Point(60, 61)
        Me.gbtOk.Name = "gbtOk"
        Me.gbtOk.Size = New System.Drawing.Size(78, 29)
        Me.gbtOk.TabIndex = 8
        Me.gbtOk.Text = "OK"
        Me.gbtOk.UseVisualStyleBackColor = True
        '
        'cboLocation
        '
        Me.cboLocation.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboLocation.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboLocation.BackColor = System.Drawing.Color.Khaki
        Me.cboLocation.DropDownHeight = 120
        Me.cboLocation.Font = New System.Drawing.Font("Arial", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLocation.FormattingEnabled = True
        Me.cboLocation.IntegralHeight = False
        Me.cboLocation.Location = New System.Drawing.Point(34, 15)
        Me.cboLocation.MaxDropDownItems = 10
        Me.cboLocation.MaxLength = 20
        Me.cboLocation.Name = "cboLocation"
        Me.cboLocation.Size = New System.Drawing.Size(215, 29)
        Me.cboLocation.Sorted = True
        Me.cboLocation.TabIndex = 9
        '
        'frmLocation
        '
        Me.AcceptButton = Me.gbtOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.gbtCancel
        Me.ClientSize = New System.Drawing.Size(282, 143)
        Me.ControlBox = False
        Me.Controls.Add(Me.cboLocation)
        Me.Controls.Add(Me.gbtOk)
        Me.Controls.Add(Me.gbtCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLocation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Enter Job Location"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cboLocation As System.Windows.Forms.ComboBox
End Class
