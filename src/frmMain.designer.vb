<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.chkEnableStatus = New System.Windows.Forms.CheckBox
        Me.cmdExit = New System.Windows.Forms.Button
        Me.frameStatus = New System.Windows.Forms.GroupBox
        Me.txtStatus = New System.Windows.Forms.TextBox
        Me.niTrayIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.cmsTrayPopup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mitTrayOpenApp = New System.Windows.Forms.ToolStripMenuItem
        Me.mitTrayConfig = New System.Windows.Forms.ToolStripMenuItem
        Me.mitTrayAppPath = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.mitTrayAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.mitTrayExit = New System.Windows.Forms.ToolStripMenuItem
        Me.Image1 = New System.Windows.Forms.PictureBox
        Me.mitShowAppPath = New System.Windows.Forms.ToolStripMenuItem
        Me.mitConfig = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.cmdClear = New System.Windows.Forms.Button
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.msMenu = New System.Windows.Forms.MenuStrip
        Me.chkDebug = New System.Windows.Forms.CheckBox
        Me.frameStatus.SuspendLayout()
        Me.cmsTrayPopup.SuspendLayout()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.msMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(227, 6)
        '
        'chkEnableStatus
        '
        Me.chkEnableStatus.Checked = True
        Me.chkEnableStatus.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEnableStatus.Location = New System.Drawing.Point(16, 174)
        Me.chkEnableStatus.Name = "chkEnableStatus"
        Me.chkEnableStatus.Size = New System.Drawing.Size(98, 19)
        Me.chkEnableStatus.TabIndex = 32
        Me.chkEnableStatus.Text = "Enable Status"
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Location = New System.Drawing.Point(159, 125)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(121, 33)
        Me.cmdExit.TabIndex = 28
        Me.cmdExit.Text = "&Exit"
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'frameStatus
        '
        Me.frameStatus.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frameStatus.BackColor = System.Drawing.Color.White
        Me.frameStatus.Controls.Add(Me.txtStatus)
        Me.frameStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frameStatus.Location = New System.Drawing.Point(12, 199)
        Me.frameStatus.Name = "frameStatus"
        Me.frameStatus.Padding = New System.Windows.Forms.Padding(0)
        Me.frameStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frameStatus.Size = New System.Drawing.Size(707, 227)
        Me.frameStatus.TabIndex = 29
        Me.frameStatus.TabStop = False
        Me.frameStatus.Text = "Status"
        '
        'txtStatus
        '
        Me.txtStatus.AcceptsReturn = True
        Me.txtStatus.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtStatus.BackColor = System.Drawing.SystemColors.Window
        Me.txtStatus.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtStatus.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtStatus.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtStatus.Location = New System.Drawing.Point(3, 16)
        Me.txtStatus.MaxLength = 0
        Me.txtStatus.Multiline = True
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.ReadOnly = True
        Me.txtStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStatus.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtStatus.Size = New System.Drawing.Size(701, 208)
        Me.txtStatus.TabIndex = 12
        '
        'niTrayIcon
        '
        Me.niTrayIcon.ContextMenuStrip = Me.cmsTrayPopup
        Me.niTrayIcon.Icon = CType(resources.GetObject("niTrayIcon.Icon"), System.Drawing.Icon)
        Me.niTrayIcon.Text = "Fabrikam Magtek Excella Wedge Utility"
        Me.niTrayIcon.Visible = True
        '
        'cmsTrayPopup
        '
        Me.cmsTrayPopup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mitTrayOpenApp, Me.mitTrayConfig, Me.mitTrayAppPath, Me.ToolStripSeparator2, Me.mitTrayAbout, Me.ToolStripSeparator3, Me.mitTrayExit})
        Me.cmsTrayPopup.Name = "ctxmneSystemTrayIcon"
        Me.cmsTrayPopup.Size = New System.Drawing.Size(231, 126)
        '
        'mitTrayOpenApp
        '
        Me.mitTrayOpenApp.Name = "mitTrayOpenApp"
        Me.mitTrayOpenApp.Size = New System.Drawing.Size(230, 22)
        Me.mitTrayOpenApp.Text = "Open"
        '
        'mitTrayConfig
        '
        Me.mitTrayConfig.Name = "mitTrayConfig"
        Me.mitTrayConfig.Size = New System.Drawing.Size(230, 22)
        Me.mitTrayConfig.Text = "Format Configurations"
        '
        'mitTrayAppPath
        '
        Me.mitTrayAppPath.Name = "mitTrayAppPath"
        Me.mitTrayAppPath.Size = New System.Drawing.Size(230, 22)
        Me.mitTrayAppPath.Text = "Show Application Folder Path"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(227, 6)
        '
        'mitTrayAbout
        '
        Me.mitTrayAbout.Name = "mitTrayAbout"
        Me.mitTrayAbout.Size = New System.Drawing.Size(230, 22)
        Me.mitTrayAbout.Text = "About"
        '
        'mitTrayExit
        '
        Me.mitTrayExit.Name = "mitTrayExit"
        Me.mitTrayExit.Size = New System.Drawing.Size(230, 22)
        Me.mitTrayExit.Text = "Exit"
        '
        'Image1
        '
        Me.Image1.BackgroundImage = CType(resources.GetObject("Image1.BackgroundImage"), System.Drawing.Image)
        Me.Image1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Location = New System.Drawing.Point(16, 37)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(264, 50)
        Me.Image1.TabIndex = 30
        Me.Image1.TabStop = False
        '
        'mitShowAppPath
        '
        Me.mitShowAppPath.Name = "mitShowAppPath"
        Me.mitShowAppPath.Size = New System.Drawing.Size(230, 22)
        Me.mitShowAppPath.Text = "Show Application Folder Path"
        '
        'mitConfig
        '
        Me.mitConfig.Name = "mitConfig"
        Me.mitConfig.Size = New System.Drawing.Size(230, 22)
        Me.mitConfig.Text = "Format Configurations"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mitConfig, Me.mitShowAppPath, Me.ToolStripSeparator1, Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "&File"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(227, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(230, 22)
        Me.mnuExit.Text = "E&xit"
        '
        'cmdClear
        '
        Me.cmdClear.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClear.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClear.Location = New System.Drawing.Point(16, 125)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClear.Size = New System.Drawing.Size(121, 33)
        Me.cmdClear.TabIndex = 27
        Me.cmdClear.Text = "&Clear"
        Me.cmdClear.UseVisualStyleBackColor = True
        '
        'mnuAbout
        '
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.mnuAbout.Size = New System.Drawing.Size(152, 22)
        Me.mnuAbout.Text = "&About..."
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAbout})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelp.Text = "&Help"
        '
        'msMenu
        '
        Me.msMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuHelp})
        Me.msMenu.Location = New System.Drawing.Point(0, 0)
        Me.msMenu.Name = "msMenu"
        Me.msMenu.Size = New System.Drawing.Size(731, 24)
        Me.msMenu.TabIndex = 31
        '
        'chkDebug
        '
        Me.chkDebug.Location = New System.Drawing.Point(159, 174)
        Me.chkDebug.Name = "chkDebug"
        Me.chkDebug.Size = New System.Drawing.Size(98, 19)
        Me.chkDebug.TabIndex = 33
        Me.chkDebug.Text = "Debug"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(731, 438)
        Me.Controls.Add(Me.chkDebug)
        Me.Controls.Add(Me.chkEnableStatus)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.frameStatus)
        Me.Controls.Add(Me.Image1)
        Me.Controls.Add(Me.cmdClear)
        Me.Controls.Add(Me.msMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 42)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fabrikam Magtek Excella Wedge Utility"
        Me.frameStatus.ResumeLayout(False)
        Me.frameStatus.PerformLayout()
        Me.cmsTrayPopup.ResumeLayout(False)
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.msMenu.ResumeLayout(False)
        Me.msMenu.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents chkEnableStatus As System.Windows.Forms.CheckBox
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents frameStatus As System.Windows.Forms.GroupBox
    Public WithEvents txtStatus As System.Windows.Forms.TextBox
    Friend WithEvents niTrayIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents cmsTrayPopup As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mitTrayOpenApp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mitTrayConfig As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mitTrayAppPath As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mitTrayAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mitTrayExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Image1 As System.Windows.Forms.PictureBox
    Friend WithEvents mitShowAppPath As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mitConfig As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents cmdClear As System.Windows.Forms.Button
    Public WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents msMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents chkDebug As System.Windows.Forms.CheckBox
End Class
