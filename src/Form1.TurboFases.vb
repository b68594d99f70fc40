' Searches for names built from a template expression and passes each candidate that clears an
' existence check to RodaNovaExpressaoOriginal. TurboFaseA disables the input fields and picks one
' mode from the checkboxes: a '?' wildcard filled from a character set, numeric loops over '$',
' '#' or '%', a line-by-line _lista.txt, or the template as it is. Afterwards it re-enables the
' form, reports the counters and may run the whole pass again. TurboFaseB2 fills every '#' with a
' zero-padded number and either hands the result on to TurboFaseB3 or checks it. TurboFaseB3 does
' the same for '%' and always ends in the check, which passes when RTBOfile contains the candidate
' text, or always when RTBOfileAtivo is False. All three read their loop bounds from text boxes
' while running, pump messages with Application.DoEvents, and stop at their next check once the
' shared interrompe flag is set.
Imports System.IO
Imports Microsoft.VisualBasic.FileIO

Partial Public Class Form1
    Inherits Form

    'Loop de 1 digito, várias operações -----------------------------------------------------------------
    Sub TurboFaseB2(ByVal ExpressaoOriginal As String, ByVal c As Char, ByVal L As Integer, ByVal K As Integer, ByVal M As Integer, ByVal LX As Integer, ByVal KX As Integer, ByVal MX As Integer) 'fase B

        ' Fills each '#' in ExpressaoOriginal with a number from TextBoxLoopInicio2 to
        ' TextBoxLoopFim2, left-padded with zeros to a width. The result goes either on to
        ' TurboFaseB3, when CheckBoxLoopingDigitos3 is checked, or to the existence check and
        ' RodaNovaExpressaoOriginal. The incoming L and LX are overwritten before use, so the
        ' 10000 and 0 that TurboFaseA passes only fill the slots. c, K, M, KX and MX are handed on
        ' unchanged.
        LabelFase.Text = "3"

        ' An exception in here, including a non-numeric loop field, is appended to
        ' RichTextBoxErros as ErroF3 and ends only this call. The caller then carries on with its
        ' next candidate.
        Try

            ' X holds the current candidate. It is rebuilt from the untouched ExpressaoOriginal
            ' for every number, so each number replaces the original markers and never an earlier
            ' fill.
            Dim X As String = ""
            Dim Y As String = ""
            Dim NX As Integer = 0
            Dim NomeOriginal As String = ""

            X = ExpressaoOriginal
            ' These text-to-Integer assignments rely on implicit conversion. An empty or
            ' non-numeric field throws InvalidCastException here and lands in the Catch.
            NX = TextBoxLoopFim2.Text
            ' LX is the padding width. A 0 in TextBoxLoopDigitos2Original selects the branch
            ' below, which tries every width from 1 to TextBoxLoopDigitos2Substituto; any other
            ' value fixes the width.
            LX = TextBoxLoopDigitos2Original.Text

            'Vê se é caso de muitos digitos, parte 1
            If TextBoxLoopDigitos2Original.Text = 0 Then 'parte 2

                ' The upper bound is converted once, when the loop starts. With Substituto = 3 the
                ' widths 1, 2 and 3 are tried in turn, so 7 appears as "7", "07" and "007" when it
                ' lies within Inicio..Fim. A value below 1 runs no width at all.
                For LX = 1 To TextBoxLoopDigitos2Substituto.Text

                    ' The flag stays set until the next start, so the enclosing width loop and
                    ' the caller stop as well.
                    Application.DoEvents()
                    If interrompe = True Then 'stop
                        Exit For
                    End If

                    ' At width 1 the bound is capped at 9, the largest number that still fits one
                    ' digit: Fim = 50 gives 9, while Fim = 5 stays 5. Wider widths use Fim as it
                    ' is, and PadLeft never shortens text, so 123 at width 2 still comes out as
                    ' "123".
                    If LX = 1 Then NX = Math.Min(9, CInt(TextBoxLoopFim2.Text)) Else NX = TextBoxLoopFim2.Text 'limita a pesquisa de digitos em 9

                    ' Inicio is converted each time this loop starts. When it is greater than NX,
                    ' for example Inicio = 12 at width 1, the loop runs zero times.
                    For L = TextBoxLoopInicio2.Text To NX

                        ' Checking the flag for each number, not only for each width, lets a stop
                        ' request end the run without finishing the current width.
                        Application.DoEvents()
                        If interrompe = True Then 'stop
                            Exit For
                        End If

                        ' When ExpressaoOriginal has no '#', every number is skipped and nothing
                        ' is checked or passed on.
                        If ExpressaoOriginal.ToString.Contains("#") Then
                            ' The fourth argument of Replace is the start position, not a count.
                            ' Starting at 1 keeps the whole string and changes every '#' to the
                            ' same number: "img#_#" with L = 4 and LX = 2 gives "img04_04".
                            X = Replace(ExpressaoOriginal, "#", L.ToString.PadLeft(LX, "0"), 1)
                            ' This is a cheap prefilter. A candidate containing the padded number
                            ' can only be found in RTBOfile if the number text itself occurs
                            ' there, so when RTBOfileAtivo is True a missing number skips this
                            ' candidate and all '%' fills built on it.
                            If RTBOfile.Contains(L.ToString.PadLeft(LX, "0")) Or Not RTBOfileAtivo Then
                                ' When checked, a '%' stage follows. The candidate, which still
                                ' holds its '%' markers, goes to TurboFaseB3 with the current
                                ' number L and width LX, and the existence check happens only
                                ' there.
                                If CheckBoxLoopingDigitos3.Checked = True Then
                                    TurboFaseB3(X, c, L, K, M, LX, KX, MX)
                                Else
                                    ' Either state of CheckBoxLoopingDigitos1 leads to the same
                                    ' check and call below, so that box does not change this path.
                                    If CheckBoxLoopingDigitos1.Checked Then
                                        LabelAndamentodasBuscas.Text = "...verificando existência de " & X.ToString
                                        ' With RTBOfileAtivo False the Or passes every candidate.
                                        ' Because VB's Or evaluates both sides, RTBOfile.Contains
                                        ' is still called in that case.
                                        If RTBOfile.ToString.Contains(X.ToString) Or Not RTBOfileAtivo Then
                                            LabelAndamentodasBuscas.Text = "...verificando existência de " & X.ToString & "... existe."
                                            ' L is the number just filled in. K and M are whatever
                                            ' the caller supplied, which is 10000 when the call
                                            ' comes from TurboFaseA.
                                            RodaNovaExpressaoOriginal(X, c, L, K, M)
                                        Else
                                            LabelAndamentodasBuscas.Text = "...verificando existência de " & X.ToString & "... não existe."
                                        End If
                                        ' The progress label goes back to "..." after every
                                        ' candidate, whether it passed or not.
                                        LabelAndamentodasBuscas.Text = "..."
                                    Else
                                        LabelAndamentodasBuscas.Text = "...verificando existência de " & X.ToString
                                        If RTBOfile.ToString.Contains(X.ToString) Or Not RTBOfileAtivo Then
                                            LabelAndamentodasBuscas.Text = "...verificando existência de " & X.ToString & "... existe."
                                            RodaNovaExpressaoOriginal(X, c, L, K, M)
                                        Else
                                            LabelAndamentodasBuscas.Text = "...verificando existência de " & X.ToString & "... não existe."
                                        End If
                                        LabelAndamentodasBuscas.Text = "..."
                                    End If
                                End If
                            End If
                        End If

                    Next L

                Next LX

            Else 'senao ---------------------------------------------------------

                ' Fixed-width branch. LX keeps the value read from TextBoxLoopDigitos2Original,
                ' and the cap at 9 applies again when that width is 1.
                If LX = 1 Then NX = Math.Min(9, CInt(TextBoxLoopFim2.Text)) Else NX = TextBoxLoopFim2.Text 'limita a pesquisa de digitos em 9

                ' Same steps for each number as in the width loop above, run once for the single
                ' width.
                For L = TextBoxLoopInicio2.Text To NX

                    Application.DoEvents()
                    If interrompe = True Then 'stop
                        Exit For
                    End If

                    If ExpressaoOriginal.ToString.Contains("#") Then
                        ' Example: template "a#" with LX = 3 and L = 12 gives "a012".
                        X = Replace(ExpressaoOriginal, "#", L.ToString.PadLeft(LX, "0"), 1)
                        If RTBOfile.Contains(L.ToString.PadLeft(LX, "0")) Or Not RTBOfileAtivo Then
                            If CheckBoxLoopingDigitos3.Checked = True Then
                                ' TurboFaseB3 reads its own bounds and width from the '%' fields.
                                ' Only the filled candidate and the numbers L and LX travel from
                                ' here.
                                TurboFaseB3(X, c, L, K, M, LX, KX, MX)
                            Else
                                If CheckBoxLoopingDigitos1.Checked Then
                                    LabelAndamentodasBuscas.Text = "...verificando existência de " & X.ToString
                                    If RTBOfile.ToString.Contains(X.ToString) Or Not RTBOfileAtivo Then
                                        LabelAndamentodasBuscas.Text = "...verificando existência de " & X.ToString & "... existe."
                                        ' Reached either when RTBOfile contains the full candidate
                                        ' or when RTBOfileAtivo is False.
                                        RodaNovaExpressaoOriginal(X, c, L, K, M)
                                    Else
                                        LabelAndamentodasBuscas.Text = "...verificando existência de " & X.ToString & "... não existe."
                                    End If
                                    LabelAndamentodasBuscas.Text = "..."
                                Else
                                    LabelAndamentodasBuscas.Text = "...verificando existência de " & X.ToString
                                    If RTBOfile.ToString.Contains(X.ToString) Or Not RTBOfileAtivo Then
                                        LabelAndamentodasBuscas.Text = "...verificando existência de " & X.ToString & "... existe."
                                        RodaNovaExpressaoOriginal(X, c, L, K, M)
                                    Else
                                        LabelAndamentodasBuscas.Text = "...verificando existência de " & X.ToString & "... não existe."
                                    End If
                                    LabelAndamentodasBuscas.Text = "..."
                                End If
                            End If
                        End If
                    End If

                Next L

            End If

            ' This line runs only when no exception occurred; after an error the label keeps
            ' showing "3". If TurboFaseB3 ran, it has already cleared the label, and the label
            ' stays empty for the rest of this loop.
            LabelFase.Text = ""

        Catch ex As Exception
            ' Errors accumulate: the message and stack trace are appended after any earlier ones,
            ' tagged ErroF3 to set them apart from ErroF4 and ErroFA.
            RichTextBoxErros.Text += "ErroF3: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
        End Try

    End Sub

    'Loop de 2 digitos, várias operações ------------------------------------------------------------------
    Sub TurboFaseB3(ByVal ExpressaoOriginal As String, ByVal c As Char, ByVal L As Integer, ByVal K As Integer, ByVal M As Integer, ByVal LX As Integer, ByVal KX As Integer, ByVal MX As Integer) 'fase C

        ' Innermost numeric stage. It fills each '%' in ExpressaoOriginal with M from
        ' TextBoxLoopInicio3 to TextBoxLoopFim3, zero-padded to width MX. Each candidate that
        ' passes the existence check goes to RodaNovaExpressaoOriginal with the L received from
        ' TurboFaseB2, or 10000 from TurboFaseA. No deeper stage is called from here, and the
        ' incoming M and MX are overwritten before use.
        LabelFase.Text = "4"

        ' Failures are logged as ErroF4 and end only this call; when called from TurboFaseB2, it
        ' then goes on with its next number.
        Try

            Dim X As String = ""
            Dim Y As String = ""
            Dim NX As Integer = 0
            Dim NomeOriginal As String = ""

            ' X is rebuilt from ExpressaoOriginal for every M. When the call comes from
            ' TurboFaseB2, the '#' part filled there stays fixed while only '%' changes.
            X = ExpressaoOriginal
            ' NX is the upper bound. Like the other fields it must convert to an Integer, or the
            ' conversion throws and the Catch logs ErroF4.
            NX = TextBoxLoopFim3.Text
            ' A width of 0 here selects trying every width from 1 to
            ' TextBoxLoopDigitos3Substituto; any other value fixes the width.
            MX = TextBoxLoopDigitos3Original.Text

            'Vê se é caso de muitos digitos, parte 1
            If TextBoxLoopDigitos3Original.Text = 0 Then 'parte 2

                ' Example: with Substituto = 2, Inicio = 0 and Fim = 20, this produces "0" to "9"
                ' at width 1, then "00" to "20" at width 2.
                For MX = 1 To TextBoxLoopDigitos3Substituto.Text

                    Application.DoEvents()
                    ' A set flag ends this width loop, the check below ends the number loop, and
                    ' TurboFaseB2 sees the same flag at its next check.
                    If interrompe = True Then 'stop
                        Exit For
                    End If

                    ' Same cap as in TurboFaseB2: Fim = 15 at width 1 gives NX = 9, while widths
                    ' of 2 or more run up to 15.
                    If MX = 1 Then NX = Math.Min(9, CInt(TextBoxLoopFim3.Text)) Else NX = TextBoxLoopFim3.Text 'limita a pesquisa de digitos em 9

                    ' When Inicio is greater than NX this loop runs zero times, and the width loop
                    ' moves on to the next width.
                    For M = TextBoxLoopInicio3.Text To NX

                        Application.DoEvents()
                        If interrompe = True Then 'stop
                            Exit For
                        End If

                        ' Every number is skipped when ExpressaoOriginal has no '%'.
                        If ExpressaoOriginal.ToString.Contains("%") Then
                            ' Start position 1 replaces every '%'. For example, "x#%%" filled by
                            ' TurboFaseB2 to "x03%%" becomes "x0355" with M = 5 and MX = 1.
                            X = Replace(ExpressaoOriginal, "%", M.ToString.PadLeft(MX, "0"), 1)
                            ' Same prefilter as in TurboFaseB2, applied to the padded M alone.
                            If RTBOfile.Contains(M.ToString.PadLeft(MX, "0")) Or Not RTBOfileAtivo Then
                                ' All four combinations of CheckBoxLoopingDigitos1 and
                                ' CheckBoxLoopingDigitos2 run the same check and call, so neither
                                ' box changes the outcome here.
                                If CheckBoxLoopingDigitos1.Checked Then
                                    If CheckBoxLoopingDigitos2.Checked Then
                                        LabelAndamentodasBuscas.Text = "...verificando existência de " & X.ToString
                                        If RTBOfile.ToString.Contains(X.ToString) Or Not RTBOfileAtivo Then
                                            LabelAndamentodasBuscas.Text = "...verificando existência de " & X.ToString & "... existe."
                                            ' Passes the c, L and K received from the caller
                                            ' together with the current M, so
                                            ' RodaNovaExpressaoOriginal gets the numbers used for
                                            ' both '#' and '%'.
                                            RodaNovaExpressaoOriginal(X, c, L, K, M)
                                        Else
                                            LabelAndamentodasBuscas.Text = "...verificando existência de " & X.ToString & "... não existe."
                                        End If
                                        LabelAndamentodasBuscas.Text = "..."
                                    Else
                                        LabelAndamentodasBuscas.Text = "...verificando existência de " & X.ToString
                                        If RTBOfile.ToString.Contains(X.ToString) Or Not RTBOfileAtivo Then
                                            LabelAndamentodasBuscas.Text = "...verificando existência de " & X.ToString & "... existe."
                                            RodaNovaExpressaoOriginal(X, c, L, K, M)
                                        Else
                                            LabelAndamentodasBuscas.Text = "...verificando existência de " & X.ToString & "... não existe."
                                        End If
                                        LabelAndamentodasBuscas.Text = "..."
                                    End If
                                Else
                                    If CheckBoxLoopingDigitos2.Checked Then
                                        LabelAndamentodasBuscas.Text = "...verificando existência de " & X.ToString
                                        If RTBOfile.ToString.Contains(X.ToString) Or Not RTBOfileAtivo Then
                                            LabelAndamentodasBuscas.Text = "...verificando existência de " & X.ToString & "... existe."
                                            RodaNovaExpressaoOriginal(X, c, L, K, M)
                                        Else
                                            LabelAndamentodasBuscas.Text = "...verificando existência de " & X.ToString & "... não existe."
                                        End If
                                        LabelAndamentodasBuscas.Text = "..."
                                    Else
                                        LabelAndamentodasBuscas.Text = "...verificando existência de " & X.ToString
                                        If RTBOfile.ToString.Contains(X.ToString) Or Not RTBOfileAtivo Then
                                            LabelAndamentodasBuscas.Text = "...verificando existência de " & X.ToString & "... existe."
                                            RodaNovaExpressaoOriginal(X, c, L, K, M)
                                        Else
                                            LabelAndamentodasBuscas.Text = "...verificando existência de " & X.ToString & "... não existe."
                                        End If
                                        LabelAndamentodasBuscas.Text = "..."
                                    End If
                                End If
                            End If
                        End If

                    Next M

                Next MX

            Else 'senao ---------------------------------------------------------

                ' Fixed-width branch for '%'. MX keeps the value read from
                ' TextBoxLoopDigitos3Original, with the same cap at width 1.
                If MX = 1 Then NX = Math.Min(9, CInt(TextBoxLoopFim3.Text)) Else NX = TextBoxLoopFim3.Text 'limita a pesquisa de digitos em 9

                ' Inicio is converted when the loop starts; the flag check inside ends it early on
                ' a stop request.
                For M = TextBoxLoopInicio3.Text To NX

                    Application.DoEvents()
                    If interrompe = True Then 'stop
                        Exit For
                    End If

                    If ExpressaoOriginal.ToString.Contains("%") Then
                        ' Example: "p%" with MX = 2 and M = 9 gives "p09".
                        X = Replace(ExpressaoOriginal, "%", M.ToString.PadLeft(MX, "0"), 1)
                        ' A padded M missing from RTBOfile skips the candidate, provided
                        ' RTBOfileAtivo is True.
                        If RTBOfile.Contains(M.ToString.PadLeft(MX, "0")) Or Not RTBOfileAtivo Then
                            If CheckBoxLoopingDigitos1.Checked Then
                                If CheckBoxLoopingDigitos2.Checked Then
                                    LabelAndamentodasBuscas.Text = "...verificando existência de " & X.ToString
                                    If RTBOfile.ToString.Contains(X.ToString) Or Not RTBOfileAtivo Then
                                        LabelAndamentodasBuscas.Text = "...verificando existência de " & X.ToString & "... existe."
                                        RodaNovaExpressaoOriginal(X, c, L, K, M)
                                    Else
                                        LabelAndamentodasBuscas.Text = "...verificando existência de " & X.ToString & "... não existe."
                                    End If
                                    LabelAndamentodasBuscas.Text = "..."
                                Else
                                    LabelAndamentodasBuscas.Text = "...verificando existência de " & X.ToString
                                    If RTBOfile.ToString.Contains(X.ToString) Or Not RTBOfileAtivo Then
                                        LabelAndamentodasBuscas.Text = "...verificando existência de " & X.ToString & "... existe."
                                        RodaNovaExpressaoOriginal(X, c, L, K, M)
                                    Else
                                        LabelAndamentodasBuscas.Text = "...verificando existência de " & X.ToString & "... não existe."
                                    End If
                                    LabelAndamentodasBuscas.Text = "..."
                                End If
                            Else
                                If CheckBoxLoopingDigitos2.Checked Then
                                    LabelAndamentodasBuscas.Text = "...verificando existência de " & X.ToString
                                    If RTBOfile.ToString.Contains(X.ToString) Or Not RTBOfileAtivo Then
                                        LabelAndamentodasBuscas.Text = "...verificando existência de " & X.ToString & "... existe."
                                        RodaNovaExpressaoOriginal(X, c, L, K, M)
                                    Else
                                        LabelAndamentodasBuscas.Text = "...verificando existência de " & X.ToString & "... não existe."
                                    End If
                                    LabelAndamentodasBuscas.Text = "..."
                                Else
                                    LabelAndamentodasBuscas.Text = "...verificando existência de " & X.ToString
                                    If RTBOfile.ToString.Contains(X.ToString) Or Not RTBOfileAtivo Then
                                        LabelAndamentodasBuscas.Text = "...verificando existência de " & X.ToString & "... existe."
                                        RodaNovaExpressaoOriginal(X, c, L, K, M)
                                    Else
                                        LabelAndamentodasBuscas.Text = "...verificando existência de " & X.ToString & "... não existe."
                                    End If
                                    LabelAndamentodasBuscas.Text = "..."
                                End If
                            End If
                        End If
                    End If

                Next M

            End If

            ' Cleared only on a normal finish; after an exception the label stays at "4".
            LabelFase.Text = ""

        Catch ex As Exception
            ' ErroF4 marks errors raised in this stage, including failed conversions of the '%'
            ' fields.
            RichTextBoxErros.Text += "ErroF4: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
        End Try

    End Sub

    'Identifica as operações a serem feitas ---------------------------------------------------------------
    Sub TurboFaseA()

        ' Each turn of the Do loop is one search pass. The pass disables the input fields, clears
        ' mode boxes whose marker is missing from the template, runs exactly one mode, and then
        ' restores the form in Finally. Priority runs as follows: the first checked wildcard box,
        ' then the first checked loop box, then list mode, then a single check of the template.
        ' MinusculasMaiusculas runs once before the first pass, not on repeats.
        If RadioButtonAlteraCaixaSim.Checked Then MinusculasMaiusculas()
        ' The condition at the bottom decides whether another full pass starts.
        Do 'rept

            ' LabelFase carries a step number through the pass, from "1" to "1.17", so the last
            ' value shown tells how far a run got.
            LabelFase.Text = "1"

            ' Finally re-enables the form and reports the counters even when a step throws. The
            ' exception is logged as ErroFA, and the repeat test after the Try still runs.
            Try

                LabelAndamentodasBuscas.Text = "..."

                'Desabilita a gui
                ButtonIniciaAba1.Enabled = False
                ' The loops read these fields again while running. They stay disabled until the
                ' re-enable block in the Finally below, which also runs after an exception.
                ButtonManterAntesDepois.Enabled = False
                ' A red start button with white text marks a running search; Finally restores
                ' black on Gainsboro.
                ButtonIniciaAba1.ForeColor = Color.White
                ButtonIniciaAba1.BackColor = Color.Red
                ' The checkboxes are not disabled. The numeric stages read them for each
                ' candidate, so toggling one during a run changes the path for later candidates.
                TextBoxLoopInicio1.Enabled = False
                TextBoxLoopFim1.Enabled = False
                TextBoxLoopDigitos1Original.Enabled = False
                TextBoxLoopDigitos1Substituto.Enabled = False
                TextBoxLoopInicio2.Enabled = False
                TextBoxLoopFim2.Enabled = False
                TextBoxLoopDigitos2Original.Enabled = False
                TextBoxLoopDigitos2Substituto.Enabled = False
                TextBoxLoopInicio3.Enabled = False
                TextBoxLoopFim3.Enabled = False
                TextBoxLoopDigitos3Original.Enabled = False
                TextBoxLoopDigitos3Substituto.Enabled = False
                TextBoxExtensao.Enabled = False
                TextBoxExpressaoOriginal.Enabled = False
                TextBoxExpressaoSubstituta.Enabled = False
                TextBoxDimensao1.Enabled = False
                TextBoxDimensao2.Enabled = False
                LabelFase.Text = "1.1"

                'Desmarca caso esteja marcado 1
                If TextBoxExpressaoOriginal.Text.Contains("$") Then

                Else
                    ' A loop box without its marker in the template is cleared, so no stage runs a
                    ' loop with nothing to fill: '$' for loop 1, '#' for loop 2 and '%' for loop
                    ' 3.
                    CheckBoxLoopingDigitos1.Checked = False
                End If
                If TextBoxExpressaoOriginal.Text.Contains("#") Then

                Else
                    CheckBoxLoopingDigitos2.Checked = False
                End If
                If TextBoxExpressaoOriginal.Text.Contains("%") Then

                Else
                    CheckBoxLoopingDigitos3.Checked = False
                End If

                'Desmarca caso esteja marcado 2
                If TextBoxExpressaoOriginal.Text.Contains("?") Then

                Else
                    ' All four wildcard boxes depend on the single '?' marker.
                    CheckBoxCaractereCoringa1.Checked = False
                    CheckBoxCaractereCoringa2.Checked = False
                    CheckBoxCaractereCoringa3.Checked = False
                    CheckBoxCaractereCoringa4.Checked = False
                End If

                LabelFase.Text = "1.2"

                ' Both start out equal. ExpressaoPreenchida is overwritten with each filled '?'
                ' candidate, while ExpressaoOriginal stays the template.
                Dim ExpressaoOriginal As String = TextBoxExpressaoOriginal.Text 'Expressão original é a expressão original...
                Dim ExpressaoPreenchida As String = TextBoxExpressaoOriginal.Text 'expressão com o ? preenchido
                ' Counts the lines processed in list mode and is reset just before the list is
                ' read.
                Dim ContaLista As Integer = 0 'caso repita - conta renomeados - teste

                LabelFase.Text = "1.7"

                'Garante que marcado não fique, caso desmarcado via BD ou Txt
                If CheckBoxCaractereCoringa1.Checked = True And Not ExpressaoOriginal.ToString.Contains("?") Then CheckBoxCaractereCoringa1.Checked = False
                If CheckBoxCaractereCoringa2.Checked = True And Not ExpressaoOriginal.ToString.Contains("?") Then CheckBoxCaractereCoringa2.Checked = False
                If CheckBoxCaractereCoringa3.Checked = True And Not ExpressaoOriginal.ToString.Contains("?") Then CheckBoxCaractereCoringa3.Checked = False
                If CheckBoxCaractereCoringa4.Checked = True And Not ExpressaoOriginal.ToString.Contains("?") Then CheckBoxCaractereCoringa4.Checked = False

                ' Same rule for the loop boxes: each stays checked only when its marker is in the
                ' captured template.
                If CheckBoxLoopingDigitos1.Checked = True And Not ExpressaoOriginal.ToString.Contains("$") Then CheckBoxLoopingDigitos1.Checked = False
                If CheckBoxLoopingDigitos2.Checked = True And Not ExpressaoOriginal.ToString.Contains("#") Then CheckBoxLoopingDigitos2.Checked = False
                If CheckBoxLoopingDigitos3.Checked = True And Not ExpressaoOriginal.ToString.Contains("%") Then CheckBoxLoopingDigitos3.Checked = False

                LabelFase.Text = "1.8"

                'Sem caracteres coringas, nem loop, faz apenas 1 vez
                LabelNomeAntigo.Text = "..."
                ' Both labels are also reset in Finally, so they start and end each pass as "...".
                LabelNomeNovo.Text = "..."

                ' Only the first checked wildcard box runs. Its character set is walked, and each
                ' character fills every '?' of the template.
                If CheckBoxCaractereCoringa1.Checked Then

                    LabelFase.Text = "1.9"

                    'somatoria
                    For Each C In Letras

                        Application.DoEvents()
                        ' Exit For only leaves the character loop, and the pass then goes to
                        ' Finally. Whether another pass starts is still decided by the repeat
                        ' condition at the bottom.
                        If interrompe = True Then 'stop
                            Exit For
                        End If

                        ' Always true here, because the wildcard boxes are cleared when the
                        ' template has no '?'.
                        If ExpressaoOriginal.ToString.Contains("?") Then
                            ' Replace with no start or count changes every '?' to the same
                            ' character, starting from the untouched template each time: "a?b?"
                            ' with 'x' gives "axbx".
                            ExpressaoPreenchida = Replace(ExpressaoOriginal, "?", C.ToString)
                            ' The filled name goes to only one numeric stage, the first checked of
                            ' loops 1, 2 and 3. L, K and M are passed as 10000 and the widths as
                            ' 0; TurboFaseB2 and TurboFaseB3 overwrite their own number and width
                            ' before use.
                            If CheckBoxLoopingDigitos1.Checked = True Then
                                TurboFaseB1(ExpressaoPreenchida, C, 10000, 10000, 10000, 0, 0, 0)
                                LabelAndamentodasBuscas.Text = "..."
                            ElseIf CheckBoxLoopingDigitos2.Checked = True Then
                                TurboFaseB2(ExpressaoPreenchida, C, 10000, 10000, 10000, 0, 0, 0)
                                LabelAndamentodasBuscas.Text = "..."
                            ElseIf CheckBoxLoopingDigitos3.Checked = True Then
                                TurboFaseB3(ExpressaoPreenchida, C, 10000, 10000, 10000, 0, 0, 0)
                                LabelAndamentodasBuscas.Text = "..."
                            Else
                                ' With no loop box checked, the filled name itself is checked and,
                                ' if it passes, handed on with C and 10000 for the three numbers.
                                LabelAndamentodasBuscas.Text = "...verificando existência de " & ExpressaoPreenchida
                                If RTBOfile.ToString.Contains(ExpressaoPreenchida) Or Not RTBOfileAtivo Then
                                    LabelAndamentodasBuscas.Text = "...verificando existência de " & ExpressaoPreenchida & "... existe."
                                    RodaNovaExpressaoOriginal(ExpressaoPreenchida, C, 10000, 10000, 10000)
                                Else
                                    LabelAndamentodasBuscas.Text = "...verificando existência de " & ExpressaoPreenchida & "... não existe."
                                End If
                                LabelAndamentodasBuscas.Text = "..."
                            End If
                        End If
                    Next C

                ElseIf CheckBoxCaractereCoringa2.Checked Then

                    ' Same steps as the Letras walk, with MinusculasEAlgarismos as the character
                    ' set.
                    LabelFase.Text = "1.10"

                    'alfa 3
                    For Each CA In MinusculasEAlgarismos

                        Application.DoEvents()
                        ' Checked before each character, so a stop takes effect between candidates
                        ' and never inside RodaNovaExpressaoOriginal.
                        If interrompe = True Then 'stop
                            Exit For
                        End If

                        If ExpressaoOriginal.ToString.Contains("?") Then
                            ExpressaoPreenchida = Replace(ExpressaoOriginal, "?", CA.ToString)
                            If CheckBoxLoopingDigitos1.Checked = True Then
                                TurboFaseB1(ExpressaoPreenchida, CA, 10000, 10000, 10000, 0, 0, 0)
                                LabelAndamentodasBuscas.Text = "..."
                            ElseIf CheckBoxLoopingDigitos2.Checked = True Then
                                TurboFaseB2(ExpressaoPreenchida, CA, 10000, 10000, 10000, 0, 0, 0)
                                LabelAndamentodasBuscas.Text = "..."
                            ElseIf CheckBoxLoopingDigitos3.Checked = True Then
                                TurboFaseB3(ExpressaoPreenchida, CA, 10000, 10000, 10000, 0, 0, 0)
                                LabelAndamentodasBuscas.Text = "..."
                            Else
                                LabelAndamentodasBuscas.Text = "...verificando existência de " & ExpressaoPreenchida
                                If RTBOfile.ToString.Contains(ExpressaoPreenchida) Or Not RTBOfileAtivo Then
                                    LabelAndamentodasBuscas.Text = "...verificando existência de " & ExpressaoPreenchida & "... existe."
                                    RodaNovaExpressaoOriginal(ExpressaoPreenchida, CA, 10000, 10000, 10000)
                                Else
                                    LabelAndamentodasBuscas.Text = "...verificando existência de " & ExpressaoPreenchida & "... não existe."
                                End If
                                LabelAndamentodasBuscas.Text = "..."
                            End If
                        End If

                    Next CA

                ElseIf CheckBoxCaractereCoringa3.Checked Then

                    ' Same steps again, with Algarismos as the character set.
                    LabelFase.Text = "1.11"

                    'alfa 4
                    For Each CA2 In Algarismos

                        Application.DoEvents()
                        If interrompe = True Then 'stop
                            Exit For
                        End If

                        If ExpressaoOriginal.ToString.Contains("?") Then
                            ' Each character restarts from ExpressaoOriginal, so a filled value
                            ' never carries over to the next one.
                            ExpressaoPreenchida = Replace(ExpressaoOriginal, "?", CA2.ToString)
                            If CheckBoxLoopingDigitos1.Checked = True Then
                                TurboFaseB1(ExpressaoPreenchida, CA2, 10000, 10000, 10000, 0, 0, 0)
                                LabelAndamentodasBuscas.Text = "..."
                            ElseIf CheckBoxLoopingDigitos2.Checked = True Then
                                TurboFaseB2(ExpressaoPreenchida, CA2, 10000, 10000, 10000, 0, 0, 0)
                                LabelAndamentodasBuscas.Text = "..."
                            ElseIf CheckBoxLoopingDigitos3.Checked = True Then
                                TurboFaseB3(ExpressaoPreenchida, CA2, 10000, 10000, 10000, 0, 0, 0)
                                LabelAndamentodasBuscas.Text = "..."
                            Else
                                LabelAndamentodasBuscas.Text = "...verificando existência de " & ExpressaoPreenchida
                                If RTBOfile.ToString.Contains(ExpressaoPreenchida) Or Not RTBOfileAtivo Then
                                    LabelAndamentodasBuscas.Text = "...verificando existência de " & ExpressaoPreenchida & "... existe."
                                    RodaNovaExpressaoOriginal(ExpressaoPreenchida, CA2, 10000, 10000, 10000)
                                Else
                                    LabelAndamentodasBuscas.Text = "...verificando existência de " & ExpressaoPreenchida & "... não existe."
                                End If
                                LabelAndamentodasBuscas.Text = "..."
                            End If
                        End If

                    Next CA2

                ElseIf CheckBoxCaractereCoringa4.Checked Then

                    ' Same steps again, with Minusculas as the character set.
                    LabelFase.Text = "1.12"

                    'alfa ultim
                    For Each CA3 In Minusculas

                        Application.DoEvents()
                        If interrompe = True Then 'stop
                            Exit For
                        End If

                        If ExpressaoOriginal.ToString.Contains("?") Then
                            ' Example: template "doc?" walked over Minusculas gives one candidate
                            ' per character of that set, each with the '?' replaced.
                            ExpressaoPreenchida = Replace(ExpressaoOriginal, "?", CA3.ToString)
                            If CheckBoxLoopingDigitos1.Checked = True Then
                                TurboFaseB1(ExpressaoPreenchida, CA3, 10000, 10000, 10000, 0, 0, 0)
                                LabelAndamentodasBuscas.Text = "..."
                            ElseIf CheckBoxLoopingDigitos2.Checked = True Then
                                TurboFaseB2(ExpressaoPreenchida, CA3, 10000, 10000, 10000, 0, 0, 0)
                                LabelAndamentodasBuscas.Text = "..."
                            ElseIf CheckBoxLoopingDigitos3.Checked = True Then
                                TurboFaseB3(ExpressaoPreenchida, CA3, 10000, 10000, 10000, 0, 0, 0)
                                LabelAndamentodasBuscas.Text = "..."
                            Else
                                LabelAndamentodasBuscas.Text = "...verificando existência de " & ExpressaoPreenchida
                                If RTBOfile.ToString.Contains(ExpressaoPreenchida) Or Not RTBOfileAtivo Then
                                    LabelAndamentodasBuscas.Text = "...verificando existência de " & ExpressaoPreenchida & "... existe."
                                    RodaNovaExpressaoOriginal(ExpressaoPreenchida, CA3, 10000, 10000, 10000)
                                Else
                                    LabelAndamentodasBuscas.Text = "...verificando existência de " & ExpressaoPreenchida & "... não existe."
                                End If
                                LabelAndamentodasBuscas.Text = "..."
                            End If
                        End If

                    Next CA3

                ElseIf CheckBoxLoopingDigitos2.Checked = True Or CheckBoxLoopingDigitos1.Checked Or CheckBoxLoopingDigitos3.Checked Then

                    ' Loop mode without a wildcard. The template goes to the first checked numeric
                    ' stage, with "1" as the character argument.
                    LabelFase.Text = "1.13"

                    If CheckBoxLoopingDigitos1.Checked = True Then
                        TurboFaseB1(ExpressaoOriginal, "1", 10000, 10000, 10000, 0, 0, 0)
                        LabelAndamentodasBuscas.Text = "..."
                    ElseIf CheckBoxLoopingDigitos2.Checked = True Then
                        TurboFaseB2(ExpressaoOriginal, "1", 10000, 10000, 10000, 0, 0, 0)
                        LabelAndamentodasBuscas.Text = "..."
                    ElseIf CheckBoxLoopingDigitos3.Checked = True Then
                        TurboFaseB3(ExpressaoOriginal, "1", 10000, 10000, 10000, 0, 0, 0)
                        LabelAndamentodasBuscas.Text = "..."
                    End If

                Else

                    ' Neither a wildcard box nor a loop box is checked, so the choice is between
                    ' list mode and a single check of the template.
                    LabelFase.Text = "1.14"

                    ' List mode is on when CheckBoxLista is checked or when its text is colored
                    ' Chartreuse, which this code takes as a second on-signal.
                    If CheckBoxLista.Checked = True Or CheckBoxLista.ForeColor = Color.Chartreuse Then

                        LabelFase.Text = "1.15"

                        ' The file is looked up in the process's current directory. If it is
                        ' absent, list mode does nothing and the pass goes straight to Finally.
                        If File.Exists(My.Computer.FileSystem.CurrentDirectory & "\_lista.txt") = True Then
                            Dim LeitorDaLista As StreamReader
                            Dim LinhaDaLista As String
                            LinhaDaLista = " "
                            ' Using disposes the reader, closing the file, when the block ends or
                            ' throws.
                            LeitorDaLista = New StreamReader(My.Computer.FileSystem.CurrentDirectory & "\_lista.txt")
                            Using LeitorDaLista
                                ' ReadLine already drops line endings. Replace returns Nothing for an
                                ' empty string, so blank lines are read past here; otherwise the first
                                ' one would end the While just as the end of the file does.
                                Do : LinhaDaLista = LeitorDaLista.ReadLine() : Loop While LinhaDaLista = "" And Not LeitorDaLista.EndOfStream
                                LinhaDaLista = Replace(LinhaDaLista, vbNewLine, "")
                                LinhaDaLista = Replace(LinhaDaLista, vbCr, "")
                                ContaLista = 0
                                ' TotalLista counts the non-empty lines, the same lines the read
                                ' loop stops at, so the last line shows TotalLista / TotalLista.
                                ' For an all-blank file it is 0, but the first read has then
                                ' already ended in Nothing, so the division below never runs.
                                Dim TotalLista As Integer = File.ReadAllLines(My.Computer.FileSystem.CurrentDirectory & "\_lista.txt").Count(Function(Linha) Linha <> "")
                                ProgressBar1.Value = 0
                                ' Nothing, from ReadLine at the end of the file or from Replace on
                                ' a final blank line, ends the loop.
                                While Not LinhaDaLista Is Nothing
                                    ContaLista += 1
                                    ProgressBar1.Maximum = 100
                                    ' "/" is floating division and the result is rounded into the
                                    ' Integer Value: 3 of 8 gives 37.5, stored as 38. The bar is
                                    ' measured against the non-blank lines of _lista.txt, so it stays within 0 to 100.
                                    ProgressBar1.Value = ((ContaLista * 100) / TotalLista)
                                    ChangeProgBarColor(ProgressBar1, ProgressBarColor.Green)
                                    LabelPercentualBarra.Text = ProgressBar1.Value.ToString & " %"
                                    ' Shows progress such as "3 / 8".
                                    LabelContagem.Text = ContaLista.ToString & " / " & TotalLista.ToString
                                    LabelAndamentodasBuscas.Text = "...verificando existência de " & LinhaDaLista
                                    ' Writing each line into TextBoxExpressaoOriginal displays it
                                    ' and leaves the last processed line there once the list ends;
                                    ' a repeated pass then reads that line as its template.
                                    TextBoxExpressaoOriginal.Text = LinhaDaLista
                                    If RTBOfile.ToString.Contains(LinhaDaLista) Or Not RTBOfileAtivo Then
                                        LabelAndamentodasBuscas.Text = "...verificando existência de " & LinhaDaLista & "... existe."
                                        ' Each line that passes is handed on as a complete name,
                                        ' with "1" and 10000 in place of the character and the
                                        ' numbers.
                                        RodaNovaExpressaoOriginal(LinhaDaLista, "1", 10000, 10000, 10000)
                                    Else
                                        LabelAndamentodasBuscas.Text = "...verificando existência de " & LinhaDaLista & "... não existe."
                                    End If
                                    LabelAndamentodasBuscas.Text = "..."
                                    ' Reads ahead to the next non-empty line, the same way as
                                    ' before the loop.
                                    Do : LinhaDaLista = LeitorDaLista.ReadLine() : Loop While LinhaDaLista = "" And Not LeitorDaLista.EndOfStream
                                    LinhaDaLista = Replace(LinhaDaLista, vbNewLine, "")
                                    LinhaDaLista = Replace(LinhaDaLista, vbCr, "")
                                End While
                                ' Empties the bar once the list is done; Finally empties it again
                                ' after every pass.
                                ProgressBar1.Value = 0
                                LabelPercentualBarra.Text = ProgressBar1.Value.ToString & " %"
                            End Using
                            LinhaDaLista = Nothing
                        End If

                    Else

                        ' Plain mode: the template itself is the only candidate.
                        LabelFase.Text = "1.16"

                        LabelAndamentodasBuscas.Text = "...verificando existência de " & ExpressaoOriginal.ToString
                        If RTBOfile.ToString.Contains(ExpressaoOriginal.ToString) Or Not RTBOfileAtivo Then
                            LabelAndamentodasBuscas.Text = "...verificando existência de " & ExpressaoOriginal.ToString & "... existe."
                            RodaNovaExpressaoOriginal(ExpressaoOriginal, "1", 10000, 10000, 10000)
                        Else
                            LabelAndamentodasBuscas.Text = "...verificando existência de " & ExpressaoOriginal.ToString & "... não existe."
                            ' Only this mode writes a not-found note to LabelTracinhos.
                            LabelTracinhos.Text = ">> (não consta " & ExpressaoOriginal.ToString & ")"
                        End If
                        LabelAndamentodasBuscas.Text = "..."

                    End If

                End If

            Catch ex As Exception
                ' ErroFA covers exceptions that reach this method, such as those thrown by
                ' RodaNovaExpressaoOriginal when it is called from here. The numeric stages log
                ' their own errors and return normally.
                RichTextBoxErros.Text += "ErroFA: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
            Finally
                ' Runs after every pass, normal or failed, and undoes the disabling block above
                ' field by field.
                LabelFase.Text = "1.17"

                'Habilita a gui
                ButtonIniciaAba1.Enabled = True
                ButtonManterAntesDepois.Enabled = True
                ButtonIniciaAba1.ForeColor = Color.Black
                ButtonIniciaAba1.BackColor = Color.Gainsboro
                TextBoxLoopInicio1.Enabled = True
                TextBoxLoopFim1.Enabled = True
                TextBoxLoopDigitos1Original.Enabled = True
                TextBoxLoopDigitos1Substituto.Enabled = True
                TextBoxLoopInicio2.Enabled = True
                TextBoxLoopFim2.Enabled = True
                TextBoxLoopDigitos2Original.Enabled = True
                TextBoxLoopDigitos2Substituto.Enabled = True
                TextBoxLoopInicio3.Enabled = True
                TextBoxLoopFim3.Enabled = True
                TextBoxLoopDigitos3Original.Enabled = True
                TextBoxLoopDigitos3Substituto.Enabled = True
                TextBoxExtensao.Enabled = True
                TextBoxExpressaoOriginal.Enabled = True
                TextBoxExpressaoSubstituta.Enabled = True
                TextBoxDimensao1.Enabled = True
                TextBoxDimensao2.Enabled = True
                ' Reset here too, so a failed list run does not leave the bar partly filled.
                ProgressBar1.Value = 0
                ' TotalMovido is shown for this pass and then zeroed, so each pass reports only
                ' its own moves.
                LabelTotalMovidoParaRepetidos.Text = TotalMovido.ToString
                LabelNomeAntigo.Text = "..."
                LabelNomeNovo.Text = "..."
                TotalMovido = 0
                ' EliminaTemps runs once per pass, after the form is restored.
                EliminaTemps()
                LabelFase.Text = ""

                ' TotalRenomeado is shown but not reset here, because the repeat test below still
                ' needs it.
                LabelTotalRenomeado.Text = TotalRenomeado.ToString

            End Try

            ' Another pass starts only when repeat mode is on (CheckBoxRepeteAteZerar checked, or
            ' Labell20 colored Chartreuse) and the finished pass left TotalRenomeado non-zero. The
            ' counter is zeroed first, so the next pass counts from 0. If it reads 5, then 2, then
            ' 0 after successive passes, three passes run. A set interrompe flag does not end this
            ' loop by itself.
            If (CheckBoxRepeteAteZerar.Checked = True Or Labell20.ForeColor = Color.Chartreuse) And TotalRenomeado <> 0 Then '2013-05-12
                'fica...
                TotalRenomeado = 0
            Else
                '(esse é o caso em que ele anda uma pasta, e a proxima está protegida... ainda assim, o CheckBoxRepeteAteZerar.Checked continua if True ...então com o IF a seguir a continuação do loop sõó ocorre se achar novos arquivos renomeáveis diferentes [buga mais e turbo em loops de muitas operações])
                Exit Do
            End If

        Loop 'repf

        ' After the last pass the counter is zeroed; the label keeps the total shown inside the
        ' loop.
        TotalRenomeado = 0


    End Sub

End Class
