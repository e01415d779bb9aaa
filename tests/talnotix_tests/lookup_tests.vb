Imports System.Linq

Public Class lookup_tests
    Public Sub New()
        app.start()
    End Sub

    <Fact>
    Public Sub typed_word_shows_its_meaning_similar_words_and_history()
        ' Capitalised input still finds "walk"; the similar words come sorted, the word joins the
        ' history and the keyword box is emptied.
        look_up("Walk")

        Assert.Contains("walk : เดิน", main.rtb_explan.Text)
        Assert.Contains("คำไกล้เคียง   :  stroll", main.rtb_explan.Text)
        Assert.Contains("- Lexitron", main.rtb_explan.Text)
        Assert.Equal({"boardwalk", "sidewalk", "walk", "walker", "walkway"}, main.lbx_similar_vocap.Items.Cast(Of String)())
        Assert.Contains("walk", main.lib_history.Items.Cast(Of String)())
        Assert.Equal("", main.txt_keyword.Text)
    End Sub

    <Fact>
    Public Sub speech_button_hands_the_word_to_espeak()
        look_up("book")
        ' SpeakAsync speaks on a later task, and the espeak-ng that app.start put first on PATH
        ' appends its input to espeak-ng.log, so tool_log waits up to 5 s for it.
        raise(main.pb_speech, "OnClick", EventArgs.Empty)
        Assert.Contains("book", tool_log("espeak-ng"))
    End Sub

    <Fact>
    Public Sub word_with_affixes_shows_its_stem_or_names_the_affixes()
        ' Both -ing and un- are stripped to reach a stem the dictionary has.
        look_up("walking")
        Assert.Contains("walk : เดิน", main.rtb_explan.Text)
        look_up("unhappy")
        Assert.Contains("happy : มีความสุข", main.rtb_explan.Text)

        look_up("untested")
        Dim text As String = main.rtb_explan.Text
        Assert.Contains("ไม่พบความหมายของคำว่า 'untested'", text)
        ' Each hint goes before the ones found earlier: un-, -ed, -d in check_cut_string's order.
        Assert.InRange(text.IndexOf("อักษร -d ท้ายคำศัพท์"), 0, text.IndexOf("อักษร -ed ท้ายคำศัพท์"))
        ' InRange from 0 also fails when a hint is missing, since IndexOf then gives -1, so all
        ' three must appear, with -d first and un- last.
        Assert.InRange(text.IndexOf("อักษร -ed ท้ายคำศัพท์"), 0, text.IndexOf("อักษร un- หน้าคำศัพท์"))
    End Sub

    <Fact>
    Public Sub all_words_link_and_similar_word_click()
        look_up("walk")
        main.lbx_similar_vocap.Items.Clear()
        ' The all-words link refills the emptied list with the same five words.
        raise(main.lab_vocab_all, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(main.lab_vocab_all.Links(0)))
        Assert.Equal({"boardwalk", "sidewalk", "walk", "walker", "walkway"}, main.lbx_similar_vocap.Items.Cast(Of String)())

        main.lbx_similar_vocap.SelectedItem = "walker"
        raise(main.lbx_similar_vocap, "OnClick", EventArgs.Empty)
        Assert.Contains("walker : คนเดิน", main.rtb_explan.Text)
        ' Looking up a listed word leaves the list of five as it was.
        Assert.Equal(5, main.lbx_similar_vocap.Items.Count)
    End Sub

    <Fact>
    Public Sub history_button_toggles_the_list_and_an_entry_is_looked_up_again()
        look_up("book")
        look_up("dog")
        raise(main.pbx_history, "OnClick", EventArgs.Empty)
        Assert.True(main.p_history.Visible)
        raise(main.pbx_history, "OnClick", EventArgs.Empty)
        Assert.False(main.p_history.Visible)

        raise(main.pbx_history, "OnClick", EventArgs.Empty)
        main.lib_history.SelectedItem = "book"
        ' Picking a history entry looks it up again and closes the history panel.
        raise(main.lib_history, "OnClick", EventArgs.Empty)
        Assert.Contains("book : หนังสือ", main.rtb_explan.Text)
        Assert.False(main.p_history.Visible)
    End Sub

    ''' <summary>
    ''' A point inside the given word of the meaning's first line (Mono's character index counts
    ''' a line break once, its Text twice).
    ''' </summary>
    Private Function point_at(ByVal word As String) As Point
        ' No line break comes before the first line, so Text's index is also Mono's there; the +1
        ' and the (1,3) shift land inside the word's second character rather than on its edge.
        Dim at As Point = main.rtb_explan.GetPositionFromCharIndex(main.rtb_explan.Text.IndexOf(word) + 1)
        Return New Point(at.X + 1, at.Y + 3)
    End Function

    <Fact>
    Public Sub double_click_on_a_word_of_the_meaning_looks_it_up()
        look_up("kitten")
        Dim at As Point = point_at("cat")
        ' The meaning of "kitten" contains "cat", and double-clicking that word replaces the
        ' meaning with cat's.
        raise(main.rtb_explan, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, at.X, at.Y, 0))
        Assert.Contains("cat : แมว", main.rtb_explan.Text)
    End Sub

    <Fact>
    Public Sub pointer_on_a_word_of_the_meaning_shows_its_meaning_as_a_hint()
        ' The hints need reg_tooltips_explan set to "1".
        mod_common.reg_tooltips_explan = "1"
        look_up("kitten")
        Dim at As Point = point_at("cat")
        raise(main.rtb_explan, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, at.X, at.Y, 0))
        Dim hint As String = main.tooltip_main.GetToolTip(main.rtb_explan)
        Assert.StartsWith("cat : แมว", hint)
        Assert.Contains("หน่วยนับ :  ตัว", hint)

        at = point_at("young")
        raise(main.rtb_explan, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, at.X, at.Y, 0))
        ' Over "young" the hint is the fixed double-click prompt, not a meaning.
        Assert.Equal("ดับเบิ้ลคลิ๊ก ดูความหมายเพิ่มเติม", main.tooltip_main.GetToolTip(main.rtb_explan))
    End Sub

    <Fact>
    Public Sub offline_lookup_shows_the_built_in_banner_and_tries_again_next_time()
        mod_common.vocab_input_old = ""
        mod_common.vocab_input = "book"
        ' A lookup through check_vocab_input shows the built-in banner with both web views hidden.
        forms.frm_engine.check_vocab_input()
        Assert.True(main.px_468x60_banner.Visible)
        Assert.False(main.wb_advertisment.Visible)
        Assert.False(main.wb_stats.Visible)

        main.px_468x60_banner.Hide()
        ' After the banner is hidden, the next lookup shows it again.
        look_up("dog")
        Assert.True(main.px_468x60_banner.Visible)
    End Sub
End Class
