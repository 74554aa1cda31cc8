' Manages the DRE standards and their model lines on the parameter form, through business-layer
' objects and modal message boxes. CarregaPadrao fills the standards combo and sets
' idPadraoDReSelecionado to the standard flagged "uso". Deleting or re-flagging a standard reloads
' that list afterwards. The account picker and RelacaoContas store a chosen account in txtCConta,
' dtContas and the field Natu. AdicionarModelos reads that state to insert a line under the
' selected standard, then ObterModeloPorIdPadrao rebuilds the grid and appends a closing "="
' result row. Successful changes write a KeyLog entry under _pathApp\LOG.
Imports System.Drawing.Imaging
Imports Key.LOG
Imports Cadastro.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports VIew.Cadastros
Imports Solar.Core
Partial Public Class frmParametro
    Inherits System.Windows.Forms.Form

#Region "chama Pesquisa de Contas"
    ''' <summary>
    ''' Opens the account search dialog preset by the sign checkbox and routes its result in one of
    ''' two ways. A plain account code is looked up through RelacaoContas. A code returned with a
    ''' nature is written straight into txtCConta and keeps that nature in the field Natu.
    ''' </summary>
    Public Sub ChamaFormPesquisaContas()

        Try
            ' The wait window is closed before ShowDialog so it does not sit over the modal
            ' dialog. The Finally block closes it again in case an exception occurs before that
            ' point.
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormContas = New frmConsultaContaGerencial
            oFormContas.dtConfigGeral = dtConfigGeral
            oFormContas.usuario = usuario
            oFormContas.DadosEmpresaLogada = DadosEmpresaLogada
            Dim Natur As String = ""
            ' chkMenos selects debit and anything else selects credit, so an unchecked chkMenos
            ' always opens the search on credit accounts.
            If chkMenos.Checked Then
                Natur = "D"
            Else
                Natur = "C"
            End If

            If Natur = "C" Then
                oFormContas.cboClass.Text = "CRÉDITO"

            Else
                oFormContas.cboClass.Text = "DÉBITO"
            End If
            oFormContas.cboTipo.Text = "ANALÍTICA"
            ' The dialog outputs and the form-level Natu are cleared first, so a cancelled search
            ' leaves no result from an earlier search behind.
            oFormContas.Natu = ""
            oFormContas.CCOnta = ""
            oFormContas.NCOnta = ""
            Natu = ""


            Wait.BLL.Wait.Close()

            oFormContas.ShowDialog()



            ' Val turns an empty or non-numeric code into 0, so closing the dialog without a
            ' choice changes nothing.
            If Val(oFormContas.CCOnta) > 0 Then
                If oFormContas.Natu = "" Then
                    RelacaoContas(oFormContas.CCOnta.ToString.Trim)
                Else
                    Natu = oFormContas.Natu.Trim
                    ' The text keeps the code, a space, then the name, with " - AG" appended.
                    ' AdicionarModelos later splits the text at that space.
                    txtCConta.Text = ZeroFill(oFormContas.CCOnta.ToString(), 5) & " " & oFormContas.NCOnta.ToString.Trim & " - AG"
                End If


            End If

            btnAddModelo.Focus()

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try

    End Sub
#End Region

#Region "Obter Dados Relação Padrões DRe"
    ''' <summary>
    ''' Rebuilds the standards combo from ObterRelacaoPadraoDre. The preselected entry is the last
    ''' row whose "uso" column is true, or the first row if no row is flagged. When no row is
    ''' flagged, idPadraoDReSelecionado keeps whatever value it had before.
    ''' </summary>
    Public Sub CarregaPadrao()
        cboPadroes.Items.Clear()
        Dim indiceIniciado As Integer = 0
        Dim i As Integer
        Try
            _ObterRelacaoPadraoDreBo = New ObterRelacaoPadraoDreBo()
            dtPadrao = _ObterRelacaoPadraoDreBo.ObterRelacaoPadraoDre()
            If dtPadrao Is Nothing Then Throw New ObterRelacaoPadraoDreExceptions("Não existem dados a serem exibidos, pois não há padrões de DRE cadastrados nesta base de dados.")
            i = 0
            For Each row As DataRow In dtPadrao.Rows
                Dim ID As Integer = row("ID")
                Dim Decricao As String = row("Descricao").ToString
                ' "uso" is converted implicitly to Boolean. If several rows are flagged, each one
                ' overwrites the index and id, so the last flagged row wins.
                If row("uso") Then
                    indiceIniciado = i
                    idPadraoDReSelecionado = ID
                End If
                ' Each item shows the id passed through ZeroFill with width 2, then a space and
                ' the description.
                cboPadroes.Items.Add(ZeroFill(ID.ToString, 2) & " " & Decricao.ToString)
                i += 1
            Next
            cboPadroes.SelectedIndex = indiceIniciado

        Catch ex As ObterRelacaoPadraoDreExceptions
            frmModalGlobal = New MetroMessageBox("Não Existem dados para Exibição", ex.Message, MetroMessageBoxIcon.Exclamation, MetroMessageBoxButtons.OK)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK)
            frmModalGlobal.ShowDialog()
        Finally
            ' The count is written in Finally, so after an error it shows how many rows were added
            ' before the failure.
            lblPadroes.Text = "Nº de Padrões : " & i
            _ObterRelacaoPadraoDreBo = Nothing
            GC.Collect()
        End Try
    End Sub
#End Region

#Region "Excluir Padrões DRe"
    ''' <summary>
    ''' Deletes the selected standard, shows a confirmation and logs the action. A missing selection
    ''' raises an exception that the generic handler shows as "Erro.". The combo is reloaded in
    ''' every case.
    ''' </summary>
    Public Sub ExcluirPadraoDRE()
        Try
            If idPadraoDReSelecionado > 0 Then

                _ExcluirPadraoDREbo = New ExcluirPadraoDREBo()
                Dim retorno As Boolean
                retorno = _ExcluirPadraoDREbo.ExcluirPadraoDRE(idPadraoDReSelecionado)
                If retorno Then
                    frmModalGlobal = New MetroMessageBox("Tudo parece Bem.", "Registro Excluído com Sucesso.", MetroMessageBoxIcon.Information, MetroMessageBoxButtons.OK)
                    frmModalGlobal.ShowDialog()

                    '   log Aqui

                    _log = New KeyLog()
                    ' The key passed to KeyLog.Log is built from the user code, the user name and
                    ' the short date processed by PreparaStringNFe. The message uses
                    ' pipe-separated fields: action, user, Windows user name and full timestamp.
                    Dim cripto As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString(), True, True)
                    msgLog = "Excluiu Padrão DR-e|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                    _log.Log(_pathApp & "\LOG\", msgLog, cripto)
                    _log = Nothing
                    GC.Collect()

                End If
            Else
                Throw New ObterRelacaoPadraoDreExceptions("Você precisa selecionar antes um padrão para então excluir ele.")
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK)
            frmModalGlobal.ShowDialog()
        Finally
            CarregaPadrao()
            _ExcluirPadraoDREbo = Nothing
            GC.Collect()
        End Try
    End Sub
#End Region

#Region "alterar USO Padrões DRe"
    ''' <summary>
    ''' Calls AlterarPadrao_PadraoDre with True for the selected standard, marking it as the one in
    ''' use. It then logs the change and reloads the combo, so the flagged row becomes the
    ''' preselected one.
    ''' </summary>
    Public Sub AlteraPadrao_PadraoDRe()
        Try
            If idPadraoDReSelecionado > 0 Then

                _AlterarPadrao_PadraoDreDBo = New AlterarPadrao_PadraoDreBo()
                Dim retorno As Boolean
                retorno = _AlterarPadrao_PadraoDreDBo.AlterarPadrao_PadraoDre(idPadraoDReSelecionado, True)
                If retorno Then
                    frmModalGlobal = New MetroMessageBox("Tudo parece Bem.", "Registro Alterado com Sucesso.", MetroMessageBoxIcon.Information, MetroMessageBoxButtons.OK)
                    frmModalGlobal.ShowDialog()

                    '   log Aqui
                    _log = New KeyLog()
                    Dim cripto As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString(), True, True)
                    msgLog = "Alterou Padrão DR-e|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                    _log.Log(_pathApp & "\LOG\", msgLog, cripto)
                    _log = Nothing
                    GC.Collect()

                End If
            Else
                Throw New ObterRelacaoPadraoDreExceptions("Você precisa selecionar antes um padrão para então poder altera-lo.")
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK)
            frmModalGlobal.ShowDialog()
        Finally
            CarregaPadrao()
            _ExcluirPadraoDREbo = Nothing
            GC.Collect()
        End Try
    End Sub

#End Region

#Region "Relação Contas"
    ''' <summary>
    ''' Looks up one analytic account by code, filtered by the nature from the sign checkboxes. On
    ''' success it writes the code and name into txtCConta and leaves the result in dtContas for
    ''' AdicionarModelos.
    ''' </summary>
    Public Sub RelacaoContas(ByVal CConta As Integer)

        Try
            If Val(CConta) > 0 Then
                ' The field is cleared before the lookup, so a failed or empty lookup leaves no
                ' stale account on screen.
                txtCConta.Text = ""
                _ObterRelacaoContas = New ObterRelacaoContaGerencialBo()

                ' This local Natu hides the form-level field. With neither chkMenos nor chkMais
                ' checked, an empty nature is passed.
                Dim Natu As String = ""
                If chkMenos.Checked Then
                    Natu = "D"
                ElseIf chkMais.Checked Then
                    Natu = "C"
                End If
                dtContas = _ObterRelacaoContas.ObterRelacaoContaGerencial(0, CConta, "", "", "", "", "", Natu, "A", "", Nothing, "")
                If dtContas Is Nothing Then
                    Throw New ObterRelacaoContaGerencialExceptions()
                Else
                    ' Only the first returned row is used.
                    If dtContas.Rows(0).Item("CConta").ToString <> "" Then txtCConta.Text = ZeroFill(dtContas.Rows(0).Item("CConta").ToString(), 5) + " " + dtContas.Rows(0).Item("NConta").ToString.Trim


                End If
            End If
        Catch ex As ObterRelacaoContaGerencialExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Contas Gerenciais.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & "Informe o problema ao Suporte.", MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoContas = Nothing
            GC.Collect()
        End Try

    End Sub
#End Region

#Region "Adicionar Modelos no D.R.e"
    ''' <summary>
    ''' Validates the inputs, works out the account type and operator, inserts one model line and
    ''' returns True on success. On success it also logs, clears the sign checkboxes and reloads the
    ''' model grid. Any exception is shown and the method returns False.
    ''' </summary>
    Public Function AdicionarModelos() As Boolean
        Dim _RetornoInsertModelo As Boolean = False
        Dim _currentIDMatriz As Integer?

        Try

            Dim Da_Conta As String
            Dim TipoConta As String
            Dim Operador As String
            Dim Desconto_Da_Conta As String

            ' The rules below reject four cases. Both matrix description and account are empty. A
            ' reducing account is given with a percentage of 100 or more, for example 100 is
            ' rejected and 99.5 passes. An account is given with neither a description nor a
            ' reducing account. A reducing account is given without an account.
            If txtDmatriz.Text.Trim = "" AndAlso txtCConta.Text.Trim = "" Then Throw New ObterRelacaoPadraoDreExceptions("Faltam dados para continuar.")
            If txtContaRedutora.Text.Trim <> "" AndAlso isNumero(txtPercent.Text.Trim) >= 100 Then Throw New ObterRelacaoPadraoDreExceptions("Se você está querendo criar uma conta para Abater de " & txtContaRedutora.Text.Trim & ", deverá então utilizar um % percentual menor que 100%.")
            If txtDmatriz.Text.Trim = "" AndAlso txtCConta.Text.Trim <> "" AndAlso txtContaRedutora.Text.Trim = "" Then Throw New ObterRelacaoPadraoDreExceptions("Faltam dados para continuar.")
            If txtContaRedutora.Text.Trim <> "" AndAlso txtCConta.Text.Trim = "" Then Throw New ObterRelacaoPadraoDreExceptions("Faltam dados para continuar.")

            _AdicionarModelos_DRe = New AdicionarModelos_DReBo()

            ' A matrix description is stored only for lines without an account. When an account is
            ' chosen, Da_Conta stays empty.
            Da_Conta = ""
            If txtCConta.Text.Trim = "" Then
                Da_Conta = txtDmatriz.Text.Trim
            Else
                Da_Conta = ""

            End If

            ' If txtCConta does not start with a positive code, dtContas is emptied so an earlier
            ' lookup cannot decide the operator below.
            If Val(ExtencaoSolar.Left(txtCConta.Text.Trim, 5)) <= 0 Then
                dtContas.Clear()
            End If

            Desconto_Da_Conta = txtContaRedutora.Text.Trim

            TipoConta = ""
            Operador = ""
            If Da_Conta <> "" Then

                If txtCConta.Text.Trim = "" Then
                    dtContas.Clear()
                End If

                ' The checkboxes are read in the order minus, equal, plus, so when several are
                ' ticked the last match wins, with plus over the others.
                If chkMenos.Checked = True Then
                    Operador = "-"
                End If

                If chkIgual.Checked = True Then
                    Operador = "="
                End If

                If chkMais.Checked = True Then
                    Operador = "+"
                End If
            End If

            ' Later steps override earlier ones. The looked-up account's nature comes first, then
            ' a reducing account forces D and "-", then a nature from the search dialog. For
            ' example, an account of nature C with a reducing account gives D and "-". If the
            ' dialog also returned "C", the result becomes C and "+".
            If dtContas.Rows.Count > 0 Then
                If dtContas.Rows(0).Item("Natu").ToString = "D" Then
                    TipoConta = "D"
                    Operador = "-"
                Else
                    TipoConta = "C"
                    Operador = "+"
                End If

            End If

            If txtContaRedutora.Text.Trim <> "" Then
                TipoConta = "D"
                Operador = "-"
            End If
            If Natu <> "" Then
                If Natu = "D" Then
                    Operador = "-"
                    TipoConta = "D"
                ElseIf Natu = "C" Then
                    Operador = "+"
                    TipoConta = "C"
                End If
            End If


            ' An empty label gives a null parent. A non-numeric label makes CInt throw, and the
            ' handler catches it.
            _currentIDMatriz = Nothing
            If lblID_Matriz.Text.Trim <> "" Then
                _currentIDMatriz = CInt(lblID_Matriz.Text)
            End If


            ' A null Integer? compared with 0 yields Nothing, which If treats as False. The
            ' warning therefore appears only with a real parent id and a matrix line with no
            ' account code.
            If _currentIDMatriz > 0 Then
                If Da_Conta.Trim <> "" Then
                    If Val(ExtencaoSolar.Left(txtCConta.Text.Trim, 5)) <= 0 Then
                        frmModalGlobal = New MetroMessageBox("Preste Atenção neste AVISO!!!.", "Percebemos que está tentando ENCAIXAR uma conta MATRIZ abaixo de um nível já existente, porém não está seguindo o fluxo." & vbNewLine & "Relaxe, isto não é um poblema. Acontece que se por ventura se ARREPENDER depois, não aconselhamos EXCLUIR esse nível Matriz, tudo bem excluir seus FILHOS, mais se optar em excluir o nível Matriz, sua fonte de Origem que é o nível que escolheu para colocar ACIMA dela também será excluído, e isso irá desconfigurar TODO seu MODELO de D.R.E, levando você a ter que recriar ele do ZERO." & vbNewLine & "Você foi avisado.", MetroMessageBoxIcon.Exclamation, MetroMessageBoxButtons.OK)
                        frmModalGlobal.ShowDialog()
                    End If
                End If
            End If

            ' The account arguments depend on whether a reducing account is set. Without one, the
            ' code and name are split from txtCConta: "00012 VENDAS" gives code "00012" and name
            ' "VENDAS", from character 7 onward. With one, the code is empty, the whole txtCConta
            ' text is sent as the name, and the reducing account is passed last.
            _RetornoInsertModelo = _AdicionarModelos_DRe.AdicionarModelos_DRe(idPadraoDReSelecionado, _currentIDMatriz, Da_Conta, IIf(Desconto_Da_Conta.Trim = "", ExtencaoSolar.Left(txtCConta.Text.Trim, 5), ""), IIf(Desconto_Da_Conta.Trim = "", Mid(txtCConta.Text.Trim, 7, 100), txtCConta.Text.Trim), isNumero(txtPercent.Text.Trim), TipoConta, Operador, Desconto_Da_Conta)

            If _RetornoInsertModelo Then
                frmModalGlobal = New MetroMessageBox("Tudo parece Bem.", "Registro Adicionado com Sucesso.", MetroMessageBoxIcon.None, MetroMessageBoxButtons.OK)
                frmModalGlobal.ShowDialog()
                _log = New KeyLog()
                Dim cripto As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString(), True, True)
                msgLog = "Adicionou Modelo DR-e|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, cripto)
                _log = Nothing
                GC.Collect()
                chkMais.Checked = False
                chkIgual.Checked = False
                chkMenos.Checked = False
            End If
            Return _RetornoInsertModelo

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK)
            frmModalGlobal.ShowDialog()
        Finally
            ' The grid is reloaded only after a successful insert, and that reload also clears
            ' txtCConta and txtDmatriz.
            If _RetornoInsertModelo Then ObterModeloPorIdPadrao()
            _AdicionarModelos_DRe = Nothing
            GC.Collect()
        End Try

        ' This is reached only when an exception was caught.
        Return False ' deu Erro?
    End Function
#End Region

#Region "Obter Modelo Por ID Padrão"
    ''' <summary>
    ''' Rebuilds the model grid for the selected standard. It copies each model row into the table
    ''' from TabelaModelo, appends a final result row and passes the table to FormarDre.
    ''' </summary>
    Public Sub ObterModeloPorIdPadrao()

        Try
            ' With no standard selected, it only closes the wait window and returns. The Finally
            ' block still runs VerificaDadosDataGridModelo.
            If idPadraoDReSelecionado <= 0 Then
                Wait.BLL.Wait.Close()
                Exit Sub
            End If
            Dim dt As DataTable
            dt = Me.TabelaModelo
            Me.dgModelo.DataSource = dt

            _ObterModelo_PadraoDReBo = New ObterModelo_PadraoDReBo()
            Dim dr As DataRow
            dtModelo = _ObterModelo_PadraoDReBo.ObterModelo_PadraoDRe(idPadraoDReSelecionado)
            For Each row As DataRow In dtModelo.Rows
                dr = dt.NewRow
                dr("id_matriz") = row("id_matriz").ToString
                dr("id") = row("id").ToString
                dr("ID_Padrao") = row("ID_Padrao").ToString
                dr("CConta") = row("CConta").ToString

                dr("NConta") = row("NConta").ToString
                dr("Natur") = row("Natu").ToString
                ' An empty percentage is shown as 100.
                If Not String.IsNullOrEmpty(row("xPorCento").ToString) Then
                    dr("xPorCento") = row("xPorCento").ToString
                Else
                    dr("xPorCento") = 100
                End If

                If String.IsNullOrEmpty(dr("CConta")) Then dr("CConta") = ""
                dr("daContaMatriz") = row("daContaMatriz").ToString

                ' Lines without an account are matrix headings. They show Descricao_Matriz, or
                ' NConta when that is blank.
                If row("CConta").ToString = "" Then
                    dr("Descricao") = row("Descricao_Matriz").ToString
                    If dr("Descricao").ToString.Trim = "" Then
                        dr("Descricao") = row("NConta").ToString
                    End If
                Else
                    dr("Descricao") = row("NConta").ToString
                End If
                dr("Operador") = row("Operador").ToString
                dr("remover") = My.Resources.lixeira16Preto
                dt.Rows.Add(dr)
            Next

            'vamos adicinar a linha LUCRO LIQUIDO

            dr = dt.NewRow
            ' The closing row is built here rather than loaded. It has fixed id and id_matriz
            ' "99", no account and the "=" operator.
            dr("id_matriz") = "99"
            dr("id") = "99"
            dr("ID_Padrao") = Me.idPadraoDReSelecionado
            dr("CConta") = ""

            dr("Descricao") = "RESULTADO LÍQUIDO DO EXERCÍCIO"
            dr("Operador") = "="
            dr("remover") = My.Resources.lixeira16Preto
            dt.Rows.Add(dr)

            dgModelo.DataSource = dt
            ' The inputs are cleared so the next AdicionarModelos call starts without a parent or
            ' account.
            Me.lblID_Matriz.Text = ""
            Me.lblID_Matriz.Text = ""
            txtCConta.Text = ""
            txtDmatriz.Text = ""

            FormarDre(dt)

        Catch ex As Exception
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK)
            frmModalGlobal.ShowDialog()
        Finally
            ' This runs in Finally, so the grid check also runs after an error.
            VerificaDadosDataGridModelo()
            _ObterModelo_PadraoDReBo = Nothing
            GC.Collect()
        End Try

    End Sub
#End Region

End Class
