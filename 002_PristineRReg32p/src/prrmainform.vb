''' <summary>
''' Fills the form with one uc_pan_prregrep panel, added and docked on load.
''' </summary>
Public Class prrmainform

    Public preg As New uc_pan_prregrep

    Private Sub prrmainform_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Controls.Add(Me.preg)
        Me.preg.Location = New System.Drawing.Point(0, 0)
        Me.preg.Dock = System.Windows.Forms.DockStyle.Fill

        ' Shows and paints the form before the title is set.
        Me.Visible = True
        Application.DoEvents()

        Me.Text = "Pristine(r) Registry Repair"
    End Sub
End Class
