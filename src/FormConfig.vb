' Loads the plugin's saved options into the controls when shown; on OK, copies them into the
' shared settings variables, saves them through the host and closes. The zone read when the form
' is built is kept so that the host reloads zones only if the zone number changed.
Option Explicit

Imports System.Windows.Forms
Imports System
Imports Un4seen.Bass
Imports rdjInterface

Public Partial Class FormConfig
	
	Public Sub New()
		' The Me.InitializeComponent call is required for Windows Forms designer support.
		Me.InitializeComponent()
	End Sub
	
	Private oldZone     As Integer =MyHost.GetSetting(PluginFileName,"PluginZone","0")
 
	Private Sub FormConfigLoad(sender As Object, e As EventArgs) Handles MyBase.Load
		ckWindow.Checked = SepWindow
		ckUsePlayer.Checked = UsePlayer
		ckAutoStart.Checked = AutoStart
		' Math.Max raises a stored value below the control's minimum, such as the default 0 when
		' the minimum is 1, to that minimum.
		nmZone.Value = Math.Max(nmZone.Minimum, CInt(MyHost.GetSetting(PluginFileName,"PluginZone","0")))
	End Sub
	
	Private Sub ButOKClick(sender As Object, e As EventArgs) Handles butOK.Click
		SepWindow=ckWindow.Checked
		UsePlayer=ckUsePlayer.Checked
		AutoStart=ckAutoStart.Checked

		MyHost.SaveSetting(PluginFileName,"PluginZone",nmZone.Value.ToString)
	
		MyHost.SaveSetting(PluginFileName, "Window",SepWindow.ToString)
			MyHost.SaveSetting(PluginFileName, "UsePlayer",UsePlayer.ToString)
			MyHost.SaveSetting(PluginFileName, "AutoStart",AutoStart.ToString)


		PluginZone=nmZone.Value

		' The zone number is compared with the one read when the form was built, not with the one
		' shown at load.
		If oldZone <> nmZone.Value Then MyHost.ReloadZones = True

		Me.close
	End Sub
	

	
	Private Sub ckUsePlayer_CheckedChanged(sender As Object, e As EventArgs) Handles ckUsePlayer.CheckedChanged

		If ckUsePlayer.Checked= True then
			cbMainSoundcard.Enabled=False
			cbInput.Enabled=False
		End If

		If ckUsePlayer.Checked= False then
			cbMainSoundcard.Enabled=True
			cbInput.Enabled=True
		End If
		
	End Sub
	
	Private _myRecProc As RECORDPROC
	
	Private recChannel As Integer =0

	

End Class
