' Menu actions for the main form: an Enter-driven search box that clicks the first button in each
' menu panel whose caption matches the typed text, and click handlers that each open one
' registration form. Every handler runs the same sequence. It refuses to run when ClienteBloqueado
' is True, shows a wait message and builds the UniNfe config and executable paths from the shared
' pastaUninfedaEmpresaSelecionada, CGC and complementoPastaUninfe. It then loads that config's
' Empresa table into a Shared field of the target form class, copies the session fields onto the
' new instance, shows it non-modally, closes the wait message and calls
' controlaPanelsSubMenu(Nothing).
Imports System.Drawing.Drawing2D
Imports Solar.Core
Imports Key.Entidades
Imports Key.BLL
Imports Extencoes_Solar.Solar.Extencao.Funcoes

Partial Public Class frmMenu
    Inherits System.Windows.Forms.Form

#Region "Propriedades Publicas"
#End Region

#Region "Propriedades Privadas"
#End Region

    ''' <summary>
    ''' Runs only on Enter and turns the search text into button clicks: the trimmed, upper-cased
    ''' text must first be found in lst, then each listed panel's direct child buttons are compared
    ''' by trimmed, upper-cased caption. Within one panel only the first match is clicked, because
    ''' the GoTo skips the rest of that panel and jumps to the next panel's label. The scan still
    ''' continues through the later panels, so a caption that exists in several panels clicks one
    ''' button in each, in the order written here.
    ''' </summary>
    Private Sub txtBusca_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtBusca.KeyDown
        ' 13 is the Enter key code; any other key is ignored here and leaves the text untouched.
        If e.KeyCode = 13 Then
            ' An empty or blank entry, or one that lst.Contains rejects, skips every panel scan
            ' and falls straight through to ProximafimBusca, which still clears the box. The
            ' lookup passes the trimmed, upper-cased text, so "  vendas " and "VENDAS" are looked
            ' up the same way.
            If txtBusca.Text.Trim <> "" AndAlso lst.Contains(txtBusca.Text.Trim.ToUpper) Then
                ' Only the panel's own Controls collection is walked, so a button placed inside a
                ' nested container within the panel is never compared.
                For Each c As Control In pnSubRelVendas.Controls
                    If TypeOf c Is Button Then
                        Dim btn As Button = c
                        If btn.Text.Trim.ToUpper = txtBusca.Text.Trim.ToUpper Then
                            ' PerformClick raises the button's Click event as if it had been
                            ' pressed, so the same handler that a mouse click would run (for
                            ' example the ones further down) opens the form.
                            btn.PerformClick()
                            GoTo ProximaBusca
                        End If
                    End If
                Next
' Each ProximaBusca label starts the scan of the next panel; removing a label or reordering the
' blocks changes which panels are searched after a match.
ProximaBusca:
                For Each c As Control In pnFinanceiro.Controls
                    If TypeOf c Is Button Then
                        Dim btn As Button = c
                        If btn.Text.Trim.ToUpper = txtBusca.Text.Trim.ToUpper Then
                            btn.PerformClick()
                            GoTo ProximaBusca1
                        End If
                    End If
                Next
ProximaBusca1:
                For Each c As Control In pnConfig.Controls
                    If TypeOf c Is Button Then
                        Dim btn As Button = c
                        If btn.Text.Trim.ToUpper = txtBusca.Text.Trim.ToUpper Then
                            btn.PerformClick()
                            GoTo ProximaBusca2
                        End If
                    End If
                Next
ProximaBusca2:
                For Each c As Control In pnVendas.Controls
                    If TypeOf c Is Button Then
                        Dim btn As Button = c
                        If btn.Text.Trim.ToUpper = txtBusca.Text.Trim.ToUpper Then
                            btn.PerformClick()
                            GoTo ProximaBusca3
                        End If
                    End If
                Next
ProximaBusca3:
                For Each c As Control In pnCadastros.Controls
                    If TypeOf c Is Button Then
                        Dim btn As Button = c
                        If btn.Text.Trim.ToUpper = txtBusca.Text.Trim.ToUpper Then
                            btn.PerformClick()
                            GoTo ProximaBusca4
                        End If
                    End If
                Next
ProximaBusca4:
                For Each c As Control In pnSubFinanceiroAR.Controls
                    If TypeOf c Is Button Then
                        Dim btn As Button = c
                        If btn.Text.Trim.ToUpper = txtBusca.Text.Trim.ToUpper Then
                            btn.PerformClick()
                            GoTo ProximaBusca5
                        End If
                    End If
                Next
ProximaBusca5:
                For Each c As Control In pnSubFinanceiroAP.Controls
                    If TypeOf c Is Button Then
                        Dim btn As Button = c
                        If btn.Text.Trim.ToUpper = txtBusca.Text.Trim.ToUpper Then
                            btn.PerformClick()
                            GoTo ProximaBusca6
                        End If
                    End If
                Next
ProximaBusca6:
                For Each c As Control In pnSubRelFinanceiro.Controls
                    If TypeOf c Is Button Then
                        Dim btn As Button = c
                        If btn.Text.Trim.ToUpper = txtBusca.Text.Trim.ToUpper Then
                            btn.PerformClick()
                            GoTo ProximaBusca7
                        End If
                    End If
                Next
ProximaBusca7:
                ' Same per-panel pattern as above, applied to pnEstoque; adding a new menu panel
                ' to the search means adding one more block and label of this shape in the chain.
                For Each c As Control In pnEstoque.Controls
                    If TypeOf c Is Button Then
                        Dim btn As Button = c
                        If btn.Text.Trim.ToUpper = txtBusca.Text.Trim.ToUpper Then
                            btn.PerformClick()
                            GoTo ProximaBusca8
                        End If
                    End If
                Next
ProximaBusca8:
                For Each c As Control In pnCompras.Controls
                    If TypeOf c Is Button Then
                        Dim btn As Button = c
                        If btn.Text.Trim.ToUpper = txtBusca.Text.Trim.ToUpper Then
                            btn.PerformClick()
                            GoTo ProximaBusca9
                        End If
                    End If
                Next
ProximaBusca9:
                For Each c As Control In pnFaturamento.Controls
                    If TypeOf c Is Button Then
                        Dim btn As Button = c
                        If btn.Text.Trim.ToUpper = txtBusca.Text.Trim.ToUpper Then
                            btn.PerformClick()
                            GoTo ProximaBusca10
                        End If
                    End If
                Next
ProximaBusca10:
                For Each c As Control In pnSubProdutos.Controls
                    If TypeOf c Is Button Then
                        Dim btn As Button = c
                        If btn.Text.Trim.ToUpper = txtBusca.Text.Trim.ToUpper Then
                            btn.PerformClick()
                            GoTo ProximaBusca12
                        End If
                    End If
                Next
ProximaBusca12:
                For Each c As Control In pnSeguranca.Controls
                    If TypeOf c Is Button Then
                        Dim btn As Button = c
                        If btn.Text.Trim.ToUpper = txtBusca.Text.Trim.ToUpper Then
                            btn.PerformClick()
                            GoTo ProximaBusca13
                        End If
                    End If
                Next
ProximaBusca13:
                For Each c As Control In pnSubRelCadastros.Controls
                    If TypeOf c Is Button Then
                        Dim btn As Button = c
                        If btn.Text.Trim.ToUpper = txtBusca.Text.Trim.ToUpper Then
                            btn.PerformClick()
                            GoTo ProximaBusca14
                        End If
                    End If
                Next
ProximaBusca14:
                For Each c As Control In pnSubRelCompras.Controls
                    If TypeOf c Is Button Then
                        Dim btn As Button = c
                        If btn.Text.Trim.ToUpper = txtBusca.Text.Trim.ToUpper Then
                            btn.PerformClick()
                            ' The final block jumps to ProximafimBusca instead of another panel
                            ' label, ending the scan after pnSubRelCompras.
                            GoTo ProximafimBusca
                        End If
                    End If
                Next
            End If
' Reached both after the scan and when the lst check fails, so every Enter press leaves txtBusca
' empty.
ProximafimBusca:
            txtBusca.Text = ""
        End If
    End Sub

    Private Sub frmMenu_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        ' Puts the cursor in the search box and selects its current text so the next typed
        ' characters replace it, unless toNOtxtBusca is True.
        If Not toNOtxtBusca Then
            txtBusca.Focus()
            txtBusca.SelectAll()
        End If

    End Sub

    ''' <summary>
    ''' Opens frmLocalCliente. The order is: reject a blocked client, show the wait message, resolve
    ''' the UniNfe config, hand over the session state, show the form, close the wait message and
    ''' reset the submenu panels.
    ''' </summary>
    Private Sub btnLocalFazenda_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLocalFazenda.Click
        ' The check happens before Wait.Show, so a blocked client only sees the modal message and
        ' no wait window is left open.
        If ClienteBloqueado = True Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        ' The wait message stays up while the form is built and its UniNfe data is read, and is
        ' closed only after frm.Show returns.
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        ' The instance is created before the config is read because executavelUninfe is set on
        ' this instance inside the branch below.
        Dim frm As New VIew.Cadastros.frmLocalCliente

        ' complementoPastaUninfe is not local and is only ever set here, never cleared, so once
        ' serviconouninfe has been "02" every later path built by these handlers keeps the \nfse
        ' segment.
        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If
        ' Worked example: with pastaUninfedaEmpresaSelecionada = "D:\Uni", CGC = "999" and
        ' complementoPastaUninfe = "\nfse", the path is "D:\Uni\999\nfse\UniNfeConfig.xml"; with
        ' an empty complement it is "D:\Uni\999\UniNfeConfig.xml".
        Dim enderecoArquivoXML As String = pastaUninfedaEmpresaSelecionada & "\" & CGC & complementoPastaUninfe & "\UniNfeConfig.xml"
        Dim enderecoExecutawvel As String = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

        ' The config is read only when VerificaPastaUninfe accepts the base folder and the file
        ' exists; every other outcome stores Nothing in the shared table.
        If VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) Then
            If IO.File.Exists(enderecoArquivoXML) Then
                Dim dtsetUninfeEmpresaSelecionada As New DataSet
                Dim dtbUninfeEmpresaSelecionada As New DataTable
                ' ReadXml builds tables from the file's elements, and no Try block surrounds it,
                ' so an exception here leaves the handler before frm.Show is reached.
                dtsetUninfeEmpresaSelecionada.ReadXml(enderecoArquivoXML)
                ' DataTableCollection's string indexer returns Nothing when no table is named
                ' Empresa, so the shared field can end up Nothing even when the file was found.
                dtbUninfeEmpresaSelecionada = dtsetUninfeEmpresaSelecionada.Tables("Empresa")

                ' executavelUninfe is assigned only when the config file exists; otherwise the new
                ' form keeps whatever value its own code gives that member.
                frm.executavelUninfe = enderecoExecutawvel


                VIew.Cadastros.frmLocalCliente.dt_uninfeEmpresaSelecionada = New DataTable
                ' dt_uninfeEmpresaSelecionada is reached through the class name, so it is Shared:
                ' the value is seen by every frmLocalCliente instance, including ones already
                ' open.
                VIew.Cadastros.frmLocalCliente.dt_uninfeEmpresaSelecionada = dtbUninfeEmpresaSelecionada
            Else
                ' Writing Nothing in both failure branches keeps a table loaded by an earlier
                ' opening from being reused for the current company folder.
                VIew.Cadastros.frmLocalCliente.dt_uninfeEmpresaSelecionada = Nothing
            End If
        Else
            VIew.Cadastros.frmLocalCliente.dt_uninfeEmpresaSelecionada = Nothing
        End If
        ' Session data is copied by assignment before Show, so the form has the configuration,
        ' user, permissions, company and connection line when its load code runs.
        frm.dtConfigGeral = dtConfigGeral
        frm._pathApp = _pathApp
        frm.permissaoUsuario = permissaoUsuario
        frm.usuario = usuario
        frm.DadosEmpresaLogada = DadosEmpresaLogada
        frm.LinhaConexao = LinhaConexao
        frm.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        ' Show is non-modal, so this handler continues at once and the menu stays usable while the
        ' form is open.
        frm.Show()
        Wait.BLL.Wait.Close()

        ' Called with Nothing after every successful opening; a blocked client exits earlier and
        ' never reaches this call.
        controlaPanelsSubMenu(Nothing)
    End Sub

    ''' <summary>
    ''' Opens frmFormasDeParcelamento using the same steps and shared values as
    ''' btnLocalFazenda_Click; only the form class whose fields are filled differs.
    ''' </summary>
    Private Sub btnFormaDeParcelamento_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFormaDeParcelamento.Click
        If ClienteBloqueado = True Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim frm As New VIew.Cadastros.frmFormasDeParcelamento

        ' The same complementoPastaUninfe assignment, so a "02" service value seen in any handler
        ' affects the paths built in this one too.
        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If
        Dim enderecoArquivoXML As String = pastaUninfedaEmpresaSelecionada & "\" & CGC & complementoPastaUninfe & "\UniNfeConfig.xml"
        Dim enderecoExecutawvel As String = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

        If VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) Then
            If IO.File.Exists(enderecoArquivoXML) Then
                Dim dtsetUninfeEmpresaSelecionada As New DataSet
                Dim dtbUninfeEmpresaSelecionada As New DataTable
                dtsetUninfeEmpresaSelecionada.ReadXml(enderecoArquivoXML)
                dtbUninfeEmpresaSelecionada = dtsetUninfeEmpresaSelecionada.Tables("Empresa")

                frm.executavelUninfe = enderecoExecutawvel


                ' This Shared field belongs to frmFormasDeParcelamento, separate from the one
                ' filled by the other handlers, so each form class keeps its own copy of the
                ' Empresa table.
                VIew.Cadastros.frmFormasDeParcelamento.dt_uninfeEmpresaSelecionada = New DataTable
                VIew.Cadastros.frmFormasDeParcelamento.dt_uninfeEmpresaSelecionada = dtbUninfeEmpresaSelecionada
            Else
                ' A missing config file stores Nothing here, even if the folder check succeeded.
                VIew.Cadastros.frmFormasDeParcelamento.dt_uninfeEmpresaSelecionada = Nothing
            End If
        Else
            VIew.Cadastros.frmFormasDeParcelamento.dt_uninfeEmpresaSelecionada = Nothing
        End If
        frm.dtConfigGeral = dtConfigGeral
        frm._pathApp = _pathApp
        frm.permissaoUsuario = permissaoUsuario
        frm.usuario = usuario
        frm.DadosEmpresaLogada = DadosEmpresaLogada
        frm.LinhaConexao = LinhaConexao
        frm.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        ' From this point the form's lifetime is its own; this handler keeps no reference to frm
        ' after returning.
        frm.Show()
        Wait.BLL.Wait.Close()

        controlaPanelsSubMenu(Nothing)
    End Sub

    ''' <summary>
    ''' Opens frmCOI with the same block check, UniNfe config loading, session copy and submenu
    ''' reset as the handlers above.
    ''' </summary>
    Private Sub btnCOI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCOI.Click

        If ClienteBloqueado = True Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        ' The frmCOI instance receives executavelUninfe below only when the config file is
        ' present.
        Dim frm As New VIew.Cadastros.frmCOI

        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If
        Dim enderecoArquivoXML As String = pastaUninfedaEmpresaSelecionada & "\" & CGC & complementoPastaUninfe & "\UniNfeConfig.xml"
        Dim enderecoExecutawvel As String = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

        If VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) Then
            If IO.File.Exists(enderecoArquivoXML) Then
                Dim dtsetUninfeEmpresaSelecionada As New DataSet
                Dim dtbUninfeEmpresaSelecionada As New DataTable
                dtsetUninfeEmpresaSelecionada.ReadXml(enderecoArquivoXML)
                dtbUninfeEmpresaSelecionada = dtsetUninfeEmpresaSelecionada.Tables("Empresa")

                frm.executavelUninfe = enderecoExecutawvel


                ' The Empresa table is stored on frmCOI's Shared field, so an already open frmCOI
                ' sees the newly loaded table as well.
                VIew.Cadastros.frmCOI.dt_uninfeEmpresaSelecionada = New DataTable
                VIew.Cadastros.frmCOI.dt_uninfeEmpresaSelecionada = dtbUninfeEmpresaSelecionada
            Else
                VIew.Cadastros.frmCOI.dt_uninfeEmpresaSelecionada = Nothing
            End If
        Else
            VIew.Cadastros.frmCOI.dt_uninfeEmpresaSelecionada = Nothing
        End If
        frm.dtConfigGeral = dtConfigGeral
        frm._pathApp = _pathApp
        frm.permissaoUsuario = permissaoUsuario
        frm.usuario = usuario
        frm.DadosEmpresaLogada = DadosEmpresaLogada
        frm.LinhaConexao = LinhaConexao
        frm.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        frm.Show()
        Wait.BLL.Wait.Close()

        controlaPanelsSubMenu(Nothing)
    End Sub

    ''' <summary>
    ''' Opens frmSituacaoTributaria following the same sequence; the config path depends on the same
    ''' shared folder, CGC and complement values.
    ''' </summary>
    Private Sub btnST_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnST.Click

        If ClienteBloqueado = True Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim frm As New VIew.Cadastros.frmSituacaoTributaria

        ' As in the other handlers, serviconouninfe must equal exactly "02" to add the \nfse
        ' segment; any other value leaves the complement as it was.
        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If
        Dim enderecoArquivoXML As String = pastaUninfedaEmpresaSelecionada & "\" & CGC & complementoPastaUninfe & "\UniNfeConfig.xml"
        Dim enderecoExecutawvel As String = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

        If VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) Then
            If IO.File.Exists(enderecoArquivoXML) Then
                Dim dtsetUninfeEmpresaSelecionada As New DataSet
                Dim dtbUninfeEmpresaSelecionada As New DataTable
                dtsetUninfeEmpresaSelecionada.ReadXml(enderecoArquivoXML)
                dtbUninfeEmpresaSelecionada = dtsetUninfeEmpresaSelecionada.Tables("Empresa")

                frm.executavelUninfe = enderecoExecutawvel


                VIew.Cadastros.frmSituacaoTributaria.dt_uninfeEmpresaSelecionada = New DataTable
                VIew.Cadastros.frmSituacaoTributaria.dt_uninfeEmpresaSelecionada = dtbUninfeEmpresaSelecionada
            Else
                VIew.Cadastros.frmSituacaoTributaria.dt_uninfeEmpresaSelecionada = Nothing
            End If
        Else
            VIew.Cadastros.frmSituacaoTributaria.dt_uninfeEmpresaSelecionada = Nothing
        End If
        frm.dtConfigGeral = dtConfigGeral
        frm._pathApp = _pathApp
        frm.permissaoUsuario = permissaoUsuario
        frm.usuario = usuario
        frm.DadosEmpresaLogada = DadosEmpresaLogada
        frm.LinhaConexao = LinhaConexao
        frm.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        frm.Show()
        Wait.BLL.Wait.Close()

        controlaPanelsSubMenu(Nothing)
    End Sub

    ''' <summary>
    ''' Opens frmPlanoDeContaGerencial following the same sequence as the other handlers in this
    ''' part of the form.
    ''' </summary>
    Private Sub btnPlanoDeContasGerencial_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPlanoDeContasGerencial.Click
        If ClienteBloqueado = True Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim frm As New VIew.Cadastros.frmPlanoDeContaGerencial

        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If
        Dim enderecoArquivoXML As String = pastaUninfedaEmpresaSelecionada & "\" & CGC & complementoPastaUninfe & "\UniNfeConfig.xml"
        Dim enderecoExecutawvel As String = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

        ' If the folder check fails, the file is never tested and frmPlanoDeContaGerencial's
        ' Shared table is set to Nothing.
        If VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) Then
            If IO.File.Exists(enderecoArquivoXML) Then
                Dim dtsetUninfeEmpresaSelecionada As New DataSet
                Dim dtbUninfeEmpresaSelecionada As New DataTable
                dtsetUninfeEmpresaSelecionada.ReadXml(enderecoArquivoXML)
                dtbUninfeEmpresaSelecionada = dtsetUninfeEmpresaSelecionada.Tables("Empresa")

                frm.executavelUninfe = enderecoExecutawvel


                VIew.Cadastros.frmPlanoDeContaGerencial.dt_uninfeEmpresaSelecionada = New DataTable
                VIew.Cadastros.frmPlanoDeContaGerencial.dt_uninfeEmpresaSelecionada = dtbUninfeEmpresaSelecionada
            Else
                VIew.Cadastros.frmPlanoDeContaGerencial.dt_uninfeEmpresaSelecionada = Nothing
            End If
        Else
            VIew.Cadastros.frmPlanoDeContaGerencial.dt_uninfeEmpresaSelecionada = Nothing
        End If
        frm.dtConfigGeral = dtConfigGeral
        frm._pathApp = _pathApp
        frm.permissaoUsuario = permissaoUsuario
        frm.usuario = usuario
        frm.DadosEmpresaLogada = DadosEmpresaLogada
        frm.LinhaConexao = LinhaConexao
        frm.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        frm.Show()
        Wait.BLL.Wait.Close()

        controlaPanelsSubMenu(Nothing)
    End Sub

    ''' <summary>
    ''' Button5 opens frmPessoas; the steps, shared values and order match the other registration
    ''' handlers.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button5.Click

        If ClienteBloqueado = True Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        ' A new frmPessoas instance is created on every click, so repeated clicks open separate
        ' windows that share the one Shared UniNfe table.
        Dim frm As New VIew.Cadastros.frmPessoas

        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If
        Dim enderecoArquivoXML As String = pastaUninfedaEmpresaSelecionada & "\" & CGC & complementoPastaUninfe & "\UniNfeConfig.xml"
        Dim enderecoExecutawvel As String = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

        If VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) Then
            If IO.File.Exists(enderecoArquivoXML) Then
                Dim dtsetUninfeEmpresaSelecionada As New DataSet
                Dim dtbUninfeEmpresaSelecionada As New DataTable
                dtsetUninfeEmpresaSelecionada.ReadXml(enderecoArquivoXML)
                dtbUninfeEmpresaSelecionada = dtsetUninfeEmpresaSelecionada.Tables("Empresa")

                frm.executavelUninfe = enderecoExecutawvel


                VIew.Cadastros.frmPessoas.dt_uninfeEmpresaSelecionada = New DataTable
                VIew.Cadastros.frmPessoas.dt_uninfeEmpresaSelecionada = dtbUninfeEmpresaSelecionada
            Else
                VIew.Cadastros.frmPessoas.dt_uninfeEmpresaSelecionada = Nothing
            End If
        Else
            VIew.Cadastros.frmPessoas.dt_uninfeEmpresaSelecionada = Nothing
        End If
        frm.dtConfigGeral = dtConfigGeral
        frm._pathApp = _pathApp
        frm.permissaoUsuario = permissaoUsuario
        frm.usuario = usuario
        frm.DadosEmpresaLogada = DadosEmpresaLogada
        frm.LinhaConexao = LinhaConexao
        frm.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        frm.Show()
        Wait.BLL.Wait.Close()

        controlaPanelsSubMenu(Nothing)

    End Sub

    ''' <summary>
    ''' Opens frmGrupoSubGrupoSecao following the same sequence as the handlers above.
    ''' </summary>
    Private Sub btnGSS_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGSS.Click

        If ClienteBloqueado = True Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim frm As New VIew.Cadastros.frmGrupoSubGrupoSecao

        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If
        Dim enderecoArquivoXML As String = pastaUninfedaEmpresaSelecionada & "\" & CGC & complementoPastaUninfe & "\UniNfeConfig.xml"
        Dim enderecoExecutawvel As String = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

        If VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) Then
            If IO.File.Exists(enderecoArquivoXML) Then
                Dim dtsetUninfeEmpresaSelecionada As New DataSet
                Dim dtbUninfeEmpresaSelecionada As New DataTable
                dtsetUninfeEmpresaSelecionada.ReadXml(enderecoArquivoXML)
                dtbUninfeEmpresaSelecionada = dtsetUninfeEmpresaSelecionada.Tables("Empresa")

                frm.executavelUninfe = enderecoExecutawvel


                VIew.Cadastros.frmGrupoSubGrupoSecao.dt_uninfeEmpresaSelecionada = New DataTable
                VIew.Cadastros.frmGrupoSubGrupoSecao.dt_uninfeEmpresaSelecionada = dtbUninfeEmpresaSelecionada
            Else
                VIew.Cadastros.frmGrupoSubGrupoSecao.dt_uninfeEmpresaSelecionada = Nothing
            End If
        Else
            ' Nothing is stored when VerificaPastaUninfe rejects the folder, so this form must
            ' cope with having no UniNfe company data.
            VIew.Cadastros.frmGrupoSubGrupoSecao.dt_uninfeEmpresaSelecionada = Nothing
        End If
        frm.dtConfigGeral = dtConfigGeral
        frm._pathApp = _pathApp
        frm.permissaoUsuario = permissaoUsuario
        frm.usuario = usuario
        frm.DadosEmpresaLogada = DadosEmpresaLogada
        frm.LinhaConexao = LinhaConexao
        frm.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        frm.Show()
        Wait.BLL.Wait.Close()

        ' The last step of every handler here, after the wait message is closed, so submenu
        ' handling runs with the new form already shown.
        controlaPanelsSubMenu(Nothing)
    End Sub


End Class
