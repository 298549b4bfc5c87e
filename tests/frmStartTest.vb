Imports NUnit.Framework
Imports Programma = Espressioni_Aritmetiche_2._0.My.MyProject

<TestFixture>
Public Class frmStartTest
    ' The button shows its mode and hides frmStart; Esci in the mode gives frmStart back.
    Private Sub ApriEdEsci(ByVal pulsante As Button, ByVal modo As Form, ByVal esci As Button)
        ' Shown first so the case does not depend on what earlier tests left on the shared default
        ' instances.
        Programma.Forms.frmStart.Show()
        pulsante.PerformClick()
        Assert.That(modo.Visible, [Is].True)
        Assert.That(Programma.Forms.frmStart.Visible, [Is].False)

        esci.PerformClick()
        Assert.That(modo.Visible, [Is].False)
        Assert.That(Programma.Forms.frmStart.Visible, [Is].True)
    End Sub

    <Test>
    Public Sub EspressioniFaDaSe()
        ' All three arguments are My.Forms default instances, the same objects frmStart's handler
        ' shows, so the Visible checks read the forms it acts on.
        ApriEdEsci(Programma.Forms.frmStart.btnFaDaSe, Programma.Forms.frmAritmetiche, Programma.Forms.frmAritmetiche.btnExit)
    End Sub

    <Test>
    Public Sub EspressioniFaiDaTe()
        ApriEdEsci(Programma.Forms.frmStart.btnFaiDaTe, Programma.Forms.frmAritmetiche2, Programma.Forms.frmAritmetiche2.btnExit)
    End Sub
End Class
