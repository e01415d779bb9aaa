''' <summary>
''' Drives the tooltip pop-up, the settings window and the about window through their controls and
''' frm_engine, checking what they show and what reaches the settings key and mod_common. Settings a
''' test changes, such as set_default_form or a saved set_cut_string, are undone by the app.start
''' that each new instance calls, so the tests do not depend on their order.
''' </summary>
Public Class forms_tests
    Public Sub New()
        app.start()
    End Sub

    <Fact>
    Public Sub tooltip_window_shows_the_meaning_when_it_is_the_default_form()
        ' load_firsttime must run after the write for reg_default_form to take the new value.
        Registry.LocalMachine.OpenSubKey(key_name, True).SetValue("set_default_form", "tooltips")
        forms.frm_engine.load_firsttime()
        Dim tooltip As frm_main_tooltips = forms.frm_main_tooltips

        mod_common.vocab_input_old = ""
        mod_common.vocab_input = "book"
        forms.frm_engine.check_vocab_input()

        Assert.True(tooltip.Visible)
        Assert.True(tooltip.p_main.Visible)
        ' The pop-up opens at 329x169 while frm_main stays hidden.
        Assert.Equal(New Size(329, 169), tooltip.Size)
        Assert.Contains("book : หนังสือ", tooltip.rtb_explan.Text)
        Assert.Contains("หน่วยนับ :  เล่ม", tooltip.rtb_explan.Text)
        Assert.False(forms.frm_main.Visible)

        ' With cut_string on by default, "walking" is cut to its stem.
        Assert.Equal("1", mod_common.reg_cut_string)
        mod_common.vocab_input = "walking"
        forms.frm_engine.check_vocab_input()
        Assert.Contains("walk : เดิน", tooltip.rtb_explan.Text)

        mod_common.vocab_input = "xyzzy"
        forms.frm_engine.check_vocab_input()
        Assert.Contains("ไม่พบความหมายของคำว่า 'xyzzy'", tooltip.rtb_explan.Text)
    End Sub

    <Fact>
    Public Sub saved_settings_are_stored_applied_and_followed_by_the_lookup()
        Dim config As frm_config = forms.frm_config
        config.Show()
        ' Showing the window rereads the key, so the first start's defaults appear.
        Assert.True(config.chk_cut_string.Checked)
        Assert.Equal("Windows Key + X", config.cbo_hotkey_keyboard.Text)

        config.chk_cut_string.Checked = False
        config.cbo_hotkey_keyboard.SelectedItem = "Alt + S"
        config.rdo_default_tooltips.Checked = True
        config.btn_save.PerformClick()

        Assert.Equal("0", stored("set_cut_string"))
        Assert.Equal("Alt + S", stored("set_hotkey_keyboard"))
        Assert.Equal("tooltips", stored("set_default_form"))
        ' set_hotkey_mouse keeps "1" because every box is written on each save, changed or not.
        Assert.Equal("1", stored("set_hotkey_mouse"))
        ' The mod_common values follow at once because the save reruns load_firsttime.
        Assert.Equal("0", mod_common.reg_cut_string)
        Assert.Equal("Alt + S", mod_common.reg_hotkey_keyboard)
        Assert.Equal("tooltips", mod_common.reg_default_form)
        Assert.False(config.Visible)

        look_up("walking")
        ' With cutting off, "walking" is no longer reduced to "walk".
        Assert.Contains("ไม่พบความหมายของคำว่า 'walking'", forms.frm_main.rtb_explan.Text)
        Assert.DoesNotContain("เดิน", forms.frm_main.rtb_explan.Text)
    End Sub

    <Fact>
    Public Sub closing_the_settings_window_keeps_the_stored_values()
        forms.frm_config.Show()
        forms.frm_config.chk_cut_string.Checked = False
        ' Whether Show then reuses or rebuilds the window, the box must come from the stored "1".
        forms.frm_config.Close()

        forms.frm_config.Show()
        Assert.True(forms.frm_config.chk_cut_string.Checked)
        Assert.Equal("1", stored("set_cut_string"))
    End Sub

    <Fact>
    Public Sub about_button_shows_the_name_and_ok_hides_it()
        look_up("book")
        raise(forms.frm_main.px_about, "OnClick", EventArgs.Empty)

        Assert.True(forms.frm_about.Visible)
        Assert.Equal(forms.frm_engine.taskbar_icon.Text, forms.frm_about.lbl_name.Text)
        Assert.False(forms.frm_main.Visible)
        Assert.False(mod_common.is_frm_main_show)

        forms.frm_about.btn_ok.PerformClick()
        Assert.False(forms.frm_about.Visible)
    End Sub
End Class
