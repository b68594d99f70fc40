' Renames files in the working folder by replacing one expression in their names, with numeric
' loops that produce the expressions to look for. TurboFaseB1 fills the "$" slot of an expression
' with each number in a range and passes the result either to TurboFaseB2 or TurboFaseB3 or
' straight to RodaNovaExpressaoOriginal. RodaNovaExpressaoOriginal either lists matching files in
' DirDiretorio or walks the "~"-separated names in RTBOfile, builds each new name and hands it to
' RenomeiaTexto. RodaNovaExpressaoOriginal2 does the same folder pass but ignores RTBOfile. The
' methods share form fields (DirDiretorio, Extensao, RTBOfile, oFileInfo, NovoNome, interrompe),
' and every loop checks interrompe so a stop request ends the whole chain.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ' Declarativos de nível de form

    'Fase 5
    Public Function RodaNovaExpressaoOriginal(ByVal NovaExpressaoOriginal As String, ByVal c As Char, ByVal L As Integer, ByVal K As Integer, ByVal M As Integer)
        ' Renames the files that contain NovaExpressaoOriginal, writing progress to the labels and
        ' bar. L, K, M and c are the current loop values and fill the placeholders of the
        ' substitute text. All errors are caught and appended to RichTextBoxErros, and the
        ' function returns True on every path.
        LabelFase.Text = "5"
        Dim NovaExpressaoSubstituta As String
        Dim cont As Integer
        ' The substitute is read once per call and then filled in place, so the values it gets
        ' apply to every file of this call.
        NovaExpressaoSubstituta = TextBoxExpressaoSubstituta.Text
        cont = 0
        Try
            'renomeia apenas uma expressão predefinida pelos usuários, contida no RichTextBox 

            If RTBOfile = "~" Then ' Esta opção é quando a caixa de seleção de nomes é DESENCADEADA

                ' When RTBOfile is exactly "~", the candidates come from a listing of the folder
                ' and not from the stored name list.
                Try

                    If CheckBoxExpInSimNao.Checked = True Then ' se a opção de inclusão de determinado texto foi escolhida.
                        oFileInfoCollection = DirDiretorio.GetFiles("*" & NovaExpressaoOriginal.ToString & "*" & Extensao.ToString)
                    Else

                        oFileInfoCollection = DirDiretorio.GetFiles(NovaExpressaoOriginal.ToString & "*" & Extensao.ToString)
                    End If
                    ' If nothing matches, the loop and the bar reset are skipped, but EliminaTemps
                    ' still runs and the function still returns True.
                    If oFileInfoCollection.Length >= 1 Then
                        ' verifica se o item está presente na pasta
                        TotalNaPasta = oFileInfoCollection.Length
                        cont = 0
                        ProgressBar1.Value = 0
                        For i As Integer = 0 To oFileInfoCollection.Length - 1
                            ' oFileInfo is a form field, so its value stays in place after the
                            ' loop ends.
                            oFileInfo = oFileInfoCollection.GetValue(i)

                            ' The flag stays set until the next start, so the loops in
                            ' TurboFaseB1 and the callers stop as well.
                            Application.DoEvents()
                            If interrompe Then

                                Exit For
                            End If
                            ProgressBar1.Maximum = 100
                            ' i starts at 0, so with 4 files the bar shows 0, 25, 50 and 75 and
                            ' never reaches 100 inside the loop. With 3 files, 33.33 rounds to 33
                            ' and 66.67 rounds to 67 when assigned to the Integer value.
                            ProgressBar1.Value = (i * 100) / TotalNaPasta

                            ChangeProgBarColor(ProgressBar1, Form1.ProgressBarColor.Green)
                            LabelPercentualBarra.Text = ProgressBar1.Value.ToString & " %"

                            cont = cont + 1
                            LabelContagem.Text = cont.ToString & " / " & TotalNaPasta.ToString
                            NovoNome = oFileInfo.Name
                            LabelTracinhos.Text = ">>>"
                            ' Names that start with temp1, temp2 or temp3 in any case are never
                            ' renamed. They go to the "arquivo não existente" branch instead.
                            If (System.IO.File.Exists(DirDiretorio.FullName & oFileInfo.Name) = True) And
                                                        (oFileInfo.Name.ToString.ToLower.StartsWith("temp1") = False) And
                                                        (oFileInfo.Name.ToString.ToLower.StartsWith("temp2") = False) And
                                                        (oFileInfo.Name.ToString.ToLower.StartsWith("temp3") = False) Then 'Localiza o arquivo na pasta.

                                ' GetFiles matching is case-insensitive on Windows, but Contains
                                ' is ordinal and case-sensitive. A name that differs from the
                                ' expression only in letter case is listed but stops here.
                                If oFileInfo.Name.ToString.Contains(NovaExpressaoOriginal.ToString) Then
                                    LabelNomeNovo.Text = "..."
                                    LabelNomeAntigo.Text = oFileInfo.Name

                                    ' The filter ignores case. With "Sim" checked the name must
                                    ' contain the text; otherwise the name must not contain it. An
                                    ' empty text box equals Nothing in VB, so then no file is
                                    ' filtered.
                                    If RadioButtonContemTextoSim.Checked = True Then
                                        If TextBoxContenhaTexto.Text <> Nothing Then
                                            If oFileInfo.Name.ToString.ToUpper.Contains(TextBoxContenhaTexto.Text.ToUpper) = False Then GoTo Salta
                                        End If
                                    Else
                                        If TextBoxContenhaTexto.Text <> Nothing Then
                                            If oFileInfo.Name.ToString.ToUpper.Contains(TextBoxContenhaTexto.Text.ToUpper) Then GoTo Salta
                                        End If
                                    End If

                                    ' A value of 10000 leaves that placeholder alone. Each "%"
                                    ' becomes M padded with zeros to the width in
                                    ' TextBoxLoopDigitos3Substituto: M 7 with width 3 gives "007".
                                    ' A non-numeric width makes CInt throw, which ends the pass
                                    ' through the catch below.
                                    If M <> 10000 Then
                                        If NovaExpressaoSubstituta.ToString.Contains("%") Then
                                            NovaExpressaoSubstituta = Replace(NovaExpressaoSubstituta, "%", M.ToString.PadLeft(CInt(TextBoxLoopDigitos3Substituto.Text), "0").ToString)
                                        End If
                                    End If

                                    ' "$" takes K padded to the width in
                                    ' TextBoxLoopDigitos1Substituto. This width can differ from
                                    ' the one TurboFaseB1 used to find the file.
                                    If K <> 10000 Then
                                        If NovaExpressaoSubstituta.ToString.Contains("$") Then
                                            NovaExpressaoSubstituta = Replace(NovaExpressaoSubstituta, "$", K.ToString.PadLeft(CInt(TextBoxLoopDigitos1Substituto.Text), "0").ToString)
                                        End If

                                    End If
                                    ' "#" takes L padded to the width in
                                    ' TextBoxLoopDigitos2Substituto.
                                    If L <> 10000 Then
                                        If NovaExpressaoSubstituta.ToString.Contains("#") Then
                                            NovaExpressaoSubstituta = Replace(NovaExpressaoSubstituta, "#", L.ToString.PadLeft(CInt(TextBoxLoopDigitos2Substituto.Text), "0").ToString)
                                        End If

                                    End If

                                    ' "?" is replaced by the character c with no padding.
                                    If c <> "10000" Then
                                        If NovaExpressaoSubstituta.ToString.Contains("?") Then
                                            NovaExpressaoSubstituta = Replace(NovaExpressaoSubstituta, "?", c.ToString)
                                        End If

                                    End If

                                    ' Replace changes every occurrence, with case-sensitive
                                    ' matching. "foto-12-foto.jpg" with "foto" replaced by "img"
                                    ' becomes "img-12-img.jpg".
                                    NovoNome = Replace(NovoNome, NovaExpressaoOriginal, NovaExpressaoSubstituta)
                                    ' The start text is added after the replacement, so it is
                                    ' never itself replaced.
                                    If RadioButtonInserirInicioSim.Checked = True And TextBoxInserirNoInicio.Text <> Nothing Then
                                        NovoNome = TextBoxInserirNoInicio.Text & NovoNome
                                    End If
                                    ' ######################################################################
                                    ' 9 de agosto de 2013 às 12:40 ---------’ 

                                    If CheckBoxMudaTracosEspecial.ForeColor = Color.Chartreuse Or Labell11.ForeColor = Color.Chartreuse Then
                                        ' Criando verificações caso o usuário queira a adição de tracinhos para que apareçam únicos arquivos com a expressão. Porque caso não ocorra assim, podem surgir duplicações na lista.

                                        Dim PosicaoTraco, PosicaoPrefixo As Integer
                                        Dim Prefixo, InicioDoNome As String

                                        ' The search starts at the second character, so a dash in
                                        ' the first position never ends the prefix. With no later
                                        ' dash, the check is skipped.
                                        PosicaoTraco = InStr(2, NovaExpressaoOriginal, "-")
                                        If PosicaoTraco > 0 Then
                                            Prefixo = Mid(NovaExpressaoOriginal, 1, PosicaoTraco - 1) ' Serve para descobrir os arquivos com a mesma terminação começando pela mais simples possível. Exemplo. Antes, estava como "TempGrande-" Pode acontecer o caso de existirem os arquivos "TempGrande-30-JAN22.txt" e também "TempGrande-30-JAN22b.txt" O que causa a expressão existir duplicada na lista.
                                            PosicaoPrefixo = InStr(1, oFileInfo.Name, Prefixo)
                                            If PosicaoPrefixo > 0 Then
                                                ' This keeps the file name up to the end of the
                                                ' prefix plus one more character. For
                                                ' "TempGrande-30-JAN22.txt", PosicaoPrefixo is 1 and the length
                                                ' is 1 + 10 = 11, giving "TempGrande-".
                                                InicioDoNome = Mid(oFileInfo.Name, 1, PosicaoPrefixo + Prefixo.Length)
                                                Dim ArquivosComMesmoInicio As FileInfo() = DirDiretorio.GetFiles(InicioDoNome & "*" & Extensao.ToString)
                                                ' If more than 3 files with the extension share this
                                                ' start, the file is left unrenamed. With 4 such
                                                ' files the item is skipped; with 3 it goes on.
                                                If ArquivosComMesmoInicio.Length > 3 Then GoTo Salta
                                                ArquivosComMesmoInicio = Nothing
                                                PosicaoTraco = 0
                                                Prefixo = Nothing
                                                PosicaoPrefixo = 0
                                            End If
                                        End If
                                    End If

                                    ' ########################################### 
                                    LabelNomeNovo.Text = NovoNome.ToString
                                    LabelTracinhos.Text = ">>>>"
                                    ' RenomeiaTexto is called only when the name actually changed,
                                    ' and it gets the extension with its dot, the new name and the
                                    ' old name.
                                    If NovoNome <> oFileInfo.Name Then
                                        RenomeiaTexto(oFileInfo.Extension, NovoNome, oFileInfo.Name)
                                    Else
                                        LabelTracinhos.Text = ">>>>> (nada a renomear)"
                                    End If
' Target of every skip above: the item ends with no rename and the loop moves on.
Salta:
                                End If
                            Else
                                LabelTracinhos.Text = ">>>>>" '(arquivo não existente)
                            End If

                        Next

                        ProgressBar1.Value = 0
                        LabelPercentualBarra.Text = ProgressBar1.Value.ToString & " %"

                    End If
                Catch ex5 As Exception
                    ' An exception here ends the whole folder pass, not just one file. The bar and
                    ' percentage are not reset, and EliminaTemps still runs.
                    RichTextBoxErros.Text = RichTextBoxErros.Text & "Erro51: " & ex5.Message & vbCrLf & ex5.StackTrace & vbCrLf
                End Try

                LabelFase.Text = ""

                ' EliminaTemps runs only after the folder pass; the list branch below does not
                ' call it.
                EliminaTemps()

                Return True
            End If

            Const Delimitador As String = "~"
            Dim ArquivosDaLista() As String

            ' In list mode, each "~"-separated entry of RTBOfile is treated as a file name in
            ' DirDiretorio. An empty entry, as from a trailing "~", forms the folder path itself,
            ' which File.Exists reports as false.
            ArquivosDaLista = RTBOfile.Split(Delimitador)


            cont = 0
            ProgressBar1.Value = 0
            For Each ArquivoDaLista As String In ArquivosDaLista
                Application.DoEvents()
                If interrompe Then

                    Exit For
                End If

                cont = cont + 1

                ProgressBar1.Maximum = 100
                ' cont is raised before this line, so the bar reaches 100 % on the last entry of
                ' the split list.
                ProgressBar1.Value = (cont * 100) / ArquivosDaLista.Length

                ChangeProgBarColor(ProgressBar1, Form1.ProgressBarColor.Green)
                LabelPercentualBarra.Text = ProgressBar1.Value.ToString & " %"
                ' The total shown is the shared TotalNaPasta field, not the number of entries in
                ' this list.
                LabelContagem.Text = cont.ToString & " / " & TotalNaPasta.ToString
                NovoNome = ArquivoDaLista 'NovoNomo é o nome do arquivo que está sendo analisado no momento inclusive com extensão.
                LabelTracinhos.Text = ">>>"
                ' The same exclusions as the folder pass apply: the file must exist and must not
                ' start with temp1, temp2 or temp3.
                If (System.IO.File.Exists(DirDiretorio.FullName & ArquivoDaLista) = True) And
                    (ArquivoDaLista.ToLower.StartsWith("temp1") = False) And
                    (ArquivoDaLista.ToLower.StartsWith("temp2") = False) And
                    (ArquivoDaLista.ToLower.StartsWith("temp3") = False) Then 'Localiza o arquivo na pasta.

                    ' The match is case-sensitive and is checked on the stored entry, not on a
                    ' fresh folder listing.
                    If ArquivoDaLista.Contains(NovaExpressaoOriginal.ToString) Then
                        LabelNomeNovo.Text = "..."
                        LabelNomeAntigo.Text = ArquivoDaLista

                        ' The same include or exclude filter as in the folder pass, ignoring case.
                        If RadioButtonContemTextoSim.Checked = True Then
                            If TextBoxContenhaTexto.Text <> Nothing Then
                                If ArquivoDaLista.ToUpper.Contains(TextBoxContenhaTexto.Text.ToUpper) = False Then GoTo Salta2
                            End If
                        Else
                            If TextBoxContenhaTexto.Text <> Nothing Then
                                If ArquivoDaLista.ToUpper.Contains(TextBoxContenhaTexto.Text.ToUpper) Then GoTo Salta2
                            End If
                        End If

                        ' Placeholders are filled as in the folder pass. After the first match
                        ' there are none left in the substitute text.
                        If M <> 10000 Then
                            If NovaExpressaoSubstituta.ToString.Contains("%") Then
                                NovaExpressaoSubstituta = Replace(NovaExpressaoSubstituta, "%", M.ToString.PadLeft(CInt(TextBoxLoopDigitos3Substituto.Text), "0").ToString)
                            End If
                        End If

                        If K <> 10000 Then
                            If NovaExpressaoSubstituta.ToString.Contains("$") Then
                                NovaExpressaoSubstituta = Replace(NovaExpressaoSubstituta, "$", K.ToString.PadLeft(CInt(TextBoxLoopDigitos1Substituto.Text), "0").ToString)
                            End If

                        End If
                        If L <> 10000 Then
                            If NovaExpressaoSubstituta.ToString.Contains("#") Then
                                NovaExpressaoSubstituta = Replace(NovaExpressaoSubstituta, "#", L.ToString.PadLeft(CInt(TextBoxLoopDigitos2Substituto.Text), "0").ToString)
                            End If

                        End If

                        If c <> "10000" Then
                            If NovaExpressaoSubstituta.ToString.Contains("?") Then
                                NovaExpressaoSubstituta = Replace(NovaExpressaoSubstituta, "?", c.ToString)
                            End If

                        End If


                        ' Only the first matching text is searched for. NovoNome starts as the
                        ' full entry with its extension, so an expression found in the extension
                        ' is replaced too.
                        NovoNome = Replace(NovoNome, NovaExpressaoOriginal, NovaExpressaoSubstituta)

                        If RadioButtonInserirInicioSim.Checked = True And TextBoxInserirNoInicio.Text <> Nothing Then
                            NovoNome = TextBoxInserirNoInicio.Text & NovoNome
                        End If
                        ' ######################################################################
                        ' 9 de agosto de 2013 às 12:40 ---------’ 

                        If CheckBoxMudaTracosEspecial.ForeColor = Color.Chartreuse Or Labell11.ForeColor = Color.Chartreuse Then
                            ' Criando verificações caso o usuário queira a adição de tracinhos para que apareçam únicos arquivos com a expressão. Porque caso não ocorra assim, podem surgir duplicações na lista.

                            Dim PosicaoTraco, PosicaoPrefixo As Integer
                            Dim Prefixo, InicioDoNome As String

                            PosicaoTraco = InStr(2, NovaExpressaoOriginal, "-")
                            If PosicaoTraco > 0 Then
                                Prefixo = Mid(NovaExpressaoOriginal, 1, PosicaoTraco - 1) ' Serve para descobrir os arquivos com a mesma terminação começando pela mais simples possível. Exemplo. Antes, estava como "TempGrande-" Pode acontecer o caso de existirem os arquivos "TempGrande-30-JAN22.txt" e também "TempGrande-30-JAN22b.txt" O que causa a expressão existir duplicada na lista.
                                PosicaoPrefixo = InStr(1, ArquivoDaLista, Prefixo)
                                ' The same crowded-start test as in the folder pass, using the
                                ' list entry as the name.
                                If PosicaoPrefixo > 0 Then
                                    InicioDoNome = Mid(ArquivoDaLista, 1, PosicaoPrefixo + Prefixo.Length)
                                    Dim ArquivosComMesmoInicio As FileInfo() = DirDiretorio.GetFiles(InicioDoNome & "*" & Extensao.ToString)
                                    If ArquivosComMesmoInicio.Length > 3 Then GoTo Salta2
                                    ArquivosComMesmoInicio = Nothing
                                    PosicaoTraco = 0
                                    Prefixo = Nothing
                                    PosicaoPrefixo = 0
                                End If
                            End If
                        End If

                        ' ###########################################    
                        LabelNomeNovo.Text = NovoNome.ToString
                        LabelTracinhos.Text = ">>>>"
                        If NovoNome <> ArquivoDaLista Then
                            ' The extension is passed with its dot, as in the folder-listing path:
                            ' "a.txt" gives ".txt" and "b.jpeg" gives ".jpeg".
                            RenomeiaTexto(Path.GetExtension(ArquivoDaLista), NovoNome, ArquivoDaLista)
                        Else
                            LabelTracinhos.Text = ">>>>> (nada a renomear)"
                        End If
Salta2:
                    End If
                Else
                    LabelTracinhos.Text = ">>>>>" '(arquivo não existente)

                End If

            Next

            ' The bar returns to 0 only when the loop ends without an exception.
            ProgressBar1.Value = 0
            LabelPercentualBarra.Text = ProgressBar1.Value.ToString & " %"
        Catch ex51 As Exception
            RichTextBoxErros.Text = RichTextBoxErros.Text & "Erro51: " & ex51.Message & vbCrLf & ex51.StackTrace & vbCrLf
        End Try

        LabelFase.Text = ""
        ' Both branches return True, even after a logged error, so a caller cannot tell success
        ' from failure by the result.
        Return True
    End Function

    Public Function RodaNovaExpressaoOriginal2(ByVal NovaExpressaoOriginal As String, ByVal c As Char, ByVal L As Integer, ByVal K As Integer, ByVal M As Integer)
        ' Performs the same folder pass as the "~" branch of RodaNovaExpressaoOriginal, but never
        ' reads RTBOfile, and its count and bar use the match count directly. It runs EliminaTemps
        ' at the end, even after an error.
        LabelFase.Text = "5"

        Dim NovaExpressaoSubstituta As String
        Dim cont As Integer
        NovaExpressaoSubstituta = TextBoxExpressaoSubstituta.Text
        cont = 0
        'renomeia apenas uma expressão predefinida pelos usuários, contida no RichTextBox 

        Try

            ' Searches anywhere in the name when the box is checked, or only at the start when it
            ' is not, as in the first function.
            If CheckBoxExpInSimNao.Checked = True Then ' se a opção de inclusão de determinado texto foi escolhida.
                oFileInfoCollection = DirDiretorio.GetFiles("*" & NovaExpressaoOriginal.ToString & "*" & Extensao.ToString)
            Else

                oFileInfoCollection = DirDiretorio.GetFiles(NovaExpressaoOriginal.ToString & "*" & Extensao.ToString)
            End If

            ' With no matches, only the label reset and EliminaTemps run.
            If oFileInfoCollection.Length >= 1 Then
                ' verifica se o item está presente na pasta
                cont = 0
                ProgressBar1.Value = 0
                For i As Integer = 0 To oFileInfoCollection.Length - 1
                    oFileInfo = oFileInfoCollection.GetValue(i)
                    ' This loop does not call Application.DoEvents itself, so interrompe changes
                    ' only through events that are processed elsewhere.
                    If interrompe Then
                        Exit For
                    End If
                    ProgressBar1.Maximum = 100
                    ' As in the first function, the bar stays below 100 inside the loop: 2 files
                    ' give 0 and then 50.
                    ProgressBar1.Value = (i * 100) / oFileInfoCollection.Length

                    ChangeProgBarColor(ProgressBar1, Form1.ProgressBarColor.Green)
                    LabelPercentualBarra.Text = ProgressBar1.Value.ToString & " %"

                    cont = cont + 1
                    LabelContagem.Text = cont.ToString & " / " & oFileInfoCollection.Length.ToString
                    NovoNome = oFileInfo.Name
                    LabelTracinhos.Text = ">>>"
                    If (System.IO.File.Exists(DirDiretorio.FullName & oFileInfo.Name) = True) And
                       (oFileInfo.Name.ToString.ToLower.StartsWith("temp1") = False) And
                       (oFileInfo.Name.ToString.ToLower.StartsWith("temp2") = False) And
                       (oFileInfo.Name.ToString.ToLower.StartsWith("temp3") = False) Then 'Localiza o arquivo na pasta.

                        If oFileInfo.Name.ToString.Contains(NovaExpressaoOriginal.ToString) Then
                            LabelNomeNovo.Text = "..."
                            LabelNomeAntigo.Text = oFileInfo.Name

                            If RadioButtonContemTextoSim.Checked = True Then

                                If TextBoxContenhaTexto.Text <> Nothing Then

                                    If oFileInfo.Name.ToString.ToUpper.Contains(TextBoxContenhaTexto.Text.ToUpper) = False Then GoTo Salta
                                End If
                            Else

                                If TextBoxContenhaTexto.Text <> Nothing Then

                                    If oFileInfo.Name.ToString.ToUpper.Contains(TextBoxContenhaTexto.Text.ToUpper) Then GoTo Salta

                                End If
                            End If

                            ' The substitute is filled in place with the same rules and widths as
                            ' in RodaNovaExpressaoOriginal.
                            If M <> 10000 Then
                                If NovaExpressaoSubstituta.ToString.Contains("%") Then
                                    NovaExpressaoSubstituta = Replace(NovaExpressaoSubstituta, "%", M.ToString.PadLeft(CInt(TextBoxLoopDigitos3Substituto.Text), "0").ToString)
                                End If
                            End If

                            If K <> 10000 Then
                                If NovaExpressaoSubstituta.ToString.Contains("$") Then
                                    NovaExpressaoSubstituta = Replace(NovaExpressaoSubstituta, "$", K.ToString.PadLeft(CInt(TextBoxLoopDigitos1Substituto.Text), "0").ToString)
                                End If

                            End If
                            If L <> 10000 Then
                                If NovaExpressaoSubstituta.ToString.Contains("#") Then
                                    NovaExpressaoSubstituta = Replace(NovaExpressaoSubstituta, "#", L.ToString.PadLeft(CInt(TextBoxLoopDigitos2Substituto.Text), "0").ToString)
                                End If

                            End If

                            If c <> "10000" Then
                                If NovaExpressaoSubstituta.ToString.Contains("?") Then
                                    NovaExpressaoSubstituta = Replace(NovaExpressaoSubstituta, "?", c.ToString)
                                End If

                            End If


                            ' Replaces every occurrence in the full file name, then adds the
                            ' optional start text.
                            NovoNome = Replace(NovoNome, NovaExpressaoOriginal, NovaExpressaoSubstituta)

                            If RadioButtonInserirInicioSim.Checked = True And TextBoxInserirNoInicio.Text <> Nothing Then
                                NovoNome = TextBoxInserirNoInicio.Text & NovoNome
                            End If
                            ' ######################################################################
                            ' 9 de agosto de 2013 às 12:40 ---------’ 

                            If CheckBoxMudaTracosEspecial.ForeColor = Color.Chartreuse Or Labell11.ForeColor = Color.Chartreuse Then
                                ' Criando verificações caso o usuário queira a adição de tracinhos para que apareçam únicos arquivos com a expressão. Porque caso não ocorra assim, podem surgir duplicações na lista.

                                Dim PosicaoTraco, PosicaoPrefixo As Integer
                                Dim Prefixo, InicioDoNome As String

                                PosicaoTraco = InStr(2, NovaExpressaoOriginal, "-")
                                If PosicaoTraco > 0 Then
                                    Prefixo = Mid(NovaExpressaoOriginal, 1, PosicaoTraco - 1) ' Serve para descobrir os arquivos com a mesma terminação começando pela mais simples possível. Exemplo. Antes, estava como "TempGrande-" Pode acontecer o caso de existirem os arquivos "TempGrande-30-JAN22.txt" e também "TempGrande-30-JAN22b.txt" O que causa a expressão existir duplicada na lista.
                                    PosicaoPrefixo = InStr(1, oFileInfo.Name, Prefixo)
                                    If PosicaoPrefixo > 0 Then
                                        InicioDoNome = Mid(oFileInfo.Name, 1, PosicaoPrefixo + Prefixo.Length)
                                        Dim ArquivosComMesmoInicio As FileInfo() = DirDiretorio.GetFiles(InicioDoNome & "*" & Extensao.ToString)
                                        ' Skips the file when more than 3 files with the extension
                                        ' begin with the same text.
                                        If ArquivosComMesmoInicio.Length > 3 Then GoTo Salta
                                        ArquivosComMesmoInicio = Nothing
                                        PosicaoTraco = 0
                                        Prefixo = Nothing
                                        PosicaoPrefixo = 0
                                    End If
                                End If
                            End If

                            ' ###########################################    
                            LabelNomeNovo.Text = NovoNome.ToString
                            LabelTracinhos.Text = ">>>>"
                            ' The rename happens only when the name changed.
                            If NovoNome <> oFileInfo.Name Then
                                RenomeiaTexto(oFileInfo.Extension, NovoNome, oFileInfo.Name)
                            Else
                                LabelTracinhos.Text = ">>>>> (nada a renomear)"
                            End If

Salta:
                        End If
                    Else
                        LabelTracinhos.Text = ">>>>>" '(arquivo não existente)

                    End If

                Next

                ProgressBar1.Value = 0
                LabelPercentualBarra.Text = ProgressBar1.Value.ToString & " %"

            End If
        Catch ex51 As Exception
            RichTextBoxErros.Text = RichTextBoxErros.Text & "Erro51: " & ex51.Message & vbCrLf & ex51.StackTrace & vbCrLf
        End Try

        LabelFase.Text = ""
        ' Runs on every path, including after a logged exception.
        EliminaTemps()

        Return True
    End Function
    'Fase 2
    Public Sub TurboFaseB1(ByVal ExpressaoOriginal As String, ByVal c As Char, ByVal L As Integer, ByVal K As Integer, ByVal M As Integer, ByVal LX As Integer, ByVal KX As Integer, ByVal MX As Integer)
        ' Fills the "$" of ExpressaoOriginal with every number from TextBoxLoopInicio1 to
        ' TextBoxLoopFim1 and passes each result down the chain. The K, KX and Fim1 passed in are
        ' overwritten here, while L, M, LX and MX pass through unchanged.
        LabelFase.Text = "2"

        Try ' fazer para expressões com embasamento em dígitos sequenciais (dos milésimos, depois dos centésimos e, por fim, dos décimos).

            Dim ExpressaoOriginalModificada As String
            Dim Fim1 As Integer
            ExpressaoOriginalModificada = ExpressaoOriginal

            ' Fim1 is set again inside the loops before use. This first value only stands in for
            ' the fixed-width path.
            Fim1 = CInt(TextBoxLoopFim1.Text)

            ' KX is the zero-padding width for "$". A count of 0 in the box selects the loop over
            ' widths below.
            KX = CInt(TextBoxLoopDigitos1Original.Text)
            ' A count of 0 tries every width from 1 up to the substitute's width. Width 1 runs at
            ' most up to 9; wider widths run from Inicio to Fim. With Inicio 1, Fim 20 and width
            ' 2, the numbers are "1".."9", then "01".."20".
            If CInt(TextBoxLoopDigitos1Original.Text) = 0 Then
                For KX = 1 To CInt(TextBoxLoopDigitos1Substituto.Text)
                    Application.DoEvents()
                    If interrompe Then
                        Exit For
                    End If
                    If KX = 1 Then
                        Fim1 = Math.Min(9, CInt(TextBoxLoopFim1.Text))
                    Else
                        Fim1 = CInt(TextBoxLoopFim1.Text)
                    End If
                    For K = CInt(TextBoxLoopInicio1.Text) To Fim1
                        Application.DoEvents()
                        If interrompe Then
                            Exit For
                        End If
                        ' If the expression has no "$", the loop runs but finds and renames
                        ' nothing.
                        If ExpressaoOriginal.ToString.Contains("$") Then
                            ' Example: "IMG$" with K 5 and KX 2 gives "IMG05". When the substitute
                            ' is "Foto$" with a substitute width of 3, RodaNovaExpressaoOriginal
                            ' later writes "Foto005".
                            ExpressaoOriginalModificada = Replace(ExpressaoOriginal, "$", K.ToString.PadLeft(KX, "0"))
                            ' The number must appear in RTBOfile unless RTBOfileAtivo is False.
                            ' This cuts off numbers that cannot match any stored name before
                            ' deeper loops run.
                            If RTBOfile.Contains(K.ToString.PadLeft(KX, "0")) Or RTBOfileAtivo = False Then ' Caso seja satisfatório para o item "SIM ao texto de procura"
                                ' Level 2 has priority over level 3. Either one takes over the
                                ' rest of the work with the partly filled expression, and
                                ' RodaNovaExpressaoOriginal is called here only when neither level
                                ' is checked.
                                If CheckBoxLoopingDigitos2.Checked = True Then
                                    TurboFaseB2(ExpressaoOriginalModificada, c, L, K, M, LX, KX, MX)
                                ElseIf CheckBoxLoopingDigitos3.Checked = True Then ' caso o programa 'pule' para o nível 3 em vez de parar no 2.
                                    TurboFaseB3(ExpressaoOriginalModificada, c, L, K, M, LX, KX, MX)

                                Else ' caso a rotina não precisa fazer loop, ela faz o item abaixo.
                                    LabelAndamentodasBuscas.Text = "...verificando existência de " & ExpressaoOriginalModificada.ToString

                                    ' In folder mode RTBOfile is "~", so the full expression is
                                    ' found only when RTBOfileAtivo is False.
                                    If RTBOfile.ToString.Contains(ExpressaoOriginalModificada.ToString) Or RTBOfileAtivo = False Then
                                        LabelAndamentodasBuscas.Text = "...verificando existência de " & ExpressaoOriginalModificada.ToString & "... existe."

                                        ' K is passed on so the "$" of the substitute gets the
                                        ' same number. The return value is ignored.
                                        RodaNovaExpressaoOriginal(ExpressaoOriginalModificada, c, L, K, M)

                                    Else
                                        LabelAndamentodasBuscas.Text = "...verificando existência de " & ExpressaoOriginalModificada.ToString & "... não existe."
                                    End If
                                    LabelAndamentodasBuscas.Text = "..."
                                End If
                            End If
                        End If
                    Next K
                Next
            Else
                ' A fixed width of 1 limits the range to at most 9, because wider numbers would
                ' not fit one digit. Other widths use Fim as written, and numbers longer than the
                ' width are not cut.
                If KX = 1 Then
                    Fim1 = Math.Min(9, CInt(TextBoxLoopFim1.Text))
                Else
                    Fim1 = CInt(TextBoxLoopFim1.Text)
                End If
                ' With Inicio 3, Fim 12 and width 2, K runs "03" to "12". If Inicio is greater
                ' than Fim, nothing runs.
                For K = CInt(TextBoxLoopInicio1.Text) To Fim1
                    Application.DoEvents()
                    If interrompe Then
                        Exit For
                    End If
                    If ExpressaoOriginal.ToString.Contains("$") Then
                        ExpressaoOriginalModificada = Replace(ExpressaoOriginal, "$", K.ToString.PadLeft(KX, "0"))
                        If RTBOfile.Contains(K.ToString.PadLeft(KX, "0")) Or RTBOfileAtivo = False Then ' Caso seja satisfatório para o item "SIM ao texto de procura"
                            If CheckBoxLoopingDigitos2.Checked = True Then
                                TurboFaseB2(ExpressaoOriginalModificada, c, L, K, M, LX, KX, MX)
                            ElseIf CheckBoxLoopingDigitos3.Checked = True Then ' caso o programa 'pule' para o nível 3 em vez de parar no 2.
                                TurboFaseB3(ExpressaoOriginalModificada, c, L, K, M, LX, KX, MX)

                            Else ' caso a rotina não precisa fazer loop, ela faz o item abaixo.
                                LabelAndamentodasBuscas.Text = "...verificando existência de " & ExpressaoOriginalModificada.ToString


                                ' Same check as in the width loop: the filled expression must be
                                ' in RTBOfile, or the stored list must be inactive.
                                If RTBOfile.ToString.Contains(ExpressaoOriginalModificada.ToString) Or RTBOfileAtivo = False Then
                                    LabelAndamentodasBuscas.Text = "...verificando existência de " & ExpressaoOriginalModificada.ToString & "... existe."

                                    RodaNovaExpressaoOriginal(ExpressaoOriginalModificada, c, L, K, M)

                                Else
                                    LabelAndamentodasBuscas.Text = "...verificando existência de " & ExpressaoOriginalModificada.ToString & "... não existe."
                                End If
                                LabelAndamentodasBuscas.Text = "..."
                            End If
                        End If
                    End If
                Next K
            End If

            ' This runs only when no exception occurred; after an error the phase label keeps "2".
            LabelFase.Text = ""

        Catch ex2 As Exception
            ' Non-numeric text in any loop box makes CInt throw, which ends the whole phase here
            ' with an "ErroF2" entry.
            RichTextBoxErros.Text = RichTextBoxErros.Text & "ErroF2: " & ex2.Message & vbCrLf & ex2.StackTrace & vbCrLf

        End Try

    End Sub

End Class
