' Loads lookup grids and combos for the internal-operation (COI) form from the Cadastro business
' layer, saves, edits and deletes an operation, and writes an audit log entry after each
' successful change. The current record's code is kept only in the text of lblCCoi.
' CARREGACOI_CFOP, GravarDados and ExcluirRegistro read that code back, and LimparControles resets
' it to 00000 so those methods treat the form as having no record. The save mode comes from the
' "sim"/"nao" Tag strings of btnNovo and btnEditar. The account and cost-centre texts are built in
' a fixed layout by DadosDaConta and RelacaoCentroDecustos and split back apart by position in
' GravarDados. Errors are shown in frmModalGlobal message boxes rather than rethrown, so callers
' see only the returned value or unchanged state.
Imports Key.Entidades
Imports Key.BLL
Imports Key.LOG
Imports Cadastro.BLL


Imports DG = System.Windows.Forms.DataGridView
Imports System.Windows.Forms
Imports Solar.Core
Imports Solar
Imports Solar.Erros
Imports Solar.Fiscal
Imports Extencoes_Solar
Imports Extencoes_Solar.Solar
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar

Partial Public Class frmCOI
    Inherits System.Windows.Forms.Form

#Region "Funções"


    ''' <summary>
    ''' Loads the full CST list, with both filters empty, into dgCST; VerificaDadosDataGrid2 sits in
    ''' Finally so it runs after both success and failure.
    ''' </summary>
    Public Sub CARREGA_ST()

        Try
            dtCST.Clear()
            dgCST.DataSource = dtCOICFOP
            ObterRelacaoCST = New Cadastro.BLL.ObterRelacaoCSTBo
            dtCST = ObterRelacaoCST.ObterRelacaoCST("", "")

            dgCST.DataSource = dtCST
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBoxIcon.Error, MsgBoxStyle.OkOnly, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            VerificaDadosDataGrid2()
            ObterRelacaoCST = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Lists the CFOP links of the operation whose code is shown in lblCCoi; the table is cleared
    ''' and rebound first, so the grid is empty whenever no code is set.
    ''' </summary>
    Public Sub CARREGACOI_CFOP()
        Dim ccoi As Short = 0
        Try

            dtCOICFOP.Clear()
            dgVinculos.DataSource = dtCOICFOP
            Try
                ' Any parse failure, including a number too large for Short, is swallowed here and
                ' leaves ccoi at 0.
                ccoi = ExtencaoSolar.PegaNUmerodeumaString(lblCCoi.Text.Trim)
            Catch ex As Exception

            End Try

            ' With the label reset to "...:00000" by LimparControles, ccoi is 0 and no query runs;
            ' Exit Sub still passes through Finally, so VerificaDadosDataGrid runs anyway.
            If ccoi = 0 Then
                Exit Sub
            End If
            _ObterRelacaoCOICFOPBo = New Cadastro.BLL.ObterRelacaoCOICFOPBo
            dtCOICFOP = _ObterRelacaoCOICFOPBo.ObterRelacaoCOICFOP("", ccoi, "", "")


            dgVinculos.DataSource = dtCOICFOP
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBoxIcon.Error, MsgBoxStyle.OkOnly, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            VerificaDadosDataGrid()
            _ObterRelacaoCOICFOPBo = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Fills cboCCusto with one "code name" item per cost centre; the ccusto argument, 0 by
    ''' default, is passed straight to the query as its filter, and items are added to whatever the
    ''' combo already holds.
    ''' </summary>
    Public Sub RelacaoCentroDecustos(Optional ccusto As Integer = 0)
        Try
            ObterRelacaoCentroDecustos = New Cadastro.BLL.ObterRelacaoCentroDeCustosBo
            dtCentroDecustos = ObterRelacaoCentroDecustos.ObterRelacaoCentroDeCustos(ccusto, "")
            If dtCentroDecustos Is Nothing Then
                ' A Nothing table is turned into this exception so it is reported as an
                ' informational "no data" message rather than as an error.
                Throw New ObterRelacaoVeiculosClienteExceptions("Não existem dados a serem exibidos, pois não há centros de custos cadastrados para sua empresa.")
            End If

            Dim c_Custo As Integer
            Dim n_Custo As String
            For Each dr As DataRow In dtCentroDecustos.Rows
                c_Custo = dr.Item("CCusto")
                n_Custo = dr.Item("NCusto").ToString
                ' The code is zero-filled to five characters, e.g. 12 with name "ADM" gives "00012
                ' ADM"; GravarDados later takes the first five characters with Val to get 12 back.
                cboCCusto.Items.Add(ExtencaoSolar.ZeroFill(c_Custo.ToString, 5) & " " & n_Custo.ToString)
            Next

        Catch ex As ObterRelacaoVeiculosClienteExceptions
            frmModalGlobal = New MetroMessageBox("Não Existem dados para Exibição", ex.Message, MetroMessageBoxIcon.Information, MsgBoxStyle.OkOnly, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBoxIcon.Error, MsgBoxStyle.OkOnly, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ObterRelacaoCentroDecustos = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Checks required fields, builds a COI from the form controls and inserts or updates it
    ''' depending on the button tags; returns the shared retorno field, which is True only when the
    ''' business call succeeded.
    ''' </summary>
    Public Function GravarDados()
        retorno = False
        Dim CCoi As Integer = 0
        Try
            'verifica se os campos obrigatórios estão preenchidos
            For Each ctrl As Control In pnCadastros.Controls

                ' Only direct children of pnCadastros are checked, so text boxes nested inside
                ' other containers are not validated.
                If TypeOf ctrl Is SolarTextBox_ Then
                    If (TryCast(ctrl, SolarTextBox_)).MEUObrigatorio = True Then
                        If CType(ctrl, SolarTextBox_).Text.Trim = "" Then
                            ' This exception type has no Catch of its own below, so it reaches the
                            ' general handler and is shown under the "Erro." title.
                            Throw New AdicionarCentroDeCustoExceptions("Você precisa informar um valor para o campo marcado como OBRIGATÓRIO!.")
                        End If
                    End If
                End If
            Next

            CCoi = 0
            '-------------------------------------------------------------------

            If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                ' Insert mode needs btnNovo.Tag "sim" and btnEditar.Tag "nao"; if the tags match
                ' neither mode, no business object is created, no save is attempted and the method
                ' returns False.
                _IncluirOperacaoInterna = New AdicionarOperacoesInternasBo
                _COI = New COI()
                _IncluirOperacaoInterna._COI = _COI
            ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                _AlterarOperacaoInterna = New AlterarOperacoesInternasBo
                ' Update mode takes the code from the last five characters of the label, e.g.
                ' "Operação Interna Código :00012" gives "00012", which becomes 12 when assigned
                ' to the Integer.
                CCoi = Strings.Right((lblCCoi.Text.Trim), 5)
                _COI = New COI()
                _COI.CCoi = CCoi
                _AlterarOperacaoInterna._COI = _COI
                ' A code of 0 means no record was loaded, because the label still ends in 00000,
                ' so the update is refused.
                If Val(CCoi) = 0 Then
                    Throw New AlterarOperacoesInternasExceptions("Você precisa selecionar antes uma Operação Interna CADASTRADA para prosserguir !!!.")
                End If
            End If

            _COI.NCoi = txtNCoi.Text.Trim
            ' Only the first character of the type is stored, e.g. "ENTRADA" gives "E".
            _COI.Tipo = ExtencaoSolar.Left(cboTipo_.Text.Trim, 1)
            _COI._Class = ExtencaoSolar.Left(cboClass_.Text.ToString.Trim.Trim, 10)
            _COI.Fisico = IIf(chkFisico.Checked = True, True, False)
            _COI.Fiscal = IIf(chkFiscal.Checked = True, True, False)
            _COI.AReceber = IIf(chkAReceber.Checked = True, True, False)
            _COI.APagar = IIf(chkAPagar.Checked = True, True, False)
            _COI.Comis = IIf(chkComis.Checked = True, True, False)
            _COI.AVista = IIf(chkAVista.Checked = True, True, False)
            _COI.APrazo = IIf(chkAPrazo.Checked = True, True, False)
            _COI.Conv = IIf(chkConv.Checked = True, True, False)
            _COI.Transf = IIf(chkTransf.Checked = True, True, False)
            _COI.Devol = IIf(chkDevol.Checked = True, True, False)
            _COI.Diverso = IIf(chkDiverso.Checked = True, True, False)
            ' CC, VDI, Consig and IMOB are set to fixed values and are not read from any control.
            _COI.CC = False
            _COI.VDI = False
            _COI.CXV = IIf(chkCXV.Checked = True, True, False)
            _COI.Consig = False
            ' All four debit/credit account fields take the same account code from txtCCONTA.
            _COI.CContaD1 = isNumero(ZeroFill(txtCCONTA.Text.ToString.Trim, 5))
            _COI.CContaC1 = isNumero(ZeroFill(txtCCONTA.Text.ToString.Trim, 5))
            _COI.CContaD2 = isNumero(ZeroFill(txtCCONTA.Text.ToString.Trim, 5))
            _COI.CContaC2 = isNumero(ZeroFill(txtCCONTA.Text.ToString.Trim, 5))
            ' The cost centre is the numeric value of the first five characters of the combo text,
            ' e.g. "00012 ADM" gives 12.
            _COI.CCusto = Val(ExtencaoSolar.Left(cboCCusto.Text.Trim, 5))
            ' The base is stored with two decimals; LimparControles sets the default text
            ' "100,00".
            _COI._Base = FormatNumber(isNumero(txtBase.Text.Trim), 2)
            _COI.Desab = IIf(chkDesab.Checked = True, True, False)
            ' The CST code is zero-filled to three characters.
            _COI.CSTTP = ZeroFill(txtCSTTP.Text.ToString.Trim, 3)
            _COI.NatOPP = ExtencaoSolar.Left(txtNatOPP.Text.Trim, 150)
            _COI.NFE = IIf(chNfe.Checked = True, 1, 0)
            _COI.IMOB = 0
            ' DadosDaConta writes txtCCONTA as a five-digit code, two spaces, then the name, so
            ' the name starts at character 8: "00012  VENDAS" gives "VENDAS" here and 12 in CCONTA
            ' below.
            _COI.NCONTA = Mid(txtCCONTA.Text.ToString.Trim, 8, 150)
            _COI.CCONTA = Val(ZeroFill(txtCCONTA.Text.ToString.Trim, 5))
            _COI.OBSCOI = txtOBSCOI.Text.Trim
            ' The NFSe checkbox is stored in ID as 1 or 0.
            If chNFSe.Checked = True Then
                _COI.ID = 1
            Else
                _COI.ID = 0
            End If
            If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                retorno = _IncluirOperacaoInterna.AdicionarOperacaoInterna()
            ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                retorno = _AlterarOperacaoInterna.AlterarOperacoesInternas()
            End If

            ' A False result is turned into a mode-specific exception so that the matching message
            ' box below is shown; the method still returns False.
            If retorno = False Then
                If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                    Throw New AdicionarOperacoesInternasExceptions("Não conseguimos completar a operação !!!.")
                ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                    Throw New AlterarOperacoesInternasExceptions("Não conseguimos completar a operação !!!.")

                End If
            Else

                If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                    _log = New KeyLog
                    ' The log header holds the user's code and name followed by the current short
                    ' date passed through PreparaStringNFe.
                    Dim loginfo As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                    ' The entry is pipe-separated: operation name and nature, application user,
                    ' Windows user name and timestamp, written under the application's LOG folder.
                    msgLog = "Incluiu nova Operação Interna " & txtNCoi.Text.Trim & "--" & txtNatOPP.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                    _log.Log(_pathApp & "\LOG\", msgLog, loginfo)
                    _log = Nothing
                    GC.Collect()
                ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                    _log = New KeyLog
                    Dim loginfo As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                    ' Unlike the insert entry, the update entry includes the operation code, since
                    ' CCoi stays 0 in insert mode.
                    msgLog = "Alterou Operação Interna " & CCoi & "-" & txtNCoi.Text.Trim & "--" & txtNatOPP.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                    _log.Log(_pathApp & "\LOG\", msgLog, loginfo)
                    _log = Nothing
                    GC.Collect()
                End If
            End If
        Catch ex As AdicionarOperacoesInternasExceptions
            frmModalGlobal = New MetroMessageBox("Faltam Informações!.", ex.Message, MetroMessageBoxIcon.Information, MsgBoxStyle.OkOnly, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As AlterarOperacoesInternasExceptions
            frmModalGlobal = New MetroMessageBox("Tem que ter iniciado antes uma pesquisa.", ex.Message, MetroMessageBoxIcon.Information, MsgBoxStyle.OkOnly, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBoxIcon.Error, MsgBoxStyle.OkOnly, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' The tags are read again here and are unchanged, so only the business object created
            ' for the current mode is released.
            If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                _IncluirOperacaoInterna = Nothing
            ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                _AlterarOperacaoInterna = Nothing
            End If
            GC.Collect()
        End Try

        Return retorno
    End Function

    ''' <summary>
    ''' Deletes the operation whose code ends the lblCCoi text; returns True only if the business
    ''' delete succeeded, and only then writes a log entry.
    ''' </summary>
    Public Function ExcluirRegistro()
        retorno = False
        Try
            Dim CCoi As Integer = 0
            ' Same parse as in GravarDados: the last five characters of the label become the
            ' Integer code, and 00000 gives 0.
            CCoi = Strings.Right(lblCCoi.Text.Trim, 5)
            If Val(CCoi) = 0 Then
                Throw New ExcluirOperacoesInternasExceptions("Você precisa selecionar antes uma Operação Interna CADASTRADA para prosserguir !!!.")
            End If
            _ExcluirOperacacaoInter = New ExcluirOperacoesInternasBo
            _COI = New COI()
            _COI.CCoi = CCoi
            _ExcluirOperacacaoInter._COI = _COI
            ' The message boxes below are shown instead of rethrowing, so a False return is the
            ' caller's only sign of failure.
            retorno = _ExcluirOperacacaoInter.ExcluirOperacoesInternas()
            If retorno = False Then
                Throw New ExcluirOperacoesInternasExceptions("Não conseguimos completar a operação !!!.")
            Else

                '-------------------------------------------------------------------
                'vamos gerar o log do sistema
                _log = New KeyLog
                'informações do cabeçalho
                Dim loginfo As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                'msg de log
                msgLog = "Excluiu Operação Interna " & CCoi & "-" & txtNCoi.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, loginfo)
                _log = Nothing
                GC.Collect()
                '--------------------------------------------------------------------------
            End If

        Catch ex As ExcluirOperacoesInternasExceptions
            frmModalGlobal = New MetroMessageBox("Faltam Informações!.", ex.Message, MetroMessageBoxIcon.Information, MsgBoxStyle.OkOnly, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBoxIcon.Error, MsgBoxStyle.OkOnly, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
        Return retorno
    End Function

    ''' <summary>
    ''' Clears the inputs when Limpar is True, always restores default selections, button states and
    ''' tags, and then shows tab page pagina.
    ''' </summary>
    Public Sub LimparControles(Optional Limpar As Boolean = False, Optional pagina As Integer = 0)

        '------------------------------------------------------------------------------------------
        If Limpar Then
            ' Only direct children of pnCadastros are cleared; controls nested in other containers
            ' keep their values.
            For Each ctrl As Control In pnCadastros.Controls

                If TypeOf ctrl Is SolarTextBox_ Then
                    Dim txt As SolarTextBox_ = CType(ctrl, SolarTextBox_)
                    If Limpar Then
                        txt.Text = ""
                    End If
                End If
            Next
            For Each ctrl As Control In pnCadastros.Controls
                If TypeOf ctrl Is CheckBox Then
                    Dim txt As CheckBox = CType(ctrl, CheckBox)
                    If Limpar Then
                        txt.Checked = False
                    End If
                End If
            Next

        End If
        If dtCentroDecustos IsNot Nothing Then
            If dtCentroDecustos.Rows.Count > 0 Then

                ' The cost-centre selection is reset only when cost centres were loaded.
                cboCCusto.SelectedValue = 1
            End If
        End If

        ' Resetting the label makes every method that reads the code get 0, so update, delete and
        ' the CFOP list refuse to act until a record is loaded.
        lblCCoi.Text = "Operação Interna Código :00000"
        txtBase.Text = "100,00"
        ' cboClass_ is assigned twice in this block; its final value is "OS".
        cboClass_.Text = "TODAS"
        cboClass.Text = "TODAS"
        cboTipo.Text = "Todos"
        cboTipo_.Text = "ENTRADA"
        cboClass_.Text = "OS"
        btnNovo.Text = "&Novo"
        btnEditar.Text = "&Editar"
        btnNovo.Enabled = True
        btnEditar.Enabled = False
        btnPesquisar.Enabled = True
        btnExcluir.Enabled = False
        optNCoi.Checked = True

        ' With every tag set to "nao", neither save mode in GravarDados matches, so saving does
        ' nothing and returns False until the btnNovo or btnEditar tag is changed.
        btnNovo.Tag = "nao"
        btnEditar.Tag = "nao"
        btnPesquisar.Tag = "nao"
        btnExcluir.Tag = "nao"
        _CCOI = 0
        _NCOI = ""

        'posiciona o tabpage
        tabDados.SelectedIndex = pagina

    End Sub

    ''' <summary>
    ''' Returns the current user's permission table for the "OPERAÇÕES" module; on any failure a
    ''' message is shown and Nothing is returned, so callers must check for Nothing.
    ''' </summary>
    Public Function ChecarPermissaoUsuarioModulo() As DataTable

        ' Cleared first so a result from an earlier call can never be returned after a failure.
        permissaoUsuario = Nothing
        Try
            _ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo
            Try
                permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "OPERAÇÕES", 0)
            Catch ex As ObterPermissaoUsuarioAoModuloExceptions
                frmModalGlobal = New MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.", MetroMessageBoxIcon.Information, MsgBoxStyle.OkOnly, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBoxIcon.Error, MsgBoxStyle.OkOnly, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try
        Return permissaoUsuario

    End Function

    ''' <summary>
    ''' Looks up one management account by code and writes it into txtCCONTA in the layout that
    ''' GravarDados splits by position.
    ''' </summary>
    Public Sub DadosDaConta(idCCOnta As Integer)
        Try
            ObterRelacaoContaGerencial = New Cadastro.BLL.ObterRelacaoContaGerencialBo

            Dim tabelaContaG As New DataTable
            tabelaContaG = ObterRelacaoContaGerencial.ObterRelacaoContaGerencial(0, idCCOnta, "", "", "", "", "", "", "", "", Nothing, "")
            If tabelaContaG Is Nothing Then
                ' A Nothing table is reported with the message that asks the user to contact
                ' support.
                Throw New ObterRelacaoContaGerencialExceptions
            End If
            If tabelaContaG.Rows.Count = 0 Then
                ' An empty result is reported through the general handler, naming the code that
                ' was searched for.
                Throw New Exception("Não Encontramos correspondências em sua base de dados para este parâmetro informado :" & idCCOnta)
            End If
            ' Example: CConta 12 and NConta "VENDAS" give "00012  VENDAS", with exactly two spaces
            ' so that the name starts at character 8.
            txtCCONTA.Text = ZeroFill(tabelaContaG.Rows.Item(0).Item("CConta").ToString, 5) & "  " & tabelaContaG.Rows.Item(0).Item("NConta").ToString

        Catch ex As ObterRelacaoContaGerencialExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar os registros dos cadastros de Contas Gerenciais em sua base de dados." & vbNewLine & _
                                    "Informe o problema ao Suporte.", MetroMessageBoxIcon.Error, MsgBoxStyle.OkOnly, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBoxIcon.Error, MsgBoxStyle.OkOnly, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ObterRelacaoContaGerencial = Nothing
            GC.Collect()
        End Try
    End Sub

#End Region

End Class
