''' <summary>
''' Encoders cast to icecast2 when started through the host's actions and the panel.
''' </summary>
Public Class StreamingTests

    <Fact> Public Sub ActionsStartTheEnabledEncodersAndStopOne()
        Using server As New Icecast()
            Dim disabled As ClassUtils.EncoderData = TestHost.Encoder("Off", 2, server.Port, "/off")
            disabled.IsEnabled = False
            Dim first As ClassUtils.EncoderData = TestHost.Encoder("One", 2, server.Port, "/one")
            ' A bitrate other than the default "64" shows that the server reports the encoder's
            ' own setting.
            first.streamBitrate = "128"
            ' List order is One, Two, Off, which gives the indexes used by the actions and by
            ' list.Items below.
            Dim plugin As IPlugin = New TestHost().Load(first, TestHost.Encoder("Two", 2, server.Port, "/two"), disabled)
            Dim panel As EncoderControl = TestHost.Dock(plugin)

            plugin.RunAction("StartAllEncoders", {})
            Assert.True(Icecast.WaitFor(Function() server.Mount("/one") IsNot Nothing AndAlso server.Mount("/two") IsNot Nothing, 10))
            Dim one As XElement = server.Mount("/one")
            ' The server name comes from streamName and the genre from streamGenre, which
            ' TestHost.Encoder builds from the encoder name.
            Assert.Equal("One", one.Element("server_name").Value)
            Assert.Equal("Genre One", one.Element("genre").Value)
            Assert.Equal("128", one.Element("bitrate").Value)
            Assert.Null(server.Mount("/off"))
            Dim list As ListView = TestHost.Find(Of ListView)(panel, "lvEncoders")
            Assert.True(Icecast.WaitFor(Function() list.Items(0).ImageKey = "online", 5))
            ' The disabled encoder, third in the list, keeps the "offline" icon after Start All.
            Assert.Equal("offline", list.Items(2).ImageKey)

            plugin.RunAction("StopSingleEncoder", {"0"})
            Assert.True(Icecast.WaitFor(Function() server.Mount("/one") Is Nothing, 10))
            ' A non-numeric argument starts nothing: "/one" stays off, "/two" keeps casting and
            ' item 0 stays "offline".
            plugin.RunAction("StartSingleEncoder", {"first"})
            TestHost.Pump(1500)
            Assert.Null(server.Mount("/one"))
            Assert.NotNull(server.Mount("/two"))
            Assert.Equal("offline", list.Items(0).ImageKey)

            plugin.RunAction("StopAllEncoders", {})
            Assert.True(Icecast.WaitFor(Function() server.Mount("/two") Is Nothing, 10))
            panel.FindForm().Dispose()
        End Using
    End Sub

    <Fact> Public Sub ThePanelStartsRestartsAnEditAndStopsTheSelectedEncoder()
        Using server As New Icecast()
            Dim plugin As IPlugin = New TestHost().Load(TestHost.Encoder("Main", 2, server.Port, "/main"))
            Dim panel As EncoderControl = TestHost.Dock(plugin)
            Dim list As ListView = TestHost.Find(Of ListView)(panel, "lvEncoders")
            Dim tools As ToolStrip = TestHost.Find(Of ToolStrip)(panel, "toolButtons")
            list.Items(0).Selected = True

            tools.Items("butPlay").PerformClick()
            Assert.True(Icecast.WaitFor(Function() server.Mount("/main") IsNot Nothing, 10))

            ' Saving an edit of a running encoder restarts it with the new stream name; "?."
            ' covers the moment the mount is gone between the stop and the new connection.
            TestHost.DoubleClick(list)
            Dim details As FormEncoderDetails = TestHost.OpenForm(Of FormEncoderDetails)()
            TestHost.Find(Of TextBox)(details, "txtStreamName").Text = "Renamed"
            TestHost.Find(Of Button)(details, "butAdd").PerformClick()
            Assert.True(Icecast.WaitFor(Function() server.Mount("/main")?.Element("server_name").Value = "Renamed", 10))

            list.Items(0).Selected = True
            tools.Items("butStop").PerformClick()
            Assert.True(Icecast.WaitFor(Function() server.Mount("/main") Is Nothing, 10))
            panel.FindForm().Dispose()
        End Using
    End Sub

    <Fact> Public Sub EachServerTypeConnects()
        Using server As New Icecast()
            ' Server types 0, 1 and 2: the Shoutcast v2 encoder uses V2Port, and the server lists
            ' the Shoutcast sources under /stream and /sc2.
            Dim plugin As IPlugin = New TestHost().Load(TestHost.Encoder("Shoutcast", 0, server.Port),
                TestHost.Encoder("Shoutcast v2", 1, server.V2Port), TestHost.Encoder("Icecast", 2, server.Port, "/ice"))
            plugin.RunAction("StartAllEncoders", {})
            Assert.True(Icecast.WaitFor(Function() server.Mount("/stream") IsNot Nothing AndAlso server.Mount("/sc2") IsNot Nothing AndAlso server.Mount("/ice") IsNot Nothing, 10))
            Assert.Equal("Shoutcast v2", server.Mount("/sc2").Element("server_name").Value)
            plugin.RunAction("StopAllEncoders", {})
        End Using
    End Sub

    <Fact> Public Sub EachEncoderMakesAStreamTheServerTakes()
        Using server As New Icecast()
            Dim kinds As String() = {"MP3 Lame", "AACplus", "Flac", "Ogg Vorbis", "Opus"}
            ' Each kind is both the encoder's name and its streamEncoder, casting to mount "/k"
            ' plus its index.
            Dim plugin As IPlugin = New TestHost().Load(kinds.Select(Function(kind, i) TestHost.Encoder(kind, 2, server.Port, "/k" & i, kind)).ToArray())
            plugin.RunAction("StartAllEncoders", {})
            For i As Integer = 0 To kinds.Length - 1
                Dim mount As String = "/k" & i
                ' The kind is the failure message, so a failed assert names the encoder that did
                ' not connect.
                Assert.True(Icecast.WaitFor(Function() server.Mount(mount) IsNot Nothing, 10), kinds(i))
            Next
            ' Listeners get MP3 and ADTS AAC frames, which begin with a sync word, and Ogg pages.
            For i As Integer = 0 To kinds.Length - 1
                ' Listen returns up to the first 4 bytes a listener of the mount receives.
                Dim head As Byte() = server.Listen("/k" & i, 4)
                If i < 2 Then
                    ' Indexes 0 and 1 are MP3 and AAC: a frame starts with 0xFF, and a second byte
                    ' with its top three bits set completes the 11-bit sync word.
                    Assert.True(head(0) = &HFF AndAlso (head(1) And &HE0) = &HE0, kinds(i))
                Else
                    ' Flac, Ogg Vorbis and Opus reach listeners in Ogg pages, which start with
                    ' "OggS".
                    Assert.Equal("OggS", Text.Encoding.ASCII.GetString(head))
                End If
            Next
            plugin.RunAction("StopAllEncoders", {})
        End Using
    End Sub

    <Fact> Public Sub AFailedConnectionLeavesTheEncoderDisconnected()
        Dim port As Integer
        Using server As New Icecast()
            ' The server is disposed, killing icecast2, so nothing listens on this port when the
            ' encoder tries it.
            port = server.Port
        End Using
        Dim plugin As IPlugin = New TestHost().Load(TestHost.Encoder("Gone", 2, port, "/gone"))
        Dim panel As EncoderControl = TestHost.Dock(plugin)
        plugin.RunAction("StartSingleEncoder", {"0"})
        Dim list As ListView = TestHost.Find(Of ListView)(panel, "lvEncoders")
        ' A refused connection shows the "caution" icon on the encoder within five seconds.
        Assert.True(Icecast.WaitFor(Function() list.Items(0).ImageKey = "caution", 5))
        plugin.RunAction("StopSingleEncoder", {"0"})
        panel.FindForm().Dispose()
    End Sub

End Class
