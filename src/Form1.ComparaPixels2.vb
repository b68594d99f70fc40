' Decides whether two image files show the same picture and, if they do, keeps one and either
' deletes the other or moves it into a "repetidos" subfolder of DirDiretorio. Each file is copied
' to a temporary name and loaded into PictureBox1 or PictureBox2. Both images are then resampled
' to W×H and passed through ConvertToARGB into Diff1, whose counts ContagemA, ContagemB and
' ContagemC give the similarity. The image with more pixels is kept; on a tie, the repeat is kept
' only if its copy has more bytes. Results go to the form's labels, the counters TotalRemovido and
' TotalMovido, and RichTextBoxErros, which collects every logged error.
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Drawing
Imports System.Security.Cryptography

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Has no As clause, so the Boolean results come back as Object. Returns True when the pair was
    ''' judged identical and handled, when renaming the original out of the way fails, when either
    ''' path is missing, or after Erro31 or Erro32. Returns False when the pair differs, when a
    ''' copy, measure or load fails, or when a copy of 5 bytes or less leads to its source being
    ''' deleted.
    ''' </summary>
    Function ComparaPixels2(ByVal ArquivoOriginal As String, ByVal ArquivoRepetido As String)
        LabelFase.Text = "7"

        ' And evaluates both Exists calls. If either is False, the whole body is skipped and
        ' execution drops to the end, which clears both PictureBoxes and returns True.
        If System.IO.File.Exists(ArquivoOriginal) And System.IO.File.Exists(ArquivoRepetido) Then
            Dim TotalPixelsOriginal As Integer = 0
            Dim TotalPixelsRepetido As Integer = 0
            Dim TempOriginal As String
            Dim TempRepetido As String
            Dim TempOriginalInfo As System.IO.FileInfo
            ' TempTam1 is the byte length of the original's temporary copy. It rejects copies of 5
            ' bytes or less and breaks a tie when both images have the same pixel count.
            Dim TempTam1 As Long
            Dim TempRepetidoInfo As System.IO.FileInfo
            Dim TempTam2 As Long
            ' Tentativas is one attempt counter shared by the three retry loops below. Each loop
            ' allows 8 tries and is reset to 0 before the next loop starts.
            Dim Tentativas As Integer
            ' Prosseguir is cleared when the original's copy is 5 bytes or less. Together with
            ' Prosseguir2 it decides which source files are deleted and whether the repeat takes
            ' the original's name.
            Dim Prosseguir As Boolean
            Dim Prosseguir2 As Boolean
            Try

                ' This outer Do body runs once. The copy either succeeds and leaves through Exit
                ' Do, or fails and returns False.
                Do
                    ' The name changes only once per second, so the inner loop spins until the
                    ' clock ticks whenever a file with the current name exists in DirDiretorio.
                    TempOriginal = "Temp1-" & Format(Now, "HH-mm-ss") & ".jpg"
                    Do While System.IO.File.Exists(DirDiretorio.FullName + TempOriginal)
                        TempOriginal = "Temp1-" & Format(Now, "HH-mm-ss") & ".jpg"
                    Loop
                    Try
                        ' The images are loaded from these copies because Image.FromFile keeps its
                        ' file locked. Working from copies leaves the source files free to be
                        ' renamed, moved or deleted further down. A failed copy is logged and the
                        ' pair is left as it is.
                        My.Computer.FileSystem.CopyFile(ArquivoOriginal, DirDiretorio.FullName + TempOriginal.ToString, True)
                        Exit Do
                    Catch ex As Exception
                        ' Erro34 is the code for a failed copy of either file. The method returns
                        ' False before any image is loaded.
                        RichTextBoxErros.Text &= "Erro34: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                        Return False
                    End Try
                Loop

                ' Same naming and copy steps for the repeat. The Temp2- prefix keeps the two
                ' copies apart even when both names are made in the same second.
                Do
                    TempRepetido = "Temp2-" & Format(Now, "HH-mm-ss") & ".jpg"
                    Do While System.IO.File.Exists(DirDiretorio.FullName + TempRepetido)
                        TempRepetido = "Temp2-" & Format(Now, "HH-mm-ss") & ".jpg"
                    Loop
                    Try
                        My.Computer.FileSystem.CopyFile(ArquivoRepetido, DirDiretorio.FullName + TempRepetido.ToString, True)
                        Exit Do
                    Catch ex As Exception
                        RichTextBoxErros.Text &= "Erro34: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                        Return False
                    End Try
                Loop

                ' Shows the full source paths while the pair is processed. They are reset to "..."
                ' if either image cannot be loaded.
                LabelOriginal.Text = ArquivoOriginal.ToString
                LabelComparar.Text = ArquivoRepetido.ToString

                ' The sizes are read once from the copies, not the sources, before the retry loop.
                ' FileInfo.Length throws if the copy is gone, which lands in the outer handler as
                ' Erro32. Each path here is DirDiretorio.FullName joined directly to a bare name,
                ' so FullName is expected to end with a path separator.
                TempOriginalInfo = New System.IO.FileInfo(DirDiretorio.FullName + TempOriginal)
                TempTam1 = TempOriginalInfo.Length
                TempRepetidoInfo = New System.IO.FileInfo(DirDiretorio.FullName + TempRepetido)
                TempTam2 = TempRepetidoInfo.Length
                Tentativas = 0

                Prosseguir = True
                Prosseguir2 = True

                Tentativas = 0
                ' Loads the original's copy with retries. A failed Image.FromFile waits 300 ms,
                ' pumps the message queue and restarts this loop body through Continue While,
                ' rechecking existence and size. The loop gives up after the 8th attempt, when
                ' Tentativas reaches 8.
                While True
                    Tentativas += 1
                    Try
                        ' Images are loaded only when both copies exist and both are over 5 bytes.
                        ' Otherwise the Else branch below deals with tiny copies.
                        If System.IO.File.Exists(DirDiretorio.FullName + TempOriginal.ToString) And System.IO.File.Exists(DirDiretorio.FullName + TempRepetido.ToString) And TempTam1 > 5 And TempTam2 > 5 Then
                            Try
                                ' Image.FromFile keeps this temporary copy locked until the image
                                ' is disposed. That happens in the resampling step, where the
                                ' loaded image is replaced by a new bitmap.
                                PictureBox1.Image = Image.FromFile(DirDiretorio.FullName + TempOriginal.ToString)
                            Catch ex As Exception
                                Threading.Thread.Sleep(300)
                                System.Windows.Forms.Application.DoEvents()
                                If Tentativas < 8 Then
                                    Continue While
                                Else
                                    Prosseguir = False
                                    ' Resetting both labels to "..." shows that this pair was not
                                    ' compared.
                                    LabelOriginal.Text = "..."
                                    LabelComparar.Text = "..."
                                    Return False
                                End If
                            End Try
                            ' Tentativas restarts at 0 so the repeat gets its own 8 attempts. This
                            ' inner While ends through Exit While on success. After 8 failures it
                            ' returns False with the labels reset.
                            Tentativas = 0
                            While True
                                Tentativas += 1
                                Try
                                    PictureBox2.Image = Image.FromFile(DirDiretorio.FullName + TempRepetido.ToString)
                                    Exit While
                                Catch ex As Exception
                                    Threading.Thread.Sleep(300)
                                    System.Windows.Forms.Application.DoEvents()
                                    If Tentativas < 8 Then
                                        Continue While
                                    Else
                                        Prosseguir2 = False
                                        LabelOriginal.Text = "..."
                                        LabelComparar.Text = "..."
                                        Return False
                                    End If
                                End Try
                            End While

                            ' Or evaluates both sides. A load that left either box without an
                            ' image ends the comparison with False.
                            If PictureBox1.Image Is Nothing Or PictureBox2.Image Is Nothing Then
                                Return False
                            End If


                            If Prosseguir = False And Prosseguir2 = False Then
                                Try
                                    My.Computer.FileSystem.DeleteFile(ArquivoOriginal.ToString)
                                    TotalRemovido += 1
                                    LabelTotalRemovido.Text = TotalRemovido.ToString
                                Catch ex As Exception

                                End Try

                                Try
                                    My.Computer.FileSystem.DeleteFile(ArquivoRepetido.ToString)
                                    TotalRemovido += 1
                                    LabelTotalRemovido.Text = TotalRemovido.ToString
                                Catch ex As Exception

                                End Try

                                Return False
                            End If

                            If Prosseguir = False Then
                                Try
                                    My.Computer.FileSystem.DeleteFile(ArquivoOriginal.ToString)
                                    TotalRemovido += 1
                                    LabelTotalRemovido.Text = TotalRemovido.ToString
                                Catch ex As Exception

                                End Try
                                Try
                                    Dim NomeTemp1 As String
                                    NomeTemp1 = Replace(ArquivoOriginal.ToString, DirDiretorio.FullName, "", 1, -1, vbBinaryCompare)
                                    My.Computer.FileSystem.RenameFile(ArquivoRepetido.ToString, NomeTemp1)
                                Catch ex As Exception

                                End Try
                                Return False
                            End If


                            If Prosseguir2 = False Then
                                Try
                                    My.Computer.FileSystem.DeleteFile(ArquivoRepetido.ToString)
                                    TotalRemovido += 1
                                    LabelTotalRemovido.Text = TotalRemovido.ToString
                                Catch ex As Exception

                                End Try
                                Return False
                            End If

                            ' Ratio is the width-to-height ratio of the target size W×H that both
                            ' images are stretched to below. For W = 800 and H = 600 it is about
                            ' 1.33.
                            Ratio = W / H

                        Else
                            ' Reached when a copy is missing or is 5 bytes or less. A source whose
                            ' copy is that small is deleted and its flag cleared. Each successful
                            ' delete raises TotalRemovido and refreshes its label.
                            If TempTam1 <= 5 Then
                                Try
                                    My.Computer.FileSystem.DeleteFile(ArquivoOriginal.ToString)
                                    TotalRemovido += 1
                                    LabelTotalRemovido.Text = TotalRemovido.ToString
                                Catch ex As Exception

                                End Try
                                Prosseguir = False
                            End If
                            If TempTam2 <= 5 Then
                                Try
                                    My.Computer.FileSystem.DeleteFile(ArquivoRepetido.ToString)
                                    TotalRemovido += 1
                                    LabelTotalRemovido.Text = TotalRemovido.ToString
                                Catch ex As Exception

                                End Try
                                Prosseguir2 = False
                            End If


                            ' Both copies were tiny, so both sources were already deleted above.
                            ' My.Computer.FileSystem.DeleteFile throws for a missing file, so the
                            ' empty Catch blocks swallow that and the counter is not raised a
                            ' second time.
                            If Prosseguir = False And Prosseguir2 = False Then
                                Try
                                    My.Computer.FileSystem.DeleteFile(ArquivoOriginal.ToString)
                                    TotalRemovido += 1
                                    LabelTotalRemovido.Text = TotalRemovido.ToString
                                Catch ex As Exception

                                End Try
                                Try
                                    My.Computer.FileSystem.DeleteFile(ArquivoRepetido.ToString)
                                    TotalRemovido += 1
                                    LabelTotalRemovido.Text = TotalRemovido.ToString
                                Catch ex As Exception

                                End Try
                                Return False
                            End If


                            ' Only the original's copy was tiny. The original is gone, and the
                            ' repeat is renamed into its place so the usable file carries the
                            ' original's name.
                            If Prosseguir = False Then
                                Try
                                    My.Computer.FileSystem.DeleteFile(ArquivoOriginal.ToString)
                                    TotalRemovido += 1
                                    LabelTotalRemovido.Text = TotalRemovido.ToString
                                Catch ex As Exception

                                End Try
                                Try
                                    Dim NomeTemp1 As String
                                    ' RenameFile takes a bare name, not a path, so Replace strips
                                    ' the DirDiretorio.FullName prefix. With FullName C:\dir\ and
                                    ' source C:\dir\a.jpg, NomeTemp1 is a.jpg.
                                    NomeTemp1 = Replace(ArquivoOriginal.ToString, DirDiretorio.FullName, "", 1, -1, vbBinaryCompare)
                                    My.Computer.FileSystem.RenameFile(ArquivoRepetido.ToString, NomeTemp1.ToString)
                                Catch ex As Exception

                                End Try
                                Return False
                            End If


                            ' Only the repeat's copy was tiny. Its source was deleted above, the
                            ' original stays as it is, and the result is False.
                            If Prosseguir2 = False Then
                                Try
                                    My.Computer.FileSystem.DeleteFile(ArquivoRepetido.ToString)
                                    TotalRemovido += 1
                                    LabelTotalRemovido.Text = TotalRemovido.ToString
                                Catch ex As Exception

                                End Try
                                Return False
                            End If

                        End If
                        ' Both images are loaded, so the loop ends and the pixel comparison
                        ' starts. Any exception not caught inside the loop returns False.
                        Exit While

                    Catch ex As Exception
                        Return False
                    End Try
                End While

                ' The pixel counts come from fresh Image objects that Using disposes at once, so
                ' they hold no lock beyond the ones the PictureBox images hold. A failure to open
                ' either copy returns False.
                Try
                    Try
                        Using Medida As Image = Image.FromFile(DirDiretorio.FullName + TempOriginal.ToString)
                            ' Width times Height is the pixel count that decides which file is
                            ' kept. A 1920×1080 image gives 2,073,600.
                            TotalPixelsOriginal = Medida.Width * Medida.Height
                        End Using
                    Catch ex As Exception
                        Return False
                    End Try
                    Try
                        Using Medida As Image = Image.FromFile(DirDiretorio.FullName + TempRepetido.ToString)
                            TotalPixelsRepetido = Medida.Width * Medida.Height
                        End Using
                    Catch ex As Exception
                        Return False
                    End Try

                    Tentativas = 0
                    ' Resamples with up to 8 attempts and no pause between them. After the 8th
                    ' failure the error is logged as ErroK, and the comparison goes on with the
                    ' images as they stand.
                    While True
                        Tentativas += 1
                        ' An empty box ends the comparison with False before any resampling.
                        If PictureBox1.Image Is Nothing Or PictureBox2.Image Is Nothing Then
                            Return False
                        End If
                        Try
                            ' Both images are resampled to W×H so the pixel comparison works on
                            ' bitmaps of equal size, whatever the source dimensions.
                            ' The replaced images are disposed, which also frees the temporary files.
                            Dim Anterior2 As Image = PictureBox2.Image, Anterior1 As Image = PictureBox1.Image
                            ' New Bitmap(Image, Size) draws the source stretched to exactly W×H,
                            ' so the aspect ratio is not kept. Two pictures that differ only in
                            ' scale become the same size here.
                            PictureBox2.Image = New Bitmap(Anterior2, New Size(W, H))
                            Anterior2.Dispose()
                            PictureBox1.Image = New Bitmap(Anterior1, New Size(W, H))
                            Anterior1.Dispose()
                            ' The pause and DoEvents let the form repaint both boxes before Diff1
                            ' runs.
                            Threading.Thread.Sleep(300)
                            System.Windows.Forms.Application.DoEvents()
                            Exit While
                        Catch ex As Exception
                            If Tentativas < 8 Then
                                Continue While
                            Else
                                RichTextBoxErros.Text &= "ErroK: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                Exit While
                            End If
                        End Try
                    End While

                    ' The wait cursor covers only Diff1 and is restored on both its success and
                    ' failure paths.
                    Cursor = Cursors.WaitCursor

                    Try
                        ' ContagemA, ContagemB and ContagemC are read right after this call. Any
                        ' exception here ends the method with False.
                        Diff1(ConvertToARGB(PictureBox1.Image), ConvertToARGB(PictureBox2.Image))
                    Catch
                        Cursor = Cursors.Default
                        Return False
                    End Try

                    Cursor = Cursors.Default

                    ' NomeTemp is the original's name relative to DirDiretorio. The kept file ends
                    ' up under this name, and it is also the base name used inside "repetidos".
                    Dim NomeTemp As String
                    NomeTemp = Replace(ArquivoOriginal.ToString, DirDiretorio.FullName, "")

                    ' Percentagem is an Integer, so the Double results below are rounded on
                    ' assignment, to the nearest whole number with ties to even.
                    Dim Percentagem As Integer = 0

                    ' The pair counts as identical when both ContagemA/ContagemC and
                    ' ContagemB/ContagemC are below 0.05.
                    If ContagemA / ContagemC < 0.05 And ContagemB / ContagemC < 0.05 Then

                        ' By operator precedence only the second ratio is halved. With A = 20, B =
                        ' 40 and C = 1000, the sum is 0.02 + 0.02 = 0.04, so Percentagem = 100 − 4
                        ' = 96.
                        Percentagem = 100 - ((ContagemA / ContagemC + ContagemB / ContagemC / 2) * 100)


                        LabelSemelhanca.Text = "Arquivos idênticos -> " + Percentagem.ToString + "% de semelhança"

                        LabelPercent.Text = Percentagem.ToString + "%"
                        ' Chartreuse and YellowGreen mark an identical pair. The different-pair
                        ' branch uses DodgerBlue and Red.
                        LabelPercent.ForeColor = Color.Chartreuse
                        LabelOriginal.ForeColor = Color.YellowGreen
                        LabelComparar.ForeColor = Color.YellowGreen
                        LabelSemelhanca.ForeColor = Color.YellowGreen

                        Dim TempOriginalParado As String
                        ' TempOriginalParado is a Temp3- name not yet present in DirDiretorio. It
                        ' is made with the same spin-until-free step as the copies, and the
                        ' original is parked under it.
                        TempOriginalParado = "Temp3-" & Format(Now, "HH-mm-ss") & ".jpg"
                        Do While System.IO.File.Exists(DirDiretorio.FullName + TempOriginalParado)
                            TempOriginalParado = "Temp3-" & Format(Now, "HH-mm-ss") & ".jpg"
                        Loop

                        ' The original has fewer pixels, so the repeat is kept. The original's
                        ' name must be vacated first, by renaming it to TempOriginalParado, before
                        ' the repeat can be renamed onto it. Only then is the file in
                        ' TempOriginalParado deleted or moved to "repetidos".
                        If TotalPixelsOriginal < TotalPixelsRepetido Then


                            ' When CheckBoxEliminaRepetidas is checked, the parked original is
                            ' deleted. When it is unchecked, the code from the next Do Until moves
                            ' the parked original into "repetidos" instead.
                            If CheckBoxEliminaRepetidas.Checked = True Then

                                ' Loops until the renamed file appears in DirDiretorio; a failed
                                ' rename is logged and both files are left as they are.
                                Do Until System.IO.File.Exists(DirDiretorio.FullName + TempOriginalParado)
                                    Try
                                        ' RenameFile takes only a new name, so the parked file
                                        ' stays in the original's folder. The Exists test expects
                                        ' that folder to be DirDiretorio.
                                        My.Computer.FileSystem.RenameFile(ArquivoOriginal.ToString, TempOriginalParado)
                                        If System.IO.File.Exists(DirDiretorio.FullName + TempOriginalParado) Then
                                            Exit Do
                                        End If
                                    Catch ex As Exception
                                        RichTextBoxErros.Text &= "Erro1: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                        Return True
                                    End Try
                                Loop
                                ' The repeat takes the original's freed name. A failure is logged
                                ' as Erro2 and processing continues, leaving the original parked
                                ' under its Temp3- name.
                                Try
                                    My.Computer.FileSystem.RenameFile(ArquivoRepetido.ToString, NomeTemp.ToString)
                                Catch ex As Exception
                                    RichTextBoxErros.Text &= "Erro2: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                End Try

                                If System.IO.File.Exists(DirDiretorio.FullName & "repetidos\" & NomeTemp.ToString) Then
                                    Try
                                        Dim NomeTemp1 As String
                                        NomeTemp1 = NomeTemp.ToString
                                        Dim TempLetra As Char
                                        For Each TempLetra In Letras
                                            If interrompe = True Then Exit For
                                            NomeTemp1 = Replace(NomeTemp.ToString, ".jpg", TempLetra.ToString + ".jpg", 1, -1, vbBinaryCompare)
                                            If Not System.IO.File.Exists(DirDiretorio.FullName & "repetidos\" + NomeTemp1.ToString) Then Exit For
                                        Next
                                        My.Computer.FileSystem.DeleteFile(DirDiretorio.FullName + TempOriginalParado)
                                        TotalRemovido += 1
                                        LabelTotalRemovido.Text = TotalRemovido.ToString
                                    Catch ex As Exception
                                        RichTextBoxErros.Text &= "Erro3: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                    End Try
                                Else
                                    Try
                                        My.Computer.FileSystem.DeleteFile(DirDiretorio.FullName + TempOriginalParado)
                                        TotalRemovido += 1
                                        LabelTotalRemovido.Text = TotalRemovido.ToString
                                    Catch ex As Exception
                                        RichTextBoxErros.Text &= "Erro4: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                    End Try
                                End If

                                ' By now the repeat sits under the original's name and the parked
                                ' original has been deleted. Clearing both boxes unhooks the
                                ' resampled bitmaps before True is returned.
                                LabelSemelhanca.Text = "Arquivos idênticos -> " + Percentagem.ToString + "% de semelhança" + vbNewLine + "Removendo repetido"
                                PictureBox1.Image = Nothing
                                PictureBox2.Image = Nothing
                                Return True
                            End If

                            ' Moving variant of the same park-and-rename, logged as Erro5 and
                            ' Erro6. Afterwards the parked original goes into "repetidos" under
                            ' NomeTemp, or under a suffixed name that is still free.
                            Do Until System.IO.File.Exists(DirDiretorio.FullName & TempOriginalParado)
                                Try
                                    My.Computer.FileSystem.RenameFile(ArquivoOriginal.ToString, TempOriginalParado)
                                    If System.IO.File.Exists(DirDiretorio.FullName + TempOriginalParado) Then
                                        Exit Do
                                    End If
                                Catch ex As Exception
                                    RichTextBoxErros.Text &= "Erro5: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                    Return True
                                End Try
                            Loop
                            Try
                                My.Computer.FileSystem.RenameFile(ArquivoRepetido.ToString, NomeTemp.ToString)
                            Catch ex As Exception
                                RichTextBoxErros.Text &= "Erro6: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                            End Try

                            ' Looks for a clash inside "repetidos" before choosing the target
                            ' name.
                            If System.IO.File.Exists(DirDiretorio.FullName + "repetidos\" & NomeTemp.ToString) Then
                                Try
                                    Dim NomeTemp1 As String
                                    NomeTemp1 = NomeTemp.ToString
                                    Dim TempLetra As Char
                                    ' Picks the first character of Letras whose suffixed name is free
                                    ' in "repetidos"; with the character x, "a.jpg" becomes
                                    ' "ax.jpg". Replace is case-sensitive here, so only a
                                    ' lowercase ".jpg" gets the suffix. If interrompe is set, the
                                    ' search stops with the candidate from the previous pass.
                                    For Each TempLetra In Letras
                                        If interrompe = True Then Exit For
                                        NomeTemp1 = Replace(NomeTemp.ToString, ".jpg", TempLetra.ToString + ".jpg", 1, -1, vbBinaryCompare)
                                        If Not System.IO.File.Exists(DirDiretorio.FullName & "repetidos\" + NomeTemp1.ToString) Then Exit For
                                    Next
                                    ' The smaller original, parked under TempOriginalParado, is what
                                    ' goes into "repetidos". If every candidate name was taken,
                                    ' NomeTemp1 holds the last one. MoveFile does not overwrite by
                                    ' default, so the move fails and is logged as Erro7.
                                    My.Computer.FileSystem.MoveFile(DirDiretorio.FullName + TempOriginalParado, DirDiretorio.FullName & "repetidos\" + NomeTemp1.ToString)
                                Catch ex As Exception
                                    RichTextBoxErros.Text &= "Erro7: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                End Try
                            Else
                                Try
                                    ' No clash in "repetidos", so the parked original is moved
                                    ' there under the plain NomeTemp. A failure is logged as
                                    ' Erro8.
                                    My.Computer.FileSystem.MoveFile(DirDiretorio.FullName + TempOriginalParado, DirDiretorio.FullName + "repetidos\" + NomeTemp.ToString)
                                Catch ex As Exception
                                    RichTextBoxErros.Text &= "Erro8: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                End Try
                            End If

                            LabelSemelhanca.Text = "Arquivos idênticos -> " + Percentagem.ToString + "% de semelhança" + vbNewLine + "Movendo repetido"
                            PictureBox1.Image = Nothing
                            PictureBox2.Image = Nothing
                            ' TotalMovido counts pairs handled by a moving branch and feeds
                            ' LabelTotalMovidoParaRepetidos.
                            TotalMovido += 1
                            LabelTotalMovidoParaRepetidos.Text = TotalMovido.ToString
                            Return True

                        End If

                        ' The original has more pixels, so it keeps its name untouched. Only the
                        ' repeat is deleted or moved into "repetidos", under NomeTemp or a
                        ' suffixed name when NomeTemp is taken.
                        If TotalPixelsRepetido < TotalPixelsOriginal Then

                            If CheckBoxEliminaRepetidas.Checked = True Then

                                Try
                                    ' Creates "repetidos" if it is absent. A failure is logged as
                                    ' Erro9, and the delete below still runs.
                                    If Not System.IO.Directory.Exists(DirDiretorio.FullName + "repetidos") Then System.IO.Directory.CreateDirectory(DirDiretorio.FullName + "repetidos")
                                Catch ex As Exception
                                    RichTextBoxErros.Text &= "Erro9: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                End Try

                                If System.IO.File.Exists(DirDiretorio.FullName + "repetidos\" + NomeTemp.ToString) Then
                                    Try
                                        Dim NomeTemp1 As String
                                        NomeTemp1 = NomeTemp.ToString
                                        Dim TempLetra As Char
                                        For Each TempLetra In Letras
                                            If interrompe = True Then Exit For
                                            NomeTemp1 = Replace(NomeTemp.ToString, ".jpg", TempLetra.ToString + ".jpg", 1, -1, vbBinaryCompare)
                                            If Not System.IO.File.Exists(DirDiretorio.FullName + "repetidos\" & NomeTemp1.ToString) Then Exit For
                                        Next
                                        My.Computer.FileSystem.DeleteFile(ArquivoRepetido.ToString)
                                        TotalRemovido += 1
                                        LabelTotalRemovido.Text = TotalRemovido.ToString
                                    Catch ex As Exception
                                        RichTextBoxErros.Text &= "Erro10: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                    End Try
                                Else
                                    Try
                                        ' The repeat's source is deleted outright and counted in
                                        ' TotalRemovido. A failure is logged as Erro11, and True
                                        ' is still returned.
                                        My.Computer.FileSystem.DeleteFile(ArquivoRepetido.ToString)
                                        TotalRemovido += 1
                                        LabelTotalRemovido.Text = TotalRemovido.ToString
                                    Catch ex As Exception
                                        RichTextBoxErros.Text &= "Erro11: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                    End Try
                                End If

                                LabelSemelhanca.Text = "Arquivos idênticos -> " + Percentagem.ToString + "% de semelhança" + vbNewLine + "Removendo repetido"
                                PictureBox1.Image = Nothing
                                PictureBox2.Image = Nothing
                                Return True
                            End If

                            Try
                                ' Creates "repetidos" before the move. A failure is logged as
                                ' Erro12, and the MoveFile below is still tried and logs its own
                                ' error.
                                If Not System.IO.Directory.Exists(DirDiretorio.FullName + "repetidos") Then System.IO.Directory.CreateDirectory(DirDiretorio.FullName + "repetidos")
                            Catch ex As Exception
                                RichTextBoxErros.Text &= "Erro12: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                            End Try

                            If System.IO.File.Exists(DirDiretorio.FullName + "repetidos\" & NomeTemp.ToString) Then
                                Try
                                    Dim NomeTemp1 As String
                                    NomeTemp1 = NomeTemp.ToString
                                    Dim TempLetra As Char
                                    ' Same suffix search as in the first moving branch, but here
                                    ' the repeat's source itself is moved, not a parked original.
                                    For Each TempLetra In Letras
                                        If interrompe = True Then Exit For
                                        NomeTemp1 = Replace(NomeTemp.ToString, ".jpg", TempLetra.ToString + ".jpg", 1, -1, vbBinaryCompare)
                                        If Not System.IO.File.Exists(DirDiretorio.FullName + "repetidos\" & NomeTemp1.ToString) Then Exit For
                                    Next
                                    My.Computer.FileSystem.MoveFile(ArquivoRepetido.ToString, DirDiretorio.FullName + "repetidos\" + NomeTemp1.ToString)
                                Catch ex As Exception
                                    RichTextBoxErros.Text &= "Erro13: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                End Try
                            Else
                                Try
                                    ' No clash, so the repeat is moved under NomeTemp, keeping the
                                    ' original's file name inside "repetidos".
                                    My.Computer.FileSystem.MoveFile(ArquivoRepetido.ToString, DirDiretorio.FullName + "repetidos\" + NomeTemp.ToString)
                                Catch ex As Exception
                                    RichTextBoxErros.Text &= "Erro14: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                End Try
                            End If

                            LabelSemelhanca.Text = "Arquivos idênticos -> " + Percentagem.ToString + "% de semelhança" + vbNewLine + "Movendo repetido"
                            PictureBox1.Image = Nothing
                            PictureBox2.Image = Nothing
                            TotalMovido += 1
                            LabelTotalMovidoParaRepetidos.Text = TotalMovido.ToString
                            Return True
                        End If

                        ' Equal pixel counts, so the byte sizes of the two copies decide. With
                        ' TempTam1 = 120000 and TempTam2 = 125000, the repeat is kept under the
                        ' original's name and the label shows +5000.
                        If TotalPixelsRepetido = TotalPixelsOriginal Then
                            If TempTam1 < TempTam2 Then 'a<b  !!!! Atenção é o contrário

                                ' Same park, rename and delete sequence as in the first case, with
                                ' error codes Erro15 to Erro18.
                                If CheckBoxEliminaRepetidas.Checked = True Then

                                    Do Until System.IO.File.Exists(DirDiretorio.FullName + TempOriginalParado)
                                        Try
                                            My.Computer.FileSystem.RenameFile(ArquivoOriginal.ToString, TempOriginalParado)
                                            If System.IO.File.Exists(DirDiretorio.FullName & TempOriginalParado) Then Exit Do
                                        Catch ex As Exception
                                            RichTextBoxErros.Text &= "Erro15: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                            Return True
                                        End Try
                                    Loop
                                    Try
                                        My.Computer.FileSystem.RenameFile(ArquivoRepetido.ToString, NomeTemp.ToString)
                                    Catch ex As Exception
                                        RichTextBoxErros.Text &= "Erro16: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                    End Try

                                    If System.IO.File.Exists(DirDiretorio.FullName & "repetidos\" & NomeTemp.ToString) Then
                                        Try
                                            Dim NomeTemp1 As String
                                            NomeTemp1 = NomeTemp.ToString
                                            Dim TempLetra As Char
                                            For Each TempLetra In Letras
                                                If interrompe = True Then Exit For
                                                NomeTemp1 = Replace(NomeTemp.ToString, ".jpg", TempLetra.ToString + ".jpg", 1, -1, vbBinaryCompare)
                                                If Not System.IO.File.Exists(DirDiretorio.FullName + "repetidos\" & NomeTemp1.ToString) Then Exit For
                                            Next
                                            My.Computer.FileSystem.DeleteFile(DirDiretorio.FullName + TempOriginalParado)
                                            TotalRemovido += 1
                                            LabelTotalRemovido.Text = TotalRemovido.ToString
                                        Catch ex As Exception
                                            RichTextBoxErros.Text &= "Erro17: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                        End Try
                                    Else
                                        Try
                                            My.Computer.FileSystem.DeleteFile(DirDiretorio.FullName & TempOriginalParado)
                                            TotalRemovido += 1
                                            LabelTotalRemovido.Text = TotalRemovido.ToString
                                        Catch ex As Exception
                                            RichTextBoxErros.Text &= "Erro18: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                        End Try
                                    End If

                                    ' CInt converts the Long byte difference for display. It is
                                    ' positive on this path because TempTam2 > TempTam1.
                                    LabelSemelhanca.Text = "Arquivos idênticos -> " + Percentagem.ToString + "% de semelhança" + vbNewLine + "O novo é maior = +" + CInt(TempTam2 - TempTam1).ToString + vbNewLine + "Removendo repetido"
                                    PictureBox1.Image = Nothing
                                    PictureBox2.Image = Nothing
                                    Return True
                                End If

                                ' Moving variant for the larger repeat, step for step as in the
                                ' first case, with error codes Erro19 to Erro22.
                                Do Until System.IO.File.Exists(DirDiretorio.FullName + TempOriginalParado)
                                    Try
                                        My.Computer.FileSystem.RenameFile(ArquivoOriginal.ToString, TempOriginalParado)
                                        If System.IO.File.Exists(DirDiretorio.FullName & TempOriginalParado) Then Exit Do
                                    Catch ex As Exception
                                        RichTextBoxErros.Text &= "Erro19: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                        Return True
                                    End Try
                                Loop
                                Try
                                    My.Computer.FileSystem.RenameFile(ArquivoRepetido.ToString, NomeTemp.ToString)
                                Catch ex As Exception
                                    RichTextBoxErros.Text &= "Erro20: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                End Try
                                If System.IO.File.Exists(DirDiretorio.FullName + "repetidos\" & NomeTemp.ToString) Then
                                    Try
                                        Dim NomeTemp1 As String
                                        NomeTemp1 = NomeTemp.ToString
                                        Dim TempLetra As Char
                                        For Each TempLetra In Letras
                                            If interrompe = True Then Exit For
                                            NomeTemp1 = Replace(NomeTemp.ToString, ".jpg", TempLetra.ToString + ".jpg", 1, -1, vbBinaryCompare)
                                            If Not System.IO.File.Exists(DirDiretorio.FullName + "repetidos\" + NomeTemp1.ToString) Then Exit For
                                        Next
                                        My.Computer.FileSystem.MoveFile(DirDiretorio.FullName + TempOriginalParado, DirDiretorio.FullName + "repetidos\" + NomeTemp1.ToString)
                                    Catch ex As Exception
                                        RichTextBoxErros.Text &= "Erro21: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                    End Try
                                Else
                                    Try
                                        My.Computer.FileSystem.MoveFile(DirDiretorio.FullName + TempOriginalParado, DirDiretorio.FullName + "repetidos\" + NomeTemp.ToString)
                                    Catch ex As Exception
                                        RichTextBoxErros.Text &= "Erro22: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                    End Try
                                End If

                                LabelSemelhanca.Text = "Arquivos idênticos -> " + Percentagem.ToString + "% de semelhança" + vbNewLine + "O novo é maior = +" + CInt(TempTam2 - TempTam1).ToString + vbNewLine + "Movendo repetido"
                                PictureBox1.Image = Nothing
                                PictureBox2.Image = Nothing
                                TotalMovido += 1
                                LabelTotalMovidoParaRepetidos.Text = TotalMovido.ToString
                                Return True

                            End If

                            ' Reached when the repeat's copy is not larger than the original's.
                            ' The original keeps its name untouched, and the repeat is deleted or
                            ' moved as in the case where the repeat has fewer pixels.
                            If CheckBoxEliminaRepetidas.Checked = True Then

                                ' Creates "repetidos" if needed. A failure is logged as Erro23 and
                                ' does not stop the delete of the repeat.
                                Try
                                    If Not System.IO.Directory.Exists(DirDiretorio.FullName + "repetidos") Then System.IO.Directory.CreateDirectory(DirDiretorio.FullName + "repetidos")
                                Catch ex As Exception
                                    RichTextBoxErros.Text &= "Erro23: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                End Try

                                If System.IO.File.Exists(DirDiretorio.FullName + "repetidos\" & NomeTemp.ToString) Then
                                    Try
                                        Dim NomeTemp1 As String
                                        NomeTemp1 = NomeTemp.ToString
                                        Dim TempLetra As Char
                                        For Each TempLetra In Letras
                                            If interrompe = True Then Exit For
                                            NomeTemp1 = Replace(NomeTemp.ToString, ".jpg", TempLetra.ToString + ".jpg", 1, -1, vbBinaryCompare)
                                            If Not System.IO.File.Exists(DirDiretorio.FullName + "repetidos\" & NomeTemp1.ToString) Then Exit For
                                        Next
                                        My.Computer.FileSystem.DeleteFile(ArquivoRepetido.ToString)
                                        TotalRemovido += 1
                                        LabelTotalRemovido.Text = TotalRemovido.ToString
                                    Catch ex As Exception
                                        RichTextBoxErros.Text &= "Erro24: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                    End Try
                                Else
                                    Try
                                        My.Computer.FileSystem.DeleteFile(ArquivoRepetido.ToString)
                                        TotalRemovido += 1
                                        LabelTotalRemovido.Text = TotalRemovido.ToString
                                    Catch ex As Exception
                                        RichTextBoxErros.Text &= "Erro25: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                    End Try
                                End If

                                LabelSemelhanca.Text = "Arquivos idênticos -> " + Percentagem.ToString + "% de semelhança" + vbNewLine + "O novo é maior = +" + CInt(TempTam2 - TempTam1).ToString + vbNewLine + "Removendo repetido"
                                PictureBox1.Image = Nothing
                                PictureBox2.Image = Nothing
                                Return True
                            End If


                            ' Moving variant for the kept original. The repeat's source goes into
                            ' "repetidos", with error codes Erro26 to Erro28.
                            Try
                                If Not System.IO.Directory.Exists(DirDiretorio.FullName + "repetidos") Then System.IO.Directory.CreateDirectory(DirDiretorio.FullName + "repetidos")
                            Catch ex As Exception
                                RichTextBoxErros.Text &= "Erro26: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                            End Try

                            If System.IO.File.Exists(DirDiretorio.FullName + "repetidos\" & NomeTemp.ToString) Then
                                Try
                                    Dim NomeTemp1 As String
                                    NomeTemp1 = NomeTemp.ToString
                                    Dim TempLetra As Char
                                    For Each TempLetra In Letras
                                        If interrompe = True Then Exit For
                                        NomeTemp1 = Replace(NomeTemp.ToString, ".jpg", TempLetra.ToString + ".jpg", 1, -1, vbBinaryCompare)
                                        If Not System.IO.File.Exists(DirDiretorio.FullName + "repetidos\" & NomeTemp1.ToString) Then Exit For
                                    Next
                                    My.Computer.FileSystem.MoveFile(ArquivoRepetido.ToString, DirDiretorio.FullName + "repetidos\" & NomeTemp1.ToString)
                                Catch ex As Exception
                                    RichTextBoxErros.Text &= "Erro27: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                End Try
                            Else
                                Try
                                    My.Computer.FileSystem.MoveFile(ArquivoRepetido.ToString, DirDiretorio.FullName + "repetidos\" & NomeTemp.ToString)
                                Catch ex As Exception
                                    RichTextBoxErros.Text &= "Erro28: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                End Try
                            End If

                            LabelSemelhanca.Text = "Arquivos idênticos -> " + Percentagem.ToString + "% de semelhança" + vbNewLine + "O novo é maior = +" + CInt(TempTam2 - TempTam1).ToString + vbNewLine + "Movendo repetido"
                            PictureBox1.Image = Nothing
                            PictureBox2.Image = Nothing
                            TotalMovido += 1
                            LabelTotalMovidoParaRepetidos.Text = TotalMovido.ToString
                            Return True
                        End If

                    Else
                        ' Different pair: the percentage is the smaller of C and A + B divided by
                        ' the larger, times 100. With A = 300, B = 200 and C = 1000 it is 500 /
                        ' 1000 × 100 = 50. With C = 400 and A + B = 500 it is 80.
                        Try
                            If ContagemC > ContagemA + ContagemB Then
                                Percentagem = ((ContagemA + ContagemB) / ContagemC) * 100
                            Else
                                Percentagem = (ContagemC / (ContagemA + ContagemB)) * 100
                            End If
                            LabelSemelhanca.Text = "Arquivos diferentes -> " + Percentagem.ToString + "% de semelhança"
                            LabelSemelhanca.ForeColor = Color.DodgerBlue
                            LabelPercent.Text = Percentagem.ToString + "%"
                            LabelPercent.ForeColor = Color.Red
                            LabelOriginal.ForeColor = Color.DodgerBlue
                            LabelComparar.ForeColor = Color.DodgerBlue
                        Catch ex As Exception
                            ' A failure computing the ratio or converting it to Integer is logged
                            ' as Erro29, and the result is still False.
                            RichTextBoxErros.Text &= "Erro29: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                        End Try
                        ' A pair judged different leaves both source files where they are. Only
                        ' the boxes are cleared.
                        PictureBox1.Image = Nothing
                        PictureBox2.Image = Nothing
                        Return False
                    End If
                Catch ex As Exception
                    ' Erro31 catches anything not handled locally during measuring, resampling,
                    ' Diff1's aftermath or file handling. Execution then falls through to the
                    ' final Return True.
                    PictureBox1.Image = Nothing
                    PictureBox2.Image = Nothing
                    RichTextBoxErros.Text &= "Erro31: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                End Try
            Catch ex As Exception
                ' Erro32 covers failures in the copy and load phase that escape the inner
                ' handlers. Like Erro31, it ends in the Return True below.
                PictureBox1.Image = Nothing
                PictureBox2.Image = Nothing
                RichTextBoxErros.Text &= "Erro32: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
            End Try
        End If

        ' Reached after Erro31, after Erro32, or when either source path did not exist. Clearing
        ' both boxes leaves the form ready for the next pair.
        PictureBox1.Image = Nothing
        PictureBox2.Image = Nothing

        Return True
    End Function

End Class
