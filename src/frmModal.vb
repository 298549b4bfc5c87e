Public Class frmModal
    Public risposta As String

    Private Sub btnRisposta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        btnTonde.Click, btnQuadre.Click, btnGraffe.Click, btnPotenza.Click, btnMoltiplicazione.Click, _
        btnDivisione.Click, btnAddizione.Click, btnSottrazione.Click, btnFine.Click
        ' The Tag of each button holds the letter that interroga in frmAritmetiche2 scores: t, q, g,
        ' p, m, d, a, s, or e to stop the exercise.
        risposta = sender.Tag
        Me.Close()
    End Sub
End Class
