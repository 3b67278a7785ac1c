<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAppControlPanel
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAppControlPanel))
        Me.btnApp00 = New System.Windows.Forms.Button()
        Me.btnApp01 = New System.Windows.Forms.Button()
        Me.btnApp02 = New System.Windows.Forms.Button()
        Me.btnApp03 = New System.Windows.Forms.Button()
        Me.btnApp04 = New System.Windows.Forms.Button()
        Me.btnApp05 = New System.Windows.Forms.Button()
        Me.btnApp06 = New System.Windows.Forms.Button()
        Me.btnApp07 = New System.Windows.Forms.Button()
        Me.btnApp08 = New System.Windows.Forms.Button()
        Me.btnApp09 = New System.Windows.Forms.Button()
        Me.tsMain = New System.Windows.Forms.ToolStrip()
        Me.tslblTitle = New System.Windows.Forms.ToolStripLabel()
        Me.tsbtnExit = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnMinimize = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnAbout = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnHelp = New System.Windows.Forms.ToolStripButton()
        Me.tmrMain = New System.Windows.Forms.Timer(Me.components)
        Me.btnApp15 = New System.Windows.Forms.Button()
        Me.btnApp16 = New System.Windows.Forms.Button()
        Me.btnApp17 = New System.Windows.Forms.Button()
        Me.btnApp18 = New System.Windows.Forms.Button()
        Me.btnApp19 = New System.Windows.Forms.Button()
        Me.btnApp13 = New System.Windows.Forms.Button()
        Me.btnApp14 = New System.Windows.Forms.Button()
        Me.btnApp12 = New System.Windows.Forms.Button()
        Me.btnApp11 = New System.Windows.Forms.Button()
        Me.btnApp10 = New System.Windows.Forms.Button()
        Me.tsMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnApp00
        '
        Me.btnApp00.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApp00.Location = New System.Drawing.Point(12, 28)
        Me.btnApp00.Name = "btnApp00"
        Me.btnApp00.Size = New System.Drawing.Size(90, 36)
        Me.btnApp00.TabIndex = 1
        Me.btnApp00.Tag = "0"
        Me.btnApp00.UseVisualStyleBackColor = True
        '
        'btnApp01
        '
        Me.btnApp01.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApp01.Location = New System.Drawing.Point(102, 28)
        Me.btnApp01.Name = "btnApp01"
        Me.btnApp01.Size = New System.Drawing.Size(90, 36)
        Me.btnApp01.TabIndex = 2
        Me.btnApp01.Tag = "1"
        Me.btnApp01.UseVisualStyleBackColor = True
        '
        'btnApp02
        '
        Me.btnApp02.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApp02.Location = New System.Drawing.Point(192, 28)
        Me.btnApp02.Name = "btnApp02"
        Me.btnApp02.Size = New System.Drawing.Size(90, 36)
        Me.btnApp02.TabIndex = 3
        Me.btnApp02.Tag = "2"
        Me.btnApp02.UseVisualStyleBackColor = True
        '
        'btnApp03
        '
        Me.btnApp03.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApp03.Location = New System.Drawing.Point(282, 28)
        Me.btnApp03.Name = "btnApp03"
        Me.btnApp03.Size = New System.Drawing.Size(90, 36)
        Me.btnApp03.TabIndex = 5
        Me.btnApp03.Tag = "3"
        Me.btnApp03.UseVisualStyleBackColor = True
        '
        'btnApp04
        '
        Me.btnApp04.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApp04.Location = New System.Drawing.Point(372, 28)
        Me.btnApp04.Name = "btnApp04"
        Me.btnApp04.Size = New System.Drawing.Size(90, 36)
        Me.btnApp04.TabIndex = 4
        Me.btnApp04.Tag = "4"
        Me.btnApp04.UseVisualStyleBackColor = True
        '
        'btnApp05
        '
        Me.btnApp05.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApp05.Location = New System.Drawing.Point(462, 28)
        Me.btnApp05.Name = "btnApp05"
        Me.btnApp05.Size = New System.Drawing.Size(90, 36)
        Me.btnApp05.TabIndex = 10
        Me.btnApp05.Tag = "5"
        Me.btnApp05.UseVisualStyleBackColor = True
        '
        'btnApp06
        '
        Me.btnApp06.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApp06.Location = New System.Drawing.Point(552, 28)
        Me.btnApp06.Name = "btnApp06"
        Me.btnApp06.Size = New System.Drawing.Size(90, 36)
        Me.btnApp06.TabIndex = 9
        Me.btnApp06.Tag = "6"
        Me.btnApp06.UseVisualStyleBackColor = True
        '
        'btnApp07
        '
        Me.btnApp07.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApp07.Location = New System.Drawing.Point(642, 28)
        Me.btnApp07.Name = "btnApp07"
        Me.btnApp07.Size = New System.Drawing.Size(90, 36)
        Me.btnApp07.TabIndex = 8
        Me.btnApp07.Tag = "7"
        Me.btnApp07.UseVisualStyleBackColor = True
        '
        'btnApp08
        '
        Me.btnApp08.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApp08.Location = New System.Drawing.Point(732, 28)
        Me.btnApp08.Name = "btnApp08"
        Me.btnApp08.Size = New System.Drawing.Size(90, 36)
        Me.btnApp08.TabIndex = 7
        Me.btnApp08.Tag = "8"
        Me.btnApp08.UseVisualStyleBackColor = True
        '
        'btnApp09
        '
        Me.btnApp09.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApp09.Location = New System.Drawing.Point(822, 28)
        Me.btnApp09.Name = "btnApp09"
        Me.btnApp09.Size = New System.Drawing.Size(90, 36)
        Me.btnApp09.TabIndex = 6
        Me.btnApp09.Tag = "9"
        Me.btnApp09.UseVisualStyleBackColor = True
        '
        'tsMain
        '
        Me.tsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslblTitle, Me.tsbtnExit, Me.tsbtnMinimize, Me.tsbtnAbout, Me.tsbtnHelp})
        Me.tsMain.Location = New System.Drawing.Point(0, 0)
        Me.tsMain.Name = "tsMain"
        Me.tsMain.Size = New System.Drawing.Size(923, 25)
        Me.tsMain.TabIndex = 11
        '
        'tslblTitle
        '
        Me.tslblTitle.Name = "tslblTitle"
        Me.tslblTitle.Size = New System.Drawing.Size(177, 22)
        Me.tslblTitle.Text = "AppControlPanel v1.0 by FENVEVIK"
        '
        'tsbtnExit
        '
        Me.tsbtnExit.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbtnExit.Image = My.Resources.Resources.exit_red
        Me.tsbtnExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnExit.Name = "tsbtnExit"
        Me.tsbtnExit.Size = New System.Drawing.Size(45, 22)
        Me.tsbtnExit.Text = "Exit"
        '
        'tsbtnMinimize
        '
        Me.tsbtnMinimize.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbtnMinimize.Image = My.Resources.Resources.minimize_gray
        Me.tsbtnMinimize.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnMinimize.Name = "tsbtnMinimize"
        Me.tsbtnMinimize.Size = New System.Drawing.Size(76, 22)
        Me.tsbtnMinimize.Text = "Minimize"
        '
        'tsbtnAbout
        '
        Me.tsbtnAbout.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbtnAbout.Image = My.Resources.Resources.info_blue
        Me.tsbtnAbout.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnAbout.Name = "tsbtnAbout"
        Me.tsbtnAbout.Size = New System.Drawing.Size(60, 22)
        Me.tsbtnAbout.Text = "About"
        '
        'tsbtnHelp
        '
        Me.tsbtnHelp.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbtnHelp.Image = My.Resources.Resources.help_olive
        Me.tsbtnHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnHelp.Name = "tsbtnHelp"
        Me.tsbtnHelp.Size = New System.Drawing.Size(52, 22)
        Me.tsbtnHelp.Text = "Help"
        '
        'btnApp15
        '
        Me.btnApp15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApp15.Location = New System.Drawing.Point(462, 64)
        Me.btnApp15.Name = "btnApp15"
        Me.btnApp15.Size = New System.Drawing.Size(90, 36)
        Me.btnApp15.TabIndex = 21
        Me.btnApp15.Tag = "5"
        Me.btnApp15.UseVisualStyleBackColor = True
        '
        'btnApp16
        '
        Me.btnApp16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApp16.Location = New System.Drawing.Point(552, 64)
        Me.btnApp16.Name = "btnApp16"
        Me.btnApp16.Size = New System.Drawing.Size(90, 36)
        Me.btnApp16.TabIndex = 20
        Me.btnApp16.Tag = "6"
        Me.btnApp16.UseVisualStyleBackColor = True
        '
        'btnApp17
        '
        Me.btnApp17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApp17.Location = New System.Drawing.Point(642, 64)
        Me.btnApp17.Name = "btnApp17"
        Me.btnApp17.Size = New System.Drawing.Size(90, 36)
        Me.btnApp17.TabIndex = 19
        Me.btnApp17.Tag = "7"
        Me.btnApp17.UseVisualStyleBackColor = True
        '
        'btnApp18
        '
        Me.btnApp18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApp18.Location = New System.Drawing.Point(732, 64)
        Me.btnApp18.Name = "btnApp18"
        Me.btnApp18.Size = New System.Drawing.Size(90, 36)
        Me.btnApp18.TabIndex = 18
        Me.btnApp18.Tag = "8"
        Me.btnApp18.UseVisualStyleBackColor = True
        '
        'btnApp19
        '
        Me.btnApp19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApp19.Location = New System.Drawing.Point(822, 64)
        Me.btnApp19.Name = "btnApp19"
        Me.btnApp19.Size = New System.Drawing.Size(90, 36)
        Me.btnApp19.TabIndex = 17
        Me.btnApp19.Tag = "9"
        Me.btnApp19.UseVisualStyleBackColor = True
        '
        'btnApp13
        '
        Me.btnApp13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApp13.Location = New System.Drawing.Point(282, 64)
        Me.btnApp13.Name = "btnApp13"
        Me.btnApp13.Size = New System.Drawing.Size(90, 36)
        Me.btnApp13.TabIndex = 16
        Me.btnApp13.Tag = "3"
        Me.btnApp13.UseVisualStyleBackColor = True
        '
        'btnApp14
        '
        Me.btnApp14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApp14.Location = New System.Drawing.Point(372, 64)
        Me.btnApp14.Name = "btnApp14"
        Me.btnApp14.Size = New System.Drawing.Size(90, 36)
        Me.btnApp14.TabIndex = 15
        Me.btnApp14.Tag = "4"
        Me.btnApp14.UseVisualStyleBackColor = True
        '
        'btnApp12
        '
        Me.btnApp12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApp12.Location = New System.Drawing.Point(192, 64)
        Me.btnApp12.Name = "btnApp12"
        Me.btnApp12.Size = New System.Drawing.Size(90, 36)
        Me.btnApp12.TabIndex = 14
        Me.btnApp12.Tag = "2"
        Me.btnApp12.UseVisualStyleBackColor = True
        '
        'btnApp11
        '
        Me.btnApp11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApp11.Location = New System.Drawing.Point(102, 64)
        Me.btnApp11.Name = "btnApp11"
        Me.btnApp11.Size = New System.Drawing.Size(90, 36)
        Me.btnApp11.TabIndex = 13
        Me.btnApp11.Tag = "1"
        Me.btnApp11.UseVisualStyleBackColor = True
        '
        'btnApp10
        '
        Me.btnApp10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApp10.Location = New System.Drawing.Point(12, 64)
        Me.btnApp10.Name = "btnApp10"
        Me.btnApp10.Size = New System.Drawing.Size(90, 36)
        Me.btnApp10.TabIndex = 12
        Me.btnApp10.Tag = "0"
        Me.btnApp10.UseVisualStyleBackColor = True
        '
        'frmAppControlPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(923, 107)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnApp15)
        Me.Controls.Add(Me.btnApp16)
        Me.Controls.Add(Me.btnApp17)
        Me.Controls.Add(Me.btnApp18)
        Me.Controls.Add(Me.btnApp19)
        Me.Controls.Add(Me.btnApp13)
        Me.Controls.Add(Me.btnApp14)
        Me.Controls.Add(Me.btnApp12)
        Me.Controls.Add(Me.btnApp11)
        Me.Controls.Add(Me.btnApp10)
        Me.Controls.Add(Me.tsMain)
        Me.Controls.Add(Me.btnApp05)
        Me.Controls.Add(Me.btnApp06)
        Me.Controls.Add(Me.btnApp07)
        Me.Controls.Add(Me.btnApp08)
        Me.Controls.Add(Me.btnApp09)
        Me.Controls.Add(Me.btnApp03)
        Me.Controls.Add(Me.btnApp04)
        Me.Controls.Add(Me.btnApp02)
        Me.Controls.Add(Me.btnApp01)
        Me.Controls.Add(Me.btnApp00)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAppControlPanel"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.tsMain.ResumeLayout(False)
        Me.tsMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnApp00 As System.Windows.Forms.Button
    Friend WithEvents btnApp01 As System.Windows.Forms.Button
    Friend WithEvents btnApp02 As System.Windows.Forms.Button
    Friend WithEvents btnApp03 As System.Windows.Forms.Button
    Friend WithEvents btnApp04 As System.Windows.Forms.Button
    Friend WithEvents btnApp05 As System.Windows.Forms.Button
    Friend WithEvents btnApp06 As System.Windows.Forms.Button
    Friend WithEvents btnApp07 As System.Windows.Forms.Button
    Friend WithEvents btnApp08 As System.Windows.Forms.Button
    Friend WithEvents btnApp09 As System.Windows.Forms.Button
    Friend WithEvents tsMain As System.Windows.Forms.ToolStrip
    Friend WithEvents tslblTitle As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tsbtnExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnMinimize As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnAbout As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents tmrMain As System.Windows.Forms.Timer
    Friend WithEvents btnApp15 As System.Windows.Forms.Button
    Friend WithEvents btnApp16 As System.Windows.Forms.Button
    Friend WithEvents btnApp17 As System.Windows.Forms.Button
    Friend WithEvents btnApp18 As System.Windows.Forms.Button
    Friend WithEvents btnApp19 As System.Windows.Forms.Button
    Friend WithEvents btnApp13 As System.Windows.Forms.Button
    Friend WithEvents btnApp14 As System.Windows.Forms.Button
    Friend WithEvents btnApp12 As System.Windows.Forms.Button
    Friend WithEvents btnApp11 As System.Windows.Forms.Button
    Friend WithEvents btnApp10 As System.Windows.Forms.Button

End Class
