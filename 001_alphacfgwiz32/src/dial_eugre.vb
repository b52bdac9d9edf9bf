''' <summary>
''' A dialog that records in My.Settings.rb_agree whether the user accepts the EULA. On load it
''' picks the bottom panel image from My.Settings.trackb and sets every caption in English or
''' Romanian from cfg.get_lang(). Checking or unchecking either radio button saves the settings and
''' closes the dialog at once. The two link labels open web pages through the shell.
''' </summary>
Public Class dial_eugre

    Public io_return As Boolean = False
    ''' <summary>
    ''' This is a new instance of its own, separate from the one Form1 adds to its window, and here
    ''' it is only asked for the language.
    ''' </summary>
    Dim cfg As New uc_cfg_mod1

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub rb_agree_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_agree.CheckedChanged
        If rb_agree.Checked = True Then
            My.Settings.rb_agree = True
        End If

        ' Save and Close run on any change of checked state, including a button being unchecked,
        ' not only when it becomes checked.
        My.Settings.Save()
        Me.Close()
    End Sub

    Private Sub rb_nagree_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_nagree.CheckedChanged
        If rb_nagree.Checked = True Then
            My.Settings.rb_agree = False
        End If

        My.Settings.Save()
        Me.Close()
    End Sub

    Private Sub ll_eula_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ll_eula.LinkClicked
        System.Diagnostics.Process.Start("http://wizard-home.example/ppi-eula")
    End Sub

    Private Sub dial_eugre_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    
        ' With this, a failing statement, such as a missing resource, is skipped and loading goes
        ' on, so the dialog still opens.
        On Error Resume Next
        ' Values 0 and 1 give the same image. Any value outside 0 to 4 leaves the panel's image as
        ' the designer set it.
        If My.Settings.trackb = 0 Then
            pan_dock.BackgroundImage = My.Resources.bottom_wiz_b2
        ElseIf My.Settings.trackb = 1 Then
            pan_dock.BackgroundImage = My.Resources.bottom_wiz_b2
        ElseIf My.Settings.trackb = 2 Then
            pan_dock.BackgroundImage = My.Resources.bottom_wiz_y
        ElseIf My.Settings.trackb = 3 Then
            pan_dock.BackgroundImage = My.Resources.bottom_wiz_g
        ElseIf My.Settings.trackb = 4 Then
            pan_dock.BackgroundImage = My.Resources.bottom_wiz_r
        End If
        ' Only 0 selects English, and any other value selects Romanian.
        If cfg.get_lang() = 0 Then
            Lab_desc1.Text = "You agree to use this software at your own risk?"
            rb_agree.Text = "I &Agree"
            rb_nagree.Text = "I do not &agree"
            ll_eula.Text = "See the EULA online."
            Lab_desc2.Text = "Before proceeding, you must agree ..."
            Cancel_Button.Text = "Cancel"
            Me.Text = "Alpha CFG Wizard - EULA notification"
            llab_onlines.Text = "Why am I seeing this message?"
        Else
            Lab_desc1.Text = "Sunteti de acord sa utilizati aceasta aplicatie pe propria raspundere?"
            rb_agree.Text = "&Sunt de acord"
            rb_nagree.Text = "Nu &sunt de acord"
            ll_eula.Text = "Vizualizati EULA online"
            Lab_desc2.Text = "Inainte de a continua, trebuie sa fiti de acord ..."
            Cancel_Button.Text = "Renunta"
            Me.Text = "Alpha CFG Wizard - Notificare EULA"
            llab_onlines.Text = "De ce vad acest mesaj?"
        End If
        ' This keeps the docked panel drawn above any controls that overlap it.
        pan_dock.BringToFront()
    End Sub

    Private Sub llab_onlines_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llab_onlines.LinkClicked
        System.Diagnostics.Process.Start("http://wizard-home.example/alpha-cfg")
    End Sub
End Class
