<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives Registry Repair's main window, shown as the program shows it.
''' </summary>
Public Class registry_repair_tests
    Implements IDisposable

    ''' <summary>
    ''' A key of the test's own, which kept_state records and puts back. The backup covers it: it
    ''' appears in the node-5 file.
    ''' </summary>
    Const probe As String = "HKEY_CURRENT_USER\Software\PristineRReg32p.Tests"
    Shared ReadOnly backups As String = IO.Path.Combine(Global.PristineRReg32p.My.MyProject.Application.Info.DirectoryPath, "Backups")

    Private ReadOnly kept As kept_state = New kept_state(Global.PristineRReg32p.My.MySettings.Default, probe)
    ''' <summary>
    ''' Recorded before any test runs, so Dispose deletes the directory only if a test created it.
    ''' </summary>
    Private ReadOnly had_backups As Boolean = IO.Directory.Exists(backups)
    Private ReadOnly main As New prrmainform()

    Public Sub New()
        ' Shown first, as the program shows it, before any panel button is clicked.
        main.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        main.Close()
        kept.Dispose()
        If Not had_backups AndAlso IO.Directory.Exists(backups) Then
            IO.Directory.Delete(backups, True)
        End If
    End Sub

    Private Function backup_file(ByVal node As Integer) As String
        Return IO.Path.Combine(backups, "Registry", "PristineRegistryRepair_RegBackupFile_node" & node & ".reg")
    End Function

    <Fact>
    Public Sub backup_saves_the_five_branches_and_loads_them_back()
        reg.put(probe, "kept", "before")

        ' Saves the backup from the dialog, then confirms the message that follows.
        Dim answered As List(Of String) = dialogs.answering({"Save Backup", "OK"}, AddressOf main.preg.Button1.PerformClick)
        Assert.Contains("Manage Registry Backup", answered)
        ' Done comes once every file is written.
        Assert.Contains("""kept""=""before""", IO.File.ReadAllText(backup_file(5)))
        For Each file As String In Enumerable.Range(1, 5).Select(AddressOf backup_file)
            Assert.StartsWith("Windows Registry Editor Version 5.00", IO.File.ReadAllText(file))
        Next

        ' Changed after the save, so the load has to bring back "before".
        reg.put(probe, "kept", "after")
        dialogs.answering({"Load Backup", "OK"}, AddressOf main.preg.Button1.PerformClick)
        Assert.Equal("before", reg.read(probe, "kept"))
    End Sub

    <Fact>
    Public Sub load_backup_without_a_saved_backup_reports_the_failure()
        ' Leaves nothing to load, so the load fails.
        If IO.Directory.Exists(backups) Then
            IO.Directory.Delete(backups, True)
        End If
        Dim backup As New frm_backup()
        backup.Show()

        ' Exactly one message comes up, and OK dismisses it.
        Assert.Single(dialogs.answering({"OK"}, AddressOf backup.Button2.PerformClick))
        ' The error message, where Done would have closed the form.
        Assert.False(backup.IsDisposed)
        Assert.Equal("Manage Registry Backup", backup.Text)
        backup.Close()
    End Sub

    <Fact>
    Public Sub about_opens_from_the_main_panel()
        ' Cancel closes About once its title has been recorded.
        Dim answered As List(Of String) = dialogs.answering({"Cancel"}, AddressOf main.preg.Button2.PerformClick)
        Assert.Contains("About Pristine(r) Registry Repair", answered)
    End Sub
End Class
