''' <summary>
''' A user control that chooses between two options, shown by the radio buttons rb_1_o and rb_2_oc,
''' and fills tb_ckey from saved settings. Clicks on the link, the labels or the text box go through
''' check_option, which sets the radio buttons and stores 0 or 5 in My.Settings.trackb.
''' </summary>
Public Class uc_pnrestore

    Private Sub Lab_ex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        tb_ckey.Text = My.Settings.s_orig
    End Sub

    Private Sub Lab_ex_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Lab_ex.LinkClicked
        populate_txtbox()
        check_option(False)
    End Sub

    Public Sub populate_txtbox()
        ' The box is filled only while it is enabled, and the saved value s is preferred over
        ' s_orig unless s is null or empty.
        If tb_ckey.Enabled = True Then
            If (String.IsNullOrEmpty(My.Settings.s)) = False Then
                tb_ckey.Text = My.Settings.s
            Else
                tb_ckey.Text = My.Settings.s_orig
            End If
        End If
    End Sub

    Private Sub tb_ckey_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_ckey.Click
        check_option(False)
    End Sub

    Private Sub tb_ckey_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_ckey.DoubleClick
        ' Clearing the text leaves the selected option and trackb unchanged.
        tb_ckey.Text = ""
    End Sub

    Private Sub lab_cdesc1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lab_cdesc1.Click
        check_option(True)
    End Sub

    Private Sub check_option(ByVal original As Boolean)
        ' Both radio buttons are set explicitly, so exactly one ends up checked whatever the
        ' previous state.
        If original = True Then
            rb_1_o.Checked = True
            rb_2_oc.Checked = False
            My.Settings.trackb = 0
        Else
            rb_1_o.Checked = False
            rb_2_oc.Checked = True
            My.Settings.trackb = 5

        End If
    End Sub

    Private Sub Lab_cdesc2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lab_cdesc2.Click
        check_option(False)

    End Sub
End Class
