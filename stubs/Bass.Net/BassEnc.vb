' Stand-in for BASS.NET's encoder add-on (Un4seen.Bass.AddOn.Enc): an encoder is a real process
' that reads the channel's PCM on its standard input and writes the stream on its standard output;
' a cast sends that stream to a Shoutcast or Icecast server over TCP with their source protocols.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Namespace AddOn.Enc

    Public Delegate Sub ENCODEPROC(handle As Integer, channel As Integer, buffer As IntPtr, length As Integer, user As IntPtr)

    <Flags()> Public Enum BASSEncode
        ''' <summary>Send the PCM without a WAV header; the stand-in always sends it so.</summary>
        BASS_ENCODE_NOHEAD = 1
    End Enum

    Public NotInheritable Class BassEnc
        Public Const BASS_ENCODE_TYPE_MP3 As String = "audio/mpeg"
        Public Const BASS_ENCODE_TYPE_OGG As String = "application/ogg"
        Public Const BASS_ENCODE_TYPE_AAC As String = "audio/aacp"

        Private Shared ReadOnly encoders As New Dictionary(Of Integer, Encoder)
        Private Shared lastHandle As Integer

        ''' <summary>
        ''' Starts the command line's program on the channel; the encoder's handle, or 0.
        ''' </summary>
        Public Shared Function BASS_Encode_Start(handle As Integer, cmdline As String, flags As BASSEncode, proc As ENCODEPROC, user As IntPtr) As Integer
            ' proc and user are ignored in this stub, whereas BASSenc hands the encoded data to an
            ' ENCODEPROC when one is given.
            Dim channel As RecordChannel = Bass.GetChannel(handle)
            If channel Is Nothing Then Return 0
            Dim program As String = cmdline
            Dim arguments As String = ""
            Dim split As Integer = If(cmdline.StartsWith(""""), cmdline.IndexOf(""""c, 1), cmdline.IndexOf(" "c))
            If split > 0 Then
                program = cmdline.Substring(0, split).Trim(""""c)
                arguments = cmdline.Substring(split + 1)
            End If
            Dim encoder As New Encoder(channel)
            Try
                Dim info As New ProcessStartInfo(program, arguments)
                info.UseShellExecute = False
                info.RedirectStandardInput = True
                info.RedirectStandardOutput = True
                encoder.Process = Process.Start(info)
            Catch ex As Exception
                Return 0
            End Try
            encoder.Begin()
            SyncLock encoders
                lastHandle += 1
                encoders(lastHandle) = encoder
                Return lastHandle
            End SyncLock
        End Function

        ''' <summary>
        ''' Only playing or stopped is reported here, while BASSenc can also report a paused
        ''' encoder.
        ''' </summary>
        Public Shared Function BASS_Encode_IsActive(handle As Integer) As BASSActive
            Dim encoder As Encoder = GetEncoder(handle)
            If encoder Is Nothing OrElse Not encoder.Active Then Return BASSActive.BASS_ACTIVE_STOPPED
            Return BASSActive.BASS_ACTIVE_PLAYING
        End Function

        Public Shared Function BASS_Encode_Stop(handle As Integer) As Boolean
            Dim encoder As Encoder = GetEncoder(handle)
            If encoder Is Nothing Then Return False
            SyncLock encoders
                encoders.Remove(handle)
            End SyncLock
            encoder.Finish()
            Return True
        End Function

        ''' <summary>
        ''' Connects the encoder's output to a server. server is "address:port" for Shoutcast,
        ''' whose source port is the next one up, or "address:port/mount" for Icecast, where pass
        ''' may be "user:password". headers are more header lines, each ending in CR LF. False,
        ''' and the encoder stopped, when the server can't be reached or refuses.
        ''' </summary>
        Public Shared Function BASS_Encode_CastInit(handle As Integer, server As String, pass As String, content As String, name As String, url As String, genre As String, desc As String, headers As String, bitrate As Integer, pub As Boolean) As Boolean
            Dim encoder As Encoder = GetEncoder(handle)
            If encoder Is Nothing Then Return False
            Dim slash As Integer = server.IndexOf("/"c)
            encoder.Server = If(slash < 0, server, server.Substring(0, slash))
            encoder.Mount = If(slash < 0, Nothing, server.Substring(slash))
            encoder.Pass = pass
            Dim colon As Integer = encoder.Server.LastIndexOf(":"c)
            Dim client As New TcpClient()
            Try
                Dim port As Integer = CInt(encoder.Server.Substring(colon + 1))
                Dim request As String
                If encoder.Mount Is Nothing Then
                    port += 1
                    request = pass & vbCrLf
                Else
                    Dim login As String = If(pass.Contains(":"), pass, "source:" & pass)
                    request = "SOURCE " & encoder.Mount & " HTTP/1.0" & vbCrLf &
                        "Authorization: Basic " & Convert.ToBase64String(Encoding.UTF8.GetBytes(login)) & vbCrLf
                End If
                If Not client.ConnectAsync(encoder.Server.Substring(0, colon), port).Wait(5000) Then Throw New TimeoutException()
                client.ReceiveTimeout = 5000
                Dim stream As NetworkStream = client.GetStream()
                Dim prefix As String = If(encoder.Mount Is Nothing, "icy-", "ice-")
                Dim fields As String = "content-type: " & content & vbCrLf &
                    prefix & "name: " & name & vbCrLf & prefix & "genre: " & genre & vbCrLf & prefix & "url: " & url & vbCrLf &
                    If(encoder.Mount Is Nothing, "icy-pub: ", "ice-public: ") & If(pub, "1", "0") & vbCrLf &
                    If(encoder.Mount Is Nothing, "icy-br: ", "ice-bitrate: ") & bitrate & vbCrLf &
                    If(encoder.Mount Is Nothing, "", "ice-description: " & desc & vbCrLf) & headers & vbCrLf
                If encoder.Mount Is Nothing Then
                    ' Shoutcast answers the password before it reads the stream's fields.
                    Send(stream, request)
                    If Not ReadLine(stream).StartsWith("OK2") Then Throw New IOException("Password refused")
                    Send(stream, fields)
                Else
                    Send(stream, request & fields)
                    If Not ReadLine(stream).Contains(" 200") Then Throw New IOException("Source refused")
                End If
                encoder.Attach(client)
                Return True
            Catch ex As Exception
                client.Close()
                encoder.Finish()
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Sets the cast's title: Shoutcast through admin.cgi with the password (a v2 password
        ''' "password:#id" names the stream ID), Icecast through /admin/metadata on the mount.
        ''' </summary>
        Public Shared Function BASS_Encode_CastSetTitle(handle As Integer, title As String, url As String) As Boolean
            Dim encoder As Encoder = GetEncoder(handle)
            If encoder Is Nothing OrElse encoder.Server Is Nothing Then Return False
            Dim query As String
            Dim login As String = Nothing
            If encoder.Mount Is Nothing Then
                Dim sid As Integer = encoder.Pass.LastIndexOf(":#")
                query = "/admin.cgi?mode=updinfo&pass=" & Uri.EscapeDataString(If(sid < 0, encoder.Pass, encoder.Pass.Substring(0, sid))) &
                    If(sid < 0, "", "&sid=" & encoder.Pass.Substring(sid + 2))
            Else
                query = "/admin/metadata?mode=updinfo&mount=" & Uri.EscapeDataString(encoder.Mount)
                login = If(encoder.Pass.Contains(":"), encoder.Pass, "source:" & encoder.Pass)
            End If
            query &= "&song=" & Uri.EscapeDataString(title) & If(url Is Nothing, "", "&url=" & Uri.EscapeDataString(url))
            Try
                Dim request As HttpWebRequest = CType(WebRequest.Create("http://" & encoder.Server & query), HttpWebRequest)
                request.UserAgent = "Mozilla/5.0 (compatible)"
                If login IsNot Nothing Then request.Headers("Authorization") = "Basic " & Convert.ToBase64String(Encoding.UTF8.GetBytes(login))
                Using response As HttpWebResponse = CType(request.GetResponse(), HttpWebResponse)
                    Return response.StatusCode = HttpStatusCode.OK
                End Using
            Catch ex As WebException
                Return False
            End Try
        End Function

        Private Shared Function GetEncoder(handle As Integer) As Encoder
            Dim encoder As Encoder = Nothing
            SyncLock encoders
                encoders.TryGetValue(handle, encoder)
            End SyncLock
            Return encoder
        End Function

        Private Shared Sub Send(stream As Stream, text As String)
            Dim bytes As Byte() = Encoding.UTF8.GetBytes(text)
            stream.Write(bytes, 0, bytes.Length)
        End Sub

        Private Shared Function ReadLine(stream As Stream) As String
            Dim line As New StringBuilder()
            Do
                Dim b As Integer = stream.ReadByte()
                If b < 0 OrElse b = 10 Then Return line.ToString().TrimEnd(ChrW(13))
                line.Append(ChrW(b))
            Loop
        End Function
    End Class

    ''' <summary>
    ''' An encoder process on a recording channel. Its output is held until a cast takes it; when
    ''' the process or the cast's connection ends, the encoder stops.
    ''' </summary>
    Friend Class Encoder
        Friend Process As Process
        Friend Server As String
        Friend Mount As String
        Friend Pass As String
        Friend Active As Boolean = True
        Private ReadOnly channel As RecordChannel
        Private ReadOnly held As New MemoryStream()
        Private cast As TcpClient

        Friend Sub New(channel As RecordChannel)
            Me.channel = channel
        End Sub

        Friend Sub Begin()
            Dim reader As New Thread(AddressOf Pump)
            reader.IsBackground = True
            reader.Start()
            SyncLock channel.Sinks
                channel.Sinks.Add(Me)
            End SyncLock
        End Sub

        Friend Sub Write(block As Byte())
            Try
                Process.StandardInput.BaseStream.Write(block, 0, block.Length)
                Process.StandardInput.BaseStream.Flush()
            Catch ex As Exception
                Finish()
            End Try
        End Sub

        Private Sub Pump()
            Dim buffer(16383) As Byte
            Try
                Do
                    Dim count As Integer = Process.StandardOutput.BaseStream.Read(buffer, 0, buffer.Length)
                    If count <= 0 Then Exit Do
                    SyncLock held
                        If cast Is Nothing Then
                            held.Write(buffer, 0, count)
                        Else
                            cast.GetStream().Write(buffer, 0, count)
                        End If
                    End SyncLock
                Loop
            Catch ex As Exception
            End Try
            Finish()
        End Sub

        Friend Sub Attach(client As TcpClient)
            SyncLock held
                client.GetStream().Write(held.ToArray(), 0, CInt(held.Length))
                cast = client
            End SyncLock
        End Sub

        Friend Sub Finish()
            SyncLock channel.Sinks
                If Not Active Then Return
                Active = False
                channel.Sinks.Remove(Me)
            End SyncLock
            Try
                Process.StandardInput.Close()
                If Not Process.WaitForExit(2000) Then Process.Kill()
            Catch ex As Exception
            End Try
            If cast IsNot Nothing Then cast.Close()
        End Sub
    End Class

End Namespace
