Imports System.Drawing

''' <summary>
''' Each test ticks one preset correction on the first tab, runs it with Inicia and compares the
''' ordinal listing of the folder.
''' </summary>
Public Class PredefinidasTestes

    'marca a correção predefinida, clica Inicia e devolve os arquivos da pasta
    Private Function Roda(Caixa As Func(Of Form1, CheckBox), ParamArray Nomes() As String) As String
        Dim Pasta = PastaNova(Nomes)
        Using Janela = Abre(Pasta)
            Caixa(Janela).Checked = True
            Inicia(Janela)
            ' Roda also demands an empty error box, so a preset that renames correctly but logs an
            ' error still fails.
            Assert.Equal("", Janela.RichTextBoxErros.Text)
        End Using
        Return Arquivos(Pasta)
    End Function

    <Fact>
    Public Sub Minusculas()
        ' The upper-case extension is lowered along with the name.
        Assert.Equal("foto_a.jpg", Roda(Function(j) j.CheckBoxMacroMinusculas, "Foto_A.JPG"))
    End Sub

    <Fact>
    Public Sub TracosEspecial()
        Assert.Equal("x-001.jpg", Roda(Function(j) j.CheckBoxMudaTracosEspecial, "x-001-01.jpg"))
    End Sub

    <Fact>
    Public Sub SublinhadoParaTracoEmTodaALista()
        ' Five files are used so the expectation covers each of them, including both underscores
        ' of a_b_c.txt.
        Assert.Equal("a-1.txt a-b-c.txt b-2.txt c-3.txt d-4.txt", Roda(Function(j) j.CheckBoxMudaTracosInverso, "a_b_c.txt", "a_1.txt", "b_2.txt", "c_3.txt", "d_4.txt"))
    End Sub

    <Fact>
    Public Sub LetraNumero()
        ' A letter followed directly by a number gets a dash and the number padded to three
        ' digits: a1 becomes a-001.
        Assert.Equal("a-001.jpg", Roda(Function(j) j.CheckBoxLetraNumero, "a1.jpg"))
    End Sub

    <Fact>
    Public Sub ConverteNumeros()
        Assert.Equal("x-001.jpg", Roda(Function(j) j.CheckBoxConverteNumeros2, "x-1.jpg"))
    End Sub

    <Fact>
    Public Sub RepeticoesComOutrasExtensoesNaPasta()
        ' Only .txt is selected, so z.doc must survive while abcdeabcde.txt loses its repeated
        ' half.
        Dim Pasta = PastaNova("abcdeabcde.txt", "z.doc")
        Using Janela = Abre(Pasta)
            Janela.TextBoxExtensao.Text = ".txt"
            Janela.CheckBoxEliminaRepeticoes.Checked = True
            Inicia(Janela)
        End Using
        Assert.Equal("abcde.txt z.doc", Arquivos(Pasta))
    End Sub

    <Fact>
    Public Sub LimpezaDeDownloads()
        ' The exact output is not pinned; only lowercase, no %20 and no underscore are required.
        Dim Nome = Roda(Function(j) j.CheckBoxLimpezaDownloads, "Minha%20Foto_01.JPG")
        Assert.Equal(Nome.ToLower, Nome)
        Assert.DoesNotContain("%20", Nome)
        Assert.DoesNotContain("_", Nome)
    End Sub

    <Fact>
    Public Sub ListaSalvaAbreERemoveOsTextos()
        Dim Pasta = PastaNova("foto-lixo.txt", "casa-velha.txt", "nada.txt", "x-z")
        Dim Lista As String = "-aaa" & vbLf & "-bbb" & vbLf & "-ccc" & vbLf & "-ddd" & vbLf & "-eee" & vbLf & "-lixo" & vbLf & "-velha" & vbLf & "-z"
        Using Janela = Abre(Pasta)
            Janela.Renomeia.SelectedTab = Janela.TabPage5
            Janela.RichTextBoxLista.Text = Lista
            ' Button6 saves the list, the box is then cleared, and Button4 must reload the same
            ' text; the saved file also shows up in the folder as _lista.txt.
            Janela.Button6.PerformClick()
            Janela.RichTextBoxLista.Text = ""
            Janela.Button4.PerformClick()
            Assert.Equal(Lista, Janela.RichTextBoxLista.Text)
            Janela.Renomeia.SelectedTab = Janela.TabPage1
            Janela.CheckBoxLista.Checked = True
            Inicia(Janela)
            Assert.Equal("", Janela.RichTextBoxErros.Text)
            Assert.True(Janela.ButtonIniciaAba1.Enabled)
        End Using
        ' _lista.txt sorts first because the underscore precedes lowercase letters in ordinal
        ' order; each name loses the listed text it contains, and the extensionless x-z becomes x.
        Assert.Equal("_lista.txt casa.txt foto.txt nada.txt x", Arquivos(Pasta))
    End Sub

    <Fact>
    Public Sub EliminaDimensoesAbaixoDe()
        Dim Pasta = PastaNova()
        For Each Tamanho In {New Size(100, 80), New Size(400, 400)}
            Using Figura As New Bitmap(Tamanho.Width, Tamanho.Height)
                Figura.Save(Path.Combine(Pasta, Tamanho.Width & ".jpg"), Imaging.ImageFormat.Jpeg)
            End Using
        Next
        Using Janela = Abre(Pasta)
            Janela.CheckBoxEliminaPequenos.Checked = True
            Inicia(Janela)
            ' The removed counter must read 1, with the 100x80 image as the one deleted.
            Assert.Equal("1", Janela.LabelTotalRemovido.Text)
        End Using
        Assert.Equal("400.jpg", Arquivos(Pasta))
    End Sub

End Class
