Imports Microsoft.Win32

''' <summary>
''' The visual effects setting of Windows.
''' </summary>
Public Module theme

    ''' <summary>
    ''' True sets the visual effects to "Adjust for best performance" (2); False gives the choice back
    ''' to Windows (0), its default.
    ''' </summary>
    Public Sub theme_config(ByVal apply As Boolean)
        On Error Resume Next
        Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\VisualEffects", "VisualFXSetting", If(apply, 2, 0), RegistryValueKind.DWord)
    End Sub

End Module
