Public Class frmStart

    Private Sub btnFaDaSe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFaDaSe.Click
        ' Like the Esci of the modes: the mode is shown and this form is hidden, not closed.
        My.Forms.frmAritmetiche.Show() : Me.Hide()
    End Sub

    Private Sub btnFaiDaTe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFaiDaTe.Click
        My.Forms.frmAritmetiche2.Show() : Me.Hide()
    End Sub
End Class
