<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_about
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
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Lab_version = New System.Windows.Forms.Label()
        Me.LinkLabel5 = New System.Windows.Forms.LinkLabel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.logo_ppi = New System.Windows.Forms.PictureBox()
        Me.logo_md = New System.Windows.Forms.PictureBox()
        Me.GroupBox5.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.logo_ppi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.logo_md, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LinkLabel1
        '
        Me.LinkLabel1.LinkArea = New System.Windows.Forms.LinkArea(29, 11)
        Me.LinkLabel1.LinkColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.LinkLabel1.Location = New System.Drawing.Point(9, 162)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(317, 42)
        Me.LinkLabel1.TabIndex = 40
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "This software is a module of Pristine(r), developed by Orbis-Softlab and is prote" & _
            "cted by international copyright law, licensed under Pristine Performance Injecto" & _
            "r."
        Me.LinkLabel1.UseCompatibleTextRendering = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(90, 110)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(76, 30)
        Me.Button3.TabIndex = 38
        Me.Button3.Text = "Web Page"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(171, 110)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(113, 30)
        Me.Button2.TabIndex = 39
        Me.Button2.Text = "Feedback/Support"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(9, 110)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(76, 30)
        Me.Button8.TabIndex = 37
        Me.Button8.Text = "Online &Help"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Lab_version)
        Me.GroupBox5.Controls.Add(Me.LinkLabel5)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.PictureBox1)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 5)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(330, 99)
        Me.GroupBox5.TabIndex = 36
        Me.GroupBox5.TabStop = False
        '
        'Lab_version
        '
        Me.Lab_version.AutoSize = True
        Me.Lab_version.Location = New System.Drawing.Point(104, 46)
        Me.Lab_version.Name = "Lab_version"
        Me.Lab_version.Size = New System.Drawing.Size(109, 13)
        Me.Lab_version.TabIndex = 4
        Me.Lab_version.Text = "Version 1.5.2.0 BETA"
        '
        'LinkLabel5
        '
        Me.LinkLabel5.AutoSize = True
        Me.LinkLabel5.LinkArea = New System.Windows.Forms.LinkArea(39, 35)
        Me.LinkLabel5.LinkColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.LinkLabel5.Location = New System.Drawing.Point(104, 63)
        Me.LinkLabel5.Name = "LinkLabel5"
        Me.LinkLabel5.Size = New System.Drawing.Size(210, 30)
        Me.LinkLabel5.TabIndex = 0
        Me.LinkLabel5.TabStop = True
        Me.LinkLabel5.Text = "Copyright (c) Orbis-Softlab 2010-2013" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "http://www.orbis-softlab.it.example"
        Me.LinkLabel5.UseCompatibleTextRendering = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.Location = New System.Drawing.Point(104, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(174, 15)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Pristine(r) Registry Repair"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.PristineRegistryRepair_logo
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Location = New System.Drawing.Point(10, 16)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(75, 77)
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(245, 226)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 26)
        Me.Button1.TabIndex = 35
        Me.Button1.Text = "&Cancel"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'logo_ppi
        '
        Me.logo_ppi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.logo_ppi.BackgroundImage = My.Resources.Resources.ppi_logo
        Me.logo_ppi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.logo_ppi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.logo_ppi.Location = New System.Drawing.Point(61, 207)
        Me.logo_ppi.Name = "logo_ppi"
        Me.logo_ppi.Size = New System.Drawing.Size(46, 46)
        Me.logo_ppi.TabIndex = 42
        Me.logo_ppi.TabStop = False
        '
        'logo_md
        '
        Me.logo_md.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.logo_md.BackgroundImage = My.Resources.Resources._380413599
        Me.logo_md.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.logo_md.Cursor = System.Windows.Forms.Cursors.Hand
        Me.logo_md.Location = New System.Drawing.Point(9, 207)
        Me.logo_md.Name = "logo_md"
        Me.logo_md.Size = New System.Drawing.Size(46, 46)
        Me.logo_md.TabIndex = 41
        Me.logo_md.TabStop = False
        '
        'frm_about
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(342, 259)
        Me.Controls.Add(Me.logo_ppi)
        Me.Controls.Add(Me.logo_md)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_about"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About Registry Repair"
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.logo_ppi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.logo_md, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents logo_ppi As System.Windows.Forms.PictureBox
    Friend WithEvents logo_md As System.Windows.Forms.PictureBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Lab_version As System.Windows.Forms.Label
    Friend WithEvents LinkLabel5 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
