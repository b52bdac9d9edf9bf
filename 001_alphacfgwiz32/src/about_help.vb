''' <summary>
''' Shows an about-and-help dialog. On load it picks one of two languages from the saved language
''' setting, sets the window and button captions in that language and fills in the version label.
''' The other handlers either close the form or open a web page. The only state they share is the
''' version prefix, which the load handler sets before it builds the label text.
''' </summary>
Public Class about_help

    Dim cfg As New uc_cfg_mod1
    ''' <summary>
    ''' Prefix placed before the version number; the load handler replaces it when the setting is 0
    ''' or 1, and for any other value this initial text is used.
    ''' </summary>
    Dim vert As String = "Version"
    Public lang2 As Integer
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub logo_md_Click(sender As Object, e As EventArgs) Handles logo_md.Click
        ' Process.Start given a web address hands it to the shell, which opens it in the default
        ' browser.
        System.Diagnostics.Process.Start("http://corvintaller.web.example/")
    End Sub

    Private Sub LinkLabel5_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        System.Diagnostics.Process.Start("http://corvintaller.web.example/")
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        System.Diagnostics.Process.Start("http://corvintaller.web.example/alpha-cfg")
    End Sub

    Private Sub logo_ppi_Click(sender As Object, e As EventArgs) Handles logo_ppi.Click
        System.Diagnostics.Process.Start("http://corvintaller.web.example/pristine-performance-injector.html")
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start("http://corvintaller.web.example/pristine")
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        System.Diagnostics.Process.Start("http://corvintaller.web.example/help-center")
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        System.Diagnostics.Process.Start("http://corvintaller.web.example/contact")
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        System.Diagnostics.Process.Start("http://corvintaller.web.example/alpha-cfg")
    End Sub

    Private Sub about_help_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Setting 0 selects English and 1 Romanian; any other value leaves the captions as they
        ' were designed.
        If My.Settings.lang = 0 Then
            Me.Text = "About ALPHA CFG Wizard"
            vert = "Version "
            Button8.Text = "Online &Help"
            Button2.Text = "Feedback/Support"
            Button3.Text = "Web Page"
            Button1.Text = "&Cancel"
        ElseIf My.Settings.lang = 1 Then
            Me.Text = "Despre ALPHA CFG Wizard"
            vert = "Versiune "
            Button8.Text = "Ajut&or Online"
            Button2.Text = "Feedback/Suport"
            Button3.Text = "Pagina Web"
            Button1.Text = "&Inchide"
        End If
        Lab_version.Text = vert & My.Application.Info.Version.ToString & " BETA"
    End Sub
End Class
