<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MDIParent1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MDIParent1))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveLoginDetailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.HttpListenerTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.GrammerSettingsTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.OtherTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoginURLTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.SecuritySettingsTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegisterToolMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnregisterToolMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutUsTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenu = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tabspace = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.tabWebAutomation = New System.Windows.Forms.TabControl()
        Me.TabDishtv = New System.Windows.Forms.TabPage()
        Me.wbSunDirect = New System.Windows.Forms.WebBrowser()
        Me.rtbLog = New System.Windows.Forms.RichTextBox()
        Me.btnStartTool = New System.Windows.Forms.ToolStripButton()
        Me.btnStopTool = New System.Windows.Forms.ToolStripButton()
        Me.btnClearLogTool = New System.Windows.Forms.ToolStripButton()
        Me.btnRefreshTool = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.RefreshToolTataSky = New System.Windows.Forms.ToolStripButton()
        Me.RefreshToolVideocon = New System.Windows.Forms.ToolStripButton()
        Me.RefreshDishTv = New System.Windows.Forms.ToolStripButton()
        Me.MenuStrip.SuspendLayout()
        Me.ToolStripMenu.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.tabWebAutomation.SuspendLayout()
        Me.TabDishtv.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.MnuSettings, Me.RegisterToolMenu, Me.UnregisterToolMenu, Me.AboutUsTool, Me.ExitToolMenu})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(632, 24)
        Me.MenuStrip.TabIndex = 5
        Me.MenuStrip.Text = "MenuStrip"
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveLoginDetailToolStripMenuItem, Me.ExitTool})
        Me.FileMenu.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.Size = New System.Drawing.Size(38, 20)
        Me.FileMenu.Text = "&File"
        '
        'SaveLoginDetailToolStripMenuItem
        '
        Me.SaveLoginDetailToolStripMenuItem.Name = "SaveLoginDetailToolStripMenuItem"
        Me.SaveLoginDetailToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.SaveLoginDetailToolStripMenuItem.Text = "Save Login Detail"
        '
        'ExitTool
        '
        Me.ExitTool.Name = "ExitTool"
        Me.ExitTool.Size = New System.Drawing.Size(170, 22)
        Me.ExitTool.Text = "E&xit"
        '
        'MnuSettings
        '
        Me.MnuSettings.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HttpListenerTool, Me.GrammerSettingsTool, Me.LoginURLTool, Me.SecuritySettingsTool, Me.OtherTool})
        Me.MnuSettings.Name = "MnuSettings"
        Me.MnuSettings.Size = New System.Drawing.Size(65, 20)
        Me.MnuSettings.Text = "&Settings"
        '
        'HttpListenerTool
        '
        Me.HttpListenerTool.Name = "HttpListenerTool"
        Me.HttpListenerTool.Size = New System.Drawing.Size(180, 22)
        Me.HttpListenerTool.Text = "&HttpListener"
        '
        'GrammerSettingsTool
        '
        Me.GrammerSettingsTool.Name = "GrammerSettingsTool"
        Me.GrammerSettingsTool.Size = New System.Drawing.Size(180, 22)
        Me.GrammerSettingsTool.Text = "Grammer Settings "
        '
        'OtherTool
        '
        Me.OtherTool.Name = "OtherTool"
        Me.OtherTool.Size = New System.Drawing.Size(180, 22)
        Me.OtherTool.Text = "&Other"
        '
        'LoginURLTool
        '
        Me.LoginURLTool.Name = "LoginURLTool"
        Me.LoginURLTool.Size = New System.Drawing.Size(180, 22)
        Me.LoginURLTool.Text = "Login URL"
        '
        'SecuritySettingsTool
        '
        Me.SecuritySettingsTool.Name = "SecuritySettingsTool"
        Me.SecuritySettingsTool.Size = New System.Drawing.Size(180, 22)
        Me.SecuritySettingsTool.Text = "Security Settings"
        '
        'RegisterToolMenu
        '
        Me.RegisterToolMenu.Name = "RegisterToolMenu"
        Me.RegisterToolMenu.Size = New System.Drawing.Size(66, 20)
        Me.RegisterToolMenu.Text = "&Register"
        '
        'UnregisterToolMenu
        '
        Me.UnregisterToolMenu.Name = "UnregisterToolMenu"
        Me.UnregisterToolMenu.Size = New System.Drawing.Size(79, 20)
        Me.UnregisterToolMenu.Text = "&Unregister"
        '
        'AboutUsTool
        '
        Me.AboutUsTool.Name = "AboutUsTool"
        Me.AboutUsTool.Size = New System.Drawing.Size(70, 20)
        Me.AboutUsTool.Text = "&About Us"
        '
        'ExitToolMenu
        '
        Me.ExitToolMenu.Name = "ExitToolMenu"
        Me.ExitToolMenu.Size = New System.Drawing.Size(40, 20)
        Me.ExitToolMenu.Text = "Exit"
        '
        'ToolStripMenu
        '
        Me.ToolStripMenu.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnStartTool, Me.ToolStripSeparator1, Me.btnStopTool, Me.ToolStripSeparator2, Me.btnClearLogTool, Me.ToolStripSeparator5, Me.tabspace, Me.ToolStripSeparator3, Me.btnRefreshTool, Me.ToolStripSeparator4, Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3, Me.RefreshToolTataSky, Me.RefreshToolVideocon, Me.RefreshDishTv})
        Me.ToolStripMenu.Location = New System.Drawing.Point(0, 24)
        Me.ToolStripMenu.Name = "ToolStripMenu"
        Me.ToolStripMenu.Size = New System.Drawing.Size(632, 25)
        Me.ToolStripMenu.TabIndex = 6
        Me.ToolStripMenu.Text = "ToolStrip"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'tabspace
        '
        Me.tabspace.Name = "tabspace"
        Me.tabspace.Size = New System.Drawing.Size(13, 22)
        Me.tabspace.Text = "  "
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 431)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(632, 22)
        Me.StatusStrip.TabIndex = 7
        Me.StatusStrip.Text = "StatusStrip"
        '
        'ToolStripStatusLabel
        '
        Me.ToolStripStatusLabel.ForeColor = System.Drawing.Color.Navy
        Me.ToolStripStatusLabel.Name = "ToolStripStatusLabel"
        Me.ToolStripStatusLabel.Size = New System.Drawing.Size(39, 17)
        Me.ToolStripStatusLabel.Text = "Status"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 49)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.tabWebAutomation)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.rtbLog)
        Me.SplitContainer1.Size = New System.Drawing.Size(632, 382)
        Me.SplitContainer1.SplitterDistance = 297
        Me.SplitContainer1.TabIndex = 11
        '
        'tabWebAutomation
        '
        Me.tabWebAutomation.Controls.Add(Me.TabDishtv)
        Me.tabWebAutomation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabWebAutomation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabWebAutomation.Location = New System.Drawing.Point(0, 0)
        Me.tabWebAutomation.Name = "tabWebAutomation"
        Me.tabWebAutomation.SelectedIndex = 0
        Me.tabWebAutomation.Size = New System.Drawing.Size(632, 297)
        Me.tabWebAutomation.TabIndex = 10
        '
        'TabDishtv
        '
        Me.TabDishtv.Controls.Add(Me.wbSunDirect)
        Me.TabDishtv.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TabDishtv.Location = New System.Drawing.Point(4, 24)
        Me.TabDishtv.Name = "TabDishtv"
        Me.TabDishtv.Padding = New System.Windows.Forms.Padding(3)
        Me.TabDishtv.Size = New System.Drawing.Size(624, 269)
        Me.TabDishtv.TabIndex = 0
        Me.TabDishtv.Text = "SunDirect"
        Me.TabDishtv.UseVisualStyleBackColor = True
        '
        'wbSunDirect
        '
        Me.wbSunDirect.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wbSunDirect.Location = New System.Drawing.Point(3, 3)
        Me.wbSunDirect.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbSunDirect.Name = "wbSunDirect"
        Me.wbSunDirect.Size = New System.Drawing.Size(618, 263)
        Me.wbSunDirect.TabIndex = 2
        '
        'rtbLog
        '
        Me.rtbLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbLog.Location = New System.Drawing.Point(0, 0)
        Me.rtbLog.Name = "rtbLog"
        Me.rtbLog.Size = New System.Drawing.Size(632, 81)
        Me.rtbLog.TabIndex = 0
        Me.rtbLog.Text = ""
        '
        'btnStartTool
        '
        Me.btnStartTool.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnStartTool.Image = My.Resources.Resources.start
        Me.btnStartTool.ImageTransparentColor = System.Drawing.Color.Black
        Me.btnStartTool.Name = "btnStartTool"
        Me.btnStartTool.Size = New System.Drawing.Size(23, 22)
        Me.btnStartTool.Text = "Start"
        '
        'btnStopTool
        '
        Me.btnStopTool.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnStopTool.Image = My.Resources.Resources._stop
        Me.btnStopTool.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnStopTool.Name = "btnStopTool"
        Me.btnStopTool.Size = New System.Drawing.Size(23, 22)
        Me.btnStopTool.Text = "Stop"
        '
        'btnClearLogTool
        '
        Me.btnClearLogTool.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnClearLogTool.Image = My.Resources.Resources.Clear
        Me.btnClearLogTool.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClearLogTool.Name = "btnClearLogTool"
        Me.btnClearLogTool.Size = New System.Drawing.Size(23, 22)
        Me.btnClearLogTool.Text = "Clear Log"
        '
        'btnRefreshTool
        '
        Me.btnRefreshTool.Image = My.Resources.Resources.refresh
        Me.btnRefreshTool.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefreshTool.Name = "btnRefreshTool"
        Me.btnRefreshTool.Size = New System.Drawing.Size(41, 22)
        Me.btnRefreshTool.Text = "All"
        Me.btnRefreshTool.Visible = False
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(65, 22)
        Me.ToolStripButton1.Text = "FillTata"
        Me.ToolStripButton1.Visible = False
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(83, 22)
        Me.ToolStripButton2.Text = "FillVdocon"
        Me.ToolStripButton2.Visible = False
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Image = My.Resources.Resources.Keyword
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripButton3.Text = "Fill SunDirect"
        '
        'RefreshToolTataSky
        '
        Me.RefreshToolTataSky.Image = My.Resources.Resources.refresh
        Me.RefreshToolTataSky.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RefreshToolTataSky.Name = "RefreshToolTataSky"
        Me.RefreshToolTataSky.Size = New System.Drawing.Size(67, 22)
        Me.RefreshToolTataSky.Text = "Tatasky"
        Me.RefreshToolTataSky.Visible = False
        '
        'RefreshToolVideocon
        '
        Me.RefreshToolVideocon.Image = My.Resources.Resources.refresh
        Me.RefreshToolVideocon.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RefreshToolVideocon.Name = "RefreshToolVideocon"
        Me.RefreshToolVideocon.Size = New System.Drawing.Size(77, 22)
        Me.RefreshToolVideocon.Text = "Videocon"
        Me.RefreshToolVideocon.Visible = False
        '
        'RefreshDishTv
        '
        Me.RefreshDishTv.Image = My.Resources.Resources.refresh
        Me.RefreshDishTv.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RefreshDishTv.Name = "RefreshDishTv"
        Me.RefreshDishTv.Size = New System.Drawing.Size(120, 22)
        Me.RefreshDishTv.Text = "Refresh SunDirect"
        '
        'MDIParent1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(632, 453)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.ToolStripMenu)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.StatusStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "MDIParent1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Brasatix Web Automation SunDirect"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ToolStripMenu.ResumeLayout(False)
        Me.ToolStripMenu.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.tabWebAutomation.ResumeLayout(False)
        Me.TabDishtv.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents btnStartTool As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripMenu As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents MnuSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HttpListenerTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OtherTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnStopTool As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnRefreshTool As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tabspace As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents rtbLog As System.Windows.Forms.RichTextBox
    Friend WithEvents btnClearLogTool As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents tabWebAutomation As System.Windows.Forms.TabControl
    Friend WithEvents RegisterToolMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnregisterToolMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutUsTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshToolTataSky As System.Windows.Forms.ToolStripButton
    Friend WithEvents RefreshToolVideocon As System.Windows.Forms.ToolStripButton
    Friend WithEvents RefreshDishTv As System.Windows.Forms.ToolStripButton
    Friend WithEvents GrammerSettingsTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabDishtv As System.Windows.Forms.TabPage
    Public WithEvents wbSunDirect As System.Windows.Forms.WebBrowser
    Friend WithEvents SaveLoginDetailToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoginURLTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SecuritySettingsTool As System.Windows.Forms.ToolStripMenuItem

End Class
