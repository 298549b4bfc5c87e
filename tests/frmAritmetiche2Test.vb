Imports NUnit.Framework
Imports Espressioni_Aritmetiche_2._0
Imports Programma = Espressioni_Aritmetiche_2._0.My.MyProject

<TestFixture>
Public Class frmAritmetiche2Test
    ''' <summary>
    ''' f holds the My.Forms default instance, the same object frmModal's caller and the other
    ''' fixture-less code reach, so state left on it by one test is seen by the next; each test
    ''' therefore sets the text boxes it reads.
    ''' </summary>
    Private f As frmAritmetiche2

    <SetUp>
    Public Sub Apri()
        f = Programma.Forms.frmAritmetiche2
        ' Show is needed because Button.PerformClick raises Click only when the button can be
        ' selected, which requires its form to be visible.
        f.Show()
    End Sub

    ' Solves espressione answering frmModal's questions in order with its buttons, and returns what
    ' lblMess read as each question opened. A question beyond the answers is answered "e".
    Private Function Risolvi(ByVal espressione As String, ByVal ParamArray risposte() As String) As List(Of String)
        Dim messaggi As New List(Of String)
        f.txtEspressione.Text = espressione
        ConRisposte(Sub(d)
                        ' Any other dialog, such as a message box, is closed; the count of questions shows it.
                        If d IsNot Programma.Forms.frmModal Then d.Close() : Return
                        ' The answer is picked by how many questions were already seen: with "q",
                        ' "a", "m", the first question gets "q", the third "m", and a fourth would
                        ' get "e".
                        Dim risposta As String = If(messaggi.Count < risposte.Length, risposte(messaggi.Count), "e")
                        ' The label is read before clicking, so each entry is the message shown
                        ' when that question opened, which holds the verdict on the previous
                        ' answer.
                        messaggi.Add(f.lblMess.Text)
                        ' The button is matched on the Tag that frmModal copies into risposta;
                        ' First throws if no button carries that letter.
                        d.Controls.OfType(Of Button)().First(Function(b) b.Tag = risposta).PerformClick()
                    End Sub, Sub() f.btnRisolvi.PerformClick())
        ' A solver that stops early gives fewer entries; one that asks more adds an "e" entry, so
        ' either case fails here.
        Assert.That(messaggi.Count, [Is].EqualTo(risposte.Length), "domande")
        Return messaggi
    End Function

    <Test>
    Public Sub TutteLeRisposteGiuste()
        ' Traced: (1+2)=3, 2^2=4, 3x4=12, 12:4=3, 3-1=2; the five answers a, p, m, d, s are the
        ' five "__Eseguo" steps, while t, q, g pick brackets.
        Risolvi("{[(1+2)x2^2]:4}-1", "t", "a", "q", "p", "m", "g", "d", "s")

        ' Splitting on Lf alone leaves a trailing Cr on each line, which StartsWith ignores.
        Dim righe As String() = f.txtRisultato.Text.Split(ControlChars.Lf)
        Assert.That(righe.Count(Function(r) r.StartsWith("__Eseguo")), [Is].EqualTo(5))
        Assert.That(righe.Count(Function(r) r.StartsWith("Risultato parziale --> ")), [Is].EqualTo(5))
        Assert.That(f.txtRisultato.Text, Does.Contain("__Eseguo la potenza --> 2^2 = 4" & vbCrLf & "Risultato parziale --> 3x4"))
        Assert.That(f.txtRisultato.Text, Does.EndWith("Risultato finale = 2"))
        ' The bracket choices count as passaggi too, so eight answers make eight steps.
        Assert.That(f.lblMess.Text, [Is].EqualTo("Hai commesso 0 errori su 8 passaggi"))
    End Sub

    <Test>
    Public Sub UnaRispostaSbagliata()
        Dim messaggi As List(Of String) = Risolvi("(1+2)x3", "q", "a", "m")

        ' Entry one is what the form showed after the first answer, "q", was wrong.
        Assert.That(messaggi(1), [Is].EqualTo("Hai sbagliato era la tonda!"))
        Assert.That(f.txtRisultato.Text, Does.EndWith("Risultato finale = 9"))
        ' The wrong answer still counts as a step, giving 1 error on 3.
        Assert.That(f.lblMess.Text, [Is].EqualTo("Hai commesso 1 errori su 3 passaggi"))
    End Sub

    ' risposte holds one letter for each question. Spaces are skipped, a lone minus counts as 0,
    ' and values beyond the Decimal range are kept.
    <TestCase("2 x 3 + 1", "ma", "7")>
    <TestCase("3+-", "a", "3")>
    <TestCase("10^30+1", "pa", "1E+30")>
    Public Sub SpaziSegniEValoriGrandi(ByVal espressione As String, ByVal risposte As String, ByVal risultato As String)
        ' Each character becomes one answer, so "pa" answers the power and then the addition.
        Risolvi(espressione, risposte.Select(Function(c) c.ToString()).ToArray())

        Assert.That(f.txtRisultato.Text, Does.EndWith("Risultato finale = " & risultato))
    End Sub

    <Test>
    Public Sub InterrompereSvuotaIlRegistroEPoiSiRicomincia()
        Risolvi("(1+2)x3", "e")

        Assert.That(f.txtRisultato.Text, [Is].Empty)
        Assert.That(f.lblMess.Text, [Is].EqualTo("Perchè hai interrotto ?"))

        ' The same instance solves again after stopping, and its counts start over.
        Risolvi("2+3", "a")
        Assert.That(f.txtRisultato.Text, Does.EndWith("Risultato finale = 5"))
        Assert.That(f.lblMess.Text, [Is].EqualTo("Hai commesso 0 errori su 1 passaggi"))
    End Sub

    <Test>
    Public Sub NuovaSvuotaEntrambeLeCaselle()
        f.txtEspressione.Text = "1+1"
        f.txtRisultato.Text = "Risultato finale = 2"
        ' No solving is needed first; the button works on whatever the boxes hold.
        f.btnNuova.PerformClick()

        Assert.That(f.txtEspressione.Text, [Is].Empty)
        Assert.That(f.txtRisultato.Text, [Is].Empty)
        Assert.That(f.lblMess.Text, [Is].EqualTo("Ricominciamo"))
    End Sub
End Class
