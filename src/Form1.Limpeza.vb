Imports System.IO ' P/ uso de Directory.Exists
Imports System.Math ' p/ uso de Math.Round()
Imports System.Text.RegularExpressions ' p/ Replace

Partial Public Class Form1
    Inherits Form

    '===============================================================================================================================================================
    '=== ROTINAS REFERENTES A CONFIGURAÇÕES ========================================================================================================================
    '===============================================================================================================================================================

    '=== CONFIGURAÇÕES - Limpeza ==============================================================================================================================================

    Sub Limpeza()

        ' Limpeza runs a fixed chain of renaming passes. For each pass it writes the settings into
        ' the form's controls and calls TurboFaseA once, and it finishes with duplicate correction
        ' on BWCorrigeRepeticoes. The whole chain depends on this checkbox. When it is unchecked,
        ' only the counter reset after End If runs.
        If CheckBoxLimpezaDownloads.Checked = True Then 'limpeza de caracteres indesejados (de downloads)
            ' Chartreuse marks the group being processed and DodgerBlue marks it done. Each label
            ' is switched back after the last pass of its group so the user can follow progress.
            CheckBoxLimpezaDownloads.ForeColor = Color.Chartreuse
            'Limpeza de caracteres indesejados (de downloads)
            LabelL9.ForeColor = Color.Chartreuse 'muda a cor da fonte da Label L9 para verde
            ' Every pass sets the whole panel again, not just the options it changes. TurboFaseA
            ' takes no arguments, and the controls still hold whatever the previous pass left on
            ' them. Leaving a line out would carry that value into the next pass.
            RadioButtonContemTextoSim.Checked = False
            ' Both buttons of every pair are written, the unchecked one as well as the checked
            ' one, so each pair ends in a known state whatever the user or the previous pass left
            ' on it. The same two-line pattern is used for the prefix pair and the case pair
            ' below, and in every later pass.
            RadioButtonContemTextoNao.Checked = True
            ' This is the only pass that checks RadioButtonInserirInicioSim. Every later pass sets
            ' RadioButtonInserirInicioNao, so the "lixo-" prefix belongs to this pass alone.
            RadioButtonInserirInicioSim.Checked = True
            ' TextBoxInserirNoInicio is written only here. Later passes switch the prefix off
            ' through the radio buttons but never clear this box, so after Limpeza returns it
            ' still holds "lixo-" for whatever reads it next.
            TextBoxInserirNoInicio.Text = "lixo-"
            RadioButtonInserirInicioNao.Checked = False
            RadioButtonAlteraCaixaSim.Checked = False
            ' Case change is off in this pass. The Nao button and CheckBoxTodasMinusculas are
            ' written together, so the pass does not inherit a lowercase setting from whatever the
            ' controls held before Limpeza started.
            RadioButtonAlteraCaixaNao.Checked = True
            CheckBoxTodasMinusculas.Checked = False
            'bloco 1
            CheckBoxLoopingDigitos1.Checked = True
            ' The literal 30 becomes the text "30" through an implicit Integer-to-String
            ' conversion. This line and the other numeric assignments to Text in Limpeza compile
            ' only with Option Strict off. Block 1 is the only digit block checked in this pass.
            TextBoxLoopInicio1.Text = 30
            ' 2400 is the largest loop end written anywhere in Limpeza. The other literal ends are
            ' 500, 30, 19, 12 and 9, and every remaining end comes from TextBoxRange.
            TextBoxLoopFim1.Text = 2400
            TextBoxLoopDigitos1Original.Text = 1
            TextBoxLoopDigitos1Substituto.Text = 1
            CheckBoxAcrescimoDinamico1.Checked = False
            'bloco 2
            CheckBoxLoopingDigitos2.Checked = False
            ' Block 2 is off, yet its start, end and counts are still written. Unlike block 1's
            ' end, its end follows TextBoxRange.
            TextBoxLoopInicio2.Text = 0
            ' The end box gets the range as a rounded integer written back as text. A range of 2.5
            ' gives "2" and 3.5 gives "4", because CInt rounds halves to the even neighbour. Empty
            ' or non-numeric text throws InvalidCastException here. That happens before the first
            ' TurboFaseA call, so in that case no file is renamed.
            TextBoxLoopFim2.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos2Original.Text = 1
            TextBoxLoopDigitos2Substituto.Text = 3
            CheckBoxAcrescimoDinamico2.Checked = False
            'bloco 3
            CheckBoxLoopingDigitos3.Checked = False
            TextBoxLoopInicio3.Text = 0
            ' The conversion of TextBoxRange is repeated for every range-based end in the method
            ' instead of being stored once. Each end therefore takes the box's value at the moment
            ' its own line runs.
            TextBoxLoopFim3.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos3Original.Text = 1
            TextBoxLoopDigitos3Substituto.Text = 1
            CheckBoxAcrescimoDinamico3.Checked = False
            'coringas
            CheckBoxCaractereCoringa1.Checked = False
            CheckBoxCaractereCoringa2.Checked = False
            CheckBoxCaractereCoringa3.Checked = False
            CheckBoxCaractereCoringa4.Checked = False
            'Expressões
            TextBoxExpressaoOriginal.Text = "x$.jpg"
            ' The same text is used before and after, so in this pass a name changes only through
            ' the prefix option above.
            TextBoxExpressaoSubstituta.Text = "x$.jpg"
            ' CheckBoxExpInSimNao is checked in every pass of Limpeza, including the accent rounds
            ' and PASSO 18, and no line here ever clears it.
            CheckBoxExpInSimNao.Checked = True
            'preparativos
            LabelContagem.Text = "0 / 0"
            ' The pass counter and its labels are zeroed before each pass, so the number shown
            ' belongs to the current pass and not to the whole run.
            LabelTotalMovidoParaRepetidos.Text = 0
            TotalRenomeado = 0
            ' The label is written from the freshly zeroed counter with ToString, so it reads "0"
            ' before TurboFaseA starts. The same three lines close the method after the last step.
            LabelTotalRenomeado.Text = TotalRenomeado.ToString
            LabelAndamentodasBuscas.Text = "..."
            ' Each TurboFaseA call must come after its settings block. Moving a call above any
            ' line of its block runs the pass with the previous pass's value for that control.
            TurboFaseA()
            ' LabelL9 changes back only after TurboFaseA has returned. No other pass uses it, so
            ' it marks the prefix pass alone.
            LabelL9.ForeColor = Color.DodgerBlue 'muda a cor da fonte da Label L9 para azul

            'PASSO 1: Remove "lista"
            CheckBoxLista.ForeColor = Color.Chartreuse
            RadioButtonContemTextoSim.Checked = False
            RadioButtonContemTextoNao.Checked = True
            RadioButtonInserirInicioSim.Checked = False
            RadioButtonInserirInicioNao.Checked = True
            RadioButtonAlteraCaixaSim.Checked = False
            RadioButtonAlteraCaixaNao.Checked = True
            CheckBoxTodasMinusculas.Checked = False
            'bloco 1
            CheckBoxLoopingDigitos1.Checked = False
            TextBoxLoopInicio1.Text = 0
            ' Block 1 is switched off again and its end goes back to TextBoxRange, replacing the
            ' fixed 30 to 2400 bounds of the prefix pass. Its substitute count becomes 3, the
            ' value most later passes also write.
            TextBoxLoopFim1.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos1Original.Text = 1
            TextBoxLoopDigitos1Substituto.Text = 3
            CheckBoxAcrescimoDinamico1.Checked = False
            'bloco 2
            CheckBoxLoopingDigitos2.Checked = False
            TextBoxLoopInicio2.Text = 0
            TextBoxLoopFim2.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos2Original.Text = 1
            ' CheckBoxAcrescimoDinamico2 is not written in this pass, so it keeps the False set in
            ' the prefix pass.
            TextBoxLoopDigitos2Substituto.Text = 3
            'bloco 3
            CheckBoxLoopingDigitos3.Checked = False
            TextBoxLoopInicio3.Text = 0
            TextBoxLoopFim3.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos3Original.Text = 1
            TextBoxLoopDigitos3Substituto.Text = 1
            CheckBoxAcrescimoDinamico3.Checked = False
            'coringas
            CheckBoxCaractereCoringa1.Checked = False
            CheckBoxCaractereCoringa2.Checked = False
            CheckBoxCaractereCoringa3.Checked = False
            CheckBoxCaractereCoringa4.Checked = False
            'Expressões
            TextBoxExpressaoOriginal.Text = "lista"
            ' The substitute here is the empty string, while PASSO 5 and PASSO 18 assign Nothing
            ' instead. A WinForms TextBox stores Nothing as an empty string, so both forms leave
            ' the box empty.
            TextBoxExpressaoSubstituta.Text = ""
            CheckBoxExpInSimNao.Checked = True
            'preparativos
            LabelContagem.Text = "0 / 0"
            LabelTotalMovidoParaRepetidos.Text = 0
            TotalRenomeado = 0
            LabelTotalRenomeado.Text = TotalRenomeado.ToString
            LabelAndamentodasBuscas.Text = "..."
            TurboFaseA()
            ' CheckBoxLista marks this single pass and goes DodgerBlue as soon as its call
            ' returns.
            CheckBoxLista.ForeColor = Color.DodgerBlue

            'PASSO 2: Substitui "-i#$-files-" por "-files-".
            Labell20.ForeColor = Color.Chartreuse
            ' Labell20 stays Chartreuse through PASSO 2, 3A, 3B and 4. It is switched back only at
            ' the start of PASSO 5, so it marks that group of four passes rather than one.
            RadioButtonContemTextoSim.Checked = False
            RadioButtonContemTextoNao.Checked = True
            RadioButtonInserirInicioSim.Checked = False
            RadioButtonInserirInicioNao.Checked = True
            RadioButtonAlteraCaixaSim.Checked = False
            RadioButtonAlteraCaixaNao.Checked = True
            CheckBoxTodasMinusculas.Checked = False
            'bloco 1
            CheckBoxLoopingDigitos1.Checked = True
            TextBoxLoopInicio1.Text = 0
            ' Both digit blocks are checked in this pass with literal bounds, and block 1 runs
            ' from 0 to 500 with original count 0 and substitute count 3. These bounds do not
            ' follow TextBoxRange, so a larger range does not widen them.
            TextBoxLoopFim1.Text = 500
            TextBoxLoopDigitos1Original.Text = 0
            TextBoxLoopDigitos1Substituto.Text = 3
            CheckBoxAcrescimoDinamico1.Checked = False
            'bloco 2
            CheckBoxLoopingDigitos2.Checked = True
            TextBoxLoopInicio2.Text = 0
            ' Block 2 runs from 0 to 9 with one digit on each side, which covers the ten single
            ' digits.
            TextBoxLoopFim2.Text = 9
            TextBoxLoopDigitos2Original.Text = 1
            TextBoxLoopDigitos2Substituto.Text = 1
            CheckBoxAcrescimoDinamico2.Checked = False
            'bloco 3
            CheckBoxLoopingDigitos3.Checked = False
            TextBoxLoopInicio3.Text = 0
            TextBoxLoopFim3.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos3Original.Text = 1
            TextBoxLoopDigitos3Substituto.Text = 1
            CheckBoxAcrescimoDinamico3.Checked = False
            'coringas
            CheckBoxCaractereCoringa1.Checked = False
            CheckBoxCaractereCoringa2.Checked = False
            CheckBoxCaractereCoringa3.Checked = False
            CheckBoxCaractereCoringa4.Checked = False
            'Expressões
            TextBoxExpressaoOriginal.Text = "-i#$-files-"
            ' PASSO 2, 3A and 3B all use the substitute "-files-"; only their original text
            ' differs.
            TextBoxExpressaoSubstituta.Text = "-files-"
            CheckBoxExpInSimNao.Checked = True
            'preparativos
            LabelContagem.Text = "0 / 0"
            LabelTotalMovidoParaRepetidos.Text = 0
            TotalRenomeado = 0
            LabelTotalRenomeado.Text = TotalRenomeado.ToString
            LabelAndamentodasBuscas.Text = "..."
            ' No label changes after this call, because PASSO 2 to 4 share Labell20.
            TurboFaseA()

            'PASSO 3A: Remove "-$-files-". Em nomes de arquivos como "00{2-files-}", os dígitos são removidos.
            RadioButtonContemTextoSim.Checked = False
            RadioButtonContemTextoNao.Checked = True
            RadioButtonInserirInicioSim.Checked = False
            RadioButtonInserirInicioNao.Checked = True
            RadioButtonAlteraCaixaSim.Checked = False
            RadioButtonAlteraCaixaNao.Checked = True
            CheckBoxTodasMinusculas.Checked = False
            'bloco 1
            CheckBoxLoopingDigitos1.Checked = True
            TextBoxLoopInicio1.Text = 0
            TextBoxLoopFim1.Text = 500
            TextBoxLoopDigitos1Original.Text = 0
            TextBoxLoopDigitos1Substituto.Text = 3
            CheckBoxAcrescimoDinamico1.Checked = False
            'bloco 2
            CheckBoxLoopingDigitos2.Checked = True
            TextBoxLoopInicio2.Text = 0
            TextBoxLoopFim2.Text = 9
            TextBoxLoopDigitos2Original.Text = 1
            TextBoxLoopDigitos2Substituto.Text = 1
            CheckBoxAcrescimoDinamico2.Checked = False
            'bloco 3
            CheckBoxLoopingDigitos3.Checked = False
            TextBoxLoopInicio3.Text = 0
            TextBoxLoopFim3.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos3Original.Text = 1
            TextBoxLoopDigitos3Substituto.Text = 1
            CheckBoxAcrescimoDinamico3.Checked = False
            'coringas
            CheckBoxCaractereCoringa1.Checked = False
            CheckBoxCaractereCoringa2.Checked = False
            CheckBoxCaractereCoringa3.Checked = False
            CheckBoxCaractereCoringa4.Checked = False
            'Expressões
            TextBoxExpressaoOriginal.Text = "-$-files-"
            TextBoxExpressaoSubstituta.Text = "-files-"
            CheckBoxExpInSimNao.Checked = True
            'preparativos
            LabelContagem.Text = "0 / 0"
            LabelTotalMovidoParaRepetidos.Text = 0
            TotalRenomeado = 0
            LabelTotalRenomeado.Text = TotalRenomeado.ToString
            LabelAndamentodasBuscas.Text = "..."
            TurboFaseA()


            'PASSO 3B: Remove COMO CORINGA. "-files-?" é convertido em "-files-". Arquivos simplesmente terminados por "files" não são alterados.
            RadioButtonContemTextoSim.Checked = False
            RadioButtonContemTextoNao.Checked = True
            RadioButtonInserirInicioSim.Checked = False
            RadioButtonInserirInicioNao.Checked = True
            RadioButtonAlteraCaixaSim.Checked = False
            RadioButtonAlteraCaixaNao.Checked = True
            CheckBoxTodasMinusculas.Checked = False
            'bloco 1
            CheckBoxLoopingDigitos1.Checked = False
            TextBoxLoopInicio1.Text = 0
            TextBoxLoopFim1.Text = CInt(TextBoxRange.Text)
            ' Block 1 keeps original count 0, as in PASSO 3A, even though the block is now off.
            TextBoxLoopDigitos1Original.Text = 0
            TextBoxLoopDigitos1Substituto.Text = 3
            CheckBoxAcrescimoDinamico1.Checked = False
            'bloco 2
            CheckBoxLoopingDigitos2.Checked = False
            TextBoxLoopInicio2.Text = 0
            TextBoxLoopFim2.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos2Original.Text = 1
            TextBoxLoopDigitos2Substituto.Text = 1
            CheckBoxAcrescimoDinamico2.Checked = False
            'bloco 3
            CheckBoxLoopingDigitos3.Checked = False
            TextBoxLoopInicio3.Text = 0
            TextBoxLoopFim3.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos3Original.Text = 1
            TextBoxLoopDigitos3Substituto.Text = 1
            CheckBoxAcrescimoDinamico3.Checked = False
            'coringas
            CheckBoxCaractereCoringa1.Checked = False
            CheckBoxCaractereCoringa2.Checked = True
            CheckBoxCaractereCoringa3.Checked = False
            CheckBoxCaractereCoringa4.Checked = False
            'Expressões
            TextBoxExpressaoOriginal.Text = "-files-?"
            TextBoxExpressaoSubstituta.Text = "-files-"
            CheckBoxExpInSimNao.Checked = True
            'preparativos
            TotalRenomeado = 0
            LabelTotalRenomeado.Text = TotalRenomeado.ToString
            LabelAndamentodasBuscas.Text = "..."
            TurboFaseA()

            'PASSO 4: Substitui "-files--" por "-".
            RadioButtonContemTextoSim.Checked = False
            RadioButtonContemTextoNao.Checked = True
            RadioButtonInserirInicioSim.Checked = False
            RadioButtonInserirInicioNao.Checked = True
            RadioButtonAlteraCaixaSim.Checked = False
            RadioButtonAlteraCaixaNao.Checked = True
            CheckBoxTodasMinusculas.Checked = False
            'bloco 1
            CheckBoxLoopingDigitos1.Checked = False
            TextBoxLoopInicio1.Text = 0
            TextBoxLoopFim1.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos1Original.Text = 1
            TextBoxLoopDigitos1Substituto.Text = 3
            CheckBoxAcrescimoDinamico1.Checked = False
            'bloco 2
            CheckBoxLoopingDigitos2.Checked = False
            TextBoxLoopInicio2.Text = 0
            TextBoxLoopFim2.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos2Original.Text = 1
            TextBoxLoopDigitos2Substituto.Text = 3
            CheckBoxAcrescimoDinamico2.Checked = False
            'bloco 3
            CheckBoxLoopingDigitos3.Checked = False
            TextBoxLoopInicio3.Text = 0
            TextBoxLoopFim3.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos3Original.Text = 1
            TextBoxLoopDigitos3Substituto.Text = 1
            CheckBoxAcrescimoDinamico3.Checked = False
            'coringas
            CheckBoxCaractereCoringa1.Checked = False
            CheckBoxCaractereCoringa2.Checked = False
            CheckBoxCaractereCoringa3.Checked = False
            CheckBoxCaractereCoringa4.Checked = False
            'Expressões
            TextBoxExpressaoOriginal.Text = "-files--"
            TextBoxExpressaoSubstituta.Text = "-"
            CheckBoxExpInSimNao.Checked = True
            'preparativos
            LabelContagem.Text = "0 / 0"
            LabelTotalMovidoParaRepetidos.Text = 0
            TotalRenomeado = 0
            LabelTotalRenomeado.Text = TotalRenomeado.ToString
            LabelAndamentodasBuscas.Text = "..."
            TurboFaseA()

            'PASSO 5: Converte os nomes para minúsculas
            Labell20.ForeColor = Color.DodgerBlue
            ' Two controls mark PASSO 5, LabelL1 and CheckBoxMacroMinusculas, and both return to
            ' DodgerBlue together after its call.
            LabelL1.ForeColor = Color.Chartreuse
            CheckBoxMacroMinusculas.ForeColor = Color.Chartreuse

            RadioButtonContemTextoSim.Checked = False
            RadioButtonContemTextoNao.Checked = True
            RadioButtonInserirInicioSim.Checked = False
            RadioButtonInserirInicioNao.Checked = True
            ' This is the only pass in Limpeza that checks RadioButtonAlteraCaixaSim and
            ' CheckBoxTodasMinusculas. Every other pass, the accent rounds included, writes the
            ' Nao button and False.
            RadioButtonAlteraCaixaSim.Checked = True
            RadioButtonAlteraCaixaNao.Checked = False
            CheckBoxTodasMinusculas.Checked = True
            'bloco 1
            CheckBoxLoopingDigitos1.Checked = False
            TextBoxLoopInicio1.Text = 0
            TextBoxLoopFim1.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos1Original.Text = 1
            TextBoxLoopDigitos1Substituto.Text = 3
            CheckBoxAcrescimoDinamico1.Checked = False
            'bloco 2
            CheckBoxLoopingDigitos2.Checked = False
            TextBoxLoopInicio2.Text = 0
            TextBoxLoopFim2.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos2Original.Text = 1
            TextBoxLoopDigitos2Substituto.Text = 3
            ' No block 3 lines follow in this pass, so block 3 keeps what PASSO 4 wrote: off,
            ' start 0, end from TextBoxRange, counts 1 and 1, and AcrescimoDinamico3 False. These
            ' are the same values the neighbouring passes write anyway.
            CheckBoxAcrescimoDinamico2.Checked = False
            'coringas
            CheckBoxCaractereCoringa1.Checked = False
            CheckBoxCaractereCoringa2.Checked = False
            CheckBoxCaractereCoringa3.Checked = False
            CheckBoxCaractereCoringa4.Checked = False
            'Expressões
            TextBoxExpressaoOriginal.Text = Nothing
            ' Both expression boxes are emptied, so no original or substitute text from PASSO 4 is
            ' still set when the lowercase pass runs. PASSO 18 empties them the same way.
            TextBoxExpressaoSubstituta.Text = Nothing
            CheckBoxExpInSimNao.Checked = True
            'preparativos
            LabelContagem.Text = "0 / 0"
            LabelTotalMovidoParaRepetidos.Text = 0
            TotalRenomeado = 0
            LabelTotalRenomeado.Text = TotalRenomeado.ToString
            LabelAndamentodasBuscas.Text = "..."
            TurboFaseA()
            CheckBoxMacroMinusculas.ForeColor = Color.DodgerBlue
            LabelL1.ForeColor = Color.DodgerBlue

            'PASSO 6 Substitui "_" por "-"
            LabelL2.ForeColor = Color.Chartreuse
            ' LabelL2 marks PASSO 6 and 7A and goes back to DodgerBlue only after 7A's call.
            RadioButtonContemTextoSim.Checked = False
            RadioButtonContemTextoNao.Checked = True
            RadioButtonInserirInicioSim.Checked = False
            RadioButtonInserirInicioNao.Checked = True
            RadioButtonAlteraCaixaSim.Checked = False
            RadioButtonAlteraCaixaNao.Checked = True
            CheckBoxTodasMinusculas.Checked = False
            'bloco 1
            CheckBoxLoopingDigitos1.Checked = False
            TextBoxLoopInicio1.Text = 0
            TextBoxLoopFim1.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos1Original.Text = 1
            TextBoxLoopDigitos1Substituto.Text = 3
            CheckBoxAcrescimoDinamico1.Checked = False
            'bloco 2
            CheckBoxLoopingDigitos2.Checked = False
            TextBoxLoopInicio2.Text = 0
            TextBoxLoopFim2.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos2Original.Text = 1
            TextBoxLoopDigitos2Substituto.Text = 3
            CheckBoxAcrescimoDinamico2.Checked = False
            'bloco 3
            CheckBoxLoopingDigitos3.Checked = False
            TextBoxLoopInicio3.Text = 0
            TextBoxLoopFim3.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos3Original.Text = 1
            TextBoxLoopDigitos3Substituto.Text = 1
            CheckBoxAcrescimoDinamico3.Checked = False
            'coringas
            CheckBoxCaractereCoringa1.Checked = False
            CheckBoxCaractereCoringa2.Checked = False
            CheckBoxCaractereCoringa3.Checked = False
            CheckBoxCaractereCoringa4.Checked = False
            'Expressões
            TextBoxExpressaoOriginal.Text = "_"
            ' PASSO 7A and PASSO 8 to 11 use this same substitute "-".
            TextBoxExpressaoSubstituta.Text = "-"
            CheckBoxExpInSimNao.Checked = True
            'preparativos
            LabelContagem.Text = "0 / 0"
            LabelTotalMovidoParaRepetidos.Text = 0
            TotalRenomeado = 0
            LabelTotalRenomeado.Text = TotalRenomeado.ToString
            LabelAndamentodasBuscas.Text = "..."
            TurboFaseA()

            'PASSO 7A Substitui "--" por "-"
            RadioButtonContemTextoSim.Checked = False
            RadioButtonContemTextoNao.Checked = True
            RadioButtonInserirInicioSim.Checked = False
            RadioButtonInserirInicioNao.Checked = True
            RadioButtonAlteraCaixaSim.Checked = False
            RadioButtonAlteraCaixaNao.Checked = True
            CheckBoxTodasMinusculas.Checked = False
            'bloco 1
            CheckBoxLoopingDigitos1.Checked = False
            TextBoxLoopInicio1.Text = 0
            TextBoxLoopFim1.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos1Original.Text = 1
            TextBoxLoopDigitos1Substituto.Text = 3
            CheckBoxAcrescimoDinamico1.Checked = False
            'bloco 2
            CheckBoxLoopingDigitos2.Checked = False
            TextBoxLoopInicio2.Text = 0
            TextBoxLoopFim2.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos2Original.Text = 1
            TextBoxLoopDigitos2Substituto.Text = 3
            CheckBoxAcrescimoDinamico2.Checked = False
            'bloco 3
            CheckBoxLoopingDigitos3.Checked = False
            TextBoxLoopInicio3.Text = 0
            TextBoxLoopFim3.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos3Original.Text = 1
            TextBoxLoopDigitos3Substituto.Text = 1
            CheckBoxAcrescimoDinamico3.Checked = False
            'coringas
            CheckBoxCaractereCoringa1.Checked = False
            CheckBoxCaractereCoringa2.Checked = False
            CheckBoxCaractereCoringa3.Checked = False
            CheckBoxCaractereCoringa4.Checked = False
            'Expressões
            TextBoxExpressaoOriginal.Text = "--"
            ' PASSO 7A comes after PASSO 6, whose substitute is also "-". The "--" pair is
            ' therefore applied only once that replacement pass has finished.
            TextBoxExpressaoSubstituta.Text = "-"
            CheckBoxExpInSimNao.Checked = True
            'preparativos
            LabelContagem.Text = "0 / 0"
            LabelTotalMovidoParaRepetidos.Text = 0
            TotalRenomeado = 0
            LabelTotalRenomeado.Text = TotalRenomeado.ToString
            LabelAndamentodasBuscas.Text = "..."
            TurboFaseA()
            LabelL2.ForeColor = Color.DodgerBlue

            'PASSO 7B: Remove "-.jpg"
            LabelL3.ForeColor = Color.Chartreuse
            ' LabelL3 marks PASSO 7B and 7C.
            RadioButtonContemTextoSim.Checked = False
            RadioButtonContemTextoNao.Checked = True
            RadioButtonInserirInicioSim.Checked = False
            RadioButtonInserirInicioNao.Checked = True
            RadioButtonAlteraCaixaSim.Checked = False
            RadioButtonAlteraCaixaNao.Checked = True
            CheckBoxTodasMinusculas.Checked = False
            'bloco 1
            CheckBoxLoopingDigitos1.Checked = False
            TextBoxLoopInicio1.Text = 0
            TextBoxLoopFim1.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos1Original.Text = 1
            TextBoxLoopDigitos1Substituto.Text = 3
            CheckBoxAcrescimoDinamico1.Checked = False
            'bloco 2
            CheckBoxLoopingDigitos2.Checked = False
            TextBoxLoopInicio2.Text = 0
            TextBoxLoopFim2.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos2Original.Text = 1
            ' CheckBoxAcrescimoDinamico2 is not written in PASSO 7B, 7C, the accent rounds or
            ' PASSO 8 to 11. It keeps the False that PASSO 7A wrote until PASSO 12 writes it
            ' again.
            TextBoxLoopDigitos2Substituto.Text = 3
            'bloco 3
            CheckBoxLoopingDigitos3.Checked = False
            TextBoxLoopInicio3.Text = 0
            TextBoxLoopFim3.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos3Original.Text = 1
            TextBoxLoopDigitos3Substituto.Text = 1
            CheckBoxAcrescimoDinamico3.Checked = False
            'coringas
            CheckBoxCaractereCoringa1.Checked = False
            CheckBoxCaractereCoringa2.Checked = False
            CheckBoxCaractereCoringa3.Checked = False
            CheckBoxCaractereCoringa4.Checked = False
            'Expressões
            TextBoxExpressaoOriginal.Text = "-.jpg"
            ' Original and substitute differ only by the dash in front of ".jpg".
            TextBoxExpressaoSubstituta.Text = ".jpg"
            CheckBoxExpInSimNao.Checked = True
            'preparativos
            LabelContagem.Text = "0 / 0"
            LabelTotalMovidoParaRepetidos.Text = 0
            TotalRenomeado = 0
            LabelTotalRenomeado.Text = TotalRenomeado.ToString
            LabelAndamentodasBuscas.Text = "..."
            TurboFaseA()

            'PASSO 7C: REMOVE "?.jpg" Em arquivos como "011081.jpg" os "?" são removidos. "011.jpg" e "0110817.jpg" não são alterados.
            RadioButtonContemTextoSim.Checked = False
            RadioButtonContemTextoNao.Checked = True
            RadioButtonInserirInicioSim.Checked = False
            RadioButtonInserirInicioNao.Checked = True
            RadioButtonAlteraCaixaSim.Checked = False
            RadioButtonAlteraCaixaNao.Checked = True
            CheckBoxTodasMinusculas.Checked = False
            'bloco 1
            CheckBoxLoopingDigitos1.Checked = False
            TextBoxLoopInicio1.Text = 0
            TextBoxLoopFim1.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos1Original.Text = 1
            TextBoxLoopDigitos1Substituto.Text = 3
            CheckBoxAcrescimoDinamico1.Checked = False
            'bloco 2
            CheckBoxLoopingDigitos2.Checked = False
            TextBoxLoopInicio2.Text = 0
            TextBoxLoopFim2.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos2Original.Text = 1
            TextBoxLoopDigitos2Substituto.Text = 3
            'bloco 3
            CheckBoxLoopingDigitos3.Checked = False
            TextBoxLoopInicio3.Text = 0
            TextBoxLoopFim3.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos3Original.Text = 1
            TextBoxLoopDigitos3Substituto.Text = 1
            CheckBoxAcrescimoDinamico3.Checked = False
            'coringas
            CheckBoxCaractereCoringa1.Checked = False
            CheckBoxCaractereCoringa2.Checked = False
            CheckBoxCaractereCoringa3.Checked = False
            CheckBoxCaractereCoringa4.Checked = True
            'Expressões
            TextBoxExpressaoOriginal.Text = "?.jpg"
            TextBoxExpressaoSubstituta.Text = ".jpg"
            CheckBoxExpInSimNao.Checked = True
            'preparativos
            LabelContagem.Text = "0 / 0"
            LabelTotalMovidoParaRepetidos.Text = 0
            TotalRenomeado = 0
            LabelTotalRenomeado.Text = TotalRenomeado.ToString
            LabelAndamentodasBuscas.Text = "..."
            TurboFaseA()
            ' LabelL3 goes back here. LabelL7, set next, stays Chartreuse through every accent
            ' round and through PASSO 8 to 11.
            LabelL3.ForeColor = Color.DodgerBlue

            'REMOVE CARACTERES ACENTUADOS
            LabelL7.ForeColor = Color.Chartreuse

            ' interrompe stays set until the next start, so the loops of the later passes stop
            ' too. In this method the flag is checked only here.
            For Each Letra As Char In Acentuadas
                If interrompe = True Then
                    ' The test sits at the top of each round, so a round that has passed it runs
                    ' its TurboFaseA call to the end. Exit For leaves only this loop: PASSO 8 and
                    ' every later pass still write their settings and make their calls.
                    Exit For
                End If
                ' Only lowercase accented letters are mapped. This relies on the lowercase pass
                ' (PASSO 5) having already run.
                If Letra = "á" Or Letra = "ã" Or Letra = "â" Or Letra = "à" Then
                    ' Each branch chooses only the substitute; the original box receives the
                    ' letter itself further down. A round for "ã" therefore pairs "ã" with "a",
                    ' and a round for "ç" pairs "ç" with "c".
                    TextBoxExpressaoSubstituta.Text = "a"
                ElseIf Letra = "é" Or Letra = "ê" Then
                    TextBoxExpressaoSubstituta.Text = "e"
                ElseIf Letra = "í" Then
                    TextBoxExpressaoSubstituta.Text = "i"
                ElseIf Letra = "ó" Or Letra = "õ" Or Letra = "ô" Then
                    TextBoxExpressaoSubstituta.Text = "o"
                ElseIf Letra = "ú" Then
                    TextBoxExpressaoSubstituta.Text = "u"
                ElseIf Letra = "ç" Then
                    TextBoxExpressaoSubstituta.Text = "c"
                End If
                ' A character that matches none of the branches above leaves
                ' TextBoxExpressaoSubstituta unchanged. It then holds the plain letter of the
                ' previous round, or ".jpg" from PASSO 7C if it is the first round.
                RadioButtonContemTextoSim.Checked = False
                RadioButtonContemTextoNao.Checked = True
                RadioButtonInserirInicioSim.Checked = False
                RadioButtonInserirInicioNao.Checked = True
                RadioButtonAlteraCaixaSim.Checked = False
                RadioButtonAlteraCaixaNao.Checked = True
                CheckBoxTodasMinusculas.Checked = False
                'bloco 1
                CheckBoxLoopingDigitos1.Checked = False
                TextBoxLoopInicio1.Text = 0
                ' The block lines are rewritten in every round although their values never change
                ' between rounds. Only the two expression boxes differ from one letter to the
                ' next.
                TextBoxLoopFim1.Text = CInt(TextBoxRange.Text)
                TextBoxLoopDigitos1Original.Text = 1
                TextBoxLoopDigitos1Substituto.Text = 3
                CheckBoxAcrescimoDinamico1.Checked = False
                'bloco 2
                CheckBoxLoopingDigitos2.Checked = False
                TextBoxLoopInicio2.Text = 0
                TextBoxLoopFim2.Text = CInt(TextBoxRange.Text)
                TextBoxLoopDigitos2Original.Text = 1
                TextBoxLoopDigitos2Substituto.Text = 3
                'bloco 3
                CheckBoxLoopingDigitos3.Checked = False
                TextBoxLoopInicio3.Text = 0
                TextBoxLoopFim3.Text = CInt(TextBoxRange.Text)
                TextBoxLoopDigitos3Original.Text = 1
                TextBoxLoopDigitos3Substituto.Text = 1
                CheckBoxAcrescimoDinamico3.Checked = False
                'coringas
                CheckBoxCaractereCoringa1.Checked = False
                CheckBoxCaractereCoringa2.Checked = False
                CheckBoxCaractereCoringa3.Checked = False
                CheckBoxCaractereCoringa4.Checked = False
                'Expressões
                TextBoxExpressaoOriginal.Text = Letra.ToString
                CheckBoxExpInSimNao.Checked = True
                'preparativos
                LabelContagem.Text = "0 / 0"
                LabelTotalMovidoParaRepetidos.Text = 0
                TotalRenomeado = 0
                LabelTotalRenomeado.Text = TotalRenomeado.ToString
                LabelAndamentodasBuscas.Text = "..."
                ' There is one TurboFaseA call per character of Acentuadas, so the number of
                ' rounds equals the number of characters it yields unless interrompe ends the loop
                ' early.
                TurboFaseA()
            Next Letra

            'PASSO 8: Remove  "%20" indevidos
            RadioButtonContemTextoSim.Checked = False
            RadioButtonContemTextoNao.Checked = True
            RadioButtonInserirInicioSim.Checked = False
            RadioButtonInserirInicioNao.Checked = True
            RadioButtonAlteraCaixaSim.Checked = False
            RadioButtonAlteraCaixaNao.Checked = True
            CheckBoxTodasMinusculas.Checked = False
            'bloco 1
            CheckBoxLoopingDigitos1.Checked = False
            TextBoxLoopInicio1.Text = 0
            TextBoxLoopFim1.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos1Original.Text = 1
            TextBoxLoopDigitos1Substituto.Text = 3
            CheckBoxAcrescimoDinamico1.Checked = False
            'bloco 2
            CheckBoxLoopingDigitos2.Checked = False
            TextBoxLoopInicio2.Text = 0
            TextBoxLoopFim2.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos2Original.Text = 1
            TextBoxLoopDigitos2Substituto.Text = 3
            'bloco 3
            CheckBoxLoopingDigitos3.Checked = False
            TextBoxLoopInicio3.Text = 0
            TextBoxLoopFim3.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos3Original.Text = 1
            TextBoxLoopDigitos3Substituto.Text = 1
            CheckBoxAcrescimoDinamico3.Checked = False
            'coringas
            CheckBoxCaractereCoringa1.Checked = False
            CheckBoxCaractereCoringa2.Checked = False
            CheckBoxCaractereCoringa3.Checked = False
            CheckBoxCaractereCoringa4.Checked = False
            'Expressões
            TextBoxExpressaoOriginal.Text = "%20"
            TextBoxExpressaoSubstituta.Text = "-"
            CheckBoxExpInSimNao.Checked = True
            'preparativos
            LabelContagem.Text = "0 / 0"
            LabelTotalMovidoParaRepetidos.Text = 0
            TotalRenomeado = 0
            LabelTotalRenomeado.Text = TotalRenomeado.ToString
            LabelAndamentodasBuscas.Text = "..."
            TurboFaseA()

            'PASSO 9: Remove  "%27" indevidos
            RadioButtonContemTextoSim.Checked = False
            RadioButtonContemTextoNao.Checked = True
            RadioButtonInserirInicioSim.Checked = False
            RadioButtonInserirInicioNao.Checked = True
            RadioButtonAlteraCaixaSim.Checked = False
            RadioButtonAlteraCaixaNao.Checked = True
            CheckBoxTodasMinusculas.Checked = False
            'bloco 1
            CheckBoxLoopingDigitos1.Checked = False
            TextBoxLoopInicio1.Text = 0
            TextBoxLoopFim1.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos1Original.Text = 1
            TextBoxLoopDigitos1Substituto.Text = 3
            CheckBoxAcrescimoDinamico1.Checked = False
            'bloco 2
            CheckBoxLoopingDigitos2.Checked = False
            TextBoxLoopInicio2.Text = 0
            TextBoxLoopFim2.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos2Original.Text = 1
            TextBoxLoopDigitos2Substituto.Text = 3
            'bloco 3
            CheckBoxLoopingDigitos3.Checked = False
            TextBoxLoopInicio3.Text = 0
            TextBoxLoopFim3.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos3Original.Text = 1
            TextBoxLoopDigitos3Substituto.Text = 1
            CheckBoxAcrescimoDinamico3.Checked = False
            'coringas
            CheckBoxCaractereCoringa1.Checked = False
            CheckBoxCaractereCoringa2.Checked = False
            CheckBoxCaractereCoringa3.Checked = False
            CheckBoxCaractereCoringa4.Checked = False
            'Expressões
            TextBoxExpressaoOriginal.Text = "%27"
            ' Each of PASSO 8 to 11 writes its own full copy of the settings. A change to the
            ' settings they share has to be made in all four blocks.
            TextBoxExpressaoSubstituta.Text = "-"
            CheckBoxExpInSimNao.Checked = True
            'preparativos
            LabelContagem.Text = "0 / 0"
            LabelTotalMovidoParaRepetidos.Text = 0
            TotalRenomeado = 0
            LabelTotalRenomeado.Text = TotalRenomeado.ToString
            LabelAndamentodasBuscas.Text = "..."
            TurboFaseA()

            'PASSO 10: Remove  "%28" indevidos
            RadioButtonContemTextoSim.Checked = False
            RadioButtonContemTextoNao.Checked = True
            RadioButtonInserirInicioSim.Checked = False
            RadioButtonInserirInicioNao.Checked = True
            RadioButtonAlteraCaixaSim.Checked = False
            RadioButtonAlteraCaixaNao.Checked = True
            CheckBoxTodasMinusculas.Checked = False
            'bloco 1
            CheckBoxLoopingDigitos1.Checked = False
            TextBoxLoopInicio1.Text = 0
            TextBoxLoopFim1.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos1Original.Text = 1
            TextBoxLoopDigitos1Substituto.Text = 3
            CheckBoxAcrescimoDinamico1.Checked = False
            'bloco 2
            CheckBoxLoopingDigitos2.Checked = False
            TextBoxLoopInicio2.Text = 0
            TextBoxLoopFim2.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos2Original.Text = 1
            TextBoxLoopDigitos2Substituto.Text = 3
            'bloco 3
            CheckBoxLoopingDigitos3.Checked = False
            TextBoxLoopInicio3.Text = 0
            TextBoxLoopFim3.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos3Original.Text = 1
            TextBoxLoopDigitos3Substituto.Text = 1
            CheckBoxAcrescimoDinamico3.Checked = False
            'coringas
            CheckBoxCaractereCoringa1.Checked = False
            CheckBoxCaractereCoringa2.Checked = False
            CheckBoxCaractereCoringa3.Checked = False
            CheckBoxCaractereCoringa4.Checked = False
            'Expressões
            TextBoxExpressaoOriginal.Text = "%28"
            TextBoxExpressaoSubstituta.Text = "-"
            CheckBoxExpInSimNao.Checked = True
            'preparativos
            LabelContagem.Text = "0 / 0"
            LabelTotalMovidoParaRepetidos.Text = 0
            TotalRenomeado = 0
            LabelTotalRenomeado.Text = TotalRenomeado.ToString
            LabelAndamentodasBuscas.Text = "..."
            TurboFaseA()

            'PASSO 11: Remove  "%29" indevidos
            RadioButtonContemTextoSim.Checked = False
            RadioButtonContemTextoNao.Checked = True
            RadioButtonInserirInicioSim.Checked = False
            RadioButtonInserirInicioNao.Checked = True
            RadioButtonAlteraCaixaSim.Checked = False
            RadioButtonAlteraCaixaNao.Checked = True
            CheckBoxTodasMinusculas.Checked = False
            'bloco 1
            CheckBoxLoopingDigitos1.Checked = False
            TextBoxLoopInicio1.Text = 0
            TextBoxLoopFim1.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos1Original.Text = 1
            TextBoxLoopDigitos1Substituto.Text = 3
            CheckBoxAcrescimoDinamico1.Checked = False
            'bloco 2
            CheckBoxLoopingDigitos2.Checked = False
            TextBoxLoopInicio2.Text = 0
            TextBoxLoopFim2.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos2Original.Text = 1
            TextBoxLoopDigitos2Substituto.Text = 3
            'bloco 3
            CheckBoxLoopingDigitos3.Checked = False
            TextBoxLoopInicio3.Text = 0
            TextBoxLoopFim3.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos3Original.Text = 1
            TextBoxLoopDigitos3Substituto.Text = 1
            CheckBoxAcrescimoDinamico3.Checked = False
            'coringas
            CheckBoxCaractereCoringa1.Checked = False
            CheckBoxCaractereCoringa2.Checked = False
            CheckBoxCaractereCoringa3.Checked = False
            CheckBoxCaractereCoringa4.Checked = False
            'Expressões
            TextBoxExpressaoOriginal.Text = "%29"
            TextBoxExpressaoSubstituta.Text = "-"
            CheckBoxExpInSimNao.Checked = True
            'preparativos
            LabelContagem.Text = "0 / 0"
            LabelTotalMovidoParaRepetidos.Text = 0
            TotalRenomeado = 0
            LabelTotalRenomeado.Text = TotalRenomeado.ToString
            LabelAndamentodasBuscas.Text = "..."
            TurboFaseA()
            ' LabelL7 goes back only after PASSO 11, so it covers the accent rounds and PASSO 8 to
            ' 11 as one group. LabelL4 then marks PASSO 12 alone.
            LabelL7.ForeColor = Color.DodgerBlue
            LabelL4.ForeColor = Color.Chartreuse

            'PASSO 12: Busca nomes como "000103 - Nome Do Arquivo.ext", removendo o trecho "20$-#-"
            RadioButtonContemTextoSim.Checked = False
            RadioButtonContemTextoNao.Checked = True
            RadioButtonInserirInicioSim.Checked = False
            RadioButtonInserirInicioNao.Checked = True
            RadioButtonAlteraCaixaSim.Checked = False
            RadioButtonAlteraCaixaNao.Checked = True
            CheckBoxTodasMinusculas.Checked = False
            'bloco 1
            CheckBoxLoopingDigitos1.Checked = True
            ' Both blocks are checked with two-digit counts on each side: block 1 from 13 to 19
            ' and block 2 from 1 to 12. These literal ends replace the range-based ends used by
            ' the previous passes.
            TextBoxLoopInicio1.Text = 13
            TextBoxLoopFim1.Text = 19
            TextBoxLoopDigitos1Original.Text = 2
            TextBoxLoopDigitos1Substituto.Text = 2
            CheckBoxAcrescimoDinamico1.Checked = False
            'bloco 2
            CheckBoxLoopingDigitos2.Checked = True
            TextBoxLoopInicio2.Text = 1
            TextBoxLoopFim2.Text = 12
            TextBoxLoopDigitos2Original.Text = 2
            TextBoxLoopDigitos2Substituto.Text = 2
            CheckBoxAcrescimoDinamico2.Checked = False
            'bloco 3
            CheckBoxLoopingDigitos3.Checked = False
            TextBoxLoopInicio3.Text = 0
            ' Block 3 stays off in PASSO 12, with its end still tied to TextBoxRange.
            TextBoxLoopFim3.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos3Original.Text = 1
            TextBoxLoopDigitos3Substituto.Text = 1
            CheckBoxAcrescimoDinamico3.Checked = False
            'coringas
            CheckBoxCaractereCoringa1.Checked = False
            CheckBoxCaractereCoringa2.Checked = False
            CheckBoxCaractereCoringa3.Checked = False
            CheckBoxCaractereCoringa4.Checked = False
            'Expressões
            TextBoxExpressaoOriginal.Text = "20$-#-"
            TextBoxExpressaoSubstituta.Text = ""
            CheckBoxExpInSimNao.Checked = True
            'preparativos
            LabelContagem.Text = "0 / 0"
            LabelTotalMovidoParaRepetidos.Text = 0
            TotalRenomeado = 0
            LabelTotalRenomeado.Text = TotalRenomeado.ToString
            LabelAndamentodasBuscas.Text = "..."
            TurboFaseA()
            LabelL4.ForeColor = Color.DodgerBlue
            ' LabelL5 marks PASSO 13 and 14 together.
            LabelL5.ForeColor = Color.Chartreuse

            'PASSO 13: Decreta, para o ExpressãoOriginal "?$.jpg", a ExpressãoSubstituta "?-$.jpg".
            RadioButtonContemTextoSim.Checked = False
            RadioButtonContemTextoNao.Checked = True
            RadioButtonInserirInicioSim.Checked = False
            RadioButtonInserirInicioNao.Checked = True
            RadioButtonAlteraCaixaSim.Checked = False
            RadioButtonAlteraCaixaNao.Checked = True
            CheckBoxTodasMinusculas.Checked = False
            'bloco 1
            CheckBoxLoopingDigitos1.Checked = True
            TextBoxLoopInicio1.Text = 0
            TextBoxLoopFim1.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos1Original.Text = 0
            TextBoxLoopDigitos1Substituto.Text = 3
            ' AcrescimoDinamico1 is checked here for the first time in Limpeza. PASSO 14 to 17
            ' keep it checked, and PASSO 18 clears it.
            CheckBoxAcrescimoDinamico1.Checked = True
            'bloco 2
            CheckBoxLoopingDigitos2.Checked = False
            TextBoxLoopInicio2.Text = 0
            TextBoxLoopFim2.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos2Original.Text = 1
            TextBoxLoopDigitos2Substituto.Text = 3
            CheckBoxAcrescimoDinamico2.Checked = False
            'bloco 3
            CheckBoxLoopingDigitos3.Checked = False
            TextBoxLoopInicio3.Text = 0
            TextBoxLoopFim3.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos3Original.Text = 1
            TextBoxLoopDigitos3Substituto.Text = 1
            CheckBoxAcrescimoDinamico3.Checked = False
            'coringas
            CheckBoxCaractereCoringa1.Checked = False
            CheckBoxCaractereCoringa2.Checked = False
            CheckBoxCaractereCoringa3.Checked = False
            ' Wildcard box 4 is paired with an original that starts with "?", as in PASSO 7C and
            ' PASSO 17.
            CheckBoxCaractereCoringa4.Checked = True
            'Expressões
            TextBoxExpressaoOriginal.Text = "?$.jpg"
            ' Unlike in PASSO 14 and 17, original and substitute differ here: the substitute adds
            ' "-" right after the leading "?".
            TextBoxExpressaoSubstituta.Text = "?-$.jpg"
            CheckBoxExpInSimNao.Checked = True
            'preparativos
            LabelContagem.Text = "0 / 0"
            LabelTotalMovidoParaRepetidos.Text = 0
            TotalRenomeado = 0
            LabelTotalRenomeado.Text = TotalRenomeado.ToString
            LabelAndamentodasBuscas.Text = "..."
            TurboFaseA()

            'PASSO 14: Decreta, para ExpressãoOriginal = "-$.jpg", a ExpressãoSubstituta = "-$.jpg".
            RadioButtonContemTextoSim.Checked = False
            RadioButtonContemTextoNao.Checked = True
            RadioButtonInserirInicioSim.Checked = False
            RadioButtonInserirInicioNao.Checked = True
            RadioButtonAlteraCaixaSim.Checked = False
            RadioButtonAlteraCaixaNao.Checked = True
            CheckBoxTodasMinusculas.Checked = False
            'bloco 1
            CheckBoxLoopingDigitos1.Checked = True
            TextBoxLoopInicio1.Text = 0
            TextBoxLoopFim1.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos1Original.Text = 0
            TextBoxLoopDigitos1Substituto.Text = 3
            CheckBoxAcrescimoDinamico1.Checked = True
            'bloco 2
            CheckBoxLoopingDigitos2.Checked = False
            TextBoxLoopInicio2.Text = 0
            TextBoxLoopFim2.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos2Original.Text = 1
            TextBoxLoopDigitos2Substituto.Text = 3
            CheckBoxAcrescimoDinamico2.Checked = False
            'bloco 3
            CheckBoxLoopingDigitos3.Checked = False
            TextBoxLoopInicio3.Text = 0
            TextBoxLoopFim3.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos3Original.Text = 1
            TextBoxLoopDigitos3Substituto.Text = 1
            CheckBoxAcrescimoDinamico3.Checked = False
            'coringas
            CheckBoxCaractereCoringa1.Checked = False
            CheckBoxCaractereCoringa2.Checked = False
            CheckBoxCaractereCoringa3.Checked = False
            CheckBoxCaractereCoringa4.Checked = False
            'Expressões
            TextBoxExpressaoOriginal.Text = "-$.jpg"
            TextBoxExpressaoSubstituta.Text = "-$.jpg"
            CheckBoxExpInSimNao.Checked = True
            'preparativos
            LabelContagem.Text = "0 / 0"
            LabelTotalMovidoParaRepetidos.Text = 0
            TotalRenomeado = 0
            LabelTotalRenomeado.Text = TotalRenomeado.ToString
            LabelAndamentodasBuscas.Text = "..."
            TurboFaseA()
            LabelL5.ForeColor = Color.DodgerBlue

            'PASSO 15: Decreta, para ExpressãoOriginal = "-$-#-%.jpg", a ExpressãoSubstituta = "-$-#.jpg".
            If CInt(TextBoxRange.Text) > 0 Then 'Contorna bug!
                ' The guard uses the rounded range. "0", any negative number and "0.5" all skip
                ' this pass, because CInt rounds 0.5 to 0, while "1.5" becomes 2 and lets it run.
                ' Text that cannot be converted never reaches this point, because the first
                ' conversion in the prefix pass has already thrown.
                LabelL6.ForeColor = Color.Chartreuse
                RadioButtonContemTextoSim.Checked = False
                RadioButtonContemTextoNao.Checked = True
                RadioButtonInserirInicioSim.Checked = False
                RadioButtonInserirInicioNao.Checked = True
                RadioButtonAlteraCaixaSim.Checked = False
                RadioButtonAlteraCaixaNao.Checked = True
                CheckBoxTodasMinusculas.Checked = False
                'bloco 1
                CheckBoxLoopingDigitos1.Checked = True
                TextBoxLoopInicio1.Text = 0
                ' Block 1's end is the literal 30, while blocks 2 and 3 follow TextBoxRange. This
                ' is the only pass with all three blocks checked and all three AcrescimoDinamico
                ' boxes on.
                TextBoxLoopFim1.Text = 30
                TextBoxLoopDigitos1Original.Text = 0
                TextBoxLoopDigitos1Substituto.Text = 1
                CheckBoxAcrescimoDinamico1.Checked = True
                'bloco 2
                CheckBoxLoopingDigitos2.Checked = True
                TextBoxLoopInicio2.Text = 0
                TextBoxLoopFim2.Text = CInt(TextBoxRange.Text)
                TextBoxLoopDigitos2Original.Text = 0
                TextBoxLoopDigitos2Substituto.Text = 3
                CheckBoxAcrescimoDinamico2.Checked = True
                'bloco 3
                CheckBoxLoopingDigitos3.Checked = True
                TextBoxLoopInicio3.Text = 0
                TextBoxLoopFim3.Text = CInt(TextBoxRange.Text)
                TextBoxLoopDigitos3Original.Text = 0
                TextBoxLoopDigitos3Substituto.Text = 1
                CheckBoxAcrescimoDinamico3.Checked = True
                'coringas
                CheckBoxCaractereCoringa1.Checked = False
                CheckBoxCaractereCoringa2.Checked = False
                CheckBoxCaractereCoringa3.Checked = False
                CheckBoxCaractereCoringa4.Checked = False
                'Expressões
                TextBoxExpressaoOriginal.Text = "-$-#-%.jpg"
                ' The substitute drops the trailing "-%" part of the original and keeps "-$-#".
                TextBoxExpressaoSubstituta.Text = "-$-#.jpg"
                CheckBoxExpInSimNao.Checked = True
                'preparativos
                LabelContagem.Text = "0 / 0"
                LabelTotalMovidoParaRepetidos.Text = 0
                TotalRenomeado = 0
                LabelTotalRenomeado.Text = TotalRenomeado.ToString
                LabelAndamentodasBuscas.Text = "..."
                TurboFaseA()
            End If

            'PASSO 16: Decreta, para ExpressãoOriginal = "-$-#.jpg", a ExpressãoSubstituta = "-$.jpg".
            LabelL6.ForeColor = Color.DodgerBlue
            ' LabelL6 is set Chartreuse inside the If above but set back outside it, so with a
            ' range of 0 or less it turns DodgerBlue without ever having been Chartreuse. Labell11
            ' is set before its own If, so it changes colour even when PASSO 16 is skipped.
            Labell11.ForeColor = Color.Chartreuse
            If CInt(TextBoxRange.Text) > 0 Then 'Contorna bug!
                RadioButtonContemTextoSim.Checked = False
                RadioButtonContemTextoNao.Checked = True
                RadioButtonInserirInicioSim.Checked = False
                RadioButtonInserirInicioNao.Checked = True
                RadioButtonAlteraCaixaSim.Checked = False
                RadioButtonAlteraCaixaNao.Checked = True
                CheckBoxTodasMinusculas.Checked = False
                'bloco 1
                CheckBoxLoopingDigitos1.Checked = True
                TextBoxLoopInicio1.Text = 0
                TextBoxLoopFim1.Text = CInt(TextBoxRange.Text)
                TextBoxLoopDigitos1Original.Text = 0
                TextBoxLoopDigitos1Substituto.Text = 3
                ' Blocks 1 and 2 are both checked and dynamic here, each running from 0 to the
                ' range with counts 0 and 3. Block 3 stays off.
                CheckBoxAcrescimoDinamico1.Checked = True
                'bloco 2
                CheckBoxLoopingDigitos2.Checked = True
                TextBoxLoopInicio2.Text = 0
                TextBoxLoopFim2.Text = CInt(TextBoxRange.Text)
                TextBoxLoopDigitos2Original.Text = 0
                TextBoxLoopDigitos2Substituto.Text = 3
                CheckBoxAcrescimoDinamico2.Checked = True
                'bloco 3
                CheckBoxLoopingDigitos3.Checked = False
                TextBoxLoopInicio3.Text = 0
                TextBoxLoopFim3.Text = CInt(TextBoxRange.Text)
                ' Block 3's original count is written as 3 here and in PASSO 17, although the
                ' block is off in both passes.
                TextBoxLoopDigitos3Original.Text = 3
                TextBoxLoopDigitos3Substituto.Text = 1
                CheckBoxAcrescimoDinamico3.Checked = False
                'coringas
                CheckBoxCaractereCoringa1.Checked = False
                CheckBoxCaractereCoringa2.Checked = False
                CheckBoxCaractereCoringa3.Checked = False
                CheckBoxCaractereCoringa4.Checked = False
                'Expressões
                TextBoxExpressaoOriginal.Text = "-$-#.jpg"
                ' The substitute drops the trailing "-#" of the original, as PASSO 15's substitute
                ' dropped "-%".
                TextBoxExpressaoSubstituta.Text = "-$.jpg"
                CheckBoxExpInSimNao.Checked = True
                'preparativos
                LabelContagem.Text = "0 / 0"
                LabelTotalMovidoParaRepetidos.Text = 0
                TotalRenomeado = 0
                LabelTotalRenomeado.Text = TotalRenomeado.ToString
                LabelAndamentodasBuscas.Text = "..."
                TurboFaseA()
            End If

            'PASSO 17: Decreta, para ExpressãoOriginal = "?-$-#.jpg", a ExpressãoSubstituta = "?-$-#.jpg".
            Labell11.ForeColor = Color.DodgerBlue
            ' LabelL12 marks PASSO 17 and, like Labell11, turns Chartreuse before the guard is
            ' tested.
            LabelL12.ForeColor = Color.Chartreuse
            If CInt(TextBoxRange.Text) > 0 Then 'Contorna bug!
                RadioButtonContemTextoSim.Checked = False
                RadioButtonContemTextoNao.Checked = True
                RadioButtonInserirInicioSim.Checked = False
                RadioButtonInserirInicioNao.Checked = True
                RadioButtonAlteraCaixaSim.Checked = False
                RadioButtonAlteraCaixaNao.Checked = True
                CheckBoxTodasMinusculas.Checked = False
                'bloco 1
                CheckBoxLoopingDigitos1.Checked = True
                TextBoxLoopInicio1.Text = 0
                TextBoxLoopFim1.Text = CInt(TextBoxRange.Text)
                TextBoxLoopDigitos1Original.Text = 1
                ' Block 1 now uses counts 1 and 2 and block 2 uses 3 and 3, values no other pass
                ' writes. Both blocks stay dynamic, as in PASSO 16.
                TextBoxLoopDigitos1Substituto.Text = 2
                CheckBoxAcrescimoDinamico1.Checked = True
                'bloco 2
                CheckBoxLoopingDigitos2.Checked = True
                TextBoxLoopInicio2.Text = 0
                TextBoxLoopFim2.Text = CInt(TextBoxRange.Text)
                TextBoxLoopDigitos2Original.Text = 3
                TextBoxLoopDigitos2Substituto.Text = 3
                CheckBoxAcrescimoDinamico2.Checked = True
                'bloco 3
                CheckBoxLoopingDigitos3.Checked = False
                TextBoxLoopInicio3.Text = 0
                TextBoxLoopFim3.Text = CInt(TextBoxRange.Text)
                TextBoxLoopDigitos3Original.Text = 3
                TextBoxLoopDigitos3Substituto.Text = 1
                CheckBoxAcrescimoDinamico3.Checked = False
                'coringas
                CheckBoxCaractereCoringa1.Checked = False
                CheckBoxCaractereCoringa2.Checked = False
                CheckBoxCaractereCoringa3.Checked = False
                CheckBoxCaractereCoringa4.Checked = True
                'Expressões
                TextBoxExpressaoOriginal.Text = "?-$-#.jpg"
                ' Original and substitute are the same text again, as in PASSO 14, but this time
                ' wildcard box 4 is checked.
                TextBoxExpressaoSubstituta.Text = "?-$-#.jpg"
                CheckBoxExpInSimNao.Checked = True
                'preparativos
                LabelContagem.Text = "0 / 0"
                LabelTotalMovidoParaRepetidos.Text = 0
                TotalRenomeado = 0
                LabelTotalRenomeado.Text = TotalRenomeado.ToString
                LabelAndamentodasBuscas.Text = "..."
                TurboFaseA()
            End If
            ' LabelL12 is set back outside the If, so it ends DodgerBlue whether or not PASSO 17
            ' ran.
            LabelL12.ForeColor = Color.DodgerBlue

            'PASSO 18: Inclui letras em arquivos numéricos (00000000.jpg/00000000.mp4) que complicam o ordenamento alfanumérico.
            CheckBoxAcrescimoDinamico1.Checked = False
            ' The two dynamic boxes are cleared here and again inside blocks 1 and 2 below. Both
            ' writes leave False, so their order does not matter.
            CheckBoxAcrescimoDinamico2.Checked = False
            ' LabelL10 marks the duplicate-correction step, the only step in Limpeza that is not
            ' run through TurboFaseA.
            LabelL10.ForeColor = Color.Chartreuse
            RadioButtonContemTextoSim.Checked = False
            RadioButtonContemTextoNao.Checked = True
            RadioButtonInserirInicioSim.Checked = False
            RadioButtonInserirInicioNao.Checked = True
            RadioButtonAlteraCaixaSim.Checked = False
            RadioButtonAlteraCaixaNao.Checked = True
            CheckBoxTodasMinusculas.Checked = False
            'bloco 1
            CheckBoxLoopingDigitos1.Checked = False
            TextBoxLoopInicio1.Text = 0
            TextBoxLoopFim1.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos1Original.Text = 1
            TextBoxLoopDigitos1Substituto.Text = 3
            CheckBoxAcrescimoDinamico1.Checked = False
            'bloco 2
            CheckBoxLoopingDigitos2.Checked = False
            TextBoxLoopInicio2.Text = 0
            TextBoxLoopFim2.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos2Original.Text = 1
            TextBoxLoopDigitos2Substituto.Text = 3
            CheckBoxAcrescimoDinamico2.Checked = False
            'bloco 3
            CheckBoxLoopingDigitos3.Checked = False
            TextBoxLoopInicio3.Text = 0
            TextBoxLoopFim3.Text = CInt(TextBoxRange.Text)
            TextBoxLoopDigitos3Original.Text = 1
            TextBoxLoopDigitos3Substituto.Text = 1
            CheckBoxAcrescimoDinamico3.Checked = False
            'coringas
            CheckBoxCaractereCoringa1.Checked = False
            CheckBoxCaractereCoringa2.Checked = False
            CheckBoxCaractereCoringa3.Checked = False
            CheckBoxCaractereCoringa4.Checked = False
            'Expressões
            TextBoxExpressaoOriginal.Text = Nothing
            ' As in PASSO 5, assigning Nothing leaves both expression boxes empty before the
            ' worker starts.
            TextBoxExpressaoSubstituta.Text = Nothing
            CheckBoxExpInSimNao.Checked = True
            'preparativos
            LabelContagem.Text = "0 / 0"
            LabelTotalMovidoParaRepetidos.Text = 0
            TotalRenomeado = 0
            LabelTotalRenomeado.Text = TotalRenomeado.ToString
            LabelAndamentodasBuscas.Text = "..."
            ' RunWorkerAsync throws InvalidOperationException if BWCorrigeRepeticoes is already
            ' running, so this call must not be reached while an earlier duplicate correction is
            ' still busy. The controls are reset just above, before the worker starts, so no
            ' pattern, wildcard or digit block from passes 13 to 17 is still set when it begins.
            BWCorrigeRepeticoes.RunWorkerAsync()
            ' The wait runs on the UI thread. It ends only when both BWCorrigeRepeticoes and
            ' BWRenomeia report IsBusy = False. A BackgroundWorker started from the UI thread
            ' posts its completion back to this thread, and IsBusy stays True until that posted
            ' message is handled. Application.DoEvents is what lets that message, and any
            ' ProgressChanged events, be handled here; without it the loop would never end.
            While BWCorrigeRepeticoes.IsBusy = True Or BWRenomeia.IsBusy = True
                ' Each round blocks the form for a full second, so the loop can end up to about
                ' one second after the workers finish.
                System.Threading.Thread.Sleep(1000)
                ' DoEvents handles every message queued for the form. Clicks and other input can
                ' therefore run their handlers while Limpeza is still waiting here.
                Application.DoEvents()
            End While
            ' LabelL10 goes back only after both workers report that they are no longer busy.
            LabelL10.ForeColor = Color.DodgerBlue
        End If

        ' These lines run whether or not the cleanup checkbox is checked. Limpeza therefore always
        ' returns with TotalRenomeado at zero and its label showing "0".
        TotalRenomeado = 0 ' 27/07/2018
        LabelTotalRenomeado.Text = TotalRenomeado.ToString ' 27/07/2018
        LabelAndamentodasBuscas.Text = "..." ' 27/07/2018
        ' The checkbox is set to DodgerBlue even when it was unchecked and never turned
        ' Chartreuse. Limpeza has no exception handler, so an exception above skips these four
        ' lines and leaves the checkbox and the current step's label Chartreuse.
        CheckBoxLimpezaDownloads.ForeColor = Color.DodgerBlue

    End Sub

End Class
