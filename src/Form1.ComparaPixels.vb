Imports System
Imports System.IO
Imports System.Drawing.Image
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Compares two JPEG files and acts on the result. It returns a Boolean boxed as Object. False
    ''' means a copy could not be loaded, measured or compared. True means the pair was handled, and
    ''' it is also returned when either input is missing or when an exception reaches the outer
    ''' handlers. Both paths must lie directly inside DirDiretorio, because RenameFile keeps a file
    ''' in its own folder while the later existence checks and moves look in DirDiretorio.
    ''' </summary>
    Public Function ComparaPixels(ByVal ArquivoOriginal As String, ByVal ArquivoRepetido As String) As Object
        ' The phase label is set to "7" on entry, and nothing else in this method changes it.
        LabelFase.Text = "7"
        ' When either file is missing, nothing is copied or changed and the method returns True.
        If File.Exists(ArquivoOriginal) And File.Exists(ArquivoRepetido) Then
            ' Everything from the copies to the final decision runs inside this Try. An exception
            ' that no inner handler catches is logged as Erro32, and control then falls to the
            ' closing cleanup, which returns True.
            Try
                ' Both counts stay 0 until the measuring step below fills them. The pixel decision
                ' reads them only after both measurements succeed, because a failed measurement
                ' returns False first.
                Dim TotalPixelsOriginal As Integer = 0
                Dim TotalPixelsRepetido As Integer = 0
                ' Holds the original's name with the DirDiretorio prefix removed. It is set after
                ' the comparison, and before that only by the discard branches.
                Dim ArquivoReplace As String
                ' ArquivoTemp1 and ArquivoTemp2 first name the temporary copies. Later branches
                ' reuse them as candidate names for "repetidos" and for the numbered-suffix
                ' rename, after both copies are already loaded.
                Dim ArquivoTemp1 As String
                Dim ArquivoTemp2 As String
                ' This loop makes one pass in every case. A successful copy leaves it through Exit
                ' While, and a failed copy returns False.
                While True
                    ' Example: a call at 14:05:09 gives "Temp1-14-05-09.jpg", which is created
                    ' directly in DirDiretorio.
                    ArquivoTemp1 = "Temp1-" & Format(Now, "HH-mm-ss") & ".jpg"
                    ' The name carries only hour, minute and second, so while File.Exists reports
                    ' it in DirDiretorio, this loop keeps regenerating it until the clock reaches a
                    ' new second.
                    While File.Exists(DirDiretorio.FullName & ArquivoTemp1)
                        ' Each pass reads Now again, so the candidate name only changes when the
                        ' clock's second changes. Until then the loop spins without pausing.
                        ArquivoTemp1 = "Temp1-" & Format(Now, "HH-mm-ss") & ".jpg"
                    End While
                    Try
                        ' Each input is copied to a time-stamped temporary, and only the copies
                        ' are loaded. Image.FromFile keeps its file locked while the Image lives,
                        ' so this leaves the originals free to be renamed, moved or deleted below.
                        ' A failed copy is logged and the pair is left as it is.
                        My.Computer.FileSystem.CopyFile(ArquivoOriginal, DirDiretorio.FullName & ArquivoTemp1.ToString(), True)
                        ' Overwrite True only matters if a file with this name appears between the
                        ' existence check above and the copy.
                        Exit While
                    Catch ex As Exception
                        ' Both copies log under the same Erro34 code, so only the message and
                        ' stack trace show which source failed.
                        RichTextBoxErros.Text &= "Erro34: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                        Return False
                    End Try
                End While
                While True
                    ' Temp2 has its own prefix, so both copies can be made in the same second
                    ' without colliding. In the 14:05:09 example this gives "Temp2-14-05-09.jpg".
                    ArquivoTemp2 = "Temp2-" & Format(Now, "HH-mm-ss") & ".jpg"
                    While File.Exists(DirDiretorio.FullName & ArquivoTemp2)
                        ArquivoTemp2 = "Temp2-" & Format(Now, "HH-mm-ss") & ".jpg"
                    End While
                    Try
                        My.Computer.FileSystem.CopyFile(ArquivoRepetido, DirDiretorio.FullName & ArquivoTemp2.ToString(), True)
                        Exit While
                    Catch ex As Exception
                        RichTextBoxErros.Text &= "Erro34: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                        ' When the second copy fails, Temp1 has already been created and stays in
                        ' DirDiretorio.
                        Return False
                    End Try
                End While
                ' The labels show the full source paths of the pair being compared. The failure
                ' paths below set them back to "...".
                LabelOriginal.Text = ArquivoOriginal.ToString()
                LabelComparar.Text = ArquivoRepetido.ToString()
                ' FileInfo.Length throws FileNotFoundException if the copy is already gone. That
                ' exception reaches the outer handler (Erro32), which ends in Return True.
                Dim ArquivoTemp1Info As New System.IO.FileInfo(DirDiretorio.FullName & ArquivoTemp1.ToString())
                ' Sizes are read once, before the retry loop, and retries do not re-read them. A
                ' size of 5 bytes or less marks a copy as unusable.
                Dim ArquivoTemp1Tamanho As Long = ArquivoTemp1Info.Length
                Dim ArquivoTemp2Info As New System.IO.FileInfo(DirDiretorio.FullName & ArquivoTemp2.ToString())
                Dim ArquivoTemp2Tamanho As Long = ArquivoTemp2Info.Length
                ' Tentativas counts attempts for the first load. The second load resets it, and so
                ' does the resize loop below.
                Dim Tentativas As Integer = 0
                ' Prosseguir and Prosseguir2 start True. Setting one to False marks the original
                ' or the repeated source for removal by the branches below.
                Dim Prosseguir As Boolean = True
                Dim Prosseguir2 As Boolean = True
                Tentativas = 0
                ' Each pass re-checks that both copies exist and are larger than 5 bytes. Only a
                ' failed first load brings control back here.
                While True
                    Tentativas = Tentativas + 1
                    Try
                        ' And does not short-circuit, so all four conditions are evaluated on each
                        ' pass. Example: copies of 4 and 2,000 bytes fail the test and take the
                        ' size branch, which discards only the original and gives its name to the
                        ' repeated file.
                        If File.Exists(DirDiretorio.FullName & ArquivoTemp1.ToString()) And File.Exists(DirDiretorio.FullName & ArquivoTemp2.ToString()) And ArquivoTemp1Tamanho > 5 And ArquivoTemp2Tamanho > 5 Then
                            Try
                                ' The loaded Image goes straight into the picture box, so the box
                                ' holds it from here on. The resize step later replaces it and
                                ' disposes it.
                                PictureBox1.Image = System.Drawing.Image.FromFile(DirDiretorio.FullName & ArquivoTemp1.ToString())
                            Catch ex As Exception
                                System.Threading.Thread.Sleep(300)
                                Application.DoEvents()
                                ' The first image gets up to 8 load attempts, 300 ms apart (about
                                ' 2.4 s in total), and DoEvents keeps the form responsive while
                                ' waiting. Continue While restarts the outer loop, so the
                                ' existence and size checks run again before each retry.
                                If Tentativas < 8 Then
                                    ' Continue While returns to the existence and size test, not
                                    ' just to this load.
                                    Continue While
                                Else
                                    ' After the eighth failed attempt the pair is abandoned with
                                    ' False, and neither source file is touched.
                                    Prosseguir = False
                                    LabelOriginal.Text = "..."
                                    LabelComparar.Text = "..."
                                    Return False
                                End If
                            End Try
                            ' The counter is reset so the second image gets its own 8 attempts.
                            Tentativas = 0
                            ' Unlike the first load, this loop retries only the second load and
                            ' does not re-run the existence and size test.
                            While True
                                Tentativas = Tentativas + 1
                                Try
                                    ' Example of the retry budget: if the copy becomes readable on
                                    ' the third attempt, two 300 ms waits (600 ms) have passed.
                                    PictureBox2.Image = System.Drawing.Image.FromFile(DirDiretorio.FullName & ArquivoTemp2.ToString())
                                    Exit While
                                Catch ex As Exception
                                    System.Threading.Thread.Sleep(300)
                                    Application.DoEvents()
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

                            ' Or evaluates both sides, and an empty box on either side returns
                            ' False.
                            If PictureBox1.Image Is Nothing Or PictureBox2.Image Is Nothing Then
                                Return False
                            End If

                            ' The flags choose what to discard. Both False deletes both sources.
                            ' Only Prosseguir False deletes the original and gives its bare name
                            ' to the repeated file. Only Prosseguir2 False deletes the repeated
                            ' file. Each branch returns False.
                            If (Prosseguir = False And Prosseguir2 = False) Then
                                Try
                                    My.Computer.FileSystem.DeleteFile(ArquivoOriginal.ToString())
                                    ' TotalRemovido is incremented only after DeleteFile returns,
                                    ' so a failed deletion is not counted. The label is refreshed
                                    ' right after.
                                    TotalRemovido += 1
                                    LabelTotalRemovido.Text = TotalRemovido.ToString()
                                Catch ex As Exception
                                End Try
                                Try
                                    My.Computer.FileSystem.DeleteFile(ArquivoRepetido.ToString())
                                    TotalRemovido += 1
                                    LabelTotalRemovido.Text = TotalRemovido.ToString()
                                Catch ex As Exception
                                End Try
                                Return False
                            ElseIf Prosseguir = False Then
                                Try
                                    My.Computer.FileSystem.DeleteFile(ArquivoOriginal.ToString())
                                    TotalRemovido += 1
                                    LabelTotalRemovido.Text = TotalRemovido.ToString()
                                Catch ex As Exception

                                End Try
                                Try
                                    ' Example: with DirDiretorio.FullName as "<folder>\" and the
                                    ' original "<folder>\cap-012-usa.jpg", ArquivoReplace becomes
                                    ' "cap-012-usa.jpg". Replace removes every occurrence of the
                                    ' prefix, not only the leading one.
                                    ArquivoReplace = Replace(ArquivoOriginal.ToString(), DirDiretorio.FullName, "")
                                    ' RenameFile refuses a target that already exists, so this
                                    ' rename can only succeed once the original is gone. A failure
                                    ' is ignored, and the repeated file keeps its name.
                                    My.Computer.FileSystem.RenameFile(ArquivoRepetido.ToString(), ArquivoReplace.ToString())
                                Catch ex As Exception
                                End Try
                                Return False
                            ElseIf Prosseguir2 = False Then
                                Try
                                    My.Computer.FileSystem.DeleteFile(ArquivoRepetido.ToString())
                                    TotalRemovido += 1
                                    LabelTotalRemovido.Text = TotalRemovido.ToString()
                                Catch ex As Exception
                                End Try
                                Return False
                            End If
                            ' W / H is floating-point division. With W and H at their declared 459
                            ' and 700, the result is about 0.656.
                            Ratio = W / H
                        Else
                            ' A copy of 5 bytes or less means its source is discarded: the source
                            ' file is deleted and counted in TotalRemovido, and deletion errors are
                            ' ignored.
                            If ArquivoTemp1Tamanho <= 5 Then
                                Try
                                    My.Computer.FileSystem.DeleteFile(ArquivoOriginal.ToString())
                                    TotalRemovido += 1
                                    LabelTotalRemovido.Text = TotalRemovido.ToString()
                                Catch ex As Exception

                                End Try
                                ' The flag is set even when the deletion above failed, so the
                                ' branches below still treat the original as discarded.
                                Prosseguir = False
                            End If
                            ' The two size checks are independent. When both copies are 5 bytes or
                            ' less, both sources are deleted here before the combined branch runs.
                            If ArquivoTemp2Tamanho <= 5 Then
                                Try
                                    My.Computer.FileSystem.DeleteFile(ArquivoRepetido.ToString())
                                    TotalRemovido += 1
                                    LabelTotalRemovido.Text = TotalRemovido.ToString()
                                Catch ex As Exception

                                End Try
                                Prosseguir2 = False
                            End If
                            ' In the both-discarded case the sources were already deleted just
                            ' above. My.Computer.FileSystem.DeleteFile throws on a missing file,
                            ' so these second attempts fail silently and skip their increments,
                            ' and each source is counted once.
                            If Prosseguir = False And Prosseguir2 = False Then
                                Try
                                    My.Computer.FileSystem.DeleteFile(ArquivoOriginal.ToString())
                                    TotalRemovido += 1
                                    LabelTotalRemovido.Text = TotalRemovido.ToString()
                                Catch ex As Exception

                                End Try
                                Try
                                    My.Computer.FileSystem.DeleteFile(ArquivoRepetido.ToString())
                                    TotalRemovido += 1
                                    LabelTotalRemovido.Text = TotalRemovido.ToString()
                                Catch ex As Exception

                                End Try
                                Return False
                            ElseIf Prosseguir = False Then
                                Try
                                    My.Computer.FileSystem.DeleteFile(ArquivoOriginal.ToString())
                                    TotalRemovido += 1
                                    LabelTotalRemovido.Text = TotalRemovido.ToString()
                                Catch ex As Exception

                                End Try
                                Try
                                    ' When only the original is discarded, the repeated file takes
                                    ' over the original's bare name.
                                    ArquivoReplace = Replace(ArquivoOriginal.ToString(), DirDiretorio.FullName, "")
                                    My.Computer.FileSystem.RenameFile(ArquivoRepetido.ToString(), ArquivoReplace.ToString())
                                Catch ex As Exception

                                End Try
                                Return False
                            ElseIf Prosseguir2 = False Then
                                Try
                                    My.Computer.FileSystem.DeleteFile(ArquivoRepetido.ToString())
                                    TotalRemovido += 1
                                    LabelTotalRemovido.Text = TotalRemovido.ToString()
                                Catch ex As Exception

                                End Try
                                Return False
                            End If
                        End If
                        ' Reached after both images have loaded. It is also reached when the test
                        ' above failed only because a copy no longer exists. In that case no flag
                        ' is set, and the measuring step below fails to open the copy and returns
                        ' False.
                        Exit While
                    Catch ex As Exception
                        ' Any exception in this loop that the nested handlers do not catch ends
                        ' the call with False.
                        Return False
                    End Try
                End While

                ' This Try covers measuring, resizing, comparing and acting on the result. Its
                ' handler logs Erro31.
                Try
                    Try
                        ' The pixel counts use Integer arithmetic. A product above 2,147,483,647
                        ' (for example 50,000 x 50,000) raises OverflowException, and that, like a
                        ' load failure, makes the method return False. For comparison, 1920 x 1080
                        ' gives 2,073,600.
                        Using Medida As Image = System.Drawing.Image.FromFile(DirDiretorio.FullName & ArquivoTemp1.ToString())
                            ' The copy is reopened only to read its dimensions and is disposed at
                            ' End Using. The picture box keeps its own Image loaded from the same
                            ' file.
                            TotalPixelsOriginal = Medida.Width * Medida.Height
                        End Using
                    Catch ex As Exception
                        Return False
                    End Try
                    Try
                        Using Medida As Image = System.Drawing.Image.FromFile(DirDiretorio.FullName & ArquivoTemp2.ToString())
                            ' The repeated copy is measured the same way. For two 1920 x 1080
                            ' images both counts are 2,073,600, so a pair judged identical goes to
                            ' the byte-size tie-break.
                            TotalPixelsRepetido = Medida.Width * Medida.Height
                        End Using
                    Catch ex As Exception
                        Return False
                    End Try
                    ' Tentativas is reset so that resizing gets its own 8 attempts.
                    Tentativas = 0
                    While True
                        Tentativas = Tentativas + 1
                        ' This is checked on every attempt, before the boxes' images are read.
                        If PictureBox1.Image Is Nothing Or PictureBox2.Image Is Nothing Then
                            Return False
                        End If
                        Try
                            ' Both images are rescaled to the same W by H size, so the comparison
                            ' always works on equal-sized bitmaps whatever the source dimensions.
                            ' After 8 failed attempts the error is logged and execution continues
                            ' with the images as they are.
                            ' The replaced images are disposed, which also frees the temporary files.
                            Dim Anterior2 As Image = PictureBox2.Image, Anterior1 As Image = PictureBox1.Image
                            ' Example: with W and H at their declared values, each bitmap becomes
                            ' 459 x 700 = 321,300 pixels, whatever the size of its source.
                            PictureBox2.Image = New System.Drawing.Bitmap(Anterior2, New System.Drawing.Size(W, H))
                            ' Each new bitmap is built from the old image before that image is
                            ' disposed, because the Bitmap constructor reads from it.
                            Anterior2.Dispose()
                            PictureBox1.Image = New System.Drawing.Bitmap(Anterior1, New System.Drawing.Size(W, H))
                            Anterior1.Dispose()
                            ' The pause and DoEvents let the form process pending messages,
                            ' including repainting both boxes, before the comparison blocks the
                            ' thread.
                            System.Threading.Thread.Sleep(300)
                            Application.DoEvents()
                            Exit While
                        Catch ex As Exception
                            If (Tentativas < 8) Then
                                ' A retry resizes whatever images the boxes hold at that moment.
                                Continue While
                            Else
                                ' After the eighth failure the error is logged as ErroK, and the
                                ' comparison still runs on the images currently in the boxes.
                                RichTextBoxErros.Text &= "ErroK: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                Exit While
                            End If
                        End Try
                    End While
                    ' The wait cursor stays on while Diff1 runs. It is restored both when Diff1
                    ' fails and when it returns.
                    Me.Cursor = Cursors.WaitCursor
                    Try
                        ' The decision below reads ContagemA, ContagemB and ContagemC, so they
                        ' must hold this pair's counts when Diff1 returns. Any failure here
                        ' returns False.
                        Diff1(ConvertToARGB(PictureBox1.Image), ConvertToARGB(PictureBox2.Image))
                    Catch ex As Exception
                        Me.Cursor = Cursors.Default
                        Return False
                    End Try
                    ' The cursor is restored before the decision, so the file moves below run with
                    ' the normal cursor.
                    Me.Cursor = Cursors.Default
                    ' RenameFile takes a bare file name, not a path, so the DirDiretorio prefix is
                    ' stripped here. The same bare name is also the target name inside
                    ' "repetidos".
                    ArquivoReplace = Replace(ArquivoOriginal.ToString(), DirDiretorio.FullName, "")
                    ' MatchConfidence stays 0 unless one of the formulas below assigns it. Every
                    ' label in the identical-files branch includes it.
                    Dim MatchConfidence As Integer = 0
                    ' The files count as identical when both ContagemA/ContagemC and
                    ' ContagemB/ContagemC are under 0.05, using floating-point division. If
                    ' ContagemC is zero the ratios become Infinity or NaN, both comparisons fail,
                    ' and the pair goes to the different-files branch.
                    If (ContagemA / ContagemC < 0.05 And ContagemB / ContagemC < 0.05) Then
                        ' By operator precedence only the B term is halved: 100 - (A/C + (B/C)/2)
                        ' * 100. Example: A = 20, B = 20, C = 1000 gives 100 - (0.02 + 0.01) * 100
                        ' = 97. The Double result is rounded when it is stored in the Integer.
                        MatchConfidence = 100 - (ContagemA / ContagemC + ContagemB / ContagemC / 2) * 100
                        ' Example: with MatchConfidence at 97 the label reads "Arquivos idênticos
                        ' -> 97% de semelhança".
                        LabelSemelhanca.Text = "Arquivos idênticos -> " & MatchConfidence.ToString() & "% de semelhança"
                        LabelPercent.Text = MatchConfidence.ToString() & "%"
                        ' Green tones mark an identical pair. The different-files branch uses blue
                        ' and red instead.
                        LabelPercent.ForeColor = Color.Chartreuse
                        LabelOriginal.ForeColor = Color.YellowGreen
                        LabelComparar.ForeColor = Color.YellowGreen
                        LabelSemelhanca.ForeColor = Color.YellowGreen
                        ' Temp3 uses the same naming scheme as the other temporaries, so the name
                        ' only changes when the clock's second changes.
                        Dim ArquivoTemp3 = "Temp3-" & Format(Now, "HH-mm-ss") & ".jpg"
                        ' Temp3 is looked up in DirDiretorio because RenameFile creates it in the
                        ' original's folder, and the original lies directly inside DirDiretorio.
                        While File.Exists(DirDiretorio.FullName & ArquivoTemp3)
                            ArquivoTemp3 = "Temp3-" & Format(Now, "HH-mm-ss") & ".jpg"
                        End While
                        ' The file with more pixels keeps the original's name. Here the repeated
                        ' file is larger, so it replaces the original, which is set aside as
                        ' Temp3. Example: 800 x 600 = 480,000 against 1024 x 768 = 786,432 keeps
                        ' the repeated file.
                        If TotalPixelsOriginal < TotalPixelsRepetido Then
                            ' With CheckBoxEliminaRepetidas checked, the displaced smaller file is
                            ' deleted instead of being kept in "repetidos".
                            If CheckBoxEliminaRepetidas.Checked Then
                                ' The original is moved out of the way as Temp3 first, because
                                ' RenameFile refuses a target that already exists; its name must
                                ' be free before the repeated file can take it. This loop ends when
                                ' Temp3 appears in DirDiretorio; a failed rename is logged and both
                                ' files are left as they are.
                                While (File.Exists(DirDiretorio.FullName & ArquivoTemp3.ToString()) = False)
                                    Try
                                        ' RenameFile takes the bare Temp3 name and keeps the file
                                        ' in its current folder, which is why the existence check
                                        ' looks in DirDiretorio.
                                        My.Computer.FileSystem.RenameFile(ArquivoOriginal.ToString(), ArquivoTemp3.ToString())
                                        If (File.Exists(DirDiretorio.FullName & ArquivoTemp3.ToString()) = True) Then
                                            Exit While
                                        End If
                                    Catch ex As Exception
                                        RichTextBoxErros.Text &= "Erro1: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                        Return True
                                    End Try
                                End While
                                ' With the original out of the way, the larger repeated file takes
                                ' the original's bare name. A failure is logged as Erro2, and the
                                ' steps below still run.
                                Try
                                    My.Computer.FileSystem.RenameFile(ArquivoRepetido.ToString(), ArquivoReplace.ToString())
                                Catch ex As Exception
                                    RichTextBoxErros.Text &= "Erro2: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                End Try
                                ' Both outcomes of this check delete Temp3 and count one removal
                                ' in TotalRemovido.
                                If File.Exists(DirDiretorio.FullName & "repetidos\" & ArquivoReplace.ToString()) = True Then
                                    Try
                                        ArquivoTemp1 = ArquivoReplace.ToString()
                                        For Each elemento As Char In Letras
                                            If interrompe = True Then
                                                Exit For
                                            End If
                                            ' Example: for "cap-012-usa.jpg" the candidates are
                                            ' "cap-012-usaa.jpg", "cap-012-usab.jpg" and so on,
                                            ' through the lowercase letters and then the uppercase
                                            ' ones.
                                            ArquivoTemp1 = Replace(ArquivoReplace.ToString(), ".jpg", elemento.ToString() & ".jpg")
                                            If (File.Exists(DirDiretorio.FullName & "repetidos\" & ArquivoTemp1) = False) Then Exit For
                                        Next
                                        ' Temp3 is deleted through its full DirDiretorio path,
                                        ' while the rename above used the bare name.
                                        My.Computer.FileSystem.DeleteFile(DirDiretorio.FullName & ArquivoTemp3.ToString())
                                        TotalRemovido += 1
                                        LabelTotalRemovido.Text = TotalRemovido.ToString()
                                    Catch ex As Exception
                                        RichTextBoxErros.Text &= "Erro3: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                    End Try
                                Else
                                    Try
                                        My.Computer.FileSystem.DeleteFile(DirDiretorio.FullName & ArquivoTemp3.ToString())
                                        TotalRemovido += 1
                                        LabelTotalRemovido.Text = TotalRemovido.ToString()
                                    Catch ex As Exception
                                        RichTextBoxErros.Text &= "Erro4: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                    End Try
                                End If
                                ' The label gains a second line saying the repeated file is being
                                ' removed. Clearing the boxes drops the resized bitmaps.
                                LabelSemelhanca.Text = "Arquivos idênticos -> " & MatchConfidence.ToString() & "% de semelhança" & vbNewLine & "Removendo repetido"
                                PictureBox1.Image = Nothing
                                PictureBox2.Image = Nothing
                                Return True
                            End If
                            ' Without elimination, the set-aside original is kept by moving it
                            ' into "repetidos", and it counts toward TotalMovido.
                            While (File.Exists(DirDiretorio.FullName & ArquivoTemp3.ToString()) = False)
                                Try
                                    My.Computer.FileSystem.RenameFile(ArquivoOriginal.ToString(), ArquivoTemp3.ToString())
                                    If (File.Exists(DirDiretorio.FullName & ArquivoTemp3.ToString()) = True) Then
                                        Exit While
                                    End If
                                Catch ex As Exception
                                    RichTextBoxErros.Text &= "Erro5: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                    Return True
                                End Try
                            End While
                            Try
                                ' This is the same rename as in the elimination path: the larger
                                ' repeated file takes the original's name. A failure is logged as
                                ' Erro6.
                                My.Computer.FileSystem.RenameFile(ArquivoRepetido.ToString(), ArquivoReplace.ToString())
                            Catch ex As Exception
                                RichTextBoxErros.Text &= "Erro6: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                            End Try
                            ' This checks whether the bare name is already taken in "repetidos". A
                            ' letter suffix is searched for only in that case.
                            If File.Exists(DirDiretorio.FullName & "repetidos\" & ArquivoReplace.ToString()) = True Then
                                Try
                                    ArquivoTemp1 = ArquivoReplace.ToString()
                                    ' Suffix search: for each element c, every ".jpg" in the name
                                    ' becomes c followed by ".jpg", stopping at the first
                                    ' candidate not present in "repetidos". If every candidate
                                    ' exists, the last one is kept. Setting interrompe stops the
                                    ' search early.
                                    For Each elemento As Char In Letras
                                        If interrompe = True Then
                                            Exit For
                                        End If
                                        ArquivoTemp1 = Replace(ArquivoReplace.ToString(), ".jpg", elemento.ToString() & ".jpg")
                                        If (File.Exists(DirDiretorio.FullName & "repetidos\" & ArquivoTemp1) = False) Then Exit For
                                    Next
                                    ' Temp3 is moved into "repetidos" under the chosen candidate.
                                    ' Example: if "cap-012-usa.jpg" and "cap-012-usaa.jpg" already
                                    ' exist there, it lands as "cap-012-usab.jpg".
                                    My.Computer.FileSystem.MoveFile(DirDiretorio.FullName & ArquivoTemp3.ToString(), DirDiretorio.FullName & "repetidos\" & ArquivoTemp1.ToString())
                                Catch ex As Exception
                                    RichTextBoxErros.Text &= "Erro7: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                End Try
                            Else
                                Try
                                    ' With no clash, the set-aside original keeps its bare name
                                    ' inside "repetidos".
                                    My.Computer.FileSystem.MoveFile(DirDiretorio.FullName & ArquivoTemp3.ToString(), DirDiretorio.FullName & "repetidos\" & ArquivoReplace.ToString())
                                Catch ex As Exception
                                    RichTextBoxErros.Text &= "Erro8: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                End Try
                            End If
                            LabelSemelhanca.Text = "Arquivos idênticos -> " & MatchConfidence.ToString() & "% de semelhança" & vbNewLine & "Movendo repetido"
                            PictureBox1.Image = Nothing
                            PictureBox2.Image = Nothing
                            ' TotalMovido is incremented once for each pair that reaches this
                            ' point, and the label is refreshed with it.
                            TotalMovido += 1
                            LabelTotalMovidoParaRepetidos.Text = TotalMovido.ToString()
                            Return True
                        ElseIf TotalPixelsOriginal > TotalPixelsRepetido Then
                            ' With elimination checked, the repeated file is deleted directly, and
                            ' the original is never renamed in this branch.
                            If CheckBoxEliminaRepetidas.Checked Then
                                Try
                                    If Not System.IO.Directory.Exists(DirDiretorio.FullName & "repetidos") Then
                                        System.IO.Directory.CreateDirectory(DirDiretorio.FullName & "repetidos")
                                    End If
                                Catch ex As Exception
                                    RichTextBoxErros.Text &= "Erro9: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                End Try
                                If File.Exists(DirDiretorio.FullName & "repetidos\" & ArquivoReplace.ToString()) = True Then
                                    Try
                                        ArquivoTemp1 = ArquivoReplace.ToString()
                                        For Each elemento As Char In Letras
                                            If interrompe = True Then
                                                Exit For
                                            End If
                                            ArquivoTemp1 = Replace(ArquivoReplace.ToString(), ".jpg", elemento.ToString() & ".jpg")
                                            If (File.Exists(DirDiretorio.FullName & "repetidos\" & ArquivoTemp1) = False) Then Exit For
                                        Next
                                        ' The repeated file is deleted through the path the caller
                                        ' passed in.
                                        My.Computer.FileSystem.DeleteFile(ArquivoRepetido.ToString())
                                        TotalRemovido += 1
                                        LabelTotalRemovido.Text = TotalRemovido.ToString()
                                    Catch ex As Exception
                                        RichTextBoxErros.Text &= "Erro10: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                    End Try
                                Else
                                    Try
                                        My.Computer.FileSystem.DeleteFile(ArquivoRepetido.ToString())
                                        TotalRemovido += 1
                                        LabelTotalRemovido.Text = TotalRemovido.ToString()
                                    Catch ex As Exception
                                        RichTextBoxErros.Text &= "Erro11: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                    End Try
                                End If
                                LabelSemelhanca.Text = "Arquivos idênticos -> " & MatchConfidence.ToString() & "% de semelhança" & vbNewLine & "Removendo repetido"
                                PictureBox1.Image = Nothing
                                PictureBox2.Image = Nothing
                                Return True
                            End If
                            ' "repetidos" is created before the existence check so the move has a
                            ' target folder. A creation failure is logged, and the move is still
                            ' attempted.
                            Try
                                If Not System.IO.Directory.Exists(DirDiretorio.FullName & "repetidos") Then
                                    System.IO.Directory.CreateDirectory(DirDiretorio.FullName & "repetidos")
                                End If
                            Catch ex As Exception
                                RichTextBoxErros.Text &= "Erro12: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                            End Try
                            If File.Exists(DirDiretorio.FullName & "repetidos\" & ArquivoReplace.ToString()) = True Then
                                Try
                                    ' ArquivoTemp2 starts as the bare name. If interrompe is
                                    ' already set, the loop exits at once and the move targets
                                    ' that bare name.
                                    ArquivoTemp2 = ArquivoReplace.ToString()
                                    For Each elemento As Char In Letras
                                        If interrompe = True Then
                                            Exit For
                                        End If
                                        ArquivoTemp2 = Replace(ArquivoReplace.ToString(), ".jpg", elemento.ToString() & ".jpg")
                                        If (File.Exists(DirDiretorio.FullName & "repetidos\" & ArquivoTemp2) = False) Then Exit For
                                    Next
                                    ' MoveFile takes the repeated file from its current folder
                                    ' into "repetidos" under the candidate name. Example: a taken
                                    ' "cap-012-usa.jpg" gives "cap-012-usaa.jpg".
                                    My.Computer.FileSystem.MoveFile(ArquivoRepetido.ToString(), DirDiretorio.FullName & "repetidos\" & ArquivoTemp2.ToString())
                                Catch ex As Exception
                                    RichTextBoxErros.Text &= "Erro13: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                End Try
                            Else
                                Try
                                    ' With no clash, the repeated file is stored in "repetidos"
                                    ' under the original's bare name.
                                    My.Computer.FileSystem.MoveFile(ArquivoRepetido.ToString(), DirDiretorio.FullName & "repetidos\" & ArquivoReplace.ToString())
                                Catch ex As Exception
                                    RichTextBoxErros.Text &= "Erro14: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                End Try
                            End If
                            LabelSemelhanca.Text = "Arquivos idênticos -> " & MatchConfidence.ToString() & "% de semelhança" & vbNewLine & "Movendo repetido"
                            PictureBox1.Image = Nothing
                            PictureBox2.Image = Nothing
                            TotalMovido += 1
                            LabelTotalMovidoParaRepetidos.Text = TotalMovido.ToString()
                            Return True
                        ElseIf TotalPixelsOriginal = TotalPixelsRepetido Then
                            ' When the original's copy has fewer bytes, the repeated file replaces
                            ' it through the same Temp3 steps as in the larger-pixel case.
                            ' Example: 120,000 bytes against 123,456 bytes takes this path.
                            If ArquivoTemp1Tamanho < ArquivoTemp2Tamanho Then
                                If CheckBoxEliminaRepetidas.Checked Then
                                    While (File.Exists(DirDiretorio.FullName & ArquivoTemp3.ToString()) = False)
                                        Try
                                            ' This is the same set-aside rename as above. A
                                            ' failure is logged as Erro15, and the call returns
                                            ' True.
                                            My.Computer.FileSystem.RenameFile(ArquivoOriginal.ToString(), ArquivoTemp3.ToString())
                                            If (File.Exists(DirDiretorio.FullName & ArquivoTemp3.ToString()) = True) Then
                                                Exit While
                                            End If
                                        Catch ex As Exception
                                            RichTextBoxErros.Text &= "Erro15: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                            Return True
                                        End Try
                                    End While
                                    Try
                                        My.Computer.FileSystem.RenameFile(ArquivoRepetido.ToString(), ArquivoReplace.ToString())
                                    Catch ex As Exception
                                        RichTextBoxErros.Text &= "Erro16: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                    End Try
                                    If File.Exists(DirDiretorio.FullName & "repetidos\" & ArquivoReplace.ToString()) = True Then
                                        Try
                                            ArquivoTemp1 = ArquivoReplace.ToString()
                                            For Each elemento As Char In Letras
                                                If interrompe = True Then
                                                    Exit For
                                                End If
                                                ArquivoTemp1 = Replace(ArquivoReplace.ToString(), ".jpg", elemento.ToString() & ".jpg")
                                                If (File.Exists(DirDiretorio.FullName & "repetidos\" & ArquivoTemp1) = False) Then Exit For
                                            Next
                                            ' Either way Temp3, which holds the smaller original,
                                            ' is deleted and counted once.
                                            My.Computer.FileSystem.DeleteFile(DirDiretorio.FullName & ArquivoTemp3.ToString())
                                            TotalRemovido += 1
                                            LabelTotalRemovido.Text = TotalRemovido.ToString()
                                        Catch ex As Exception
                                            RichTextBoxErros.Text &= "Erro17: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                        End Try
                                    Else
                                        Try
                                            My.Computer.FileSystem.DeleteFile(DirDiretorio.FullName & ArquivoTemp3.ToString())
                                            TotalRemovido += 1
                                            LabelTotalRemovido.Text = TotalRemovido.ToString()
                                        Catch ex As Exception
                                            RichTextBoxErros.Text &= "Erro18: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                        End Try
                                    End If
                                    ' The "+" figure is the repeated file's size minus the
                                    ' original's, in bytes; for example 123,456 against 120,000
                                    ' shows "+3456".
                                    LabelSemelhanca.Text = "Arquivos idênticos -> " & MatchConfidence.ToString() & "% de semelhança" & vbNewLine & "O novo é maior = +" & CInt(ArquivoTemp2Tamanho - ArquivoTemp1Tamanho).ToString() & vbNewLine & "Removendo repetido"
                                    PictureBox1.Image = Nothing
                                    PictureBox2.Image = Nothing
                                    Return True
                                End If
                                ' Without elimination, the smaller original is set aside as Temp3
                                ' and then moved into "repetidos", as in the larger-pixel branch.
                                While (File.Exists(DirDiretorio.FullName & ArquivoTemp3.ToString()) = False)
                                    Try
                                        My.Computer.FileSystem.RenameFile(ArquivoOriginal.ToString(), ArquivoTemp3.ToString())
                                        If (File.Exists(DirDiretorio.FullName & ArquivoTemp3.ToString()) = True) Then
                                            Exit While
                                        End If
                                    Catch ex As Exception
                                        RichTextBoxErros.Text &= "Erro19: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                        Return True
                                    End Try
                                End While
                                Try
                                    My.Computer.FileSystem.RenameFile(ArquivoRepetido.ToString(), ArquivoReplace.ToString())
                                Catch ex As Exception
                                    RichTextBoxErros.Text &= "Erro20: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                End Try
                                If File.Exists(DirDiretorio.FullName & "repetidos\" & ArquivoReplace.ToString()) = True Then
                                    Try
                                        ArquivoTemp2 = ArquivoReplace.ToString()
                                        For Each elemento As Char In Letras
                                            If interrompe = True Then
                                                Exit For
                                            End If
                                            ArquivoTemp2 = Replace(ArquivoReplace.ToString(), ".jpg", elemento.ToString() & ".jpg")
                                            If (File.Exists(DirDiretorio.FullName & "repetidos\" & ArquivoTemp2) = False) Then Exit For
                                        Next
                                        ' Example: if "cap-012-usa.jpg" is taken in "repetidos",
                                        ' Temp3 lands as "cap-012-usaa.jpg" or under the next free
                                        ' letter.
                                        My.Computer.FileSystem.MoveFile(DirDiretorio.FullName & ArquivoTemp3.ToString(), DirDiretorio.FullName & "repetidos\" & ArquivoTemp2.ToString())
                                    Catch ex As Exception
                                        RichTextBoxErros.Text &= "Erro21: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                    End Try
                                Else
                                    Try
                                        My.Computer.FileSystem.MoveFile(DirDiretorio.FullName & ArquivoTemp3.ToString(), DirDiretorio.FullName & "repetidos\" & ArquivoReplace.ToString())
                                    Catch ex As Exception
                                        RichTextBoxErros.Text &= "Erro22: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                    End Try
                                End If
                                ' The "+" figure is positive here, because this branch is only
                                ' reached when the repeated copy has more bytes.
                                LabelSemelhanca.Text = "Arquivos idênticos -> " & MatchConfidence.ToString() & "% de semelhança" & vbNewLine & "O novo é maior = +" & CInt(ArquivoTemp2Tamanho - ArquivoTemp1Tamanho).ToString() & vbNewLine & "Movendo repetido"
                                PictureBox1.Image = Nothing
                                PictureBox2.Image = Nothing
                                ' The pair is counted once, as in the other move branches.
                                TotalMovido += 1
                                LabelTotalMovidoParaRepetidos.Text = TotalMovido.ToString()
                                Return True
                            End If
                            ' Reached when the byte sizes are equal or the original's copy is
                            ' larger. The original keeps its name, and the repeated file is
                            ' deleted or moved as in the larger-pixel branch.
                            If CheckBoxEliminaRepetidas.Checked Then
                                Try
                                    If Not System.IO.Directory.Exists(DirDiretorio.FullName & "repetidos") Then
                                        System.IO.Directory.CreateDirectory(DirDiretorio.FullName & "repetidos")
                                    End If
                                Catch ex As Exception
                                    RichTextBoxErros.Text &= "Erro23: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                End Try
                                If File.Exists(DirDiretorio.FullName & "repetidos\" & ArquivoReplace.ToString()) = True Then
                                    Try
                                        ArquivoTemp2 = ArquivoReplace.ToString()
                                        For Each elemento As Char In Letras
                                            If interrompe = True Then
                                                Exit For
                                            End If
                                            ArquivoTemp2 = Replace(ArquivoReplace.ToString(), ".jpg", elemento.ToString() & ".jpg")
                                            If (File.Exists(DirDiretorio.FullName & "repetidos\" & ArquivoTemp2) = False) Then Exit For
                                        Next
                                        My.Computer.FileSystem.DeleteFile(ArquivoRepetido.ToString())
                                        TotalRemovido += 1
                                        LabelTotalRemovido.Text = TotalRemovido.ToString()
                                    Catch ex As Exception
                                        RichTextBoxErros.Text &= "Erro24: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                    End Try
                                Else
                                    Try
                                        My.Computer.FileSystem.DeleteFile(ArquivoRepetido.ToString())
                                        TotalRemovido += 1
                                        LabelTotalRemovido.Text = TotalRemovido.ToString()
                                    Catch ex As Exception
                                        RichTextBoxErros.Text &= "Erro25: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                    End Try
                                End If
                                ' In this branch the byte difference is zero or negative, so the
                                ' text reads "+0" or, for example, "+-500".
                                LabelSemelhanca.Text = "Arquivos idênticos -> " & MatchConfidence.ToString() & "% de semelhança" & vbNewLine & "O novo é maior = +" & CInt(ArquivoTemp2Tamanho - ArquivoTemp1Tamanho).ToString() & vbNewLine & "Removendo repetido"
                                PictureBox1.Image = Nothing
                                PictureBox2.Image = Nothing
                                Return True
                            End If
                            ' The move path below mirrors the larger-pixel branch, with the
                            ' byte-difference line added to the label.
                            Try
                                If Not System.IO.Directory.Exists(DirDiretorio.FullName & "repetidos") Then
                                    System.IO.Directory.CreateDirectory(DirDiretorio.FullName & "repetidos")
                                End If
                            Catch ex As Exception
                                RichTextBoxErros.Text &= "Erro26: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                            End Try
                            If File.Exists(DirDiretorio.FullName & "repetidos\" & ArquivoReplace.ToString()) = True Then
                                Try
                                    ArquivoTemp2 = ArquivoReplace.ToString()
                                    For Each elemento As Char In Letras
                                        If interrompe = True Then
                                            Exit For
                                        End If
                                        ArquivoTemp2 = Replace(ArquivoReplace.ToString(), ".jpg", elemento.ToString() & ".jpg")
                                        If (File.Exists(DirDiretorio.FullName & "repetidos\" & ArquivoTemp2) = False) Then Exit For
                                    Next
                                    ' Example: a taken "cap-012-usa.jpg" sends the repeated file
                                    ' to "cap-012-usaa.jpg" or to the next free letter.
                                    My.Computer.FileSystem.MoveFile(ArquivoRepetido.ToString(), DirDiretorio.FullName & "repetidos\" & ArquivoTemp2.ToString())
                                Catch ex As Exception
                                    RichTextBoxErros.Text &= "Erro27: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                End Try
                            Else
                                Try
                                    My.Computer.FileSystem.MoveFile(ArquivoRepetido.ToString(), DirDiretorio.FullName & "repetidos\" & ArquivoReplace.ToString())
                                Catch ex As Exception
                                    RichTextBoxErros.Text &= "Erro28: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                End Try
                            End If
                            LabelSemelhanca.Text = "Arquivos idênticos -> " & MatchConfidence.ToString() & "% de semelhança" & vbNewLine & "O novo é maior = +" & CInt(ArquivoTemp2Tamanho - ArquivoTemp1Tamanho).ToString() & vbNewLine & "Movendo repetido"
                            PictureBox1.Image = Nothing
                            PictureBox2.Image = Nothing
                            ' The pair is counted once in TotalMovido.
                            TotalMovido += 1
                            LabelTotalMovidoParaRepetidos.Text = TotalMovido.ToString()
                            Return True
                        End If
                    Else
                        ' Only the labels are set inside this Try. If it fails, the error is
                        ' logged as Erro29 and the renaming steps below still run.
                        Try
                            ' For different files, MatchConfidence is the smaller of A + B and C
                            ' as a percentage of the larger. Example: A + B = 300 with C = 1000
                            ' gives 30; A + B = 1000 with C = 250 gives 25. When both are zero,
                            ' 0/0 is NaN and storing it as an Integer throws, so the error is
                            ' logged as Erro29 and the labels keep their previous text.
                            If (ContagemC > ContagemA + ContagemB) Then
                                ' Example: A = 40, B = 25, C = 200 gives 65 / 200 * 100 = 32.5.
                                ' Storing that in the Integer rounds to the even value, 32.
                                MatchConfidence = (ContagemA + ContagemB) / ContagemC * 100
                            Else
                                ' This branch also covers C equal to A + B, which gives exactly
                                ' 100. Example: A + B = 400 with C = 400.
                                MatchConfidence = ContagemC / (ContagemA + ContagemB) * 100
                            End If
                            ' The label shows the percentage after it was rounded into the
                            ' Integer.
                            LabelSemelhanca.Text = "Arquivos diferentes -> " & MatchConfidence.ToString() & "% de semelhança"
                            LabelSemelhanca.ForeColor = Color.DodgerBlue
                            LabelPercent.Text = MatchConfidence.ToString() & "%"
                            LabelPercent.ForeColor = Color.Red
                            LabelOriginal.ForeColor = Color.DodgerBlue
                            LabelComparar.ForeColor = Color.DodgerBlue
                        Catch ex As Exception
                            RichTextBoxErros.Text &= "Erro29: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                        End Try
                        ' Page-number adjustment looks for "-NNN-ptbr.jpg" or "-NNN-usa.jpg" with
                        ' NNN from 001 to 500, checking ptbr before usa for each number. On the
                        ' first match it tries neighbouring numbers in the order -1, +1, -2, +2
                        ' through ComparaPixels2 and returns True on the first success. If no
                        ' number matches, the loop ends without renaming anything and the method
                        ' returns True with both files left in place.
                        If CheckBoxAjustaNumeracao.Checked Then
                            ' ArquivoCorrompido holds the original's path with only the page
                            ' number changed. It is passed to ComparaPixels2 together with the
                            ' unchanged repeated file.
                            Dim ArquivoCorrompido As String = Nothing
                            Dim CorrigeNumeracao0 As Integer = 0
                            Dim CorrigeNumeracao1 As Integer = 0
                            Dim CorrigeNumeracao2 As Integer = 0
                            Dim CorrigeNumeracao3 As Integer = 0
                            ' Corrigido takes ComparaPixels2's result. A True result ends this
                            ' call with True at once.
                            Dim Corrigido As Boolean = False
                            ' Numbers are tested in ascending order, and every matching branch
                            ' returns. So at most one number is acted on per call.
                            For ContadorNumero = 1 To 500
                                ' PadLeft(3, "0") turns 7 into "007" and 12 into "012". Contains
                                ' searches the whole path, not only the file name.
                                If ArquivoOriginal.Contains("-" & ContadorNumero.ToString().PadLeft(3, "0") & "-ptbr.jpg") Then
                                    ' Example: for page 12 the neighbours are 11 and 13, then 10
                                    ' and 14. For page 1 they are 000 and 002, then 003, because
                                    ' the -2 neighbour (-1) is skipped.
                                    CorrigeNumeracao0 = ContadorNumero - 1
                                    CorrigeNumeracao1 = ContadorNumero - 2
                                    CorrigeNumeracao2 = ContadorNumero + 1
                                    CorrigeNumeracao3 = ContadorNumero + 2
                                    ' ContadorNumero starts at 1, so the -1 neighbour can be
                                    ' "000", while the -2 neighbour is skipped when it would go
                                    ' below zero. The +2 neighbour reaches at most "502", so three
                                    ' padded digits always suffice.
                                    If CorrigeNumeracao0 >= 0 Then
                                        ' Replace swaps every occurrence of the "-012-ptbr.jpg"
                                        ' pattern, so "cap-012-ptbr.jpg" becomes
                                        ' "cap-011-ptbr.jpg".
                                        ArquivoCorrompido = Replace(ArquivoOriginal, "-" & ContadorNumero.ToString().PadLeft(3, "0") & "-ptbr.jpg", "-" & CorrigeNumeracao0.ToString().PadLeft(3, "0") & "-ptbr.jpg")
                                        ' The result is used as a Boolean. What ComparaPixels2
                                        ' returns for the shifted pair decides whether this search
                                        ' stops.
                                        Corrigido = ComparaPixels2(ArquivoCorrompido, ArquivoRepetido)
                                        If Corrigido Then Return True
                                    End If
                                    ArquivoCorrompido = Replace(ArquivoOriginal, "-" & ContadorNumero.ToString().PadLeft(3, "0") & "-ptbr.jpg", "-" & CorrigeNumeracao2.ToString().PadLeft(3, "0") & "-ptbr.jpg")
                                    Corrigido = ComparaPixels2(ArquivoCorrompido, ArquivoRepetido)
                                    If Corrigido Then Return True
                                    If CorrigeNumeracao1 >= 0 Then
                                        ArquivoCorrompido = Replace(ArquivoOriginal, "-" & ContadorNumero.ToString().PadLeft(3, "0") & "-ptbr.jpg", "-" & CorrigeNumeracao1.ToString().PadLeft(3, "0") & "-ptbr.jpg")
                                        Corrigido = ComparaPixels2(ArquivoCorrompido, ArquivoRepetido)
                                        If Corrigido Then Return True
                                    End If
                                    ArquivoCorrompido = Replace(ArquivoOriginal, "-" & ContadorNumero.ToString().PadLeft(3, "0") & "-ptbr.jpg", "-" & CorrigeNumeracao3.ToString().PadLeft(3, "0") & "-ptbr.jpg")
                                    Corrigido = ComparaPixels2(ArquivoCorrompido, ArquivoRepetido)
                                    If Corrigido Then Return True
                                    ' When no neighbour matched, the repeated file is renamed to
                                    ' the original's name plus "-0001" up to "-1000", taking the
                                    ' first name not present in DirDiretorio. Example:
                                    ' "cap-012-usa.jpg" becomes "cap-012-usa-0001.jpg". If all
                                    ' 1000 names exist, the last candidate is tried and the rename
                                    ' error is logged.
                                    Try
                                        ' Starting from the bare name means that an immediate exit
                                        ' on interrompe leaves the target equal to the original's
                                        ' bare name.
                                        ArquivoTemp2 = ArquivoReplace.ToString()
                                        For Index = 1 To 1000
                                            If interrompe = True Then
                                                Exit For
                                            End If
                                            ' Example: "cap-012-ptbr.jpg" gives
                                            ' "cap-012-ptbr-0001.jpg", then "-0002" and so on.
                                            ' PadLeft(4, "0") keeps four digits up to 1000.
                                            ArquivoTemp2 = Replace(ArquivoReplace, ".jpg", "-" & Index.ToString().PadLeft(4, "0") & ".jpg")
                                            ' The candidate is checked in DirDiretorio, the folder
                                            ' in which RenameFile keeps the repeated file.
                                            If (File.Exists(DirDiretorio.FullName & ArquivoTemp2)) = False Then Exit For
                                        Next
                                        ' RenameFile takes the bare candidate. A clash or any
                                        ' other failure is logged as Erro30, and the pair is still
                                        ' reported as handled.
                                        My.Computer.FileSystem.RenameFile(ArquivoRepetido.ToString(), ArquivoTemp2.ToString())
                                    Catch ex As Exception
                                        RichTextBoxErros.Text &= "Erro30: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                    End Try
                                    ' Clearing both boxes drops the resized bitmaps before
                                    ' returning.
                                    PictureBox1.Image = Nothing
                                    PictureBox2.Image = Nothing
                                    Return True
                                End If
                                ' The "-usa.jpg" test for a number runs only when the "-ptbr.jpg"
                                ' test for that number failed, because a ptbr match always
                                ' returns.
                                If ArquivoOriginal.Contains("-" & ContadorNumero.ToString().PadLeft(3, "0") & "-usa.jpg") Then
                                    CorrigeNumeracao0 = ContadorNumero - 1
                                    CorrigeNumeracao1 = ContadorNumero - 2
                                    CorrigeNumeracao2 = ContadorNumero + 1
                                    CorrigeNumeracao3 = ContadorNumero + 2
                                    If CorrigeNumeracao0 >= 0 Then
                                        ' Example: "cap-012-usa.jpg" becomes "cap-011-usa.jpg" for
                                        ' the first neighbour.
                                        ArquivoCorrompido = Replace(ArquivoOriginal, "-" & ContadorNumero.ToString().PadLeft(3, "0") & "-usa.jpg", "-" & CorrigeNumeracao0.ToString().PadLeft(3, "0") & "-usa.jpg")
                                        Corrigido = ComparaPixels2(ArquivoCorrompido, ArquivoRepetido)
                                        If Corrigido Then Return True
                                    End If
                                    ArquivoCorrompido = Replace(ArquivoOriginal, "-" & ContadorNumero.ToString().PadLeft(3, "0") & "-usa.jpg", "-" & CorrigeNumeracao2.ToString().PadLeft(3, "0") & "-usa.jpg")
                                    Corrigido = ComparaPixels2(ArquivoCorrompido, ArquivoRepetido)
                                    If Corrigido Then Return True
                                    If CorrigeNumeracao1 >= 0 Then
                                        ArquivoCorrompido = Replace(ArquivoOriginal, "-" & ContadorNumero.ToString().PadLeft(3, "0") & "-usa.jpg", "-" & CorrigeNumeracao1.ToString().PadLeft(3, "0") & "-usa.jpg")
                                        Corrigido = ComparaPixels2(ArquivoCorrompido, ArquivoRepetido)
                                        If Corrigido Then Return True
                                    End If
                                    ArquivoCorrompido = Replace(ArquivoOriginal, "-" & ContadorNumero.ToString().PadLeft(3, "0") & "-usa.jpg", "-" & CorrigeNumeracao3.ToString().PadLeft(3, "0") & "-usa.jpg")
                                    Corrigido = ComparaPixels2(ArquivoCorrompido, ArquivoRepetido)
                                    If Corrigido Then Return True
                                    Try
                                        ArquivoTemp2 = ArquivoReplace.ToString()
                                        For Index = 1 To 1000
                                            If interrompe = True Then
                                                Exit For
                                            End If
                                            ArquivoTemp2 = Replace(ArquivoReplace, ".jpg", "-" & Index.ToString().PadLeft(4, "0") & ".jpg")
                                            If (File.Exists(DirDiretorio.FullName & ArquivoTemp2)) = False Then Exit For
                                        Next
                                        ' This is the same numbered-suffix rename as in the ptbr
                                        ' branch, logged under the same Erro30 code.
                                        My.Computer.FileSystem.RenameFile(ArquivoRepetido.ToString(), ArquivoTemp2.ToString())
                                    Catch ex As Exception
                                        RichTextBoxErros.Text &= "Erro30: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                                    End Try
                                    PictureBox1.Image = Nothing
                                    PictureBox2.Image = Nothing
                                    Return True
                                End If

                            Next
                        Else
                            ' Without page-number adjustment, the repeated file goes straight to
                            ' the numbered-suffix rename and never takes the original's name.
                            Try
                                ' This is the same candidate search as above. The original stays
                                ' in place, and the repeated file gets the first free "-NNNN" name
                                ' in DirDiretorio.
                                ArquivoTemp2 = ArquivoReplace.ToString()
                                For Index = 1 To 1000
                                    If interrompe = True Then
                                        Exit For
                                    End If
                                    ArquivoTemp2 = Replace(ArquivoReplace, ".jpg", "-" & Index.ToString().PadLeft(4, "0") & ".jpg")
                                    If (File.Exists(DirDiretorio.FullName & ArquivoTemp2)) = False Then Exit For
                                Next
                                ' Example: if "cap-012-usa-0001.jpg" already exists, the repeated
                                ' file becomes "cap-012-usa-0002.jpg".
                                My.Computer.FileSystem.RenameFile(ArquivoRepetido.ToString(), ArquivoTemp2.ToString())
                            Catch ex As Exception
                                RichTextBoxErros.Text &= "Erro30: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                            End Try
                            PictureBox1.Image = Nothing
                            PictureBox2.Image = Nothing
                            Return True
                        End If
                    End If

                Catch ex As Exception
                    ' Exceptions here are logged, and execution falls through to the final Return
                    ' True, so the caller sees the pair as handled.
                    PictureBox1.Image = Nothing
                    PictureBox2.Image = Nothing
                    RichTextBoxErros.Text &= "Erro31: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
                End Try
            Catch ex As Exception
                ' The outer handler logs Erro32, for example when a copy vanished before its size
                ' was read. It also falls through to Return True.
                PictureBox1.Image = Nothing
                PictureBox2.Image = Nothing
                RichTextBoxErros.Text &= "Erro32: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
            End Try
        End If
        ' Clearing both boxes drops the form's references to the loaded images. This is also the
        ' path taken when either input file is missing.
        PictureBox1.Image = Nothing
        PictureBox2.Image = Nothing
        ' Every path that reaches this line reports the pair as handled. Only the explicit Return
        ' False statements above report a failure.
        Return True
    End Function
End Class
