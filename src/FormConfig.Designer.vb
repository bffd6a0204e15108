<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormConfig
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormConfig))
        Me.topLabel = New System.Windows.Forms.Label()
        Me.grOptions = New System.Windows.Forms.GroupBox()
        Me.ckWindow = New System.Windows.Forms.CheckBox()
        Me.nmZone = New System.Windows.Forms.NumericUpDown()
        Me.lbZone = New System.Windows.Forms.Label()
        Me.butOK = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.editToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.deleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.grpSource = New System.Windows.Forms.GroupBox()
        Me.cbInput = New System.Windows.Forms.ComboBox()
        Me.lbInput = New System.Windows.Forms.Label()
        Me.lbMainSoundcard = New System.Windows.Forms.Label()
        Me.cbMainSoundcard = New System.Windows.Forms.ComboBox()
        Me.ckUsePlayer = New System.Windows.Forms.CheckBox()
        Me.ckAutoStart = New System.Windows.Forms.CheckBox()
        Me.grOptions.SuspendLayout()
        CType(Me.nmZone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.grpSource.SuspendLayout()
        Me.SuspendLayout()
        '
        'topLabel
        '
        Me.topLabel.BackColor = System.Drawing.Color.Black
        Me.topLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.topLabel.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.topLabel.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.topLabel.Location = New System.Drawing.Point(0, 0)
        Me.topLabel.Name = "topLabel"
        Me.topLabel.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.topLabel.Size = New System.Drawing.Size(333, 32)
        Me.topLabel.TabIndex = 30
        Me.topLabel.Text = "Encoder Settings"
        Me.topLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grOptions
        '
        Me.grOptions.Controls.Add(Me.ckAutoStart)
        Me.grOptions.Controls.Add(Me.ckWindow)
        Me.grOptions.Controls.Add(Me.nmZone)
        Me.grOptions.Controls.Add(Me.lbZone)
        Me.grOptions.Location = New System.Drawing.Point(12, 44)
        Me.grOptions.Name = "grOptions"
        Me.grOptions.Size = New System.Drawing.Size(309, 111)
        Me.grOptions.TabIndex = 31
        Me.grOptions.TabStop = False
        Me.grOptions.Text = "Options"
        '
        'ckWindow
        '
        Me.ckWindow.AutoSize = True
        Me.ckWindow.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckWindow.Location = New System.Drawing.Point(238, 18)
        Me.ckWindow.Name = "ckWindow"
        Me.ckWindow.Size = New System.Drawing.Size(65, 17)
        Me.ckWindow.TabIndex = 11
        Me.ckWindow.Text = "Window"
        Me.ckWindow.UseVisualStyleBackColor = True
        '
        'nmZone
        '
        Me.nmZone.Location = New System.Drawing.Point(257, 50)
        Me.nmZone.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nmZone.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nmZone.Name = "nmZone"
        Me.nmZone.Size = New System.Drawing.Size(46, 20)
        Me.nmZone.TabIndex = 10
        Me.nmZone.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'lbZone
        '
        Me.lbZone.Location = New System.Drawing.Point(6, 47)
        Me.lbZone.Name = "lbZone"
        Me.lbZone.Size = New System.Drawing.Size(100, 23)
        Me.lbZone.TabIndex = 9
        Me.lbZone.Text = "Plugin Zone"
        Me.lbZone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'butOK
        '
        Me.butOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butOK.Location = New System.Drawing.Point(130, 354)
        Me.butOK.Name = "butOK"
        Me.butOK.Size = New System.Drawing.Size(75, 23)
        Me.butOK.TabIndex = 32
        Me.butOK.Text = "OK"
        Me.butOK.UseVisualStyleBackColor = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.editToolStripMenuItem, Me.deleteToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "contextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(106, 48)
        '
        'editToolStripMenuItem
        '
        Me.editToolStripMenuItem.Name = "editToolStripMenuItem"
        Me.editToolStripMenuItem.Size = New System.Drawing.Size(105, 22)
        Me.editToolStripMenuItem.Text = "Edit"
        '
        'deleteToolStripMenuItem
        '
        Me.deleteToolStripMenuItem.Name = "deleteToolStripMenuItem"
        Me.deleteToolStripMenuItem.Size = New System.Drawing.Size(105, 22)
        Me.deleteToolStripMenuItem.Text = "Delete"
        '
        'grpSource
        '
        Me.grpSource.Controls.Add(Me.cbInput)
        Me.grpSource.Controls.Add(Me.lbInput)
        Me.grpSource.Controls.Add(Me.lbMainSoundcard)
        Me.grpSource.Controls.Add(Me.cbMainSoundcard)
        Me.grpSource.Controls.Add(Me.ckUsePlayer)
        Me.grpSource.Location = New System.Drawing.Point(12, 161)
        Me.grpSource.Name = "grpSource"
        Me.grpSource.Size = New System.Drawing.Size(309, 178)
        Me.grpSource.TabIndex = 33
        Me.grpSource.TabStop = False
        Me.grpSource.Text = "Source"
        '
        'cbInput
        '
        Me.cbInput.FormattingEnabled = True
        Me.cbInput.Location = New System.Drawing.Point(55, 108)
        Me.cbInput.Name = "cbInput"
        Me.cbInput.Size = New System.Drawing.Size(248, 21)
        Me.cbInput.TabIndex = 4
        '
        'lbInput
        '
        Me.lbInput.Location = New System.Drawing.Point(6, 108)
        Me.lbInput.Name = "lbInput"
        Me.lbInput.Size = New System.Drawing.Size(43, 23)
        Me.lbInput.TabIndex = 3
        Me.lbInput.Text = "Input"
        Me.lbInput.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbMainSoundcard
        '
        Me.lbMainSoundcard.Location = New System.Drawing.Point(6, 61)
        Me.lbMainSoundcard.Name = "lbMainSoundcard"
        Me.lbMainSoundcard.Size = New System.Drawing.Size(43, 23)
        Me.lbMainSoundcard.TabIndex = 2
        Me.lbMainSoundcard.Text = "Source"
        Me.lbMainSoundcard.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbMainSoundcard
        '
        Me.cbMainSoundcard.FormattingEnabled = True
        Me.cbMainSoundcard.Location = New System.Drawing.Point(55, 61)
        Me.cbMainSoundcard.Name = "cbMainSoundcard"
        Me.cbMainSoundcard.Size = New System.Drawing.Size(248, 21)
        Me.cbMainSoundcard.TabIndex = 1
        '
        'ckUsePlayer
        '
        Me.ckUsePlayer.AutoSize = True
        Me.ckUsePlayer.Location = New System.Drawing.Point(9, 32)
        Me.ckUsePlayer.Name = "ckUsePlayer"
        Me.ckUsePlayer.Size = New System.Drawing.Size(77, 17)
        Me.ckUsePlayer.TabIndex = 0
        Me.ckUsePlayer.Text = "Use Player"
        Me.ckUsePlayer.UseVisualStyleBackColor = True
        '
        'ckAutoStart
        '
        Me.ckAutoStart.AutoSize = True
        Me.ckAutoStart.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckAutoStart.Location = New System.Drawing.Point(230, 88)
        Me.ckAutoStart.Name = "ckAutoStart"
        Me.ckAutoStart.Size = New System.Drawing.Size(73, 17)
        Me.ckAutoStart.TabIndex = 12
        Me.ckAutoStart.Text = "Auto Start"
        Me.ckAutoStart.UseVisualStyleBackColor = True
        '
        'FormConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(333, 389)
        Me.Controls.Add(Me.grOptions)
        Me.Controls.Add(Me.grpSource)
        Me.Controls.Add(Me.topLabel)
        Me.Controls.Add(Me.butOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FormConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Settings"
        Me.grOptions.ResumeLayout(False)
        Me.grOptions.PerformLayout()
        CType(Me.nmZone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.grpSource.ResumeLayout(False)
        Me.grpSource.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents butOK As System.Windows.Forms.Button
	Private lbZone As System.Windows.Forms.Label
	Private nmZone As System.Windows.Forms.NumericUpDown
	Private grOptions As System.Windows.Forms.GroupBox
	Private topLabel As System.Windows.Forms.Label
    Private WithEvents ckWindow As System.Windows.Forms.CheckBox
	Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
	Friend WithEvents editToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents deleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents grpSource As System.Windows.Forms.GroupBox
    Friend WithEvents lbMainSoundcard As System.Windows.Forms.Label
    Friend WithEvents cbMainSoundcard As System.Windows.Forms.ComboBox
    Friend WithEvents ckUsePlayer As System.Windows.Forms.CheckBox
    Friend WithEvents cbInput As System.Windows.Forms.ComboBox
    Friend WithEvents lbInput As System.Windows.Forms.Label
    Private WithEvents ckAutoStart As System.Windows.Forms.CheckBox
End Class
