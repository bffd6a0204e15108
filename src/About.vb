''' <summary>
''' The plugin's about box.
''' </summary>
Public Class About
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Read by the constructor to show the plugin's name, version and description, filling the
    ''' space above the OK button.
    ''' </summary>
    Private lbAbout As New System.Windows.Forms.Label
    Private WithEvents butOK As New System.Windows.Forms.Button

    Public Sub New()
        lbAbout.Dock = System.Windows.Forms.DockStyle.Fill
        lbAbout.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        ' The version is read from the running assembly at run time, and vbCrLf puts the
        ' description on a second centred line.
        lbAbout.Text = PluginName & " " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString & vbCrLf & "Internet Streaming plugin"
        butOK.Dock = System.Windows.Forms.DockStyle.Bottom
        butOK.Text = "OK"
        ' The Fill label is added before the Bottom button because WinForms docks the last-added
        ' control first, so the button takes the bottom strip and the label fills what is left.
        Controls.Add(lbAbout)
        Controls.Add(butOK)
        ' Enter presses OK, which closes the box through butOK_Click.
        AcceptButton = butOK
        ClientSize = New System.Drawing.Size(260, 120)
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Text = "About " & PluginName
    End Sub

    Private Sub butOK_Click(sender As Object, e As EventArgs) Handles butOK.Click
        Close()
    End Sub
End Class
