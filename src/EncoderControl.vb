''' <summary>
''' The encoder list the host docks, or EncoderForm holds in window mode. Every instance works on
''' Var.EncoderList, so the status icons follow each encoder however it was started or stopped.
''' </summary>
Partial Public Class EncoderControl

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub EncoderControl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadEncoders()
        tmStatus.Start()
    End Sub

    Public Sub LoadEncoders()
        lvEncoders.Items.Clear()
        For Each enc As ClassUtils.EncoderData In EncoderList
            lvEncoders.Items.Add(New ListViewItem(New String() {enc.encoderName, enc.serverIP & ":" & enc.serverPort}, StatusIcon(enc)))
        Next
    End Sub

    ''' <summary>
    ''' online while connected, caution while it should run but is not connected, else offline.
    ''' </summary>
    Private Function StatusIcon(enc As ClassUtils.EncoderData) As String
        If enc.XCast Is Nothing Then Return "offline"
        If enc.XCast.IsConnected Then Return "online"
        If enc.XCast.Running Then Return "caution"
        Return "offline"
    End Function

    Private Sub ShowStatus() Handles tmStatus.Tick
        For i As Integer = 0 To Math.Min(lvEncoders.Items.Count, EncoderList.Count) - 1
            lvEncoders.Items(i).ImageKey = StatusIcon(EncoderList(i))
        Next
    End Sub

    ''' <summary>
    ''' Starts the encoder's cast with its current settings unless it is disabled or connected.
    ''' </summary>
    Public Sub StartEncoder(index As Integer)
        Dim enc As ClassUtils.EncoderData = EncoderList(index)
        If Not enc.IsEnabled Then Return
        If enc.XCast Is Nothing Then enc.XCast = New XCast
        If enc.XCast.IsConnected Then Return
        enc.XCast.Connect(enc)
        ShowStatus()
    End Sub

    Public Sub DisconnectEncoder(index As Integer)
        If EncoderList(index).XCast IsNot Nothing Then EncoderList(index).XCast.Disconnect()
        ShowStatus()
    End Sub

    ''' <summary>
    ''' Sends every connected encoder its title: the track's "Artist - Title" with Auto Title on,
    ''' its custom title otherwise.
    ''' </summary>
    Public Sub UpdateTitle(track As rdjInterface.TrackPlayer)
        For Each enc As ClassUtils.EncoderData In EncoderList
            If enc.XCast IsNot Nothing AndAlso enc.XCast.IsConnected Then
                enc.XCast.SetTitle(If(enc.AutoTitleOn, track.Artist & " - " & track.Title, enc.AutoTitle))
            End If
        Next
    End Sub

    Private Function SelectedEncoder() As Integer
        If lvEncoders.SelectedIndices.Count = 0 Then Return -1
        Return lvEncoders.SelectedIndices(0)
    End Function

    Private Sub butAdd_Click(sender As Object, e As EventArgs) Handles butAdd.Click
        Dim details As New FormEncoderDetails(Me)
        details.Show()
    End Sub

    Private Sub lvEncoders_DoubleClick(sender As Object, e As EventArgs) Handles lvEncoders.DoubleClick
        If SelectedEncoder() < 0 Then Return
        Dim details As New FormEncoderDetails(Me)
        details.LoadEncoder = SelectedEncoder()
        details.Show()
    End Sub

    ''' <summary>
    ''' Stops the selected encoder's cast, deletes it and saves the list.
    ''' </summary>
    Private Sub butRemove_Click(sender As Object, e As EventArgs) Handles butRemove.Click
        Dim index As Integer = SelectedEncoder()
        If index < 0 Then Return
        DisconnectEncoder(index)
        EncoderList.RemoveAt(index)
        If ClassUtils.SaveEncodersList(EncoderList, "Plugin_Encoders_List.xml") Then LoadEncoders()
    End Sub

    Private Sub butPlay_Click(sender As Object, e As EventArgs) Handles butPlay.Click
        If SelectedEncoder() >= 0 Then StartEncoder(SelectedEncoder())
    End Sub

    Private Sub butStop_Click(sender As Object, e As EventArgs) Handles butStop.Click
        If SelectedEncoder() >= 0 Then DisconnectEncoder(SelectedEncoder())
    End Sub

End Class
