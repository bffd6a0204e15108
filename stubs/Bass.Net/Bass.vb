' Stand-in for BASS.NET (Bass.Net.dll), which no registry serves: the members the plug-in calls.
' There is no sound card here: the recording device is a plain device stand-in that hands silence,
' at real-time pace, to the recording callback and to the encoders started on the channel.
Imports System.Runtime.InteropServices
Imports System.Threading

Public Delegate Function RECORDPROC(handle As Integer, buffer As IntPtr, length As Integer, user As IntPtr) As Boolean

<Flags()> Public Enum BASSFlag
    BASS_DEFAULT = 0
End Enum

Public Enum BASSActive
    BASS_ACTIVE_STOPPED = 0
    BASS_ACTIVE_PLAYING = 1
End Enum

Public NotInheritable Class Bass
    Private Shared ReadOnly channels As New Dictionary(Of Integer, RecordChannel)
    Private Shared lastHandle As Integer
    Private Shared recordReady As Boolean

    ''' <summary>False when the device is already initialized.</summary>
    Public Shared Function BASS_RecordInit(device As Integer) As Boolean
        If recordReady Then Return False
        recordReady = True
        Return True
    End Function

    ''' <summary>
    ''' Starts recording 16-bit samples; the handle, or 0 before BASS_RecordInit.
    ''' </summary>
    Public Shared Function BASS_RecordStart(freq As Integer, chans As Integer, flags As BASSFlag, proc As RECORDPROC, user As IntPtr) As Integer
        If Not recordReady Then Return 0
        SyncLock channels
            lastHandle += 1
            channels(lastHandle) = New RecordChannel(lastHandle, freq, chans, proc, user)
            Return lastHandle
        End SyncLock
    End Function

    Public Shared Function BASS_ChannelStop(handle As Integer) As Boolean
        Dim channel As RecordChannel = GetChannel(handle)
        If channel Is Nothing Then Return False
        SyncLock channels
            channels.Remove(handle)
        End SyncLock
        channel.Running = False
        Return True
    End Function

    Friend Shared Function GetChannel(handle As Integer) As RecordChannel
        Dim channel As RecordChannel = Nothing
        SyncLock channels
            channels.TryGetValue(handle, channel)
        End SyncLock
        Return channel
    End Function
End Class

''' <summary>
''' A recording channel of the device stand-in: every 20 ms, 20 ms of silence.
''' </summary>
Friend Class RecordChannel
    Friend Running As Boolean = True
    Friend ReadOnly Sinks As New List(Of AddOn.Enc.Encoder)
    Private ReadOnly handle As Integer
    Private ReadOnly proc As RECORDPROC
    Private ReadOnly user As IntPtr
    Private ReadOnly blockBytes As Integer

    Friend Sub New(handle As Integer, freq As Integer, chans As Integer, proc As RECORDPROC, user As IntPtr)
        Me.handle = handle
        Me.proc = proc
        Me.user = user
        blockBytes = (freq \ 50) * chans * 2
        Dim worker As New Thread(AddressOf Record)
        worker.IsBackground = True
        worker.Start()
    End Sub

    Private Sub Record()
        Dim block(blockBytes - 1) As Byte
        Dim pinned As GCHandle = GCHandle.Alloc(block, GCHandleType.Pinned)
        Dim clock As Stopwatch = Stopwatch.StartNew()
        Dim blocks As Long = 0
        While Running
            Dim wait As Long = blocks * 20 - clock.ElapsedMilliseconds
            If wait > 0 Then Thread.Sleep(CInt(wait))
            If proc IsNot Nothing AndAlso Not proc(handle, pinned.AddrOfPinnedObject(), blockBytes, user) Then Running = False
            Dim targets As AddOn.Enc.Encoder()
            SyncLock Sinks
                targets = Sinks.ToArray()
            End SyncLock
            For Each target As AddOn.Enc.Encoder In targets
                target.Write(block)
            Next
            blocks += 1
        End While
        pinned.Free()
    End Sub
End Class
