Imports System.Drawing

''' <summary>
''' Each test opens the window on a fresh folder, fills first-tab fields, clicks Inicia and compares
''' the ordinal listing, where digits and uppercase sort before lowercase. Several tests call Inicia
''' again on the same window, so later expectations start from the names the earlier run left.
''' </summary>
Public Class RenomeiaTestes

    <Fact>
    Public Sub DeParaSoNaExtensao()
        Dim Pasta = PastaNova("a_1.txt", "b_2.txt", "c_3.jpg")
        Using Janela = Abre(Pasta)
            ' Only .txt files are touched, so c_3.jpg keeps its underscore.
            Janela.TextBoxExtensao.Text = ".txt"
            Janela.TextBoxExpressaoOriginal.Text = "_"
            Janela.TextBoxExpressaoSubstituta.Text = "-"
            Inicia(Janela)
            Assert.Equal("a-1.txt b-2.txt c_3.jpg", Arquivos(Pasta))
            Assert.Equal("", Janela.RichTextBoxErros.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TenhaNaoTenhaInicioEInserir()
        Dim Pasta = PastaNova("qa_1.txt", "ya_2.txt", "a_q.txt")
        Using Janela = Abre(Pasta)
            Janela.RadioButtonContemTextoSim.Checked = True
            ' The filter is an uppercase Q while the names are lowercase, and the expectation
            ' still renames qa_1 and a_q but not ya_2, so the match must ignore case.
            Janela.TextBoxContenhaTexto.Text = "Q"
            Janela.TextBoxExpressaoOriginal.Text = "a_"
            Janela.TextBoxExpressaoSubstituta.Text = "a-"
            Inicia(Janela)
            Assert.Equal("a-q.txt qa-1.txt ya_2.txt", Arquivos(Pasta))

            ' The filter flips to must-not-contain "a-", which after the first run leaves only
            ' ya_2.txt eligible.
            Janela.RadioButtonContemTextoNao.Checked = True
            Janela.TextBoxContenhaTexto.Text = "a-"
            Janela.CheckBoxExpInSimNao.Checked = False 'somente no início
            Janela.RadioButtonInserirInicioSim.Checked = True
            Janela.TextBoxInserirNoInicio.Text = "n-"
            Janela.TextBoxExpressaoOriginal.Text = "y"
            Janela.TextBoxExpressaoSubstituta.Text = "z"
            Inicia(Janela)
            ' The leading y becomes z and n- is prefixed, so ya_2.txt becomes n-za_2.txt.
            Assert.Equal("a-q.txt n-za_2.txt qa-1.txt", Arquivos(Pasta))
        End Using
    End Sub

    <Fact>
    Public Sub LoopComLarguraFixaEDinamica()
        Dim Pasta = PastaNova("f5.txt", "f12.txt", "f007.txt")
        Using Janela = Abre(Pasta)
            Janela.CheckBoxLoopingDigitos1.Checked = True
            Janela.TextBoxLoopInicio1.Text = "0"
            Janela.TextBoxLoopFim1.Text = "20"
            ' With original width 1 and substitute width 3 over 0 to 20, only f5.txt carries a
            ' one-digit number after f, so it becomes g005.txt while f12 and f007 are left.
            Janela.TextBoxLoopDigitos1Original.Text = "1"
            Janela.TextBoxLoopDigitos1Substituto.Text = "3"
            Janela.TextBoxExpressaoOriginal.Text = "f$.txt"
            Janela.TextBoxExpressaoSubstituta.Text = "g$.txt"
            Inicia(Janela)
            Assert.Equal("f007.txt f12.txt g005.txt", Arquivos(Pasta))

            Janela.CheckBoxLoopingDigitos1.Checked = True
            Janela.CheckBoxAcrescimoDinamico1.Checked = True
            ' Ticking dynamic width must reset the original-width box to 0; the run then expects
            ' f007 and f12 to match at their own widths and be padded to three digits.
            Assert.Equal("0", Janela.TextBoxLoopDigitos1Original.Text)
            Inicia(Janela)
            Assert.Equal("g005.txt g007.txt g012.txt", Arquivos(Pasta))

            'largura 1 com fim abaixo de 9: f7 fica fora
            File.WriteAllText(Path.Combine(Pasta, "f3.txt"), "")
            File.WriteAllText(Path.Combine(Pasta, "f7.txt"), "")
            Janela.CheckBoxLoopingDigitos1.Checked = True
            Janela.CheckBoxAcrescimoDinamico1.Checked = False
            Janela.TextBoxLoopFim1.Text = "5"
            Inicia(Janela)
            ' f3.txt lies inside 0 to 5 and becomes g003.txt.
            Assert.Equal("f7.txt g003.txt g005.txt g007.txt g012.txt", Arquivos(Pasta))
        End Using
    End Sub

    <Fact>
    Public Sub CoringaUsaOAlfabetoDaCaixa()
        Dim Pasta = PastaNova("a1.jpg", "71.jpg")
        Using Janela = Abre(Pasta)
            Janela.CheckBoxCaractereCoringa4.Checked = True
            Janela.TextBoxExpressaoOriginal.Text = "?1.jpg"
            Janela.TextBoxExpressaoSubstituta.Text = "?-001.jpg"
            Inicia(Janela)
            ' a1.jpg becomes a-001.jpg while 71.jpg is left, so the fourth wildcard is expected to
            ' match the letter a but not the digit 7.
            Assert.Equal("71.jpg a-001.jpg", Arquivos(Pasta))
        End Using
    End Sub

    <Fact>
    Public Sub RepeteAteZerar()
        Dim Pasta = PastaNova("a----b.txt")
        Using Janela = Abre(Pasta)
            Janela.TextBoxExpressaoOriginal.Text = "--"
            Janela.TextBoxExpressaoSubstituta.Text = "-"
            Inicia(Janela)
            ' One pass replaces each non-overlapping -- once, so a----b gives a--b; with
            ' repeat-until-zero the run keeps replacing until no -- is left, giving a-b.
            Assert.Equal("a--b.txt", Arquivos(Pasta))
            Janela.CheckBoxRepeteAteZerar.Checked = True
            Janela.TextBoxExpressaoOriginal.Text = "--"
            Janela.TextBoxExpressaoSubstituta.Text = "-"
            Inicia(Janela)
            Assert.Equal("a-b.txt", Arquivos(Pasta))
        End Using
    End Sub

    <Fact>
    Public Sub NomeOcupadoEliminaOuMoveARepetida()
        Dim Pasta = PastaNova("a_1.txt", "a-1.txt", "b_1.txt", "b-1.txt")
        Using Janela = Abre(Pasta)
            Janela.TextBoxExpressaoOriginal.Text = "a_"
            Janela.TextBoxExpressaoSubstituta.Text = "a-"
            Inicia(Janela)
            ' a_1.txt targets the occupied name a-1.txt; with elimination as the window opened,
            ' only one a-1.txt is expected to remain, and the b files do not match a_.
            Assert.Equal("a-1.txt b-1.txt b_1.txt", Arquivos(Pasta))
            Janela.CheckBoxEliminaRepetidas.Checked = False
            Janela.TextBoxExpressaoOriginal.Text = "b_"
            Janela.TextBoxExpressaoSubstituta.Text = "b-"
            Inicia(Janela)
            Assert.Equal("a-1.txt b-1.txt", Arquivos(Pasta))
            ' With elimination off, one b-1.txt stays and the other is moved into repetidos; its
            ' content, the original name written by PastaNova, shows that the moved copy is the
            ' one renamed from b_1.txt.
            Assert.Equal("b_1.txt", File.ReadAllText(Path.Combine(Pasta, "repetidos", "b-1.txt")))
        End Using
    End Sub

    <Fact>
    Public Sub ComparaImagensIguaisEDiferentes()
        Dim Pasta = PastaNova()
        Imagem(Pasta, "x_1.jpg", Color.White)
        Imagem(Pasta, "x-1.jpg", Color.White)
        Imagem(Pasta, "y_1.jpg", Color.White)
        Imagem(Pasta, "y-1.jpg", Color.Black)
        Using Janela = Abre(Pasta)
            Janela.TextBoxExtensao.Text = ".jpg"
            Janela.CheckBoxAjustaNumeracao.Checked = False
            Janela.TextBoxExpressaoOriginal.Text = "_1"
            Janela.TextBoxExpressaoSubstituta.Text = "-1"
            Inicia(Janela)
            ' x_1 and x-1 are identical white images and collapse into x-1.jpg; y_1 is white and
            ' y-1 black, so both are kept, one of them under the -0001 suffix.
            Assert.Equal("x-1.jpg y-1-0001.jpg y-1.jpg", Arquivos(Pasta))
            Assert.Equal("", Janela.RichTextBoxErros.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AjustaNumeracaoPtbrUsa()
        Dim Pasta = PastaNova()
        Imagem(Pasta, "y-003-ptbr.jpg", Color.White)
        Imagem(Pasta, "x-003-usa.jpg", Color.Black)
        Imagem(Pasta, "x-002-usa.jpg", Color.White)
        Using Janela = Abre(Pasta)
            Janela.TextBoxExtensao.Text = ".jpg"
            Janela.TextBoxExpressaoOriginal.Text = "y-"
            Janela.TextBoxExpressaoSubstituta.Text = "x-"
            Inicia(Janela)
            ' The expected x-002-ptbr.jpg takes the number of x-002-usa.jpg, the other white
            ' image, rather than the 003 of the black x-003-usa.jpg.
            Assert.Equal("x-002-ptbr.jpg x-002-usa.jpg x-003-usa.jpg", Arquivos(Pasta))
        End Using
    End Sub

    <Fact>
    Public Sub AlteraMaiusculasMinusculas()
        Dim Pasta = PastaNova("abc def.txt")
        Using Janela = Abre(Pasta)
            Janela.TextBoxExtensao.Text = ".txt"
            Janela.RadioButtonAlteraCaixaSim.Checked = True
            Janela.CheckBoxIniciaisMinusculasPraMaiusculas.Checked = True
            Inicia(Janela)
            ' Capitalising initials is expected to leave the first word as it is here; the later
            ' all-uppercase run changes the extension too.
            Assert.Equal("abc Def.txt", Arquivos(Pasta))
            Janela.RadioButtonAlteraCaixaSim.Checked = True
            Janela.CheckBoxTodasMaiusculas.Checked = True
            Inicia(Janela)
            Assert.Equal("ABC DEF.TXT", Arquivos(Pasta))
        End Using
    End Sub

    <Fact>
    Public Sub SubpastasAPartirDe()
        Dim Pasta = PastaComSubpastas("um", "dois", "tres")
        Using Janela = Abre(Pasta)
            Janela.CheckBoxSubs.Checked = True
            ' Each subfolder holds a_1.txt; only subfolders from dois onward in enumeration order
            ' are expected to be renamed.
            Janela.TextBoxApartir.Text = "dois"
            Janela.TextBoxExpressaoOriginal.Text = "_"
            Janela.TextBoxExpressaoSubstituta.Text = "-"
            Inicia(Janela)
            ' The order comes from Directory.GetDirectories rather than alphabetical sorting,
            ' since the expectation follows enumeration order.
            Dim Ordem = Directory.GetDirectories(Pasta & "/").Select(Function(p) Path.GetFileName(p)).ToList()
            For Each Sub1 In Ordem
                Dim Esperado = If(Ordem.IndexOf(Sub1) >= Ordem.IndexOf("dois"), "a-1.txt", "a_1.txt")
                Assert.Equal(Esperado, Arquivos(Path.Combine(Pasta, Sub1)))
            Next
            ' Label44 must show the root folder with a trailing separator; backslashes are turned
            ' into slashes so the comparison works with either separator.
            Assert.Equal(Pasta & "/", Janela.Label44.Text.Replace("\", "/"))

            Janela.CheckBoxMacroMinusculas.Checked = True
            Janela.TextBoxRange.Text = "x"
            Inicia(Janela)
            ' A range of "x" must log an ErroSP message and leave Label44 on the root folder.
            Assert.StartsWith("ErroSP: ", Janela.RichTextBoxErros.Text)
            Assert.Equal(Pasta & "/", Janela.Label44.Text.Replace("\", "/"))
        End Using
    End Sub

    <Fact>
    Public Sub InterrompeUmLoopLongo()
        Dim Pasta = PastaNova("a000001.txt", "a999999.txt")
        ' The Windows Forms timer ticks on the UI thread while Espera pumps messages, clicking
        ' Button2 to interrupt after about 1.5 seconds.
        Using Janela = Abre(Pasta), Relogio As New Timer With {.Interval = 1500}
            AddHandler Relogio.Tick, Sub() Janela.Button2.PerformClick()
            Janela.CheckBoxLoopingDigitos1.Checked = True
            Janela.TextBoxLoopInicio1.Text = "0"
            Janela.TextBoxLoopFim1.Text = "999999"
            Janela.TextBoxLoopDigitos1Original.Text = "6"
            Janela.TextBoxLoopDigitos1Substituto.Text = "6"
            Janela.TextBoxExpressaoOriginal.Text = "a$"
            Janela.TextBoxExpressaoSubstituta.Text = "b$"
            Relogio.Start()
            Inicia(Janela)
            Assert.False(Janela.BWMacros.IsBusy)
            ' a000001.txt is reached early in the 0 to 999999 loop, while a999999.txt would only
            ' come at its end, so the interruption leaves it unchanged and the worker idle.
            Assert.Equal("a999999.txt b000001.txt", Arquivos(Pasta))
        End Using
    End Sub

    'Interrompe é clicado uma vez, quando o rótulo passa a conter o texto
    Private Sub InterrompeQuando(Janela As Form1, Rotulo As Label, Texto As String)
        Dim Clicado As Boolean = False
        ' Every string contains the empty string, so an empty Texto fires on the label's first
        ' change.
        AddHandler Rotulo.TextChanged, Sub() If Not Clicado And Rotulo.Text.Contains(Texto) Then Clicado = True : Janela.Button2.PerformClick()
    End Sub

    Private Function LarguraDinamica(Marca As String, Caixa As Func(Of Form1, CheckBox), Dinamico As Func(Of Form1, CheckBox), Fim As Func(Of Form1, TextBox), Substituto As Func(Of Form1, TextBox)) As String
        ' The single file carries a five-digit number, so only the width-5 pass could rename it.
        Dim Pasta = PastaNova("a00001.txt")
        Using Janela = Abre(Pasta)
            Caixa(Janela).Checked = True
            Dinamico(Janela).Checked = True
            Fim(Janela).Text = "20"
            Substituto(Janela).Text = "5"
            Janela.TextBoxExpressaoOriginal.Text = "a" & Marca & "."
            Janela.TextBoxExpressaoSubstituta.Text = "b" & Marca & "."
            ' a01. is a two-digit value, so the stop fires during the width-2 pass.
            InterrompeQuando(Janela, Janela.LabelAndamentodasBuscas, "a01.")
            Inicia(Janela)
        End Using
        Return Arquivos(Pasta)
    End Function

    <Fact>
    Public Sub InterrompeValeParaAExecucaoInteira()
        'interrompido na largura 2, as larguras 3 a 5 não rodam
        Assert.Equal("a00001.txt", LarguraDinamica("$", Function(j) j.CheckBoxLoopingDigitos1, Function(j) j.CheckBoxAcrescimoDinamico1, Function(j) j.TextBoxLoopFim1, Function(j) j.TextBoxLoopDigitos1Substituto))
        ' This is the same case for the second loop, marked by # and using its own controls.
        Assert.Equal("a00001.txt", LarguraDinamica("#", Function(j) j.CheckBoxLoopingDigitos2, Function(j) j.CheckBoxAcrescimoDinamico2, Function(j) j.TextBoxLoopFim2, Function(j) j.TextBoxLoopDigitos2Substituto))

        'interrompido na primeira subpasta, a segunda não roda
        Dim Pasta = PastaComSubpastas("um", "dois")
        Using Janela = Abre(Pasta)
            Janela.CheckBoxSubs.Checked = True
            Janela.TextBoxExpressaoOriginal.Text = "_"
            Janela.TextBoxExpressaoSubstituta.Text = "-"
            ' Label44 changes as soon as the first subfolder starts, and both subfolders are
            ' expected to keep a_1.txt.
            InterrompeQuando(Janela, Janela.Label44, "")
            Inicia(Janela)
        End Using
        Assert.Equal("a_1.txt a_1.txt", Arquivos(Path.Combine(Pasta, "um")) & " " & Arquivos(Path.Combine(Pasta, "dois")))

        'repetições: interrompido no primeiro arquivo, o segundo não é renomeado
        Pasta = PastaNova("abcdeabcde.txt", "fghijfghij.txt")
        Using Janela = Abre(Pasta)
            Janela.CheckBoxEliminaRepeticoes.Checked = True
            ' Label2's first change triggers the interruption, and neither file is expected to
            ' lose its repetition.
            InterrompeQuando(Janela, Janela.Label2, "")
            Inicia(Janela)
        End Using
        Assert.Equal("abcdeabcde.txt fghijfghij.txt", Arquivos(Pasta))
    End Sub

    <Fact>
    Public Sub RepetidaComNomeJaEmRepetidosGanhaSufixo()
        Dim Pasta = PastaNova()
        Directory.CreateDirectory(Path.Combine(Pasta, "repetidos"))
        For Each Nome In {"p", "q"}
            ' repetidos already holds p-1.jpg and q-1.jpg, so each displaced copy must take a
            ' suffix, expected as p-1a.jpg and q-1a.jpg.
            File.WriteAllText(Path.Combine(Pasta, "repetidos", Nome & "-1.jpg"), "velha")
            Imagem(Pasta, Nome & "-1.jpg", Color.White)
        Next
        Using Maior As New Bitmap(120, 80) 'mais pixels que p-1.jpg
            Using Pincel = Graphics.FromImage(Maior)
                Pincel.Clear(Color.White)
            End Using
            Maior.Save(Path.Combine(Pasta, "p_1.jpg"), Imaging.ImageFormat.Jpeg)
        End Using
        'os mesmos pixels de q-1.jpg, com mais bytes
        File.WriteAllBytes(Path.Combine(Pasta, "q_1.jpg"), File.ReadAllBytes(Path.Combine(Pasta, "q-1.jpg")).Concat(New Byte(99) {}).ToArray())
        Using Janela = Abre(Pasta)
            Janela.TextBoxExtensao.Text = ".jpg"
            Janela.CheckBoxAjustaNumeracao.Checked = False
            Janela.CheckBoxEliminaRepetidas.Checked = False
            Janela.TextBoxExpressaoOriginal.Text = "_1"
            Janela.TextBoxExpressaoSubstituta.Text = "-1"
            Inicia(Janela)
            Assert.Equal("", Janela.RichTextBoxErros.Text)
        End Using
        Assert.Equal("p-1.jpg q-1.jpg", Arquivos(Pasta))
        Assert.Equal("p-1.jpg p-1a.jpg q-1.jpg q-1a.jpg", Arquivos(Path.Combine(Pasta, "repetidos")))
        ' The 120-pixel-wide image must end as p-1.jpg in the folder, so the larger picture is the
        ' one kept in place.
        Assert.Equal(120, Image.FromFile(Path.Combine(Pasta, "p-1.jpg")).Width)
    End Sub

    <Fact>
    Public Sub LimpaCorMostraESair()
        Using Janela = Abre(PastaNova())
            Janela.TextBoxExpressaoOriginal.Text = "de"
            Janela.TextBoxExpressaoSubstituta.Text = "para"
            Janela.LabelTotalRenomeado.Text = "7"
            ' Limpa must clear both expression boxes and reset the renamed counter to 0.
            Janela.ButtonLimpaAba1.PerformClick()
            Assert.Equal("", Janela.TextBoxExpressaoOriginal.Text & Janela.TextBoxExpressaoSubstituta.Text)
            Assert.Equal("0", Janela.LabelTotalRenomeado.Text)

            Janela.CheckBoxCaractereCoringa3.Checked = True
            Janela.CheckBoxLoopingDigitos2.Checked = False
            ' Button7 is expected to colour checked boxes Chartreuse and unchecked ones
            ' DodgerBlue, and to set GroupBox7 to Chartreuse.
            Janela.Button7.PerformClick()
            Assert.Equal(Color.Chartreuse, Janela.CheckBoxCaractereCoringa3.ForeColor)
            Assert.Equal(Color.DodgerBlue, Janela.CheckBoxLoopingDigitos2.ForeColor)
            Assert.Equal(Color.Chartreuse, Janela.GroupBox7.ForeColor)

            Janela.CheckBoxMostra.Checked = False
            ' Unchecking Mostra narrows the window to 874 pixels, and checking it widens it to
            ' 1128.
            Assert.Equal(874, Janela.Width)
            Janela.CheckBoxMostra.Checked = True
            Assert.Equal(1128, Janela.Width)

            Janela.ButtonSaiAba1.PerformClick()
            ' ButtonSaiAba1 must close and dispose the window.
            Assert.True(Janela.IsDisposed)
        End Using
    End Sub

End Class
