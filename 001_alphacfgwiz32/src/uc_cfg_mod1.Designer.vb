Partial Class uc_cfg_mod1
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(uc_cfg_mod1))
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.Lab_desc2 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Lab_desc1 = New System.Windows.Forms.Label()
        Me.Tm_2exec32 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.RichTextBox()
        Me.Ch_alpha = New System.Windows.Forms.CheckBox()
        Me.Lab_switch5 = New System.Windows.Forms.Label()
        Me.Lab_switch4 = New System.Windows.Forms.Label()
        Me.Lab_switch3 = New System.Windows.Forms.Label()
        Me.Lab_switch2 = New System.Windows.Forms.Label()
        Me.Lab_switch1 = New System.Windows.Forms.Label()
        Me.TrackBar = New System.Windows.Forms.TrackBar()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Pan_parent = New System.Windows.Forms.Panel()
        Me.Lb_about = New System.Windows.Forms.Label()
        Me.Lab_step = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.pic_state = New System.Windows.Forms.PictureBox()
        Me.Lab_tittle = New System.Windows.Forms.Label()
        Me.Panel4.SuspendLayout()
        CType(Me.TrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pan_parent.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.pic_state, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox1.DetectUrls = False
        Me.RichTextBox1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBox1.Location = New System.Drawing.Point(107, 135)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ReadOnly = True
        Me.RichTextBox1.ShortcutsEnabled = False
        Me.RichTextBox1.Size = New System.Drawing.Size(203, 64)
        Me.RichTextBox1.TabIndex = 19
        Me.RichTextBox1.TabStop = False
        Me.RichTextBox1.Text = "Security Risk:" & Global.Microsoft.VisualBasic.ChrW(10) & "Performance Impact:" & Global.Microsoft.VisualBasic.ChrW(10) & "User Interactio" & _
            "n Level:"
        Me.RichTextBox1.Visible = False
        '
        'Lab_desc2
        '
        Me.Lab_desc2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lab_desc2.Location = New System.Drawing.Point(95, 248)
        Me.Lab_desc2.Name = "Lab_desc2"
        Me.Lab_desc2.Size = New System.Drawing.Size(406, 73)
        Me.Lab_desc2.TabIndex = 18
        Me.Lab_desc2.Text = "Click 'Next' to continue, or 'Finish'  to apply configuration settings and start " & _
            "this tool."
        Me.Lab_desc2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'CheckBox1
        '
        Me.CheckBox1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(75, Byte), Integer))
        Me.CheckBox1.Location = New System.Drawing.Point(364, 141)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(103, 24)
        Me.CheckBox1.TabIndex = 17
        Me.CheckBox1.Text = "DISABLE"
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.CheckBox1.Visible = False
        '
        'Lab_desc1
        '
        Me.Lab_desc1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lab_desc1.Location = New System.Drawing.Point(95, 53)
        Me.Lab_desc1.Name = "Lab_desc1"
        Me.Lab_desc1.Size = New System.Drawing.Size(406, 58)
        Me.Lab_desc1.TabIndex = 15
        Me.Lab_desc1.Text = "Pristine(r) Alpha Cfg Wizard is a specialized tool for configuring your system fo" & _
            "r improved performance. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Select the right o" & _
            "ption for you."
        '
        'Tm_2exec32
        '
        Me.Tm_2exec32.Interval = 50
        '
        'Panel4
        '
        Me.Panel4.BackgroundImage = My.Resources.Resources.mainpanel_wiz_dblue
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.Ch_alpha)
        Me.Panel4.Controls.Add(Me.Lab_switch5)
        Me.Panel4.Controls.Add(Me.Lab_switch4)
        Me.Panel4.Controls.Add(Me.Lab_switch3)
        Me.Panel4.Controls.Add(Me.Lab_switch2)
        Me.Panel4.Controls.Add(Me.Lab_switch1)
        Me.Panel4.Controls.Add(Me.TrackBar)
        Me.Panel4.Location = New System.Drawing.Point(103, 109)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(398, 176)
        Me.Panel4.TabIndex = 22
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label2.DetectUrls = False
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(260, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.ReadOnly = True
        Me.Label2.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.Label2.ShortcutsEnabled = False
        Me.Label2.ShowSelectionMargin = True
        Me.Label2.Size = New System.Drawing.Size(134, 130)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Loading ..."
        '
        'Ch_alpha
        '
        Me.Ch_alpha.BackColor = System.Drawing.Color.Transparent
        Me.Ch_alpha.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Ch_alpha.ForeColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(22, Byte), Integer), CType(CType(22, Byte), Integer))
        Me.Ch_alpha.Location = New System.Drawing.Point(261, 139)
        Me.Ch_alpha.Name = "Ch_alpha"
        Me.Ch_alpha.Size = New System.Drawing.Size(134, 34)
        Me.Ch_alpha.TabIndex = 11
        Me.Ch_alpha.Text = "Enable Experimental engines"
        Me.Ch_alpha.UseVisualStyleBackColor = False
        '
        'Lab_switch5
        '
        Me.Lab_switch5.AutoSize = True
        Me.Lab_switch5.BackColor = System.Drawing.Color.Transparent
        Me.Lab_switch5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lab_switch5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_switch5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.Lab_switch5.Location = New System.Drawing.Point(50, 35)
        Me.Lab_switch5.Name = "Lab_switch5"
        Me.Lab_switch5.Size = New System.Drawing.Size(92, 12)
        Me.Lab_switch5.TabIndex = 8
        Me.Lab_switch5.Text = "ALPHA Performance"
        '
        'Lab_switch4
        '
        Me.Lab_switch4.AutoSize = True
        Me.Lab_switch4.BackColor = System.Drawing.Color.Transparent
        Me.Lab_switch4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lab_switch4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_switch4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(16, Byte), Integer))
        Me.Lab_switch4.Location = New System.Drawing.Point(50, 58)
        Me.Lab_switch4.Name = "Lab_switch4"
        Me.Lab_switch4.Size = New System.Drawing.Size(79, 12)
        Me.Lab_switch4.TabIndex = 7
        Me.Lab_switch4.Text = "Best Performance"
        '
        'Lab_switch3
        '
        Me.Lab_switch3.AutoSize = True
        Me.Lab_switch3.BackColor = System.Drawing.Color.Transparent
        Me.Lab_switch3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lab_switch3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_switch3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.Lab_switch3.Location = New System.Drawing.Point(50, 81)
        Me.Lab_switch3.Name = "Lab_switch3"
        Me.Lab_switch3.Size = New System.Drawing.Size(69, 12)
        Me.Lab_switch3.TabIndex = 6
        Me.Lab_switch3.Text = "Minimal Impact"
        '
        'Lab_switch2
        '
        Me.Lab_switch2.AutoSize = True
        Me.Lab_switch2.BackColor = System.Drawing.Color.Transparent
        Me.Lab_switch2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lab_switch2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_switch2.ForeColor = System.Drawing.Color.Black
        Me.Lab_switch2.Location = New System.Drawing.Point(50, 104)
        Me.Lab_switch2.Name = "Lab_switch2"
        Me.Lab_switch2.Size = New System.Drawing.Size(38, 12)
        Me.Lab_switch2.TabIndex = 5
        Me.Lab_switch2.Text = "Custom"
        '
        'Lab_switch1
        '
        Me.Lab_switch1.AutoSize = True
        Me.Lab_switch1.BackColor = System.Drawing.Color.Transparent
        Me.Lab_switch1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lab_switch1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_switch1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(33, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.Lab_switch1.Location = New System.Drawing.Point(50, 127)
        Me.Lab_switch1.Name = "Lab_switch1"
        Me.Lab_switch1.Size = New System.Drawing.Size(93, 12)
        Me.Lab_switch1.TabIndex = 4
        Me.Lab_switch1.Text = "Restore configuration"
        '
        'TrackBar
        '
        Me.TrackBar.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TrackBar.LargeChange = 1
        Me.TrackBar.Location = New System.Drawing.Point(18, 27)
        Me.TrackBar.Maximum = 4
        Me.TrackBar.Name = "TrackBar"
        Me.TrackBar.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar.Size = New System.Drawing.Size(45, 120)
        Me.TrackBar.TabIndex = 3
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackgroundImage = My.Resources.Resources.bottom_wiz2
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.Button3)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Location = New System.Drawing.Point(28, 341)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(482, 40)
        Me.Panel2.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.Location = New System.Drawing.Point(3, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 12)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "(c) Jordan Blake"
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.Location = New System.Drawing.Point(236, 9)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "&Cancel"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Enabled = False
        Me.Button2.Location = New System.Drawing.Point(317, 9)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Next >"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Enabled = False
        Me.Button1.Location = New System.Drawing.Point(398, 9)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Finish >"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackgroundImage = My.Resources.Resources.left_wiz_img2
        Me.Panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel3.Controls.Add(Me.PictureBox2)
        Me.Panel3.Controls.Add(Me.Pan_parent)
        Me.Panel3.Controls.Add(Me.Lab_step)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(74, 381)
        Me.Panel3.TabIndex = 12
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.BackgroundImage = My.Resources.Resources.cfglogo_ppi2
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Location = New System.Drawing.Point(1, 219)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(70, 66)
        Me.PictureBox2.TabIndex = 3
        Me.PictureBox2.TabStop = False
        '
        'Pan_parent
        '
        Me.Pan_parent.BackColor = System.Drawing.Color.Transparent
        Me.Pan_parent.Controls.Add(Me.Lb_about)
        Me.Pan_parent.Location = New System.Drawing.Point(4, 322)
        Me.Pan_parent.Name = "Pan_parent"
        Me.Pan_parent.Size = New System.Drawing.Size(70, 18)
        Me.Pan_parent.TabIndex = 20
        '
        'Lb_about
        '
        Me.Lb_about.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lb_about.AutoSize = True
        Me.Lb_about.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Lb_about.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lb_about.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lb_about.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lb_about.Location = New System.Drawing.Point(24, 0)
        Me.Lb_about.Name = "Lb_about"
        Me.Lb_about.Size = New System.Drawing.Size(37, 15)
        Me.Lb_about.TabIndex = 12
        Me.Lb_about.Text = "About"
        '
        'Lab_step
        '
        Me.Lab_step.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lab_step.AutoSize = True
        Me.Lab_step.BackColor = System.Drawing.Color.Transparent
        Me.Lab_step.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lab_step.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_step.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Lab_step.Location = New System.Drawing.Point(3, 9)
        Me.Lab_step.Name = "Lab_step"
        Me.Lab_step.Size = New System.Drawing.Size(50, 12)
        Me.Lab_step.TabIndex = 18
        Me.Lab_step.Text = "Step  1/2"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.pic_state)
        Me.Panel1.Controls.Add(Me.Lab_tittle)
        Me.Panel1.Location = New System.Drawing.Point(74, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(436, 38)
        Me.Panel1.TabIndex = 10
        '
        'pic_state
        '
        Me.pic_state.BackColor = System.Drawing.Color.Transparent
        Me.pic_state.BackgroundImage = My.Resources.Resources.checked_icon
        Me.pic_state.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pic_state.Location = New System.Drawing.Point(388, 9)
        Me.pic_state.Name = "pic_state"
        Me.pic_state.Size = New System.Drawing.Size(19, 19)
        Me.pic_state.TabIndex = 1
        Me.pic_state.TabStop = False
        Me.pic_state.Visible = False
        '
        'Lab_tittle
        '
        Me.Lab_tittle.BackColor = System.Drawing.Color.Transparent
        Me.Lab_tittle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_tittle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(18, Byte), Integer), CType(CType(18, Byte), Integer))
        Me.Lab_tittle.Location = New System.Drawing.Point(21, 9)
        Me.Lab_tittle.Name = "Lab_tittle"
        Me.Lab_tittle.Size = New System.Drawing.Size(361, 29)
        Me.Lab_tittle.TabIndex = 14
        Me.Lab_tittle.Text = "Welcome to Alpha Cfg Wizard"
        '
        'uc_cfg_mod1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Lab_desc2)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Lab_desc1)
        Me.Name = "uc_cfg_mod1"
        Me.Size = New System.Drawing.Size(513, 381)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.TrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pan_parent.ResumeLayout(False)
        Me.Pan_parent.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.pic_state, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents Lab_step As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Lab_desc2 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Lab_tittle As System.Windows.Forms.Label
    Friend WithEvents Lab_desc1 As System.Windows.Forms.Label
End Class
