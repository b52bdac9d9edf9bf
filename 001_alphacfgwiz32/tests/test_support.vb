Imports System.Configuration

''' <summary>
''' Starts a test from the default settings and puts back, when disposed, the settings and the
''' registry keys that the test touches.
''' </summary>
Public Class kept_state
    Implements IDisposable

    Private ReadOnly settings As ApplicationSettingsBase
    Private ReadOnly setting_values As New Dictionary(Of String, Object)
    Private ReadOnly key_values As New Dictionary(Of String, Dictionary(Of String, Object))
    Private ReadOnly new_keys As New List(Of String)

    Public Sub New(ByVal settings As ApplicationSettingsBase, ByVal ParamArray keys As String())
        Me.settings = settings
        For Each p As SettingsProperty In settings.Properties
            setting_values(p.Name) = settings(p.Name)
            settings(p.Name) = Convert.ChangeType(p.DefaultValue, p.PropertyType)
        Next
        settings.Save()
        For Each path As String In keys
            keep(path)
        Next
    End Sub

    ''' <summary>
    ''' Remembers the values of the key, or, where it does not exist, the first part of its path
    ''' that does not.
    ''' </summary>
    Private Sub keep(ByVal path As String)
        Dim parts As String() = path.Split("\"c)
        For n As Integer = 2 To parts.Length
            Dim part As String = String.Join("\", parts, 0, n)
            Using key As RegistryKey = reg.open(part)
                If key Is Nothing Then
                    new_keys.Add(part)
                    Exit Sub
                ElseIf n = parts.Length Then
                    key_values(path) = key.GetValueNames().ToDictionary(Function(name) name, Function(name) key.GetValue(name))
                End If
            End Using
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each setting As KeyValuePair(Of String, Object) In setting_values
            settings(setting.Key) = setting.Value
        Next
        settings.Save()
        For Each kept As KeyValuePair(Of String, Dictionary(Of String, Object)) In key_values
            Using key As RegistryKey = reg.open(kept.Key, True)
                For Each name As String In key.GetValueNames().Except(kept.Value.Keys).ToList()
                    key.DeleteValue(name)
                Next
                For Each value As KeyValuePair(Of String, Object) In kept.Value
                    key.SetValue(value.Key, value.Value)
                Next
                key.Flush()
            End Using
        Next
        For Each path As String In new_keys
            reg.delete(path)
        Next
    End Sub
End Class

''' <summary>
''' The registry by full paths such as HKEY_LOCAL_MACHINE\SOFTWARE\x. Each call opens and closes its
''' key and flushes what it writes, so that Mono re-reads the key after another process changes it.
''' </summary>
Public Module reg
    Public Function open(ByVal path As String, Optional ByVal create As Boolean = False) As RegistryKey
        Dim parts As String() = path.Split(New Char() {"\"c}, 2)
        If create Then
            Return hive(parts(0)).CreateSubKey(parts(1))
        End If
        Return hive(parts(0)).OpenSubKey(parts(1))
    End Function

    Private Function hive(ByVal name As String) As RegistryKey
        Return If(name = "HKEY_LOCAL_MACHINE", Registry.LocalMachine, Registry.CurrentUser)
    End Function

    Public Sub put(ByVal path As String, ByVal name As String, ByVal value As Object)
        Using key As RegistryKey = open(path, True)
            key.SetValue(name, value)
            key.Flush()
        End Using
    End Sub

    Public Function read(ByVal path As String, ByVal name As String) As Object
        Using key As RegistryKey = open(path)
            Return If(key Is Nothing, Nothing, key.GetValue(name))
        End Using
    End Function

    ''' <summary>
    ''' Deletes the key key by key from the leaves up: Mono forgets its cache of each key that it
    ''' deletes, but not that of the keys below it.
    ''' </summary>
    Public Sub delete(ByVal path As String)
        Using key As RegistryKey = open(path)
            If key Is Nothing Then
                Exit Sub
            End If
            For Each name As String In key.GetSubKeyNames()
                delete(path & "\" & name)
            Next
        End Using
        Dim parts As String() = path.Split(New Char() {"\"c}, 2)
        hive(parts(0)).DeleteSubKey(parts(1), False)
    End Sub

    ''' <summary>
    ''' Runs a program to its end in a process whose registry and user files lie under home, apart
    ''' from those of the test (Mono keeps the registry where MONO_REGISTRY_PATH says).
    ''' </summary>
    Public Sub run(ByVal home As String, ByVal file As String, ByVal arguments As String)
        Dim info As New Diagnostics.ProcessStartInfo(file, arguments)
        info.UseShellExecute = False
        info.EnvironmentVariables("MONO_REGISTRY_PATH") = IO.Path.Combine(home, "registry")
        info.EnvironmentVariables("HOME") = home
        Assert.True(Diagnostics.Process.Start(info).WaitForExit(120000))
    End Sub

    ''' <summary>
    ''' Reads a value of the registry under home through regedit, found on PATH, which exports the
    ''' key to a file. Gives the text after = on the value's line, or Nothing where the key or the
    ''' value is absent.
    ''' </summary>
    Public Function exported(ByVal home As String, ByVal path As String, ByVal name As String) As String
        Dim file As String = IO.Path.Combine(home, "export.reg")
        run(home, "regedit.exe", "/s /e """ & file & """ """ & path & """")
        Dim line As String = IO.File.ReadAllLines(file).FirstOrDefault(Function(text) text.StartsWith("""" & name & """="))
        Return If(line Is Nothing, Nothing, line.Substring(name.Length + 3))
    End Function
End Module

''' <summary>
''' Answers the program's modal dialogs from the test: while the action runs, a timer takes each
''' new dialog on top and clicks its button whose caption is one of the answers, or else closes it.
''' The click is posted, so that the timer goes on answering the dialogs that the click opens.
''' Gives the titles of the dialogs that it answered.
''' </summary>
Public Module dialogs
    Public Function answering(ByVal answers As String(), ByVal action As Action) As List(Of String)
        Dim titles As New List(Of String)
        Dim seen As New HashSet(Of Form)
        Using timer As New Timer()
            timer.Interval = 100
            AddHandler timer.Tick, Sub()
                                       Dim top As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal)
                                       If top Is Nothing OrElse Not seen.Add(top) Then
                                           Exit Sub
                                       End If
                                       titles.Add(top.Text)
                                       Dim button As Button = all_controls(top).OfType(Of Button)().FirstOrDefault(Function(b) answers.Contains(b.Text.Replace("&", "")))
                                       If button Is Nothing Then
                                           top.BeginInvoke(New Action(AddressOf top.Close))
                                       Else
                                           top.BeginInvoke(New Action(AddressOf button.PerformClick))
                                       End If
                                   End Sub
            timer.Start()
            action()
        End Using
        Return titles
    End Function

    Private Function all_controls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(all_controls(c)))
    End Function
End Module
