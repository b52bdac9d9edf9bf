<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dial_eugre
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
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.rb_agree = New System.Windows.Forms.RadioButton()
        Me.rb_nagree = New System.Windows.Forms.RadioButton()
        Me.Lab_desc1 = New System.Windows.Forms.Label()
        Me.ll_eula = New System.Windows.Forms.LinkLabel()
        Me.pan_dock = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Lab_desc2 = New System.Windows.Forms.Label()
        Me.llab_onlines = New System.Windows.Forms.LinkLabel()
        Me.pan_dock.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cancel_Button.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(3, 176)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(76, 28)
        Me.Cancel_Button.TabIndex = 2
        Me.Cancel_Button.Text = "&Cancel"
        '
        'rb_agree
        '
        Me.rb_agree.AutoSize = True
        Me.rb_agree.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rb_agree.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb_agree.Location = New System.Drawing.Point(62, 72)
        Me.rb_agree.Name = "rb_agree"
        Me.rb_agree.Size = New System.Drawing.Size(96, 29)
        Me.rb_agree.TabIndex = 0
        Me.rb_agree.Text = "I agree"
        Me.rb_agree.UseVisualStyleBackColor = True
        '
        'rb_nagree
        '
        Me.rb_nagree.AutoSize = True
        Me.rb_nagree.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rb_nagree.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb_nagree.Location = New System.Drawing.Point(62, 107)
        Me.rb_nagree.Name = "rb_nagree"
        Me.rb_nagree.Size = New System.Drawing.Size(132, 22)
        Me.rb_nagree.TabIndex = 1
        Me.rb_nagree.Text = "I do not agree ..."
        Me.rb_nagree.UseVisualStyleBackColor = True
        '
        'Lab_desc1
        '
        Me.Lab_desc1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lab_desc1.BackColor = System.Drawing.Color.Transparent
        Me.Lab_desc1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_desc1.Location = New System.Drawing.Point(11, 18)
        Me.Lab_desc1.Name = "Lab_desc1"
        Me.Lab_desc1.Size = New System.Drawing.Size(317, 47)
        Me.Lab_desc1.TabIndex = 4
        Me.Lab_desc1.Text = "You agree to use this software at your own risk?"
        '
        'll_eula
        '
        Me.ll_eula.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ll_eula.BackColor = System.Drawing.Color.Transparent
        Me.ll_eula.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ll_eula.LinkColor = System.Drawing.Color.White
        Me.ll_eula.Location = New System.Drawing.Point(3, 103)
        Me.ll_eula.Name = "ll_eula"
        Me.ll_eula.Size = New System.Drawing.Size(76, 47)
        Me.ll_eula.TabIndex = 3
        Me.ll_eula.TabStop = True
        Me.ll_eula.Text = "See the EULA online."
        Me.ll_eula.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        '
        'pan_dock
        '
        Me.pan_dock.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan_dock.BackgroundImage = My.Resources.Resources.bottom_wiz_b2
        Me.pan_dock.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pan_dock.Controls.Add(Me.Cancel_Button)
        Me.pan_dock.Controls.Add(Me.ll_eula)
        Me.pan_dock.Location = New System.Drawing.Point(346, 0)
        Me.pan_dock.Name = "pan_dock"
        Me.pan_dock.Size = New System.Drawing.Size(82, 229)
        Me.pan_dock.TabIndex = 6
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Window
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Lab_desc1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(428, 66)
        Me.Panel1.TabIndex = 5
        '
        'Lab_desc2
        '
        Me.Lab_desc2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_desc2.Location = New System.Drawing.Point(12, 161)
        Me.Lab_desc2.Name = "Lab_desc2"
        Me.Lab_desc2.Size = New System.Drawing.Size(317, 35)
        Me.Lab_desc2.TabIndex = 7
        Me.Lab_desc2.Text = "Before proceeding, you must agree ..."
        '
        'llab_onlines
        '
        Me.llab_onlines.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.llab_onlines.AutoSize = True
        Me.llab_onlines.Cursor = System.Windows.Forms.Cursors.Hand
        Me.llab_onlines.LinkColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.llab_onlines.Location = New System.Drawing.Point(9, 199)
        Me.llab_onlines.Name = "llab_onlines"
        Me.llab_onlines.Size = New System.Drawing.Size(165, 13)
        Me.llab_onlines.TabIndex = 8
        Me.llab_onlines.TabStop = True
        Me.llab_onlines.Text = "Why am I seeing this message?"
        '
        'dial_eugre
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(428, 221)
        Me.ControlBox = False
        Me.Controls.Add(Me.pan_dock)
        Me.Controls.Add(Me.llab_onlines)
        Me.Controls.Add(Me.Lab_desc2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.rb_nagree)
        Me.Controls.Add(Me.rb_agree)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dial_eugre"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Alpha CFG Wizard - EULA notification"
        Me.TopMost = True
        Me.pan_dock.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Public WithEvents rb_agree As System.Windows.Forms.RadioButton
    Public WithEvents rb_nagree As System.Windows.Forms.RadioButton
    Friend WithEvents ll_eula As System.Windows.Forms.LinkLabel
    Friend WithEvents pan_dock As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents Lab_desc2 As System.Windows.Forms.Label
    Public WithEvents Lab_desc1 As System.Windows.Forms.Label
    Friend WithEvents llab_onlines As System.Windows.Forms.LinkLabel

End Class
