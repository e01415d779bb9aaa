Imports System.Net
Imports System.Drawing
Imports System.Data.OleDb

Module mod_common
    Public my_dataadapter As OleDbDataAdapter
    Public vocab_input As String = ""
    Public used_count As Boolean = False
    Public vocab_input_old As String = ""
    Public is_frm_main_show As Boolean = True
    Public conn_string_dictionary As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\dictionary.idb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
    Public conn_string_index As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\index.idb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
    ''' <summary>
    ''' Built once from conn_string_dictionary when the module first loads, so later changes to that
    ''' string do not reach this connection.
    ''' </summary>
    Public Conn As New OleDbConnection(conn_string_dictionary)

    Public reg_hotkey_mouse As String = ""
    Public reg_color_explan As String = ""
    Public reg_tooltips_explan As String = ""
    Public reg_cut_string As String = ""
    Public reg_font_size As String = ""
    Public reg_font_style As String = ""
    Public reg_load_startup As String = ""
    Public reg_hotkey_keyboard As String = ""
    Public reg_build_index As String = ""
    Public reg_show_mode As String = ""
    Public reg_from_move As String = ""
    Public reg_default_form As String = ""

    Public Function check_net_connection(ByVal xurl As String) As Boolean
        Dim rtv As Boolean
        Dim pobjRequest As HttpWebRequest
        Dim pobjResponse As HttpWebResponse
        Try
            pobjRequest = CType(WebRequest.Create(xurl), HttpWebRequest)

            ' GetResponse throws a WebException for error statuses and unreachable hosts, so those
            ' cases land in the catch and return False.
            pobjResponse = CType(pobjRequest.GetResponse, HttpWebResponse)
            pobjRequest.Abort()

            ' Any status other than 200 leaves rtv at its default of False.
            If (pobjResponse.StatusCode = HttpStatusCode.OK) Then
                rtv = True
            End If

        Catch exWeb As WebException
            'Возник Exception при проверке сайтом, т.е. не найден сайт который проверяли.
            rtv = False
        Catch ex As Exception
            rtv = False
        End Try
        Return rtv
    End Function

    Public Function get_cursor_pos() As Point
        Return Cursor.Position
    End Function

    ''' <summary>
    ''' X and Y are client coordinates of Rtf, not screen coordinates.
    ''' </summary>
    Public Function get_word_under_mouse_over_richtextbox(ByRef Rtf As RichTextBox, ByVal X As Integer, ByVal Y As Integer) As String
        Try
            Dim pt As Point
            pt = New Point()
            Dim iStart, iEnd, textLength As Integer
            Dim poz As Integer
            Dim testChar, InputText As String
            Dim ch As String = Nothing
            'Get the character index of the point clicked
            With Rtf
                pt.X = X
                pt.Y = Y
                poz = Rtf.GetCharIndexFromPosition(pt)
                'Make sure that if you are within the text 
                If poz >= 0 Then
                    'Store the text into a String variable
                    InputText = Rtf.Text
                    'Set the start and end position to the clicked position (current position)
                    'Then get the next/pre words for the start and end position
                    iStart = poz + 1
                    'Make sure that the are not at the beginning of a paragraph
                    'otherwise the next/pre word may be the word before or after the paragraph
                    'Get the next pre word
                    For iStart = iStart To 1 Step -1
                        testChar = (Mid(Rtf.Text, iStart, 1))
                        ' Only characters in 0-9, a-z, A-Z or underscore count as part of a word.
                        If Not ((testChar >= "0" And testChar <= "9") Or (testChar >= "a" And _
                               testChar <= "z") Or (testChar >= "A" And testChar <= "Z") _
                               Or testChar = "_") Then
                            Exit For
                        End If
                    Next
                    ' The loop stops on the first non-word character, or runs past position 1 to
                    ' 0, so step forward one. Example: "ab cd" with the pointer on "d" (poz 4)
                    ' gives iStart 4 and iEnd 5, so the result is "cd".
                    iStart += 1
                    'Get the next post word
                    textLength = Len(InputText)
                    For iEnd = poz + 1 To textLength
                        testChar = (Mid(InputText, iEnd, 1))
                        If Not ((testChar >= "0" And testChar <= "9") Or (testChar >= "a" And _
                                testChar <= "z") Or (testChar >= "A" And testChar <= "Z") _
                                Or testChar = "_") Then
                            Exit For
                        End If
                    Next
                    iEnd -= 1
                    'then copy the enire word into a String called Ch
                    If iStart <= iEnd Then
                        ch = Mid(InputText, iStart, iEnd - iStart + 1)
                    End If
                End If
            End With
            ' Returns Nothing when no word is found but "" on an exception, so callers must handle
            ' both.
            Return ch
        Catch ex As Exception
            Return ""
        End Try
    End Function
End Module
