' Runs a five-level wizard that changes Windows service start modes through WMI, and then shows
' its progress. switch_trackbar styles the level labels and sets English (get_lang 0) or Romanian
' (get_lang 1) texts. It also queues a cross-fade of two panel images, which the timer and the
' Paint handlers draw through paint_fade. stop_serv_full applies a level: prop backs up and
' snapshots the start modes into a space-separated code, then lowers services by grade through
' change_mode and inherits_win32_service, and tell_split reads such a code back to restore them.
' The shared fields grade, residual_mode, percenthost1, stage_span and progress_step carry state
' between these calls, so grade must be set before anything is lowered and show_progress(False)
' must run before the bar is advanced.
Imports System.IO.File
Imports System.Management
Imports pcs = pristinemdlctr.proc_startinfo
Imports pristinemdlctr.mlang
Imports pristinemdlctr.reg_core
Imports pristinemdlctr.theme

Partial Public Class uc_cfg_mod1
    Inherits System.Windows.Forms.UserControl


    ''' <summary>
    ''' Sets the look of the current slider level, 0 to 4; any other value gets no level branch but
    ''' still reaches the fade check at the end. Because of On Error Resume Next, a statement that
    ''' throws is skipped and the rest of the method still runs.
    ''' </summary>
    Private Sub switch_trackbar()
        On Error Resume Next

        ' Levels 3 and 4 show the Ch_alpha option box, so Label2 shrinks from 163 to 130 pixels
        ' tall to make room for it, and load_rect_settings runs.
        If TrackBar.Value = 4 OrElse TrackBar.Value = 3 Then
            Ch_alpha.Visible = True
            Label2.Size = New Size(134, 130)
            load_rect_settings()
        Else
            Ch_alpha.Visible = False
            Label2.Size = New Size(134, 163)
        End If

        ' Any non-zero level enables Button1; level 0 can disable it again below.
        If TrackBar.Value <> 0 Then
            If Button1.Enabled = False Then
                Button1.Enabled = True
            End If
        End If

        If Label2.Visible = False Then
            Label2.Visible = True
        End If

        ' Each level branch keeps a copy of the image shown until now as the old one and loads its
        ' own images as the new ones, so the fade blends from the previous level into this one.
        If TrackBar.Value = 0 Then
            Button2.Enabled = True
            oldimage1 = New Bitmap(newimage1)
            newimage1 = New Bitmap(My.Resources.bottom_wiz2)
            oldimage2 = New Bitmap(newimage2)
            newimage2 = New Bitmap(My.Resources.mainpanel_wiz_dblue)


            ' Level 0 is shown enlarged only while Lab_switch1 is enabled; otherwise its label
            ' stays small and Button1 is disabled, so the wizard cannot go on from level 0.
            If Lab_switch1.Enabled = True Then
                Lab_switch1.Font = New Font("Arial", 10)
            Else
                Lab_switch1.Font = New Font("Arial", 7)
                Button1.Enabled = False
            End If

            Lab_switch2.Font = New Font("Arial", 7)
            Lab_switch3.Font = New Font("Arial", 7)
            Lab_switch4.Font = New Font("Arial", 7)
            Lab_switch5.Font = New Font("Arial", 7)

            ' The selected level's label gets its own colour and the other four turn black; each
            ' branch repeats this pattern for its own label.
            Lab_switch1.ForeColor = Color.FromArgb(34, 33, 63)
            Lab_switch2.ForeColor = Color.Black
            Lab_switch3.ForeColor = Color.Black
            Lab_switch4.ForeColor = Color.Black
            Lab_switch5.ForeColor = Color.Black

            ' Only language codes 0 and 1 have texts; any other code leaves Label2 and Lab_desc2
            ' as they were.
            If get_lang() = 0 Then
                Lab_desc2.Text = "Click 'Next' to continue, or 'Finish' to apply the configuration settings."

                Label2.Text = vbCrLf & "Restore the settings of the previous " & _
                "configuration that existed before using this expert. The system " & _
                "will return to its initial state."

            ElseIf get_lang() = 1 Then

                Label2.Text = vbCrLf & "Restaurati setarile de configurare anterioare " & _
                "existente inainte de folosirea acestui expert. Sistemul " & _
                "va reveni la starea initiala."
                Lab_desc2.Text = "Clicati pe 'Inainte' pentru a continua, sau 'Terminare' pentru a aplica setarile curente."

            End If

            ' The background is also set directly, and Panel4_Paint then draws the fade over it.
            Panel4.BackgroundImage = My.Resources.mainpanel_wiz_dblue
        ElseIf TrackBar.Value = 1 Then
            oldimage1 = New Bitmap(newimage1)
            newimage1 = New Bitmap(My.Resources.bottom_wiz_b2)
            oldimage2 = New Bitmap(newimage2)
            newimage2 = New Bitmap(My.Resources.mainpanel_wiz_blue)

            Lab_switch1.Font = New Font("Arial", 7)
            Lab_switch2.Font = New Font("Arial", 10)
            Lab_switch3.Font = New Font("Arial", 7)
            Lab_switch4.Font = New Font("Arial", 7)
            Lab_switch5.Font = New Font("Arial", 7)

            Lab_switch2.ForeColor = Color.SteelBlue
            Lab_switch1.ForeColor = Color.Black
            Lab_switch3.ForeColor = Color.Black
            Lab_switch4.ForeColor = Color.Black
            Lab_switch5.ForeColor = Color.Black

            If get_lang() = 0 Then
                Label2.Text = vbCrLf & "Follow the necessary steps to manually configure the " & _
                "system. Note: You'll go through only 2% of the functions of" & _
                " this application, having acces only to the most important settings."

                Lab_desc2.Text = "Click 'Next' to continue, or 'Finish' to apply the configuration settings."


            ElseIf get_lang() = 1 Then

                Label2.Text = vbCrLf & "Urmati pasii necesari pentru a configura manual acest sistem." & _
                " NOTA:  Veti parcurge doar 2% din functiile acestei aplicatii, " & _
                "avand acces doar la cele mai importante setari."


                Lab_desc2.Text = "Clicati pe 'Inainte' pentru a continua, sau 'Terminare' pentru a aplica setarile curente."


            End If

            Panel4.BackgroundImage = My.Resources.mainpanel_wiz_blue


        ElseIf TrackBar.Value = 2 Then
            oldimage1 = New Bitmap(newimage1)
            newimage1 = New Bitmap(My.Resources.bottom_wiz_y)
            oldimage2 = New Bitmap(newimage2)
            newimage2 = New Bitmap(My.Resources.mainpanel_wiz_yell)


            Lab_switch1.Font = New Font("Arial", 7)
            Lab_switch2.Font = New Font("Arial", 7)
            Lab_switch3.Font = New Font("Arial", 10)
            Lab_switch4.Font = New Font("Arial", 7)
            Lab_switch5.Font = New Font("Arial", 7)

            Lab_switch3.ForeColor = Color.FromArgb(220, 155, 3)
            Lab_switch2.ForeColor = Color.Black
            Lab_switch1.ForeColor = Color.Black
            Lab_switch4.ForeColor = Color.Black
            Lab_switch5.ForeColor = Color.Black

            If get_lang() = 0 Then

                Label2.Text = vbCrLf & "The changes that were made to the system WILL " & _
                "NOT affect the visual experience (Windows theme, shadows...)." & _
                "Also the network services won't be configured. 2329 actions " & _
                "will be applied."

                Lab_desc2.Text = "Click 'Finish' to apply the configuration settings."


            ElseIf get_lang() = 1 Then

                Label2.Text = vbCrLf & "Schimbarile efectuate sistemului NU vor afecta " & _
                "experienta vizuala (tema Windows, umbre... ). De asemenea" & _
                " serviciile de retea nu vor fi configurate. 2329 de actiuni " & _
                "vor fi aplicate. "

                Lab_desc2.Text = "Clicati pe 'Terminare' pentru a aplica setarile curente."

            End If
            Panel4.BackgroundImage = My.Resources.mainpanel_wiz_yell

        ElseIf TrackBar.Value = 3 Then
            oldimage1 = New Bitmap(newimage1)
            newimage1 = New Bitmap(My.Resources.bottom_wiz_g)
            oldimage2 = New Bitmap(newimage2)
            newimage2 = New Bitmap(My.Resources.mainpanel_wiz_green)


            Lab_switch1.Font = New Font("Arial", 7)
            Lab_switch2.Font = New Font("Arial", 7)
            Lab_switch3.Font = New Font("Arial", 7)
            Lab_switch4.Font = New Font("Arial", 10)
            Lab_switch5.Font = New Font("Arial", 7)


            Lab_switch4.ForeColor = Color.FromArgb(16, 152, 16)
            Lab_switch2.ForeColor = Color.Black
            Lab_switch3.ForeColor = Color.Black
            Lab_switch1.ForeColor = Color.Black
            Lab_switch5.ForeColor = Color.Black

            ' Ch_alpha is relabelled per level because levels 3 and 4 share the same checkbox for
            ' different options.
            If get_lang() = 0 Then
                Ch_alpha.Text = "Disable visual effects"
                Lab_desc2.Text = "Click 'Finish' to apply the configuration settings."

                Label2.Text = "Will be applied 90% of the necessary changes " & _
                "to ensure the system a high level of performance and " & _
                "security. Approx. 3950 actions will be submitted for execution."

            ElseIf get_lang() = 1 Then

                Ch_alpha.Text = "Dezactivez efectele vizuale"
                Lab_desc2.Text = "Clicati pe 'Terminare' pentru a aplica setarile curente."
                Label2.Text = "Vor fi aplicate 90% din modificarile necesare pentru a asigura " & _
                "sistemului un nivel crescut de performanta si securitate." & _
                " Aprox. 3950 de actiuni vor fi inaintate spre a fi executate."

            End If
            Panel4.BackgroundImage = My.Resources.mainpanel_wiz_green

        ElseIf TrackBar.Value = 4 Then
            oldimage1 = New Bitmap(newimage1)
            newimage1 = New Bitmap(My.Resources.bottom_wiz_r)
            oldimage2 = New Bitmap(newimage2)
            newimage2 = New Bitmap(My.Resources.mainpanel_wiz3)

            Lab_switch1.Font = New Font("Arial", 7)
            Lab_switch2.Font = New Font("Arial", 7)
            Lab_switch3.Font = New Font("Arial", 7)
            Lab_switch4.Font = New Font("Arial", 7)
            Lab_switch5.Font = New Font("Arial", 10)

            Lab_switch5.ForeColor = Color.FromArgb(186, 37, 37)
            Lab_switch2.ForeColor = Color.Black
            Lab_switch3.ForeColor = Color.Black
            Lab_switch4.ForeColor = Color.Black
            Lab_switch1.ForeColor = Color.Black

            If get_lang() = 0 Then
                Ch_alpha.Text = "Enable Experimental engines"
                Lab_desc2.Text = "Click 'Finish' to apply the configuration settings."

                Label2.Text = "4137 actions will be applied." & _
                " WARNING: Activating the experimental engines once with the" & _
                " checking the box below, can cause damage to the system."

            ElseIf get_lang() = 1 Then
                Ch_alpha.Text = "Activez motoarele experimentale"
                Lab_desc2.Text = "Clicati pe 'Terminare' pentru a aplica setarile curente."
                Label2.Text = "4137 de actiuni vor fi aplicate." & _
                " ATENTIE: Activarea motoarelor experimentale odata cu bifarea" & _
                " casutei de mai jos, poate provoca daune sistemului."

            End If

            Panel4.BackgroundImage = My.Resources.mainpanel_wiz3
        End If


        ' Runs after the texts for every slider value.
        set_step_total()

        ' trkbar_alternative_int remembers the last level that was faded to, so running this again
        ' for the same level neither resets the opacities nor restarts the timer. Resetting both
        ' opacities to 0 makes the new images start fully transparent over the old ones.
        If TrackBar.Value <> trkbar_alternative_int Then
            trkbar_alternative_int = TrackBar.Value
            Me._fadeOpacity2 = 0
            Me._fadeOpacity3 = 0
            If fadebol = True Then
                Tm_2exec32.Start()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Every slider move goes through set_text.
    ''' </summary>
    Private Sub TrackBar_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar.ValueChanged

        set_text()

    End Sub

    ''' <summary>
    ''' Each tick of the fade that switch_trackbar starts raises both opacities and repaints the two
    ''' panels; at full opacity the timer stops.
    ''' </summary>
    Private Sub Tm_2exec32_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tm_2exec32.Tick
        ' Steps of 0.1 reach full opacity after ten ticks; Math.Min keeps single-precision
        ' rounding from going past 1.
        _fadeOpacity2 = Math.Min(1.0!, _fadeOpacity2 + 0.1!)
        _fadeOpacity3 = Math.Min(1.0!, _fadeOpacity3 + 0.1!)
        If _fadeOpacity2 >= 1.0! AndAlso _fadeOpacity3 >= 1.0! Then
            Tm_2exec32.Stop()
        End If
        ' Both panels are invalidated on every tick, including the one that stops the timer, so
        ' the last frame is painted at opacity 1.
        Panel2.Invalidate()
        Panel4.Invalidate()
    End Sub

    ''' <summary>
    ''' Panel2 fades with oldimage1/newimage1, and Panel4 with oldimage2/newimage2.
    ''' </summary>
    Private Sub Panel2_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles Panel2.Paint
        paint_fade(e.Graphics, Panel2, oldimage1, newimage1, _fadeOpacity2)
    End Sub

    Private Sub Panel4_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles Panel4.Paint
        paint_fade(e.Graphics, Panel4, oldimage2, newimage2, _fadeOpacity3)
    End Sub

    ''' <summary>
    ''' Draws the old image and the new one over it at the given opacity, laid out as the panel lays
    ''' out its background. While either image is Nothing the panel keeps its own background.
    ''' </summary>
    Private Sub paint_fade(ByVal g As Graphics, ByVal pan As Panel, ByVal old_img As Bitmap, ByVal new_img As Bitmap, ByVal opacity As Single)
        If old_img Is Nothing OrElse new_img Is Nothing Then
            Exit Sub
        End If
        ' Unless the panel stretches its background, both images are drawn at the new image's size
        ' from the top-left corner; the old image shares this same rectangle.
        Dim rect As Rectangle = New Rectangle(Point.Empty, new_img.Size)
        If pan.BackgroundImageLayout = ImageLayout.Stretch Then
            rect = pan.ClientRectangle
        End If
        g.DrawImage(old_img, rect)
        Dim matrix As New Imaging.ColorMatrix()
        ' A new ColorMatrix is the identity, so setting only Matrix33 scales alpha and leaves
        ' colours alone; for example, opacity 0.3 draws the new image at 30% over the old one.
        matrix.Matrix33 = opacity
        ' The ImageAttributes object is disposed after each paint.
        Using attributes As New Imaging.ImageAttributes()
            attributes.SetColorMatrix(matrix)
            g.DrawImage(new_img, rect, 0, 0, new_img.Width, new_img.Height, GraphicsUnit.Pixel, attributes)
        End Using
    End Sub

    ''' <summary>
    ''' Returns False and shows a message at the first expected file that is not found; Panel2 is
    ''' enabled only when every file exists.
    ''' </summary>
    Public Function check_security() As Boolean
        On Error Resume Next

        Dim [string] As String
        ' The trailing backslash lets each file name be appended directly.
        [string] = My.Application.Info.DirectoryPath & ("\")

        Lab_tittle.Text = secstring

        Application.DoEvents()

        ' Walks all seven security_list values and uses each enum name as the file name.
        ' PristineService_dg3x is looked for as an .exe in the dgtll32 subfolder, pristinemdlctr
        ' as a .dll, and the rest as .exe files beside the program; for example, alphacfgwiz32
        ' becomes the folder path followed by alphacfgwiz32.exe.
        For security_var As security_list = security_list.PristinePerformanceInjector To 6

            ' DoEvents keeps the window responsive between file checks.
            Application.DoEvents()

            Dim test As Boolean

            If security_var = security_list.PristineService_dg3x Then
                test = My.Computer.FileSystem.FileExists([string] & "dgtll32\" & security_var.ToString() & ".exe")
                If test.Equals(True) = False Then
                    MsgBox("Security violation in " & security_var.ToString(), MsgBoxStyle.Critical)
                    Return False
                End If
            ElseIf security_var = security_list.pristinemdlctr Then
                test = My.Computer.FileSystem.FileExists([string] & security_var.ToString() & ".dll")
                If test.Equals(True) = False Then
                    MsgBox("Security violation in " & security_var.ToString(), MsgBoxStyle.Critical)
                    Return False
                End If
            Else
                test = My.Computer.FileSystem.FileExists([string] & security_var.ToString() & ".exe")
                If test.Equals(True) = False Then
                    MsgBox("Security violation in " & security_var.ToString(), MsgBoxStyle.Critical)
                    Return False
                End If
            End If
        Next

        Panel2.Enabled = True
        Return True
    End Function

    ''' <summary>
    ''' A failed check ends the whole process with End; otherwise restart_wiz_02 continues the
    ''' wizard.
    ''' </summary>
    Public Sub chk_sec_app_param2()
        On Error Resume Next

        Application.DoEvents()
        If check_security() = False Then
            MsgBox("Illegal operation. The program will close. For support, contact Tobin Varga. [err-sece54_modp_in_sys**io]", MsgBoxStyle.Critical)
            End
        End If

        restart_wiz_02()

    End Sub

    ''' <summary>
    ''' Past step 1, this jumps to step 50 and runs Button1_Click with finish_button off, then turns
    ''' finish_button back on; at step 0 or 1 only set_text runs.
    ''' </summary>
    Private Sub restart_wiz_02()
        On Error Resume Next

        If step_wiz > 1 Then
            finish_button = False
            step_wiz = 50
            Button1_Click()
            finish_button = True
            Exit Sub
        End If

        set_text()


    End Sub

#Region "prop"

    ''' <summary>
    ''' Decodes one token from the snapshot built in prop. Only "0" and "1" map to Disabled and
    ''' Manual. Every other token, including "00", "11" and "0101", becomes Automatic. Each call
    ''' also sets residual_mode, which mode 3 of inherits_win32_service applies.
    ''' </summary>
    Private Function prepair_split(ByVal str As String) As String
        If str = "0" Then
            residual_mode = "Disabled"
            Return "Disabled"
        ElseIf str = "1" Then
            residual_mode = "Manual"
            Return "Manual"
        ElseIf str = "00" Then
            residual_mode = "Automatic"
            Return "Automatic"
        Else
            residual_mode = "Automatic"
            Return "Automatic"
        End If
    End Function

    ''' <summary>
    ''' code must hold one space-separated token per serv value from SCardSvr to 73, in enum order.
    ''' Tokens are matched to services by position only.
    ''' </summary>
    Private Sub tell_split(ByVal code As String)
        ' Works in two passes over the same tokens. The first pass sets each service's start mode.
        ' The second pass starts the services decoded as Automatic. The first pass advances the
        ' bar on every other service and the second on every service; with progress_step 1, that
        ' is 37 + 74 steps, and increase_onhost stops pushing the bar once percenthost1 passes
        ' 100.
        On Error Resume Next

        Dim sps As Boolean = False
        Dim ct As Integer = 0
        Dim tokens() As String

        ' A code built by prop ends with a space, so the split leaves an empty last token.
        tokens = code.Split(" ")


        For serv_item As serv = serv.SCardSvr To 73
            Application.DoEvents()
            ' sps alternates, so the bar moves on the first, third, fifth and later odd services.
            If sps = False Then
                increase_onhost()
                sps = True
            Else
                sps = False
            End If
            ' With isrest True, a failed change falls back to mode 3. That reapplies
            ' residual_mode, which prepair_split has just set for this same service.
            change_mode(serv_item.ToString(), prepair_split(tokens(ct)), False, True)
            ct = ct + 1
        Next

        ct = 0

        For serv_item As serv = serv.SCardSvr To 73
            Application.DoEvents()

            increase_onhost()

            ' The token is decoded again to find the services that should run. Themes and UxTuneUp
            ' are not started when cstart_themes is False for the current level. The jump to fail
            ' still advances ct, which keeps the tokens aligned with the services.
            If prepair_split(tokens(ct)) = "Automatic" Then
                If serv_item = serv.Themes Or serv_item = serv.UxTuneUp Then
                    If cstart_themes() = False Then
                        GoTo fail
                    End If
                End If
                ' Mode 3 reasserts Automatic as the start mode before mode 2 starts the service if
                ' it is Stopped.
                residual_mode = "Automatic"
                inherits_win32_service(serv_item.ToString(), 3)
                inherits_win32_service(serv_item.ToString(), 2)
            End If

fail:
            ct = ct + 1

        Next


        ' With grade 2, a change_mode below that fails falls back to mode 0 under its strictest
        ' rules.
        grade = 2


        ' These three services get fixed modes whatever the code holds. The first two are set to
        ' Automatic and started if stopped. defragsvc is set to Manual, and since grade is 2 here,
        ' mode 1 also stops it if it is running.
        change_mode("wscsvc", "Automatic", False, False)

        change_mode("Skype C2C Service", "Automatic", False, False)

        change_mode("defragsvc", "Manual", False, False)

        inherits_win32_service("wscsvc", 2)
        inherits_win32_service("Skype C2C Service", 2)
        inherits_win32_service("defragsvc", 1)

        ' Both calls pass False, where stop_serv_full passes True.
        configure_timings(False)

        theme_config(False)

        ' Puff 6 is the last band of increase_onhost; the bar is pushed once more at that band.
        wpctro.puff = 6
        wpctro.increase_progressbar()


    End Sub

    ''' <summary>
    ''' Tells whether Themes and UxTuneUp may be kept on or restarted. Level 4 never allows it.
    ''' Level 3 allows it unless ch_alpha_rect2 is set, and level 1 unless ch19 is set. Level 0,
    ''' level 2 and any other value return True.
    ''' </summary>
    Private Function cstart_themes() As Boolean
        If TrackBar.Value = 4 Then
            Return False
        ElseIf TrackBar.Value = 3 Then
            If My.Settings.ch_alpha_rect2 = True Then
                Return False
            Else
                Return True
            End If
        ElseIf TrackBar.Value = 1 Then
            If My.Settings.ch19 = True Then
                Return False
            Else
                Return True
            End If
        ElseIf TrackBar.Value = 0 Then
            If My.Settings.ch_alpha_rect2 = True Then
                Return True
            Else
                Return True
            End If
        Else
            Return True
        End If

    End Function


    ''' <summary>
    ''' With config False, lowers one service by its current start mode and grade. Auto becomes
    ''' Disabled and stopped at grade 2, or Manual otherwise. Manual becomes Disabled only at grade
    ''' 2. Any other mode, including Boot and System, becomes Disabled and is then handed to mode 1.
    ''' A service that cannot be read goes to mode 0. With config True, the name is ignored; the
    ''' method runs the backup and may take the snapshot.
    ''' </summary>
    Private Sub prop(ByVal serv_name As String, ByVal config As Boolean)

        If config = False Then
            Try

                Dim objServItems As New ManagementObject(New ManagementPath("Win32_Service.Name='" & serv_name & "'"))

                start_mode = objServItems("StartMode").ToString

                If start_mode = "Auto" Then
                    If grade = 2 Then
                        change_mode(serv_name, "Disabled", False, False)
                        inherits_win32_service(serv_name, 1)
                    Else
                        change_mode(serv_name, "Manual", False, False)
                    End If

                ElseIf start_mode = "Manual" Then
                    If grade = 2 Then
                        change_mode(serv_name, "Disabled", False, False)
                    End If
                Else
                    change_mode(serv_name, "Disabled", False, False)
                    inherits_win32_service(serv_name, 1)
                End If

            Catch e As Exception

                inherits_win32_service(serv_name, 0)

            End Try
        Else


            ' The backup runs on every call, whether or not a snapshot is taken.
            backup_reg32(False)


            ' A new snapshot is taken only while the wizard is not finished or either check_avail
            ' call fails; otherwise the one stored by an earlier run is kept.
            If My.Settings.finished = False Or check_avail(True) = False Or check_avail(False) = False Then

                s = ""

                ' Encodes each start mode as a token followed by a space: Disabled is 0, Manual is
                ' 1, Auto is 00, other modes are 11, and an unreadable service is 0101. For
                ' example, Disabled, Auto and a missing service give "0 00 0101 ". prepair_split
                ' later turns these into Disabled, Automatic and Automatic, the names that
                ' ChangeStartMode takes.
                For serv_item As serv = serv.SCardSvr To 73
                    Application.DoEvents()

                    Try
                        Dim objServItems As New ManagementObject(New ManagementPath("Win32_Service.Name='" & serv_item.ToString() & "'"))

                        start_mode = objServItems("StartMode").ToString

                        If start_mode = "Disabled" Then
                            start_mode = "0"
                        ElseIf start_mode = "Manual" Then
                            start_mode = "1"
                        ElseIf start_mode = "Auto" Then
                            start_mode = "00"
                        Else
                            start_mode = "11"
                        End If
                        s = s & start_mode & " "

                    Catch ex As ManagementException
                        start_mode = "0101"
                        s = s & start_mode & " "
                    End Try

                Next
                ' The code is stored in the application settings and also passed to set_key.
                My.Settings.s = s

                My.Settings.Save()

                Call set_key(My.Settings.s, True)

            End If

        End If

    End Sub

    ''' <summary>
    ''' With reconfig True, the service name and mode are ignored and check_param_ini(False) runs
    ''' instead. Otherwise the mode string goes straight to the WMI ChangeStartMode method, and only
    ''' an exception counts as a failure.
    ''' </summary>
    Private Sub change_mode(ByVal serv_name As String, ByVal mode As String, ByVal reconfig As Boolean, isrest As Boolean)
        If reconfig = False Then
            Try
                Dim objServItems As New ManagementObject(New ManagementPath("Win32_Service.Name='" & serv_name & "'"))

                objServItems.InvokeMethod("ChangeStartMode", New Object() {mode})

            Catch e As Exception

                ' On failure, a restore falls back to mode 3 (residual_mode). Any other change
                ' falls back to mode 0, which applies the grade rules.
                If isrest = False Then
                    inherits_win32_service(serv_name, 0)
                Else
                    inherits_win32_service(serv_name, 3)
                End If

            End Try
        Else
            check_param_ini(False)
        End If
    End Sub


    ''' <summary>
    ''' action selects what is done. 0 lowers the start mode and stops the service when grade is 2.
    ''' 1 only stops it when grade is 2. 2 starts it if it is Stopped. 3 sets the start mode to
    ''' residual_mode. Any other value does nothing.
    ''' </summary>
    Public Sub inherits_win32_service(ByVal serv_name As String, ByVal action As Integer)
        ' Uses late-bound WMI scripting objects, so the members are resolved at run time, and On
        ' Error Resume Next skips any call that fails. The query matches by name, so the loop body
        ' runs once for each service found and not at all when none is found.
        On Error Resume Next

        Dim objStartup As Object
        Dim objConfig As Object
        Dim objService As Object
        Dim strComputer As String

        ' "." addresses the local computer.
        strComputer = "."
        objStartup = GetObject("winmgmts:\\" & strComputer & "\root\cimv2")

        objConfig = objStartup.ExecQuery( _
            "Select * from Win32_Service where Name = '" _
            & serv_name & "'")
        For Each objService In objConfig
            Application.DoEvents()

            ' Traced by grade: at grade 1, Auto becomes Manual, Manual is left alone, and any
            ' other mode becomes Disabled. At grade 2, a running service is stopped first, and
            ' Auto, Manual and every other mode become Disabled.
            If action = 0 Then
                If grade = 2 Then
                    If objService.State = "Running" Then
                        objService.StopService()
                    End If
                End If

                If objService.StartMode = "Auto" Then
                    If grade = 1 Then
                        objService.ChangeStartMode("Manual")
                    Else
                        objService.ChangeStartMode("Disabled")
                    End If
                ElseIf objService.startmode = "Manual" Then
                    If grade = 2 Then
                        objService.ChangeStartMode("Disabled")
                    End If
                Else
                    objService.ChangeStartMode("Disabled")
                End If

            ElseIf action = 1 Then
                If grade = 2 Then
                    If objService.State = "Running" Then
                        objService.StopService()
                    End If
                End If
            ElseIf action = 2 Then 'start service
                If objService.State = "Stopped" Then
                    objService.StartService()
                End If
            ElseIf action = 3 Then 'restore service
                ' Uses whatever residual_mode holds, which is the value from the last
                ' prepair_split call unless the caller has set it.
                objService.ChangeStartMode(residual_mode)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Bands are stage_span wide. With stage_span 16 from show_progress, values 1 to 16 give puff
    ''' 0, 17 to 32 give 1, and so on up to 81 to 96, which give 5. Values 97 to 100 give 6, and
    ''' above 100 puff is left unchanged.
    ''' </summary>
    Private Sub increase_onhost()

        On Error Resume Next

        ' Example: with stage_span = 15 and progress_step = 2, reaching 32 falls in the band above 30
        ' and up to 45, so puff becomes 2.
        percenthost1 = percenthost1 + progress_step

        wpctro.percent = percenthost1

        If percenthost1 <= stage_span Then
            wpctro.puff = 0
        ElseIf percenthost1 > stage_span And percenthost1 <= stage_span * 2 Then
            wpctro.puff = 1
        ElseIf percenthost1 > stage_span * 2 And percenthost1 <= stage_span * 3 Then
            wpctro.puff = 2
        ElseIf percenthost1 > stage_span * 3 And percenthost1 <= stage_span * 4 Then
            wpctro.puff = 3
        ElseIf percenthost1 > stage_span * 4 And percenthost1 <= stage_span * 5 Then
            wpctro.puff = 4
        ElseIf percenthost1 > stage_span * 5 And percenthost1 <= stage_span * 6 Then
            wpctro.puff = 5
        ElseIf percenthost1 > (stage_span * 5) And percenthost1 <= 100 Then
            wpctro.puff = 6
        End If

        ' The bar is pushed only up to 100; later calls still raise percenthost1.
        If percenthost1 <= 100 Then
            wpctro.increase_progressbar()
        End If

    End Sub

    ''' <summary>
    ''' Carries out the choice of the wizard while the progress window shows it. Slider 0 restores:
    ''' the original configuration with rb_1_o, the code typed in the restore panel with rb_2_oc.
    ''' Slider 1 to 4 backs up and snapshots the services, lowers those of the level by grade, and
    ''' records the level as finished.
    ''' </summary>
    Public Sub stop_serv_full()
        ' This restore runs with its own progress window and returns before the finished state is
        ' set.
        If TrackBar.Value = 0 AndAlso rest_pan.rb_1_o.Checked Then
            restore()
            Exit Sub
        End If

        show_progress(False)
        If TrackBar.Value = 0 Then
            tell_split(rest_pan.tb_ckey.Text)
        Else
            ' The empty name is ignored when config is True; this call only backs up and
            ' snapshots.
            prop("", True)
            ' The backup and the snapshot fill the bar up to where each serv value adds progress_step,
            ' so it ends with the last one.
            percenthost1 = 100 - 74 * progress_step

            ' Grade 2 disables and stops: at level 4 with the experimental engines, and at
            ' custom with its experimental engines step (ch21).
            grade = 1
            If (TrackBar.Value = 4 AndAlso My.Settings.ch_alpha_rect1) OrElse (TrackBar.Value = 1 AndAlso My.Settings.ch21) Then
                grade = 2
            End If
            ' Visual effects go off where cstart_themes keeps the themes from restarting: at level
            ' 4, at level 3 with its option box, and at custom with step 19 (ch19).
            Dim effects As Boolean = Not cstart_themes()

            ' With progress_step 1, the bar enters this loop at 26, and each of the 74 values from
            ' SCardSvr to 73 adds 1, so it reaches 100 on the last one.
            For serv_item As serv = serv.SCardSvr To 73
                Application.DoEvents()
                increase_onhost()
                Dim lower As Boolean = True
                ' Themes and UxTuneUp follow effects at every level, and levels 3 and 4 lower
                ' every other service. Under custom, for example, RemoteRegistry (2) reads ch3,
                ' RDSessMgr (11) skips to ch13, wuauserv (16) reads ch18, and wscsvc (19) and
                ' later values read ch20.
                If serv_item = serv.Themes OrElse serv_item = serv.UxTuneUp Then
                    lower = effects
                ElseIf TrackBar.Value = 1 Then
                    ' Custom: the box of the service's own step (ch1 to ch11, ch13 to ch18, as
                    ' step 12 names no service), and ch20 for the services without a step.
                    lower = If(serv_item > serv.UxTuneUp, My.Settings.ch20, My.Settings("ch" & (serv_item + If(serv_item < serv.RDSessMgr, 1, 2))))
                ElseIf TrackBar.Value = 2 Then
                    ' Minimal Impact leaves the network services alone.
                    lower = serv_item <> serv.LmHosts AndAlso serv_item <> serv.WZCSVC AndAlso serv_item <> serv.Browser
                End If
                If lower Then
                    prop(serv_item.ToString(), False)
                End If
            Next

            ' theme_config runs only when visual effects go off, and configure_timings only at
            ' levels 3 and 4.
            If effects Then
                theme_config(True)
            End If
            If TrackBar.Value >= 3 Then
                configure_timings(True)
            End If
        End If

        ' Both the restore-by-code path and the level path end here. Setting finished makes later
        ' prop calls keep the stored snapshot unless a check_avail call fails.
        setup_settings_executive(True)
        My.Settings.finished = True
        My.Settings.Save()
        show_progress(True)
    End Sub

    ''' <summary>
    ''' Brings back the configuration of the stored snapshot (check_param_ini hands it to tell_split)
    ''' and clears the finished state.
    ''' </summary>
    Public Sub restore()
        show_progress(False)
        check_param_ini(False)
        reset_app(True)
        show_progress(True)
    End Sub

    ''' <summary>
    ''' Shows the progress window: at the start of the work with the bar at 0 and its button unusable,
    ''' at the end with its button usable.
    ''' </summary>
    Private Sub show_progress(ByVal done As Boolean)
        ' Starting resets the bar: stage_span becomes 100 \ 6 = 16 by integer division, and each
        ' step adds 1.
        If Not done Then
            percenthost1 = 0
            stage_span = 100 \ 6
            progress_step = 1
        End If
        ' buttbool follows done, so the window's button is usable only after the work.
        wpctro.buttbool = done
        wpctro.Show()
        wpctro.increase_progressbar()
    End Sub

    ''' <summary>
    ''' The services that the wizard manages: first those of the custom steps in step order, then
    ''' UxTuneUp, which goes with Themes, and the two that a restore puts back to Windows' defaults.
    ''' prop and tell_split walk the values 0 to 73.
    ''' </summary>
    Public Enum serv
        SCardSvr
        LmHosts
        RemoteRegistry
        ERSvc
        WZCSVC
        ClipSrv
        Alerter
        Browser
        FastUserSwitchingCompatibility
        Messenger
        mnmsrvc
        ''' <summary>
        ''' From this value on, custom step boxes are numbered two above the value, because ch12 is
        ''' skipped.
        ''' </summary>
        RDSessMgr
        TlntSvr
        Spooler
        srservice
        helpsvc
        wuauserv
        ''' <summary>
        ''' Themes (17) and UxTuneUp (18) are lowered or restarted according to cstart_themes, not
        ''' by their own step boxes.
        ''' </summary>
        Themes
        UxTuneUp
        ''' <summary>
        ''' wscsvc (19) and defragsvc (20) also get fixed modes at the end of tell_split.
        ''' </summary>
        wscsvc
        defragsvc
    End Enum

    ''' <summary>
    ''' The product's files that check_security looks for beside the program, by these names.
    ''' </summary>
    Public Enum security_list
        ''' <summary>
        ''' check_security's loop starts at this value and runs to 6, the last member.
        ''' </summary>
        PristinePerformanceInjector
        PristineService_dg3x
        pristinemdlctr
        alphacfgwiz32
        PristineRReg32p
        PristineUpdater
        PristineUninstaller
    End Enum

#End Region

End Class
