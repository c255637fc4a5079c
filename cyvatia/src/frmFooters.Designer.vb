<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFooters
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFooters))
        Me.grpDateOpt = New System.Windows.Forms.GroupBox()
        Me.txtDateMessage = New System.Windows.Forms.TextBox()
        Me.rdoDateMessage = New System.Windows.Forms.RadioButton()
        Me.rdoDateOnly = New System.Windows.Forms.RadioButton()
        Me.rdoNone = New System.Windows.Forms.RadioButton()
        Me.grpFooter = New System.Windows.Forms.GroupBox()
        Me.txtFooter = New System.Windows.Forms.TextBox()
        Me.gbtOK = New GradedButton.GradedButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.grpDateOpt.SuspendLayout()
        Me.grpFooter.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpDateOpt
        '
        Me.grpDateOpt.Controls.Add(Me.txtDateMessage)
        Me.grpDateOpt.Controls.Add(Me.rdoDateMessage)
        Me.grpDateOpt.Controls.Add(Me.rdoDateOnly)
        Me.grpDateOpt.Controls.Add(Me.rdoNone)
        Me.grpDateOpt.Location = New System.Drawing.Point(12, 22)
        Me.grpDateOpt.Name = "grpDateOpt"
        Me.grpDateOpt.Size = New System.Drawing.Size(374, 113)
        Me.grpDateOpt.TabIndex = 0
        Me.grpDateOpt.TabStop = False
        Me.grpDateOpt.Text = "Show Collection Date Options"
        '
        'txtDateMessage
        '
        Me.txtDateMessage.Enabled = False
        Me.txtDateMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDateMessage.Location = New System.Drawing.Point(166, 72)
        Me.txtDateMessage.MaxLength = 30
        Me.txtDateMessage.Name = "txtDateMessage"
        Me.txtDateMessage.Size = New System.Drawing.Size(174, 24)
        Me.txtDateMessage.TabIndex = 3
        '
        'rdoDateMessage
        '
        Me.rdoDateMessage.AutoSize = True
        Me.rdoDateMessage.ForeColor = System.Drawing.Color.MediumBlue
        Me.rdoDateMessage.Location = New System.Drawing.Point(28, 72)
        Me.rdoDateMessage.Name = "rdoDateMessage"
        Me.rdoDateMessage.Size = New System.Drawing.Size(132, 21)
        Me.rdoDateMessage.TabIndex = 2
        Me.rdoDateMessage.TabStop = True
        Me.rdoDateMessage.Text = "Date + message"
        Me.rdoDateMessage.UseVisualStyleBackColor = True
        '
        'rdoDateOnly
        '
        Me.rdoDateOnly.AutoSize = True
        Me.rdoDateOnly.ForeColor = System.Drawing.Color.MediumBlue
        Me.rdoDateOnly.Location = New System.Drawing.Point(225, 33)
        Me.rdoDateOnly.Name = "rdoDateOnly"
        Me.rdoDateOnly.Size = New System.Drawing.Size(92, 21)
        Me.rdoDateOnly.TabIndex = 1
        Me.rdoDateOnly.TabStop = True
        Me.rdoDateOnly.Text = "Date Only"
        Me.rdoDateOnly.UseVisualStyleBackColor = True
        '
        'rdoNone
        '
        Me.rdoNone.AutoSize = True
        Me.rdoNone.ForeColor = System.Drawing.Color.MediumBlue
        Me.rdoNone.Location = New System.Drawing.Point(44, 33)
        Me.rdoNone.Name = "rdoNone"
        Me.rdoNone.Size = New System.Drawing.Size(63, 21)
        Me.rdoNone.TabIndex = 0
        Me.rdoNone.TabStop = True
        Me.rdoNone.Text = "None"
        Me.rdoNone.UseVisualStyleBackColor = True
        '
        'grpFooter
        '
        Me.grpFooter.Controls.Add(Me.txtFooter)
        Me.grpFooter.Location = New System.Drawing.Point(12, 156)
        Me.grpFooter.Name = "grpFooter"
        Me.grpFooter.Size = New System.Drawing.Size(374, 74)
        Me.grpFooter.TabIndex = 1
        Me.grpFooter.TabStop = False
        Me.grpFooter.Text = "Invoice Footer message"
        '
        'txtFooter
        '
        Me.txtFooter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFooter.Location = New System.Drawing.Point(19, 32)
        Me.txtFooter.MaxLength = 115
        Me.txtFooter.Name = "txtFooter"
        Me.txtFooter.Size = New System.Drawing.Size(334, 24)
        Me.txtFooter.TabIndex = 0
        '
        'gbtOK
        '
        Me.gbtOK.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtOK.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtOK.Location = New System.Drawing.Point(275, 256)
        Me.gbtOK.Name = "gbtOK"
        Me.gbtOK.Size = New System.Drawing.Size(77, 37)
        Me.gbtOK.TabIndex = 12
        Me.gbtOK.Text = "OK"
        Me.gbtOK.UseVisualStyleBackColor = True
        '
        'frmFooters
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.PowderBlue
        Me.ClientSize = New System.Drawing.Size(398, 305)
        Me.Controls.Add(Me.gbtOK)
        Me.Controls.Add(Me.grpFooter)
        Me.Controls.Add(Me.grpDateOpt)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFooters"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Invoice Footers"
        Me.grpDateOpt.ResumeLayout(False)
        Me.grpDateOpt.PerformLayout()
        Me.grpFooter.ResumeLayout(False)
        Me.grpFooter.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpDateOpt As System.Windows.Forms.GroupBox
    Friend WithEvents grpFooter As System.Windows.Forms.GroupBox
    Friend WithEvents txtFooter As System.Windows.Forms.TextBox
    Friend WithEvents txtDateMessage As System.Windows.Forms.TextBox
    Friend WithEvents rdoDateMessage As System.Windows.Forms.RadioButton
    Friend WithEvents rdoDateOnly As System.Windows.Forms.RadioButton
    Friend WithEvents rdoNone As System.Windows.Forms.RadioButton
    Friend WithEvents gbtOK As GradedButton.GradedButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
