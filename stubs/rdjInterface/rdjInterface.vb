' Stand-in for the host's interface library (rdjInterface), which no registry serves: only the
' types and members that the plug-in and the host stand-in use.

Public Interface IPlugin
    ReadOnly Property PluginName As String
    ReadOnly Property PluginTitle As String
    ReadOnly Property PluginDescription As String
    ReadOnly Property PluginVersion As String
    ReadOnly Property PluginZone As Integer
    ReadOnly Property NotifyOnTrackChange As Boolean
    ReadOnly Property NotifyOnUIChange As Boolean
    ReadOnly Property NotifyOnPlaylistChange As Boolean
    ReadOnly Property HasActions As Boolean
    Sub ShowMain()
    Sub ShowConfig()
    Sub ShowAbout()
    Sub ReloadLanguage()
    Sub ReloadCategories()
    Sub Initialize(Host As IHost)
    Sub TrackChanged(dtr As TrackPlayer)
    Sub AddTrack2Plugin(trackID As Integer, triggerOn As Long, Optional ByVal Position As Integer = -1)
    Sub AddTrack2Plugin(trackID As TrackPlayer, triggerOn As Long, Optional ByVal Position As Integer = -1)
    Sub PlaylistChanged()
    Sub AutoDJStateChanged(newState As Boolean)
    Sub AssistedStateChanged(newState As Boolean)
    Sub InputStateChanged(newState As Boolean)
    Function AvailableActions() As List(Of Events.EventAction)
    Sub Closing()
    Sub KeyDown(sender As Object, e As KeyEventArgs)
    Function RunAction(ActionName As String, ByVal args() As String) As Boolean
End Interface

Public Interface IHost
    Function GetSetting(Section As String, Key As String, DefaultValue As String) As String
    Sub SaveSetting(Section As String, Key As String, Value As String)
    Property ReloadZones As Boolean
End Interface

''' <summary>The track the host's player is playing.</summary>
Public Class TrackPlayer
    Public Artist As String = ""
    Public Title As String = ""
End Class

Public Enum PluginActionTypes
    NoParameter
    OneParameter
End Enum

Public Class Vars
    Public Shared AlwaysOnTop As Boolean = False
End Class

Namespace Events
    ''' <summary>An action the plug-in offers the host's event scheduler.</summary>
    Public Class EventAction
        Public PluginName As String
        Public ActionName As String
        Public ActionType As PluginActionTypes
        Public Description As String

        Public Sub New(PluginName As String, ActionName As String, ActionType As PluginActionTypes, Description As String)
            Me.PluginName = PluginName
            Me.ActionName = ActionName
            Me.ActionType = ActionType
            Me.Description = Description
        End Sub
    End Class
End Namespace
