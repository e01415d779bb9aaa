<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents lla_trans As System.Windows.Forms.LinkLabel
    Friend WithEvents rtb_explan As TALNOTIX.ctr_richtextbox
    Friend WithEvents txt_keyword As System.Windows.Forms.TextBox
    Friend WithEvents llb_dictionary As System.Windows.Forms.LinkLabel
    Friend WithEvents bg_box_small As System.Windows.Forms.PictureBox
    Friend WithEvents p_history As System.Windows.Forms.Panel
    Friend WithEvents lib_history As System.Windows.Forms.ListBox
    Friend WithEvents pbx_history As System.Windows.Forms.PictureBox
    Friend WithEvents lab_vocab_all As System.Windows.Forms.LinkLabel
    Friend WithEvents px_hiden As System.Windows.Forms.PictureBox
    Friend WithEvents wb_advertisment As System.Windows.Forms.WebBrowser
    Friend WithEvents llb_translator As System.Windows.Forms.LinkLabel
    Friend WithEvents px_setting As System.Windows.Forms.PictureBox
    Friend WithEvents px_about As System.Windows.Forms.PictureBox
    Friend WithEvents tooltip_main As System.Windows.Forms.ToolTip
    Friend WithEvents llb_dictionary2 As System.Windows.Forms.LinkLabel
    Friend WithEvents lbx_similar_vocap As System.Windows.Forms.ListBox
    Friend WithEvents pb_speech As System.Windows.Forms.PictureBox
    Friend WithEvents bg_full As System.Windows.Forms.PictureBox
    Friend WithEvents bg_normal As System.Windows.Forms.PictureBox
    Friend WithEvents px_468x60_banner As System.Windows.Forms.PictureBox
    Friend WithEvents wb_stats As System.Windows.Forms.WebBrowser
    Friend WithEvents px_donation As System.Windows.Forms.PictureBox
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_main))
        Me.lbl_bar = New System.Windows.Forms.Label
        Me.pin_in = New System.Windows.Forms.PictureBox
        Me.re_max = New System.Windows.Forms.PictureBox
        Me.re_min = New System.Windows.Forms.PictureBox
        Me.pin_out = New System.Windows.Forms.PictureBox
        Me.lla_trans = New System.Windows.Forms.LinkLabel
        Me.txt_keyword = New System.Windows.Forms.TextBox
        Me.llb_dictionary = New System.Windows.Forms.LinkLabel
        Me.bg_box_small = New System.Windows.Forms.PictureBox
        Me.bg_normal = New System.Windows.Forms.PictureBox
        Me.lbx_similar_vocap = New System.Windows.Forms.ListBox
        Me.p_history = New System.Windows.Forms.Panel
        Me.lib_history = New System.Windows.Forms.ListBox
        Me.pbx_history = New System.Windows.Forms.PictureBox
        Me.lab_vocab_all = New System.Windows.Forms.LinkLabel
        Me.px_hiden = New System.Windows.Forms.PictureBox
        Me.wb_advertisment = New System.Windows.Forms.WebBrowser
        Me.llb_translator = New System.Windows.Forms.LinkLabel
        Me.px_setting = New System.Windows.Forms.PictureBox
        Me.px_about = New System.Windows.Forms.PictureBox
        Me.tooltip_main = New System.Windows.Forms.ToolTip(Me.components)
        Me.llb_dictionary2 = New System.Windows.Forms.LinkLabel
        Me.pb_speech = New System.Windows.Forms.PictureBox
        Me.px_468x60_banner = New System.Windows.Forms.PictureBox
        Me.px_donation = New System.Windows.Forms.PictureBox
        Me.bg_full = New System.Windows.Forms.PictureBox
        Me.wb_stats = New System.Windows.Forms.WebBrowser
        Me.rtb_explan = New TALNOTIX.ctr_richtextbox
        CType(Me.pin_in, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.re_max, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.re_min, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pin_out, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bg_box_small, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bg_normal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.p_history.SuspendLayout()
        CType(Me.pbx_history, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.px_hiden, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.px_setting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.px_about, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_speech, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.px_468x60_banner, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.px_donation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bg_full, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl_bar
        '
        Me.lbl_bar.BackColor = System.Drawing.Color.White
        Me.lbl_bar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_bar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_bar.ForeColor = System.Drawing.Color.White
        Me.lbl_bar.Image = CType(resources.GetObject("lbl_bar.Image"), System.Drawing.Image)
        Me.lbl_bar.Location = New System.Drawing.Point(1, 39)
        Me.lbl_bar.Name = "lbl_bar"
        Me.lbl_bar.Size = New System.Drawing.Size(24, 411)
        Me.lbl_bar.TabIndex = 1
        Me.lbl_bar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tooltip_main.SetToolTip(Me.lbl_bar, "เลื่อน")
        '
        'pin_in
        '
        Me.pin_in.BackColor = System.Drawing.Color.FromArgb(CType(CType(6, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.pin_in.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pin_in.Image = CType(resources.GetObject("pin_in.Image"), System.Drawing.Image)
        Me.pin_in.Location = New System.Drawing.Point(5, 5)
        Me.pin_in.Name = "pin_in"
        Me.pin_in.Size = New System.Drawing.Size(14, 14)
        Me.pin_in.TabIndex = 2
        Me.pin_in.TabStop = False
        Me.tooltip_main.SetToolTip(Me.pin_in, "เปลี่ยนเลื่อนหน้าต่างตามเมาท์")
        '
        're_max
        '
        Me.re_max.BackColor = System.Drawing.Color.FromArgb(CType(CType(6, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.re_max.Cursor = System.Windows.Forms.Cursors.Hand
        Me.re_max.Image = CType(resources.GetObject("re_max.Image"), System.Drawing.Image)
        Me.re_max.Location = New System.Drawing.Point(6, 468)
        Me.re_max.Name = "re_max"
        Me.re_max.Size = New System.Drawing.Size(14, 24)
        Me.re_max.TabIndex = 4
        Me.re_max.TabStop = False
        Me.tooltip_main.SetToolTip(Me.re_max, "ขยาย")
        '
        're_min
        '
        Me.re_min.BackColor = System.Drawing.Color.FromArgb(CType(CType(6, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.re_min.Cursor = System.Windows.Forms.Cursors.Hand
        Me.re_min.Image = CType(resources.GetObject("re_min.Image"), System.Drawing.Image)
        Me.re_min.Location = New System.Drawing.Point(6, 468)
        Me.re_min.Name = "re_min"
        Me.re_min.Size = New System.Drawing.Size(14, 24)
        Me.re_min.TabIndex = 5
        Me.re_min.TabStop = False
        Me.tooltip_main.SetToolTip(Me.re_min, "ย่อ")
        '
        'pin_out
        '
        Me.pin_out.BackColor = System.Drawing.Color.FromArgb(CType(CType(6, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.pin_out.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pin_out.Image = CType(resources.GetObject("pin_out.Image"), System.Drawing.Image)
        Me.pin_out.Location = New System.Drawing.Point(5, 5)
        Me.pin_out.Name = "pin_out"
        Me.pin_out.Size = New System.Drawing.Size(14, 14)
        Me.pin_out.TabIndex = 6
        Me.pin_out.TabStop = False
        Me.tooltip_main.SetToolTip(Me.pin_out, "เปลี่ยนเป็นตำแหน่งคงที่")
        '
        'lla_trans
        '
        Me.lla_trans.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lla_trans.BackColor = System.Drawing.Color.White
        Me.lla_trans.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lla_trans.DisabledLinkColor = System.Drawing.Color.Silver
        Me.lla_trans.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lla_trans.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lla_trans.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lla_trans.Location = New System.Drawing.Point(347, 26)
        Me.lla_trans.Name = "lla_trans"
        Me.lla_trans.Padding = New System.Windows.Forms.Padding(3)
        Me.lla_trans.Size = New System.Drawing.Size(47, 28)
        Me.lla_trans.TabIndex = 13
        Me.lla_trans.TabStop = True
        Me.lla_trans.Text = "แปล"
        Me.tooltip_main.SetToolTip(Me.lla_trans, "แปล , กด Enter")
        '
        'txt_keyword
        '
        Me.txt_keyword.BackColor = System.Drawing.Color.White
        Me.txt_keyword.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_keyword.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txt_keyword.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txt_keyword.Location = New System.Drawing.Point(36, 31)
        Me.txt_keyword.MaxLength = 255
        Me.txt_keyword.Name = "txt_keyword"
        Me.txt_keyword.Size = New System.Drawing.Size(260, 21)
        Me.txt_keyword.TabIndex = 1
        Me.tooltip_main.SetToolTip(Me.txt_keyword, "คำศัพท์")
        '
        'llb_dictionary
        '
        Me.llb_dictionary.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.llb_dictionary.BackColor = System.Drawing.Color.White
        Me.llb_dictionary.Cursor = System.Windows.Forms.Cursors.Hand
        Me.llb_dictionary.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.llb_dictionary.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.llb_dictionary.LinkColor = System.Drawing.Color.Navy
        Me.llb_dictionary.Location = New System.Drawing.Point(31, 477)
        Me.llb_dictionary.Name = "llb_dictionary"
        Me.llb_dictionary.Size = New System.Drawing.Size(106, 14)
        Me.llb_dictionary.TabIndex = 16
        Me.llb_dictionary.TabStop = True
        Me.llb_dictionary.Text = "พจนานุกรม ไทย-ไทย"
        Me.tooltip_main.SetToolTip(Me.llb_dictionary, "พจนานุกรม ไทย - ไทย ราชบัณฑิตยสถาน")
        '
        'bg_box_small
        '
        Me.bg_box_small.BackColor = System.Drawing.Color.Red
        Me.bg_box_small.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bg_box_small.ErrorImage = Nothing
        Me.bg_box_small.Image = CType(resources.GetObject("bg_box_small.Image"), System.Drawing.Image)
        Me.bg_box_small.InitialImage = Nothing
        Me.bg_box_small.Location = New System.Drawing.Point(535, 0)
        Me.bg_box_small.Name = "bg_box_small"
        Me.bg_box_small.Size = New System.Drawing.Size(28, 500)
        Me.bg_box_small.TabIndex = 19
        Me.bg_box_small.TabStop = False
        '
        'bg_normal
        '
        Me.bg_normal.BackColor = System.Drawing.Color.Red
        Me.bg_normal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bg_normal.ErrorImage = Nothing
        Me.bg_normal.Image = CType(resources.GetObject("bg_normal.Image"), System.Drawing.Image)
        Me.bg_normal.InitialImage = Nothing
        Me.bg_normal.Location = New System.Drawing.Point(571, 0)
        Me.bg_normal.Name = "bg_normal"
        Me.bg_normal.Size = New System.Drawing.Size(508, 500)
        Me.bg_normal.TabIndex = 20
        Me.bg_normal.TabStop = False
        '
        'lbx_similar_vocap
        '
        Me.lbx_similar_vocap.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbx_similar_vocap.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbx_similar_vocap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lbx_similar_vocap.ForeColor = System.Drawing.Color.Black
        Me.lbx_similar_vocap.FormattingEnabled = True
        Me.lbx_similar_vocap.Location = New System.Drawing.Point(358, 86)
        Me.lbx_similar_vocap.Name = "lbx_similar_vocap"
        Me.lbx_similar_vocap.Size = New System.Drawing.Size(138, 312)
        Me.lbx_similar_vocap.TabIndex = 22
        '
        'p_history
        '
        Me.p_history.BackgroundImage = CType(resources.GetObject("p_history.BackgroundImage"), System.Drawing.Image)
        Me.p_history.Controls.Add(Me.lib_history)
        Me.p_history.Location = New System.Drawing.Point(31, 59)
        Me.p_history.Name = "p_history"
        Me.p_history.Size = New System.Drawing.Size(315, 154)
        Me.p_history.TabIndex = 25
        Me.p_history.Visible = False
        '
        'lib_history
        '
        Me.lib_history.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lib_history.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lib_history.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lib_history.ForeColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.lib_history.FormattingEnabled = True
        Me.lib_history.ItemHeight = 16
        Me.lib_history.Location = New System.Drawing.Point(4, 5)
        Me.lib_history.Name = "lib_history"
        Me.lib_history.Size = New System.Drawing.Size(308, 144)
        Me.lib_history.TabIndex = 23
        '
        'pbx_history
        '
        Me.pbx_history.BackColor = System.Drawing.Color.White
        Me.pbx_history.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbx_history.ErrorImage = CType(resources.GetObject("pbx_history.ErrorImage"), System.Drawing.Image)
        Me.pbx_history.Image = CType(resources.GetObject("pbx_history.Image"), System.Drawing.Image)
        Me.pbx_history.InitialImage = CType(resources.GetObject("pbx_history.InitialImage"), System.Drawing.Image)
        Me.pbx_history.Location = New System.Drawing.Point(325, 33)
        Me.pbx_history.Name = "pbx_history"
        Me.pbx_history.Size = New System.Drawing.Size(17, 17)
        Me.pbx_history.TabIndex = 26
        Me.pbx_history.TabStop = False
        Me.tooltip_main.SetToolTip(Me.pbx_history, "คำศัพท์ก่อนหน้านี้")
        '
        'lab_vocab_all
        '
        Me.lab_vocab_all.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lab_vocab_all.BackColor = System.Drawing.Color.White
        Me.lab_vocab_all.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lab_vocab_all.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lab_vocab_all.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lab_vocab_all.LinkColor = System.Drawing.Color.Silver
        Me.lab_vocab_all.Location = New System.Drawing.Point(467, 65)
        Me.lab_vocab_all.Name = "lab_vocab_all"
        Me.lab_vocab_all.Size = New System.Drawing.Size(33, 12)
        Me.lab_vocab_all.TabIndex = 63
        Me.lab_vocab_all.TabStop = True
        Me.lab_vocab_all.Text = "ทั้งหมด"
        Me.tooltip_main.SetToolTip(Me.lab_vocab_all, "ดูคำศัพท์ใกล้เคียงทั้งหมด")
        '
        'px_hiden
        '
        Me.px_hiden.BackColor = System.Drawing.Color.White
        Me.px_hiden.Cursor = System.Windows.Forms.Cursors.Hand
        Me.px_hiden.ErrorImage = CType(resources.GetObject("px_hiden.ErrorImage"), System.Drawing.Image)
        Me.px_hiden.Image = CType(resources.GetObject("px_hiden.Image"), System.Drawing.Image)
        Me.px_hiden.InitialImage = CType(resources.GetObject("px_hiden.InitialImage"), System.Drawing.Image)
        Me.px_hiden.Location = New System.Drawing.Point(487, 9)
        Me.px_hiden.Name = "px_hiden"
        Me.px_hiden.Size = New System.Drawing.Size(11, 11)
        Me.px_hiden.TabIndex = 65
        Me.px_hiden.TabStop = False
        Me.tooltip_main.SetToolTip(Me.px_hiden, "ซ่อนโปรแกรม")
        '
        'wb_advertisment
        '
        Me.wb_advertisment.Location = New System.Drawing.Point(32, 411)
        Me.wb_advertisment.Margin = New System.Windows.Forms.Padding(0)
        Me.wb_advertisment.MaximumSize = New System.Drawing.Size(468, 60)
        Me.wb_advertisment.MinimumSize = New System.Drawing.Size(468, 60)
        Me.wb_advertisment.Name = "wb_advertisment"
        Me.wb_advertisment.ScrollBarsEnabled = False
        Me.wb_advertisment.Size = New System.Drawing.Size(468, 60)
        Me.wb_advertisment.TabIndex = 66
        Me.wb_advertisment.Visible = False
        '
        'llb_translator
        '
        Me.llb_translator.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.llb_translator.BackColor = System.Drawing.Color.White
        Me.llb_translator.Cursor = System.Windows.Forms.Cursors.Hand
        Me.llb_translator.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.llb_translator.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.llb_translator.LinkColor = System.Drawing.Color.Navy
        Me.llb_translator.Location = New System.Drawing.Point(265, 477)
        Me.llb_translator.Name = "llb_translator"
        Me.llb_translator.Size = New System.Drawing.Size(175, 15)
        Me.llb_translator.TabIndex = 67
        Me.llb_translator.TabStop = True
        Me.llb_translator.Text = "แปลภาษา แปลประโยค อังกฤษ-ไทย"
        Me.tooltip_main.SetToolTip(Me.llb_translator, "แปลภาษา แปลประโยค อังกฤษ-ไทย")
        '
        'px_setting
        '
        Me.px_setting.BackColor = System.Drawing.Color.White
        Me.px_setting.Cursor = System.Windows.Forms.Cursors.Hand
        Me.px_setting.ErrorImage = CType(resources.GetObject("px_setting.ErrorImage"), System.Drawing.Image)
        Me.px_setting.Image = CType(resources.GetObject("px_setting.Image"), System.Drawing.Image)
        Me.px_setting.InitialImage = CType(resources.GetObject("px_setting.InitialImage"), System.Drawing.Image)
        Me.px_setting.Location = New System.Drawing.Point(469, 479)
        Me.px_setting.Name = "px_setting"
        Me.px_setting.Size = New System.Drawing.Size(13, 13)
        Me.px_setting.TabIndex = 68
        Me.px_setting.TabStop = False
        Me.tooltip_main.SetToolTip(Me.px_setting, "ตั้งค่า")
        '
        'px_about
        '
        Me.px_about.BackColor = System.Drawing.Color.White
        Me.px_about.Cursor = System.Windows.Forms.Cursors.Hand
        Me.px_about.ErrorImage = CType(resources.GetObject("px_about.ErrorImage"), System.Drawing.Image)
        Me.px_about.Image = CType(resources.GetObject("px_about.Image"), System.Drawing.Image)
        Me.px_about.InitialImage = CType(resources.GetObject("px_about.InitialImage"), System.Drawing.Image)
        Me.px_about.Location = New System.Drawing.Point(488, 479)
        Me.px_about.Name = "px_about"
        Me.px_about.Size = New System.Drawing.Size(13, 13)
        Me.px_about.TabIndex = 69
        Me.px_about.TabStop = False
        Me.tooltip_main.SetToolTip(Me.px_about, "เกี่ยวกับ ไฮไลต์ดิกชันนารี")
        '
        'llb_dictionary2
        '
        Me.llb_dictionary2.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.llb_dictionary2.BackColor = System.Drawing.Color.White
        Me.llb_dictionary2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.llb_dictionary2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.llb_dictionary2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.llb_dictionary2.LinkColor = System.Drawing.Color.Navy
        Me.llb_dictionary2.Location = New System.Drawing.Point(142, 477)
        Me.llb_dictionary2.Name = "llb_dictionary2"
        Me.llb_dictionary2.Size = New System.Drawing.Size(119, 13)
        Me.llb_dictionary2.TabIndex = 70
        Me.llb_dictionary2.TabStop = True
        Me.llb_dictionary2.Text = "พจนานุกรม อังกฤษ-ไทย"
        Me.tooltip_main.SetToolTip(Me.llb_dictionary2, "พจนานุกรม อังกฤษ-ไทย")
        '
        'pb_speech
        '
        Me.pb_speech.BackColor = System.Drawing.Color.White
        Me.pb_speech.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pb_speech.ErrorImage = CType(resources.GetObject("pb_speech.ErrorImage"), System.Drawing.Image)
        Me.pb_speech.Image = CType(resources.GetObject("pb_speech.Image"), System.Drawing.Image)
        Me.pb_speech.InitialImage = CType(resources.GetObject("pb_speech.InitialImage"), System.Drawing.Image)
        Me.pb_speech.Location = New System.Drawing.Point(303, 33)
        Me.pb_speech.Name = "pb_speech"
        Me.pb_speech.Size = New System.Drawing.Size(17, 17)
        Me.pb_speech.TabIndex = 71
        Me.pb_speech.TabStop = False
        Me.tooltip_main.SetToolTip(Me.pb_speech, "อ่านออกเสียง")
        '
        'px_468x60_banner
        '
        Me.px_468x60_banner.BackColor = System.Drawing.Color.White
        Me.px_468x60_banner.Cursor = System.Windows.Forms.Cursors.Hand
        Me.px_468x60_banner.ErrorImage = CType(resources.GetObject("px_468x60_banner.ErrorImage"), System.Drawing.Image)
        Me.px_468x60_banner.Image = CType(resources.GetObject("px_468x60_banner.Image"), System.Drawing.Image)
        Me.px_468x60_banner.InitialImage = CType(resources.GetObject("px_468x60_banner.InitialImage"), System.Drawing.Image)
        Me.px_468x60_banner.Location = New System.Drawing.Point(32, 411)
        Me.px_468x60_banner.Name = "px_468x60_banner"
        Me.px_468x60_banner.Size = New System.Drawing.Size(468, 60)
        Me.px_468x60_banner.TabIndex = 74
        Me.px_468x60_banner.TabStop = False
        Me.tooltip_main.SetToolTip(Me.px_468x60_banner, "พจนานุกรม ไทย - ไทย ,  อังกฤษ-ไทย ,แปลภาษา แปลประโยค ")
        Me.px_468x60_banner.Visible = False
        '
        'px_donation
        '
        Me.px_donation.BackColor = System.Drawing.Color.White
        Me.px_donation.Cursor = System.Windows.Forms.Cursors.Hand
        Me.px_donation.ErrorImage = CType(resources.GetObject("px_donation.ErrorImage"), System.Drawing.Image)
        Me.px_donation.Image = CType(resources.GetObject("px_donation.Image"), System.Drawing.Image)
        Me.px_donation.InitialImage = CType(resources.GetObject("px_donation.InitialImage"), System.Drawing.Image)
        Me.px_donation.Location = New System.Drawing.Point(450, 479)
        Me.px_donation.Name = "px_donation"
        Me.px_donation.Size = New System.Drawing.Size(13, 13)
        Me.px_donation.TabIndex = 76
        Me.px_donation.TabStop = False
        Me.tooltip_main.SetToolTip(Me.px_donation, "บริจาค/สนับสนุน")
        '
        'bg_full
        '
        Me.bg_full.BackColor = System.Drawing.Color.Red
        Me.bg_full.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bg_full.ErrorImage = Nothing
        Me.bg_full.Image = CType(resources.GetObject("bg_full.Image"), System.Drawing.Image)
        Me.bg_full.InitialImage = Nothing
        Me.bg_full.Location = New System.Drawing.Point(689, 0)
        Me.bg_full.Name = "bg_full"
        Me.bg_full.Size = New System.Drawing.Size(508, 500)
        Me.bg_full.TabIndex = 72
        Me.bg_full.TabStop = False
        '
        'wb_stats
        '
        Me.wb_stats.Location = New System.Drawing.Point(487, 439)
        Me.wb_stats.Name = "wb_stats"
        Me.wb_stats.ScrollBarsEnabled = False
        Me.wb_stats.Size = New System.Drawing.Size(13, 11)
        Me.wb_stats.TabIndex = 75
        '
        'rtb_explan
        '
        Me.rtb_explan.BackColor = System.Drawing.Color.White
        Me.rtb_explan.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtb_explan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rtb_explan.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.rtb_explan.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.rtb_explan.Location = New System.Drawing.Point(34, 84)
        Me.rtb_explan.Name = "rtb_explan"
        Me.rtb_explan.ReadOnly = True
        Me.rtb_explan.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rtb_explan.Size = New System.Drawing.Size(309, 311)
        Me.rtb_explan.TabIndex = 7
        Me.rtb_explan.Text = ""
        '
        'frm_main
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Red
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(508, 500)
        Me.ControlBox = False
        Me.Controls.Add(Me.wb_advertisment)
        Me.Controls.Add(Me.px_donation)
        Me.Controls.Add(Me.bg_full)
        Me.Controls.Add(Me.pb_speech)
        Me.Controls.Add(Me.llb_dictionary2)
        Me.Controls.Add(Me.px_about)
        Me.Controls.Add(Me.px_setting)
        Me.Controls.Add(Me.lla_trans)
        Me.Controls.Add(Me.llb_translator)
        Me.Controls.Add(Me.px_hiden)
        Me.Controls.Add(Me.lab_vocab_all)
        Me.Controls.Add(Me.pbx_history)
        Me.Controls.Add(Me.p_history)
        Me.Controls.Add(Me.lbx_similar_vocap)
        Me.Controls.Add(Me.bg_normal)
        Me.Controls.Add(Me.bg_box_small)
        Me.Controls.Add(Me.llb_dictionary)
        Me.Controls.Add(Me.txt_keyword)
        Me.Controls.Add(Me.rtb_explan)
        Me.Controls.Add(Me.lbl_bar)
        Me.Controls.Add(Me.pin_out)
        Me.Controls.Add(Me.pin_in)
        Me.Controls.Add(Me.re_max)
        Me.Controls.Add(Me.re_min)
        Me.Controls.Add(Me.px_468x60_banner)
        Me.Controls.Add(Me.wb_stats)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_main"
        Me.ShowInTaskbar = False
        Me.TopMost = True
        Me.TransparencyKey = System.Drawing.Color.Red
        CType(Me.pin_in, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.re_max, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.re_min, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pin_out, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bg_box_small, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bg_normal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.p_history.ResumeLayout(False)
        CType(Me.pbx_history, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.px_hiden, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.px_setting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.px_about, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_speech, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.px_468x60_banner, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.px_donation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bg_full, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_bar As System.Windows.Forms.Label
    Friend WithEvents pin_in As System.Windows.Forms.PictureBox
    Friend WithEvents re_max As System.Windows.Forms.PictureBox
    Friend WithEvents re_min As System.Windows.Forms.PictureBox
    Friend WithEvents pin_out As System.Windows.Forms.PictureBox
End Class
