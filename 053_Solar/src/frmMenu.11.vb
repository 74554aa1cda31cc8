' Event handlers on the main menu form that open the program's other windows, open fixed web
' pages, show a weather panel, switch automatic updates on or off, and start a companion process.
' Most form launchers follow one sequence. First they stop if ClienteBloqueado is set. Then they
' show the wait indicator and create the target form, and build the company's UniNfeConfig.xml
' path from pastaUninfedaEmpresaSelecionada, CGC and complementoPastaUninfe. They load the
' config's "Empresa" table into a field shared by the target form type and copy the session state
' (config table, application path, permissions, user, company data, connection string) onto the
' new instance. Finally they show the form, close the indicator and reset the submenu panels. The
' background worker's DoWork and RunWorkerCompleted handlers share the taRodandoLibera flag to
' decide whether the companion process is launched.
Imports System.IO
Imports Ionic.Zip
Imports Key.LOG
Imports Loguin.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.Funcoes
Imports Solar.Fiscal
Imports NFe.Classes
Imports System.Threading
Imports Key.BLL
Imports Key.Entidades
Imports Key.EmpresaBLL
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Data

Partial Public Class frmMenu
    Inherits System.Windows.Forms.Form

#Region "Private"

#End Region


    ''' <summary>
    ''' Lets the user pick one NF-e XML file and opens the product import form in products-only
    ''' mode, preloaded with the parsed note and its authorization protocol. The import form opens
    ''' only if the company's UniNfe folder and its UniNfeConfig.xml both exist.
    ''' </summary>
    Private Sub btnImportarXML_Click(sender As Object, e As EventArgs) Handles btnImportarXML.Click

        ' This is the same gate used by every form launcher here. A blocked client sees only the
        ' permission dialog, and even the submenu reset at the end is skipped.
        If ClienteBloqueado = True Then

            frmModalGlobal = New Solar.Core.MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

            Exit Sub
        End If

        ' The form is created before the dialog so the Else branches can still clear its table.
        ' When the dialog is cancelled or the config is missing, the instance is never shown.
        Dim frmProdutosImportadosNFe As New ImportarNFe.BLL.frmProdutosImportadosNFe

        Dim apenasIMportarProdutos As New OpenFileDialog
        Dim pasta As String = Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly.Location.Trim.ToUpper)

        apenasIMportarProdutos.Title = "Selecione um XML."
        ' Row 0 must exist: an empty table throws here, before the dialog opens. The dialog starts
        ' in the company's download folder for received notes.
        Dim pathDownloadXML As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaDownloadNFeDest").ToString
        apenasIMportarProdutos.InitialDirectory = pathDownloadXML
        apenasIMportarProdutos.Filter = "Arquivos XML (XML) (*.xml)|*.xml"
        apenasIMportarProdutos.FilterIndex = 2
        apenasIMportarProdutos.RestoreDirectory = True


        ' Cancel skips straight to the submenu reset, with no file read.
        If apenasIMportarProdutos.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then


            ' complementoPastaUninfe is only ever assigned here, never cleared in this file, so
            ' once service code "02" is seen the "\nfse" suffix stays in every later path that
            ' uses it. Example: folder C:\UNINFE, CGC 123 and the suffix give
            ' C:\UNINFE\123\nfse\UniNfeConfig.xml.
            If serviconouninfe = "02" Then
                complementoPastaUninfe = "\nfse"
            End If

            'cria o arquivo de UniNfeConfig
            Dim uninfeConfig As String = pastaUninfedaEmpresaSelecionada & "\" & CGC & complementoPastaUninfe & "\UniNfeConfig.xml"
            Dim executavelUninfe As String = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

            ' The UniNfe folder and its config file must both exist for the import form to open.
            ' If either is missing, only the table field is cleared.
            If VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) Then 'tem pasta uninfe?
                If File.Exists(uninfeConfig) Then
                    Dim ds As New DataSet
                    Dim dt As New DataTable

                    ' ReadXml infers tables from the element names, so ds.Tables("Empresa")
                    ' returns Nothing if the file has no Empresa element.
                    ds.ReadXml(uninfeConfig)

                    Dim dtUninfe As DataTable = ds.Tables("Empresa")

                    Dim _NFe As New Global.NFe.Classes.NFe
                    Dim infProt As New Protocolo.infProt
                    ' Cuts the infProt fragment out of the chosen file as a string, so it can be
                    ' deserialized on its own into the protocol class.
                    Dim xmlProtocolo As String = ExtrairParteXML("infProt", apenasIMportarProdutos.FileName, "", True)
                    Try
                        ' The NF-e namespace declaration is removed before deserializing so the
                        ' fragment's elements are read without a namespace. A note without a
                        ' protocol, or any parse failure, leaves infProt as Nothing, and the
                        ' import form then receives Nothing.
                        infProt = FuncoesXml.XmlStringParaClasse(Of Protocolo.infProt)(xmlProtocolo.Replace("xmlns=""http://www.portalfiscal.inf.br/nfe""", ""))
                    Catch ex As Exception
                        infProt = Nothing
                    End Try

                    ' Parses the whole note from the same file. The returned object replaces the
                    ' empty instance created above.
                    _NFe = CarregarNFDeXML(_NFe, apenasIMportarProdutos.FileName)
                    'validaçoes do xml , a pasta uninfe foi encontrada , arquivo uniinfeconfig foi gerado e executavel uninfe foi achado
                    'chamar o form de importar NFe e passar os parametros
                    frmProdutosImportadosNFe.dtConfigGeral = Me.dtConfigGeral
                    ' Every value is copied before Show, so it is already set when the form's Load
                    ' event runs. caminhoPadraoDownload receives the full path of the chosen file,
                    ' not a folder.
                    frmProdutosImportadosNFe.dt_uninfeEmpresaSelecionada = Me.dt_uninfeEmpresaSelecionada
                    frmProdutosImportadosNFe._pathApp = Me._pathApp
                    frmProdutosImportadosNFe.permissaoUsuario = Me.permissaoUsuario
                    frmProdutosImportadosNFe.DadosEmpresaLogada = Me.DadosEmpresaLogada
                    frmProdutosImportadosNFe.LinhaConexao = Me.LinhaConexao
                    frmProdutosImportadosNFe.caminhoPadraoDownload = apenasIMportarProdutos.FileName
                    frmProdutosImportadosNFe.usuario = usuario
                    frmProdutosImportadosNFe._NFe = _NFe
                    frmProdutosImportadosNFe.infProt = infProt
                    ' apenasProdutos = True puts the import form in products-only mode. The form
                    ' opens minimized but listed in the taskbar, and Show is non-modal, so this
                    ' handler returns at once.
                    frmProdutosImportadosNFe.apenasProdutos = True
                    frmProdutosImportadosNFe.ShowInTaskbar = True
                    frmProdutosImportadosNFe.WindowState = FormWindowState.Minimized
                    frmProdutosImportadosNFe.Show()
                Else
                    ' A missing config file leaves the unshown form's table as Nothing.
                    frmProdutosImportadosNFe.dt_uninfeEmpresaSelecionada = Nothing
                End If
            Else
                frmProdutosImportadosNFe.dt_uninfeEmpresaSelecionada = Nothing
            End If


        End If

        ' Reached after a cancel and after both config outcomes; only the blocked-client exit
        ' skips it.
        controlaPanelsSubMenu(Nothing)

    End Sub

    ''' <summary>
    ''' Opens the cash-flow form through the shared launcher sequence. Button25 forwards here as
    ''' well.
    ''' </summary>
    Private Sub Button3_Click_1(sender As Object, e As EventArgs) Handles Button3.Click

        If ClienteBloqueado = True Then

            frmModalGlobal = New Solar.Core.MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

            Exit Sub
        End If
        ' The wait indicator stays up while the target form is built and configured, and is closed
        ' only after Show.
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim frmFatu As New View.Financeiro.frmFluxoFinanceiro

        ' Same one-way suffix rule as in the XML import; the suffix then persists for later paths.
        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If

        'cria o arquivo de UniNfeConfig
        Dim uninfeConfig As String = pastaUninfedaEmpresaSelecionada & "\" & CGC & complementoPastaUninfe & "\UniNfeConfig.xml"
        Dim executavelUninfe As String = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

        ' With no UniNfe folder, or no config file inside it, the form still opens, but its shared
        ' table is Nothing and executavelUninfe is left unset.
        If VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) Then 'tem pasta uninfe?
            If File.Exists(uninfeConfig) Then
                Dim ds As New DataSet
                Dim dt As New DataTable

                ds.ReadXml(uninfeConfig)

                Dim dtUninfe As DataTable = ds.Tables("Empresa")
                frmFatu.executavelUninfe = executavelUninfe
                ' dt_uninfeEmpresaSelecionada is set through the type name, so every
                ' frmFluxoFinanceiro instance shares it, while executavelUninfe belongs to this
                ' instance only. Opening another window replaces the table the earlier ones see.
                View.Financeiro.frmFluxoFinanceiro.dt_uninfeEmpresaSelecionada = New DataTable
                View.Financeiro.frmFluxoFinanceiro.dt_uninfeEmpresaSelecionada = dtUninfe

            Else
                View.Financeiro.frmFluxoFinanceiro.dt_uninfeEmpresaSelecionada = Nothing
            End If
        Else
            View.Financeiro.frmFluxoFinanceiro.dt_uninfeEmpresaSelecionada = Nothing
        End If
        ' These are the session values that all launchers in this file hand over; a new target
        ' form needs the same set.
        frmFatu.dtConfigGeral = Me.dtConfigGeral
        frmFatu._pathApp = Me._pathApp
        frmFatu.permissaoUsuario = Me.permissaoUsuario
        frmFatu.usuario = usuario
        frmFatu.DadosEmpresaLogada = Me.DadosEmpresaLogada
        frmFatu.LinhaConexao = Me.LinhaConexao
        frmFatu.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada

        frmFatu.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        frmFatu.Show()
        Wait.BLL.Wait.Close()
        controlaPanelsSubMenu(Nothing)

    End Sub

    ''' <summary>
    ''' Each picture-box handler passes one fixed web address to Process.Start and does nothing
    ''' else.
    ''' </summary>
    Private Sub PictureBox11_Click(sender As Object, e As EventArgs) Handles PictureBox11.Click

        Process.Start(New ProcessStartInfo("https://www.google.com.br/maps/search/Empresa+Exemplo"))

    End Sub

    Private Sub PictureBox9_Click(sender As Object, e As EventArgs) Handles PictureBox9.Click


        ' Fixed address, same single Process.Start call as the other picture-box handlers.
        Process.Start(New ProcessStartInfo("https://www.facebook.com/empresaexemplo/"))

    End Sub

    Private Sub PictureBox10_Click(sender As Object, e As EventArgs) Handles PictureBox10.Click

        ' Fixed address, same single Process.Start call as the other picture-box handlers.
        Process.Start(New ProcessStartInfo("https://www.instagram.com/empresaexemplo/"))

    End Sub

    Private Sub PictureBox12_Click(sender As Object, e As EventArgs) Handles PictureBox12.Click

        ' Fixed address, same single Process.Start call as the other picture-box handlers.
        Process.Start(New ProcessStartInfo("https://www.google.com.br/search?q=empresa+exemplo"))

    End Sub

    Private Sub PictureBox13_Click(sender As Object, e As EventArgs) Handles PictureBox13.Click

        ' Fixed address, same single Process.Start call as the other picture-box handlers.
        Process.Start(New ProcessStartInfo("https://www.youtube.com/playlist?list=PLACEHOLDER_PLAYLIST_ID"))

    End Sub

    ''' <summary>
    ''' Opens the parameters form for the paid-accounts report through the shared launcher sequence.
    ''' </summary>
    Private Sub btnRContasPagas_Click(sender As Object, e As EventArgs) Handles btnRContasPagas.Click
        If ClienteBloqueado = True Then

            frmModalGlobal = New Solar.Core.MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

            Exit Sub
        End If
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim frmParamRelCPagas As New RPT.Financeiro.Pagas_1.frmParametros

        ' Same one-way "\nfse" suffix rule as in the other launchers.
        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If

        'cria o arquivo de UniNfeConfig
        Dim uninfeConfig As String = pastaUninfedaEmpresaSelecionada & "\" & CGC & complementoPastaUninfe & "\UniNfeConfig.xml"
        Dim executavelUninfe As String = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

        If VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) Then 'tem pasta uninfe?
            If File.Exists(uninfeConfig) Then
                Dim ds As New DataSet
                Dim dt As New DataTable

                ds.ReadXml(uninfeConfig)

                Dim dtUninfe As DataTable = ds.Tables("Empresa")
                frmParamRelCPagas.executavelUninfe = executavelUninfe
                ' As with the other launchers, this is a field shared by every instance of the
                ' form type, while executavelUninfe is per instance.
                RPT.Financeiro.Pagas_1.frmParametros.dt_uninfeEmpresaSelecionada = New DataTable

                RPT.Financeiro.Pagas_1.frmParametros.dt_uninfeEmpresaSelecionada = dtUninfe

            Else
                RPT.Financeiro.Pagas_1.frmParametros.dt_uninfeEmpresaSelecionada = Nothing
            End If
        Else
            RPT.Financeiro.Pagas_1.frmParametros.dt_uninfeEmpresaSelecionada = Nothing
        End If

        ' Among the launchers in this file, only this one sets parametrosPelaTela, and it always
        ' sets it to True.
        frmParamRelCPagas.parametrosPelaTela = True
        frmParamRelCPagas.dtConfigGeral = Me.dtConfigGeral
        frmParamRelCPagas._pathApp = Me._pathApp
        frmParamRelCPagas.permissaoUsuario = Me.permissaoUsuario
        frmParamRelCPagas.usuario = usuario
        frmParamRelCPagas.DadosEmpresaLogada = Me.DadosEmpresaLogada
        frmParamRelCPagas.LinhaConexao = Me.LinhaConexao
        frmParamRelCPagas.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada

        frmParamRelCPagas.Show()
        Wait.BLL.Wait.Close()
        controlaPanelsSubMenu(Nothing)
    End Sub

    ''' <summary>
    ''' Opens the bank register form. Unlike most launchers, its config path leaves out
    ''' complementoPastaUninfe, so it always reads CGC\UniNfeConfig.xml, even under service code
    ''' "02".
    ''' </summary>
    Private Sub btnBancos_Click(sender As Object, e As EventArgs) Handles btnBancos.Click

        If ClienteBloqueado = True Then

            frmModalGlobal = New Solar.Core.MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

            Exit Sub
        End If
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim frmBancos As New View.Cadastros.frmCadBancos

        Dim uninfeConfig As String = pastaUninfedaEmpresaSelecionada & "\" & CGC & "\UniNfeConfig.xml"
        Dim executavelUninfe As String = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

        ' As in the other launchers, a missing folder or file still opens the form, with its
        ' shared table set to Nothing.
        If VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) Then 'tem pasta uninfe?
            If File.Exists(uninfeConfig) Then
                Dim ds As New DataSet
                Dim dt As New DataTable

                ds.ReadXml(uninfeConfig)

                Dim dtUninfe As DataTable = ds.Tables("Empresa")
                frmBancos.executavelUninfe = executavelUninfe
                View.Cadastros.frmCadBancos.dt_uninfeEmpresaSelecionada = New DataTable

                View.Cadastros.frmCadBancos.dt_uninfeEmpresaSelecionada = dtUninfe

            Else
                View.Cadastros.frmCadBancos.dt_uninfeEmpresaSelecionada = Nothing
            End If
        Else
            View.Cadastros.frmCadBancos.dt_uninfeEmpresaSelecionada = Nothing
        End If
        frmBancos.dtConfigGeral = Me.dtConfigGeral
        frmBancos._pathApp = Me._pathApp
        frmBancos.permissaoUsuario = Me.permissaoUsuario
        frmBancos.usuario = usuario
        frmBancos.DadosEmpresaLogada = Me.DadosEmpresaLogada
        frmBancos.LinhaConexao = Me.LinhaConexao
        frmBancos.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada

        frmBancos.Show()
        Wait.BLL.Wait.Close()
        controlaPanelsSubMenu(Nothing)
    End Sub

    ''' <summary>
    ''' Opens the third-party cheques form. Like btnBancos, it builds the config path without the
    ''' "\nfse" suffix.
    ''' </summary>
    Private Sub btnCadCheques_Click(sender As Object, e As EventArgs) Handles btnCadCheques.Click

        If ClienteBloqueado = True Then

            frmModalGlobal = New Solar.Core.MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

            Exit Sub
        End If
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim frmCadCheques As New View.Cadastros.frmChequesdeTerceiros

        Dim uninfeConfig As String = pastaUninfedaEmpresaSelecionada & "\" & CGC & "\UniNfeConfig.xml"
        Dim executavelUninfe As String = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

        If VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) Then 'tem pasta uninfe?
            If File.Exists(uninfeConfig) Then
                Dim ds As New DataSet
                Dim dt As New DataTable

                ds.ReadXml(uninfeConfig)

                Dim dtUninfe As DataTable = ds.Tables("Empresa")
                frmCadCheques.executavelUninfe = executavelUninfe
                ' This is the shared field of frmChequesdeTerceiros, so the last launch decides
                ' the table every open instance sees.
                View.Cadastros.frmChequesdeTerceiros.dt_uninfeEmpresaSelecionada = New DataTable

                View.Cadastros.frmChequesdeTerceiros.dt_uninfeEmpresaSelecionada = dtUninfe

            Else
                View.Cadastros.frmChequesdeTerceiros.dt_uninfeEmpresaSelecionada = Nothing
            End If
        Else
            View.Cadastros.frmChequesdeTerceiros.dt_uninfeEmpresaSelecionada = Nothing
        End If
        frmCadCheques.dtConfigGeral = Me.dtConfigGeral
        frmCadCheques._pathApp = Me._pathApp
        frmCadCheques.permissaoUsuario = Me.permissaoUsuario
        frmCadCheques.usuario = usuario
        frmCadCheques.DadosEmpresaLogada = Me.DadosEmpresaLogada
        frmCadCheques.LinhaConexao = Me.LinhaConexao
        frmCadCheques.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada

        frmCadCheques.Show()
        Wait.BLL.Wait.Close()
        controlaPanelsSubMenu(Nothing)
    End Sub

    ''' <summary>
    ''' Reads a result file left beside the executable and either hides the weather browser or
    ''' points it at the file's content.
    ''' </summary>
    Private Sub Timer6_Tick(sender As Object, e As EventArgs) Handles Timer6.Tick

        ' The timer is disabled first, so each enable produces a single tick. Any later check has
        ' to come from code that re-enables Timer6.
        Timer6.Enabled = False
        Dim arquivoretornotempo As String = ""
        Try

            ' The upper-cased folder still resolves, because Windows paths are case-insensitive.
            arquivoretornotempo = Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly.Location.Trim.ToUpper) & "\previsaotempoRet.txt"

            If File.Exists(arquivoretornotempo) Then
                Dim htmlpavisaotempp As String = System.IO.File.ReadAllText(arquivoretornotempo)
                ' Line breaks are removed so a result written with a trailing newline still
                ' matches the sentinel. Example: "INTERNETOK\r\n" becomes "INTERNETOK".
                Dim redHtmlPavisaotempp As String = htmlpavisaotempp.Replace(vbCr, "").Replace(vbLf, "").Replace(vbCrLf, "")
                ' The sentinel hides the panel and blanks the browser. Any other content, once
                ' trimmed, is treated as the address to navigate to.
                If redHtmlPavisaotempp.Trim = "INTERNETOK" Then
                    PrevisaoDoTempo1.Visible = False
                    PrevisaoDoTempo1.Navigate("")

                Else
                    PrevisaoDoTempo1.Navigate(redHtmlPavisaotempp.Trim)
                End If
            Else
                ' No result file at all is treated the same as the sentinel: the panel is hidden.
                PrevisaoDoTempo1.Visible = False
                PrevisaoDoTempo1.Navigate("")

            End If
            ' The file is deleted so the next tick cannot reuse an old result. The Finally block
            ' deletes it again if an exception skipped this line.
            System.IO.File.Delete(arquivoretornotempo)
        Catch ex As Exception
            ' Any failure while reading the file or navigating hides the panel instead of
            ' surfacing an error.
            PrevisaoDoTempo1.Navigate("")
            PrevisaoDoTempo1.Visible = False
        Finally
            If File.Exists(arquivoretornotempo) Then
                System.IO.File.Delete(arquivoretornotempo)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Opens the paid-accounts form through the shared launcher sequence, including the "\nfse"
    ''' suffix rule.
    ''' </summary>
    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click

        If ClienteBloqueado = True Then

            frmModalGlobal = New Solar.Core.MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

            Exit Sub
        End If
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim frmCartaG As New View.Financeiro.frmContasPagas

        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If

        'cria o arquivo de UniNfeConfig
        Dim uninfeConfig As String = pastaUninfedaEmpresaSelecionada & "\" & CGC & complementoPastaUninfe & "\UniNfeConfig.xml"
        Dim executavelUninfe As String = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

        If VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) Then 'tem pasta uninfe?
            If File.Exists(uninfeConfig) Then
                Dim ds As New DataSet
                Dim dt As New DataTable

                ds.ReadXml(uninfeConfig)

                Dim dtUninfe As DataTable = ds.Tables("Empresa")
                frmCartaG.executavelUninfe = executavelUninfe
                ' This is the shared field of frmContasPagas, so it is seen by all its instances.
                View.Financeiro.frmContasPagas.dt_uninfeEmpresaSelecionada = New DataTable

                View.Financeiro.frmContasPagas.dt_uninfeEmpresaSelecionada = dtUninfe

            Else
                View.Financeiro.frmContasPagas.dt_uninfeEmpresaSelecionada = Nothing
            End If
        Else
            View.Financeiro.frmContasPagas.dt_uninfeEmpresaSelecionada = Nothing
        End If
        frmCartaG.dtConfigGeral = Me.dtConfigGeral
        frmCartaG._pathApp = Me._pathApp
        frmCartaG.permissaoUsuario = Me.permissaoUsuario
        frmCartaG.usuario = usuario
        frmCartaG.DadosEmpresaLogada = Me.DadosEmpresaLogada
        frmCartaG.LinhaConexao = Me.LinhaConexao
        frmCartaG.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada

        frmCartaG.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        frmCartaG.Show()
        Wait.BLL.Wait.Close()
        controlaPanelsSubMenu(Nothing)

    End Sub

    ''' <summary>
    ''' Opens the purchase entry form through the shared launcher sequence.
    ''' </summary>
    Private Sub btnEntradaNF_Click(sender As Object, e As EventArgs) Handles btnEntradaNF.Click

        If ClienteBloqueado = True Then

            frmModalGlobal = New Solar.Core.MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

            Exit Sub
        End If
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim frmEntrada As New View.Compras.frmEntradas

        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If

        'cria o arquivo de UniNfeConfig
        Dim uninfeConfig As String = pastaUninfedaEmpresaSelecionada & "\" & CGC & complementoPastaUninfe & "\UniNfeConfig.xml"
        Dim executavelUninfe As String = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

        If VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) Then 'tem pasta uninfe?
            If File.Exists(uninfeConfig) Then
                Dim ds As New DataSet
                Dim dt As New DataTable

                ds.ReadXml(uninfeConfig)

                Dim dtUninfe As DataTable = ds.Tables("Empresa")
                frmEntrada.executavelUninfe = executavelUninfe
                ' This is the shared field of frmEntradas, so it is seen by all its instances.
                View.Compras.frmEntradas.dt_uninfeEmpresaSelecionada = New DataTable

                View.Compras.frmEntradas.dt_uninfeEmpresaSelecionada = dtUninfe

            Else
                View.Compras.frmEntradas.dt_uninfeEmpresaSelecionada = Nothing
            End If
        Else
            View.Compras.frmEntradas.dt_uninfeEmpresaSelecionada = Nothing
        End If
        frmEntrada.dtConfigGeral = Me.dtConfigGeral
        frmEntrada._pathApp = Me._pathApp
        frmEntrada.permissaoUsuario = Me.permissaoUsuario
        frmEntrada.usuario = usuario
        frmEntrada.DadosEmpresaLogada = Me.DadosEmpresaLogada
        frmEntrada.LinhaConexao = Me.LinhaConexao
        frmEntrada.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada

        frmEntrada.Show()
        Wait.BLL.Wait.Close()

        controlaPanelsSubMenu(Nothing)

    End Sub

    ''' <summary>
    ''' Saves the automatic-update choice to the configuration, reloads the config table, and writes
    ''' a log entry.
    ''' </summary>
    Private Sub chkAtualizar_Click(sender As Object, e As EventArgs) Handles chkAtualizar.Click

        ' In a CheckBox Click handler, Checked already holds the new state, so False means the
        ' user has just unchecked it and must confirm first.
        If chkAtualizar.Checked = False Then

            frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Se marcado o Sistema irá baixar e instalar atualizações do Solar Automaticamente." & Chr(13) & Chr(10) & "Se desmarcado, você não irá receber atualizações." & Chr(13) & Chr(10) & "Lembrando que: Muitas atualizações são necessárias para o bom funcionamento do sistema," & Chr(13) & Chr(10) & "e por este motivo optar por não receber, tira de você o direito de questionar eventuais falhas no sistema que poderiam ser resolvidas por meio do pacote de atualizações, logo..." & Chr(13) & Chr(10) & "A ESCOLHA É SUA !!!", 5, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

            ' Only No aborts; any other dialog result goes on and saves the unchecked state.
            Select Case frmModalGlobal.DialogResult
                Case Windows.Forms.DialogResult.No
                    Me.Select()
                    Exit Sub
            End Select

        End If

        Try

            ' With no Key_Usuario the handler returns before writing anything. This also keeps the
            ' Catch block, which reads usuario.CUsuario, from running without a user.
            If (usuario Is Nothing) OrElse Not (TypeOf usuario Is Key_Usuario) Then
                Exit Sub
            End If

            Dim AlteKeySysBo As New AlterarValorKey_SysBo
            Dim ret As Boolean = False

            If chkAtualizar.Checked = True Then
                ' Writes "1" when checked and "0" when unchecked to configuration key 619.
                ret = AlteKeySysBo.AlterarValorKey_Sys("1", 619)
            Else
                ret = AlteKeySysBo.AlterarValorKey_Sys("0", 619)
            End If


            ' A False result is turned into an exception so it follows the same log-and-show path
            ' as any other failure.
            If Not ret Then
                Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
            End If

            Dim ValorChaveConfigBo As New ObterValorChaveConfigBo

            dtConfigGeral = New DataTable
            ' The whole config table is reloaded so dtConfigGeral, which every form opened here
            ' receives, carries the new value.
            dtConfigGeral = ValorChaveConfigBo.ObterDadosChave("", "")

            ValorChaveConfigBo = Nothing
            AlteKeySysBo = Nothing
            GC.Collect()

            _log = New KeyLog

            ' This becomes the third argument to the log call: user code, user name and today's
            ' date passed through PreparaStringNFe.
            Dim patchLiberaCliente As String = usuario.CUsuario & " - " & usuario.NUsuario & " - " & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)

            If chkAtualizar.Checked = True Then
                ' The entry is pipe-separated: the action text, the program user, the Windows
                ' user, and the date and time.
                msgLog = "Alterou VAI RECEBER ATUALIZAÇÕES AUTOMÁTICAS |" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, patchLiberaCliente)
            Else
                msgLog = "Alterou NÃO VAI RECEBER ATUALIZAÇÕES AUTOMÁTICAS |" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, patchLiberaCliente)
            End If

            _log = Nothing
            GC.Collect()

        Catch ex As Exception
            ' Failures are logged with the message and stack trace under a fixed name, then shown
            ' to the user.
            _log = New KeyLog
            Dim patchLiberaCliente As String = "Erros View.Solar.Menu"
            msgLog = "Erro não conseguiu manipular chave de atualizações." & Chr(13) & Chr(10) & ex.Message & Chr(13) & Chr(10) & ex.StackTrace & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, patchLiberaCliente)
            _log = Nothing
            GC.Collect()

            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro inesperado", ex.Message, 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        End Try

    End Sub

    ''' <summary>
    ''' Runs on the worker thread. The flag is reset first so a previous run's result cannot carry
    ''' over into RunWorkerCompleted.
    ''' </summary>
    Private Sub BackSaberUsuario_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackSaberUsuario.DoWork
        taRodandoLibera = False

        ' Stops at the first process that belongs to the current Windows user and whose name
        ' contains "view.libera" in any letter case.
        For Each _Process As Process In Process.GetProcesses()
            Dim Nome As String = _Process.ProcessName.ToLower

            ' An exception while checking one process, such as a failed owner lookup, skips only
            ' that process.
            Try
                If SaberUsuário(_Process.Id).ToLower = Environment.UserName.ToLower AndAlso Nome.ToString.ToLower.Contains("view.libera") Then
                    taRodandoLibera = True
                    Exit For

                ElseIf SaberUsuário(_Process.Id).ToUpper = Environment.UserName.ToUpper AndAlso Nome.ToString.ToUpper.Contains("VIEW.LIBERA") Then
                    taRodandoLibera = True
                    Exit For
                End If

            Catch ex As Exception
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Runs after DoWork finishes and launches the companion program only if no matching process
    ''' was found.
    ''' </summary>
    Private Sub BackSaberUsuario_RunWorkerCompleted(sender As System.Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackSaberUsuario.RunWorkerCompleted
        Try
            'Roda o libera se o aplicativo não estiver aberto
            If taRodandoLibera = False Then
                ' The arguments are the connection string with the literal Jet provider prefix
                ' removed, then CGC, then the user code. Example:
                ' "PROVIDER=MICROSOFT.JET.OLEDB.4.0;DATA SOURCE=C:\DADOS\BASE.MDB" passes
                ' C:\DADOS\BASE.MDB. The Replace is case-sensitive, and Shell starts the program
                ' minimized without focus and without waiting.
                Shell(Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly.Location.Trim.ToUpper) & "\View.Libera.exe " & LinhaConexao.Replace("PROVIDER=MICROSOFT.JET.OLEDB.4.0;DATA SOURCE=", "") & " " & CGC & " " & usuario.CUsuario & "", AppWinStyle.MinimizedNoFocus, False, -1)

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens the sales quotation form through the shared launcher sequence. Button19 forwards here
    ''' as well.
    ''' </summary>
    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click

        If ClienteBloqueado = True Then

            frmModalGlobal = New Solar.Core.MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

            Exit Sub
        End If
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim frmOrcamentoVendas As New View.NaoFiscal.frmOrcamentoDeVendas

        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If

        'cria o arquivo de UniNfeConfig
        Dim uninfeConfig As String = pastaUninfedaEmpresaSelecionada & "\" & CGC & complementoPastaUninfe & "\UniNfeConfig.xml"
        Dim executavelUninfe As String = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

        If VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) Then 'tem pasta uninfe?
            If File.Exists(uninfeConfig) Then
                Dim ds As New DataSet
                Dim dt As New DataTable

                ds.ReadXml(uninfeConfig)

                Dim dtUninfe As DataTable = ds.Tables("Empresa")
                frmOrcamentoVendas.executavelUninfe = executavelUninfe
                ' This is the shared field of frmOrcamentoDeVendas, so it is seen by all its
                ' instances.
                View.NaoFiscal.frmOrcamentoDeVendas.dt_uninfeEmpresaSelecionada = New DataTable
                View.NaoFiscal.frmOrcamentoDeVendas.dt_uninfeEmpresaSelecionada = dtUninfe
            Else
                View.NaoFiscal.frmOrcamentoDeVendas.dt_uninfeEmpresaSelecionada = Nothing
            End If
        Else
            View.NaoFiscal.frmOrcamentoDeVendas.dt_uninfeEmpresaSelecionada = Nothing
        End If
        frmOrcamentoVendas.dtConfigGeral = Me.dtConfigGeral
        frmOrcamentoVendas._pathApp = Me._pathApp
        frmOrcamentoVendas.permissaoUsuario = Me.permissaoUsuario
        frmOrcamentoVendas.usuario = usuario
        frmOrcamentoVendas.DadosEmpresaLogada = Me.DadosEmpresaLogada
        frmOrcamentoVendas.LinhaConexao = Me.LinhaConexao
        frmOrcamentoVendas.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada

        frmOrcamentoVendas.Show()
        Wait.BLL.Wait.Close()
        controlaPanelsSubMenu(Nothing)
    End Sub

    ''' <summary>
    ''' This and the following buttons are aliases that call another handler with sender and e set
    ''' to Nothing, so the target handlers must not read either argument.
    ''' </summary>
    Private Sub Button25_Click(sender As Object, e As EventArgs) Handles Button25.Click

        Button3_Click_1(Nothing, Nothing)
    End Sub

    Private Sub Button21_Click(sender As Object, e As EventArgs) Handles Button21.Click

        Button2_Click(Nothing, Nothing)
    End Sub

    Private Sub Button24_Click(sender As Object, e As EventArgs) Handles Button24.Click

        btnCte_Click(Nothing, Nothing)
    End Sub

    Private Sub Button22_Click(sender As Object, e As EventArgs) Handles Button22.Click

        btnPDV2_Click(Nothing, Nothing)
    End Sub

    Private Sub Button23_Click(sender As Object, e As EventArgs) Handles Button23.Click

        btnPDV3_Click(Nothing, Nothing)
    End Sub

    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button20.Click

        btnPedidoDeVendas_Click(Nothing, Nothing)
    End Sub

    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles Button19.Click

        Button18_Click(Nothing, Nothing)
    End Sub

    Private Sub Button27_Click(sender As Object, e As EventArgs) Handles Button27.Click

        btnApagar_Click(Nothing, Nothing)
    End Sub

    Private Sub Button26_Click(sender As Object, e As EventArgs) Handles Button26.Click

        btnAreceber_Click(Nothing, Nothing)
    End Sub

    Private Sub Button28_Click(sender As Object, e As EventArgs) Handles Button28.Click

        Button5_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Hands the fixed executable name to executacomando.
    ''' </summary>
    Private Sub PictureBox14_Click(sender As Object, e As EventArgs) Handles PictureBox14.Click

        executacomando("ANYDESK.EXE")
    End Sub

End Class
