Public Class Form1



    Public cfg As New uc_cfg_mod1

    Private Sub Form1_HelpButtonClicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked
        ' Blocks until the dialog closes. Cancelled, the click does not go on into context help.
        about_help.ShowDialog()
        e.Cancel = True
        Me.Refresh()

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Controls.Add(cfg)
        cfg.Location = New System.Drawing.Point(0, 0)
        ' Shows the window and processes pending messages while Load is still running.
        Me.Visible = True
        Application.DoEvents()
        Me.Text = "Pristine(r) ALPHA CFG Wizard"
    End Sub
End Class
