<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RegistryCleaner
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RegistryCleaner))
        Me.SuperTabControlPanel15 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.lbRegistry = New System.Windows.Forms.ListView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.btnScanRegistry = New DevComponents.DotNetBar.ButtonX()
        Me.btnDeleteRegKeys = New DevComponents.DotNetBar.ButtonX()
        Me.txtRegistryDescription = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.mnuRegistry = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuDeleteItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExcludeItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SuperTabControlPanel15.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.mnuRegistry.SuspendLayout()
        Me.SuspendLayout()
        '
        'SuperTabControlPanel15
        '
        Me.SuperTabControlPanel15.Controls.Add(Me.lbRegistry)
        Me.SuperTabControlPanel15.Controls.Add(Me.Panel2)
        Me.SuperTabControlPanel15.Controls.Add(Me.txtRegistryDescription)
        Me.SuperTabControlPanel15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel15.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel15.Name = "SuperTabControlPanel15"
        Me.SuperTabControlPanel15.Size = New System.Drawing.Size(603, 315)
        Me.SuperTabControlPanel15.TabIndex = 1
        '
        'lbRegistry
        '
        Me.lbRegistry.BackColor = System.Drawing.Color.White
        Me.lbRegistry.ContextMenuStrip = Me.mnuRegistry
        Me.lbRegistry.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbRegistry.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRegistry.ForeColor = System.Drawing.Color.Black
        Me.lbRegistry.FullRowSelect = True
        Me.lbRegistry.GridLines = True
        Me.lbRegistry.HideSelection = False
        Me.lbRegistry.Location = New System.Drawing.Point(0, 38)
        Me.lbRegistry.Name = "lbRegistry"
        Me.lbRegistry.Size = New System.Drawing.Size(603, 250)
        Me.lbRegistry.TabIndex = 52
        Me.lbRegistry.UseCompatibleStateImageBehavior = False
        Me.lbRegistry.View = System.Windows.Forms.View.Details
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.SplitContainer2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 288)
        Me.Panel2.MaximumSize = New System.Drawing.Size(0, 27)
        Me.Panel2.MinimumSize = New System.Drawing.Size(0, 27)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Panel2.Size = New System.Drawing.Size(603, 27)
        Me.Panel2.TabIndex = 4
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.IsSplitterFixed = True
        Me.SplitContainer2.Location = New System.Drawing.Point(2, 3)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.btnScanRegistry)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.btnDeleteRegKeys)
        Me.SplitContainer2.Size = New System.Drawing.Size(599, 21)
        Me.SplitContainer2.SplitterDistance = 298
        Me.SplitContainer2.TabIndex = 23
        '
        'btnScanRegistry
        '
        Me.btnScanRegistry.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnScanRegistry.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnScanRegistry.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnScanRegistry.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnScanRegistry.ImageTextSpacing = 2
        Me.btnScanRegistry.Location = New System.Drawing.Point(0, 0)
        Me.btnScanRegistry.Name = "btnScanRegistry"
        Me.btnScanRegistry.Size = New System.Drawing.Size(298, 21)
        Me.btnScanRegistry.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnScanRegistry.TabIndex = 17
        Me.btnScanRegistry.Text = "Scan Registry"
        '
        'btnDeleteRegKeys
        '
        Me.btnDeleteRegKeys.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnDeleteRegKeys.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnDeleteRegKeys.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDeleteRegKeys.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnDeleteRegKeys.Enabled = False
        Me.btnDeleteRegKeys.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteRegKeys.ImageTextSpacing = 2
        Me.btnDeleteRegKeys.Location = New System.Drawing.Point(0, 0)
        Me.btnDeleteRegKeys.Name = "btnDeleteRegKeys"
        Me.btnDeleteRegKeys.Size = New System.Drawing.Size(297, 21)
        Me.btnDeleteRegKeys.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnDeleteRegKeys.TabIndex = 20
        Me.btnDeleteRegKeys.Text = "Delete Everything"
        '
        'txtRegistryDescription
        '
        Me.txtRegistryDescription.BackColor = System.Drawing.Color.White
        Me.txtRegistryDescription.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txtRegistryDescription.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtRegistryDescription.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRegistryDescription.Location = New System.Drawing.Point(0, 0)
        Me.txtRegistryDescription.Multiline = True
        Me.txtRegistryDescription.Name = "txtRegistryDescription"
        Me.txtRegistryDescription.ReadOnly = True
        Me.txtRegistryDescription.Size = New System.Drawing.Size(603, 38)
        Me.txtRegistryDescription.TabIndex = 5
        Me.txtRegistryDescription.Text = resources.GetString("txtRegistryDescription.Text")
        '
        'mnuRegistry
        '
        Me.mnuRegistry.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDeleteItem, Me.mnuExcludeItem})
        Me.mnuRegistry.Name = "mnuRegistry"
        Me.mnuRegistry.Size = New System.Drawing.Size(142, 48)
        Me.mnuRegistry.Text = "Delete this item"
        '
        'mnuDeleteItem
        '
        Me.mnuDeleteItem.Name = "mnuDeleteItem"
        Me.mnuDeleteItem.Size = New System.Drawing.Size(152, 22)
        Me.mnuDeleteItem.Text = "Delete Item"
        '
        'mnuExcludeItem
        '
        Me.mnuExcludeItem.Name = "mnuExcludeItem"
        Me.mnuExcludeItem.Size = New System.Drawing.Size(152, 22)
        Me.mnuExcludeItem.Text = "Exclude Item"
        '
        'RegistryCleaner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(603, 315)
        Me.Controls.Add(Me.SuperTabControlPanel15)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "RegistryCleaner"
        Me.Text = "RegistryCleaner"
        Me.SuperTabControlPanel15.ResumeLayout(False)
        Me.SuperTabControlPanel15.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.mnuRegistry.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SuperTabControlPanel15 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents lbRegistry As System.Windows.Forms.ListView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtRegistryDescription As System.Windows.Forms.TextBox
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents btnScanRegistry As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnDeleteRegKeys As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents mnuRegistry As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuDeleteItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExcludeItem As System.Windows.Forms.ToolStripMenuItem

End Class
