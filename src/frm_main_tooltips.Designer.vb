<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_main_tooltips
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_main_tooltips))
        Me.bg_top_left = New System.Windows.Forms.PictureBox
        Me.bg_top_right = New System.Windows.Forms.PictureBox
        Me.bg_bot_left = New System.Windows.Forms.PictureBox
        Me.bg_bot_right = New System.Windows.Forms.PictureBox
        Me.p_main = New System.Windows.Forms.Panel
        Me.rtb_explan = New TALNOTIX.ctr_richtextbox
        CType(Me.bg_top_left, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bg_top_right, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bg_bot_left, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bg_bot_right, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.p_main.SuspendLayout()
        Me.SuspendLayout()
        '
        'bg_top_left
        '
        Me.bg_top_left.BackColor = System.Drawing.Color.Red
        Me.bg_top_left.Image = CType(resources.GetObject("bg_top_left.Image"), System.Drawing.Image)
        Me.bg_top_left.Location = New System.Drawing.Point(340, 0)
        Me.bg_top_left.Name = "bg_top_left"
        Me.bg_top_left.Size = New System.Drawing.Size(329, 169)
        Me.bg_top_left.TabIndex = 1
        Me.bg_top_left.TabStop = False
        '
        'bg_top_right
        '
        Me.bg_top_right.BackColor = System.Drawing.Color.Red
        Me.bg_top_right.Image = CType(resources.GetObject("bg_top_right.Image"), System.Drawing.Image)
        Me.bg_top_right.Location = New System.Drawing.Point(680, 0)
        Me.bg_top_right.Name = "bg_top_right"
        Me.bg_top_right.Size = New System.Drawing.Size(329, 169)
        Me.bg_top_right.TabIndex = 2
        Me.bg_top_right.TabStop = False
        '
        'bg_bot_left
        '
        Me.bg_bot_left.BackColor = System.Drawing.Color.Red
        Me.bg_bot_left.Image = CType(resources.GetObject("bg_bot_left.Image"), System.Drawing.Image)
        Me.bg_bot_left.Location = New System.Drawing.Point(340, 180)
        Me.bg_bot_left.Name = "bg_bot_left"
        Me.bg_bot_left.Size = New System.Drawing.Size(329, 169)
        Me.bg_bot_left.TabIndex = 3
        Me.bg_bot_left.TabStop = False
        '
        'bg_bot_right
        '
        Me.bg_bot_right.BackColor = System.Drawing.Color.Red
        Me.bg_bot_right.Image = CType(resources.GetObject("bg_bot_right.Image"), System.Drawing.Image)
        Me.bg_bot_right.Location = New System.Drawing.Point(680, 180)
        Me.bg_bot_right.Name = "bg_bot_right"
        Me.bg_bot_right.Size = New System.Drawing.Size(329, 169)
        Me.bg_bot_right.TabIndex = 4
        Me.bg_bot_right.TabStop = False
        '
        'p_main
        '
        Me.p_main.BackColor = System.Drawing.Color.White
        Me.p_main.Controls.Add(Me.rtb_explan)
        Me.p_main.Location = New System.Drawing.Point(5, 5)
        Me.p_main.Name = "p_main"
        Me.p_main.Size = New System.Drawing.Size(319, 123)
        Me.p_main.TabIndex = 0
        '
        'rtb_explan
        '
        Me.rtb_explan.BackColor = System.Drawing.Color.White
        Me.rtb_explan.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtb_explan.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtb_explan.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.rtb_explan.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.rtb_explan.Name = "rtb_explan"
        Me.rtb_explan.ReadOnly = True
        Me.rtb_explan.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rtb_explan.TabIndex = 0
        Me.rtb_explan.Text = ""
        '
        'frm_main_tooltips
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Red
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(329, 169)
        Me.ControlBox = False
        Me.Controls.Add(Me.p_main)
        Me.Controls.Add(Me.bg_top_left)
        Me.Controls.Add(Me.bg_top_right)
        Me.Controls.Add(Me.bg_bot_left)
        Me.Controls.Add(Me.bg_bot_right)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_main_tooltips"
        Me.ShowInTaskbar = False
        Me.TopMost = True
        Me.TransparencyKey = System.Drawing.Color.Red
        CType(Me.bg_top_left, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bg_top_right, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bg_bot_left, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bg_bot_right, System.ComponentModel.ISupportInitialize).EndInit()
        Me.p_main.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bg_top_left As System.Windows.Forms.PictureBox
    Friend WithEvents bg_top_right As System.Windows.Forms.PictureBox
    Friend WithEvents bg_bot_left As System.Windows.Forms.PictureBox
    Friend WithEvents bg_bot_right As System.Windows.Forms.PictureBox
    Friend WithEvents p_main As System.Windows.Forms.Panel
    Friend WithEvents rtb_explan As TALNOTIX.ctr_richtextbox
End Class
