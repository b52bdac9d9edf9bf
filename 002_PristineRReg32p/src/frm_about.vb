''' <summary>
''' Builds an about dialog whose texts follow the saved language setting and whose buttons, logos
''' and links open web pages in the browser. The load handler first sets the caption, button labels
''' and version prefix for language 0 or 1, then writes the version label from the running
''' application's version. The field vert is set in that branch and read only at the end of the same
''' handler, so the prefix must be chosen before the label is built.
''' </summary>
Public Class frm_about

    Private vert As String = "Version"
    Public lang2 As Integer

    ''' <summary>
    ''' Button1 also carries DialogResult.Cancel, which alone ends a modal showing; Close also ends
    ''' a modeless one.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub logo_md_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles logo_md.Click
        System.Diagnostics.Process.Start("http://orbis-softlab.it.example/")
    End Sub

    Private Sub LinkLabel5_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        ' This link opens the same address as the logo handler above, so the two must be edited
        ' together.
        System.Diagnostics.Process.Start("http://orbis-softlab.it.example/")
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        System.Diagnostics.Process.Start("http://orbis-softlab.it.example/registry-repair")
    End Sub

    Private Sub logo_ppi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles logo_ppi.Click
        System.Diagnostics.Process.Start("http://orbis-softlab.it.example/pristine-performance-injector")
    End Sub

    ''' <summary>
    ''' LinkArea (29, 11) covers only the word "Pristine(r)" in the sentence.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start("http://orbis-softlab.it.example/pristine")
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        System.Diagnostics.Process.Start("http://orbis-softlab.it.example/help-center")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        System.Diagnostics.Process.Start("http://orbis-softlab.it.example/contact")
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        System.Diagnostics.Process.Start("http://orbis-softlab.it.example/registry-repair")
    End Sub

    Private Sub frm_about_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A language value other than 0 or 1 skips both branches and leaves the designer's button
        ' texts unchanged.
        If My.Settings.lang = 0 Then
            Me.Text = "About Pristine(r) Registry Repair"
            vert = "Version "
            Button8.Text = "Online &Help"
            Button2.Text = "Feedback/Support"
            Button3.Text = "Web Page"
            Button1.Text = "&Cancel"
        ElseIf My.Settings.lang = 1 Then
            Me.Text = "Despre Pristine(r) Registry Repair"
            vert = "Versiune "
            Button8.Text = "Ajut&or Online"
            Button2.Text = "Feedback/Suport"
            Button3.Text = "Pagina Web"
            Button1.Text = "&Inchide"
        End If

        Lab_version.Text = vert & My.Application.Info.Version.ToString & " BETA"
    End Sub
End Class
