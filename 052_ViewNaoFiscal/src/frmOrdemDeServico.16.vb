' Saves a service order or sale document and keeps its technician services in step with it.
' IniciaGravacao first makes sure the document number in txtDoc is not already in use. It then
' writes the header chosen by cboTipoOS, followed by the products, installments, receivables,
' conversion and technician services. After that it logs the save, releases the reserved number
' and calls ImprimirDocumento. The steps share state through form-level fields rather than
' parameters, chiefly retorno, txtDoc, oFrmTecnicoOS and repetindo. RemoverServicosTecnicoOS
' deletes technician services in the database and then removes the same entries from
' ListaTecniCoseServicos.
Imports View.Cadastros
Imports Key.Entidades
Imports Key.LOG
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core
Imports Vendas.BLL
Imports Solar.Core.CwTools
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Notifier.Vendas
Imports RPT.Vendas
Imports View.Financeiro

Partial Public Class frmOrdemDeServico
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes technician services through ExcluirServicosTecnicoBo, which reports its outcome in
    ''' the shared retorno field. The local list and the log change only when that field is True.
    ''' Any exception, including CInt failing on a non-numeric cServ, is shown in a modal box and
    ''' not rethrown.
    ''' </summary>
    Function RemoverServicosTecnicoOS(cServ As String, nServ As String, Optional DOC As String = "") As Boolean
        Dim resultado As Boolean = False
        Try

            _ExcluirServicosTecnico = New Vendas.BLL.ExcluirServicosTecnicoBo

            ' With no DOC, one service (cServ) of the document in txtDoc is deleted. With a DOC,
            ' service code 0 is passed together with that document.
            If DOC.Trim = "" Then
                retorno = _ExcluirServicosTecnico.ExcluirServicosTecnico(0, CInt(cServ), CType(txtDoc, System.Windows.Forms.TextBox).Text.Trim)
            Else

                retorno = _ExcluirServicosTecnico.ExcluirServicosTecnico(0, 0, DOC.Trim)

            End If

            If retorno Then

                If ListaTecniCoseServicos.Count > 0 Then

                    ' A positive service code removes only the entries with that CServ and shows
                    ' the success box. Otherwise every entry whose Doc equals txtDoc is removed,
                    ' without a message; this uses txtDoc, not the DOC argument.
                    If Val(cServ) > 0 Then
                        ListaTecniCoseServicos.RemoveAll(Function(p) p.CServ = CInt(cServ))
                        frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Registro Excluído da Base de Dados com Sucesso !!!")
                        frmModalGlobal.ShowDialog()
                    Else

                        ListaTecniCoseServicos.RemoveAll(Function(p) p.Doc = CType(txtDoc, System.Windows.Forms.TextBox).Text.Trim)

                    End If

                End If

                _log = New KeyLog

                ' The extra log field is user code, user name and the short date passed through
                ' PreparaStringNFe, joined by hyphens.
                Dim adicionais As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)

                ' The service part appears only for a positive code. For example, txtDoc "OS15",
                ' cServ "5" and nServ "Lavagem" give "...O.S :  OS15, Serviço : 5-Lavagem
                ' |code|name|...".
                msgLog = "Exluiu Serviços Técnico O.S :  " & CType(txtDoc, System.Windows.Forms.TextBox).Text.Trim & If(Val(cServ) > 0, ", Serviço : " & cServ & "-" & nServ, "") & " |" & usuario.CUsuario & "|" & usuario.NUsuario & "|" & _
System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)


                _log.Log(_pathApp & "\LOG\", msgLog, adicionais)

                _log = Nothing
                GC.Collect()

            End If

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBox.tipoMsg.Erro)
            frmModalGlobal.ShowDialog()

        End Try
        Return resultado
    End Function

    ''' <summary>
    ''' Saves every entry of oFrmTecnicoOS.ListaTecniCoseServicos. Entries that have an ID are
    ''' updated, and the rest are inserted. A failed entry does not stop the loop. It just isn't
    ''' logged, and retorno ends up holding the outcome of the last call.
    ''' </summary>
    Function TratoServicosTecnicoOS() As Boolean


        Try

            _ADicionaServicosTecnoco = New AdicionarTecnico_ServicoBo
            _AlteraServiçosTecnico = New AlterarTecnico_ServicoBo
            Dim EhNormal As Boolean = True
            ' Documents whose number starts with "OA" are sent with EhNormal = False; all others
            ' are sent as normal.
            If ExtencaoSolar.Left(CType(txtDoc, System.Windows.Forms.TextBox).Text.Trim, 2) = "OA" Then
                EhNormal = False
            End If

            Dim CVeiNST As Integer = 0

            ' The vehicle code is taken from the first row of dtVeiculos and is 0 when that table
            ' is Nothing or empty. Val reads leading digits, so "12abc" gives 12.
            If Not dtVeiculos Is Nothing Then
                If dtVeiculos.Rows.Count > 0 Then _
                    CVeiNST = CInt(Val(dtVeiculos.Rows(0)("CVeic").ToString.Trim))
            End If


            For Each TmpTS As frmOrdemDeServico.ListaTecnicosEServicosOS In oFrmTecnicoOS.ListaTecniCoseServicos


                Dim id As Integer = TmpTS.ID
                ' When repetindo is set, every entry is forced down the insert path. The repeated
                ' document then gets its own rows instead of overwriting the ones it was copied
                ' from.
                If repetindo Then
                    id = 0
                End If
                If id > 0 Then


                    ' The client code is Val of the first five characters of txtCClifor, so
                    ' "00042-Name" becomes 42. The emission date is sent as a short-date string.
                    retorno = _AlteraServiçosTecnico.AlterarTecnico_Servico(id, TmpTS.CServ, TmpTS.CTec, CInt(Val(ExtencaoSolar.Left(CType(txtCClifor, System.Windows.Forms.TextBox).Text.Trim, 5))), CVeiNST,
                                                                            0, CType(txtDoc, System.Windows.Forms.TextBox).Text.Trim, TmpTS.VServ, EhNormal,
                                                                      FormatDateTime(CType(dtEmissao, System.Windows.Forms.DateTimePicker).Value, DateFormat.ShortDate))


                    If retorno Then


                        _log = New KeyLog

                        Dim adicionais As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)

                        msgLog = "Alterou Serviços Técnico O.S :  " & CType(txtDoc, System.Windows.Forms.TextBox).Text.Trim & " do Cliente : " & CType(txtCClifor, System.Windows.Forms.TextBox).Text.Trim & " |, Serviço : " & TmpTS.nServ & " |" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)

                        _log.Log(_pathApp & "\LOG\", msgLog, adicionais)

                        _log = Nothing
                        GC.Collect()


                    End If

                Else

                    retorno = _ADicionaServicosTecnoco.AdicionarTecnico_Servico(TmpTS.CServ, TmpTS.CTec, CInt(Val(ExtencaoSolar.Left(CType(txtCClifor, System.Windows.Forms.TextBox).Text.Trim, 5))), CVeiNST,
                                                                  0, CType(txtDoc, System.Windows.Forms.TextBox).Text.Trim, TmpTS.VServ, EhNormal, FormatDateTime(CType(dtEmissao, System.Windows.Forms.DateTimePicker).Value, DateFormat.ShortDate))

                    If retorno Then


                        _log = New KeyLog

                        Dim adicionais As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)

                        msgLog = "Incluiu Serviços Técnico O.S :  " & CType(txtDoc, System.Windows.Forms.TextBox).Text.Trim & " do Cliente : " & CType(txtCClifor, System.Windows.Forms.TextBox).Text.Trim & ", Serviço : " & TmpTS.nServ & " |" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)

                        _log.Log(_pathApp & "\LOG\", msgLog, adicionais)

                        _log = Nothing
                        GC.Collect()


                    End If

                End If
            Next



        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBox.tipoMsg.Erro)
            frmModalGlobal.ShowDialog()

        Finally
            ' The business objects are cleared on both success and failure.
            _ADicionaServicosTecnoco = Nothing
            _AlteraServiçosTecnico = Nothing
        End Try

        ' When the list is empty, no call runs and retorno keeps the value it had before this
        ' method.
        Return retorno

    End Function

    ''' <summary>
    ''' Returns the shared retorno. Every failure is turned into an AdicionarDetalhesVendaExceptions
    ''' or another exception, which the outer Catch shows.
    ''' </summary>
    Function IniciaGravacao() As Boolean
        retorno = False
        Try

            ' Checks the numeric part of txtDoc against the "OA" class (combo index 0) or the
            ' Class in the first row of dtCOI. On the first collision the warning is shown once
            ' and a new number is requested. The flags then make the loop run again so that txtDoc
            ' is read once more.
            While True
                Dim blExisteDOCNegativo As Boolean = False

                Dim VNumeroDOC As String = ""


                VNumeroDOC = PegaNUmerodeumaString(CType(txtDoc, System.Windows.Forms.TextBox).Text.Trim)
                _VerificoSeEsteNumeroDOc_EstaUSadoBO = New VerificoSeEsteNumeroDOC_EstaUSadoBO

                blExisteDOCNegativo = _VerificoSeEsteNumeroDOc_EstaUSadoBO.VerificoSeEsteNumeroDOC_EstaUSado(PegaNUmerodeumaString(CType(txtDoc, System.Windows.Forms.TextBox).Text.Trim), If(CType(cboTipoOS, System.Windows.Forms.ComboBox).SelectedIndex = 0, "OA", dtCOI.Rows(0)("Class").ToString))


                If blExisteDOCNegativo Then

                    If Not _JaPasseiPorIsso Then
                        frmModalGlobal = New MetroMessageBox("Número já Utilizado.", "A Documento " & CType(txtDoc, System.Windows.Forms.TextBox).Text.Trim & ", já foi utilizada por outro usuário do sistema, ou em outra sessão conectada" & vbNewLine &
"Tentaremos encontrar uma sequência ainda não utilizada para emissão deste documento.", MetroMessageBox.tipoMsg.Exclamação)

                        frmModalGlobal.ShowDialog()
                        _JaPasseiPorIsso = True

                        _passeiPorumProcessoDeTroca = True

                    End If
                    ' The clashing number is stored in ultimoDoc and marked as used. Then
                    ' ExcluirUltimoNumeroUsadoDoc and NovoCodigoDoc run in that order, before the
                    ' next pass reads txtDoc.
                    ultimoDoc = CInt(PegaNUmerodeumaString(CType(txtDoc, System.Windows.Forms.TextBox).Text.Trim))
                    blUsouNumero = True
                    ExcluirUltimoNumeroUsadoDoc()
                    jaExecuteiele = True
                    NovoCodigoDoc()

                End If
                If Not _passeiPorumProcessoDeTroca Then Exit While
                _passeiPorumProcessoDeTroca = False
            End While


            ' Both flags are reset so the next save shows the warning again and starts a fresh
            ' check.
            _JaPasseiPorIsso = False
            _passeiPorumProcessoDeTroca = False

            Dim i As Integer = 0

            listaDocsconversao.Clear()


            ' Collects the distinct DocOSA values of rows ticked in Fechar. The scan stops at the
            ' first ticked row whose DocOSA is empty. For example, ticked "OA1", unticked, ticked
            ' "OA1", ticked "" and ticked "OA2" give ["OA1"].
            With gridOSa
                For i = 0 To gridOSa.RowCount - 1
                    If CBool(.Rows(i).Cells("Fechar").Value) Then
                        If .Rows(i).Cells("DocOSA").Value.ToString <> "" Then
                            If Not listaDocsconversao.Contains(.Rows(i).Cells("DocOSA").Value.ToString()) Then listaDocsconversao.Add(.Rows(i).Cells("DocOSA").Value.ToString())
                        Else
                            Exit For
                        End If
                    End If
                Next
            End With

            Try

                ' Combo index 1 builds a sale in _VENDA. Any other index builds the temporary OS
                ' in _TMP_DOS. The same index chooses which business object saves it below.
                If CType(cboTipoOS, System.Windows.Forms.ComboBox).SelectedIndex = 1 Then
                    _VENDA = DetalhesDaVenda()
                Else
                    _TMP_DOS = DetalhesDaVenda_OSA()
                End If

            Catch ex As Exception
                Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbNewLine &
 "Problemas em formar os Detalhes da Venda para Gravar." & vbNewLine & ex.Message)
            End Try
            If CType(cboTipoOS, System.Windows.Forms.ComboBox).SelectedIndex = 1 Then


                _AdicionarDetalhesVenda = New AdicionarDetalhesVendaBo

                _AdicionarDetalhesVenda._Venda = _VENDA
                retorno = _AdicionarDetalhesVenda.AdicionarDetalhesVenda()

            Else


                _AdicionarDetalhesTMP_DOS = New AdicionarDetalhesTMP_DOSBo

                _AdicionarDetalhesTMP_DOS._Venda = _TMP_DOS
                retorno = _AdicionarDetalhesTMP_DOS.AdicionarDetalhesTMP_DOS()

            End If


            ' Child data is written only after the header is saved. Products go for both types,
            ' but installments and receivables only for a sale (index 1). Each stage wraps its
            ' failure in a message naming that stage, so whatever comes after it is skipped.
            If retorno Then


                Try
                    If CType(cboTipoOS, System.Windows.Forms.ComboBox).SelectedIndex = 1 Then
                        ProdutosDaVenda()
                    Else
                        ProdutosDaVenda_TMP_POS()
                    End If

                Catch ex As Exception
                    Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbNewLine &
                    "Problemas em formar os Produtos da Venda." & vbNewLine & ex.Message)
                End Try

                Try
                    If CType(cboTipoOS, System.Windows.Forms.ComboBox).SelectedIndex = 1 Then ParcelasDaVenda()


                Catch ex As Exception
                    Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbNewLine &
       "Problemas em formar o Parcelamento da Venda." & vbNewLine & ex.Message)
                End Try

                Try
                    If CType(cboTipoOS, System.Windows.Forms.ComboBox).SelectedIndex = 1 Then
                        AdicionarAReceber()
                    End If


                Catch ex As Exception
                    Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbNewLine &
       "Problemas em Lançar Financeiro para a Venda." & vbNewLine & ex.Message)
                End Try

                Try
                    TratarConversao()
                Catch ex As Exception


                    ' A conversion failure is logged with its stack trace under its own category.
                    ' btnNovo is enabled again before the error is rethrown.
                    _log = New KeyLog
                    Dim _system As String = "Erros View.Não_Fiscal_OS"

                    msgLog = "Erro Origem TrataConversao" & vbNewLine & ex.Message & vbNewLine & ex.StackTrace & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                    _log.Log(_pathApp & "\LOG\", msgLog, _system)

                    _log = Nothing
                    GC.Collect()

                    CType(btnNovo, System.Windows.Forms.Button).Enabled = True


                    Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbNewLine &
                     "Tivemos problema em Tratar a Conversão desta Venda." & vbNewLine & ex.Message)
                End Try

                ' Creates oFrmTecnicoOS when it is missing so that temDados can be read.
                ' TratoServicosTecnicoOS writes to retorno, so if its last entry fails, the check
                ' below raises the error.
                Try
                    If oFrmTecnicoOS Is Nothing Then oFrmTecnicoOS = New frmTecnicosOS
                Catch ex As Exception
                End Try

                If oFrmTecnicoOS.temDados = True AndAlso repetindo = False Then

                    TratoServicosTecnicoOS()

                End If

            End If

            ' Reached with False when the header save failed or the technician step left retorno
            ' False. Raising here skips the log, the number release and printing.
            If retorno = False Then

                Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!.")


            End If


            _log = New KeyLog

            Dim adicionais As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)

            msgLog = "Incluiu Documento :  " & CType(txtDoc, System.Windows.Forms.TextBox).Text.Trim & " para o Cliente : " & CType(txtCClifor, System.Windows.Forms.TextBox).Text.Trim & " |" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)

            _log.Log(_pathApp & "\LOG\", msgLog, adicionais)

            _log = Nothing
            GC.Collect()


            ' After a successful save the number is marked used and released, and then printing
            ' starts.
            blUsouNumero = True
            ExcluirUltimoNumeroUsadoDoc()

            ImprimirDocumento()

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBox.tipoMsg.Erro)
            frmModalGlobal.ShowDialog()
        Finally
            ' The wait screen is closed whether the save worked or failed, including after
            ' printing.
            Wait.BLL.Wait.Close()
        End Try

        Return retorno
    End Function

    ''' <summary>
    ''' When cboManterPadrao is at index 1, the work is handed to ImprimirDocumento2. Otherwise
    ''' frmEscolhaOS receives the company, user, client and product context and is shown as a modal
    ''' dialog.
    ''' </summary>
    Sub ImprimirDocumento()
        If CType(cboManterPadrao, System.Windows.Forms.ComboBox).SelectedIndex = 1 Then
            ImprimirDocumento2()
            Exit Sub
        End If

        Try
            Dim frmEscolhaOS As New RPT.Vendas.Generic.frmEscolhaOS
            ' This value is assigned through the type name rather than the instance, so it is a
            ' Shared member of frmEscolhaOS.
            RPT.Vendas.Generic.frmEscolhaOS.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
            frmEscolhaOS.dtConfigGeral = dtConfigGeral
            frmEscolhaOS._pathApp = _pathApp
            frmEscolhaOS.executavelUninfe = executavelUninfe
            frmEscolhaOS.permissaoUsuario = permissaoUsuario
            frmEscolhaOS.usuario = usuario
            frmEscolhaOS.oVendedor = CType(txtCVend, System.Windows.Forms.TextBox).Text.Trim
            frmEscolhaOS.DadosEmpresaLogada = DadosEmpresaLogada
            frmEscolhaOS.LinhaConexao = LinhaConexao
            frmEscolhaOS.ShowInTaskbar = True
            frmEscolhaOS.dtPessoa = dtPessoa

            frmEscolhaOS.txtDoc = CType(txtDoc, System.Windows.Forms.TextBox).Text.Trim

            ' Both picture tags must hold a value, because Tag.ToString on Nothing throws, and the
            ' error ends up in the Catch below.
            frmEscolhaOS.picEnderecoCobranca = CType(picEnderecoCobranca, System.Windows.Forms.PictureBox).Tag.ToString.Trim
            frmEscolhaOS.picFazendaCliente = CType(picFazendaCliente, System.Windows.Forms.PictureBox).Tag.ToString.Trim
            frmEscolhaOS.dtLocalCliente = dtLocalCliente
            ' Installments are passed only when the receipt form exists. "OA" documents always get
            ' Nothing, even if that form exists.
            If Not oFormRecebimento Is Nothing Then
                If Not oFormRecebimento.dgParcelas Is Nothing Then
                    frmEscolhaOS.dgParcelas = oFormRecebimento.dgParcelas
                Else
                    frmEscolhaOS.dgParcelas = Nothing

                End If
            End If
            If ExtencaoSolar.Left(CType(txtDoc, System.Windows.Forms.TextBox).Text.Trim, 2) = "OA" Then
                frmEscolhaOS.dgParcelas = Nothing
            End If
            frmEscolhaOS.dtCoi = dtCOI
            frmEscolhaOS.dtEmissao = CType(dtEmissao, System.Windows.Forms.DateTimePicker).Value

            frmEscolhaOS.txtObsDiversas = CType(txtObsDiversas_1, System.Windows.Forms.TextBox).Text.Trim
            'adiciona os dados dos veiculos

            If Not frmEscolhaOS.txtObsDiversas.Trim.Contains("VEICULO") Then
                ' Adds the vehicle line only when the notes do not already mention "VEICULO",
                ' CVeic is positive and the vehicle picture tag is "v". For example, CVeic 7,
                ' NVeic "Trator" and an empty plate give "NO VEICULO/BEM : 7-Trator".
                If dtVeiculos.Rows.Count > 0 Then
                    If Val(dtVeiculos.Rows(0)("CVeic")) > 0 Then

                        If (picVeiculosClientes.Tag Is "v") Then
                            frmEscolhaOS.txtObsDiversas &= vbNewLine & "NO VEICULO/BEM : " & dtVeiculos.Rows(0)("CVeic").ToString & "-" & dtVeiculos.Rows(0)("NVeic").ToString & If(dtVeiculos.Rows(0)("Placa").ToString.Trim <> "", " - PLACA : " & dtVeiculos.Rows(0)("Placa").ToString.Trim, "")
                        End If
                    End If
                End If
            End If

            ' Technicians are added only when the notes do not already contain "TECNICO(S)" and
            ' the list has entries. Answering No to "omit?" appends a heading and one NClifor per
            ' line; any other answer leaves the notes unchanged.
            If Not frmEscolhaOS.txtObsDiversas.Trim.Contains("TECNICO(S)") Then
                If oFrmTecnicoOS.temDados Then
                    If oFrmTecnicoOS.ListaTecniCoseServicos.Count > 0 Then

                        frmModalGlobal = New MetroMessageBox("A Escolha é sua . ", "Deseja OMITIR as informações do Técnico da O.S de sua impressão.? ?", MetroMessageBox.tipoMsg.Atencao)
                        frmModalGlobal.ShowDialog()

                        Select Case frmModalGlobal.DialogResult

                            Case DialogResult.No
                                frmEscolhaOS.txtObsDiversas &= vbNewLine & "TECNICO(S) ENVOLVIDO(S) NESTA O.S" & vbNewLine
                                For Each Tmp As frmOrdemDeServico.ListaTecnicosEServicosOS In oFrmTecnicoOS.ListaTecniCoseServicos

                                    frmEscolhaOS.txtObsDiversas &= Tmp.NClifor & vbNewLine

                                Next


                        End Select

                    End If
                End If
            End If

            frmEscolhaOS.dgvProdutos = dgvProdutos
            frmEscolhaOS.mensagemPadrao1 = msgp1
            frmEscolhaOS.mensagemPadrao2 = msgp2
            frmEscolhaOS.dFuncionario = dtVendedor
            Try
                dtProdutoLista = Nothing
            Catch ex As Exception

            End Try
            ' The product table is rebuilt from the current grid rows, so the report sees what is
            ' on screen now.
            dtProdutoLista = New DataTable
            dtProdutoLista = GetDataTableFromDataGridView(dgvProdutos)
            frmEscolhaOS.dtProdutoTMP = dtProdutoLista

            frmEscolhaOS.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBox.tipoMsg.Erro)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Copies every row of dtFaturas into dtProdutosDGVOSa as new product rows. ID 0 marks each row
    ''' as not yet saved, and the cost, margin and discount fields start at zero.
    ''' </summary>
    Public Sub ReadicionarDadosLinhaALinhaDataGRIDRepetindo()

        Try

            For Each Tmp As DataRow In dtFaturas.Rows


                rowNew = dtProdutosDGV.NewRow()
                rowNew("CProd") = (Tmp("CProd")).ToString.Trim
                rowNew("ID") = 0

                rowNew("Ref") = Tmp("Ref").ToString.Trim
                rowNew("NCM") = Tmp("NCM").ToString.Trim
                rowNew("NProd") = Tmp("NProd").ToString
                rowNew("UN") = Tmp("UN").ToString
                ' Quantity is formatted to 2 decimals and unit price to 4, and the total below is
                ' computed from these formatted strings.
                rowNew("qCOM") = FormatNumber(Tmp("QCom").ToString, 2)
                rowNew("vUnCom") = FormatNumber(Tmp("vUnCom").ToString, 4)

                Dim i As Double = 0

                Try


                    ' Line total is quantity times unit price. For example, 3 × 12.5 gives 37.50
                    ' in vProd. It goes to TProd when Tipo is "M", and to TServ otherwise. Any
                    ' calculation failure is ignored, which leaves these totals unset.
                    i = CType(isNumero(rowNew("qCOM").ToString) * isNumero(rowNew("vUnCom").ToString), Double)
                    rowNew("vProd") = FormatNumber(i, 2)
                    If Tmp("Tipo").ToString.Trim = "M" Then
                        rowNew("TProd") = FormatNumber(i, 2)

                    Else
                        rowNew("TServ") = FormatNumber(i, 2)

                    End If
                Catch ex As Exception

                End Try


                rowNew("tipo") = Tmp("tipo").ToString

                rowNew("CUSTO") = 0
                rowNew("LUCRO") = 0
                rowNew("FEDERAIS") = 0
                rowNew("vDesc") = 0
                rowNew("vOutro") = 0
                rowNew("MI") = 0
                rowNew("CMC") = 0
                rowNew("ctec") = 0

                dtProdutosDGVOSa.Rows.Add(rowNew)
                ' AcceptChanges marks each added row as unchanged right away, and the margin is
                ' then recalculated on the grid's current row.
                dtProdutosDGVOSa.AcceptChanges()
                Margem_Lucro_Unitaria(dgvProdutos, dgvProdutos.CurrentRow.Index)

            Next

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBox.tipoMsg.Erro)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

End Class
