''' <summary>
''' The main panel of Registry Repair, docked in prrmainform: the entries to the registry backup and
''' to About.
''' </summary>
Public Class uc_pan_prregrep

    Private Sub uc_pan_prregrep_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any other lang value keeps the designer's English text.
        If My.Settings.lang = 0 Then
            Button1.Text = "Manage Registry Backup"
            Button2.Text = "About"
        ElseIf My.Settings.lang = 1 Then
            Button1.Text = "Gestionati copia de rezerva a Registrului"
            Button2.Text = "Despre"
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        frm_backup.ShowDialog()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        frm_about.ShowDialog()
    End Sub
End Class
