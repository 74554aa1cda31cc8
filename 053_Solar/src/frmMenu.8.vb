' Opens the menu's child screens and starts the external updater. Each button handler follows the
' same order: refuse with a modal message when ClienteBloqueado is True, show the wait screen,
' create the target form, read the UniNFe configuration of the selected company, copy the session
' state onto the form, show it, close the wait screen and reset the submenus. The UniNFe company
' table is assigned through the target form's type rather than through the instance f. The path
' suffix complementoPastaUninfe and the uninfeJaAberto flag are menu fields that persist across
' clicks, so one handler's result carries into later ones. The updater launch runs separately,
' when the BkVerSeAtualizadorTaAtivo worker completes.
Imports System.IO
Imports System.Data.SqlClient
Imports LC.Funcoes.Modulos
Imports System.Net
Imports Financeiro.BLL
Imports Extencoes_Solar.Solar.Extencao.Funcoes
Imports System.Data.OleDb
Imports System.Security
Imports System.Xml
Imports Loguin.Entidades
Imports System.Management
Imports Solar.Core

Partial Public Class frmMenu
    Inherits System.Windows.Forms.Form

#Region "Downlaod e Ultização do Sistema"

    ''' <summary>
    ''' Acts on atualizadorRodando and chkAtualizar as they stand when the worker finishes; it does
    ''' nothing else with the worker's result or error.
    ''' </summary>
    Private Sub BkVerSeAtualizadorTaAtivo_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BkVerSeAtualizadorTaAtivo.RunWorkerCompleted

        ' When an updater is already detected as running, nothing further happens, so a second
        ' copy is not started from here.
        If Not atualizadorRodando Then


            ' The checkbox gates the launch: unchecked means no action even when no updater is
            ' running.
            If chkAtualizar.Checked Then

                '@ verificar pelo diretorio

                Dim caminhoAtualizador As String = IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location.Trim().ToUpper())

                ' The assembly path is trimmed and upper-cased before its directory is taken, so
                ' this Contains test is effectively case-insensitive. Example: running from
                ' C:\SOLAR.SISTEMAS\SOLAR.MENU skips the launch, while running from C:\App\Solar
                ' builds C:\APP\SOLAR\Atualizar\Atualizador.exe.
                If Not caminhoAtualizador.ToString.Contains("SOLAR.SISTEMAS\SOLAR.MENU") Then


                    ' The updater is looked for in an Atualizar subfolder beside the running
                    ' assembly; the upper-cased base path still resolves because Windows paths are
                    ' case-insensitive.
                    caminhoAtualizador += "\Atualizar\Atualizador.exe"
                    ' Style 6 is AppWinStyle.MinimizedNoFocus, so the updater starts minimized
                    ' without taking focus from the menu; Shell returns without waiting for it to
                    ' exit.
                    Shell(caminhoAtualizador, 6)


                End If


            End If

        End If

    End Sub

    ''' <summary>
    ''' Opens the fiscal XML download form. The handlers below repeat this same sequence with
    ''' another form type, and the comments on them note only where they differ.
    ''' </summary>
    Private Sub btnDownloadXML_Click(sender As Object, e As EventArgs) Handles btnDownloadXML.Click
        ' A blocked client gets the modal message and returns before the wait screen is shown, so
        ' on this path there is no wait screen to close.
        If ClienteBloqueado = True Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")

            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        ' Shown before the form is constructed, so the wait screen covers the constructor and the
        ' XML read below; it closes only after f.Show returns.
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim f As New Solar.Fiscal.frmDownloadFSist
        ' The suffix is written only when serviconouninfe is "02", and none of these handlers
        ' clears it. Once it is set, it also applies to every later click during the menu's
        ' lifetime.
        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If

        Dim EnderecoUniNfeXml As String = pastaUninfedaEmpresaSelecionada + "\" + CGC + complementoPastaUninfe + "\UniNfeConfig.xml"
        Dim ExecutavelUninfeComPath As String = pastaUninfedaEmpresaSelecionada + "\uninfe.exe"

        ' There are two gates, the folder check in funcoes and then the file's existence. Failing
        ' either one leaves the form's company table as Nothing, so the opened form must handle
        ' Nothing.
        If funcoes.VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) = True Then
            If File.Exists(EnderecoUniNfeXml) Then
                Dim ds As DataSet = New DataSet
                Dim dt As DataTable = New DataTable
                ' ReadXml infers a schema from the file and turns repeated elements into tables.
                ' If the file has no Empresa table, the indexer returns Nothing, and that Nothing
                ' is what the form receives.
                ds.ReadXml(EnderecoUniNfeXml)
                dt = ds.Tables("Empresa")

                ' The executable path is handed over only on this success path; otherwise
                ' executavelUninfe keeps whatever value the new form starts with.
                f.executavelUninfe = ExecutavelUninfeComPath
                ' Set through the form type, not through f. The New DataTable assigned here is
                ' replaced at once by the loaded table on the next line.
                Solar.Fiscal.frmDownloadFSist.dt_uninfeEmpresaSelecionada = New DataTable
                Solar.Fiscal.frmDownloadFSist.dt_uninfeEmpresaSelecionada = dt
            Else
                Solar.Fiscal.frmDownloadFSist.dt_uninfeEmpresaSelecionada = Nothing
            End If
        Else
            Solar.Fiscal.frmDownloadFSist.dt_uninfeEmpresaSelecionada = Nothing
        End If

        ' One-way latch: the menu's flag becomes True when FuncoesLocal reports UniNFe already
        ' open, and nothing here sets it back to False. A True seen once is therefore passed on to
        ' every later form that receives it.
        If FuncoesLocal.uninfeJaAberto = True Then
            uninfeJaAberto = True
        End If

        ' All session values are assigned before Show, so they are already in place when the
        ' form's Load code runs.
        f.uninfeJaAberto = uninfeJaAberto
        f.dtConfigGeral = dtConfigGeral
        f._pathApp = _pathApp
        f.permissaoUsuario = permissaoUsuario
        f.usuario = usuario
        f.DadosEmpresaLogada = DadosEmpresaLogada
        f.LinhaConexao = LinhaConexao
        f.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        f.Show()
        Wait.BLL.Wait.Close()
        ' Runs after the new form is visible, so the menu's submenu panels are reset by passing
        ' Nothing only once the form has opened.
        controlaPanelsSubMenu(Nothing)

    End Sub


    ''' <summary>
    ''' Opens the CTe form with the full sequence, including the UniNFe-open latch handed to f.
    ''' </summary>
    Private Sub btnCte_Click(sender As Object, e As EventArgs) Handles btnCte.Click
        If ClienteBloqueado = True Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")

            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim f As New View.CTe.frmCte
        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If

        ' Same path rule as above: the suffix may still be \nfse from an earlier click even when
        ' serviconouninfe is no longer "02".
        Dim EnderecoUniNfeXml As String = pastaUninfedaEmpresaSelecionada + "\" + CGC + complementoPastaUninfe + "\UniNfeConfig.xml"
        Dim ExecutavelUninfeComPath As String = pastaUninfedaEmpresaSelecionada + "\uninfe.exe"

        ' When the folder check or the file check fails, frmCte's type-level table is reset to
        ' Nothing, so a table loaded by an earlier click does not survive.
        If funcoes.VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) = True Then
            If File.Exists(EnderecoUniNfeXml) Then
                Dim ds As DataSet = New DataSet
                Dim dt As DataTable = New DataTable
                ds.ReadXml(EnderecoUniNfeXml)
                dt = ds.Tables("Empresa")

                f.executavelUninfe = ExecutavelUninfeComPath
                View.CTe.frmCte.dt_uninfeEmpresaSelecionada = New DataTable
                View.CTe.frmCte.dt_uninfeEmpresaSelecionada = dt
            Else
                View.CTe.frmCte.dt_uninfeEmpresaSelecionada = Nothing
            End If
        Else
            View.CTe.frmCte.dt_uninfeEmpresaSelecionada = Nothing
        End If

        ' The latch is read before f.uninfeJaAberto is assigned, so a True from FuncoesLocal
        ' reaches this form on the same click.
        If FuncoesLocal.uninfeJaAberto = True Then
            uninfeJaAberto = True
        End If

        f.uninfeJaAberto = uninfeJaAberto
        f.dtConfigGeral = dtConfigGeral
        f._pathApp = _pathApp
        f.permissaoUsuario = permissaoUsuario
        f.usuario = usuario
        f.DadosEmpresaLogada = DadosEmpresaLogada
        f.LinhaConexao = LinhaConexao
        f.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        f.Show()
        Wait.BLL.Wait.Close()
        controlaPanelsSubMenu(Nothing)

    End Sub
#End Region

    ''' <summary>
    ''' Opens the financial movement report parameters. It runs the same configuration read but
    ''' neither reads nor passes the UniNFe-open flag.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click

        If ClienteBloqueado = True Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")

            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        ' This form type gets its own type-level company table, independent of the tables loaded
        ' for the other forms.
        Dim f As New RPT.Financeiro.Movimento_1.frmParametro
        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If

        Dim EnderecoUniNfeXml As String = pastaUninfedaEmpresaSelecionada + "\" + CGC + complementoPastaUninfe + "\UniNfeConfig.xml"
        Dim ExecutavelUninfeComPath As String = pastaUninfedaEmpresaSelecionada + "\uninfe.exe"

        If funcoes.VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) = True Then
            If File.Exists(EnderecoUniNfeXml) Then
                Dim ds As DataSet = New DataSet
                Dim dt As DataTable = New DataTable
                ds.ReadXml(EnderecoUniNfeXml)
                dt = ds.Tables("Empresa")

                f.executavelUninfe = ExecutavelUninfeComPath
                RPT.Financeiro.Movimento_1.frmParametro.dt_uninfeEmpresaSelecionada = New DataTable
                RPT.Financeiro.Movimento_1.frmParametro.dt_uninfeEmpresaSelecionada = dt
            Else
                RPT.Financeiro.Movimento_1.frmParametro.dt_uninfeEmpresaSelecionada = Nothing
            End If
        Else
            RPT.Financeiro.Movimento_1.frmParametro.dt_uninfeEmpresaSelecionada = Nothing
        End If

        f.dtConfigGeral = dtConfigGeral
        f._pathApp = _pathApp
        f.permissaoUsuario = permissaoUsuario
        f.usuario = usuario
        f.DadosEmpresaLogada = DadosEmpresaLogada
        f.LinhaConexao = LinhaConexao
        f.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        f.Show()
        Wait.BLL.Wait.Close()
        controlaPanelsSubMenu(Nothing)
    End Sub

    ''' <summary>
    ''' Opens the Indice_Inad_1 report parameters; same sequence, without the UniNFe-open flag.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click

        If ClienteBloqueado = True Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")

            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        ' Each click builds a new parameter form, so repeated clicks open separate windows rather
        ' than reusing one.
        Dim f As New RPT.Financeiro.Indice_Inad_1.frmParametro
        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If

        Dim EnderecoUniNfeXml As String = pastaUninfedaEmpresaSelecionada + "\" + CGC + complementoPastaUninfe + "\UniNfeConfig.xml"
        Dim ExecutavelUninfeComPath As String = pastaUninfedaEmpresaSelecionada + "\uninfe.exe"

        If funcoes.VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) = True Then
            If File.Exists(EnderecoUniNfeXml) Then
                Dim ds As DataSet = New DataSet
                Dim dt As DataTable = New DataTable
                ds.ReadXml(EnderecoUniNfeXml)
                dt = ds.Tables("Empresa")

                f.executavelUninfe = ExecutavelUninfeComPath
                RPT.Financeiro.Indice_Inad_1.frmParametro.dt_uninfeEmpresaSelecionada = New DataTable
                RPT.Financeiro.Indice_Inad_1.frmParametro.dt_uninfeEmpresaSelecionada = dt
            Else
                RPT.Financeiro.Indice_Inad_1.frmParametro.dt_uninfeEmpresaSelecionada = Nothing
            End If
        Else
            RPT.Financeiro.Indice_Inad_1.frmParametro.dt_uninfeEmpresaSelecionada = Nothing
        End If

        f.dtConfigGeral = dtConfigGeral
        f._pathApp = _pathApp
        f.permissaoUsuario = permissaoUsuario
        f.usuario = usuario
        f.DadosEmpresaLogada = DadosEmpresaLogada
        f.LinhaConexao = LinhaConexao
        f.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        f.Show()
        Wait.BLL.Wait.Close()
        controlaPanelsSubMenu(Nothing)
    End Sub

    ''' <summary>
    ''' Opens the DRE_1 report parameters; same sequence, without the UniNFe-open flag.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click

        If ClienteBloqueado = True Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")

            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim f As New RPT.Financeiro.DRE_1.frmParametro
        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If

        Dim EnderecoUniNfeXml As String = pastaUninfedaEmpresaSelecionada + "\" + CGC + complementoPastaUninfe + "\UniNfeConfig.xml"
        Dim ExecutavelUninfeComPath As String = pastaUninfedaEmpresaSelecionada + "\uninfe.exe"

        ' A failed check resets DRE_1's table to Nothing on every click, so this report never sees
        ' a table from a previous company selection.
        If funcoes.VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) = True Then
            If File.Exists(EnderecoUniNfeXml) Then
                Dim ds As DataSet = New DataSet
                Dim dt As DataTable = New DataTable
                ds.ReadXml(EnderecoUniNfeXml)
                dt = ds.Tables("Empresa")

                f.executavelUninfe = ExecutavelUninfeComPath
                RPT.Financeiro.DRE_1.frmParametro.dt_uninfeEmpresaSelecionada = New DataTable
                RPT.Financeiro.DRE_1.frmParametro.dt_uninfeEmpresaSelecionada = dt
            Else
                RPT.Financeiro.DRE_1.frmParametro.dt_uninfeEmpresaSelecionada = Nothing
            End If
        Else
            RPT.Financeiro.DRE_1.frmParametro.dt_uninfeEmpresaSelecionada = Nothing
        End If

        f.dtConfigGeral = dtConfigGeral
        f._pathApp = _pathApp
        f.permissaoUsuario = permissaoUsuario
        f.usuario = usuario
        f.DadosEmpresaLogada = DadosEmpresaLogada
        f.LinhaConexao = LinhaConexao
        f.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        f.Show()
        Wait.BLL.Wait.Close()
        controlaPanelsSubMenu(Nothing)

    End Sub

    ''' <summary>
    ''' Opens the MDFe form. Like the CTe handler, it passes the UniNFe-open latch to f.
    ''' </summary>
    Private Sub btnMDfe_Click(sender As Object, e As EventArgs) Handles btnMDfe.Click

        If ClienteBloqueado = True Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")

            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")


        Dim f As New View.MDFe.frmMDFe
        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If

        Dim EnderecoUniNfeXml As String = pastaUninfedaEmpresaSelecionada + "\" + CGC + complementoPastaUninfe + "\UniNfeConfig.xml"
        Dim ExecutavelUninfeComPath As String = pastaUninfedaEmpresaSelecionada + "\uninfe.exe"

        If funcoes.VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) = True Then
            If File.Exists(EnderecoUniNfeXml) Then
                Dim ds As DataSet = New DataSet
                Dim dt As DataTable = New DataTable
                ds.ReadXml(EnderecoUniNfeXml)
                dt = ds.Tables("Empresa")

                f.executavelUninfe = ExecutavelUninfeComPath
                View.MDFe.frmMDFe.dt_uninfeEmpresaSelecionada = New DataTable
                View.MDFe.frmMDFe.dt_uninfeEmpresaSelecionada = dt
            Else
                View.MDFe.frmMDFe.dt_uninfeEmpresaSelecionada = Nothing
            End If
        Else
            View.MDFe.frmMDFe.dt_uninfeEmpresaSelecionada = Nothing
        End If

        ' The menu's flag is updated before being copied onto f, so the MDFe form sees a True
        ' reported by FuncoesLocal on this same click.
        If FuncoesLocal.uninfeJaAberto = True Then
            uninfeJaAberto = True
        End If

        f.uninfeJaAberto = uninfeJaAberto

        f.dtConfigGeral = dtConfigGeral
        f._pathApp = _pathApp
        f.permissaoUsuario = permissaoUsuario
        f.usuario = usuario
        f.DadosEmpresaLogada = DadosEmpresaLogada
        f.LinhaConexao = LinhaConexao
        f.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        f.Show()
        Wait.BLL.Wait.Close()
        controlaPanelsSubMenu(Nothing)


    End Sub

    Private Sub btnRelVendas_Click(sender As Object, e As EventArgs) Handles btnRelVendas.Click

    End Sub

    ''' <summary>
    ''' Opens the sales report parameters of RPT.Vendas.Generic; same sequence, without the
    ''' UniNFe-open flag.
    ''' </summary>
    Private Sub btnRelVendasML_Click(sender As Object, e As EventArgs) Handles btnRelVendasML.Click

        If ClienteBloqueado = True Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")

            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")


        ' frmParametro_ML receives executavelUninfe and its company table exactly as the financial
        ' report forms do.
        Dim f As New RPT.Vendas.Generic.frmParametro_ML
        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If

        Dim EnderecoUniNfeXml As String = pastaUninfedaEmpresaSelecionada + "\" + CGC + complementoPastaUninfe + "\UniNfeConfig.xml"
        Dim ExecutavelUninfeComPath As String = pastaUninfedaEmpresaSelecionada + "\uninfe.exe"

        If funcoes.VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) = True Then
            If File.Exists(EnderecoUniNfeXml) Then
                Dim ds As DataSet = New DataSet
                Dim dt As DataTable = New DataTable
                ds.ReadXml(EnderecoUniNfeXml)
                dt = ds.Tables("Empresa")

                f.executavelUninfe = ExecutavelUninfeComPath
                RPT.Vendas.Generic.frmParametro_ML.dt_uninfeEmpresaSelecionada = New DataTable
                RPT.Vendas.Generic.frmParametro_ML.dt_uninfeEmpresaSelecionada = dt
            Else
                RPT.Vendas.Generic.frmParametro_ML.dt_uninfeEmpresaSelecionada = Nothing
            End If
        Else
            RPT.Vendas.Generic.frmParametro_ML.dt_uninfeEmpresaSelecionada = Nothing
        End If

        f.dtConfigGeral = dtConfigGeral
        f._pathApp = _pathApp
        f.permissaoUsuario = permissaoUsuario
        f.usuario = usuario
        f.DadosEmpresaLogada = DadosEmpresaLogada
        f.LinhaConexao = LinhaConexao
        f.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        f.Show()
        Wait.BLL.Wait.Close()
        controlaPanelsSubMenu(Nothing)

    End Sub

    ''' <summary>
    ''' Calls the exit handler with Nothing for both sender and e, so btnSair_Click must not depend
    ''' on them, and then asks for an immediate garbage collection.
    ''' </summary>
    Private Sub NsControlButton1_Click_1(sender As Object, e As EventArgs)

        btnSair_Click(Nothing, Nothing)
        GC.Collect()

    End Sub

    ''' <summary>
    ''' Only minimizes the menu; open child forms are left as they are.
    ''' </summary>
    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        WindowState = FormWindowState.Minimized
    End Sub


    Private Sub btnConfiguracao_Click(sender As Object, e As EventArgs) Handles btnConfiguracao.Click


    End Sub

    ''' <summary>
    ''' The financial reports submenu opens on hover, without a click.
    ''' </summary>
    Private Sub btnRelFinanceiro_MouseHover(sender As Object, e As EventArgs) Handles btnRelFinanceiro.MouseHover
        controlaPanelsSubMenu_Relatorios(pnSubRelFinanceiro)
    End Sub


    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click
        ' Sets TLS 1.2 for the process's ServicePointManager connections. This affects later
        ' WebRequest-based calls in this process, not the browser opened next.
        System.Net.ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        ' On .NET Framework, Process.Start with a web address goes through the shell and opens it
        ' in the default browser.
        Process.Start("https://suporte.example/suporte-ticket")
    End Sub

    ''' <summary>
    ''' Opens View.Financeiro.meupinto. The sequence matches the others, and _converter is set to
    ''' False before the session values are copied.
    ''' </summary>
    Private Sub btnAreceber_Click(sender As Object, e As EventArgs) Handles btnAreceber.Click


        If ClienteBloqueado = True Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")

            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim f As New View.Financeiro.meupinto
        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If

        Dim EnderecoUniNfeXml As String = pastaUninfedaEmpresaSelecionada + "\" + CGC + complementoPastaUninfe + "\UniNfeConfig.xml"
        Dim ExecutavelUninfeComPath As String = pastaUninfedaEmpresaSelecionada + "\uninfe.exe"

        ' Here, too, the company table is cleared when the checks fail, so meupinto never reuses a
        ' table loaded by another click.
        If funcoes.VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) = True Then
            If File.Exists(EnderecoUniNfeXml) Then
                Dim ds As DataSet = New DataSet
                Dim dt As DataTable = New DataTable
                ds.ReadXml(EnderecoUniNfeXml)
                dt = ds.Tables("Empresa")

                f.executavelUninfe = ExecutavelUninfeComPath
                View.Financeiro.meupinto.dt_uninfeEmpresaSelecionada = New DataTable
                View.Financeiro.meupinto.dt_uninfeEmpresaSelecionada = dt
            Else
                View.Financeiro.meupinto.dt_uninfeEmpresaSelecionada = Nothing
            End If
        Else
            View.Financeiro.meupinto.dt_uninfeEmpresaSelecionada = Nothing
        End If

        ' _converter is assigned first, ahead of the shared values; the form's own code decides
        ' what False selects.
        f._converter = False
        f.dtConfigGeral = dtConfigGeral
        f._pathApp = _pathApp
        f.permissaoUsuario = permissaoUsuario
        f.usuario = usuario
        f.DadosEmpresaLogada = DadosEmpresaLogada
        f.LinhaConexao = LinhaConexao
        f.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        f.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        f.Show()
        Wait.BLL.Wait.Close()
        controlaPanelsSubMenu(Nothing)


    End Sub

    Private Sub btnAtualizar_MouseDown(sender As Object, e As MouseEventArgs) Handles btnAtualizar.MouseDown

    End Sub

    ''' <summary>
    ''' Opens the receipt form RPT.Financeiro.Recibo.frmRecibo with the same configuration read.
    ''' </summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click

        If ClienteBloqueado = True Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")

            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim f As New RPT.Financeiro.Recibo.frmRecibo
        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If

        Dim EnderecoUniNfeXml As String = pastaUninfedaEmpresaSelecionada + "\" + CGC + complementoPastaUninfe + "\UniNfeConfig.xml"
        Dim ExecutavelUninfeComPath As String = pastaUninfedaEmpresaSelecionada + "\uninfe.exe"

        If funcoes.VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) = True Then
            If File.Exists(EnderecoUniNfeXml) Then
                Dim ds As DataSet = New DataSet
                Dim dt As DataTable = New DataTable
                ds.ReadXml(EnderecoUniNfeXml)
                dt = ds.Tables("Empresa")

                f.executavelUninfe = ExecutavelUninfeComPath
                RPT.Financeiro.Recibo.frmRecibo.dt_uninfeEmpresaSelecionada = New DataTable
                RPT.Financeiro.Recibo.frmRecibo.dt_uninfeEmpresaSelecionada = dt
            Else
                RPT.Financeiro.Recibo.frmRecibo.dt_uninfeEmpresaSelecionada = Nothing
            End If
        Else
            RPT.Financeiro.Recibo.frmRecibo.dt_uninfeEmpresaSelecionada = Nothing
        End If

        ' Only the menu's own latch changes here; no uninfeJaAberto is handed to frmRecibo. The
        ' updated flag still reaches later CTe, MDFe and download forms.
        If FuncoesLocal.uninfeJaAberto = True Then
            uninfeJaAberto = True
        End If
        f.dtConfigGeral = dtConfigGeral
        f._pathApp = _pathApp
        f.permissaoUsuario = permissaoUsuario
        f.usuario = usuario
        f.DadosEmpresaLogada = DadosEmpresaLogada
        f.LinhaConexao = LinhaConexao
        f.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        f.Show()
        Wait.BLL.Wait.Close()
        controlaPanelsSubMenu(Nothing)

    End Sub


    ''' <summary>
    ''' Opens a survey page in the default browser; unlike PictureBox4, it does not set the security
    ''' protocol first.
    ''' </summary>
    Private Sub PictureBox5_Click(sender As Object, e As EventArgs) Handles PictureBox5.Click
        Process.Start("https://formulario.example/pesquisa")
    End Sub

    ''' <summary>
    ''' Despite its name, this handler is attached to btnContasRecebidas and opens
    ''' View.Financeiro.frmContasRecebidas with the standard sequence.
    ''' </summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles btnContasRecebidas.Click

        If ClienteBloqueado = True Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")

            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim f As New View.Financeiro.frmContasRecebidas
        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If

        Dim EnderecoUniNfeXml As String = pastaUninfedaEmpresaSelecionada + "\" + CGC + complementoPastaUninfe + "\UniNfeConfig.xml"
        Dim ExecutavelUninfeComPath As String = pastaUninfedaEmpresaSelecionada + "\uninfe.exe"

        ' A failed check leaves frmContasRecebidas with a Nothing company table and no
        ' executavelUninfe from this menu.
        If funcoes.VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) = True Then
            If File.Exists(EnderecoUniNfeXml) Then
                Dim ds As DataSet = New DataSet
                Dim dt As DataTable = New DataTable
                ds.ReadXml(EnderecoUniNfeXml)
                dt = ds.Tables("Empresa")

                f.executavelUninfe = ExecutavelUninfeComPath
                View.Financeiro.frmContasRecebidas.dt_uninfeEmpresaSelecionada = New DataTable
                View.Financeiro.frmContasRecebidas.dt_uninfeEmpresaSelecionada = dt
            Else
                View.Financeiro.frmContasRecebidas.dt_uninfeEmpresaSelecionada = Nothing
            End If
        Else
            View.Financeiro.frmContasRecebidas.dt_uninfeEmpresaSelecionada = Nothing
        End If

        f.dtConfigGeral = dtConfigGeral
        f._pathApp = _pathApp
        f.permissaoUsuario = permissaoUsuario
        f.usuario = usuario
        f.DadosEmpresaLogada = DadosEmpresaLogada
        f.LinhaConexao = LinhaConexao
        f.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        f.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        f.Show()
        Wait.BLL.Wait.Close()
        controlaPanelsSubMenu(Nothing)

    End Sub

    ''' <summary>
    ''' Opens the Recebidas_1 report parameters and also sets parametrosPelaTela before copying the
    ''' session values.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click


        If ClienteBloqueado = True Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")

            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim f As New RPT.Financeiro.Recebidas_1.frmParametro
        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If

        Dim EnderecoUniNfeXml As String = pastaUninfedaEmpresaSelecionada + "\" + CGC + complementoPastaUninfe + "\UniNfeConfig.xml"
        Dim ExecutavelUninfeComPath As String = pastaUninfedaEmpresaSelecionada + "\uninfe.exe"

        If funcoes.VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) = True Then
            If File.Exists(EnderecoUniNfeXml) Then
                Dim ds As DataSet = New DataSet
                Dim dt As DataTable = New DataTable
                ds.ReadXml(EnderecoUniNfeXml)
                dt = ds.Tables("Empresa")

                f.executavelUninfe = ExecutavelUninfeComPath
                RPT.Financeiro.Recebidas_1.frmParametro.dt_uninfeEmpresaSelecionada = New DataTable
                RPT.Financeiro.Recebidas_1.frmParametro.dt_uninfeEmpresaSelecionada = dt
            Else
                RPT.Financeiro.Recebidas_1.frmParametro.dt_uninfeEmpresaSelecionada = Nothing
            End If
        Else
            RPT.Financeiro.Recebidas_1.frmParametro.dt_uninfeEmpresaSelecionada = Nothing
        End If

        ' parametrosPelaTela is True only for this form and the Areceber_1 form below; the other
        ' report handlers leave it at the form's own value.
        f.parametrosPelaTela = True

        f.dtConfigGeral = dtConfigGeral
        f._pathApp = _pathApp
        f.permissaoUsuario = permissaoUsuario
        f.usuario = usuario
        f.DadosEmpresaLogada = DadosEmpresaLogada
        f.LinhaConexao = LinhaConexao
        f.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        f.Show()
        Wait.BLL.Wait.Close()
        controlaPanelsSubMenu(Nothing)
    End Sub

    ''' <summary>
    ''' Attached to Button11 and opening the Areceber_1 frmParametrosN report parameters, which also
    ''' receive parametrosPelaTela set to True.
    ''' </summary>
    Private Sub Button11_Click_1(sender As Object, e As EventArgs) Handles Button11.Click

        If ClienteBloqueado = True Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")

            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim f As New RPT.Financeiro.Areceber_1.frmParametrosN
        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If

        Dim EnderecoUniNfeXml As String = pastaUninfedaEmpresaSelecionada + "\" + CGC + complementoPastaUninfe + "\UniNfeConfig.xml"
        Dim ExecutavelUninfeComPath As String = pastaUninfedaEmpresaSelecionada + "\uninfe.exe"

        If funcoes.VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) = True Then
            If File.Exists(EnderecoUniNfeXml) Then
                Dim ds As DataSet = New DataSet
                Dim dt As DataTable = New DataTable
                ds.ReadXml(EnderecoUniNfeXml)
                dt = ds.Tables("Empresa")

                f.executavelUninfe = ExecutavelUninfeComPath
                RPT.Financeiro.Areceber_1.frmParametrosN.dt_uninfeEmpresaSelecionada = New DataTable
                RPT.Financeiro.Areceber_1.frmParametrosN.dt_uninfeEmpresaSelecionada = dt
            Else
                RPT.Financeiro.Areceber_1.frmParametrosN.dt_uninfeEmpresaSelecionada = Nothing
            End If
        Else
            RPT.Financeiro.Areceber_1.frmParametrosN.dt_uninfeEmpresaSelecionada = Nothing
        End If

        ' Set before Show, like the other values, so the parameter form already has it when it
        ' loads.
        f.parametrosPelaTela = True

        f.dtConfigGeral = dtConfigGeral
        f._pathApp = _pathApp
        f.permissaoUsuario = permissaoUsuario
        f.usuario = usuario
        f.DadosEmpresaLogada = DadosEmpresaLogada
        f.LinhaConexao = LinhaConexao
        f.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        f.Show()
        Wait.BLL.Wait.Close()
        controlaPanelsSubMenu(Nothing)

    End Sub

End Class
