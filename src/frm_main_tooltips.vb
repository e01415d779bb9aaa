''' <summary>
''' The small pop-up that shows a looked-up word's meaning beside the pointer when set_default_form
''' is "tooltips"; frm_engine.check_vocab_input places it and picks its background.
''' </summary>
Public Class frm_main_tooltips

    ''' <summary>
    ''' Shows what frm_main's own lookup of vocab_input gives, affix stripping and the not-found
    ''' text included.
    ''' </summary>
    Public Sub do_translation(ByVal mode As Integer)
        Try
            frm_main.do_translation(mode)
            ' The laid-out text is copied with its colours and fonts one character at a time, since
            ' Mono's Rtf loses Thai.
            Me.rtb_explan.Text = frm_main.rtb_explan.Text
            For i As Integer = 0 To Me.rtb_explan.TextLength - 1
                frm_main.rtb_explan.Select(i, 1)
                Me.rtb_explan.Select(i, 1)
                Me.rtb_explan.SelectionColor = frm_main.rtb_explan.SelectionColor
                Me.rtb_explan.SelectionFont = frm_main.rtb_explan.SelectionFont
            Next
        Catch ex As Exception
            'pass
        End Try
    End Sub

    Public Sub check_database()
        frm_main.check_database()
    End Sub

    Public Sub load_used_counter_stats()
        frm_main.load_used_counter_stats()
    End Sub
End Class
