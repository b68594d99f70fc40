Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents RichTextBoxLista As System.Windows.Forms.RichTextBox
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents LabelTotalRemovido As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents LabelL12 As System.Windows.Forms.Label
    Friend WithEvents Labell20 As System.Windows.Forms.Label
    Friend WithEvents TextBoxApartir As System.Windows.Forms.TextBox
    Friend WithEvents LabelL7 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents TextBoxContenhaTexto As System.Windows.Forms.TextBox
    Friend WithEvents LabelPercent As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxAjustaNumeracao As System.Windows.Forms.CheckBox
    Friend WithEvents TextBoxSerial As System.Windows.Forms.TextBox
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents LabelValidade As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonManterAntesDepois As System.Windows.Forms.Button
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents TextBoxAntesDepois As System.Windows.Forms.TextBox
    Friend WithEvents RadioButtonAntes As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonDepois As System.Windows.Forms.RadioButton
    Friend WithEvents BackgroundWorkerAntesDepois As System.ComponentModel.BackgroundWorker

    Public Enum ProgressBarColor As Integer
        Green = 1
        Red = 2
        Yellow = 3
    End Enum

End Class
