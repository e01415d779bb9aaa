' Runs a small dictionary window: a word typed in txt_keyword, picked from the similar-word or
' history list, or double-clicked in the explanation box is stored in mod_common.vocab_input, with
' each apostrophe turned into "-o-", and then do_translation runs. do_translation looks the word
' up in data_dictionary over the shared mod_common.Conn connection. On a miss it can strip the
' affixes found by check_cut_string and retry with the stem. It then renders the rows through
' do_display and refreshes the similar-word and history lists, which remove_similar_vocap_list
' keeps sorted and free of duplicates. Window position, narrow or full view and pin state are
' written to one HKLM registry key and read back in Load. Hover tooltips, speech, advertisements,
' usage counting and external links hang off the same form.
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports System.Drawing.Text
Imports System.Media
Imports System.Text.RegularExpressions
Imports System.Diagnostics
Imports TALNOTIX.mod_common

Public Class frm_main
    ''' <summary>
    ''' newPoint is scratch for the loaded position; the drag offset is kept from MouseDown for
    ''' MouseMove.
    ''' </summary>
    Dim newPoint As New Point
    Dim dragOffsetX As Integer
    Dim dragOffsetY As Integer
    ''' <summary>
    ''' A single synthesizer serves every speech click, so SpeakAsync calls made while one is still
    ''' speaking are queued on it rather than overlapping.
    ''' </summary>
    Private p_objSynth As New System.Speech.Synthesis.SpeechSynthesizer

    Public str_word As String
    Public ReplaceStr As String
    Public str_detect As String
    Public txt_help_cut_string As String
    ''' <summary>
    ''' Set to True only after load_advertisements reaches both of its checks successfully, so
    ''' do_translation retries loading the advertisements on every lookup until that happens.
    ''' </summary>
    Public load_ads As Boolean = False

    'rtb mouse
    Dim rtb_mouse_text As String
    ''' <summary>
    ''' Word found under the pointer on the previous MouseMove; the tooltip query runs only when the
    ''' current word differs from it, which avoids a database query on every pixel of movement.
    ''' </summary>
    Dim rtb_mouse_text_old As String

#Region "main"

    ''' <summary>
    ''' Clicking the bare form closes the history panel; errors are ignored.
    ''' </summary>
    Private Sub frm_main_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Try
            p_history.Hide()
        Catch ex As Exception
            'Pass
        End Try
    End Sub

    Private Sub frm_main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Reads settings from HKLM\Software\Wow6432Node\TALNOTIX40. When the key is absent,
        ' OpenSubKey returns Nothing, the first GetValue throws, and the catch skips the rest of this
        ' setup, so the designer layout stays. Missing position values default to 100, 100.
        Try
            'init show open max or min
            re_max.Visible = False
            re_min.Visible = True

            'get registry
            Dim rKey As Microsoft.Win32.RegistryKey
            rKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Wow6432Node\TALNOTIX40")

            'set position left
            Me.newPoint = Me.Location : Me.newPoint.X = CInt(rKey.GetValue("set_show_position_left", 100))
            'set position top
            Me.newPoint.Y = CInt(rKey.GetValue("set_show_position_top", 100))
            Me.Location = Me.newPoint

            ' Mode "0" is the 26-pixel-wide strip with the small background and "1" the 508-wide
            ' full view; any other value keeps the designer size and background.
            If (mod_common.reg_show_mode = "0") Then
                re_max.Visible = True
                re_min.Visible = False
                Me.Height = 500 : Me.Width = 26
                ' The Bitmap is the PictureBox's own image object, so MakeTransparent changes it
                ' in place; together with TransparencyKey, red areas of the background become
                ' see-through on screen.
                Dim bmp As Bitmap = Me.bg_box_small.Image
                bmp.MakeTransparent(System.Drawing.Color.Red)
                Me.BackgroundImage = bmp
                Me.TransparencyKey = System.Drawing.Color.Red
            ElseIf (mod_common.reg_show_mode = "1") Then
                re_max.Visible = False
                re_min.Visible = True
                Me.Height = 500 : Me.Width = 508
                Dim bmp As Bitmap = Me.bg_normal.Image
                bmp.MakeTransparent(System.Drawing.Color.Red)
                Me.BackgroundImage = bmp
                Me.TransparencyKey = System.Drawing.Color.Red
            End If

            'focus on textbox control
            Me.txt_keyword.Focus()
 
            'show hide button in on "mouse move from"
            If (mod_common.reg_from_move = "0") Then
                ' reg_from_move "0" shows pin_in and any other value shows pin_out; the two pin
                ' click handlers keep this flag, the registry value and the visible button in
                ' step.
                Me.pin_in.Visible = True
                Me.pin_out.Visible = False
            Else
                Me.pin_in.Visible = False
                Me.pin_out.Visible = True
            End If

            'close registry
            rKey.Close()

        Catch ex As Exception
            'Pass
        End Try
    End Sub

#End Region

#Region "MOVE WINDOW"

    Private Sub lbl_bar_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl_bar.MouseDown
        Try
            ' Stores the cursor's offset from the form's top-left corner, e.g. form at (100,100)
            ' and cursor at (130,110) gives offsets 30 and 10.
            dragOffsetX = mod_common.get_cursor_pos.X - Me.Location.X
            dragOffsetY = mod_common.get_cursor_pos.Y - Me.Location.Y
        Catch ex As Exception
            'Pass
        End Try
    End Sub

    Private Sub lbl_bar_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl_bar.MouseMove
        Try
            ' Only a left-button drag moves the form; continuing the example, a cursor at
            ' (200,150) places the form at (170,140).
            If e.Button = Windows.Forms.MouseButtons.Left Then
                Dim xPoint As Point
                xPoint.X = mod_common.get_cursor_pos.X - dragOffsetX
                xPoint.Y = mod_common.get_cursor_pos.Y - dragOffsetY
                Me.Location = xPoint
                'Save new postion to registry
                Dim rKey As Microsoft.Win32.RegistryKey
                ' The key is opened for writing on every move event; Location is already set, so a
                ' failed open or write still lets the window move, but that position is not saved.
                rKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Wow6432Node\TALNOTIX40", True)
                rKey.SetValue("set_show_position_left", xPoint.X)
                rKey.SetValue("set_show_position_top", xPoint.Y)
                rKey.Close()
            End If
        Catch ex As Exception
            'Pass
        End Try

    End Sub

#End Region

#Region "SCREEN MODE"

    ''' <summary>
    ''' Collapses to the narrow strip by width only; the height is left as it is, and show mode "0"
    ''' is saved so the next Load restores the strip.
    ''' </summary>
    Public Sub re_min_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles re_min.Click
        Try
            re_max.Visible = True
            re_min.Visible = False
            Me.Width = 26
            Dim bmp As Bitmap = Me.bg_box_small.Image
            bmp.MakeTransparent(System.Drawing.Color.Red)
            Me.BackgroundImage = bmp
            Me.TransparencyKey = System.Drawing.Color.Red

            'save registry
            Dim rKey As Microsoft.Win32.RegistryKey
            rKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Wow6432Node\TALNOTIX40", True)
            rKey.SetValue("set_show_mode", "0")
            rKey.Close()
        Catch ex As Exception
            'Pass
        End Try

    End Sub

    ''' <summary>
    ''' Widens to the full view; frm_main_show_mode_1 repeats the visibility and width settings,
    ''' applies the normal background and saves show mode "1" itself.
    ''' </summary>
    Public Sub re_max_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles re_max.Click
        Try
            re_max.Visible = False
            re_min.Visible = True
            Me.Width = 508
            frm_main_show_mode_1()

            'save registry
            Dim rKey As Microsoft.Win32.RegistryKey
            rKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Wow6432Node\TALNOTIX40", True)
            rKey.SetValue("set_show_mode", "1")
            rKey.Close()
        Catch ex As Exception
            'Pass
        End Try
    End Sub

#End Region

#Region "pin_in"
    ''' <summary>
    ''' Switches reg_from_move to "1" both in memory and in the registry, so the flag takes effect
    ''' now and also on the next Load.
    ''' </summary>
    Public Sub pin_in_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pin_in.Click
        Try
            'shide
            pin_in.Visible = False
            pin_out.Visible = True

            'save registry
            mod_common.reg_from_move = "1"
            Dim rKey As Microsoft.Win32.RegistryKey
            rKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Wow6432Node\TALNOTIX40", True)
            rKey.SetValue("set_from_move", "1")
            rKey.Close()
        Catch ex As Exception
            'Pass
        End Try
    End Sub

    ''' <summary>
    ''' Full-view setup shared with re_max_Click: the re_min button shows, the width becomes 508,
    ''' red pixels are keyed out of the normal background, and mode "1" is persisted.
    ''' </summary>
    Public Sub frm_main_show_mode_1()
        Try
            re_max.Visible = False
            re_min.Visible = True
            Me.Width = 508
            Dim bmp As Bitmap = Me.bg_normal.Image
            bmp.MakeTransparent(System.Drawing.Color.Red)
            Me.BackgroundImage = bmp
            Me.TransparencyKey = System.Drawing.Color.Red

            'save registry
            Dim rKey As Microsoft.Win32.RegistryKey
            rKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Wow6432Node\TALNOTIX40", True)
            rKey.SetValue("set_show_mode", "1")
            rKey.Close()
        Catch ex As Exception
            'Pass
        End Try

    End Sub

    ''' <summary>
    ''' Mirror of pin_in_Click: reg_from_move goes back to "0", pin_in becomes visible again, and
    ''' the registry value is updated to match.
    ''' </summary>
    Public Sub pin_out_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pin_out.Click
        Try
            'shide
            pin_in.Visible = True
            pin_out.Visible = False

            'save registry
            mod_common.reg_from_move = "0"
            Dim rKey As Microsoft.Win32.RegistryKey
            rKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Wow6432Node\TALNOTIX40", True)
            rKey.SetValue("set_from_move", "0")
            rKey.Close()
        Catch ex As Exception
            'Pass
        End Try
    End Sub

    ''' <summary>
    ''' A double-click on the title bar toggles the view, using which of re_min/re_max is visible as
    ''' the current state, and saves the new mode through the same open key.
    ''' </summary>
    Private Sub lbl_bar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_bar.DoubleClick
        Try
            'bg_box_small
            Dim rKey As Microsoft.Win32.RegistryKey
            rKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Wow6432Node\TALNOTIX40", True)
            If (re_min.Visible = True) Then
                Me.BackgroundImage = bg_box_small.Image
                Me.Width = 26
                Me.Height = 500
                'save
                rKey.SetValue("set_show_mode", "0")
                re_min.Visible = False
                re_max.Visible = True
            ElseIf (re_max.Visible = True) Then
                Dim bmp As Bitmap = Me.bg_normal.Image
                bmp.MakeTransparent(System.Drawing.Color.Red)
                Me.BackgroundImage = bmp
                Me.TransparencyKey = System.Drawing.Color.Red
                Me.Height = 500
                Me.Width = 508
                'save
                rKey.SetValue("set_show_mode", "1")
                re_min.Visible = True
                re_max.Visible = False
            End If

            'close registry
            rKey.Close()
        Catch ex As Exception
            'Pass
        End Try
    End Sub

#End Region

#Region "do_translation with hack english vocab"
    ''' <summary>
    ''' mode 0 comes from typing, the link or a double-click in the explanation and refreshes the
    ''' similar-word list after a hit; mode 1 comes from list clicks and leaves that list as it is.
    ''' The caller must set mod_common.vocab_input first.
    ''' </summary>
    Public Sub do_translation(ByVal mode As Integer)
        Try
            'add or update advertisement
            If (Me.load_ads = False) Then
                Me.load_advertisements()
            End If

            Me.rtb_explan.Clear()

            'Check word
            Dim tmp_cmd As New OleDbCommand("select* from data_dictionary where vocab = ?", mod_common.Conn)
            ' Exact-match lookup of the trimmed, apostrophe-encoded input; each matching row adds
            ' one "vocab : explan - source" block to tmp_explan, and tmp_row counts the rows.
            tmp_cmd.Parameters.AddWithValue("@vocab", Trim(mod_common.vocab_input))
            Dim tmp_dr As OleDbDataReader = tmp_cmd.ExecuteReader()
            Dim tmp_row As Long = 0
            Dim tmp_explan As String = ""
            While tmp_dr.Read()
                tmp_explan = tmp_explan & Me.fix_null(tmp_dr("vocab").ToString()) & " : " & Me.fix_null(tmp_dr("explan").ToString()) & " - " & tmp_dr("source").ToString() & " " & vbCrLf & vbCrLf
                tmp_row = tmp_row + 1
            End While
            tmp_dr.Close()
            Me.txt_keyword.ForeColor = System.Drawing.Color.FromArgb(0, 0, 64)

            ' No exact match: the affix-stripping retry runs only when the setting reg_cut_string
            ' is "1" and the word starts with a Latin letter; otherwise the not-found message is
            ' shown.
            If (tmp_row = 0) Then
                If ((mod_common.reg_cut_string = "1") And (Me.is_english_vocab(mod_common.vocab_input))) Then
                    'If you found unknow vocab
                    'Checking vocab is english format or not
                    'Cut "ing, ed, s, ion" at end of this vocab
                    'Checking vocab is this vocab can search or not?
                    Dim cut_string As String = Me.check_cut_string(mod_common.vocab_input)
                    ' An empty result means no affix was detected, so the not-found message is
                    ' built straight away.
                    If (cut_string <> "") Then
                        ' Entries look like "ing|pos" or "re|pre" and are tried in the order
                        ' check_cut_string produced them; the first stem that yields rows ends the
                        ' loop.
                        Dim arr_affix() As String = Split(cut_string, ",")
                        For i As Integer = 0 To UBound(arr_affix)
                            Dim arr_affix_part() As String = Split(arr_affix(i), "|")
                            If arr_affix_part(1) = "pos" Then
                                ' Suffix case: for "walked" with "ed" the stem is Mid("walked", 1,
                                ' 6 - 2) = "walk".
                                Dim new_vocap As String = Mid(mod_common.vocab_input, 1, Len(mod_common.vocab_input) - Len(arr_affix_part(0)))
                                ' The similar-word list is refilled from each stem before its
                                ' lookup, so after a failed attempt it shows words near the last
                                ' stem tried.
                                Me.show_similar_vocap(new_vocap)
                                tmp_cmd = New OleDbCommand("select* from data_dictionary where vocab = ?", mod_common.Conn)
                                tmp_cmd.Parameters.AddWithValue("@vocab", Trim(new_vocap))
                                tmp_dr = tmp_cmd.ExecuteReader()
                                tmp_row = 0
                                tmp_explan = ""
                                While tmp_dr.Read()
                                    tmp_explan = tmp_explan & Me.fix_null(tmp_dr("vocab").ToString()) & " : " & Me.fix_null(tmp_dr("explan").ToString()) & " - " & tmp_dr("source").ToString() & " " & vbCrLf & vbCrLf
                                    tmp_row = tmp_row + 1
                                End While
                                tmp_dr.Close()
                                ' Brown marks a suffix cut and red a prefix cut; the original
                                ' input is put back in the box so the removed part can be
                                ' highlighted.
                                Me.txt_keyword.ForeColor = System.Drawing.Color.Brown
                                Me.txt_keyword.Text = mod_common.vocab_input
                                mod_common.vocab_input_old = mod_common.vocab_input
                                If (tmp_row > 0) Then
                                    ' Selects the suffix that was cut, e.g. "walked" with "ed"
                                    ' selects from index 4 for 2 characters.
                                    Me.txt_keyword.SelectionStart = Len(mod_common.vocab_input) - Len(arr_affix_part(0))
                                    Me.txt_keyword.SelectionLength = Len(arr_affix_part(0))
                                    Exit For
                                Else
                                    ' A failed stem replaces tmp_explan with the not-found message
                                    ' and the loop moves to the next affix, so the message that
                                    ' stays is the one from the last failed attempt.
                                    tmp_explan = Me.do_recommand_cut_string(mod_common.vocab_input)
                                End If
                            ElseIf arr_affix_part(1) = "pre" Then
                                ' Prefix case: for "unable" with "un" this is Mid("unable", 3, 6)
                                ' = "able"; Mid stops at the end of the string, so the oversized
                                ' length is harmless.
                                Dim new_vocap As String = Mid(mod_common.vocab_input, Len(arr_affix_part(0)) + 1, Len(mod_common.vocab_input))
                                Me.show_similar_vocap(new_vocap)
                                tmp_cmd = New OleDbCommand("select* from data_dictionary where vocab = ?", mod_common.Conn)
                                tmp_cmd.Parameters.AddWithValue("@vocab", Trim(new_vocap))
                                tmp_dr = tmp_cmd.ExecuteReader()
                                tmp_row = 0
                                tmp_explan = ""
                                While tmp_dr.Read()
                                    tmp_explan = tmp_explan & Me.fix_null(tmp_dr("vocab").ToString()) & " : " & Me.fix_null(tmp_dr("explan").ToString()) & " - " & tmp_dr("source").ToString() & " " & vbCrLf & vbCrLf
                                    tmp_row = tmp_row + 1
                                End While
                                tmp_dr.Close()
                                Me.txt_keyword.ForeColor = System.Drawing.Color.Red
                                Me.txt_keyword.Text = mod_common.vocab_input
                                mod_common.vocab_input_old = mod_common.vocab_input
                                If (tmp_row > 0) Then
                                    Me.txt_keyword.SelectionStart = 0
                                    Me.txt_keyword.SelectionLength = Len(arr_affix_part(0))
                                    Exit For
                                Else
                                    tmp_explan = Me.do_recommand_cut_string(mod_common.vocab_input)
                                End If
                            End If
                        Next i
                    Else
                        tmp_explan = Me.do_recommand_cut_string(mod_common.vocab_input)
                    End If

                Else
                    ' Covers a word that reg_cut_string excludes or that does not start with a
                    ' Latin letter.
                    tmp_explan = Me.do_recommand_cut_string(mod_common.vocab_input)
                End If
            End If

            'show all vocap in temp used
            Me.do_display(tmp_explan)

            'add to history listbox
            If (tmp_row > 0) Then
                'Check list history
                If mode = 0 Then
                    ' After a hit the word goes into the history list and the box is cleared, and
                    ' that clearing also hides the history panel through TextChanged.
                    Me.show_similar_vocap(mod_common.vocab_input)
                End If
                'clear text box
                Me.txt_keyword.Text = ""
                'add to list history
                Me.add_vocap_history_list(mod_common.vocab_input)
            End If
        Catch ex As Exception
            ' Any failure in the lookup chain is shown in a message box instead of being ignored
            ' as in the other handlers.
            MsgBox(ex.ToString())
        End Try
    End Sub

    'Check this vocab is english term or not?
    Public Function is_english_vocab(ByVal vocab As String) As Boolean
        Try
            ' Only the first character is tested, so "café" passes and "1st" does not; an empty
            ' word gives "" for this character, which lies outside both ranges, so the result is
            ' False.
            Dim check_str As String = Mid(vocab, 1, 1)
            If ((check_str >= "a" And check_str <= "z") Or (check_str >= "A" And check_str <= "Z")) Then
                is_english_vocab = True
            Else
                is_english_vocab = False
            End If
        Catch excp As Exception
            is_english_vocab = False
        End Try
    End Function

    'Return to textbox message
    Public Function do_recommand_cut_string(ByVal vocab_input As String) As String
        ' Builds the not-found text for vocab_input, listing each detected affix as a hint, and
        ' resets the keyword box to the word in brown.
        Try
            Dim tmp_message As String
            Dim tmp_return As String
            Dim cut_string As String

            tmp_message = ""
            cut_string = Me.check_cut_string(vocab_input)

            If (cut_string <> "") Then
                Dim arr_affix() As String = Split(cut_string, ",")

                For i As Integer = 0 To UBound(arr_affix)
                    Dim arr_affix_part() As String = Split(arr_affix(i), "|")
                    If arr_affix_part(1) = "pos" Then
                        ' Each hint is put in front of the earlier ones, so the hints come out in
                        ' the reverse of check_cut_string's order.
                        tmp_message = "อักษร -" & arr_affix_part(0) & " ท้ายคำศัพท์ , " & tmp_message
                    Else
                        tmp_message = "อักษร " & arr_affix_part(0) & "- หน้าคำศัพท์ ," & tmp_message
                    End If
                Next i

                txt_keyword.ForeColor = System.Drawing.Color.Brown
                txt_keyword.Text = vocab_input
                ' "-o-" is turned back into an apostrophe so the message shows the word as the
                ' user typed it.
                tmp_return = vbCrLf & "ไม่พบความหมาย :" & vbCrLf & vbCrLf & "ไม่พบความหมายของคำว่า '" & Replace(vocab_input, "-o-", "'") & "' " & vbCrLf & "กรุณาตรวจสอบ คำศัพท์ " & tmp_message & " หรือตัวอักษรอื่นๆ อีกครั้ง"
            Else
                txt_keyword.ForeColor = System.Drawing.Color.Brown
                txt_keyword.Text = vocab_input
                tmp_return = vbCrLf & "ไม่พบความหมาย :" & vbCrLf & vbCrLf & "ไม่พบความหมายของคำว่า '" & Replace(vocab_input, "-o-", "'") & "' " & vbCrLf & "กรุณาตรวจสอบ คำศัพท์"
            End If

            do_recommand_cut_string = tmp_return
        Catch ex As Exception
            ' On any error the raw input itself is returned as the text to display.
            do_recommand_cut_string = vocab_input
        End Try
    End Function

    'Display vocap in richtextbox
    Public Sub do_display(ByVal tmp_explan As String)
        Try
            ' Writes tmp_explan into rtb_explan: the apostrophe marker is restored, each field
            ' marker such as "-t-" or "-esa-" becomes a new line with a Thai heading, and fixed
            ' phrases are then formatted.
            If (Me.p_history.Visible = True) Then
                Me.p_history.Hide()
            End If
            ' The trailing line break is appended before the replacements, so the text always ends
            ' with a break, even for empty input.
            tmp_explan = Replace(tmp_explan & vbCrLf, "-o-", "'")
            tmp_explan = Replace(tmp_explan, "-t-", vbCrLf & "ความหมายอื่น : ")
            tmp_explan = Replace(tmp_explan, "-a-", vbCrLf & "คำตรงกันข้าม : ")
            tmp_explan = Replace(tmp_explan, "-s-", vbCrLf & "คำไกล้เคียง   : ")
            tmp_explan = Replace(tmp_explan, "-d-", vbCrLf & "คำอธิบาย : ")
            tmp_explan = Replace(tmp_explan, "-tn-", vbCrLf & "หน่วยนับ : ")
            tmp_explan = Replace(tmp_explan, "-tr-", vbCrLf & "หมายเหตุ : ")
            tmp_explan = Replace(tmp_explan, "-esa-", vbCrLf & "ตัวอย่าง : ")
            tmp_explan = Replace(tmp_explan, "-es-", vbCrLf & "คำอื่น ๆ : ")

            ' Plain text goes in first; the rtb_set_text calls below then work on that text.
            Me.rtb_explan.Text = tmp_explan

            ' Vocab
            Me.rtb_explan.rtb_set_text(Replace(mod_common.vocab_input, "-o-", "'") & " ", System.Drawing.Color.Brown, CInt(Me.rtb_explan.Font.Size + 2.0F), True)

            ' These phrases are the not-found heading and the headings put in by the replacements
            ' above, so any wording change must be made in both places and in
            ' rtb_explan_MouseMove.
            Me.rtb_explan.rtb_set_text("ไม่พบความหมาย :", System.Drawing.Color.FromArgb(230, 0, 0), 16, True)
            Me.rtb_explan.rtb_set_text("ความหมายอื่น", System.Drawing.Color.Gray, 8, False)
            Me.rtb_explan.rtb_set_text("คำตรงกันข้าม", System.Drawing.Color.Gray, 8, False)
            Me.rtb_explan.rtb_set_text("คำไกล้เคียง", System.Drawing.Color.Gray, 8, False)
            Me.rtb_explan.rtb_set_text("คำอธิบาย", System.Drawing.Color.Gray, 8, False)
            Me.rtb_explan.rtb_set_text("หน่วยนับ", System.Drawing.Color.Gray, 8, False)
            Me.rtb_explan.rtb_set_text("หมายเหตุ", System.Drawing.Color.Gray, 8, False)
            Me.rtb_explan.rtb_set_text("ตัวอย่าง", System.Drawing.Color.Gray, 8, False)
            Me.rtb_explan.rtb_set_text("คำอื่น ๆ", System.Drawing.Color.Gray, 8, False)

            ' Vocab source
            Me.rtb_explan.rtb_set_text("- Lexitron", System.Drawing.Color.FromArgb(147, 194, 123), 7, False)
            Me.rtb_explan.rtb_set_text("- Nontri", System.Drawing.Color.FromArgb(147, 194, 123), 7, False)
            Me.rtb_explan.rtb_set_text("- Hope", System.Drawing.Color.FromArgb(147, 194, 123), 7, False)

            ' Focus textbox
            Me.txt_keyword.Focus()

            ' vocab_input_old records the word that was last displayed; do_translation sets it as
            ' well on the affix path.
            mod_common.vocab_input_old = mod_common.vocab_input
        Catch ex As Exception
            'pass
        End Try
    End Sub

    'Show Similar Vocab in list box
    Public Sub show_similar_vocap(ByVal vocabx As String)
        ' Refills lbx_similar_vocap with up to 27 dictionary words that contain vocabx. The list
        ' is hidden while it fills, and any error leaves it hidden.
        Try
            'Remove old listbox
            Me.lbx_similar_vocap.Visible = False
            Me.lbx_similar_vocap.Items.Clear()

            ' Top records
            Dim tmp_top As Integer = 27
            ' Uses its own connection from conn_string_index instead of the shared mod_common.Conn
            ' and closes it once the rows have been read.
            Dim tmp_conn As New OleDbConnection(conn_string_index)
            tmp_conn.Open()

            ' return top 27 records
            Dim tmp_cmd As New OleDbCommand("select top " & tmp_top & " vocab from data_dictionary where (vocab like ?) OR (vocab like ?) OR (vocab like ?)", tmp_conn)
            ' The three patterns are starts-with, contains and ends-with; TOP 27 applies to the
            ' combined result, not to each pattern.
            tmp_cmd.Parameters.AddWithValue("@p1", vocabx & "%")
            tmp_cmd.Parameters.AddWithValue("@p2", "%" & vocabx & "%")
            tmp_cmd.Parameters.AddWithValue("@p3", "%" & vocabx)
            Dim tmp_dr As OleDbDataReader = tmp_cmd.ExecuteReader()
            While tmp_dr.Read()
                Me.lbx_similar_vocap.Items.Add(Replace(Me.fix_null(tmp_dr("vocab").ToString()), "-o-", "'"))
            End While

            ' Close connection
            tmp_conn.Close()
            ' Sorting and removing duplicates happen after the fill, so repeated words from the
            ' database appear once.
            Me.remove_similar_vocap_list(Me.lbx_similar_vocap)
            Me.lbx_similar_vocap.Visible = True
        Catch ex As Exception
            'pass
        End Try
    End Sub

    ''' <summary>
    ''' The "all" link shows a longer list than show_similar_vocap: three separate queries of up to
    ''' 30 rows each, so up to 90 entries before duplicates are removed.
    ''' </summary>
    Private Sub lab_vocab_all_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lab_vocab_all.LinkClicked
        Try
            ' Remove old listbox
            Me.lbx_similar_vocap.Visible = False
            Me.lbx_similar_vocap.Items.Clear()

            ' Connect DB
            Dim tmp_conn As New OleDbConnection(conn_string_index)
            tmp_conn.Open()
            ' Unlike show_similar_vocap, this uses the current vocab_input, still in its "-o-"
            ' encoded form, as the pattern.
            Dim tmp_cmd As New OleDbCommand("select top 30 vocab from data_dictionary where vocab like ?", tmp_conn)
            tmp_cmd.Parameters.AddWithValue("@vocab", mod_common.vocab_input & "%")
            Dim tmp_dr As OleDbDataReader = tmp_cmd.ExecuteReader()
            While tmp_dr.Read()
                Me.lbx_similar_vocap.Items.Add(Replace(Me.fix_null(tmp_dr("vocab").ToString()), "-o-", "'"))
            End While

            tmp_cmd = New OleDbCommand("select top 30 vocab from data_dictionary where vocab like ?", tmp_conn)
            tmp_cmd.Parameters.AddWithValue("@vocab", "%" & mod_common.vocab_input & "%")
            tmp_dr = tmp_cmd.ExecuteReader()
            While tmp_dr.Read()
                Me.lbx_similar_vocap.Items.Add(Replace(Me.fix_null(tmp_dr("vocab").ToString()), "-o-", "'"))
            End While

            tmp_cmd = New OleDbCommand("select top 30 vocab from data_dictionary where vocab like ?", tmp_conn)
            tmp_cmd.Parameters.AddWithValue("@vocab", "%" & mod_common.vocab_input)
            tmp_dr = tmp_cmd.ExecuteReader()
            While tmp_dr.Read()
                Me.lbx_similar_vocap.Items.Add(Replace(Me.fix_null(tmp_dr("vocab").ToString()), "-o-", "'"))
            End While

            ' Close connection
            tmp_conn.Close()

            Me.remove_similar_vocap_list(Me.lbx_similar_vocap)
            Me.lbx_similar_vocap.Visible = True
        Catch ex As Exception
            'pass
        End Try
    End Sub

    ''' <summary>
    ''' History entries are decoded back to apostrophes, then sorted with duplicates removed, so
    ''' looking up a word again does not add a second entry.
    ''' </summary>
    Public Sub add_vocap_history_list(ByVal history As String)
        Try
            Me.lib_history.Items.Add(Replace(history, "-o-", "'"))
            Me.remove_similar_vocap_list(Me.lib_history)
        Catch ex As Exception
            'pass
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' The link path trims and encodes apostrophes but does not lowercase, unlike the Enter key
    ''' path in txt_keyword_KeyDown.
    ''' </summary>
    Private Sub lla_trans_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lla_trans.LinkClicked
        Try
            If (Trim(Me.txt_keyword.Text) <> "") Then
                mod_common.vocab_input = Replace(Trim(Me.txt_keyword.Text), "'", "-o-")
                ' frm_engine stays disabled while the lookup runs; do_translation catches its own
                ' errors, so the re-enable line is reached.
                frm_engine.Enabled = False
                Me.do_translation(0)
                frm_engine.Enabled = True
            End If
        Catch ex As Exception
            'pass
        End Try
    End Sub

    Private Sub txt_keyword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_keyword.KeyDown
        Try
            If e.KeyCode = Keys.Return Then
                ' Enter lowercases the input before lookup, so typed capitals still match
                ' lowercase entries.
                mod_common.vocab_input = Replace(Trim(Me.txt_keyword.Text.ToLower()), "'", "-o-")
                frm_engine.Enabled = False
                Me.do_translation(0)
                frm_engine.Enabled = True
            End If
        Catch ex As Exception
            'pass
        End Try
    End Sub

    Private Sub lbx_similar_vocap_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbx_similar_vocap.Click
        Try
            ' Clicking the entry that is already shown does nothing; a word containing an
            ' apostrophe never equals its encoded vocab_input, so it is looked up again.
            If (mod_common.vocab_input <> Me.lbx_similar_vocap.Text) Then
                mod_common.vocab_input = Replace(Trim(Me.lbx_similar_vocap.Text), "'", "-o-")
                Me.txt_keyword.Text = Trim(Me.lbx_similar_vocap.Text)
                If Me.p_history.Visible = True Then
                    Me.p_history.Hide()
                End If
                frm_engine.Enabled = False
                Me.do_translation(1)
                frm_engine.Enabled = True
            End If
        Catch ex As Exception
            'pass
        End Try
    End Sub

    ''' <summary>
    ''' Sorts the list, then walks from the end and removes each item equal to its right-hand
    ''' neighbour, e.g. b,a,b sorts to a,b,b and ends as a,b.
    ''' </summary>
    Public Sub remove_similar_vocap_list(ByVal listbox_name As ListBox)
        Try
            Dim tmp_str As String
            Dim tmp_num As Integer
            Dim tmp_i As Integer
            ' Sorted stays set on the control, so items added later are inserted in order too.
            listbox_name.Sorted = True
            listbox_name.Refresh()
            tmp_num = listbox_name.Items.Count
            If tmp_num > 1 Then
                tmp_str = listbox_name.Items(tmp_num - 1)
                ' Walking backwards keeps the indices still to be visited valid while items are
                ' being removed.
                For tmp_i = (tmp_num - 2) To 0 Step -1
                    If listbox_name.Items(tmp_i) = tmp_str Then
                        listbox_name.Items.RemoveAt(tmp_i)
                    Else
                        tmp_str = listbox_name.Items(tmp_i)
                    End If
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Turns a database NULL into an empty string and anything else into its ToString text.
    ''' </summary>
    Public Function fix_null(ByVal dbvalue As Object) As String
        If dbvalue Is DBNull.Value Then
            Return ""
        Else
            Return dbvalue.ToString()
        End If
    End Function

    Private Sub lib_history_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lib_history.Click
        Try
            ' Same flow as lbx_similar_vocap_Click, except that the history panel is always hidden
            ' afterwards, even if the word was already showing.
            If (mod_common.vocab_input <> Me.lib_history.Text) Then
                mod_common.vocab_input = Replace(Trim(Me.lib_history.Text), "'", "-o-")
                Me.txt_keyword.Text = Trim(Me.lib_history.Text)
                frm_engine.Enabled = False
                Me.do_translation(1)
                frm_engine.Enabled = True
            End If
            Me.p_history.Hide()
        Catch ex As Exception
            'pass
        End Try
    End Sub

#Region "Cut string"
    'Return cut string code
    Public Function check_cut_string(ByVal xword As String) As String
        Try
            ' str_word and str_detect are public fields reused as scratch on every call, so they
            ' only reflect the last word checked.
            Me.str_detect = ""
            Me.str_word = Trim(xword)
            ' Words of three characters or fewer make Mid get a start below 1 on the four-letter
            ' checks; that throws, and the catch returns "", so no affix is detected for them.
            Dim x As Integer = Len(Me.str_word)

            ' Longer endings are checked before shorter ones, so do_translation tries the longer
            ' cut first; "reading" gives "ing|pos,re|pre" and "walked" gives "ed|pos,d|pos".
            If (Mid(Me.str_word, x - 3, 4) = "able") Then Me.str_detect = Me.str_detect & ",able|pos"
            If (Mid(Me.str_word, x - 3, 4) = "sion") Then Me.str_detect = Me.str_detect & ",sion|pos"
            If (Mid(Me.str_word, x - 3, 4) = "tion") Then Me.str_detect = Me.str_detect & ",tion|pos"
            If (Mid(Me.str_word, x - 3, 4) = "ment") Then Me.str_detect = Me.str_detect & ",ment|pos"
            If (Mid(Me.str_word, x - 3, 4) = "ness") Then Me.str_detect = Me.str_detect & ",ness|pos"
            If (Mid(Me.str_word, 1, 3) = "dis") Then Me.str_detect = Me.str_detect & ",dis|pre"

            If (Mid(Me.str_word, x - 2, 3) = "ion") Then Me.str_detect = Me.str_detect & ",ion|pos"
            If (Mid(Me.str_word, x - 2, 3) = "ing") Then Me.str_detect = Me.str_detect & ",ing|pos"
            If (Mid(Me.str_word, x - 2, 3) = "est") Then Me.str_detect = Me.str_detect & ",est|pos"
            If (Mid(Me.str_word, x - 2, 3) = "ist") Then Me.str_detect = Me.str_detect & ",ist|pos"
            If (Mid(Me.str_word, x - 2, 3) = "ant") Then Me.str_detect = Me.str_detect & ",ant|pos"
            If (Mid(Me.str_word, x - 2, 3) = "ant") Then Me.str_detect = Me.str_detect & ",ant|pos"
            If (Mid(Me.str_word, x - 2, 3) = "ive") Then Me.str_detect = Me.str_detect & ",ive|pos"
            If (Mid(Me.str_word, x - 2, 3) = "ite") Then Me.str_detect = Me.str_detect & ",ite|pos"
            If (Mid(Me.str_word, x - 2, 3) = "age") Then Me.str_detect = Me.str_detect & ",age|pos"


            If (Mid(Me.str_word, 1, 2) = "un") Then Me.str_detect = Me.str_detect & ",un|pre"
            If (Mid(Me.str_word, 1, 2) = "re") Then Me.str_detect = Me.str_detect & ",re|pre"
            If (Mid(Me.str_word, 1, 2) = "im") Then Me.str_detect = Me.str_detect & ",im|pre"
            If (Mid(Me.str_word, 1, 2) = "in") Then Me.str_detect = Me.str_detect & ",in|pre"
            If (Mid(Me.str_word, 1, 2) = "il") Then Me.str_detect = Me.str_detect & ",il|pre"
            If (Mid(Me.str_word, 1, 2) = "ir") Then Me.str_detect = Me.str_detect & ",ir|pre"

            If (Mid(Me.str_word, x - 1, 2) = "al") Then Me.str_detect = Me.str_detect & ",al|pos"
            If (Mid(Me.str_word, x - 1, 2) = "ly") Then Me.str_detect = Me.str_detect & ",ly|pos"
            If (Mid(Me.str_word, x - 1, 2) = "ed") Then Me.str_detect = Me.str_detect & ",ed|pos"
            If (Mid(Me.str_word, x - 1, 2) = "es") Then Me.str_detect = Me.str_detect & ",es|pos"
            If (Mid(Me.str_word, x - 1, 2) = "er") Then Me.str_detect = Me.str_detect & ",er|pos"

            ' Single-letter endings come last, so they are tried only after every longer match has
            ' failed.
            If (Mid(Me.str_word, x - 0, 1) = "s") Then Me.str_detect = Me.str_detect & ",s|pos"
            If (Mid(Me.str_word, x - 0, 1) = "d") Then Me.str_detect = Me.str_detect & ",d|pos"
            If (Mid(Me.str_word, x - 0, 1) = "r") Then Me.str_detect = Me.str_detect & ",r|pos"

            ' Drops the leading comma; if nothing matched, the length passed to Mid is -1, Mid
            ' throws, and the catch returns "".
            Me.str_detect = Trim(Mid(Me.str_detect, 2, Len(Me.str_detect) - 1))
            Return Me.str_detect
        Catch ex As Exception
            Return ""
        End Try
    End Function
#End Region

    ''' <summary>
    ''' The word under a double-click is looked up as it stands, without lowercasing or apostrophe
    ''' encoding, and the call relies on mod_common's word finder.
    ''' </summary>
    Private Sub rtb_explan_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles rtb_explan.MouseDoubleClick
        Try
            Dim tmp_vocap As String = Trim(mod_common.get_word_under_mouse_over_richtextbox(Me.rtb_explan, e.X, e.Y))
            If (tmp_vocap <> "") Then
                mod_common.vocab_input = tmp_vocap
                frm_engine.Enabled = False
                Me.do_translation(0)
                frm_engine.Enabled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The history button toggles the panel; typing, clicking the form or displaying a result hides
    ''' it again.
    ''' </summary>
    Private Sub pbx_history_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbx_history.Click
        Try
            If (Me.p_history.Visible = True) Then
                Me.p_history.Hide()
            Else
                Me.p_history.Show()
            End If
        Catch ex As Exception
            'pass
        End Try
    End Sub

    Private Sub txt_keyword_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_keyword.TextChanged
        Try
            If (Me.p_history.Visible = True) Then
                Me.p_history.Hide()
            End If
        Catch ex As Exception
            'pass
        End Try
    End Sub

    ''' <summary>
    ''' Probes the shared connection by counting rows whose vocab is "a"; a zero count or any
    ''' failure shows a critical message box, and the method does nothing further.
    ''' </summary>
    Public Sub check_database()
        Try
            Dim xDataSet_0 As New DataSet
            Dim xDataAdapter_0 As New OleDbDataAdapter("select count(vocab) as ccount from data_dictionary where vocab = 'a'", mod_common.Conn)
            xDataAdapter_0.Fill(xDataSet_0, "data_dictionary")
            If xDataSet_0.Tables("data_dictionary").Rows(0)("ccount") = 0 Then
                MsgBox("ไม่สามารถติดต่อฐานข้อมูลได้ คุณต้องการปิดโปแกรมหรือไม่ ?" & vbCrLf & vbCrLf & "วิธีการใช้งาน/ช่วยเหลือ/อัพเดท" & vbCrLf & "http://www.maker-site.example/dictionary", MsgBoxStyle.Critical, Nothing)
            End If
        Catch ex As Exception
            MsgBox("ไม่สามารถติดต่อฐานข้อมูลได้ คุณต้องการปิดโปแกรมหรือไม่ ?" & vbCrLf & vbCrLf & "วิธีการใช้งาน/ช่วยเหลือ/อัพเดท" & vbCrLf & "http://www.maker-site.example/dictionary" & vbCrLf & ex.ToString(), MsgBoxStyle.Critical, Nothing)
        End Try
    End Sub

    Private Sub px_hide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Me.Hide()
            mod_common.is_frm_main_show = False
        Catch ex As Exception
            'pass
        End Try
    End Sub

    ''' <summary>
    ''' Hides the form instead of closing it and clears mod_common.is_frm_main_show so other code
    ''' knows it is hidden.
    ''' </summary>
    Private Sub px_hiden_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles px_hiden.Click
        Try
            Me.Hide()
            mod_common.is_frm_main_show = False
        Catch ex As Exception
            'pass
        End Try
    End Sub

    ''' <summary>
    ''' Opens the address in the default browser through the shell; a failure is ignored.
    ''' </summary>
    Private Sub llb_dictionary_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llb_dictionary.LinkClicked
        Try
            System.Diagnostics.Process.Start("http://www.word-lookup.example/?d=2")
        Catch ex As Exception
            'pass
        End Try
    End Sub

    Private Sub llb_dictionary2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llb_dictionary2.LinkClicked
        Try
            System.Diagnostics.Process.Start("http://www.word-lookup.example")
        Catch ex As Exception
            'pass
        End Try
    End Sub

    Private Sub llb_translator_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llb_translator.LinkClicked
        Try
            System.Diagnostics.Process.Start("http://www.sentence-tool.example")
        Catch ex As Exception
            'pass
        End Try
    End Sub
#Region "setting change"
    ''' <summary>
    ''' Shows the settings form, hides the about and tooltip forms, and hides this form while
    ''' recording that it is hidden.
    ''' </summary>
    Private Sub px_setting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles px_setting.Click
        Try
            frm_about.Hide()
            frm_config.Show()
            frm_main_tooltips.Hide()
            Me.Hide()
            mod_common.is_frm_main_show = False
        Catch ex As Exception
            'pass
        End Try
    End Sub
#End Region
#Region "About"
    ''' <summary>
    ''' Mirror of px_setting_Click with the about form shown and the settings form hidden.
    ''' </summary>
    Private Sub px_about_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles px_about.Click
        Try
            frm_about.Show()
            frm_config.Hide()
            frm_main_tooltips.Hide()
            Me.Hide()
            mod_common.is_frm_main_show = False
        Catch ex As Exception
            'pass
        End Try
    End Sub
#End Region
#Region "Speech"

    ''' <summary>
    ''' Speaks the current vocab_input with apostrophes restored; it returns at once because
    ''' SpeakAsync does not wait for the speech to finish.
    ''' </summary>
    Private Sub pb_speech_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pb_speech.Click
        p_objSynth.SpeakAsync(Replace(mod_common.vocab_input, "-o-", "'"))
    End Sub

    Private Sub pb_speech_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles pb_speech.MouseHover
        Me.tooltip_main.SetToolTip(Me.pb_speech, "อ่านออกเสียง")
    End Sub
#End Region
#Region "tooltip in richtextbox"
    ''' <summary>
    ''' Runs only when reg_tooltips_explan is "1". Each new word under the pointer gets its first
    ''' dictionary entry as a tooltip, formatted the same way as in do_display.
    ''' </summary>
    Private Sub rtb_explan_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles rtb_explan.MouseMove
        If (mod_common.reg_tooltips_explan = "1") Then
            Me.rtb_mouse_text = Me.richtextbox_get_word_under_mouse(Me.rtb_explan, e.X, e.Y)
            ' The word finder returns Nothing off-text; in VB, comparing Nothing with "" gives
            ' equality, so that case counts as empty and no query runs.
            If (rtb_mouse_text <> rtb_mouse_text_old And rtb_mouse_text <> "" And rtb_mouse_text <> mod_common.vocab_input) Then
                'Find Vocab
                Try
                    Dim tmp_ds As New DataSet
                    Dim tmp_da As New OleDbDataAdapter("select top 1 * from data_dictionary where vocab = ?", mod_common.Conn)
                    tmp_da.SelectCommand.Parameters.AddWithValue("@vocab", Trim(rtb_mouse_text))
                    tmp_da.Fill(tmp_ds, "data_dictionary")
                    Dim tmp_explan As String = Me.fix_null(tmp_ds.Tables("data_dictionary").Rows(0)("vocab").ToString()) & " : " & Me.fix_null(tmp_ds.Tables("data_dictionary").Rows(0)("explan").ToString())
                    tmp_explan = Replace(tmp_explan & vbCrLf, "-o-", "'")
                    ' Same marker-to-heading replacements as do_display; keep the two lists
                    ' identical.
                    tmp_explan = Replace(tmp_explan, "-t-", vbCrLf & "ความหมายอื่น : ")
                    tmp_explan = Replace(tmp_explan, "-a-", vbCrLf & "คำตรงกันข้าม : ")
                    tmp_explan = Replace(tmp_explan, "-s-", vbCrLf & "คำไกล้เคียง   : ")
                    tmp_explan = Replace(tmp_explan, "-d-", vbCrLf & "คำอธิบาย : ")
                    tmp_explan = Replace(tmp_explan, "-tn-", vbCrLf & "หน่วยนับ : ")
                    tmp_explan = Replace(tmp_explan, "-tr-", vbCrLf & "หมายเหตุ : ")
                    tmp_explan = Replace(tmp_explan, "-esa-", vbCrLf & "ตัวอย่าง : ")
                    tmp_explan = Replace(tmp_explan, "-es-", vbCrLf & "คำอื่น ๆ : ")
                    If tmp_explan <> "" Then
                        Me.tooltip_main.SetToolTip(Me.rtb_explan, tmp_explan)
                    End If
                Catch ex As Exception
                    ' When no row matches, Rows(0) throws and the catch shows a double-click hint
                    ' tooltip instead.
                    If ((rtb_mouse_text <> "Lexitron") Or (rtb_mouse_text <> "Nontri") And rtb_mouse_text <> mod_common.vocab_input) Then
                        Me.tooltip_main.SetToolTip(Me.rtb_explan, "ดับเบิ้ลคลิ๊ก ดูความหมายเพิ่มเติม")
                    End If
                End Try
            End If
            ' Updated on every move, even when no query ran, so the next move compares against the
            ' latest word.
            Me.rtb_mouse_text_old = Me.rtb_mouse_text
        End If
    End Sub

    ''' <summary>
    ''' Returns the Latin letters of the word at (X, Y), delimited by spaces, commas or line breaks,
    ''' or Nothing when pointN is negative. pointN is zero-based, so the scans start at the
    ''' one-based position pointN + 1. word_end is the position past the right boundary.
    ''' </summary>
    Public Function richtextbox_get_word_under_mouse(ByRef Rtf As RichTextBox, ByVal X As Integer, ByVal Y As Integer) As String
        Dim P As New Point
        P.X = X : P.Y = Y

        Dim word_start As Integer, word_end As Integer, text_length As Integer
        Dim pointN As Integer
        Dim txt As String = Nothing

        With Rtf
            text_length = Len(.Text)
            ' Each replacement swaps one character for one, so txt_spaced keeps the same positions
            ' as the control text that GetCharIndexFromPosition indexes.
            Dim txt_spaced As String = Replace(Replace(.Text, ",", " "), vbLf, " ")

            'Display current mouse word
            pointN = Rtf.GetCharIndexFromPosition(P)
            If pointN >= 0 Then
                ' Scans left from the character under the pointer to a separator, and i% = 1
                ' forces a stop at the start of the text.
                For i% = pointN + 1 To 1 Step -1
                    If Mid(txt_spaced, i%, 1) = " " _
                        Or Mid(txt_spaced, i%, 1) = vbCr _
                        Or i% = 1 Then 'next word

                        ' A carriage return moves the start one step further left.
                        If Mid(txt_spaced, i%, 1) = vbCr Then
                            word_start = i% - 1
                        Else
                            word_start = i%
                        End If
                        Exit For
                    End If
                Next
                ' Scans right to the next separator or to the last character.
                For i% = pointN + 1 To text_length
                    If Mid(txt_spaced, i%, 1) = " " _
                        Or Mid(txt_spaced, i%, 1) = vbCr _
                        Or i% = text_length Then 'next word
                        word_end = i% + 1
                        Exit For
                    End If
                Next
                ' Example: "big dog" with the pointer on "o" gives pointN 5. Scanning back stops
                ' at the space, so word_start is 4; scanning forward reaches the end, so word_end
                ' is 8. Mid(text, 4, 4) is " dog", trimmed to "dog". Letters outside A-Z and a-z
                ' are removed, so a Thai word comes back empty.
                If word_end >= word_start Then
                    Dim regular As String = "[^A-Za-z]"
                    txt = System.Text.RegularExpressions.Regex.Replace(Trim(Mid(txt_spaced, word_start, word_end - word_start)), regular, String.Empty)
                End If
            End If
        End With
        ' Nothing is returned off-text; for an empty box both positions start at 0, the backward
        ' scan sets word_start to 1, the forward scan does not run, and word_end stays 0, so the
        ' result stays Nothing.
        Return txt
    End Function
#End Region
#Region "Banner"
    ''' <summary>
    ''' Clicking the fallback banner opens the advertisements page in the default browser.
    ''' </summary>
    Private Sub px_468x60_banner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles px_468x60_banner.Click
        Try
            System.Diagnostics.Process.Start("http://www.maker-site.example/dictionary/advertisements/")
        Catch ex As Exception
            'pass
        End Try
    End Sub
#End Region
#Region "Statistics of Software"
    ''' <summary>
    ''' Loads the usage-counter page into wb_stats at most once, while mod_common.used_count is
    ''' False. It does so only when the connectivity check passes; otherwise the browser control is
    ''' hidden.
    ''' </summary>
    Public Sub load_used_counter_stats()
        Try
            Dim status_web As Boolean = mod_common.check_net_connection("http://www.google.com")

            If (status_web = True And mod_common.used_count = False) Then
                Me.wb_stats.Navigate("http://www.maker-site.example/dictionary/advertisements/used-counter.aspx")
                mod_common.used_count = True
            Else
                Me.wb_stats.Visible = False
            End If
        Catch ex As Exception
            'pass
        End Try
    End Sub
#End Region
#Region "Donation System"
    ''' <summary>
    ''' Opens the donation page in the default browser; errors are ignored.
    ''' </summary>
    Private Sub px_donation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles px_donation.Click
        Try
            System.Diagnostics.Process.Start("http://www.maker-site.example/dictionary/donation.aspx")
        Catch ex As Exception
            'pass
        End Try
    End Sub
#End Region
#Region "advertisement"
    ''' <summary>
    ''' Shows the web advertisement only when both the general connectivity check and the
    ''' advertisement status check pass; any other outcome keeps the static banner, and load_ads
    ''' stays False so the next lookup tries again.
    ''' </summary>
    Public Sub load_advertisements()
        Try
            If (mod_common.check_net_connection("http://www.google.com") = True) Then
                If (mod_common.check_net_connection("http://www.maker-site.example/dictionary/advertisements/check-status.aspx") = True) Then
                    Me.wb_advertisment.Navigate("http://www.maker-site.example/dictionary/advertisements/default-400_main.aspx")
                    Me.wb_advertisment.Show()
                    Me.px_468x60_banner.Hide()
                    Me.load_ads = True
                Else
                    Me.wb_advertisment.Hide()
                    Me.px_468x60_banner.Show()
                End If
            Else
                Me.wb_advertisment.Hide()
                Me.px_468x60_banner.Show()
            End If
        Catch ex As Exception
            'pass
        End Try
    End Sub
#End Region
End Class
