Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This handles one file of the batch by applying NovoNome to oFileInfoName inside
    ''' DirDiretorio. It chooses between a case-only rename, repeat handling when the target already
    ''' exists, ptbr/usa number syncing, and a plain rename. Paths are built by plain concatenation,
    ''' so DirDiretorio.FullName must end with a separator, as in "C:\fotos\" &amp; "a.jpg". Both
    ''' names are bare file names, not paths.
    ''' </summary>
    Public Sub RenomeiaTexto(ByVal oFileInfoExtension As String, ByVal NovoNome As String, ByVal oFileInfoName As String)
        ' Phase "6" marks that this method is running. It is cleared on the way out.
        LabelFase.Text = "6"
        ' A "." search means only the extension is restored. The replaced form of the extension is
        ' turned back into the real one. With ".jpg" and "_" as the substitute, "a_b_jpg" becomes
        ' "a_b.jpg". Every occurrence of "_jpg" in the name is changed, not only the last.
        If TextBoxExpressaoOriginal.Text = "." Then 'substitui apenas a extensão
            ' The extension is expected to carry its leading dot, as in ".jpg". The inner Replace
            ' swaps that dot for the substitute text, which rebuilds the replaced form of the
            ' extension that is then searched for in NovoNome.
            Dim extensao As String = oFileInfoExtension
            ' NovoNome is passed ByVal, so this change stays inside the method.
            NovoNome = Replace(NovoNome.ToString, Replace(extensao.ToString, ".", TextBoxExpressaoSubstituta.Text), extensao.ToString)
        End If

        ' The listing is updated before any file operation. It therefore shows the new name even
        ' when the rename below is skipped or fails, or the file is removed as a repeat. Only the
        ' whole name between its "~" marks is swapped, not text inside longer names.
        If RTBOfileAtivo = True Then
            ' Every entry in the listing that matches the old name between "~" marks is changed,
            ' not only the first one. When RTBOfileAtivo is False, the listing is left as it was.
            RTBOfile = Replace(RTBOfile, "~" & oFileInfoName.ToString & "~", "~" & NovoNome.ToString & "~")
        End If
        ' Every file operation below runs inside this single Try. The inner Catch blocks that
        ' rethrow also send their exception here. That skips the counter and the label reset at
        ' the end of the block, and the error goes to the error box instead.
        Try
            ' Windows treats two names that differ only in case as the same file. So a case-only
            ' change, such as "Foto.JPG" to "foto.jpg", goes through a temporary name in two
            ' steps. The names must be equal when upper-cased and different as typed.
            If oFileInfoName.ToString.ToUpper = NovoNome.ToString.ToUpper And oFileInfoName.ToString <> NovoNome.ToString Then
                ' Step one renames "Foto.JPG" to "foto.jpg(2)". If a file with that temporary name
                ' already exists, this throws. The outer Catch then logs the error and the file
                ' keeps its old name.
                My.Computer.FileSystem.RenameFile(DirDiretorio.FullName & oFileInfoName, NovoNome.ToString & "(2)")
                ' Step two moves the temporary name onto the final spelling. The order matters:
                ' the old spelling only stops occupying the name after step one.
                My.Computer.FileSystem.RenameFile(DirDiretorio.FullName & NovoNome.ToString & "(2)", NovoNome.ToString)
                ' These labels are written only after both renames have returned. They then show
                ' the final spelling next to the original one.
                LabelNomeNovo.Text = NovoNome.ToString
                LabelTracinhos.Text = ">>>>> (mudança de caixa somente)"
                LabelNomeAntigo.Text = oFileInfoName.ToString
            ElseIf oFileInfoName.ToString = NovoNome.ToString Then
                ' The name is unchanged and there is nothing to do. This cancels the increment at
                ' the end of the Try, so a total of 5 stays 5 (5 - 1 + 1).
                TotalRenomeado -= 1
            Else
                ' The names differ by more than case and the target already exists, so the source
                ' is a repeat. This method itself never touches the existing target; only the
                ' source may be deleted or moved.
                If System.IO.File.Exists(DirDiretorio.FullName & NovoNome.ToString) = True Then
                    ' If the source no longer exists, nothing is done here, yet the file still
                    ' counts at the end.
                    If System.IO.File.Exists(DirDiretorio.FullName & oFileInfoName) = True Then
                        ' The upper-cased name is searched anywhere for ".JPG". So "x.jpg.bak"
                        ' counts as an image and "x.jpeg" does not.
                        If oFileInfoName.ToString.ToUpper.Contains(".JPG") = True Then
                            ' With comparison on, the JPG repeat is handed to ComparaPixels, and
                            ' this method neither deletes nor moves it. CheckBoxEliminaRepetidas
                            ' is not consulted on this path.
                            If CheckBoxComparaImagens.Checked = True Then
                                ' The empty Catch of this inner Try absorbs any error from
                                ' resizing or comparing. Such an error never reaches the outer
                                ' Catch, nothing is logged, and the file still counts toward
                                ' TotalRenomeado at the end.
                                Try
                                    If CheckBoxMostra.Checked = True Then
                                        ' The wider size makes room to show the images and is
                                        ' applied only when CheckBoxMostra is ticked. The width
                                        ' goes back to 874 after the comparison.
                                        Me.Size = New System.Drawing.Size(1128, 764)
                                    End If
                                    ' The labels are filled before ComparaPixels is called, so
                                    ' they already hold both names while the comparison runs.
                                    LabelNomeNovo.Text = NovoNome.ToString
                                    LabelTracinhos.Text = ">>>>> (comparando imagens)"
                                    LabelNomeAntigo.Text = oFileInfoName.ToString
                                    ' The existing target is passed first and the source second. A
                                    ' True result only refreshes the label. This branch deletes
                                    ' and moves nothing, whatever the result.
                                    If ComparaPixels(DirDiretorio.FullName & NovoNome.ToString, DirDiretorio.FullName & oFileInfoName) = True Then
                                        LabelNomeNovo.Text = NovoNome.ToString
                                    End If
                                    ' The height stays 764 in both sizes. Only the width switches
                                    ' between 874 and 1128.
                                    Me.Size = New System.Drawing.Size(874, 764)
                                Catch ex As Exception

                                End Try
                            Else
                                ' Without image comparison, a JPG whose target name is taken is
                                ' treated as a repeat purely by its name.
                                If CheckBoxEliminaRepetidas.Checked = True Then
                                    ' This Try only rethrows, so a failed delete behaves as if the
                                    ' Try were absent: the outer Catch logs it and the file is not
                                    ' counted.
                                    Try
                                        ' The one-argument DeleteFile overload deletes the file
                                        ' permanently instead of sending it to the Recycle Bin.
                                        My.Computer.FileSystem.DeleteFile(DirDiretorio.FullName & oFileInfoName)
                                        ' The removal counter only rises when DeleteFile did not
                                        ' throw.
                                        TotalRemovido += 1
                                        ' The label shows the running total for the batch.
                                        ' TotalRemovido is a form-level field that this method
                                        ' only adds to.
                                        LabelTotalRemovido.Text = TotalRemovido.ToString
                                    Catch ex As Exception
                                        ' Throw without an argument raises the same exception
                                        ' again with its original stack trace. That stack trace is
                                        ' what the outer Catch writes to RichTextBoxErros.
                                        Throw
                                    End Try
                                    ' These labels come after the delete, so they are written only
                                    ' when the repeat was actually removed.
                                    LabelNomeNovo.Text = NovoNome.ToString
                                    LabelTracinhos.Text = ">>>>> (sem comparação de imagens - elimina repetidas)"
                                    LabelNomeAntigo.Text = oFileInfoName.ToString
                                Else
                                    ' Unlike the non-JPG move further down, this JPG path runs no
                                    ' Directory.Exists check before MoveFile.
                                    Try
                                        ' The repeat keeps its new name inside the "repetidos"
                                        ' subfolder. If a file of that name is already there,
                                        ' MoveFile throws because it does not overwrite, and the
                                        ' source stays where it is.
                                        My.Computer.FileSystem.MoveFile(DirDiretorio.FullName & oFileInfoName, DirDiretorio.FullName & "repetidos\" & NovoNome.ToString)
                                    Catch ex As Exception
                                        ' A failed move leaves both the counter and the labels
                                        ' unchanged, because this rethrow jumps past them to the
                                        ' outer Catch.
                                        Throw
                                    End Try
                                    ' A failed move went to the outer Catch, so only moves are
                                    ' counted.
                                    TotalMovido += 1
                                    ' The three name labels and the moved-count label are
                                    ' refreshed together, and only after a successful move.
                                    LabelNomeNovo.Text = NovoNome.ToString
                                    LabelTracinhos.Text = ">>>>> (sem comparação de imagens - move repetidas)"
                                    LabelNomeAntigo.Text = oFileInfoName.ToString
                                    LabelTotalMovidoParaRepetidos.Text = TotalMovido.ToString
                                End If
                            End If
                        Else
                            ' Files that are not JPG are never compared, whatever
                            ' CheckBoxComparaImagens says.
                            If CheckBoxEliminaRepetidas.Checked = True Then
                                ' The non-JPG delete path updates only the removal counter and its
                                ' label. The name labels are not written here.
                                Try
                                    My.Computer.FileSystem.DeleteFile(DirDiretorio.FullName & oFileInfoName)
                                    TotalRemovido += 1
                                    LabelTotalRemovido.Text = TotalRemovido.ToString
                                Catch ex As Exception
                                    ' As with the JPG delete, the error comes out in the outer
                                    ' Catch and TotalRenomeado is not raised for this file.
                                    Throw
                                End Try
                            Else
                                ' The folder check, the folder creation and the move share this
                                ' Try. A failure in CreateDirectory therefore also skips the move
                                ' and reaches the outer Catch.
                                Try
                                    ' The subfolder is created on demand before the move, so the
                                    ' first repeat of a run has a place to go.
                                    If System.IO.Directory.Exists(DirDiretorio.FullName & "repetidos\") = False Then
                                        ' This path has no trailing separator, while the Exists
                                        ' check and MoveFile use one. Both forms name the same
                                        ' folder, for example "C:\fotos\repetidos".
                                        My.Computer.FileSystem.CreateDirectory(DirDiretorio.FullName & "repetidos")
                                    End If
                                    ' As above, an existing name in "repetidos" makes MoveFile
                                    ' throw and the source stays put.
                                    My.Computer.FileSystem.MoveFile(DirDiretorio.FullName & oFileInfoName, DirDiretorio.FullName & "repetidos\" & NovoNome.ToString)
                                    ' The count rises right after MoveFile returns and still
                                    ' inside the Try, so a move that throws leaves TotalMovido as
                                    ' it was.
                                    TotalMovido += 1
                                    LabelTotalMovidoParaRepetidos.Text = TotalMovido.ToString
                                Catch ex As Exception
                                    ' After the rethrow, the two labels below are not written for
                                    ' this file.
                                    Throw
                                End Try
                                ' LabelNomeAntigo is not set on this path and keeps its previous
                                ' text. Only the new name and the action text describe the moved
                                ' file.
                                LabelNomeNovo.Text = NovoNome.ToString
                                LabelTracinhos.Text = ">>>>> (não é imagem - move repetidas)"
                            End If
                        End If
                    End If
                Else
                    ' The target name is free here. With numbering adjustment on, names with
                    ' "-ptbr.jpg" or "-usa.jpg" are checked against their counterpart in the other
                    ' language first. The test is case-sensitive, so "-PTBR.JPG" takes the plain
                    ' rename further down.
                    If CheckBoxAjustaNumeracao.Checked = True Then
                        ' The ptbr test comes first. A name that holds both "-ptbr.jpg" and
                        ' "-usa.jpg" is therefore handled only by the ptbr search.
                        If NovoNome.ToString.Contains("-ptbr.jpg") = True Then
                            ' NomeNovoComUSA gets a value only once a pass finds the numbered
                            ' suffix.
                            Dim NomeNovoComUSA As String = Nothing
                            ' BUSCARRENAME is both the pass counter and the number under test. A
                            ' file numbered 042 is recognised only on the forty-second pass, after
                            ' 41 passes that each did a plain Contains check.
                            Dim BUSCARRENAME As Integer = 1
                            Do

                                ' This looks for the three-digit number just before the suffix.
                                ' "tela-007-ptbr.jpg" matches on pass 7 ("007"). PadLeft never
                                ' truncates, so pass 1000 looks for "-1000-". Numbers above 1000,
                                ' and "000", never match as the current number.
                                If NovoNome.Contains("-" & BUSCARRENAME.ToString.PadLeft(3, "0"c) & "-ptbr.jpg") = True Then
                                    ' The English counterpart differs only in the suffix:
                                    ' "tela-007-ptbr.jpg" pairs with "tela-007-usa.jpg".
                                    NomeNovoComUSA = Replace(NovoNome.ToString, "-ptbr.jpg", "-usa.jpg")
                                    ' Without an English file of the same number there is nothing
                                    ' to compare against, so the file is renamed directly.
                                    If System.IO.File.Exists(DirDiretorio.FullName & NomeNovoComUSA.ToString) = True Then
                                        ' This flag holds only the same-number result. The
                                        ' neighbour probes use their own flag.
                                        Dim ComparaPixelsMesmoNumero As Boolean = False
                                        ' Unlike the repeat comparison, this widens the form
                                        ' whether or not CheckBoxMostra is ticked.
                                        Me.Size = New System.Drawing.Size(1128, 764)
                                        ' The arguments are the English counterpart, the current
                                        ' file and the proposed ptbr name, all as full paths.
                                        ComparaPixelsMesmoNumero = ComparaPixels3(DirDiretorio.FullName & NomeNovoComUSA.ToString, DirDiretorio.FullName & oFileInfoName, DirDiretorio.FullName & NovoNome.ToString)
                                        ' No RenameFile runs on this path and the file keeps its
                                        ' current name. The counter at the end still adds one.
                                        If ComparaPixelsMesmoNumero = True Then 'igualou, então está correto - não mexe!!!
                                            ' On a same-number match, the labels show NovoNome
                                            ' unchanged and the form narrows back to 874 before
                                            ' the loop is left.
                                            LabelNomeNovo.Text = NovoNome.ToString
                                            LabelTracinhos.Text = ">>>>> (novo nome inédito sincronizado ptbr > usa)"
                                            LabelNomeAntigo.Text = oFileInfoName.ToString
                                            Me.Size = New System.Drawing.Size(874, 764)
                                            ' Exit Do leaves the pass loop at once, so the
                                            ' pass-1000 fallback rename never runs for this file.
                                            Exit Do
                                        Else
                                            ' When the same number does not pair up, neighbouring
                                            ' numbers are probed in the order -1, +1, -2, +2 and
                                            ' so on up to -10, +10. The first match ends the
                                            ' search. Negative candidates are skipped. For pass 3
                                            ' the order is 002, 004, 001, 005, 000, 006, then 007
                                            ' to 013.
                                            Dim NumeroMenosUm As Integer = BUSCARRENAME - 1
                                            ' On pass 1 every minus offset is negative, so only
                                            ' the ten plus probes, 002 to 011, can run.
                                            Dim NumeroMenosDois As Integer = BUSCARRENAME - 2
                                            Dim NumeroMenosTres As Integer = BUSCARRENAME - 3
                                            Dim NumeroMenosQuatro As Integer = BUSCARRENAME - 4
                                            Dim NumeroMenosCinco As Integer = BUSCARRENAME - 5
                                            Dim NumeroMenosSeis As Integer = BUSCARRENAME - 6
                                            Dim NumeroMenosSete As Integer = BUSCARRENAME - 7
                                            Dim NumeroMenosOito As Integer = BUSCARRENAME - 8
                                            Dim NumeroMenosNove As Integer = BUSCARRENAME - 9
                                            ' NumeroMenosDez first reaches 0 on pass 10, so the
                                            ' -10 probe first runs for number 010.
                                            Dim NumeroMenosDez As Integer = BUSCARRENAME - 10
                                            ' The plus offsets have no range check. On pass 995,
                                            ' NumeroMais10 is 1005, which PadLeft leaves as
                                            ' "1005", giving names such as "tela-1005-ptbr.jpg".
                                            Dim NumeroMais1 As Integer = BUSCARRENAME + 1
                                            Dim NumeroMais2 As Integer = BUSCARRENAME + 2
                                            Dim NumeroMais3 As Integer = BUSCARRENAME + 3
                                            Dim NumeroMais4 As Integer = BUSCARRENAME + 4
                                            Dim NumeroMais5 As Integer = BUSCARRENAME + 5
                                            Dim NumeroMais6 As Integer = BUSCARRENAME + 6
                                            Dim NumeroMais7 As Integer = BUSCARRENAME + 7
                                            Dim NumeroMais8 As Integer = BUSCARRENAME + 8
                                            Dim NumeroMais9 As Integer = BUSCARRENAME + 9
                                            Dim NumeroMais10 As Integer = BUSCARRENAME + 10

                                            ' One result flag is shared by every probe, and each
                                            ' probe overwrites it before testing it.
                                            Dim ComparaPixelsNumeroSeguinteUsaPtbr As Boolean = False
                                            ' A result of 000 is allowed, because the check is >=
                                            ' 0.
                                            If NumeroMenosUm >= 0 Then

                                                ' This swaps only the "-NNN-ptbr.jpg" segment. On
                                                ' pass 7 with offset -1, "tela-007-ptbr.jpg" becomes
                                                ' "tela-006-ptbr.jpg".
                                                Dim NomeNovoNumeracaoCorrigidaMenosUm As String = Replace(NovoNome, "-" & BUSCARRENAME.ToString.PadLeft(3, "0"c) & "-ptbr.jpg", "-" & NumeroMenosUm.ToString.PadLeft(3, "0"c) & "-ptbr.jpg")

                                                ' This builds the counterpart, here
                                                ' "tela-006-usa.jpg". A probe only runs when that
                                                ' English file exists.
                                                Dim NomeNovoComUSANumeracaoCorrigidaMenosUm As String = Replace(NomeNovoNumeracaoCorrigidaMenosUm.ToString, "-ptbr.jpg", "-usa.jpg")

                                                ' Only the English counterpart is checked for
                                                ' existence. The corrected ptbr name is passed to
                                                ' ComparaPixels3 whether or not a file with that
                                                ' name exists.
                                                If System.IO.File.Exists(DirDiretorio.FullName & NomeNovoComUSANumeracaoCorrigidaMenosUm.ToString) = True Then
                                                    ' The form is widened only when a probe actually
                                                    ' calls ComparaPixels3. Probes that are skipped
                                                    ' leave the size alone.
                                                    Me.Size = New System.Drawing.Size(1128, 764)
                                                    ' A match only sets the labels to the corrected
                                                    ' name. No file is renamed in this method on that
                                                    ' path.
                                                    ComparaPixelsNumeroSeguinteUsaPtbr = ComparaPixels3(DirDiretorio.FullName & NomeNovoComUSANumeracaoCorrigidaMenosUm.ToString, DirDiretorio.FullName & oFileInfoName, DirDiretorio.FullName & NomeNovoNumeracaoCorrigidaMenosUm.ToString)
                                                    If ComparaPixelsNumeroSeguinteUsaPtbr = True Then
                                                        LabelNomeNovo.Text = NomeNovoNumeracaoCorrigidaMenosUm.ToString
                                                        LabelTracinhos.Text = ">>>>> (novo nome inédito sincronizado ptbr > usa)"
                                                        LabelNomeAntigo.Text = oFileInfoName.ToString
                                                        ' Narrowing happens only on a match, just before the
                                                        ' loop is left.
                                                        Me.Size = New System.Drawing.Size(874, 764)
                                                        ' Exit Do ends the whole Do, not only this probe.
                                                        ' Neither the remaining probes nor the pass-1000
                                                        ' rename run afterwards.
                                                        Exit Do
                                                    End If
                                                End If
                                            End If

                                            ' The +1 probe runs after the -1 probe, so when both
                                            ' would match, the lower number wins.
                                            Dim NomeNovoNumeracaoCorrigida As String = Replace(NovoNome, "-" & BUSCARRENAME.ToString.PadLeft(3, "0"c) & "-ptbr.jpg", "-" & NumeroMais1.ToString.PadLeft(3, "0"c) & "-ptbr.jpg")

                                            ' For pass 7 this gives "tela-008-usa.jpg", the
                                            ' counterpart of the +1 candidate "tela-008-ptbr.jpg".
                                            Dim NomeNovoComUSANumeracaoCorrigida As String = Replace(NomeNovoNumeracaoCorrigida.ToString, "-ptbr.jpg", "-usa.jpg")
                                            ' The plus candidates have no >= 0 guard, because
                                            ' NumeroMais1 is at least 2 here.
                                            If System.IO.File.Exists(DirDiretorio.FullName & NomeNovoComUSANumeracaoCorrigida.ToString) = True Then
                                                Me.Size = New System.Drawing.Size(1128, 764)
                                                ComparaPixelsNumeroSeguinteUsaPtbr = ComparaPixels3(DirDiretorio.FullName & NomeNovoComUSANumeracaoCorrigida.ToString, DirDiretorio.FullName & oFileInfoName, DirDiretorio.FullName & NomeNovoNumeracaoCorrigida.ToString)
                                                If ComparaPixelsNumeroSeguinteUsaPtbr = True Then
                                                    LabelNomeNovo.Text = NomeNovoNumeracaoCorrigida.ToString
                                                    LabelTracinhos.Text = ">>>>> (novo nome inédito sincronizado ptbr > usa)"
                                                    LabelNomeAntigo.Text = oFileInfoName.ToString
                                                    Me.Size = New System.Drawing.Size(874, 764)
                                                    ' A match on the +1 probe ends the search before any
                                                    ' of the ±2 to ±10 candidates is tried.
                                                    Exit Do
                                                End If
                                            End If
                                            ' The -2 probe first runs on pass 2, where it tries
                                            ' 000.
                                            If NumeroMenosDois >= 0 Then
                                                ' On pass 7 this turns "tela-007-ptbr.jpg" into
                                                ' "tela-005-ptbr.jpg". Replace changes every
                                                ' occurrence of the "-007-ptbr.jpg" segment in the
                                                ' name.
                                                Dim NomeNovoNumeracaoCorrigidaMenosDois As String = Replace(NovoNome, "-" & BUSCARRENAME.ToString.PadLeft(3, "0"c) & "-ptbr.jpg", "-" & NumeroMenosDois.ToString.PadLeft(3, "0"c) & "-ptbr.jpg")
                                                Dim NomeNovoComUSANumeracaoCorrigidaMenosDois As String = Replace(NomeNovoNumeracaoCorrigidaMenosDois.ToString, "-ptbr.jpg", "-usa.jpg")
                                                ' As in each probe, the probe is skipped when
                                                ' "tela-005-usa.jpg" is absent, and the search moves
                                                ' on to the +2 candidate.
                                                If System.IO.File.Exists(DirDiretorio.FullName & NomeNovoComUSANumeracaoCorrigidaMenosDois.ToString) = True Then
                                                    Me.Size = New System.Drawing.Size(1128, 764)
                                                    ComparaPixelsNumeroSeguinteUsaPtbr = ComparaPixels3(DirDiretorio.FullName & NomeNovoComUSANumeracaoCorrigidaMenosDois.ToString, DirDiretorio.FullName & oFileInfoName, DirDiretorio.FullName & NomeNovoNumeracaoCorrigidaMenosDois.ToString)
                                                    If ComparaPixelsNumeroSeguinteUsaPtbr = True Then
                                                        LabelNomeNovo.Text = NomeNovoNumeracaoCorrigidaMenosDois.ToString
                                                        LabelTracinhos.Text = ">>>>> (novo nome inédito sincronizado ptbr > usa)"
                                                        LabelNomeAntigo.Text = oFileInfoName.ToString
                                                        Me.Size = New System.Drawing.Size(874, 764)
                                                        Exit Do
                                                    End If
                                                End If
                                            End If
                                            ' On pass 7 the +2 candidate is "tela-009-ptbr.jpg".
                                            ' It is tried only after 006, 008 and 005 failed or
                                            ' were skipped.
                                            Dim NomeNovoNumeracaoCorrigidaMaisDois As String = Replace(NovoNome, "-" & BUSCARRENAME.ToString.PadLeft(3, "0"c) & "-ptbr.jpg", "-" & NumeroMais2.ToString.PadLeft(3, "0"c) & "-ptbr.jpg")
                                            Dim NomeNovoComUSANumeracaoCorrigidaMaisDois As String = Replace(NomeNovoNumeracaoCorrigidaMaisDois.ToString, "-ptbr.jpg", "-usa.jpg")
                                            If System.IO.File.Exists(DirDiretorio.FullName & NomeNovoComUSANumeracaoCorrigidaMaisDois.ToString) = True Then
                                                Me.Size = New System.Drawing.Size(1128, 764)
                                                ComparaPixelsNumeroSeguinteUsaPtbr = ComparaPixels3(DirDiretorio.FullName & NomeNovoComUSANumeracaoCorrigidaMaisDois.ToString, DirDiretorio.FullName & oFileInfoName, DirDiretorio.FullName & NomeNovoNumeracaoCorrigidaMaisDois.ToString)
                                                If ComparaPixelsNumeroSeguinteUsaPtbr = True Then
                                                    LabelNomeNovo.Text = NomeNovoNumeracaoCorrigidaMaisDois.ToString
                                                    LabelTracinhos.Text = ">>>>> (novo nome inédito sincronizado ptbr > usa)"
                                                    LabelNomeAntigo.Text = oFileInfoName.ToString
                                                    Me.Size = New System.Drawing.Size(874, 764)
                                                    Exit Do
                                                End If
                                            End If
                                            ' The -3 guard first passes on pass 3, giving 000. On
                                            ' pass 7 it tries 004.
                                            If NumeroMenosTres >= 0 Then
                                                Dim NomeNovoNumeracaoCorrigidaMenosTres As String = Replace(NovoNome, "-" & BUSCARRENAME.ToString.PadLeft(3, "0"c) & "-ptbr.jpg", "-" & NumeroMenosTres.ToString.PadLeft(3, "0"c) & "-ptbr.jpg")
                                                Dim NomeNovoComUSANumeracaoCorrigidaMenosTres As String = Replace(NomeNovoNumeracaoCorrigidaMenosTres.ToString, "-ptbr.jpg", "-usa.jpg")
                                                If System.IO.File.Exists(DirDiretorio.FullName & NomeNovoComUSANumeracaoCorrigidaMenosTres.ToString) = True Then
                                                    Me.Size = New System.Drawing.Size(1128, 764)
                                                    ComparaPixelsNumeroSeguinteUsaPtbr = ComparaPixels3(DirDiretorio.FullName & NomeNovoComUSANumeracaoCorrigidaMenosTres.ToString, DirDiretorio.FullName & oFileInfoName, DirDiretorio.FullName & NomeNovoNumeracaoCorrigidaMenosTres.ToString)
                                                    If ComparaPixelsNumeroSeguinteUsaPtbr = True Then
                                                        LabelNomeNovo.Text = NomeNovoNumeracaoCorrigidaMenosTres.ToString
                                                        LabelTracinhos.Text = ">>>>> (novo nome inédito sincronizado ptbr > usa)"
                                                        LabelNomeAntigo.Text = oFileInfoName.ToString
                                                        Me.Size = New System.Drawing.Size(874, 764)
                                                        Exit Do
                                                    End If
                                                End If
                                            End If
                                            ' On pass 7 the +3 candidate is 010. On pass 998 it is
                                            ' 1001, written with four digits.
                                            Dim NomeNovoNumeracaoCorrigidaMaisTres As String = Replace(NovoNome, "-" & BUSCARRENAME.ToString.PadLeft(3, "0"c) & "-ptbr.jpg", "-" & NumeroMais3.ToString.PadLeft(3, "0"c) & "-ptbr.jpg")
                                            Dim NomeNovoComUSANumeracaoCorrigidaMaisTres As String = Replace(NomeNovoNumeracaoCorrigidaMaisTres.ToString, "-ptbr.jpg", "-usa.jpg")
                                            If System.IO.File.Exists(DirDiretorio.FullName & NomeNovoComUSANumeracaoCorrigidaMaisTres.ToString) = True Then
                                                Me.Size = New System.Drawing.Size(1128, 764)
                                                ComparaPixelsNumeroSeguinteUsaPtbr = ComparaPixels3(DirDiretorio.FullName & NomeNovoComUSANumeracaoCorrigidaMaisTres.ToString, DirDiretorio.FullName & oFileInfoName, DirDiretorio.FullName & NomeNovoNumeracaoCorrigidaMaisTres.ToString)
                                                If ComparaPixelsNumeroSeguinteUsaPtbr = True Then
                                                    LabelNomeNovo.Text = NomeNovoNumeracaoCorrigidaMaisTres.ToString
                                                    LabelTracinhos.Text = ">>>>> (novo nome inédito sincronizado ptbr > usa)"
                                                    LabelNomeAntigo.Text = oFileInfoName.ToString
                                                    Me.Size = New System.Drawing.Size(874, 764)
                                                    Exit Do
                                                End If
                                            End If
                                            ' The -4 probe needs pass 4 or later. On pass 7 it
                                            ' gives 003.
                                            If NumeroMenosQuatro >= 0 Then
                                                Dim NomeNovoNumeracaoCorrigidaMenosQuatro As String = Replace(NovoNome, "-" & BUSCARRENAME.ToString.PadLeft(3, "0"c) & "-ptbr.jpg", "-" & NumeroMenosQuatro.ToString.PadLeft(3, "0"c) & "-ptbr.jpg")
                                                Dim NomeNovoComUSANumeracaoCorrigidaMenosQuatro As String = Replace(NomeNovoNumeracaoCorrigidaMenosQuatro.ToString, "-ptbr.jpg", "-usa.jpg")
                                                If System.IO.File.Exists(DirDiretorio.FullName & NomeNovoComUSANumeracaoCorrigidaMenosQuatro.ToString) = True Then
                                                    Me.Size = New System.Drawing.Size(1128, 764)
                                                    ComparaPixelsNumeroSeguinteUsaPtbr = ComparaPixels3(DirDiretorio.FullName & NomeNovoComUSANumeracaoCorrigidaMenosQuatro.ToString, DirDiretorio.FullName & oFileInfoName, DirDiretorio.FullName & NomeNovoNumeracaoCorrigidaMenosQuatro.ToString)
                                                    If ComparaPixelsNumeroSeguinteUsaPtbr = True Then
                                                        LabelNomeNovo.Text = NomeNovoNumeracaoCorrigidaMenosQuatro.ToString
                                                        LabelTracinhos.Text = ">>>>> (novo nome inédito sincronizado ptbr > usa)"
                                                        LabelNomeAntigo.Text = oFileInfoName.ToString
                                                        Me.Size = New System.Drawing.Size(874, 764)
                                                        Exit Do
                                                    End If
                                                End If
                                            End If
                                            ' On pass 7 the +4 probe tries 011, the eighth
                                            ' candidate for that number.
                                            Dim NomeNovoNumeracaoCorrigidaMaisQuatro As String = Replace(NovoNome, "-" & BUSCARRENAME.ToString.PadLeft(3, "0"c) & "-ptbr.jpg", "-" & NumeroMais4.ToString.PadLeft(3, "0"c) & "-ptbr.jpg")
                                            Dim NomeNovoComUSANumeracaoCorrigidaMaisQuatro As String = Replace(NomeNovoNumeracaoCorrigidaMaisQuatro.ToString, "-ptbr.jpg", "-usa.jpg")
                                            If System.IO.File.Exists(DirDiretorio.FullName & NomeNovoComUSANumeracaoCorrigidaMaisQuatro.ToString) = True Then
                                                Me.Size = New System.Drawing.Size(1128, 764)
                                                ComparaPixelsNumeroSeguinteUsaPtbr = ComparaPixels3(DirDiretorio.FullName & NomeNovoComUSANumeracaoCorrigidaMaisQuatro.ToString, DirDiretorio.FullName & oFileInfoName, DirDiretorio.FullName & NomeNovoNumeracaoCorrigidaMaisQuatro.ToString)
                                                If ComparaPixelsNumeroSeguinteUsaPtbr = True Then
                                                    LabelNomeNovo.Text = NomeNovoNumeracaoCorrigidaMaisQuatro.ToString
                                                    LabelTracinhos.Text = ">>>>> (novo nome inédito sincronizado ptbr > usa)"
                                                    LabelNomeAntigo.Text = oFileInfoName.ToString
                                                    Me.Size = New System.Drawing.Size(874, 764)
                                                    Exit Do
                                                End If
                                            End If
                                            ' On pass 7 the -5 probe gives 002. For passes 1 to 4
                                            ' it is negative and skipped.
                                            If NumeroMenosCinco >= 0 Then
                                                Dim NomeNovoNumeracaoCorrigidaMenosCinco As String = Replace(NovoNome, "-" & BUSCARRENAME.ToString.PadLeft(3, "0"c) & "-ptbr.jpg", "-" & NumeroMenosCinco.ToString.PadLeft(3, "0"c) & "-ptbr.jpg")
                                                Dim NomeNovoComUSANumeracaoCorrigidaMenosCinco As String = Replace(NomeNovoNumeracaoCorrigidaMenosCinco.ToString, "-ptbr.jpg", "-usa.jpg")
                                                If System.IO.File.Exists(DirDiretorio.FullName & NomeNovoComUSANumeracaoCorrigidaMenosCinco.ToString) = True Then
                                                    Me.Size = New System.Drawing.Size(1128, 764)
                                                    ComparaPixelsNumeroSeguinteUsaPtbr = ComparaPixels3(DirDiretorio.FullName & NomeNovoComUSANumeracaoCorrigidaMenosCinco.ToString, DirDiretorio.FullName & oFileInfoName, DirDiretorio.FullName & NomeNovoNumeracaoCorrigidaMenosCinco.ToString)
                                                    If ComparaPixelsNumeroSeguinteUsaPtbr = True Then
                                                        LabelNomeNovo.Text = NomeNovoNumeracaoCorrigidaMenosCinco.ToString
                                                        LabelTracinhos.Text = ">>>>> (novo nome inédito sincronizado ptbr > usa)"
                                                        LabelNomeAntigo.Text = oFileInfoName.ToString
                                                        Me.Size = New System.Drawing.Size(874, 764)
                                                        Exit Do
                                                    End If
                                                End If
                                            End If
                                            ' On pass 7 the +5 probe gives 012.
                                            Dim NomeNovoNumeracaoCorrigidaMaisCinco As String = Replace(NovoNome, "-" & BUSCARRENAME.ToString.PadLeft(3, "0"c) & "-ptbr.jpg", "-" & NumeroMais5.ToString.PadLeft(3, "0"c) & "-ptbr.jpg")
                                            Dim NomeNovoComUSANumeracaoCorrigidaMaisCinco As String = Replace(NomeNovoNumeracaoCorrigidaMaisCinco.ToString, "-ptbr.jpg", "-usa.jpg")
                                            If System.IO.File.Exists(DirDiretorio.FullName & NomeNovoComUSANumeracaoCorrigidaMaisCinco.ToString) = True Then
                                                Me.Size = New System.Drawing.Size(1128, 764)
                                                ComparaPixelsNumeroSeguinteUsaPtbr = ComparaPixels3(DirDiretorio.FullName & NomeNovoComUSANumeracaoCorrigidaMaisCinco.ToString, DirDiretorio.FullName & oFileInfoName, DirDiretorio.FullName & NomeNovoNumeracaoCorrigidaMaisCinco.ToString)
                                                If ComparaPixelsNumeroSeguinteUsaPtbr = True Then
                                                    LabelNomeNovo.Text = NomeNovoNumeracaoCorrigidaMaisCinco.ToString
                                                    LabelTracinhos.Text = ">>>>> (novo nome inédito sincronizado ptbr > usa)"
                                                    LabelNomeAntigo.Text = oFileInfoName.ToString
                                                    Me.Size = New System.Drawing.Size(874, 764)
                                                    Exit Do
                                                End If
                                            End If
                                            ' On pass 7 the -6 probe gives 001.
                                            If NumeroMenosSeis >= 0 Then
                                                Dim NomeNovoNumeracaoCorrigidaMenosSeis As String = Replace(NovoNome, "-" & BUSCARRENAME.ToString.PadLeft(3, "0"c) & "-ptbr.jpg", "-" & NumeroMenosSeis.ToString.PadLeft(3, "0"c) & "-ptbr.jpg")
                                                Dim NomeNovoComUSANumeracaoCorrigidaMenosSeis As String = Replace(NomeNovoNumeracaoCorrigidaMenosSeis.ToString, "-ptbr.jpg", "-usa.jpg")
                                                If System.IO.File.Exists(DirDiretorio.FullName & NomeNovoComUSANumeracaoCorrigidaMenosSeis.ToString) = True Then
                                                    Me.Size = New System.Drawing.Size(1128, 764)
                                                    ComparaPixelsNumeroSeguinteUsaPtbr = ComparaPixels3(DirDiretorio.FullName & NomeNovoComUSANumeracaoCorrigidaMenosSeis.ToString, DirDiretorio.FullName & oFileInfoName, DirDiretorio.FullName & NomeNovoNumeracaoCorrigidaMenosSeis.ToString)
                                                    If ComparaPixelsNumeroSeguinteUsaPtbr = True Then
                                                        LabelNomeNovo.Text = NomeNovoNumeracaoCorrigidaMenosSeis.ToString
                                                        LabelTracinhos.Text = ">>>>> (novo nome inédito sincronizado ptbr > usa)"
                                                        LabelNomeAntigo.Text = oFileInfoName.ToString
                                                        Me.Size = New System.Drawing.Size(874, 764)
                                                        Exit Do
                                                    End If
                                                End If
                                            End If
                                            ' On pass 7 the +6 probe gives 013.
                                            Dim NomeNovoNumeracaoCorrigidaMaisSeis As String = Replace(NovoNome, "-" & BUSCARRENAME.ToString.PadLeft(3, "0"c) & "-ptbr.jpg", "-" & NumeroMais6.ToString.PadLeft(3, "0"c) & "-ptbr.jpg")
                                            Dim NomeNovoComUSANumeracaoCorrigidaMaisSeis As String = Replace(NomeNovoNumeracaoCorrigidaMaisSeis.ToString, "-ptbr.jpg", "-usa.jpg")
                                            If System.IO.File.Exists(DirDiretorio.FullName & NomeNovoComUSANumeracaoCorrigidaMaisSeis.ToString) = True Then
                                                Me.Size = New System.Drawing.Size(1128, 764)
                                                ComparaPixelsNumeroSeguinteUsaPtbr = ComparaPixels3(DirDiretorio.FullName & NomeNovoComUSANumeracaoCorrigidaMaisSeis.ToString, DirDiretorio.FullName & oFileInfoName, DirDiretorio.FullName & NomeNovoNumeracaoCorrigidaMaisSeis.ToString)
                                                If ComparaPixelsNumeroSeguinteUsaPtbr = True Then
                                                    LabelNomeNovo.Text = NomeNovoNumeracaoCorrigidaMaisSeis.ToString
                                                    LabelTracinhos.Text = ">>>>> (novo nome inédito sincronizado ptbr > usa)"
                                                    LabelNomeAntigo.Text = oFileInfoName.ToString
                                                    Me.Size = New System.Drawing.Size(874, 764)
                                                    Exit Do
                                                End If
                                            End If
                                            ' On pass 7 the -7 probe gives 000, the last minus
                                            ' candidate that pass can reach.
                                            If NumeroMenosSete >= 0 Then
                                                Dim NomeNovoNumeracaoCorrigidaMenosSete As String = Replace(NovoNome, "-" & BUSCARRENAME.ToString.PadLeft(3, "0"c) & "-ptbr.jpg", "-" & NumeroMenosSete.ToString.PadLeft(3, "0"c) & "-ptbr.jpg")
                                                Dim NomeNovoComUSANumeracaoCorrigidaMenosSete As String = Replace(NomeNovoNumeracaoCorrigidaMenosSete.ToString, "-ptbr.jpg", "-usa.jpg")
                                                If System.IO.File.Exists(DirDiretorio.FullName & NomeNovoComUSANumeracaoCorrigidaMenosSete.ToString) = True Then
                                                    Me.Size = New System.Drawing.Size(1128, 764)
                                                    ComparaPixelsNumeroSeguinteUsaPtbr = ComparaPixels3(DirDiretorio.FullName & NomeNovoComUSANumeracaoCorrigidaMenosSete.ToString, DirDiretorio.FullName & oFileInfoName, DirDiretorio.FullName & NomeNovoNumeracaoCorrigidaMenosSete.ToString)
                                                    If ComparaPixelsNumeroSeguinteUsaPtbr = True Then
                                                        LabelNomeNovo.Text = NomeNovoNumeracaoCorrigidaMenosSete.ToString
                                                        LabelTracinhos.Text = ">>>>> (novo nome inédito sincronizado ptbr > usa)"
                                                        LabelNomeAntigo.Text = oFileInfoName.ToString
                                                        Me.Size = New System.Drawing.Size(874, 764)
                                                        Exit Do
                                                    End If
                                                End If
                                            End If
                                            ' On pass 7 the +7 probe gives 014. From here on, pass
                                            ' 7 tries only plus candidates.
                                            Dim NomeNovoNumeracaoCorrigidaMaisSete As String = Replace(NovoNome, "-" & BUSCARRENAME.ToString.PadLeft(3, "0"c) & "-ptbr.jpg", "-" & NumeroMais7.ToString.PadLeft(3, "0"c) & "-ptbr.jpg")
                                            Dim NomeNovoComUSANumeracaoCorrigidaMaisSete As String = Replace(NomeNovoNumeracaoCorrigidaMaisSete.ToString, "-ptbr.jpg", "-usa.jpg")
                                            If System.IO.File.Exists(DirDiretorio.FullName & NomeNovoComUSANumeracaoCorrigidaMaisSete.ToString) = True Then
                                                Me.Size = New System.Drawing.Size(1128, 764)
                                                ComparaPixelsNumeroSeguinteUsaPtbr = ComparaPixels3(DirDiretorio.FullName & NomeNovoComUSANumeracaoCorrigidaMaisSete.ToString, DirDiretorio.FullName & oFileInfoName, DirDiretorio.FullName & NomeNovoNumeracaoCorrigidaMaisSete.ToString)
                                                If ComparaPixelsNumeroSeguinteUsaPtbr = True Then
                                                    LabelNomeNovo.Text = NomeNovoNumeracaoCorrigidaMaisSete.ToString
                                                    LabelTracinhos.Text = ">>>>> (novo nome inédito sincronizado ptbr > usa)"
                                                    LabelNomeAntigo.Text = oFileInfoName.ToString
                                                    Me.Size = New System.Drawing.Size(874, 764)
                                                    Exit Do
                                                End If
                                            End If
                                            ' On pass 7 the -8 probe is -1 and is skipped. On pass
                                            ' 12 it gives 004.
                                            If NumeroMenosOito >= 0 Then
                                                Dim NomeNovoNumeracaoCorrigidaMenosOito As String = Replace(NovoNome, "-" & BUSCARRENAME.ToString.PadLeft(3, "0"c) & "-ptbr.jpg", "-" & NumeroMenosOito.ToString.PadLeft(3, "0"c) & "-ptbr.jpg")
                                                Dim NomeNovoComUSANumeracaoCorrigidaMenosOito As String = Replace(NomeNovoNumeracaoCorrigidaMenosOito.ToString, "-ptbr.jpg", "-usa.jpg")
                                                If System.IO.File.Exists(DirDiretorio.FullName & NomeNovoComUSANumeracaoCorrigidaMenosOito.ToString) = True Then
                                                    Me.Size = New System.Drawing.Size(1128, 764)
                                                    ComparaPixelsNumeroSeguinteUsaPtbr = ComparaPixels3(DirDiretorio.FullName & NomeNovoComUSANumeracaoCorrigidaMenosOito.ToString, DirDiretorio.FullName & oFileInfoName, DirDiretorio.FullName & NomeNovoNumeracaoCorrigidaMenosOito.ToString)
                                                    If ComparaPixelsNumeroSeguinteUsaPtbr = True Then
                                                        LabelNomeNovo.Text = NomeNovoNumeracaoCorrigidaMenosOito.ToString
                                                        LabelTracinhos.Text = ">>>>> (novo nome inédito sincronizado ptbr > usa)"
                                                        LabelNomeAntigo.Text = oFileInfoName.ToString
                                                        Me.Size = New System.Drawing.Size(874, 764)
                                                        Exit Do
                                                    End If
                                                End If
                                            End If
                                            ' On pass 7 the +8 probe gives 015.
                                            Dim NomeNovoNumeracaoCorrigidaMaisOito As String = Replace(NovoNome, "-" & BUSCARRENAME.ToString.PadLeft(3, "0"c) & "-ptbr.jpg", "-" & NumeroMais8.ToString.PadLeft(3, "0"c) & "-ptbr.jpg")
                                            Dim NomeNovoComUSANumeracaoCorrigidaMaisOito As String = Replace(NomeNovoNumeracaoCorrigidaMaisOito.ToString, "-ptbr.jpg", "-usa.jpg")
                                            If System.IO.File.Exists(DirDiretorio.FullName & NomeNovoComUSANumeracaoCorrigidaMaisOito.ToString) = True Then
                                                Me.Size = New System.Drawing.Size(1128, 764)
                                                ComparaPixelsNumeroSeguinteUsaPtbr = ComparaPixels3(DirDiretorio.FullName & NomeNovoComUSANumeracaoCorrigidaMaisOito.ToString, DirDiretorio.FullName & oFileInfoName, DirDiretorio.FullName & NomeNovoNumeracaoCorrigidaMaisOito.ToString)
                                                If ComparaPixelsNumeroSeguinteUsaPtbr = True Then
                                                    LabelNomeNovo.Text = NomeNovoNumeracaoCorrigidaMaisOito.ToString
                                                    LabelTracinhos.Text = ">>>>> (novo nome inédito sincronizado ptbr > usa)"
                                                    LabelNomeAntigo.Text = oFileInfoName.ToString
                                                    Me.Size = New System.Drawing.Size(874, 764)
                                                    Exit Do
                                                End If
                                            End If
                                            ' The -9 probe first runs on pass 9. On pass 12 it
                                            ' gives 003.
                                            If NumeroMenosNove >= 0 Then
                                                Dim NomeNovoNumeracaoCorrigidaMenosNove As String = Replace(NovoNome, "-" & BUSCARRENAME.ToString.PadLeft(3, "0"c) & "-ptbr.jpg", "-" & NumeroMenosNove.ToString.PadLeft(3, "0"c) & "-ptbr.jpg")
                                                Dim NomeNovoComUSANumeracaoCorrigidaMenosNove As String = Replace(NomeNovoNumeracaoCorrigidaMenosNove.ToString, "-ptbr.jpg", "-usa.jpg")
                                                If System.IO.File.Exists(DirDiretorio.FullName & NomeNovoComUSANumeracaoCorrigidaMenosNove.ToString) = True Then
                                                    Me.Size = New System.Drawing.Size(1128, 764)
                                                    ComparaPixelsNumeroSeguinteUsaPtbr = ComparaPixels3(DirDiretorio.FullName & NomeNovoComUSANumeracaoCorrigidaMenosNove.ToString, DirDiretorio.FullName & oFileInfoName, DirDiretorio.FullName & NomeNovoNumeracaoCorrigidaMenosNove.ToString)
                                                    If ComparaPixelsNumeroSeguinteUsaPtbr = True Then
                                                        LabelNomeNovo.Text = NomeNovoNumeracaoCorrigidaMenosNove.ToString
                                                        LabelTracinhos.Text = ">>>>> (novo nome inédito sincronizado ptbr > usa)"
                                                        LabelNomeAntigo.Text = oFileInfoName.ToString
                                                        Me.Size = New System.Drawing.Size(874, 764)
                                                        Exit Do
                                                    End If
                                                End If
                                            End If
                                            ' On pass 7 the +9 probe gives 016.
                                            Dim NomeNovoNumeracaoCorrigidaMaisNove As String = Replace(NovoNome, "-" & BUSCARRENAME.ToString.PadLeft(3, "0"c) & "-ptbr.jpg", "-" & NumeroMais9.ToString.PadLeft(3, "0"c) & "-ptbr.jpg")
                                            Dim NomeNovoComUSANumeracaoCorrigidaMaisNove As String = Replace(NomeNovoNumeracaoCorrigidaMaisNove.ToString, "-ptbr.jpg", "-usa.jpg")
                                            If System.IO.File.Exists(DirDiretorio.FullName & NomeNovoComUSANumeracaoCorrigidaMaisNove.ToString) = True Then
                                                Me.Size = New System.Drawing.Size(1128, 764)
                                                ComparaPixelsNumeroSeguinteUsaPtbr = ComparaPixels3(DirDiretorio.FullName & NomeNovoComUSANumeracaoCorrigidaMaisNove.ToString, DirDiretorio.FullName & oFileInfoName, DirDiretorio.FullName & NomeNovoNumeracaoCorrigidaMaisNove.ToString)
                                                If ComparaPixelsNumeroSeguinteUsaPtbr = True Then
                                                    LabelNomeNovo.Text = NomeNovoNumeracaoCorrigidaMaisNove.ToString
                                                    LabelTracinhos.Text = ">>>>> (novo nome inédito sincronizado ptbr > usa)"
                                                    LabelNomeAntigo.Text = oFileInfoName.ToString
                                                    Me.Size = New System.Drawing.Size(874, 764)
                                                    Exit Do
                                                End If
                                            End If
                                            ' On pass 12 the -10 probe gives 002.
                                            If NumeroMenosDez >= 0 Then
                                                Dim NomeNovoNumeracaoCorrigidaMenosDez As String = Replace(NovoNome, "-" & BUSCARRENAME.ToString.PadLeft(3, "0"c) & "-ptbr.jpg", "-" & NumeroMenosDez.ToString.PadLeft(3, "0"c) & "-ptbr.jpg")
                                                Dim NomeNovoComUSANumeracaoCorrigidaMenosDez As String = Replace(NomeNovoNumeracaoCorrigidaMenosDez.ToString, "-ptbr.jpg", "-usa.jpg")
                                                If System.IO.File.Exists(DirDiretorio.FullName & NomeNovoComUSANumeracaoCorrigidaMenosDez.ToString) = True Then
                                                    Me.Size = New System.Drawing.Size(1128, 764)
                                                    ComparaPixelsNumeroSeguinteUsaPtbr = ComparaPixels3(DirDiretorio.FullName & NomeNovoComUSANumeracaoCorrigidaMenosDez.ToString, DirDiretorio.FullName & oFileInfoName, DirDiretorio.FullName & NomeNovoNumeracaoCorrigidaMenosDez.ToString)
                                                    If ComparaPixelsNumeroSeguinteUsaPtbr = True Then
                                                        LabelNomeNovo.Text = NomeNovoNumeracaoCorrigidaMenosDez.ToString
                                                        LabelTracinhos.Text = ">>>>> (novo nome inédito sincronizado ptbr > usa)"
                                                        LabelNomeAntigo.Text = oFileInfoName.ToString
                                                        Me.Size = New System.Drawing.Size(874, 764)
                                                        Exit Do
                                                    End If
                                                End If
                                            End If
                                            ' This is the last probe. If none matched, the loop
                                            ' moves on to later passes, which do not match a
                                            ' single numbered suffix again. It ends in the
                                            ' pass-1000 branch below, which renames the file to
                                            ' NovoNome unchanged.
                                            Dim NomeNovoNumeracaoCorrigidaMaisDez As String = Replace(NovoNome, "-" & BUSCARRENAME.ToString.PadLeft(3, "0"c) & "-ptbr.jpg", "-" & NumeroMais10.ToString.PadLeft(3, "0"c) & "-ptbr.jpg")
                                            ' On pass 7 the +10 probe gives "tela-017-ptbr.jpg",
                                            ' paired with "tela-017-usa.jpg". Pass 7 can try at
                                            ' most 17 candidates: 006, 008, 005, 009, 004, 010,
                                            ' 003, 011, 002, 012, 001, 013, 000, 014, 015, 016 and
                                            ' 017.
                                            Dim NomeNovoComUSANumeracaoCorrigidaMaisDez As String = Replace(NomeNovoNumeracaoCorrigidaMaisDez.ToString, "-ptbr.jpg", "-usa.jpg")
                                            If System.IO.File.Exists(DirDiretorio.FullName & NomeNovoComUSANumeracaoCorrigidaMaisDez.ToString) = True Then
                                                Me.Size = New System.Drawing.Size(1128, 764)
                                                ComparaPixelsNumeroSeguinteUsaPtbr = ComparaPixels3(DirDiretorio.FullName & NomeNovoComUSANumeracaoCorrigidaMaisDez.ToString, DirDiretorio.FullName & oFileInfoName, DirDiretorio.FullName & NomeNovoNumeracaoCorrigidaMaisDez.ToString)
                                                If ComparaPixelsNumeroSeguinteUsaPtbr = True Then
                                                    LabelNomeNovo.Text = NomeNovoNumeracaoCorrigidaMaisDez.ToString
                                                    LabelTracinhos.Text = ">>>>> (novo nome inédito sincronizado ptbr > usa)"
                                                    LabelNomeAntigo.Text = oFileInfoName.ToString
                                                    Me.Size = New System.Drawing.Size(874, 764)
                                                    ' This is the last Exit Do of the ptbr neighbour
                                                    ' probes.
                                                    Exit Do
                                                End If
                                            End If
                                        End If
                                    Else
                                        'direto será renomeada
                                        LabelNomeNovo.Text = NovoNome.ToString
                                        ' This branch is reached when no file named NomeNovoComUSA
                                        ' exists in DirDiretorio for the matched number.
                                        LabelTracinhos.Text = ">>>>> (novo nome inédito)"
                                        LabelNomeAntigo.Text = oFileInfoName.ToString
                                        ' The labels above are set before RenameFile, so they show
                                        ' the new name even when the rename then throws.
                                        Try
                                            ' RenameFile takes a bare new name as its second
                                            ' argument, not a path, so the file stays in
                                            ' DirDiretorio. Errors go to the outer Catch and are
                                            ' not counted.
                                            My.Computer.FileSystem.RenameFile(DirDiretorio.FullName & oFileInfoName, NovoNome.ToString)
                                        Catch ex As Exception
                                            ' A rethrown error here leaves the Do loop through the
                                            ' outer Catch.
                                            Throw
                                        End Try

                                    End If
                                ElseIf BUSCARRENAME = 1000 Then
                                    'direto será renomeada
                                    LabelNomeNovo.Text = NovoNome.ToString
                                    LabelTracinhos.Text = ">>>>> (novo nome inédito)"
                                    LabelNomeAntigo.Text = oFileInfoName.ToString
                                    ' Only the last pass reaches this branch, and only when its
                                    ' own number did not match.
                                    Try
                                        ' This is reached on the last pass when no earlier pass
                                        ' ended the loop. The file then gets NovoNome exactly as
                                        ' given.
                                        My.Computer.FileSystem.RenameFile(DirDiretorio.FullName & oFileInfoName, NovoNome.ToString)
                                    Catch ex As Exception
                                        Throw
                                    End Try
                                    ' Without this Exit Do, the counter would reach 1001 and the
                                    ' Loop Until test would end the loop anyway.
                                    Exit Do
                                End If
                                ' Passes run from 1 to 1000. The pass-1000 branch exits the loop
                                ' unless the name holds "-1000-ptbr.jpg".
                                BUSCARRENAME += 1
                            Loop Until BUSCARRENAME > 1000
                        ElseIf NovoNome.ToString.Contains("-usa.jpg") = True Then
                            Dim NomeNovoComPTBR As String = Nothing
                            NomeNovoComPTBR = Replace(NovoNome.ToString, "-usa", "-ptbr")
                            ' This is a separate counter with the same role as in the ptbr search.
                            ' Passes again run from 1.
                            Dim BUSCARRENAME As Integer = 1
                            Do

                                ' This mirrors the ptbr search for English names, but neighbours
                                ' are probed only up to ±4. For pass 2 the order is 001, 003, 000,
                                ' 004, 005, 006.
                                If NovoNome.Contains("-" & BUSCARRENAME.ToString.PadLeft(3, "0"c) & "-usa.jpg") = True Then
                                    ' This pairs "tela-007-usa.jpg" with "tela-007-ptbr.jpg". The
                                    ' counterpart is passed first to ComparaPixels3, as in the
                                    ' ptbr search.
                                    NomeNovoComPTBR = Replace(NovoNome.ToString, "-usa.jpg", "-ptbr.jpg")
                                    ' When no ptbr file with the same number exists, the Else
                                    ' further down renames the file straight to NovoNome.
                                    If System.IO.File.Exists(DirDiretorio.FullName & NomeNovoComPTBR.ToString) = True Then
                                        Dim ComparaPixelsMesmoNumero As Boolean = False
                                        Me.Size = New System.Drawing.Size(1128, 764)
                                        ComparaPixelsMesmoNumero = ComparaPixels3(DirDiretorio.FullName & NomeNovoComPTBR.ToString, DirDiretorio.FullName & oFileInfoName, DirDiretorio.FullName & NovoNome.ToString)
                                        If ComparaPixelsMesmoNumero = True Then 'igualou, então está correto - não mexe!!!
                                            LabelNomeNovo.Text = NovoNome.ToString
                                            LabelTracinhos.Text = ">>>>> (novo nome inédito sincronizado ptbr > usa)"
                                            LabelNomeAntigo.Text = oFileInfoName.ToString
                                            Me.Size = New System.Drawing.Size(874, 764)
                                            ' Leaving the loop here skips the pass-1000 fallback,
                                            ' so a matched English file keeps its current name on
                                            ' disk.
                                            Exit Do
                                        Else
                                            ' Only offsets of ±4 exist here, against ±10 in the
                                            ' ptbr search. A candidate five or more away is never
                                            ' tried for "-usa.jpg" names.
                                            Dim NumeroMenosUm As Integer = BUSCARRENAME - 1
                                            ' For pass 4 the probe order is 003, 005, 002, 006,
                                            ' 001, 007, 000, 008. Pass 4 is the first pass on
                                            ' which all eight probes can run.
                                            Dim NumeroMenosDois As Integer = BUSCARRENAME - 2
                                            Dim NumeroMenosTres As Integer = BUSCARRENAME - 3
                                            ' NumeroMenosQuatro is below 0 for passes 1 to 3,
                                            ' which disables the -4 probe there.
                                            Dim NumeroMenosQuatro As Integer = BUSCARRENAME - 4
                                            Dim NumeroMais1 As Integer = BUSCARRENAME + 1
                                            Dim NumeroMais2 As Integer = BUSCARRENAME + 2
                                            Dim NumeroMais3 As Integer = BUSCARRENAME + 3
                                            ' NumeroMais4 is the widest reach in this search. On
                                            ' pass 7 it is 011.
                                            Dim NumeroMais4 As Integer = BUSCARRENAME + 4

                                            ' All eight probes of a pass share this flag. Because
                                            ' it is declared with an initializer inside the loop
                                            ' body, each new pass sets it back to False.
                                            Dim ComparaPixelsNumeroSeguinteUsaPtbr As Boolean = False
                                            ' Offsets down to 000 are allowed. Pass 1 therefore
                                            ' tries 000 here before any plus candidate.
                                            If NumeroMenosUm >= 0 Then

                                                ' On pass 7 with offset -1, "tela-007-usa.jpg"
                                                ' becomes "tela-006-usa.jpg", and its counterpart is
                                                ' "tela-006-ptbr.jpg".
                                                Dim NomeNovoNumeracaoCorrigidaMenosUm As String = Replace(NovoNome, "-" & BUSCARRENAME.ToString.PadLeft(3, "0"c) & "-usa.jpg", "-" & NumeroMenosUm.ToString.PadLeft(3, "0"c) & "-usa.jpg")

                                                ' Only the suffix changes, so the number set above
                                                ' carries over to the ptbr counterpart.
                                                Dim NomeNovoComPTBRNumeracaoCorrigidaMenosUm As String = Replace(NomeNovoNumeracaoCorrigidaMenosUm.ToString, "-usa.jpg", "-ptbr.jpg")


                                                ' The existence test is on the ptbr counterpart. The
                                                ' English candidate name itself is not checked.
                                                If System.IO.File.Exists(DirDiretorio.FullName & NomeNovoComPTBRNumeracaoCorrigidaMenosUm.ToString) = True Then
                                                    Me.Size = New System.Drawing.Size(1128, 764)

                                                    ' The argument order mirrors the ptbr search: the
                                                    ' counterpart first, then the current file, then the
                                                    ' candidate new name.
                                                    ComparaPixelsNumeroSeguinteUsaPtbr = ComparaPixels3(DirDiretorio.FullName & NomeNovoComPTBRNumeracaoCorrigidaMenosUm.ToString, DirDiretorio.FullName & oFileInfoName, DirDiretorio.FullName & NomeNovoNumeracaoCorrigidaMenosUm.ToString)

                                                    If ComparaPixelsNumeroSeguinteUsaPtbr = True Then
                                                        LabelNomeNovo.Text = NomeNovoNumeracaoCorrigidaMenosUm.ToString
                                                        ' The label reads "usa > ptbr" to tell this
                                                        ' direction apart from the ptbr search.
                                                        LabelTracinhos.Text = ">>>>> (novo nome inédito sincronizado usa > ptbr)"
                                                        LabelNomeAntigo.Text = oFileInfoName.ToString
                                                        Me.Size = New System.Drawing.Size(874, 764)
                                                        ' As in the ptbr search, a match ends the loop
                                                        ' without renaming anything.
                                                        Exit Do
                                                    End If
                                                End If
                                            End If

                                            ' On pass 7 the +1 candidate is "tela-008-usa.jpg".
                                            Dim NomeNovoNumeracaoCorrigida As String = Replace(NovoNome, "-" & BUSCARRENAME.ToString.PadLeft(3, "0"c) & "-usa.jpg", "-" & NumeroMais1.ToString.PadLeft(3, "0"c) & "-usa.jpg")

                                            ' The counterpart "tela-008-ptbr.jpg" must exist for
                                            ' this probe to run.
                                            Dim NomeNovoComPTBRNumeracaoCorrigida As String = Replace(NomeNovoNumeracaoCorrigida.ToString, "-usa.jpg", "-ptbr.jpg")

                                            If System.IO.File.Exists(DirDiretorio.FullName & NomeNovoComPTBRNumeracaoCorrigida.ToString) = True Then
                                                Me.Size = New System.Drawing.Size(1128, 764)
                                                ComparaPixelsNumeroSeguinteUsaPtbr = ComparaPixels3(DirDiretorio.FullName & NomeNovoComPTBRNumeracaoCorrigida.ToString, DirDiretorio.FullName & oFileInfoName, DirDiretorio.FullName & NomeNovoNumeracaoCorrigida.ToString)
                                                If ComparaPixelsNumeroSeguinteUsaPtbr = True Then
                                                    LabelNomeNovo.Text = NomeNovoNumeracaoCorrigida.ToString
                                                    LabelTracinhos.Text = ">>>>> (novo nome inédito sincronizado usa > ptbr)"
                                                    LabelNomeAntigo.Text = oFileInfoName.ToString
                                                    Me.Size = New System.Drawing.Size(874, 764)
                                                    Exit Do
                                                End If
                                            End If
                                            ' On pass 7 the -2 probe gives 005. On pass 1 it is -1
                                            ' and is skipped.
                                            If NumeroMenosDois >= 0 Then
                                                Dim NomeNovoNumeracaoCorrigidaMenosDois As String = Replace(NovoNome, "-" & BUSCARRENAME.ToString.PadLeft(3, "0"c) & "-usa.jpg", "-" & NumeroMenosDois.ToString.PadLeft(3, "0"c) & "-usa.jpg")
                                                Dim NomeNovoComPTBRNumeracaoCorrigidaMenosDois As String = Replace(NomeNovoNumeracaoCorrigidaMenosDois.ToString, "-usa.jpg", "-ptbr.jpg")
                                                If System.IO.File.Exists(DirDiretorio.FullName & NomeNovoComPTBRNumeracaoCorrigidaMenosDois.ToString) = True Then
                                                    Me.Size = New System.Drawing.Size(1128, 764)
                                                    ComparaPixelsNumeroSeguinteUsaPtbr = ComparaPixels3(DirDiretorio.FullName & NomeNovoComPTBRNumeracaoCorrigidaMenosDois.ToString, DirDiretorio.FullName & oFileInfoName, DirDiretorio.FullName & NomeNovoNumeracaoCorrigidaMenosDois.ToString)
                                                    If ComparaPixelsNumeroSeguinteUsaPtbr = True Then
                                                        LabelNomeNovo.Text = NomeNovoNumeracaoCorrigidaMenosDois.ToString
                                                        LabelTracinhos.Text = ">>>>> (novo nome inédito sincronizado usa > ptbr)"
                                                        LabelNomeAntigo.Text = oFileInfoName.ToString
                                                        Me.Size = New System.Drawing.Size(874, 764)
                                                        Exit Do
                                                    End If
                                                End If
                                            End If
                                            ' On pass 7 the +2 probe gives 009.
                                            Dim NomeNovoNumeracaoCorrigidaMaisDois As String = Replace(NovoNome, "-" & BUSCARRENAME.ToString.PadLeft(3, "0"c) & "-usa.jpg", "-" & NumeroMais2.ToString.PadLeft(3, "0"c) & "-usa.jpg")
                                            Dim NomeNovoComPTBRNumeracaoCorrigidaMaisDois As String = Replace(NomeNovoNumeracaoCorrigidaMaisDois.ToString, "-usa.jpg", "-ptbr.jpg")
                                            If System.IO.File.Exists(DirDiretorio.FullName & NomeNovoComPTBRNumeracaoCorrigidaMaisDois.ToString) = True Then
                                                Me.Size = New System.Drawing.Size(1128, 764)
                                                ComparaPixelsNumeroSeguinteUsaPtbr = ComparaPixels3(DirDiretorio.FullName & NomeNovoComPTBRNumeracaoCorrigidaMaisDois.ToString, DirDiretorio.FullName & oFileInfoName, DirDiretorio.FullName & NomeNovoNumeracaoCorrigidaMaisDois.ToString)
                                                If ComparaPixelsNumeroSeguinteUsaPtbr = True Then
                                                    LabelNomeNovo.Text = NomeNovoNumeracaoCorrigidaMaisDois.ToString
                                                    LabelTracinhos.Text = ">>>>> (novo nome inédito sincronizado usa > ptbr)"
                                                    LabelNomeAntigo.Text = oFileInfoName.ToString
                                                    Me.Size = New System.Drawing.Size(874, 764)
                                                    Exit Do
                                                End If
                                            End If
                                            ' On pass 7 the -3 probe gives 004.
                                            If NumeroMenosTres >= 0 Then
                                                Dim NomeNovoNumeracaoCorrigidaMenosTres As String = Replace(NovoNome, "-" & BUSCARRENAME.ToString.PadLeft(3, "0"c) & "-usa.jpg", "-" & NumeroMenosTres.ToString.PadLeft(3, "0"c) & "-usa.jpg")
                                                Dim NomeNovoComPTBRNumeracaoCorrigidaMenosTres As String = Replace(NomeNovoNumeracaoCorrigidaMenosTres.ToString, "-usa.jpg", "-ptbr.jpg")
                                                If System.IO.File.Exists(DirDiretorio.FullName & NomeNovoComPTBRNumeracaoCorrigidaMenosTres.ToString) = True Then
                                                    Me.Size = New System.Drawing.Size(1128, 764)
                                                    ComparaPixelsNumeroSeguinteUsaPtbr = ComparaPixels3(DirDiretorio.FullName & NomeNovoComPTBRNumeracaoCorrigidaMenosTres.ToString, DirDiretorio.FullName & oFileInfoName, DirDiretorio.FullName & NomeNovoNumeracaoCorrigidaMenosTres.ToString)
                                                    If ComparaPixelsNumeroSeguinteUsaPtbr = True Then
                                                        LabelNomeNovo.Text = NomeNovoNumeracaoCorrigidaMenosTres.ToString
                                                        LabelTracinhos.Text = ">>>>> (novo nome inédito sincronizado usa > ptbr)"
                                                        LabelNomeAntigo.Text = oFileInfoName.ToString
                                                        Me.Size = New System.Drawing.Size(874, 764)
                                                        Exit Do
                                                    End If
                                                End If
                                            End If
                                            ' On pass 7 the +3 probe gives 010.
                                            Dim NomeNovoNumeracaoCorrigidaMaisTres As String = Replace(NovoNome, "-" & BUSCARRENAME.ToString.PadLeft(3, "0"c) & "-usa.jpg", "-" & NumeroMais3.ToString.PadLeft(3, "0"c) & "-usa.jpg")
                                            Dim NomeNovoComPTBRNumeracaoCorrigidaMaisTres As String = Replace(NomeNovoNumeracaoCorrigidaMaisTres.ToString, "-usa.jpg", "-ptbr.jpg")
                                            If System.IO.File.Exists(DirDiretorio.FullName & NomeNovoComPTBRNumeracaoCorrigidaMaisTres.ToString) = True Then
                                                Me.Size = New System.Drawing.Size(1128, 764)
                                                ComparaPixelsNumeroSeguinteUsaPtbr = ComparaPixels3(DirDiretorio.FullName & NomeNovoComPTBRNumeracaoCorrigidaMaisTres.ToString, DirDiretorio.FullName & oFileInfoName, DirDiretorio.FullName & NomeNovoNumeracaoCorrigidaMaisTres.ToString)
                                                If ComparaPixelsNumeroSeguinteUsaPtbr = True Then
                                                    LabelNomeNovo.Text = NomeNovoNumeracaoCorrigidaMaisTres.ToString
                                                    LabelTracinhos.Text = ">>>>> (novo nome inédito sincronizado usa > ptbr)"
                                                    LabelNomeAntigo.Text = oFileInfoName.ToString
                                                    Me.Size = New System.Drawing.Size(874, 764)
                                                    Exit Do
                                                End If
                                            End If
                                            ' On pass 7 the -4 probe gives 003.
                                            If NumeroMenosQuatro >= 0 Then
                                                Dim NomeNovoNumeracaoCorrigidaMenosQuatro As String = Replace(NovoNome, "-" & BUSCARRENAME.ToString.PadLeft(3, "0"c) & "-usa.jpg", "-" & NumeroMenosQuatro.ToString.PadLeft(3, "0"c) & "-usa.jpg")
                                                Dim NomeNovoComPTBRNumeracaoCorrigidaMenosQuatro As String = Replace(NomeNovoNumeracaoCorrigidaMenosQuatro.ToString, "-usa.jpg", "-ptbr.jpg")
                                                If System.IO.File.Exists(DirDiretorio.FullName & NomeNovoComPTBRNumeracaoCorrigidaMenosQuatro.ToString) = True Then
                                                    Me.Size = New System.Drawing.Size(1128, 764)
                                                    ComparaPixelsNumeroSeguinteUsaPtbr = ComparaPixels3(DirDiretorio.FullName & NomeNovoComPTBRNumeracaoCorrigidaMenosQuatro.ToString, DirDiretorio.FullName & oFileInfoName, DirDiretorio.FullName & NomeNovoNumeracaoCorrigidaMenosQuatro.ToString)
                                                    If ComparaPixelsNumeroSeguinteUsaPtbr = True Then
                                                        LabelNomeNovo.Text = NomeNovoNumeracaoCorrigidaMenosQuatro.ToString
                                                        LabelTracinhos.Text = ">>>>> (novo nome inédito sincronizado usa > ptbr)"
                                                        LabelNomeAntigo.Text = oFileInfoName.ToString
                                                        Me.Size = New System.Drawing.Size(874, 764)
                                                        Exit Do
                                                    End If
                                                End If
                                            End If
                                            ' This is the last probe of the English search. On
                                            ' pass 7 it tries 011, and if it fails, the loop goes
                                            ' on to pass 8.
                                            Dim NomeNovoNumeracaoCorrigidaMaisQuatro As String = Replace(NovoNome, "-" & BUSCARRENAME.ToString.PadLeft(3, "0"c) & "-usa.jpg", "-" & NumeroMais4.ToString.PadLeft(3, "0"c) & "-usa.jpg")
                                            Dim NomeNovoComPTBRNumeracaoCorrigidaMaisQuatro As String = Replace(NomeNovoNumeracaoCorrigidaMaisQuatro.ToString, "-usa.jpg", "-ptbr.jpg")
                                            If System.IO.File.Exists(DirDiretorio.FullName & NomeNovoComPTBRNumeracaoCorrigidaMaisQuatro.ToString) = True Then
                                                Me.Size = New System.Drawing.Size(1128, 764)
                                                ComparaPixelsNumeroSeguinteUsaPtbr = ComparaPixels3(DirDiretorio.FullName & NomeNovoComPTBRNumeracaoCorrigidaMaisQuatro.ToString, DirDiretorio.FullName & oFileInfoName, DirDiretorio.FullName & NomeNovoNumeracaoCorrigidaMaisQuatro.ToString)
                                                If ComparaPixelsNumeroSeguinteUsaPtbr = True Then
                                                    LabelNomeNovo.Text = NomeNovoNumeracaoCorrigidaMaisQuatro.ToString
                                                    LabelTracinhos.Text = ">>>>> (novo nome inédito sincronizado usa > ptbr)"
                                                    LabelNomeAntigo.Text = oFileInfoName.ToString
                                                    Me.Size = New System.Drawing.Size(874, 764)
                                                    Exit Do
                                                End If
                                            End If
                                        End If
                                    Else
                                        'direto será renomeada
                                        LabelNomeNovo.Text = NovoNome.ToString
                                        LabelTracinhos.Text = ">>>>> (novo nome inédito)"
                                        LabelNomeAntigo.Text = oFileInfoName.ToString
                                        Try
                                            ' This branch is reached when the ptbr counterpart
                                            ' with the same number is missing. The file is renamed
                                            ' to NovoNome with its English suffix intact.
                                            My.Computer.FileSystem.RenameFile(DirDiretorio.FullName & oFileInfoName, NovoNome.ToString)
                                        Catch ex As Exception
                                            ' The error goes to the outer Catch, so TotalRenomeado
                                            ' is not raised for this file.
                                            Throw
                                        End Try
                                    End If
                                ElseIf BUSCARRENAME = 1000 Then
                                    'direto será renomeada
                                    LabelNomeNovo.Text = NovoNome.ToString
                                    LabelTracinhos.Text = ">>>>> (novo nome inédito)"
                                    LabelNomeAntigo.Text = oFileInfoName.ToString
                                    Try
                                        ' This is the same last-pass fallback as in the ptbr
                                        ' search: the file gets NovoNome unchanged.
                                        My.Computer.FileSystem.RenameFile(DirDiretorio.FullName & oFileInfoName, NovoNome.ToString)
                                    Catch ex As Exception
                                        Throw
                                    End Try
                                    ' As in the ptbr search, the counter would pass 1000 here
                                    ' anyway, so this exit and the Loop Until test end the loop at
                                    ' the same point.
                                    Exit Do
                                End If
                                ' The same limit applies here: at most 1000 passes.
                                BUSCARRENAME += 1
                            Loop Until BUSCARRENAME > 1000

                        Else
                            'direto será renomeada
                            LabelNomeNovo.Text = NovoNome.ToString
                            ' Names with neither lower-case suffix, such as "foto.png" or
                            ' "tela-007-USA.jpg", are renamed directly even with numbering
                            ' adjustment on.
                            LabelTracinhos.Text = ">>>>> (novo nome inédito)"
                            LabelNomeAntigo.Text = oFileInfoName.ToString
                            Try
                                ' The second argument is a bare file name, so the file stays in
                                ' DirDiretorio.
                                My.Computer.FileSystem.RenameFile(DirDiretorio.FullName & oFileInfoName, NovoNome.ToString)
                            Catch ex As Exception
                                Throw
                            End Try
                        End If
                    Else
                        'direto será renomeada
                        LabelNomeNovo.Text = NovoNome.ToString
                        ' With numbering adjustment off, no suffix is examined, and every free
                        ' target name is renamed directly.
                        LabelTracinhos.Text = ">>>>> (novo nome inédito)"
                        LabelNomeAntigo.Text = oFileInfoName.ToString
                        Try
                            ' The second argument is a bare name. A failure goes to the outer Catch,
                            ' so it is logged and not counted below.
                            My.Computer.FileSystem.RenameFile(DirDiretorio.FullName & oFileInfoName, NovoNome.ToString)
                        Catch ex As Exception
                            ' The rethrow sends the error to the outer Catch, where it is
                            ' recorded.
                            Throw
                        End Try
                    End If
                End If
            End If
            ' This is reached after every branch above unless an exception escapes to the outer
            ' Catch. Deletions, moves, comparisons with no action and unchanged syncs each count
            ' one; failed renames, deletions and moves go to the outer Catch and do not.
            TotalRenomeado += 1
            ' The counter label is refreshed for every file that reaches here. That includes
            ' unchanged names, where the earlier decrement and this increment cancel out.
            LabelTotalRenomeado.Text = TotalRenomeado.ToString
            ' The per-file labels are reset here, so the texts set above only last while this
            ' method runs.
            LabelTracinhos.Text = ">>>>>"
            ' LabelNomeAntigo is not reset here, so it keeps the old name of the last file that
            ' set it.
            LabelNomeNovo.Text = "..."

        Catch ex As Exception
            ' Errors are appended, so the box keeps every error of the batch. Nothing is rethrown
            ' to the caller.
            RichTextBoxErros.Text = RichTextBoxErros.Text & "Erro50: " & ex.Message & vbNewLine & ex.StackTrace & vbNewLine
        End Try
        ' This sits outside the Try, so the phase label clears after both success and error.
        LabelFase.Text = ""
    End Sub

End Class
