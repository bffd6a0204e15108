' Stand-in for the radio automation host: loads a plug-in assembly, creates its IPlugin class,
' keeps its settings in host_settings.txt beside this program, docks the plug-in's panel and
' calls the plug-in's handlers from a menu. Usage: Host.exe path/to/Plugin.dll
Imports System.IO
Imports System.Reflection
Imports rdjInterface

Public Class Host
    Inherits Form
    Implements IHost

    Private ReadOnly settingsFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "host_settings.txt")
    Private ReadOnly settings As New Dictionary(Of String, String)
    Private ReadOnly plugin As IPlugin

    Public Property ReloadZones As Boolean Implements IHost.ReloadZones

    <STAThread()> Public Shared Sub Main(args As String())
        ' As a host on .NET does, an exception that a handler lets out is reported and the host goes on.
        AddHandler Application.ThreadException, Sub(sender, e) MsgBox(e.Exception.Message, MsgBoxStyle.Critical)
        Application.Run(New Host(args(0)))
    End Sub

    Public Sub New(pluginPath As String)
        ClientSize = New Size(640, 480)
        settings("settings_general" & vbTab & "StationName") = "My Station"
        settings("settings_general" & vbTab & "StationSlogan") = "The best music"
        If File.Exists(settingsFile) Then
            For Each line As String In File.ReadAllLines(settingsFile)
                Dim parts As String() = line.Split(New Char() {ControlChars.Tab}, 3)
                settings(parts(0) & vbTab & parts(1)) = parts(2)
            Next
        End If

        ' The plug-in's own libraries are found in its folder.
        AddHandler AppDomain.CurrentDomain.AssemblyResolve,
            Function(sender, e) As Assembly
                Dim library As String = Path.Combine(Path.GetDirectoryName(Path.GetFullPath(pluginPath)), New AssemblyName(e.Name).Name & ".dll")
                Return If(File.Exists(library), Assembly.LoadFrom(library), Nothing)
            End Function
        Dim pluginType As Type = Assembly.LoadFrom(pluginPath).GetTypes().First(Function(t) GetType(IPlugin).IsAssignableFrom(t))
        plugin = CType(Activator.CreateInstance(pluginType), IPlugin)
        plugin.Initialize(Me)
        Text = String.Format("Host - {0} {1}: {2} (zone {3})", plugin.PluginTitle, plugin.PluginVersion, plugin.PluginDescription, plugin.PluginZone)
        ' LoadGUI is no member of IPlugin: the host finds it late-bound.
        Dim panel As Control = CObj(plugin).LoadGUI()
        If panel IsNot Nothing Then
            panel.Dock = DockStyle.Fill
            Controls.Add(panel)
        End If

        Dim menu As New MenuStrip()
        Dim pluginMenu As New ToolStripMenuItem("Plugin")
        pluginMenu.DropDownItems.Add("Main", Nothing, Sub() plugin.ShowMain())
        pluginMenu.DropDownItems.Add("Settings", Nothing, Sub() plugin.ShowConfig())
        pluginMenu.DropDownItems.Add("About", Nothing, Sub() plugin.ShowAbout())
        pluginMenu.DropDownItems.Add("Reload Language", Nothing, Sub() plugin.ReloadLanguage())
        Dim actionMenu As New ToolStripMenuItem("Actions")
        For Each action As Events.EventAction In plugin.AvailableActions()
            actionMenu.DropDownItems.Add(action.ActionName, Nothing, Sub() RunAction(action))
        Next
        menu.Items.AddRange(New ToolStripItem() {pluginMenu, actionMenu, New ToolStripMenuItem("Track", Nothing, AddressOf ChangeTrack)})
        Controls.Add(menu)
    End Sub

    Private Sub RunAction(action As Events.EventAction)
        Dim args As String() = {}
        If action.ActionType = PluginActionTypes.OneParameter Then args = {InputBox(action.Description, action.ActionName)}
        plugin.RunAction(action.ActionName, args)
    End Sub

    Private Sub ChangeTrack(sender As Object, e As EventArgs)
        Dim track As New TrackPlayer()
        track.Artist = InputBox("Artist", "Track")
        track.Title = InputBox("Title", "Track")
        plugin.TrackChanged(track)
    End Sub

    Protected Overrides Sub OnFormClosing(e As FormClosingEventArgs)
        plugin.Closing()
        MyBase.OnFormClosing(e)
    End Sub

    Public Function GetSetting(Section As String, Key As String, DefaultValue As String) As String Implements IHost.GetSetting
        Dim value As String = Nothing
        If settings.TryGetValue(Section & vbTab & Key, value) Then Return value
        Return DefaultValue
    End Function

    Public Sub SaveSetting(Section As String, Key As String, Value As String) Implements IHost.SaveSetting
        settings(Section & vbTab & Key) = Value
        File.WriteAllLines(settingsFile, settings.Select(Function(pair) pair.Key & vbTab & pair.Value))
    End Sub
End Class
