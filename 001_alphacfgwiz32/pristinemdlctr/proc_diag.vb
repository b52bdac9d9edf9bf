''' <summary>
''' The progress window of the wizard's apply and restore. The caller sets percent (0 to 100), puff
''' (the stage, 0 to 6, 6 the last) and buttbool (whether the button can be used), then calls
''' increase_progressbar to show them.
''' </summary>
Public Class proc_diag

    Public percent As Integer
    Public puff As Integer
    Public buttbool As Boolean

    Public Sub increase_progressbar()
        ProgressBar1.Value = Math.Max(0, Math.Min(100, percent))
        Lab_stage.Text = puff & "/6"
        Button1.Enabled = buttbool
        Me.Refresh()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Hide()
    End Sub
End Class
