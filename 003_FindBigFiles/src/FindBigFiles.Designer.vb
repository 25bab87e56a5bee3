<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FindBigFiles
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
        Me.btnScan = New DevComponents.DotNetBar.ButtonX()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.boxArchives = New System.Windows.Forms.CheckBox()
        Me.boxMusic = New System.Windows.Forms.CheckBox()
        Me.boxVideo = New System.Windows.Forms.CheckBox()
        Me.boxPictures = New System.Windows.Forms.CheckBox()
        Me.lbDrives = New System.Windows.Forms.ListView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lbFiles = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.pnlScan = New System.Windows.Forms.Panel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.DeleteFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancelScanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportResultsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnlSettings = New System.Windows.Forms.Panel()
        Me.btnBrowse = New DevComponents.DotNetBar.ButtonX()
        Me.txtFolder = New System.Windows.Forms.TextBox()
        Me.boxDirectory = New System.Windows.Forms.RadioButton()
        Me.boxDrive = New System.Windows.Forms.RadioButton()
        Me.cboSize = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.AnalysisWorker = New System.ComponentModel.BackgroundWorker()
        Me.Panel1.SuspendLayout()
        Me.pnlScan.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.pnlSettings.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnScan
        '
        Me.btnScan.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnScan.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnScan.BackColor = System.Drawing.Color.Transparent
        Me.btnScan.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnScan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnScan.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnScan.ImageTextSpacing = 2
        Me.btnScan.Location = New System.Drawing.Point(238, 240)
        Me.btnScan.Margin = New System.Windows.Forms.Padding(3, 6, 3, 3)
        Me.btnScan.Name = "btnScan"
        Me.btnScan.Size = New System.Drawing.Size(180, 24)
        Me.btnScan.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnScan.TabIndex = 46
        Me.btnScan.Tag = "Remove all detected files"
        Me.btnScan.Text = "Find Files"
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.boxArchives)
        Me.Panel1.Controls.Add(Me.boxMusic)
        Me.Panel1.Controls.Add(Me.boxVideo)
        Me.Panel1.Controls.Add(Me.boxPictures)
        Me.Panel1.Location = New System.Drawing.Point(222, 42)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(196, 105)
        Me.Panel1.TabIndex = 45
        '
        'boxArchives
        '
        Me.boxArchives.AutoSize = True
        Me.boxArchives.Location = New System.Drawing.Point(14, 78)
        Me.boxArchives.Name = "boxArchives"
        Me.boxArchives.Size = New System.Drawing.Size(71, 19)
        Me.boxArchives.TabIndex = 3
        Me.boxArchives.Text = "Archives"
        Me.boxArchives.UseVisualStyleBackColor = True
        '
        'boxMusic
        '
        Me.boxMusic.AutoSize = True
        Me.boxMusic.Location = New System.Drawing.Point(14, 56)
        Me.boxMusic.Name = "boxMusic"
        Me.boxMusic.Size = New System.Drawing.Size(58, 19)
        Me.boxMusic.TabIndex = 2
        Me.boxMusic.Text = "Music"
        Me.boxMusic.UseVisualStyleBackColor = True
        '
        'boxVideo
        '
        Me.boxVideo.AutoSize = True
        Me.boxVideo.Location = New System.Drawing.Point(14, 34)
        Me.boxVideo.Name = "boxVideo"
        Me.boxVideo.Size = New System.Drawing.Size(61, 19)
        Me.boxVideo.TabIndex = 1
        Me.boxVideo.Text = "Videos"
        Me.boxVideo.UseVisualStyleBackColor = True
        '
        'boxPictures
        '
        Me.boxPictures.AutoSize = True
        Me.boxPictures.Location = New System.Drawing.Point(14, 12)
        Me.boxPictures.Name = "boxPictures"
        Me.boxPictures.Size = New System.Drawing.Size(68, 19)
        Me.boxPictures.TabIndex = 0
        Me.boxPictures.Text = "Pictures"
        Me.boxPictures.UseVisualStyleBackColor = True
        '
        'lbDrives
        '
        Me.lbDrives.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lbDrives.BackColor = System.Drawing.Color.White
        Me.lbDrives.CheckBoxes = True
        Me.lbDrives.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDrives.ForeColor = System.Drawing.Color.Black
        Me.lbDrives.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lbDrives.HideSelection = False
        Me.lbDrives.LargeImageList = Me.ImageList1
        Me.lbDrives.Location = New System.Drawing.Point(20, 41)
        Me.lbDrives.MultiSelect = False
        Me.lbDrives.Name = "lbDrives"
        Me.lbDrives.Size = New System.Drawing.Size(196, 105)
        Me.lbDrives.SmallImageList = Me.ImageList1
        Me.lbDrives.TabIndex = 16
        Me.lbDrives.UseCompatibleStateImageBehavior = False
        Me.lbDrives.View = System.Windows.Forms.View.Details
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'lbFiles
        '
        Me.lbFiles.BackColor = System.Drawing.Color.White
        Me.lbFiles.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbFiles.CheckBoxes = True
        Me.lbFiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.lbFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbFiles.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFiles.ForeColor = System.Drawing.Color.Black
        Me.lbFiles.FullRowSelect = True
        Me.lbFiles.GridLines = True
        Me.lbFiles.HideSelection = False
        Me.lbFiles.Location = New System.Drawing.Point(0, 24)
        Me.lbFiles.Name = "lbFiles"
        Me.lbFiles.Size = New System.Drawing.Size(381, 260)
        Me.lbFiles.TabIndex = 19
        Me.lbFiles.UseCompatibleStateImageBehavior = False
        Me.lbFiles.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Name"
        Me.ColumnHeader1.Width = 75
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Path"
        Me.ColumnHeader2.Width = 134
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Size"
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Category"
        Me.ColumnHeader4.Width = 61
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Last Modified"
        Me.ColumnHeader5.Width = 91
        '
        'pnlScan
        '
        Me.pnlScan.Controls.Add(Me.lbFiles)
        Me.pnlScan.Controls.Add(Me.MenuStrip1)
        Me.pnlScan.Location = New System.Drawing.Point(451, 0)
        Me.pnlScan.Name = "pnlScan"
        Me.pnlScan.Size = New System.Drawing.Size(381, 284)
        Me.pnlScan.TabIndex = 47
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteFileToolStripMenuItem, Me.CancelScanToolStripMenuItem, Me.ExportResultsToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(381, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'DeleteFileToolStripMenuItem
        '
        Me.DeleteFileToolStripMenuItem.Enabled = False
        Me.DeleteFileToolStripMenuItem.Name = "DeleteFileToolStripMenuItem"
        Me.DeleteFileToolStripMenuItem.Size = New System.Drawing.Size(73, 20)
        Me.DeleteFileToolStripMenuItem.Text = "Delete File"
        '
        'CancelScanToolStripMenuItem
        '
        Me.CancelScanToolStripMenuItem.Name = "CancelScanToolStripMenuItem"
        Me.CancelScanToolStripMenuItem.Size = New System.Drawing.Size(83, 20)
        Me.CancelScanToolStripMenuItem.Text = "Cancel Scan"
        '
        'ExportResultsToolStripMenuItem
        '
        Me.ExportResultsToolStripMenuItem.Enabled = False
        Me.ExportResultsToolStripMenuItem.Name = "ExportResultsToolStripMenuItem"
        Me.ExportResultsToolStripMenuItem.Size = New System.Drawing.Size(92, 20)
        Me.ExportResultsToolStripMenuItem.Text = "Export Results"
        '
        'pnlSettings
        '
        Me.pnlSettings.Controls.Add(Me.btnBrowse)
        Me.pnlSettings.Controls.Add(Me.txtFolder)
        Me.pnlSettings.Controls.Add(Me.boxDirectory)
        Me.pnlSettings.Controls.Add(Me.boxDrive)
        Me.pnlSettings.Controls.Add(Me.cboSize)
        Me.pnlSettings.Controls.Add(Me.Label2)
        Me.pnlSettings.Controls.Add(Me.btnScan)
        Me.pnlSettings.Controls.Add(Me.lbDrives)
        Me.pnlSettings.Controls.Add(Me.Panel1)
        Me.pnlSettings.Location = New System.Drawing.Point(1, 0)
        Me.pnlSettings.Name = "pnlSettings"
        Me.pnlSettings.Size = New System.Drawing.Size(444, 284)
        Me.pnlSettings.TabIndex = 48
        '
        'btnBrowse
        '
        Me.btnBrowse.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnBrowse.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnBrowse.BackColor = System.Drawing.Color.Transparent
        Me.btnBrowse.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnBrowse.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBrowse.Enabled = False
        Me.btnBrowse.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBrowse.ImageTextSpacing = 2
        Me.btnBrowse.Location = New System.Drawing.Point(340, 178)
        Me.btnBrowse.Margin = New System.Windows.Forms.Padding(3, 6, 3, 3)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(78, 24)
        Me.btnBrowse.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnBrowse.TabIndex = 53
        Me.btnBrowse.Tag = "Remove all detected files"
        Me.btnBrowse.Text = "Browse..."
        '
        'txtFolder
        '
        Me.txtFolder.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtFolder.Enabled = False
        Me.txtFolder.Location = New System.Drawing.Point(20, 179)
        Me.txtFolder.Name = "txtFolder"
        Me.txtFolder.Size = New System.Drawing.Size(314, 23)
        Me.txtFolder.TabIndex = 52
        '
        'boxDirectory
        '
        Me.boxDirectory.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.boxDirectory.AutoSize = True
        Me.boxDirectory.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxDirectory.Location = New System.Drawing.Point(20, 157)
        Me.boxDirectory.Name = "boxDirectory"
        Me.boxDirectory.Size = New System.Drawing.Size(109, 21)
        Me.boxDirectory.TabIndex = 51
        Me.boxDirectory.Text = "Folder to scan"
        Me.boxDirectory.UseVisualStyleBackColor = True
        '
        'boxDrive
        '
        Me.boxDrive.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.boxDrive.AutoSize = True
        Me.boxDrive.Checked = True
        Me.boxDrive.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxDrive.Location = New System.Drawing.Point(20, 20)
        Me.boxDrive.Name = "boxDrive"
        Me.boxDrive.Size = New System.Drawing.Size(116, 21)
        Me.boxDrive.TabIndex = 50
        Me.boxDrive.TabStop = True
        Me.boxDrive.Text = "Drive(s) to scan"
        Me.boxDrive.UseVisualStyleBackColor = True
        '
        'cboSize
        '
        Me.cboSize.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cboSize.FormattingEnabled = True
        Me.cboSize.Items.AddRange(New Object() {"> 50 MiB", "> 100 MiB", "> 512 MiB", "> 1024 MiB", ""})
        Me.cboSize.Location = New System.Drawing.Point(20, 240)
        Me.cboSize.Name = "cboSize"
        Me.cboSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSize.Size = New System.Drawing.Size(196, 23)
        Me.cboSize.TabIndex = 49
        Me.cboSize.Text = "> 100 MiB"
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(222, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 17)
        Me.Label2.TabIndex = 48
        Me.Label2.Text = "Files to find"
        '
        'AnalysisWorker
        '
        '
        'FindBigFiles
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(844, 303)
        Me.Controls.Add(Me.pnlSettings)
        Me.Controls.Add(Me.pnlScan)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "FindBigFiles"
        Me.Text = "FindBigFiles"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlScan.ResumeLayout(False)
        Me.pnlScan.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.pnlSettings.ResumeLayout(False)
        Me.pnlSettings.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lbFiles As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents lbDrives As ListView
    Friend WithEvents btnScan As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Panel1 As Panel
    Friend WithEvents pnlScan As Panel
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents DeleteFileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CancelScanToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExportResultsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents pnlSettings As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents boxArchives As CheckBox
    Friend WithEvents boxMusic As CheckBox
    Friend WithEvents boxVideo As CheckBox
    Friend WithEvents boxPictures As CheckBox
    Friend WithEvents cboSize As ComboBox
    Friend WithEvents AnalysisWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents btnBrowse As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtFolder As TextBox
    Friend WithEvents boxDirectory As RadioButton
    Friend WithEvents boxDrive As RadioButton
End Class
