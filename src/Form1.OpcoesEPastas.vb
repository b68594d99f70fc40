' Gives the form three jobs: renaming .flv files in the chosen folder by adding their creation
' time, keeping the option controls' colours, visibility and exclusive choices in step, and
' running a per-folder pass that lists matching files before calling MacrosIndividuais.
' Button1_Click sets DirDiretorio and DirDiretorioSubsRaiz, which both DoWork handlers read. Both
' handlers re-invoke themselves on the UI thread, so their loops run there and stop through the
' shared interrompe flag. The macro pass hands its results to MacrosIndividuais through fields
' such as RTBOfile, TotalNaPasta, RTBOfileAtivo and DiretorioAtual.
Imports System.IO.Directory
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ' ---- Cam4Naming
    Private Sub BWC4names_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWC4names.DoWork
        ' When raised on the worker thread, the whole handler is marshalled to the UI thread and
        ' the worker copy returns at once. The loop below therefore runs on the UI thread, and its
        ' Application.DoEvents call is what lets the stop button's click be handled and set
        ' interrompe.
        If InvokeRequired Then Invoke(New System.ComponentModel.DoWorkEventHandler(AddressOf BWC4names_DoWork), sender, e) : Return

        Dim SomatoriaGeral As Integer = 0
        ' The listing is taken once, before the loop, so files added during the run are not seen.
        ' This line sits outside the Try, so a failure here is not logged to RichTextBoxErros.
        oFileInfoCollection = DirDiretorio.GetFiles("*.flv")
        ' Any exception not caught inside the loop ends the run; it is logged and the progress bar
        ' is reset.
        Try

            ProgressBar1.Value = 0
            ' With no .flv files, Length - 1 is -1 and the body never runs.
            For IndiceC4names = 0 To oFileInfoCollection.Length - 1 Step +1

                ' ---- desativar pela interrupção pelo botão ------------------------------------------------------------------------------
                Application.DoEvents()
                If interrompe Then
                    Exit For
                End If

                ' Maximum is the last index, so Value = IndiceC4names reaches it on the last file;
                ' one file gives Maximum 0.
                ProgressBar1.Maximum = oFileInfoCollection.Length - 1
                ProgressBar1.Value = IndiceC4names

                ' Takes the entry at the current index from the listing made before the loop.
                oFileInfo = oFileInfoCollection.GetValue(IndiceC4names)

                ' The path is built by plain concatenation. It holds together because
                ' Button1_Click always builds DirDiretorio from a path ending in "\". A file that
                ' has disappeared since the listing is skipped.
                If File.Exists(DirDiretorio.FullName & oFileInfo.Name) Then

                    Dim NomeOriginal As String = oFileInfo.Name
                    Dim pathOriginal As String = DirDiretorio.FullName
                    Dim CaminhoArquivo As String = DirDiretorio.FullName & oFileInfo.Name
                    Dim NovoNome As String
                    Dim ExtensaoArquivo As String
                    Dim fso As Object
                    Dim f As Object


                    ' The late-bound COM FileSystemObject is used here only to read the file's
                    ' DateCreated for the timestamp suffix.
                    fso = CreateObject("Scripting.FileSystemObject")
                    f = fso.GetFile(CaminhoArquivo)

                    ExtensaoArquivo = ".flv"
                    ' Text compare ignores case, as the "*.flv" listing does, and removes every
                    ' ".flv" in the name, not just the ending, e.g. "show.FLV" becomes "show".
                    NovoNome = Replace(oFileInfo.Name.ToString, ExtensaoArquivo, "", , , vbTextCompare)

                    Dim SomaEspaco As Integer = 0
                    Dim NomeCompleto As String = NovoNome.ToString & ExtensaoArquivo.ToString
                    ' The backslashes in the format string make h, m and s literal letters. A file
                    ' "show.flv" therefore becomes "show-YYYY-MM-DD_HHhMMmSSs.flv", with the year,
                    ' month, day, hours, minutes and seconds filled in from its creation time.
                    Dim NovoNomeWithSuffix As String = NovoNome.ToString & "-" & Format(f.DateCreated, "yyyy-MM-dd_HH\hmm\mss\s") & ExtensaoArquivo.ToString

                    ' Removes that fixed phrase from the new name. The match is case-sensitive, so
                    ' the phrase must appear exactly as written.
                    NovoNomeWithSuffix = Replace(NovoNomeWithSuffix.ToString, "'s Cam, Photos, Videos & Live Webcam Chat on Cam4", "", , , vbBinaryCompare)

                    ' Runs from 0 to the number in TextBox8 inclusive, turning each " - N-" into
                    ' "-". With 5, " - 3-" collapses but " - 12-" stays. Text that is not a number
                    ' throws here, and the outer Catch ends the whole batch and logs the error.
                    For SomaEspaco = 0 To CInt(TextBox8.Text)

                        ' Each pass removes one specific number, e.g. with N = 2, "a - 2-stamp"
                        ' becomes "a-stamp".
                        NovoNomeWithSuffix = Replace(NovoNomeWithSuffix.ToString, " - " + SomaEspaco.ToString + "-", "-", , , vbBinaryCompare)

                    Next

                    Try
                        ' RenameFile takes a bare new name, not a path, so the file stays in
                        ' DirDiretorio. The source is rebuilt from the stem plus ".flv" and is not
                        ' taken from oFileInfo.Name.
                        My.Computer.FileSystem.RenameFile(pathOriginal.ToString & NomeCompleto, NovoNomeWithSuffix)
                    Catch ex As Exception
                        ' An error on one file, such as a name that already exists, shows a
                        ' message and the loop carries on with the next file. This differs from
                        ' the outer Catch, which ends the batch.
                        MsgBox("Erro: " & ex.Message & vbCrLf & ex.StackTrace & vbCrLf)
                    End Try
                End If

            Next IndiceC4names

            ' Runs only when the loop finishes or is stopped. After an exception the listing is
            ' left in the field.
            oFileInfoCollection = Nothing
            ProgressBar1.Value = 0

        Catch ex As Exception
            ' Errors are appended to the box, so messages from earlier runs stay visible.
            RichTextBoxErros.Text += "ErroC4: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
            ProgressBar1.Value = 0
        End Try

    End Sub


    ''' <summary>
    ''' Across these handlers, Chartreuse marks an option group as active and DodgerBlue as
    ''' inactive. Both radio buttons of a pair raise CheckedChanged when the selection moves, so
    ''' each pair's two handlers set the same final state.
    ''' </summary>
    Private Sub RadioButtonContemTextoSim_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonContemTextoSim.CheckedChanged
        If RadioButtonContemTextoSim.Checked = True Then
            GroupBox4.ForeColor = Color.Chartreuse
        Else
            GroupBox4.ForeColor = Color.DodgerBlue
        End If
    End Sub

    ''' <summary>
    ''' Both branches leave TextBoxContenhaTexto visible. Choosing Não also clears its text.
    ''' </summary>
    Private Sub RadioButtonContemTextoNao_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonContemTextoNao.CheckedChanged
        If RadioButtonContemTextoNao.Checked = True Then
            TextBoxContenhaTexto.Text = ""
            TextBoxContenhaTexto.Visible = True
            GroupBox4.ForeColor = Color.DodgerBlue
        Else
            GroupBox4.ForeColor = Color.Chartreuse
            TextBoxContenhaTexto.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Turning the option off also clears TextBoxInserirNoInicio, so no stale prefix stays behind
    ''' while the box is hidden.
    ''' </summary>
    Private Sub RadioButtonInserirInicioSim_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonInserirInicioSim.CheckedChanged
        If RadioButtonInserirInicioSim.Checked = True Then
            TextBoxInserirNoInicio.Visible = True
            GroupBox5.ForeColor = Color.Chartreuse
        Else
            GroupBox5.ForeColor = Color.DodgerBlue
            TextBoxInserirNoInicio.Text = ""
            TextBoxInserirNoInicio.Visible = False
        End If
        ' When any of the three Sim options is on, the original and replacement expression boxes
        ' are emptied.
        If RadioButtonAlteraCaixaSim.Checked = True Or RadioButtonInserirInicioSim.Checked = True Or RadioButtonContemTextoSim.Checked = True Then
            TextBoxExpressaoOriginal.Text = Nothing
            TextBoxExpressaoSubstituta.Text = Nothing
        End If
    End Sub

    Private Sub RadioButtonInserirInicioNao_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonInserirInicioNao.CheckedChanged
        If RadioButtonInserirInicioNao.Checked = True Then
            TextBoxInserirNoInicio.Text = ""
            TextBoxInserirNoInicio.Visible = False
            GroupBox5.ForeColor = Color.DodgerBlue
        Else
            GroupBox5.ForeColor = Color.Chartreuse
            TextBoxInserirNoInicio.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The three case checkboxes are shown only while case changing is selected.
    ''' </summary>
    Private Sub RadioButtonAlteraCaixaSim_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonAlteraCaixaSim.CheckedChanged
        If RadioButtonAlteraCaixaSim.Checked = True Then
            CheckBoxIniciaisMinusculasPraMaiusculas.Visible = True
            CheckBoxTodasMaiusculas.Visible = True
            CheckBoxTodasMinusculas.Visible = True
            GroupBox6.ForeColor = Color.Chartreuse
        Else
            GroupBox6.ForeColor = Color.DodgerBlue
            CheckBoxIniciaisMinusculasPraMaiusculas.Visible = False
            CheckBoxTodasMaiusculas.Visible = False
            CheckBoxTodasMinusculas.Visible = False
        End If
        ' Same clearing rule as in RadioButtonInserirInicioSim_CheckedChanged.
        If RadioButtonAlteraCaixaSim.Checked = True Or RadioButtonInserirInicioSim.Checked = True Or RadioButtonContemTextoSim.Checked = True Then
            TextBoxExpressaoOriginal.Text = Nothing
            TextBoxExpressaoSubstituta.Text = Nothing
        End If
    End Sub

    Private Sub RadioButtonAlteraCaixaNao_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonAlteraCaixaNao.CheckedChanged
        If RadioButtonAlteraCaixaNao.Checked = True Then
            CheckBoxIniciaisMinusculasPraMaiusculas.Visible = False
            CheckBoxTodasMaiusculas.Visible = False
            CheckBoxTodasMinusculas.Visible = False
            GroupBox6.ForeColor = Color.DodgerBlue
        Else
            GroupBox6.ForeColor = Color.Chartreuse
            CheckBoxIniciaisMinusculasPraMaiusculas.Visible = True
            CheckBoxTodasMaiusculas.Visible = True
            CheckBoxTodasMinusculas.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' These three handlers make the case checkboxes exclusive: checking one unchecks the other
    ''' two. Those unchecks raise CheckedChanged again with Checked False, which does nothing, so
    ''' the handlers do not loop.
    ''' </summary>
    Private Sub CheckBoxIniciaisMinusculasPraMaiusculas_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxIniciaisMinusculasPraMaiusculas.CheckedChanged
        If CheckBoxIniciaisMinusculasPraMaiusculas.Checked = True Then
            CheckBoxTodasMaiusculas.Checked = False
            CheckBoxTodasMinusculas.Checked = False
        End If
    End Sub

    Private Sub CheckBoxTodasMaiusculas_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxTodasMaiusculas.CheckedChanged
        If CheckBoxTodasMaiusculas.Checked = True Then
            CheckBoxIniciaisMinusculasPraMaiusculas.Checked = False
            CheckBoxTodasMinusculas.Checked = False
        End If
    End Sub

    Private Sub CheckBoxTodasMinusculas_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxTodasMinusculas.CheckedChanged
        If CheckBoxTodasMinusculas.Checked = True Then
            CheckBoxIniciaisMinusculasPraMaiusculas.Checked = False
            CheckBoxTodasMaiusculas.Checked = False
        End If
    End Sub


    ''' <summary>
    ''' Whatever path ends up in Label44 gets a trailing "\" so later code can append file names
    ''' directly.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Label44.Text = My.Computer.FileSystem.CurrentDirectory & "\"
        LabelAndamentodasBuscas.Text = "..."
        FolderBrowserDialog1.Description = "Selecione a pasta na qual o programa irá agir"
        FolderBrowserDialog1.RootFolder = Environment.SpecialFolder.MyComputer
        FolderBrowserDialog1.ShowNewFolderButton = True
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Label44.Text = FolderBrowserDialog1.SelectedPath & "\"
            Me.DirDiretorio = New System.IO.DirectoryInfo(Label44.Text)
        Else
            ' Cancelling the dialog falls back to the process's current directory instead of
            ' keeping the previous choice.
            Label44.Text = My.Computer.FileSystem.CurrentDirectory & "\"
            Me.DirDiretorio = New System.IO.DirectoryInfo(My.Computer.FileSystem.CurrentDirectory & "\")
        End If
        ' Both fields now refer to the same object. BWMacros replaces DirDiretorio with each
        ' subfolder in turn, while DirDiretorioSubsRaiz keeps the root.
        Me.DirDiretorioSubsRaiz = Me.DirDiretorio
    End Sub


    ''' <summary>
    ''' Colours GroupBox7, this checkbox and its four labels as active or inactive together.
    ''' CheckBoxLoopingDigitos2 and CheckBoxCaractereCoringa1 follow the same pattern, and all three
    ''' share GroupBox7's colour, so the last one changed decides it.
    ''' </summary>
    Private Sub CheckBoxLoopingDigitos1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxLoopingDigitos1.CheckedChanged
        If CheckBoxLoopingDigitos1.Checked = True Then
            GroupBox7.ForeColor = Color.Chartreuse
            CheckBoxLoopingDigitos1.ForeColor = Color.Chartreuse
            Label39.ForeColor = Color.Chartreuse
            Label38.ForeColor = Color.Chartreuse
            Label37.ForeColor = Color.Chartreuse
            Label40.ForeColor = Color.Chartreuse
        Else
            GroupBox7.ForeColor = Color.DodgerBlue
            CheckBoxLoopingDigitos1.ForeColor = Color.DodgerBlue
            Label39.ForeColor = Color.DodgerBlue
            Label38.ForeColor = Color.DodgerBlue
            Label37.ForeColor = Color.DodgerBlue
            Label40.ForeColor = Color.DodgerBlue
        End If
    End Sub

    Private Sub CheckBoxLoopingDigitos2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxLoopingDigitos2.CheckedChanged
        If CheckBoxLoopingDigitos2.Checked = True Then
            GroupBox7.ForeColor = Color.Chartreuse
            CheckBoxLoopingDigitos2.ForeColor = Color.Chartreuse
            Label34.ForeColor = Color.Chartreuse
            Label35.ForeColor = Color.Chartreuse
            Label36.ForeColor = Color.Chartreuse
            Label41.ForeColor = Color.Chartreuse
        Else
            GroupBox7.ForeColor = Color.DodgerBlue
            CheckBoxLoopingDigitos2.ForeColor = Color.DodgerBlue
            Label34.ForeColor = Color.DodgerBlue
            Label35.ForeColor = Color.DodgerBlue
            Label36.ForeColor = Color.DodgerBlue
            Label41.ForeColor = Color.DodgerBlue
        End If
    End Sub

    Private Sub CheckBoxCaractereCoringa1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxCaractereCoringa1.CheckedChanged
        If CheckBoxCaractereCoringa1.Checked = True Then
            GroupBox7.ForeColor = Color.Chartreuse
            CheckBoxCaractereCoringa1.ForeColor = Color.Chartreuse
        Else
            GroupBox7.ForeColor = Color.DodgerBlue
            CheckBoxCaractereCoringa1.ForeColor = Color.DodgerBlue
        End If
    End Sub

    ''' <summary>
    ''' Plays the Asterisk system sound. The subfolder loop in BWMacros calls it after each folder
    ''' it processes.
    ''' </summary>
    Public Sub PlaySystemSound()
        My.Computer.Audio.PlaySystemSound(Media.SystemSounds.Asterisk)
    End Sub


    ''' <summary>
    ''' Uses the same marshalling to the UI thread as BWC4names_DoWork.
    ''' </summary>
    Private Sub BWMacros_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWMacros.DoWork
        If InvokeRequired Then Invoke(New System.ComponentModel.DoWorkEventHandler(AddressOf BWMacros_DoWork), sender, e) : Return

        ' The two dimension boxes are locked for the run. Only the single-folder branch unlocks
        ' them again at its end.
        TextBoxDimensao1.Enabled = False
        TextBoxDimensao2.Enabled = False

        ' Nothing in this handler resets FezApartir once it is True. The first subfolder whose
        ' path contains TextBoxApartir's text, ignoring case, and every later one are processed;
        ' earlier ones are skipped. For example, with subfolders Alpha, Beta and Gamma and the
        ' text "bet", Alpha is skipped and Beta and Gamma run, provided the root path itself does
        ' not contain "bet". The text "\" turns the filter off.
        Dim FezApartir As Boolean = False

        If CheckBoxSubs.Checked = True Then

            ' Any exception ends the whole subfolder run; it is logged, and the Finally still points
            ' DirDiretorio back at the chosen folder.
            Try

                ' Only the root's immediate subfolders are visited. The root's own files are not
                ' processed in this branch.
                Dim Subpastas As String() = Directory.GetDirectories(DirDiretorioSubsRaiz.ToString)

                For Each Subpasta As String In Subpastas

                    ' ---- desativar pela interrupção pelo botão ------------------------------------------------------------------------------
                    If interrompe Then
                        Exit For
                    End If

                    ' A trailing "\" keeps the same path form that Button1_Click sets up for the
                    ' single-folder branch.
                    DirDiretorio = New System.IO.DirectoryInfo(Subpasta & "\")
                    Label44.Text = DirDiretorio.ToString

                    If TextBoxApartir.Text <> "\" Then
                        If DirDiretorio.ToString.ToUpper.Contains(TextBoxApartir.Text.ToUpper) Then
                            FezApartir = True
                        End If

                        If FezApartir = False Then
                            GoTo PulaPasta
                        End If
                    End If

                    ' If none of these options is checked, the listing is turned off. Nothing in
                    ' this handler sets RTBOfileAtivo back to True, so it stays off for the rest
                    ' of the run.
                    If CheckBoxMacroMinusculas.Checked = False And CheckBoxMudaTracosEspecial.Checked = False And CheckBoxMudaTracosInverso.Checked = False And CheckBoxLetraNumero.Checked = False And CheckBoxLista.Checked = False And CheckBoxConverteNumeros2.Checked = False And CheckBoxEliminaRepeticoes.Checked = False And CheckBoxLimpezaDownloads.Checked = False Then
                        RTBOfileAtivo = False
                    End If

                    If RTBOfileAtivo = True Then
                        ' DiretorioAtual remembers the last folder listed. In this loop Label44
                        ' changes with every subfolder, so each new folder is listed. Running
                        ' again on the same folder goes to phase "1.6" and reuses the earlier
                        ' RTBOfile.
                        If DiretorioAtual.ToString <> Label44.Text Then
                            LabelFase.Text = "1.3"
                            DiretorioAtual = Label44.Text
                            NumeroFiles = 0
                            ' Builds the pattern from Extensao, e.g. "*.mp4" when Extensao is
                            ' ".mp4".
                            oFileInfoCollectionX = DirDiretorio.GetFiles("*" & Extensao.ToString)
                            If oFileInfoCollectionX.Length >= 1 Then
                                ' TotalNaPasta holds the last index, not the count. Four files
                                ' give 3, and the loop runs Indice 0 to 3.
                                TotalNaPasta = oFileInfoCollectionX.Length - 1
                                LabelFase.Text = "1.4"
                                ' Every name is wrapped in tildes, e.g. "~a.mp4~b.mp4~", so any
                                ' single name can be matched as "~name~".
                                RTBOfile = "~"
                                LabelAndamentodasBuscas.Text = "...analisando pasta"

                                ' The bar is red while the folder is being listed and turns green
                                ' once listing ends.
                                ChangeProgBarColor(ProgressBar1, Form1.ProgressBarColor.Red)

                                ProgressBar1.Value = 100

                                For Indice = 0 To TotalNaPasta

                                    ' ---- desativar pela interrupção pelo botão ------------------------------------------------------------------------------
                                    If interrompe Then
                                        ' The flag stays set, so MacrosIndividuais renames nothing
                                        ' and the folder loop ends at its next check.
                                        Exit For
                                    End If

                                    Label61.Text = "Total de " & TotalNaPasta.ToString & " ..."
                                    oFileInfoX = oFileInfoCollectionX.GetValue(Indice)
                                    RTBOfile = RTBOfile & oFileInfoX.Name & "~"
                                    LabelAndamentodasBuscas.Text = "...analisando pasta (" & NumeroFiles.ToString & "/" & TotalNaPasta.ToString & ")"
                                    NumeroFiles += 1
                                    ProgressBar1.Maximum = 100
                                    ' The bar counts down. With 4 files, TotalNaPasta is 3: after
                                    ' the first file 100 - 25 = 75, and after the last 0. With 3
                                    ' files, 100/3 rounds to 33, giving 67.
                                    ProgressBar1.Value = 100 - CInt((NumeroFiles * 100) / (TotalNaPasta + 1))
                                    LabelPercentualBarra.Text = ProgressBar1.Value.ToString & " %"
                                Next
                                ProgressBar1.Value = 0
                                LabelPercentualBarra.Text = ProgressBar1.Value.ToString & " %"
                                ChangeProgBarColor(ProgressBar1, Form1.ProgressBarColor.Green)
                            Else
                                ' For an empty folder, this branch changes neither RTBOfile nor
                                ' TotalNaPasta, unlike the single-folder branch, which sets
                                ' TotalNaPasta to 100.
                                LabelFase.Text = "1.5"
                            End If
                        Else
                            LabelFase.Text = "1.6"
                        End If
                    Else
                        ' With no listing wanted, MacrosIndividuais receives an RTBOfile holding
                        ' only "~" and a TotalNaPasta of 100.
                        TotalNaPasta = 100
                        RTBOfile = "~"
                    End If


                    LabelAndamentodasBuscas.Text = "...pasta analisada"
                    ' Called once for each subfolder that passes the filter, after RTBOfile and
                    ' TotalNaPasta have been set above.
                    MacrosIndividuais()

                    LabelNomeAntigo.Text = "..."
                    LabelNomeNovo.Text = "..."

                    PlaySystemSound()

' Skipped subfolders jump here, so they bypass MacrosIndividuais and the sound.
PulaPasta:
                Next

            Catch ex As Exception
                RichTextBoxErros.Text += "ErroSP: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
            Finally
                ' Reached when the loop ends, is stopped or fails; points both directories back at
                ' the chosen folder so the next run starts from there.
                Label44.Text = DirDiretorioSubsRaiz.ToString
                ' The root is rebuilt from its stored text, so DirDiretorio and
                ' DirDiretorioSubsRaiz become two separate objects for the same folder.
                Me.DirDiretorio = New System.IO.DirectoryInfo(Label44.Text)
                Me.DirDiretorioSubsRaiz = New System.IO.DirectoryInfo(Label44.Text)
            End Try


        Else


            ' The single-folder branch repeats the subfolder steps on DirDiretorio as
            ' Button1_Click left it, with no filter and no sound.
            If CheckBoxMacroMinusculas.Checked = False And CheckBoxMudaTracosEspecial.Checked = False And CheckBoxMudaTracosInverso.Checked = False And CheckBoxLetraNumero.Checked = False And CheckBoxLista.Checked = False And CheckBoxConverteNumeros2.Checked = False And CheckBoxEliminaRepeticoes.Checked = False And CheckBoxLimpezaDownloads.Checked = False Then
                RTBOfileAtivo = False
            End If

            If RTBOfileAtivo = True Then
                If DiretorioAtual.ToString <> Label44.Text Then
                    LabelFase.Text = "1.3"
                    DiretorioAtual = Label44.Text
                    NumeroFiles = 0
                    oFileInfoCollectionX = DirDiretorio.GetFiles("*" & Extensao.ToString)
                    If oFileInfoCollectionX.Length >= 1 Then
                        TotalNaPasta = oFileInfoCollectionX.Length - 1
                        LabelFase.Text = "1.4"
                        RTBOfile = "~"
                        LabelAndamentodasBuscas.Text = "...analisando pasta"

                        ChangeProgBarColor(ProgressBar1, Form1.ProgressBarColor.Red)

                        ProgressBar1.Value = 100

                        For Indice = 0 To TotalNaPasta

                            ' ---- desativar pela interrupção pelo botão ------------------------------------------------------------------------------
                            If interrompe Then
                                ' The flag stays set, so MacrosIndividuais renames nothing.
                                Exit For
                            End If

                            Label61.Text = "Total de " & TotalNaPasta.ToString & " ..."
                            oFileInfoX = oFileInfoCollectionX.GetValue(Indice)
                            RTBOfile = RTBOfile & oFileInfoX.Name & "~"
                            LabelAndamentodasBuscas.Text = "...analisando pasta (" & NumeroFiles.ToString & "/" & TotalNaPasta.ToString & ")"
                            NumeroFiles += 1
                            ProgressBar1.Maximum = 100
                            ProgressBar1.Value = 100 - CInt((NumeroFiles * 100) / (TotalNaPasta + 1))
                            LabelPercentualBarra.Text = ProgressBar1.Value.ToString & " %"
                        Next
                        ProgressBar1.Value = 0

                        LabelPercentualBarra.Text = ProgressBar1.Value.ToString & " %"

                        ChangeProgBarColor(ProgressBar1, Form1.ProgressBarColor.Green)

                    Else
                        ' An empty folder here sets TotalNaPasta to 100 but leaves RTBOfile as it
                        ' was.
                        TotalNaPasta = 100
                        LabelFase.Text = "1.5"
                    End If
                Else
                    LabelFase.Text = "1.6"
                End If
            Else
                TotalNaPasta = 100
                RTBOfile = "~"
            End If


            LabelAndamentodasBuscas.Text = "...pasta analisada"
            ' Runs once for the single chosen folder, after the listing step above.
            MacrosIndividuais()
            LabelNomeAntigo.Text = "..."
            LabelNomeNovo.Text = "..."

            ' The dimension boxes are unlocked again only on this path.
            TextBoxDimensao1.Enabled = True
            TextBoxDimensao2.Enabled = True

        End If


    End Sub

End Class
