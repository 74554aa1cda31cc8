' Fills the third-party cheque conciliation form from data-access objects. It looks up people,
' banks, managerial accounts and the seller's group, loads one cash entry with its matching cheque
' and attachments, and deletes cheques with a log entry. The person lookups share the form fields
' _ObterRelacaoPessoas, _Pessoa, _Cliente, _Funcionario and _Fornecedor: each call creates them,
' fills them and sets them back to Nothing in Finally, so they are valid only during a call. The
' search dialogs pass the chosen code on to DadosPessoa or write it into txtCConta. Relaciona
' needs idCaixa set beforehand and stores the found cheque's ID in idCheque.
Imports Financeiro.BLL
Imports System.IO
Imports Match = System.Text.RegularExpressions.Match
Imports System.Text.RegularExpressions
Imports Cadastro.BLL
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmConcChequeTerceiros
    Inherits Form


#Region "Relacionamentos"

    ''' <summary>
    ''' Resolves codigoCaixa for a person looked up as type "FUN", taking CGru from the first
    ''' returned row. A code of zero or less returns at once and leaves codigoCaixa unchanged. Every
    ''' error ends in a modal message and never reaches the caller.
    ''' </summary>
    Public Sub RelacaoVendedor(ByVal CClifor As Integer)
        Try
            If Val(CClifor) <= 0 Then Exit Sub
            _ObterRelacaoPessoas = New ObterRelacaoClientesBo
            _Pessoa = New Pessoa
            _Cliente = New Cliente
            _Funcionario = New Funcionario
            _Fornecedor = New Fornecedor
            _Pessoa.IdClifor = CClifor
            _Pessoa.Tipo = "FUN"

            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor

            dtVendedor = _ObterRelacaoPessoas.ObterRelacaoClientes()
            ' A Nothing table is turned into ObterRelacaoClientesExceptions so that the specific
            ' "collecting records" message is shown instead of the generic one.
            If dtVendedor Is Nothing Then
                Throw New ObterRelacaoClientesExceptions
            End If

            If dtVendedor.Rows.Count > 0 Then
                codigoCaixa = dtVendedor.Rows(0).Item("CGru").ToString
            Else
                ' With no linked employee, configuration key 572 in dv decides what happens. If
                ' the key is missing, the linking error is raised; if Dados is 1, the same lookup
                ' runs once more; any other Dados value leaves codigoCaixa untouched with no
                ' message. dv keeps this RowFilter after the method returns.
                filtro = "CHAVE = 572"
                dv.RowFilter = filtro
                If dv.Count > 0 Then
                    If Val(dv.Item(0).Row.Item("Dados").ToString) = 1 Then
                        ' The retry sends exactly the same _ObterRelacaoPessoas settings as the
                        ' first call, so its outcome depends only on what the lookup returns this
                        ' time.
                        dtVendedor = _ObterRelacaoPessoas.ObterRelacaoClientes()
                        If dtVendedor.Rows.Count > 0 Then
                            codigoCaixa = dtVendedor.Rows(0).Item("CGru").ToString
                        Else
                            Throw New Exception("Você precisa vincular o usuario : " & usuario.NUsuario & ", à um cadastro de Funcionário no módulo Cadastro de Pessoas antes de prosseguir." & vbNewLine & "Você também poderá definir uma chave de configuração para o vendedor padrão alterando a chave : 572")
                        End If
                    End If
                Else
                    Throw New Exception("Você precisa vincular o usuario : " & usuario.NUsuario & ", à um cadastro de Funcionário no módulo Cadastro de Pessoas antes de prosseguir." & vbNewLine & "Você também poderá definir uma chave de configuração para o vendedor padrão alterando a chave : 572")
                End If
            End If
        Catch ex As ObterRelacaoClientesExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Vendedor.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & "Informe o problema ao Suporte.")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            ' Shared lookup fields are cleared on every exit path, so other methods cannot reuse
            ' them after this call.
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            _ObterRelacaoPessoas = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the person search dialog and, when a person is chosen, passes the code to DadosPessoa
    ''' with bytOp as the target field selector. With the default of 0, DadosPessoa matches none of
    ''' its field cases, so no text box changes.
    ''' </summary>
    Public Sub ChamaFormPesquisaPessoa(Optional ByVal bytOp As Byte = 0)

        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

            oFormPessoa = New VIew.Cadastros.frmConsultaPessoas
            oFormPessoa.dtConfigGeral = dtConfigGeral
            oFormPessoa.usuario = usuario
            oFormPessoa.DadosEmpresaLogada = DadosEmpresaLogada

            ' The wait window is closed before ShowDialog so it does not sit over the modal
            ' search. Finally closes it again in case an exception came before this line.
            Wait.BLL.Wait.Close()
            oFormPessoa.ShowDialog()

            If Val(oFormPessoa.CClifor) > 0 Then
                DadosPessoa(Val(oFormPessoa.CClifor), True, bytOp)
            End If
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Looks up a person by code and writes code, hyphen and name into the box chosen by bytCampo:
    ''' 1 gives txtCPort, 2 gives txtCEmit, 3 gives txtEnv, and any other value writes nothing. The
    ''' code goes through ZeroFill(5); Relaciona reads txtCPort back with Left(5), so the first five
    ''' characters must remain the code.
    ''' </summary>
    Public Sub DadosPessoa(ByVal CClifor As String, Optional ByVal mostrarmensagemErro As Boolean = True, Optional ByVal bytCampo As Byte = 1)
        Try
            If Val(CClifor) <= 0 Then Exit Sub
            _ObterRelacaoPessoas = New ObterRelacaoClientesBo
            _Pessoa = New Pessoa
            _Cliente = New Cliente
            _Funcionario = New Funcionario
            _Fornecedor = New Fornecedor
            ' Val reads only the leading digits, so text such as "00042-name" gives 42.
            _Pessoa.IdClifor = Val(CClifor)
            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor
            dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes()
            If dtPessoa.Rows.Count > 0 Then
                If bytCampo = 2 Then
                    txtCEmit.Text = dtPessoa.Rows(0).Item("CCLifor").ToString.ZeroFill(5) & "-" & dtPessoa.Rows(0).Item("NClifor").ToString
                ElseIf bytCampo = 1 Then
                    txtCPort.Text = dtPessoa.Rows(0).Item("CCLifor").ToString.ZeroFill(5) & "-" & dtPessoa.Rows(0).Item("NClifor").ToString
                ElseIf bytCampo = 3 Then
                    txtEnv.Text = dtPessoa.Rows(0).Item("CCLifor").ToString.ZeroFill(5) & "-" & dtPessoa.Rows(0).Item("NClifor").ToString
                End If
            Else
                ' With mostrarmensagemErro False, an unknown code is ignored silently; otherwise
                ' the thrown message reaches the generic handler below.
                If mostrarmensagemErro Then
                    Throw New Exception("Problemas ao Coletar informações de Pessoas.")
                End If
            End If
        Catch ex As AlterarClienteExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message)
            frmModalGlobal.ShowDialog()
        Catch ex As ObterRelacaoClientesExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Pessoas.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & "Informe o problema ao Suporte.")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoPessoas = Nothing
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' lblMensagem is shown only while dgvScanner has no rows.
    ''' </summary>
    Private Sub VerificaDados()
        If dgvScanner.Rows.Count = 0 Then
            lblMensagem.Visible = True
        Else
            lblMensagem.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Loads bank accounts into dtBancos and, unless apenasVariavel is True, lists them in cboBanco
    ''' after a "NÂO DEFINIDO" entry and selects that entry. cBanco is passed through to the query,
    ''' and txtBanco is handed to it only when the combo is being filled.
    ''' </summary>
    Public Sub RelacionaBancos(Optional ByVal apenasVariavel As Boolean = False, Optional ByVal cBanco As Integer = 0)
        Try
            dtBancos = New DataTable
            _ObterRelacaobancos = New ObterRelacaobancosBo
            Dim ctrl As New Control
            ctrl = txtBanco

            If apenasVariavel Then ctrl = Nothing
            dtBancos = _ObterRelacaobancos.ObterRelacaobancos(cBanco, , , , , , , ctrl)

            ' With apenasVariavel the method stops here, so only dtBancos changes and cboBanco is
            ' left alone.
            If apenasVariavel Then Exit Sub
            ' Items are appended to whatever cboBanco already holds.
            cboBanco.Items.Add("NÂO DEFINIDO")
            If dtBancos.Rows.Count > 0 Then
                For Each item As DataRow In dtBancos.Rows
                    ' Each entry shows the bank code through ZeroFill(2), the name through
                    ' AlinT(30), then the account through AlinT(8) and its digit, in the layout
                    ' "code-name | account-digit ".
                    Dim banco As String = String.Format("{0}-{1} | {2}-{3} ", item("CBco").ToString.ZeroFill(2), item("NBco").ToString.AlinT(30), item("CCor").ToString.AlinT(8), item("digCC").ToString)
                    cboBanco.Items.Add(banco)
                Next
            End If
            cboBanco.SelectedIndex = 0
        Catch ex As ObterRelacaoNCMExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Consulta de Agências / Contas Bancárias", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaobancos = Nothing
        End Try

    End Sub


    ''' <summary>
    ''' Opens the managerial account search preset to analytic accounts of the class given by _DC: C
    ''' gives CRÉDITO and any other value gives DÉBITO, with _bancos off. A chosen code fills
    ''' txtCConta as code, space and name, and also becomes contaPadraoCX_VENDA. Cancelling leaves
    ''' both unchanged, and txtCConta gets focus either way.
    ''' </summary>
    Public Sub ChamaFormPesquisaContas(ByVal _DC As DC)
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

            oFormContas = New VIew.Cadastros.frmConsultaContaGerencial
            oFormContas.dtConfigGeral = dtConfigGeral
            oFormContas.usuario = usuario
            oFormContas.DadosEmpresaLogada = DadosEmpresaLogada

            If _DC = DC.C Then
                oFormContas.cboClass.Text = "CRÉDITO"
            Else
                oFormContas.cboClass.Text = "DÉBITO"
            End If
            oFormContas.cboTipo.Text = "ANALÍTICA"
            oFormContas._bancos = False
            Wait.BLL.Wait.Close()
            oFormContas.ShowDialog()
            If Val(oFormContas.CCOnta) > 0 Then
                txtCConta.Text = oFormContas.CCOnta.ToString.Trim.ZeroFill(5) & " " & oFormContas.NCOnta.ToString.Trim
                contaPadraoCX_VENDA = oFormContas.CCOnta.ToString.Trim.ZeroFill(5)
            End If
            txtCConta.SelectAll()
            txtCConta.Focus()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

#End Region


    ''' <summary>
    ''' Deletes the cheque identified by cheque and cport, writes a log line and returns the form
    ''' field retorno. A cport of 0 is rejected before any delete. retorno is set by the delete call
    ''' before logging, so if logging throws, the error is shown but True is still returned.
    ''' </summary>
    Public Function ExcluirRegistro(ByVal cheque As String, ByVal cport As Integer) As Boolean
        retorno = False
        Try
            Dim stemp As String = ""
            stemp = cport
            If Val(stemp) = 0 Then Throw New ExcluirAPNExceptions("Você precisa selecionar antes um CHEQUE CADASTRADO para prosserguir !!!.")
            _ExcluirCHequeTerceiros = New ExcluirChequeTerceirosBo
            retorno = _ExcluirCHequeTerceiros.ExcluirChequeTerceiros(, cheque, cport)
            If Not retorno Then Throw New ExcluirAPNExceptions("Não conseguimos completar a operação !!!.")
            _log = New Key.LOG.KeyLog
            ' The hash passed to the logger joins the user code, the user name and the short date
            ' after PreparaStringNFe.
            Dim hash As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe
            ' The log line records the cport, the document in txtDoc, the user, the Windows user
            ' name and the full timestamp, separated by "|".
            msgLog = "Excluiu Cheque de Terceiros ID : " & stemp & "-- Cheque : " & txtDoc.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, hash)
            _log = Nothing
            GC.Collect()

        Catch ex As ExcluirAPNExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Faltam Informações!.", ex.Message, 6)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message)
            frmModalGlobal.ShowDialog()
        End Try
        Return retorno
    End Function

    ''' <summary>
    ''' Loads the cash entries for idCaixa into the form, then for each entry finds the matching
    ''' third-party cheque and its attachments. Every row overwrites the same controls, so with
    ''' several rows the last one wins. The locals declared before the query are not passed to it.
    ''' </summary>
    Public Sub Relaciona()
        _ObterRelacaoCX_Caixa = New ObterRelacaoCX_CaixaBo
        Try

            Dim p_Tipo As String = ""
            Select Case tipo_
                Case "D"
                    p_Tipo = "D"
                Case "C"
                    p_Tipo = "C"
            End Select

            Dim p_TipoFluxo As String = ""
            p_TipoFluxo = "CHEQUE"
            Dim idCaixaLocal As Integer = 0
            Dim CTran As Integer = 0
            Dim NTran As String = ""
            Dim CVDa As Integer = 0
            Dim NVD As String = ""
            Dim DOc As String = ""
            Dim DigitoVerificador As String = ""
            Dim Origem1 As String = lblOrigem.Text.Trim
            Dim Parcela As Integer = 0
            Dim Historico As String = ""
            Dim Valor As Double = 0.0
            Dim DEmis As Date? = Nothing
            Dim DVenc As Date? = Nothing
            Dim DMOv As Date? = Nothing
            If _valorCheque > 0 Then
                Valor = _valorCheque
            End If
            If _dovCheque.HasValue Then
                DEmis = FormatDateTime(_dovCheque.Value, DateFormat.ShortDate)
                DVenc = FormatDateTime(_dovCheque.Value, DateFormat.ShortDate)

            End If
            Dim CPort As Integer = 0
            If _cPortcheuqe > 0 Then
                CPort = _cPortcheuqe
            End If
            Dim tipoAgrupa As String = ""
            Dim valorAgrupado As Double = 0.0
            ' Apart from idCaixa, the "DEmis" field name and the final True, every argument here
            ' is empty, zero, False or Nothing.
            dtRelacaoFluxo = _ObterRelacaoCX_Caixa.ObterRelacaoCX_Caixa("", "", Nothing, Nothing, 0, "", "", 0.0, 0, "", "", idCaixa, "", 0, 0, "", 0, False, False, "", Nothing, False, Nothing, Nothing, "DEmis", "", "", Nothing, True)
            For Each item As DataRow In dtRelacaoFluxo.Rows
                docCaixa = item("Doc").ToString
                lblID.Text = item("ID").ToString
                lblDTEmis.Text = FormatDateTime(item("DEmis").ToString, DateFormat.ShortDate)
                dtDTEmis.Value = lblDTEmis.Text
                txtValor.Text = FormatNumber(item("Valor").ToString, 2)
                txtOrigem.Text = item("Origem1").ToString
                txtDoc.Text = item("Origem1").ToString
                ' Status "CONCILIAÇÃO" is shown as CONCILIAR; every other status, empty included,
                ' is shown as CONCILIADO.
                cboStatus.Text = If(item("Status").ToString = "CONCILIAÇÃO", "CONCILIAR", "CONCILIADO")
                mskDMov.Value = FormatDateTime(item("DMOv").ToString, DateFormat.ShortDate)
                mskDVenc.Value = FormatDateTime(item("DVenc").ToString, DateFormat.ShortDate)

                ''---------------------------------------------------------------------------------------------------------------------
                '' para anexar Imagens...
                ''---------------------------------------------------------------------------------------------------------------------
                _ObterRelacaoAnexoBo = New ObterRelacaoAnexoBo
                ' Attachments are matched by the document text and the first five characters of
                ' txtCPort, which at this point still holds what the box had before this row; the
                ' cheque lookup below refills it. The grid is rebound only when attachments exist,
                ' so an empty result leaves the previous grid and lblMensagem as they were.
                dtAnexos = _ObterRelacaoAnexoBo.ObterRelacaoAnexos(txtDoc.Text.Trim, txtCPort.Text.Trim.ToString.Left(5), , , "CHEQUE_TERCEIROS", " = ")
                If dtAnexos.Rows.Count > 0 Then
                    dgvScanner.DataSource = dtAnexos
                    VerificaDados()
                End If
                ''---------------------------------------------------------------------------------------------------------------------
                '' para anexar Imagens...
                ''---------------------------------------------------------------------------------------------------------------------
                _ObterRelacaoAnexoBo = Nothing
                GC.Collect()


                ' At most two cheque queries run. The first uses the entry's origin, client code,
                ' value and emission date as both range ends. If it finds nothing, the user is
                ' warned, SolarUIButtonRodape1_Click runs, and if dtChequeS then has rows, the
                ' query repeats with that row's value and client code 0. For example, if the first
                ' query is empty and dtChequeS holds a row of 150.00, the second query uses
                ' p_valor 150 and P_CClifor 0. The second pass leaves the loop right after its
                ' query, whatever it returns.
                Dim p_cont As Integer = 0
                Dim P_CClifor As Integer = Val(item("CClifor").ToString.Trim)
                Dim p_valor As Double = item("Valor").ToString.Trim.isNumero
                Do
                    _ObterRelacaoChequesBo = New ObterRelacaoChequesBo
                    dtMovBanco = _ObterRelacaoChequesBo.ObterRelacaoCheques("", item("Origem1").ToString.Trim, "", P_CClifor, "", p_valor, "", Nothing, "DEmis", CDate(item("DEmis").ToString.Trim), CDate(item("DEmis").ToString.Trim), "", "", 0, "", Nothing)
                    If p_cont <> 0 Then
                        Exit Do
                    End If
                    p_cont = 1
                    If (dtMovBanco.Rows.Count = 0) Then
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Atenção !!!.", "Não conseguimos encontrar o CHEQUE de terceiro que refere-se ao documento " & txtDoc.Text & vbNewLine & "Ajude-nos a encontrar por favor..", 6)
                        frmModalGlobal.ShowDialog()
                        SolarUIButtonRodape1_Click(Nothing, Nothing)
                        If (dtChequeS.Rows.Count > 0) Then
                            ' The string from FormatNumber is converted back to Double on
                            ' assignment to p_valor.
                            p_valor = FormatNumber(dtChequeS.Rows(0).Item("Valor").ToString.isNumero, 2)
                            dtEnv.CustomFormat = "dd/MM/yyyy"
                            ' When a fallback value is taken, dtEnv shows today's date in
                            ' dd/MM/yyyy.
                            dtEnv.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)
                            P_CClifor = 0
                        Else
                            Exit Do
                        End If
                    End If
                Loop Until dtMovBanco.Rows.Count <> 0

                If dtMovBanco.Rows.Count > 0 Then
                    ' The form is refilled from the cheque only when its row has a positive ID;
                    ' otherwise the cash-entry values stay on screen.
                    If Val(dtMovBanco.Rows.Item(0).Item("ID").ToString.Trim) > 0 Then
                        caminhoImagem = ""
                        ' The placeholder resource is set first so that a cheque without a photo
                        ' file does not keep the previous picture. Image.FromFile keeps the file
                        ' open while the image is in use.
                        picImagem.Image = My.Resources.sem
                        If System.IO.File.Exists(dtMovBanco.Rows.Item(0).Item("FOTO").ToString()) = True Then '' aqui verifico se o arquivo existe.
                            caminhoImagem = dtMovBanco.Rows.Item(0).Item("FOTO").ToString()
                            picImagem.Image = Image.FromFile(caminhoImagem)
                        End If

                        If IsDate(dtMovBanco.Rows.Item(0).Item("DEnv").ToString()) Then
                            dtEnv.CustomFormat = "dd/MM/yyyy"
                            dtEnv.Value = FormatDateTime(dtMovBanco.Rows.Item(0).Item("DEnv").ToString(), DateFormat.ShortDate)
                        Else
                            ' A single space as CustomFormat makes the picker appear blank when
                            ' DEnv is not a date.
                            dtEnv.CustomFormat = " "
                        End If

                        txtEnv.Text = dtMovBanco.Rows.Item(0).Item("CDest").ToString.ZeroFill(5) & "-" & dtMovBanco.Rows.Item(0).Item("NDest").ToString
                        txtDoc.Text = dtMovBanco.Rows.Item(0).Item("Doc").ToString
                        txtBanco.Text = dtMovBanco.Rows(0).Item("Banco").ToString
                        txtObs.Text = dtMovBanco.Rows(0).Item("Obs").ToString
                        txtCPort.Text = dtMovBanco.Rows.Item(0).Item("CPort").ToString.ZeroFill(5) & "-" & dtMovBanco.Rows.Item(0).Item("NPort").ToString
                        txtCEmit.Text = dtMovBanco.Rows.Item(0).Item("CEmit").ToString.ZeroFill(5) & "-" & dtMovBanco.Rows.Item(0).Item("NEmit").ToString
                        txtCCor.Text = dtMovBanco.Rows(0).Item("CCor").ToString
                        txtAgencia.Text = dtMovBanco.Rows(0).Item("Agencia").ToString
                        txtCPort.Text = dtMovBanco.Rows.Item(0).Item("CPort").ToString.ZeroFill(5) & "-" & dtMovBanco.Rows.Item(0).Item("NPort").ToString
                        txtCEmit.Text = dtMovBanco.Rows.Item(0).Item("CEmit").ToString.ZeroFill(5) & "-" & dtMovBanco.Rows.Item(0).Item("NEmit").ToString

                        ' idCheque keeps the found cheque's ID in a form field.
                        idCheque = Val(dtMovBanco.Rows(0).Item("ID").ToString)

                        ' Dates from the cheque replace the ones just shown from the cash entry.
                        lblDTEmis.Text = FormatDateTime(dtMovBanco.Rows(0).Item("DEmis").ToString, DateFormat.ShortDate)
                        dtDTEmis.Value = lblDTEmis.Text
                        mskDMov.Value = FormatDateTime(dtMovBanco.Rows(0).Item("DMOv").ToString, DateFormat.ShortDate)
                        mskDVenc.Value = FormatDateTime(dtMovBanco.Rows(0).Item("DVenc").ToString, DateFormat.ShortDate)

                    End If
                End If
                _ObterRelacaoCX_BancoBo = Nothing
                GC.Collect()

            Next


        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoCX_Caixa = Nothing
            GC.Collect()
        End Try

    End Sub


    ''' <summary>
    ''' Sets caminhoImagem from the clicked row's "Caminho" cell. Header clicks (RowIndex -1) and
    ''' the new-row placeholder clear it instead.
    ''' </summary>
    Private Sub dgvScanner_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvScanner.CellClick
        If e.RowIndex < 0 Then
            caminhoImagem = ""
            Exit Sub
        End If
        If dgvScanner.Rows(e.RowIndex).IsNewRow Then
            caminhoImagem = ""
        Else
            caminhoImagem = dgvScanner.Rows(e.RowIndex).Cells("Caminho").Value.ToString
        End If
    End Sub


End Class
