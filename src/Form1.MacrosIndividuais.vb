' Runs a fixed chain of rename presets, one for each checked box on the form, from top to bottom,
' and then makes one last TurboFaseA pass. Each preset writes the option controls it uses: the
' Sim/Nao radio pairs, the digit-loop fields, the wildcard boxes and the original and substitute
' expressions. It then zeroes the progress labels and the TotalRenomeado counter. Finally it
' starts the work, either by calling TurboFaseA or by starting a BackgroundWorker and polling
' until that worker is idle. All presets share the same controls, so each overwrites what the
' previous one left, and the final pass inherits the state of whichever preset ran last.
Imports System.Threading

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments. Its only inputs are the checkboxes and text boxes read below, and its
    ''' effect is the sequence of calls it makes, always in the order written.
    ''' </summary>
    Sub MacrosIndividuais()
        ' Chartreuse marks the preset that is currently running, and DodgerBlue is restored once
        ' it ends. Most blocks below use the same pairing.
        If CheckBoxEliminaPequenos.Checked = True Then 'REMOVER PEQUENOS
            CheckBoxEliminaPequenos.ForeColor = Color.Chartreuse
            LabelContagem.Text = "0 / 0"
            ' Assigning an Integer to a Text property relies on implicit conversion, so 0 becomes
            ' the text "0". The same happens for the numeric values written to text boxes further
            ' down.
            LabelTotalMovidoParaRepetidos.Text = 0
            TotalRenomeado = 0
            LabelTotalRenomeado.Text = TotalRenomeado.ToString
            LabelAndamentodasBuscas.Text = "..."
            ' RunWorkerAsync throws if the worker is already busy. The wait below keeps this
            ' method from moving on until the worker is idle again, so nothing later in the method
            ' overlaps with it.
            BWEliminaDimensoes.RunWorkerAsync()
            ' IsBusy is cleared by the worker's completion callback, which runs on the UI thread.
            ' DoEvents pumps the message queue so that callback and any progress updates can run
            ' while this method blocks; without it the loop would never end. Polling once a second
            ' means up to a second can pass after the worker finishes before the loop exits.
            While BWEliminaDimensoes.IsBusy = True
                Thread.Sleep(1000)
                System.Windows.Forms.Application.DoEvents()
            End While
            ' Runs only after BWEliminaDimensoes has stopped, so it never overlaps with that
            ' worker.
            EliminaTemps()
            CheckBoxEliminaPequenos.ForeColor = Color.DodgerBlue
        End If

        ' This is tested before the lowercase preset sets the radio button to True. The preset
        ' below changes the case through TurboFaseA, which runs MinusculasMaiusculas while the
        ' option is selected. Later blocks set it back to False.
        If RadioButtonAlteraCaixaSim.Checked Then
            ' The expression boxes and NovoNome are emptied before MinusculasMaiusculas is called,
            ' so whatever they held before is gone when it runs.
            TextBoxExpressaoOriginal.Text = vbNullString
            TextBoxExpressaoSubstituta.Text = vbNullString
            NovoNome = vbNullString
            LabelContagem.Text = "0 / 0"
            LabelTotalMovidoParaRepetidos.Text = 0
            TotalRenomeado = 0
            LabelTotalRenomeado.Text = TotalRenomeado.ToString
            LabelAndamentodasBuscas.Text = "..."
            MinusculasMaiusculas()
        End If

        ' This preset turns the loops and wildcards off, leaves both expressions empty, and sets
        ' the case radio on with the all-lowercase box checked. If no later block runs, the case
        ' radio stays True, so the final TurboFaseA call at the end of the method runs with the
        ' same case setting.
        If CheckBoxMacroMinusculas.Checked Then
            CheckBoxMacroMinusculas.ForeColor = Color.Chartreuse
            RadioButtonContemTextoSim.Checked = False
            RadioButtonContemTextoNao.Checked = True
            RadioButtonInserirInicioSim.Checked = False
            RadioButtonInserirInicioNao.Checked = True
            RadioButtonAlteraCaixaSim.Checked = True
            RadioButtonAlteraCaixaNao.Checked = False
            CheckBoxTodasMinusculas.Checked = True
            CheckBoxLoopingDigitos1.Checked = False
            TextBoxLoopInicio1.Text = 0
            ' CInt throws InvalidCastException when TextBoxRange is empty or not numeric, which
            ' ends the method here and skips every later preset. A range of "25" makes both loop
            ' end fields "25".
            TextBoxLoopFim1.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos1Original.Text = 1
            TextBoxLoopDigitos1Substituto.Text = 3
            CheckBoxAcrescimoDinamico1.Checked = False
            CheckBoxLoopingDigitos2.Checked = False
            TextBoxLoopInicio2.Text = 0
            TextBoxLoopFim2.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos2Original.Text = 1
            TextBoxLoopDigitos2Substituto.Text = 3
            CheckBoxAcrescimoDinamico2.Checked = False
            CheckBoxCaractereCoringa1.Checked = False
            CheckBoxCaractereCoringa2.Checked = False
            CheckBoxCaractereCoringa3.Checked = False
            CheckBoxCaractereCoringa4.Checked = False
            TextBoxExpressaoOriginal.Text = vbNullString
            TextBoxExpressaoSubstituta.Text = vbNullString
            CheckBoxExpInSimNao.Checked = True
            LabelContagem.Text = "0 / 0"
            LabelTotalMovidoParaRepetidos.Text = 0
            TotalRenomeado = 0
            LabelTotalRenomeado.Text = TotalRenomeado.ToString
            LabelAndamentodasBuscas.Text = "..."
            TurboFaseA()
        End If
        ' This reset runs whether or not the box was checked, so the color is DodgerBlue from here
        ' on either way.
        CheckBoxMacroMinusculas.ForeColor = Color.DodgerBlue

        ' This preset turns loops 1 and 2 on with dynamic increment, leaves loop 3 off, and uses
        ' the expression pair "-$-#.jpg" to "-$.jpg".
        If CheckBoxMudaTracosEspecial.Checked Then
            ' The whole preset is skipped when the range is 0 or negative. With range "0", none of
            ' the controls below change and TurboFaseA is not called for this box, but the color
            ' reset after the block still runs.
            If CInt(TextBoxRange.Text) > 0 Then
                ' Both buttons of each Sim/Nao pair are set, so each pair ends in the stated state
                ' however the two buttons are grouped on the form.
                RadioButtonContemTextoSim.Checked = False
                RadioButtonContemTextoNao.Checked = True
                RadioButtonInserirInicioSim.Checked = False
                RadioButtonInserirInicioNao.Checked = True
                RadioButtonAlteraCaixaSim.Checked = False
                RadioButtonAlteraCaixaNao.Checked = True
                CheckBoxTodasMinusculas.Checked = False
                CheckBoxLoopingDigitos1.Checked = True
                TextBoxLoopInicio1.Text = 0
                TextBoxLoopFim1.Text = CInt(TextBoxRange.Text)
                TextBoxLoopDigitos1Original.Text = 0
                TextBoxLoopDigitos1Substituto.Text = 3
                CheckBoxAcrescimoDinamico1.Checked = True
                CheckBoxLoopingDigitos2.Checked = True
                TextBoxLoopInicio2.Text = 0
                TextBoxLoopFim2.Text = CInt(TextBoxRange.Text)
                TextBoxLoopDigitos2Original.Text = 0
                TextBoxLoopDigitos2Substituto.Text = 3
                CheckBoxAcrescimoDinamico2.Checked = True
                CheckBoxLoopingDigitos3.Checked = False
                TextBoxLoopInicio3.Text = 0
                TextBoxLoopFim3.Text = CInt(TextBoxRange.Text)
                TextBoxLoopDigitos3Original.Text = 3
                TextBoxLoopDigitos3Substituto.Text = 1
                CheckBoxAcrescimoDinamico3.Checked = False
                CheckBoxCaractereCoringa1.Checked = False
                CheckBoxCaractereCoringa2.Checked = False
                CheckBoxCaractereCoringa3.Checked = False
                CheckBoxCaractereCoringa4.Checked = False
                ' These patterns are written into the text boxes exactly as typed. This method
                ' does not interpret the symbols in them.
                TextBoxExpressaoOriginal.Text = "-$-#.jpg"
                TextBoxExpressaoSubstituta.Text = "-$.jpg"
                CheckBoxExpInSimNao.Checked = True
                LabelContagem.Text = "0 / 0"
                LabelTotalMovidoParaRepetidos.Text = 0
                TotalRenomeado = 0
                LabelTotalRenomeado.Text = TotalRenomeado.ToString
                LabelAndamentodasBuscas.Text = "..."
                TurboFaseA()
            End If
        End If
        CheckBoxMudaTracosEspecial.ForeColor = Color.DodgerBlue

        ' This preset turns the loops and wildcards off, with "_" as the original expression and
        ' "-" as the substitute, and then calls TurboFaseA.
        If CheckBoxMudaTracosInverso.Checked = True Then
            CheckBoxMudaTracosInverso.ForeColor = Color.Chartreuse
            RadioButtonContemTextoSim.Checked = False
            RadioButtonContemTextoNao.Checked = True
            RadioButtonInserirInicioSim.Checked = False
            RadioButtonInserirInicioNao.Checked = True
            RadioButtonAlteraCaixaSim.Checked = False
            RadioButtonAlteraCaixaNao.Checked = True
            CheckBoxTodasMinusculas.Checked = False
            CheckBoxLoopingDigitos1.Checked = False
            TextBoxLoopInicio1.Text = 0
            TextBoxLoopFim1.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos1Original.Text = 1
            TextBoxLoopDigitos1Substituto.Text = 3
            CheckBoxAcrescimoDinamico1.Checked = False
            CheckBoxLoopingDigitos2.Checked = False
            TextBoxLoopInicio2.Text = 0
            TextBoxLoopFim2.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos2Original.Text = 1
            TextBoxLoopDigitos2Substituto.Text = 3
            CheckBoxAcrescimoDinamico2.Checked = False
            CheckBoxCaractereCoringa1.Checked = False
            CheckBoxCaractereCoringa2.Checked = False
            CheckBoxCaractereCoringa3.Checked = False
            CheckBoxCaractereCoringa4.Checked = False
            TextBoxExpressaoOriginal.Text = "_"
            TextBoxExpressaoSubstituta.Text = "-"
            CheckBoxExpInSimNao.Checked = True
            LabelContagem.Text = "0 / 0"
            LabelTotalMovidoParaRepetidos.Text = 0
            TotalRenomeado = 0
            LabelTotalRenomeado.Text = TotalRenomeado.ToString
            LabelAndamentodasBuscas.Text = "..."
            TurboFaseA()
        End If
        CheckBoxMudaTracosInverso.ForeColor = Color.DodgerBlue

        ' This preset runs only loop 1, with dynamic increment. The fourth wildcard box is the
        ' only one checked, and the expression pair is "?$.jpg" to "?-$.jpg".
        If CheckBoxLetraNumero.Checked = True Then
            CheckBoxLetraNumero.ForeColor = Color.Chartreuse
            RadioButtonContemTextoSim.Checked = False
            RadioButtonContemTextoNao.Checked = True
            RadioButtonInserirInicioSim.Checked = False
            RadioButtonInserirInicioNao.Checked = True
            RadioButtonAlteraCaixaSim.Checked = False
            RadioButtonAlteraCaixaNao.Checked = True
            CheckBoxTodasMinusculas.Checked = False
            CheckBoxLoopingDigitos1.Checked = True
            TextBoxLoopInicio1.Text = 0
            TextBoxLoopFim1.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos1Original.Text = 0
            TextBoxLoopDigitos1Substituto.Text = 3
            CheckBoxAcrescimoDinamico1.Checked = True
            CheckBoxLoopingDigitos2.Checked = False
            TextBoxLoopInicio2.Text = 0
            TextBoxLoopFim2.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos2Original.Text = 1
            TextBoxLoopDigitos2Substituto.Text = 3
            CheckBoxAcrescimoDinamico2.Checked = False
            ' The loop 3 fields are written even though loop 3 stays unchecked, so its text boxes
            ' hold the range end and 1 and 1 digit counts for any later preset that does not
            ' rewrite them.
            CheckBoxLoopingDigitos3.Checked = False
            TextBoxLoopInicio3.Text = 0
            TextBoxLoopFim3.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos3Original.Text = 1
            TextBoxLoopDigitos3Substituto.Text = 1
            CheckBoxAcrescimoDinamico3.Checked = False
            CheckBoxCaractereCoringa1.Checked = False
            CheckBoxCaractereCoringa2.Checked = False
            CheckBoxCaractereCoringa3.Checked = False
            CheckBoxCaractereCoringa4.Checked = True
            TextBoxExpressaoOriginal.Text = "?$.jpg"
            TextBoxExpressaoSubstituta.Text = "?-$.jpg"
            CheckBoxExpInSimNao.Checked = True
            LabelContagem.Text = "0 / 0"
            LabelTotalMovidoParaRepetidos.Text = 0
            TotalRenomeado = 0
            LabelTotalRenomeado.Text = TotalRenomeado.ToString
            LabelAndamentodasBuscas.Text = "..."
            TurboFaseA()
        End If
        CheckBoxLetraNumero.ForeColor = Color.DodgerBlue

        ' This sets the same control state as the CheckBoxLetraNumero preset, except that all four
        ' wildcard boxes are off and the original and substitute expressions are both "-$.jpg".
        If CheckBoxConverteNumeros2.Checked = True Then
            CheckBoxConverteNumeros2.ForeColor = Color.Chartreuse
            RadioButtonContemTextoSim.Checked = False
            RadioButtonContemTextoNao.Checked = True
            RadioButtonInserirInicioSim.Checked = False
            RadioButtonInserirInicioNao.Checked = True
            RadioButtonAlteraCaixaSim.Checked = False
            RadioButtonAlteraCaixaNao.Checked = True
            CheckBoxTodasMinusculas.Checked = False
            CheckBoxLoopingDigitos1.Checked = True
            TextBoxLoopInicio1.Text = 0
            TextBoxLoopFim1.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos1Original.Text = 0
            TextBoxLoopDigitos1Substituto.Text = 3
            CheckBoxAcrescimoDinamico1.Checked = True
            CheckBoxLoopingDigitos2.Checked = False
            TextBoxLoopInicio2.Text = 0
            TextBoxLoopFim2.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos2Original.Text = 1
            TextBoxLoopDigitos2Substituto.Text = 3
            CheckBoxAcrescimoDinamico2.Checked = False
            CheckBoxLoopingDigitos3.Checked = False
            TextBoxLoopInicio3.Text = 0
            TextBoxLoopFim3.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos3Original.Text = 1
            TextBoxLoopDigitos3Substituto.Text = 1
            CheckBoxAcrescimoDinamico3.Checked = False
            CheckBoxCaractereCoringa1.Checked = False
            CheckBoxCaractereCoringa2.Checked = False
            CheckBoxCaractereCoringa3.Checked = False
            CheckBoxCaractereCoringa4.Checked = False
            TextBoxExpressaoOriginal.Text = "-$.jpg"
            TextBoxExpressaoSubstituta.Text = "-$.jpg"
            CheckBoxExpInSimNao.Checked = True
            LabelContagem.Text = "0 / 0"
            LabelTotalMovidoParaRepetidos.Text = 0
            TotalRenomeado = 0
            LabelTotalRenomeado.Text = TotalRenomeado.ToString
            LabelAndamentodasBuscas.Text = "..."
            TurboFaseA()
        End If
        CheckBoxConverteNumeros2.ForeColor = Color.DodgerBlue

        ' This sets the controls like the lowercase preset but with the case option and the
        ' all-lowercase box off. The work then goes to BWCorrigeRepeticoes instead of TurboFaseA.
        If CheckBoxEliminaRepeticoes.Checked Then
            CheckBoxEliminaRepeticoes.ForeColor = Color.Chartreuse
            RadioButtonContemTextoSim.Checked = False
            RadioButtonContemTextoNao.Checked = True
            RadioButtonInserirInicioSim.Checked = False
            RadioButtonInserirInicioNao.Checked = True
            RadioButtonAlteraCaixaSim.Checked = False
            RadioButtonAlteraCaixaNao.Checked = True
            CheckBoxTodasMinusculas.Checked = False
            CheckBoxLoopingDigitos1.Checked = False
            TextBoxLoopInicio1.Text = 0
            TextBoxLoopFim1.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos1Original.Text = 1
            TextBoxLoopDigitos1Substituto.Text = 3
            CheckBoxAcrescimoDinamico1.Checked = False
            CheckBoxLoopingDigitos2.Checked = False
            TextBoxLoopInicio2.Text = 0
            TextBoxLoopFim2.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos2Original.Text = 1
            TextBoxLoopDigitos2Substituto.Text = 3
            CheckBoxAcrescimoDinamico2.Checked = False
            CheckBoxCaractereCoringa1.Checked = False
            CheckBoxCaractereCoringa2.Checked = False
            CheckBoxCaractereCoringa3.Checked = False
            CheckBoxCaractereCoringa4.Checked = False
            TextBoxExpressaoOriginal.Text = vbNullString
            TextBoxExpressaoSubstituta.Text = vbNullString
            CheckBoxExpInSimNao.Checked = True
            LabelContagem.Text = "0 / 0"
            LabelTotalMovidoParaRepetidos.Text = 0
            TotalRenomeado = 0
            LabelTotalRenomeado.Text = TotalRenomeado.ToString
            LabelAndamentodasBuscas.Text = "..."
            BWCorrigeRepeticoes.RunWorkerAsync()
            ' Or evaluates both sides, and the loop keeps waiting while BWRenomeia is busy too, so
            ' nothing after this block starts while either worker is running. The same DoEvents
            ' pumping as above lets both workers' completion callbacks run.
            While BWCorrigeRepeticoes.IsBusy = True Or BWRenomeia.IsBusy = True
                Thread.Sleep(1000)
                System.Windows.Forms.Application.DoEvents()
            End While
        End If
        CheckBoxEliminaRepeticoes.ForeColor = Color.DodgerBlue

        ' This preset sets only "lista" as the original expression, with an empty substitute. An
        ' empty string and vbNullString end up the same here, because assigning Nothing to a
        ' TextBox's Text leaves it empty.
        If CheckBoxLista.Checked Then
            CheckBoxLista.ForeColor = Color.Chartreuse
            RadioButtonContemTextoSim.Checked = False
            RadioButtonContemTextoNao.Checked = True
            RadioButtonInserirInicioSim.Checked = False
            RadioButtonInserirInicioNao.Checked = True
            RadioButtonAlteraCaixaSim.Checked = False
            RadioButtonAlteraCaixaNao.Checked = True
            CheckBoxTodasMinusculas.Checked = False
            CheckBoxLoopingDigitos1.Checked = False
            TextBoxLoopInicio1.Text = 0
            TextBoxLoopFim1.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos1Original.Text = 1
            TextBoxLoopDigitos1Substituto.Text = 3
            CheckBoxAcrescimoDinamico1.Checked = False
            CheckBoxLoopingDigitos2.Checked = False
            TextBoxLoopInicio2.Text = 0
            TextBoxLoopFim2.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos2Original.Text = 1
            TextBoxLoopDigitos2Substituto.Text = 3
            CheckBoxLoopingDigitos3.Checked = False
            TextBoxLoopInicio3.Text = 0
            TextBoxLoopFim3.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos3Original.Text = 1
            TextBoxLoopDigitos3Substituto.Text = 1
            CheckBoxAcrescimoDinamico3.Checked = False
            CheckBoxCaractereCoringa1.Checked = False
            CheckBoxCaractereCoringa2.Checked = False
            CheckBoxCaractereCoringa3.Checked = False
            CheckBoxCaractereCoringa4.Checked = False
            TextBoxExpressaoOriginal.Text = "lista"
            TextBoxExpressaoSubstituta.Text = ""
            CheckBoxExpInSimNao.Checked = True
            LabelContagem.Text = "0 / 0"
            LabelTotalMovidoParaRepetidos.Text = 0
            TotalRenomeado = 0
            LabelTotalRenomeado.Text = TotalRenomeado.ToString
            LabelAndamentodasBuscas.Text = "..."
            TurboFaseA()
        End If
        CheckBoxLista.ForeColor = Color.DodgerBlue

        ' Unlike the presets above, this step has no color feedback and no counter reset, and it
        ' runs only after every earlier preset has finished.
        If CheckBoxLimpezaDownloads.Checked Then
            Limpeza()
        End If

        ' This runs whether or not any box was checked. With nothing checked, it uses the controls
        ' as the user left them. Otherwise it runs with the controls as the last preset left them;
        ' for example, after CheckBoxLista it runs again with "lista" as the original expression
        ' and an empty substitute.
        TurboFaseA() 'LIMPEZA FINAL DA TURBO FASE A

    End Sub 'FUNÇÃO EXECUTA VÁRIAS OPERAÇÕES REPETIDAMENTE

End Class
