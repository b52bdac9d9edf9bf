<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives Registry Repair's main window, shown as the program shows it.
''' </summary>
Public Class registry_repair_tests
    Implements IDisposable

    Const probe As String = "HKEY_CURRENT_USER\Software\PristineRReg32p.Tests"
    Shared ReadOnly backups As String = IO.Path.Combine(Global.PristineRReg32p.My.MyProject.Application.Info.DirectoryPath, "Backups")

    Private ReadOnly kept As kept_state = New kept_state(Global.PristineRReg32p.My.MySettings.Default, probe)
    Private ReadOnly had_backups As Boolean = IO.Directory.Exists(backups)
    Private ReadOnly main As New prrmainform()

    Public Sub New()
        main.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        main.Close()
        kept.Dispose()
        If Not had_backups AndAlso IO.Directory.Exists(backups) Then
            IO.Directory.Delete(backups, True)
        End If
    End Sub

    ''' <summary>
    ''' Waits for what regedit, started without waiting, does in processes of its own.
    ''' </summary>
    Private Function within_a_minute(ByVal done As Func(Of Boolean)) As Boolean
        Dim until As Date = Date.Now.AddMinutes(1)
        Do Until done() OrElse Date.Now > until
            Threading.Thread.Sleep(200)
        Loop
        Return done()
    End Function

    Private Function backup_file(ByVal node As Integer) As String
        Return IO.Path.Combine(backups, "Registry", "PristineRegistryRepair_RegBackupFile_node" & node & ".reg")
    End Function

    <Fact>
    Public Sub backup_saves_the_five_branches_and_loads_them_back()
        reg.put(probe, "kept", "before")

        Dim answered As List(Of String) = dialogs.answering({"Save Backup", "OK"}, AddressOf main.preg.Button1.PerformClick)
        Assert.Contains("Manage Registry Backup", answered)
        Assert.True(within_a_minute(Function() IO.File.Exists(backup_file(5)) AndAlso IO.File.ReadAllText(backup_file(5)).Contains("""kept""=""before""")))
        For Each file As String In Enumerable.Range(1, 5).Select(AddressOf backup_file)
            Assert.True(within_a_minute(Function() IO.File.Exists(file) AndAlso IO.File.ReadAllText(file).StartsWith("Windows Registry Editor Version 5.00")))
        Next

        reg.put(probe, "kept", "after")
        dialogs.answering({"Load Backup", "OK"}, AddressOf main.preg.Button1.PerformClick)
        Assert.True(within_a_minute(Function() "before".Equals(reg.read(probe, "kept"))))
    End Sub

    <Fact>
    Public Sub about_opens_from_the_main_panel()
        Dim answered As List(Of String) = dialogs.answering({"Cancel"}, AddressOf main.preg.Button2.PerformClick)
        Assert.Contains("About Pristine(r) Registry Repair", answered)
    End Sub
End Class
