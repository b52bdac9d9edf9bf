''' <summary>
''' Saves five registry root keys to .reg files in the application's Backups\Registry folder by
''' running regedit.exe, and restores them the same way. Load sets the folder path before set_text2
''' runs, because set_text2 writes that path into Label1. Export and import handle the keys in a
''' fixed order, one regedit process at a time. A nonzero exit code becomes an exception, so the
''' first failure skips the keys after it. set_text2 sets captions and messages for My.Settings.lang
''' 0 or 1, and runs again after an error to replace the wait caption.
''' </summary>
Public Class frm_backup
    Dim saved_loc As String
    Private save_message As String = "Backup is saved in: "
    Dim backup_name1 As String = "PristineRegistryRepair_RegBackupFile_node1.reg"
    Dim backup_name2 As String = "PristineRegistryRepair_RegBackupFile_node2.reg"
    Dim backup_name3 As String = "PristineRegistryRepair_RegBackupFile_node3.reg"
    Dim backup_name4 As String = "PristineRegistryRepair_RegBackupFile_node4.reg"
    Dim backup_name5 As String = "PristineRegistryRepair_RegBackupFile_node5.reg"
    Public messagebox_data As String = "Done!"
    Dim wait_str As String = "Wait ..."

    Private Sub frm_backup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' This value must be set before set_text2, which appends it to the label text.
        saved_loc = My.Application.Info.DirectoryPath + "\Backups\Registry"
        Call set_text2()
    End Sub

    Private Sub set_text2()
        ' For any other lang value, no caption changes: the designer texts and the field
        ' initializers stay, and only Label1 is rewritten.
        If My.Settings.lang = 0 Then
            Me.Text = "Manage Registry Backup"
            lab_tl.Text = "In case of damage, once saved, registry settings can be restored."
            save_message = "Backup is saved in: "
            Button2.Text = "Load Backup"
            Button3.Text = "Close"
            Button1.Text = "Save Backup"
            messagebox_data = "Done!"
            wait_str = "Please Wait ..."
        ElseIf My.Settings.lang = 1 Then
            Me.Text = "Gestionati copia de rezerva a Registrului"
            lab_tl.Text = "În caz de avarie, o dată salvate, setările de registru pot fi restaurate."
            save_message = "Copia de rezervă este salvată în: "
            Button2.Text = "Incărcați Copia de Rezervă"
            Button3.Text = "Inchideți"
            Button1.Text = "Salvați Copia de Rezervă"
            messagebox_data = "Gata!"
            wait_str = "Asteptati ..."
        End If
        Label1.Text = save_message + saved_loc
    End Sub

    Sub RegeditExport(ByVal sKey As String, ByVal sFilename As String)
        ' Chr(34) quotes the file and key so paths with spaces stay one argument. Each export ends
        ' before the next one starts, and a failed start or export reaches the caller's Catch.
        With Process.Start(New ProcessStartInfo("regedit.exe", "/s /e " + Chr(34) + sFilename + Chr(34) + " " + Chr(34) + sKey + Chr(34)) With {.UseShellExecute = False})
            ' The wait blocks the UI thread until regedit finishes.
            .WaitForExit()
            If .ExitCode <> 0 Then Throw New Exception("regedit.exe exit code " & .ExitCode)
        End With
    End Sub

    Sub RegeditImport(ByVal sFilename As String)
        ' Uses the same quoting, wait and exit-code check as RegeditExport, so files are imported
        ' one at a time in the order the caller gives.
        With Process.Start(New ProcessStartInfo("regedit.exe", "/s /c " + Chr(34) + sFilename + Chr(34)) With {.UseShellExecute = False})
            .WaitForExit()
            If .ExitCode <> 0 Then Throw New Exception("regedit.exe exit code " & .ExitCode)
        End With
    End Sub

    Public Sub export_n()
        ' The title shows the wait text while the exports run. On success the form closes, and on
        ' failure set_text2 puts the normal title back.
        Me.Text = wait_str
        check_dir()
        Try
            RegeditExport("HKEY_CURRENT_CONFIG", saved_loc + "\" + backup_name1)
            ' DoEvents lets the form repaint between the exports, each of which blocks the thread.
            Application.DoEvents()
            RegeditExport("HKEY_CLASSES_ROOT", saved_loc + "\" + backup_name2)
            Application.DoEvents()
            RegeditExport("HKEY_LOCAL_MACHINE", saved_loc + "\" + backup_name3)
            Application.DoEvents()
            RegeditExport("HKEY_USERS", saved_loc + "\" + backup_name4)
            Application.DoEvents()
            RegeditExport("HKEY_CURRENT_USER", saved_loc + "\" + backup_name5)
            ' Reached only when all five exports returned exit code 0.
            Call univ_messagebox()
            Me.Close()
        Catch ex As Exception
            Call err_mess(ErrorToString())
            ' Restores the captions changed by the wait text, leaving the form open to retry.
            Call set_text2()
        End Try
    End Sub

    Private Sub check_dir()
        ' A failed Create is ignored here: regedit's export to the missing folder then fails, and
        ' that is reported.
        On Error Resume Next
        Dim new_dir As New IO.DirectoryInfo(saved_loc)
        If new_dir.Exists = False Then
            new_dir.Create()
        End If
    End Sub

    Private Sub err_mess(ByVal message As String)
        MsgBox("An error has occurred." + vbNewLine + "Error code: " + message, MsgBoxStyle.Critical, "Pristine(r) Registry Repair")
    End Sub

    ''' <summary>
    ''' Same order as export_n, so nodeN always pairs with the same key for both saving and loading.
    ''' </summary>
    Private Sub import_n()
        Me.Text = wait_str
        check_dir()
        Try
            RegeditImport(saved_loc + "\" + backup_name1)
            Application.DoEvents()
            RegeditImport(saved_loc + "\" + backup_name2)
            Application.DoEvents()
            RegeditImport(saved_loc + "\" + backup_name3)
            Application.DoEvents()
            RegeditImport(saved_loc + "\" + backup_name4)
            Application.DoEvents()
            RegeditImport(saved_loc + "\" + backup_name5)
            Application.DoEvents()
            Call univ_messagebox()
            Me.Close()
        Catch ex As Exception
            ' If any import fails, every one of the five files is opened through the shell,
            ' leaving each to the system's default action for .reg files. Only an error while
            ' opening them is reported, and then the captions are reset.
            Try
                Process.Start(saved_loc + "\" + backup_name1)
                Process.Start(saved_loc + "\" + backup_name2)
                Process.Start(saved_loc + "\" + backup_name3)
                Process.Start(saved_loc + "\" + backup_name4)
                Process.Start(saved_loc + "\" + backup_name5)
            Catch ex1 As Exception
                Call err_mess(ErrorToString())
                Call set_text2()
            End Try
        End Try

    End Sub

    ''' <summary>
    ''' messagebox_data is public, and set_text2 replaces it with the text for the current language.
    ''' </summary>
    Public Sub univ_messagebox()
        MsgBox(messagebox_data, MsgBoxStyle.Information, "Pristine(r) Registry Repair")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Call export_n()
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        On Error Resume Next
        Call check_dir()
        saved_loc = My.Application.Info.DirectoryPath + "\Backups\Registry"
        ' Opens the backup folder in the shell. On Error Resume Next makes any failure here
        ' silent.
        Process.Start(saved_loc)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Call import_n()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Closes without touching the registry or the backup files.
        Me.Close()
    End Sub
End Class
