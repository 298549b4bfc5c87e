Imports System.Drawing.Printing
Imports System.Reflection
Imports NUnit.Framework
Imports Espressioni_Aritmetiche_2._0
Imports Programma = Espressioni_Aritmetiche_2._0.My.MyProject

<TestFixture>
Public Class frmAritmeticheTest
    Private f As frmAritmetiche

    <SetUp>
    Public Sub Apri()
        f = Programma.Forms.frmAritmetiche
        f.Show()
    End Sub

    ''' <summary>
    ''' No dialog is answered here, so input that opens one must be run inside ConRisposte, as the
    ''' bracket test does.
    ''' </summary>
    Private Function Risolvi(ByVal espressione As String) As String
        f.txtEspressione.Text = espressione
        f.btnRisolvi.PerformClick()
        Return f.txtRisultato.Text
    End Function

    <Test>
    Public Sub RisolviScriveOgniPassaggioEIlRisultatoFinale()
        ' Traced: 4-1=3, 3^2=9, 3x9=27, 2+27=29, 29:29=1, then 1-0,5+2x4 = 0,5+8 = 8,5.
        Dim registro As String = Risolvi("{[2+3x(4-1)^2]:29}-0.5+2(3+1)")

        Assert.That(registro, Does.Contain("Risolvo le parentesi tonde: operazioni da fare --> 4-1"))
        Assert.That(registro, Does.Contain("Eseguo la potenza --> 3^2 = 9"))
        ' The logged form writes 2(3+1) as 2x4 and, under it-IT, 0.5 as 0,5.
        Assert.That(registro, Does.Contain("Da risolvere --> {[2+3x3^2]:29}-0,5+2x4"))
        Assert.That(registro, Does.Contain("Risolvo le parentesi quadre: operazioni da fare --> 2+3x3^2"))
        Assert.That(registro, Does.Contain("Risolvo le parentesi graffe: operazioni da fare --> 29:29"))
        Assert.That(registro, Does.EndWith("Risultato finale = 8,5"))
    End Sub

    ' Powers, then x and :, then + and -, each left to right; keyboard symbols; a minus after an
    ' operator is the sign of the number, and alone it counts as 0; spaces are skipped; values
    ' beyond the Decimal range.
    <TestCase("8:2x3+2^3^2-1", "75")>
    <TestCase("1.5*4/3", "2")>
    <TestCase("3x-2+10", "4")>
    <TestCase("3+-", "3")>
    <TestCase("2 + 3 x 4", "14")>
    <TestCase("10^30+1", "1E+30")>
    Public Sub LeRegoleDelCalcolo(ByVal espressione As String, ByVal risultato As String)
        ' First case traced: 8:2=4, 4x3=12, 2^3=8, 8^2=64 (powers left to right), 12+64-1=75;
        ' third: 3x-2=-6, -6+10=4.
        Assert.That(Risolvi(espressione), Does.EndWith("Risultato finale = " & risultato))
    End Sub

    <Test>
    Public Sub ParentesiSbagliateMostranoIlMessaggioEDannoZero()
        Dim messaggio As String = Nothing
        ConRisposte(Sub(d)
                        ' For a message box, Text is its caption.
                        messaggio = d.Text
                        d.Close()
                    End Sub, Sub() Risolvi("(1+2"))

        Assert.That(messaggio, [Is].EqualTo("Errore!"))
        Assert.That(f.txtRisultato.Text, Does.EndWith("Risultato finale = 0"))
    End Sub

    <Test>
    Public Sub NuovaSvuotaEntrambeLeCaselle()
        Risolvi("1+1")
        f.btnNuova.PerformClick()

        Assert.That(f.txtEspressione.Text, [Is].Empty)
        Assert.That(f.txtRisultato.Text, [Is].Empty)
    End Sub

    <Test>
    Public Sub StampaDivideIlRegistroInPagine()
        ' Twenty bracket groups make a log long enough to need more than one page.
        Dim registro As String = Risolvi(String.Join("+", Enumerable.Repeat("(1+1)", 20)))
        ' What is left to print after each page, read from the form's own field.
        Dim daStampare As FieldInfo = GetType(frmAritmetiche).GetField("StringToPrint", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim pagine As New List(Of String)
        Dim resto As String = registro
        Dim pagina As PrintPageEventHandler =
            Sub(s, e)
                Dim dopo As String = daStampare.GetValue(f)
                If e.HasMorePages Then
                    Assert.That(resto, Does.EndWith(dopo))
                    ' While more pages follow, the page just printed is the part of resto that the
                    ' field no longer holds.
                    pagine.Add(resto.Substring(0, resto.Length - dopo.Length))
                Else
                    ' On the last page the field itself is taken as that page, so the join matches
                    ' only if it still holds the last text printed.
                    pagine.Add(dopo)
                End If
                resto = dopo
            End Sub
        ' PreviewPrintController renders pages in memory, so no printer is needed.
        f.prnDoc.PrintController = New PreviewPrintController()
        AddHandler f.prnDoc.PrintPage, pagina
        Try
            f.btnPrint.PerformClick()
        Finally
            ' Removed in Finally so the shared default instance does not keep the handler for
            ' later tests.
            RemoveHandler f.prnDoc.PrintPage, pagina
        End Try

        Assert.That(pagine.Count, [Is].GreaterThan(1))
        ' The pages joined back must rebuild the log exactly, with nothing lost or repeated at
        ' page breaks.
        Assert.That(String.Concat(pagine), [Is].EqualTo(registro))
    End Sub
End Class
