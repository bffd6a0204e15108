Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The host's part: settings in memory, the plug-in created and initialized as the host does it.
''' </summary>
Public Class TestHost
    Implements IHost

    Public ReadOnly Settings As New Dictionary(Of String, String)
    Public Property ReloadZones As Boolean Implements IHost.ReloadZones

    Public Function GetSetting(Section As String, Key As String, DefaultValue As String) As String Implements IHost.GetSetting
        Dim value As String = Nothing
        Return If(Settings.TryGetValue(Section & "/" & Key, value), value, DefaultValue)
    End Function

    Public Sub SaveSetting(Section As String, Key As String, Value As String) Implements IHost.SaveSetting
        Settings(Section & "/" & Key) = Value
    End Sub

    Public Shared ReadOnly ListFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Plugin_Encoders_List.xml")

    ''' <summary>
    ''' A new plug-in on this host with these saved encoders, AutoStart off unless the setting says.
    ''' </summary>
    Public Function Load(ParamArray encoders As ClassUtils.EncoderData()) As IPlugin
        If Not Settings.ContainsKey("PluginEncoder/AutoStart") Then SaveSetting("PluginEncoder", "AutoStart", "False")
        Dim writer As New Xml.Serialization.XmlSerializer(GetType(List(Of ClassUtils.EncoderData)))
        Using stream As New FileStream(ListFile, FileMode.Create)
            writer.Serialize(stream, New List(Of ClassUtils.EncoderData)(encoders))
        End Using
        Dim plugin As IPlugin = New Plugin_Encoder.PluginEncoder()
        plugin.Initialize(Me)
        Return plugin
    End Function

    ''' <summary>An enabled encoder as the details dialog saves it, on the loopback server.</summary>
    Public Shared Function Encoder(name As String, serverType As Integer, port As Integer, Optional mount As String = "", Optional kind As String = "MP3 Lame") As ClassUtils.EncoderData
        Return New ClassUtils.EncoderData With {.encoderName = name, .serverType = serverType, .streamEncoder = kind,
            .streamBitrate = "64", .streamSamplerate = "44100", .serverIP = "127.0.0.1", .serverPort = port, .serverPass = "hackme",
            .serverUser = "", .streamID = 1, .mountPoint = mount, .streamName = name, .streamSlogan = "", .streamURL = "http://example.org/",
            .streamGenre = "Genre " & name, .streamIRC = "", .streamICQ = "", .streamAIM = "", .IsPublic = False, .reConnect = 30,
            .IsEnabled = True, .AutoTitle = "", .AutoTitleOn = True}
    End Function

    ''' <summary>Docks the plug-in's panel in a shown window, as the host does.</summary>
    Public Shared Function Dock(plugin As IPlugin) As EncoderControl
        Dim panel As EncoderControl = CObj(plugin).LoadGUI()
        Dim window As New Form()
        window.Controls.Add(panel)
        window.Show()
        Return panel
    End Function

    ''' <summary>A double-click on the list, as a user opens an encoder.</summary>
    Public Shared Sub DoubleClick(list As ListView)
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(list, {EventArgs.Empty})
    End Sub

    ''' <summary>Clicks the button and closes the message box it shows; the box's caption, or Nothing.</summary>
    Public Shared Function ClickPastMessage(button As Button) As String
        Dim caption As String = Nothing
        Dim closer As New Windows.Forms.Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    closer.Stop()
                                    Dim box As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                                    caption = box.Text
                                    box.Close()
                                End Sub
        closer.Start()
        button.PerformClick()
        closer.Stop()
        Return caption
    End Function

    Public Shared Function Find(Of T As Control)(parent As Control, name As String) As T
        Return CType(parent.Controls.Find(name, True)(0), T)
    End Function

    Public Shared Function OpenForm(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    ''' <summary>Lets the forms' timers and events run for a while.</summary>
    Public Shared Sub Pump(milliseconds As Integer)
        Dim clock As Stopwatch = Stopwatch.StartNew()
        While clock.ElapsedMilliseconds < milliseconds
            Application.DoEvents()
            Thread.Sleep(20)
        End While
    End Sub
End Class

''' <summary>
''' Icecast 2 with stubs/icecast.xml on free loopback ports: Port for Icecast and Shoutcast,
''' V2Port for Shoutcast v2.
''' </summary>
Public Class Icecast
    Implements IDisposable

    Public ReadOnly Port As Integer = FreePorts()
    Public ReadOnly V2Port As Integer = FreePorts()
    Private server As Process

    Public Sub New()
        Start()
    End Sub

    Public Sub Start()
        Dim config As String = Path.GetTempFileName()
        Dim shipped As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../stubs/icecast.xml")
        File.WriteAllText(config, File.ReadAllText(shipped).Replace(">8000<", ">" & Port & "<").Replace(">8002<", ">" & V2Port & "<"))
        server = Process.Start(New ProcessStartInfo("icecast2", "-c " & config) With {.UseShellExecute = False})
        WaitFor(Function() Stats() IsNot Nothing, 10)
    End Sub

    Public Sub [Stop]()
        server.Kill()
        server.WaitForExit()
    End Sub

    Private Sub Dispose() Implements IDisposable.Dispose
        [Stop]()
    End Sub

    ''' <summary>The server's statistics, or Nothing while it doesn't answer.</summary>
    Public Function Stats() As XDocument
        Try
            Using web As New WebClient()
                web.Credentials = New NetworkCredential("admin", "hackme")
                Return XDocument.Parse(web.DownloadString("http://127.0.0.1:" & Port & "/admin/stats"))
            End Using
        Catch ex As WebException
            Return Nothing
        End Try
    End Function

    ''' <summary>A mount's statistics, or Nothing while no source casts to it.</summary>
    Public Function Mount(name As String) As XElement
        Dim all As XDocument = Stats()
        If all Is Nothing Then Return Nothing
        Return all.Root.Elements("source").FirstOrDefault(Function(s) s.Attribute("mount").Value = name AndAlso s.Element("server_type") IsNot Nothing)
    End Function

    ''' <summary>The first bytes a listener of the mount receives.</summary>
    Public Function Listen(mount As String, count As Integer) As Byte()
        Dim request As WebRequest = WebRequest.Create("http://127.0.0.1:" & Port & mount)
        request.Timeout = 10000
        Using response As WebResponse = request.GetResponse(), stream As Stream = response.GetResponseStream()
            Dim data(count - 1) As Byte
            Dim got As Integer = 0
            While got < count
                Dim n As Integer = stream.Read(data, got, count - got)
                If n <= 0 Then Exit While
                got += n
            End While
            Return data.Take(got).ToArray()
        End Using
    End Function

    Public Shared Function WaitFor(condition As Func(Of Boolean), seconds As Integer) As Boolean
        Dim clock As Stopwatch = Stopwatch.StartNew()
        Do
            If condition() Then Return True
            If clock.Elapsed.TotalSeconds > seconds Then Return False
            TestHost.Pump(200)
        Loop
    End Function

    ''' <summary>A port that is free, with the next one free too for Shoutcast sources.</summary>
    Private Shared Function FreePorts() As Integer
        Do
            Dim probe As New TcpListener(IPAddress.Loopback, 0)
            probe.Start()
            Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
            probe.Stop()
            Try
                Dim nextOne As New TcpListener(IPAddress.Loopback, port + 1)
                nextOne.Start()
                nextOne.Stop()
                Return port
            Catch ex As SocketException
            End Try
        Loop
    End Function
End Class
