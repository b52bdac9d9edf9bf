Imports System.Reflection
Imports alphacfgwiz32.uc_cfg_mod1

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the wizard control of a Form1 that is never shown: showing it runs the security check,
''' which stops the program where the product's files are absent. The tests begin behind it.
''' </summary>
Public Class wizard_tests
    Implements IDisposable

    ''' <summary>
    ''' Ends with a backslash, so a serv name appended to it gives that service's key, as in
    ''' starts() and the seeding loop.
    ''' </summary>
    Const services As String = "HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Services\"
    ''' <summary>
    ''' The wizard keeps acfg_initmod1_config and acfg_initmod1_param here. The constructor deletes
    ''' the key, so no saved code is present when a test starts.
    ''' </summary>
    Const config_key As String = "HKEY_LOCAL_MACHINE\SOFTWARE\PristinePerformanceInjector"
    ' Where configure_timings and theme_config write.
    Const control As String = "HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control"
    ''' <summary>
    ''' Holds MenuShowDelay. The level tests read "0" here as the sign that the faster timings were
    ''' applied.
    ''' </summary>
    Const desktop As String = "HKEY_CURRENT_USER\Control Panel\Desktop"
    ''' <summary>
    ''' Holds VisualFXSetting: 2 after theme_config(True), 0 after theme_config(False).
    ''' </summary>
    Const visual_effects As String = "HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\VisualEffects"
    ' The seeded services: start mode (2 Auto, 3 Manual, 4 Disabled) and whether each runs.
    Shared ReadOnly seeded As serv() = {serv.SCardSvr, serv.LmHosts, serv.RemoteRegistry, serv.Spooler, serv.Themes, serv.wscsvc}
    ''' <summary>
    ''' Matches seeded by index, so "2 2 3 2 2 2" is what starts() gives right after seeding and
    ''' after a full restore.
    ''' </summary>
    Shared ReadOnly seeded_start As Integer() = {2, 2, 3, 2, 2, 2}

    ''' <summary>
    ''' This is the default instance that the wizard itself reads and saves, so the tests see its
    ''' changes without reloading.
    ''' </summary>
    Private ReadOnly settings As Global.alphacfgwiz32.My.MySettings = Global.alphacfgwiz32.My.MySettings.Default
    ''' <summary>
    ''' Assigned in Sub New, before any key is written. Its Dispose therefore puts back the values
    ''' found at that moment and removes the keys the test created.
    ''' </summary>
    Private ReadOnly kept As kept_state
    ''' <summary>
    ''' A field initializer, so it runs before the body of Sub New. The form is never shown, which
    ''' keeps its security check from running.
    ''' </summary>
    Private ReadOnly wizard As uc_cfg_mod1 = New Form1().cfg

    Public Sub New()
        ' Resets every setting to its default and records the six service keys, the saved-code
        ' key, the two product keys and the three keys the timings and visual effects touch.
        kept = New kept_state(settings, (From s In seeded Select services & s.ToString()).Concat({config_key,
            "HKEY_LOCAL_MACHINE\SOFTWARE\Pristine", "HKEY_CURRENT_USER\SOFTWARE\Pristine Performance Injector",
            control, desktop, visual_effects}).ToArray())
        ' kept has already recorded this key, so deleting it here is undone at Dispose.
        reg.delete(config_key)
        For n As Integer = 0 To seeded.Length - 1
            reg.put(services & seeded(n).ToString(), "Start", seeded_start(n))
            reg.put(services & seeded(n).ToString(), "State", If(seeded_start(n) = 2, "Running", "Stopped"))
        Next
        ' The agreement dialog was accepted before.
        settings.rb_agree = True
        ' Saved so that a Form1 created later in the test, which may read the settings afresh,
        ' also finds the agreement accepted.
        settings.Save()
        ' The start of the control's Load, before its security check.
        wizard.setup_settings_executive(False)
    End Sub

    ''' <summary>
    ''' Restores state first, then removes the two files the wizard writes. File.Delete does not
    ''' fail when a file is absent.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        kept.Dispose()
        IO.File.Delete(program_file("Configuration_code.txt"))
        IO.File.Delete(program_file("AlphaCfg_Services_backup.reg"))
    End Sub

    Private Function program_file(ByVal name As String) As String
        Return IO.Path.Combine(Global.alphacfgwiz32.My.MyProject.Application.Info.DirectoryPath, name)
    End Function

    ''' <summary>
    ''' The Start values of the seeded services in seeded order, joined by spaces. A missing value
    ''' leaves an empty token.
    ''' </summary>
    Private Function starts() As String
        Return String.Join(" ", seeded.Select(Function(s) reg.read(services & s.ToString(), "Start")))
    End Function

    ''' <summary>
    ''' Reads a private instance field by reflection. It is used for state the control does not
    ''' expose, such as its progress window and fade opacities.
    ''' </summary>
    Private Function field(ByVal name As String) As Object
        Return GetType(uc_cfg_mod1).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(wizard)
    End Function

    ''' <summary>
    ''' Each row gives a level, the option box, the expected Start values and the Spooler's state.
    ''' Level 2 moves four of the six services from 2 to 3, while LmHosts and Themes stay Automatic.
    ''' Level 4 with the box ticked disables all six, and only then does Spooler end Stopped.
    ''' </summary>
    <Theory>
    <InlineData(2, False, "3 2 3 3 2 3", "Running")>
    <InlineData(3, False, "3 3 3 3 2 3", "Running")>
    <InlineData(4, True, "4 4 4 4 4 4", "Stopped")>
    Public Sub preset_level_lowers_its_services_by_grade_and_saves_the_code(ByVal level As Integer, ByVal engines As Boolean, ByVal expected As String, ByVal spooler_state As String)
        wizard.TrackBar.Value = level
        wizard.Ch_alpha.Checked = engines
        ' Called directly, so the whole apply has finished when the asserts run.
        wizard.Button1_Click()

        Assert.Equal(expected, starts())
        Assert.Equal(spooler_state, reg.read(services & "Spooler", "State"))
        ' One token a serv value, each followed by a space (which the settings file does not keep).
        Dim saved As String = reg.read(config_key, "acfg_initmod1_config")
        Dim code As String() = saved.Split(" "c)
        ' 74 serv values, each followed by a space, give 74 tokens plus the empty one after the
        ' last space.
        Assert.Equal(75, code.Length)
        ' UxTuneUp is not seeded, so its token is 0101, the token given to a service that could
        ' not be read.
        Assert.Equal({"00", "00", "1", "00", "0101"}, {code(serv.SCardSvr), code(serv.Spooler), code(serv.RemoteRegistry), code(serv.Themes), code(serv.UxTuneUp)})
        ' Trimmed because the settings file drops the trailing space.
        Assert.Equal(saved.Trim(), settings.s.Trim())
        ' The level is saved as text, which tells the restore which grade was applied.
        Assert.Equal(level.ToString(), reg.read(config_key, "acfg_initmod1_param"))
        Assert.Contains(settings.s, IO.File.ReadAllText(program_file("Configuration_code.txt")))
        Assert.True(settings.finished)
        ' The faster timings from level 3, visual effects off at level 4.
        Assert.Equal(level >= 3, reg.read(desktop, "MenuShowDelay") = "0")
        Assert.Equal(level = 4, reg.read(visual_effects, "VisualFXSetting") = 2)
        Dim progress As pristinemdlctr.proc_diag = field("wpctro")
        ' The stage stops at 6 of 6 and percent at 100, and the button is enabled so the window
        ' can be closed.
        Assert.Equal({100, 6}, {progress.percent, progress.puff})
        Assert.True(progress.buttbool)
    End Sub

    <Fact>
    Public Sub custom_level_lowers_the_services_of_the_ticked_steps()
        wizard.TrackBar.Value = 1
        ' Ticks step 1 (Smart Card), step 19 (visual effects) and step 21 (experimental engines).
        Do While wizard.step_wiz <= 22
            ' Each click moves to the next page. step_wiz then counts one more than the step
            ' numbers above, so the box is ticked on pages 2, 20 and 22. The loop ends once the
            ' page passes 22.
            wizard.Button2_Click()
            wizard.CheckBox1.Checked = {2, 20, 22}.Contains(wizard.step_wiz)
        Loop
        wizard.Button1_Click()

        ' Only SCardSvr (step 1) and Themes (the visual-effects step) are disabled. RemoteRegistry
        ' keeps its seeded Manual mode.
        Assert.Equal("4 2 3 2 4 2", starts())
        Assert.Equal("Stopped", reg.read(services & "SCardSvr", "State"))
        Assert.Equal(2, reg.read(visual_effects, "VisualFXSetting"))
        ' Level 1 is the custom grade and is saved as "1".
        Assert.Equal("1", reg.read(config_key, "acfg_initmod1_param"))
        Assert.True(settings.finished)
    End Sub

    ''' <summary>
    ''' lost: what the registry has lost of the snapshot since it was saved (the key, the value, or
    ''' the value's text), where the settings still hold it.
    ''' </summary>
    <Theory>
    <InlineData("")>
    <InlineData("key")>
    <InlineData("value")>
    <InlineData("text")>
    Public Sub restore_from_the_wizard_brings_back_the_snapshot_and_clears_the_finished_state(ByVal lost As String)
        ' A level-4 apply first, so there is a snapshot to restore.
        wizard.TrackBar.Value = 4
        wizard.Ch_alpha.Checked = True
        wizard.Button1_Click()
        Assert.Equal("4 4 4 4 4 4", starts())
        Dim snapshot As String = settings.s
        ' Each case removes the snapshot from the registry in a different way. The restore then
        ' has to fall back on settings.s.
        If lost = "key" Then
            reg.delete(config_key)
        ElseIf lost <> "" Then
            Using key As RegistryKey = reg.open(config_key, True)
                If lost = "value" Then key.DeleteValue("acfg_initmod1_config") Else key.SetValue("acfg_initmod1_config", "")
                key.Flush()
            End Using
        End If

        ' A fresh control, as on a later run of the program. It must find the snapshot from what
        ' was saved, not from state left in memory.
        Dim again As uc_cfg_mod1 = New Form1().cfg
        again.Button2_Click()
        ' Chooses to restore the saved snapshot rather than a typed code.
        again.rest_pan.rb_1_o.Checked = True
        again.Button1_Click()

        Assert.Equal(String.Join(" ", seeded_start), starts())
        Assert.Equal("Running", reg.read(services & "Spooler", "State"))
        ' configure_timings(False) writes back the default 20000.
        Assert.Equal("20000", reg.read(control, "WaitToKillServiceTimeout"))
        Assert.False(settings.finished)
        Assert.Null(reg.read(config_key, "acfg_initmod1_param"))
        ' The restore reads the snapshot from the settings but leaves it unchanged.
        Assert.Equal(snapshot, settings.s)
    End Sub

    <Fact>
    Public Sub command_line_restore_brings_back_the_snapshot_and_clears_the_finished_state()
        ' Each run gets its own home. Through MONO_REGISTRY_PATH, the program's registry lies
        ' there, apart from the test's registry.
        Dim home As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(home)
        ' One token for each of the 74 serv values. Every service left at 0101 restores Automatic.
        Dim code As String() = Enumerable.Repeat("0101", 74).ToArray()
        code(serv.Spooler) = "00"
        code(serv.RemoteRegistry) = "0"
        IO.File.WriteAllLines(IO.Path.Combine(home, "seed.reg"), {"Windows Registry Editor Version 5.00", "",
            "[" & services & "Spooler]", """Start""=dword:00000004", "",
            "[" & services & "RemoteRegistry]", """Start""=dword:00000002", "",
            "[" & config_key & "]", """acfg_initmod1_param""=""4""", """acfg_initmod1_config""=""" & String.Concat(code.Select(Function(t) t & " ")) & """"})
        ' Seeds the current modes, Spooler Disabled and RemoteRegistry Automatic, together with a
        ' saved level-4 code.
        reg.run(home, "regedit.exe", "/s /c """ & IO.Path.Combine(home, "seed.reg") & """")

        reg.run(home, program_file("alphacfgwiz32.exe"), "restore")

        ' The token "00" brings Spooler back to Automatic and Running. The token "0" makes
        ' RemoteRegistry Disabled.
        Assert.Equal("dword:00000002", reg.exported(home, services & "Spooler", "Start"))
        Assert.Equal("""Running""", reg.exported(home, services & "Spooler", "State"))
        Assert.Equal("dword:00000004", reg.exported(home, services & "RemoteRegistry", "Start"))
        ' Read through regedit because the values sit in the registry under home, not in the
        ' test's registry.
        Assert.Null(reg.exported(home, config_key, "acfg_initmod1_param"))
        IO.Directory.Delete(home, True)
    End Sub

    <Fact>
    Public Sub own_code_typed_in_the_restore_panel_is_applied()
        Dim code As String() = Enumerable.Repeat("0101", 74).ToArray()
        code(serv.SCardSvr) = "0"
        ' "0" restores Disabled and "1" restores Manual, so the expected modes are 4 for SCardSvr
        ' and 3 for Spooler.
        code(serv.Spooler) = "1"
        wizard.Button2_Click()
        wizard.rest_pan.rb_2_oc.Checked = True
        wizard.rest_pan.tb_ckey.Text = String.Concat(code.Select(Function(t) t & " "))
        wizard.Button1_Click()

        ' 0101, the token of a service that could not be read, restores Automatic.
        Assert.Equal("4 2 2 3 2 2", starts())
        ' "5" marks a restore from a typed code.
        Assert.Equal("5", reg.read(config_key, "acfg_initmod1_param"))
    End Sub

    <Fact>
    Public Sub restore_panel_refuses_an_empty_a_non_numeric_or_a_short_code_unless_confirmed()
        wizard.Button2_Click()
        wizard.rest_pan.rb_2_oc.Checked = True

        wizard.rest_pan.tb_ckey.Text = ""
        ' An empty code gives only an error, which OK dismisses.
        dialogs.answering({"OK"}, AddressOf wizard.Button1_Click)
        wizard.rest_pan.tb_ckey.Text = "1 x 0"
        ' Answering Yes to the offer of an example fills the box with settings.s_orig.
        dialogs.answering({"Yes"}, AddressOf wizard.Button1_Click)
        ' Asked for an example, the box gets the example code.
        Assert.Equal(settings.s_orig, wizard.rest_pan.tb_ckey.Text)
        wizard.rest_pan.tb_ckey.Text = "0 0 0 0 "
        ' A code shorter than 74 tokens asks for confirmation. No leaves every mode and the
        ' finished flag as they were.
        dialogs.answering({"No"}, AddressOf wizard.Button1_Click)

        Assert.Equal(String.Join(" ", seeded_start), starts())
        Assert.False(settings.finished)
        wizard.rest_pan.tb_ckey.Text = "0 0 0 0 "
        dialogs.answering({"Yes"}, AddressOf wizard.Button1_Click)
        ' The services past the short code's end keep their modes.
        Assert.Equal("4 4 4 2 2 2", starts())
    End Sub

    <Fact>
    Public Sub security_check_refuses_where_the_products_files_are_absent()
        Dim passed As Boolean = True
        ' The dialogs helper answers the one message the check shows before it returns False.
        Dim answered As List(Of String) = dialogs.answering({"OK"}, Sub() passed = wizard.check_security())
        Assert.False(passed)
        Assert.Single(answered)
    End Sub

    <Fact>
    Public Sub option_box_keeps_its_choice_per_level()
        ' Level 4 ticks the box; the box then appears cleared at level 3 and ticked again back at
        ' level 4.
        wizard.TrackBar.Value = 4
        wizard.Ch_alpha.Checked = True
        wizard.TrackBar.Value = 3
        Assert.False(wizard.Ch_alpha.Checked)
        wizard.TrackBar.Value = 4
        Assert.True(wizard.Ch_alpha.Checked)
        ' The two settings hold True as ticked at level 4 and False as left at level 3.
        Assert.Equal({True, False}, {settings.ch_alpha_rect1, settings.ch_alpha_rect2})
    End Sub

    <Fact>
    Public Sub step_caption_brings_back_the_first_page()
        wizard.TrackBar.Value = 1
        wizard.Button2_Click()
        wizard.Button2_Click()
        ' OnClick is protected, so it is called by reflection to raise the label's Click.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(wizard.Lab_step, {EventArgs.Empty})

        Assert.Equal(1, wizard.step_wiz)
        Assert.EndsWith("1/2", wizard.Lab_step.Text)
        Assert.Equal("Welcome to Alpha Cfg Wizard", wizard.Lab_tittle.Text)
    End Sub

    <Fact>
    Public Sub fade_ends_with_the_timer_stopped_at_full_opacity()
        ' Set once the security check has passed.
        GetType(uc_cfg_mod1).GetField("fadebol", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(wizard, True)
        wizard.TrackBar.Value = 4
        wizard.TrackBar.Value = 3
        Assert.True(wizard.Tm_2exec32.Enabled)
        ' Application.DoEvents lets the timer tick. The 10-second limit keeps a timer that never
        ' stops from hanging the test.
        Dim until As Date = Date.Now.AddSeconds(10)
        Do While wizard.Tm_2exec32.Enabled AndAlso Date.Now < until
            Application.DoEvents()
        Loop

        Assert.False(wizard.Tm_2exec32.Enabled)
        ' Single literals, because the opacity fields are Single.
        Assert.Equal({1.0!, 1.0!}, {field("_fadeOpacity2"), field("_fadeOpacity3")})
    End Sub
End Class
