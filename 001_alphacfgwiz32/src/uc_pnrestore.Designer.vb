<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uc_pnrestore
Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(uc_pnrestore))
        Me.rb_1_o = New System.Windows.Forms.RadioButton()
        Me.rb_2_oc = New System.Windows.Forms.RadioButton()
        Me.tb_ckey = New System.Windows.Forms.TextBox()
        Me.Lab_cdesc2 = New System.Windows.Forms.Label()
        Me.lab_cdesc1 = New System.Windows.Forms.Label()
        Me.Lab_ex = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'rb_1_o
        '
        Me.rb_1_o.AutoSize = True
        Me.rb_1_o.BackColor = System.Drawing.Color.Transparent
        Me.rb_1_o.Checked = True
        Me.rb_1_o.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rb_1_o.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb_1_o.ForeColor = System.Drawing.Color.Black
        Me.rb_1_o.Location = New System.Drawing.Point(31, 28)
        Me.rb_1_o.Name = "rb_1_o"
        Me.rb_1_o.Size = New System.Drawing.Size(234, 20)
        Me.rb_1_o.TabIndex = 0
        Me.rb_1_o.TabStop = True
        Me.rb_1_o.Text = "Restore Original Configuration"
        Me.rb_1_o.UseVisualStyleBackColor = False
        '
        'rb_2_oc
        '
        Me.rb_2_oc.AutoSize = True
        Me.rb_2_oc.BackColor = System.Drawing.Color.Transparent
        Me.rb_2_oc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rb_2_oc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb_2_oc.ForeColor = System.Drawing.Color.Black
        Me.rb_2_oc.Location = New System.Drawing.Point(31, 152)
        Me.rb_2_oc.Name = "rb_2_oc"
        Me.rb_2_oc.Size = New System.Drawing.Size(215, 20)
        Me.rb_2_oc.TabIndex = 1
        Me.rb_2_oc.Text = "Restore Your Own Configuration"
        Me.rb_2_oc.UseVisualStyleBackColor = False
        '
        'tb_ckey
        '
        Me.tb_ckey.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_ckey.Location = New System.Drawing.Point(39, 206)
        Me.tb_ckey.Name = "tb_ckey"
        Me.tb_ckey.Size = New System.Drawing.Size(360, 22)
        Me.tb_ckey.TabIndex = 2
        '
        'Lab_cdesc2
        '
        Me.Lab_cdesc2.BackColor = System.Drawing.Color.Transparent
        Me.Lab_cdesc2.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lab_cdesc2.Location = New System.Drawing.Point(36, 175)
        Me.Lab_cdesc2.Name = "Lab_cdesc2"
        Me.Lab_cdesc2.Size = New System.Drawing.Size(366, 26)
        Me.Lab_cdesc2.TabIndex = 3
        Me.Lab_cdesc2.Text = "Aplicati propriile setari de configuratie. Introduceti codul de configurare:"
        '
        'lab_cdesc1
        '
        Me.lab_cdesc1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lab_cdesc1.BackColor = System.Drawing.Color.Transparent
        Me.lab_cdesc1.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lab_cdesc1.Location = New System.Drawing.Point(36, 52)
        Me.lab_cdesc1.Name = "lab_cdesc1"
        Me.lab_cdesc1.Size = New System.Drawing.Size(384, 66)
        Me.lab_cdesc1.TabIndex = 4
        Me.lab_cdesc1.Text = "Restaurati setarile de configuratie intiale, dinaintea utilizarii acestui expert. " & _
            "Sistemul va reveni la starea intiala."
        Me.lab_cdesc1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lab_ex
        '
        Me.Lab_ex.BackColor = System.Drawing.Color.Transparent
        Me.Lab_ex.LinkArea = New System.Windows.Forms.LinkArea(0, 29)
        Me.Lab_ex.LinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Lab_ex.Location = New System.Drawing.Point(36, 233)
        Me.Lab_ex.Name = "Lab_ex"
        Me.Lab_ex.Size = New System.Drawing.Size(363, 61)
        Me.Lab_ex.TabIndex = 5
        Me.Lab_ex.TabStop = True
        Me.Lab_ex.Text = "Click here to see an example:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Lab_ex.UseCompatibleTextRendering = True
        Me.Lab_ex.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        '
        'uc_pnrestore
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Controls.Add(Me.Lab_ex)
        Me.Controls.Add(Me.lab_cdesc1)
        Me.Controls.Add(Me.Lab_cdesc2)
        Me.Controls.Add(Me.tb_ckey)
        Me.Controls.Add(Me.rb_2_oc)
        Me.Controls.Add(Me.rb_1_o)
        Me.DoubleBuffered = True
        Me.Location = New System.Drawing.Point(73, 39)
        Me.Name = "uc_pnrestore"
        Me.Size = New System.Drawing.Size(436, 302)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Lab_cdesc2 As System.Windows.Forms.Label
    Friend WithEvents lab_cdesc1 As System.Windows.Forms.Label
    Public WithEvents rb_1_o As System.Windows.Forms.RadioButton
    Public WithEvents rb_2_oc As System.Windows.Forms.RadioButton
    Public WithEvents tb_ckey As System.Windows.Forms.TextBox
    Friend WithEvents Lab_ex As System.Windows.Forms.LinkLabel

End Class
