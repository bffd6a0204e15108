' Connects the encoder controls to the host through the IPlugin interface. Initialize stores the
' host and fills the shared Var module with settings and the encoder list. When the
' separate-window setting is on, it puts the encoder control into its own form; otherwise LoadGUI
' hands that control to the host for embedding. Host actions arrive at RunAction, which starts or
' stops encoders by index into the shared EncoderList, and Initialize calls it itself when
' AutoStart is set. Members such as PluginZone and ShowMain read values that only Initialize sets,
' so it has to run first.
Option Strict Off

Imports System.Text
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Reflection
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Windows.Forms
Imports rdjInterface

Public Class PluginEncoder
    Implements IPlugin

    ''' <summary>
    ''' Shared instance that RunAction works through to load, start and disconnect encoders; it is a
    ''' separate object from xCoder, which is the control shown on screen and the one that receives
    ''' title updates.
    ''' </summary>
    Friend Shared MyEncoder As New EncoderControl
    ''' <summary>
    ''' Backing list for AvailableActions; the action names added there must match the Case labels
    ''' in RunAction exactly.
    ''' </summary>
    Private MyEvents As New List(Of rdjInterface.Events.EventAction)
    Private xCoder As New EncoderControl
    ''' <summary>
    ''' Created only when SepWindow is True during Initialize, and Nothing otherwise.
    ''' </summary>
    Friend encForm As EncoderForm

    Private ReadOnly Property PluginName As String Implements IPlugin.PluginName
        Get
            Return "AltaCast"
        End Get
    End Property
    Private ReadOnly Property PluginTitle As String Implements IPlugin.PluginTitle
        Get
            Return "AltaCast"
        End Get
    End Property
    Private ReadOnly Property PluginDescription As String Implements IPlugin.PluginDescription
        Get
            Return "Internet Streaming plugin for RadioDJ"
        End Get
    End Property
    Private ReadOnly Property PluginVersion As String Implements IPlugin.PluginVersion
        Get
            Return "2.5.5"
        End Get
    End Property
    ''' <summary>
    ''' The host setting defaults to "0" when absent; CInt throws if the stored value is not
    ''' numeric.
    ''' </summary>
    Private ReadOnly Property PluginZone As Integer Implements IPlugin.PluginZone
        Get
            'Return 0 For Audio
            'Return 4 For Audio Extension
            'Return 8 For Video
            Return CInt(MyHost.GetSetting(PluginFileName, "PluginZone", "0"))
        End Get
    End Property
    Private ReadOnly Property NotifyOnTrackChange As Boolean Implements IPlugin.NotifyOnTrackChange
        Get
            Return True
        End Get
    End Property
    Private ReadOnly Property NotifyOnUIChange As Boolean Implements IPlugin.NotifyOnUIChange
        Get
            Return False
        End Get
    End Property
    Private ReadOnly Property NotifyOnPlaylistChange As Boolean Implements IPlugin.NotifyOnPlaylistChange
        Get
            Return False
        End Get
    End Property
    Private ReadOnly Property HasActions As Boolean Implements IPlugin.HasActions
        Get
            Return True
        End Get
    End Property
    Private Sub ShowMain() Implements IPlugin.ShowMain
        ' The guard is needed because encForm exists only in separate-window mode.
        If SepWindow Then
            encForm.Show()
        Else
            MsgBox("This plugin has no main interface.", MsgBoxStyle.Information, PluginFileName)
        End If
    End Sub

    Private Sub ShowConfig() Implements IPlugin.ShowConfig
        Dim frmConfig As New FormConfig
        frmConfig.Show()
    End Sub

    Private Sub ShowAbout() Implements IPlugin.ShowAbout
        Dim frmAbout As New About
        frmAbout.Show()
    End Sub

    Private Sub ReloadLanguage() Implements IPlugin.ReloadLanguage
        MessageBox.Show("Reload !")
    End Sub

    Private Sub ReloadCategories() Implements IPlugin.ReloadCategories
    End Sub

    ''' <summary>
    ''' MyHost must be assigned first because every GetSetting call below goes through it, and
    ''' PluginFileName, the assembly name, is the settings section key for this plugin's own values.
    ''' </summary>
    Public Sub Initialize(Host As rdjInterface.IHost) Implements rdjInterface.IPlugin.Initialize
        MyHost = Host
        PluginFileName = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
        Var.PluginName = PluginName

        AppPath = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)
        ' The trailing separator lets file names be appended directly to land inside the encoders
        ' folder.
        encLocation = System.IO.Path.Combine(AppPath, "encoders\")
        StationName = MyHost.GetSetting("settings_general", "StationName", "0")
        StationSlogan = MyHost.GetSetting("settings_general", "StationSlogan", "0")
        ' Index positions in this list are the encoder numbers that RunAction loops over and that
        ' the single-encoder actions take as their argument.
        EncoderList = ClassUtils.LoadEncodersList("Plugin_Encoders_List.xml")

        ' If the stored text cannot be converted to Boolean, CBool throws and the empty Catch
        ' keeps the module default: True here, False for SepWindow, True for UsePlayer.
        Try
            AutoStart = CBool(MyHost.GetSetting(PluginFileName, "AutoStart", "True"))
        Catch
        End Try

        Try
            SepWindow = CBool(MyHost.GetSetting(PluginFileName, "Window", "False"))
        Catch
        End Try

        If SepWindow Then
            With xCoder
                .Dock = System.Windows.Forms.DockStyle.Fill
                .Location = New System.Drawing.Point(0, 0)
                .Name = "AltaCast"
                .Size = New System.Drawing.Size(632, 446)
                .TabIndex = 0
            End With

            ' The form gets the host's AlwaysOnTop value as it stands at this moment.
            encForm = New EncoderForm
            encForm.TopMost = rdjInterface.Vars.AlwaysOnTop
            ' Layout is suspended while the docked control is added, so the form lays out once on
            ' resume.
            encForm.SuspendLayout()
            encForm.Controls.Add(xCoder)
            encForm.ResumeLayout(False)
            encForm.Show()

        End If

        Try
            UsePlayer = CBool(MyHost.GetSetting(PluginFileName, "UsePlayer", "True"))
        Catch
        End Try

        ' This runs last so that the encoder list and all flags are already loaded. Passing
        ' Nothing for args works because the StartAllEncoders case never reads it.
        If AutoStart Then RunAction("StartAllEncoders", Nothing)
    End Sub

    Private Sub TrackChanged(dtr As rdjInterface.TrackPlayer) Implements rdjInterface.IPlugin.TrackChanged
        ' Forwards the host's new track to the displayed control so it can update the stream
        ' title.
        xCoder.UpdateTitle(dtr)
    End Sub

    Private Sub AddTrack2Plugin(trackID As Integer, triggerOn As Long, Optional ByVal Position As Integer = -1) Implements rdjInterface.IPlugin.AddTrack2Plugin
    End Sub

    Private Sub AddTrack2Plugin(trackID As rdjInterface.TrackPlayer, triggerOn As Long, Optional ByVal Position As Integer = -1) Implements rdjInterface.IPlugin.AddTrack2Plugin
    End Sub

    Private Sub PlaylistChanged() Implements rdjInterface.IPlugin.PlaylistChanged
    End Sub

    Private Sub AutoDJStateChanged(newState As Boolean) Implements rdjInterface.IPlugin.AutoDJStateChanged
    End Sub

    Private Sub AssistedStateChanged(newState As Boolean) Implements rdjInterface.IPlugin.AssistedStateChanged
    End Sub

    Private Sub InputStateChanged(newState As Boolean) Implements rdjInterface.IPlugin.InputStateChanged
    End Sub

    ''' <summary>
    ''' Offers four actions: two with no parameter, and two that take an encoder number, which
    ''' RunAction reads as args(0).
    ''' </summary>
    Private Function AvailableActions() As List(Of rdjInterface.Events.EventAction) Implements rdjInterface.IPlugin.AvailableActions
        Dim NewEvent As rdjInterface.Events.EventAction = New rdjInterface.Events.EventAction(PluginName, "StartAllEncoders", rdjInterface.PluginActionTypes.NoParameter, "Starts all encoders.")
        MyEvents.Add(NewEvent)
        NewEvent = New rdjInterface.Events.EventAction(PluginName, "StopAllEncoders", rdjInterface.PluginActionTypes.NoParameter, "Stops all encoders.")
        MyEvents.Add(NewEvent)
        NewEvent = New rdjInterface.Events.EventAction(PluginName, "StartSingleEncoder", rdjInterface.PluginActionTypes.OneParameter, "Specify encoder number as argument")
        MyEvents.Add(NewEvent)
        NewEvent = New rdjInterface.Events.EventAction(PluginName, "StopSingleEncoder", rdjInterface.PluginActionTypes.OneParameter, "Specify encoder number as argument")
        MyEvents.Add(NewEvent)
        Return MyEvents
    End Function

    ''' <summary>
    ''' Returns the control only in embedded mode; in separate-window mode xCoder is already a child
    ''' of encForm, so the host gets Nothing.
    ''' </summary>
    Public Function LoadGUI() As System.Windows.Forms.UserControl
        If Not SepWindow Then
            Return xCoder
        Else
            Return Nothing
        End If
    End Function

    Private Sub Closing() Implements rdjInterface.IPlugin.Closing
    End Sub

    Private Sub KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Implements rdjInterface.IPlugin.KeyDown
    End Sub

    ''' <summary>
    ''' Returns False for every action, whatever its outcome.
    ''' </summary>
    Private Function RunAction(ActionName As String, ByVal args() As String) As Boolean Implements rdjInterface.IPlugin.RunAction
        Select Case ActionName
            Case "StartAllEncoders"
                ' The list is reloaded first so the loop covers the current encoders; an encoder
                ' whose start throws is passed over and the later ones are still started.
                MyEncoder.LoadEncoders()
                For Encoder As Integer = 0 To EncoderList.Count - 1
                    Try
                        MyEncoder.StartEncoder(Encoder)
                    Catch ex As Exception
                    End Try
                Next

            Case "StopAllEncoders"
                For Encoder As Integer = 0 To EncoderList.Count - 1
                    Try
                        ' Encoders without an XCast have never been set up for casting and are
                        ' passed over; one that is down and waiting to reconnect is stopped too.
                        If IsNothing(EncoderList.Item(Encoder).XCast) = False Then
                            If EncoderList.Item(Encoder).XCast.Running Then
                                EncoderList.Item(Encoder).XCast.Disconnect()
                            End If
                            MyEncoder.LoadEncoders()
                        End If
                    Catch ex As Exception
                    End Try
                Next

            Case "StartSingleEncoder"
                ' args(0) is a zero-based index into EncoderList, so "2" selects the third entry.
                ' IsNumeric also accepts "1.6", which CInt rounds to 2. Disabled encoders are left
                ' untouched.
                If IsNumeric(args(0)) Then
                    If EncoderList.Item(CInt(args(0))).IsEnabled = True Then
                        MyEncoder.StartEncoder(CInt(args(0)))
                    End If
                End If

            Case "StopSingleEncoder"
                ' Same index rule as StartSingleEncoder; an enabled encoder is disconnected
                ' through DisconnectEncoder rather than through its XCast directly.
                If IsNumeric(args(0)) Then
                    If EncoderList.Item(CInt(args(0))).IsEnabled = True Then
                        MyEncoder.DisconnectEncoder(CInt(args(0)))
                    End If
                End If
        End Select

        Return False
    End Function

End Class
