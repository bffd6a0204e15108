Imports System.IO
Imports System.Xml.Serialization

''' <summary>
''' Encoder settings and the encoder list file kept in the plugin's folder.
''' </summary>
Public Class ClassUtils

    ''' <summary>
    ''' One encoder as the details dialog saves it. XCast is its running cast and is not saved.
    ''' </summary>
    Public Class EncoderData
        Public encoderName As String
        Public serverType As Integer
        Public streamEncoder As String
        Public streamBitrate As String
        Public streamSamplerate As String
        Public serverIP As String
        Public serverPort As Integer
        Public serverPass As String
        Public serverUser As String
        Public streamID As Integer
        Public mountPoint As String
        Public streamName As String
        Public streamSlogan As String
        Public streamURL As String
        Public streamGenre As String
        Public streamIRC As String
        Public streamICQ As String
        Public streamAIM As String
        Public IsPublic As Boolean
        Public reConnect As Integer
        Public IsEnabled As Boolean
        Public AutoTitle As String
        Public AutoTitleOn As Boolean
        <XmlIgnore()> Public XCast As XCast
    End Class

    ''' <summary>
    ''' Writes the list as XML in the plugin's folder; False, after telling the user, when it
    ''' can't be written.
    ''' </summary>
    Public Shared Function SaveEncodersList(list As List(Of EncoderData), fileName As String) As Boolean
        Try
            Using stream As New FileStream(Path.Combine(AppPath, fileName), FileMode.Create)
                Call New XmlSerializer(GetType(List(Of EncoderData))).Serialize(stream, list)
            End Using
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, PluginFileName)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads the list saved by SaveEncodersList; a missing file is an empty list.
    ''' </summary>
    Public Shared Function LoadEncodersList(fileName As String) As List(Of EncoderData)
        If Not File.Exists(Path.Combine(AppPath, fileName)) Then Return New List(Of EncoderData)
        Using stream As New FileStream(Path.Combine(AppPath, fileName), FileMode.Open, FileAccess.Read)
            Return CType(New XmlSerializer(GetType(List(Of EncoderData))).Deserialize(stream), List(Of EncoderData))
        End Using
    End Function

End Class

Public Class SongData
End Class
