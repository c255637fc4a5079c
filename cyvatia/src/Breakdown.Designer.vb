<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class Breakdown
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Breakdown))
        Me.lblQuantity = New System.Windows.Forms.Label
        Me.lblBreakdown = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblQuantity
        '
        Me.lblQuantity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblQuantity.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuantity.Location = New System.Drawing.Point(17, 226)
        Me.lblQuantity.Name = "lblQuantity"
        Me.lblQuantity.Size = New System.Drawing.Size(291, 111)
        Me.lblQuantity.TabIndex = 0
        Me.lblQuantity.Text = "Quantity"
        Me.lblQuantity.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBreakdown
        '
        Me.lblBreakdown.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBreakdown.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBreakdown.Location = New System.Drawing.Point(17, 17)
        Me.lblBreakdown.Name = "lblBreakdown"
        Me.lblBreakdown.Size = New System.Drawing.Size(291, 189)
        Me.lblBreakdown.TabIndex = 1
        Me.lblBreakdown.Text = "Breakdown"
        Me.lblBreakdown.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Breakdown
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(324, 361)
        Me.Controls.Add(Me.lblBreakdown)
        Me.Controls.Add(Me.lblQuantity)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Breakdown"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Quantity/Breakdown"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblQuantity As System.Windows.Forms.Label
    Friend WithEvents lblBreakdown As System.Windows.Forms.Label
End Class
