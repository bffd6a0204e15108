Imports System.Globalization
Imports Un4seen.Bass
Imports Un4seen.Bass.AddOn.Enc

''' <summary>
''' One encoder's cast: a recording channel, the command-line encoder started on it and the
''' encoder's connection to its server.
''' </summary>
Public Class XCast
    Private recHandle As Integer
    Private encHandle As Integer
    Private ReadOnly recProc As New RECORDPROC(AddressOf Recording)

    ''' <summary>
    ''' True from a start until a stop: the cast should be running, connected or not.
    ''' </summary>
    Friend Running As Boolean

    ''' <summary>
    ''' The settings of the latest start, for reconnecting, and since when the cast is down.
    ''' </summary>
    Private settings As ClassUtils.EncoderData
    Private downSince As Date = Date.MaxValue
    Private watch As Threading.Timer

    Public ReadOnly Property IsConnected As Boolean
        Get
            Return encHandle <> 0 AndAlso BassEnc.BASS_Encode_IsActive(encHandle) = BASSActive.BASS_ACTIVE_PLAYING
        End Get
    End Property

    ''' <summary>
    ''' The encoders take the recorded audio from the channel; the callback only keeps it going.
    ''' </summary>
    Private Function Recording(handle As Integer, buffer As IntPtr, length As Integer, user As IntPtr) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Starts enc's encoder on a new recording channel and casts it to enc's server: Shoutcast
    ''' (0), Shoutcast v2 (1) with the stream ID in the password, or Icecast v2 (2) on the mount
    ''' point. False, with no encoder left running, when the server can't be reached or refuses;
    ''' it is tried again after the encoder's Reconnect seconds.
    ''' </summary>
    Public Function Connect(enc As ClassUtils.EncoderData) As Boolean
        SyncLock Me
            Close()
            Running = True
            settings = enc
            If watch Is Nothing Then watch = New Threading.Timer(AddressOf Reconnect, Nothing, 1000, 1000)
            Dim rate As Integer = If(IsNumeric(enc.streamSamplerate), CInt(enc.streamSamplerate), 44100)
            Bass.BASS_RecordInit(-1)
            recHandle = Bass.BASS_RecordStart(rate, 2, BASSFlag.BASS_DEFAULT, recProc, IntPtr.Zero)
            encHandle = BassEnc.BASS_Encode_Start(recHandle, CommandLine(enc, rate), BASSEncode.BASS_ENCODE_NOHEAD, Nothing, IntPtr.Zero)

            Dim server As String = enc.serverIP & ":" & enc.serverPort
            Dim pass As String = enc.serverPass
            Dim headers As String = Nothing
            If enc.serverType = 2 Then
                server &= enc.mountPoint
                If enc.serverUser <> "" Then pass = enc.serverUser & ":" & pass
            Else
                If enc.serverType = 1 Then pass &= ":#" & enc.streamID
                headers = "icy-irc:" & enc.streamIRC & vbCrLf & "icy-icq:" & enc.streamICQ & vbCrLf & "icy-aim:" & enc.streamAIM & vbCrLf
            End If

            If Not BassEnc.BASS_Encode_CastInit(encHandle, server, pass, ContentType(enc.streamEncoder),
                    If(enc.streamName = "", StationName, enc.streamName), enc.streamURL, enc.streamGenre,
                    If(enc.streamSlogan = "", StationSlogan, enc.streamSlogan), headers, CInt(enc.streamBitrate), enc.IsPublic) Then
                Close()
            End If
            Return IsConnected
        End SyncLock
    End Function

    ''' <summary>
    ''' Ends the cast and its encoder; it stays stopped.
    ''' </summary>
    Public Sub Disconnect()
        SyncLock Me
            Running = False
            Close()
            If watch IsNot Nothing Then watch.Dispose()
            watch = Nothing
        End SyncLock
    End Sub

    ''' <summary>
    ''' Once a second: a cast that should run but is down is started again once it has been down
    ''' for its Reconnect seconds; 0 seconds never.
    ''' </summary>
    Private Sub Reconnect(state As Object)
        SyncLock Me
            If Not Running OrElse settings.reConnect = 0 OrElse IsConnected Then
                downSince = Date.MaxValue
            ElseIf downSince = Date.MaxValue Then
                downSince = Date.Now
            ElseIf Date.Now >= downSince.AddSeconds(settings.reConnect) Then
                downSince = Date.MaxValue
                Connect(settings)
            End If
        End SyncLock
    End Sub

    Private Sub Close()
        If encHandle <> 0 Then BassEnc.BASS_Encode_Stop(encHandle)
        If recHandle <> 0 Then Bass.BASS_ChannelStop(recHandle)
        encHandle = 0
        recHandle = 0
    End Sub

    Friend Sub SetTitle(title As String)
        BassEnc.BASS_Encode_CastSetTitle(encHandle, title, Nothing)
    End Sub

    ''' <summary>
    ''' The encoder's command line: 16-bit stereo PCM of the given rate in, the stream out.
    ''' </summary>
    Private Shared Function CommandLine(enc As ClassUtils.EncoderData, rate As Integer) As String
        Select Case enc.streamEncoder
            Case "MP3 Lame"
                Return """" & encLocation & "lame.exe"" -r -s " & (rate / 1000).ToString(CultureInfo.InvariantCulture) & " --cbr -b " & enc.streamBitrate & " --quiet - -"
            Case "AACplus"
                Return """" & encLocation & "enc_aacPlus.exe"" - - --br " & enc.streamBitrate & "000 --rawpcm " & rate & " 2 16"
            Case "Flac"
                Return """" & encLocation & "flac.exe"" --force-raw-format --endian=little --sign=signed --channels=2 --bps=16 --sample-rate=" & rate & " --ogg -s -c -"
            Case "Ogg Vorbis"
                Return """" & encLocation & "oggenc2.exe"" -r -R " & rate & " -C 2 -B 16 -b " & enc.streamBitrate & " -Q -"
            Case Else
                Return """" & encLocation & "opusenc.exe"" --raw --raw-rate " & rate & " --raw-chan 2 --bitrate " & enc.streamBitrate & " --quiet - -"
        End Select
    End Function

    Private Shared Function ContentType(encoder As String) As String
        Select Case encoder
            Case "MP3 Lame"
                Return BassEnc.BASS_ENCODE_TYPE_MP3
            Case "AACplus"
                Return BassEnc.BASS_ENCODE_TYPE_AAC
            Case Else
                Return BassEnc.BASS_ENCODE_TYPE_OGG
        End Select
    End Function

End Class
