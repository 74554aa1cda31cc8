' Part of the main menu form that handles startup and shutdown work plus side-menu animation. It
' starts background workers and timers for periodic jobs, and it stops them all before ending the
' process on exit. It reads the helper program's company XML files to get the service code and the
' certificate expiry for the current CNPJ, and launches that program if no running copy is found.
' DetectaServicoUninfeCNPJCliente must run before ChecaCertificadoCNPJ, because the folder suffix
' depends on the serviconouninfe value it leaves behind. PanelsPositionZero parks the menu panels
' off-screen to the left, and the controlaPanelsSubMenu routines then slide one panel in.
Imports DFe.Classes
Imports DFe.Utils
Imports Key.BLL
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Fiscal
Imports System.Net.Mail
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports System.Management
Imports Solar.Core
Imports Solar.Fiscal.Assinatura
Imports System.Security.Cryptography.X509Certificates


Partial Public Class frmMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared across all instances and set to True by VerificaUninfeRodando, whether a running copy
    ''' is found or a new one is launched; this code never sets it back to False.
    ''' </summary>
    Public Shared uninfeJaAberto As Boolean = False
    ''' <summary>
    ''' DetectaServicoUninfeCNPJCliente uses this connection alias twice: first as a text check on
    ''' the helper's company XML, then as the Nome prefix that picks the company row.
    ''' </summary>
    Public Shared strAliasCOnexao As String = String.Empty
    Private WithEvents myWebClient As System.Net.WebClient
    ''' <summary>
    ''' Wraps m_X509Certificado; ChecaCertificadoCNPJ fills it from the store using the serial
    ''' number found in the company config.
    ''' </summary>
    Private Property X509Certificado() As X509Certificate2
        Get
            Return m_X509Certificado
        End Get
        Set(ByVal value As X509Certificate2)
            m_X509Certificado = value
        End Set
    End Property

    ''' <summary>
    ''' Stacks the two notice panels against the search box. For example, with txtBusca.Top 100 and
    ''' pncareceber.Height 30, pncareceber goes to 99 and pnapagar to 130, one pixel below the
    ''' receivables panel.
    ''' </summary>
    Public Sub posicionaPicsAviso()
        pncareceber.Top = txtBusca.Top - 1
        pnapagar.Top = txtBusca.Top + pncareceber.Height
    End Sub


    ''' <summary>
    ''' Every StartThread_ routine passes a new helper object to RunWorkerAsync, and the DoWork
    ''' handler reads it from e.Argument. RunWorkerAsync throws if the worker is still busy; here
    ''' that case cancels the running job instead.
    ''' </summary>
    Public Sub StartThread_Avisos()

        Try

            Dim classBackground As New FuncoesLocal()
            BackAvisos.RunWorkerAsync(classBackground)

        Catch ex As Exception
            BackAvisos.CancelAsync()
        End Try

    End Sub
    ''' <summary>
    ''' Same pattern, but the exception is swallowed, so a call made while the worker is still busy
    ''' does nothing.
    ''' </summary>
    Public Sub StartThread_AlterarStatusUsuarioCNPJ()

        Try

            Dim classBackground As New FuncoesThread()
            bkgStatusUsuario.RunWorkerAsync(classBackground)

        Catch ex As Exception

        End Try

    End Sub
    Public Sub StartThread_VerAtualizador()

        Try

            Dim classBackground As New FuncoesThread()
            BkVerSeAtualizadorTaAtivo.RunWorkerAsync(classBackground)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The cursor is put back to an arrow before the job starts, so the pointer is not left in a
    ''' busy state.
    ''' </summary>
    Public Sub StartThread_AlterarPrintCNPJ()
        Cursor = Cursors.Arrow
        Try

            Dim classBackground As New FuncoesThread()
            BagkPrint.RunWorkerAsync(classBackground)

        Catch ex As Exception
            BagkPrint.CancelAsync()
        End Try

    End Sub
    Public Sub StartThread_ConsultaComandos()
        Cursor = Cursors.Arrow
        Try

            Dim classBackground As New FuncoesThread()
            BkgVerComandos.RunWorkerAsync(classBackground)

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Unlike the other starters, this one passes a helper type from the extensions library instead
    ''' of FuncoesThread.
    ''' </summary>
    Public Sub StartThreadInternet()
        Cursor = Cursors.Arrow
        Try

            Dim classBackground As New Extencoes_Solar.Solar.Extencao.Funcoes.funcoes
            bkgInternet.RunWorkerAsync(classBackground)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' This work is timer-driven, not a BackgroundWorker; enabling the timer means the job runs in
    ''' its Tick handler.
    ''' </summary>
    Public Sub StartThread_Vencimentos()

        tmVencimento.Enabled = True

    End Sub
    Public Sub StartThreadChaves()
        tmChavesRemota.Enabled = True
    End Sub

    Public Sub StartThread_CotacaoDolar()
        Cursor = Cursors.Arrow
        Try

            Dim classBackground As New FuncoesThread()
            bkgDolar.RunWorkerAsync(classBackground)

        Catch ex As Exception

        End Try

    End Sub

    Public Sub StartThread_AlterarStatusComando()
        Cursor = Cursors.Arrow
        Try

            Dim classBackground As New FuncoesThread()
            BkgAtualizaComando.RunWorkerAsync(classBackground)

        Catch ex As Exception

        End Try

    End Sub

    Public Sub StartThread_AlterarTeamviewerCNPJ()
        Cursor = Cursors.Arrow
        Try

            Dim classBackground As New FuncoesThread()
            BkgAtualizaTemviewerCliente.RunWorkerAsync(classBackground)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The order matters: timers stop first so no Tick can start new work, then workers are
    ''' cancelled and disposed, then the offline status may be reported, and only then are processes
    ''' killed and the application ended.
    ''' </summary>
    Public Sub EncerraSistema()

        Timer3.Enabled = False
        Timer3.Stop()
        Timer4.Enabled = False
        Timer4.Stop()
        Timer1.Enabled = False
        Timer1.Stop()
        tmComandos.Enabled = False
        tmComandos.Stop()
        tmAlertaUsuario.Enabled = False
        tmAlertaUsuario.Stop()

        ' CancelAsync only raises CancellationPending for DoWork to check. It throws when
        ' WorkerSupportsCancellation is False, so every worker listed here needs that flag set, or
        ' shutdown stops at that line.
        BkgAtualizaComando.CancelAsync()
        BkgAtualizaComando.Dispose()
        BkVerSeAtualizadorTaAtivo.CancelAsync()
        BkVerSeAtualizadorTaAtivo.Dispose()

        BkgAtualizaTemviewerCliente.CancelAsync()
        BkgAtualizaTemviewerCliente.Dispose()

        bkgInternet.CancelAsync()
        bkgInternet.Dispose()

        BkgPegaHoraInternet.CancelAsync()
        BkgPegaHoraInternet.Dispose()

        bkgDolar.CancelAsync()
        bkgDolar.Dispose()

        BkgChaves.CancelAsync()
        BkgChaves.Dispose()

        BagkPrint.CancelAsync()
        BagkPrint.Dispose()

        bkgInternetSOLAR.CancelAsync()
        bkgInternetSOLAR.Dispose()


        Wait.BLL.Wait.Show("Aguarde desconectando...")

        Dim Dv_ConfiguracaoTemp As New DataView
        Dv_ConfiguracaoTemp = New DataView(dtConfigGeral)
        ' Reporting is skipped when the configuration row keyed 639 exists with Dados equal to 1;
        ' a missing row or any other value goes on to the connection check. A non-numeric Dados
        ' makes CInt throw.
        Dim strFiltro As String = "CHAVE = 639"
        Dv_ConfiguracaoTemp.RowFilter = strFiltro
        If Dv_ConfiguracaoTemp.Count <= 0 OrElse CInt(Dv_ConfiguracaoTemp(0).Row.Item("Dados").ToString) <> 1 Then
            ' With no internet, the wait window is closed, the helper processes are killed and End
            ' terminates the process at once, so nothing is reported remotely.
            If temConexaocomInternet = False Then

                GC.Collect()
                Wait.BLL.Wait.Close()

                EliminarProcesso_Windows("solar sistemas", True)
                EliminarProcesso_Windows("view.libera", True)
                Me.Close()
                Me.Dispose()
                Application.Exit()
                End

                GC.Collect()
                Exit Sub

            Else
                ' Online path: the current timestamp goes to ConvertDataMysql. When online
                ' verification is enabled and CGC is not blank, the client status is then sent as
                ' 0 and the reply is kept in retornoChecou.
                ConvertDataMysql(FormatDateTime(Date.Now, DateFormat.GeneralDate).ToString)

                If vaiVerificarOnline AndAlso CGC.Trim <> "" Then
                    Dim VRClasse As New VerificaCliente

                    retornoChecou = VRClasse.AlterarStatusCliente(CGC, 0, ultimologuinstring)
                End If

            End If
        End If

        ' Common exit path. It also kills the alert process, which the offline branch above does
        ' not; End then ends the process immediately.
        Wait.BLL.Wait.Close()

        EliminarProcesso_Windows("solar sistemas", True)
        EliminarProcesso_Windows("view.libera", True)
        EliminarProcesso_Windows("view.alerta", True)
        Me.Close()
        Me.Dispose()
        Application.Exit()
        End

        GC.Collect()
    End Sub


    ''' <summary>
    ''' Does nothing when the vendor-site flag is False. Only AlterarStatusUsuarioCNPJExceptions is
    ''' caught, so any other exception reaches the caller.
    ''' </summary>
    Public Sub AlterarStatusUsuarioCNPJ(ByVal CGC As String, ByVal User As String, ByVal aliasConexao As String, ByVal conectado As Boolean, ByVal Data As String)


        Try

            If temconexaositesolar = False Then Exit Sub

            _AlterarStatusUsuarioCNPJ = New Comandos.BLL.AlterarStatusUsuarioCNPJBo()
            _AlterarStatusUsuarioCNPJ.AlterarStatusUserCNPJ(CGC, User, aliasConexao, conectado, Data)

        Catch ex As Comandos.BLL.AlterarStatusUsuarioCNPJExceptions

        End Try

    End Sub


    ''' <summary>
    ''' Scans every process and stops at the first one whose window title, process name or ToString
    ''' text contains the helper's name. If none matches, it starts the given executable minimized
    ''' without focus. Contains is case-sensitive, so matching depends on the exact lowercase text.
    ''' </summary>
    Public Shared Sub VerificaUninfeRodando(executavelUninfe As String, worker As System.ComponentModel.BackgroundWorker, e As System.ComponentModel.DoWorkEventArgs)

        Dim estaRodandoUninfe As Boolean = False, ProcessCollection As Process()

        ProcessCollection = Process.GetProcesses()

        For Each Process As Process In ProcessCollection
            If Process.MainWindowTitle <> "" Then
                If Process.MainWindowTitle.ToString().Contains("uninfe") OrElse Process.ProcessName.ToString().Contains("uninfe.exe") Then
                    estaRodandoUninfe = True
                    uninfeJaAberto = True
                    Exit For
                ElseIf Process.ToString().Contains("uninfe") OrElse Process.ToString().Contains("uninfe.exe") Then
                    estaRodandoUninfe = True
                    uninfeJaAberto = True
                    Exit For
                End If
            Else
                If Process.ProcessName.ToString().Contains("uninfe") OrElse Process.ProcessName.ToString().Contains("uninfe.exe") Then
                    estaRodandoUninfe = True
                    uninfeJaAberto = True
                    Exit For
                ElseIf Process.ToString().Contains("uninfe") OrElse Process.ToString().Contains("uninfe.exe") Then
                    estaRodandoUninfe = True
                    uninfeJaAberto = True
                    Exit For
                End If
            End If

        Next


        If estaRodandoUninfe = False Then
            Shell(executavelUninfe, AppWinStyle.MinimizedNoFocus)
            uninfeJaAberto = True

        End If

    End Sub

    ''' <summary>
    ''' Rotina que carrega o objeto Empresa com os dados do XML 
    ''' </summary>
    ''' <param name="_Empresa">Objeto Empresa</param>
    ''' <param name="xmlString">Conteudo XML a ser carregado</param>
    ''' <returns>Objeto Empresa</returns>
    Public Function CarregarDeXmlString(ByVal _Empresa As Empresa, xmlString As String) As Empresa
        ' Cuts out the XML node named after the Empresa type and deserializes only that node. The
        ' result comes entirely from xmlString; the _Empresa argument is not read.
        Return Solar.Fiscal.FuncoesXml.XmlStringParaClasse(Of Empresa)(Solar.Fiscal.FuncoesXml.ObterNodeDeStringXml(GetType(Empresa).Name, xmlString))
    End Function

    Private Sub ExpandeItensNFe(sender As Object, e As EventArgs)
        ' Takes the last "|" segment of the sender's text; for example "NF|12|345" gives "345",
        ' because UBound returns the last index.
        Dim d As String() = sender.ToString.Split("|"c)
        Dim codigoClicado As String = d(UBound(d))
    End Sub
    ''' <summary>
    ''' Disposes the dynamically added controls from the highest index down to zero, then repaints.
    ''' The DataSet it returns is always empty.
    ''' </summary>
    Public Function RelacionaSeuDia() As DataSet
        Dim dsSeuDia As New DataSet

        Try

            Try

                If ArraydeControles.Count > 0 Then
                    For i As Integer = ArraydeControles.Count To 1 Step -1

                        ArraydeControles.Item(i - 1).dispose()

                    Next

                    Me.Refresh()
                End If

            Catch ex2 As Exception
                System.Diagnostics.Debugger.Break()
            End Try

        Catch ex As Exception
            System.Diagnostics.Debugger.Break()
        End Try

        Return dsSeuDia

    End Function

    ''' <summary>
    ''' Each call adds one label, with a unique name from the incremented iTotalItens counter. It is
    ''' tracked in ArraydeControles so RelacionaSeuDia can dispose it later. For example, iTopAtual
    ''' 50, iLocalHeight 20 and iLeft 10 give Top 80, Left 25 and Width 25.
    ''' </summary>
    Public Sub CarregaSeuDia()

        Try
            Dim LblItens As New Label
            iTotalItens += 1
            LblItens.Name = "lblNFItem" & iTotalItens
            LblItens.Text = "TESTE DE INFORMACAO 1"
            LblItens.Top = iTopAtual + iLocalHeight + 10
            LblItens.Left = iLeft + 15

            LblItens.BackColor = Color.FromArgb(192, 255, 192)

            LblItens.Width = iLeft + 15
            LblItens.Height = iLocalHeight

            Me.Controls.Add(LblItens)
            LblItens.Show()
            ArraydeControles.Add(LblItens)

        Catch ex As Exception
            System.Diagnostics.Debugger.Break()

        End Try

    End Sub

    ''' <summary>
    ''' Clears both shared results first, so a missing file, no match or an error all return an
    ''' empty string. The cheap text search for the CNPJ and the alias comes before the XML is
    ''' parsed into a DataSet. Errors are shown in a modal message instead of being thrown.
    ''' </summary>
    Public Function DetectaServicoUninfeCNPJCliente() As String

        serviconouninfe = ""
        complementoPastaUninfe = ""

        Try

            Dim arquivoDadosUninfe As String = "C:\Unimake\UniNFe\UniNfeEmpresa.xml"

            Dim conteudoXmlString As String = ""

            Dim Cnpj_Verif As String = CGC.Trim

            If System.IO.File.Exists(arquivoDadosUninfe) Then
                conteudoXmlString = ObterStringdeXML(arquivoDadosUninfe)

                If (conteudoXmlString.Contains(Cnpj_Verif) And conteudoXmlString.Contains(strAliasCOnexao)) Then
                    Dim dsXmlUninfeEmpresa As New DataSet
                    dsXmlUninfeEmpresa.ReadXml(arquivoDadosUninfe)
                    ' Single quotes are doubled so the alias can be used inside the filter
                    ' literal; for example, O'Brien becomes Nome Like 'O''Brien%', a prefix match.
                    ' The service code is the third column of the first matching row.
                    Dim rowsUninfe As DataRow() = dsXmlUninfeEmpresa.Tables("Registro").Select("Nome Like '" & strAliasCOnexao.Replace("'", "''") & "%'")
                    If Not rowsUninfe Is Nothing AndAlso rowsUninfe.Length > 0 Then
                        serviconouninfe = rowsUninfe(0).ItemArray(2).ToString

                    End If
                End If
            End If

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado!", "Não conseguimos obter o tipo de serviço utilizado por esta empresa no Software de Apoio Uninfe." & vbCrLf & "Se o problema persistir, informe ao suporte.", ImageMessage.Error, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

        Return serviconouninfe
    End Function

    ''' <summary>
    ''' Builds the path &lt;folder&gt;\&lt;CGC&gt;[\nfse]\UniNfeConfig.xml and reads the first
    ''' Empresa row's CertificadoSerial. It then looks that certificate up in the store, shows its
    ''' expiry and slides the label into place. All outer errors are swallowed silently.
    ''' </summary>
    Public Sub ChecaCertificadoCNPJ()

        Try

            ' complementoPastaUninfe is only cleared in DetectaServicoUninfeCNPJCliente, so
            ' "\nfse" stays in effect until that routine runs again.
            If serviconouninfe = "02" Then
                complementoPastaUninfe = "\nfse"
            End If

            Dim arquivoXmlUninfePastaEmpresaSelecionada As String = pastaUninfedaEmpresaSelecionada & "\" & CGC & complementoPastaUninfe & "\UniNfeConfig.xml"

            Dim executavelUninfe As String = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

            If Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) Then
                If System.IO.File.Exists(arquivoXmlUninfePastaEmpresaSelecionada) Then

                    Dim dsUninfEmpresaSelecionada As New DataSet
                    Dim dtUninfEmpresaSelecionada As New DataTable
                    dsUninfEmpresaSelecionada.ReadXml(arquivoXmlUninfePastaEmpresaSelecionada)
                    dtUninfEmpresaSelecionada = dsUninfEmpresaSelecionada.Tables("Empresa")
                    dt_uninfeEmpresaSelecionada = dtUninfEmpresaSelecionada
                    If dt_uninfeEmpresaSelecionada.Rows(0)("CertificadoSerial").ToString <> "" Then

                        Try

                            X509Certificado = ObterDoRepositorio(dt_uninfeEmpresaSelecionada.Rows(0)("CertificadoSerial").ToString, Nothing)

                            Dim dtValidade As String = X509Certificado.GetExpirationDateString

                            lblValidadeCertificado.Text = "Certificado Digital Válido até : " & dtValidade

                            ' DateValue drops the time on both sides, so a certificate that
                            ' expires today is not reported as expired until the next day.
                            If DateValue(dtValidade) < DateValue(CStr(DateTime.Now)) Then
                                lblAvisoBloqueio.Text = "Certificado VENCIDO" & vbNewLine & "Só para lembrar..." & vbNewLine & "Entre em contato com sua contabilidade e informe que o seu certificado venceu em : " & dtValidade
                            End If
                            Transitions.Transition.run(lblValidadeCertificado, "Left", PrevisaoDoTempo1.Left - 90, (New Transitions.TransitionType_Acceleration(500)))

                        Catch ex As Exception
                            lblValidadeCertificado.Text = "Certificado Digital Não Configurado"
                            ' When the certificate lookup or the date parse fails, the label still
                            ' slides in, showing the not-configured text.
                            Transitions.Transition.run(lblValidadeCertificado, "Left", PrevisaoDoTempo1.Left - 90, (New Transitions.TransitionType_Acceleration(500)))

                        End Try

                    End If
                End If
            End If

        Catch ex As Exception


        End Try

    End Sub

    ''' <summary>
    ''' Parks every menu panel to the left of the form. For example, form X 0 and picMenu width 200
    ''' give x = 421, so first-level panels sit at Left -421. Second-level panels use x1 (based on
    ''' pnCadastros width) and financial sub-panels use x2 (with 800 added), so each level starts
    ''' far enough out.
    ''' </summary>
    Public Sub PanelsPositionZero(Optional op As Byte = 0)

        Dim esquerdaMenu As Integer = Me.Location.X
        Dim x As Integer = esquerdaMenu + 221 + picMenu.Width
        Dim x1 As Integer = esquerdaMenu + 221 + pnCadastros.Width
        Dim x2 As Integer = esquerdaMenu + 800 + pnFinanceiro.Width
        pnCadastros.Left = 0 - x
        pnFinanceiro.Left = 0 - x
        pnEstoque.Left = 0 - x
        pnFaturamento.Left = 0 - x
        pnVendas.Left = 0 - x
        pnSeguranca.Left = 0 - x
        pnRelatorios.Left = 0 - x
        pnCompras.Left = 0 - x
        pnConfig.Left = 0 - x
        pnSubProdutos.Left = 0 - x1
        pnSubRelCadastros.Left = 0 - x1
        pnSubRelCompras.Left = 0 - x1
        pnSubFinanceiroAR.Left = 0 - x2
        pnSubFinanceiroAP.Left = 0 - x2
        pnSubRelFinanceiro.Left = 0 - x2
        pnSubRelVendas.Left = 0 - x1
        ' Location is rebuilt from the Left just set, which keeps X and puts each panel 12 pixels
        ' below its button.
        pnConfig.Location = New Point(pnConfig.Left, btnConfiguracao.Location.Y + btnConfiguracao.Height + 12)
        pnCompras.Location = New Point(pnCompras.Left, bntCompras.Location.Y + bntCompras.Height + 12)
        pnCadastros.Location = New Point(pnCadastros.Left, btnCadastros.Location.Y + btnCadastros.Height + 12)
        pnFinanceiro.Location = New Point(pnFinanceiro.Left, btnFinanceiro.Location.Y + btnFinanceiro.Height + 12)
        pnEstoque.Location = New Point(pnEstoque.Left, btnEstoque.Location.Y + btnFaturamento.Height + 12)
        pnFaturamento.Location = New Point(pnFaturamento.Left, btnFaturamento.Location.Y + btnFaturamento.Height + 12)
        pnSeguranca.Location = New Point(pnSeguranca.Left, btnSeguranca.Location.Y + btnSeguranca.Height + 12)
        pnRelatorios.Location = New Point(pnRelatorios.Left, btnRelatorios.Location.Y + btnRelatorios.Height + 12)
        pnVendas.Location = New Point(pnVendas.Left, btnVendas.Location.Y + btnVendas.Height + 12)
        pnSubProdutos.Location = New Point(pnSubProdutos.Left, btnProdutos.Location.Y + btnProdutos.Height - 145)
        pnSubRelCadastros.Location = New Point(pnSubRelCadastros.Left, pnRelatorios.Location.Y)
        pnSubRelCompras.Location = New Point(pnSubRelCompras.Left, pnRelatorios.Location.Y + btnRelCompras.Height + 12)

        pnSubFinanceiroAR.Location = New Point(pnSubFinanceiroAR.Left, btnMmAreceber.Location.Y + btnMmAreceber.Height + 118)
        pnSubFinanceiroAP.Location = New Point(pnSubFinanceiroAP.Left, btnMmAPagar.Location.Y + btnMmAPagar.Height + 118)
        pnSubRelFinanceiro.Location = New Point(pnSubRelFinanceiro.Left, pnRelatorios.Location.Y + (btnRelFinanceiro.Height * 2) + 4)
        pnSubRelVendas.Location = New Point(pnSubRelVendas.Left, pnRelatorios.Location.Y + (btnRelVendas.Height * 4) + 6)


    End Sub

    ''' <summary>
    ''' Slides every panel tagged "Subm" or "S_Subm", except the one passed in, left in 10-pixel
    ''' steps. It then slides the passed panel right until it sits just past picMenu's right edge.
    ''' DoEvents between steps repaints the animation and also lets other events run during the
    ''' slide.
    ''' </summary>
    Public Sub controlaPanelsSubMenu(Optional controle As SolarPanel = Nothing)

        Dim larguraMenu As Integer = picMenu.Left + picMenu.Width + 1
        Dim esquerdaMenu As Integer = Me.Location.X
        Dim x As Integer = esquerdaMenu + 221 + picMenu.Width
        For Each c As Control In Me.Controls
            If TypeOf c Is SolarPanel Then
                Dim tstePanelTop As SolarPanel = CType(c, SolarPanel)
                If tstePanelTop.Tag = "Subm" OrElse tstePanelTop.Tag = "S_Subm" Then
                    If Not controle Is Nothing AndAlso tstePanelTop.Name = controle.Name Then
                        Continue For
                    End If
                    ' A panel already at or left of -221 is left where it is. Once a panel passes
                    ' -221, it snaps to -x, the same parked position that PanelsPositionZero uses.
                    While tstePanelTop.Left > -221
                        tstePanelTop.Left -= 10

                        If tstePanelTop.Left < -221 Then
                            tstePanelTop.Left = 0 - x
                            Exit While
                        End If
                        Application.DoEvents()
                    End While
                End If
            End If
        Next

        If Not controle Is Nothing Then
            Dim controle1 As Solar.Core.SolarPanel
            controle1 = controle
            ' For example, with picMenu.Left 0 and width 200 the target is 202. A panel starting
            ' at -421 moves through -1, 9, … 199, 209, and because 209 overshoots it snaps to 202
            ' and the routine exits.
            While controle1.Left <> larguraMenu + 1
                Dim i As Integer = controle1.Left
                controle1.Left += 10

                If controle1.Left > larguraMenu + 1 Then
                    controle1.Left = larguraMenu + 1
                    Exit Sub
                End If
                Application.DoEvents()
            End While
        End If
    End Sub
    ''' <summary>
    ''' Same animation limited to "S_Subm" panels, with a -211 limit. The target is one pixel past
    ''' pnFinanceiro's right edge, so third-level panels open beside the financial menu.
    ''' </summary>
    Public Sub controlaPanelsSubMenu_Financeiro(Optional controle As SolarPanel = Nothing)
        Dim largura As Integer = pnFinanceiro.Left + pnFinanceiro.Width
        Dim esquerdaMenu As Integer = Me.Location.X
        Dim x As Integer = esquerdaMenu + 211 + pnFinanceiro.Width
        For Each c As Control In Me.Controls
            If TypeOf c Is SolarPanel Then
                Dim tstePanelTop As SolarPanel = CType(c, SolarPanel)
                If tstePanelTop.Tag = "S_Subm" Then
                    If Not controle Is Nothing AndAlso tstePanelTop.Name = controle.Name Then
                        Continue For
                    End If
                    While tstePanelTop.Left > -211
                        tstePanelTop.Left -= 10

                        If tstePanelTop.Left < -211 Then
                            tstePanelTop.Left = 0 - x
                            Exit While
                        End If
                        Application.DoEvents()
                    End While
                End If
            End If
        Next

        If Not controle Is Nothing Then
            Dim controle1 As Solar.Core.SolarPanel
            controle1 = controle
            ' The exit test is equality, so stepping relies on the overshoot check below to land
            ' exactly on largura + 1.
            While controle1.Left <> largura + 1
                Dim i As Integer = controle1.Left
                controle1.Left += 10

                If controle1.Left > largura + 1 Then
                    controle1.Left = largura + 1

                    Exit Sub
                End If
                Application.DoEvents()
            End While
        End If
    End Sub
End Class
