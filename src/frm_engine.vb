' Runs as a hidden background form with a tray icon that turns text selected in other programs
' into dictionary lookups. At load it creates default settings under HKLM if they are missing,
' reads them into shared globals, registers a keyboard hot key, and starts a mouse-polling timer
' when that option is on. A hot key or middle-click sends Ctrl+C to the active program and reads
' the clipboard. The filtered word goes into the shared vocab_input, and check_vocab_input then
' shows either the full window or the tooltip window near the last left-click. vocab_input and
' vocab_input_old together stop the same word being translated twice in a row.
Imports System
Imports System.Drawing
Imports System.ComponentModel
Imports System.Security
Imports System.Runtime.CompilerServices
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports TALNOTIX.mod_common
Public NotInheritable Class frm_engine
    ''' <summary>
    ''' Registers a system-wide hot key for this window, so Windows posts WM_HOTKEY to WndProc; a
    ''' return of 0 means the combination could not be registered.
    ''' </summary>
    Private Declare Function RegisterHotKey Lib "user32" (ByVal hwnd As IntPtr, _
      ByVal id As Integer, ByVal fsModifiers As Integer, ByVal vk As Integer) As Integer

    ' Unregisters the hot key with Windows. 
    Private Declare Function UnregisterHotKey Lib "user32" (ByVal hwnd As IntPtr, ByVal id As Integer) As Integer

    ''' <summary>
    ''' Creates a global atom from a string; the returned Short is used as the hot key id.
    ''' </summary>
    Private Declare Function GlobalAddAtom Lib "kernel32" Alias "GlobalAddAtomA" (ByVal lpString As String) As Short

    ''' <summary>
    ''' Frees an atom that GlobalAddAtom created; it is paired with each successful registration in
    ''' UnregisterGlobalHotKey.
    ''' </summary>
    Private Declare Function GlobalDeleteAtom Lib "kernel32" (ByVal nAtom As Short) As Short

    Const MOD_ALT As Integer = &H1
    Const MOD_CONTROL As Integer = &H2
    Const MOD_WIN As Integer = &H8
    Const WM_HOTKEY As Integer = &H312

    Private Const MOUSEEVENTF_LEFTDOWN As Integer = &H2 ' left button down 
    Private Const MOUSEEVENTF_LEFTUP As Integer = &H4 ' left button up 
    Private Const MOUSEEVENTF_RIGHTDOWN As Integer = &H8 ' right button down 
    Private Const MOUSEEVENTF_RIGHTUP As Integer = &H10 ' right button up 
    Private Const MOUSEEVENTF_MIDDLEDOWN As Integer = &H20 ' middle button down 
    Private Const MOUSEEVENTF_MIDDLEUP As Integer = &H40 ' middle button up 
    Private Const MOUSEEVENTF_MOVE As Integer = &H1 ' mouse move

    ''' <summary>
    ''' Holds the atom-based hot key ids by slot (indices 0 to 2). A value of 0 means the slot is
    ''' free, which is how UnregisterGlobalHotKey can run more than once without harm.
    ''' </summary>
    Private hotkeyID(2) As Short
    ''' <summary>
    ''' Reused across calls as the target location for whichever popup is shown. The four position
    ''' cases in check_vocab_input together cover every click position, so the value is always
    ''' overwritten before use.
    ''' </summary>
    Dim newPoint As New Point

    Private Declare Function GetAsyncKeyState Lib "user32" (ByVal vKey As Integer) As Short
    ''' <summary>
    ''' Screen coordinates of the last left-click seen by the timer; check_vocab_input uses them to
    ''' place the popup near where the user selected text.
    ''' </summary>
    Dim lastClickX As Int32
    Dim lastClickY As Int32

    ''' <summary>
    ''' Closes the shared connection and releases the hot key. Any failure is swallowed so that
    ''' closing always proceeds.
    ''' </summary>
    Private Sub frm_engine_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If Conn.State = ConnectionState.Open Then
                Conn.Close()
            End If
            UnregisterGlobalHotKey()  ' Unregister my hotkey.
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Start-up order matters: the settings key is created first if absent, so that load_firsttime
    ''' finds values to read. Only after the settings are loaded can reg_default_form decide which
    ''' popup form builds its database.
    ''' </summary>
    Private Sub frm_engine_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim key As RegistryKey
            key = Registry.LocalMachine.OpenSubKey("Software\Wow6432Node\TALNOTIX40")
            ' A key that opens is closed straight away; it was only opened to test whether the
            ' settings exist.
            If key Is Nothing Then create_first_registry() Else key.Close()

            load_firsttime()

            ' Clearing both words means the first hot key or click after start-up always counts as
            ' a new word.
            vocab_input = ""
            vocab_input_old = ""
            taskbar_icon.Visible = True
            is_frm_main_show = False
            Me.Hide() 'ซ่อนฟอร์มเอ็นจิ้นหลัก แสดงแค่ไอค่อนที่ tray bar
            If reg_default_form = "tooltips" Then
                frm_main_tooltips.Hide()
                frm_main_tooltips.check_database()
            Else
                frm_main.Hide()
                frm_main.check_database()
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The base handler runs first so normal messages are processed as usual. Any WM_HOTKEY is
    ''' treated as a lookup request, whatever its id.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Try
            MyBase.WndProc(m)
            Dim vocab_hot_key As Object
            If m.Msg = WM_HOTKEY Then
                ' Apostrophes are replaced with "-o-" before the text is used anywhere else, so
                ' the replacement counts toward the 30-character limit below.
                vocab_hot_key = Replace(get_clipboard(), Chr(39), "-o-")
                ' Accepts only non-empty text under 30 characters that differs from the word now
                ' shown. Pressing the hot key twice over the same selection does nothing the
                ' second time.
                If vocab_hot_key <> "" And vocab_input <> vocab_hot_key And Len(vocab_hot_key) < 30 Then
                    frm_main.txt_keyword.Text = ""
                    ' Resetting the old word lets check_vocab_input's own repeat guard pass for
                    ' this new word.
                    vocab_input_old = ""
                    vocab_input = vocab_hot_key
                    check_vocab_input()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Polls the mouse on each tick instead of hooking it. GetAsyncKeyState is non-zero when the
    ''' button is down or was pressed since the previous poll.
    ''' </summary>
    Private Sub tim_mouse_hotkey_Tick(ByVal sender As System.Object, _
          ByVal e As System.EventArgs) Handles tim_mouse_hotkey.Tick
        Try
            Dim vocab_hot_key As Object
            ' Every left press updates the remembered position, so the popup follows the latest
            ' selection point, not the point of the lookup click.
            If GetAsyncKeyState(Keys.LButton) <> 0 Then
                lastClickX = get_cursor_pos.X
                lastClickY = get_cursor_pos.Y
            End If
            ' A middle-click triggers the same copy-and-lookup path as the keyboard hot key in
            ' WndProc.
            If GetAsyncKeyState(Keys.MButton) <> 0 Then
                vocab_hot_key = Replace(get_clipboard(), Chr(39), "-o-")
                If vocab_hot_key <> "" And vocab_input <> vocab_hot_key And Len(vocab_hot_key) < 30 Then
                    frm_main.txt_keyword.Text = ""
                    vocab_input_old = ""
                    vocab_input = vocab_hot_key
                    check_vocab_input()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Decides which form to show, where to place it and which background it gets, then starts
    ''' translation of vocab_input. Screen limits come from the primary screen only.
    ''' </summary>
    Public Sub check_vocab_input()
        Try
            If vocab_input <> "" And vocab_input <> vocab_input_old And Len(vocab_input) < 30 Then
                Dim ScreenWidth As Long = Screen.PrimaryScreen.Bounds.Width
                Dim ScreenHeight As Integer = Screen.PrimaryScreen.Bounds.Height
                Dim FormWidth As Integer
                Dim FormHeight As Integer
                Dim LimitX As Long
                Dim LimitY As Integer
                ' The full window is used when tooltips are not the default, or when the full
                ' window is already showing, even in tooltip mode.
                If reg_default_form <> "tooltips" Or is_frm_main_show = True Then
                    Dim bitmap1 As Bitmap = CType(frm_main.bg_normal.Image, Bitmap)
                    ' Red pixels in the background image become transparent, giving the window its
                    ' shaped outline.
                    bitmap1.MakeTransparent(Color.Red)
                    frm_main.BackgroundImage = bitmap1
                    frm_main.TransparencyKey = Color.Red

                    frm_main.rtb_explan.Clear()
                    ' The window moves to the click only when the move setting is "1"; otherwise
                    ' it keeps its current location.
                    If reg_from_move = "1" Then
                        FormWidth = frm_main.Width
                        FormHeight = frm_main.Height
                        LimitX = ScreenWidth - FormWidth
                        LimitY = ScreenHeight - FormHeight
                        ' Example with a 1920x1080 screen and a 508x500 form: LimitX is 1412 and
                        ' LimitY is 580. A click at (1500,700) matches this case and places the
                        ' form at (992,200), above and to the left. A click at (300,200) falls
                        ' through to the last case and gives (290,230). Because the tests use >=
                        ' and <=, a click exactly on a limit takes the earliest matching case.
                        If lastClickX >= LimitX And lastClickY >= LimitY Then
                            newPoint.X = lastClickX - FormWidth
                            newPoint.Y = lastClickY - FormHeight
                        ElseIf lastClickY >= LimitY And lastClickX <= LimitX Then
                            newPoint.X = lastClickX
                            newPoint.Y = lastClickY - FormHeight
                        ElseIf lastClickX >= LimitX And lastClickY <= LimitY Then
                            newPoint.X = lastClickX - FormWidth + 10
                            newPoint.Y = lastClickY + 30
                        ElseIf lastClickX <= LimitX And lastClickY <= LimitY Then
                            newPoint.X = lastClickX - 10
                            newPoint.Y = lastClickY + 30
                        End If
                        frm_main.Location = newPoint
                    End If

                    frm_main.re_max.Visible = False
                    frm_main.re_min.Visible = True
                    frm_main.Height = 500
                    frm_main.Width = 508
                    frm_main.txt_keyword.Focus()
                    frm_main.do_translation(0)
                    ' Recording the word before Show stops a second trigger for the same word from
                    ' running the whole sequence again.
                    vocab_input_old = vocab_input
                    frm_main.Show()
                    is_frm_main_show = True
                    frm_main.load_used_counter_stats()
                ElseIf reg_default_form = "tooltips" Then
                    ' The tooltip size is fixed before the limits are computed, and an extra
                    ' 50-pixel margin is kept from the right and bottom edges.
                    frm_main_tooltips.Height = 169
                    frm_main_tooltips.Width = 329
                    FormWidth = frm_main_tooltips.Width
                    FormHeight = frm_main_tooltips.Height
                    LimitX = ScreenWidth - FormWidth - 50
                    LimitY = ScreenHeight - FormHeight - 50
                    frm_main_tooltips.p_main.Hide()
                    ' Example on 1920x1080: LimitX = 1920-329-50 = 1541 and LimitY = 1080-169-50 =
                    ' 861. A click at (1600,900) matches this case and gives (1286,711), with the
                    ' bottom-right background. The inner panel sits at (5,5) for the two bottom
                    ' cases and at (5,41) for the two top cases.
                    If lastClickX >= LimitX And lastClickY >= LimitY Then
                        frm_main_tooltips.Hide()
                        newPoint.X = lastClickX - FormWidth + 15
                        newPoint.Y = lastClickY - FormHeight - 20
                        Dim bitmap1 As Bitmap = CType(frm_main_tooltips.bg_bot_right.Image, Bitmap)
                        bitmap1.MakeTransparent(Color.Red)
                        frm_main_tooltips.BackgroundImage = bitmap1
                        frm_main_tooltips.TransparencyKey = Color.Red
                        frm_main_tooltips.p_main.Location = New Point(5, 5)
                    ElseIf lastClickY >= LimitY And lastClickX <= LimitX Then
                        newPoint.X = lastClickX - 15
                        newPoint.Y = lastClickY - FormHeight - 20
                        Dim bitmap1 As Bitmap = CType(frm_main_tooltips.bg_bot_left.Image, Bitmap)
                        bitmap1.MakeTransparent(Color.Red)
                        frm_main_tooltips.BackgroundImage = bitmap1
                        frm_main_tooltips.TransparencyKey = Color.Red
                        frm_main_tooltips.p_main.Location = New Point(5, 5)
                    ElseIf lastClickX >= LimitX And lastClickY <= LimitY Then
                        newPoint.X = lastClickX - FormWidth + 10
                        newPoint.Y = lastClickY + 30
                        Dim bitmap1 As Bitmap = CType(frm_main_tooltips.bg_top_right.Image, Bitmap)
                        bitmap1.MakeTransparent(Color.Red)
                        frm_main_tooltips.BackgroundImage = bitmap1
                        frm_main_tooltips.TransparencyKey = Color.Red
                        frm_main_tooltips.p_main.Location = New Point(5, 41)
                    ElseIf lastClickX <= LimitX And lastClickY <= LimitY Then
                        newPoint.X = lastClickX - 10
                        newPoint.Y = lastClickY + 30
                        Dim bitmap1 As Bitmap = CType(frm_main_tooltips.bg_top_left.Image, Bitmap)
                        bitmap1.MakeTransparent(Color.Red)
                        frm_main_tooltips.BackgroundImage = bitmap1
                        frm_main_tooltips.TransparencyKey = Color.Red
                        frm_main_tooltips.p_main.Location = New Point(5, 41)
                    End If
                    ' Unlike the full-window path, the location is set and the form is shown
                    ' before do_translation runs, and the panel is revealed only afterwards.
                    vocab_input_old = vocab_input
                    frm_main_tooltips.Location = newPoint
                    frm_main_tooltips.Show()
                    frm_main_tooltips.do_translation(0)
                    frm_main_tooltips.p_main.Show()
                    ' Marks the full window as not showing, so the next lookup stays in tooltip
                    ' mode.
                    is_frm_main_show = False
                    frm_main_tooltips.load_used_counter_stats()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Returns the selection of the active program by sending Ctrl+C and waiting for it to be
    ''' processed, then reading the clipboard. After trimming, every character that is not a Latin
    ''' letter, a character in the Thai range given, or a space is removed. For example, "  Hello,
    ''' world! " becomes "Hello world". Any failure returns "".
    ''' </summary>
    Public Function get_clipboard() As String
        Try
            Dim strclipboard As String
            SendKeys.SendWait("^(c)")
            Dim patThai As String = "[^A-Za-zก-๙ ]"
            strclipboard = Regex.Replace(Trim(GetClipboardText()), patThai, String.Empty)
            Return strclipboard
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Returns the clipboard text only when a text format is present; images, files or an
    ''' unreadable clipboard all give "".
    ''' </summary>
    Public Function GetClipboardText() As String
        Try
            Dim data As IDataObject = Clipboard.GetDataObject()
            If data.GetDataPresent(DataFormats.Text) Then
                Return CType(data.GetData(DataFormats.Text), String)
            Else
                Return ""
            End If
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' The settings key under HKLM is only read. If it is missing, key is Nothing, the first
    ''' GetValue throws, and the rest of this setup is skipped silently. A start-up key that can't
    ''' be opened for writing leaves only the start-up entry unwritten.
    ''' </summary>
    Public Sub load_firsttime()
        Try
            Dim key As RegistryKey
            Dim key2 As RegistryKey
            key = Registry.LocalMachine.OpenSubKey("Software\Wow6432Node\TALNOTIX40")
            If Conn.State = ConnectionState.Closed Then
                Conn.Open()
            End If

            ' Only these nine exact strings register a hot key, always in slot 1. Any other stored
            ' value leaves no keyboard hot key registered.
            If key.GetValue("set_hotkey_keyboard", 1) = "Windows Key + A" Then
                RegisterGlobalHotKey(Keys.A, MOD_WIN, 1)
            ElseIf key.GetValue("set_hotkey_keyboard", 1) = "Windows Key + S" Then
                RegisterGlobalHotKey(Keys.S, MOD_WIN, 1)
            ElseIf key.GetValue("set_hotkey_keyboard", 1) = "Windows Key + Z" Then
                RegisterGlobalHotKey(Keys.Z, MOD_WIN, 1)
            ElseIf key.GetValue("set_hotkey_keyboard", 1) = "Windows Key + X" Then
                RegisterGlobalHotKey(Keys.X, MOD_WIN, 1)
            ElseIf key.GetValue("set_hotkey_keyboard", 1) = "Windows Key + C" Then
                RegisterGlobalHotKey(Keys.C, MOD_WIN, 1)
            ElseIf key.GetValue("set_hotkey_keyboard", 1) = "Alt + S" Then
                RegisterGlobalHotKey(Keys.S, MOD_ALT, 1)
            ElseIf key.GetValue("set_hotkey_keyboard", 1) = "Alt + Z" Then
                RegisterGlobalHotKey(Keys.Z, MOD_ALT, 1)
            ElseIf key.GetValue("set_hotkey_keyboard", 1) = "Alt + X" Then
                RegisterGlobalHotKey(Keys.X, MOD_ALT, 1)
            ElseIf key.GetValue("set_hotkey_keyboard", 1) = "Alt + C" Then
                RegisterGlobalHotKey(Keys.C, MOD_ALT, 1)
            End If
            ' Every setting is read into a shared global here, so later code reads the globals
            ' instead of the registry.
            reg_hotkey_mouse = key.GetValue("set_hotkey_mouse", 1)
            reg_color_explan = key.GetValue("set_color_explan", 1)
            reg_tooltips_explan = key.GetValue("set_tooltips_explan", 1)
            reg_cut_string = key.GetValue("set_cut_string", 1)
            reg_font_size = key.GetValue("set_font_size", 1)
            reg_font_style = key.GetValue("set_font_style", 1)
            reg_load_startup = key.GetValue("set_load_startup", 1)
            reg_hotkey_keyboard = key.GetValue("set_hotkey_keyboard", 1)
            reg_build_index = key.GetValue("set_build_index", 1)
            reg_show_mode = key.GetValue("set_show_mode", 1)
            reg_from_move = key.GetValue("set_from_move", 1)
            reg_default_form = key.GetValue("set_default_form", 1)
            key.Close()

            Try
                ' The start-up entry lives under the machine-wide Run key and needs write access.
                ' This inner Try keeps a failure here from skipping the mouse and form setup
                ' below.
                key2 = Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run\", True)
                If reg_load_startup = "1" Then
                    ' The path is written only when the entry is empty, so an existing entry is
                    ' kept unchanged.
                    If key2.GetValue("TALNOTIX40", "") = "" Then
                        key2.SetValue("TALNOTIX40", Application.StartupPath & "\TALNOTIX40.exe")
                    End If
                Else
                    ' Turning start-up off blanks the entry's value instead of deleting it.
                    key2.SetValue("TALNOTIX40", "")
                End If
                key2.Close()
            Catch ex As Exception
            End Try
            If reg_hotkey_mouse = "1" Then
                tim_mouse_hotkey.Enabled = True
            End If
            If reg_default_form = "tooltips" Then
                ' Showing and then hiding the tooltip form at 1x1 pixel makes it create its window
                ' without staying visible before its database check runs.
                frm_main_tooltips.Height = 1
                frm_main_tooltips.Width = 1
                frm_main_tooltips.Show()
                frm_main_tooltips.Hide()
                frm_main_tooltips.check_database()
            ElseIf reg_build_index = "1" Then
                frm_main.Height = 1
                frm_main.Width = 1
                frm_main.Hide()
                frm_main.check_database()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Also releases the hot key on the older Closing event; since freed slots are zeroed, running
    ''' after FormClosing does no harm.
    ''' </summary>
    Private Sub frm_Closing(ByVal sender As Object, _
      ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        Try
            UnregisterGlobalHotKey()  ' Unregister my hotkey.
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Uses the atom created from the slot number as the Windows hot key id and stores it in
    ''' hotkeyID(iID), so iID must be 0 to 2. A refused combination shows a warning but keeps the
    ''' atom stored, so it is still freed later. An exception, such as an out-of-range iID, releases
    ''' every registered slot instead.
    ''' </summary>
    Public Sub RegisterGlobalHotKey(ByVal hotkey As Keys, _
          ByVal modifiers As Integer, ByVal iID As Integer)
        Try
            hotkeyID(iID) = GlobalAddAtom(iID.ToString())

            ' Now, use that atom to register my hot key. 
            If RegisterHotKey(Me.Handle, hotkeyID(iID), modifiers, hotkey) = 0 Then
                MsgBox("ไม่สามารถใช้คีย์ลัดนี้ได้ กรุณาเลือกคีย์ลัดอื่นที่หน้าตั้งค่า", MsgBoxStyle.Exclamation, Nothing)
            End If
        Catch ex As Exception
            UnregisterGlobalHotKey()
        End Try
    End Sub

    ' Unregister the hot key.
    Public Sub UnregisterGlobalHotKey()
        ' Only slots 0 and 1 are checked. Each freed slot is set to 0, so calling this again finds
        ' nothing left to release.
        Dim i As Integer

        For i = 0 To 1
            If hotkeyID(i) <> 0 Then
                ' Unregister the hot key.
                UnregisterHotKey(Me.Handle, hotkeyID(i))

                ' Clean up the atom I created.
                GlobalDeleteAtom(hotkeyID(i))
                hotkeyID(i) = 0
            End If
        Next
    End Sub

    ''' <summary>
    ''' Toggles the full window. When opening, it is first switched to normal mode and all other
    ''' forms are hidden, so only one window is shown at a time.
    ''' </summary>
    Private Sub taskbar_icon_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles taskbar_icon.MouseDoubleClick
        Try
            If frm_main.Visible = True Then
                frm_about.Hide()
                frm_config.Hide()
                frm_main_tooltips.Hide()
                frm_main.Hide()
                is_frm_main_show = False
            Else
                frm_main_show_mode_1()
                frm_about.Hide()
                frm_config.Hide()
                frm_main_tooltips.Hide()
                frm_main.Show()
                is_frm_main_show = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' After the user confirms, End stops the whole application at once; any other answer does
    ''' nothing.
    ''' </summary>
    Private Sub mnu_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_exit.Click
        Try
            Dim result As Object
            result = MsgBox("คุณต้องการปิดโปรแกรม ไฮไลท์ ดิกชั่นนารี่ หรือไม่ ?", MsgBoxStyle.YesNo, " ยืนยันการปิดโปรแกรม ")
            If result = MsgBoxResult.Yes Then
                End
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens the full window as it is, without the normal-mode reset that the tray double-click
    ''' does.
    ''' </summary>
    Private Sub mnu_open_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_open.Click
        Try
            frm_about.Hide()
            frm_config.Hide()
            frm_main_tooltips.Hide()
            frm_main.Show()
            is_frm_main_show = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mnu_config_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_config.Click
        Try
            frm_about.Hide()
            frm_config.Show()
            frm_main_tooltips.Hide()
            frm_main.Hide()
            is_frm_main_show = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Puts the full window back to normal width and background, hides the web panel, and saves
    ''' show mode "1" to the settings key. Writing needs write access to HKLM; a failure is
    ''' swallowed after the visual changes have already been applied.
    ''' </summary>
    Public Sub frm_main_show_mode_1()
        Try
            frm_main.re_max.Visible = False
            frm_main.re_min.Visible = True
            frm_main.Width = 508
            frm_main.BackgroundImage = frm_main.bg_normal.Image
            frm_main.wb_advertisment.Visible = False
            Dim key As RegistryKey
            key = Registry.LocalMachine.OpenSubKey("Software\Wow6432Node\TALNOTIX40", True)
            key.SetValue("set_show_mode", "1")
            key.Close()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub mnu_about_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_about.Click
        Try
            frm_about.Show()
            frm_config.Hide()
            frm_main_tooltips.Hide()
            frm_main.Hide()
            is_frm_main_show = False
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Writes default settings to a new HKLM key and mirrors most of them into the globals. Under
    ''' On Error Resume Next, each failed step is skipped silently. If the key cannot be created or
    ''' opened, no values are stored, but the globals are still assigned.
    ''' </summary>
    Public Sub create_first_registry()
        On Error Resume Next
        Dim key As RegistryKey
        key = Registry.LocalMachine.CreateSubKey("Software\Wow6432Node\TALNOTIX40")
        key.Close()
        ' The key from CreateSubKey is closed and the same key is reopened with write access
        ' before the values are set.
        key = Registry.LocalMachine.OpenSubKey("Software\Wow6432Node\TALNOTIX40", True)
        key.SetValue("set_font_size", "10")
        key.SetValue("set_font_style", "Tahoma")
        key.SetValue("set_color_explan", "1")
        key.SetValue("set_tooltips_explan", "0")

        key.SetValue("set_hotkey_keyboard", "Windows Key + X")
        key.SetValue("set_load_startup", "1")
        key.SetValue("set_hotkey_mouse", "1")
        key.SetValue("set_cut_string", "1")
        key.SetValue("set_build_index", "1")
        key.SetValue("set_show_mode", "1")
        key.SetValue("set_show_position_left", "100")
        key.SetValue("set_show_position_top", "100")
        key.SetValue("set_from_move", "0")
        key.SetValue("set_default_form", "")
        reg_font_size = "10"
        reg_font_style = "Tahoma"
        reg_color_explan = "1"
        reg_tooltips_explan = "0"

        reg_load_startup = "1"
        reg_hotkey_keyboard = "Windows Key + X"
        ' The global mouse setting is set to "0" here, while the registry gets "1". load_firsttime
        ' reads the registry value over it when it runs next.
        reg_hotkey_mouse = "0"
        reg_cut_string = "1"
        reg_build_index = "1"
        reg_from_move = "0"
        reg_default_form = ""
        key.Close()
    End Sub

    Private Sub mnu_help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_help.Click
        Try
            ' Process.Start passes the address to the shell's default handler; any failure to
            ' launch is ignored.
            System.Diagnostics.Process.Start("http://www.dictionary-help.example/dictionary")
        Catch ex As Exception
        End Try
    End Sub

End Class
