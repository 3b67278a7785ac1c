<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetupApp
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
        Me.btnCancelSetup = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.txtButtonLabel = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblSetupTitle = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtParameters = New System.Windows.Forms.TextBox()
        Me.txtMustBeRunning = New System.Windows.Forms.TextBox()
        Me.txtMustNotBeRunning = New System.Windows.Forms.TextBox()
        Me.txtWorkingDirectory = New System.Windows.Forms.TextBox()
        Me.btnMove = New System.Windows.Forms.Button()
        Me.btnCopy = New System.Windows.Forms.Button()
        Me.btnNewButton00 = New System.Windows.Forms.Button()
        Me.btnNewButton02 = New System.Windows.Forms.Button()
        Me.btnNewButton03 = New System.Windows.Forms.Button()
        Me.btnNewButton05 = New System.Windows.Forms.Button()
        Me.btnNewButton04 = New System.Windows.Forms.Button()
        Me.btnNewButton01 = New System.Windows.Forms.Button()
        Me.btnNewButton09 = New System.Windows.Forms.Button()
        Me.btnNewButton08 = New System.Windows.Forms.Button()
        Me.btnNewButton07 = New System.Windows.Forms.Button()
        Me.btnNewButton06 = New System.Windows.Forms.Button()
        Me.btnNewButton19 = New System.Windows.Forms.Button()
        Me.btnNewButton18 = New System.Windows.Forms.Button()
        Me.btnNewButton17 = New System.Windows.Forms.Button()
        Me.btnNewButton16 = New System.Windows.Forms.Button()
        Me.btnNewButton15 = New System.Windows.Forms.Button()
        Me.btnNewButton14 = New System.Windows.Forms.Button()
        Me.btnNewButton13 = New System.Windows.Forms.Button()
        Me.btnNewButton12 = New System.Windows.Forms.Button()
        Me.btnNewButton11 = New System.Windows.Forms.Button()
        Me.btnNewButton10 = New System.Windows.Forms.Button()
        Me.btnCancelCopyMove = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnBrowseFile = New System.Windows.Forms.Button()
        Me.btnBrowseDirectory = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dlgFolder = New System.Windows.Forms.FolderBrowserDialog()
        Me.chkStartMinimized = New System.Windows.Forms.CheckBox()
        Me.pnlSetup = New System.Windows.Forms.Panel()
        Me.pnlCopyMove = New System.Windows.Forms.Panel()
        Me.lblCopyMoveTitle = New System.Windows.Forms.Label()
        Me.pnlSetup.SuspendLayout()
        Me.pnlCopyMove.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(179, 16)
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
        Me.Label3.Location = New System.Drawing.Point(358, 55)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(179, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Must Already Be Running"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(553, 55)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(176, 16)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Must Not Be Running"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtFileName
        '
        Me.txtFileName.Location = New System.Drawing.Point(17, 74)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.Size = New System.Drawing.Size(258, 22)
        Me.txtFileName.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtFileName, "Enter full path & name of application.")
        '
        'btnCancelSetup
        '
        Me.btnCancelSetup.Location = New System.Drawing.Point(140, 276)
        Me.btnCancelSetup.Name = "btnCancelSetup"
        Me.btnCancelSetup.Size = New System.Drawing.Size(84, 42)
        Me.btnCancelSetup.TabIndex = 7
        Me.btnCancelSetup.Text = "Cancel Changes"
        Me.ToolTip1.SetToolTip(Me.btnCancelSetup, "Discard changes & close setup window.")
        Me.btnCancelSetup.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(18, 276)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(84, 42)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "Save Changes"
        Me.ToolTip1.SetToolTip(Me.btnSave, "Save changes & close setup window.")
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(262, 276)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(84, 42)
        Me.btnClear.TabIndex = 8
        Me.btnClear.Text = "Clear Button"
        Me.ToolTip1.SetToolTip(Me.btnClear, "Clear setup data for this button & close setup window.")
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'txtButtonLabel
        '
        Me.txtButtonLabel.Location = New System.Drawing.Point(17, 240)
        Me.txtButtonLabel.Name = "txtButtonLabel"
        Me.txtButtonLabel.Size = New System.Drawing.Size(132, 22)
        Me.txtButtonLabel.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtButtonLabel, "Enter text to display on button.")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 221)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(81, 16)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Button Label"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSetupTitle
        '
        Me.lblSetupTitle.BackColor = System.Drawing.Color.LightSkyBlue
        Me.lblSetupTitle.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSetupTitle.Location = New System.Drawing.Point(-1, 0)
        Me.lblSetupTitle.Name = "lblSetupTitle"
        Me.lblSetupTitle.Size = New System.Drawing.Size(744, 38)
        Me.lblSetupTitle.TabIndex = 13
        Me.lblSetupTitle.Text = "Setup Button #XX"
        Me.lblSetupTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtParameters
        '
        Me.txtParameters.Location = New System.Drawing.Point(17, 184)
        Me.txtParameters.Name = "txtParameters"
        Me.txtParameters.Size = New System.Drawing.Size(328, 22)
        Me.txtParameters.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtParameters, "Enter full path & name of application.")
        '
        'txtMustBeRunning
        '
        Me.txtMustBeRunning.AcceptsReturn = True
        Me.txtMustBeRunning.Location = New System.Drawing.Point(361, 74)
        Me.txtMustBeRunning.Multiline = True
        Me.txtMustBeRunning.Name = "txtMustBeRunning"
        Me.txtMustBeRunning.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMustBeRunning.Size = New System.Drawing.Size(176, 244)
        Me.txtMustBeRunning.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtMustBeRunning, "Entennames of processes that must already be running, one name per line.")
        '
        'txtMustNotBeRunning
        '
        Me.txtMustNotBeRunning.AcceptsReturn = True
        Me.txtMustNotBeRunning.Location = New System.Drawing.Point(553, 74)
        Me.txtMustNotBeRunning.Multiline = True
        Me.txtMustNotBeRunning.Name = "txtMustNotBeRunning"
        Me.txtMustNotBeRunning.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMustNotBeRunning.Size = New System.Drawing.Size(176, 244)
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
        'btnMove
        '
        Me.btnMove.Location = New System.Drawing.Point(581, 71)
        Me.btnMove.Name = "btnMove"
        Me.btnMove.Size = New System.Drawing.Size(64, 29)
        Me.btnMove.TabIndex = 20
        Me.btnMove.Text = "Move"
        Me.ToolTip1.SetToolTip(Me.btnMove, "Save changes & close setup window.")
        Me.btnMove.UseVisualStyleBackColor = True
        '
        'btnCopy
        '
        Me.btnCopy.Location = New System.Drawing.Point(495, 71)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(66, 29)
        Me.btnCopy.TabIndex = 21
        Me.btnCopy.Text = "Copy"
        Me.ToolTip1.SetToolTip(Me.btnCopy, "Discard changes & close setup window.")
        Me.btnCopy.UseVisualStyleBackColor = True
        '
        'btnNewButton00
        '
        Me.btnNewButton00.BackColor = System.Drawing.Color.LightGray
        Me.btnNewButton00.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewButton00.Location = New System.Drawing.Point(19, 55)
        Me.btnNewButton00.Name = "btnNewButton00"
        Me.btnNewButton00.Size = New System.Drawing.Size(40, 29)
        Me.btnNewButton00.TabIndex = 22
        Me.btnNewButton00.Text = "1"
        Me.ToolTip1.SetToolTip(Me.btnNewButton00, "Discard changes & close setup window.")
        Me.btnNewButton00.UseVisualStyleBackColor = False
        '
        'btnNewButton02
        '
        Me.btnNewButton02.BackColor = System.Drawing.Color.LightGray
        Me.btnNewButton02.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewButton02.Location = New System.Drawing.Point(111, 55)
        Me.btnNewButton02.Name = "btnNewButton02"
        Me.btnNewButton02.Size = New System.Drawing.Size(40, 29)
        Me.btnNewButton02.TabIndex = 23
        Me.btnNewButton02.Text = "3"
        Me.ToolTip1.SetToolTip(Me.btnNewButton02, "Discard changes & close setup window.")
        Me.btnNewButton02.UseVisualStyleBackColor = False
        '
        'btnNewButton03
        '
        Me.btnNewButton03.BackColor = System.Drawing.Color.LightGray
        Me.btnNewButton03.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewButton03.Location = New System.Drawing.Point(157, 55)
        Me.btnNewButton03.Name = "btnNewButton03"
        Me.btnNewButton03.Size = New System.Drawing.Size(40, 29)
        Me.btnNewButton03.TabIndex = 24
        Me.btnNewButton03.Text = "4"
        Me.ToolTip1.SetToolTip(Me.btnNewButton03, "Discard changes & close setup window.")
        Me.btnNewButton03.UseVisualStyleBackColor = False
        '
        'btnNewButton05
        '
        Me.btnNewButton05.BackColor = System.Drawing.Color.LightGray
        Me.btnNewButton05.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewButton05.Location = New System.Drawing.Point(249, 55)
        Me.btnNewButton05.Name = "btnNewButton05"
        Me.btnNewButton05.Size = New System.Drawing.Size(40, 29)
        Me.btnNewButton05.TabIndex = 26
        Me.btnNewButton05.Text = "6"
        Me.ToolTip1.SetToolTip(Me.btnNewButton05, "Discard changes & close setup window.")
        Me.btnNewButton05.UseVisualStyleBackColor = False
        '
        'btnNewButton04
        '
        Me.btnNewButton04.BackColor = System.Drawing.Color.LightGray
        Me.btnNewButton04.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewButton04.Location = New System.Drawing.Point(202, 55)
        Me.btnNewButton04.Name = "btnNewButton04"
        Me.btnNewButton04.Size = New System.Drawing.Size(40, 29)
        Me.btnNewButton04.TabIndex = 25
        Me.btnNewButton04.Text = "5"
        Me.ToolTip1.SetToolTip(Me.btnNewButton04, "Discard changes & close setup window.")
        Me.btnNewButton04.UseVisualStyleBackColor = False
        '
        'btnNewButton01
        '
        Me.btnNewButton01.BackColor = System.Drawing.Color.LightGray
        Me.btnNewButton01.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewButton01.Location = New System.Drawing.Point(65, 55)
        Me.btnNewButton01.Name = "btnNewButton01"
        Me.btnNewButton01.Size = New System.Drawing.Size(40, 29)
        Me.btnNewButton01.TabIndex = 31
        Me.btnNewButton01.Text = "2"
        Me.ToolTip1.SetToolTip(Me.btnNewButton01, "Discard changes & close setup window.")
        Me.btnNewButton01.UseVisualStyleBackColor = False
        '
        'btnNewButton09
        '
        Me.btnNewButton09.BackColor = System.Drawing.Color.LightGray
        Me.btnNewButton09.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewButton09.Location = New System.Drawing.Point(433, 56)
        Me.btnNewButton09.Name = "btnNewButton09"
        Me.btnNewButton09.Size = New System.Drawing.Size(40, 29)
        Me.btnNewButton09.TabIndex = 30
        Me.btnNewButton09.Text = "10"
        Me.ToolTip1.SetToolTip(Me.btnNewButton09, "Discard changes & close setup window.")
        Me.btnNewButton09.UseVisualStyleBackColor = False
        '
        'btnNewButton08
        '
        Me.btnNewButton08.BackColor = System.Drawing.Color.LightGray
        Me.btnNewButton08.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewButton08.Location = New System.Drawing.Point(387, 56)
        Me.btnNewButton08.Name = "btnNewButton08"
        Me.btnNewButton08.Size = New System.Drawing.Size(40, 29)
        Me.btnNewButton08.TabIndex = 29
        Me.btnNewButton08.Text = "9"
        Me.ToolTip1.SetToolTip(Me.btnNewButton08, "Discard changes & close setup window.")
        Me.btnNewButton08.UseVisualStyleBackColor = False
        '
        'btnNewButton07
        '
        Me.btnNewButton07.BackColor = System.Drawing.Color.LightGray
        Me.btnNewButton07.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewButton07.Location = New System.Drawing.Point(341, 56)
        Me.btnNewButton07.Name = "btnNewButton07"
        Me.btnNewButton07.Size = New System.Drawing.Size(40, 29)
        Me.btnNewButton07.TabIndex = 28
        Me.btnNewButton07.Text = "8"
        Me.ToolTip1.SetToolTip(Me.btnNewButton07, "Discard changes & close setup window.")
        Me.btnNewButton07.UseVisualStyleBackColor = False
        '
        'btnNewButton06
        '
        Me.btnNewButton06.BackColor = System.Drawing.Color.LightGray
        Me.btnNewButton06.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewButton06.Location = New System.Drawing.Point(295, 56)
        Me.btnNewButton06.Name = "btnNewButton06"
        Me.btnNewButton06.Size = New System.Drawing.Size(40, 29)
        Me.btnNewButton06.TabIndex = 27
        Me.btnNewButton06.Text = "7"
        Me.ToolTip1.SetToolTip(Me.btnNewButton06, "Discard changes & close setup window.")
        Me.btnNewButton06.UseVisualStyleBackColor = False
        '
        'btnNewButton19
        '
        Me.btnNewButton19.BackColor = System.Drawing.Color.LightGray
        Me.btnNewButton19.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewButton19.Location = New System.Drawing.Point(433, 92)
        Me.btnNewButton19.Name = "btnNewButton19"
        Me.btnNewButton19.Size = New System.Drawing.Size(40, 29)
        Me.btnNewButton19.TabIndex = 41
        Me.btnNewButton19.Text = "20"
        Me.ToolTip1.SetToolTip(Me.btnNewButton19, "Discard changes & close setup window.")
        Me.btnNewButton19.UseVisualStyleBackColor = False
        '
        'btnNewButton18
        '
        Me.btnNewButton18.BackColor = System.Drawing.Color.LightGray
        Me.btnNewButton18.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewButton18.Location = New System.Drawing.Point(387, 92)
        Me.btnNewButton18.Name = "btnNewButton18"
        Me.btnNewButton18.Size = New System.Drawing.Size(40, 29)
        Me.btnNewButton18.TabIndex = 40
        Me.btnNewButton18.Text = "19"
        Me.ToolTip1.SetToolTip(Me.btnNewButton18, "Discard changes & close setup window.")
        Me.btnNewButton18.UseVisualStyleBackColor = False
        '
        'btnNewButton17
        '
        Me.btnNewButton17.BackColor = System.Drawing.Color.LightGray
        Me.btnNewButton17.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewButton17.Location = New System.Drawing.Point(341, 92)
        Me.btnNewButton17.Name = "btnNewButton17"
        Me.btnNewButton17.Size = New System.Drawing.Size(40, 29)
        Me.btnNewButton17.TabIndex = 39
        Me.btnNewButton17.Text = "18"
        Me.ToolTip1.SetToolTip(Me.btnNewButton17, "Discard changes & close setup window.")
        Me.btnNewButton17.UseVisualStyleBackColor = False
        '
        'btnNewButton16
        '
        Me.btnNewButton16.BackColor = System.Drawing.Color.LightGray
        Me.btnNewButton16.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewButton16.Location = New System.Drawing.Point(295, 92)
        Me.btnNewButton16.Name = "btnNewButton16"
        Me.btnNewButton16.Size = New System.Drawing.Size(40, 29)
        Me.btnNewButton16.TabIndex = 38
        Me.btnNewButton16.Text = "17"
        Me.ToolTip1.SetToolTip(Me.btnNewButton16, "Discard changes & close setup window.")
        Me.btnNewButton16.UseVisualStyleBackColor = False
        '
        'btnNewButton15
        '
        Me.btnNewButton15.BackColor = System.Drawing.Color.LightGray
        Me.btnNewButton15.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewButton15.Location = New System.Drawing.Point(249, 92)
        Me.btnNewButton15.Name = "btnNewButton15"
        Me.btnNewButton15.Size = New System.Drawing.Size(40, 29)
        Me.btnNewButton15.TabIndex = 37
        Me.btnNewButton15.Text = "16"
        Me.ToolTip1.SetToolTip(Me.btnNewButton15, "Discard changes & close setup window.")
        Me.btnNewButton15.UseVisualStyleBackColor = False
        '
        'btnNewButton14
        '
        Me.btnNewButton14.BackColor = System.Drawing.Color.LightGray
        Me.btnNewButton14.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewButton14.Location = New System.Drawing.Point(203, 91)
        Me.btnNewButton14.Name = "btnNewButton14"
        Me.btnNewButton14.Size = New System.Drawing.Size(40, 29)
        Me.btnNewButton14.TabIndex = 36
        Me.btnNewButton14.Text = "15"
        Me.ToolTip1.SetToolTip(Me.btnNewButton14, "Discard changes & close setup window.")
        Me.btnNewButton14.UseVisualStyleBackColor = False
        '
        'btnNewButton13
        '
        Me.btnNewButton13.BackColor = System.Drawing.Color.LightGray
        Me.btnNewButton13.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewButton13.Location = New System.Drawing.Point(157, 91)
        Me.btnNewButton13.Name = "btnNewButton13"
        Me.btnNewButton13.Size = New System.Drawing.Size(40, 29)
        Me.btnNewButton13.TabIndex = 35
        Me.btnNewButton13.Text = "14"
        Me.ToolTip1.SetToolTip(Me.btnNewButton13, "Discard changes & close setup window.")
        Me.btnNewButton13.UseVisualStyleBackColor = False
        '
        'btnNewButton12
        '
        Me.btnNewButton12.BackColor = System.Drawing.Color.LightGray
        Me.btnNewButton12.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewButton12.Location = New System.Drawing.Point(111, 91)
        Me.btnNewButton12.Name = "btnNewButton12"
        Me.btnNewButton12.Size = New System.Drawing.Size(40, 29)
        Me.btnNewButton12.TabIndex = 34
        Me.btnNewButton12.Text = "13"
        Me.ToolTip1.SetToolTip(Me.btnNewButton12, "Discard changes & close setup window.")
        Me.btnNewButton12.UseVisualStyleBackColor = False
        '
        'btnNewButton11
        '
        Me.btnNewButton11.BackColor = System.Drawing.Color.LightGray
        Me.btnNewButton11.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewButton11.Location = New System.Drawing.Point(65, 91)
        Me.btnNewButton11.Name = "btnNewButton11"
        Me.btnNewButton11.Size = New System.Drawing.Size(40, 29)
        Me.btnNewButton11.TabIndex = 33
        Me.btnNewButton11.Text = "12"
        Me.ToolTip1.SetToolTip(Me.btnNewButton11, "Discard changes & close setup window.")
        Me.btnNewButton11.UseVisualStyleBackColor = False
        '
        'btnNewButton10
        '
        Me.btnNewButton10.BackColor = System.Drawing.Color.LightGray
        Me.btnNewButton10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewButton10.Location = New System.Drawing.Point(19, 91)
        Me.btnNewButton10.Name = "btnNewButton10"
        Me.btnNewButton10.Size = New System.Drawing.Size(40, 29)
        Me.btnNewButton10.TabIndex = 32
        Me.btnNewButton10.Text = "11"
        Me.ToolTip1.SetToolTip(Me.btnNewButton10, "Discard changes & close setup window.")
        Me.btnNewButton10.UseVisualStyleBackColor = False
        '
        'btnCancelCopyMove
        '
        Me.btnCancelCopyMove.Location = New System.Drawing.Point(665, 71)
        Me.btnCancelCopyMove.Name = "btnCancelCopyMove"
        Me.btnCancelCopyMove.Size = New System.Drawing.Size(64, 29)
        Me.btnCancelCopyMove.TabIndex = 42
        Me.btnCancelCopyMove.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.btnCancelCopyMove, "Save changes & close setup window.")
        Me.btnCancelCopyMove.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(14, 165)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(166, 16)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Command-Line Parameters"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnBrowseFile
        '
        Me.btnBrowseFile.Location = New System.Drawing.Point(281, 74)
        Me.btnBrowseFile.Name = "btnBrowseFile"
        Me.btnBrowseFile.Size = New System.Drawing.Size(64, 22)
        Me.btnBrowseFile.TabIndex = 15
        Me.btnBrowseFile.Text = "Browse"
        Me.btnBrowseFile.UseVisualStyleBackColor = True
        '
        'btnBrowseDirectory
        '
        Me.btnBrowseDirectory.Location = New System.Drawing.Point(281, 127)
        Me.btnBrowseDirectory.Name = "btnBrowseDirectory"
        Me.btnBrowseDirectory.Size = New System.Drawing.Size(64, 22)
        Me.btnBrowseDirectory.TabIndex = 18
        Me.btnBrowseDirectory.Text = "Browse"
        Me.btnBrowseDirectory.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(14, 108)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(180, 16)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Application Working Directory"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkStartMinimized
        '
        Me.chkStartMinimized.Location = New System.Drawing.Point(169, 230)
        Me.chkStartMinimized.Name = "chkStartMinimized"
        Me.chkStartMinimized.Size = New System.Drawing.Size(177, 40)
        Me.chkStartMinimized.TabIndex = 19
        Me.chkStartMinimized.Text = "Start Minimized"
        Me.chkStartMinimized.UseVisualStyleBackColor = True
        '
        'pnlSetup
        '
        Me.pnlSetup.BackColor = System.Drawing.Color.PowderBlue
        Me.pnlSetup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSetup.Controls.Add(Me.chkStartMinimized)
        Me.pnlSetup.Controls.Add(Me.Label2)
        Me.pnlSetup.Controls.Add(Me.btnClear)
        Me.pnlSetup.Controls.Add(Me.btnBrowseFile)
        Me.pnlSetup.Controls.Add(Me.btnSave)
        Me.pnlSetup.Controls.Add(Me.btnCancelSetup)
        Me.pnlSetup.Controls.Add(Me.lblSetupTitle)
        Me.pnlSetup.Controls.Add(Me.Label3)
        Me.pnlSetup.Controls.Add(Me.txtMustNotBeRunning)
        Me.pnlSetup.Controls.Add(Me.Label4)
        Me.pnlSetup.Controls.Add(Me.Label6)
        Me.pnlSetup.Controls.Add(Me.txtFileName)
        Me.pnlSetup.Controls.Add(Me.txtMustBeRunning)
        Me.pnlSetup.Controls.Add(Me.Label5)
        Me.pnlSetup.Controls.Add(Me.txtWorkingDirectory)
        Me.pnlSetup.Controls.Add(Me.txtButtonLabel)
        Me.pnlSetup.Controls.Add(Me.txtParameters)
        Me.pnlSetup.Controls.Add(Me.Label7)
        Me.pnlSetup.Controls.Add(Me.btnBrowseDirectory)
        Me.pnlSetup.Location = New System.Drawing.Point(21, 22)
        Me.pnlSetup.Name = "pnlSetup"
        Me.pnlSetup.Size = New System.Drawing.Size(746, 334)
        Me.pnlSetup.TabIndex = 24
        '
        'pnlCopyMove
        '
        Me.pnlCopyMove.BackColor = System.Drawing.Color.PeachPuff
        Me.pnlCopyMove.Controls.Add(Me.btnCancelCopyMove)
        Me.pnlCopyMove.Controls.Add(Me.btnNewButton19)
        Me.pnlCopyMove.Controls.Add(Me.btnNewButton18)
        Me.pnlCopyMove.Controls.Add(Me.btnNewButton17)
        Me.pnlCopyMove.Controls.Add(Me.btnNewButton16)
        Me.pnlCopyMove.Controls.Add(Me.btnNewButton15)
        Me.pnlCopyMove.Controls.Add(Me.btnNewButton14)
        Me.pnlCopyMove.Controls.Add(Me.btnNewButton13)
        Me.pnlCopyMove.Controls.Add(Me.btnNewButton12)
        Me.pnlCopyMove.Controls.Add(Me.btnNewButton11)
        Me.pnlCopyMove.Controls.Add(Me.btnNewButton10)
        Me.pnlCopyMove.Controls.Add(Me.btnNewButton01)
        Me.pnlCopyMove.Controls.Add(Me.btnNewButton09)
        Me.pnlCopyMove.Controls.Add(Me.btnNewButton08)
        Me.pnlCopyMove.Controls.Add(Me.btnNewButton07)
        Me.pnlCopyMove.Controls.Add(Me.btnNewButton06)
        Me.pnlCopyMove.Controls.Add(Me.btnNewButton05)
        Me.pnlCopyMove.Controls.Add(Me.btnNewButton04)
        Me.pnlCopyMove.Controls.Add(Me.btnNewButton03)
        Me.pnlCopyMove.Controls.Add(Me.btnNewButton02)
        Me.pnlCopyMove.Controls.Add(Me.btnNewButton00)
        Me.pnlCopyMove.Controls.Add(Me.lblCopyMoveTitle)
        Me.pnlCopyMove.Controls.Add(Me.btnCopy)
        Me.pnlCopyMove.Controls.Add(Me.btnMove)
        Me.pnlCopyMove.Location = New System.Drawing.Point(21, 362)
        Me.pnlCopyMove.Name = "pnlCopyMove"
        Me.pnlCopyMove.Size = New System.Drawing.Size(746, 135)
        Me.pnlCopyMove.TabIndex = 25
        '
        'lblCopyMoveTitle
        '
        Me.lblCopyMoveTitle.BackColor = System.Drawing.Color.SandyBrown
        Me.lblCopyMoveTitle.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopyMoveTitle.Location = New System.Drawing.Point(-1, 0)
        Me.lblCopyMoveTitle.Name = "lblCopyMoveTitle"
        Me.lblCopyMoveTitle.Size = New System.Drawing.Size(747, 38)
        Me.lblCopyMoveTitle.TabIndex = 14
        Me.lblCopyMoveTitle.Text = "Copy or Move Button #XX to Button #XX"
        Me.lblCopyMoveTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmSetupApp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(788, 521)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlCopyMove)
        Me.Controls.Add(Me.pnlSetup)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSetupApp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.pnlSetup.ResumeLayout(False)
        Me.pnlSetup.PerformLayout()
        Me.pnlCopyMove.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dlgFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtFileName As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnCancelSetup As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents txtButtonLabel As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblSetupTitle As System.Windows.Forms.Label
    Friend WithEvents txtParameters As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtMustBeRunning As System.Windows.Forms.TextBox
    Friend WithEvents txtMustNotBeRunning As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowseFile As System.Windows.Forms.Button
    Friend WithEvents btnBrowseDirectory As System.Windows.Forms.Button
    Friend WithEvents txtWorkingDirectory As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dlgFolder As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnMove As System.Windows.Forms.Button
    Friend WithEvents btnCopy As System.Windows.Forms.Button
    Friend WithEvents chkStartMinimized As System.Windows.Forms.CheckBox
    Friend WithEvents pnlSetup As System.Windows.Forms.Panel
    Friend WithEvents pnlCopyMove As System.Windows.Forms.Panel
    Friend WithEvents lblCopyMoveTitle As System.Windows.Forms.Label
    Friend WithEvents btnNewButton19 As System.Windows.Forms.Button
    Friend WithEvents btnNewButton18 As System.Windows.Forms.Button
    Friend WithEvents btnNewButton17 As System.Windows.Forms.Button
    Friend WithEvents btnNewButton16 As System.Windows.Forms.Button
    Friend WithEvents btnNewButton15 As System.Windows.Forms.Button
    Friend WithEvents btnNewButton14 As System.Windows.Forms.Button
    Friend WithEvents btnNewButton13 As System.Windows.Forms.Button
    Friend WithEvents btnNewButton12 As System.Windows.Forms.Button
    Friend WithEvents btnNewButton11 As System.Windows.Forms.Button
    Friend WithEvents btnNewButton10 As System.Windows.Forms.Button
    Friend WithEvents btnNewButton01 As System.Windows.Forms.Button
    Friend WithEvents btnNewButton09 As System.Windows.Forms.Button
    Friend WithEvents btnNewButton08 As System.Windows.Forms.Button
    Friend WithEvents btnNewButton07 As System.Windows.Forms.Button
    Friend WithEvents btnNewButton06 As System.Windows.Forms.Button
    Friend WithEvents btnNewButton05 As System.Windows.Forms.Button
    Friend WithEvents btnNewButton04 As System.Windows.Forms.Button
    Friend WithEvents btnNewButton03 As System.Windows.Forms.Button
    Friend WithEvents btnNewButton02 As System.Windows.Forms.Button
    Friend WithEvents btnNewButton00 As System.Windows.Forms.Button
    Friend WithEvents btnCancelCopyMove As System.Windows.Forms.Button
End Class
