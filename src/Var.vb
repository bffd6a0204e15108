' Holds plugin-wide shared state: the host reference, station details, settings flags and the
' encoder list. Initialize fills these values and other parts of the plugin read them.
Option Strict On

Imports rdjInterface
Imports System.Collections.Generic

Module Var
    Friend MyHost As IHost
    Friend PluginFileName As String
    Friend PluginName As String
    Friend PluginZone As Int32

    Friend StationName As String
    Friend StationSlogan As String

    Friend EncoderList As New List(Of ClassUtils.EncoderData)
    Friend AppPath As String = ""
    Friend encLocation As String = ""
    Friend SepWindow As Boolean = False
    Friend UsePlayer As Boolean = True
    Friend AutoStart As Boolean = True
    Friend NowPlaying As SongData = Nothing
End Module
