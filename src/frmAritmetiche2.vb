' A Windows Forms arithmetic trainer. It solves the typed expression step by step and writes each
' step into txtRisultato. Before every step it asks the pupil which step comes next and scores the
' answer. Eval removes one bracket pair at a time, recursing into its content, then hands flat
' text to Base, which does powers, then x and :, then + and -. Each step calls interroga, which
' shows frmModal and compares its answer with partipo or optipo. The shared fine flag stops the
' whole recursion as soon as the pupil quits. Keypad buttons type into txtEspressione with
' SendKeys, and the log can be printed across pages.
Imports System.Drawing.Printing
Imports System.ComponentModel
Public Class frmAritmetiche2
    Dim canClose As String
    Private risposta As String
    ''' <summary>
    ''' Display copy of the flat expression Base is working on; each finished step is substituted
    ''' into it as text to print the "Risultato parziale" line.
    ''' </summary>
    Private rp As String
    ''' <summary>
    ''' Letter interroga expects for the pending question: partipo is t, q or g for round, square or
    ''' curly brackets; optipo is p, m, d, a or s for power, multiplication, division, addition or
    ''' subtraction.
    ''' </summary>
    Public partipo As String, optipo As String
    ''' <summary>
    ''' parentesi is 0 for none, 1 round, 2 square, 3 curly; operazione is 1 only while an operation
    ''' question is pending. interroga scores a bracket question when parentesi is 1 to 3 and an
    ''' operation question when operazione is 1.
    ''' </summary>
    Public parentesi As Integer, operazione As Integer
    ''' <summary>
    ''' Number of questions asked and of wrong answers in the current run; btnRisolvi zeroes both
    ''' and shows them at the end.
    ''' </summary>
    Public counter As Integer, errori As Integer
    ''' <summary>
    ''' Set by interroga when the pupil answers "e"; Base and Eval return at once while it is True,
    ''' so the recursion unwinds without more questions, and btnRisolvi clears it.
    ''' </summary>
    Public fine As Boolean = False
    ''' <summary>
    ''' Text still to be printed; PrintPage cuts each printed page off its front, so btnPrint must
    ''' refill it before every print.
    ''' </summary>
    Private StringToPrint As String
    ''' <summary>
    ''' Last expression written to the log, so a string met again by a later Eval call gets no
    ''' second header.
    ''' </summary>
    Private controllo As String
    Private risultato As String
    ''' <summary>
    ''' Mirror of txtRisultato.Text, reassigned after every append; lines that rebuild the log start
    ''' from it.
    ''' </summary>
    Dim testo As String

    Private Sub frmAritmetiche2_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If Not canClose Then e.Cancel = True
    End Sub
    ''' <summary>
    ''' Evaluates a bracket-free expression using "x" for multiplication, ":" for division and a
    ''' decimal comma, logging and questioning each step. Operators of one level are applied left to
    ''' right: "2^3^2" gives 64 and "8:2x2" gives 8.
    ''' </summary>
    Public Function Base(ByVal Str1 As String) As Double
        Dim i As Decimal, j As Decimal
        Dim valori() As Double
        Dim tmpvar As Double
        Dim b As Integer = 0
        ' All arrays here are used from index 1; o(j) is the operator between numero(j) and
        ' numero(j+1).
        Dim numero(1) As String, o(0) As String, o1(0) As String, o2(0) As String
        Dim numero1() As Double, numero2() As Double

        If Str1 = "" Then
            Base = 0
            Exit Function
        End If

        If fine = True Then
            Exit Function
        End If

        partipo = 0
        rp = Str1
        j = 1
        '****************Con questa FOR rendo tutti i numeri che compongono l'espressione da elaborare in un array
        For i = 1 To Str1.Length
            tmpvar = Asc(Mid$(Str1, i, 1))
            ' A minus opens a number only when no number is being read (b = 0), so it is a sign
            ' right after an operator and an operator after a digit. In "5--2" the first '-' is
            ' the operator and "-2" the second operand.
            If (tmpvar >= 48 And tmpvar <= 57) Or (tmpvar = 44) Or (tmpvar = 45 And b = 0) Then
                numero(j) = numero(j) & Chr(tmpvar)
                b = 1
            ElseIf tmpvar = 69 Then ' La E è carattere di un numero grandissimo, quindi forzo la sua conservazione nella stringa che deve diventare numero
                ' Takes the character after E as well, so a Double's exponent sign, as in "1E+20",
                ' stays in the number instead of being read as an operator.
                numero(j) = numero(j) & "E" & Mid$(Str1, i + 1, 1)
                i = i + 1
            ElseIf b = 1 Then
                '****************sto leggendo l'operatore quindi lo carico in o esteso di una unità
                ReDim Preserve o(j)
                o(j) = Chr(tmpvar) 'metto l'operatore nella suavariabile
                j = j + 1
                ReDim Preserve numero(j)
                b = 0
            Else
                ' Any other character met while no number is open, such as a leading '+', is
                ' dropped without making an operator.
                b = 0
            End If
        Next i
        '*****************Riempio i singoli numeri in un array
        ReDim valori(UBound(numero, 1))
        For i = 1 To UBound(numero, 1)
            ' The string converts to Double by the current culture, which is why Eval turns '.'
            ' into ','. A token that is no number, such as a lone '-', counts as 0 like a missing one.
            Double.TryParse(numero(i), valori(i))
        Next i
        '**********Inizio la ricerca delle POTENZE
        j = 1
        ' Power pass: each "^" folds the next value into numero1(j), and every other operator is
        ' carried with its right operand into o1 and numero1. For "2+3x4^2" this leaves numero1 =
        ' 2, 3, 16 and o1 = +, x.
        ReDim numero1(1)
        numero1(1) = valori(1)
        For i = 1 To UBound(o, 1) 'passo in rassegna uno ad uno gli operatori di potenza
            tmpvar = numero1(j)
            If o(i) = "^" Then
                numero1(j) = numero1(j) ^ valori(i + 1)
                operazione = 1 : optipo = ("p") : Call interroga()
                ' On abort the function returns what Base holds so far, and btnRisolvi discards it
                ' because fine is True.
                If fine = True Then GoTo f
                txtRisultato.Text = txtRisultato.Text & "__Eseguo la potenza --> " & tmpvar & "^" & valori(i + 1) & " = " & numero1(j) & vbCrLf
                testo = txtRisultato.Text
                operazione = 0 : optipo = ("") 'reset
                ' rp.Replace changes rp only where the operands appear exactly as the Double
                ' formats them, and it changes every such occurrence.
                rp = rp.Replace(tmpvar & "^" & valori(i + 1), numero1(j))
                txtRisultato.Text = txtRisultato.Text & "Risultato parziale --> " & rp & vbCrLf
                testo = txtRisultato.Text
            Else
                ReDim Preserve o1(j)
                o1(j) = o(i)
                j = j + 1
                ReDim Preserve numero1(j)
                numero1(j) = valori(i + 1)
            End If
        Next i
        '************Se non ci sono altre operazioni il risultato è numero1
        If UBound(o1, 1) = 0 Then
            ' With no operator left, the power pass already holds the result.
            Base = numero1(1)
            Exit Function
        End If
        '*************Inizio la ricerca di PRODOTTO e DIVISIONE
        j = 1
        ' Multiplication and division pass over numero1. From numero1 = 2, 3, 16 and o1 = +, x it
        ' gives numero2 = 2, 48 and o2 = +.
        ReDim numero2(1)
        numero2(1) = numero1(1)
        For i = 1 To UBound(o1, 1) 'passo in rassegna una ad una gli operatori di moltiplicazione e divisione
            tmpvar = numero2(j)
            If o1(i) = "x" Then
                numero2(j) = numero2(j) * numero1(i + 1)
                operazione = 1 : optipo = ("m") : Call interroga()
                If fine = True Then GoTo f
                txtRisultato.Text = txtRisultato.Text & "__Eseguo la moltiplicazione --> " & tmpvar & "x" & numero1(i + 1) & " = " & numero2(j) & vbCrLf
                testo = txtRisultato.Text
                operazione = 0 : optipo = ("") 'reset
                rp = rp.Replace(tmpvar & "x" & numero1(i + 1), numero2(j))
                txtRisultato.Text = txtRisultato.Text & "Risultato parziale --> " & rp & vbCrLf
                testo = txtRisultato.Text
            ElseIf o1(i) = ":" Then
                ' Double division raises no error on zero: 1:0 gives Infinity and 0:0 gives NaN,
                ' which then flow into the log and the result.
                numero2(j) = numero2(j) / numero1(i + 1)
                operazione = 1 : optipo = "d" : Call interroga()
                If fine = True Then GoTo f
                txtRisultato.Text = txtRisultato.Text & "__Eseguo la divisione --> " & tmpvar & ":" & numero1(i + 1) & " = " & numero2(j) & vbCrLf
                testo = txtRisultato.Text
                operazione = 0 : optipo = ("") 'reset
                rp = rp.Replace(tmpvar & ":" & numero1(i + 1), numero2(j))
                txtRisultato.Text = txtRisultato.Text & "Risultato parziale --> " & rp & vbCrLf
                testo = txtRisultato.Text
            Else
                ReDim Preserve o2(j)
                o2(j) = o1(i)
                j = j + 1
                ReDim Preserve numero2(j)
                numero2(j) = numero1(i + 1)
            End If
        Next i
        '************Se non ci sono altre operazioni il risultato è numero2
        If UBound(o2, 1) = 0 Then
            Base = numero2(1)
            Exit Function
        End If
        '***************Inizio la ricerca di ADDIZIONI e SOTTRAZIONI
        Base = numero2(1)
        ' Addition and subtraction pass, accumulating straight into the return value: 2 + 48 gives
        ' 50.
        For i = 1 To UBound(o2, 1)
            tmpvar = Base
            ' Only + and - are handled here; any other operator left in o2 is skipped, together
            ' with its right operand.
            If o2(i) = "+" Then
                Base = Base + numero2(i + 1)
                operazione = 1 : optipo = ("a") : Call interroga()
                If fine = True Then GoTo f
                txtRisultato.Text = txtRisultato.Text & "__Eseguo l'addizione --> " & tmpvar & "+" & numero2(i + 1) & " = " & Base & vbCrLf
                testo = txtRisultato.Text
                operazione = 0 : optipo = ("") 'reset
                rp = rp.Replace(tmpvar & "+" & numero2(i + 1), Base)
                txtRisultato.Text = txtRisultato.Text & "Risultato parziale --> " & rp & vbCrLf
                testo = txtRisultato.Text
            ElseIf o2(i) = "-" Then
                Base = Base - numero2(i + 1)
                operazione = 1 : optipo = ("s") : Call interroga()
                If fine = True Then GoTo f
                txtRisultato.Text = txtRisultato.Text & "__Eseguo la sottrazione --> " & tmpvar & "-" & numero2(i + 1) & " = " & Base & vbCrLf
                testo = txtRisultato.Text
                operazione = 0 : optipo = ("") 'reset
                rp = rp.Replace(tmpvar & "-" & numero2(i + 1), Base)
                txtRisultato.Text = txtRisultato.Text & "Risultato parziale --> " & rp & vbCrLf
                testo = txtRisultato.Text
            End If
        Next i
' Exit point used by every abort after a question.
f:
    End Function
    ''' <summary>
    ''' Evaluates an expression with brackets by solving one bracket pair, splicing its value back
    ''' into the text and calling itself on the new text until none is left, then calling Base. It
    ''' returns 0 for empty input or mismatched brackets.
    ''' </summary>
    Public Function Eval(ByVal Str1 As String) As Double
        Dim apertura As Integer
        Dim aperte As Integer, i As Integer
        Dim posizioni() As Integer
        Dim prima As String, dopo As String

        If Str1 = "" Then
            Eval = 0
            Exit Function
        End If

        If fine = True Then
            Exit Function
        End If


        ' The check runs on every recursive call, including calls on bracket content.
        If ParentesiValide(Str1) = False Then
            MsgBox("Le parentesi non sono correttamente inserite!", MsgBoxStyle.Critical, "Errore!")
            Eval = 0
            Exit Function
        End If
        ' Rewrites the input into the forms Base reads: no spaces, decimal comma, "x" for
        ' multiplication, ":" for division.
        If Str1.Contains(" ") Then Str1 = Str1.Replace(" ", "")
        ' Both '.' and ',' become the decimal comma, so "2.5" and "2,5" read alike.
        If Str1.Contains(".") Then Str1 = Str1.Replace(".", ",")
        If Str1.Contains("*") Then Str1 = Str1.Replace("*", "x")
        If Str1.Contains("/") Then Str1 = Str1.Replace("/", ":")
        ReDim posizioni(2)
        aperte = 0
        ' Round brackets are taken first even inside square or curly ones, then square, then
        ' curly. The first top-level pair of that kind is the one solved.
        If Str1.Contains("(") Then
            parentesi = 1
            For i = 1 To Str1.Length()
                If Mid$(Str1, i, 1) = "(" Then
                    If aperte = 0 Then posizioni(1) = i
                    aperte = aperte + 1
                ElseIf Mid$(Str1, i, 1) = ")" Then
                    ' aperte stays 1 after Exit For, and that is how the check after the loops knows
                    ' a matched pair was found. In "2x(3+(4-1))" the pair found is at positions 3
                    ' and 11.
                    If aperte = 1 Then posizioni(2) = i : Exit For
                    aperte = aperte - 1
                End If
            Next i
            '*********gestione parentesi quadre *****
        ElseIf Str1.Contains("[") Then
            parentesi = 2
            For i = 1 To Str1.Length()
                If Mid$(Str1, i, 1) = "[" Then
                    If aperte = 0 Then posizioni(1) = i
                    aperte = aperte + 1
                ElseIf Mid$(Str1, i, 1) = "]" Then
                    If aperte = 1 Then posizioni(2) = i : Exit For
                    aperte = aperte - 1
                End If
            Next i
            '*********gestione parentesi graffe
        ElseIf Str1.Contains("{") Then
            parentesi = 3
            For i = 1 To Str1.Length()
                If Mid$(Str1, i, 1) = "{" Then
                    If aperte = 0 Then posizioni(1) = i
                    aperte = aperte + 1
                ElseIf Mid$(Str1, i, 1) = "}" Then
                    If aperte = 1 Then posizioni(2) = i : Exit For
                    aperte = aperte - 1
                End If
            Next i
        End If
        ' aperte is 1 only when a whole pair was found; with no brackets it stays 0 and the
        ' expression goes straight to Base.
        If aperte = 1 Then
            If posizioni(1) > 1 Then apertura = Asc(Mid$(Str1, posizioni(1) - 1, 1))
            prima = ""
            ' A digit just before the opening bracket means implicit multiplication: "2(3+1)"
            ' becomes "2x4". apertura stays 0 when the bracket is the first character.
            If apertura >= 48 And apertura <= 57 Or apertura = 46 Then prima = "x"
            ' Likewise a digit right after the closing bracket: "(3+1)2" becomes "4x2".
            dopo = ""
            If Mid$(Str1, posizioni(2) + 1, 1) Like "#" Then dopo = "x"
            ' Header and bracket question are given only for a string not yet logged.
            If controllo <> Str1 Then
                controllo = Str1
                txtRisultato.Text = testo & "________________________________________________________" & vbCrLf
                txtRisultato.Text = txtRisultato.Text & "Da risolvere --> " & Str1 & vbCrLf
                testo = txtRisultato.Text
                ' operazione is 0 here, so interroga scores only the bracket kind.
                If parentesi = 1 Then
                    partipo = ("t") : Call interroga()
                    If fine = True Then GoTo f
                    txtRisultato.Text = txtRisultato.Text & "Risolvo le parentesi tonde: "
                    testo = txtRisultato.Text
                    partipo = ("") 'reset
                ElseIf parentesi = 2 Then
                    partipo = "q" : Call interroga()
                    If fine = True Then GoTo f
                    txtRisultato.Text = txtRisultato.Text & "Risolvo le parentesi quadre: "
                    testo = txtRisultato.Text
                    partipo = ("") 'reset
                ElseIf parentesi = 3 Then
                    partipo = "g" : Call interroga()
                    If fine = True Then GoTo f
                    txtRisultato.Text = txtRisultato.Text & "Risolvo le parentesi graffe: "
                    testo = txtRisultato.Text
                    partipo = ("") 'reset
                End If
            End If
            ' Inner content is evaluated first, its value is turned into text and the rebuilt
            ' string is evaluated again. "{2x[3+(1+1)]}" becomes "{2x[3+2]}", then "{2x5}", then
            ' 10.
            Str1 = Eval(Mid$(Str1, 1, posizioni(1) - 1) & prima & Eval(Mid$(Str1, posizioni(1) + 1, posizioni(2) - posizioni(1) - 1)).ToString & dopo & Mid$(Str1, posizioni(2) + 1)).ToString
        End If
        If controllo <> Str1 Then
            ' When called on bracket content, parentesi still holds the caller's kind, so the "no
            ' brackets" header is written only for a top-level string.
            If parentesi = 0 Then
                txtRisultato.Text = testo & "________________________________________________________" & vbCrLf
                txtRisultato.Text = txtRisultato.Text & "Da risolvere --> " & Str1 & vbCrLf
                testo = txtRisultato.Text
                txtRisultato.Text = txtRisultato.Text & "Non ci sono parentesi: "
                testo = txtRisultato.Text
            End If
            txtRisultato.Text = testo & "operazioni da fare --> " & Str1 & vbCrLf
            testo = txtRisultato.Text
            controllo = Str1
        End If
        ' Reset before Base so the interroga calls made by Base score operations only, not the
        ' bracket kind again.
        parentesi = 0

        Eval = Me.Base(Str1)
f:
    End Function
    ''' <summary>
    ''' Starts a run: resets the score, the abort flag and the log, then evaluates the typed text.
    ''' Eval's Double result is stored as text.
    ''' </summary>
    Public Sub btnRisolvi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRisolvi.Click
        pcb_smile.Image = My.Resources.hmm
        pcbAeA.Image = My.Resources.alunno
        counter = 0
        errori = 0
        fine = False
        controllo = ""
        testo = ""
        txtRisultato.Text = ""
        lblMess.Text = ""
        risultato = Eval(txtEspressione.Text)
        pcbAeA.Image = My.Resources.AA
        ' A run the pupil stopped shows no result; the shared state is reset so the next run
        ' starts clean.
        If fine = True Then
            fine = False
            testo = ""
            txtRisultato.Text = ""
            lblMess.Text = "Perchè hai interrotto ?"
            pcb_smile.Image = My.Resources.gueule
            controllo = ""
            partipo = ""
            parentesi = 0
            operazione = 0
            Exit Sub
        End If
        pcb_smile.Image = My.Resources.ride
        txtRisultato.Text = testo & "________________________________________________________" & vbCrLf
        txtRisultato.Text = txtRisultato.Text & "Risultato finale = " & risultato
        lblMess.Text = "Hai commesso " & errori & " errori su " & counter & " passaggi"
    End Sub

    ''' <summary>
    ''' Hides this form and shows frmStart, after clearing the expression and the log.
    ''' </summary>
    Public Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        lblMess.Text = "Ciao"
        testo = ""
        txtEspressione.Text = ""
        txtEspressione.Focus()
        txtRisultato.Text = ""
        pcb_smile.Image = My.Resources.ciao
        frmStart.Show()
        Me.Hide()
    End Sub


    Private Sub btn_graffa_aperta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_graffa_aperta.Click
        txtEspressione.Focus()
        ' SendKeys sends to the focused control, hence the Focus call first. Braces, parentheses
        ' and '+' have special meaning in SendKeys, so they are wrapped in braces to be typed
        ' literally.
        System.Windows.Forms.SendKeys.Send("{{}")
    End Sub

    Private Sub btn_backspace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_backspace.Click
        txtEspressione.Focus()
        System.Windows.Forms.SendKeys.Send("{bs}")
    End Sub

    Private Sub btn_graffa_chiusa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_graffa_chiusa.Click
        txtEspressione.Focus()
        System.Windows.Forms.SendKeys.Send("{}}")
    End Sub


    ''' <summary>
    ''' Prints StringToPrint one page at a time, using the font of btnFont.
    ''' </summary>
    Private Sub prnDoc_PrintPage(ByVal sender As Object, _
                             ByVal e As System.Drawing.Printing.PrintPageEventArgs) _
                             Handles prnDoc.PrintPage

        Dim charFitted, linesFilled As Integer
        Dim prnFont As Font = btnFont.Font
        Dim strForPage As String
        Dim sf As New StringFormat()
        Dim rectPrintingArea As RectangleF = _
            New RectangleF(e.MarginBounds.Left, e.MarginBounds.Top, _
                           e.MarginBounds.Width, e.MarginBounds.Height)
        ' Measuring height is one line shorter than the margin area, so the last line counted as
        ' fitting is not cut at the page bottom.
        Dim rectMeasureArea As SizeF = New SizeF(e.MarginBounds.Width,
           e.MarginBounds.Height - prnFont.GetHeight(e.Graphics))

        sf.Trimming = StringTrimming.Word

        e.Graphics.MeasureString(StringToPrint, prnFont, rectMeasureArea, _
                                 sf, charFitted, linesFilled)

        ' charFitted is the number of characters MeasureString found to fit, with trimming at word
        ' boundaries; an empty text gives 0 and a blank page.
        strForPage = StringToPrint.Substring(0, charFitted)

        e.Graphics.DrawString(strForPage, prnFont, Brushes.Black, _
                              rectPrintingArea, sf)

        ' The printed characters are cut off the front, and the page event fires again while
        ' HasMorePages is True.
        If charFitted < StringToPrint.Length Then
            StringToPrint = StringToPrint.Substring(charFitted)
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
    End Sub

    Private Sub btn_tonde_aperte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_tonde_aperte.Click
        txtEspressione.Focus()
        System.Windows.Forms.SendKeys.Send("{(}")
    End Sub

    Private Sub btn_tonde_chiuse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_tonde_chiuse.Click
        txtEspressione.Focus()
        System.Windows.Forms.SendKeys.Send("{)}")
    End Sub

    Private Sub btn_quadre_aperte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_quadre_aperte.Click
        txtEspressione.Focus()
        System.Windows.Forms.SendKeys.Send("[")
    End Sub

    Private Sub btn_quadre_chiuse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_quadre_chiuse.Click
        txtEspressione.Focus()
        System.Windows.Forms.SendKeys.Send("]")
    End Sub
    Private Sub btn_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_7.Click
        txtEspressione.Focus()
        System.Windows.Forms.SendKeys.Send("7")
    End Sub

    Private Sub btn_8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_8.Click
        txtEspressione.Focus()
        System.Windows.Forms.SendKeys.Send("8")
    End Sub

    Private Sub btn_9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_9.Click
        txtEspressione.Focus()
        System.Windows.Forms.SendKeys.Send("9")
    End Sub

    Private Sub btn_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_4.Click
        txtEspressione.Focus()
        System.Windows.Forms.SendKeys.Send("4")
    End Sub

    Private Sub btn_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_5.Click
        txtEspressione.Focus()
        System.Windows.Forms.SendKeys.Send("5")
    End Sub

    Private Sub btn_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_6.Click
        txtEspressione.Focus()
        System.Windows.Forms.SendKeys.Send("6")
    End Sub

    Private Sub btn_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_1.Click
        txtEspressione.Focus()
        System.Windows.Forms.SendKeys.Send("1")
    End Sub

    Private Sub btn_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_2.Click
        txtEspressione.Focus()
        System.Windows.Forms.SendKeys.Send("2")
    End Sub

    Private Sub btn_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_3.Click
        txtEspressione.Focus()
        System.Windows.Forms.SendKeys.Send("3")
    End Sub

    Private Sub btn_piu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_piu.Click
        txtEspressione.Focus()
        System.Windows.Forms.SendKeys.Send("{+}")
    End Sub

    Private Sub btn_meno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_meno.Click
        txtEspressione.Focus()
        System.Windows.Forms.SendKeys.Send("-")
    End Sub

    Private Sub btn_per_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_per.Click
        txtEspressione.Focus()
        ' Sends "x" as typed. btn_molt sends "*", and Eval rewrites it to "x" as well.
        System.Windows.Forms.SendKeys.Send("x")
    End Sub

    Private Sub btn_div_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_div.Click
        txtEspressione.Focus()
        System.Windows.Forms.SendKeys.Send(":")
    End Sub

    Private Sub btn_pot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_pot.Click
        txtEspressione.Focus()
        ' In SendKeys '^' means Ctrl and '+' means Shift, so this sends Shift with the ì key; the
        ' character that appears depends on the active keyboard layout, and Base reads '^' as
        ' power.
        System.Windows.Forms.SendKeys.Send("+{ì}")
    End Sub

    Private Sub btn_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_0.Click
        txtEspressione.Focus()
        System.Windows.Forms.SendKeys.Send("0")
    End Sub

    ''' <summary>
    ''' StringToPrint is refilled here because each print consumes it page by page.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        StringToPrint = txtRisultato.Text
        prnDoc.Print()
    End Sub


    Private Sub btn_virgola_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_virgola.Click
        txtEspressione.Focus()
        System.Windows.Forms.SendKeys.Send(",")
    End Sub

    Private Sub btn_molt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_molt.Click
        txtEspressione.Focus()
        System.Windows.Forms.SendKeys.Send("*")
    End Sub

    Private Sub btn_sinistra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_sinistra.Click
        txtEspressione.Focus()
        System.Windows.Forms.SendKeys.Send("{LEFT}")
    End Sub

    Private Sub btn_destra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_destra.Click
        txtEspressione.Focus()
        System.Windows.Forms.SendKeys.Send("{RIGHT}")
    End Sub

    ''' <summary>
    ''' Asks the pupil, through the modal frmModal, which step comes next, then scores the answer
    ''' against partipo or optipo, updating counter, errori, the message and the face image.
    ''' </summary>
    Sub interroga()
        Dim aleatorio As Integer
        Randomize()
        ' aleatorio is 1 to 10; above 5 picks the first of two images for the same outcome.
        aleatorio = Int((10 * Rnd()) + 1)
        frmModal.ShowDialog()
        risposta = (frmModal.risposta)
        ' Answer "e" ends the run: fine is set and nothing is counted.
        If (risposta = "e") Then
            ' L'utente ha scelto di terminare
            fine = True
            frmModal.Timer1.Enabled = False
            Exit Sub
        End If
        ' A question counts as an error only when the expected letter is one of the listed ones;
        ' any other mismatch gets the sad image without raising errori.
        If (parentesi = 1 Or parentesi = 2 Or parentesi = 3) Then
            counter = counter + 1
            If (risposta = partipo) Then
                lblMess.Text = "Bravissimo"
                If aleatorio > 5 Then
                    pcb_smile.Image = My.Resources.good
                Else
                    pcb_smile.Image = My.Resources.bravo
                End If
            Else
                If partipo = "t" Then
                    lblMess.Text = "Hai sbagliato era la tonda!"
                    errori = errori + 1
                ElseIf partipo = "q" Then
                    lblMess.Text = "Hai sbagliato era la quadra!"
                    errori = errori + 1
                ElseIf partipo = "g" Then
                    lblMess.Text = "Hai sbagliato era la graffa!"
                    errori = errori + 1
                End If
                If aleatorio > 5 Then
                    pcb_smile.Image = My.Resources.piange
                Else
                    pcb_smile.Image = My.Resources.bad
                End If
            End If
        End If
        ' In the calls made by Eval and Base only one of parentesi and operazione is set, so each
        ' question is counted once.
        If (operazione = 1) Then
            counter = counter + 1
            If (risposta = optipo) Then
                lblMess.Text = "Bravissimo"
                If aleatorio > 5 Then
                    pcb_smile.Image = My.Resources.good
                Else
                    pcb_smile.Image = My.Resources.bravo
                End If
            Else
                If optipo = "p" Then
                    lblMess.Text = "Hai sbagliato era la potenza!"
                    errori = errori + 1
                ElseIf optipo = "m" Then
                    lblMess.Text = "Hai sbagliato era la moltiplicazione!"
                    errori = errori + 1
                ElseIf optipo = "d" Then
                    lblMess.Text = "Hai sbagliato era la divisione!"
                    errori = errori + 1
                ElseIf optipo = "a" Then
                    lblMess.Text = "Hai sbagliato era l'addizione!"
                    errori = errori + 1
                ElseIf optipo = "s" Then
                    lblMess.Text = "Hai sbagliato era la sottrazione!"
                    errori = errori + 1
                End If

                If aleatorio > 5 Then
                    pcb_smile.Image = My.Resources.piange
                Else
                    pcb_smile.Image = My.Resources.bad
                End If
            End If
        End If
        ' Stops frmModal's timer after the dialog has closed.
        frmModal.Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' Keeps the caret and view at the end of the log after every append.
    ''' </summary>
    Private Sub txtRisultato_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRisultato.TextChanged

        txtRisultato.SelectionLength = 0
        txtRisultato.SelectionStart = Len(txtRisultato.Text)
        txtRisultato.ScrollToCaret()

    End Sub

    Private Sub frmAritmetiche2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblMess.Text = "Ciao"
        pcbAeA.Image = My.Resources.AA
        pcb_smile.Image = My.Resources.ciao
        txtEspressione.Text = ""
        txtRisultato.Text = ""
        txtEspressione.Focus()
    End Sub
    Private Sub btnNuova_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuova.Click
        pcb_smile.Image = My.Resources.good
        lblMess.Text = "Ricominciamo"
        txtEspressione.Text = ""
        txtRisultato.Text = ""
        txtEspressione.Focus()
    End Sub
    ''' <summary>
    ''' Check if expression parenthesis are properly nested and opened
    ''' </summary>
    ''' <param name="expressionToValidate">The math expression to validate</param>
    ''' <returns>Boolean value indicating whether expression is valid or not</returns>
    Private Function ParentesiValide(ByVal expressionToValidate As String) As Boolean

        'define open and close parenthesis array
        Dim openParenthesis As String = "{[("
        ' Closing brackets in the same order as the opening ones in openParenthesis, so index i
        ' pairs each kind.
        Dim closeParenthesis As String = "}])"

        'iterate through each defined parenthesis
        For i = 0 To 2

            'iterate until all matching parenthesis have been removed
            Dim openPosition As Integer
            Dim closePosition As Integer

            ' For one bracket kind, the first opener is paired with the first closer after it and
            ' both are removed, until no opener is left. "(()" loses one pair and leaves "(",
            ' which then fails.
            Do While expressionToValidate.Contains(openParenthesis(i))

                openPosition = -1
                closePosition = -1

                openPosition = expressionToValidate.IndexOf(openParenthesis(i))    'finds open parenthesis
                ' Searching from openPosition + 1 leaves a closer before the opener out of the
                ' pairing: in ")(" none is found and the check fails.
                closePosition = expressionToValidate.IndexOf(closeParenthesis(i), openPosition + 1)    'finds close parenthesis

                'if open and close are found, remove them
                If openPosition > -1 AndAlso closePosition > -1 AndAlso closePosition > openPosition Then

                    ' The closer is removed first because it lies after the opener, so
                    ' openPosition still points at the opener.
                    expressionToValidate = expressionToValidate.Remove(closePosition, 1)
                    expressionToValidate = expressionToValidate.Remove(openPosition, 1)

                    'otherwise, if open or close parenthesis count are not the same, they aren't matching (equal), return false
                ElseIf openPosition <> closePosition Then
                    ' Inside the loop an opener always exists, so both positions are never -1
                    ' together; in practice this branch runs whenever the opener has no closer
                    ' after it.
                    Return False
                End If

            Loop

            'a close parenthesis left without its open one is not matching
            If expressionToValidate.Contains(closeParenthesis(i)) Then Return False

        Next

        ' Each kind is checked by itself and the others stay in the text, so the order is checked
        ' within each kind only: "([)]" passes.
        Return True

    End Function


End Class
