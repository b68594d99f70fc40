' Holds the form's shared state and the start logic for its background processing. Fields set when
' the form is built (working directory, the executable's creation date plus 30 days, character
' sets, counters, flags) are shared with the form's other members. The start button resets the
' result labels, copies the extension filter, clears the stop flag and starts BWStart. BWStart's
' background work only launches BWMacros, so the actual processing runs on that second worker.
Imports System.IO
Imports System.Threading ' Importação da classe Thread

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Dim TempoLimite As Integer = 0  'Atribuição do int.
    Dim fileName = Path.GetFileNameWithoutExtension(Application.ExecutablePath)
    ''' <summary>
    ''' The name has no folder, so the lookup resolves against the current working directory, which
    ''' need not be the executable's folder.
    ''' </summary>
    Dim fileCreatedDate As DateTime = File.GetCreationTime(fileName.ToString & ".exe")
    ''' <summary>
    ''' Thirty whole days after creation, keeping the time of day: a file created at noon gives a
    ''' limit at noon thirty days later.
    ''' </summary>
    Dim Datalimite As DateTime = fileCreatedDate.AddDays(30)

    ''' <summary>
    ''' Both are captured once when the form is built, so a later change of the current directory
    ''' does not update them.
    ''' </summary>
    Dim DirDiretorio As New System.IO.DirectoryInfo(My.Computer.FileSystem.CurrentDirectory & "\")
    Dim DirDiretorioSubsRaiz As New System.IO.DirectoryInfo(My.Computer.FileSystem.CurrentDirectory & "\")

    Dim DiretorioAtual As String = " "  'Atribuição da string.

    Dim TotalRenomeado As Integer = 0
    Dim TotalMovido As Integer = 0

    Dim Minusculas As String = "abcdefghijklmnopqrstuvwxyz"
    Dim Acentuadas As String = "áãâàéêíóõôúç"

    Dim Letras As String = "abcdefghijklmnopqrstuvwxyzABCDEFGHIJKLMNOPQRSTUVWXYZ"
    Dim Maiusculas As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
    Dim MinusculasEAlgarismos As String = "abcdefghijklmnopqrstuvwxyz0123456789"
    Dim Algarismos As String = "0123456789"

    Private ToolTip1 As New System.Windows.Forms.ToolTip()

    Dim TotalNaPasta As Integer = 0

    Dim W As Integer = 459
    Dim H As Integer = 700

    Dim ArquivosDeletar As String = " "

    Dim ContagemA As Integer = 0
    Dim ContagemB As Integer = 0
    Dim ContagemC As Integer = 0

    Dim NovoNome As String = "SemOFILE"
    Dim interrompe As Boolean = False

    Dim RTBOfile As String = " "
    Dim TotalRemovido As Integer = 0
    Dim NumeroFiles As Integer = 0
    Dim Extensao As String = " "
    Dim RTBOfileAtivo As Boolean = True

    Public Sub New()
        ' Stored before the designer controls are created; it is the form's own auto-implemented
        ' flag, and assigning it does not configure any worker by itself.
        WorkerSupportsCancellation = True
        InitializeComponent()
    End Sub

    Public Property WorkerSupportsCancellation As Boolean

    ''' <summary>
    ''' Sends the colour value as the message's first parameter to the bar's window handle; the sub
    ''' keeps no state.
    ''' </summary>
    Private Shared Sub ChangeProgBarColor(ProgressBar_Name As ProgressBar, ProgressBar_Color As ProgressBarColor)
        ' #### This allows the changing of a progress bars color ####
        ' Need to run below command before ProgressBar color will change
        Call SendMessage(ProgressBar_Name.Handle, 1040, ProgressBar_Color, 0)
    End Sub

    '###########BWStart.DoWork#############
    Private Sub ButtonIniciaAba1_Click(sender As Object, e As System.EventArgs) Handles ButtonIniciaAba1.Click


        LabelContagem.Text = "0 / 0"
        LabelTotalMovidoParaRepetidos.Text = 0
        LabelTotalRenomeado.Text = 0
        LabelAndamentodasBuscas.Text = "..."
        Extensao = TextBoxExtensao.Text
        interrompe = False 'um pedido de interrupção vale até o próximo início

        While True
            Try


                ' If BWStart is busy, cancellation is requested and the loop retries, so a new run
                ' starts only once the worker stops reporting busy.
                If BWStart.IsBusy <> True Then
                    ' Start the asynchronous operation.
                    BWStart.RunWorkerAsync()
                Else
                    ButtonIniciaAba1.ForeColor = Color.Black
                    ButtonIniciaAba1.BackColor = Color.Gainsboro
                    BWStart.CancelAsync()
                    Continue While
                End If
            Catch ex As Exception
                ' Any exception is logged with its stack trace and the loop then exits, so no
                ' retry follows a failure.
                RichTextBoxErros.Text += "Erro51: " & ex.Message & vbCrLf & ex.StackTrace & vbCrLf
            End Try
            Exit While
        End While
    End Sub

    '###########BWstart###############
    Private Sub BWStart_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BWStart.DoWork
        ' BWStart's own work ends right after this call, leaving BWMacros running alone.
        ' RunWorkerAsync throws if BWMacros is still busy, and that exception reaches BWStart's
        ' completion as its error.
        BWMacros.RunWorkerAsync()
    End Sub


End Class
