Imports System.IO

''' <summary>
''' The plug-in as the host starts it: its settings, its encoder list and where its panel goes.
''' </summary>
Public Class PluginTests

    <Fact> Public Sub SettingsSaveTheirValuesAndReloadZonesOnlyWhenTheZoneChanges()
        Dim host As New TestHost()
        ' The zone is saved before loading, so saving the dialog with the zone left as it is must
        ' not ask the host to reload zones.
        host.SaveSetting("PluginEncoder", "PluginZone", "2")
        Dim plugin As IPlugin = host.Load()

        plugin.ShowConfig()
        Dim config As FormConfig = TestHost.OpenForm(Of FormConfig)()
        TestHost.Find(Of CheckBox)(config, "ckWindow").Checked = True
        TestHost.Find(Of CheckBox)(config, "ckUsePlayer").Checked = False
        TestHost.Find(Of CheckBox)(config, "ckAutoStart").Checked = True
        ' The OK button writes each check box as the text "True" or "False".
        TestHost.Find(Of Button)(config, "butOK").PerformClick()
        Assert.Equal("True", host.GetSetting("PluginEncoder", "Window", ""))
        Assert.Equal("False", host.GetSetting("PluginEncoder", "UsePlayer", ""))
        Assert.Equal("True", host.GetSetting("PluginEncoder", "AutoStart", ""))
        Assert.Equal("2", host.GetSetting("PluginEncoder", "PluginZone", ""))
        Assert.False(host.ReloadZones)

        plugin.ShowConfig()
        config = TestHost.OpenForm(Of FormConfig)()
        ' Moving the zone from 2 to 3 is the change that sets the host's ReloadZones.
        TestHost.Find(Of NumericUpDown)(config, "nmZone").Value = 3
        TestHost.Find(Of Button)(config, "butOK").PerformClick()
        Assert.Equal("3", host.GetSetting("PluginEncoder", "PluginZone", ""))
        Assert.True(host.ReloadZones)
    End Sub

    <Fact> Public Sub SettingsOpenOnAFreshHost()
        Dim plugin As IPlugin = New TestHost().Load()
        plugin.ShowConfig()
        Dim config As FormConfig = TestHost.OpenForm(Of FormConfig)()
        ' The host holds no PluginZone setting here, and the field still opens with zone 1; 1D is
        ' Decimal, the type of NumericUpDown.Value.
        Assert.Equal(1D, TestHost.Find(Of NumericUpDown)(config, "nmZone").Value)
        config.Close()
    End Sub

    <Fact> Public Sub AnEncoderSavedInTheDialogIsListedAndSavedAnEditReplacesItABadPortChangesNothingAndRemoveDeletesIt()
        Dim plugin As IPlugin = New TestHost().Load()
        Dim panel As EncoderControl = TestHost.Dock(plugin)
        Dim list As ListView = TestHost.Find(Of ListView)(panel, "lvEncoders")

        ' Only name and IP are filled in; the list's second column shows port 8000, so the dialog
        ' supplies that port by default.
        TestHost.Find(Of ToolStrip)(panel, "toolButtons").Items("butAdd").PerformClick()
        Dim details As FormEncoderDetails = TestHost.OpenForm(Of FormEncoderDetails)()
        TestHost.Find(Of TextBox)(details, "txtEncName").Text = "Main"
        TestHost.Find(Of TextBox)(details, "txtIp").Text = "127.0.0.1"
        TestHost.Find(Of Button)(details, "butAdd").PerformClick()
        Assert.Equal("Main", list.Items(0).Text)
        Assert.Equal("127.0.0.1:8000", list.Items(0).SubItems(1).Text)
        ' The saved list file is read back to check the encoder was written to disk as well as
        ' listed.
        Assert.Equal("Main", ClassUtils.LoadEncodersList("Plugin_Encoders_List.xml").Single().encoderName)

        list.Items(0).Selected = True
        ' The protected OnDoubleClick is invoked through reflection, opening the selected encoder
        ' in the details dialog.
        TestHost.DoubleClick(list)
        details = TestHost.OpenForm(Of FormEncoderDetails)()
        Assert.Equal("127.0.0.1", TestHost.Find(Of TextBox)(details, "txtIp").Text)
        TestHost.Find(Of TextBox)(details, "txtEncName").Text = "Backup"
        TestHost.Find(Of TextBox)(details, "txtPort").Text = "abc"
        ' A non-numeric port brings up a message box captioned "PluginEncoder"; ClickPastMessage
        ' closes it, and the dialog stays open with neither the list nor the file changed.
        Assert.Equal("PluginEncoder", TestHost.ClickPastMessage(TestHost.Find(Of Button)(details, "butAdd")))
        Assert.True(details.Visible)
        Assert.Equal("Main", list.Items.Cast(Of ListViewItem).Single().Text)
        Assert.Equal("Main", ClassUtils.LoadEncodersList("Plugin_Encoders_List.xml").Single().encoderName)
        TestHost.Find(Of TextBox)(details, "txtPort").Text = "8000"
        ' With a valid port the save replaces the edited entry, so the list and the file each
        ' still hold one encoder.
        TestHost.Find(Of Button)(details, "butAdd").PerformClick()
        Assert.Equal("Backup", list.Items.Cast(Of ListViewItem).Single().Text)
        Assert.Equal("Backup", ClassUtils.LoadEncodersList("Plugin_Encoders_List.xml").Single().encoderName)

        list.Items(0).Selected = True
        ' Remove deletes the selected encoder from the panel and from the saved file.
        TestHost.Find(Of ToolStrip)(panel, "toolButtons").Items("butRemove").PerformClick()
        Assert.Empty(list.Items)
        Assert.Empty(ClassUtils.LoadEncodersList("Plugin_Encoders_List.xml"))
        panel.FindForm().Dispose()
    End Sub

    <Fact> Public Sub WindowModeHoldsThePanelInAFormThatHidesOnCloseAndClosesOnExitAndDockedModeHandsItOut()
        Dim host As New TestHost()
        host.SaveSetting("PluginEncoder", "Window", "True")
        Dim plugin As IPlugin = host.Load()
        ' With Window "True", LoadGUI, called late-bound, returns Nothing because the panel sits
        ' in the plug-in's own EncoderForm.
        Assert.Null(CObj(plugin).LoadGUI())
        Dim window As EncoderForm = TestHost.OpenForm(Of EncoderForm)()
        Assert.IsType(Of EncoderControl)(window.Controls(0))
        window.Close()
        ' Closing only hides the window; it is neither shown nor disposed afterwards.
        Assert.False(window.Visible Or window.IsDisposed)
        Dim exiting As New ComponentModel.CancelEventArgs()
        ' Application.Exit closes the open forms; the window does not cancel the exit and is
        ' disposed.
        Application.Exit(exiting)
        Assert.False(exiting.Cancel)
        Assert.True(window.IsDisposed)

        ' A fresh host has no Window setting, and LoadGUI then hands out the panel for the host to
        ' dock.
        Assert.IsType(Of EncoderControl)(CObj(New TestHost().Load()).LoadGUI())
    End Sub

End Class
