<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_config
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
        Me.lbl_hotkey_keyboard = New System.Windows.Forms.Label
        Me.cbo_hotkey_keyboard = New System.Windows.Forms.ComboBox
        Me.chk_hotkey_mouse = New System.Windows.Forms.CheckBox
        Me.chk_cut_string = New System.Windows.Forms.CheckBox
        Me.chk_tooltips_explan = New System.Windows.Forms.CheckBox
        Me.chk_load_startup = New System.Windows.Forms.CheckBox
        Me.chk_build_index = New System.Windows.Forms.CheckBox
        Me.chk_from_move = New System.Windows.Forms.CheckBox
        Me.rdo_default_main = New System.Windows.Forms.RadioButton
        Me.rdo_default_tooltips = New System.Windows.Forms.RadioButton
        Me.btn_save = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lbl_hotkey_keyboard
        '
        Me.lbl_hotkey_keyboard.AutoSize = True
        Me.lbl_hotkey_keyboard.Location = New System.Drawing.Point(12, 15)
        Me.lbl_hotkey_keyboard.Name = "lbl_hotkey_keyboard"
        Me.lbl_hotkey_keyboard.Text = "ปุ่มลัดแปลคำศัพท์"
        '
        'cbo_hotkey_keyboard
        '
        Me.cbo_hotkey_keyboard.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_hotkey_keyboard.Items.AddRange(New Object() {"Windows Key + A", "Windows Key + S", "Windows Key + Z", "Windows Key + X", "Windows Key + C", "Alt + S", "Alt + Z", "Alt + X", "Alt + C"})
        Me.cbo_hotkey_keyboard.Location = New System.Drawing.Point(150, 12)
        Me.cbo_hotkey_keyboard.Name = "cbo_hotkey_keyboard"
        Me.cbo_hotkey_keyboard.Size = New System.Drawing.Size(160, 21)
        Me.cbo_hotkey_keyboard.TabIndex = 0
        '
        'chk_hotkey_mouse
        '
        Me.chk_hotkey_mouse.AutoSize = True
        Me.chk_hotkey_mouse.Location = New System.Drawing.Point(12, 45)
        Me.chk_hotkey_mouse.Name = "chk_hotkey_mouse"
        Me.chk_hotkey_mouse.TabIndex = 1
        Me.chk_hotkey_mouse.Tag = "set_hotkey_mouse"
        Me.chk_hotkey_mouse.Text = "แปลคำศัพท์ด้วยปุ่มกลางของเมาส์"
        '
        'chk_cut_string
        '
        Me.chk_cut_string.AutoSize = True
        Me.chk_cut_string.Location = New System.Drawing.Point(12, 70)
        Me.chk_cut_string.Name = "chk_cut_string"
        Me.chk_cut_string.TabIndex = 2
        Me.chk_cut_string.Tag = "set_cut_string"
        Me.chk_cut_string.Text = "ตัดคำเติมหน้าและท้ายคำศัพท์"
        '
        'chk_tooltips_explan
        '
        Me.chk_tooltips_explan.AutoSize = True
        Me.chk_tooltips_explan.Location = New System.Drawing.Point(12, 95)
        Me.chk_tooltips_explan.Name = "chk_tooltips_explan"
        Me.chk_tooltips_explan.TabIndex = 3
        Me.chk_tooltips_explan.Tag = "set_tooltips_explan"
        Me.chk_tooltips_explan.Text = "แสดงความหมายเมื่อชี้คำในคำแปล"
        '
        'chk_load_startup
        '
        Me.chk_load_startup.AutoSize = True
        Me.chk_load_startup.Location = New System.Drawing.Point(12, 120)
        Me.chk_load_startup.Name = "chk_load_startup"
        Me.chk_load_startup.TabIndex = 4
        Me.chk_load_startup.Tag = "set_load_startup"
        Me.chk_load_startup.Text = "เปิดโปรแกรมเมื่อเริ่ม Windows"
        '
        'chk_build_index
        '
        Me.chk_build_index.AutoSize = True
        Me.chk_build_index.Location = New System.Drawing.Point(12, 145)
        Me.chk_build_index.Name = "chk_build_index"
        Me.chk_build_index.TabIndex = 5
        Me.chk_build_index.Tag = "set_build_index"
        Me.chk_build_index.Text = "เตรียมหน้าต่างหลักเมื่อเปิดโปรแกรม"
        '
        'chk_from_move
        '
        Me.chk_from_move.AutoSize = True
        Me.chk_from_move.Location = New System.Drawing.Point(12, 170)
        Me.chk_from_move.Name = "chk_from_move"
        Me.chk_from_move.TabIndex = 6
        Me.chk_from_move.Tag = "set_from_move"
        Me.chk_from_move.Text = "เลื่อนหน้าต่างตามเมาส์"
        '
        'rdo_default_main
        '
        Me.rdo_default_main.AutoSize = True
        Me.rdo_default_main.Location = New System.Drawing.Point(12, 200)
        Me.rdo_default_main.Name = "rdo_default_main"
        Me.rdo_default_main.TabIndex = 7
        Me.rdo_default_main.Text = "แสดงคำแปลในหน้าต่างหลัก"
        '
        'rdo_default_tooltips
        '
        Me.rdo_default_tooltips.AutoSize = True
        Me.rdo_default_tooltips.Location = New System.Drawing.Point(12, 225)
        Me.rdo_default_tooltips.Name = "rdo_default_tooltips"
        Me.rdo_default_tooltips.TabIndex = 8
        Me.rdo_default_tooltips.Text = "แสดงคำแปลในหน้าต่างเล็กข้างเมาส์"
        '
        'btn_save
        '
        Me.btn_save.Location = New System.Drawing.Point(235, 255)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(75, 25)
        Me.btn_save.TabIndex = 9
        Me.btn_save.Text = "บันทึก"
        '
        'frm_config
        '
        Me.AcceptButton = Me.btn_save
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(322, 292)
        Me.Controls.Add(Me.lbl_hotkey_keyboard)
        Me.Controls.Add(Me.cbo_hotkey_keyboard)
        Me.Controls.Add(Me.chk_hotkey_mouse)
        Me.Controls.Add(Me.chk_cut_string)
        Me.Controls.Add(Me.chk_tooltips_explan)
        Me.Controls.Add(Me.chk_load_startup)
        Me.Controls.Add(Me.chk_build_index)
        Me.Controls.Add(Me.chk_from_move)
        Me.Controls.Add(Me.rdo_default_main)
        Me.Controls.Add(Me.rdo_default_tooltips)
        Me.Controls.Add(Me.btn_save)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_config"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ตั้งค่า/ตัวเลือก"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_hotkey_keyboard As System.Windows.Forms.Label
    Friend WithEvents cbo_hotkey_keyboard As System.Windows.Forms.ComboBox
    Friend WithEvents chk_hotkey_mouse As System.Windows.Forms.CheckBox
    Friend WithEvents chk_cut_string As System.Windows.Forms.CheckBox
    Friend WithEvents chk_tooltips_explan As System.Windows.Forms.CheckBox
    Friend WithEvents chk_load_startup As System.Windows.Forms.CheckBox
    Friend WithEvents chk_build_index As System.Windows.Forms.CheckBox
    Friend WithEvents chk_from_move As System.Windows.Forms.CheckBox
    Friend WithEvents rdo_default_main As System.Windows.Forms.RadioButton
    Friend WithEvents rdo_default_tooltips As System.Windows.Forms.RadioButton
    Friend WithEvents btn_save As System.Windows.Forms.Button
End Class
