<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExeclDate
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
        Me.calExc = New System.Windows.Forms.MonthCalendar
        Me.gbtOk = New GradedButton.GradedButton
        Me.SuspendLayout()
        '
        'calExc
        '
        Me.calExc.FirstDayOfWeek = System.Windows.Forms.Day.Monday
        Me.calExc.ForeColor = System.Drawing.Color.Black
        Me.calExc.Location = New System.Drawing.Point(25, 25)
        Me.calExc.MinDate = New Date(2020, 1, 1, 0, 0, 0, 0)
        Me.calExc.Name = "calExc"
        Me.calExc.ShowToday = False
        Me.calExc.TabIndex = 6
        '
        'gbtOk
        '
        Me.gbtOk.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.gbtOk.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.gbtOk.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtOk.Location = New System.Drawing.Point(194, 244)
        Me.gbtOk.Margin = New System.Windows.Forms.Padding(4)
        Me.gbtOk.Name = "gbtOk"
        Me.gbtOk.Size = New System.Drawing.Size(93, 30)
        Me.gbtOk.TabIndex = 13
        Me.gbtOk.Text = "OK"
        Me.gbtOk.UseVisualStyleBackColor = True
        '
        'frmExeclDate
        '
        Me.AcceptButton = Me.gbtOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(365, 313)
        Me.ControlBox = False
        Me.Controls.Add(Me.gbtOk)
        Me.Controls.Add(Me.calExc)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmExeclDate"
        Me.Text = " Choose Date for Excel report"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents calExc As System.Windows.Forms.MonthCalendar
    Friend WithEvents gbtOk As GradedButton.GradedButton
End Class
