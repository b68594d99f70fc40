Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.TextBoxExtensao = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBoxExpressaoOriginal = New System.Windows.Forms.TextBox
        Me.ButtonIniciaAba1 = New System.Windows.Forms.Button
        Me.TextBoxExpressaoSubstituta = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.ButtonLimpaAba1 = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.ButtonManterAntesDepois = New System.Windows.Forms.Button
        Me.Label54 = New System.Windows.Forms.Label
        Me.TextBoxAntesDepois = New System.Windows.Forms.TextBox
        Me.RadioButtonAntes = New System.Windows.Forms.RadioButton
        Me.RadioButtonDepois = New System.Windows.Forms.RadioButton
        Me.CheckBoxAjustaNumeracao = New System.Windows.Forms.CheckBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.CheckBoxSubs = New System.Windows.Forms.CheckBox
        Me.CheckBoxEliminaRepetidas = New System.Windows.Forms.CheckBox
        Me.Label62 = New System.Windows.Forms.Label
        Me.CheckBoxRepeteAteZerar = New System.Windows.Forms.CheckBox
        Me.TextBoxDimensao2 = New System.Windows.Forms.TextBox
        Me.CheckBoxComparaImagens = New System.Windows.Forms.CheckBox
        Me.TextBoxDimensao1 = New System.Windows.Forms.TextBox
        Me.CheckBoxExpInSimNao = New System.Windows.Forms.CheckBox
        Me.CheckBoxEliminaPequenos = New System.Windows.Forms.CheckBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.LabelFase = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.GroupBoxMacros = New System.Windows.Forms.GroupBox
        Me.Labell20 = New System.Windows.Forms.Label
        Me.LabelL12 = New System.Windows.Forms.Label
        Me.CheckBoxLista = New System.Windows.Forms.CheckBox
        Me.Labell11 = New System.Windows.Forms.Label
        Me.TextBoxRange = New System.Windows.Forms.TextBox
        Me.LabelL10 = New System.Windows.Forms.Label
        Me.LabelL9 = New System.Windows.Forms.Label
        Me.LabelL1 = New System.Windows.Forms.Label
        Me.LabelL6 = New System.Windows.Forms.Label
        Me.LabelL7 = New System.Windows.Forms.Label
        Me.CheckBoxConverteNumeros2 = New System.Windows.Forms.CheckBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.LabelL5 = New System.Windows.Forms.Label
        Me.LabelL4 = New System.Windows.Forms.Label
        Me.LabelL3 = New System.Windows.Forms.Label
        Me.LabelL2 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.CheckBoxLetraNumero = New System.Windows.Forms.CheckBox
        Me.CheckBoxMudaTracosInverso = New System.Windows.Forms.CheckBox
        Me.CheckBoxLimpezaDownloads = New System.Windows.Forms.CheckBox
        Me.CheckBoxMacroMinusculas = New System.Windows.Forms.CheckBox
        Me.CheckBoxMudaTracosEspecial = New System.Windows.Forms.CheckBox
        Me.CheckBoxEliminaRepeticoes = New System.Windows.Forms.CheckBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.CheckBoxMostra = New System.Windows.Forms.CheckBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.Button7 = New System.Windows.Forms.Button
        Me.CheckBoxCaractereCoringa4 = New System.Windows.Forms.CheckBox
        Me.CheckBoxAcrescimoDinamico3 = New System.Windows.Forms.CheckBox
        Me.CheckBoxLoopingDigitos3 = New System.Windows.Forms.CheckBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.TextBoxLoopDigitos3Substituto = New System.Windows.Forms.TextBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.TextBoxLoopDigitos3Original = New System.Windows.Forms.TextBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.TextBoxLoopFim3 = New System.Windows.Forms.TextBox
        Me.TextBoxLoopInicio3 = New System.Windows.Forms.TextBox
        Me.CheckBoxCaractereCoringa3 = New System.Windows.Forms.CheckBox
        Me.CheckBoxCaractereCoringa2 = New System.Windows.Forms.CheckBox
        Me.CheckBoxAcrescimoDinamico2 = New System.Windows.Forms.CheckBox
        Me.CheckBoxAcrescimoDinamico1 = New System.Windows.Forms.CheckBox
        Me.CheckBoxCaractereCoringa1 = New System.Windows.Forms.CheckBox
        Me.CheckBoxLoopingDigitos1 = New System.Windows.Forms.CheckBox
        Me.CheckBoxLoopingDigitos2 = New System.Windows.Forms.CheckBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.TextBoxLoopInicio1 = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.TextBoxLoopDigitos2Substituto = New System.Windows.Forms.TextBox
        Me.TextBoxLoopFim1 = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.TextBoxLoopDigitos1Original = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.TextBoxLoopDigitos2Original = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.TextBoxLoopFim2 = New System.Windows.Forms.TextBox
        Me.TextBoxLoopDigitos1Substituto = New System.Windows.Forms.TextBox
        Me.TextBoxLoopInicio2 = New System.Windows.Forms.TextBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.CheckBoxTodasMinusculas = New System.Windows.Forms.CheckBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.CheckBoxTodasMaiusculas = New System.Windows.Forms.CheckBox
        Me.CheckBoxIniciaisMinusculasPraMaiusculas = New System.Windows.Forms.CheckBox
        Me.RadioButtonAlteraCaixaSim = New System.Windows.Forms.RadioButton
        Me.RadioButtonAlteraCaixaNao = New System.Windows.Forms.RadioButton
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.TextBoxInserirNoInicio = New System.Windows.Forms.TextBox
        Me.RadioButtonInserirInicioSim = New System.Windows.Forms.RadioButton
        Me.RadioButtonInserirInicioNao = New System.Windows.Forms.RadioButton
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.RadioButtonContemTextoNao = New System.Windows.Forms.RadioButton
        Me.TextBoxContenhaTexto = New System.Windows.Forms.TextBox
        Me.RadioButtonContemTextoSim = New System.Windows.Forms.RadioButton
        Me.Label31 = New System.Windows.Forms.Label
        Me.ButtonSaiAba1 = New System.Windows.Forms.Button
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.ButtonC4names = New System.Windows.Forms.Button
        Me.LabelContagem = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.BWRenomeia = New System.ComponentModel.BackgroundWorker
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Renomeia = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.TextBoxNomeiaRenumeraDigitos = New System.Windows.Forms.TextBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.LabelTotalRepetidosRenomeados = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.LabelArquivoComRepeticaoNovoNome = New System.Windows.Forms.Label
        Me.ButtonNomeiaRenumeraTeste = New System.Windows.Forms.Button
        Me.Label51 = New System.Windows.Forms.Label
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar
        Me.LabelArquivoComRepeticao = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.Label60 = New System.Windows.Forms.Label
        Me.ButtonNomeiaeNumera = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBoxNomeiaRenumeraExtensao = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBoxNomeiaRenumeraNomeInicial = New System.Windows.Forms.TextBox
        Me.TextBoxNomeiaRenumeraNumInicial = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.ProgressBar3 = New System.Windows.Forms.ProgressBar
        Me.Button8 = New System.Windows.Forms.Button
        Me.ButtonRenomeiaFilmes = New System.Windows.Forms.Button
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Label57 = New System.Windows.Forms.Label
        Me.TrackBar1 = New System.Windows.Forms.TrackBar
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.btnOK = New System.Windows.Forms.ToolStripButton
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.TextBoxComparaPixels = New System.Windows.Forms.TextBox
        Me.TextBoxDelayComparacoes = New System.Windows.Forms.TextBox
        Me.LabelContagemGeral = New System.Windows.Forms.Label
        Me.LabelOriginal = New System.Windows.Forms.Label
        Me.LabelComparar = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.TextBoxApartir = New System.Windows.Forms.TextBox
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.RichTextBoxLista = New System.Windows.Forms.RichTextBox
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.RichTextBoxErros = New System.Windows.Forms.RichTextBox
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.LabelValidade = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Button9 = New System.Windows.Forms.Button
        Me.TextBoxSerial = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Button10 = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.BWNomeiaeNumera = New System.ComponentModel.BackgroundWorker
        Me.BWRenomeiaFilmes = New System.ComponentModel.BackgroundWorker
        Me.BWC4names = New System.ComponentModel.BackgroundWorker
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.Label45 = New System.Windows.Forms.Label
        Me.LabelTotalMovidoParaRepetidos = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.LabelTotalRenomeado = New System.Windows.Forms.Label
        Me.LabelAndamentodasBuscas = New System.Windows.Forms.Label
        Me.BWMacros = New System.ComponentModel.BackgroundWorker
        Me.BWCorrigeRepeticoes = New System.ComponentModel.BackgroundWorker
        Me.LabelNomeNovo = New System.Windows.Forms.Label
        Me.LabelNomeAntigo = New System.Windows.Forms.Label
        Me.LabelTracinhos = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.LabelSemelhanca = New System.Windows.Forms.Label
        Me.BWStart = New System.ComponentModel.BackgroundWorker
        Me.BWEliminaDimensoes = New System.ComponentModel.BackgroundWorker
        Me.LabelPercentualBarra = New System.Windows.Forms.Label
        Me.LabelTotalRemovido = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.LabelPercent = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.BackgroundWorkerAntesDepois = New System.ComponentModel.BackgroundWorker
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBoxMacros.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.Renomeia.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'TextBoxExtensao
        Me.TextBoxExtensao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxExtensao.Location = New System.Drawing.Point(188, 322)
        Me.TextBoxExtensao.Name = "TextBoxExtensao"
        Me.TextBoxExtensao.Size = New System.Drawing.Size(40, 20)
        Me.TextBoxExtensao.TabIndex = 0
        Me.TextBoxExtensao.Text = ".*"
        Me.TextBoxExtensao.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label1.Location = New System.Drawing.Point(18, 323)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(161, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Extensão (exemplo: "".txt""):"
        'TextBoxExpressaoOriginal
        Me.TextBoxExpressaoOriginal.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxExpressaoOriginal.ForeColor = System.Drawing.Color.DarkGreen
        Me.TextBoxExpressaoOriginal.Location = New System.Drawing.Point(69, 347)
        Me.TextBoxExpressaoOriginal.Name = "TextBoxExpressaoOriginal"
        Me.TextBoxExpressaoOriginal.Size = New System.Drawing.Size(727, 24)
        Me.TextBoxExpressaoOriginal.TabIndex = 9
        'ButtonIniciaAba1
        Me.ButtonIniciaAba1.BackColor = System.Drawing.Color.Gainsboro
        Me.ButtonIniciaAba1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonIniciaAba1.ForeColor = System.Drawing.Color.Black
        Me.ButtonIniciaAba1.Location = New System.Drawing.Point(22, 462)
        Me.ButtonIniciaAba1.Name = "ButtonIniciaAba1"
        Me.ButtonIniciaAba1.Size = New System.Drawing.Size(75, 25)
        Me.ButtonIniciaAba1.TabIndex = 13
        Me.ButtonIniciaAba1.Text = "Inicia"
        Me.ButtonIniciaAba1.UseVisualStyleBackColor = False
        'TextBoxExpressaoSubstituta
        Me.TextBoxExpressaoSubstituta.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxExpressaoSubstituta.ForeColor = System.Drawing.Color.Maroon
        Me.TextBoxExpressaoSubstituta.Location = New System.Drawing.Point(69, 379)
        Me.TextBoxExpressaoSubstituta.Name = "TextBoxExpressaoSubstituta"
        Me.TextBoxExpressaoSubstituta.Size = New System.Drawing.Size(727, 24)
        Me.TextBoxExpressaoSubstituta.TabIndex = 10
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Chartreuse
        Me.Label7.Location = New System.Drawing.Point(19, 352)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(32, 16)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "De:"
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Chartreuse
        Me.Label8.Location = New System.Drawing.Point(19, 384)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(45, 16)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Para:"
        'ButtonLimpaAba1
        Me.ButtonLimpaAba1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLimpaAba1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonLimpaAba1.Location = New System.Drawing.Point(103, 462)
        Me.ButtonLimpaAba1.Name = "ButtonLimpaAba1"
        Me.ButtonLimpaAba1.Size = New System.Drawing.Size(75, 25)
        Me.ButtonLimpaAba1.TabIndex = 22
        Me.ButtonLimpaAba1.Text = "Limpa"
        Me.ButtonLimpaAba1.UseVisualStyleBackColor = True
        'GroupBox1
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.GroupBox8)
        Me.GroupBox1.Controls.Add(Me.CheckBoxAjustaNumeracao)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label61)
        Me.GroupBox1.Controls.Add(Me.CheckBoxSubs)
        Me.GroupBox1.Controls.Add(Me.CheckBoxEliminaRepetidas)
        Me.GroupBox1.Controls.Add(Me.Label62)
        Me.GroupBox1.Controls.Add(Me.CheckBoxRepeteAteZerar)
        Me.GroupBox1.Controls.Add(Me.TextBoxDimensao2)
        Me.GroupBox1.Controls.Add(Me.CheckBoxComparaImagens)
        Me.GroupBox1.Controls.Add(Me.TextBoxDimensao1)
        Me.GroupBox1.Controls.Add(Me.CheckBoxExpInSimNao)
        Me.GroupBox1.Controls.Add(Me.CheckBoxEliminaPequenos)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.LabelFase)
        Me.GroupBox1.Controls.Add(Me.Label42)
        Me.GroupBox1.Controls.Add(Me.GroupBoxMacros)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.CheckBoxMostra)
        Me.GroupBox1.Controls.Add(Me.Label44)
        Me.GroupBox1.Controls.Add(Me.GroupBox7)
        Me.GroupBox1.Controls.Add(Me.GroupBox6)
        Me.GroupBox1.Controls.Add(Me.GroupBox5)
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.TextBoxExpressaoSubstituta)
        Me.GroupBox1.Controls.Add(Me.TextBoxExpressaoOriginal)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.ButtonSaiAba1)
        Me.GroupBox1.Controls.Add(Me.ButtonIniciaAba1)
        Me.GroupBox1.Controls.Add(Me.ButtonLimpaAba1)
        Me.GroupBox1.Controls.Add(Me.TextBoxExtensao)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Gold
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(807, 493)
        Me.GroupBox1.TabIndex = 78
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "RENOMEIA"
        'GroupBox8
        Me.GroupBox8.Controls.Add(Me.ButtonManterAntesDepois)
        Me.GroupBox8.Controls.Add(Me.Label54)
        Me.GroupBox8.Controls.Add(Me.TextBoxAntesDepois)
        Me.GroupBox8.Controls.Add(Me.RadioButtonAntes)
        Me.GroupBox8.Controls.Add(Me.RadioButtonDepois)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.ForeColor = System.Drawing.Color.DodgerBlue
        Me.GroupBox8.Location = New System.Drawing.Point(435, 91)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(364, 44)
        Me.GroupBox8.TabIndex = 96
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = " Manter nome antes/depois do separador (OPCIONAL) "
        'ButtonManterAntesDepois
        Me.ButtonManterAntesDepois.BackColor = System.Drawing.Color.Gainsboro
        Me.ButtonManterAntesDepois.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonManterAntesDepois.ForeColor = System.Drawing.Color.Black
        Me.ButtonManterAntesDepois.Location = New System.Drawing.Point(288, 15)
        Me.ButtonManterAntesDepois.Name = "ButtonManterAntesDepois"
        Me.ButtonManterAntesDepois.Size = New System.Drawing.Size(60, 21)
        Me.ButtonManterAntesDepois.TabIndex = 146
        Me.ButtonManterAntesDepois.Text = "Inicia"
        Me.ButtonManterAntesDepois.UseVisualStyleBackColor = False
        'Label54
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(13, 23)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(0, 16)
        Me.Label54.TabIndex = 92
        'TextBoxAntesDepois
        Me.TextBoxAntesDepois.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxAntesDepois.Location = New System.Drawing.Point(155, 16)
        Me.TextBoxAntesDepois.Name = "TextBoxAntesDepois"
        Me.TextBoxAntesDepois.Size = New System.Drawing.Size(122, 20)
        Me.TextBoxAntesDepois.TabIndex = 88
        'RadioButtonAntes
        Me.RadioButtonAntes.AutoSize = True
        Me.RadioButtonAntes.Checked = True
        Me.RadioButtonAntes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonAntes.Location = New System.Drawing.Point(9, 16)
        Me.RadioButtonAntes.Name = "RadioButtonAntes"
        Me.RadioButtonAntes.Size = New System.Drawing.Size(64, 20)
        Me.RadioButtonAntes.TabIndex = 85
        Me.RadioButtonAntes.TabStop = True
        Me.RadioButtonAntes.Text = "antes"
        Me.RadioButtonAntes.UseVisualStyleBackColor = True
        'RadioButtonDepois
        Me.RadioButtonDepois.AutoSize = True
        Me.RadioButtonDepois.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDepois.Location = New System.Drawing.Point(74, 15)
        Me.RadioButtonDepois.Name = "RadioButtonDepois"
        Me.RadioButtonDepois.Size = New System.Drawing.Size(74, 20)
        Me.RadioButtonDepois.TabIndex = 86
        Me.RadioButtonDepois.Text = "depois"
        Me.RadioButtonDepois.UseVisualStyleBackColor = True
        'CheckBoxAjustaNumeracao
        Me.CheckBoxAjustaNumeracao.AutoSize = True
        Me.CheckBoxAjustaNumeracao.Checked = True
        Me.CheckBoxAjustaNumeracao.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxAjustaNumeracao.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxAjustaNumeracao.ForeColor = System.Drawing.Color.DodgerBlue
        Me.CheckBoxAjustaNumeracao.Location = New System.Drawing.Point(462, 418)
        Me.CheckBoxAjustaNumeracao.Name = "CheckBoxAjustaNumeracao"
        Me.CheckBoxAjustaNumeracao.Size = New System.Drawing.Size(194, 20)
        Me.CheckBoxAjustaNumeracao.TabIndex = 145
        Me.CheckBoxAjustaNumeracao.Text = "ajusta numeração (ptbr-usa)"
        Me.CheckBoxAjustaNumeracao.UseVisualStyleBackColor = True
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label10.Location = New System.Drawing.Point(236, 323)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(161, 16)
        Me.Label10.TabIndex = 144
        Me.Label10.Text = ".* para qualquer extensão"
        'Label61
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.Yellow
        Me.Label61.Location = New System.Drawing.Point(636, 30)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(19, 13)
        Me.Label61.TabIndex = 126
        Me.Label61.Text = "..."
        'CheckBoxSubs
        Me.CheckBoxSubs.AutoSize = True
        Me.CheckBoxSubs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxSubs.ForeColor = System.Drawing.Color.DodgerBlue
        Me.CheckBoxSubs.Location = New System.Drawing.Point(614, 440)
        Me.CheckBoxSubs.Name = "CheckBoxSubs"
        Me.CheckBoxSubs.Size = New System.Drawing.Size(153, 20)
        Me.CheckBoxSubs.TabIndex = 125
        Me.CheckBoxSubs.Text = "Aplica em subpastas"
        Me.CheckBoxSubs.UseVisualStyleBackColor = True
        'CheckBoxEliminaRepetidas
        Me.CheckBoxEliminaRepetidas.AutoSize = True
        Me.CheckBoxEliminaRepetidas.Checked = True
        Me.CheckBoxEliminaRepetidas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxEliminaRepetidas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxEliminaRepetidas.ForeColor = System.Drawing.Color.DodgerBlue
        Me.CheckBoxEliminaRepetidas.Location = New System.Drawing.Point(464, 440)
        Me.CheckBoxEliminaRepetidas.Name = "CheckBoxEliminaRepetidas"
        Me.CheckBoxEliminaRepetidas.Size = New System.Drawing.Size(131, 20)
        Me.CheckBoxEliminaRepetidas.TabIndex = 124
        Me.CheckBoxEliminaRepetidas.Text = "Elimina repetidas"
        Me.CheckBoxEliminaRepetidas.UseVisualStyleBackColor = True
        'Label62
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.Gold
        Me.Label62.Location = New System.Drawing.Point(765, 468)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(12, 13)
        Me.Label62.TabIndex = 135
        Me.Label62.Text = "x"
        'CheckBoxRepeteAteZerar
        Me.CheckBoxRepeteAteZerar.AutoSize = True
        Me.CheckBoxRepeteAteZerar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxRepeteAteZerar.ForeColor = System.Drawing.Color.DodgerBlue
        Me.CheckBoxRepeteAteZerar.Location = New System.Drawing.Point(404, 466)
        Me.CheckBoxRepeteAteZerar.Name = "CheckBoxRepeteAteZerar"
        Me.CheckBoxRepeteAteZerar.Size = New System.Drawing.Size(127, 20)
        Me.CheckBoxRepeteAteZerar.TabIndex = 123
        Me.CheckBoxRepeteAteZerar.Text = "Repete até zerar"
        Me.CheckBoxRepeteAteZerar.UseVisualStyleBackColor = True
        'TextBoxDimensao2
        Me.TextBoxDimensao2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxDimensao2.Location = New System.Drawing.Point(777, 468)
        Me.TextBoxDimensao2.Name = "TextBoxDimensao2"
        Me.TextBoxDimensao2.Size = New System.Drawing.Size(25, 17)
        Me.TextBoxDimensao2.TabIndex = 143
        Me.TextBoxDimensao2.Text = "350"
        Me.TextBoxDimensao2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'CheckBoxComparaImagens
        Me.CheckBoxComparaImagens.AutoSize = True
        Me.CheckBoxComparaImagens.Checked = True
        Me.CheckBoxComparaImagens.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxComparaImagens.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxComparaImagens.ForeColor = System.Drawing.Color.DodgerBlue
        Me.CheckBoxComparaImagens.Location = New System.Drawing.Point(21, 440)
        Me.CheckBoxComparaImagens.Name = "CheckBoxComparaImagens"
        Me.CheckBoxComparaImagens.Size = New System.Drawing.Size(198, 20)
        Me.CheckBoxComparaImagens.TabIndex = 122
        Me.CheckBoxComparaImagens.Text = "Compara imagens repetidas"
        Me.CheckBoxComparaImagens.UseVisualStyleBackColor = True
        'TextBoxDimensao1
        Me.TextBoxDimensao1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxDimensao1.Location = New System.Drawing.Point(737, 468)
        Me.TextBoxDimensao1.Name = "TextBoxDimensao1"
        Me.TextBoxDimensao1.Size = New System.Drawing.Size(25, 17)
        Me.TextBoxDimensao1.TabIndex = 142
        Me.TextBoxDimensao1.Text = "350"
        Me.TextBoxDimensao1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'CheckBoxExpInSimNao
        Me.CheckBoxExpInSimNao.AutoSize = True
        Me.CheckBoxExpInSimNao.Checked = True
        Me.CheckBoxExpInSimNao.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxExpInSimNao.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxExpInSimNao.ForeColor = System.Drawing.Color.DodgerBlue
        Me.CheckBoxExpInSimNao.Location = New System.Drawing.Point(22, 418)
        Me.CheckBoxExpInSimNao.Name = "CheckBoxExpInSimNao"
        Me.CheckBoxExpInSimNao.Size = New System.Drawing.Size(434, 20)
        Me.CheckBoxExpInSimNao.TabIndex = 99
        Me.CheckBoxExpInSimNao.Text = "no início ou meio do nome (marque) / somente no início (desmarque)"
        Me.CheckBoxExpInSimNao.UseVisualStyleBackColor = True
        'CheckBoxEliminaPequenos
        Me.CheckBoxEliminaPequenos.AutoSize = True
        Me.CheckBoxEliminaPequenos.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxEliminaPequenos.ForeColor = System.Drawing.Color.DodgerBlue
        Me.CheckBoxEliminaPequenos.Location = New System.Drawing.Point(537, 466)
        Me.CheckBoxEliminaPequenos.Name = "CheckBoxEliminaPequenos"
        Me.CheckBoxEliminaPequenos.Size = New System.Drawing.Size(206, 20)
        Me.CheckBoxEliminaPequenos.TabIndex = 142
        Me.CheckBoxEliminaPequenos.Text = "elimina dimensões abaixo de "
        Me.CheckBoxEliminaPequenos.UseVisualStyleBackColor = True
        'Button2
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Maroon
        Me.Button2.Location = New System.Drawing.Point(265, 462)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(122, 25)
        Me.Button2.TabIndex = 121
        Me.Button2.Text = "Interrompe"
        Me.Button2.UseVisualStyleBackColor = True
        'LabelFase
        Me.LabelFase.AutoSize = True
        Me.LabelFase.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFase.ForeColor = System.Drawing.Color.Chartreuse
        Me.LabelFase.Location = New System.Drawing.Point(716, 329)
        Me.LabelFase.Name = "LabelFase"
        Me.LabelFase.Size = New System.Drawing.Size(14, 9)
        Me.LabelFase.TabIndex = 113
        Me.LabelFase.Text = "..."
        'Label42
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Yellow
        Me.Label42.Location = New System.Drawing.Point(772, 323)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(17, 16)
        Me.Label42.TabIndex = 118
        Me.Label42.Text = ",,,"
        'GroupBoxMacros
        Me.GroupBoxMacros.Controls.Add(Me.Labell20)
        Me.GroupBoxMacros.Controls.Add(Me.LabelL12)
        Me.GroupBoxMacros.Controls.Add(Me.CheckBoxLista)
        Me.GroupBoxMacros.Controls.Add(Me.Labell11)
        Me.GroupBoxMacros.Controls.Add(Me.TextBoxRange)
        Me.GroupBoxMacros.Controls.Add(Me.LabelL10)
        Me.GroupBoxMacros.Controls.Add(Me.LabelL9)
        Me.GroupBoxMacros.Controls.Add(Me.LabelL1)
        Me.GroupBoxMacros.Controls.Add(Me.LabelL6)
        Me.GroupBoxMacros.Controls.Add(Me.LabelL7)
        Me.GroupBoxMacros.Controls.Add(Me.CheckBoxConverteNumeros2)
        Me.GroupBoxMacros.Controls.Add(Me.Label69)
        Me.GroupBoxMacros.Controls.Add(Me.LabelL5)
        Me.GroupBoxMacros.Controls.Add(Me.LabelL4)
        Me.GroupBoxMacros.Controls.Add(Me.LabelL3)
        Me.GroupBoxMacros.Controls.Add(Me.LabelL2)
        Me.GroupBoxMacros.Controls.Add(Me.Label48)
        Me.GroupBoxMacros.Controls.Add(Me.CheckBoxLetraNumero)
        Me.GroupBoxMacros.Controls.Add(Me.CheckBoxMudaTracosInverso)
        Me.GroupBoxMacros.Controls.Add(Me.CheckBoxLimpezaDownloads)
        Me.GroupBoxMacros.Controls.Add(Me.CheckBoxMacroMinusculas)
        Me.GroupBoxMacros.Controls.Add(Me.CheckBoxMudaTracosEspecial)
        Me.GroupBoxMacros.Controls.Add(Me.CheckBoxEliminaRepeticoes)
        Me.GroupBoxMacros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxMacros.ForeColor = System.Drawing.Color.DodgerBlue
        Me.GroupBoxMacros.Location = New System.Drawing.Point(13, 264)
        Me.GroupBoxMacros.Name = "GroupBoxMacros"
        Me.GroupBoxMacros.Size = New System.Drawing.Size(785, 56)
        Me.GroupBoxMacros.TabIndex = 120
        Me.GroupBoxMacros.TabStop = False
        Me.GroupBoxMacros.Text = " Correções predefinidas  "
        'Labell20
        Me.Labell20.AutoSize = True
        Me.Labell20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labell20.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Labell20.Location = New System.Drawing.Point(236, 36)
        Me.Labell20.Name = "Labell20"
        Me.Labell20.Size = New System.Drawing.Size(28, 13)
        Me.Labell20.TabIndex = 143
        Me.Labell20.Text = "files,"
        'LabelL12
        Me.LabelL12.AutoSize = True
        Me.LabelL12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelL12.ForeColor = System.Drawing.Color.DodgerBlue
        Me.LabelL12.Location = New System.Drawing.Point(590, 36)
        Me.LabelL12.Name = "LabelL12"
        Me.LabelL12.Size = New System.Drawing.Size(76, 13)
        Me.LabelL12.TabIndex = 142
        Me.LabelL12.Text = "0-000>00-000,"
        'CheckBoxLista
        Me.CheckBoxLista.AutoSize = True
        Me.CheckBoxLista.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxLista.ForeColor = System.Drawing.Color.DodgerBlue
        Me.CheckBoxLista.Location = New System.Drawing.Point(464, 16)
        Me.CheckBoxLista.Name = "CheckBoxLista"
        Me.CheckBoxLista.Size = New System.Drawing.Size(44, 17)
        Me.CheckBoxLista.TabIndex = 141
        Me.CheckBoxLista.Text = "lista"
        Me.CheckBoxLista.UseVisualStyleBackColor = True
        'Labell11
        Me.Labell11.AutoSize = True
        Me.Labell11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labell11.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Labell11.Location = New System.Drawing.Point(516, 36)
        Me.Labell11.Name = "Labell11"
        Me.Labell11.Size = New System.Drawing.Size(78, 13)
        Me.Labell11.TabIndex = 140
        Me.Labell11.Text = "-$-#.jpg>-$.jpg,"
        'TextBoxRange
        Me.TextBoxRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxRange.Location = New System.Drawing.Point(491, 34)
        Me.TextBoxRange.Name = "TextBoxRange"
        Me.TextBoxRange.Size = New System.Drawing.Size(25, 17)
        Me.TextBoxRange.TabIndex = 134
        Me.TextBoxRange.Text = "100"
        Me.TextBoxRange.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'LabelL10
        Me.LabelL10.AutoSize = True
        Me.LabelL10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelL10.ForeColor = System.Drawing.Color.DodgerBlue
        Me.LabelL10.Location = New System.Drawing.Point(683, 36)
        Me.LabelL10.Name = "LabelL10"
        Me.LabelL10.Size = New System.Drawing.Size(91, 13)
        Me.LabelL10.TabIndex = 139
        Me.LabelL10.Text = "elimina repetições"
        'LabelL9
        Me.LabelL9.AutoSize = True
        Me.LabelL9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelL9.ForeColor = System.Drawing.Color.DodgerBlue
        Me.LabelL9.Location = New System.Drawing.Point(144, 36)
        Me.LabelL9.Name = "LabelL9"
        Me.LabelL9.Size = New System.Drawing.Size(96, 13)
        Me.LabelL9.TabIndex = 138
        Me.LabelL9.Text = "x30.jpg>x2400.jpg,"
        'LabelL1
        Me.LabelL1.AutoSize = True
        Me.LabelL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelL1.ForeColor = System.Drawing.Color.DodgerBlue
        Me.LabelL1.Location = New System.Drawing.Point(263, 37)
        Me.LabelL1.Name = "LabelL1"
        Me.LabelL1.Size = New System.Drawing.Size(26, 13)
        Me.LabelL1.TabIndex = 137
        Me.LabelL1.Text = "A-a,"
        'LabelL6
        Me.LabelL6.AutoSize = True
        Me.LabelL6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelL6.ForeColor = System.Drawing.Color.DodgerBlue
        Me.LabelL6.Location = New System.Drawing.Point(465, 36)
        Me.LabelL6.Name = "LabelL6"
        Me.LabelL6.Size = New System.Drawing.Size(29, 13)
        Me.LabelL6.TabIndex = 136
        Me.LabelL6.Text = "-$-#-"
        'LabelL7
        Me.LabelL7.AutoSize = True
        Me.LabelL7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelL7.ForeColor = System.Drawing.Color.DodgerBlue
        Me.LabelL7.Location = New System.Drawing.Point(663, 36)
        Me.LabelL7.Name = "LabelL7"
        Me.LabelL7.Size = New System.Drawing.Size(25, 13)
        Me.LabelL7.TabIndex = 135
        Me.LabelL7.Text = "lixo,"
        'CheckBoxConverteNumeros2
        Me.CheckBoxConverteNumeros2.AutoSize = True
        Me.CheckBoxConverteNumeros2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxConverteNumeros2.ForeColor = System.Drawing.Color.DodgerBlue
        Me.CheckBoxConverteNumeros2.Location = New System.Drawing.Point(511, 16)
        Me.CheckBoxConverteNumeros2.Name = "CheckBoxConverteNumeros2"
        Me.CheckBoxConverteNumeros2.Size = New System.Drawing.Size(117, 17)
        Me.CheckBoxConverteNumeros2.TabIndex = 133
        Me.CheckBoxConverteNumeros2.Text = "-1.jpg para -001.jpg"
        Me.CheckBoxConverteNumeros2.UseVisualStyleBackColor = True
        'Label69
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label69.Location = New System.Drawing.Point(773, 36)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(10, 13)
        Me.Label69.TabIndex = 132
        Me.Label69.Text = ")"
        'LabelL5
        Me.LabelL5.AutoSize = True
        Me.LabelL5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelL5.ForeColor = System.Drawing.Color.DodgerBlue
        Me.LabelL5.Location = New System.Drawing.Point(388, 36)
        Me.LabelL5.Name = "LabelL5"
        Me.LabelL5.Size = New System.Drawing.Size(80, 13)
        Me.LabelL5.TabIndex = 127
        Me.LabelL5.Text = "-1.jpg>-001.jpg,"
        'LabelL4
        Me.LabelL4.AutoSize = True
        Me.LabelL4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelL4.ForeColor = System.Drawing.Color.DodgerBlue
        Me.LabelL4.Location = New System.Drawing.Point(349, 36)
        Me.LabelL4.Name = "LabelL4"
        Me.LabelL4.Size = New System.Drawing.Size(44, 13)
        Me.LabelL4.TabIndex = 125
        Me.LabelL4.Text = "-20$-#-,"
        'LabelL3
        Me.LabelL3.AutoSize = True
        Me.LabelL3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelL3.ForeColor = System.Drawing.Color.DodgerBlue
        Me.LabelL3.Location = New System.Drawing.Point(305, 36)
        Me.LabelL3.Name = "LabelL3"
        Me.LabelL3.Size = New System.Drawing.Size(48, 13)
        Me.LabelL3.TabIndex = 123
        Me.LabelL3.Text = "acentos,"
        'LabelL2
        Me.LabelL2.AutoSize = True
        Me.LabelL2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelL2.ForeColor = System.Drawing.Color.DodgerBlue
        Me.LabelL2.Location = New System.Drawing.Point(285, 36)
        Me.LabelL2.Name = "LabelL2"
        Me.LabelL2.Size = New System.Drawing.Size(25, 13)
        Me.LabelL2.TabIndex = 121
        Me.LabelL2.Text = "_>-,"
        'Label48
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label48.Location = New System.Drawing.Point(137, 36)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(10, 13)
        Me.Label48.TabIndex = 120
        Me.Label48.Text = "("
        'CheckBoxLetraNumero
        Me.CheckBoxLetraNumero.AutoSize = True
        Me.CheckBoxLetraNumero.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxLetraNumero.ForeColor = System.Drawing.Color.DodgerBlue
        Me.CheckBoxLetraNumero.Location = New System.Drawing.Point(337, 16)
        Me.CheckBoxLetraNumero.Name = "CheckBoxLetraNumero"
        Me.CheckBoxLetraNumero.Size = New System.Drawing.Size(126, 17)
        Me.CheckBoxLetraNumero.TabIndex = 119
        Me.CheckBoxLetraNumero.Text = "?1.jpg para ?-001.jpg"
        Me.CheckBoxLetraNumero.UseVisualStyleBackColor = True
        'CheckBoxMudaTracosInverso
        Me.CheckBoxMudaTracosInverso.AutoSize = True
        Me.CheckBoxMudaTracosInverso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxMudaTracosInverso.ForeColor = System.Drawing.Color.DodgerBlue
        Me.CheckBoxMudaTracosInverso.Location = New System.Drawing.Point(278, 16)
        Me.CheckBoxMudaTracosInverso.Name = "CheckBoxMudaTracosInverso"
        Me.CheckBoxMudaTracosInverso.Size = New System.Drawing.Size(62, 17)
        Me.CheckBoxMudaTracosInverso.TabIndex = 118
        Me.CheckBoxMudaTracosInverso.Text = "_ para -"
        Me.CheckBoxMudaTracosInverso.UseVisualStyleBackColor = True
        'CheckBoxLimpezaDownloads
        Me.CheckBoxLimpezaDownloads.AutoSize = True
        Me.CheckBoxLimpezaDownloads.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxLimpezaDownloads.ForeColor = System.Drawing.Color.DodgerBlue
        Me.CheckBoxLimpezaDownloads.Location = New System.Drawing.Point(9, 35)
        Me.CheckBoxLimpezaDownloads.Name = "CheckBoxLimpezaDownloads"
        Me.CheckBoxLimpezaDownloads.Size = New System.Drawing.Size(130, 17)
        Me.CheckBoxLimpezaDownloads.TabIndex = 117
        Me.CheckBoxLimpezaDownloads.Text = "limpeza de downloads"
        Me.CheckBoxLimpezaDownloads.UseVisualStyleBackColor = True
        'CheckBoxMacroMinusculas
        Me.CheckBoxMacroMinusculas.AutoSize = True
        Me.CheckBoxMacroMinusculas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxMacroMinusculas.ForeColor = System.Drawing.Color.DodgerBlue
        Me.CheckBoxMacroMinusculas.Location = New System.Drawing.Point(9, 16)
        Me.CheckBoxMacroMinusculas.Name = "CheckBoxMacroMinusculas"
        Me.CheckBoxMacroMinusculas.Size = New System.Drawing.Size(173, 17)
        Me.CheckBoxMacroMinusculas.TabIndex = 99
        Me.CheckBoxMacroMinusculas.Text = "todas as letras para minúsculas"
        Me.CheckBoxMacroMinusculas.UseVisualStyleBackColor = True
        'CheckBoxMudaTracosEspecial
        Me.CheckBoxMudaTracosEspecial.AutoSize = True
        Me.CheckBoxMudaTracosEspecial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxMudaTracosEspecial.ForeColor = System.Drawing.Color.DodgerBlue
        Me.CheckBoxMudaTracosEspecial.Location = New System.Drawing.Point(180, 16)
        Me.CheckBoxMudaTracosEspecial.Name = "CheckBoxMudaTracosEspecial"
        Me.CheckBoxMudaTracosEspecial.Size = New System.Drawing.Size(94, 17)
        Me.CheckBoxMudaTracosEspecial.TabIndex = 101
        Me.CheckBoxMudaTracosEspecial.Text = "-$-#.jpg>-$.jpg"
        Me.CheckBoxMudaTracosEspecial.UseVisualStyleBackColor = True
        'CheckBoxEliminaRepeticoes
        Me.CheckBoxEliminaRepeticoes.AutoSize = True
        Me.CheckBoxEliminaRepeticoes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxEliminaRepeticoes.ForeColor = System.Drawing.Color.DodgerBlue
        Me.CheckBoxEliminaRepeticoes.Location = New System.Drawing.Point(628, 16)
        Me.CheckBoxEliminaRepeticoes.Name = "CheckBoxEliminaRepeticoes"
        Me.CheckBoxEliminaRepeticoes.Size = New System.Drawing.Size(75, 17)
        Me.CheckBoxEliminaRepeticoes.TabIndex = 108
        Me.CheckBoxEliminaRepeticoes.Text = "repetições"
        Me.CheckBoxEliminaRepeticoes.UseVisualStyleBackColor = True
        'Button1
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Location = New System.Drawing.Point(755, 24)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(44, 25)
        Me.Button1.TabIndex = 106
        Me.Button1.Text = "..."
        Me.Button1.UseVisualStyleBackColor = True
        'CheckBoxMostra
        Me.CheckBoxMostra.AutoSize = True
        Me.CheckBoxMostra.Checked = True
        Me.CheckBoxMostra.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxMostra.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxMostra.ForeColor = System.Drawing.Color.DodgerBlue
        Me.CheckBoxMostra.Location = New System.Drawing.Point(244, 440)
        Me.CheckBoxMostra.Name = "CheckBoxMostra"
        Me.CheckBoxMostra.Size = New System.Drawing.Size(189, 20)
        Me.CheckBoxMostra.TabIndex = 110
        Me.CheckBoxMostra.Text = "Mostra análise de imagens"
        Me.CheckBoxMostra.UseVisualStyleBackColor = True
        'Label44
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Yellow
        Me.Label44.Location = New System.Drawing.Point(9, 25)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(24, 20)
        Me.Label44.TabIndex = 105
        Me.Label44.Text = "..."
        'GroupBox7
        Me.GroupBox7.Controls.Add(Me.Button7)
        Me.GroupBox7.Controls.Add(Me.CheckBoxCaractereCoringa4)
        Me.GroupBox7.Controls.Add(Me.CheckBoxAcrescimoDinamico3)
        Me.GroupBox7.Controls.Add(Me.CheckBoxLoopingDigitos3)
        Me.GroupBox7.Controls.Add(Me.Label33)
        Me.GroupBox7.Controls.Add(Me.TextBoxLoopDigitos3Substituto)
        Me.GroupBox7.Controls.Add(Me.Label49)
        Me.GroupBox7.Controls.Add(Me.TextBoxLoopDigitos3Original)
        Me.GroupBox7.Controls.Add(Me.Label58)
        Me.GroupBox7.Controls.Add(Me.Label59)
        Me.GroupBox7.Controls.Add(Me.TextBoxLoopFim3)
        Me.GroupBox7.Controls.Add(Me.TextBoxLoopInicio3)
        Me.GroupBox7.Controls.Add(Me.CheckBoxCaractereCoringa3)
        Me.GroupBox7.Controls.Add(Me.CheckBoxCaractereCoringa2)
        Me.GroupBox7.Controls.Add(Me.CheckBoxAcrescimoDinamico2)
        Me.GroupBox7.Controls.Add(Me.CheckBoxAcrescimoDinamico1)
        Me.GroupBox7.Controls.Add(Me.CheckBoxCaractereCoringa1)
        Me.GroupBox7.Controls.Add(Me.CheckBoxLoopingDigitos1)
        Me.GroupBox7.Controls.Add(Me.CheckBoxLoopingDigitos2)
        Me.GroupBox7.Controls.Add(Me.Label36)
        Me.GroupBox7.Controls.Add(Me.TextBoxLoopInicio1)
        Me.GroupBox7.Controls.Add(Me.Label39)
        Me.GroupBox7.Controls.Add(Me.TextBoxLoopDigitos2Substituto)
        Me.GroupBox7.Controls.Add(Me.TextBoxLoopFim1)
        Me.GroupBox7.Controls.Add(Me.Label38)
        Me.GroupBox7.Controls.Add(Me.Label41)
        Me.GroupBox7.Controls.Add(Me.TextBoxLoopDigitos1Original)
        Me.GroupBox7.Controls.Add(Me.Label37)
        Me.GroupBox7.Controls.Add(Me.Label40)
        Me.GroupBox7.Controls.Add(Me.TextBoxLoopDigitos2Original)
        Me.GroupBox7.Controls.Add(Me.Label35)
        Me.GroupBox7.Controls.Add(Me.Label34)
        Me.GroupBox7.Controls.Add(Me.TextBoxLoopFim2)
        Me.GroupBox7.Controls.Add(Me.TextBoxLoopDigitos1Substituto)
        Me.GroupBox7.Controls.Add(Me.TextBoxLoopInicio2)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.ForeColor = System.Drawing.Color.DodgerBlue
        Me.GroupBox7.Location = New System.Drawing.Point(13, 137)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(785, 125)
        Me.GroupBox7.TabIndex = 99
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = " Looping com sequência de números em $, #, % e ?  "
        'Button7
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button7.Location = New System.Drawing.Point(724, 14)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(43, 25)
        Me.Button7.TabIndex = 144
        Me.Button7.Text = "Cor"
        Me.Button7.UseVisualStyleBackColor = True
        'CheckBoxCaractereCoringa4
        Me.CheckBoxCaractereCoringa4.AutoSize = True
        Me.CheckBoxCaractereCoringa4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxCaractereCoringa4.ForeColor = System.Drawing.Color.DodgerBlue
        Me.CheckBoxCaractereCoringa4.Location = New System.Drawing.Point(493, 102)
        Me.CheckBoxCaractereCoringa4.Name = "CheckBoxCaractereCoringa4"
        Me.CheckBoxCaractereCoringa4.Size = New System.Drawing.Size(224, 17)
        Me.CheckBoxCaractereCoringa4.TabIndex = 134
        Me.CheckBoxCaractereCoringa4.Text = "Usar ? como abcdefghijklmnopqrstuvwxyz"
        Me.CheckBoxCaractereCoringa4.UseVisualStyleBackColor = True
        'CheckBoxAcrescimoDinamico3
        Me.CheckBoxAcrescimoDinamico3.AutoSize = True
        Me.CheckBoxAcrescimoDinamico3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxAcrescimoDinamico3.ForeColor = System.Drawing.Color.DodgerBlue
        Me.CheckBoxAcrescimoDinamico3.Location = New System.Drawing.Point(546, 63)
        Me.CheckBoxAcrescimoDinamico3.Name = "CheckBoxAcrescimoDinamico3"
        Me.CheckBoxAcrescimoDinamico3.Size = New System.Drawing.Size(119, 17)
        Me.CheckBoxAcrescimoDinamico3.TabIndex = 133
        Me.CheckBoxAcrescimoDinamico3.Text = "acréscimo dinâmico"
        Me.CheckBoxAcrescimoDinamico3.UseVisualStyleBackColor = True
        'CheckBoxLoopingDigitos3
        Me.CheckBoxLoopingDigitos3.AutoSize = True
        Me.CheckBoxLoopingDigitos3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxLoopingDigitos3.ForeColor = System.Drawing.Color.DodgerBlue
        Me.CheckBoxLoopingDigitos3.Location = New System.Drawing.Point(9, 63)
        Me.CheckBoxLoopingDigitos3.Name = "CheckBoxLoopingDigitos3"
        Me.CheckBoxLoopingDigitos3.Size = New System.Drawing.Size(147, 17)
        Me.CheckBoxLoopingDigitos3.TabIndex = 128
        Me.CheckBoxLoopingDigitos3.Text = "Gerar em % sequência de"
        Me.CheckBoxLoopingDigitos3.UseVisualStyleBackColor = True
        'Label33
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label33.Location = New System.Drawing.Point(437, 64)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(103, 13)
        Me.Label33.TabIndex = 132
        Me.Label33.Text = "digitos no substituto."
        'TextBoxLoopDigitos3Substituto
        Me.TextBoxLoopDigitos3Substituto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxLoopDigitos3Substituto.Location = New System.Drawing.Point(406, 61)
        Me.TextBoxLoopDigitos3Substituto.Name = "TextBoxLoopDigitos3Substituto"
        Me.TextBoxLoopDigitos3Substituto.Size = New System.Drawing.Size(25, 20)
        Me.TextBoxLoopDigitos3Substituto.TabIndex = 127
        Me.TextBoxLoopDigitos3Substituto.Text = "2"
        Me.TextBoxLoopDigitos3Substituto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label49
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label49.Location = New System.Drawing.Point(307, 64)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(100, 13)
        Me.Label49.TabIndex = 131
        Me.Label49.Text = "digitos no original e "
        'TextBoxLoopDigitos3Original
        Me.TextBoxLoopDigitos3Original.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxLoopDigitos3Original.Location = New System.Drawing.Point(276, 61)
        Me.TextBoxLoopDigitos3Original.Name = "TextBoxLoopDigitos3Original"
        Me.TextBoxLoopDigitos3Original.Size = New System.Drawing.Size(25, 20)
        Me.TextBoxLoopDigitos3Original.TabIndex = 126
        Me.TextBoxLoopDigitos3Original.Text = "2"
        Me.TextBoxLoopDigitos3Original.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label58
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label58.Location = New System.Drawing.Point(248, 64)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(27, 13)
        Me.Label58.TabIndex = 130
        Me.Label58.Text = "com"
        'Label59
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label59.Location = New System.Drawing.Point(183, 64)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(22, 13)
        Me.Label59.TabIndex = 129
        Me.Label59.Text = "até"
        'TextBoxLoopFim3
        Me.TextBoxLoopFim3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxLoopFim3.Location = New System.Drawing.Point(208, 61)
        Me.TextBoxLoopFim3.Name = "TextBoxLoopFim3"
        Me.TextBoxLoopFim3.Size = New System.Drawing.Size(34, 20)
        Me.TextBoxLoopFim3.TabIndex = 125
        Me.TextBoxLoopFim3.Text = "12"
        Me.TextBoxLoopFim3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'TextBoxLoopInicio3
        Me.TextBoxLoopInicio3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxLoopInicio3.Location = New System.Drawing.Point(155, 61)
        Me.TextBoxLoopInicio3.Name = "TextBoxLoopInicio3"
        Me.TextBoxLoopInicio3.Size = New System.Drawing.Size(25, 20)
        Me.TextBoxLoopInicio3.TabIndex = 124
        Me.TextBoxLoopInicio3.Text = "1"
        Me.TextBoxLoopInicio3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'CheckBoxCaractereCoringa3
        Me.CheckBoxCaractereCoringa3.AutoSize = True
        Me.CheckBoxCaractereCoringa3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxCaractereCoringa3.ForeColor = System.Drawing.Color.DodgerBlue
        Me.CheckBoxCaractereCoringa3.Location = New System.Drawing.Point(493, 82)
        Me.CheckBoxCaractereCoringa3.Name = "CheckBoxCaractereCoringa3"
        Me.CheckBoxCaractereCoringa3.Size = New System.Drawing.Size(149, 17)
        Me.CheckBoxCaractereCoringa3.TabIndex = 123
        Me.CheckBoxCaractereCoringa3.Text = "Usar ? como 0123456789"
        Me.CheckBoxCaractereCoringa3.UseVisualStyleBackColor = True
        'CheckBoxCaractereCoringa2
        Me.CheckBoxCaractereCoringa2.AutoSize = True
        Me.CheckBoxCaractereCoringa2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxCaractereCoringa2.ForeColor = System.Drawing.Color.DodgerBlue
        Me.CheckBoxCaractereCoringa2.Location = New System.Drawing.Point(9, 82)
        Me.CheckBoxCaractereCoringa2.Name = "CheckBoxCaractereCoringa2"
        Me.CheckBoxCaractereCoringa2.Size = New System.Drawing.Size(284, 17)
        Me.CheckBoxCaractereCoringa2.TabIndex = 122
        Me.CheckBoxCaractereCoringa2.Text = "Usar ? como abcdefghijklmnopqrstuvwxyz0123456789"
        Me.CheckBoxCaractereCoringa2.UseVisualStyleBackColor = True
        'CheckBoxAcrescimoDinamico2
        Me.CheckBoxAcrescimoDinamico2.AutoSize = True
        Me.CheckBoxAcrescimoDinamico2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxAcrescimoDinamico2.ForeColor = System.Drawing.Color.DodgerBlue
        Me.CheckBoxAcrescimoDinamico2.Location = New System.Drawing.Point(546, 41)
        Me.CheckBoxAcrescimoDinamico2.Name = "CheckBoxAcrescimoDinamico2"
        Me.CheckBoxAcrescimoDinamico2.Size = New System.Drawing.Size(119, 17)
        Me.CheckBoxAcrescimoDinamico2.TabIndex = 121
        Me.CheckBoxAcrescimoDinamico2.Text = "acréscimo dinâmico"
        Me.CheckBoxAcrescimoDinamico2.UseVisualStyleBackColor = True
        'CheckBoxAcrescimoDinamico1
        Me.CheckBoxAcrescimoDinamico1.AutoSize = True
        Me.CheckBoxAcrescimoDinamico1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxAcrescimoDinamico1.ForeColor = System.Drawing.Color.DodgerBlue
        Me.CheckBoxAcrescimoDinamico1.Location = New System.Drawing.Point(546, 19)
        Me.CheckBoxAcrescimoDinamico1.Name = "CheckBoxAcrescimoDinamico1"
        Me.CheckBoxAcrescimoDinamico1.Size = New System.Drawing.Size(119, 17)
        Me.CheckBoxAcrescimoDinamico1.TabIndex = 120
        Me.CheckBoxAcrescimoDinamico1.Text = "acréscimo dinâmico"
        Me.CheckBoxAcrescimoDinamico1.UseVisualStyleBackColor = True
        'CheckBoxCaractereCoringa1
        Me.CheckBoxCaractereCoringa1.AutoSize = True
        Me.CheckBoxCaractereCoringa1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxCaractereCoringa1.ForeColor = System.Drawing.Color.DodgerBlue
        Me.CheckBoxCaractereCoringa1.Location = New System.Drawing.Point(9, 102)
        Me.CheckBoxCaractereCoringa1.Name = "CheckBoxCaractereCoringa1"
        Me.CheckBoxCaractereCoringa1.Size = New System.Drawing.Size(412, 17)
        Me.CheckBoxCaractereCoringa1.TabIndex = 119
        Me.CheckBoxCaractereCoringa1.Text = "Usar ? como abcdefghijklmnopqrstuvwxyzABCDEFGHIJKLMNOPQRSTUVWXYZ"
        Me.CheckBoxCaractereCoringa1.UseVisualStyleBackColor = True
        'CheckBoxLoopingDigitos1
        Me.CheckBoxLoopingDigitos1.AutoSize = True
        Me.CheckBoxLoopingDigitos1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxLoopingDigitos1.ForeColor = System.Drawing.Color.DodgerBlue
        Me.CheckBoxLoopingDigitos1.Location = New System.Drawing.Point(9, 19)
        Me.CheckBoxLoopingDigitos1.Name = "CheckBoxLoopingDigitos1"
        Me.CheckBoxLoopingDigitos1.Size = New System.Drawing.Size(145, 17)
        Me.CheckBoxLoopingDigitos1.TabIndex = 106
        Me.CheckBoxLoopingDigitos1.Text = "Gerar em $ sequência de"
        Me.CheckBoxLoopingDigitos1.UseVisualStyleBackColor = True
        'CheckBoxLoopingDigitos2
        Me.CheckBoxLoopingDigitos2.AutoSize = True
        Me.CheckBoxLoopingDigitos2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxLoopingDigitos2.ForeColor = System.Drawing.Color.DodgerBlue
        Me.CheckBoxLoopingDigitos2.Location = New System.Drawing.Point(9, 41)
        Me.CheckBoxLoopingDigitos2.Name = "CheckBoxLoopingDigitos2"
        Me.CheckBoxLoopingDigitos2.Size = New System.Drawing.Size(146, 17)
        Me.CheckBoxLoopingDigitos2.TabIndex = 99
        Me.CheckBoxLoopingDigitos2.Text = "Gerar em # sequência de"
        Me.CheckBoxLoopingDigitos2.UseVisualStyleBackColor = True
        'Label36
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label36.Location = New System.Drawing.Point(437, 42)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(103, 13)
        Me.Label36.TabIndex = 117
        Me.Label36.Text = "digitos no substituto."
        'TextBoxLoopInicio1
        Me.TextBoxLoopInicio1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxLoopInicio1.Location = New System.Drawing.Point(155, 17)
        Me.TextBoxLoopInicio1.Name = "TextBoxLoopInicio1"
        Me.TextBoxLoopInicio1.Size = New System.Drawing.Size(25, 20)
        Me.TextBoxLoopInicio1.TabIndex = 1
        Me.TextBoxLoopInicio1.Text = "0"
        Me.TextBoxLoopInicio1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label39
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label39.Location = New System.Drawing.Point(183, 20)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(22, 13)
        Me.Label39.TabIndex = 108
        Me.Label39.Text = "até"
        'TextBoxLoopDigitos2Substituto
        Me.TextBoxLoopDigitos2Substituto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxLoopDigitos2Substituto.Location = New System.Drawing.Point(406, 39)
        Me.TextBoxLoopDigitos2Substituto.Name = "TextBoxLoopDigitos2Substituto"
        Me.TextBoxLoopDigitos2Substituto.Size = New System.Drawing.Size(25, 20)
        Me.TextBoxLoopDigitos2Substituto.TabIndex = 8
        Me.TextBoxLoopDigitos2Substituto.Text = "2"
        Me.TextBoxLoopDigitos2Substituto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'TextBoxLoopFim1
        Me.TextBoxLoopFim1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxLoopFim1.Location = New System.Drawing.Point(208, 17)
        Me.TextBoxLoopFim1.Name = "TextBoxLoopFim1"
        Me.TextBoxLoopFim1.Size = New System.Drawing.Size(34, 20)
        Me.TextBoxLoopFim1.TabIndex = 2
        Me.TextBoxLoopFim1.Text = "50"
        Me.TextBoxLoopFim1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label38
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label38.Location = New System.Drawing.Point(248, 20)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(27, 13)
        Me.Label38.TabIndex = 109
        Me.Label38.Text = "com"
        'Label41
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label41.Location = New System.Drawing.Point(307, 42)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(100, 13)
        Me.Label41.TabIndex = 115
        Me.Label41.Text = "digitos no original e "
        'TextBoxLoopDigitos1Original
        Me.TextBoxLoopDigitos1Original.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxLoopDigitos1Original.Location = New System.Drawing.Point(276, 17)
        Me.TextBoxLoopDigitos1Original.Name = "TextBoxLoopDigitos1Original"
        Me.TextBoxLoopDigitos1Original.Size = New System.Drawing.Size(25, 20)
        Me.TextBoxLoopDigitos1Original.TabIndex = 3
        Me.TextBoxLoopDigitos1Original.Text = "3"
        Me.TextBoxLoopDigitos1Original.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label37
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label37.Location = New System.Drawing.Point(305, 20)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(100, 13)
        Me.Label37.TabIndex = 110
        Me.Label37.Text = "digitos no original e "
        'Label40
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label40.Location = New System.Drawing.Point(437, 20)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(103, 13)
        Me.Label40.TabIndex = 114
        Me.Label40.Text = "digitos no substituto."
        'TextBoxLoopDigitos2Original
        Me.TextBoxLoopDigitos2Original.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxLoopDigitos2Original.Location = New System.Drawing.Point(276, 39)
        Me.TextBoxLoopDigitos2Original.Name = "TextBoxLoopDigitos2Original"
        Me.TextBoxLoopDigitos2Original.Size = New System.Drawing.Size(25, 20)
        Me.TextBoxLoopDigitos2Original.TabIndex = 7
        Me.TextBoxLoopDigitos2Original.Text = "2"
        Me.TextBoxLoopDigitos2Original.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label35
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label35.Location = New System.Drawing.Point(248, 42)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(27, 13)
        Me.Label35.TabIndex = 102
        Me.Label35.Text = "com"
        'Label34
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label34.Location = New System.Drawing.Point(183, 42)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(22, 13)
        Me.Label34.TabIndex = 101
        Me.Label34.Text = "até"
        'TextBoxLoopFim2
        Me.TextBoxLoopFim2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxLoopFim2.Location = New System.Drawing.Point(208, 39)
        Me.TextBoxLoopFim2.Name = "TextBoxLoopFim2"
        Me.TextBoxLoopFim2.Size = New System.Drawing.Size(34, 20)
        Me.TextBoxLoopFim2.TabIndex = 6
        Me.TextBoxLoopFim2.Text = "12"
        Me.TextBoxLoopFim2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'TextBoxLoopDigitos1Substituto
        Me.TextBoxLoopDigitos1Substituto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxLoopDigitos1Substituto.Location = New System.Drawing.Point(406, 17)
        Me.TextBoxLoopDigitos1Substituto.Name = "TextBoxLoopDigitos1Substituto"
        Me.TextBoxLoopDigitos1Substituto.Size = New System.Drawing.Size(25, 20)
        Me.TextBoxLoopDigitos1Substituto.TabIndex = 4
        Me.TextBoxLoopDigitos1Substituto.Text = "3"
        Me.TextBoxLoopDigitos1Substituto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'TextBoxLoopInicio2
        Me.TextBoxLoopInicio2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxLoopInicio2.Location = New System.Drawing.Point(155, 39)
        Me.TextBoxLoopInicio2.Name = "TextBoxLoopInicio2"
        Me.TextBoxLoopInicio2.Size = New System.Drawing.Size(25, 20)
        Me.TextBoxLoopInicio2.TabIndex = 5
        Me.TextBoxLoopInicio2.Text = "1"
        Me.TextBoxLoopInicio2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'GroupBox6
        Me.GroupBox6.Controls.Add(Me.CheckBoxTodasMinusculas)
        Me.GroupBox6.Controls.Add(Me.Label9)
        Me.GroupBox6.Controls.Add(Me.CheckBoxTodasMaiusculas)
        Me.GroupBox6.Controls.Add(Me.CheckBoxIniciaisMinusculasPraMaiusculas)
        Me.GroupBox6.Controls.Add(Me.RadioButtonAlteraCaixaSim)
        Me.GroupBox6.Controls.Add(Me.RadioButtonAlteraCaixaNao)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.DodgerBlue
        Me.GroupBox6.Location = New System.Drawing.Point(13, 91)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(413, 44)
        Me.GroupBox6.TabIndex = 96
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = " Altera maiúsculas/minúsculas (OPCIONAL) "
        'CheckBoxTodasMinusculas
        Me.CheckBoxTodasMinusculas.AutoSize = True
        Me.CheckBoxTodasMinusculas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxTodasMinusculas.Location = New System.Drawing.Point(306, 16)
        Me.CheckBoxTodasMinusculas.Name = "CheckBoxTodasMinusculas"
        Me.CheckBoxTodasMinusculas.Size = New System.Drawing.Size(109, 20)
        Me.CheckBoxTodasMinusculas.TabIndex = 98
        Me.CheckBoxTodasMinusculas.Text = "todas minúsc."
        Me.CheckBoxTodasMinusculas.UseVisualStyleBackColor = True
        Me.CheckBoxTodasMinusculas.Visible = False
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(13, 23)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(0, 16)
        Me.Label9.TabIndex = 92
        'CheckBoxTodasMaiusculas
        Me.CheckBoxTodasMaiusculas.AutoSize = True
        Me.CheckBoxTodasMaiusculas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxTodasMaiusculas.Location = New System.Drawing.Point(198, 16)
        Me.CheckBoxTodasMaiusculas.Name = "CheckBoxTodasMaiusculas"
        Me.CheckBoxTodasMaiusculas.Size = New System.Drawing.Size(110, 20)
        Me.CheckBoxTodasMaiusculas.TabIndex = 97
        Me.CheckBoxTodasMaiusculas.Text = "todas maiúsc."
        Me.CheckBoxTodasMaiusculas.UseVisualStyleBackColor = True
        Me.CheckBoxTodasMaiusculas.Visible = False
        'CheckBoxIniciaisMinusculasPraMaiusculas
        Me.CheckBoxIniciaisMinusculasPraMaiusculas.AutoSize = True
        Me.CheckBoxIniciaisMinusculasPraMaiusculas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxIniciaisMinusculasPraMaiusculas.Location = New System.Drawing.Point(122, 16)
        Me.CheckBoxIniciaisMinusculasPraMaiusculas.Name = "CheckBoxIniciaisMinusculasPraMaiusculas"
        Me.CheckBoxIniciaisMinusculasPraMaiusculas.Size = New System.Drawing.Size(77, 20)
        Me.CheckBoxIniciaisMinusculasPraMaiusculas.TabIndex = 96
        Me.CheckBoxIniciaisMinusculasPraMaiusculas.Text = """ a"">"" A"""
        Me.CheckBoxIniciaisMinusculasPraMaiusculas.UseVisualStyleBackColor = True
        Me.CheckBoxIniciaisMinusculasPraMaiusculas.Visible = False
        'RadioButtonAlteraCaixaSim
        Me.RadioButtonAlteraCaixaSim.AutoSize = True
        Me.RadioButtonAlteraCaixaSim.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonAlteraCaixaSim.Location = New System.Drawing.Point(9, 16)
        Me.RadioButtonAlteraCaixaSim.Name = "RadioButtonAlteraCaixaSim"
        Me.RadioButtonAlteraCaixaSim.Size = New System.Drawing.Size(52, 20)
        Me.RadioButtonAlteraCaixaSim.TabIndex = 85
        Me.RadioButtonAlteraCaixaSim.Text = "Sim"
        Me.RadioButtonAlteraCaixaSim.UseVisualStyleBackColor = True
        'RadioButtonAlteraCaixaNao
        Me.RadioButtonAlteraCaixaNao.AutoSize = True
        Me.RadioButtonAlteraCaixaNao.Checked = True
        Me.RadioButtonAlteraCaixaNao.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonAlteraCaixaNao.Location = New System.Drawing.Point(64, 16)
        Me.RadioButtonAlteraCaixaNao.Name = "RadioButtonAlteraCaixaNao"
        Me.RadioButtonAlteraCaixaNao.Size = New System.Drawing.Size(55, 20)
        Me.RadioButtonAlteraCaixaNao.TabIndex = 86
        Me.RadioButtonAlteraCaixaNao.TabStop = True
        Me.RadioButtonAlteraCaixaNao.Text = "Não"
        Me.RadioButtonAlteraCaixaNao.UseVisualStyleBackColor = True
        'GroupBox5
        Me.GroupBox5.Controls.Add(Me.Label32)
        Me.GroupBox5.Controls.Add(Me.TextBoxInserirNoInicio)
        Me.GroupBox5.Controls.Add(Me.RadioButtonInserirInicioSim)
        Me.GroupBox5.Controls.Add(Me.RadioButtonInserirInicioNao)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.DodgerBlue
        Me.GroupBox5.Location = New System.Drawing.Point(413, 46)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(385, 43)
        Me.GroupBox5.TabIndex = 95
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = " Inserir algo no início (OPCIONAL) "
        'Label32
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(13, 23)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(0, 16)
        Me.Label32.TabIndex = 92
        'TextBoxInserirNoInicio
        Me.TextBoxInserirNoInicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxInserirNoInicio.Location = New System.Drawing.Point(133, 16)
        Me.TextBoxInserirNoInicio.Name = "TextBoxInserirNoInicio"
        Me.TextBoxInserirNoInicio.Size = New System.Drawing.Size(237, 20)
        Me.TextBoxInserirNoInicio.TabIndex = 88
        'RadioButtonInserirInicioSim
        Me.RadioButtonInserirInicioSim.AutoSize = True
        Me.RadioButtonInserirInicioSim.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonInserirInicioSim.Location = New System.Drawing.Point(9, 16)
        Me.RadioButtonInserirInicioSim.Name = "RadioButtonInserirInicioSim"
        Me.RadioButtonInserirInicioSim.Size = New System.Drawing.Size(52, 20)
        Me.RadioButtonInserirInicioSim.TabIndex = 85
        Me.RadioButtonInserirInicioSim.Text = "Sim"
        Me.RadioButtonInserirInicioSim.UseVisualStyleBackColor = True
        'RadioButtonInserirInicioNao
        Me.RadioButtonInserirInicioNao.AutoSize = True
        Me.RadioButtonInserirInicioNao.Checked = True
        Me.RadioButtonInserirInicioNao.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonInserirInicioNao.Location = New System.Drawing.Point(64, 16)
        Me.RadioButtonInserirInicioNao.Name = "RadioButtonInserirInicioNao"
        Me.RadioButtonInserirInicioNao.Size = New System.Drawing.Size(55, 20)
        Me.RadioButtonInserirInicioNao.TabIndex = 86
        Me.RadioButtonInserirInicioNao.TabStop = True
        Me.RadioButtonInserirInicioNao.Text = "Não"
        Me.RadioButtonInserirInicioNao.UseVisualStyleBackColor = True
        'GroupBox4
        Me.GroupBox4.Controls.Add(Me.RadioButtonContemTextoNao)
        Me.GroupBox4.Controls.Add(Me.TextBoxContenhaTexto)
        Me.GroupBox4.Controls.Add(Me.RadioButtonContemTextoSim)
        Me.GroupBox4.Controls.Add(Me.Label31)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.DodgerBlue
        Me.GroupBox4.Location = New System.Drawing.Point(13, 46)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(385, 43)
        Me.GroupBox4.TabIndex = 91
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = " Que tenha/não tenha determinado texto (OPCIONAL) "
        'RadioButtonContemTextoNao
        Me.RadioButtonContemTextoNao.AutoSize = True
        Me.RadioButtonContemTextoNao.Checked = True
        Me.RadioButtonContemTextoNao.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonContemTextoNao.Location = New System.Drawing.Point(84, 15)
        Me.RadioButtonContemTextoNao.Name = "RadioButtonContemTextoNao"
        Me.RadioButtonContemTextoNao.Size = New System.Drawing.Size(97, 20)
        Me.RadioButtonContemTextoNao.TabIndex = 94
        Me.RadioButtonContemTextoNao.TabStop = True
        Me.RadioButtonContemTextoNao.Text = "Não tenha"
        Me.RadioButtonContemTextoNao.UseVisualStyleBackColor = True
        'TextBoxContenhaTexto
        Me.TextBoxContenhaTexto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxContenhaTexto.Location = New System.Drawing.Point(186, 16)
        Me.TextBoxContenhaTexto.Name = "TextBoxContenhaTexto"
        Me.TextBoxContenhaTexto.Size = New System.Drawing.Size(182, 20)
        Me.TextBoxContenhaTexto.TabIndex = 91
        'RadioButtonContemTextoSim
        Me.RadioButtonContemTextoSim.AutoSize = True
        Me.RadioButtonContemTextoSim.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonContemTextoSim.Location = New System.Drawing.Point(8, 15)
        Me.RadioButtonContemTextoSim.Name = "RadioButtonContemTextoSim"
        Me.RadioButtonContemTextoSim.Size = New System.Drawing.Size(70, 20)
        Me.RadioButtonContemTextoSim.TabIndex = 93
        Me.RadioButtonContemTextoSim.Text = "Tenha"
        Me.RadioButtonContemTextoSim.UseVisualStyleBackColor = True
        'Label31
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(13, 23)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(0, 16)
        Me.Label31.TabIndex = 92
        'ButtonSaiAba1
        Me.ButtonSaiAba1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSaiAba1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonSaiAba1.Location = New System.Drawing.Point(184, 462)
        Me.ButtonSaiAba1.Name = "ButtonSaiAba1"
        Me.ButtonSaiAba1.Size = New System.Drawing.Size(75, 25)
        Me.ButtonSaiAba1.TabIndex = 82
        Me.ButtonSaiAba1.Text = "Sair"
        Me.ButtonSaiAba1.UseVisualStyleBackColor = True
        'TextBox8
        Me.TextBox8.BackColor = System.Drawing.SystemColors.InfoText
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox8.ForeColor = System.Drawing.Color.Gray
        Me.TextBox8.Location = New System.Drawing.Point(739, 380)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(30, 22)
        Me.TextBox8.TabIndex = 90
        Me.TextBox8.Text = "100"
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox8.Visible = False
        'ButtonC4names
        Me.ButtonC4names.BackColor = System.Drawing.Color.Black
        Me.ButtonC4names.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonC4names.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonC4names.ForeColor = System.Drawing.Color.DimGray
        Me.ButtonC4names.Location = New System.Drawing.Point(658, 379)
        Me.ButtonC4names.Name = "ButtonC4names"
        Me.ButtonC4names.Size = New System.Drawing.Size(75, 23)
        Me.ButtonC4names.TabIndex = 89
        Me.ButtonC4names.Text = "c4names"
        Me.ButtonC4names.UseVisualStyleBackColor = False
        Me.ButtonC4names.Visible = False
        'LabelContagem
        Me.LabelContagem.AutoSize = True
        Me.LabelContagem.BackColor = System.Drawing.Color.Transparent
        Me.LabelContagem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelContagem.ForeColor = System.Drawing.Color.Yellow
        Me.LabelContagem.Location = New System.Drawing.Point(9, 576)
        Me.LabelContagem.Name = "LabelContagem"
        Me.LabelContagem.Size = New System.Drawing.Size(20, 16)
        Me.LabelContagem.TabIndex = 97
        Me.LabelContagem.Text = "..."
        'ProgressBar1
        Me.ProgressBar1.ForeColor = System.Drawing.Color.CornflowerBlue
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 598)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(795, 15)
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar1.TabIndex = 83
        'Timer3
        Me.Timer3.Interval = 1000
        'Renomeia
        Me.Renomeia.Controls.Add(Me.TabPage1)
        Me.Renomeia.Controls.Add(Me.TabPage2)
        Me.Renomeia.Controls.Add(Me.TabPage3)
        Me.Renomeia.Controls.Add(Me.TabPage4)
        Me.Renomeia.Controls.Add(Me.TabPage5)
        Me.Renomeia.Controls.Add(Me.TabPage6)
        Me.Renomeia.Controls.Add(Me.TabPage7)
        Me.Renomeia.Location = New System.Drawing.Point(12, 12)
        Me.Renomeia.MaximumSize = New System.Drawing.Size(826, 530)
        Me.Renomeia.MinimumSize = New System.Drawing.Size(826, 530)
        Me.Renomeia.Name = "Renomeia"
        Me.Renomeia.SelectedIndex = 0
        Me.Renomeia.Size = New System.Drawing.Size(826, 530)
        Me.Renomeia.TabIndex = 79
        'TabPage1
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(818, 504)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Renomeia"
        'TabPage2
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.TabPage2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(818, 504)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Nomeia e Numera"
        'GroupBox2
        Me.GroupBox2.Controls.Add(Me.Label52)
        Me.GroupBox2.Controls.Add(Me.TextBoxNomeiaRenumeraDigitos)
        Me.GroupBox2.Controls.Add(Me.Label53)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.LabelTotalRepetidosRenomeados)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label50)
        Me.GroupBox2.Controls.Add(Me.LabelArquivoComRepeticaoNovoNome)
        Me.GroupBox2.Controls.Add(Me.ButtonNomeiaRenumeraTeste)
        Me.GroupBox2.Controls.Add(Me.Label51)
        Me.GroupBox2.Controls.Add(Me.ProgressBar2)
        Me.GroupBox2.Controls.Add(Me.LabelArquivoComRepeticao)
        Me.GroupBox2.Controls.Add(Me.Button3)
        Me.GroupBox2.Controls.Add(Me.Label60)
        Me.GroupBox2.Controls.Add(Me.ButtonNomeiaeNumera)
        Me.GroupBox2.Controls.Add(Me.Button5)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.TextBoxNomeiaRenumeraExtensao)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.TextBoxNomeiaRenumeraNomeInicial)
        Me.GroupBox2.Controls.Add(Me.TextBoxNomeiaRenumeraNumInicial)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(807, 492)
        Me.GroupBox2.TabIndex = 80
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "NOMEIA e NUMERA"
        'Label52
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.LimeGreen
        Me.Label52.Location = New System.Drawing.Point(19, 284)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(16, 13)
        Me.Label52.TabIndex = 116
        Me.Label52.Text = "..."
        'TextBoxNomeiaRenumeraDigitos
        Me.TextBoxNomeiaRenumeraDigitos.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxNomeiaRenumeraDigitos.Location = New System.Drawing.Point(380, 144)
        Me.TextBoxNomeiaRenumeraDigitos.Name = "TextBoxNomeiaRenumeraDigitos"
        Me.TextBoxNomeiaRenumeraDigitos.Size = New System.Drawing.Size(38, 22)
        Me.TextBoxNomeiaRenumeraDigitos.TabIndex = 3
        Me.TextBoxNomeiaRenumeraDigitos.Text = "3"
        Me.TextBoxNomeiaRenumeraDigitos.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label53
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.LimeGreen
        Me.Label53.Location = New System.Drawing.Point(19, 264)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(168, 16)
        Me.Label53.TabIndex = 115
        Me.Label53.Text = "Arquivo com repetição:"
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(150, 144)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(224, 20)
        Me.Label6.TabIndex = 87
        Me.Label6.Text = "Total de dígitos numéricos:"
        'LabelTotalRepetidosRenomeados
        Me.LabelTotalRepetidosRenomeados.AutoSize = True
        Me.LabelTotalRepetidosRenomeados.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTotalRepetidosRenomeados.ForeColor = System.Drawing.Color.LimeGreen
        Me.LabelTotalRepetidosRenomeados.Location = New System.Drawing.Point(204, 224)
        Me.LabelTotalRepetidosRenomeados.Name = "LabelTotalRepetidosRenomeados"
        Me.LabelTotalRepetidosRenomeados.Size = New System.Drawing.Size(20, 16)
        Me.LabelTotalRepetidosRenomeados.TabIndex = 114
        Me.LabelTotalRepetidosRenomeados.Text = "..."
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(106, 173)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 20)
        Me.Label5.TabIndex = 85
        Me.Label5.Text = "..."
        'Label50
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.LimeGreen
        Me.Label50.Location = New System.Drawing.Point(19, 224)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(164, 16)
        Me.Label50.TabIndex = 113
        Me.Label50.Text = "Arquivos renomeados:"
        'LabelArquivoComRepeticaoNovoNome
        Me.LabelArquivoComRepeticaoNovoNome.AutoSize = True
        Me.LabelArquivoComRepeticaoNovoNome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelArquivoComRepeticaoNovoNome.ForeColor = System.Drawing.Color.LimeGreen
        Me.LabelArquivoComRepeticaoNovoNome.Location = New System.Drawing.Point(19, 364)
        Me.LabelArquivoComRepeticaoNovoNome.Name = "LabelArquivoComRepeticaoNovoNome"
        Me.LabelArquivoComRepeticaoNovoNome.Size = New System.Drawing.Size(16, 13)
        Me.LabelArquivoComRepeticaoNovoNome.TabIndex = 112
        Me.LabelArquivoComRepeticaoNovoNome.Text = "..."
        'ButtonNomeiaRenumeraTeste
        Me.ButtonNomeiaRenumeraTeste.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonNomeiaRenumeraTeste.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonNomeiaRenumeraTeste.Location = New System.Drawing.Point(22, 172)
        Me.ButtonNomeiaRenumeraTeste.Name = "ButtonNomeiaRenumeraTeste"
        Me.ButtonNomeiaRenumeraTeste.Size = New System.Drawing.Size(75, 25)
        Me.ButtonNomeiaRenumeraTeste.TabIndex = 4
        Me.ButtonNomeiaRenumeraTeste.Text = "Teste:"
        Me.ButtonNomeiaRenumeraTeste.UseVisualStyleBackColor = True
        'Label51
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.LimeGreen
        Me.Label51.Location = New System.Drawing.Point(19, 344)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(91, 16)
        Me.Label51.TabIndex = 111
        Me.Label51.Text = "Novo nome:"
        'ProgressBar2
        Me.ProgressBar2.Location = New System.Drawing.Point(22, 408)
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Size = New System.Drawing.Size(763, 12)
        Me.ProgressBar2.TabIndex = 83
        'LabelArquivoComRepeticao
        Me.LabelArquivoComRepeticao.AutoSize = True
        Me.LabelArquivoComRepeticao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelArquivoComRepeticao.ForeColor = System.Drawing.Color.LimeGreen
        Me.LabelArquivoComRepeticao.Location = New System.Drawing.Point(19, 324)
        Me.LabelArquivoComRepeticao.Name = "LabelArquivoComRepeticao"
        Me.LabelArquivoComRepeticao.Size = New System.Drawing.Size(16, 13)
        Me.LabelArquivoComRepeticao.TabIndex = 110
        Me.LabelArquivoComRepeticao.Text = "..."
        'Button3
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button3.Location = New System.Drawing.Point(184, 426)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 25)
        Me.Button3.TabIndex = 82
        Me.Button3.Text = "Sair"
        Me.Button3.UseVisualStyleBackColor = True
        'Label60
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.LimeGreen
        Me.Label60.Location = New System.Drawing.Point(19, 304)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(168, 16)
        Me.Label60.TabIndex = 109
        Me.Label60.Text = "Arquivo com repetição:"
        'ButtonNomeiaeNumera
        Me.ButtonNomeiaeNumera.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonNomeiaeNumera.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonNomeiaeNumera.Location = New System.Drawing.Point(22, 426)
        Me.ButtonNomeiaeNumera.Name = "ButtonNomeiaeNumera"
        Me.ButtonNomeiaeNumera.Size = New System.Drawing.Size(75, 25)
        Me.ButtonNomeiaeNumera.TabIndex = 5
        Me.ButtonNomeiaeNumera.Text = "Inicia"
        Me.ButtonNomeiaeNumera.UseVisualStyleBackColor = True
        'Button5
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button5.Location = New System.Drawing.Point(103, 426)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(75, 25)
        Me.Button5.TabIndex = 6
        Me.Button5.Text = "Limpa"
        Me.Button5.UseVisualStyleBackColor = True
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(18, 121)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(155, 20)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Numeração inicial:"
        'TextBoxNomeiaRenumeraExtensao
        Me.TextBoxNomeiaRenumeraExtensao.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxNomeiaRenumeraExtensao.Location = New System.Drawing.Point(22, 48)
        Me.TextBoxNomeiaRenumeraExtensao.Name = "TextBoxNomeiaRenumeraExtensao"
        Me.TextBoxNomeiaRenumeraExtensao.Size = New System.Drawing.Size(763, 22)
        Me.TextBoxNomeiaRenumeraExtensao.TabIndex = 0
        Me.TextBoxNomeiaRenumeraExtensao.Text = ".jpg"
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(18, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(327, 20)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Extensão (exemplo: "".jpg"" - sem aspas):"
        'TextBoxNomeiaRenumeraNomeInicial
        Me.TextBoxNomeiaRenumeraNomeInicial.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxNomeiaRenumeraNomeInicial.Location = New System.Drawing.Point(22, 96)
        Me.TextBoxNomeiaRenumeraNomeInicial.Name = "TextBoxNomeiaRenumeraNomeInicial"
        Me.TextBoxNomeiaRenumeraNomeInicial.Size = New System.Drawing.Size(763, 22)
        Me.TextBoxNomeiaRenumeraNomeInicial.TabIndex = 1
        'TextBoxNomeiaRenumeraNumInicial
        Me.TextBoxNomeiaRenumeraNumInicial.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxNomeiaRenumeraNumInicial.Location = New System.Drawing.Point(22, 144)
        Me.TextBoxNomeiaRenumeraNumInicial.Name = "TextBoxNomeiaRenumeraNumInicial"
        Me.TextBoxNomeiaRenumeraNumInicial.Size = New System.Drawing.Size(108, 22)
        Me.TextBoxNomeiaRenumeraNumInicial.TabIndex = 2
        Me.TextBoxNomeiaRenumeraNumInicial.Text = "1"
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(18, 73)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(363, 20)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Nome (ex: ""Foto das Férias - "" - sem aspas):"
        'TabPage3
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.TabPage3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPage3.Controls.Add(Me.GroupBox3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(818, 504)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Renomeia Filmes"
        'GroupBox3
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.RadioButton4)
        Me.GroupBox3.Controls.Add(Me.RadioButton3)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.TextBox12)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.ProgressBar3)
        Me.GroupBox3.Controls.Add(Me.Button8)
        Me.GroupBox3.Controls.Add(Me.ButtonRenomeiaFilmes)
        Me.GroupBox3.Controls.Add(Me.TextBox9)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.TextBox8)
        Me.GroupBox3.Controls.Add(Me.TextBox10)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.ButtonC4names)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.GroupBox3.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(807, 493)
        Me.GroupBox3.TabIndex = 79
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "RENOMEIA FILMES"
        'RadioButton4
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton4.Location = New System.Drawing.Point(141, 143)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(137, 24)
        Me.RadioButton4.TabIndex = 104
        Me.RadioButton4.Text = "Exemplo nº 2:"
        Me.RadioButton4.UseVisualStyleBackColor = True
        'RadioButton3
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Checked = True
        Me.RadioButton3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton3.Location = New System.Drawing.Point(141, 69)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(137, 24)
        Me.RadioButton3.TabIndex = 103
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "Exemplo nº 1:"
        Me.RadioButton3.UseVisualStyleBackColor = True
        'Label21
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Yellow
        Me.Label21.Location = New System.Drawing.Point(137, 195)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(56, 20)
        Me.Label21.TabIndex = 102
        Me.Label21.Text = "Para: "
        'Label22
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Yellow
        Me.Label22.Location = New System.Drawing.Point(137, 170)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(42, 20)
        Me.Label22.TabIndex = 101
        Me.Label22.Text = "De: "
        'Label23
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.GreenYellow
        Me.Label23.Location = New System.Drawing.Point(187, 195)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(233, 20)
        Me.Label23.TabIndex = 100
        Me.Label23.Text = "1972 - O Poderoso Chefão.mp4"
        'Label24
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.GreenYellow
        Me.Label24.Location = New System.Drawing.Point(187, 170)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(224, 20)
        Me.Label24.TabIndex = 99
        Me.Label24.Text = "O Poderoso Chefão 1972.mp4"
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Yellow
        Me.Label12.Location = New System.Drawing.Point(9, 189)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(0, 20)
        Me.Label12.TabIndex = 97
        'Label11
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(18, 167)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(118, 20)
        Me.Label11.TabIndex = 96
        Me.Label11.Text = "Processando:"
        'Label20
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Yellow
        Me.Label20.Location = New System.Drawing.Point(137, 119)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(56, 20)
        Me.Label20.TabIndex = 95
        Me.Label20.Text = "Para: "
        'Label19
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Yellow
        Me.Label19.Location = New System.Drawing.Point(137, 94)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(42, 20)
        Me.Label19.TabIndex = 94
        Me.Label19.Text = "De: "
        'Label18
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.GreenYellow
        Me.Label18.Location = New System.Drawing.Point(187, 119)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(233, 20)
        Me.Label18.TabIndex = 93
        Me.Label18.Text = "1972 - O Poderoso Chefão.mp4"
        'Label17
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.GreenYellow
        Me.Label17.Location = New System.Drawing.Point(187, 94)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(234, 20)
        Me.Label17.TabIndex = 92
        Me.Label17.Text = "O Poderoso Chefão (1972).mp4"
        'TextBox12
        Me.TextBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox12.Location = New System.Drawing.Point(22, 142)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(43, 22)
        Me.TextBox12.TabIndex = 89
        Me.TextBox12.Text = "2020"
        'Label16
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(18, 119)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(85, 20)
        Me.Label16.TabIndex = 90
        Me.Label16.Text = "Ano final:"
        'ProgressBar3
        Me.ProgressBar3.Location = New System.Drawing.Point(22, 408)
        Me.ProgressBar3.Name = "ProgressBar3"
        Me.ProgressBar3.Size = New System.Drawing.Size(762, 12)
        Me.ProgressBar3.TabIndex = 83
        'Button8
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button8.Location = New System.Drawing.Point(184, 426)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(75, 25)
        Me.Button8.TabIndex = 82
        Me.Button8.Text = "Sair"
        Me.Button8.UseVisualStyleBackColor = True
        'ButtonRenomeiaFilmes
        Me.ButtonRenomeiaFilmes.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonRenomeiaFilmes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonRenomeiaFilmes.Location = New System.Drawing.Point(22, 426)
        Me.ButtonRenomeiaFilmes.Name = "ButtonRenomeiaFilmes"
        Me.ButtonRenomeiaFilmes.Size = New System.Drawing.Size(75, 25)
        Me.ButtonRenomeiaFilmes.TabIndex = 5
        Me.ButtonRenomeiaFilmes.Text = "Inicia"
        Me.ButtonRenomeiaFilmes.UseVisualStyleBackColor = True
        'TextBox9
        Me.TextBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox9.Location = New System.Drawing.Point(22, 48)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(762, 22)
        Me.TextBox9.TabIndex = 0
        Me.TextBox9.Text = ".*"
        'Label14
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(18, 23)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(221, 20)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "Extensão (exemplo: "".txt""):"
        'TextBox10
        Me.TextBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox10.Location = New System.Drawing.Point(22, 94)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(43, 22)
        Me.TextBox10.TabIndex = 3
        Me.TextBox10.Text = "1900"
        'Label15
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(18, 71)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(96, 20)
        Me.Label15.TabIndex = 14
        Me.Label15.Text = "Ano inicial:"
        'TabPage4
        Me.TabPage4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.TabPage4.Controls.Add(Me.Label57)
        Me.TabPage4.Controls.Add(Me.TrackBar1)
        Me.TabPage4.Controls.Add(Me.ToolStrip1)
        Me.TabPage4.Controls.Add(Me.PictureBox3)
        Me.TabPage4.Controls.Add(Me.TextBoxComparaPixels)
        Me.TabPage4.Controls.Add(Me.TextBoxDelayComparacoes)
        Me.TabPage4.Controls.Add(Me.LabelContagemGeral)
        Me.TabPage4.Controls.Add(Me.LabelOriginal)
        Me.TabPage4.Controls.Add(Me.LabelComparar)
        Me.TabPage4.Controls.Add(Me.Label56)
        Me.TabPage4.Controls.Add(Me.Label55)
        Me.TabPage4.ForeColor = System.Drawing.Color.Black
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(818, 504)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Análise de imagens repetidas"
        'Label57
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.Gold
        Me.Label57.Location = New System.Drawing.Point(14, 5)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(54, 13)
        Me.Label57.TabIndex = 115
        Me.Label57.Text = "Original:"
        'TrackBar1
        Me.TrackBar1.AutoSize = False
        Me.TrackBar1.Location = New System.Drawing.Point(645, 387)
        Me.TrackBar1.Maximum = 100
        Me.TrackBar1.Minimum = 1
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(104, 19)
        Me.TrackBar1.TabIndex = 121
        Me.TrackBar1.Value = 50
        'ToolStrip1
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnOK})
        Me.ToolStrip1.Location = New System.Drawing.Point(645, 359)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(122, 25)
        Me.ToolStrip1.TabIndex = 120
        Me.ToolStrip1.Text = "ToolStrip1"
        'btnOK
        Me.btnOK.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnOK.Image = CType(resources.GetObject("btnOK.Image"), System.Drawing.Image)
        Me.btnOK.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(110, 22)
        Me.btnOK.Text = "Procura Diferenças"
        'PictureBox3
        Me.PictureBox3.BackColor = System.Drawing.SystemColors.WindowText
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox3.Location = New System.Drawing.Point(17, 86)
        Me.PictureBox3.MaximumSize = New System.Drawing.Size(294, 320)
        Me.PictureBox3.MinimumSize = New System.Drawing.Size(294, 320)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(294, 320)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 109
        Me.PictureBox3.TabStop = False
        'TextBoxComparaPixels
        Me.TextBoxComparaPixels.Location = New System.Drawing.Point(597, 360)
        Me.TextBoxComparaPixels.Name = "TextBoxComparaPixels"
        Me.TextBoxComparaPixels.Size = New System.Drawing.Size(31, 20)
        Me.TextBoxComparaPixels.TabIndex = 118
        Me.TextBoxComparaPixels.Text = "48"
        Me.TextBoxComparaPixels.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'TextBoxDelayComparacoes
        Me.TextBoxDelayComparacoes.Location = New System.Drawing.Point(597, 386)
        Me.TextBoxDelayComparacoes.Name = "TextBoxDelayComparacoes"
        Me.TextBoxDelayComparacoes.Size = New System.Drawing.Size(31, 20)
        Me.TextBoxDelayComparacoes.TabIndex = 119
        Me.TextBoxDelayComparacoes.Text = "0"
        Me.TextBoxDelayComparacoes.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'LabelContagemGeral
        Me.LabelContagemGeral.AutoSize = True
        Me.LabelContagemGeral.BackColor = System.Drawing.Color.Transparent
        Me.LabelContagemGeral.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelContagemGeral.ForeColor = System.Drawing.Color.Gold
        Me.LabelContagemGeral.Location = New System.Drawing.Point(14, 41)
        Me.LabelContagemGeral.Name = "LabelContagemGeral"
        Me.LabelContagemGeral.Size = New System.Drawing.Size(20, 16)
        Me.LabelContagemGeral.TabIndex = 114
        Me.LabelContagemGeral.Text = "..."
        'LabelOriginal
        Me.LabelOriginal.AutoSize = True
        Me.LabelOriginal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelOriginal.ForeColor = System.Drawing.Color.Gold
        Me.LabelOriginal.Location = New System.Drawing.Point(79, 5)
        Me.LabelOriginal.Name = "LabelOriginal"
        Me.LabelOriginal.Size = New System.Drawing.Size(16, 13)
        Me.LabelOriginal.TabIndex = 111
        Me.LabelOriginal.Text = "..."
        'LabelComparar
        Me.LabelComparar.AutoSize = True
        Me.LabelComparar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelComparar.ForeColor = System.Drawing.Color.Gold
        Me.LabelComparar.Location = New System.Drawing.Point(79, 23)
        Me.LabelComparar.Name = "LabelComparar"
        Me.LabelComparar.Size = New System.Drawing.Size(16, 13)
        Me.LabelComparar.TabIndex = 113
        Me.LabelComparar.Text = "..."
        'Label56
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.Gold
        Me.Label56.Location = New System.Drawing.Point(14, 23)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(64, 13)
        Me.Label56.TabIndex = 116
        Me.Label56.Text = "Comparar:"
        'Label55
        Me.Label55.AutoSize = True
        Me.Label55.BackColor = System.Drawing.Color.Transparent
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.Gold
        Me.Label55.Location = New System.Drawing.Point(664, 86)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(20, 16)
        Me.Label55.TabIndex = 117
        Me.Label55.Text = "..."
        'TabPage5
        Me.TabPage5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.TabPage5.Controls.Add(Me.TextBoxApartir)
        Me.TabPage5.Controls.Add(Me.Button6)
        Me.TabPage5.Controls.Add(Me.Button4)
        Me.TabPage5.Controls.Add(Me.RichTextBoxLista)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(818, 504)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Lista"
        'TextBoxApartir
        Me.TextBoxApartir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxApartir.Location = New System.Drawing.Point(383, 479)
        Me.TextBoxApartir.Name = "TextBoxApartir"
        Me.TextBoxApartir.Size = New System.Drawing.Size(25, 20)
        Me.TextBoxApartir.TabIndex = 135
        Me.TextBoxApartir.Text = "\"
        Me.TextBoxApartir.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Button6
        Me.Button6.Location = New System.Drawing.Point(659, 476)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(153, 23)
        Me.Button6.TabIndex = 2
        Me.Button6.Text = "salva lista"
        Me.Button6.UseVisualStyleBackColor = True
        'Button4
        Me.Button4.Location = New System.Drawing.Point(6, 476)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(153, 23)
        Me.Button4.TabIndex = 1
        Me.Button4.Text = "abre lista, caso já exista"
        Me.Button4.UseVisualStyleBackColor = True
        'RichTextBoxLista
        Me.RichTextBoxLista.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.RichTextBoxLista.Location = New System.Drawing.Point(6, 6)
        Me.RichTextBoxLista.Name = "RichTextBoxLista"
        Me.RichTextBoxLista.Size = New System.Drawing.Size(806, 464)
        Me.RichTextBoxLista.TabIndex = 0
        Me.RichTextBoxLista.Text = ""
        'TabPage6
        Me.TabPage6.BackColor = System.Drawing.Color.Red
        Me.TabPage6.Controls.Add(Me.RichTextBoxErros)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(818, 504)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Erros"
        'RichTextBoxErros
        Me.RichTextBoxErros.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.RichTextBoxErros.BackColor = System.Drawing.SystemColors.InfoText
        Me.RichTextBoxErros.ForeColor = System.Drawing.Color.LawnGreen
        Me.RichTextBoxErros.Location = New System.Drawing.Point(6, 6)
        Me.RichTextBoxErros.Name = "RichTextBoxErros"
        Me.RichTextBoxErros.Size = New System.Drawing.Size(806, 492)
        Me.RichTextBoxErros.TabIndex = 0
        Me.RichTextBoxErros.Text = ""
        'TabPage7
        Me.TabPage7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.TabPage7.Controls.Add(Me.LabelValidade)
        Me.TabPage7.Controls.Add(Me.Label43)
        Me.TabPage7.Controls.Add(Me.Button9)
        Me.TabPage7.Controls.Add(Me.TextBoxSerial)
        Me.TabPage7.Controls.Add(Me.Label30)
        Me.TabPage7.Controls.Add(Me.Label27)
        Me.TabPage7.Controls.Add(Me.Label29)
        Me.TabPage7.Controls.Add(Me.Button10)
        Me.TabPage7.Controls.Add(Me.Label13)
        Me.TabPage7.Controls.Add(Me.Label28)
        Me.TabPage7.Controls.Add(Me.Label25)
        Me.TabPage7.Controls.Add(Me.Label26)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(818, 504)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Doações"
        'LabelValidade
        Me.LabelValidade.AutoSize = True
        Me.LabelValidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelValidade.ForeColor = System.Drawing.Color.Gold
        Me.LabelValidade.Location = New System.Drawing.Point(210, 411)
        Me.LabelValidade.Name = "LabelValidade"
        Me.LabelValidade.Size = New System.Drawing.Size(24, 20)
        Me.LabelValidade.TabIndex = 100
        Me.LabelValidade.Text = "..."
        'Label43
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.Gold
        Me.Label43.Location = New System.Drawing.Point(151, 436)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(60, 20)
        Me.Label43.TabIndex = 99
        Me.Label43.Text = "Serial:"
        'Button9
        Me.Button9.Location = New System.Drawing.Point(483, 435)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(75, 23)
        Me.Button9.TabIndex = 98
        Me.Button9.Text = "validação"
        Me.Button9.UseVisualStyleBackColor = True
        'TextBoxSerial
        Me.TextBoxSerial.Location = New System.Drawing.Point(214, 437)
        Me.TextBoxSerial.Name = "TextBoxSerial"
        Me.TextBoxSerial.Size = New System.Drawing.Size(263, 20)
        Me.TextBoxSerial.TabIndex = 97
        'Label30
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Gold
        Me.Label30.Location = New System.Drawing.Point(208, 264)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(134, 20)
        Me.Label30.TabIndex = 95
        Me.Label30.Text = "Paulo Ventura"
        'Label27
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Gold
        Me.Label27.Location = New System.Drawing.Point(208, 164)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(395, 20)
        Me.Label27.TabIndex = 92
        Me.Label27.Text = "Donations ensure that my  programs continue to"
        'Label29
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Gold
        Me.Label29.Location = New System.Drawing.Point(208, 234)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(162, 20)
        Me.Label29.TabIndex = 94
        Me.Label29.Text = "Thanks for helping,"
        'Button10
        Me.Button10.Image = My.Resources.Resources.btn_donateCC_LG
        Me.Button10.Location = New System.Drawing.Point(355, 307)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(122, 71)
        Me.Button10.TabIndex = 88
        Me.Button10.UseVisualStyleBackColor = True
        'Label13
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Gold
        Me.Label13.Location = New System.Drawing.Point(208, 92)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(392, 20)
        Me.Label13.TabIndex = 89
        Me.Label13.Text = "My programs are freeware.  Those that enjoy my"
        'Label28
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Gold
        Me.Label28.Location = New System.Drawing.Point(208, 188)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(345, 20)
        Me.Label28.TabIndex = 93
        Me.Label28.Text = "improve and don't fade away into the void."
        'Label25
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Gold
        Me.Label25.Location = New System.Drawing.Point(208, 116)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(403, 20)
        Me.Label25.TabIndex = 90
        Me.Label25.Text = "programs and wish to make a small  donation can"
        'Label26
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Gold
        Me.Label26.Location = New System.Drawing.Point(208, 140)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(269, 20)
        Me.Label26.TabIndex = 91
        Me.Label26.Text = "do so on this website via PayPal."
        'Label45
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.Gold
        Me.Label45.Location = New System.Drawing.Point(9, 696)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(190, 15)
        Me.Label45.TabIndex = 99
        Me.Label45.Text = "Total movido para repetidos:"
        'LabelTotalMovidoParaRepetidos
        Me.LabelTotalMovidoParaRepetidos.AutoSize = True
        Me.LabelTotalMovidoParaRepetidos.BackColor = System.Drawing.Color.Transparent
        Me.LabelTotalMovidoParaRepetidos.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTotalMovidoParaRepetidos.ForeColor = System.Drawing.Color.Gold
        Me.LabelTotalMovidoParaRepetidos.Location = New System.Drawing.Point(227, 696)
        Me.LabelTotalMovidoParaRepetidos.Name = "LabelTotalMovidoParaRepetidos"
        Me.LabelTotalMovidoParaRepetidos.Size = New System.Drawing.Size(19, 15)
        Me.LabelTotalMovidoParaRepetidos.TabIndex = 100
        Me.LabelTotalMovidoParaRepetidos.Text = "..."
        'Label47
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.Gold
        Me.Label47.Location = New System.Drawing.Point(9, 666)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(120, 15)
        Me.Label47.TabIndex = 101
        Me.Label47.Text = "Total renomeado:"
        'LabelTotalRenomeado
        Me.LabelTotalRenomeado.AutoSize = True
        Me.LabelTotalRenomeado.BackColor = System.Drawing.Color.Transparent
        Me.LabelTotalRenomeado.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTotalRenomeado.ForeColor = System.Drawing.Color.Gold
        Me.LabelTotalRenomeado.Location = New System.Drawing.Point(227, 666)
        Me.LabelTotalRenomeado.Name = "LabelTotalRenomeado"
        Me.LabelTotalRenomeado.Size = New System.Drawing.Size(19, 15)
        Me.LabelTotalRenomeado.TabIndex = 102
        Me.LabelTotalRenomeado.Text = "..."
        'LabelAndamentodasBuscas
        Me.LabelAndamentodasBuscas.AutoSize = True
        Me.LabelAndamentodasBuscas.BackColor = System.Drawing.Color.Transparent
        Me.LabelAndamentodasBuscas.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAndamentodasBuscas.ForeColor = System.Drawing.Color.Chartreuse
        Me.LabelAndamentodasBuscas.Location = New System.Drawing.Point(9, 559)
        Me.LabelAndamentodasBuscas.Name = "LabelAndamentodasBuscas"
        Me.LabelAndamentodasBuscas.Size = New System.Drawing.Size(17, 12)
        Me.LabelAndamentodasBuscas.TabIndex = 103
        Me.LabelAndamentodasBuscas.Text = "..."
        'LabelNomeNovo
        Me.LabelNomeNovo.AutoSize = True
        Me.LabelNomeNovo.BackColor = System.Drawing.Color.Transparent
        Me.LabelNomeNovo.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNomeNovo.ForeColor = System.Drawing.Color.Chartreuse
        Me.LabelNomeNovo.Location = New System.Drawing.Point(9, 646)
        Me.LabelNomeNovo.Name = "LabelNomeNovo"
        Me.LabelNomeNovo.Size = New System.Drawing.Size(17, 12)
        Me.LabelNomeNovo.TabIndex = 105
        Me.LabelNomeNovo.Text = "..."
        'LabelNomeAntigo
        Me.LabelNomeAntigo.AutoSize = True
        Me.LabelNomeAntigo.BackColor = System.Drawing.Color.Transparent
        Me.LabelNomeAntigo.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNomeAntigo.ForeColor = System.Drawing.Color.Chartreuse
        Me.LabelNomeAntigo.Location = New System.Drawing.Point(9, 618)
        Me.LabelNomeAntigo.Name = "LabelNomeAntigo"
        Me.LabelNomeAntigo.Size = New System.Drawing.Size(17, 12)
        Me.LabelNomeAntigo.TabIndex = 104
        Me.LabelNomeAntigo.Text = "..."
        'LabelTracinhos
        Me.LabelTracinhos.AutoSize = True
        Me.LabelTracinhos.BackColor = System.Drawing.Color.Transparent
        Me.LabelTracinhos.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTracinhos.ForeColor = System.Drawing.Color.Yellow
        Me.LabelTracinhos.Location = New System.Drawing.Point(9, 633)
        Me.LabelTracinhos.Name = "LabelTracinhos"
        Me.LabelTracinhos.Size = New System.Drawing.Size(35, 12)
        Me.LabelTracinhos.TabIndex = 106
        Me.LabelTracinhos.Text = ">>>>>"
        'PictureBox2
        Me.PictureBox2.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.InitialImage = Nothing
        Me.PictureBox2.Location = New System.Drawing.Point(871, 354)
        Me.PictureBox2.MaximumSize = New System.Drawing.Size(207, 226)
        Me.PictureBox2.MinimumSize = New System.Drawing.Size(207, 226)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(207, 226)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 107
        Me.PictureBox2.TabStop = False
        'PictureBox1
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(871, 122)
        Me.PictureBox1.MaximumSize = New System.Drawing.Size(207, 226)
        Me.PictureBox1.MinimumSize = New System.Drawing.Size(207, 226)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(207, 226)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 108
        Me.PictureBox1.TabStop = False
        'LabelSemelhanca
        Me.LabelSemelhanca.AutoSize = True
        Me.LabelSemelhanca.BackColor = System.Drawing.Color.Transparent
        Me.LabelSemelhanca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSemelhanca.ForeColor = System.Drawing.Color.Gold
        Me.LabelSemelhanca.Location = New System.Drawing.Point(867, 41)
        Me.LabelSemelhanca.Name = "LabelSemelhanca"
        Me.LabelSemelhanca.Size = New System.Drawing.Size(19, 13)
        Me.LabelSemelhanca.TabIndex = 112
        Me.LabelSemelhanca.Text = "..."
        'LabelPercentualBarra
        Me.LabelPercentualBarra.AutoSize = True
        Me.LabelPercentualBarra.BackColor = System.Drawing.Color.Transparent
        Me.LabelPercentualBarra.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPercentualBarra.ForeColor = System.Drawing.Color.Gold
        Me.LabelPercentualBarra.Location = New System.Drawing.Point(809, 598)
        Me.LabelPercentualBarra.Name = "LabelPercentualBarra"
        Me.LabelPercentualBarra.Size = New System.Drawing.Size(19, 13)
        Me.LabelPercentualBarra.TabIndex = 144
        Me.LabelPercentualBarra.Text = "..."
        'LabelTotalRemovido
        Me.LabelTotalRemovido.AutoSize = True
        Me.LabelTotalRemovido.BackColor = System.Drawing.Color.Transparent
        Me.LabelTotalRemovido.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTotalRemovido.ForeColor = System.Drawing.Color.Chartreuse
        Me.LabelTotalRemovido.Location = New System.Drawing.Point(227, 681)
        Me.LabelTotalRemovido.Name = "LabelTotalRemovido"
        Me.LabelTotalRemovido.Size = New System.Drawing.Size(19, 15)
        Me.LabelTotalRemovido.TabIndex = 146
        Me.LabelTotalRemovido.Text = "..."
        'Label46
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.Chartreuse
        Me.Label46.Location = New System.Drawing.Point(9, 681)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(210, 15)
        Me.Label46.TabIndex = 145
        Me.Label46.Text = "Total removido por duplicidade:"
        'LabelPercent
        Me.LabelPercent.AutoSize = True
        Me.LabelPercent.BackColor = System.Drawing.Color.Transparent
        Me.LabelPercent.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPercent.ForeColor = System.Drawing.Color.Gold
        Me.LabelPercent.Location = New System.Drawing.Point(960, 102)
        Me.LabelPercent.Name = "LabelPercent"
        Me.LabelPercent.Size = New System.Drawing.Size(20, 16)
        Me.LabelPercent.TabIndex = 147
        Me.LabelPercent.Text = "..."
        'Timer1
        Me.Timer1.Interval = 1000
        'Form1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(854, 721)
        Me.Controls.Add(Me.LabelPercent)
        Me.Controls.Add(Me.LabelTotalRemovido)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.LabelPercentualBarra)
        Me.Controls.Add(Me.LabelTracinhos)
        Me.Controls.Add(Me.LabelNomeNovo)
        Me.Controls.Add(Me.LabelNomeAntigo)
        Me.Controls.Add(Me.LabelAndamentodasBuscas)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.LabelTotalRenomeado)
        Me.Controls.Add(Me.LabelSemelhanca)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.LabelTotalMovidoParaRepetidos)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.LabelContagem)
        Me.Controls.Add(Me.Renomeia)
        Me.Controls.Add(Me.ProgressBar1)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(1128, 764)
        Me.MinimumSize = New System.Drawing.Size(874, 764)
        Me.Name = "Form1"
        Me.Text = "RENOMEIA by autor@mail.example - versão 09.2019"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBoxMacros.ResumeLayout(False)
        Me.GroupBoxMacros.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.Renomeia.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
