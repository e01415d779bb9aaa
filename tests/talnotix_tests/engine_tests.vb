Imports System.Reflection

Public Class engine_tests
    ''' <summary>
    ''' xUnit builds a new instance for each Fact, so each test starts with all four windows hidden
    ''' and is_frm_main_show False.
    ''' </summary>
    Public Sub New()
        app.start()
    End Sub

    <Fact>
    Public Sub size_buttons_and_title_double_click_switch_the_window_and_store_the_mode()
        look_up("book")
        ' look_up leaves the window 508 wide; re_min collapses it to a 26-pixel strip with re_max
        ' shown and mode "0" stored, and re_max reverses all three.
        raise(main.re_min, "OnClick", EventArgs.Empty)
        Assert.Equal(26, main.Width)
        Assert.True(main.re_max.Visible)
        Assert.Equal("0", stored("set_show_mode"))
        raise(main.re_max, "OnClick", EventArgs.Empty)
        Assert.Equal(508, main.Width)
        Assert.Equal("1", stored("set_show_mode"))

        ' A title-bar double-click switches between the same sizes and stored modes.
        raise(main.lbl_bar, "OnDoubleClick", EventArgs.Empty)
        Assert.Equal(26, main.Width)
        Assert.Equal("0", stored("set_show_mode"))
        raise(main.lbl_bar, "OnDoubleClick", EventArgs.Empty)
        Assert.Equal(508, main.Width)
        Assert.Equal("1", stored("set_show_mode"))

        raise(main.px_hiden, "OnClick", EventArgs.Empty)
        Assert.False(main.Visible)
        Assert.False(mod_common.is_frm_main_show)
    End Sub

    <Fact>
    Public Sub pins_store_whether_the_window_follows_the_mouse()
        look_up("book")
        ' Each pin writes set_from_move to the key and to reg_from_move together, then swaps which
        ' pin shows.
        raise(main.pin_in, "OnClick", EventArgs.Empty)
        Assert.Equal("1", stored("set_from_move"))
        Assert.Equal("1", mod_common.reg_from_move)
        Assert.True(main.pin_out.Visible)
        raise(main.pin_out, "OnClick", EventArgs.Empty)
        Assert.Equal("0", stored("set_from_move"))
        Assert.Equal("0", mod_common.reg_from_move)
        Assert.True(main.pin_in.Visible)
    End Sub

    <Fact>
    Public Sub dragging_the_title_bar_moves_the_window_and_the_next_start_puts_it_there()
        look_up("book")
        main.Location = New Point(250, 180)
        Cursor.Position = New Point(300, 200)
        ' The press at (300,200) is (50,20) from the corner at (250,180); keeping that offset as
        ' the pointer reaches (400,260) gives (350,240).
        raise(main.lbl_bar, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Cursor.Position = New Point(400, 260)
        raise(main.lbl_bar, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 0, 0, 0))
        Assert.Equal(New Point(350, 240), main.Location)
        ' These are compared as boxed Integers, so the position is stored as numbers, not as
        ' strings.
        Assert.Equal(350, stored("set_show_position_left"))
        Assert.Equal(240, stored("set_show_position_top"))

        ' Dropping the default instance makes main build a new window, whose location can only
        ' come from the stored values.
        forms.frm_main = Nothing
        main.Show()
        Assert.Equal(New Point(350, 240), main.Location)
    End Sub

    Private Sub tray_double_click()
        raise(forms.frm_engine.taskbar_icon, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
    End Sub

    <Fact>
    Public Sub tray_double_click_and_menu_show_one_window_at_a_time()
        tray_double_click()
        Assert.True(main.Visible)
        Assert.True(mod_common.is_frm_main_show)
        tray_double_click()
        Assert.False(main.Visible)

        forms.frm_engine.mnu_config.PerformClick()
        Assert.True(forms.frm_config.Visible)
        forms.frm_engine.mnu_about.PerformClick()
        Assert.True(forms.frm_about.Visible)
        Assert.False(forms.frm_config.Visible)
        forms.frm_engine.mnu_open.PerformClick()
        Assert.True(main.Visible)
        Assert.False(forms.frm_about.Visible)

        ' Collapsed to the strip and hidden, the window comes back at full width.
        raise(main.re_min, "OnClick", EventArgs.Empty)
        ' The first double-click hides the strip, and the second reopens the window in full mode.
        tray_double_click()
        tray_double_click()
        Assert.Equal(508, main.Width)
        Assert.True(main.re_min.Visible)
        Assert.Equal("1", stored("set_show_mode"))
    End Sub

    <Fact>
    Public Sub after_a_save_the_tray_opens_the_whole_main_window()
        forms.frm_main = Nothing
        tray_double_click()
        Assert.Equal(New Size(508, 500), main.Size)

        forms.frm_engine.mnu_config.PerformClick()
        ' Saving runs load_firsttime, which shrinks the main window for its first Load; the next
        ' tray opening must still give the full size.
        forms.frm_config.btn_save.PerformClick()
        tray_double_click()
        Assert.True(main.Visible)
        Assert.Equal(New Size(508, 500), main.Size)
    End Sub

    Private Sub hotkey()
        ' &H312 is WM_HOTKEY; with zero id and key data it goes straight to the protected WndProc,
        ' as a registered hot key's press would.
        Dim message As Message = Message.Create(forms.frm_engine.Handle, &H312, IntPtr.Zero, IntPtr.Zero)
        GetType(frm_engine).GetMethod("WndProc", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(forms.frm_engine, {message})
    End Sub

    <Fact>
    Public Sub hotkey_looks_up_the_copied_word_in_the_main_window()
        ' Spaces and punctuation around the copied word must be trimmed before the lookup.
        Clipboard.SetText(" walk! ")
        hotkey()
        Assert.True(main.Visible)
        Assert.Contains("walk : เดิน", main.rtb_explan.Text)
        Assert.Equal("walk", mod_common.vocab_input)

        Clipboard.SetText(" hello, world 42! ")
        ' The comma, the digits, the "!" and the leading space go, but one trailing space stays.
        Assert.Equal("hello world ", forms.frm_engine.get_clipboard())
    End Sub

    <Fact>
    Public Sub window_following_the_mouse_goes_beside_the_last_click()
        mod_common.reg_from_move = "1"
        main.Size = New Size(508, 500)
        Dim screen_size As Size = Screen.PrimaryScreen.Bounds.Size
        ' The last click is set directly in frm_engine's private fields.
        Dim click As FieldInfo() = {GetType(frm_engine).GetField("lastClickX", BindingFlags.Instance Or BindingFlags.NonPublic), GetType(frm_engine).GetField("lastClickY", BindingFlags.Instance Or BindingFlags.NonPublic)}

        click(0).SetValue(forms.frm_engine, screen_size.Width - 80)
        click(1).SetValue(forms.frm_engine, screen_size.Height - 20)
        Clipboard.SetText("dog")
        hotkey()
        ' Near the bottom-right corner, the window's corner goes up and to the left of the click
        ' by the window's full 508x500 size.
        Assert.Equal(New Point(screen_size.Width - 80 - 508, screen_size.Height - 20 - 500), main.Location)

        click(0).SetValue(forms.frm_engine, 100)
        click(1).SetValue(forms.frm_engine, 100)
        Clipboard.SetText("cat")
        hotkey()
        ' Away from the edges, (100,100) gives (90,130): 10 to the left of the click and 30 below
        ' it.
        Assert.Equal(New Point(90, 130), main.Location)
    End Sub
End Class
