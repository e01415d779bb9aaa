''' <summary>
''' Removes the settings key and reshows frm_engine so that its start runs as on a first run. It
''' then checks the defaults written to the key, the values read back into mod_common, the open
''' dictionary connection, the enabled mouse-hotkey timer and the program's entry in the Run key. A
''' second restart without the Run key checks that the rest of the start still runs, and the key is
''' then recreated for later app.start calls.
''' </summary>
Public Class start_tests
    Public Sub New()
        app.start()
    End Sub

    <Fact>
    Public Sub first_start_writes_the_default_settings_and_reads_them_back()
        forms.frm_engine.Close()
        Registry.LocalMachine.DeleteSubKeyTree(key_name, False)

        forms.frm_engine.Show()

        Assert.Equal("Windows Key + X", stored("set_hotkey_keyboard"))
        Assert.Equal("1", stored("set_hotkey_mouse"))
        Assert.Equal("100", stored("set_show_position_left"))
        ' create_first_registry sets reg_hotkey_mouse to "0"; load_firsttime reads the key's "1".
        Assert.Equal("1", mod_common.reg_hotkey_mouse)
        Assert.Equal("Windows Key + X", mod_common.reg_hotkey_keyboard)
        Assert.Equal("1", mod_common.reg_cut_string)
        Assert.Equal("", mod_common.reg_default_form)
        Assert.Equal(ConnectionState.Open, mod_common.Conn.State)
        Assert.True(forms.frm_engine.tim_mouse_hotkey.Enabled)
        Assert.Equal(Application.StartupPath & "\TALNOTIX40.exe", Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run").GetValue("TALNOTIX40"))

        ' A start-up key that can't be opened for writing leaves the rest of the start to run.
        forms.frm_engine.Close()
        Registry.LocalMachine.DeleteSubKeyTree("Software\Microsoft\Windows\CurrentVersion\Run")
        forms.frm_engine.Show()
        Registry.LocalMachine.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run").Close()
        Assert.True(forms.frm_engine.tim_mouse_hotkey.Enabled)
    End Sub
End Class
