Imports Microsoft.Win32
''' <summary>
''' The settings window for HKLM\Software\Wow6432Node\TALNOTIX40. Each check box's Tag names the
''' value it stands for, stored as "1" or "0".
''' </summary>
Public Class frm_config

    ''' <summary>
    ''' Shows the stored values each time the window opens, so values changed without saving, or
    ''' stored elsewhere since (pin_in, pin_out), are not kept.
    ''' </summary>
    Private Sub frm_config_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        Try
            If (Me.Visible = False) Then Exit Sub
            Dim rKey As RegistryKey = Registry.LocalMachine.OpenSubKey("Software\Wow6432Node\TALNOTIX40", False)
            Me.cbo_hotkey_keyboard.SelectedItem = rKey.GetValue("set_hotkey_keyboard", "")
            For Each chk As CheckBox In Me.Controls.OfType(Of CheckBox)()
                chk.Checked = (rKey.GetValue(chk.Tag, "0") = "1")
            Next
            Me.rdo_default_tooltips.Checked = (rKey.GetValue("set_default_form", "") = "tooltips")
            Me.rdo_default_main.Checked = Not Me.rdo_default_tooltips.Checked
            rKey.Close()
        Catch ex As Exception
            'pass
        End Try
    End Sub

    ''' <summary>
    ''' Writes the values back as strings, then rereads and applies them as the program does at
    ''' start.
    ''' </summary>
    Private Sub btn_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_save.Click
        Try
            Dim rKey As RegistryKey = Registry.LocalMachine.OpenSubKey("Software\Wow6432Node\TALNOTIX40", True)
            rKey.SetValue("set_hotkey_keyboard", Me.cbo_hotkey_keyboard.Text)
            For Each chk As CheckBox In Me.Controls.OfType(Of CheckBox)()
                rKey.SetValue(chk.Tag, If(chk.Checked, "1", "0"))
            Next
            rKey.SetValue("set_default_form", If(Me.rdo_default_tooltips.Checked, "tooltips", ""))
            rKey.Close()
            ' load_firsttime shrinks the main window to 1x1 for its first Load; after start-up it
            ' keeps its size.
            Dim main_size As Size = frm_main.Size
            frm_engine.UnregisterGlobalHotKey()
            frm_engine.load_firsttime()
            frm_main.Size = main_size
            Me.Hide()
        Catch ex As Exception
            'pass
        End Try
    End Sub
End Class
