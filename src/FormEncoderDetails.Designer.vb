<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEncoderDetails
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormEncoderDetails))
		Me.grDetails = New System.Windows.Forms.GroupBox()
		Me.TabControl1 = New System.Windows.Forms.TabControl()
		Me.TabPage1 = New System.Windows.Forms.TabPage()
		Me.GroupBox1 = New System.Windows.Forms.GroupBox()
		Me.txtAdmPass = New System.Windows.Forms.TextBox()
		Me.txtAdmUser = New System.Windows.Forms.TextBox()
		Me.lblAdmPass = New System.Windows.Forms.Label()
		Me.lblAdmUser = New System.Windows.Forms.Label()
		Me.nmChannels = New System.Windows.Forms.NumericUpDown()
		Me.lblChannels = New System.Windows.Forms.Label()
		Me.txtSampleRate = New System.Windows.Forms.TextBox()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.txtUser = New System.Windows.Forms.TextBox()
		Me.lblUser = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.nmReconnect = New System.Windows.Forms.NumericUpDown()
		Me.lbAdminPass = New System.Windows.Forms.Label()
		Me.nmStreamID = New System.Windows.Forms.NumericUpDown()
		Me.lblEncName = New System.Windows.Forms.Label()
		Me.txtEncName = New System.Windows.Forms.TextBox()
		Me.lbogg = New System.Windows.Forms.Label()
		Me.checkEnabled = New System.Windows.Forms.CheckBox()
		Me.txtMountPoint = New System.Windows.Forms.TextBox()
		Me.lblMountPoint = New System.Windows.Forms.Label()
		Me.lblKbps = New System.Windows.Forms.Label()
		Me.lblEncoder = New System.Windows.Forms.Label()
		Me.comboEncoder = New System.Windows.Forms.ComboBox()
		Me.comboBitrate = New System.Windows.Forms.ComboBox()
		Me.txtPort = New System.Windows.Forms.TextBox()
		Me.lblPort = New System.Windows.Forms.Label()
		Me.lblType = New System.Windows.Forms.Label()
		Me.comboSrvType = New System.Windows.Forms.ComboBox()
		Me.txtPass = New System.Windows.Forms.TextBox()
		Me.lblPass = New System.Windows.Forms.Label()
		Me.txtIp = New System.Windows.Forms.TextBox()
		Me.lblIp = New System.Windows.Forms.Label()
		Me.TabPage2 = New System.Windows.Forms.TabPage()
		Me.GroupBox2 = New System.Windows.Forms.GroupBox()
		Me.txtStreamDesc = New System.Windows.Forms.TextBox()
		Me.txtStreamName = New System.Windows.Forms.TextBox()
		Me.lbStreamSlogan = New System.Windows.Forms.Label()
		Me.lbStreamName = New System.Windows.Forms.Label()
		Me.txCustomTitle = New System.Windows.Forms.TextBox()
		Me.ckAutoTitle = New System.Windows.Forms.CheckBox()
		Me.lbCustomTitle = New System.Windows.Forms.Label()
		Me.lblAim = New System.Windows.Forms.Label()
		Me.txtAim = New System.Windows.Forms.TextBox()
		Me.lblUrl = New System.Windows.Forms.Label()
		Me.lblIcq = New System.Windows.Forms.Label()
		Me.lblGenre = New System.Windows.Forms.Label()
		Me.txtIcq = New System.Windows.Forms.TextBox()
		Me.txtUrl = New System.Windows.Forms.TextBox()
		Me.lblIrc = New System.Windows.Forms.Label()
		Me.txtGenre = New System.Windows.Forms.TextBox()
		Me.txtIrc = New System.Windows.Forms.TextBox()
		Me.checkPublic = New System.Windows.Forms.CheckBox()
		Me.butClose = New System.Windows.Forms.Button()
		Me.butAdd = New System.Windows.Forms.Button()
		Me.grDetails.SuspendLayout()
		Me.TabControl1.SuspendLayout()
		Me.TabPage1.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		CType(Me.nmChannels, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.nmReconnect, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.nmStreamID, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TabPage2.SuspendLayout()
		Me.GroupBox2.SuspendLayout()
		Me.SuspendLayout()
		'
		'grDetails
		'
		Me.grDetails.Controls.Add(Me.TabControl1)
		Me.grDetails.Location = New System.Drawing.Point(13, 12)
		Me.grDetails.Name = "grDetails"
		Me.grDetails.Size = New System.Drawing.Size(392, 541)
		Me.grDetails.TabIndex = 2
		Me.grDetails.TabStop = false
		Me.grDetails.Text = "Stream Details"
		'
		'TabControl1
		'
		Me.TabControl1.Controls.Add(Me.TabPage1)
		Me.TabControl1.Controls.Add(Me.TabPage2)
		Me.TabControl1.Location = New System.Drawing.Point(6, 19)
		Me.TabControl1.Name = "TabControl1"
		Me.TabControl1.SelectedIndex = 0
		Me.TabControl1.Size = New System.Drawing.Size(378, 516)
		Me.TabControl1.TabIndex = 156
		'
		'TabPage1
		'
		Me.TabPage1.Controls.Add(Me.GroupBox1)
		Me.TabPage1.Location = New System.Drawing.Point(4, 22)
		Me.TabPage1.Name = "TabPage1"
		Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage1.Size = New System.Drawing.Size(370, 490)
		Me.TabPage1.TabIndex = 0
		Me.TabPage1.Text = "Basic Settings"
		Me.TabPage1.UseVisualStyleBackColor = true
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.txtAdmPass)
		Me.GroupBox1.Controls.Add(Me.txtAdmUser)
		Me.GroupBox1.Controls.Add(Me.lblAdmPass)
		Me.GroupBox1.Controls.Add(Me.lblAdmUser)
		Me.GroupBox1.Controls.Add(Me.nmChannels)
		Me.GroupBox1.Controls.Add(Me.lblChannels)
		Me.GroupBox1.Controls.Add(Me.txtSampleRate)
		Me.GroupBox1.Controls.Add(Me.Label3)
		Me.GroupBox1.Controls.Add(Me.txtUser)
		Me.GroupBox1.Controls.Add(Me.lblUser)
		Me.GroupBox1.Controls.Add(Me.Label1)
		Me.GroupBox1.Controls.Add(Me.Label2)
		Me.GroupBox1.Controls.Add(Me.nmReconnect)
		Me.GroupBox1.Controls.Add(Me.lbAdminPass)
		Me.GroupBox1.Controls.Add(Me.nmStreamID)
		Me.GroupBox1.Controls.Add(Me.lblEncName)
		Me.GroupBox1.Controls.Add(Me.txtEncName)
		Me.GroupBox1.Controls.Add(Me.lbogg)
		Me.GroupBox1.Controls.Add(Me.checkEnabled)
		Me.GroupBox1.Controls.Add(Me.txtMountPoint)
		Me.GroupBox1.Controls.Add(Me.lblMountPoint)
		Me.GroupBox1.Controls.Add(Me.lblKbps)
		Me.GroupBox1.Controls.Add(Me.lblEncoder)
		Me.GroupBox1.Controls.Add(Me.comboEncoder)
		Me.GroupBox1.Controls.Add(Me.comboBitrate)
		Me.GroupBox1.Controls.Add(Me.txtPort)
		Me.GroupBox1.Controls.Add(Me.lblPort)
		Me.GroupBox1.Controls.Add(Me.lblType)
		Me.GroupBox1.Controls.Add(Me.comboSrvType)
		Me.GroupBox1.Controls.Add(Me.txtPass)
		Me.GroupBox1.Controls.Add(Me.lblPass)
		Me.GroupBox1.Controls.Add(Me.txtIp)
		Me.GroupBox1.Controls.Add(Me.lblIp)
		Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(357, 478)
		Me.GroupBox1.TabIndex = 0
		Me.GroupBox1.TabStop = false
		Me.GroupBox1.Text = "Basic Settings"
		'
		'txtAdmPass
		'
		Me.txtAdmPass.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtAdmPass.Location = New System.Drawing.Point(121, 314)
		Me.txtAdmPass.Name = "txtAdmPass"
		Me.txtAdmPass.Size = New System.Drawing.Size(97, 20)
		Me.txtAdmPass.TabIndex = 12
		Me.txtAdmPass.UseSystemPasswordChar = true
		Me.txtAdmPass.Visible = false
		'
		'txtAdmUser
		'
		Me.txtAdmUser.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtAdmUser.Location = New System.Drawing.Point(121, 288)
		Me.txtAdmUser.Name = "txtAdmUser"
		Me.txtAdmUser.Size = New System.Drawing.Size(97, 20)
		Me.txtAdmUser.TabIndex = 11
		Me.txtAdmUser.Visible = false
		'
		'lblAdmPass
		'
		Me.lblAdmPass.Location = New System.Drawing.Point(21, 311)
		Me.lblAdmPass.Name = "lblAdmPass"
		Me.lblAdmPass.Size = New System.Drawing.Size(92, 23)
		Me.lblAdmPass.TabIndex = 38
		Me.lblAdmPass.Text = "Admin Password"
		Me.lblAdmPass.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.lblAdmPass.Visible = false
		'
		'lblAdmUser
		'
		Me.lblAdmUser.Location = New System.Drawing.Point(49, 286)
		Me.lblAdmUser.Name = "lblAdmUser"
		Me.lblAdmUser.Size = New System.Drawing.Size(64, 23)
		Me.lblAdmUser.TabIndex = 37
		Me.lblAdmUser.Text = "Admin User"
		Me.lblAdmUser.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.lblAdmUser.Visible = false
		'
		'nmChannels
		'
		Me.nmChannels.Location = New System.Drawing.Point(121, 101)
		Me.nmChannels.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
		Me.nmChannels.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
		Me.nmChannels.Name = "nmChannels"
		Me.nmChannels.Size = New System.Drawing.Size(64, 20)
		Me.nmChannels.TabIndex = 4
		Me.nmChannels.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.nmChannels.Value = New Decimal(New Integer() {2, 0, 0, 0})
		Me.nmChannels.Visible = false
		'
		'lblChannels
		'
		Me.lblChannels.Location = New System.Drawing.Point(48, 98)
		Me.lblChannels.Name = "lblChannels"
		Me.lblChannels.Size = New System.Drawing.Size(64, 23)
		Me.lblChannels.TabIndex = 30
		Me.lblChannels.Text = "Channels"
		Me.lblChannels.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.lblChannels.Visible = false
		'
		'txtSampleRate
		'
		Me.txtSampleRate.AutoCompleteCustomSource.AddRange(New String() {"8000", "11025", "16000", "22050", "32000", "44100", "48000"})
		Me.txtSampleRate.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
		Me.txtSampleRate.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
		Me.txtSampleRate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtSampleRate.Location = New System.Drawing.Point(121, 74)
		Me.txtSampleRate.Name = "txtSampleRate"
		Me.txtSampleRate.Size = New System.Drawing.Size(97, 20)
		Me.txtSampleRate.TabIndex = 3
		'
		'Label3
		'
		Me.Label3.Location = New System.Drawing.Point(24, 71)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(91, 23)
		Me.Label3.TabIndex = 29
		Me.Label3.Text = "Sample Rate"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtUser
		'
		Me.txtUser.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtUser.Enabled = false
		Me.txtUser.Location = New System.Drawing.Point(121, 235)
		Me.txtUser.Name = "txtUser"
		Me.txtUser.Size = New System.Drawing.Size(98, 20)
		Me.txtUser.TabIndex = 9
		'
		'lblUser
		'
		Me.lblUser.Location = New System.Drawing.Point(6, 232)
		Me.lblUser.Name = "lblUser"
		Me.lblUser.Size = New System.Drawing.Size(100, 23)
		Me.lblUser.TabIndex = 35
		Me.lblUser.Text = "User"
		Me.lblUser.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(56, 418)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(63, 23)
		Me.Label1.TabIndex = 42
		Me.Label1.Text = "Reconnect"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label2
		'
		Me.Label2.Location = New System.Drawing.Point(191, 418)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(69, 23)
		Me.Label2.TabIndex = 161
		Me.Label2.Text = "0 to disable"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'nmReconnect
		'
		Me.nmReconnect.Location = New System.Drawing.Point(125, 418)
		Me.nmReconnect.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
		Me.nmReconnect.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
		Me.nmReconnect.Name = "nmReconnect"
		Me.nmReconnect.Size = New System.Drawing.Size(60, 20)
		Me.nmReconnect.TabIndex = 15
		Me.nmReconnect.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.nmReconnect.Value = New Decimal(New Integer() {30, 0, 0, 0})
		'
		'lbAdminPass
		'
		Me.lbAdminPass.Location = New System.Drawing.Point(56, 392)
		Me.lbAdminPass.Name = "lbAdminPass"
		Me.lbAdminPass.Size = New System.Drawing.Size(63, 23)
		Me.lbAdminPass.TabIndex = 41
		Me.lbAdminPass.Text = "Stream ID"
		Me.lbAdminPass.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'nmStreamID
		'
		Me.nmStreamID.Location = New System.Drawing.Point(125, 392)
		Me.nmStreamID.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
		Me.nmStreamID.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
		Me.nmStreamID.Name = "nmStreamID"
		Me.nmStreamID.Size = New System.Drawing.Size(60, 20)
		Me.nmStreamID.TabIndex = 14
		Me.nmStreamID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.nmStreamID.Value = New Decimal(New Integer() {1, 0, 0, 0})
		'
		'lblEncName
		'
		Me.lblEncName.Location = New System.Drawing.Point(24, 17)
		Me.lblEncName.Name = "lblEncName"
		Me.lblEncName.Size = New System.Drawing.Size(91, 23)
		Me.lblEncName.TabIndex = 27
		Me.lblEncName.Text = "Encoder Title"
		Me.lblEncName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtEncName
		'
		Me.txtEncName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtEncName.Location = New System.Drawing.Point(121, 19)
		Me.txtEncName.Name = "txtEncName"
		Me.txtEncName.Size = New System.Drawing.Size(226, 20)
		Me.txtEncName.TabIndex = 1
		'
		'lbogg
		'
		Me.lbogg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.lbogg.Location = New System.Drawing.Point(48, 361)
		Me.lbogg.Name = "lbogg"
		Me.lbogg.Size = New System.Drawing.Size(230, 20)
		Me.lbogg.TabIndex = 40
		Me.lbogg.Text = "ogg = /*.ogg  |  opus = /*.opus"
		Me.lbogg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'checkEnabled
		'
		Me.checkEnabled.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.checkEnabled.Checked = true
		Me.checkEnabled.CheckState = System.Windows.Forms.CheckState.Checked
		Me.checkEnabled.Location = New System.Drawing.Point(125, 444)
		Me.checkEnabled.Margin = New System.Windows.Forms.Padding(1)
		Me.checkEnabled.Name = "checkEnabled"
		Me.checkEnabled.Size = New System.Drawing.Size(118, 24)
		Me.checkEnabled.TabIndex = 16
		Me.checkEnabled.Text = "Encoder Enabled"
		Me.checkEnabled.UseVisualStyleBackColor = true
		'
		'txtMountPoint
		'
		Me.txtMountPoint.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtMountPoint.Location = New System.Drawing.Point(120, 338)
		Me.txtMountPoint.Name = "txtMountPoint"
		Me.txtMountPoint.Size = New System.Drawing.Size(98, 20)
		Me.txtMountPoint.TabIndex = 13
		'
		'lblMountPoint
		'
		Me.lblMountPoint.Location = New System.Drawing.Point(5, 335)
		Me.lblMountPoint.Name = "lblMountPoint"
		Me.lblMountPoint.Size = New System.Drawing.Size(100, 23)
		Me.lblMountPoint.TabIndex = 39
		Me.lblMountPoint.Text = "MountPoint"
		Me.lblMountPoint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblKbps
		'
		Me.lblKbps.Location = New System.Drawing.Point(79, 44)
		Me.lblKbps.Name = "lblKbps"
		Me.lblKbps.Size = New System.Drawing.Size(36, 23)
		Me.lblKbps.TabIndex = 28
		Me.lblKbps.Text = "kbps"
		Me.lblKbps.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblEncoder
		'
		Me.lblEncoder.Location = New System.Drawing.Point(66, 128)
		Me.lblEncoder.Name = "lblEncoder"
		Me.lblEncoder.Size = New System.Drawing.Size(49, 23)
		Me.lblEncoder.TabIndex = 31
		Me.lblEncoder.Text = "Encoder"
		Me.lblEncoder.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'comboEncoder
		'
		Me.comboEncoder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.comboEncoder.FormattingEnabled = true
		Me.comboEncoder.Location = New System.Drawing.Point(121, 128)
		Me.comboEncoder.Name = "comboEncoder"
		Me.comboEncoder.Size = New System.Drawing.Size(119, 21)
		Me.comboEncoder.TabIndex = 5
		'
		'comboBitrate
		'
		Me.comboBitrate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.comboBitrate.FormattingEnabled = true
		Me.comboBitrate.Items.AddRange(New Object() {"24", "32", "40", "48", "56", "64", "72", "80", "96", "112", "128", "160", "192", "224", "256", "320"})
		Me.comboBitrate.Location = New System.Drawing.Point(121, 46)
		Me.comboBitrate.Name = "comboBitrate"
		Me.comboBitrate.Size = New System.Drawing.Size(98, 21)
		Me.comboBitrate.TabIndex = 2
		'
		'txtPort
		'
		Me.txtPort.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtPort.Location = New System.Drawing.Point(121, 208)
		Me.txtPort.Name = "txtPort"
		Me.txtPort.Size = New System.Drawing.Size(98, 20)
		Me.txtPort.TabIndex = 8
		Me.txtPort.Text = "8000"
		'
		'lblPort
		'
		Me.lblPort.Location = New System.Drawing.Point(76, 205)
		Me.lblPort.Name = "lblPort"
		Me.lblPort.Size = New System.Drawing.Size(33, 23)
		Me.lblPort.TabIndex = 34
		Me.lblPort.Text = "Port"
		Me.lblPort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblType
		'
		Me.lblType.Location = New System.Drawing.Point(48, 153)
		Me.lblType.Name = "lblType"
		Me.lblType.Size = New System.Drawing.Size(67, 23)
		Me.lblType.TabIndex = 32
		Me.lblType.Text = "Server Type"
		Me.lblType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'comboSrvType
		'
		Me.comboSrvType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.comboSrvType.FormattingEnabled = true
		Me.comboSrvType.Items.AddRange(New Object() {"Shoutcast", "Shoutcast v2", "ICECast v2"})
		Me.comboSrvType.Location = New System.Drawing.Point(121, 155)
		Me.comboSrvType.Name = "comboSrvType"
		Me.comboSrvType.Size = New System.Drawing.Size(119, 21)
		Me.comboSrvType.TabIndex = 6
		'
		'txtPass
		'
		Me.txtPass.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtPass.Location = New System.Drawing.Point(121, 261)
		Me.txtPass.Name = "txtPass"
		Me.txtPass.Size = New System.Drawing.Size(98, 20)
		Me.txtPass.TabIndex = 10
		Me.txtPass.UseSystemPasswordChar = true
		'
		'lblPass
		'
		Me.lblPass.Location = New System.Drawing.Point(15, 261)
		Me.lblPass.Name = "lblPass"
		Me.lblPass.Size = New System.Drawing.Size(100, 23)
		Me.lblPass.TabIndex = 36
		Me.lblPass.Text = "Password"
		Me.lblPass.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtIp
		'
		Me.txtIp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtIp.Location = New System.Drawing.Point(121, 182)
		Me.txtIp.Name = "txtIp"
		Me.txtIp.Size = New System.Drawing.Size(119, 20)
		Me.txtIp.TabIndex = 7
		'
		'lblIp
		'
		Me.lblIp.Location = New System.Drawing.Point(46, 180)
		Me.lblIp.Name = "lblIp"
		Me.lblIp.Size = New System.Drawing.Size(67, 23)
		Me.lblIp.TabIndex = 33
		Me.lblIp.Text = "Server IP"
		Me.lblIp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'TabPage2
		'
		Me.TabPage2.Controls.Add(Me.GroupBox2)
		Me.TabPage2.Location = New System.Drawing.Point(4, 22)
		Me.TabPage2.Name = "TabPage2"
		Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage2.Size = New System.Drawing.Size(370, 490)
		Me.TabPage2.TabIndex = 1
		Me.TabPage2.Text = "YP Settings"
		Me.TabPage2.UseVisualStyleBackColor = true
		'
		'GroupBox2
		'
		Me.GroupBox2.Controls.Add(Me.txtStreamDesc)
		Me.GroupBox2.Controls.Add(Me.txtStreamName)
		Me.GroupBox2.Controls.Add(Me.lbStreamSlogan)
		Me.GroupBox2.Controls.Add(Me.lbStreamName)
		Me.GroupBox2.Controls.Add(Me.txCustomTitle)
		Me.GroupBox2.Controls.Add(Me.ckAutoTitle)
		Me.GroupBox2.Controls.Add(Me.lbCustomTitle)
		Me.GroupBox2.Controls.Add(Me.lblAim)
		Me.GroupBox2.Controls.Add(Me.txtAim)
		Me.GroupBox2.Controls.Add(Me.lblUrl)
		Me.GroupBox2.Controls.Add(Me.lblIcq)
		Me.GroupBox2.Controls.Add(Me.lblGenre)
		Me.GroupBox2.Controls.Add(Me.txtIcq)
		Me.GroupBox2.Controls.Add(Me.txtUrl)
		Me.GroupBox2.Controls.Add(Me.lblIrc)
		Me.GroupBox2.Controls.Add(Me.txtGenre)
		Me.GroupBox2.Controls.Add(Me.txtIrc)
		Me.GroupBox2.Controls.Add(Me.checkPublic)
		Me.GroupBox2.Location = New System.Drawing.Point(6, 9)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.Size = New System.Drawing.Size(357, 475)
		Me.GroupBox2.TabIndex = 0
		Me.GroupBox2.TabStop = false
		Me.GroupBox2.Text = "Yellow Pages"
		'
		'txtStreamDesc
		'
		Me.txtStreamDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtStreamDesc.Location = New System.Drawing.Point(111, 167)
		Me.txtStreamDesc.Name = "txtStreamDesc"
		Me.txtStreamDesc.Size = New System.Drawing.Size(223, 20)
		Me.txtStreamDesc.TabIndex = 21
		'
		'txtStreamName
		'
		Me.txtStreamName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtStreamName.Location = New System.Drawing.Point(111, 128)
		Me.txtStreamName.Name = "txtStreamName"
		Me.txtStreamName.Size = New System.Drawing.Size(223, 20)
		Me.txtStreamName.TabIndex = 20
		'
		'lbStreamSlogan
		'
		Me.lbStreamSlogan.Location = New System.Drawing.Point(11, 164)
		Me.lbStreamSlogan.Name = "lbStreamSlogan"
		Me.lbStreamSlogan.Size = New System.Drawing.Size(94, 23)
		Me.lbStreamSlogan.TabIndex = 45
		Me.lbStreamSlogan.Text = "Stream Slogan"
		Me.lbStreamSlogan.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lbStreamName
		'
		Me.lbStreamName.Location = New System.Drawing.Point(8, 126)
		Me.lbStreamName.Name = "lbStreamName"
		Me.lbStreamName.Size = New System.Drawing.Size(97, 23)
		Me.lbStreamName.TabIndex = 44
		Me.lbStreamName.Text = "Stream Name"
		Me.lbStreamName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txCustomTitle
		'
		Me.txCustomTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txCustomTitle.Enabled = false
		Me.txCustomTitle.Location = New System.Drawing.Point(111, 67)
		Me.txCustomTitle.Name = "txCustomTitle"
		Me.txCustomTitle.Size = New System.Drawing.Size(223, 20)
		Me.txCustomTitle.TabIndex = 18
		'
		'ckAutoTitle
		'
		Me.ckAutoTitle.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.ckAutoTitle.Checked = true
		Me.ckAutoTitle.CheckState = System.Windows.Forms.CheckState.Checked
		Me.ckAutoTitle.Location = New System.Drawing.Point(42, 91)
		Me.ckAutoTitle.Margin = New System.Windows.Forms.Padding(1)
		Me.ckAutoTitle.Name = "ckAutoTitle"
		Me.ckAutoTitle.Size = New System.Drawing.Size(118, 24)
		Me.ckAutoTitle.TabIndex = 19
		Me.ckAutoTitle.Text = "Auto Title"
		Me.ckAutoTitle.UseVisualStyleBackColor = true
		'
		'lbCustomTitle
		'
		Me.lbCustomTitle.Location = New System.Drawing.Point(39, 64)
		Me.lbCustomTitle.Name = "lbCustomTitle"
		Me.lbCustomTitle.Size = New System.Drawing.Size(66, 23)
		Me.lbCustomTitle.TabIndex = 43
		Me.lbCustomTitle.Text = "Custom Title"
		Me.lbCustomTitle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblAim
		'
		Me.lblAim.Location = New System.Drawing.Point(72, 276)
		Me.lblAim.Name = "lblAim"
		Me.lblAim.Size = New System.Drawing.Size(33, 23)
		Me.lblAim.TabIndex = 48
		Me.lblAim.Text = "AIM"
		Me.lblAim.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtAim
		'
		Me.txtAim.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtAim.Location = New System.Drawing.Point(111, 279)
		Me.txtAim.Name = "txtAim"
		Me.txtAim.Size = New System.Drawing.Size(79, 20)
		Me.txtAim.TabIndex = 24
		Me.txtAim.Text = "N/A"
		'
		'lblUrl
		'
		Me.lblUrl.Location = New System.Drawing.Point(5, 209)
		Me.lblUrl.Name = "lblUrl"
		Me.lblUrl.Size = New System.Drawing.Size(100, 23)
		Me.lblUrl.TabIndex = 46
		Me.lblUrl.Text = "Station URL"
		Me.lblUrl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblIcq
		'
		Me.lblIcq.Location = New System.Drawing.Point(72, 301)
		Me.lblIcq.Name = "lblIcq"
		Me.lblIcq.Size = New System.Drawing.Size(33, 23)
		Me.lblIcq.TabIndex = 49
		Me.lblIcq.Text = "ICQ"
		Me.lblIcq.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblGenre
		'
		Me.lblGenre.Location = New System.Drawing.Point(5, 242)
		Me.lblGenre.Name = "lblGenre"
		Me.lblGenre.Size = New System.Drawing.Size(100, 23)
		Me.lblGenre.TabIndex = 47
		Me.lblGenre.Text = "Stream Genre"
		Me.lblGenre.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtIcq
		'
		Me.txtIcq.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtIcq.Location = New System.Drawing.Point(111, 304)
		Me.txtIcq.Name = "txtIcq"
		Me.txtIcq.Size = New System.Drawing.Size(79, 20)
		Me.txtIcq.TabIndex = 25
		Me.txtIcq.Text = "0"
		'
		'txtUrl
		'
		Me.txtUrl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtUrl.Location = New System.Drawing.Point(111, 209)
		Me.txtUrl.Name = "txtUrl"
		Me.txtUrl.Size = New System.Drawing.Size(223, 20)
		Me.txtUrl.TabIndex = 22
		Me.txtUrl.Text = "http://"
		'
		'lblIrc
		'
		Me.lblIrc.Location = New System.Drawing.Point(72, 327)
		Me.lblIrc.Name = "lblIrc"
		Me.lblIrc.Size = New System.Drawing.Size(33, 23)
		Me.lblIrc.TabIndex = 50
		Me.lblIrc.Text = "IRC"
		Me.lblIrc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtGenre
		'
		Me.txtGenre.AutoCompleteCustomSource.AddRange(New String() {
			"2-Step/British Garage", "Aboriginal Folk", "Aboriginal Rock", "Acadian", "Acappella", "Acid Folk", "Acid House", "Acid Jazz", "Acid Rock", "Acid Techno",
			"Acoustic Blues", "Acoustic Chicago Blues", "Acoustic Louisiana Blues", "Acoustic Memphis Blues", "Acoustic New Orleans Blues", "Acoustic Texas Blues", "Adult Alternative", "Adult Alternative Pop/Rock", "Adult Contemporary", "African Folk",
			"African Jazz", "Afro-Beat", "Afro-Brazilian", "Afro-Colombian", "Afro-Cuban", "Afro-Cuban Jazz", "Afro Peruvian", "Afro-Pop", "Album Rock", "Al-Jil",
			"Alternative CCM", "Alternative Country", "Alternative Country-Rock", "Alternative Dance", "Alternative Folk", "Alternative Metal", "Alternative Pop/Rock", "Alternative Rap", "Alternative Singer/Songwriter", "Ambient",
			"Ambient Breakbeat", "Ambient Dub", "Ambient House", "Ambient Pop", "Ambient Techno", "Americana", "American Jewish Pop", "American Popular Song", "American Punk", "American Trad Rock",
			"American Underground", "AM Pop", "Anarchist Punk", "Andalus Classical", "Andean Folk", "Anime Music", "Anti-Folk", "Apala", "Appalachian Folk", "Arena Rock",
			"Argentine Folk", "Armenian", "Armenian Folk", "Asian Folk", "Asian Pop", "Atonal", "Audiobooks", "Aussie Rock", "AustroPop", "Avant-Garde",
			"Avant-Garde Jazz", "Avant-Prog", "Bachata", "Bakersfield Sound", "Ballads", "Ballroom Dance", "Banda", "Bar Band", "Barbershop Quartet", "Baroque",
			"Baroque Pop", "Bass Music", "Bava", "Beach", "Beat Poetry", "Beguine", "Beguine Moderne", "Beguine Vide", "Belair", "Bel Canto Opera",
			"Belly Dancing", "Bhangra", "Big Band", "Big Band Latino", "Big Beat", "Bikutsi", "Black Gospel", "Blaxploitation", "Bluebeat", "Blue-Eyed Soul",
			"Bluegrass", "Bluegrass-Gospel", "Blue Humor", "Blues", "Blues Gospel", "Blues Revival", "Blues-Rock", "Bolero", "Bollywood", "Bombara",
			"Boogaloo", "Boogie Rock", "Boogie-Woogie", "Bop", "Bossa Nova", "Brass Band", "Brazilian Folk", "Brazilian Jazz", "Brazilian Pop", "Brill Building Pop",
			"British Blues", "British Dance Bands", "British Folk", "British Folk-Rock", "British Invasion", "British Metal", "British Psychedelia", "British Punk", "British Rap", "British Trad Rock",
			"Britpop", "Broken Beat", "Brown-Eyed Soul", "Bubblegum", "Bulgarian Folk", "C-86", "Cabaret", "Cadence", "Cajun", "Calypso",
			"Canterbury Scene", "Caribbean Folk", "Carnatic", "Carnival", "Carols", "Cartoon Music", "Cast Recordings", "CCM", "Celebrity", "Celtic",
			"Celtic Folk", "Celtic Fusion", "Celtic Gospel", "Celtic New Age", "Celtic Pop", "Celtic Rock", "Ceremonial", "Cha-Cha", "Chamber Jazz", "Chamber Music",
			"Chamber Pop", "Changui", "Chant", "Chants", "Chanukah", "Charanga", "Chassidic", "Chicago Blues", "Chicago Soul", "Children's",
			"Children's Folk", "Children's Stories", "Chilean Folk", "Chimurenga", "Chinese Classical", "Chinese Folk", "Chinese Pop", "Chinese Pop-Rock", "Choral", "Choro",
			"Chouval Bwa", "Christian Comedy", "Christian Metal", "Christian Punk", "Christian Rap", "Christian Rock", "Christmas", "Circus Music", "Classical", "Classical Crossover",
			"Classical Guitar", "Classical Pop", "Classic Female Blues", "Classic Jazz", "Close Harmony", "Club/Dance", "Cocktail", "College Rock", "Comedy", "Comedy Rap",
			"Comedy Rock", "Compas", "Computer Music", "Conceptual Art", "Conjunto", "Contemporary Bluegrass", "Contemporary Blues", "Contemporary Celtic", "Contemporary Country", "Contemporary Flamenco",
			"Contemporary Folk", "Contemporary Gospel", "Contemporary Instrumental", "Contemporary Jazz", "Contemporary Native American", "Contemporary R&B", "Contemporary Reggae", "Contemporary Singer/Songwriter", "Continental Jazz", "Cool",
			"Corrido", "Country", "Country Blues", "Country Boogie", "Country Comedy", "Country-Folk", "Country Gospel", "Country-Pop", "Country-Rock", "Country-Soul",
			"Cowboy", "Cowpunk", "Creative Orchestra", "Creole", "Crossover Jazz", "Cuatro", "Cuban Jazz", "Cuban Pop", "Cumbia", "Dance Bands",
			"Dancehall", "Dance-Pop", "Dance-Rock", "Danzon", "Dark Ambient", "Death Metal/Black Metal", "Deep Funk", "Deep Funk Revival", "Deep Soul", "Delta Blues",
			"Demonstration/Test Disc", "Detroit Blues", "Detroit Rock", "Detroit Techno", "Dhrupad", "Dimotiko", "Dirty Blues", "Dirty Rap", "Dirty South", "Disco",
			"Dixieland", "Dixieland Revival", "DJ", "Djabdong", "Documentary", "Doom Metal", "Doo Wop", "Downbeat", "Downtempo", "Drama",
			"Dream Pop", "Drill'n'bass", "Drinking Songs", "Dub", "Dub Poetry", "Dutch Pop", "Early American Blues", "Early British Pop/Rock", "Early Creative", "Early Music",
			"East Coast Blues", "East Coast Rap", "Easter", "Eastern Europe", "Eastern European Pop", "Easy Listening", "Easy Pop", "Educational", "Egyptian/Sudanese Music", "Electric Blues",
			"Electric Chicago Blues", "Electric Country Blues", "Electric Delta Blues", "Electric Harmonica Blues", "Electric Memphis Blues", "Electric Texas Blues", "Electro", "Electro-Acoustic", "Electro-Industrial", "Electro-Jazz",
			"Electronic", "Electronica", "Electro-Techno", "Emo", "Enka", "Environmental", "Erotica", "Ethiopian Pop", "Ethnic", "Ethnic Comedy",
			"Ethnic Fusion", "Euro-Dance", "European Folk", "Euro-Pop", "Euro-Rock", "Exercise", "Exotica", "Experimental", "Experimental Ambient", "Experimental Big Band",
			"Experimental Dub", "Experimental Electro", "Experimental Jungle", "Experimental Rock", "Experimental Techno", "Fado", "Fairy Tales", "Fantasy", "Field Recordings", "Fight Songs",
			"Film Music", "Finger-Picked Guitar", "Finnish Folk", "Flamenco", "Folk", "Folk-Blues", "Folk-Jazz", "Folklore", "Folk-Pop", "Folk Revival",
			"Folk-Rock", "Folksongs", "Foreign Language Rap", "Foreign Language Rock", "Forro", "Frat Rock", "Freakbeat", "Free Folk", "Free Funk", "Free Improvisation",
			"Free Jazz", "Freestyle", "French Chanson", "French Folk", "French Pop", "French Rock", "Fuji", "Funk", "Funk Metal", "Funky Breaks",
			"Fusion", "Gabba", "Gamelan", "Game Sounds", "Gangsta Rap", "Garage/House", "Garage Punk", "Garage Rap/Grime", "Garage Rock", "Garage Rock Revival",
			"Gay", "Gay Comedy", "Gay Country", "Gay Gospel", "Georgian Choir", "German Liedermacher", "German Schlager", "German Volksmusik", "G-Funk", "Giddha",
			"Girl Group", "Glam Rock", "Glitch", "Glitter", "Goa Trance", "Go-Go", "Golden Age", "Gospel", "Gospel Choir", "Goth Metal",
			"Goth Rock", "Greek Folk", "Gregorian Chant", "Grindcore", "Grunge", "Grupero", "Guaguancó", "Guitar Virtuoso", "Gwo Ka", "Gypsy",
			"Hair Metal", "Halloween", "Happy Hardcore", "Hard Bop", "Hardcore Punk", "Hardcore Rap", "Hardcore Techno", "Hard Rock", "Harmonica Blues", "Harmony Vocal Group",
			"Hawaiian Pop", "Healing", "Heartland Rock", "Heavy Metal", "Hebrew", "Highlife", "Hi-NRG", "Hip-Hop", "Holiday", "Hong Kong Pop",
			"Honky Tonk", "Hot Jazz", "Hot Rod", "Hot Rod Revival", "House", "Hungarian Folk", "Hymns", "IDM", "Illbient", "Impressionist",
			"Improvisation", "Indian Classical", "Indian Folk", "Indian Pop", "Indie Electronic", "Indie Pop", "Indie Rock", "Indigenous", "Indipop", "Industrial",
			"Industrial Dance", "Industrial Drum'n'Bass", "Industrial Metal", "Inspirational", "Instructional", "Instrumental Country", "Instrumental Gospel", "Instrumental Pop", "Instrumental Rock", "International Folk",
			"International Pop", "Interview", "Inuit", "Iran-Classical", "Irish Folk", "Italian Folk", "Italian Pop", "Jaipongan", "Jam Bands", "Jangle Pop",
			"Japanese Orchestral", "Japanese Pop", "Japanese Rock", "Jazz", "Jazz Blues", "Jazz-Funk", "Jazz-House", "Jazz-Pop", "Jazz-Rap", "Jazz-Rock",
			"Jesus Rock", "Jewish Folk", "Jewish Music", "Jibaro", "Jit", "Jive", "Joik", "Jug Band", "Juju", "Juke Joint Blues",
			"Jump Blues", "Jungle/Drum'n'bass", "Junkanoo", "Kabuki", "Karaoke", "Kayokyoku", "Kecak", "Khmer Dance", "Klezmer", "Kora",
			"Korean Pop", "Korean Rock", "Kraut Rock", "Laika", "Lambada", "LA Punk", "Latin", "Latin CCM", "Latin Comedy", "Latin Dance",
			"Latin Folk", "Latin Freestyle", "Latin Gospel", "Latin Jazz", "Latin Pop", "Latin Rap", "Latin Rock", "Latin Soul", "Left-Field Hip-Hop", "Left-Field House",
			"Lo-Fi", "Louisiana Blues", "Lounge", "Lovers Rock", "Lullabies", "Macapat Poetry", "Madchester", "Mainstream Jazz", "Makossa", "Mambo",
			"Mantras", "Marabi", "March", "Marches", "Mariachi", "Math Rock", "Mbalax", "Mbaqanga", "M-Base", "Mbira",
			"Mbube", "Mbuti Choral", "Medieval", "Meditation", "Memphis Blues", "Memphis Soul", "Mento", "Merengue", "Merenhouse", "Merseybeat",
			"Mexican Folk", "Microhouse", "Microsound", "Microtonal", "Middle Eastern Pop", "Midwest Rap", "Military", "Mini Jazz", "Minimalism", "Minimal Techno",
			"Minstrel", "Miscellaneous", "Mixed Media", "Mod", "Modal Music", "Modern Acoustic Blues", "Modern Big Band", "Modern Composition", "Modern Creative", "Modern Delta Blues",
			"Modern Electric Blues", "Modern Electric Chicago Blues", "Modern Electric Texas Blues", "Modern Free", "Modern Son", "Mod Revival", "Mood Music", "Moravian Folk", "Morna", "Morning Radio",
			"Motown", "Movie Themes", "MPB", "Mugam", "Musette", "Musical Comedy", "Musicals", "Musical Theater", "Music Hall", "Musique Actuelle",
			"Musique Concrète", "Mystical Minimalism", "Nashville Sound/Countrypolitan", "Nationalist", "Nature", "Neo-Bop", "Neo-Classical", "Neo-Classical Metal", "Neo-Electro", "Neo-Glam",
			"Neo-Prog", "Neo-Psychedelia", "Neo-Romantic", "Neo-Soul", "Neo-Traditional", "Neo-Traditional Folk", "Neo-Traditionalist Country", "New Acoustic", "New Age", "New Age Tone Poems",
			"Newbeat", "New Jack Swing", "New Orleans Blues", "New Orleans Brass Bands", "New Orleans Jazz", "New Orleans R&B", "New Romantic", "New Traditionalist", "New Wave", "New Wave of British Heavy Metal",
			"New Wave/Post-Punk Revival", "New York Blues", "New York Punk", "New York Salsa", "New Zealand Rock", "Nissiotiko", "Noh", "Noise", "Noise Pop", "Noise-Rock",
			"Norteño", "Northern Soul", "Norwegian Folk", "Nostalgia", "Novelty", "Novelty Ragtime", "No Wave", "Nu Breaks", "Nueva Cancion", "Nueva Trova",
			"Nursery Rhymes", "Nyahbinghi", "Obscuro", "Observational Humor", "Oi!", "Okinawan Pop", "Okinawan Traditional", "Old-School Rap", "Old-Timey", "Omutibo",
			"Onda Grupera", "Opera", "Operettas", "Oratories", "Orchestral", "Orchestral Jazz", "Orchestral Pop", "Original Score", "Outlaw Country", "Pachanga",
			"Paisley Underground", "Pan-Global", "Party Rap", "Party Soca", "Peruvian Folk", "Philly Soul", "Piano Blues", "Piedmont Blues", "Pipe Bands", "Plena",
			"Poetry", "Political Comedy", "Political Folk", "Political Rap", "Political Reggae", "Polka", "Pop", "Pop Idol", "Pop-Metal", "Pop-Rap",
			"Pop/Rock", "Pop-Soul", "Pop Underground", "Portuguese Music", "Post-Bop", "Post-Disco", "Post-Grunge", "Post-Hardcore", "Post-Minimalism", "Post-Punk",
			"Post-Rock/Experimental", "Post-Romantic", "Power Metal", "Power Pop", "Praise & Worship", "Prank Calls", "Prewar Blues", "Prewar Country Blues", "Prewar Gospel Blues", "Process-Generated",
			"Progressive Alternative", "Progressive Big Band", "Progressive Bluegrass", "Progressive Country", "Progressive Electronic", "Progressive Folk", "Progressive House", "Progressive Jazz", "Progressive Metal", "Progressive Trance",
			"Prog-Rock/Art Rock", "Proto-Punk", "Psychedelic", "Psychedelic Pop", "Psychedelic Soul", "Psychobilly", "Pub Rock", "Punk", "Punk Blues", "Punk Metal",
			"Punk-Pop", "Punk Revival", "Pygmy", "Qawwali", "Quadrille", "Quechua", "Queercore", "Quiet Storm", "Radio Plays", "Radio Shows",
			"Radio Works", "Raga", "Ragga", "Ragtime", "Rai", "Rakugo", "Ranchera", "Rap", "Rap-Metal", "Rap-Rock",
			"Rapso", "Rave", "R&B", "Read-Along Stories", "Reggae", "Reggae Gospel", "Reggae-Pop", "Reggaeton", "Relaxation", "Rembetika",
			"Renaissance", "Retro-Rock", "Retro-Soul", "Retro Swing", "Rhumba", "Riot Grrrl", "Rock", "Rockabilly", "Rockabilly Revival", "Rock en Español",
			"Rock & Roll", "Rocksteady", "Rodeo", "Romantic", "Roots Reggae", "Roots Rock", "Russian Folk", "Sacred Choral", "Sacred Vocal", "Sadcore",
			"Salsa", "Samba", "Satire", "Scandinavian Folk", "Scandinavian Metal", "Scandinavian Pop", "Scottish Folk", "Screamo", "Scriptures", "Sea Shanties",
			"Séga", "Self-Help", "Shaabi", "Sharki", "Shibuya-Kei", "Shinto", "Shock Jock", "Shoegaze", "Show Tunes", "Sing-Along",
			"Singer/Songwriter", "Ska", "Ska-Punk", "Ska Revival", "Skatepunk", "Sketch Comedy", "Skiffle", "Slack-Key Guitar", "Slide Guitar Blues", "Slowcore",
			"Sludge Metal", "Smooth Jazz", "Smooth Reggae", "Smooth Soul", "Soca", "Social Commentary", "Society Dance Band", "Soft Rock", "Software/Sounds", "Solo Instrumental",
			"Son", "Sonero", "Song Parody", "Songster", "Sophisti-Pop", "Soukous", "Soul", "Soul-Blues", "Soul-Jazz", "Sound Art",
			"Sound Collage", "Sound Effects", "Sound Sculpture", "Soundtrack", "Soundtracks", "South African Folk", "South African Pop", "Southeast Asian Music", "Southern Gospel", "Southern Rap",
			"Southern Rock", "Southern Soul", "Space", "Space Age Pop", "Space Rock", "Spanish Folk", "Speeches", "Speed Metal", "Spiritual", "Spirituals",
			"Spoken Word", "Sports Anthems", "Spouge", "Spy Music", "Square Dance", "Standards", "Standup Comedy", "Steel Band", "St Louis Blues", "Stoner Metal",
			"Straight-Edge", "Stride", "String Bands", "Structured Improvisation", "Sunshine Pop", "Surf", "Surf Revival", "Swamp Blues", "Swamp Pop", "Swedish Folk",
			"Swedish Pop/Rock", "Sweet Bands", "Swing", "Switzerland Folk", "Symphonic Black Metal", "Synth Pop", "Taarab", "Taiwanese Pop", "Tango", "Tape Music",
			"Tech-House", "Techno", "Techno Bass", "Techno-Dub", "Techno-Tribal", "Teen Idol", "Teen Pop", "Tejano", "Television Music", "Texas Blues",
			"Tex-Mex", "Thai Pop", "Thanksgiving", "Third Stream", "Third Wave Ska Revival", "Thrash", "Throat Singing", "Timba", "Tin Pan Alley Pop", "Torch Songs",
			"Township Jazz", "Traditional", "Traditional Bluegrass", "Traditional Cajun", "Traditional Celtic", "Traditional Chinese", "Traditional Country", "Traditional European Folk", "Traditional Folk", "Traditional Gospel",
			"Traditional Irish Folk", "Traditional Japanese", "Traditional Korean", "Traditional Middle Eastern Folk", "Traditional Native American", "Traditional Pop", "Traditional Scottish Folk", "Trad Jazz", "Trance", "Travel",
			"Tribal-House", "Tribute Albums", "Trip-Hop", "Tropical", "Tropicalia", "Trot", "Trova", "Truck Driving Country", "Turkish Folk", "Turkish Music",
			"Turntablism", "TV Soundtracks", "Twee Pop", "Underground Rap", "Uptown Soul", "Urban", "Urban Blues", "Urban Cowboy", "Urban Folk", "Vallenato",
			"Vaudeville", "Vaudeville Blues", "Vaudou", "Video", "Video Game Music", "Vocal", "Vocalese", "Vocal Jazz", "Vocal Pop", "Waltz",
			"Wedding Music", "West Coast Blues", "West Coast Jazz", "West Coast Rap", "Western Swing", "Western Swing Revival", "Women's", "Work Songs", "World", "Worldbeat",
			"World Fusion", "Yodeling", "Zouk", "Zydeco"})
		Me.txtGenre.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
		Me.txtGenre.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
		Me.txtGenre.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtGenre.Location = New System.Drawing.Point(111, 244)
		Me.txtGenre.Name = "txtGenre"
		Me.txtGenre.Size = New System.Drawing.Size(83, 20)
		Me.txtGenre.TabIndex = 23
		Me.txtGenre.Text = "Misc"
		'
		'txtIrc
		'
		Me.txtIrc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtIrc.Location = New System.Drawing.Point(111, 330)
		Me.txtIrc.Name = "txtIrc"
		Me.txtIrc.Size = New System.Drawing.Size(79, 20)
		Me.txtIrc.TabIndex = 26
		Me.txtIrc.Text = "N/A"
		'
		'checkPublic
		'
		Me.checkPublic.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.checkPublic.Checked = true
		Me.checkPublic.CheckState = System.Windows.Forms.CheckState.Checked
		Me.checkPublic.Location = New System.Drawing.Point(42, 26)
		Me.checkPublic.Margin = New System.Windows.Forms.Padding(1)
		Me.checkPublic.Name = "checkPublic"
		Me.checkPublic.Size = New System.Drawing.Size(118, 24)
		Me.checkPublic.TabIndex = 17
		Me.checkPublic.Text = "Public Stream"
		Me.checkPublic.UseVisualStyleBackColor = true
		'
		'butClose
		'
		Me.butClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.butClose.Location = New System.Drawing.Point(314, 559)
		Me.butClose.Name = "butClose"
		Me.butClose.Size = New System.Drawing.Size(92, 25)
		Me.butClose.TabIndex = 2
		Me.butClose.Text = "Close"
		Me.butClose.UseVisualStyleBackColor = true
		'
		'butAdd
		'
		Me.butAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.butAdd.Location = New System.Drawing.Point(154, 559)
		Me.butAdd.Name = "butAdd"
		Me.butAdd.Size = New System.Drawing.Size(154, 25)
		Me.butAdd.TabIndex = 1
		Me.butAdd.Text = "Save Stream"
		Me.butAdd.UseVisualStyleBackColor = true
		'
		'FormEncoderDetails
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(418, 596)
		Me.Controls.Add(Me.butClose)
		Me.Controls.Add(Me.butAdd)
		Me.Controls.Add(Me.grDetails)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
		Me.MaximizeBox = false
		Me.Name = "FormEncoderDetails"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Encoder Details"
		Me.grDetails.ResumeLayout(false)
		Me.TabControl1.ResumeLayout(false)
		Me.TabPage1.ResumeLayout(false)
		Me.GroupBox1.ResumeLayout(false)
		Me.GroupBox1.PerformLayout
		CType(Me.nmChannels,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.nmReconnect,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.nmStreamID,System.ComponentModel.ISupportInitialize).EndInit
		Me.TabPage2.ResumeLayout(false)
		Me.GroupBox2.ResumeLayout(false)
		Me.GroupBox2.PerformLayout
		Me.ResumeLayout(false)
	End Sub

	Private lblPort As System.Windows.Forms.Label
	Private txtPort As System.Windows.Forms.TextBox
	Private txtEncName As System.Windows.Forms.TextBox
	Private lblType As System.Windows.Forms.Label
	Private WithEvents comboEncoder As System.Windows.Forms.ComboBox
	Private lblEncoder As System.Windows.Forms.Label
	Private WithEvents butClose As System.Windows.Forms.Button
	Private grDetails As System.Windows.Forms.GroupBox
	Private lblMountPoint As System.Windows.Forms.Label
	Private txtMountPoint As System.Windows.Forms.TextBox
	Private WithEvents comboSrvType As System.Windows.Forms.ComboBox
	Private WithEvents comboBitrate As System.Windows.Forms.ComboBox
	Private lblKbps As System.Windows.Forms.Label
	Private checkEnabled As System.Windows.Forms.CheckBox
	Private checkPublic As System.Windows.Forms.CheckBox
	Private lblIrc As System.Windows.Forms.Label
	Private lblIcq As System.Windows.Forms.Label
	Private lblAim As System.Windows.Forms.Label
	Private lblIp As System.Windows.Forms.Label
	Private lblPass As System.Windows.Forms.Label
	Private lblUrl As System.Windows.Forms.Label
	Private lblGenre As System.Windows.Forms.Label
	Private txtIp As System.Windows.Forms.TextBox
	Private txtPass As System.Windows.Forms.TextBox
	Private txtUrl As System.Windows.Forms.TextBox
	Private txtGenre As System.Windows.Forms.TextBox
	Private txtIrc As System.Windows.Forms.TextBox
	Private txtIcq As System.Windows.Forms.TextBox
	Private txtAim As System.Windows.Forms.TextBox
	Private WithEvents butAdd As System.Windows.Forms.Button
	Private WithEvents lbCustomTitle As System.Windows.Forms.Label
	Private WithEvents txCustomTitle As System.Windows.Forms.TextBox
	Private WithEvents ckAutoTitle As System.Windows.Forms.CheckBox
	Friend WithEvents lbogg As System.Windows.Forms.Label
	Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
	Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
	Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
	Private WithEvents lblEncName As System.Windows.Forms.Label
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Private WithEvents lbAdminPass As System.Windows.Forms.Label
	Friend WithEvents nmStreamID As System.Windows.Forms.NumericUpDown
	Private WithEvents Label1 As System.Windows.Forms.Label
	Private WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents nmReconnect As System.Windows.Forms.NumericUpDown
	Private WithEvents txtUser As System.Windows.Forms.TextBox
	Private WithEvents lblUser As System.Windows.Forms.Label
	Friend WithEvents lbStreamName As System.Windows.Forms.Label
	Friend WithEvents lbStreamSlogan As System.Windows.Forms.Label
	Friend WithEvents txtStreamName As System.Windows.Forms.TextBox
	Friend WithEvents txtStreamDesc As System.Windows.Forms.TextBox
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents txtSampleRate As System.Windows.Forms.TextBox
	Friend WithEvents nmChannels As System.Windows.Forms.NumericUpDown
	Private WithEvents lblChannels As System.Windows.Forms.Label
	Private WithEvents lblAdmPass As System.Windows.Forms.Label
	Private WithEvents lblAdmUser As System.Windows.Forms.Label
	Private WithEvents txtAdmPass As System.Windows.Forms.TextBox
	Private WithEvents txtAdmUser As System.Windows.Forms.TextBox

	End Class
