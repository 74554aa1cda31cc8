' Runs the menu form's startup, which does local maintenance before it lays out and shows the
' form. frmMenu_Load works in a fixed order: TLS setup, then writing the taskkill batch files
' under c:\solar\debug\atualizar, then replacing stale downloaded files by checking modification
' dates against fixed cutoffs, then renaming module executables, and last positioning panels,
' restarting workers and loading configuration into dtConfigGeral. Two Exit Sub paths in the
' padrao.zip step leave all later form setup undone. Maximizar, fade_in and CentralizaForm set the
' window geometry, and the mouse handlers move the window while the shared drag flag is set.
#Region "Imports"

Imports System.IO
Imports System.Management
Imports System.Net
Imports System.Net.Security
Imports System.Threading.Thread
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Key.BLL
Imports Solar.Core
Imports Transitions
Imports Transitions.Transition

#End Region

Partial Public Class frmMenu
    Inherits System.Windows.Forms.Form

#Region "DOENLOAD DO ATUALIZADOR"

    Private Sub frmMenu_Load(sender As Object, e As EventArgs)


        ' Accepts a server certificate only when SslPolicyErrors reports nothing wrong, so HTTPS
        ' downloads below still fail on invalid certificates.
        ServicePointManager.ServerCertificateValidationCallback = _
          Function(remetente, certificado, cadeia, erros) erros = SslPolicyErrors.None

        ServicePointManager.Expect100Continue = True
        ' Allows TLS 1.0, 1.1 and 1.2 process-wide so the HTTPS downloads below can negotiate with
        ' the update server.
        ServicePointManager.SecurityProtocol = _
          SecurityProtocolType.Tls Or
          SecurityProtocolType.Tls11 Or
          SecurityProtocolType.Tls12

        DefineTratamentoEventos()

        ' Compares only the date part of the batch file's modification time with a fixed cutoff.
        ' An older att0.bat is deleted so the next block writes it again with the current process
        ' list. DateValue reads the literal cutoff using the current culture's day/month order.
        If File.Exists("c:\solar\debug\atualizar\att0.bat") Then
            If CDate(DateValue(CDate(FormatDateTime(horaAlteracaoArquivo("c:\solar\debug\atualizar\att0.bat"), DateFormat.ShortDate)))) < CDate(DateValue("24/07/2019")) Then
                File.Delete("c:\solar\debug\atualizar\att0.bat")
            End If
        End If

        ' Each batch file is written only when it is missing, so an existing file keeps its
        ' contents. att0 and att1 list the same processes, att2 leaves out extrator.exe, att3
        ' holds only the updater and att5 leaves out view.solar.exe.
        If Not File.Exists("c:\solar\debug\atualizar\att0.bat") Then
            Dim objWriter As New System.IO.StreamWriter("c:\solar\debug\atualizar\att0.bat")
            objWriter.WriteLine("taskkill / im view.solar.exe /f")
            objWriter.WriteLine("taskkill / im view.libera.exe /f")
            objWriter.WriteLine("taskkill / im view.monitor.exe /f")
            objWriter.WriteLine("taskkill / im sincapp.exe /f")
            objWriter.WriteLine("taskkill / im dfe.exe /f")
            objWriter.WriteLine("taskkill /im extrator.exe /f")
            objWriter.WriteLine("taskkill / im fecharsolar.exe /f")
            objWriter.WriteLine("taskkill /im view.alerta.exe /f")
            objWriter.WriteLine("taskkill / im atualizador.exe /f")
            objWriter.WriteLine("taskkill / im Consulta.Produtos.exe /f")
            objWriter.Dispose()
        End If

        If Not File.Exists("c:\solar\debug\atualizar\att1.bat") Then
            Dim objWriter As New System.IO.StreamWriter("c:\solar\debug\atualizar\att1.bat")
            objWriter.WriteLine("taskkill / im view.solar.exe /f")
            objWriter.WriteLine("taskkill / im view.libera.exe /f")
            objWriter.WriteLine("taskkill / im view.monitor.exe /f")
            objWriter.WriteLine("taskkill / im sincapp.exe /f")
            objWriter.WriteLine("taskkill / im dfe.exe /f")
            objWriter.WriteLine("taskkill /im extrator.exe /f")
            objWriter.WriteLine("taskkill / im fecharsolar.exe /f")
            objWriter.WriteLine("taskkill /im view.alerta.exe /f")
            objWriter.WriteLine("taskkill / im atualizador.exe /f")
            objWriter.WriteLine("taskkill / im Consulta.Produtos.exe /f")
            objWriter.Dispose()
        End If

        If Not File.Exists("c:\solar\debug\atualizar\att2.bat") Then
            Dim objWriter As New System.IO.StreamWriter("c:\solar\debug\atualizar\att2.bat")
            objWriter.WriteLine("taskkill / im view.solar.exe /f")
            objWriter.WriteLine("taskkill / im view.libera.exe /f")
            objWriter.WriteLine("taskkill / im view.monitor.exe /f")
            objWriter.WriteLine("taskkill / im sincapp.exe /f")
            objWriter.WriteLine("taskkill / im dfe.exe /f")
            objWriter.WriteLine("taskkill / im fecharsolar.exe /f")
            objWriter.WriteLine("taskkill /im view.alerta.exe /f")
            objWriter.WriteLine("taskkill / im atualizador.exe /f")
            objWriter.WriteLine("taskkill / im Consulta.Produtos.exe /f")
            objWriter.Dispose()
        End If

        ' att3.bat is the script started below with the runas verb when the updater executable is
        ' older than its cutoff.
        If Not File.Exists("c:\solar\debug\atualizar\att3.bat") Then
            Dim objWriter As New System.IO.StreamWriter("c:\solar\debug\atualizar\att3.bat")
            objWriter.WriteLine("taskkill / im atualizador.exe /f")
            objWriter.Dispose()
        End If

        If Not File.Exists("c:\solar\debug\atualizar\att4.bat") Then
            Dim objWriter As New System.IO.StreamWriter("c:\solar\debug\atualizar\att4.bat")
            objWriter.WriteLine("taskkill / im dfe.exe /f")
            objWriter.WriteLine("taskkill / im Consulta.Produtos.exe /f")
            objWriter.Dispose()
        End If


        If Not File.Exists("c:\solar\debug\atualizar\att5.bat") Then
            Dim objWriter As New System.IO.StreamWriter("c:\solar\debug\atualizar\att5.bat")
            objWriter.WriteLine("taskkill / im view.libera.exe /f")
            objWriter.WriteLine("taskkill / im view.monitor.exe /f")
            objWriter.WriteLine("taskkill / im sincapp.exe /f")
            objWriter.WriteLine("taskkill / im dfe.exe /f")
            objWriter.WriteLine("taskkill /im extrator.exe /f")
            objWriter.WriteLine("taskkill / im fecharsolar.exe /f")
            objWriter.WriteLine("taskkill /im view.alerta.exe /f")
            objWriter.WriteLine("taskkill / im atualizador.exe /f")
            objWriter.WriteLine("taskkill / im Consulta.Produtos.exe /f")
            objWriter.Dispose()
        End If

        ' Directory of the running assembly, upper-cased, so every path built from it is
        ' upper-case. Windows paths ignore case, so file lookups are unaffected.
        Dim CaminhoCompleto As String = System.IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().[Location].Trim().ToUpper())

        Dim arquivoTeamView As String = CaminhoCompleto & "\App\TeamViewerQS.exe"

        ' The download below runs only when arquivoTeamView's modification date falls before the
        ' cutoff and the file is absent. Every exception in this block is swallowed.
        If CDate(DateValue(CDate(FormatDateTime(horaAlteracaoArquivo(arquivoTeamView), DateFormat.ShortDate)))) < CDate(DateValue("20/10/2020")) Then
            Try
                FecharTeamViewer()
                ''''C:\Solar\App\TeamViewerQS
                Dim ArquivoDownload As String = arquivoTeamView
                If Not File.Exists(arquivoTeamView) Then

                    Dim uri3 = "https://updates.example/arquivos/teamviewerqs.exe"
                    Dim uri32 As String = Nothing

                    Dim wc As New WebClient()

                    uri32 = uri3
                    ' DownloadFile is synchronous, so the file already exists when it returns. The
                    ' wait dialog and the existence loop that follow therefore finish at once.
                    wc.DownloadFile(uri32, ArquivoDownload)

                    Wait.BLL.Wait.Show("Aguarde... Fazendo o Download")

                    Do
                    Loop Until File.Exists(ArquivoDownload)

                    Wait.BLL.Wait.Close()

                    ' Nothing for an Integer is 0, so the polling loop always reads the file
                    ' length at least once.
                    Dim tamanhoInicial As Integer = Nothing

                    ' Keeps re-reading the file length until it equals this fixed byte count, and
                    ' only then does execution continue.
                    Do Until tamanhoInicial = 19407200
                        Dim fi As New FileInfo(ArquivoDownload)
                        tamanhoInicial = fi.Length
                    Loop

                End If

            Catch ex As Exception
            End Try
        End If

        Dim ArquivoAviso As String = CaminhoCompleto & "\AvisoUsuario.txt"

        Dim ArquivoAtualizarTeste As String = CaminhoCompleto & "\Atualizar\Atualizador.exe"

        ' This whole branch runs only when the updater executable exists and its modification date
        ' is before the cutoff. It ends the updater, removes monitor text files, empties the
        ' Atualizar folder and re-checks its contents.
        If File.Exists(ArquivoAtualizarTeste) Then

            If CDate(DateValue(CDate(FormatDateTime(horaAlteracaoArquivo(ArquivoAtualizarTeste), DateFormat.ShortDate)))) < CDate(DateValue("19/09/2019")) Then

                ' Snapshot of the running updater processes, taken before anything is killed. The
                ' Catch branch below iterates this array.
                Dim pAt() As System.Diagnostics.Process = System.Diagnostics.Process.GetProcessesByName("atualizador")

                For Each arquivo In System.IO.Directory.GetFiles(System.IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().[Location].Trim().ToUpper()) & "\", "*.txt")
                    Try
                        ' String.Contains is case-sensitive and only the directory part was
                        ' upper-cased, so only file names with a lowercase monitortxt match.
                        If arquivo.Trim.Contains("monitortxt") Then
                            If File.Exists(arquivo) Then

                                File.Delete(arquivo)

                            End If
                        End If
                    Catch ex As Exception

                    End Try
                Next

                Try

                    Dim ProcessoAtualizador As New Process()
                    Dim ProcessStartInfoAtualizador As ProcessStartInfo = New ProcessStartInfo()

                    ' With the default UseShellExecute, the runas verb asks for elevation. If the
                    ' user declines or the start fails, the Catch branch ends the processes
                    ' directly instead.
                    ProcessStartInfoAtualizador.Verb = "runas"
                    ProcessStartInfoAtualizador.WindowStyle = ProcessWindowStyle.Hidden
                    ProcessStartInfoAtualizador.FileName = "c:\solar\debug\atualizar\att3.bat"

                    ProcessoAtualizador.StartInfo = ProcessStartInfoAtualizador
                    ProcessoAtualizador.Start()

                Catch ex As Exception

                    For Each p As System.Diagnostics.Process In pAt

                        Try
                            Dim strCmdArquivo As String = "taskkill /im atualizador.exe /f"

                            Shell("cmd.exe /c " & strCmdArquivo, AppWinStyle.MinimizedFocus, False)


                            Dim nomeArquivoCaixaDeTrabalho As String

                            Dim IntPR As Integer = p.Id

                            Dim idProcessoAtualizador As Long = IntPR.ToString.ToLower

                            ' Builds a WMI object path such as Win32_Process.Handle=4321 so
                            ' GetOwner can be invoked on that process id.
                            Dim scope As String = "Win32_Process.Handle=" & CStr(idProcessoAtualizador)

                            Dim proObj As New ManagementObject("root\CIMV2", scope, Nothing)

                            nomeArquivoCaixaDeTrabalho = proObj.InvokeMethod("GetOwner", Nothing, Nothing)("User").ToString().ToLower()

                            ' The condition compares two literals, so Kill and Close run for every
                            ' process in the snapshot that reaches this point.
                            If ("Atualizador".ToUpper.Contains("ATUALIZADOR")) Then
                                p.Kill()
                                p.Close()
                            End If
                        Catch eck As Exception

                        End Try

                    Next

                    EliminarProcesso_WindowsAtualizador("Atualizador", False)

                End Try

                ' Deletes every file in the Atualizar folder. Files that are locked or in use are
                ' skipped silently and stay behind.
                For Each arquivo In System.IO.Directory.GetFiles(CaminhoCompleto & "\Atualizar\", "*")

                    Try

                        File.Delete(arquivo)

                    Catch ex As Exception

                    End Try

                Next

                ' The two folder checks run only after the folder has been emptied, with a
                ' five-second pause between them.
                VerSeAtualiazdorExisteNaPasta()

                Sleep(5000)

                VerSeAInfoExisteNaPasta()

            End If


        End If


        If File.Exists(CaminhoCompleto & "\padrao.zip") Then

            Dim dtt As Date = horaAlteracaoArquivo(CaminhoCompleto & "\padrao.zip")

            dtt = FormatDateTime(dtt, DateFormat.ShortDate)


            ' DateDiff with "d" counts calendar-day boundaries. A zip modified yesterday gives 1
            ' and is re-downloaded, while one modified two days ago gives 2 and is deleted
            ' instead.
            If CInt(DateDiff("d", dtt, FormatDateTime(DateTime.Now, DateFormat.ShortDate))) < 2 Then

                EliminarProcesso_Windows("atualizador", True)

                Dim DownloadAtualizador = "https://updates.example/arquivos/padrao.zip"
                uriOrigem = New Uri(DownloadAtualizador)

                ' After FazDownload returns, the shared tamanhoarquivo is polled. It must become
                ' nonzero within ten one-second ticks, which pump messages, or Load exits and
                ' skips all remaining setup.
                FazDownload()

                Dim tamanhoFInal As Long = 0

                tamanhoFInal = tamanhoarquivo

                Dim Cont As Integer = 0

                Do Until tamanhoarquivo <> 0
                    Application.DoEvents()
                    Threading.Thread.Sleep(1000)
                    Cont += 1

                    If Cont >= 10 Then Exit Sub

                Loop

                Dim fi As New FileInfo(CaminhoCompleto & "\padrao.zip")
                Dim tamanhoInicial As Long = 0

                tamanhoInicial = fi.Length

                ' The local zip is used only when its length equals the size in tamanhoarquivo;
                ' any mismatch deletes it. On a match with Extrator.exe present, the user is
                ' warned, the extractor starts hidden and elevated, and Load exits after five
                ' seconds.
                If tamanhoInicial = Val(tamanhoarquivo) Then
                    If File.Exists(CaminhoCompleto & "\padrao.zip") Then
                        If File.Exists(CaminhoCompleto & "\Extrator.exe") Then
                            frmModalGlobal = New MetroMessageBox("Aguarde 1 minuto.", "Vamos atualizar seu sistema.", 6, Nothing, "", "", True, False, "")
                            frmModalGlobal.ShowDialog()

                            Dim ProcessoConversor As New Process()

                            Dim ProcessStartInfoATU As ProcessStartInfo = New ProcessStartInfo()

                            ProcessStartInfoATU.Verb = "runas"
                            ProcessStartInfoATU.WindowStyle = ProcessWindowStyle.Hidden
                            ProcessStartInfoATU.FileName = CaminhoCompleto & "\Extrator.exe"

                            ProcessoConversor.StartInfo = ProcessStartInfoATU
                            ProcessoConversor.Start()

                            System.Threading.Thread.Sleep(5000)
                            Exit Sub
                        End If
                    End If
                Else
                    Try
                        File.Delete(CaminhoCompleto & "\padrao.zip")
                    Catch ex As Exception

                    End Try
                End If
            Else
                Try
                    File.Delete(CaminhoCompleto & "\padrao.zip")
                Catch ex As Exception

                End Try
            End If

            ' Val turns tamanhoarquivo into a number. The temporary t.zip is removed only when a
            ' positive size was recorded.
            If Val(tamanhoarquivo) > 0 Then

                If File.Exists("c:\solar\temp\t.zip") Then
                    Try
                        File.Delete("c:\solar\temp\t.zip")
                    Catch ex As Exception

                    End Try
                End If
            End If

            downloading.CancelAsync()

        End If

        ' DateValue(CStr(Date.Now)) drops the time of day, so the check turns true from the cutoff
        ' day onward.
        If DateValue(CStr(Date.Now)) >= CDate(DateValue("04/02/2019")) Then

            ' Derives sibling folders by text replacement. For example, C:\SOLAR\DEBUG becomes
            ' C:\SOLAR\MODULO and C:\SOLAR\BIN.
            Dim MODULO As String = CaminhoCompleto.ToUpper.Replace("DEBUG", "MODULO").ToUpper

            Dim bin As String = CaminhoCompleto.ToUpper.Replace("DEBUG", "BIN").ToUpper

            If System.IO.Directory.Exists(MODULO) Then

                Dim EntradaEXE As String = "ENTRADA.EXE"

                Dim ProdutoEXE As String = "PRODUTO.EXE"

                Dim analiseEXE As String = "ANALISE.EXE"

                Dim RvEXE As String = "RVEN.EXE"

                Dim InvetEXE As String = "INVENT.EXE"

                Dim operaEXE As String = "OPERACOES.EXE"

                Dim ClienteEXE As String = "CLIENTE.EXE"

                Dim FornecedorEXE As String = "FORNECEDOR.EXE"

                Dim FuncionarioEXE As String = "FUNCIONARIO.EXE"

                ' Each block below follows the same pattern: end a process by name, wait one
                ' second so its file lock is released, then rename the executable with FOI before
                ' .EXE, for example RVEN.EXE to RVENFOI.EXE. The move fails silently if the target
                ' name already exists.
                If File.Exists(MODULO & "\" & FuncionarioEXE) Then

                    EliminarProcesso_Windows_2("analise", True)

                    Threading.Thread.Sleep(1000)

                    Try
                        IO.File.Move(MODULO & "\" & FuncionarioEXE, MODULO & "\" & FuncionarioEXE.Replace(".EXE", "FOI.EXE"))
                    Catch ex As Exception

                    End Try

                End If

                If File.Exists(MODULO & "\" & RvEXE) Then

                    EliminarProcesso_Windows_2("rven", True)

                    Threading.Thread.Sleep(1000)

                    Try
                        IO.File.Move(MODULO & "\" & RvEXE, MODULO & "\" & RvEXE.Replace(".EXE", "FOI.EXE"))
                    Catch ex As Exception

                    End Try

                End If


                ' FORNECEDOR, CLIENTE and ENTRADA are looked up in the bin folder, while the other
                ' executables are looked up under MODULO.
                If File.Exists(bin & "\" & FornecedorEXE) Then

                    EliminarProcesso_Windows_2("fornecedor", True)

                    Threading.Thread.Sleep(1000)

                    Try
                        IO.File.Move(bin & "\" & FornecedorEXE, bin & "\" & FornecedorEXE.Replace(".EXE", "FOI.EXE"))
                    Catch ex As Exception

                    End Try

                End If

                If File.Exists(bin & "\" & ClienteEXE) Then

                    EliminarProcesso_Windows_2("cliente", True)

                    Threading.Thread.Sleep(1000)

                    Try
                        IO.File.Move(bin & "\" & ClienteEXE, bin & "\" & ClienteEXE.Replace(".EXE", "FOI.EXE"))
                    Catch ex As Exception

                    End Try

                End If

                If File.Exists(bin & "\" & EntradaEXE) Then

                    EliminarProcesso_Windows_2("entrada", True)

                    Threading.Thread.Sleep(1000)

                    Try
                        IO.File.Move(bin & "\" & EntradaEXE, bin & "\" & EntradaEXE.Replace(".EXE", "FOI.EXE"))
                    Catch ex As Exception

                    End Try
                End If

                If File.Exists(MODULO & "\" & ProdutoEXE) Then

                    EliminarProcesso_Windows_2("produto", True)

                    Threading.Thread.Sleep(1000)

                    Try
                        IO.File.Move(MODULO & "\" & ProdutoEXE, MODULO & "\" & ProdutoEXE.Replace(".EXE", "FOI.EXE"))
                    Catch ex As Exception

                    End Try

                End If

                If File.Exists(MODULO & "\" & analiseEXE) Then

                    EliminarProcesso_Windows_2("analise", True)

                    Threading.Thread.Sleep(1000)

                    Try
                        IO.File.Move(MODULO & "\" & analiseEXE, MODULO & "\" & analiseEXE.Replace(".EXE", "FOI.EXE"))
                    Catch ex As Exception

                    End Try

                End If

                If File.Exists(MODULO & "\" & InvetEXE) Then

                    EliminarProcesso_Windows_2("invent", True)

                    Threading.Thread.Sleep(1000)

                    Try
                        IO.File.Move(MODULO & "\" & InvetEXE, MODULO & "\" & InvetEXE.Replace(".EXE", "FOI.EXE"))
                    Catch ex As Exception

                    End Try

                End If

                If File.Exists(MODULO & "\" & operaEXE) Then

                    EliminarProcesso_Windows_2("operacoes", True)

                    Threading.Thread.Sleep(1000)

                    Try
                        IO.File.Move(MODULO & "\" & operaEXE, MODULO & "\" & operaEXE.Replace(".EXE", "FOI.EXE"))
                    Catch ex As Exception

                    End Try

                End If
            End If
        End If

        ' Strips ATUALIZAR from the path, so the notice file is removed from the parent folder
        ' when the form runs from Atualizar. From the DEBUG folder it resolves to the same file as
        ' ArquivoAviso.
        Dim CaminhoCompletoAtualizador As String = System.IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().[Location].Trim().ToUpper()).Replace("ATUALIZAR", "") & "\AvisoUsuario.txt"

        Try
            If File.Exists(CaminhoCompletoAtualizador) Then
                File.Delete(CaminhoCompletoAtualizador)
            End If
        Catch ex As Exception

        End Try

        posicionaPicsAviso()

        pnLoguin.Location = New Point(125, 136)

        ' Records the x coordinate just right of pnMenu, taken before the window is resized.
        iLeft = pnMenu.Left + pnMenu.Width

        ' Turns off the WinForms cross-thread access check for all controls, so worker code can
        ' touch controls without an exception.
        CheckForIllegalCrossThreadCalls = False

        fade_in()

        Maximizar()

        ' Centers the login panel, raised by 40 pixels to leave room at the bottom. It uses the
        ' panel's size at this moment, because the 680x301 size is applied only afterwards.
        pnLoguin.Location = New Point((Me.Width - pnLoguin.Width) / 2, (Me.Height - pnLoguin.Height - 40) / 2)

        pnLocalLeft = pnLoguin.Left


        ' Suggestions come from txtBusca's AutoCompleteCustomSource and are appended inline as the
        ' user types.
        txtBusca.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtBusca.AutoCompleteSource = AutoCompleteSource.CustomSource


        PanelsPositionZero(0)

        pnLoguin.Size = New System.Drawing.Size(680, 301)


        Try
            CheckForIllegalCrossThreadCalls = False

            ' Requests cancellation on each worker before StartThreadInternet starts them again.
            ' If any call throws, the error is shown in a modal and the version label and login
            ' sound are skipped.
            bkgInternetSOLAR.CancelAsync()

            bkgInternet.CancelAsync()

            BkgPegaHoraInternet.CancelAsync()
            BackVencimento.CancelAsync()
            BkgChaves.CancelAsync()
            bkgStatusUsuario.CancelAsync()

            BkgVerComandos.CancelAsync()

            BkgAtualizaComando.CancelAsync()

            BkgAtualizaTemviewerCliente.CancelAsync()

            BagkPrint.CancelAsync()

            StartThreadInternet()

            Dim oVersion As System.Version = My.Application.Info.Version

            lblTextoSuperior.Text = "Versão " + CStr(oVersion.Major) + "." + CStr(oVersion.Minor) + " (Compilação " + CStr(oVersion.Build) + "." + CStr(oVersion.Revision) + ")      "

            oVersion = Nothing

            My.Computer.Audio.Play(My.Resources.login, AudioPlayMode.Background)

        Catch ex As Exception

            frmModalGlobal = New MetroMessageBox("Erro!", ex.Message, 6, Nothing, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        End Try

        Try
            If DateValue(CStr(Date.Now)) >= CDate(DateValue("02/07/2018")) Then

                ' A failed key update throws into the empty Catch, so dtConfigGeral is not
                ' reloaded in that case.
                If Not New AlterarValorKey_SysBo().AlterarValorKey_Sys("4.00", 610) Then

                    Throw New Exception("Não conseguimos altear o valor da chave de configuração.")


                End If

                Dim ObterValorChaveConfig As New ObterValorChaveConfigBo()
                dtConfigGeral = New DataTable()

                dtConfigGeral = ObterValorChaveConfig.ObterDadosChave("", "")

                ObterValorChaveConfig = Nothing

                GC.Collect()

            End If
        Catch ex As Exception

        End Try

        ' Fixed pixel sizes for the menu and submenu panels, applied after the login panel and
        ' window are placed.
        pnFinanceiro.Size = New System.Drawing.Size(237, 316) '''principal financeiro
        pnSubFinanceiroAR.Size = New System.Drawing.Size(245, 312) ''Areceber
        pnVendas.Size = New System.Drawing.Size(251, 338) ''principal vendas
        pnFaturamento.Size = New System.Drawing.Size(245, 318) ''Faturamento
        pnSubRelFinanceiro.Size = New System.Drawing.Size(225, 567) ''Relatório de financeiro
        pnEstoque.Size = New System.Drawing.Size(245, 53) ''Principal Estoque
        pnConfig.Size = New System.Drawing.Size(245, 284) ''Principal Configurações
        pnSubRelVendas.Size = New System.Drawing.Size(245, 113) ''Relatórios de Vendas
        pnCadastros.Size = New System.Drawing.Size(245, 742) ''Principal Cadastros
        pnRelatorios.Size = New System.Drawing.Size(245, 270) ''Principal RelatórioS
        pnSubRelCadastros.Size = New System.Drawing.Size(245, 179) ''Relatório de Cadastros
        pnSubFinanceiroAP.Size = New System.Drawing.Size(245, 116) ''Apagar
        pnSubRelCompras.Size = New System.Drawing.Size(245, 113) ''Relatório de Compras
        pnSubProdutos.Size = New System.Drawing.Size(245, 482) ''Produtos
        pnCompras.Size = New System.Drawing.Size(238, 176) ''Principal Compras

        EliminarProcesso_Windows("view.alerta", True)

        ' Refresh forces the unchecked state to repaint at once, without waiting for the next
        ' message-loop paint.
        chkAtualizar.Checked = False
        chkAtualizar.Refresh()
    End Sub

    Public Sub CentralizaForm()
        ' Centers on the primary screen's full bounds, not its working area. With a
        ' 1080-pixel-high screen and a 600-pixel form, Top becomes 240. The Double result of / is
        ' converted back to Integer when assigned.
        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
    End Sub

    Private Sub Maximizar()

        ''resolução inicial
        Dim scr As Screen = Screen.FromPoint(Me.Location)
        ' Fills the working area of the screen that contains the form's current location, which
        ' excludes the taskbar, and moves the form to the top-left origin.
        Me.Size = scr.WorkingArea.Size
        Me.Location = Point.Empty

        ' Animates each control's Left property over 500 ms with acceleration, using positions
        ' measured from PrevisaoDoTempo1 after the resize.
        Run(pncareceber, "Left", PrevisaoDoTempo1.Left + txtBusca.Width + 1, New TransitionType_Acceleration(500))
        Run(pnapagar, "Left", PrevisaoDoTempo1.Left + txtBusca.Width + 1, New TransitionType_Acceleration(500))
        Run(lblAvisoAtualizacao, "Left", PrevisaoDoTempo1.Left + lblAvisoAtualizacao.Width + 1, New TransitionType_Acceleration(500))

        Run(lblValidadeCertificado, "Left", PrevisaoDoTempo1.Left + lblValidadeCertificado.Width + 1, New TransitionType_Acceleration(500))

        ' Stores the full screen resolution as text, for example "1920 X 1080", and shows it in
        ' lblResolucao.
        resolucao = My.Computer.Screen.Bounds.Width.ToString + " X " + My.Computer.Screen.Bounds.Height.ToString

        Me.lblResolucao.Text = resolucao

    End Sub

    Sub fade_in()
        Dim o As Double

        ' With Step 0.5 the loop sets opacity to 0, 0.5 and 1.0; the next value, 1.5, is past 1.1,
        ' so the fade ends fully opaque.
        For o = 0 To 1.1 Step 0.5
            Me.Opacity = o
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
        Next
    End Sub

    '''''''''''''''''''''''''''''apartir daqui a movimento da janela'''''
    Private Sub frmMenu_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Clearing drag stops the move handler from following the cursor.
        drag = False
    End Sub

    Private Sub frmMenur_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If drag Then
            ' mousex and mousey hold the cursor's offset inside the form, so the same point of the
            ' form stays under the cursor while drag is set.
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    ''''''''''''''''até aqui movimeção da janela


#End Region

End Class
