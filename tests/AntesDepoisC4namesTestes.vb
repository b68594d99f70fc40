''' <summary>
''' Runs the keep-before/keep-after-separator button and the C4names button on a real window over a
''' fresh temporary folder, waits for the background workers, and compares the ordinal file listing.
''' MantemNome's cases expect the chosen side of " - " to be kept, a name without the separator to
''' be left alone, and an empty separator to change nothing. Two identical white JPEGs that collide
''' as a.jpg must collapse into one file. The C4names case expects show - 3-clip.flv to become
''' show-clip- plus its File.GetCreationTime value. After outro.flv is added and TextBox8 is set to
''' "x", it expects an ErroC4 message, zero progress and outro.flv untouched.
''' </summary>
Public Class AntesDepoisC4namesTestes

    Private Function MantemNome(Separador As String, Antes As Boolean) As String
        Dim Pasta = PastaNova("Artista - Musica.mp3", "Sem separador.mp3")
        Using Janela = Abre(Pasta)
            Janela.TextBoxExtensao.Text = ".mp3"
            Janela.TextBoxAntesDepois.Text = Separador
            Janela.RadioButtonAntes.Checked = Antes
            Janela.RadioButtonDepois.Checked = Not Antes
            Janela.ButtonManterAntesDepois.PerformClick()
            Espera(Janela)
        End Using
        Return Arquivos(Pasta)
    End Function

    <Fact>
    Public Sub MantemAntesOuDepoisDoSeparador()
        Assert.Equal("Artista.mp3 Sem separador.mp3", MantemNome(" - ", True))
        Assert.Equal("Musica.mp3 Sem separador.mp3", MantemNome(" - ", False))
        Assert.Equal("Artista - Musica.mp3 Sem separador.mp3", MantemNome("", True))

        'nome já existente: as imagens são comparadas e as cópias temporárias não ficam na pasta
        Dim Pasta = PastaNova()
        Imagem(Pasta, "a.jpg", Drawing.Color.White)
        Imagem(Pasta, "a - x.jpg", Drawing.Color.White)
        Using Janela = Abre(Pasta)
            Janela.TextBoxExtensao.Text = ".jpg"
            Janela.TextBoxAntesDepois.Text = " - "
            Janela.ButtonManterAntesDepois.PerformClick()
            Espera(Janela)
        End Using
        Assert.Equal("a.jpg", Arquivos(Pasta))
    End Sub

    <Fact>
    Public Sub C4namesAcrescentaADataDeCriacao()
        Dim Pasta = PastaNova("show - 3-clip.flv")
        Dim Criado = File.GetCreationTime(Path.Combine(Pasta, "show - 3-clip.flv"))
        Using Janela = Abre(Pasta)
            Janela.Renomeia.SelectedTab = Janela.TabPage3
            Janela.ButtonC4names.Visible = True 'o designer deixa o botão oculto
            Janela.ButtonC4names.PerformClick()
            Espera(Janela)
            File.WriteAllText(Path.Combine(Pasta, "outro.flv"), "")
            Janela.TextBox8.Text = "x"
            Janela.ButtonC4names.PerformClick()
            Espera(Janela)
            Assert.StartsWith("ErroC4: ", Janela.RichTextBoxErros.Text)
            Assert.Equal(0, Janela.ProgressBar1.Value)
        End Using
        Assert.Equal("outro.flv show-clip-" & Format(Criado, "yyyy-MM-dd_HH\hmm\mss\s") & ".flv", Arquivos(Pasta))
    End Sub

End Class
