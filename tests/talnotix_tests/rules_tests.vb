Imports System.Linq

Public Class rules_tests
    Public Sub New()
        app.start()
    End Sub

    <Fact>
    Public Sub rtb_set_text_colours_every_occurrence()
        look_up("book")
        Dim rtb As ctr_richtextbox = forms.frm_main.rtb_explan
        ' The two "- Lexitron" runs start at 2 and 15 (after "a " and after "a - Lexitron b ");
        ' index 26 is the final "c", which must stay uncoloured.
        rtb.Text = "a - Lexitron b - Lexitron c"
        ' rtb_set_text must colour, size and embolden every run, not just the first.
        rtb.rtb_set_text("- Lexitron", Color.Green, 7, True)
        For Each at As Integer In {2, 15}
            rtb.Select(at, 1)
            Assert.Equal(Color.Green.ToArgb(), rtb.SelectionColor.ToArgb())
            Assert.Equal(7.0F, rtb.SelectionFont.Size)
            Assert.True(rtb.SelectionFont.Bold)
        Next
        rtb.Select(26, 1)
        Assert.NotEqual(Color.Green.ToArgb(), rtb.SelectionColor.ToArgb())
    End Sub

    <Fact>
    Public Sub remove_similar_vocap_list_sorts_and_drops_repeats()
        Dim list As New ListBox()
        list.Items.AddRange({"walk", "cat", "walk", "book", "cat", "cat"})
        ' Six items with repeats become the three distinct ones in sorted order.
        forms.frm_main.remove_similar_vocap_list(list)
        Assert.Equal({"book", "cat", "walk"}, list.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub word_under_the_pointer_is_the_word_there_and_nothing_past_the_text()
        look_up("book")
        Dim rtb As ctr_richtextbox = forms.frm_main.rtb_explan
        rtb.Text = "big dog" & vbCrLf & vbCrLf
        ' Index 5 is the "o" of "dog"; the (1,3) shift puts the point inside it.
        Dim at As Point = rtb.GetPositionFromCharIndex(5)
        Assert.Equal("dog", mod_common.get_word_under_mouse_over_richtextbox(rtb, at.X + 1, at.Y + 3))
        Assert.Equal("dog", forms.frm_main.richtextbox_get_word_under_mouse(rtb, at.X + 1, at.Y + 3))

        ' (300,300) lies past the end of the text, and both helpers give Nothing there.
        Assert.Null(mod_common.get_word_under_mouse_over_richtextbox(rtb, 300, 300))
        Assert.Null(forms.frm_main.richtextbox_get_word_under_mouse(rtb, 300, 300))
    End Sub
End Class
