' Evaluates arithmetic expressions typed through on-screen keys and writes each step of the
' solution to txtRisultato, which can then be printed. Eval converts keyboard symbols and finds
' the first bracket group, round before square before curly. It evaluates the group's contents by
' calling itself, puts the result back and evaluates the new string, until no brackets remain and
' Base computes the value. Base splits the text into numbers and operators and reduces them in
' three passes: powers, then multiplication and division, then addition and subtraction. The field
' testo is kept equal to the log so new text can be built on it, and controllo holds the last
' expression logged.
Imports System.Drawing.Printing

Public Class frmAritmetiche
    Private canClose As String
    ''' <summary>
    ''' Kind of bracket the current Eval is resolving: 1 round, 2 square, 3 curly, 0 none. As a
    ''' field it still holds the outer call's kind inside the nested Eval of the bracket contents,
    ''' which keeps that call from logging "Non ci sono parentesi". Each Eval clears it just before
    ''' calling Base.
    ''' </summary>
    Private parentesi As Integer
    ''' <summary>
    ''' Text still to be printed: btnPrint_Click fills it and prnDoc_PrintPage removes what each
    ''' page used.
    ''' </summary>
    Private StringToPrint As String
    ''' <summary>
    ''' controllo is the last expression written to the log, so the same string is not announced
    ''' twice in a row. risultato holds the final value as text. testo mirrors txtRisultato.Text.
    ''' </summary>
    Private controllo, risultato, testo As String

    Private Sub frmAritmetiche_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If Not canClose Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Computes a bracket-free expression using "^", "x", ":", "+" and "-" with the comma as
    ''' decimal mark, logging each operation. The arrays start at index 1, and operator i stands
    ''' between number i and number i+1. Example "2+3x4^2": the numbers are 2,3,4,2 and the
    ''' operators +,x,^. The power pass leaves 2,3,16 with +,x, the product pass leaves 2,48 with +,
    ''' and the sum gives 50.
    ''' </summary>
    Public Function Base(ByVal Str1 As String) As Double
        Dim CalVal As Double
        Dim StartC As Boolean = False
        ' i is advanced by hand when an exponent is read. Primo counts tokens, and in the passes
        ' below it counts the operands kept so far.
        Dim i, Primo, Temp As Decimal
        Dim Numeri(), Numeri1(), Numeri2() As Double
        Dim Tabella(), Operatori(), Operatori1(), Operatori2() As String
        Dim Operando As Double
        ReDim Tabella(1)
        ReDim Operatori(0)
        ReDim Operatori1(0)
        ReDim Operatori2(0)

        If Str1 = "" Then Return 0

        ' Inizializzare le variabili locali.
        Primo = 1

        For i = 1 To Str1.Length
            Temp = Asc(Mid(Str1, i, 1))
            ' And binds tighter than Or, so digits and commas always extend the token, while "-"
            ' joins it only when no number is in progress, as a sign. In "3x-2" the "x" ends token
            ' 3 and the following "-" starts token "-2".
            If Temp >= 48 And Temp <= 57 Or Temp = 44 Or Temp = 45 And StartC = False Then
                Tabella(Primo) = Tabella(Primo) & Chr(Temp)
                StartC = True
            Else
                ' Code 69 is "E", the exponent of a number written back by Double.ToString such as
                ' "1E+20". It is copied together with the sign after it, so that sign is not taken
                ' for an operator, and i skips past it.
                If Temp = 69 Then
                    Tabella(Primo) = Tabella(Primo) & "E" & Mid(Str1, i + 1, 1) : i += 1
                Else
                    ' Any other character counts as an operator only when it follows a number, and
                    ' it opens the next token slot. Otherwise, like a second operator in a row, it
                    ' is dropped.
                    If StartC = True Then
                        ReDim Preserve Operatori(Primo)
                        Operatori(Primo) = Chr(Temp)
                        Primo = Primo + 1
                        ReDim Preserve Tabella(Primo)
                    End If
                    StartC = False
                End If
            End If
        Next i
        ReDim Numeri(UBound(Tabella))
        For i = 1 To UBound(Tabella)
            ' TryParse reads the current culture, so the comma must be its decimal separator. A
            ' token that is no number, such as a lone "-", counts as 0 like a missing one.
            Double.TryParse(Tabella(i), Numeri(i))

        Next
        ' Elevamenti a potenza.
        Primo = 1
        ' Powers are applied left to right on the running operand, so 2^3^2 gives 64, not 512. The
        ' remaining operands and operators move to Numeri1 and Operatori1.
        ReDim Numeri1(1)
        Numeri1(Primo) = Numeri(1)
        For i = 1 To UBound(Operatori)
            ' Operando keeps the left operand from before the step, only for the log line.
            Operando = Numeri1(Primo)

            If Operatori(i) = "^" Then
                Numeri1(Primo) = Numeri1(Primo) ^ Numeri(i + 1)

                txtRisultato.Text = txtRisultato.Text & "_" & "Eseguo la potenza --> " & Operando _
                    & "^" & Numeri(i + 1) & " = " & Numeri1(Primo) & vbCrLf
                testo = txtRisultato.Text
            Else
                ' A lower-priority operator is carried over with its right operand, which becomes
                ' the running operand for any "^" that follows.
                ReDim Preserve Operatori1(Primo)
                Operatori1(Primo) = Operatori(i)
                Primo = Primo + 1
                ReDim Preserve Numeri1(Primo)
                Numeri1(Primo) = Numeri(i + 1)
            End If
        Next
        ' With no operator left the value is final. This is also the path for a plain number or
        ' for powers only.
        If UBound(Operatori1) = 0 Then Return Numeri1(1)
        ' Moltiplicazioni e divisioni.
        Primo = 1
        ReDim Numeri2(1)
        Numeri2(Primo) = Numeri1(1)
        ' Same scheme for "x" and ":", applied left to right, so 8:4x2 gives 4. Division by zero
        ' follows Double rules and yields Infinity or NaN rather than an error.
        For i = 1 To UBound(Operatori1)
            Operando = Numeri2(Primo)
            If Operatori1(i) = "x" Then
                Numeri2(Primo) = Numeri2(Primo) * Numeri1(i + 1)

                txtRisultato.Text = txtRisultato.Text & "_" & "Eseguo la moltiplicazione --> " _
                & Operando & "x" & Numeri1(i + 1) _
                & " = " & Numeri2(Primo) & vbCrLf
                testo = txtRisultato.Text
            ElseIf Operatori1(i) = ":" Then
                Numeri2(Primo) = Numeri2(Primo) / Numeri1(i + 1)

                txtRisultato.Text = txtRisultato.Text & "_" & "Eseguo la divisione --> " & Operando & ":" & Numeri1(i + 1) & " = " _
                & Numeri2(Primo) & vbCrLf
                testo = txtRisultato.Text
            Else
                ReDim Preserve Operatori2(Primo)
                Operatori2(Primo) = Operatori1(i)
                Primo = Primo + 1
                ReDim Preserve Numeri2(Primo)
                Numeri2(Primo) = Numeri1(i + 1)
            End If
        Next i
        If UBound(Operatori2) = 0 Then Return Numeri2(1)
        ' Addizioni e sottrazioni.
        CalVal = Numeri2(1)
        ' Only "+" and "-" are acted on here. Any other operator character leaves CalVal
        ' unchanged, so its right operand is left out: "2?3" gives 2.
        For i = 1 To UBound(Operatori2)
            Operando = CalVal
            If Operatori2(i) = "+" Then
                CalVal = CalVal + Numeri2(i + 1)

                txtRisultato.Text = txtRisultato.Text & "_" & "Eseguo l'addizione --> " & Operando & "+" & _
                Numeri2(i + 1) & " = " & CalVal & vbCrLf
                testo = txtRisultato.Text
            ElseIf Operatori2(i) = "-" Then
                CalVal = CalVal - Numeri2(i + 1)

                txtRisultato.Text = txtRisultato.Text & "_" & "Eseguo la sottrazione --> " & Operando & "-" & _
                Numeri2(i + 1) & " = " & CalVal & vbCrLf
                testo = txtRisultato.Text
            End If
        Next i
        Return CalVal
    End Function

    ''' <summary>
    ''' Returns the value of a whole expression, possibly with nested brackets, writing the
    ''' intermediate strings to the log. Each call replaces one outermost bracket group by its value
    ''' and calls itself on the result, so the recursion ends once no brackets are left. Invalid
    ''' brackets show a message and give 0.
    ''' </summary>
    Public Function Eval(ByVal Str1 As String) As Double
        Dim Parenthesis As Integer
        Dim Precedente, OpF As Integer
        ' Par(1) and Par(2) are the 1-based positions of the opener and closer of the group being
        ' solved; index 0 is not used.
        Dim Par(2) As Integer
        Dim F_prec, F_succ As String

        If Str1 = "" Then Return 0

        If Not ParentesiValide(Str1) Then
            MsgBox("Le parentesi non sono correttamente inserite!", MsgBoxStyle.Critical, "Errore!")
            Return 0
        End If
        ' Keyboard input is changed to the symbols Base reads: "." to the decimal comma, "*" to
        ' "x", "/" to ":", and spaces are dropped.
        If Str1.Contains(" ") Then
            Str1 = Str1.Replace(" ", "")
        End If
        If Str1.Contains(".") Then
            Str1 = Str1.Replace(".", ",")
        End If
        If Str1.Contains("*") Then
            Str1 = Str1.Replace("*", "x")
        End If
        If Str1.Contains("/") Then
            Str1 = Str1.Replace("/", ":")
        End If

        Parenthesis = 0
        ' Only the first group found is handled per call. Parenthesis counts depth, and Par(1)
        ' takes the opener met at depth 0. The loop stops at the closer met while depth is 1, so
        ' Parenthesis stays 1.
        If Str1.Contains("(") Then
            parentesi = 1
            For OpF = 1 To Str1.Length
                ' Ripete il ciclo fino all'ultimo valore stabilito per Str1.Length finché in esso
                ' viene trovato il segno delle parentesi.
                If Mid(Str1, OpF, 1) = "(" Then
                    ' Verifica il numero delle parentesi aperte.
                    If Parenthesis = 0 Then
                        ' Per impostare i valori di PAR().
                        Par(1) = OpF
                    End If
                    Parenthesis = Parenthesis + 1
                ElseIf Mid(Str1, OpF, 1) = ")" Then
                    If Parenthesis = 1 Then
                        ' Imposta il secondo valore di PAR() se la prima
                        ' parentesi è stata chiusa, quindi il ciclo FOR si interrompe.
                        Par(2) = OpF
                        Exit For
                    End If
                    Parenthesis = Parenthesis - 1
                End If
            Next OpF
        ElseIf Str1.Contains("[") Then
            ' Same search for square brackets, reached only when no round ones are left.
            parentesi = 2
            For OpF = 1 To Str1.Length
                If Mid(Str1, OpF, 1) = "[" Then
                    If Parenthesis = 0 Then
                        Par(1) = OpF
                    End If
                    Parenthesis = Parenthesis + 1
                ElseIf Mid(Str1, OpF, 1) = "]" Then
                    If Parenthesis = 1 Then
                        Par(2) = OpF
                        Exit For
                    End If
                    Parenthesis = Parenthesis - 1
                End If
            Next OpF
        ElseIf Str1.Contains("{") Then
            ' Same search for curly brackets, reached only when neither round nor square ones are
            ' left.
            parentesi = 3
            For OpF = 1 To Str1.Length
                If Mid(Str1, OpF, 1) = "{" Then
                    If Parenthesis = 0 Then
                        Par(1) = OpF
                    End If
                    Parenthesis = Parenthesis + 1
                ElseIf Mid(Str1, OpF, 1) = "}" Then
                    If Parenthesis = 1 Then
                        Par(2) = OpF
                        Exit For
                    End If
                    Parenthesis = Parenthesis - 1
                End If
            Next OpF
        End If
        ' Parenthesis is 1 only when a closed group was found, and 0 when the string has no
        ' brackets.
        If Parenthesis = 1 Then
            ' Precedente stays 0 when the group starts the string, so no "x" is added there.
            ' Example: "2(3+1)" becomes "2x4".
            If Par(1) > 1 Then
                Precedente = Asc(Mid(Str1, Par(1) - 1, 1))
            End If
            F_prec = ""
            ' Viene impostata la variabile F_prec se le parentesi
            ' non rappresentano l'inizio dell'espressione e sono precedute da un numero.
            If Precedente >= 48 And Precedente <= 57 Or Precedente = 46 Then
                F_prec = "x"
            End If
            ' Likewise a digit right after the closing bracket: "(1+3)2" becomes "4x2".
            F_succ = ""
            If Mid(Str1, Par(2) + 1, 1) Like "#" Then
                F_succ = "x"
            End If

            ' The header is written only when this string differs from the last one logged.
            If controllo <> Str1 Then
                controllo = Str1
                txtRisultato.Text = testo & "________________________________________________________" & vbCrLf

                txtRisultato.Text = txtRisultato.Text & "Da risolvere --> " & Str1 & vbCrLf
                testo = txtRisultato.Text
                If parentesi = 1 Then
                    txtRisultato.Text = txtRisultato.Text & "Risolvo le parentesi tonde: "
                    testo = txtRisultato.Text
                ElseIf parentesi = 2 Then
                    txtRisultato.Text = txtRisultato.Text & "Risolvo le parentesi quadre: "
                    testo = txtRisultato.Text
                ElseIf parentesi = 3 Then
                    txtRisultato.Text = txtRisultato.Text & "Risolvo le parentesi graffe: "
                    testo = txtRisultato.Text
                End If

            End If
            ' The text between Par(1) and Par(2) is evaluated first, and its value is turned back
            ' into text with ToString in the current culture, matching the TryParse in Base. That
            ' text replaces the group together with any implied "x", and the new string is
            ' evaluated. A negative inner value also works: "3-(1-3)" becomes "3--2", where the
            ' second "-" is read as the sign of -2, giving 5. Afterwards Str1 holds only the final
            ' value.
            Str1 = Eval(Mid(Str1, 1, Par(1) - 1) & F_prec & Eval(Mid(Str1, Par(1) + 1, Par(2) - Par(1) - 1)).ToString & _
            F_succ & Mid(Str1, Par(2) + 1)).ToString
        End If
        ' Logs the string passed to Base unless it was just logged. The "no brackets" header is
        ' added only when no outer call is resolving a bracket kind.
        If controllo <> Str1 Then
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
        ' Cleared before Base so that the next Eval, at any level, starts with no bracket kind.
        parentesi = 0
        Return Base(Str1)
    End Function

    ''' <summary>
    ''' Resets the log and controllo so the first expression is always announced, then appends the
    ''' final value after the steps Eval wrote into testo.
    ''' </summary>
    Public Sub btnRisolvi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRisolvi.Click
        controllo = ""
        txtRisultato.Text = ""
        testo = ""
        ' The Double result is stored as text through implicit conversion.
        risultato = Eval(txtEspressione.Text)

        txtRisultato.Text = testo & "________________________________________________________" & vbCrLf

        txtRisultato.Text = txtRisultato.Text & "Risultato finale = " & risultato
    End Sub

    ''' <summary>
    ''' Clears the input, the log and the shared log state for a new expression.
    ''' </summary>
    Private Sub btnNuova_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuova.Click
        controllo = ""
        testo = ""
        txtEspressione.Text = "" : txtRisultato.Text = ""
        txtEspressione.Focus()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        testo = ""
        txtEspressione.Text = ""
        txtEspressione.Focus()
        txtRisultato.Text = ""
        ' The form is hidden, not closed, so its fields persist until it is shown again.
        My.Forms.frmStart.Show() : Me.Hide()

    End Sub
    ''' <summary>
    ''' Each key button focuses the expression box first, so SendKeys types at its caret. Braces,
    ''' "+" and parentheses are special to SendKeys and are wrapped in braces to be typed literally.
    ''' </summary>
    Private Sub btn_graffa_aperta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_graffa_aperta.Click
        txtEspressione.Focus()
        SendKeys.Send("{{}")
    End Sub

    Private Sub btn_backspace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_backspace.Click
        txtEspressione.Focus()
        SendKeys.Send("{bs}")
    End Sub

    Private Sub btn_graffa_chiusa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_graffa_chiusa.Click
        txtEspressione.Focus()
        SendKeys.Send("{}}")
    End Sub

    ''' <summary>
    ''' Prints the log page by page. MeasureString reports how many characters of StringToPrint fit,
    ''' trimmed at a word, in the margin area less one line of height. That part is drawn and the
    ''' rest stays in StringToPrint, and HasMorePages asks for another PrintPage call until nothing
    ''' is left. An empty log prints one blank page.
    ''' </summary>
    Private Sub prnDoc_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles prnDoc.PrintPage
        Dim numChar As Integer
        Dim numLines As Integer
        Dim stringForPage As String
        Dim strFormat As New StringFormat()
        Dim PrintFont As Font
        Dim rectPrintingArea As RectangleF
        Dim rectMeasureArea As SizeF
        ' The print font is taken from the btnFont button.
        PrintFont = btnFont.Font
        rectPrintingArea = New RectangleF(e.MarginBounds.Left, e.MarginBounds.Top, e.MarginBounds.Width, _
            e.MarginBounds.Height)
        rectMeasureArea = New SizeF(e.MarginBounds.Width, e.MarginBounds.Height - _
                                    PrintFont.GetHeight(e.Graphics))
        strFormat.Trimming = StringTrimming.Word
        e.Graphics.MeasureString(StringToPrint, PrintFont, rectMeasureArea, _
                                    strFormat, numChar, numLines)
        stringForPage = StringToPrint.Substring(0, numChar)
        e.Graphics.DrawString(stringForPage, PrintFont, Brushes.Black, _
                               rectPrintingArea, strFormat)
        If numChar < StringToPrint.Length Then
            StringToPrint = StringToPrint.Substring(numChar)
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
    End Sub

    Private Sub btn_tonde_aperte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_tonde_aperte.Click
        txtEspressione.Focus()
        SendKeys.Send("{(}")
    End Sub

    Private Sub btn_tonde_chiuse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_tonde_chiuse.Click
        txtEspressione.Focus()
        SendKeys.Send("{)}")
    End Sub

    Private Sub btn_quadre_aperte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_quadre_aperte.Click
        txtEspressione.Focus()
        SendKeys.Send("[")
    End Sub

    Private Sub btn_quadre_chiuse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_quadre_chiuse.Click
        txtEspressione.Focus()
        SendKeys.Send("]")
    End Sub

    Private Sub btn_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_7.Click
        txtEspressione.Focus()
        SendKeys.Send("7")
    End Sub

    Private Sub btn_8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_8.Click
        txtEspressione.Focus()
        SendKeys.Send("8")
    End Sub

    Private Sub btn_9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_9.Click
        txtEspressione.Focus()
        SendKeys.Send("9")
    End Sub

    Private Sub btn_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_4.Click
        txtEspressione.Focus()
        SendKeys.Send("4")
    End Sub

    Private Sub btn_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_5.Click
        txtEspressione.Focus()
        SendKeys.Send("5")
    End Sub

    Private Sub btn_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_6.Click
        txtEspressione.Focus()
        SendKeys.Send("6")
    End Sub

    Private Sub btn_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_1.Click
        txtEspressione.Focus()
        SendKeys.Send("1")
    End Sub

    Private Sub btn_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_2.Click
        txtEspressione.Focus()
        SendKeys.Send("2")
    End Sub

    Private Sub btn_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_3.Click
        txtEspressione.Focus()
        SendKeys.Send("3")
    End Sub

    Private Sub btn_piu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_piu.Click
        txtEspressione.Focus()
        SendKeys.Send("{+}")
    End Sub

    Private Sub btn_meno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_meno.Click
        txtEspressione.Focus()
        SendKeys.Send("-")
    End Sub

    Private Sub btn_per_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_per.Click
        txtEspressione.Focus()
        SendKeys.Send("x")
    End Sub

    Private Sub btn_div_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_div.Click
        txtEspressione.Focus()
        SendKeys.Send(":")
    End Sub

    Private Sub btn_pot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_pot.Click
        txtEspressione.Focus()
        ' In SendKeys "+" means Shift and "^" means Ctrl, so "^" cannot be sent directly. Shift
        ' with the "ì" key yields the "^" that Base reads as a power only on a keyboard layout
        ' that maps it there.
        SendKeys.Send("+{ì}")
    End Sub

    Private Sub btn_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_0.Click
        txtEspressione.Focus()
        SendKeys.Send("0")
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' StringToPrint must be set before Print, because PrintPage consumes it.
        StringToPrint = txtRisultato.Text
        prnDoc.Print()
    End Sub

    Private Sub btn_virgola_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_virgola.Click
        txtEspressione.Focus()
        SendKeys.Send(",")
    End Sub

    Private Sub btn_molt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_molt.Click
        txtEspressione.Focus()
        ' Sends "*", which Eval turns into "x".
        SendKeys.Send("*")
    End Sub

    Private Sub btn_sinistra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_sinistra.Click
        txtEspressione.Focus()
        SendKeys.Send("{LEFT}")
    End Sub

    Private Sub btn_destra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_destra.Click
        txtEspressione.Focus()
        SendKeys.Send("{RIGHT}")
    End Sub
    ''' <summary>
    ''' Checks that each bracket kind is balanced and opened before closed. For each kind in turn it
    ''' removes the first opener together with the first closer of that kind after it. An opener
    ''' with no such closer, or a closer left at the end, gives False. Kinds are checked one at a
    ''' time, independently of each other. Example: "((1)" fails at the second "(", and "(1))" fails
    ''' on the leftover ")".
    ''' </summary>
    Private Function ParentesiValide(ByVal expressionToValidate As String) As Boolean
        Dim strAperte As String = "{[("
        Dim strChiuse As String = "}])"
        Dim i As Integer = 0

        For i = 0 To 2
            While expressionToValidate.Contains(strAperte(i))
                Dim openIndex As Integer = -1
                Dim closeIndex As Integer = -1
                ' Cerca le coppie delle parentesi
                openIndex = expressionToValidate.IndexOf(strAperte(i))
                closeIndex = expressionToValidate.IndexOf(strChiuse(i), openIndex + 1)
                If (openIndex > -1) AndAlso (closeIndex > -1) AndAlso closeIndex > openIndex Then
                    expressionToValidate = expressionToValidate.Remove(closeIndex, 1)
                    expressionToValidate = expressionToValidate.Remove(openIndex, 1)
                Else
                    ' openIndex is never -1 inside the loop, so reaching here means no closer
                    ' follows the opener.
                    If openIndex <> closeIndex Then
                        ' Se non è stata trovata una coppia di parentesi,
                        ' allora ritorna False.
                        Return False
                    End If
                End If
            End While
            ' A closing bracket left without its opener is not matched either.
            If expressionToValidate.Contains(strChiuse(i)) Then Return False
        Next
        ' Se è tutto OK, ritorna True.
        Return True
    End Function
End Class
