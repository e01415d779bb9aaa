Public Class ctr_richtextbox

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub


    Public Sub rtb_set_text(ByVal SelectedText As String, ByVal FontColor As Color, ByVal Fontsize As Integer, ByVal FontBold As Boolean)
        Me.SuspendLayout()

        Dim RTBstart As Integer
        ' Left at None: matching ignores case and whole-word boundaries.
        Dim RTBfinds As RichTextBoxFinds
        Dim ctr As Integer = 0
        Dim FindLength As Integer

        FindLength = SelectedText.Length

        Do
            ' Each match is selected, so the Selection settings apply to it alone.
            RTBstart = Find(SelectedText, ctr, RTBfinds)
            If RTBstart > -1 Then
                [Select](RTBstart, FindLength)

                SelectionColor = FontColor
                SelectionFont = New Font(SelectionFont.FontFamily, Fontsize, SelectionFont.Style)

                If FontBold = True Then
                    ' Replaces the style with Bold alone, dropping italic or underline.
                    SelectionFont = New System.Drawing.Font(SelectionFont, FontStyle.Bold)
                End If
            End If
            ctr = ctr + FindLength
        Loop While RTBstart > -1

        Me.ResumeLayout()
    End Sub

   
End Class
