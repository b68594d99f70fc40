''' <summary>
''' Exercises the name-and-number tab, the movie tab and plain buttons on fresh folders. Nomeia sets
''' the prefix "Foto - ", start 1, three digits and .jpg, requires the preview "Foto - 001.jpg",
''' runs, and joins the listing, the renamed count and Label52 with " | ". Numbering follows name
''' order and skips c.png. Beside an existing Foto - 002.jpg, the files end as 001 and 003 while
''' b.jpg keeps its name and is shown in Label52. Filmes expects only the radio-chosen pattern to
''' get its year moved in front, leaving Velho (1850) and both Dup names alone. Letters in the
''' digits box log ErroNN without closing.
''' </summary>
Public Class NomeiaEFilmesTestes

    Private Function Nomeia(ParamArray Nomes() As String) As String
        Dim Pasta = PastaNova(Nomes)
        Using Janela = Abre(Pasta)
            Janela.Renomeia.SelectedTab = Janela.TabPage2
            Janela.TextBoxNomeiaRenumeraExtensao.Text = ".jpg"
            Janela.TextBoxNomeiaRenumeraNomeInicial.Text = "Foto - "
            Janela.TextBoxNomeiaRenumeraNumInicial.Text = "1"
            Janela.TextBoxNomeiaRenumeraDigitos.Text = "3"
            Janela.ButtonNomeiaRenumeraTeste.PerformClick()
            Assert.Equal("Foto - 001.jpg", Janela.Label5.Text)
            Janela.ButtonNomeiaeNumera.PerformClick()
            Espera(Janela)
            Return Arquivos(Pasta) & " | " & Janela.LabelTotalRepetidosRenomeados.Text & " | " & Janela.Label52.Text
        End Using
    End Function

    <Fact>
    Public Sub NomeiaENumeraEmOrdemDeNome()
        Assert.Equal("Foto - 001.jpg Foto - 002.jpg c.png | 2 | ...", Nomeia("b.jpg", "a.jpg", "c.png"))
    End Sub

    <Fact>
    Public Sub NomeJaExistenteFicaComoEsta()
        Assert.Equal("Foto - 001.jpg Foto - 003.jpg b.jpg | 2 | b.jpg", Nomeia("a.jpg", "Foto - 002.jpg", "b.jpg"))
    End Sub

    Private Function Filmes(Exemplo1 As Boolean) As String
        Dim Pasta = PastaNova("Filme (1999).mp4", "Outro 1999.mp4", "Velho (1850).mp4", "Dup (1980).mp4", "Dup 1980.mp4", "1980 - Dup.mp4")
        Using Janela = Abre(Pasta)
            Janela.Renomeia.SelectedTab = Janela.TabPage3
            Janela.TextBox9.Text = ".mp4"
            Janela.RadioButton3.Checked = Exemplo1
            Janela.RadioButton4.Checked = Not Exemplo1
            Janela.ButtonRenomeiaFilmes.PerformClick()
            Espera(Janela)
            Return Arquivos(Pasta) & " | " & Janela.RichTextBoxErros.Text
        End Using
    End Function

    <Fact>
    Public Sub RenomeiaFilmesPeloAno()
        Assert.Equal("1980 - Dup.mp4 1999 - Filme.mp4 Dup (1980).mp4 Dup 1980.mp4 Outro 1999.mp4 Velho (1850).mp4 | ", Filmes(True))
        Assert.Equal("1980 - Dup.mp4 1999 - Outro.mp4 Dup (1980).mp4 Dup 1980.mp4 Filme (1999).mp4 Velho (1850).mp4 | ", Filmes(False))
    End Sub

    <Fact>
    Public Sub TesteComLetrasVaiParaErros()
        Using Janela = Abre(PastaNova())
            Janela.Renomeia.SelectedTab = Janela.TabPage2
            Janela.TextBoxNomeiaRenumeraDigitos.Text = "ab"
            Janela.ButtonNomeiaRenumeraTeste.PerformClick()
            Assert.StartsWith("ErroNN: ", Janela.RichTextBoxErros.Text)
            Assert.False(Janela.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub LimpaESairDasAbas()
        Using Janela = Abre(PastaNova())
            Janela.Renomeia.SelectedTab = Janela.TabPage2
            Janela.TextBoxNomeiaRenumeraNomeInicial.Text = "Foto"
            Janela.Label5.Text = "Foto001.jpg"
            Janela.Button5.PerformClick()
            Assert.Equal("", Janela.TextBoxNomeiaRenumeraNomeInicial.Text)
            Assert.Equal("...", Janela.Label5.Text)
            Janela.Renomeia.SelectedTab = Janela.TabPage3
            Janela.Button8.PerformClick()
            Assert.True(Janela.IsDisposed)
        End Using
    End Sub

End Class
