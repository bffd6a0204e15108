<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EncoderControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.toolButtons = New System.Windows.Forms.ToolStrip()
        Me.butAdd = New System.Windows.Forms.ToolStripButton()
        Me.butRemove = New System.Windows.Forms.ToolStripButton()
        Me.butPlay = New System.Windows.Forms.ToolStripButton()
        Me.butStop = New System.Windows.Forms.ToolStripButton()
        Me.lvEncoders = New System.Windows.Forms.ListView()
        Me.colName = New System.Windows.Forms.ColumnHeader()
        Me.colServer = New System.Windows.Forms.ColumnHeader()
        Me.imgStatus = New System.Windows.Forms.ImageList(Me.components)
        Me.tmStatus = New System.Windows.Forms.Timer(Me.components)
        Me.toolButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolButtons
        '
        Me.toolButtons.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.butAdd, Me.butRemove, Me.butPlay, Me.butStop})
        Me.toolButtons.Name = "toolButtons"
        '
        'butAdd
        '
        Me.butAdd.Image = Global.Plugin_Encoder.My.Resources.Resources.add
        Me.butAdd.Name = "butAdd"
        Me.butAdd.Text = "Add"
        '
        'butRemove
        '
        Me.butRemove.Image = Global.Plugin_Encoder.My.Resources.Resources.remove
        Me.butRemove.Name = "butRemove"
        Me.butRemove.Text = "Remove"
        '
        'butPlay
        '
        Me.butPlay.Image = Global.Plugin_Encoder.My.Resources.Resources.play
        Me.butPlay.Name = "butPlay"
        Me.butPlay.Text = "Start"
        '
        'butStop
        '
        Me.butStop.Image = Global.Plugin_Encoder.My.Resources.Resources._stop
        Me.butStop.Name = "butStop"
        Me.butStop.Text = "Stop"
        '
        'imgStatus
        '
        Me.imgStatus.Images.Add("online", Global.Plugin_Encoder.My.Resources.Resources.online)
        Me.imgStatus.Images.Add("offline", Global.Plugin_Encoder.My.Resources.Resources.offline)
        Me.imgStatus.Images.Add("caution", Global.Plugin_Encoder.My.Resources.Resources.caution)
        '
        'lvEncoders
        '
        Me.lvEncoders.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colName, Me.colServer})
        Me.lvEncoders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvEncoders.FullRowSelect = True
        Me.lvEncoders.HideSelection = False
        Me.lvEncoders.MultiSelect = False
        Me.lvEncoders.Name = "lvEncoders"
        Me.lvEncoders.SmallImageList = Me.imgStatus
        Me.lvEncoders.View = System.Windows.Forms.View.Details
        '
        'colName
        '
        Me.colName.Text = "Encoder"
        Me.colName.Width = 200
        '
        'colServer
        '
        Me.colServer.Text = "Server"
        Me.colServer.Width = 200
        '
        'tmStatus
        '
        Me.tmStatus.Interval = 1000
        '
        'EncoderControl
        '
        Me.Controls.Add(Me.lvEncoders)
        Me.Controls.Add(Me.toolButtons)
        Me.Name = "EncoderControl"
        Me.Size = New System.Drawing.Size(632, 446)
        Me.toolButtons.ResumeLayout(False)
        Me.toolButtons.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Private WithEvents toolButtons As System.Windows.Forms.ToolStrip
    Private WithEvents butAdd As System.Windows.Forms.ToolStripButton
    Private WithEvents butRemove As System.Windows.Forms.ToolStripButton
    Private WithEvents butPlay As System.Windows.Forms.ToolStripButton
    Private WithEvents butStop As System.Windows.Forms.ToolStripButton
    Private WithEvents lvEncoders As System.Windows.Forms.ListView
    Private colName As System.Windows.Forms.ColumnHeader
    Private colServer As System.Windows.Forms.ColumnHeader
    Private imgStatus As System.Windows.Forms.ImageList
    Private WithEvents tmStatus As System.Windows.Forms.Timer
End Class
