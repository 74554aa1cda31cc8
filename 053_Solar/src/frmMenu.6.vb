' Menu-form event handlers that open registration, fiscal, boleto and report forms, react to the
' lock-warning label and the login-focus timer, and launch an external DFe.exe. Most launchers run
' in the same order: refuse with a MetroMessageBox when ClienteBloqueado is set, show the Wait
' screen, create the child form, look for UniNfeConfig.xml under pastaUninfedaEmpresaSelecionada
' and the CGC folder, copy the session state onto the form, show it non-modally, close the Wait
' screen and call controlaPanelsSubMenu(Nothing). The config file's Empresa table goes into a
' field reached through the child form's type name, so every instance of that form shares it.
' complementoPastaUninfe is form-level state that, once serviconouninfe is "02", sends later
' config lookups to the nfse subfolder. Hover handlers choose which submenu panel is passed to
' controlaPanelsSubMenu or controlaPanelsSubMenu_Relatorios.
Imports System.IO
Imports System.IO.Compression
Imports System.Reflection
Imports System.Security.Cryptography
Imports System.Xml
Imports Compras.BLL
Imports Financeiro.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports Loguin.Entidades
Imports Vendas.BLL
Imports Cadastro.BLL
Imports Transitions
Imports Solar.Core
Imports System.Management
Imports Loguin.BLL
Imports Solar.ConsultaSintegra
Imports EmailUnidanfe.BLL
Imports ImportarNFe.BLL
Imports Comandos.BLL

Partial Public Class frmMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the product form. Unlike its sibling launchers, this one never adds
    ''' complementoPastaUninfe, so the config path is always pasta\CGC\UniNfeConfig.xml, even when
    ''' serviconouninfe is "02".
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles btnProdutos.Click
        ' The ClienteBloqueado check runs before the Wait screen is shown, so a refused user is
        ' never left with an open wait window.
        If ClienteBloqueado Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", CInt(6), CInt(0), "", "",
                                                False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim ofrm As New VIew.Cadastros.frmProduto
        Dim Arquivo As String = pastaUninfedaEmpresaSelecionada & "\" & CGC & "\" & "UniNfeConfig.xml"
        Dim executavelUninfe As String = pastaUninfedaEmpresaSelecionada & "\" & "uninfe.exe"
        ' VerificaPastaUninfe gates the whole read. When it fails, or the XML file is missing, the
        ' shared table is set to Nothing so the form does not see a table left from an earlier
        ' opening, and executavelUninfe is left unassigned on the form.
        If Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) = True Then
            If File.Exists(Arquivo) Then
                Dim dtTest = New DataSet
                Dim dtEmpresaUninf = New DataTable
                ' ReadXml infers one table per repeated element. Tables("Empresa") gives Nothing
                ' when the file has no such element, so the shared field can still be Nothing on
                ' this branch.
                dtTest.ReadXml(Arquivo)
                dtEmpresaUninf = dtTest.Tables("Empresa")
                ofrm.executavelUninfe = executavelUninfe
                ' The field is reached through the type name, so it is shared by every frmProduto
                ' instance. The new empty DataTable is replaced at once by the next assignment.
                VIew.Cadastros.frmProduto.dt_uninfeEmpresaSelecionada = New DataTable
                VIew.Cadastros.frmProduto.dt_uninfeEmpresaSelecionada = dtEmpresaUninf
            Else
                VIew.Cadastros.frmProduto.dt_uninfeEmpresaSelecionada = Nothing
            End If
        Else
            VIew.Cadastros.frmProduto.dt_uninfeEmpresaSelecionada = Nothing
        End If
        ' Session state is copied onto the instance before Show. Show is non-modal, so the menu
        ' stays usable while the form is open.
        ofrm.dtConfigGeral = dtConfigGeral
        ofrm._pathApp = _pathApp
        ofrm.permissaoUsuario = permissaoUsuario
        ofrm.usuario = usuario
        ofrm.DadosEmpresaLogada = DadosEmpresaLogada
        ofrm.LinhaConexao = LinhaConexao
        ofrm.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        ofrm.Show()
        ' The Wait screen closes only after Show returns, so it stays up while the form is built
        ' and first displayed.
        Wait.BLL.Wait.Close()
        ' Passing Nothing to controlaPanelsSubMenu is the last step of every launcher after its
        ' form is shown.
        controlaPanelsSubMenu(Nothing)
    End Sub

    ''' <summary>
    ''' Opens the NCM form, using the shared launch sequence with the nfse-aware config path.
    ''' </summary>
    Private Sub btnNCM_Click(sender As Object, e As EventArgs) Handles btnNCM.Click
        If ClienteBloqueado Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", CInt(6), CInt(0), "", "",
                                                False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim ofrm As New VIew.Cadastros.frmNCM
        ' complementoPastaUninfe is a form-level field that these handlers set but never clear.
        ' Once serviconouninfe has been "02", every later launcher keeps using the nfse subfolder.
        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If
        ' Example: with pasta "P", CGC "C" and the complement set, Arquivo is
        ' "P\C\nfse\UniNfeConfig.xml". Otherwise it is "P\C" plus whatever the field already held,
        ' then "\UniNfeConfig.xml".
        Dim Arquivo As String = pastaUninfedaEmpresaSelecionada & "\" & CGC & complementoPastaUninfe & "\" & "UniNfeConfig.xml"
        ' The executable is expected directly in pastaUninfedaEmpresaSelecionada, not in the CGC
        ' subfolder that holds the config file.
        Dim executavelUninfe As String = pastaUninfedaEmpresaSelecionada & "\" & "uninfe.exe"
        If Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) = True Then
            If File.Exists(Arquivo) Then
                Dim dtTest = New DataSet
                Dim dtEmpresaUninf = New DataTable
                dtTest.ReadXml(Arquivo)
                dtEmpresaUninf = dtTest.Tables("Empresa")
                ofrm.executavelUninfe = executavelUninfe
                VIew.Cadastros.frmNCM.dt_uninfeEmpresaSelecionada = New DataTable
                VIew.Cadastros.frmNCM.dt_uninfeEmpresaSelecionada = dtEmpresaUninf
            Else
                VIew.Cadastros.frmNCM.dt_uninfeEmpresaSelecionada = Nothing
            End If
        Else
            VIew.Cadastros.frmNCM.dt_uninfeEmpresaSelecionada = Nothing
        End If
        ofrm.dtConfigGeral = dtConfigGeral
        ofrm._pathApp = _pathApp
        ofrm.permissaoUsuario = permissaoUsuario
        ofrm.usuario = usuario
        ofrm.DadosEmpresaLogada = DadosEmpresaLogada
        ofrm.LinhaConexao = LinhaConexao
        ofrm.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        ofrm.Show()
        Wait.BLL.Wait.Close()
        controlaPanelsSubMenu(Nothing)
    End Sub

    ''' <summary>
    ''' Same launch sequence as the NCM handler, aimed at frmISENTOS. Its shared
    ''' dt_uninfeEmpresaSelecionada is reset to Nothing whenever the folder check or the file check
    ''' fails.
    ''' </summary>
    Private Sub btnIsentos_Click(sender As Object, e As EventArgs) Handles btnIsentos.Click
        If ClienteBloqueado Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", CInt(6), CInt(0), "", "",
                                                False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim ofrm As New VIew.Cadastros.frmISENTOS
        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If
        Dim Arquivo As String = pastaUninfedaEmpresaSelecionada & "\" & CGC & complementoPastaUninfe & "\" & "UniNfeConfig.xml"
        Dim executavelUninfe As String = pastaUninfedaEmpresaSelecionada & "\" & "uninfe.exe"
        If Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) = True Then
            If File.Exists(Arquivo) Then
                Dim dtTest = New DataSet
                Dim dtEmpresaUninf = New DataTable
                dtTest.ReadXml(Arquivo)
                dtEmpresaUninf = dtTest.Tables("Empresa")
                ofrm.executavelUninfe = executavelUninfe
                VIew.Cadastros.frmISENTOS.dt_uninfeEmpresaSelecionada = New DataTable
                VIew.Cadastros.frmISENTOS.dt_uninfeEmpresaSelecionada = dtEmpresaUninf
            Else
                VIew.Cadastros.frmISENTOS.dt_uninfeEmpresaSelecionada = Nothing
            End If
        Else
            VIew.Cadastros.frmISENTOS.dt_uninfeEmpresaSelecionada = Nothing
        End If
        ofrm.dtConfigGeral = dtConfigGeral
        ofrm._pathApp = _pathApp
        ofrm.permissaoUsuario = permissaoUsuario
        ofrm.usuario = usuario
        ofrm.DadosEmpresaLogada = DadosEmpresaLogada
        ofrm.LinhaConexao = LinhaConexao
        ofrm.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        ofrm.Show()
        Wait.BLL.Wait.Close()
        controlaPanelsSubMenu(Nothing)
    End Sub

    ''' <summary>
    ''' Same launch sequence as the NCM handler, aimed at frmCest, with the same Nothing-on-missing
    ''' rule for its shared table.
    ''' </summary>
    Private Sub btnCest_Click(sender As Object, e As EventArgs) Handles btnCest.Click
        If ClienteBloqueado Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", CInt(6), CInt(0), "", "",
                                                False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim ofrm As New VIew.Cadastros.frmCest
        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If
        Dim Arquivo As String = pastaUninfedaEmpresaSelecionada & "\" & CGC & complementoPastaUninfe & "\" & "UniNfeConfig.xml"
        Dim executavelUninfe As String = pastaUninfedaEmpresaSelecionada & "\" & "uninfe.exe"
        If Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) = True Then
            If File.Exists(Arquivo) Then
                Dim dtTest = New DataSet
                Dim dtEmpresaUninf = New DataTable
                dtTest.ReadXml(Arquivo)
                dtEmpresaUninf = dtTest.Tables("Empresa")
                ofrm.executavelUninfe = executavelUninfe
                VIew.Cadastros.frmCest.dt_uninfeEmpresaSelecionada = New DataTable
                VIew.Cadastros.frmCest.dt_uninfeEmpresaSelecionada = dtEmpresaUninf
            Else
                VIew.Cadastros.frmCest.dt_uninfeEmpresaSelecionada = Nothing
            End If
        Else
            VIew.Cadastros.frmCest.dt_uninfeEmpresaSelecionada = Nothing
        End If
        ofrm.dtConfigGeral = dtConfigGeral
        ofrm._pathApp = _pathApp
        ofrm.permissaoUsuario = permissaoUsuario
        ofrm.usuario = usuario
        ofrm.DadosEmpresaLogada = DadosEmpresaLogada
        ofrm.LinhaConexao = LinhaConexao
        ofrm.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        ofrm.Show()
        Wait.BLL.Wait.Close()
        controlaPanelsSubMenu(Nothing)
    End Sub

    ''' <summary>
    ''' Opens the quick price calculation form. The config XML is read when present, but the form
    ''' receives only dtConfigGeral, usuario and DadosEmpresaLogada. No uninfe table, executable
    ''' path or connection line is passed.
    ''' </summary>
    Private Sub btnPrecoVenda_Click(sender As Object, e As EventArgs) Handles btnPrecoVenda.Click
        If ClienteBloqueado Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", CInt(6), CInt(0), "", "",
                                                False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim ofrm As New VIew.Cadastros.frmCalculoRapidoPreco
        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If
        Dim Arquivo As String = pastaUninfedaEmpresaSelecionada & "\" & CGC & complementoPastaUninfe & "\" & "UniNfeConfig.xml"
        Dim executavelUninfe As String = pastaUninfedaEmpresaSelecionada & "\" & "uninfe.exe"
        If Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) = True Then
            If File.Exists(Arquivo) Then
                Dim dtTest = New DataSet
                Dim dtEmpresaUninf = New DataTable
                dtTest.ReadXml(Arquivo)
                dtEmpresaUninf = dtTest.Tables("Empresa")
            End If
        End If

        ofrm.dtConfigGeral = dtConfigGeral
        ofrm.usuario = usuario
        ofrm.DadosEmpresaLogada = DadosEmpresaLogada
        ofrm.Show()
        Wait.BLL.Wait.Close()
        controlaPanelsSubMenu(Nothing)
    End Sub

    ''' <summary>
    ''' One-shot focus timer that puts the caret where login should continue.
    ''' </summary>
    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        ' The timer disables itself first, so each enable gives exactly one tick.
        Timer4.Enabled = False
        ' Focus goes to the connection combo while no connection text is chosen, and otherwise
        ' straight to the user name box.
        If String.IsNullOrEmpty(cboConexoes.Text) Then
            cboConexoes.Focus()
        Else
            txtNomeUsuario.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Repeats the warning-label logic of the TextChanged handler, minus the tooltip, so clicking
    ''' the label reopens the same flow.
    ''' </summary>
    Private Sub lblAvisoBloqueio_Click(sender As Object, e As EventArgs) Handles lblAvisoBloqueio.Click
        ' A label of "." or blank, after trimming, means there is no warning, and the click does
        ' nothing.
        If lblAvisoBloqueio.Text.Trim <> "." AndAlso lblAvisoBloqueio.Text.Trim <> "" Then
            If lblAvisoBloqueio.Text.Trim.Contains("Alterações relevantes") Then
                ' A warning containing "Alterações relevantes" is shown modally. The End statement
                ' that follows then ends the whole application once the box is closed, so nothing
                ' after it runs.
                frmModalGlobal = New MetroMessageBox("Leia a mensagem !!!.", lblAvisoBloqueio.Text.Trim, CInt(6), CInt(0), "", "",
                                                    True, False, "")
                frmModalGlobal.ShowDialog()
                End
            End If
            ' Warnings that mention a certificate (matched in any case through ToUpper) do not
            ' open the key dialog. Any other non-empty warning does.
            If Not lblAvisoBloqueio.Text.Trim.ToUpper.Contains("CERTIFICADO") Then
                Me.Cursor = System.Windows.Forms.Cursors.Arrow
                ' frmColetarChave is created on first need and kept in the field, so later calls
                ' reuse the same instance.
                If frmColetarChave Is Nothing Then
                    frmColetarChave = New frmColetarChave
                End If
                ' ToAbertoPorra is raised before ShowDialog and never lowered in these handlers.
                ' This handler and TextChanged therefore open the dialog at most once while the
                ' flag stays True.
                If Not frmColetarChave.ToAbertoPorra Then
                    frmColetarChave.ToAbertoPorra = True
                    frmColetarChave.ShowDialog()
                End If

            End If
        End If
    End Sub

    Private Sub btnFaturamento_Click(sender As Object, e As EventArgs) Handles btnFaturamento.Click

    End Sub

    Private Sub txtBusca_Leave(sender As Object, e As EventArgs) Handles txtBusca.Leave
        ' Resets the toNOtxtBusca flag whenever focus leaves the search box.
        toNOtxtBusca = False
    End Sub

    ''' <summary>
    ''' Opens the boleto form through the shared launch sequence. This launcher also sets _Doc.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnBoletoAvulso.Click
        If ClienteBloqueado Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", CInt(6), CInt(0), "", "",
                                                False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim oFrm As New ChamaBoleto.BLL.frmChamaBoleto
        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If

        Dim Arquivo As String = pastaUninfedaEmpresaSelecionada & "\" & CGC & complementoPastaUninfe & "\" & "UniNfeConfig.xml"
        Dim executavelUninfe As String = pastaUninfedaEmpresaSelecionada & "\" & "uninfe.exe"

        If Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) = True Then
            If File.Exists(Arquivo) Then
                Dim dtTest = New DataSet
                Dim dtEmpresaUninf = New DataTable
                dtTest.ReadXml(Arquivo)
                dtEmpresaUninf = dtTest.Tables("Empresa")
                oFrm.executavelUninfe = executavelUninfe
                ChamaBoleto.BLL.frmChamaBoleto.dt_uninfeEmpresaSelecionada = New DataTable
                ChamaBoleto.BLL.frmChamaBoleto.dt_uninfeEmpresaSelecionada = dtEmpresaUninf
            Else
                ChamaBoleto.BLL.frmChamaBoleto.dt_uninfeEmpresaSelecionada = Nothing
            End If
        Else
            ChamaBoleto.BLL.frmChamaBoleto.dt_uninfeEmpresaSelecionada = Nothing
        End If
        ' _Doc is always an empty string when the form is opened from this menu button.
        oFrm._Doc = ""
        oFrm.dtConfigGeral = dtConfigGeral
        oFrm._pathApp = _pathApp
        oFrm.permissaoUsuario = permissaoUsuario
        oFrm.usuario = usuario
        oFrm.DadosEmpresaLogada = DadosEmpresaLogada
        oFrm.LinhaConexao = LinhaConexao
        oFrm.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        oFrm.Show()
        Wait.BLL.Wait.Close()
        controlaPanelsSubMenu(Nothing)
    End Sub

    ''' <summary>
    ''' Opens the invoice form and, in addition to the shared sequence, passes the uninfeJaAberto
    ''' state.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If ClienteBloqueado Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", CInt(6), CInt(0), "", "",
                                                False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim ofrm As New View.Fiscal.frmFatura
        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If
        Dim Arquivo As String = pastaUninfedaEmpresaSelecionada & "\" & CGC & complementoPastaUninfe & "\" & "UniNfeConfig.xml"
        Dim executavelUninfe As String = pastaUninfedaEmpresaSelecionada & "\" & "uninfe.exe"
        If Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) = True Then
            If File.Exists(Arquivo) Then
                Dim dtTest = New DataSet
                Dim dtEmpresaUninf = New DataTable
                dtTest.ReadXml(Arquivo)
                dtEmpresaUninf = dtTest.Tables("Empresa")
                ofrm.executavelUninfe = executavelUninfe
                View.Fiscal.frmFatura.dt_uninfeEmpresaSelecionada = New DataTable
                View.Fiscal.frmFatura.dt_uninfeEmpresaSelecionada = dtEmpresaUninf
            Else
                View.Fiscal.frmFatura.dt_uninfeEmpresaSelecionada = Nothing
            End If
        Else
            View.Fiscal.frmFatura.dt_uninfeEmpresaSelecionada = Nothing
        End If
        ' uninfeJaAberto is only raised to True here, never lowered. The value goes into
        ' frmFatura's shared field, so once FuncoesLocal reports True, every later frmFatura also
        ' sees True.
        If FuncoesLocal.uninfeJaAberto = True Then
            uninfeJaAberto = True
        End If
        View.Fiscal.frmFatura.uninfeJaAberto = uninfeJaAberto
        ofrm.dtConfigGeral = dtConfigGeral
        ofrm._pathApp = _pathApp
        ofrm.permissaoUsuario = permissaoUsuario
        ofrm.usuario = usuario
        ofrm.DadosEmpresaLogada = DadosEmpresaLogada
        ofrm.LinhaConexao = LinhaConexao
        ofrm.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        ofrm.Show()
        Wait.BLL.Wait.Close()
        controlaPanelsSubMenu(Nothing)
    End Sub

    Private Sub frmMenu_MouseHover(sender As Object, e As EventArgs)
        ' Makes the same controlaPanelsSubMenu(Nothing) call that the launchers make after opening
        ' a form.
        controlaPanelsSubMenu(Nothing)
    End Sub

    ''' <summary>
    ''' Runs whenever the label text changes, including when code sets it, so a new warning starts
    ''' its dialog without any user action.
    ''' </summary>
    Private Sub lblAvisoBloqueio_TextChanged(sender As Object, e As EventArgs) Handles lblAvisoBloqueio.TextChanged
        ' A "." or blank label gets an arrow cursor and no tooltip. Any real warning gets the
        ' tooltip inviting registration.
        If lblAvisoBloqueio.Text.Trim = "." OrElse lblAvisoBloqueio.Text.Trim = "" Then
            lblAvisoBloqueio.Cursor = Cursors.Arrow
            ToolTip1.SetToolTip(Me.lblAvisoBloqueio, "")
        Else
            ToolTip1.SetToolTip(Me.lblAvisoBloqueio, "Clique aqui para Registrar seu Sistema")
        End If
        ' From here on the logic matches the Click handler: "Alterações relevantes" ends the
        ' application after its message, and non-certificate warnings open frmColetarChave once.
        If lblAvisoBloqueio.Text.Trim <> "." AndAlso lblAvisoBloqueio.Text.Trim <> "" Then
            If lblAvisoBloqueio.Text.Trim.Contains("Alterações relevantes") Then
                frmModalGlobal = New MetroMessageBox("Leia a mensagem !!!.", lblAvisoBloqueio.Text.Trim, CInt(6), CInt(0), "", "",
                                                    True, False, "")
                frmModalGlobal.ShowDialog()
                End
            End If
            If Not lblAvisoBloqueio.Text.Trim.ToUpper.Contains("CERTIFICADO") Then
                Me.Cursor = System.Windows.Forms.Cursors.Arrow
                If frmColetarChave Is Nothing Then
                    frmColetarChave = New frmColetarChave
                End If
                If Not frmColetarChave.ToAbertoPorra Then
                    frmColetarChave.ToAbertoPorra = True
                    frmColetarChave.ShowDialog()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Release feature for administrators. It starts the BackSaberUsuario worker instead of opening
    ''' a form.
    ''' </summary>
    Private Sub btnLiberacao_Click(sender As Object, e As EventArgs) Handles btnLiberacao.Click
        If ClienteBloqueado Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", CInt(6), CInt(0), "", "",
                                                False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        Try
            ' With no logged-in usuario the handler returns silently, without a message.
            If usuario Is Nothing Then
                Exit Sub
            End If
            If usuario.Admin = True Then
                ' The worker starts only when the executing assembly's folder, uppercased, does
                ' not contain the fixed menu-install path segment. Because that literal is
                ' uppercase, the ToUpper call makes the match case-insensitive.
                If Not Path.GetDirectoryName([Assembly].GetExecutingAssembly().Location.Trim.ToUpper()).ToString.Contains("SOLAR.SISTEMAS\SOLAR.MENU") Then
                    ' IsBusy guards RunWorkerAsync, which throws InvalidOperationException if the
                    ' worker is already running. A second click while it runs does nothing.
                    If Not BackSaberUsuario.IsBusy Then
                        BackSaberUsuario.RunWorkerAsync()
                    End If
                End If
            Else
                frmModalGlobal = New MetroMessageBox("Não será possível PROSSEGUIR !!!", "Este usuário não tem níveis de permissões administrativas para usar este recurso.", CInt(6), CInt(0), "",
                                                "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
            controlaPanelsSubMenu(Nothing)
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado !!!", ex.Message, CInt(2), CInt(0), "", "",
                                                False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    Private Sub txtBusca_TextChanged(sender As Object, e As EventArgs) Handles txtBusca.TextChanged
        ' The search icon shows only while the box is blank after trimming, so it never overlaps
        ' typed text.
        If txtBusca.Text.Trim = "" Then
            picBusca.Visible = True
        Else
            picBusca.Visible = False
        End If
    End Sub

    Private Sub btnSeguranca_MouseHover(sender As Object, e As EventArgs) Handles btnSeguranca.MouseHover
        ' Hovering a top-level button passes its submenu panel to controlaPanelsSubMenu.
        controlaPanelsSubMenu(pnSeguranca)
    End Sub

    Private Sub txtNomeUsuario_TextChanged(sender As Object, e As EventArgs) Handles txtNomeUsuario.TextChanged
    End Sub

    Private Sub cboConexoes_Enter(sender As Object, e As EventArgs) Handles cboConexoes.Enter
        ' Entering the combo cancels any pending Timer4 tick, so the timer cannot pull focus away
        ' from where the user clicked.
        Timer4.Enabled = False
    End Sub

    Private Sub btnFinanceiro_Click(sender As Object, e As EventArgs) Handles btnFinanceiro.Click
    End Sub

    Private Sub btnRelatorios_Click(sender As Object, e As EventArgs) Handles btnRelatorios.Click
    End Sub

    Private Sub txtNomeUsuario_Enter(sender As Object, e As EventArgs) Handles txtNomeUsuario.Enter
        ' Same cancellation as the combo: once the user reaches the name box, the focus timer no
        ' longer fires.
        Timer4.Enabled = False
    End Sub

    Private Sub btnRelCad_Click(sender As Object, e As EventArgs) Handles btnRelCad.Click
    End Sub

    Private Sub btnConfiguracao_MouseHover(sender As Object, e As EventArgs) Handles btnConfiguracao.MouseHover
        controlaPanelsSubMenu(pnConfig)
    End Sub

    Private Sub btnRelatorios_MouseHover(sender As Object, e As EventArgs) Handles btnRelatorios.MouseHover
        controlaPanelsSubMenu(pnRelatorios)
    End Sub

    ''' <summary>
    ''' Lets the user pick a person and then opens that person's record sheet with their data,
    ''' emails and phones.
    ''' </summary>
    Private Sub btnFichaInd_Click(sender As Object, e As EventArgs) Handles btnFichaInd.Click
        ' These locals are created before the ClienteBloqueado check. The empty tables are what
        ' the sheet receives for emails and phones when the person query returns no rows.
        Dim dadosPessoa = New DataTable
        Dim dadosEmails = New DataTable
        Dim dadosFones = New DataTable
        Dim oRelacao = New ObterRelacaoClientesBo
        Dim oPessoa = New Key.Entidades.Pessoa()
        Dim oCliente = New Key.Entidades.Cliente()
        Dim oFuncionario = New Key.Entidades.Funcionario
        Dim oFornecedor = New Key.Entidades.Fornecedor
        If ClienteBloqueado Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", CInt(6), CInt(0), "", "",
                                                False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            ' ofrmBuscaPessoa is a form-level field, so the last search form stays reachable after
            ' this handler ends.
            ofrmBuscaPessoa = New VIew.Cadastros.frmConsultaPessoas
            ofrmBuscaPessoa.dtConfigGeral = dtConfigGeral
            ofrmBuscaPessoa.usuario = usuario
            ofrmBuscaPessoa.DadosEmpresaLogada = DadosEmpresaLogada
            ofrmBuscaPessoa.bloquarVisaoClientesBloqueados = 1
            ' The Wait screen is closed before ShowDialog so it does not cover the modal search
            ' form.
            Wait.BLL.Wait.Close()
            ofrmBuscaPessoa.ShowDialog()
            Dim idCliente = 0
            ' Val returns 0 for a blank or non-numeric CClifor, which counts as no selection.
            ' Example: CClifor "42" gives idCliente 42, while "" leaves it at 0 and leads to the
            ' 'select someone' message.
            If Val(ofrmBuscaPessoa.CClifor) > 0 Then
                idCliente = CInt(ofrmBuscaPessoa.CClifor.ToString)
                Dim oRelacaoClientes As New ObterRelacaoClientesBo
                ' oPessoa carries the chosen IdClifor into the Bo, along with empty Cliente,
                ' Funcionario and Fornecedor objects, before ObterRelacaoClientes is called with
                ' blank and Nothing arguments.
                oPessoa.IdClifor = idCliente
                oRelacaoClientes._Pessoa = oPessoa
                oRelacaoClientes._Cliente = oCliente
                oRelacaoClientes._Funcionario = oFuncionario
                oRelacaoClientes._Fornecedor = oFornecedor
                dadosPessoa = oRelacaoClientes.ObterRelacaoClientes("", Nothing, "")
                ' Emails and phones are fetched only when the person query returned rows.
                ' Otherwise they stay the empty tables created at the start.
                If dadosPessoa.Rows.Count > 0 Then
                    dadosEmails = New DataTable
                    Dim oRelacaoEmailsClienteBo = New ObterRelacaoEmailsClienteBo
                    dadosEmails = oRelacaoEmailsClienteBo.ObterRelacaoEmailsCliente(CInt(Val(idCliente)), "", "", "")
                    dadosFones = New DataTable
                    Dim oRelacaoTelefonesClienteBo = New ObterRelacaoTelefonesClienteBo
                    dadosFones = oRelacaoTelefonesClienteBo.ObterRelacaoTelefonesCliente(CInt(Val(idCliente)), "", "", "")
                End If
            End If
            If Val(idCliente) = 0 Then
                frmModalGlobal = New MetroMessageBox("Por favor, selecione alguem antes.", "Você precisa antes ter pesquisado um cadastro em seu sistema para prosseguir.", CInt(6), CInt(0), "", "",
                                                    False, False, "")
                frmModalGlobal.ShowDialog()
            Else
                Wait.BLL.Wait.Show("Aguarde este processo pode demorar um pouco na primeira vez que usa no dia.")
                Dim oFichaPessoa = New RPT.Ficha.Pessoa.frmFichaPessoa
                ' frmFichaPessoa's inputs are shared fields set through the type name before the
                ' instance is shown, so they hold for any instance of that form.
                RPT.Ficha.Pessoa.frmFichaPessoa.executavelUninfe = (pastaUninfedaEmpresaSelecionada & "\" & "uninfe.exe")
                RPT.Ficha.Pessoa.frmFichaPessoa._pathApp = _pathApp
                RPT.Ficha.Pessoa.frmFichaPessoa.usuario = usuario
                RPT.Ficha.Pessoa.frmFichaPessoa.DadosEmpresaLogada = DadosEmpresaLogada
                RPT.Ficha.Pessoa.frmFichaPessoa.LinhaConexao = LinhaConexao
                oFichaPessoa.ShowInTaskbar = True
                RPT.Ficha.Pessoa.frmFichaPessoa.dtPessoa = dadosPessoa
                RPT.Ficha.Pessoa.frmFichaPessoa.dtEmail = dadosEmails
                RPT.Ficha.Pessoa.frmFichaPessoa.dtFones = dadosFones
                RPT.Ficha.Pessoa.frmFichaPessoa.dtConfigGeral = dtConfigGeral
                ' Wait.BLL.Wait.Close is called on this path, again after the If, in Catch and in
                ' Finally, so the wait screen is asked to close on every way out.
                Wait.BLL.Wait.Close()
                controlaPanelsSubMenu(Nothing)
                oFichaPessoa.Show()
            End If
            Wait.BLL.Wait.Close()
            controlaPanelsSubMenu(Nothing)
            ' Exit Sub inside Try still runs the Finally block.
            Exit Sub
        Catch ex As Exception
            ' Exceptions are not reported to the user. The handler only closes the Wait screen.
            Wait.BLL.Wait.Close()
        Finally
            ' Finally drops the local references on every path, including the early Exit Sub.
            dadosPessoa = Nothing
            dadosEmails = Nothing
            dadosFones = Nothing
            oPessoa = Nothing
            oCliente = Nothing
            oFuncionario = Nothing
            oFornecedor = Nothing
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    Private Sub pnSubProdutos_Paint(sender As Object, e As PaintEventArgs) Handles pnSubProdutos.Paint
    End Sub

    Private Sub bntCompras_Click(sender As Object, e As EventArgs) Handles bntCompras.Click
    End Sub

    Private Sub btnOrcamento_Click(sender As Object, e As EventArgs) Handles btnOrcamento.Click
    End Sub

    Private Sub btnRelCad_MouseHover(sender As Object, e As EventArgs) Handles btnRelCad.MouseHover
        ' Report submenu buttons use controlaPanelsSubMenu_Relatorios, a separate switcher for the
        ' nested report panels.
        controlaPanelsSubMenu_Relatorios(pnSubRelCadastros)
    End Sub

    Private Sub btnRelVendas_MouseHover(sender As Object, e As EventArgs) Handles btnRelVendas.MouseHover
        controlaPanelsSubMenu_Relatorios(pnSubRelVendas)
    End Sub

    Private Sub btnOrcamento_MouseHover(sender As Object, e As EventArgs) Handles btnOrcamento.MouseHover
    End Sub

    ''' <summary>
    ''' Opens the generic report-parameters form. executavelUninfe is assigned whether or not the
    ''' folder and config checks succeed, and the XML read does not change what the form receives.
    ''' </summary>
    Private Sub btnComparativoEntraES_Click(sender As Object, e As EventArgs) Handles btnComparativoEntraES.Click
        If ClienteBloqueado Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", CInt(6), CInt(0), "", "",
                                                False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim ofrm As New RPT.Vendas.Generic.frmParametros
        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If
        Dim Arquivo As String = pastaUninfedaEmpresaSelecionada & "\" & CGC & complementoPastaUninfe & "\" & "UniNfeConfig.xml"
        Dim executavelUninfe As String = pastaUninfedaEmpresaSelecionada & "\" & "uninfe.exe"
        If Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) = True Then
            If File.Exists(Arquivo) Then
                Dim dtTest = New DataSet
                Dim dtEmpresaUninf = New DataTable
                dtTest.ReadXml(Arquivo)
                dtEmpresaUninf = dtTest.Tables("Empresa")
            End If
        End If

        ofrm.dtConfigGeral = dtConfigGeral
        ofrm.executavelUninfe = executavelUninfe
        ofrm.usuario = usuario
        ofrm.DadosEmpresaLogada = DadosEmpresaLogada
        ofrm.Show()
        Wait.BLL.Wait.Close()
        controlaPanelsSubMenu(Nothing)
    End Sub

    Private Sub btnRelCompras_Click(sender As Object, e As EventArgs) Handles btnRelCompras.Click
    End Sub

    ''' <summary>
    ''' Prepares a helper batch file, then starts DFe.exe hidden with connection, company, user and
    ''' folder arguments.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles btnMDe.Click
        If ClienteBloqueado Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", CInt(6), CInt(0), "", "",
                                                False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        ' The batch file is written only when it is missing, so an existing att4.bat keeps its
        ' content. A new one holds two taskkill lines that force-close dfe.exe and
        ' Consulta.Produtos.exe.
        If Not File.Exists("c:\solar\debug\atualizar\att4.bat") Then
            Dim sw As New System.IO.StreamWriter("c:\solar\debug\atualizar\att4.bat")
            sw.WriteLine("taskkill /im dfe.exe /f")
            sw.WriteLine("taskkill /im Consulta.Produtos.exe /f")
            ' Dispose flushes the written lines and closes the file.
            sw.Dispose()
        End If
        ' Arguments are separated by single spaces. Replace is case-sensitive, so only the
        ' uppercase Jet prefix is removed. Example: "PROVIDER=MICROSOFT.JET.OLEDB.4.0;DATA
        ' SOURCE=D:\x.mdb" becomes "D:\x.mdb", followed by CGC, usuario.CUsuario and the folder.
        Dim telaComandos = Path.GetDirectoryName([Assembly].GetExecutingAssembly().Location().Trim.ToUpper) & "\" & "DFe.exe " & LinhaConexao.Replace("PROVIDER=MICROSOFT.JET.OLEDB.4.0;DATA SOURCE=",
                                                                                                                                                    "") & " " & CGC & " " & usuario.CUsuario & " " & pastaUninfedaEmpresaSelecionada & ""
        ' The full command line is also copied to the clipboard.
        Clipboard.SetText(telaComandos)
        ' Shell runs the program hidden. With Wait set to False it returns at once instead of
        ' waiting for DFe.exe to exit, and the -1 timeout only matters when waiting.
        Shell(telaComandos, AppWinStyle.Hide, False, -1)
        controlaPanelsSubMenu(Nothing)
    End Sub
End Class
