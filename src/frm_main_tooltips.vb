Imports System.Data.OleDb
Imports TALNOTIX.mod_common
''' <summary>
''' The small pop-up that shows a looked-up word's meaning beside the pointer when set_default_form
''' is "tooltips"; frm_engine.check_vocab_input places it and picks its background.
''' </summary>
Public Class frm_main_tooltips

    ''' <summary>
    ''' Looks vocab_input up with frm_main's query and shows each row, or frm_main's not-found text,
    ''' laid out and coloured by frm_main.do_display. The tooltip has no similar-word list, so mode
    ''' changes nothing here.
    ''' </summary>
    Public Sub do_translation(ByVal mode As Integer)
        Try
            Dim tmp_cmd As New OleDbCommand("select* from data_dictionary where vocab = ?", mod_common.Conn)
            tmp_cmd.Parameters.AddWithValue("@vocab", Trim(mod_common.vocab_input))
            Dim tmp_dr As OleDbDataReader = tmp_cmd.ExecuteReader()
            Dim tmp_explan As String = ""
            While tmp_dr.Read()
                tmp_explan = tmp_explan & frm_main.fix_null(tmp_dr("vocab").ToString()) & " : " & frm_main.fix_null(tmp_dr("explan").ToString()) & " - " & tmp_dr("source").ToString() & " " & vbCrLf & vbCrLf
            End While
            If (tmp_explan = "") Then
                tmp_explan = frm_main.do_recommand_cut_string(mod_common.vocab_input)
            End If
            frm_main.do_display(tmp_explan)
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
