<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgSetup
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dlgFile = New System.Windows.Forms.OpenFileDialog()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtFileName = New System.Windows.Forms.TextBox()
        Me.btnCancelApplication = New System.Windows.Forms.Button()
        Me.btnSaveApplication = New System.Windows.Forms.Button()
        Me.btnDeleteApplication = New System.Windows.Forms.Button()
        Me.lblApplicationTitle = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtParameters = New System.Windows.Forms.TextBox()
        Me.txtMustBeRunning = New System.Windows.Forms.TextBox()
        Me.txtMustNotBeRunning = New System.Windows.Forms.TextBox()
        Me.txtWorkingDirectory = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnBrowseFile = New System.Windows.Forms.Button()
        Me.btnBrowseDirectory = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dlgFolder = New System.Windows.Forms.FolderBrowserDialog()
        Me.pnlSetup = New System.Windows.Forms.Panel()
        Me.chkStartMinimized = New System.Windows.Forms.CheckBox()
        Me.lstApps = New System.Windows.Forms.ListBox()
        Me.btnSortApplications = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.pgApplications = New System.Windows.Forms.TabPage()
        Me.pgProgram = New System.Windows.Forms.TabPage()
        Me.pnlDisplaySettings = New System.Windows.Forms.Panel()
        Me.chkCheckVersion = New System.Windows.Forms.CheckBox()
        Me.lblGeneralSettings = New System.Windows.Forms.Label()
        Me.lblMaxApps = New System.Windows.Forms.Label()
        Me.chkAlwaysOnTop = New System.Windows.Forms.CheckBox()
        Me.udMaxApps = New System.Windows.Forms.NumericUpDown()
        Me.pnlDisplaySize = New System.Windows.Forms.Panel()
        Me.rbDisplaySize2 = New System.Windows.Forms.RadioButton()
        Me.rbDisplaySize1 = New System.Windows.Forms.RadioButton()
        Me.rbDisplaySize0 = New System.Windows.Forms.RadioButton()
        Me.lblDisplaySize = New System.Windows.Forms.Label()
        Me.pnlLarge = New System.Windows.Forms.Panel()
        Me.pnlLargeApp = New System.Windows.Forms.Panel()
        Me.pnlMedium = New System.Windows.Forms.Panel()
        Me.pnlMediumApp = New System.Windows.Forms.Panel()
        Me.pnlSmall = New System.Windows.Forms.Panel()
        Me.pnlSmallApp = New System.Windows.Forms.Panel()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.pnlSetup.SuspendLayout()
        Me.tabMain.SuspendLayout()
        Me.pgApplications.SuspendLayout()
        Me.pgProgram.SuspendLayout()
        Me.pnlDisplaySettings.SuspendLayout()
        CType(Me.udMaxApps, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDisplaySize.SuspendLayout()
        Me.pnlLarge.SuspendLayout()
        Me.pnlMedium.SuspendLayout()
        Me.pnlSmall.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(178, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Application Path && File Name"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dlgFile
        '
        Me.dlgFile.FileName = "OpenFileDialog1"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(383, 55)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(154, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Must Already Be Running"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(383, 165)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(131, 16)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Must Not Be Running"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFileName
        '
        Me.txtFileName.Location = New System.Drawing.Point(17, 74)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.Size = New System.Drawing.Size(258, 22)
        Me.txtFileName.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtFileName, "Enter full path & name of application.")
        '
        'btnCancelApplication
        '
        Me.btnCancelApplication.Location = New System.Drawing.Point(142, 222)
        Me.btnCancelApplication.Name = "btnCancelApplication"
        Me.btnCancelApplication.Size = New System.Drawing.Size(100, 42)
        Me.btnCancelApplication.TabIndex = 7
        Me.btnCancelApplication.Text = "Cancel Changes"
        Me.ToolTip1.SetToolTip(Me.btnCancelApplication, "Discard changes & close setup window.")
        Me.btnCancelApplication.UseVisualStyleBackColor = True
        '
        'btnSaveApplication
        '
        Me.btnSaveApplication.Location = New System.Drawing.Point(17, 222)
        Me.btnSaveApplication.Name = "btnSaveApplication"
        Me.btnSaveApplication.Size = New System.Drawing.Size(100, 42)
        Me.btnSaveApplication.TabIndex = 6
        Me.btnSaveApplication.Text = "Save Application"
        Me.ToolTip1.SetToolTip(Me.btnSaveApplication, "Save changes & close setup window.")
        Me.btnSaveApplication.UseVisualStyleBackColor = True
        '
        'btnDeleteApplication
        '
        Me.btnDeleteApplication.Location = New System.Drawing.Point(267, 222)
        Me.btnDeleteApplication.Name = "btnDeleteApplication"
        Me.btnDeleteApplication.Size = New System.Drawing.Size(100, 42)
        Me.btnDeleteApplication.TabIndex = 8
        Me.btnDeleteApplication.Text = "Delete Application"
        Me.ToolTip1.SetToolTip(Me.btnDeleteApplication, "Remove Application")
        Me.btnDeleteApplication.UseVisualStyleBackColor = True
        '
        'lblApplicationTitle
        '
        Me.lblApplicationTitle.BackColor = System.Drawing.Color.LightSkyBlue
        Me.lblApplicationTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblApplicationTitle.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApplicationTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblApplicationTitle.Name = "lblApplicationTitle"
        Me.lblApplicationTitle.Size = New System.Drawing.Size(583, 38)
        Me.lblApplicationTitle.TabIndex = 13
        Me.lblApplicationTitle.Text = "Setup Application #1"
        Me.lblApplicationTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtParameters
        '
        Me.txtParameters.Location = New System.Drawing.Point(17, 184)
        Me.txtParameters.Name = "txtParameters"
        Me.txtParameters.Size = New System.Drawing.Size(258, 22)
        Me.txtParameters.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtParameters, "Enter full path & name of application.")
        '
        'txtMustBeRunning
        '
        Me.txtMustBeRunning.AcceptsReturn = True
        Me.txtMustBeRunning.Location = New System.Drawing.Point(383, 74)
        Me.txtMustBeRunning.Multiline = True
        Me.txtMustBeRunning.Name = "txtMustBeRunning"
        Me.txtMustBeRunning.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtMustBeRunning.Size = New System.Drawing.Size(180, 76)
        Me.txtMustBeRunning.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtMustBeRunning, "Entennames of processes that must already be running, one name per line.")
        '
        'txtMustNotBeRunning
        '
        Me.txtMustNotBeRunning.AcceptsReturn = True
        Me.txtMustNotBeRunning.Location = New System.Drawing.Point(383, 184)
        Me.txtMustNotBeRunning.Multiline = True
        Me.txtMustNotBeRunning.Name = "txtMustNotBeRunning"
        Me.txtMustNotBeRunning.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtMustNotBeRunning.Size = New System.Drawing.Size(180, 76)
        Me.txtMustNotBeRunning.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.txtMustNotBeRunning, "Entennames of processes that must not be running, one name per line.")
        '
        'txtWorkingDirectory
        '
        Me.txtWorkingDirectory.Location = New System.Drawing.Point(17, 127)
        Me.txtWorkingDirectory.Name = "txtWorkingDirectory"
        Me.txtWorkingDirectory.Size = New System.Drawing.Size(258, 22)
        Me.txtWorkingDirectory.TabIndex = 17
        Me.ToolTip1.SetToolTip(Me.txtWorkingDirectory, "Enter path to working directory of application.")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(14, 165)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(165, 16)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Command-Line Parameters"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnBrowseFile
        '
        Me.btnBrowseFile.Location = New System.Drawing.Point(281, 74)
        Me.btnBrowseFile.Name = "btnBrowseFile"
        Me.btnBrowseFile.Size = New System.Drawing.Size(84, 22)
        Me.btnBrowseFile.TabIndex = 15
        Me.btnBrowseFile.Text = "Browse"
        Me.btnBrowseFile.UseVisualStyleBackColor = True
        '
        'btnBrowseDirectory
        '
        Me.btnBrowseDirectory.Location = New System.Drawing.Point(281, 127)
        Me.btnBrowseDirectory.Name = "btnBrowseDirectory"
        Me.btnBrowseDirectory.Size = New System.Drawing.Size(84, 22)
        Me.btnBrowseDirectory.TabIndex = 18
        Me.btnBrowseDirectory.Text = "Browse"
        Me.btnBrowseDirectory.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(14, 108)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(179, 16)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Application Working Directory"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlSetup
        '
        Me.pnlSetup.BackColor = System.Drawing.Color.PowderBlue
        Me.pnlSetup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSetup.Controls.Add(Me.chkStartMinimized)
        Me.pnlSetup.Controls.Add(Me.Label2)
        Me.pnlSetup.Controls.Add(Me.btnDeleteApplication)
        Me.pnlSetup.Controls.Add(Me.btnBrowseFile)
        Me.pnlSetup.Controls.Add(Me.btnSaveApplication)
        Me.pnlSetup.Controls.Add(Me.btnCancelApplication)
        Me.pnlSetup.Controls.Add(Me.lblApplicationTitle)
        Me.pnlSetup.Controls.Add(Me.Label3)
        Me.pnlSetup.Controls.Add(Me.txtMustNotBeRunning)
        Me.pnlSetup.Controls.Add(Me.Label4)
        Me.pnlSetup.Controls.Add(Me.Label6)
        Me.pnlSetup.Controls.Add(Me.txtFileName)
        Me.pnlSetup.Controls.Add(Me.txtMustBeRunning)
        Me.pnlSetup.Controls.Add(Me.txtWorkingDirectory)
        Me.pnlSetup.Controls.Add(Me.txtParameters)
        Me.pnlSetup.Controls.Add(Me.Label7)
        Me.pnlSetup.Controls.Add(Me.btnBrowseDirectory)
        Me.pnlSetup.Location = New System.Drawing.Point(218, 21)
        Me.pnlSetup.Name = "pnlSetup"
        Me.pnlSetup.Size = New System.Drawing.Size(585, 297)
        Me.pnlSetup.TabIndex = 24
        '
        'chkStartMinimized
        '
        Me.chkStartMinimized.Location = New System.Drawing.Point(281, 176)
        Me.chkStartMinimized.Name = "chkStartMinimized"
        Me.chkStartMinimized.Size = New System.Drawing.Size(86, 40)
        Me.chkStartMinimized.TabIndex = 19
        Me.chkStartMinimized.Text = "Start Minimized"
        Me.chkStartMinimized.UseVisualStyleBackColor = True
        '
        'lstApps
        '
        Me.lstApps.AllowDrop = True
        Me.lstApps.FormattingEnabled = True
        Me.lstApps.ItemHeight = 16
        Me.lstApps.Items.AddRange(New Object() {"-- Add New --"})
        Me.lstApps.Location = New System.Drawing.Point(19, 21)
        Me.lstApps.Name = "lstApps"
        Me.lstApps.Size = New System.Drawing.Size(193, 260)
        Me.lstApps.TabIndex = 25
        '
        'btnSortApplications
        '
        Me.btnSortApplications.Location = New System.Drawing.Point(19, 287)
        Me.btnSortApplications.Name = "btnSortApplications"
        Me.btnSortApplications.Size = New System.Drawing.Size(193, 31)
        Me.btnSortApplications.TabIndex = 26
        Me.btnSortApplications.Text = "Sort Applications"
        Me.btnSortApplications.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnClose.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(13, 417)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(831, 28)
        Me.btnClose.TabIndex = 28
        Me.btnClose.Text = "Close Window"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.pgApplications)
        Me.tabMain.Controls.Add(Me.pgProgram)
        Me.tabMain.Location = New System.Drawing.Point(13, 44)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(831, 367)
        Me.tabMain.TabIndex = 30
        '
        'pgApplications
        '
        Me.pgApplications.BackColor = System.Drawing.Color.LightSteelBlue
        Me.pgApplications.Controls.Add(Me.btnSortApplications)
        Me.pgApplications.Controls.Add(Me.pnlSetup)
        Me.pgApplications.Controls.Add(Me.lstApps)
        Me.pgApplications.Location = New System.Drawing.Point(4, 25)
        Me.pgApplications.Name = "pgApplications"
        Me.pgApplications.Padding = New System.Windows.Forms.Padding(3)
        Me.pgApplications.Size = New System.Drawing.Size(823, 338)
        Me.pgApplications.TabIndex = 0
        Me.pgApplications.Text = "Setup Applications"
        '
        'pgProgram
        '
        Me.pgProgram.BackColor = System.Drawing.Color.Silver
        Me.pgProgram.Controls.Add(Me.pnlDisplaySettings)
        Me.pgProgram.Controls.Add(Me.pnlDisplaySize)
        Me.pgProgram.Location = New System.Drawing.Point(4, 25)
        Me.pgProgram.Name = "pgProgram"
        Me.pgProgram.Padding = New System.Windows.Forms.Padding(3)
        Me.pgProgram.Size = New System.Drawing.Size(823, 338)
        Me.pgProgram.TabIndex = 1
        Me.pgProgram.Text = "Program Settings"
        '
        'pnlDisplaySettings
        '
        Me.pnlDisplaySettings.BackColor = System.Drawing.Color.LightSteelBlue
        Me.pnlDisplaySettings.Controls.Add(Me.chkCheckVersion)
        Me.pnlDisplaySettings.Controls.Add(Me.lblGeneralSettings)
        Me.pnlDisplaySettings.Controls.Add(Me.lblMaxApps)
        Me.pnlDisplaySettings.Controls.Add(Me.chkAlwaysOnTop)
        Me.pnlDisplaySettings.Controls.Add(Me.udMaxApps)
        Me.pnlDisplaySettings.Location = New System.Drawing.Point(49, 86)
        Me.pnlDisplaySettings.Name = "pnlDisplaySettings"
        Me.pnlDisplaySettings.Size = New System.Drawing.Size(409, 166)
        Me.pnlDisplaySettings.TabIndex = 30
        '
        'chkCheckVersion
        '
        Me.chkCheckVersion.AutoSize = True
        Me.chkCheckVersion.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCheckVersion.Location = New System.Drawing.Point(30, 126)
        Me.chkCheckVersion.Name = "chkCheckVersion"
        Me.chkCheckVersion.Size = New System.Drawing.Size(325, 22)
        Me.chkCheckVersion.TabIndex = 18
        Me.chkCheckVersion.Text = "Check for new version when program starts"
        Me.chkCheckVersion.UseVisualStyleBackColor = True
        '
        'lblGeneralSettings
        '
        Me.lblGeneralSettings.BackColor = System.Drawing.Color.SteelBlue
        Me.lblGeneralSettings.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblGeneralSettings.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGeneralSettings.ForeColor = System.Drawing.Color.White
        Me.lblGeneralSettings.Location = New System.Drawing.Point(0, 0)
        Me.lblGeneralSettings.Name = "lblGeneralSettings"
        Me.lblGeneralSettings.Size = New System.Drawing.Size(409, 31)
        Me.lblGeneralSettings.TabIndex = 0
        Me.lblGeneralSettings.Text = "General Settings"
        Me.lblGeneralSettings.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMaxApps
        '
        Me.lblMaxApps.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxApps.Location = New System.Drawing.Point(84, 48)
        Me.lblMaxApps.Name = "lblMaxApps"
        Me.lblMaxApps.Size = New System.Drawing.Size(294, 22)
        Me.lblMaxApps.TabIndex = 16
        Me.lblMaxApps.Text = "Maximum number of application per row"
        Me.lblMaxApps.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkAlwaysOnTop
        '
        Me.chkAlwaysOnTop.AutoSize = True
        Me.chkAlwaysOnTop.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAlwaysOnTop.Location = New System.Drawing.Point(30, 87)
        Me.chkAlwaysOnTop.Name = "chkAlwaysOnTop"
        Me.chkAlwaysOnTop.Size = New System.Drawing.Size(338, 22)
        Me.chkAlwaysOnTop.TabIndex = 17
        Me.chkAlwaysOnTop.Text = "Always displayed on top of other applications"
        Me.chkAlwaysOnTop.UseVisualStyleBackColor = True
        '
        'udMaxApps
        '
        Me.udMaxApps.Location = New System.Drawing.Point(30, 48)
        Me.udMaxApps.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.udMaxApps.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udMaxApps.Name = "udMaxApps"
        Me.udMaxApps.Size = New System.Drawing.Size(48, 22)
        Me.udMaxApps.TabIndex = 15
        Me.udMaxApps.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'pnlDisplaySize
        '
        Me.pnlDisplaySize.BackColor = System.Drawing.Color.LightSteelBlue
        Me.pnlDisplaySize.Controls.Add(Me.rbDisplaySize2)
        Me.pnlDisplaySize.Controls.Add(Me.rbDisplaySize1)
        Me.pnlDisplaySize.Controls.Add(Me.rbDisplaySize0)
        Me.pnlDisplaySize.Controls.Add(Me.lblDisplaySize)
        Me.pnlDisplaySize.Controls.Add(Me.pnlLarge)
        Me.pnlDisplaySize.Controls.Add(Me.pnlMedium)
        Me.pnlDisplaySize.Controls.Add(Me.pnlSmall)
        Me.pnlDisplaySize.Location = New System.Drawing.Point(464, 86)
        Me.pnlDisplaySize.Name = "pnlDisplaySize"
        Me.pnlDisplaySize.Size = New System.Drawing.Size(310, 166)
        Me.pnlDisplaySize.TabIndex = 29
        '
        'rbDisplaySize2
        '
        Me.rbDisplaySize2.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbDisplaySize2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.rbDisplaySize2.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.rbDisplaySize2.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.rbDisplaySize2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbDisplaySize2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbDisplaySize2.Location = New System.Drawing.Point(208, 123)
        Me.rbDisplaySize2.Name = "rbDisplaySize2"
        Me.rbDisplaySize2.Size = New System.Drawing.Size(75, 26)
        Me.rbDisplaySize2.TabIndex = 27
        Me.rbDisplaySize2.TabStop = True
        Me.rbDisplaySize2.Text = "Large"
        Me.rbDisplaySize2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbDisplaySize2.UseVisualStyleBackColor = False
        '
        'rbDisplaySize1
        '
        Me.rbDisplaySize1.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbDisplaySize1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.rbDisplaySize1.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.rbDisplaySize1.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.rbDisplaySize1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbDisplaySize1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbDisplaySize1.Location = New System.Drawing.Point(117, 123)
        Me.rbDisplaySize1.Name = "rbDisplaySize1"
        Me.rbDisplaySize1.Size = New System.Drawing.Size(75, 26)
        Me.rbDisplaySize1.TabIndex = 26
        Me.rbDisplaySize1.TabStop = True
        Me.rbDisplaySize1.Text = "Medium"
        Me.rbDisplaySize1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbDisplaySize1.UseVisualStyleBackColor = False
        '
        'rbDisplaySize0
        '
        Me.rbDisplaySize0.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbDisplaySize0.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.rbDisplaySize0.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.rbDisplaySize0.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.rbDisplaySize0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbDisplaySize0.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbDisplaySize0.Location = New System.Drawing.Point(26, 123)
        Me.rbDisplaySize0.Name = "rbDisplaySize0"
        Me.rbDisplaySize0.Size = New System.Drawing.Size(75, 26)
        Me.rbDisplaySize0.TabIndex = 25
        Me.rbDisplaySize0.TabStop = True
        Me.rbDisplaySize0.Text = "Small"
        Me.rbDisplaySize0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbDisplaySize0.UseVisualStyleBackColor = False
        '
        'lblDisplaySize
        '
        Me.lblDisplaySize.BackColor = System.Drawing.Color.SteelBlue
        Me.lblDisplaySize.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblDisplaySize.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisplaySize.ForeColor = System.Drawing.Color.White
        Me.lblDisplaySize.Location = New System.Drawing.Point(0, 0)
        Me.lblDisplaySize.Name = "lblDisplaySize"
        Me.lblDisplaySize.Size = New System.Drawing.Size(310, 31)
        Me.lblDisplaySize.TabIndex = 0
        Me.lblDisplaySize.Text = "Display Size"
        Me.lblDisplaySize.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlLarge
        '
        Me.pnlLarge.BackColor = System.Drawing.Color.White
        Me.pnlLarge.Controls.Add(Me.pnlLargeApp)
        Me.pnlLarge.Location = New System.Drawing.Point(208, 48)
        Me.pnlLarge.Name = "pnlLarge"
        Me.pnlLarge.Size = New System.Drawing.Size(75, 75)
        Me.pnlLarge.TabIndex = 23
        '
        'pnlLargeApp
        '
        Me.pnlLargeApp.BackColor = System.Drawing.Color.Khaki
        Me.pnlLargeApp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlLargeApp.Location = New System.Drawing.Point(12, 12)
        Me.pnlLargeApp.Name = "pnlLargeApp"
        Me.pnlLargeApp.Size = New System.Drawing.Size(50, 50)
        Me.pnlLargeApp.TabIndex = 20
        '
        'pnlMedium
        '
        Me.pnlMedium.BackColor = System.Drawing.Color.White
        Me.pnlMedium.Controls.Add(Me.pnlMediumApp)
        Me.pnlMedium.Location = New System.Drawing.Point(117, 48)
        Me.pnlMedium.Name = "pnlMedium"
        Me.pnlMedium.Size = New System.Drawing.Size(75, 75)
        Me.pnlMedium.TabIndex = 22
        '
        'pnlMediumApp
        '
        Me.pnlMediumApp.BackColor = System.Drawing.Color.Khaki
        Me.pnlMediumApp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMediumApp.Location = New System.Drawing.Point(19, 19)
        Me.pnlMediumApp.Name = "pnlMediumApp"
        Me.pnlMediumApp.Size = New System.Drawing.Size(36, 36)
        Me.pnlMediumApp.TabIndex = 19
        '
        'pnlSmall
        '
        Me.pnlSmall.BackColor = System.Drawing.Color.White
        Me.pnlSmall.Controls.Add(Me.pnlSmallApp)
        Me.pnlSmall.Location = New System.Drawing.Point(26, 48)
        Me.pnlSmall.Name = "pnlSmall"
        Me.pnlSmall.Size = New System.Drawing.Size(75, 75)
        Me.pnlSmall.TabIndex = 24
        '
        'pnlSmallApp
        '
        Me.pnlSmallApp.BackColor = System.Drawing.Color.Khaki
        Me.pnlSmallApp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSmallApp.Location = New System.Drawing.Point(25, 25)
        Me.pnlSmallApp.Name = "pnlSmallApp"
        Me.pnlSmallApp.Size = New System.Drawing.Size(24, 24)
        Me.pnlSmallApp.TabIndex = 21
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Black
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(856, 29)
        Me.lblTitle.TabIndex = 31
        Me.lblTitle.Text = "Default Settings"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dlgSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(856, 452)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.tabMain)
        Me.Controls.Add(Me.btnClose)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgSetup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.pnlSetup.ResumeLayout(False)
        Me.pnlSetup.PerformLayout()
        Me.tabMain.ResumeLayout(False)
        Me.pgApplications.ResumeLayout(False)
        Me.pgProgram.ResumeLayout(False)
        Me.pnlDisplaySettings.ResumeLayout(False)
        Me.pnlDisplaySettings.PerformLayout()
        CType(Me.udMaxApps, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDisplaySize.ResumeLayout(False)
        Me.pnlLarge.ResumeLayout(False)
        Me.pnlMedium.ResumeLayout(False)
        Me.pnlSmall.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label2 As Label
    Friend WithEvents dlgFile As OpenFileDialog
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents txtFileName As TextBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents btnCancelApplication As Button
    Friend WithEvents btnSaveApplication As Button
    Friend WithEvents btnDeleteApplication As Button
    Friend WithEvents lblApplicationTitle As Label
    Friend WithEvents txtParameters As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents txtMustBeRunning As TextBox
    Friend WithEvents txtMustNotBeRunning As TextBox
    Friend WithEvents btnBrowseFile As Button
    Friend WithEvents btnBrowseDirectory As Button
    Friend WithEvents txtWorkingDirectory As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents dlgFolder As FolderBrowserDialog
    Friend WithEvents pnlSetup As Panel
    Friend WithEvents lstApps As ListBox
    Friend WithEvents chkStartMinimized As CheckBox
    Friend WithEvents btnClose As Button
    Friend WithEvents btnSortApplications As Button
    Friend WithEvents tabMain As TabControl
    Friend WithEvents pgApplications As TabPage
    Friend WithEvents pgProgram As TabPage
    Friend WithEvents lblTitle As Label
    Friend WithEvents pnlDisplaySettings As Panel
    Friend WithEvents chkCheckVersion As CheckBox
    Friend WithEvents lblGeneralSettings As Label
    Friend WithEvents lblMaxApps As Label
    Friend WithEvents chkAlwaysOnTop As CheckBox
    Friend WithEvents udMaxApps As NumericUpDown
    Friend WithEvents pnlDisplaySize As Panel
    Friend WithEvents rbDisplaySize2 As RadioButton
    Friend WithEvents rbDisplaySize1 As RadioButton
    Friend WithEvents rbDisplaySize0 As RadioButton
    Friend WithEvents lblDisplaySize As Label
    Friend WithEvents pnlLarge As Panel
    Friend WithEvents pnlLargeApp As Panel
    Friend WithEvents pnlMedium As Panel
    Friend WithEvents pnlMediumApp As Panel
    Friend WithEvents pnlSmall As Panel
    Friend WithEvents pnlSmallApp As Panel
End Class
