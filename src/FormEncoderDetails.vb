' Edits one entry of Var.EncoderList, or builds a new one, from a Windows form. On load, the
' encoder list is filled only with encoders whose files exist under the Var.encLocation prefix. If
' an index was passed through LoadEncoder, the stored values then overwrite the defaults. Saving
' builds a fresh ClassUtils.EncoderData from the controls. An edited entry is disconnected,
' replaced in place and restarted, while a new one is appended. The whole list is then written to
' XML and the master EncoderControl reloads it.
Partial Public Class FormEncoderDetails
	Private mastForm As EncoderControl
	''' <summary>
	''' -1 marks a new encoder; any other value is the Var.EncoderList index being edited.
	''' </summary>
	Private encID As Integer = -1

	Public Sub New(masterForm As EncoderControl)
		mastForm = masterForm

		InitializeComponent()
	End Sub

	''' <summary>
	''' Must be set before the form is shown, because the Load handler reads encID once to decide
	''' between new and edit mode.
	''' </summary>
	Friend WriteOnly Property LoadEncoder() As Integer
		Set(value As Integer)
			encID = value
		End Set
	End Property

	Sub FormEncoderDetailsLoad(sender As Object, e As EventArgs) Handles MyBase.Load
		' Each encoder is offered only when all of its listed files are present; the display names
		' here must match the cases in comboEncoder_SelectedIndexChanged and the stored
		' streamEncoder values.
		If IO.File.Exists(Var.encLocation & "lame.exe") AndAlso IO.File.Exists(Var.encLocation & "lame_enc.dll") Then
			comboEncoder.Items.Add("MP3 Lame")
		End If
		If IO.File.Exists(Var.encLocation & "enc_aacPlus.exe") AndAlso IO.File.Exists(Var.encLocation & "enc_aacplus.dll") Then
			comboEncoder.Items.Add("AACplus")
		End If
		If IO.File.Exists(Var.encLocation & "flac.exe") AndAlso IO.File.Exists(Var.encLocation & "libmmd.dll") Then
			comboEncoder.Items.Add("Flac")
		End If
		If IO.File.Exists(Var.encLocation & "oggenc2.exe") Then
			comboEncoder.Items.Add("Ogg Vorbis")
		End If
		If IO.File.Exists(Var.encLocation & "opusenc.exe") Then
			comboEncoder.Items.Add("Opus")
		End If

		' Setting the index raises ComboSrvTypeSelectedIndexChanged, so the fields start in their
		' server-type-0 state before any stored entry is applied.
		comboSrvType.SelectedIndex = 0
		comboBitrate.SelectedIndex = 0

		If comboEncoder.Items.Count > 0 Then
			comboEncoder.SelectedIndex = 0
		Else
			' With the placeholder item selected, the enable box is unchecked and locked, so a
			' saved entry cannot be enabled. The placeholder also matches no case in
			' comboEncoder_SelectedIndexChanged.
			checkEnabled.Checked = False
			checkEnabled.Enabled = False
			comboEncoder.Items.Add("No Available Encoders!")
			comboEncoder.SelectedIndex = 0
		End If

		' Runs after the defaults above, so stored values replace them.
		If encID > -1 Then
			LoadThisEncoder()
		End If

	End Sub

	Private Sub LoadThisEncoder()
		txtEncName.Text = Var.EncoderList(encID).encoderName
		' Assigned before the text fields because the index change clears or resets some of them.
		' For example, type 2 writes "/listen" into the mount point, and the assignment below then
		' restores the stored mount.
		comboSrvType.SelectedIndex = Var.EncoderList(encID).serverType
		comboBitrate.SelectedItem = Var.EncoderList(encID).streamBitrate
		txtSampleRate.Text = Var.EncoderList(encID).streamSamplerate
		txtIp.Text = Var.EncoderList(encID).serverIP
		txtPort.Text = Var.EncoderList(encID).serverPort.ToString
		txtPass.Text = Var.EncoderList(encID).serverPass
		txtUser.Text = Var.EncoderList(encID).serverUser
		nmStreamID.Value = Var.EncoderList(encID).streamID
		txtMountPoint.Text = Var.EncoderList(encID).mountPoint
		txtStreamName.Text = Var.EncoderList(encID).streamName
		txtStreamDesc.Text = Var.EncoderList(encID).streamSlogan
		txtUrl.Text = Var.EncoderList(encID).streamURL
		txtGenre.Text = Var.EncoderList(encID).streamGenre
		txtIrc.Text = Var.EncoderList(encID).streamIRC
		txtIcq.Text = Var.EncoderList(encID).streamICQ
		txtAim.Text = Var.EncoderList(encID).streamAIM
		ckAutoTitle.Checked = Var.EncoderList(encID).AutoTitleOn
        txCustomTitle.Text = Var.EncoderList(encID).AutoTitle
		checkPublic.Checked = Var.EncoderList(encID).IsPublic
		nmReconnect.Value = Var.EncoderList(encID).reConnect
		If comboEncoder.SelectedItem IsNot "No Available Encoders!" Then
			checkEnabled.Checked = Var.EncoderList(encID).IsEnabled
		End If

		' Selecting a stored "Flac" re-runs comboEncoder_SelectedIndexChanged, which replaces the
		' sample rate loaded above with 44100.
		comboEncoder.SelectedItem = Var.EncoderList(encID).streamEncoder

	End Sub

	''' <summary>
	''' Each server type enables only its own fields, and for most of them clears what it disables.
	''' Type 1 disables txtUser but keeps its text, which is then saved. Types 0 and 1 keep the IRC,
	''' ICQ and AIM fields; types 2 and 3 clear them.
	''' </summary>
	Sub ComboSrvTypeSelectedIndexChanged(sender As Object, e As EventArgs) Handles comboSrvType.SelectedIndexChanged
		Select Case comboSrvType.SelectedIndex
			Case 0
				txtMountPoint.Enabled = False
				txtMountPoint.Text = Nothing
				txtUser.Enabled = False
				txtUser.Text = Nothing
				txtAdmUser.Enabled = False
				txtAdmUser.Text = Nothing
				txtAdmPass.Enabled = False
				txtAdmPass.Text = Nothing
				txtIrc.Enabled = True
				txtIcq.Enabled = True
				txtAim.Enabled = True
				nmStreamID.Enabled = False

			Case 1
				txtMountPoint.Enabled = False
				txtMountPoint.Text = Nothing
				txtUser.Enabled = False
				txtAdmUser.Enabled = False
				txtAdmUser.Text = Nothing
				txtAdmPass.Enabled = False
				txtAdmPass.Text = Nothing
				txtIrc.Enabled = True
				txtIcq.Enabled = True
				txtAim.Enabled = True
				nmStreamID.Enabled = True

			Case 2
				txtMountPoint.Enabled = True
				txtMountPoint.Text = "/listen"
				txtUser.Enabled = True
				txtAdmUser.Enabled = False
				txtAdmUser.Text = Nothing
				txtAdmPass.Enabled = False
				txtAdmPass.Text = Nothing
				txtIrc.Enabled = False
				txtIrc.Text = Nothing
				txtIcq.Enabled = False
				txtIcq.Text = Nothing
				txtAim.Enabled = False
				txtAim.Text = Nothing
				nmStreamID.Enabled = False

			Case 3
				txtMountPoint.Enabled = True
				txtMountPoint.Text = "/listen"
				txtUser.Enabled = True
				txtAdmUser.Enabled = True
				txtAdmPass.Enabled = True
				txtIrc.Enabled = False
				txtIrc.Text = Nothing
				txtIcq.Enabled = False
				txtIcq.Text = Nothing
				txtAim.Enabled = False
				txtAim.Text = Nothing
				nmStreamID.Enabled = False
		End Select

	End Sub

	Sub ButAddClick(sender As Object, e As EventArgs) Handles butAdd.Click
		Dim newEncoder As New ClassUtils.EncoderData

		newEncoder.encoderName = txtEncName.Text
		newEncoder.serverType = comboSrvType.SelectedIndex
		newEncoder.streamEncoder = comboEncoder.SelectedItem.ToString
		newEncoder.streamBitrate = comboBitrate.SelectedItem.ToString
		newEncoder.streamSamplerate = txtSampleRate.Text
		newEncoder.serverIP = txtIp.Text
		' The port is parsed before Var.EncoderList is touched, so text CInt cannot convert is
		' reported and the save stops with the list unchanged.
		Try
			newEncoder.serverPort = CInt(txtPort.Text)
		Catch ex As Exception
			MsgBox("Port: " & ex.Message, MsgBoxStyle.Critical, PluginFileName)
			Return
		End Try
		newEncoder.serverPass = txtPass.Text
		newEncoder.serverUser = txtUser.Text
		' The Decimal value of the numeric control is converted implicitly to the field type.
		newEncoder.streamID = nmStreamID.Value
		newEncoder.mountPoint = txtMountPoint.Text
		newEncoder.streamName = txtStreamName.Text
		newEncoder.streamSlogan = txtStreamDesc.Text
		newEncoder.streamURL = txtUrl.Text
		newEncoder.streamGenre = txtGenre.Text
		newEncoder.streamIRC = txtIrc.Text
		newEncoder.streamICQ = txtIcq.Text
		newEncoder.streamAIM = txtAim.Text
		newEncoder.IsPublic = checkPublic.Checked
		newEncoder.reConnect = nmReconnect.Value
		newEncoder.IsEnabled = checkEnabled.Checked
		newEncoder.AutoTitle = txCustomTitle.Text
		newEncoder.AutoTitleOn = ckAutoTitle.Checked

		' The old connection is stopped before the entry is replaced, so StartEncoder runs with
		' the new settings. XCast has no control on this form, so it is carried over from the old
		' entry.
		If encID > -1 Then
			mastForm.DisconnectEncoder(encID)
			newEncoder.XCast = Var.EncoderList(encID).XCast
			Var.EncoderList(encID) = newEncoder
			mastForm.StartEncoder(encID)
		Else
			Var.EncoderList.Add(newEncoder)
		End If

		' If the save fails, the dialog stays open even though Var.EncoderList has already been
		' changed in memory.
		If ClassUtils.SaveEncodersList(Var.EncoderList, "Plugin_Encoders_List.xml") Then
			mastForm.LoadEncoders()
			Close()
		End If

	End Sub

	Sub ButCloseClick(sender As Object, e As EventArgs) Handles butClose.Click
		Close()
	End Sub

	''' <summary>
	''' The custom title can be edited only while automatic titling is off.
	''' </summary>
	Private Sub ckAutoTitle_CheckedChanged(sender As Object, e As EventArgs) Handles ckAutoTitle.CheckedChanged
		If ckAutoTitle.Checked Then
			txCustomTitle.Enabled = False
		Else
			txCustomTitle.Enabled = True
		End If
	End Sub

	''' <summary>
	''' Flac disables the bitrate choice and fixes the sample rate at 44100, and ButAddClick saves
	''' that value.
	''' </summary>
	Private Sub comboEncoder_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboEncoder.SelectedIndexChanged
		Select Case comboEncoder.SelectedItem.ToString()
			Case "MP3 Lame"
				comboBitrate.Enabled = True
				txtSampleRate.Enabled = True
			Case "AACplus"
				comboBitrate.Enabled = True
				txtSampleRate.Enabled = False
			Case "Ogg Vorbis"
				comboBitrate.Enabled = True
				txtSampleRate.Enabled = True
			Case "Opus"
				comboBitrate.Enabled = True
				txtSampleRate.Enabled = False
            Case "Flac"
                comboBitrate.Enabled = False
                txtSampleRate.Text = "44100"
                txtSampleRate.Enabled = False
		End Select
	End Sub

End Class
