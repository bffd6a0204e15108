''' <summary>
''' Stream titles follow the track, Auto Start at load, and Reconnect after a dropped connection.
''' </summary>
Public Class FollowingTests

    ''' <summary>
    ''' Three encoders share one server: "Auto" has AutoTitleOn left True by TestHost.Encoder, while
    ''' "Custom" and the Shoutcast one (type 0, no mount, listed by the server under /stream) turn
    ''' it off and carry their own AutoTitle text.
    ''' </summary>
    <Fact> Public Sub ATrackChangeSetsAutoTitlesAndCustomTitles()
        Using server As New Icecast()
            Dim custom As ClassUtils.EncoderData = TestHost.Encoder("Custom", 2, server.Port, "/custom")
            custom.AutoTitleOn = False
            custom.AutoTitle = "Live from the studio"
            Dim shoutcast As ClassUtils.EncoderData = TestHost.Encoder("Shoutcast", 0, server.Port)
            shoutcast.AutoTitleOn = False
            shoutcast.AutoTitle = "On Shoutcast"
            Dim plugin As IPlugin = New TestHost().Load(TestHost.Encoder("Auto", 2, server.Port, "/auto"), custom, shoutcast)
            plugin.RunAction("StartAllEncoders", {})
            ' Counts every source element in the statistics, so all three encoders must be casting
            ' before the track change is sent.
            Assert.True(Icecast.WaitFor(Function() server.Stats().Root.Elements("source").Count() = 3, 10))

            plugin.TrackChanged(New TrackPlayer With {.Artist = "Artist", .Title = "Song"})
            ' The mounts already exist after the wait above, so "?." only covers a mount whose
            ' title element has not appeared yet; the "Auto" encoder joins artist and title with "
            ' - ".
            Assert.True(Icecast.WaitFor(Function() server.Mount("/auto").Element("title")?.Value = "Artist - Song", 5))
            Assert.True(Icecast.WaitFor(Function() server.Mount("/custom").Element("title")?.Value = "Live from the studio", 5))
            Assert.True(Icecast.WaitFor(Function() server.Mount("/stream").Element("title")?.Value = "On Shoutcast", 5))
            plugin.RunAction("StopAllEncoders", {})
        End Using
    End Sub

    ''' <summary>
    ''' Load writes AutoStart "False" only when no AutoStart key exists, so the "True" saved here is
    ''' what Initialize sees.
    ''' </summary>
    <Fact> Public Sub AutoStartStartsTheEnabledEncodersAtLoadOnlyWhenOn()
        Using server As New Icecast()
            Dim disabled As ClassUtils.EncoderData = TestHost.Encoder("Off", 2, server.Port, "/off")
            disabled.IsEnabled = False
            Dim host As New TestHost()
            host.SaveSetting("PluginEncoder", "AutoStart", "True")
            Dim plugin As IPlugin = host.Load(TestHost.Encoder("On", 2, server.Port, "/on"), disabled)
            Assert.True(Icecast.WaitFor(Function() server.Mount("/on") IsNot Nothing, 10))
            ' The disabled encoder is not started even with AutoStart on.
            Assert.Null(server.Mount("/off"))
            plugin.RunAction("StopAllEncoders", {})
            Assert.True(Icecast.WaitFor(Function() server.Mount("/on") Is Nothing, 10))

            host.SaveSetting("PluginEncoder", "AutoStart", "False")
            ' The second Load rewrites the list file with only "/on", and with AutoStart "False"
            ' nothing starts, so after 1.5 seconds of pumped timers the mount is still absent.
            plugin = host.Load(TestHost.Encoder("On", 2, server.Port, "/on"))
            TestHost.Pump(1500)
            Assert.Null(server.Mount("/on"))
        End Using
    End Sub

    <Fact> Public Sub ADroppedEncoderReconnectsAfterItsSecondsAndOneStoppedSingleOrByStopAllStaysStopped()
        Using server As New Icecast()
            Dim dropped As ClassUtils.EncoderData = TestHost.Encoder("Dropped", 2, server.Port, "/dropped")
            ' Three seconds before a reconnect, so the 1.5-second pump below ends before the
            ' encoder is back.
            dropped.reConnect = 3
            Dim stopped As ClassUtils.EncoderData = TestHost.Encoder("Stopped", 2, server.Port, "/stopped")
            ' One second would bring this encoder back within the pump below if a stopped encoder
            ' still reconnected.
            stopped.reConnect = 1
            Dim plugin As IPlugin = New TestHost().Load(dropped, stopped)
            plugin.RunAction("StartAllEncoders", {})
            Assert.True(Icecast.WaitFor(Function() server.Mount("/dropped") IsNot Nothing AndAlso server.Mount("/stopped") IsNot Nothing, 10))
            ' Encoders are addressed by their zero-based position in the saved list, so "1" stops
            ' "Stopped".
            plugin.RunAction("StopSingleEncoder", {"1"})

            ' Killing and restarting icecast2 drops both sources; Start reuses the same Port, so
            ' the encoders reach the new process at the old address.
            server.Stop()
            server.Start()
            TestHost.Pump(1500)
            Assert.Null(server.Mount("/dropped"))
            Assert.True(Icecast.WaitFor(Function() server.Mount("/dropped") IsNot Nothing, 10))
            Assert.Null(server.Mount("/stopped"))

            ' Stop All also stops an encoder that is down and waiting to reconnect.
            server.Stop()
            ' Item 0 is "Dropped"; "caution" is the icon it shows while its connection is down.
            Dim list As ListView = TestHost.Find(Of ListView)(TestHost.Dock(plugin), "lvEncoders")
            Assert.True(Icecast.WaitFor(Function() list.Items(0).ImageKey = "caution", 10))
            plugin.RunAction("StopAllEncoders", {})
            Assert.True(Icecast.WaitFor(Function() list.Items(0).ImageKey = "offline", 5))
            server.Start()
            ' Four seconds is longer than the three-second reconnect, so a reconnect still pending
            ' would have brought the mount back.
            TestHost.Pump(4000)
            Assert.Null(server.Mount("/dropped"))
            ' Dock creates and shows its own window, which the test disposes here.
            list.FindForm().Dispose()
        End Using
    End Sub

End Class
