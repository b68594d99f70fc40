Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' On start-up the current directory is shown with a trailing backslash. Once Now passes
    ''' Datalimite, the first three tabs are disabled and TabPage7 is brought forward. Only a
    ''' matching serial in Button9_Click enables those tabs again.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Label44.Text = My.Computer.FileSystem.CurrentDirectory & "\"
        LabelValidade.Text = "Validade: " & Format(Datalimite, "dd/MM/yyyy HH:mm")
        If Now > Datalimite Then 'prazo vencido
            TabPage1.Enabled = False
            TabPage2.Enabled = False
            TabPage3.Enabled = False
            Renomeia.SelectedTab = TabPage7
        End If
    End Sub

    Private Sub Button9_Click(sender As Object, e As System.EventArgs) Handles Button9.Click
        ' The serial must equal GUI exactly, as a case-sensitive string comparison. A match
        ' re-enables the same three tabs that Form1_Load disables. A mismatch leaves them as they
        ' are and only changes the label.
        If TextBoxSerial.Text = GUI Then
            TabPage1.Enabled = True
            TabPage2.Enabled = True
            TabPage3.Enabled = True
            LabelValidade.Text = "Cópia validada"
        Else
            LabelValidade.Text = "Serial inválido"
        End If
    End Sub

    'apaga as cópias temporárias das comparações de imagens
    Sub EliminaTemps()
        ' The prefixes match the temporary copy names made by ComparaPixels3 and
        ' BWEliminaDimensoes. A failure while listing one prefix is swallowed and the next prefix
        ' is still tried.
        For Each Prefixo As String In {"Temp1-", "Temp2-", "Temp3-"}
            Try
                For Each Temporario As FileInfo In DirDiretorio.GetFiles(Prefixo & "*.jpg")
                    ' The inner Try lets one locked or vanished file fail without stopping the
                    ' deletion of the rest.
                    Try
                        Temporario.Delete()
                    Catch ex As Exception
                    End Try
                Next
            Catch ex As Exception
            End Try
        Next
    End Sub

    Sub MinusculasMaiusculas()
        Try
            For Each Arquivo As FileInfo In DirDiretorio.GetFiles("*" & Extensao.ToString)
                Dim NomeNovo As String = Arquivo.Name
                ' The checkboxes are tested in order, so all-lowercase wins over all-uppercase,
                ' and both win over capitalising initials.
                If CheckBoxTodasMinusculas.Checked Then
                    NomeNovo = NomeNovo.ToLower
                ElseIf CheckBoxTodasMaiusculas.Checked Then
                    NomeNovo = NomeNovo.ToUpper
                ElseIf CheckBoxIniciaisMinusculasPraMaiusculas.Checked Then
                    ' Each entry of Minusculas that follows a space is swapped for the entry at
                    ' the same index in Maiusculas, so the two arrays must stay aligned. The first
                    ' character of a name has no space before it and is never changed.
                    For Letra As Integer = 0 To Minusculas.Length - 1
                        NomeNovo = Replace(NomeNovo, " " & Minusculas(Letra), " " & Maiusculas(Letra))
                    Next
                End If
                ' RenomeiaTexto is called only for names that actually changed. It receives the
                ' extension, the new name and the current name, in that order.
                If NomeNovo <> Arquivo.Name Then RenomeiaTexto(Arquivo.Extension, NomeNovo, Arquivo.Name)
            Next
        Catch ex As Exception
            RichTextBoxErros.Text += "ErroMM: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
        End Try
    End Sub

    'compara como ComparaPixels2; se iguais, ArquivoRepetido recebe o nome de NovoNomeArquivo
    Function ComparaPixels3(ByVal ArquivoOriginal As String, ByVal ArquivoRepetido As String, ByVal NovoNomeArquivo As String) As Boolean
        ' LabelFase shows which stage of processing is running.
        LabelFase.Text = "7"
        Try
            ' Image.FromFile keeps its file locked until disposed, so the images are read from
            ' copies. That leaves ArquivoRepetido free to be renamed below. The time stamp only
            ' has one-second resolution, and the Temp1/Temp2 prefixes keep the two copies apart.
            Dim TempOriginal As String = DirDiretorio.FullName & "Temp1-" & Format(Now, "HH-mm-ss") & ".jpg"
            Dim TempRepetido As String = DirDiretorio.FullName & "Temp2-" & Format(Now, "HH-mm-ss") & ".jpg"
            My.Computer.FileSystem.CopyFile(ArquivoOriginal, TempOriginal, True)
            My.Computer.FileSystem.CopyFile(ArquivoRepetido, TempRepetido, True)
            LabelOriginal.Text = ArquivoOriginal
            LabelComparar.Text = ArquivoRepetido
            ' The resized Bitmaps are new images, so the PictureBoxes keep them after Using
            ' disposes the loaded files and releases the copies.
            Using Imagem1 As Image = Image.FromFile(TempOriginal), Imagem2 As Image = Image.FromFile(TempRepetido)
                PictureBox1.Image = New Bitmap(Imagem1, New Size(W, H))
                PictureBox2.Image = New Bitmap(Imagem2, New Size(W, H))
            End Using
            Application.DoEvents()
            ' Both pictures have already been scaled to the same W by H size, so the comparison
            ' works pixel by pixel on equal dimensions.
            Diff1(ConvertToARGB(PictureBox1.Image), ConvertToARGB(PictureBox2.Image))
            ' Both ratios must be under 0.05. For example, ContagemA 30, ContagemB 40 and
            ' ContagemC 1000 gives 0.03 and 0.04, which counts as a match. Raising ContagemB to 60
            ' gives 0.06 and the function returns False.
            If ContagemA / ContagemC < 0.05 And ContagemB / ContagemC < 0.05 Then
                ' RenameFile accepts only a bare file name, so the directory prefix is stripped
                ' from NovoNomeArquivo.
                My.Computer.FileSystem.RenameFile(ArquivoRepetido, Replace(NovoNomeArquivo, DirDiretorio.FullName, ""))
                Return True
            End If
        Catch ex As Exception
            RichTextBoxErros.Text &= "Erro33: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
        Finally
            ' Finally runs even after Return True, so the previews are always cleared.
            PictureBox1.Image = Nothing
            PictureBox2.Image = Nothing
        End Try
        ' The result is False both when the images differ and when any step above throws.
        Return False
    End Function

    Private Sub Button2_Click(sender As Object, e As System.EventArgs) Handles Button2.Click
        ' The worker loops check interrompe after each Application.DoEvents. This click is
        ' therefore seen at the next file, and each start button resets the flag to False.
        interrompe = True
    End Sub

    Private Sub ButtonLimpaAba1_Click(sender As Object, e As System.EventArgs) Handles ButtonLimpaAba1.Click
        TextBoxExpressaoOriginal.Text = ""
        TextBoxExpressaoSubstituta.Text = ""
        TextBoxContenhaTexto.Text = ""
        TextBoxInserirNoInicio.Text = ""
        TextBoxAntesDepois.Text = ""
        ' The counters and labels reset here are the ones the renaming, moving and removal
        ' routines accumulate across runs.
        TotalRenomeado = 0
        TotalMovido = 0
        TotalRemovido = 0
        LabelContagem.Text = "0 / 0"
        LabelTotalRenomeado.Text = 0
        LabelTotalMovidoParaRepetidos.Text = 0
        LabelTotalRemovido.Text = 0
        LabelAndamentodasBuscas.Text = "..."
        LabelNomeAntigo.Text = "..."
        LabelNomeNovo.Text = "..."
        ProgressBar1.Value = 0
        LabelPercentualBarra.Text = ProgressBar1.Value.ToString & " %"
    End Sub

    Private Sub ButtonSaiAba1_Click(sender As Object, e As System.EventArgs) Handles ButtonSaiAba1.Click
        Close()
    End Sub

    Private Sub Button7_Click(sender As Object, e As System.EventArgs) Handles Button7.Click
        GroupBox7.ForeColor = Color.DodgerBlue
        For Each Caixa As CheckBox In GroupBox7.Controls.OfType(Of CheckBox)()
            ' The group colour is recomputed from scratch, so GroupBox7 ends up Chartreuse if at
            ' least one of its checkboxes is checked.
            Caixa.ForeColor = If(Caixa.Checked, Color.Chartreuse, Color.DodgerBlue)
            If Caixa.Checked Then GroupBox7.ForeColor = Color.Chartreuse
        Next
    End Sub

    Private Sub CheckBoxLoopingDigitos3_CheckedChanged(sender As Object, e As System.EventArgs) Handles CheckBoxLoopingDigitos3.CheckedChanged
        ' This handler paints GroupBox7 from this one checkbox alone, whatever the state of the
        ' group's other checkboxes.
        Dim Cor As Color = If(CheckBoxLoopingDigitos3.Checked, Color.Chartreuse, Color.DodgerBlue)
        GroupBox7.ForeColor = Cor
        CheckBoxLoopingDigitos3.ForeColor = Cor
        Label58.ForeColor = Cor
        Label59.ForeColor = Cor
        Label49.ForeColor = Cor
        Label33.ForeColor = Cor
    End Sub

    'marcada = Chartreuse, desmarcada = DodgerBlue; as do GroupBox7 também pintam o grupo
    Private Sub CheckBoxCor_CheckedChanged(sender As Object, e As System.EventArgs) Handles CheckBoxCaractereCoringa2.CheckedChanged, CheckBoxCaractereCoringa3.CheckedChanged, CheckBoxCaractereCoringa4.CheckedChanged,
            CheckBoxComparaImagens.CheckedChanged, CheckBoxEliminaRepetidas.CheckedChanged, CheckBoxRepeteAteZerar.CheckedChanged, CheckBoxSubs.CheckedChanged, CheckBoxEliminaPequenos.CheckedChanged,
            CheckBoxMacroMinusculas.CheckedChanged, CheckBoxMudaTracosEspecial.CheckedChanged, CheckBoxMudaTracosInverso.CheckedChanged, CheckBoxLetraNumero.CheckedChanged,
            CheckBoxConverteNumeros2.CheckedChanged, CheckBoxEliminaRepeticoes.CheckedChanged, CheckBoxLista.CheckedChanged, CheckBoxLimpezaDownloads.CheckedChanged
        ' The cast relies on every handled sender being a CheckBox. The group colour follows only
        ' the checkbox that changed, not the whole group.
        Dim Caixa As CheckBox = sender
        Caixa.ForeColor = If(Caixa.Checked, Color.Chartreuse, Color.DodgerBlue)
        If Caixa.Parent Is GroupBox7 Then GroupBox7.ForeColor = Caixa.ForeColor
    End Sub

    'acréscimo dinâmico: 0 dígitos no original = todas as larguras até a do substituto
    Private Sub CheckBoxAcrescimoDinamico_CheckedChanged(sender As Object, e As System.EventArgs) Handles CheckBoxAcrescimoDinamico1.CheckedChanged, CheckBoxAcrescimoDinamico2.CheckedChanged, CheckBoxAcrescimoDinamico3.CheckedChanged
        ' The sender is mapped to its matching original-digits box, falling back to the third when
        ' it is neither of the first two. Checking writes 0 and unchecking restores 1.
        Dim Digitos As TextBox = If(sender Is CheckBoxAcrescimoDinamico1, TextBoxLoopDigitos1Original, If(sender Is CheckBoxAcrescimoDinamico2, TextBoxLoopDigitos2Original, TextBoxLoopDigitos3Original))
        Digitos.Text = If(sender.Checked, 0, 1)
    End Sub

    Private Sub CheckBoxMostra_CheckedChanged(sender As Object, e As System.EventArgs) Handles CheckBoxMostra.CheckedChanged
        ' Only the width changes, from 874 to 1128 pixels. The height stays at 764.
        Me.Size = If(CheckBoxMostra.Checked, New System.Drawing.Size(1128, 764), New System.Drawing.Size(874, 764))
    End Sub

    'apaga as imagens menores que TextBoxDimensao1 x TextBoxDimensao2, lidas de uma cópia temporária
    Private Sub BWEliminaDimensoes_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BWEliminaDimensoes.DoWork
        ' When called from the worker thread, the handler re-invokes itself on the UI thread and
        ' returns. The whole loop then runs on the UI thread, where it can touch controls, and
        ' DoEvents keeps Button2 responsive.
        If InvokeRequired Then Invoke(New System.ComponentModel.DoWorkEventHandler(AddressOf BWEliminaDimensoes_DoWork), sender, e) : Return
        ' One copy path is built once and overwritten for every file, so only a single temporary
        ' file is used per run.
        Dim Copia As String = DirDiretorio.FullName & "Temp1-" & Format(Now, "HH-mm-ss") & ".jpg"
        For Each Arquivo As FileInfo In DirDiretorio.GetFiles("*" & Extensao.ToString)
            Application.DoEvents()
            If interrompe Then Exit For
            Try
                LabelNomeAntigo.Text = Arquivo.Name
                My.Computer.FileSystem.CopyFile(Arquivo.FullName, Copia, True)
                Dim Pequena As Boolean
                Using Figura As Image = Image.FromFile(Copia)
                    ' A file counts as small only when both dimensions are under the limits. With
                    ' limits of 200 by 200, a 150 by 150 image is deleted but a 150 by 300 image
                    ' is kept.
                    Pequena = Figura.Width < CInt(TextBoxDimensao1.Text) And Figura.Height < CInt(TextBoxDimensao2.Text)
                End Using
                If Pequena Then
                    Arquivo.Delete()
                    TotalRemovido += 1
                    LabelTotalRemovido.Text = TotalRemovido.ToString
                End If
            Catch ex As Exception 'não é imagem
            End Try
        Next
    End Sub

    Private Sub Button4_Click(sender As Object, e As System.EventArgs) Handles Button4.Click
        ' The list is loaded from _lista.txt in the current directory, and only when that file
        ' exists. Button6 writes the same file back.
        If File.Exists(My.Computer.FileSystem.CurrentDirectory & "\_lista.txt") Then RichTextBoxLista.Text = File.ReadAllText(My.Computer.FileSystem.CurrentDirectory & "\_lista.txt")
    End Sub

    Private Sub Button6_Click(sender As Object, e As System.EventArgs) Handles Button6.Click
        File.WriteAllText(My.Computer.FileSystem.CurrentDirectory & "\_lista.txt", RichTextBoxLista.Text)
    End Sub

    Private Sub ButtonManterAntesDepois_Click(sender As Object, e As System.EventArgs) Handles ButtonManterAntesDepois.Click
        interrompe = False
        If Not BackgroundWorkerAntesDepois.IsBusy Then BackgroundWorkerAntesDepois.RunWorkerAsync()
    End Sub

    'mantém o nome antes ou depois do primeiro separador
    Private Sub BackgroundWorkerAntesDepois_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorkerAntesDepois.DoWork
        ' The same UI-thread re-invocation pattern as BWEliminaDimensoes is used here.
        If InvokeRequired Then Invoke(New System.ComponentModel.DoWorkEventHandler(AddressOf BackgroundWorkerAntesDepois_DoWork), sender, e) : Return
        ' An empty separator ends the run before any file is read.
        If TextBoxAntesDepois.Text = "" Then Return
        ' Files are filtered by TextBoxExtensao here, not by Extensao as in MinusculasMaiusculas.
        Dim Lista() As FileInfo = DirDiretorio.GetFiles("*" & TextBoxExtensao.Text)
        ProgressBar1.Maximum = 100
        For Indice As Integer = 0 To Lista.Length - 1
            Application.DoEvents()
            If interrompe Then Exit For
            ' Dividing with / gives a Double, which is rounded into Value. With three files the
            ' bar reads 33, 67 and 100. An empty list never enters the loop, so nothing is divided
            ' by zero.
            ProgressBar1.Value = ((Indice + 1) * 100) / Lista.Length
            LabelPercentualBarra.Text = ProgressBar1.Value.ToString & " %"
            LabelContagem.Text = (Indice + 1).ToString & " / " & Lista.Length.ToString
            Dim Nome As String = Path.GetFileNameWithoutExtension(Lista(Indice).Name)
            Dim Posicao As Integer = Nome.IndexOf(TextBoxAntesDepois.Text)
            If Posicao >= 0 Then
                ' Only the first occurrence of the separator counts. For "Banda - Musica" with " -
                ' ", Antes keeps "Banda" and Depois keeps "Musica". The original extension is
                ' appended back afterwards.
                Nome = If(RadioButtonAntes.Checked, Nome.Substring(0, Posicao), Nome.Substring(Posicao + TextBoxAntesDepois.Text.Length))
                RenomeiaTexto(Lista(Indice).Extension, Nome & Lista(Indice).Extension, Lista(Indice).Name)
            End If
        Next
        ProgressBar1.Value = 0
        LabelPercentualBarra.Text = ProgressBar1.Value.ToString & " %"
        EliminaTemps() 'cópias das imagens comparadas quando o nome já existe
    End Sub

    Private Sub ButtonC4names_Click(sender As Object, e As System.EventArgs) Handles ButtonC4names.Click
        interrompe = False
        If Not BWC4names.IsBusy Then BWC4names.RunWorkerAsync()
    End Sub

    '---- Nomeia e Numera
    Private Sub ButtonNomeiaRenumeraTeste_Click(sender As Object, e As System.EventArgs) Handles ButtonNomeiaRenumeraTeste.Click
        Try
            ' The preview pads the typed start number as text. For example "Foto", "7", 3 digits
            ' and ".jpg" give "Foto007.jpg".
            Label5.Text = TextBoxNomeiaRenumeraNomeInicial.Text & TextBoxNomeiaRenumeraNumInicial.Text.PadLeft(CInt(TextBoxNomeiaRenumeraDigitos.Text), "0") & TextBoxNomeiaRenumeraExtensao.Text
        Catch ex As Exception
            RichTextBoxErros.Text += "ErroNN: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
        End Try
    End Sub

    Private Sub ButtonNomeiaeNumera_Click(sender As Object, e As System.EventArgs) Handles ButtonNomeiaeNumera.Click
        interrompe = False
        If Not BWNomeiaeNumera.IsBusy Then BWNomeiaeNumera.RunWorkerAsync()
    End Sub

    Private Sub BWNomeiaeNumera_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BWNomeiaeNumera.DoWork
        If InvokeRequired Then Invoke(New System.ComponentModel.DoWorkEventHandler(AddressOf BWNomeiaeNumera_DoWork), sender, e) : Return
        Try
            Dim Lista() As FileInfo = DirDiretorio.GetFiles("*" & TextBoxNomeiaRenumeraExtensao.Text)
            ' The files are sorted by name so the numbering follows name order rather than the
            ' order GetFiles returns.
            Array.Sort(Lista, Function(A, B) String.Compare(A.Name, B.Name))
            Dim Renomeados As Integer = 0
            ProgressBar2.Maximum = 100
            For Indice As Integer = 0 To Lista.Length - 1
                Application.DoEvents()
                If interrompe Then Exit For
                ProgressBar2.Value = ((Indice + 1) * 100) / Lista.Length
                ' Each number is the start number plus the position in the sorted list, so a file
                ' skipped below still uses up its number. With start 1 and 3 digits, a.jpg and
                ' b.jpg become Foto001.jpg and Foto002.jpg. Each file keeps its own extension.
                Dim Nome As String = TextBoxNomeiaRenumeraNomeInicial.Text & (CInt(TextBoxNomeiaRenumeraNumInicial.Text) + Indice).ToString.PadLeft(CInt(TextBoxNomeiaRenumeraDigitos.Text), "0") & Lista(Indice).Extension
                LabelArquivoComRepeticao.Text = Lista(Indice).Name
                LabelArquivoComRepeticaoNovoNome.Text = Nome
                ' The existence check stops a rename onto a name that is already present in the
                ' folder.
                If File.Exists(DirDiretorio.FullName & Nome) Then
                    Label52.Text = Lista(Indice).Name 'nome já existe: fica como está
                Else
                    ' The new name carries no directory, as RenameFile requires.
                    My.Computer.FileSystem.RenameFile(Lista(Indice).FullName, Nome)
                    Renomeados += 1
                    LabelTotalRepetidosRenomeados.Text = Renomeados.ToString
                End If
            Next
            ProgressBar2.Value = 0
        Catch ex As Exception
            ' An error, such as start or digit text that CInt cannot convert, aborts the whole
            ' run. Files renamed before the error keep their new names.
            RichTextBoxErros.Text += "ErroNN: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
        End Try
    End Sub

    Private Sub Button5_Click(sender As Object, e As System.EventArgs) Handles Button5.Click
        TextBoxNomeiaRenumeraNomeInicial.Text = ""
        Label5.Text = "..."
        Label52.Text = "..."
        LabelArquivoComRepeticao.Text = "..."
        LabelArquivoComRepeticaoNovoNome.Text = "..."
        LabelTotalRepetidosRenomeados.Text = "..."
        ProgressBar2.Value = 0
    End Sub

    Private Sub Sair_Click(sender As Object, e As System.EventArgs) Handles Button3.Click, Button8.Click
        Close()
    End Sub

    '---- Renomeia Filmes: "Filme (1972).mp4" ou "Filme 1972.mp4" > "1972 - Filme.mp4"
    Private Sub ButtonRenomeiaFilmes_Click(sender As Object, e As System.EventArgs) Handles ButtonRenomeiaFilmes.Click
        interrompe = False
        If Not BWRenomeiaFilmes.IsBusy Then BWRenomeiaFilmes.RunWorkerAsync()
    End Sub

    Private Sub BWRenomeiaFilmes_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BWRenomeiaFilmes.DoWork
        ' The same UI-thread re-invocation pattern as the other workers is used here.
        If InvokeRequired Then Invoke(New System.ComponentModel.DoWorkEventHandler(AddressOf BWRenomeiaFilmes_DoWork), sender, e) : Return
        Try
            Dim Lista() As FileInfo = DirDiretorio.GetFiles("*" & TextBox9.Text)
            ProgressBar3.Maximum = 100
            For Indice As Integer = 0 To Lista.Length - 1
                Application.DoEvents()
                If interrompe Then Exit For
                ProgressBar3.Value = ((Indice + 1) * 100) / Lista.Length
                Label12.Text = Lista(Indice).Name
                Dim Nome As String = Path.GetFileNameWithoutExtension(Lista(Indice).Name)
                ' Every year from TextBox10 to TextBox12 is tried in order. If the first value is
                ' larger than the second, no year is tried and the file is left alone.
                For Ano As Integer = CInt(TextBox10.Text) To CInt(TextBox12.Text)
                    ' RadioButton3 selects the form " (1972)", which may appear anywhere in the
                    ' name. The other choice is " 1972", which must end the name.
                    Dim Marca As String = If(RadioButton3.Checked, " (" & Ano & ")", " " & Ano)
                    If If(RadioButton3.Checked, Nome.Contains(Marca), Nome.EndsWith(Marca)) Then
                        ' Replace removes every copy of the mark, so "Filme (1972)" becomes "1972
                        ' - Filme.mp4".
                        Dim NovoNome As String = Ano & " - " & Nome.Replace(Marca, "") & Lista(Indice).Extension
                        If Not File.Exists(DirDiretorio.FullName & NovoNome) Then My.Computer.FileSystem.RenameFile(Lista(Indice).FullName, NovoNome) 'nome já existe: fica como está
                        ' The first matching year ends the search for this file, whether or not
                        ' the rename happened.
                        Exit For
                    End If
                Next
            Next
            ProgressBar3.Value = 0
        Catch ex As Exception
            RichTextBoxErros.Text += "ErroRF: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
        End Try
    End Sub

End Class
