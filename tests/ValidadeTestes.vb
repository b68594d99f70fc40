''' <summary>
''' Tests the validity check of the window opened by Abre: with the executable copied into a fresh
''' folder, the deadline is shown and the pages are enabled; without it, the pages stay disabled and
''' an empty serial is rejected.
''' </summary>
Public Class ValidadeTestes

    <Fact>
    Public Sub IniciadoComOProgramaMostraAValidadeEHabilitaAsPaginas()
        Dim Pasta = PastaNova()
        Using Janela = Abre(Pasta)
            ' The expected deadline is the creation time of the executable's copy inside the test
            ' folder plus 30 days.
            Dim Limite = File.GetCreationTime(Path.Combine(Pasta, Path.GetFileName(Application.ExecutablePath))).AddDays(30)
            Assert.Contains(Format(Limite, "dd/MM/yyyy"), Janela.LabelValidade.Text)
            Assert.True(Janela.TabPage1.Enabled)
            Assert.Equal(Pasta & "\", Janela.Label44.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SemOProgramaNaPastaOPrazoVenceESerialVazioNaoHabilita()
        Using Janela = Abre(PastaNova(), ComPrograma:=False)
            ' Or combines the three flags, so this fails if any single page is enabled.
            Assert.False(Janela.TabPage1.Enabled Or Janela.TabPage2.Enabled Or Janela.TabPage3.Enabled)
            Assert.Same(Janela.TabPage7, Janela.Renomeia.SelectedTab)
            Janela.TextBoxSerial.Text = ""
            Janela.Button9.PerformClick()
            Assert.False(Janela.TabPage1.Enabled Or Janela.TabPage2.Enabled Or Janela.TabPage3.Enabled)
            Assert.Equal("Serial inválido", Janela.LabelValidade.Text)
        End Using
    End Sub

End Class
