Imports System.Threading

'Abre o programa como o usuário: uma pasta nova com os arquivos e uma cópia do programa.
Module Programa

    Function PastaNova(ParamArray Arquivos() As String) As String
        Dim Pasta As String = Path.Combine(Path.GetTempPath(), "renomeia-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Pasta)
        For Each Arquivo In Arquivos
            File.WriteAllText(Path.Combine(Pasta, Arquivo), Arquivo)
        Next
        Return Pasta
    End Function

    'uma pasta nova com as subpastas dadas, cada uma com um a_1.txt
    Function PastaComSubpastas(ParamArray Subpastas() As String) As String
        Dim Pasta = PastaNova()
        For Each Sub1 In Subpastas
            Directory.CreateDirectory(Path.Combine(Pasta, Sub1))
            File.WriteAllText(Path.Combine(Pasta, Sub1, "a_1.txt"), "")
        Next
        Return Pasta
    End Function

    'A validade conta a partir do arquivo do executável em curso na pasta atual; no teste o
    'executável em curso é o do test host, por isso a cópia do programa leva esse nome.
    Function Abre(Pasta As String, Optional ComPrograma As Boolean = True) As Form1
        If ComPrograma Then File.Copy(GetType(Form1).Assembly.Location, Path.Combine(Pasta, Path.GetFileName(Application.ExecutablePath)))
        Directory.SetCurrentDirectory(Pasta)
        Dim Janela As New Form1
        Janela.Show()
        Application.DoEvents()
        Return Janela
    End Function

    Sub Espera(Janela As Form1)
        Dim Limite As Date = Now.AddMinutes(3)
        Do
            Application.DoEvents()
            Thread.Sleep(10)
        Loop While Now < Limite And (Janela.BWStart.IsBusy Or Janela.BWMacros.IsBusy Or Janela.BWC4names.IsBusy Or Janela.BWCorrigeRepeticoes.IsBusy Or
            Janela.BWEliminaDimensoes.IsBusy Or Janela.BWNomeiaeNumera.IsBusy Or Janela.BWRenomeiaFilmes.IsBusy Or Janela.BackgroundWorkerAntesDepois.IsBusy)
        Application.DoEvents()
    End Sub

    Sub Inicia(Janela As Form1)
        Janela.ButtonIniciaAba1.PerformClick()
        Espera(Janela)
    End Sub

    Sub Imagem(Pasta As String, Nome As String, Cor As Drawing.Color)
        Using Figura As New Drawing.Bitmap(60, 40)
            Using Pincel = Drawing.Graphics.FromImage(Figura)
                Pincel.Clear(Cor)
            End Using
            Figura.Save(Path.Combine(Pasta, Nome), Drawing.Imaging.ImageFormat.Jpeg)
        End Using
    End Sub

    Function Arquivos(Pasta As String) As String
        Dim Nomes = Directory.GetFiles(Pasta).Select(Function(p) Path.GetFileName(p)).Where(Function(n) Not n.EndsWith(".exe")).OrderBy(Function(n) n, StringComparer.Ordinal)
        Return String.Join(" ", Nomes)
    End Function

End Module
