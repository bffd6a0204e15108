Option Explicit

Public Partial Class EncoderForm
	Public Sub New()
		' The Me.InitializeComponent call is required for Windows Forms designer support.
		Me.InitializeComponent()
	End Sub
	
	Private Sub EncoderForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		NotifyIcon1.Visible = True
	End Sub
	
	Sub NotifyIcon1MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseClick
		If Visible=True Then
			Visible=False
		Else
			Visible=True
		End If
	End Sub
	
	''' <summary>
	''' A user's close is cancelled and the window only hidden, so the form lives on and a tray
	''' click can show it again; any other close, such as the application's exit or a shutdown, goes on.
	''' </summary>
	Sub EncoderFormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		Me.Visible=False
		e.Cancel=(e.CloseReason = CloseReason.UserClosing)
	End Sub
	
End Class
