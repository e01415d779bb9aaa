''' <summary>
''' Shows the program's name and version as the tray icon's text gives them.
''' </summary>
Public Class frm_about

    Private Sub frm_about_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.lbl_name.Text = frm_engine.taskbar_icon.Text
    End Sub

    Private Sub btn_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ok.Click
        Me.Hide()
    End Sub
End Class
