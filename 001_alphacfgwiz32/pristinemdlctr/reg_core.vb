Imports Microsoft.Win32

''' <summary>
''' Registry work of the wizard: the backup of the service configuration and the system timings.
''' </summary>
Public Module reg_core

    ''' <summary>
    ''' Exports the service configuration to AlphaCfg_Services_backup.reg beside the program through
    ''' regedit, as the registry backup of Registry Repair does. With wait False the export runs on
    ''' while the caller goes on. A missing regedit leaves no backup and no error.
    ''' </summary>
    Public Sub backup_reg32(ByVal wait As Boolean)
        On Error Resume Next
        Dim file As String = AppDomain.CurrentDomain.BaseDirectory & "AlphaCfg_Services_backup.reg"
        Shell("regedit.exe /s /e " + Chr(34) + file + Chr(34) + " " + Chr(34) + "HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Services" + Chr(34), AppWinStyle.Hide, wait)
    End Sub

    ''' <summary>
    ''' True shortens the menu delay and the time Windows waits for services at shutdown; False puts
    ''' Windows' defaults back.
    ''' </summary>
    Public Sub configure_timings(ByVal apply As Boolean)
        On Error Resume Next
        Registry.SetValue("HKEY_CURRENT_USER\Control Panel\Desktop", "MenuShowDelay", If(apply, "0", "400"))
        Registry.SetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control", "WaitToKillServiceTimeout", If(apply, "2000", "20000"))
    End Sub

End Module
