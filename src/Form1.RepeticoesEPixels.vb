' Scans a folder's file names for a piece of text that appears twice in a row, either directly or
' joined by a hyphen, and renames each such file to the single form, showing progress and errors
' on the form. It also has bitmap helpers that resize an image, convert it to 32-bit ARGB, and
' mark per-pixel brightness differences between two images of the same size. The rename handler
' runs as a BackgroundWorker handler but hands itself to the UI thread. For that reason it pumps
' messages with Application.DoEvents and checks the shared interrupt flag between steps. Diff1
' stores its counts in form fields and recolours the second image in place.
Imports System.Runtime.InteropServices
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub BWCorrigeRepeticoes_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles BWCorrigeRepeticoes.DoWork
        ' The method calls itself again on the UI thread, so every control update below happens
        ' there. The worker thread only waits for that call to return.
        If InvokeRequired Then Invoke(New System.ComponentModel.DoWorkEventHandler(AddressOf BWCorrigeRepeticoes_DoWork), sender, e) : Return

        Try
            Dim TotalRepetidosRenomeado As Integer = 0
            Dim Arquivos As IO.FileInfo()
            Dim Arquivo As IO.FileInfo
            ' Only files directly in the folder are listed, because GetFiles with a pattern and no
            ' search option does not recurse.
            Arquivos = DirDiretorio.GetFiles("*.*")
            If Arquivos.Length >= 1 Then
                ProgressBar1.Value = 0
                For Indice As Integer = 0 To Arquivos.Length - 1
                    ' The flag is cleared when a run starts, not here, so the run stops as a whole.
                    Application.DoEvents()
                    If interrompe = True Then Exit For
                    ProgressBar1.Maximum = 100
                    ' This is the percentage done before the current file: file index 3 of 12
                    ' gives 25. The bar therefore never reaches 100 inside the loop and is set
                    ' back to 0 afterwards.
                    ProgressBar1.Value = CInt(Indice * 100 / Arquivos.Length)
                    ChangeProgBarColor(ProgressBar1, ProgressBarColor.Green)
                    LabelPercentualBarra.Text = ProgressBar1.Value.ToString + " %"
                    ' The count on the right is TotalNaPasta, a form field not set in this method,
                    ' not Arquivos.Length.
                    LabelContagem.Text = Indice.ToString + " / " + TotalNaPasta.ToString
                    Arquivo = Arquivos(Indice)
                    Label2.Text = Arquivo.Name

                    Dim substring As String = "/"
                    If IO.File.Exists(DirDiretorio.FullName & Arquivo.Name) Then
                        Try
                            Dim newvalue As String = Arquivo.Name
                            ' i is the 1-based start of the candidate piece. Starts run up to ten
                            ' characters before the end of the name, so a 14-character name tries
                            ' starts 1 to 4, and a name of ten characters or fewer is never
                            ' checked.
                            For i As Integer = 1 To Arquivo.Name.Length - 10 'deslocamento 5 letras
                                Application.DoEvents()
                                If interrompe = True Then Exit For
                                For j As Integer = 4 To Arquivo.Name.Length
                                    Application.DoEvents()
                                    If interrompe = True Then Exit For
                                    If i < Arquivo.Name.Length - 5 Then '' se não é o úlltimo
                                        ' Mid takes j+1 characters from position i, cut short at
                                        ' the end of the name, so the shortest piece is five
                                        ' characters. For "abcdeabcde.txt" with i=1 and j=4, the
                                        ' piece is "abcde" and the name holds it twice in a row.
                                        substring = Mid(Arquivo.Name, i, j + 1)
                                        ' The match ignores case. The new name comes out all lower
                                        ' case because the replacement works on the lowered name.
                                        If Arquivo.Name.ToLower.Contains(substring.ToLower & substring.ToLower) Then
                                            ' Replace collapses every adjacent double of the
                                            ' piece, not only the first, so "abcdeabcde.txt"
                                            ' becomes "abcde.txt".
                                            newvalue = Replace(Arquivo.Name.ToLower, substring.ToLower & substring.ToLower, substring.ToLower)
                                            LabelArquivoComRepeticao.Text = Arquivo.Name
                                            LabelArquivoComRepeticaoNovoNome.Text = newvalue.ToString
                                            TotalRepetidosRenomeado += 1
                                            LabelTotalRepetidosRenomeados.Text = TotalRepetidosRenomeado.ToString
                                            ' Exit Try leaves both loops once the file is renamed,
                                            ' so its old name is not tested or counted again.
                                            RenomeiaTexto(Arquivo.Extension, newvalue, Arquivo.Name)
                                            Exit Try
                                        ElseIf Arquivo.Name.ToLower.Contains(substring.ToLower & "-" & substring.ToLower) Then
                                            newvalue = Replace(Arquivo.Name.ToLower, substring.ToLower & "-" & substring.ToLower, substring.ToLower)
                                            LabelArquivoComRepeticao.Text = Arquivo.Name
                                            LabelArquivoComRepeticaoNovoNome.Text = newvalue.ToString
                                            TotalRepetidosRenomeado += 1
                                            LabelTotalRepetidosRenomeados.Text = TotalRepetidosRenomeado.ToString
                                            RenomeiaTexto(Arquivo.Extension, newvalue, Arquivo.Name)
                                            Exit Try
                                        End If
                                    End If
                                Next
                            Next
                        Catch ex As Exception
                            ' An error on one file is appended to the error box, and the outer
                            ' loop goes on with the next file.
                            RichTextBoxErros.Text += "ErroCR: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                        End Try
                    End If
                Next
                ProgressBar1.Value = 0
                LabelPercentualBarra.Text = ProgressBar1.Value.ToString + " %"
            End If
            ' The summary below runs whether the loop finished or was interrupted. It appends
            ' "FIM" to the rename count and resets the other counters and labels.
            Erase Arquivos
            LabelTotalRepetidosRenomeados.Text += "  FIM"
            LabelContagem.Text = "0 / 0"
            LabelTotalMovidoParaRepetidos.Text = 0
            TotalRenomeado = 0
            LabelTotalRenomeado.Text = TotalRenomeado.ToString
            LabelAndamentodasBuscas.Text = "..."

        Catch ex As Exception
            ' Failures in listing the folder or in the final label updates are logged the same way
            ' as per-file errors.
            RichTextBoxErros.Text += "ErroCR: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
        End Try

    End Sub

    Public Shared Function ResizeImage(InputImage As Image, W As Integer, H As Integer) As Image
        Try
            ' Creates a new bitmap scaled to W by H and leaves the input image as it was.
            Return New Bitmap(InputImage, New Size(W, H))
        Catch ex As Exception
            ' After showing the error, the same constructor is called again, so a repeated failure
            ' reaches the caller.
            MsgBox(ex.Message + vbCrLf + ex.StackTrace + vbCrLf)
            Return New Bitmap(InputImage, New Size(W, H))
        End Try
    End Function

    Private Function Diff1(ByVal imgx As Bitmap, ByVal imgY As Bitmap) As Image
        Dim bmdSource As Imaging.BitmapData = Nothing, bmdModify As Imaging.BitmapData = Nothing
        Try
            ' Images of different sizes return the second image untouched and leave the counters
            ' as they were.
            If imgx.Size <> imgY.Size Then
                Return imgY
            End If
            ' The locked rectangle uses the form's W and H fields rather than the images' own
            ' size, so those fields must match the image dimensions.
            bmdSource = imgx.LockBits(New Rectangle(0, 0, W, H), System.Drawing.Imaging.ImageLockMode.ReadWrite, imgx.PixelFormat)
            bmdModify = imgY.LockBits(New Rectangle(0, 0, W, H), System.Drawing.Imaging.ImageLockMode.ReadWrite, imgx.PixelFormat)
            Dim bmpSourcePW = bmdSource.Scan0
            Dim bmpmodifyPW = bmdModify.Scan0
            Dim i As Integer
            Dim blue = 0
            Dim green = 1
            Dim red = 2
            Dim alpha = 3
            Dim rSource As Integer
            Dim rmodify As Integer
            ' Stride is the byte width of one row including padding, so stride times H covers the
            ' whole locked buffer.
            Dim lenbmpSource = bmdSource.Stride * H
            Dim lenbmpmodify = bmdModify.Stride * H
            Dim arrSource(lenbmpSource) As Byte
            Dim arrmodify(lenbmpSource) As Byte
            System.Runtime.InteropServices.Marshal.Copy(bmpSourcePW, arrSource, 0, lenbmpSource)
            System.Runtime.InteropServices.Marshal.Copy(bmpmodifyPW, arrmodify, 0, lenbmpmodify)
            ContagemA = 0
            ContagemB = 0
            ContagemC = 0
            ' The offsets assume 4 bytes per pixel in blue, green, red, alpha order. A step of 4
            ' visits every pixel and 8 visits every other one. A step that is not a multiple of 4
            ' mixes up the channels. A step below 1 is taken as 1, so the loop always ends.
            For i = 0 To lenbmpSource - 4 Step Math.Max(1, CInt(TextBoxComparaPixels.Text))
                ' Brightness is taken as the sum of red, green and blue, from 0 to 765. Alpha is
                ' not part of the comparison.
                rSource = arrSource(i + red)
                rSource += arrSource(i + green)
                rSource += arrSource(i + blue)
                rmodify = arrmodify(i + red)
                rmodify += arrmodify(i + green)
                rmodify += arrmodify(i + blue)
                arrmodify(i + alpha) = 255
                ' With the trackbar at 30, a source sum of 400 against 350 differs by 50 and is
                ' painted R0 G185 B255 (ContagemA). The reverse, 350 against 400, is painted R255
                ' G0 B200 (ContagemB). A gap of 30 or less is painted black (ContagemC).
                If (rSource - rmodify) > TrackBar1.Value Then
                    arrmodify(i + red) = 0
                    arrmodify(i + green) = 185
                    arrmodify(i + blue) = 255
                    ContagemA += 1
                ElseIf (rmodify - rSource) > TrackBar1.Value Then
                    arrmodify(i + red) = 255
                    arrmodify(i + green) = 0
                    arrmodify(i + blue) = 200
                    ContagemB += 1
                Else
                    arrmodify(i + red) = 0
                    arrmodify(i + green) = 0
                    arrmodify(i + blue) = 0
                    ContagemC += 1
                End If
            Next
            ' The recoloured bytes are written back before unlocking. Pixels skipped by the step
            ' keep their original values.
            Marshal.Copy(arrmodify, 0, bmpmodifyPW, lenbmpmodify)
            imgx.UnlockBits(bmdSource)
            imgY.UnlockBits(bmdModify)
            ' The second image is changed in place and returned, while the first is only read.
            Return imgY
        Catch ex As Exception
            ' A failure after locking leaves the bitmaps usable.
            If bmdModify IsNot Nothing Then imgY.UnlockBits(bmdModify)
            If bmdSource IsNot Nothing Then imgx.UnlockBits(bmdSource)
            MsgBox(ex.Message + vbCrLf + ex.StackTrace + vbCrLf)
            ' On failure the first, unmodified image is returned instead.
            Return (imgx)
        End Try
    End Function

    Public Shared Function ConvertToARGB(ByVal original As Bitmap) As Bitmap
        Try
            ' Drawing the original onto a new 32bpp ARGB canvas gives the 4-bytes-per-pixel layout
            ' that Diff1's offsets assume.
            Dim bmp = New Bitmap(original.Width, original.Height, Imaging.PixelFormat.Format32bppArgb)
            ' The source resolution is copied because DrawImageUnscaled draws at the image's
            ' physical size, and differing DPI would make the drawing scale.
            bmp.SetResolution(original.HorizontalResolution, original.VerticalResolution)
            Dim g = Graphics.FromImage(bmp)
            g.DrawImageUnscaled(original, 0, 0)
            g.Dispose()
            Return bmp
        Catch ex As Exception
            ' On failure the original bitmap comes back unconverted, so its pixel format may not
            ' be ARGB.
            Return original
        End Try
    End Function

End Class
