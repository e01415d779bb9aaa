<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_engine
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_engine))
        Me.m_menu = New System.Windows.Forms.ContextMenu
        Me.mnu_open = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.mnu_config = New System.Windows.Forms.MenuItem
        Me.mnu_help = New System.Windows.Forms.MenuItem
        Me.mnu_about = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mnu_exit = New System.Windows.Forms.MenuItem
        Me.taskbar_icon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.tim_mouse_hotkey = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'm_menu
        '
        Me.m_menu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnu_open, Me.MenuItem4, Me.mnu_config, Me.mnu_help, Me.mnu_about, Me.MenuItem2, Me.mnu_exit})
        '
        'mnu_open
        '
        Me.mnu_open.DefaultItem = True
        Me.mnu_open.Index = 0
        Me.mnu_open.Text = "เปิดโปรแกรม"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 1
        Me.MenuItem4.Text = "-"
        '
        'mnu_config
        '
        Me.mnu_config.Index = 2
        Me.mnu_config.Text = "ตั้งค่า/ตัวเลือก"
        '
        'mnu_help
        '
        Me.mnu_help.Index = 3
        Me.mnu_help.Text = "ช่วยเหลือ/วิธีใช้"
        '
        'mnu_about
        '
        Me.mnu_about.Index = 4
        Me.mnu_about.Text = "เกี่ยวกับ"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 5
        Me.MenuItem2.Text = "-"
        '
        'mnu_exit
        '
        Me.mnu_exit.Index = 6
        Me.mnu_exit.Text = "ปิดโปรแกรม"
        '
        'taskbar_icon
        '
        Me.taskbar_icon.ContextMenu = Me.m_menu
        Me.taskbar_icon.Icon = CType(resources.GetObject("taskbar_icon.Icon"), System.Drawing.Icon)
        Me.taskbar_icon.Text = "HighLight Dictionary 4.0"
        Me.taskbar_icon.Visible = True
        '
        'tim_mouse_hotkey
        '
        Me.tim_mouse_hotkey.Interval = 80
        '
        'frm_engine
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(10, 10)
        Me.ControlBox = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_engine"
        Me.Opacity = 0
        Me.Padding = New System.Windows.Forms.Padding(9)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "TALNOTIX"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents m_menu As System.Windows.Forms.ContextMenu
    Friend WithEvents mnu_open As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents mnu_config As System.Windows.Forms.MenuItem
    Friend WithEvents mnu_exit As System.Windows.Forms.MenuItem
    Friend WithEvents taskbar_icon As System.Windows.Forms.NotifyIcon
    Friend WithEvents mnu_about As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents tim_mouse_hotkey As System.Windows.Forms.Timer
    Friend WithEvents mnu_help As System.Windows.Forms.MenuItem
End Class
