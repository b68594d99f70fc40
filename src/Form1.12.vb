Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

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
        For Each Prefixo As String In {"Temp1-", "Temp2-", "Temp3-"}
            Try
                For Each Temporario As FileInfo In DirDiretorio.GetFiles(Prefixo & "*.jpg")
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
                If CheckBoxTodasMinusculas.Checked Then
                    NomeNovo = NomeNovo.ToLower
                ElseIf CheckBoxTodasMaiusculas.Checked Then
                    NomeNovo = NomeNovo.ToUpper
                ElseIf CheckBoxIniciaisMinusculasPraMaiusculas.Checked Then
                    For Letra As Integer = 0 To y.Length - 1
                        NomeNovo = Replace(NomeNovo, " " & y(Letra), " " & q(Letra))
                    Next
                End If
                If NomeNovo <> Arquivo.Name Then RenomeiaTexto(Arquivo.Extension, NomeNovo, Arquivo.Name)
            Next
        Catch ex As Exception
            RichTextBoxErros.Text += "ErroMM: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
        End Try
    End Sub

    'compara como ComparaPixels2; se iguais, ArquivoRepetido recebe o nome de NovoNomeArquivo
    Function ComparaPixels3(ByVal ArquivoOriginal As String, ByVal ArquivoRepetido As String, ByVal NovoNomeArquivo As String) As Boolean
        LabelFase.Text = "7"
        Try
            Dim TempOriginal As String = DirDiretorio.FullName & "Temp1-" & Format(Now, "HH-mm-ss") & ".jpg"
            Dim TempRepetido As String = DirDiretorio.FullName & "Temp2-" & Format(Now, "HH-mm-ss") & ".jpg"
            My.Computer.FileSystem.CopyFile(ArquivoOriginal, TempOriginal, True)
            My.Computer.FileSystem.CopyFile(ArquivoRepetido, TempRepetido, True)
            LabelOriginal.Text = ArquivoOriginal
            LabelComparar.Text = ArquivoRepetido
            Using Imagem1 As Image = Image.FromFile(TempOriginal), Imagem2 As Image = Image.FromFile(TempRepetido)
                PictureBox1.Image = New Bitmap(Imagem1, New Size(W, H))
                PictureBox2.Image = New Bitmap(Imagem2, New Size(W, H))
            End Using
            Application.DoEvents()
            Diff1(ConvertToARGB(PictureBox1.Image), ConvertToARGB(PictureBox2.Image))
            If ContagemA / ContagemC < 0.05 And ContagemB / ContagemC < 0.05 Then
                My.Computer.FileSystem.RenameFile(ArquivoRepetido, Replace(NovoNomeArquivo, DirDiretorio.FullName, ""))
                Return True
            End If
        Catch ex As Exception
            RichTextBoxErros.Text &= "Erro33: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
        Finally
            PictureBox1.Image = Nothing
            PictureBox2.Image = Nothing
        End Try
        Return False
    End Function

End Class
