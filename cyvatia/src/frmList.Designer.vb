<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmList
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmList))
        Me.grpList = New System.Windows.Forms.GroupBox()
        Me.ProgNeeded = New System.Windows.Forms.ProgressBar()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PrnListView1 = New DemoControls.PRNListView()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mtsNewRecord = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.XLReportToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mtsMolViews = New System.Windows.Forms.ToolStripMenuItem()
        Me.mtsCurrentMol = New System.Windows.Forms.ToolStripMenuItem()
        Me.LowStockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NeededToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TotalStockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mtsUsed = New System.Windows.Forms.ToolStripMenuItem()
        Me.mtsMolID = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.SupplierToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mtsWTViews = New System.Windows.Forms.ToolStripMenuItem()
        Me.mtsCurrWork = New System.Windows.Forms.ToolStripMenuItem()
        Me.WorkForCompletionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WorkForCollectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListByItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MouldingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MountTypeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GlassTypeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SundriesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.LocationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mtsCustVal = New System.Windows.Forms.ToolStripMenuItem()
        Me.mtsFindWT = New System.Windows.Forms.ToolStripMenuItem()
        Me.tstMol = New System.Windows.Forms.ToolStripTextBox()
        Me.gbtClose = New GradedButton.GradedButton()
        Me.ttList = New System.Windows.Forms.ToolTip(Me.components)
        Me.grpList.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpList
        '
        Me.grpList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpList.Controls.Add(Me.ProgNeeded)
        Me.grpList.Controls.Add(Me.Label3)
        Me.grpList.Controls.Add(Me.Label2)
        Me.grpList.Controls.Add(Me.Label1)
        Me.grpList.Controls.Add(Me.PrnListView1)
        Me.grpList.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpList.Location = New System.Drawing.Point(33, 53)
        Me.grpList.Margin = New System.Windows.Forms.Padding(4)
        Me.grpList.Name = "grpList"
        Me.grpList.Padding = New System.Windows.Forms.Padding(4)
        Me.grpList.Size = New System.Drawing.Size(719, 550)
        Me.grpList.TabIndex = 0
        Me.grpList.TabStop = False
        Me.grpList.Tag = "1"
        Me.grpList.Text = "Database List "
        '
        'ProgNeeded
        '
        Me.ProgNeeded.Location = New System.Drawing.Point(125, 530)
        Me.ProgNeeded.Name = "ProgNeeded"
        Me.ProgNeeded.Size = New System.Drawing.Size(469, 8)
        Me.ProgNeeded.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgNeeded.TabIndex = 5
        Me.ProgNeeded.Visible = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label3.Location = New System.Drawing.Point(595, 20)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 17)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Completed"
        Me.Label3.Visible = False
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(472, 20)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(103, 17)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "For Completion"
        Me.Label2.Visible = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(385, 20)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Overdue"
        Me.Label1.Visible = False
        '
        'PrnListView1
        '
        Me.PrnListView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PrnListView1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.PrnListView1.ForeColor = System.Drawing.Color.Black
        Me.PrnListView1.FullRowSelect = True
        Me.PrnListView1.GridLines = True
        Me.PrnListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.PrnListView1.Location = New System.Drawing.Point(27, 39)
        Me.PrnListView1.Margin = New System.Windows.Forms.Padding(4)
        Me.PrnListView1.MultiSelect = False
        Me.PrnListView1.Name = "PrnListView1"
        Me.PrnListView1.PrintBorderColor = System.Drawing.Color.LightCyan
        Me.PrnListView1.PrintColumnPadding = 5
        Me.PrnListView1.PrintMaxCellLines = 2
        Me.PrnListView1.PrintPageNumbers = False
        Me.PrnListView1.PrintReportDate = True
        Me.PrnListView1.PrintReportTitle = ""
        Me.PrnListView1.PrintTitlelargeFont = New System.Drawing.Font("Arial", 14.0!)
        Me.PrnListView1.PrintTitlesColor = System.Drawing.Color.DarkBlue
        Me.PrnListView1.PrintTitleSmallFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrnListView1.Size = New System.Drawing.Size(663, 477)
        Me.PrnListView1.TabIndex = 3
        Me.PrnListView1.UseCompatibleStateImageBehavior = False
        Me.PrnListView1.View = System.Windows.Forms.View.Details
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.MenuStrip1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.mtsMolViews, Me.mtsWTViews, Me.mtsFindWT, Me.tstMol})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(8, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(793, 30)
        Me.MenuStrip1.TabIndex = 10
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mtsNewRecord, Me.PrintToolStripMenuItem, Me.XLReportToolStripMenuItem1, Me.ToolStripSeparator1, Me.CloseToolStripMenuItem})
        Me.FileToolStripMenuItem.ForeColor = System.Drawing.Color.MediumBlue
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(42, 26)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'mtsNewRecord
        '
        Me.mtsNewRecord.BackColor = System.Drawing.Color.PowderBlue
        Me.mtsNewRecord.ForeColor = System.Drawing.Color.MediumBlue
        Me.mtsNewRecord.Name = "mtsNewRecord"
        Me.mtsNewRecord.Size = New System.Drawing.Size(169, 26)
        Me.mtsNewRecord.Text = "New Record"
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.BackColor = System.Drawing.Color.PowderBlue
        Me.PrintToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(169, 26)
        Me.PrintToolStripMenuItem.Text = "Print list"
        '
        'XLReportToolStripMenuItem1
        '
        Me.XLReportToolStripMenuItem1.BackColor = System.Drawing.Color.PowderBlue
        Me.XLReportToolStripMenuItem1.ForeColor = System.Drawing.Color.MediumBlue
        Me.XLReportToolStripMenuItem1.Name = "XLReportToolStripMenuItem1"
        Me.XLReportToolStripMenuItem1.Size = New System.Drawing.Size(169, 26)
        Me.XLReportToolStripMenuItem1.Text = "Excel Report"
        Me.XLReportToolStripMenuItem1.ToolTipText = "Creates Excel file of Jobs to be completed"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(166, 6)
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.BackColor = System.Drawing.Color.PowderBlue
        Me.CloseToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.CloseToolStripMenuItem.Image = My.Resources.Resources.POINT06
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Size = New System.Drawing.Size(169, 26)
        Me.CloseToolStripMenuItem.Text = "Close"
        '
        'mtsMolViews
        '
        Me.mtsMolViews.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mtsCurrentMol, Me.LowStockToolStripMenuItem, Me.NeededToolStripMenuItem, Me.TotalStockToolStripMenuItem, Me.mtsUsed, Me.mtsMolID, Me.ToolStripSeparator2, Me.SupplierToolStripMenuItem})
        Me.mtsMolViews.ForeColor = System.Drawing.Color.MediumBlue
        Me.mtsMolViews.Name = "mtsMolViews"
        Me.mtsMolViews.Size = New System.Drawing.Size(60, 26)
        Me.mtsMolViews.Text = "Views"
        '
        'mtsCurrentMol
        '
        Me.mtsCurrentMol.BackColor = System.Drawing.Color.PowderBlue
        Me.mtsCurrentMol.ForeColor = System.Drawing.Color.MediumBlue
        Me.mtsCurrentMol.Name = "mtsCurrentMol"
        Me.mtsCurrentMol.Size = New System.Drawing.Size(210, 26)
        Me.mtsCurrentMol.Text = "Current Mouldings"
        '
        'LowStockToolStripMenuItem
        '
        Me.LowStockToolStripMenuItem.BackColor = System.Drawing.Color.PowderBlue
        Me.LowStockToolStripMenuItem.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LowStockToolStripMenuItem.Name = "LowStockToolStripMenuItem"
        Me.LowStockToolStripMenuItem.Size = New System.Drawing.Size(210, 26)
        Me.LowStockToolStripMenuItem.Text = "Low Stock"
        '
        'NeededToolStripMenuItem
        '
        Me.NeededToolStripMenuItem.BackColor = System.Drawing.Color.PowderBlue
        Me.NeededToolStripMenuItem.ForeColor = System.Drawing.Color.MediumBlue
        Me.NeededToolStripMenuItem.Name = "NeededToolStripMenuItem"
        Me.NeededToolStripMenuItem.Size = New System.Drawing.Size(210, 26)
        Me.NeededToolStripMenuItem.Text = "Moulding Needed"
        '
        'TotalStockToolStripMenuItem
        '
        Me.TotalStockToolStripMenuItem.BackColor = System.Drawing.Color.PowderBlue
        Me.TotalStockToolStripMenuItem.ForeColor = System.Drawing.Color.MidnightBlue
        Me.TotalStockToolStripMenuItem.Name = "TotalStockToolStripMenuItem"
        Me.TotalStockToolStripMenuItem.Size = New System.Drawing.Size(210, 26)
        Me.TotalStockToolStripMenuItem.Text = "All Records"
        '
        'mtsUsed
        '
        Me.mtsUsed.BackColor = System.Drawing.Color.PowderBlue
        Me.mtsUsed.ForeColor = System.Drawing.Color.MediumBlue
        Me.mtsUsed.Name = "mtsUsed"
        Me.mtsUsed.Size = New System.Drawing.Size(210, 26)
        Me.mtsUsed.Text = "Most Used"
        '
        'mtsMolID
        '
        Me.mtsMolID.BackColor = System.Drawing.Color.PowderBlue
        Me.mtsMolID.ForeColor = System.Drawing.Color.MidnightBlue
        Me.mtsMolID.Name = "mtsMolID"
        Me.mtsMolID.Size = New System.Drawing.Size(210, 26)
        Me.mtsMolID.Text = "By Mol. ID"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(207, 6)
        '
        'SupplierToolStripMenuItem
        '
        Me.SupplierToolStripMenuItem.BackColor = System.Drawing.Color.PowderBlue
        Me.SupplierToolStripMenuItem.ForeColor = System.Drawing.Color.MediumBlue
        Me.SupplierToolStripMenuItem.Name = "SupplierToolStripMenuItem"
        Me.SupplierToolStripMenuItem.Size = New System.Drawing.Size(210, 26)
        Me.SupplierToolStripMenuItem.Text = "By Supplier"
        '
        'mtsWTViews
        '
        Me.mtsWTViews.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.mtsWTViews.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mtsCurrWork, Me.WorkForCompletionToolStripMenuItem, Me.WorkForCollectionToolStripMenuItem, Me.ToolStripSeparator4, Me.ListByItem, Me.mtsCustVal})
        Me.mtsWTViews.ForeColor = System.Drawing.Color.MediumBlue
        Me.mtsWTViews.Name = "mtsWTViews"
        Me.mtsWTViews.Size = New System.Drawing.Size(60, 26)
        Me.mtsWTViews.Text = "Views"
        '
        'mtsCurrWork
        '
        Me.mtsCurrWork.BackColor = System.Drawing.Color.PowderBlue
        Me.mtsCurrWork.ForeColor = System.Drawing.Color.MediumBlue
        Me.mtsCurrWork.Name = "mtsCurrWork"
        Me.mtsCurrWork.Size = New System.Drawing.Size(226, 26)
        Me.mtsCurrWork.Text = "Current Work"
        '
        'WorkForCompletionToolStripMenuItem
        '
        Me.WorkForCompletionToolStripMenuItem.BackColor = System.Drawing.Color.PowderBlue
        Me.WorkForCompletionToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.WorkForCompletionToolStripMenuItem.ForeColor = System.Drawing.Color.MidnightBlue
        Me.WorkForCompletionToolStripMenuItem.Name = "WorkForCompletionToolStripMenuItem"
        Me.WorkForCompletionToolStripMenuItem.Size = New System.Drawing.Size(226, 26)
        Me.WorkForCompletionToolStripMenuItem.Text = "Work for Completion"
        '
        'WorkForCollectionToolStripMenuItem
        '
        Me.WorkForCollectionToolStripMenuItem.BackColor = System.Drawing.Color.PowderBlue
        Me.WorkForCollectionToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.WorkForCollectionToolStripMenuItem.ForeColor = System.Drawing.Color.MediumBlue
        Me.WorkForCollectionToolStripMenuItem.Name = "WorkForCollectionToolStripMenuItem"
        Me.WorkForCollectionToolStripMenuItem.Size = New System.Drawing.Size(226, 26)
        Me.WorkForCollectionToolStripMenuItem.Text = "Work for Collection"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(223, 6)
        '
        'ListByItem
        '
        Me.ListByItem.BackColor = System.Drawing.Color.PowderBlue
        Me.ListByItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ListByItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MouldingToolStripMenuItem, Me.MountTypeToolStripMenuItem, Me.GlassTypeToolStripMenuItem, Me.SundriesToolStripMenuItem, Me.ToolStripSeparator5, Me.LocationToolStripMenuItem})
        Me.ListByItem.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ListByItem.Name = "ListByItem"
        Me.ListByItem.Size = New System.Drawing.Size(226, 26)
        Me.ListByItem.Text = "List By Item"
        '
        'MouldingToolStripMenuItem
        '
        Me.MouldingToolStripMenuItem.BackColor = System.Drawing.Color.PowderBlue
        Me.MouldingToolStripMenuItem.ForeColor = System.Drawing.Color.MediumBlue
        Me.MouldingToolStripMenuItem.Name = "MouldingToolStripMenuItem"
        Me.MouldingToolStripMenuItem.Size = New System.Drawing.Size(165, 26)
        Me.MouldingToolStripMenuItem.Text = "Moulding"
        '
        'MountTypeToolStripMenuItem
        '
        Me.MountTypeToolStripMenuItem.BackColor = System.Drawing.Color.PowderBlue
        Me.MountTypeToolStripMenuItem.ForeColor = System.Drawing.Color.MidnightBlue
        Me.MountTypeToolStripMenuItem.Name = "MountTypeToolStripMenuItem"
        Me.MountTypeToolStripMenuItem.Size = New System.Drawing.Size(165, 26)
        Me.MountTypeToolStripMenuItem.Text = "Mount Type"
        '
        'GlassTypeToolStripMenuItem
        '
        Me.GlassTypeToolStripMenuItem.BackColor = System.Drawing.Color.PowderBlue
        Me.GlassTypeToolStripMenuItem.ForeColor = System.Drawing.Color.MediumBlue
        Me.GlassTypeToolStripMenuItem.Name = "GlassTypeToolStripMenuItem"
        Me.GlassTypeToolStripMenuItem.Size = New System.Drawing.Size(165, 26)
        Me.GlassTypeToolStripMenuItem.Text = "Glass Type"
        '
        'SundriesToolStripMenuItem
        '
        Me.SundriesToolStripMenuItem.BackColor = System.Drawing.Color.PowderBlue
        Me.SundriesToolStripMenuItem.ForeColor = System.Drawing.Color.MidnightBlue
        Me.SundriesToolStripMenuItem.Name = "SundriesToolStripMenuItem"
        Me.SundriesToolStripMenuItem.Size = New System.Drawing.Size(165, 26)
        Me.SundriesToolStripMenuItem.Text = "Sundries"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(162, 6)
        '
        'LocationToolStripMenuItem
        '
        Me.LocationToolStripMenuItem.BackColor = System.Drawing.Color.PowderBlue
        Me.LocationToolStripMenuItem.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LocationToolStripMenuItem.Name = "LocationToolStripMenuItem"
        Me.LocationToolStripMenuItem.Size = New System.Drawing.Size(165, 26)
        Me.LocationToolStripMenuItem.Text = "Location"
        '
        'mtsCustVal
        '
        Me.mtsCustVal.BackColor = System.Drawing.Color.PowderBlue
        Me.mtsCustVal.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.mtsCustVal.ForeColor = System.Drawing.Color.MediumBlue
        Me.mtsCustVal.Name = "mtsCustVal"
        Me.mtsCustVal.Size = New System.Drawing.Size(226, 26)
        Me.mtsCustVal.Text = "Customers by Value"
        '
        'mtsFindWT
        '
        Me.mtsFindWT.ForeColor = System.Drawing.Color.MediumBlue
        Me.mtsFindWT.Image = CType(resources.GetObject("mtsFindWT.Image"), System.Drawing.Image)
        Me.mtsFindWT.Name = "mtsFindWT"
        Me.mtsFindWT.Size = New System.Drawing.Size(118, 26)
        Me.mtsFindWT.Text = "Find record"
        '
        'tstMol
        '
        Me.tstMol.TextBox.MinimumSize = New System.Drawing.Size(132, 0)
        Me.tstMol.BackColor = System.Drawing.Color.Yellow
        Me.tstMol.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tstMol.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.tstMol.MaxLength = 10
        Me.tstMol.Name = "tstMol"
        Me.tstMol.Size = New System.Drawing.Size(132, 26)
        '
        'gbtClose
        '
        Me.gbtClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbtClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.gbtClose.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.gbtClose.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtClose.Location = New System.Drawing.Point(631, 616)
        Me.gbtClose.Margin = New System.Windows.Forms.Padding(4)
        Me.gbtClose.Name = "gbtClose"
        Me.gbtClose.Size = New System.Drawing.Size(93, 30)
        Me.gbtClose.TabIndex = 12
        Me.gbtClose.Text = "Close"
        Me.gbtClose.UseVisualStyleBackColor = True
        '
        'ttList
        '
        Me.ttList.AutoPopDelay = 5000
        Me.ttList.InitialDelay = 250
        Me.ttList.ReshowDelay = 100
        '
        'frmList
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.gbtClose
        Me.ClientSize = New System.Drawing.Size(793, 660)
        Me.Controls.Add(Me.gbtClose)
        Me.Controls.Add(Me.grpList)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " List"
        Me.grpList.ResumeLayout(False)
        Me.grpList.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpList As System.Windows.Forms.GroupBox
    Friend WithEvents PrnListView1 As DemoControls.PRNListView
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CloseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mtsMolViews As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LowStockToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TotalStockToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mtsWTViews As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WorkForCompletionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WorkForCollectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mtsFindWT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SupplierToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mtsNewRecord As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tstMol As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents mtsUsed As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mtsCustVal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mtsCurrentMol As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents mtsCurrWork As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents gbtClose As GradedButton.GradedButton
    Friend WithEvents NeededToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ttList As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListByItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MouldingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MountTypeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GlassTypeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SundriesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mtsMolID As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents XLReportToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LocationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgNeeded As System.Windows.Forms.ProgressBar
End Class
