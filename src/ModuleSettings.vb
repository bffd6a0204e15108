''' <summary>
''' Holds one shared, writable two-element integer array within the assembly, starting as {1, 0}.
''' </summary>
Friend Module ModuleSettings
    Friend sc_main As Integer() = New Integer() {1, 0}
End Module
