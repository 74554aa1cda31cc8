' Turns the sales quote on screen into a saved document, prints it, and records what the customer
' owes. IniciaGravacao first makes sure the document number in txtDoc is not already taken, then
' saves the sale header and its products, writes a log line, and calls ImprimirDocumento.
' ImprimirDocumento copies the form's state into the frmEscolhaOS print dialog. AdicionarAReceber
' works separately from form fields such as dtCOI, dtPessoa, tVDoc, oNumeroUltimoDocVr and
' lstDocs, so those must be filled before it is called. Each public routine closes the Wait
' indicator in its Finally block, whatever the outcome.
Imports Key.Entidades
Imports Vendas.BLL
Imports Key.BLL
Imports Key.LOG
Imports Loguin.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core
Imports Wait.BLL
Imports GENERIC.BLL
Imports System.IO
Imports Financeiro.BLL
Imports RPT.Vendas.Generic
Imports Cadastro.BLL
Imports View.Fiscal

Partial Public Class frmOrcamentoDeVendas
    Inherits Form


#Region "Variaveis"

#End Region

#Region "Atributos"



#End Region

#Region "Variaveis"

    'A idéia é para cada vez que abrir ele anteceder esse objeto

#End Region

    ''' <summary>
    ''' Passes everything the print dialog needs from this form into a new frmEscolhaOS and shows it
    ''' modally; any error is shown in a MetroMessageBox rather than raised to the caller.
    ''' </summary>
    Public Sub ImprimirDocumento()

        ' Nothing is printed while the conversion panel is showing.
        If pnConvert.Visible = True Then
            Exit Sub
        End If

        Try

            Dim f As New frmEscolhaOS

            'Configurando o Uninfe da Empresa logada.
            frmEscolhaOS.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada

            f.dtConfigGeral = Me.dtConfigGeral

            f._pathApp = Me._pathApp
            f.executavelUninfe = Me.executavelUninfe
            f.permissaoUsuario = Me.permissaoUsuario
            f.usuario = Me.usuario
            f.DadosEmpresaLogada = Me.DadosEmpresaLogada
            f.LinhaConexao = Me.LinhaConexao

            f.ShowInTaskbar = True

            f.dtPessoa = Me.dtPessoa

            f.txtDoc = Me.txtDoc.Text.Trim

            f.oVendedor = Me.txtCVend.Text.Trim

            ' The Tag values of the two pictures carry the billing-address and farm selections; a
            ' Nothing Tag throws here and the outer Catch reports it.
            f.picEnderecoCobranca = Me.picEnderecoCobranca.Tag.ToString().Trim()

            f.picFazendaCliente = Me.picFazendaCliente.Tag.ToString().Trim()

            f.dtLocalCliente = dtLocalCliente

            ' When there is no receipt form, f.dgParcelas is left as it is; when there is one, its
            ' installment grid or Nothing is passed on.
            If Me.oFormRecebimento IsNot Nothing Then

                If Me.oFormRecebimento.dgParcelas IsNot Nothing Then

                    f.dgParcelas = Me.oFormRecebimento.dgParcelas

                Else

                    f.dgParcelas = Nothing

                End If

            End If

            f.dtCoi = Me.dtCOI

            f.dtEmissao = Me.dtEmissao.Value

            ' Reads the first row of dtCOI, so dtCOI must have at least one row. For a PROPOSTA,
            ' the DIASVALIDADORCA text is added on a new line unless the trimmed, upper-cased
            ' observation already contains it.
            If Me.dtCOI.Rows(0).Item("Class").ToString() = "PROPOSTA" Then
                If Not Me.txtObsDiversas_1.Text.Trim().ToUpper().Contains(DIASVALIDADORCA) Then
                    f.txtObsDiversas = Me.txtObsDiversas_1.Text.Trim() + vbNewLine + DIASVALIDADORCA
                Else
                    f.txtObsDiversas = Me.txtObsDiversas_1.Text.Trim()
                End If
            Else

                f.txtObsDiversas = Me.txtObsDiversas_1.Text.Trim()

            End If

            f.dgvProdutos = Me.dgvProdutos

            f.mensagemPadrao1 = msgp1

            f.mensagemPadrao2 = msgp2

            f.dFuncionario = Me.dtVendedor

            Try

                dtProdutoLista = Nothing

            Catch ex As Exception

            End Try

            dtProdutoLista = New DataTable

            ' Takes a DataTable snapshot of the product grid, keeps it in dtProdutoLista, and
            ' hands it to the dialog along with the grid itself.
            dtProdutoLista = Me.dgvProdutos.GetDataTableFromDataGridView

            f.dtProdutoTMP = dtProdutoLista

            ' Blocks until the user closes the print dialog.
            f.ShowDialog()

        Catch ex As Exception

            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, msgIcone.erro)

            frmModalGlobal.ShowDialog()

        Finally

            Wait.BLL.Wait.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Saves the document and returns retorno; on a duplicate number it swaps in a fresh number
    ''' before saving, and every failure ends in a message box instead of an exception to the
    ''' caller.
    ''' </summary>
    Public Function IniciaGravacao() As Boolean

        retorno = False

        Try

            ' If both flags start False, a first clash shows the warning and sets both flags, so
            ' the loop checks once more. A second clash finds _JaPasseiPorIsso already True,
            ' leaves the swap flag False and leaves the loop. So there are at most two checks.
            While True

                Dim _teste As Boolean = False
                Dim resultado As String = ""

                resultado = Me.txtDoc.Text.Trim.PegaNUmerodeumaString

                _VerificoSeEsteNumeroDOc_EstaUSadoBO = New VerificoSeEsteNumeroDOC_EstaUSadoBO

                ' The number is checked against the type "OA" when the first filter option is
                ' selected; otherwise it uses the Class value from dtCOI.
                _teste = _VerificoSeEsteNumeroDOc_EstaUSadoBO.VerificoSeEsteNumeroDOC_EstaUSado(Me.txtDoc.Text.Trim.PegaNUmerodeumaString, If(cboFiltrar.SelectedIndex = 0, "OA", Me.dtCOI.Rows(0).Item("Class").ToString))


                If _teste Then

                    If _JaPasseiPorIsso = False Then

                        frmModalGlobal = New MetroMessageBox("Número já Utilizado.", "A Documento " & Me.txtDoc.Text.Trim & ", já foi utilizada por outro usuário do sistema, ou em outra sessão conectada" & vbNewLine & "Tentaremos encontrar uma sequência ainda não utilizada para emissão deste documento.", msgIcone.aviso)

                        frmModalGlobal.ShowDialog()

                        _JaPasseiPorIsso = True

                        _passeiPorumProcessoDeTroca = True

                    End If

                    ' CInt fails if txtDoc holds no digits; the outer Catch then reports the
                    ' error.
                    ultimoDoc = CInt(Me.txtDoc.Text.Trim.PegaNUmerodeumaString)

                    blUsouNumero = True

                    ' Marks the clashing number as used before NovoCodigoDoc puts a new number
                    ' into txtDoc for the next pass.
                    ExcluirUltimoNumeroUsadoDoc()

                    jaExecuteiele = True

                    NovoCodigoDoc(False)

                End If

                If _passeiPorumProcessoDeTroca = False Then

                    Exit While

                Else

                    _passeiPorumProcessoDeTroca = False

                End If

            End While

            ' Both flags are reset so the next save starts with the warning enabled again.
            _JaPasseiPorIsso = False

            _passeiPorumProcessoDeTroca = False

            Try

                ' Problems building the sale are wrapped in AdicionarDetalhesVendaExceptions so
                ' the message says which stage failed.
                Me._VENDA = DetalhesDaVenda()

            Catch ex As Exception

                Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbNewLine & "Problemas em formar os Detalhes da Venda para Gravar." & vbNewLine & ex.Message)

            End Try

            Me._AdicionarDetalhesVenda = New AdicionarDetalhesVendaBo

            Me._AdicionarDetalhesVenda._Venda = Me._VENDA

            Me.retorno = Me._AdicionarDetalhesVenda.AdicionarDetalhesVenda()

            If Me.retorno Then

                ' Products are saved only after the sale header was accepted.
                Try

                    ProdutosDaVenda()

                Catch ex As Exception

                    Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbNewLine & "Problemas em formar os Produtos da Venda." & vbNewLine & ex.Message)

                End Try

            End If

            ' A rejected header turns into an exception here, so the log, number release and
            ' printing below are skipped.
            If Me.retorno = False Then

                Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!.")

            End If

            _log = New KeyLog

            ' The third log argument joins the user code, the user name and the short date passed
            ' through PreparaStringNFe.
            Dim _USU As String = Me.usuario.CUsuario & "-" & Me.usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)

            msgLog = "Incluiu Documento :  " & Me.txtDoc.Text.Trim & " para o Cliente : " & Me.txtCClifor.Text.Trim & " |" & Me.usuario.CUsuario & "-" & Me.usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Now, DateFormat.GeneralDate)

            _log.Log(_pathApp & "\LOG\" & "", msgLog, _USU)

            _log = Nothing

            GC.Collect()

            ' Only after a successful save is the current number marked as used and released, and
            ' then the print dialog opens.
            Me.blUsouNumero = True

            ExcluirUltimoNumeroUsadoDoc()

            ImprimirDocumento()

        Catch ex As Exception

            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, msgIcone.erro)

            frmModalGlobal.ShowDialog()

        Finally

            Wait.BLL.Wait.Close()

        End Try

        Return retorno

    End Function

    ''' <summary>
    ''' Records payment for the converted documents: a cash movement plus a received entry for a
    ''' cash sale, or one receivable due in 30 days otherwise. The amount is tVDoc and the reference
    ''' is oNumeroUltimoDocVr.
    ''' </summary>
    Public Sub AdicionarAReceber()

        _AdicionarAReceberBo = New AdicionarAReceberBo

        Dim lst As String = ""

        ' Builds the document list for the observations with a trailing separator, for example
        ' lstDocs {"12","15"} gives "12, 15, ".
        For Each da As String In lstDocs

            lst = lst & da & ", "

        Next

        Dim resultadoDaOperacao As Boolean = False

        Try

            ' Nothing is posted unless dtCOI marks the operation as receivable or cash and gives a
            ' non-empty account CContaC1.
            If CBool(dtCOI.Rows(0).Item("AReceber")) = True OrElse CBool(dtCOI.Rows(0).Item("AVista")) = True Then

                If dtCOI.Rows(0).Item("CContaC1").ToString <> "" Then

                    If CBool(dtCOI.Rows(0).Item("AVIsta")) = True OrElse CBool(dtCOI.Rows(0).Item("AVista")) = True Then

                        ''''' ADICIONAR A CAIXA '''' ADICIONAR A CAIXA '''''

                        _CX_CAIXA = New CX_CAIXA

                        _CX_CAIXA.Origem1 = oNumeroUltimoDocVr.Trim

                        _CX_CAIXA.CCliFor = CInt(dtPessoa.Rows(0).Item("CCLifor"))

                        _CX_CAIXA.Doc = oNumeroUltimoDocVr.Trim

                        _CX_CAIXA.DEmis = FormatDateTime(Now, DateFormat.ShortDate)

                        _CX_CAIXA.Natu = "C"

                        _CX_CAIXA.Debito = 0

                        ' FormatNumber rounds tVDoc to two decimals using the current culture's
                        ' separators, for example 1234.5 becomes 1,234.50 under an en-US culture.
                        _CX_CAIXA.Credito = FormatNumber(tVDoc, 2)

                        _CX_CAIXA.Valor = FormatNumber(tVDoc, 2)

                        _CX_CAIXA.OBS = "Recebimento referente a conversão do(s) documento(s) : " & lst

                        _CX_CAIXA.Desab = False

                        _CX_CAIXA.SaldoDisponivelEncerramento = 0

                        _CX_CAIXA.SaldoTotalEncerramento = 0

                        _CX_CAIXA.SaldoAbertura = 0

                        _CX_CAIXA.Status = "CONCILIAÇÃO"

                        _CX_CAIXA.CUsuario = usuario.CUsuario

                        _CX_CAIXA.Forma = "DINHEIRO"

                        _CX_CAIXA.Tipo = "CAIXA"

                        _CX_CAIXA.CDestino = CInt(dtPessoa.Rows(0).Item("CCLifor"))

                        ' The cash register code comes from the CGru column of the first
                        ' salesperson row.
                        _CX_CAIXA.CCx = CInt(Me.dtVendedor.Rows(0).Item("CGru"))

                        _CX_CAIXA.HMOv = FormatDateTime(Now(), DateFormat.LongTime)

                        _CX_CAIXA.DMOv = FormatDateTime(Now(), DateFormat.ShortDate)

                        _CX_CAIXA.DComp = FormatDateTime(Now(), DateFormat.ShortDate)

                        _CX_CAIXA.DVenc = FormatDateTime(Now(), DateFormat.ShortDate)

                        _CX_CAIXA.CCOnta = CInt(dtCOI.Rows(0).Item("CContaC1"))

                        ' The cash movement is posted first; the matching received entry below
                        ' uses the same account, document and amount.
                        Me.AdicionarMovimentoCaixa(_CX_CAIXA, False, "")

                        _CX_RECEBIDAS = New CX_RECEBIDAS

                        _CX_RECEBIDAS.Origem1 = oNumeroUltimoDocVr.Trim

                        _CX_RECEBIDAS.CCliFor = CInt(dtPessoa.Rows(0).Item("CCLifor"))

                        _CX_RECEBIDAS.NCliFor = dtPessoa.Rows(0).Item("NCLifor").ToString

                        If dtLocalCliente.Rows.Count > 0 Then

                            _CX_RECEBIDAS.CLocal = CInt(dtLocalCliente.Rows(0).Item("CLocal"))

                        End If

                        _CX_RECEBIDAS.CConta = CInt(dtCOI.Rows(0).Item("CContaC1"))

                        _CX_RECEBIDAS.TDoc = "DIN"

                        _CX_RECEBIDAS.Bco = ""

                        _CX_RECEBIDAS.DMov = FormatDateTime(Now(), DateFormat.ShortDate)

                        _CX_RECEBIDAS.DEmis = FormatDateTime(Now(), DateFormat.ShortDate)

                        _CX_RECEBIDAS.DVenc = FormatDateTime(Now(), DateFormat.ShortDate)

                        ' Cash receipts get the suffix "-00" and receivables get "-01", so " 123 "
                        ' becomes "123-00" here.
                        _CX_RECEBIDAS.Doc = oNumeroUltimoDocVr.Trim & "-00"

                        _CX_RECEBIDAS.Valor = FormatNumber(tVDoc, 2)

                        _CX_RECEBIDAS.Recebido = FormatNumber(tVDoc, 2)

                        _CX_RECEBIDAS.Obs1 = "Recebimento referente a conversão do(s) documento(s) : " & lst

                        ' Uses only the first five characters of the trimmed salesperson field,
                        ' passed through PegaNUmerodeumaString.
                        _CX_RECEBIDAS.CVend = Me.txtCVend.Text.ToString.Trim.Left(5).PegaNUmerodeumaString

                        ' A cost center of zero or less falls back to 1.
                        If indexX <= 0 Then
                            _CX_RECEBIDAS.CCusto = 1
                        Else
                            _CX_RECEBIDAS.CCusto = indexX
                        End If

                        _CX_RECEBIDAS.TRcbto = "AV"

                        _CX_RECEBIDAS.Forma = "161"

                        _CX_RECEBIDAS.NF = oNumeroUltimoDocVr.Trim

                        Me.AdicionoCX_RECEIDAS(_CX_RECEBIDAS)

                        ' The cash branch leaves the flag False, so the success log in Finally is
                        ' written only for the receivable branch.
                        resultadoDaOperacao = False

                    Else

                        _Areceber = New AReceber

                        _Areceber.Bco = ""

                        _Areceber.CCliFor = CInt(dtPessoa.Rows(0).Item("CCLifor").ToString)

                        _Areceber.NCliFor = dtPessoa.Rows(0).Item("NCLifor").ToString

                        _Areceber.CCob = ""

                        _Areceber.CConta = CInt(dtCOI.Rows(0).Item("CContaC1").ToString)

                        If indexX <= 0 Then
                            _Areceber.CCusto = 1
                        Else
                            _Areceber.CCusto = indexX
                        End If

                        _Areceber.CF = ""

                        ' A customer with no location rows is posted with CLocal 0.
                        If dtLocalCliente.Rows.Count > 0 Then

                            _Areceber.CLocal = CInt(dtLocalCliente.Rows(0).Item("CLocal"))

                        Else

                            _Areceber.CLocal = 0

                        End If

                        _Areceber.Doc = oNumeroUltimoDocVr.Trim & "-01"

                        _Areceber.CMoeda = 0

                        _Areceber.COutro = 0

                        _Areceber.CPR = ""

                        _Areceber.CVend = Me.txtCVend.Text.ToString.Trim.Left(5).PegaNUmerodeumaString

                        _Areceber.DDesc = Nothing

                        _Areceber.DEmis = FormatDateTime(Now(), DateFormat.ShortDate)

                        _Areceber.DMov = FormatDateTime(Now(), DateFormat.ShortDate)

                        ' The due date is 30 days after today, so a sale on the 10th of a 31-day
                        ' month falls due on the 9th of the next month.
                        _Areceber.DVenc = FormatDateTime(DateAdd("d", 30, Now()), DateFormat.ShortDate)

                        _Areceber.Forma = idFormaParcelamentoPadrao

                        _Areceber.iDesc = 0

                        _Areceber.Juro = 0

                        _Areceber.multa = 0

                        _Areceber.Valor = FormatNumber(tVDoc, 2)

                        _Areceber.Desab = False

                        _Areceber.TDoc = "CAR"

                        _Areceber.Saldo = FormatNumber(tVDoc, 2)

                        _Areceber.Origem1 = oNumeroUltimoDocVr.Trim

                        _Areceber.Origem2 = ""

                        _Areceber.Obs1 = "Recebimento referente a conversão do(s) documento(s) : " & lst

                        _Areceber.NNumero = ""

                        _Areceber.NF = oNumeroUltimoDocVr.Trim

                        _AdicionarAReceberBo._AReceber = _Areceber

                        resultadoDaOperacao = _AdicionarAReceberBo.AdicionarAReceber

                        ' A False result is only reported to the user; nothing is rolled back
                        ' here.
                        If resultadoDaOperacao = False Then
                            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela no Contas À Receber :  " & oNumeroUltimoDocVr.Trim & " para esta operação.", msgIcone.erro)

                            frmModalGlobal.ShowDialog()
                        End If
                    End If

                End If

            End If

        Catch ex As AdicionarAReceberExceptions

            _log = New KeyLog

            Dim tipoLog = "Erros View.Fiscal_Fatura"

            msgLog = "Erro Origem AdicionaAReceber" & vbNewLine & ex.Message & vbNewLine & ex.StackTrace & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Now(), DateFormat.GeneralDate)

            Dim pathLog = Me._pathApp & "\LOG\" & ""

            _log.Log(pathLog, msgLog, tipoLog)
            _log = Nothing
            GC.Collect()
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, msgIcone.erro)

            frmModalGlobal.ShowDialog()

        Finally

            ' The log line is written only when the receivable was added successfully.
            If resultadoDaOperacao = True Then

                _log = New KeyLog

                Dim _USU As String = Me.usuario.CUsuario & "-" & Me.usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)

                msgLog = "Incluiu Contas à Receber pela Operação Documento : " & Me.oNumeroUltimoDocVr & "|" & Me.usuario.CUsuario & "-" & Me.usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Now, DateFormat.GeneralDate)

                _log.Log(_pathApp & "\LOG\" & "", msgLog, _USU)

                _log = Nothing

            End If

            ' The working objects are cleared whatever happened, so each call starts from new
            ' instances.
            _CX_CAIXA = Nothing

            _Areceber = Nothing

            _CX_RECEBIDAS = Nothing

            _AdicionarAReceberBo = Nothing

            _Atualizar_AlterarEstoqueProduto = Nothing

            GC.Collect()

        End Try

    End Sub

End Class
