' Builds raw printer command files for three-across product label rows from the rows of
' dgEtiqueta, then sends each file to a printer port through a generated batch file.
' IoptZebra_3x4_35X writes ZPL and IoptZebra_3x4_3X writes EPL. Both look up the port in the
' printer relation table, write C:\Solar\Temp\<user>.txt and then call FecharEImprimir.
' FecharEImprimir reads the nomeEtiqueta and _pastaTemp fields that the generators set, so it must
' run after one of them. Each grid row with a positive CProd yields as many labels as its
' Etiquetas cell, placed left to right into three columns.
Imports System
Imports System.IO
Imports Key.Entidades
Imports Key.BLL
Imports Cadastro.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports Compras.BLL
Imports Vendas.BLL
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports EmailUnidanfe.BLL
Imports Loguin.Entidades
Imports System.Threading
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Solar.Core

Partial Public Class frmEtiqueta
    Inherits System.Windows.Forms.Form

    'Imprimir Etiquetas ZEBRA 3x4
    Private _pastaTemp As String
    ''' <summary>
    ''' Base file name shared by the .txt command file and the .bat launcher. Each generator sets it
    ''' from the logged user's name before FecharEImprimir uses it.
    ''' </summary>
    Private nomeEtiqueta As String
    ''' <summary>
    ''' Created at the start of each generator run and set back to Nothing in that run's Finally
    ''' block.
    ''' </summary>
    Private _ObterRelacaoPrinterDraft As ObterRelacaoPrinterDraftBo

    ''' <summary>
    ''' Writes a one-line batch file that copies the label text file to a port and starts it through
    ''' the shell. It then asks the user whether printing worked and can run the same batch once
    ''' more.
    ''' </summary>
    Sub FecharEImprimir(Optional ByVal porta As String = "prn")

        Dim Porta_DA_Impressora As Boolean = False
        ' Any value other than "prn" raises the flag and is then overwritten, so the batch always
        ' redirects to prn. For example, a looked-up port "LPT1" still produces "TYPE ... >prn".
        If Not porta.Trim = "prn" Then
            Porta_DA_Impressora = True
            porta = "prn"
        End If

        ' Set again here because this method can be called on its own, and every path below is
        ' built from it.
        _pastaTemp = "C:\Solar\Temp"


        Dim caminhobat As String
        Try
            ' Removes the previous launcher of the same name. The two-second pause that follows
            ' comes before the file is recreated.
            If IO.File.Exists(_pastaTemp & "\" & nomeEtiqueta & ".bat") Then
                IO.File.Delete(_pastaTemp & "\" & nomeEtiqueta & ".bat")
            End If
            System.Threading.Thread.Sleep(2000)
            'Criar bat.
            Dim sw As New System.IO.StreamWriter(_pastaTemp & "\" & nomeEtiqueta & ".bat")
            ' The quotes around the text file path keep the TYPE command working if the folder or
            ' user-derived name contains spaces.
            sw.WriteLine("TYPE """ & _pastaTemp & "\" & nomeEtiqueta & ".txt"" >" & porta)
            sw.Flush()
            sw.Close()

            Dim processo As Process = Nothing
            Dim runCmd = New ProcessStartInfo()
            runCmd.FileName = _pastaTemp & "\" & nomeEtiqueta & ".bat"
            ' On Windows versions with major number 6 or above, the runas verb asks the shell to
            ' start the batch elevated. A verb only takes effect when UseShellExecute is True, as
            ' set below.
            If Environment.OSVersion.Version.Major >= 6 Then
                runCmd.Verb = "runas"
            End If
            runCmd.Arguments = ""
            runCmd.WindowStyle = ProcessWindowStyle.Normal

            runCmd.UseShellExecute = True
            ' A launch failure, such as the user declining elevation, is shown in the message box
            ' and does not stop the confirmation step below.
            Try
                processo = Process.Start(runCmd)
            Catch ex As Exception
                frmModalGlobal = New MetroMessageBox("Erro Inesperado", ex.Message, MetroMessageBox._enuButtons.OK, MetroMessageBox._enuImage.Erro, "", "", False, False, "")
                frmModalGlobal.ShowDialog()

            Finally
                ' Only the Process handle is released; the started batch keeps running.
                If processo IsNot Nothing Then processo.Dispose()
            End Try

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado", ex.Message, MetroMessageBox._enuButtons.OK, MetroMessageBox._enuImage.Erro, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        End Try
        ' This command line is built whether or not the launch succeeded. It goes on the clipboard
        ' so the user can paste and run it by hand.
        caminhobat = "cmd.exe /c """ & _pastaTemp & "\" & nomeEtiqueta & ".bat"""

        Clipboard.SetText(caminhobat)

        ' The dialog offers a retry. Its result decides whether the batch is run a second time.
        frmModalGlobal = New MetroMessageBox("Imprimiu corretamente ?", "Se suas etiquetas não foram imprimidas clique em NÃO.", MetroMessageBox._enuButtons.RepetirCancelar, MetroMessageBox._enuImage.Erro, "Não", "Sim", False, False, "")
        frmModalGlobal.ShowDialog()
        Select Case frmModalGlobal.DialogResult
            Case Windows.Forms.DialogResult.No
                ' A No result runs the batch again through cmd.exe in a minimized window, without
                ' the runas verb. Any other result ends the method, so there is at most one retry
                ' per call.
                Shell(caminhobat, AppWinStyle.MinimizedFocus)
            Case Else

        End Select

    End Sub

    ''' <summary>
    ''' Writes ZPL for three labels side by side at x offsets 15, 300 and 585, inside one ^XA…^XZ
    ''' format per group of three.
    ''' </summary>
    Sub IoptZebra_3x4_35X()

        _pastaTemp = "C:\Solar\Temp"
        ' The user's name, passed through ExtencaoSolar.RemoveCe, names both the .txt and the
        ' .bat, so each user gets separate files in the shared temp folder.
        nomeEtiqueta = ExtencaoSolar.RemoveCe(usuario.NUsuario)
        '3x4.5
        Dim qtLinha As Integer = dgEtiqueta.RowCount
        Dim obs As String = ""
        Dim ls As Integer = 0
        Dim nomeImpressora As String = "ZB" & usuario.CUsuario
        Dim porta As String = ""
        Dim impSetada As String = ""
        Dim dt As New DataTable

        Try

            _ObterRelacaoPrinterDraft = New ObterRelacaoPrinterDraftBo

            ' Looks first for a printer entry named "ZB" plus the user code. If none exists, it
            ' falls back to the "ZB" entry with the second argument True.
            dt = _ObterRelacaoPrinterDraft.ObterRelacaoPrinterDraft(nomeImpressora, False)

            If dt.Rows.Count = 0 Then
                dt = _ObterRelacaoPrinterDraft.ObterRelacaoPrinterDraft("ZB", True)
            End If

            ' Only the first returned row is used. If neither lookup returns a row, the port
            ' defaults to "prn".
            If dt.Rows.Count > 0 Then
                nomeImpressora = Trim(dt.Rows(0).Item("NPrint").ToString)
                porta = Trim(dt.Rows(0).Item("pORTA").ToString)
                impSetada = Trim(dt.Rows(0).Item("Obs").ToString)
            Else
                porta = "prn"
            End If

            ' The folder is created on demand so the StreamWriter below can open the file.
            If Not Directory.Exists(_pastaTemp) Then
                Directory.CreateDirectory(_pastaTemp)
            End If

            Dim path As String = _pastaTemp & "\" & nomeEtiqueta & ".txt"

            ' Deletes the previous command file and waits two seconds before writing a new one
            ' under the same name.
            If File.Exists(path) Then
                File.Delete(path)
            End If
            System.Threading.Thread.Sleep(2000)
            Dim zebra As Boolean = False

            Dim sw As New StreamWriter(path)
            Dim centickar As Boolean = False

            ' lsI is the column position of the next label, 1 to 3. It carries across grid rows,
            ' so one product's labels can finish a row that another product started.
            Dim linhaAtual As Integer = 0
            Dim Lc As Integer = 0
            Dim lsI As Integer = 0
            For i As Integer = 0 To dgEtiqueta.RowCount - 1
                ' Val returns 0 for empty or non-numeric CProd text, so such rows print nothing.
                If Val(dgEtiqueta.Rows(i).Cells("CProd").Value) > 0 Then


                    ' A quantity of zero or less makes the inner loop run no times. Non-numeric
                    ' text makes CInt throw, which the outer Catch ends silently before anything
                    ' is printed.
                    Dim qt As Integer = CInt(dgEtiqueta.Rows(i).Cells("Etiquetas").Value)

                    For j As Integer = 1 To qt

                        lsI += 1

                        ' Position 1 opens a new label format with ^XA. Positions 2 and 3 add
                        ' fields to the same format.
                        If lsI = 1 Then

                            sw.WriteLine("^XA")

                            sw.WriteLine("^CF0,25")
                            ' The company trade name is passed through ExtencaoSolar.Left with 17
                            ' so it fits within one column.
                            sw.WriteLine("^FO15,30^FD" & ExtencaoSolar.Left(DadosEmpresaLogada.Fant, 17) & "^FS")

                            sw.WriteLine("^CF0,20")
                            sw.WriteLine("^FO15,60^GB230,1,3^FS")
                            'º Prod
                            Try
                                ' The product name is split into two 15-character lines. A
                                ' 20-character name gives characters 1–15 and 16–20, and a name of
                                ' up to 15 characters leaves the second line empty. A null cell
                                ' throws on ToString, and the Catch then skips both lines.
                                Dim s1 As String = Mid(dgEtiqueta.Rows(i).Cells("NProd").Value.ToString, 1, 15)
                                Dim s2 As String = Mid(dgEtiqueta.Rows(i).Cells("NProd").Value.ToString, 16, 15)

                                sw.WriteLine("^FO15,80^FD" & s1 & "^FS")
                                sw.WriteLine("^FO15,100^FD" & s2 & "^FS")
                            Catch ex As Exception

                            End Try

                            sw.WriteLine("^FO15,120^GB230,1,3^FS")

                            ' chkReferencia chooses whether the Code 128 barcode (^BC) encodes the
                            ' reference or the product code. ^BY sets the module width and bar
                            ' height used for it.
                            If chkReferencia.Checked = True Then
                                sw.WriteLine("^BY1.49,0,75")
                                sw.WriteLine("^FO15,140^BC^FD" & dgEtiqueta.Rows(i).Cells("rEF").Value.ToString & "^FS")
                            Else
                                sw.WriteLine("^BY1.49,0,75")
                                sw.WriteLine("^FO15,140^BC^FD" & dgEtiqueta.Rows(i).Cells("CProd").Value.ToString & "^FS")
                            End If

                            sw.WriteLine("^CFA,20")
                            ' When prices are off, or one price type is unchecked, the fixed text
                            ' "0,00" is printed instead of the grid value. FormatNumber with 2
                            ' always gives two decimals.
                            If chkPrecos.Checked = True Then

                                If chkVista.Checked = True Then
                                    sw.WriteLine("^FO15,260^FDA VISTA R$ : " & FormatNumber(ExtencaoSolar.isNumero(dgEtiqueta.Rows(i).Cells("VVista").Value.ToString), 2) & "^FS")

                                Else
                                    sw.WriteLine("^FO15,260^FDA VISTA R$ : 0,00^FS")

                                End If

                                If chkPrazo.Checked = True Then
                                    sw.WriteLine("^FO15,290^FDA PRAZO R$ : " & FormatNumber(ExtencaoSolar.isNumero(dgEtiqueta.Rows(i).Cells("Venda").Value.ToString), 2) & "^FS")
                                Else
                                    sw.WriteLine("^FO15,290^FDA PRAZO R$ : 0,00^FS")
                                End If

                            Else
                                sw.WriteLine("^FO15,260^FDA VISTA R$ : 0,00 ^FS")
                                sw.WriteLine("^FO15,290^FDA PRAZO R$ : 0,00^FS")

                            End If

                        End If


                        ' Position 2 has the same layout as position 1, shifted to x=300, and
                        ' writes into the format that position 1 opened.
                        If lsI = 2 Then


                            sw.WriteLine("^CF0,25")
                            sw.WriteLine("^FO300,30^FD" & ExtencaoSolar.Left(DadosEmpresaLogada.Fant, 17) & "^FS")

                            sw.WriteLine("^CF0,20")
                            sw.WriteLine("^FO300,60^GB230,1,3^FS")
                            'º Prod
                            Try
                                sw.WriteLine("^FO300,80^FD" & Mid(dgEtiqueta.Rows(i).Cells("NProd").Value.ToString, 1, 15) & "^FS")
                                sw.WriteLine("^FO300,100^FD" & Mid(dgEtiqueta.Rows(i).Cells("NProd").Value.ToString, 16, 15) & "^FS")
                            Catch ex As Exception

                            End Try

                            sw.WriteLine("^FO300,120^GB230,1,3^FS")


                            If chkReferencia.Checked = True Then
                                sw.WriteLine("^BY1.49,0,75")
                                sw.WriteLine("^FO300,140^BC^FD" & dgEtiqueta.Rows(i).Cells("rEF").Value.ToString & "^FS")
                            Else
                                sw.WriteLine("^BY1.49,0,75")
                                sw.WriteLine("^FO300,140^BC^FD" & dgEtiqueta.Rows(i).Cells("CProd").Value.ToString & "^FS")
                            End If


                            sw.WriteLine("^CFA,20")
                            If chkPrecos.Checked = True Then

                                If chkVista.Checked = True Then
                                    sw.WriteLine("^FO300,260^FDA VISTA R$ : " & FormatNumber(ExtencaoSolar.isNumero(dgEtiqueta.Rows(i).Cells("VVista").Value.ToString), 2) & "^FS")

                                Else
                                    sw.WriteLine("^FO300,260^FDA VISTA R$ : 0,00^FS")

                                End If

                                If chkPrazo.Checked = True Then
                                    sw.WriteLine("^FO300,290^FDA PRAZO R$ : " & FormatNumber(ExtencaoSolar.isNumero(dgEtiqueta.Rows(i).Cells("Venda").Value.ToString), 2) & "^FS")

                                Else
                                    sw.WriteLine("^FO300,290^FDA PRAZO R$ : 0,00^FS")

                                End If

                            Else

                                sw.WriteLine("^FO300,260^FDA VISTA R$ : 0,00 ^FS")
                                sw.WriteLine("^FO300,290^FDA PRAZO R$ : 0,00^FS")

                            End If
                        End If




                        ' Position 3 is the same layout at x=585. Resetting lsI to 0 marks the
                        ' group of three as full, so the check at the end of the loop closes it.
                        If lsI = 3 Then


                            sw.WriteLine("^CF0,25")
                            sw.WriteLine("^FO585,30^FD" & ExtencaoSolar.Left(DadosEmpresaLogada.Fant, 17) & "^FS")

                            sw.WriteLine("^CF0,20")
                            sw.WriteLine("^FO585,60^GB230,1,3^FS")
                            'º Prod
                            Try
                                sw.WriteLine("^FO585,80^FD" & Mid(dgEtiqueta.Rows(i).Cells("NProd").Value.ToString, 1, 15) & "^FS")
                                sw.WriteLine("^FO585,100^FD" & Mid(dgEtiqueta.Rows(i).Cells("NProd").Value.ToString, 16, 15) & "^FS")
                            Catch ex As Exception

                            End Try

                            sw.WriteLine("^FO585,120^GB230,1,3^FS")

                            If chkReferencia.Checked = True Then
                                sw.WriteLine("^BY1.49,0,75")
                                sw.WriteLine("^FO585,140^BC^FD" & dgEtiqueta.Rows(i).Cells("rEF").Value.ToString & "^FS")
                            Else
                                sw.WriteLine("^BY1.49,0,75")
                                sw.WriteLine("^FO585,140^BC^FD" & dgEtiqueta.Rows(i).Cells("CProd").Value.ToString & "^FS")
                            End If

                            sw.WriteLine("^CFA,20")
                            If chkPrecos.Checked = True Then

                                If chkVista.Checked = True Then
                                    sw.WriteLine("^FO585,260^FDA VISTA R$ : " & FormatNumber(ExtencaoSolar.isNumero(dgEtiqueta.Rows(i).Cells("VVista").Value.ToString), 2) & "^FS")

                                Else
                                    sw.WriteLine("^FO585,260^FDA VISTA R$ : 0,00^FS")

                                End If

                                If chkPrazo.Checked = True Then
                                    sw.WriteLine("^FO585,290^FDA PRAZO R$ : " & FormatNumber(ExtencaoSolar.isNumero(dgEtiqueta.Rows(i).Cells("Venda").Value.ToString), 2) & "^FS")
                                Else
                                    sw.WriteLine("^FO585,290^FDA PRAZO R$ : 0,00^FS")
                                End If

                            Else
                                sw.WriteLine("^FO585,260^FDA VISTA R$ : 0,00 ^FS")
                                sw.WriteLine("^FO585,290^FDA PRAZO R$ : 0,00^FS")

                            End If
                            lsI = 0
                        End If

                        ' The last label of the last grid row closes any partial group. With 4
                        ' labels, lsI runs 1, 2, 3 and then ^XZ, and the fourth label opens a new
                        ' format that is closed here. If the final label falls on position 3, this
                        ' branch writes ^XZ and exits before the lsI = 0 check, so the closing
                        ' command is written only once.
                        If i = dgEtiqueta.RowCount - 1 Then
                            If j = qt Then
                                sw.WriteLine("^XZ")
                                Exit For
                            End If
                        End If

                        ' A group of three is complete, so its format is ended and printed.
                        If lsI = 0 Then
                            sw.WriteLine("^XZ")
                        End If

                    Next

                End If
            Next



            ' The writer must be closed before FecharEImprimir runs, so the TYPE command sees the
            ' whole file.
            sw.Flush()
            sw.Close()
            FecharEImprimir(porta)

        Catch ex As Exception

        Finally
            ' Errors during generation are caught with no message. The Finally block still drops
            ' the lookup object and forces a garbage collection.
            _ObterRelacaoPrinterDraft = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Writes EPL for three labels side by side at x offsets 5, 295 and 585. Each group of three is
    ''' one form that starts with setup commands and ends with P1.
    ''' </summary>
    Sub IoptZebra_3x4_3X()

        _pastaTemp = "C:\Solar\Temp"
        nomeEtiqueta = ExtencaoSolar.RemoveCe(usuario.NUsuario)
        '3x4.5
        Dim qtLinha As Integer = dgEtiqueta.RowCount
        Dim obs As String = ""
        Dim ls As Integer = 0
        Dim nomeImpressora As String = "ZB" & usuario.CUsuario
        Dim porta As String = ""
        Dim impSetada As String = ""
        Dim dt As New DataTable

        Try

            _ObterRelacaoPrinterDraft = New ObterRelacaoPrinterDraftBo

            ' Same printer lookup and "prn" fallback as the ZPL version.
            dt = _ObterRelacaoPrinterDraft.ObterRelacaoPrinterDraft(nomeImpressora, False)

            If dt.Rows.Count = 0 Then
                dt = _ObterRelacaoPrinterDraft.ObterRelacaoPrinterDraft("ZB", True)
            End If

            If dt.Rows.Count > 0 Then
                nomeImpressora = Trim(dt.Rows(0).Item("NPrint").ToString)
                porta = Trim(dt.Rows(0).Item("pORTA").ToString)
                impSetada = Trim(dt.Rows(0).Item("Obs").ToString)
            Else
                porta = "prn"
            End If

            If Not Directory.Exists(_pastaTemp) Then
                Directory.CreateDirectory(_pastaTemp)
            End If

            Dim path As String = _pastaTemp & "\" & nomeEtiqueta & ".txt"

            If File.Exists(path) Then
                File.Delete(path)
            End If
            System.Threading.Thread.Sleep(2000)
            Dim zebra As Boolean = False

            Dim sw As New StreamWriter(path)
            Dim centickar As Boolean = False

            Dim linhaAtual As Integer = 0
            Dim Lc As Integer = 0
            Dim lsI As Integer = 0
            For i As Integer = 0 To dgEtiqueta.RowCount - 1
                ' Rows whose CProd is non-numeric or zero are skipped, as in the ZPL version.
                If Val(dgEtiqueta.Rows(i).Cells("CProd").Value) > 0 Then


                    Dim qt As Integer = CInt(dgEtiqueta.Rows(i).Cells("Etiquetas").Value)

                    For j As Integer = 1 To qt

                        lsI += 1

                        ' The setup block (N to clear the buffer, then the density, speed and form
                        ' settings) is written only at position 1. Positions 2 and 3 add fields to
                        ' the same form.
                        If lsI = 1 Then

                            sw.WriteLine("N")
                            sw.WriteLine("D1")
                            sw.WriteLine("S2")
                            sw.WriteLine("F2")
                            sw.WriteLine("Q220")
                            ' The cash and term price lines are written as empty text fields when
                            ' they are disabled, so the layout below keeps its vertical positions.
                            If chkPrecos.Checked = True Then
                                If chkVista.Checked = True Then
                                    sw.WriteLine("A5,0,0,3,1,1,N,""A VISTA " & FormatNumber(ExtencaoSolar.isNumero(dgEtiqueta.Rows(i).Cells("VVista").Value.ToString), 2) & """")
                                Else
                                    sw.WriteLine("A5,0,0,3,1,1,N,""""")
                                End If

                                If chkPrazo.Checked = True Then
                                    sw.WriteLine("A5,25,0,3,1,1,N,""VALOR " & FormatNumber(ExtencaoSolar.isNumero(dgEtiqueta.Rows(i).Cells("Venda").Value.ToString), 2) & """")
                                Else
                                    sw.WriteLine("A5,25,0,3,1,1,N,""""")
                                End If
                            Else
                                sw.WriteLine("A5,0,0,3,1,1,N,""""")
                                sw.WriteLine("A5,25,0,3,1,1,N,""""")
                            End If


                            ' The trade name uses the smaller font 1, which allows up to 24
                            ' characters through ExtencaoSolar.Left.
                            sw.WriteLine("A5,55,0,1,1,1,N,""" & ExtencaoSolar.Left(DadosEmpresaLogada.Fant, 24) & """")


                            ' The B line draws the barcode at y=85, and the A line at y=180 prints
                            ' the same value as readable text with a "REF." or "CODIGO" label.
                            If chkReferencia.Checked = True Then
                                sw.WriteLine("B5,85,0,1,1,1,67,N," & Chr(34) & dgEtiqueta.Rows(i).Cells("Ref").Value.ToString & Chr(34))
                                sw.WriteLine("A5,180,0,3,1,1,N,""REF. " & dgEtiqueta.Rows(i).Cells("Ref").Value.ToString & """")
                            Else
                                sw.WriteLine("B5,85,0,1,1,1,67,N," & Chr(34) & dgEtiqueta.Rows(i).Cells("CProd").Value.ToString & Chr(34))
                                sw.WriteLine("A5,180,0,3,1,1,N,""CODIGO " & dgEtiqueta.Rows(i).Cells("CProd").Value.ToString & """")
                            End If


                            ' When enabled, the description is split into three 17-character
                            ' slices starting at 1, 18 and 35. A 40-character name gives 17, 17
                            ' and 6 characters, and anything past 51 characters is dropped.
                            If chkDescricao.Checked = False Then


                                sw.WriteLine("A5,215,0,3,1,1,N,""""")
                                sw.WriteLine("A5,240,0,3,1,1,N,""""")
                                sw.WriteLine("A5,265,0,3,1,1,N,""""")

                            Else
                                sw.WriteLine("A5,215,0,3,1,1,N," & Chr(34) & Mid(dgEtiqueta.Rows(i).Cells("NProd").Value.ToString, 1, 17) & Chr(34))
                                sw.WriteLine("A5,240,0,3,1,1,N," & Chr(34) & Mid(dgEtiqueta.Rows(i).Cells("NProd").Value.ToString, 18, 17) & Chr(34))
                                sw.WriteLine("A5,265,0,3,1,1,N," & Chr(34) & Mid(dgEtiqueta.Rows(i).Cells("NProd").Value.ToString, 35, 17) & Chr(34))

                            End If

                        End If

                        ' Position 2 repeats the position 1 fields at x=295, without the setup
                        ' block.
                        If lsI = 2 Then
                            If chkPrecos.Checked = True Then
                                If chkVista.Checked = True Then
                                    sw.WriteLine("A295,0,0,3,1,1,N,""A VISTA " & FormatNumber(ExtencaoSolar.isNumero(dgEtiqueta.Rows(i).Cells("VVista").Value.ToString), 2) & """")
                                Else
                                    sw.WriteLine("A295,0,0,3,1,1,N,""""")
                                End If

                                If chkPrazo.Checked = True Then
                                    sw.WriteLine("A295,25,0,3,1,1,N,""VALOR " & FormatNumber(ExtencaoSolar.isNumero(dgEtiqueta.Rows(i).Cells("Venda").Value.ToString), 2) & """")
                                Else
                                    sw.WriteLine("A295,25,0,3,1,1,N,""""")
                                End If
                            Else
                                sw.WriteLine("A295,0,0,3,1,1,N,""""")
                                sw.WriteLine("A295,25,0,3,1,1,N,""""")
                            End If


                            sw.WriteLine("A295,55,0,1,1,1,N,""" & ExtencaoSolar.Left(DadosEmpresaLogada.Fant, 24) & """")


                            If chkReferencia.Checked = True Then
                                sw.WriteLine("B295,85,0,1,1,1,67,N," & Chr(34) & dgEtiqueta.Rows(i).Cells("Ref").Value.ToString & Chr(34))
                                sw.WriteLine("A295,180,0,3,1,1,N,""REF. " & dgEtiqueta.Rows(i).Cells("Ref").Value.ToString & """")
                            Else
                                sw.WriteLine("B295,85,0,1,1,1,67,N," & Chr(34) & dgEtiqueta.Rows(i).Cells("CProd").Value.ToString & Chr(34))
                                sw.WriteLine("A295,180,0,3,1,1,N,""CODIGO " & dgEtiqueta.Rows(i).Cells("CProd").Value.ToString & """")
                            End If


                            If chkDescricao.Checked = False Then


                                sw.WriteLine("A295,215,0,3,1,1,N,""""")
                                sw.WriteLine("A295,240,0,3,1,1,N,""""")
                                sw.WriteLine("A295,265,0,3,1,1,N,""""")

                            Else
                                sw.WriteLine("A295,215,0,3,1,1,N," & Chr(34) & Mid(dgEtiqueta.Rows(i).Cells("NProd").Value.ToString, 1, 17) & Chr(34))
                                sw.WriteLine("A295,240,0,3,1,1,N," & Chr(34) & Mid(dgEtiqueta.Rows(i).Cells("NProd").Value.ToString, 18, 17) & Chr(34))
                                sw.WriteLine("A295,265,0,3,1,1,N," & Chr(34) & Mid(dgEtiqueta.Rows(i).Cells("NProd").Value.ToString, 35, 17) & Chr(34))

                            End If

                        End If


                        ' Position 3 repeats the fields at x=585. Setting lsI back to 0 makes the
                        ' end-of-loop check print the full form.
                        If lsI = 3 Then


                            If chkPrecos.Checked = True Then
                                If chkVista.Checked = True Then
                                    sw.WriteLine("A585,0,0,3,1,1,N,""A VISTA " & FormatNumber(ExtencaoSolar.isNumero(dgEtiqueta.Rows(i).Cells("VVista").Value.ToString), 2) & """")
                                Else
                                    sw.WriteLine("A585,0,0,3,1,1,N,""""")
                                End If

                                If chkPrazo.Checked = True Then
                                    sw.WriteLine("A585,25,0,3,1,1,N,""VALOR " & FormatNumber(ExtencaoSolar.isNumero(dgEtiqueta.Rows(i).Cells("Venda").Value.ToString), 2) & """")
                                Else
                                    sw.WriteLine("A585,25,0,3,1,1,N,""""")
                                End If
                            Else
                                sw.WriteLine("A585,0,0,3,1,1,N,""""")
                                sw.WriteLine("A585,25,0,3,1,1,N,""""")
                            End If


                            sw.WriteLine("A585,55,0,1,1,1,N,""" & ExtencaoSolar.Left(DadosEmpresaLogada.Fant, 24) & """")


                            If chkReferencia.Checked = True Then
                                sw.WriteLine("B585,85,0,1,1,1,67,N," & Chr(34) & dgEtiqueta.Rows(i).Cells("Ref").Value.ToString & Chr(34))
                                sw.WriteLine("A585,180,0,3,1,1,N,""REF. " & dgEtiqueta.Rows(i).Cells("Ref").Value.ToString & """")
                            Else
                                sw.WriteLine("B585,85,0,1,1,1,67,N," & Chr(34) & dgEtiqueta.Rows(i).Cells("CProd").Value.ToString & Chr(34))
                                sw.WriteLine("A585,180,0,3,1,1,N,""CODIGO " & dgEtiqueta.Rows(i).Cells("CProd").Value.ToString & """")
                            End If


                            If chkDescricao.Checked = False Then


                                sw.WriteLine("A585,215,0,3,1,1,N,""""")
                                sw.WriteLine("A585,240,0,3,1,1,N,""""")
                                sw.WriteLine("A585,265,0,3,1,1,N,""""")

                            Else
                                sw.WriteLine("A585,215,0,3,1,1,N," & Chr(34) & Mid(dgEtiqueta.Rows(i).Cells("NProd").Value.ToString, 1, 17) & Chr(34))
                                sw.WriteLine("A585,240,0,3,1,1,N," & Chr(34) & Mid(dgEtiqueta.Rows(i).Cells("NProd").Value.ToString, 18, 17) & Chr(34))
                                sw.WriteLine("A585,265,0,3,1,1,N," & Chr(34) & Mid(dgEtiqueta.Rows(i).Cells("NProd").Value.ToString, 35, 17) & Chr(34))

                            End If

                            lsI = 0
                        End If

                        ' On the last label of the last grid row, P1 prints any partial form. Exit
                        ' For comes before the lsI = 0 check, so a full final form still gets only
                        ' one P1.
                        If i = dgEtiqueta.RowCount - 1 Then
                            If j = qt Then
                                sw.WriteLine("P1")
                                Exit For
                            End If
                        End If

                        If lsI = 0 Then
                            sw.WriteLine("P1")
                        End If

                    Next

                End If
            Next



            ' The file must be closed before the batch copies it to the port.
            sw.Flush()
            sw.Close()
            FecharEImprimir(porta)

        Catch ex As Exception

        Finally
            ' Runs whether or not generation failed. Any exception was already swallowed by the
            ' empty Catch above.
            _ObterRelacaoPrinterDraft = Nothing
            GC.Collect()
        End Try
    End Sub


End Class
