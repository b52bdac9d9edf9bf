' Keeps the wizard's chosen level (0 to 5, held in My.Settings.trackb and shown on TrackBar) and a
' config string matched between acfg_initmod1 values under a LocalMachine key and My.Settings, and
' keeps the language under a CurrentUser key. Each registry access first reopens regKey1 and
' regKey2 through validate_data1_reg32; on failure manage_reg_error creates the keys and
' check_param_ini and reg_lang retry once. Load reads the level into the TrackBar through
' setup_settings_executive(False), or, given command-line arguments, restores and ends the
' process. Several methods overwrite the shared val field, so it only holds what the latest call
' put there.
Imports Microsoft.Win32
Partial Public Class uc_cfg_mod1
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' These fields are declared WithEvents so the Handles clauses on Button1.Click and
    ''' Button3.Click can bind to them; Load disables and hides Pan_parent when isonhost is set.
    ''' </summary>
    Public WithEvents Button3 As System.Windows.Forms.Button
    Public WithEvents Button2 As System.Windows.Forms.Button
    Public WithEvents pic_state As System.Windows.Forms.PictureBox
    Public WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents Pan_parent As System.Windows.Forms.Panel

    ''' <summary>
    ''' Both keys are opened writable, and those opened before are closed. A missing key leaves the
    ''' field Nothing without an error, so callers fail later on regKey1.ToString and catch it
    ''' there. Only an exception here, such as denied write access, starts the key creation.
    ''' </summary>
    Private Sub validate_data1_reg32()
        Try 'Setting RegistryKey.
            If regKey1 IsNot Nothing Then regKey1.Close()
            If regKey2 IsNot Nothing Then regKey2.Close()
            regKey1 = Registry.LocalMachine.OpenSubKey("SOFTWARE\PristinePerformanceInjector", True)
            regKey2 = Registry.LocalMachine.OpenSubKey("SOFTWARE\Pristine", True)
            Exit Sub
        Catch ex As Exception
            manage_reg_error()
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' With read_level True, returns True only when acfg_initmod1_param reads "1" to "5", copying
    ''' it into My.Settings.trackb and setting finished; "0" clears both. Before that, the config
    ''' value must exist in the registry or be restorable from My.Settings.s, otherwise reset_app
    ''' clears the level and the call returns False.
    ''' </summary>
    Public Function check_param_ini(read_level As Boolean) As Boolean
        'function to check and validate registry key !
        Dim retried As Boolean = False

' The Catch below jumps back here once, after manage_reg_error has created the keys. retried stops
' a second loop, and a second failure falls back to the settings.
ReTry:
        validate_data1_reg32()
        If read_level Then
            Try
                ' A Nothing regKey1 throws on ToString here, which is what routes control into the
                ' Catch and the single retry.
                If Not My.Computer.Registry.GetValue(regKey1.ToString, "acfg_initmod1_param", Nothing) Is Nothing Then

                    If Not My.Computer.Registry.GetValue(regKey1.ToString, "acfg_initmod1_config", Nothing) Is Nothing Then
                        val = My.Computer.Registry.GetValue(regKey1.ToString, "acfg_initmod1_config", Nothing)
                        ' check_avail(False) rejects an empty string, so a config value that
                        ' exists but is empty resets the level and returns False.
                        If check_avail(False) Then
                            'ok
                        Else
                            reset_app(True)
                            Return False
                        End If
                    Else
                        ' The config value is absent from the registry: a non-empty settings copy
                        ' is written back into it, and when both are empty the level is reset.
                        If check_avail(True) Then
                            'set key from settings
                            My.Computer.Registry.SetValue(regKey1.ToString, "acfg_initmod1_config", My.Settings.s)
                        Else
                            'no data!!!
                            reset_app(True)
                            Return False
                        End If
                    End If

                    ' From here val holds the level, no longer the config string. For example, a
                    ' stored "5" sets trackb 5 and returns True, and setup_settings_executive then
                    ' shows it as position 0 with rb_2_oc checked.
                    val = My.Computer.Registry.GetValue(regKey1.ToString, "acfg_initmod1_param", Nothing)
                    Select Case val
                        Case "1", "2", "3", "4", "5"
                            My.Settings.trackb = val
                            My.Settings.finished = True

                            Return True

                        Case "0"
                            My.Settings.finished = False
                            My.Settings.trackb = 0
                            Return False

                        ' Any other stored value, such as "7", is overwritten with the current
                        ' trackb, then trackb is zeroed, so reset_app runs, deletes the param
                        ' again and the call returns False.
                        Case Else
                            'confusion and reset...
                            regKey1.SetValue("acfg_initmod1_param", My.Settings.trackb)
                            My.Computer.Registry.GetValue(regKey1.ToString, "acfg_initmod1_param", My.Settings.trackb)
                            My.Settings.trackb = 0
                            If My.Settings.trackb = 0 Then
                                reset_app(True)
                                Return False
                            End If
                            My.Settings.finished = True
                            Return True

                    End Select
                Else
                    ' No stored param means no completed level, so the settings side is cleared as
                    ' well.
                    reset_app(True)
                    Return False
                End If

            Catch ex As Exception
                If retried = True Then

                    ' Callers then get the saved finished flag, for example True from an earlier
                    ' run, even though trackb was not refreshed from the registry.
                    If check_avail(True) Then
                        'data in settings
                        Return My.Settings.finished
                    Else
                        Return False
                    End If

                Else
                    retried = True
                    manage_reg_error()
                    GoTo ReTry
                End If


            End Try

        Else
            Try

                ' With read_level False every path returns False, so the call is only for its
                ' effects. The registry config wins when present, and the settings copy is filled
                ' from it when empty.
                If Not My.Computer.Registry.GetValue(regKey1.ToString, "acfg_initmod1_config", Nothing) Is Nothing Then
                    val = My.Computer.Registry.GetValue(regKey1.ToString, "acfg_initmod1_config", Nothing)
                    If check_avail(False) Then
                        tell_split(val)
                        If check_avail(True) Then
                            'ok
                        Else
                            My.Settings.s = val
                            My.Settings.Save()
                        End If
                    Else
                        ' The registry value exists but is empty: the settings copy is split and
                        ' written back through set_key, which also reassigns My.Settings.s.
                        If check_avail(True) Then
                            'set key from settings
                            tell_split(My.Settings.s)
                            set_key(My.Settings.s, True)
                        Else
                            ' Neither source holds a config; only a message is shown here and,
                            ' unlike the branch at 145, the level is not reset.
                            MsgBox("Application data was corrupted. Cannot restore configuration. [err_emp_corrupted536x5423]", vbCritical)
                        End If
                    End If

                    Return False

                Else
                    If check_avail(True) Then
                        'data in settings
                        tell_split(My.Settings.s)

                    Else
                        reset_app(True)
                        Return False
                    End If
                End If

            Catch ex As Exception
                ' In this branch a registry failure gets no retry; the settings copy is split when
                ' present.
                If check_avail(True) Then
                    tell_split(My.Settings.s)

                Else
                    'no data!!!
                    MsgBox("Critical Error. Log in on the administrator account, and then try again. Cannot restore configuration. [err_emp_corrupted536x5423]", vbCritical)
                End If

            End Try

        End If

    End Function

    ''' <summary>
    ''' Creates both LocalMachine keys and the CurrentUser key that reg_lang opens, then reopens the
    ''' fields. CreateSubKey opens a key that already exists, so repeated calls are harmless. Under
    ''' On Error Resume Next a failing step, such as opening SOFTWARE for writing without rights,
    ''' leaves the With target Nothing and every later statement in that block is skipped, so
    ''' callers meet the failure again on their retry.
    ''' </summary>
    Private Sub manage_reg_error()
        On Error Resume Next
        With Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
            .CreateSubKey("PristinePerformanceInjector").Close()
            .CreateSubKey("Pristine").Close()
            .Close()
        End With
        With Registry.CurrentUser.OpenSubKey("SOFTWARE", True)
            .CreateSubKey("Pristine Performance Injector").Close()
            .Close()        'Closing the Key.
        End With

        regKey1 = Registry.LocalMachine.OpenSubKey("SOFTWARE\PristinePerformanceInjector", True)
        regKey2 = Registry.LocalMachine.OpenSubKey("SOFTWARE\Pristine", True)

    End Sub

    ''' <summary>
    ''' Returns True only when a config value is stored and the param reads "1" to "5"; a missing or
    ''' other param leaves the If without a Return and yields the default False.
    ''' </summary>
    Private Function can_restore() As Boolean

        validate_data1_reg32()
        Try
            If Not My.Computer.Registry.GetValue(regKey1.ToString, "acfg_initmod1_config", Nothing) Is Nothing Then
                val = My.Computer.Registry.GetValue(regKey1.ToString, "acfg_initmod1_param", Nothing)
                If val = "0" Then
                    Return False
                ElseIf val = "0" Or val = "1" Or val = "2" Or val = "3" Or val = "4" Or val = "5" Then
                    Return True
                End If

            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' With read True, a stored language above 1 is replaced by lang_value, which is returned. A
    ''' stored 0 or 1 is adopted into lang and the settings. For example, stored 3 with lang_value 0
    ''' writes 0 and returns 0. With read False the value is only written and the result is 0.
    ''' </summary>
    Public Function reg_lang(lang_value As Integer, read As Boolean) As Integer
        Dim retried As Boolean = False
ReTry1:
        Try

            ' A missing CurrentUser key leaves user_key Nothing, so user_key.ToString throws and
            ' control reaches the retry after manage_reg_error.
            Using user_key As RegistryKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\Pristine Performance Injector", True)
                If read Then
                    ' CInt(Nothing) is 0, so a missing attrib_pilang value is read as 0 and
                    ' adopted as language 0.
                    Dim stored As Integer = CInt(My.Computer.Registry.GetValue(user_key.ToString, "attrib_pilang", Nothing))
                    If stored > 1 Then
                        My.Computer.Registry.SetValue(user_key.ToString, "attrib_pilang", lang_value)
                        Return lang_value
                    Else
                        lang = stored
                        My.Settings.lang = stored
                        My.Settings.Save()
                        Return stored
                    End If

                Else
                    My.Computer.Registry.SetValue(user_key.ToString, "attrib_pilang", lang_value)
                End If
            End Using

        Catch ex As Exception
            ' One retry after the keys are created. A second failure returns lang_value unchanged.
            If retried = False Then
                retried = True
                manage_reg_error()
                GoTo ReTry1
            Else
                Return lang_value
            End If
        End Try

    End Function

    ''' <summary>
    ''' With reset False nothing happens. DeleteValue with False does not fail when the param is
    ''' already absent.
    ''' </summary>
    Private Sub reset_app(reset As Boolean)
        ' If regKey1 is Nothing, the DeleteValue failure is skipped after the settings have
        ' already been cleared and saved.
        On Error Resume Next
        validate_data1_reg32()
        If reset Then
            My.Settings.finished = False
            ' finished_host1 is the same flag that get_host_status sets from My.Settings.finished.
            finished_host1 = False
            My.Settings.trackb = 0
            My.Settings.Save()
            regKey1.DeleteValue("acfg_initmod1_param", False)
        End If

    End Sub

    ''' <summary>
    ''' config True stores str as the config in the registry and My.Settings.s; False stores it as
    ''' the level param and as trackb via CInt, e.g. "3" becomes 3. Settings are not saved here;
    ''' setup_settings_executive saves at its end. Under On Error Resume Next a registry failure
    ''' still leaves the settings assignment applied.
    ''' </summary>
    Private Sub set_key(str As String, config As Boolean)
        On Error Resume Next
        validate_data1_reg32()
        If config Then
            regKey1.SetValue("acfg_initmod1_config", str)
            My.Settings.s = str
        Else
            regKey1.SetValue("acfg_initmod1_param", str)
            My.Settings.trackb = CInt(str)

        End If

    End Sub

    ''' <summary>
    ''' from_settings False checks the registry config, and from_settings True checks My.Settings.s.
    ''' The registry branch also overwrites the shared val field, and a missing value returns False.
    ''' </summary>
    Private Function check_avail(from_settings As Boolean) As Boolean
        If from_settings = False Then
            validate_data1_reg32()
            If Not My.Computer.Registry.GetValue(regKey1.ToString, "acfg_initmod1_config", Nothing) Is Nothing Then

                val = My.Computer.Registry.GetValue(regKey1.ToString, "acfg_initmod1_config", Nothing)
                If Not String.IsNullOrEmpty(val) Then
                    'data avail!
                    Return True
                Else
                    Return False
                End If

            End If

        Else
            'getback from settings...
            If Not String.IsNullOrEmpty(My.Settings.s) Then
                'data avail!
                Return True
            Else
                'null data...
                Return False
            End If

        End If

    End Function


    '###################################################################################################3
    Private Sub uc_cfg_mod1_HandleDestroyed(sender As Object, e As System.EventArgs) Handles Me.HandleDestroyed
        ' Errors are ignored so that teardown continues: the timer stops, child controls are
        ' removed, and the two .cmd files in the application folder are deleted if present.
        On Error Resume Next
        Tm_2exec32.Stop()
        Me.Controls.Clear()

        ' DirectoryPath has no trailing separator, so one is appended before the file names.
        Dim add As String = My.Application.Info.DirectoryPath & "\"
        If My.Computer.FileSystem.FileExists(add & "AlphaCfg_modulo2.cmd") Then
            My.Computer.FileSystem.DeleteFile(add & "AlphaCfg_modulo2.cmd")
        End If
        If My.Computer.FileSystem.FileExists(add & "AlphaCfg_mexec.cmd") Then
            My.Computer.FileSystem.DeleteFile(add & "AlphaCfg_mexec.cmd")
        End If
    End Sub

    Private Sub uc_cfg_mod1_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        wpctro.buttbool = False

        ' The stored level is loaded into the TrackBar before the command-line check, so the
        ' restore path below sees the stored position.
        setup_settings_executive(False)

        If isonhost Then
            Pan_parent.Enabled = False
            Pan_parent.Visible = False
        Else
            Pan_parent.Enabled = True
            Pan_parent.Visible = True
        End If
        'we check if there are special instructions to meet....
        If My.Application.CommandLineArgs.Count > 0 Then
            'we have a query of restoring script!!

            validate_data1_reg32()
            ' Opening SOFTWARE for writing needs rights; on failure sw_key is Nothing and On Error
            ' Resume Next skips each step that uses it.
            Dim sw_key As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
            sw_key.CreateSubKey("PristinePerformanceInjector")

            ' A missing param is treated as "0".
            If Not My.Computer.Registry.GetValue(regKey1.ToString, "acfg_initmod1_param", Nothing) Is Nothing Then
                val = My.Computer.Registry.GetValue(regKey1.ToString, "acfg_initmod1_param", Nothing)

            Else
                val = "0"

            End If

            ' Restore runs when either the settings level or the registry level is nonzero and a
            ' config exists in either store; e.g. trackb 0 with param "3" qualifies. Either way
            ' the End statement after this block ends the process, so this path never shows the
            ' control.
            If My.Settings.trackb > 0 OrElse val <> "0" Then

                If check_avail(True) OrElse check_avail(False) Then
                    ' The previous position is kept in trackbar_residual before the TrackBar is
                    ' forced to 0 for the restore.
                    trackbar_residual = TrackBar.Value
                    TrackBar.Value = 0
                    set_text()
                    is_fin_restoring = True
                    restore()

                    ' DeleteSubKey removes a key only when it has no subkeys and throws when it is
                    ' missing; such errors are skipped by On Error Resume Next.
                    sw_key.DeleteSubKey("PristinePerformanceInjector", True)
                    sw_key.DeleteSubKey("Pristine", True)
                End If

            End If
            End
        Else
            ' Without arguments the control is made visible and DoEvents handles pending messages
            ' before chk_sec_app_param2 runs.
            Me.Visible = True
            Application.DoEvents()
            chk_sec_app_param2()

        End If


        fadebol = True
        ' trackbar_residual records the position just loaded from settings.
        trackbar_residual = TrackBar.Value
    End Sub

    ''' <summary>
    ''' Mirrors My.Settings.finished into finished_host1 and returns it; check_param_ini(True) sets
    ''' that flag when a level from 1 to 5 is stored.
    ''' </summary>
    Public Function get_host_status() As Boolean
        If My.Settings.finished = True Then
            finished_host1 = True
            Return True
        Else
            finished_host1 = False
            Return False
        End If

    End Function

    ''' <summary>
    ''' Forwards to the parameterless public overload, so other code can trigger the same action
    ''' without an event.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As System.EventArgs) Handles Button1.Click
        Button1_Click()
    End Sub

    Public Sub Button1_Click()

        ' Past the last step the button either closes Form1, when finish_button is set, or
        ' restarts: step_wiz 0, go_next, then step_wiz_n 2.
        If step_wiz > step_wiz_n Then
            If finish_button Then
                Form1.Close()
            Else
                step_wiz = 0
                go_next()
                step_wiz_n = 2
            End If

            Exit Sub
        End If

        If TrackBar.Value = 0 Then
            'make sure it isnt the custom settings~!
            If rest_pan.rb_2_oc.Checked Then

                If Me.Controls.Contains(rest_pan) Then

                    If Not String.IsNullOrEmpty(rest_pan.tb_ckey.Text) Then
                        ' The custom key must be digits separated by spaces: with spaces removed
                        ' it is numeric and it has at least one space. "12 34 56" passes and
                        ' counts 2 spaces.
                        If IsNumeric(rest_pan.tb_ckey.Text.Replace(" ", "")) AndAlso rest_pan.tb_ckey.Text.Contains(" ") Then
                            cnt = 0
                            For Each crt As Char In rest_pan.tb_ckey.Text
                                If crt = " "c Then
                                    cnt += 1
                                End If
                                Application.DoEvents()
                            Next

                            'check if length of the string is long enough
                            If cnt >= key_min_spac Then

                                show_end_pannel()
                            Else
                                'key doesnt appear to be very valid
                                If MessageBox.Show(empty_resttb3, "Alpha CFG - Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                                    show_end_pannel()

                                End If
                            End If
                        Else
                            ' The key is not digits and spaces; on Yes rest_pan.populate_txtbox
                            ' runs and the end panel is not shown.
                            If MessageBox.Show(empty_resttb2, "Alpha CFG - Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                                rest_pan.populate_txtbox()
                            End If


                        End If


                    Else

                        MsgBox(empty_resttb, MsgBoxStyle.Information, "Alpha CFG - Info")

                    End If
                Else
                    'fail safe mechanism
                    rest_pan.rb_1_o.Checked = True
                    ' rest_pan is not hosted in this control, so the first option is selected
                    ' instead and the wizard goes on.
                    show_end_pannel()
                End If

            Else
                show_end_pannel()
            End If

        Else
            show_end_pannel()
        End If


    End Sub

    Sub setup_settings_executive(store As Boolean)
        ' Reload re-reads the stored settings and drops unsaved changes before either direction
        ' runs.
        My.Settings.Reload()

        If store = False Then
            ' The return value is ignored; only its effects on My.Settings.trackb and finished
            ' matter here. A trackb outside 0 to 5 leaves the TrackBar position unchanged.
            check_param_ini(True)

            If My.Settings.trackb = 0 Then
                TrackBar.Value = 0

            End If

            If My.Settings.trackb = 5 Then
                TrackBar.Value = 0
                rest_pan.rb_2_oc.Checked = True
            End If
            If My.Settings.trackb = 1 Then
                TrackBar.Value = 1
            End If

            If My.Settings.trackb = 2 Then
                TrackBar.Value = 2
            End If

            If My.Settings.trackb = 3 Then
                TrackBar.Value = 3
            End If
            '#
            If My.Settings.trackb = 4 Then
                TrackBar.Value = 4
            End If
            load_rect_settings()

        Else
            ' The reverse mapping: position 0 becomes 5 when rb_2_oc is checked, otherwise 0, and
            ' positions 1 to 4 keep their number; a position above 4 leaves trackb as reloaded.
            If TrackBar.Value = 0 Then
                If rest_pan.rb_2_oc.Checked = True Then
                    My.Settings.trackb = 5
                Else
                    My.Settings.trackb = 0
                End If
            ElseIf TrackBar.Value = 1 Then
                My.Settings.trackb = 1

            ElseIf TrackBar.Value = 2 Then
                My.Settings.trackb = 2

            ElseIf TrackBar.Value = 3 Then
                My.Settings.trackb = 3

            ElseIf TrackBar.Value = 4 Then
                My.Settings.trackb = 4

            End If

            ' The level is written as text, e.g. 5 becomes "5", which check_param_ini later reads
            ' back; the language goes to the CurrentUser key.
            Me.set_key(My.Settings.trackb.ToString, False)
            reg_lang(My.Settings.lang, False)

        End If

        ' Save runs for both directions, so the store path persists the new level and the load
        ' path persists what check_param_ini adopted.
        My.Settings.Save()
    End Sub

    Public Sub Button3_Click() Handles Button3.Click 'HIDDEN Restore control
        ' On the host this button does nothing.
        If Not isonhost Then
            Form1.Close()
        End If

    End Sub
End Class
