' Stand-in for Windows' Registry Editor (regedit.exe), which this machine lacks. It serves the two
' command lines that Registry Repair's backup and the wizard's service backup run:
'   regedit.exe /s /e "file" "KEY"   exports KEY with all its subkeys and values into a .reg file
'   regedit.exe /s /c "file"         imports such a file
' It works on Mono's registry, in regedit's text format: the header line, [key] lines, then
' "name"="text" and "name"=dword:0000000a lines (@ for the default value). Values of other kinds
' are written as text. A key that the registry does not hold gives a file with only the header.
Imports Microsoft.Win32
Imports System.IO

Module regedit

    Sub Main(ByVal args As String())
        Dim words As New List(Of String)(args)
        words.Remove("/s")
        If words(0) = "/e" Then
            export(words(1), words(2))
        ElseIf words(0) = "/c" Then
            import(words(1))
        End If
    End Sub

    Private Function open_key(ByVal path As String, ByVal create As Boolean) As RegistryKey
        Dim parts As String() = path.Split(New Char() {"\"c}, 2)
        Dim hive As RegistryKey = Nothing
        Select Case parts(0).ToUpperInvariant()
            Case "HKEY_CLASSES_ROOT" : hive = Registry.ClassesRoot
            Case "HKEY_CURRENT_USER" : hive = Registry.CurrentUser
            Case "HKEY_LOCAL_MACHINE" : hive = Registry.LocalMachine
            Case "HKEY_USERS" : hive = Registry.Users
            Case "HKEY_CURRENT_CONFIG" : hive = Registry.CurrentConfig
        End Select
        If hive Is Nothing OrElse parts.Length = 1 Then
            Return hive
        ElseIf create Then
            Return hive.CreateSubKey(parts(1))
        End If
        Return hive.OpenSubKey(parts(1))
    End Function

    Private Sub export(ByVal file As String, ByVal path As String)
        Using writer As New StreamWriter(file, False, Text.Encoding.Unicode)
            writer.WriteLine("Windows Registry Editor Version 5.00")
            Dim key As RegistryKey = open_key(path, False)
            If key IsNot Nothing Then
                write_key(writer, key, path)
            End If
        End Using
    End Sub

    Private Sub write_key(ByVal writer As StreamWriter, ByVal key As RegistryKey, ByVal path As String)
        writer.WriteLine()
        writer.WriteLine("[" & path & "]")
        For Each name As String In key.GetValueNames()
            Dim value As Object = key.GetValue(name)
            Dim line As String = If(name = "", "@", quote(name)) & "="
            If TypeOf value Is Integer Then
                line &= "dword:" & CInt(value).ToString("x8")
            Else
                line &= quote(Convert.ToString(value))
            End If
            writer.WriteLine(line)
        Next
        For Each name As String In key.GetSubKeyNames()
            Using subkey As RegistryKey = key.OpenSubKey(name)
                write_key(writer, subkey, path & "\" & name)
            End Using
        Next
    End Sub

    Private Function quote(ByVal text As String) As String
        Return """" & text.Replace("\", "\\").Replace("""", "\""") & """"
    End Function

    Private Sub import(ByVal file As String)
        Dim key As RegistryKey = Nothing
        For Each line As String In IO.File.ReadAllLines(file)
            If line.StartsWith("[") Then
                key = open_key(line.Substring(1, line.Length - 2), True)
            ElseIf key IsNot Nothing AndAlso (line.StartsWith("@=") OrElse line.StartsWith("""")) Then
                ' pos goes to the = after the name, then to the value.
                Dim pos As Integer = 0
                Dim name As String = ""
                If line(0) = """"c Then
                    name = unquote(line, pos)
                Else
                    pos = 1
                End If
                pos += 1
                If line(pos) = """"c Then
                    key.SetValue(name, unquote(line, pos))
                Else
                    key.SetValue(name, Convert.ToInt32(line.Substring(pos + "dword:".Length), 16), RegistryValueKind.DWord)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reads the quoted text that starts at pos, and leaves pos just after its closing quote.
    ''' </summary>
    Private Function unquote(ByVal line As String, ByRef pos As Integer) As String
        Dim text As New Text.StringBuilder()
        pos += 1
        While line(pos) <> """"c
            If line(pos) = "\"c Then
                pos += 1
            End If
            text.Append(line(pos))
            pos += 1
        End While
        pos += 1
        Return text.ToString()
    End Function

End Module
