' A wizard user control that steers the user from a slider choice to a final page and stores
' per-step choices in My.Settings. TrackBar picks the mode: 0 restore, 1 custom, 2 to 4 presets.
' set_step_total turns that mode into step_wiz_n, and step_wiz is the current step, which the Next
' button, the step caption and the checkbox handler all read and change. set_text sets the shared
' caption strings (kstep, finisht, nextt and others) that show_end_pannel and
' set_lang_maincontrols later read, so it has to run before them. get_lang picks English (0) or
' Romanian (1) on every text update, and any other value leaves the text as it was.
Imports System.IO
Partial Public Class uc_cfg_mod1
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' restart_wiz makes Panel4 visible again, so hiding and showing the radio panel are paired.
    ''' </summary>
    Public Sub hide_radio_b()
        Panel4.Visible = False
    End Sub

    Public Sub show_end_pannel()
        ' With On Error Resume Next, a failing call is skipped and the method runs on to the next
        ' statement, so the end page still gets as far as it can.
        On Error Resume Next
        ' If the agreement flag is not set, the agreement dialog is shown modally. The method goes
        ' on only if the flag is set once the dialog closes; otherwise it returns before anything
        ' on screen changes.
        If My.Settings.rb_agree = True Then
        Else
            dial_eugre.ShowDialog()
            If My.Settings.rb_agree = True Then
                ' Jumps past the Exit Sub so that a late agreement joins the normal path.
                GoTo sk
            End If
            Exit Sub
sk:
        End If
        If get_lang() = 0 Then
            ' The title is set before the DoEvents further down, so it can repaint while the later
            ' work runs.
            Lab_tittle.Text = "Processing ..."
        ElseIf get_lang() = 1 Then
            Lab_tittle.Text = "Proceseaza ..."
        End If
        stop_serv_full()
        Dim kstep_in_end As String = " End "

        ' The restore panel that Button2_Click adds is taken off the control before the end page
        ' is drawn.
        Me.Controls.Remove(rest_pan)
        If isonhost = True Then
            finish_button = False
        Else
            finish_button = True
        End If
        Application.DoEvents()

        hide_radio_b()
        RichTextBox1.Enabled = True
        ' step_wiz is set to the total so the captions below read as the last step, for example
        ' "Step  2/2" for a preset.
        step_wiz = step_wiz_n
        RichTextBox1.Clear()

        ' The text colour follows the slider level, and each level has its own colour as the
        ' trailing notes say.
        If Me.TrackBar.Value = 4 Then
            RichTextBox1.ForeColor = Color.FromArgb(186, 37, 37) ' high
        ElseIf Me.TrackBar.Value = 3 Then
            RichTextBox1.ForeColor = Color.DarkGreen ' medium
        ElseIf Me.TrackBar.Value = 2 Then
            RichTextBox1.ForeColor = Color.FromArgb(220, 155, 3) ' low
        ElseIf Me.TrackBar.Value = 1 Then
            RichTextBox1.ForeColor = Color.SteelBlue 'custom
        ElseIf Me.TrackBar.Value = 0 Then
            RichTextBox1.ForeColor = Color.FromArgb(34, 33, 63) 'restore
        End If
        RichTextBox1.Size = New Size(374, 52)
        RichTextBox1.Visible = True
        If get_lang() = 0 Then
            service_description1 = "Pristine(r) ALPHA CFG Wizard has finished configuring your system. You can leave this wizard."
            service_description2 = "* After restarting your computer, all changes will be applied successfully." & vbNewLine & vbNewLine & "Click 'Finish' to exit the wizard."
            Lab_tittle.Text = "End Wizard"
            kstep_in_end = " End "
            ' The code in My.Settings.s is shown, written to Configuration_code.txt and copied to
            ' the clipboard only if check_avail(True) holds; otherwise the box is left empty.
            If check_avail(True) = True Then
                RichTextBox1.Text = "Configuration Code (was automatically saved): " & My.Settings.s
                Application.DoEvents()
                write_code_file(True)
                ' The clipboard gets the whole box text, label prefix included, which is the same
                ' text that write_code_file saved.
                Clipboard.SetText(RichTextBox1.Text)
            Else
                RichTextBox1.Text = ""
            End If
        ElseIf get_lang() = 1 Then
            service_description1 = "Pristine(r) ALPHA CFG Wizard a terminat de configurat sistemul dumneavoastra. Puteti parasi acest expert."
            service_description2 = "* Dupa repornirea computerului, toate schimbarile vor fi aplicate cu succes." & vbNewLine & vbNewLine & "Clicati pe 'Terminare' pentru a parasi acest expert."
            Lab_tittle.Text = "Ultimul pas"
            kstep_in_end = " Finalul "
            RichTextBox1.Text = "* Dupa repornirea computerului, toate schimbarile vor fi aplicate cu succes."
            If check_avail(True) = True Then
                RichTextBox1.Text = "Codul pentru configurare (a fost salvat automat): " & My.Settings.s
                Application.DoEvents()
                write_code_file(True)
                Clipboard.SetText(RichTextBox1.Text)
            Else
                RichTextBox1.Text = ""
            End If
        End If
        If (finish_button = True) Then
            Me.Button1.Text = finisht
        Else
            Me.Button1.Text = homepaget
        End If
        Lab_desc1.Text = service_description1
        Lab_desc2.Text = service_description2
        Lab_step.Text = kstep & step_wiz & "/" & step_wiz_n
        ' The window title joins app_name with the step caption, for example app_name & " - Step
        ' 2/2 - End ".
        Me.Text = app_name & " - " & kstep & step_wiz & "/" & step_wiz_n & " -" & kstep_in_end
        Me.Button2.Enabled = False
        Me.CheckBox1.Visible = False
        Me.Button1.Text = finisht
        ' After the captions are drawn, step_wiz is moved one past the total, for example to 3
        ' when step_wiz_n is 2, so it marks the wizard as past its last step.
        step_wiz = step_wiz_n + 1
        ' The check picture and finished_host1 follow the saved finished flag.
        If My.Settings.finished = True Then
            finished_host1 = True
            pic_state.Visible = True
        Else
            finished_host1 = False
            pic_state.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Next only acts for custom (1), which moves one step, and restore (0). Presets have no
    ''' further steps, and set_step_total disables this button for them.
    ''' </summary>
    Public Sub Button2_Click()
        If Me.TrackBar.Value = 1 Then
            go_next()
        ElseIf Me.TrackBar.Value = 0 Then
            ' Restore mode is a fixed two-of-three flow: the restore panel is docked on top,
            ' Finish is enabled and Next is disabled, so the caption reads "Step  2/3".
            step_wiz = 2
            step_wiz_n = 3
            Me.Controls.Add(rest_pan)
            rest_pan.Parent = Me
            rest_pan.BringToFront()
            Me.Button1.Enabled = True
            Me.Button2.Enabled = False
            Application.DoEvents()
            If check_avail(True) = True Then
                ' If check_avail(True) holds, the restore code box is prefilled with the saved
                ' code.
                rest_pan.tb_ckey.Text = My.Settings.s
            End If
            Lab_step.Text = kstep & step_wiz & "/" & step_wiz_n
        End If
    End Sub

    ''' <summary>
    ''' retry limits the work to at most one extra call. When the file is missing it is created
    ''' empty and the call repeats once with retry False; that call finds the file and writes.
    ''' </summary>
    Private Sub write_code_file(ByVal retry As Boolean)
        Try
            Dim path As String = My.Application.Info.DirectoryPath & "\Configuration_code.txt"
            If (System.IO.File.Exists(path)) Then
                ' StreamWriter(path) truncates the file, so it ends up holding only the current
                ' box text.
                Dim sw As New StreamWriter(path)
                sw.Write(RichTextBox1.Text)
                sw.Close()
            Else
                System.IO.File.Create(path).Close()
                If retry = True Then
                    write_code_file(False)
                Else
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Public Sub go_web(ByVal webpg As String)
        ' The string is passed straight to Process.Start, which opens it with the shell handler
        ' for that address.
        Process.Start(webpg)
    End Sub

    Public Sub Label1_Click()
        go_web(wsite)
    End Sub

    Public Sub PictureBox2_Click()
        go_web(wsite)
    End Sub

    ''' <summary>
    ''' Each wizard step has its own stored flag: step N writes chN-1 for steps 2 to 21. The chain
    ''' is first-match, so fixed numbers win over the step_wiz_n forms. For example, with step_wiz_n
    ''' 23, step 22 writes ch21 and step 23 writes ch_n_min_one. In restore mode (step_wiz_n 3),
    ''' step 2 still writes ch1.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If step_wiz = 2 Then
            If CheckBox1.Checked Then
                My.Settings.ch1 = True
            Else
                My.Settings.ch1 = False
            End If
        ElseIf step_wiz = 3 Then
            If CheckBox1.Checked Then
                My.Settings.ch2 = True
            Else
                My.Settings.ch2 = False
            End If
        ElseIf step_wiz = 4 Then
            If CheckBox1.Checked Then
                My.Settings.ch3 = True
            Else
                My.Settings.ch3 = False
            End If
        ElseIf step_wiz = 5 Then
            If CheckBox1.Checked Then
                My.Settings.ch4 = True
            Else
                My.Settings.ch4 = False
            End If
        ElseIf step_wiz = 6 Then
            If CheckBox1.Checked Then
                My.Settings.ch5 = True
            Else
                My.Settings.ch5 = False
            End If
        ElseIf step_wiz = 7 Then
            If CheckBox1.Checked Then
                My.Settings.ch6 = True
            Else
                My.Settings.ch6 = False
            End If
        ElseIf step_wiz = 8 Then
            If CheckBox1.Checked Then
                My.Settings.ch7 = True
            Else
                My.Settings.ch7 = False
            End If
        ElseIf step_wiz = 9 Then
            If CheckBox1.Checked Then
                My.Settings.ch8 = True
            Else
                My.Settings.ch8 = False
            End If
        ElseIf step_wiz = 10 Then
            If CheckBox1.Checked Then
                My.Settings.ch9 = True
            Else
                My.Settings.ch9 = False
            End If
        ElseIf step_wiz = 11 Then
            If CheckBox1.Checked Then
                My.Settings.ch10 = True
            Else
                My.Settings.ch10 = False
            End If
        ElseIf step_wiz = 12 Then
            If CheckBox1.Checked Then
                My.Settings.ch11 = True
            Else
                My.Settings.ch11 = False
            End If
        ElseIf step_wiz = 13 Then
            If CheckBox1.Checked Then
                My.Settings.ch12 = True
            Else
                My.Settings.ch12 = False
            End If
        ElseIf step_wiz = 14 Then
            If CheckBox1.Checked Then
                My.Settings.ch13 = True
            Else
                My.Settings.ch13 = False
            End If
        ElseIf step_wiz = 15 Then
            If CheckBox1.Checked Then
                My.Settings.ch14 = True
            Else
                My.Settings.ch14 = False
            End If
        ElseIf step_wiz = 16 Then
            If CheckBox1.Checked Then
                My.Settings.ch15 = True
            Else
                My.Settings.ch15 = False
            End If
        ElseIf step_wiz = 17 Then
            If CheckBox1.Checked Then
                My.Settings.ch16 = True
            Else
                My.Settings.ch16 = False
            End If
        ElseIf step_wiz = 18 Then
            If CheckBox1.Checked Then
                My.Settings.ch17 = True
            Else
                My.Settings.ch17 = False
            End If
        ElseIf step_wiz = 19 Then
            If CheckBox1.Checked Then
                My.Settings.ch18 = True
            Else
                My.Settings.ch18 = False
            End If
        ElseIf step_wiz = 20 Then
            If CheckBox1.Checked Then
                My.Settings.ch19 = True
            Else
                My.Settings.ch19 = False
            End If
        ElseIf step_wiz = 21 Then
            If CheckBox1.Checked Then
                My.Settings.ch20 = True
            Else
                My.Settings.ch20 = False
            End If
        ElseIf step_wiz = step_wiz_n - 1 Then ' pre_finish
            If CheckBox1.Checked Then
                My.Settings.ch21 = True
            Else
                My.Settings.ch21 = False
            End If
        ElseIf step_wiz = step_wiz_n Then ' finish
            If CheckBox1.Checked Then
                My.Settings.ch_n_min_one = True
            Else
                My.Settings.ch_n_min_one = False
            End If
        End If
        ' Settings are saved on every toggle, so a choice survives even if the wizard is closed
        ' early.
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' The designer event handlers forward to the public parameterless overloads of the same name,
    ''' so code can also call the actions directly.
    ''' </summary>
    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        PictureBox2_Click()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Button3_Click()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Button2_Click()
    End Sub

    Private Sub set_step_total()
        ' Step totals by mode: custom 23, restore 3 and presets 2. Next stays enabled only for the
        ' modes that have further steps.
        If TrackBar.Value = 1 Then 'custom
            step_wiz_n = 23
            Me.Button2.Enabled = True
        ElseIf TrackBar.Value = 0 Then ' restore
            step_wiz_n = 3
            Me.Button2.Enabled = True
        Else 'others
            step_wiz_n = 2
            Me.Button2.Enabled = False
        End If

    End Sub


    ''' <summary>
    ''' Returns the control to the slider screen. The current slider position is kept in
    ''' trackbar_residual before the restore panel is removed.
    ''' </summary>
    Private Sub restart_wiz()
        Me.Panel4.Visible = True
        Me.Lab_desc2.SendToBack()
        Me.Button2.Enabled = True
        Me.Lab_desc2.TextAlign = ContentAlignment.BottomLeft
        Me.RichTextBox1.Enabled = False
        Me.RichTextBox1.Visible = False
        ' trackbar_residual is set before rest_pan is removed, so the slider level of the restore
        ' flow is kept.
        trackbar_residual = Me.TrackBar.Value
        Me.Controls.Remove(rest_pan)
    End Sub
    Public Function get_lang() As Integer
        ' Off host, reg_lang converts the stored setting; if it throws, the raw stored value is
        ' used instead.
        If isonhost = False Then
            Try
                get_lang = reg_lang(My.Settings.lang, True)
            Catch ex As Exception
                get_lang = My.Settings.lang
            End Try
        Else
            ' On host, the host's lang is copied into settings only when it is 0 or 1, but it is
            ' returned whatever it is. Each call saves, and callers call this many times.
            If lang = 0 Then
                My.Settings.lang = 0
            ElseIf lang = 1 Then
                My.Settings.lang = 1
            End If
            My.Settings.Save()
            Return lang
        End If
    End Function

    Public Sub set_text()
        On Error Resume Next
        ' When either finished flag is set and check_avail holds for either argument, the page
        ' shows "already configured" and jumps to sk. If the flags are set but no code is
        ' available, or no flag is set, the run reaches the reset block at 382.
        If My.Settings.finished = True Or finished_host1 = True Then
            If check_avail(True) = True Or check_avail(False) = True Then
                My.Settings.finished = True
                pic_state.Visible = True
                finished_host1 = True
                Me.Button1.Enabled = True
                rest_pan.rb_1_o.Enabled = True
                rest_pan.lab_cdesc1.Enabled = True
                If get_lang() = 0 Then
                    Me.Lab_tittle.Text = "System has already been configured."
                    Lab_desc1.Text = "Pristine(r) Alpha Cfg Wizard is a specialized tool for configuring your system for improved performance." & vbNewLine & vbNewLine & "Select the right option for you."
                    rest_pan.Lab_ex.Text = "Click here for an example." & vbNewLine & vbNewLine & "Click on 'Finish' to apply the configuration settings."
                ElseIf get_lang() = 1 Then
                    Me.Lab_tittle.Text = "Sistemul a fost deja configurat."
                    Lab_desc1.Text = "Pristine(r) Alpha Cfg Wizard este o unealta specializata in configurarea sistemului dumneavoastra pentru o performanta sporita." & vbNewLine & vbNewLine & "Selectati optiunea potrivita pentru dvs."
                    rest_pan.Lab_ex.Text = "Clic aici pentru exemplu." & vbNewLine & vbNewLine & "Clicați pe 'Terminare' pentru a aplica setările de configurare."
                End If
                GoTo sk
            End If
        ElseIf My.Settings.finished = False Or finished_host1 = False Then
        Else
            GoTo sk
        End If
        ' Reset block: the finished state is cleared, Finish is disabled, and the restore panel is
        ' forced to the own-code option because there is no original configuration to return to.
        My.Settings.finished = False
        finished_host1 = False
        Me.Button1.Enabled = False
        rest_pan.rb_1_o.Enabled = False
        rest_pan.rb_1_o.Checked = False
        rest_pan.lab_cdesc1.Enabled = False
        rest_pan.rb_2_oc.Checked = True
        If get_lang() = 0 Then
            Lab_tittle.Text = "Welcome to Alpha Cfg Wizard"
            Lab_desc1.Text = "Pristine(r) Alpha Cfg Wizard is a specialized tool for configuring your system for improved performance." & vbNewLine & vbNewLine & "Select the right option for you."
            rest_pan.Lab_ex.Text = "Click here for an example." & vbNewLine & vbNewLine & "Click on 'Finish' to apply the configuration settings."
        ElseIf get_lang() = 1 Then
            Lab_tittle.Text = "Bine ati venit la Alpha Cfg Wizard"
            Lab_desc1.Text = "Pristine(r) Alpha Cfg Wizard este o unealta specializata in configurarea sistemului dumneavoastra pentru o performanta sporita." & vbNewLine & vbNewLine & "Selectati optiunea potrivita pentru dvs."
            rest_pan.Lab_ex.Text = "Clic aici pentru exemplu." & vbNewLine & vbNewLine & "Clicați pe 'Terminare' pentru a aplica setările de configurare."
        End If
        pic_state.Visible = False
' From here on every path sets the shared caption strings in the current language. They have to be
' set before set_lang_maincontrols and switch_trackbar read them.
sk:     If get_lang() = 0 Then
            low = " Low "
            medium = " Medium "
            high = " High "
            def = "Disable "
            R1 = "Security Risk: "
            R2 = "Performance Impact: "
            R3 = "User Interaction Level: "
            en = "Enable "
            kstep = "Step  "
            toff = "Turn off "
            cancelt = "Cancel"
            nextt = "Next >"
            finisht = "Finish >"
            Lab_switch3.Text = "Minimal Impact"
            Lab_switch4.Text = "Best Performance"
            Lab_switch2.Text = "Custom"
            Lab_switch5.Text = "ALPHA Performance"
            Lab_switch1.Text = "Restore configuration"
            Lb_about.Text = "About"
            homepaget = "Start Page"
            ' The language is stored again, so later get_lang calls off host start from this
            ' value.
            My.Settings.lang = 0
            My.Settings.Save()
            Lab_desc2.Text = "Click 'Next' to continue, or 'Finish' to apply the configuration settings."
            secstring = "Checking Security ..."
            rest_pan.lab_cdesc1.Text = "Restore the settings of the previous configuration that existed before using this expert. The system will return to its initial state."
            rest_pan.Lab_cdesc2.Text = "Apply your own configuration settings. Enter the code setup:"
            rest_pan.rb_1_o.Text = "Restore Original Configuration"
            rest_pan.rb_2_oc.Text = "Restore Your Own Configuration"
            ' These three messages are kept for the restore-code checks: no code entered, code
            ' with characters other than digits and spaces, and code that is incomplete but can
            ' still be applied.
            empty_resttb = "Can not continue. You have not entered the configuration code. Enter it and then try again."
            empty_resttb2 = "The configuration code you have entered is not valid. It must contain only numeric values and blank spaces. Want to see an example?"
            empty_resttb3 = "The configuration code you entered is not complete. However, Alpha CFG Wizard could apply your configuration code. Do you want to continue?"
        ElseIf get_lang() = 1 Then
            low = "Scazut "
            medium = "Mediu "
            high = "Crescut "
            def = "Dezactivez "
            R1 = "Risc Securitate: "
            R2 = "Impact Performanta: "
            R3 = "Nivel Interactiune cu Utilizatorul: "
            en = "Activez "
            kstep = "Pasul "
            toff = "Inchid "
            cancelt = "Inchide"
            nextt = "Inainte >"
            finisht = "Terminare >"
            Lab_switch3.Text = "Impact Minim"
            Lab_switch4.Text = "Performanta Maxima"
            Lab_switch2.Text = "La alegere"
            Lab_switch5.Text = "Performanta ALPHA"
            Lab_switch1.Text = "Restaurati configuratia"
            Lb_about.Text = "Despre"
            homepaget = "Pagina de start"
            My.Settings.lang = 1
            My.Settings.Save()
            Lab_desc2.Text = "Clicati pe 'Inainte' pentru a continua, sau 'Terminare' pentru a aplica setarile de configurare curente."
            secstring = "Verific Securitatea..."
            rest_pan.lab_cdesc1.Text = "Restaurați setările de configurare anterioare existente înainte de folosirea acestui expert. Sistemul va reveni la starea initială."
            rest_pan.Lab_cdesc2.Text = "Aplică propriile setări de configurare. Introduceți codul de configurare:"
            rest_pan.rb_1_o.Text = "Restaurați configurația originală"
            rest_pan.rb_2_oc.Text = "Restaurați propria configurație"
            empty_resttb = "Nu se poate continua. Nu ati introdus codul de configurare. Introduceti-l, apoi incercati din nou."
            empty_resttb2 = "Codul de configurare introdus de dumneavoastra nu este valid. Acesta trebuie sa contina doar valori numerice si spatii. Doriti sa vedeti un exemplu?"
            empty_resttb3 = "Codul de configurare introdus de dumneavoastra nu este complet. Totusi Alpha CFG Wizard il poate aplica in forma curenta. Doriti sa continuati cu aplicarea sa? "
        End If
        ' The buttons are refreshed after the strings are set. Reversing this order would show the
        ' previous language's captions.
        Me.set_lang_maincontrols()
        switch_trackbar()
        Application.DoEvents()
    End Sub

    Public Sub set_lang_maincontrols()
        ' Reads finisht, nextt and cancelt as set_text last set them; called before they are set,
        ' the buttons get empty or stale text.
        Me.Button1.Text = finisht
        Me.Button2.Text = nextt
        Me.Button3.Text = cancelt
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        ' This handler opens a fixed address, while the public Label1_Click overload opens wsite.
        go_web("http://homepage.example")
    End Sub

    Private Sub Lb_about_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lb_about.Click
        about_help.ShowDialog()
    End Sub

#Region "Trackbar"

    ''' <summary>
    ''' The labels next to the slider map to positions: switch1 restore 0, switch2 custom 1, switch3
    ''' level 2, switch4 level 3, switch5 level 4. Setting Value raises the slider's change event
    ''' only when the position really changes.
    ''' </summary>
    Private Sub Lab_switch5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lab_switch5.Click
        Me.TrackBar.Value = 4
    End Sub


    Private Sub Lab_switch1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lab_switch1.Click
        Me.TrackBar.Value = 0
    End Sub

    Private Sub Lab_switch2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lab_switch2.Click
        Me.TrackBar.Value = 1
    End Sub

    Private Sub Lab_switch3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lab_switch3.Click
        Me.TrackBar.Value = 2
    End Sub

    Private Sub Lab_switch4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lab_switch4.Click
        Me.TrackBar.Value = 3
    End Sub

    Private Function load_rect_settings() As Integer
        ' Loads the option box from the setting for the current level and returns 0 at level 4 and
        ' 1 at level 3. At any other level nothing is changed and the function yields Integer's
        ' default, 0.
        If TrackBar.Value = 4 Then
            Ch_alpha.ForeColor = Color.FromArgb(211, 22, 22)
            If My.Settings.ch_alpha_rect1 = True Then
                Ch_alpha.Checked = True
            Else
                Ch_alpha.Checked = False
            End If
            Return 0
        ElseIf TrackBar.Value = 3 Then
            Ch_alpha.ForeColor = Color.FromArgb(38, 137, 33)
            If My.Settings.ch_alpha_rect2 = True Then
                Ch_alpha.Checked = True
            Else
                Ch_alpha.Checked = False
            End If
            Return 1
        ElseIf TrackBar.Value = 1 Then ' the initial wizard
            Exit Function
        End If
    End Function

    ''' <summary>
    ''' Stores the option box where load_rect_settings reads it back: ch_alpha_rect1 at level 4
    ''' (experimental engines), ch_alpha_rect2 at level 3 (visual effects).
    ''' </summary>
    Private Sub Ch_alpha_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ch_alpha.CheckedChanged
        ' At levels 0 to 2 the box change is not stored, but the settings are still saved.
        If TrackBar.Value = 4 Then
            My.Settings.ch_alpha_rect1 = Ch_alpha.Checked
        ElseIf TrackBar.Value = 3 Then
            My.Settings.ch_alpha_rect2 = Ch_alpha.Checked
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' The step caption takes the wizard back to its first page, as the Start Page button does.
    ''' </summary>
    Private Sub Lab_step_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lab_step.Click
        ' step_wiz is zeroed so go_next moves from the start. step_wiz_n is reset only after
        ' go_next returns, so go_next still sees the old total.
        step_wiz = 0
        go_next()
        step_wiz_n = 2
    End Sub

#End Region

End Class
