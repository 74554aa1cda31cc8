' Runs the issuing of a non-fiscal document on this form: reserving a document number, saving the
' sale header and its products, writing a log line, printing and resetting the form. RelacaoCOI,
' usually reached through ChamaFormPesquisaCOI, loads dtCOI, and the "Class" column of its first
' row selects both the numerator table and the prefix of the document number. NovoCodigoDoc
' reserves a number by setting its status to 1 and writes it into txtDoc. Liberanumero sets that
' number's status back to 0. IniciaGravacao checks the number in txtDoc again just before saving
' and asks NovoCodigoDoc for another one if it is taken. LimparControles resets the grid, the
' child forms, the flags and the buttons so the next document starts empty.
Imports VIew.Cadastros.Pessoas
Imports VIew.Cadastros
Imports ChamaBoleto.BLL
Imports View.Fiscal
Imports System.Data.SqlClient
Imports System.Math
Imports System.Drawing.Color
Imports System.Drawing
Imports Solar.Core
Imports Solar.Form.Base
Imports VIew.Cadastros.Agendamentos
Imports View.Financeiro
Imports System.Windows.Forms.DataVisualization.Charting
Imports RPT.Vendas.Generic
Imports Solar.Core.SolarComboBox_
Imports Solar.Core.SolarTextBox_
Imports Key.BLL
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports Key.LOG
Imports Wait.BLL
Imports Key.EmpresaBLL
Imports Vendas.BLL
Imports Cadastro.BLL


Partial Public Class frmDespesasTalhao
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns True only when AdicionarDetalhesVenda succeeded. Any exception, including the ones
    ''' thrown here on purpose, is shown in a modal error box rather than passed on, and the Finally
    ''' block closes Wait on every path.
    ''' </summary>
    Public Function IniciaGravacao() As Boolean
        retorno = False
        Try

            ' The check runs at most twice. On the first taken number _JaPasseiPorIsso and
            ' _passeiPorumProcessoDeTroca are both set, so the loop checks the new number once
            ' more. On a second taken number only _JaPasseiPorIsso is already True, so
            ' NovoCodigoDoc runs and the loop then exits.
            Do
                Dim EntenderEstaDoc As Boolean = False
                Dim _ccoi As String = ""
                _ccoi = ExtencaoSolar.PegaNUmerodeumaString(txtDoc.Text.Trim())

                _VerificoSeEsteNumeroDOc_EstaUSadoBO = New VerificoSeEsteNumeroDOC_EstaUSadoBO
                ' Only the numeric part of txtDoc is sent, together with the Class of dtCOI's
                ' first row. With dtCOI empty, Rows(0) throws and the outer Catch shows the error.
                EntenderEstaDoc = _VerificoSeEsteNumeroDOc_EstaUSadoBO.VerificoSeEsteNumeroDOC_EstaUSado(ExtencaoSolar.PegaNUmerodeumaString(txtDoc.Text.Trim()), dtCOI.Rows(0)("Class").ToString())



                If EntenderEstaDoc = True Then
                    'Se o ultimo número desta nota já foi utilizado provavelvemnete foi utziliuzdo por outro operador do sistema.
                    'Vamos procurar uma sequência não utilizada.
                    If _JaPasseiPorIsso = False Then
                        ' The warning is shown only once per save attempt, because
                        ' _JaPasseiPorIsso stays True until the loop ends.
                        frmModalGlobal = New MetroMessageBox(tipo_menssagem:=msgModalGlobal.meAtencao, titulo:="Número já Utilizado.", menssagem:="A Documento " & txtDoc.Text.Trim() & ", já foi utilizada por outro usuário do sistema, ou em outra sessão conectada" & vbCrLf & "Tentaremos encontrar uma sequência ainda não utilizada para emissão deste documento.")
                        frmModalGlobal.ShowDialog()
                        _JaPasseiPorIsso = True
                        _passeiPorumProcessoDeTroca = True
                    End If

                    ' ultimoDoc and blUsouNumero are set to the number found taken before
                    ' ExcluirUltimoNumeroUsadoDoc runs. NovoCodigoDoc then replaces txtDoc with a
                    ' fresh number for the next pass.
                    ultimoDoc = CInt(ExtencaoSolar.PegaNUmerodeumaString(txtDoc.Text.Trim()))
                    blUsouNumero = True
                    Me.ExcluirUltimoNumeroUsadoDoc()
                    jaExecuteiele = True
                    NovoCodigoDoc()
                End If

                If _passeiPorumProcessoDeTroca = True Then
                    _passeiPorumProcessoDeTroca = False

                Else
                    Exit Do
                End If

            Loop
            ' Both flags are cleared here so that the next save attempt shows the warning again.
            _JaPasseiPorIsso = False
            _passeiPorumProcessoDeTroca = False

            'Carrego os dados para SAlvar.
            Try
                ' Any failure while building the sale is rethrown with its original message
                ' appended, so the modal in the outer Catch shows both texts.
                _VENDA = DetalhesDaVenda()
            Catch ex As Exception
                Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbCrLf & "Problemas em formar os Detalhes da Venda para Gravar." & vbCrLf & ex.Message)

            End Try

            'Grava A Venda
            _AdicionarDetalhesVenda = New AdicionarDetalhesVendaBo
            _AdicionarDetalhesVenda._Venda = _VENDA
            ' The header is saved first. The products are written only when this returns True.
            retorno = _AdicionarDetalhesVenda.AdicionarDetalhesVenda()

            If retorno = True Then


                Try
                    'Gravo os produtos
                    ProdutosDaVenda()


                Catch ex As Exception
                    ' When this is thrown, the header has already been added by
                    ' AdicionarDetalhesVenda.
                    Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbCrLf & "Problemas em formar os Produtos da Venda." & vbCrLf & ex.Message)

                End Try


                Try
                    ' The technician form is created only when missing, and any error while
                    ' creating it is ignored.
                    If oFrmTecnicoOS Is Nothing Then
                        oFrmTecnicoOS = New frmTecnicosOS()
                    End If
                Catch ex As Exception

                End Try

            End If
            ' This covers the case where AdicionarDetalhesVenda returned False without throwing,
            ' so that case also reaches the error modal.
            If retorno = False Then
                Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!.")
            End If


            _log = New KeyLog
            ' The log file name combines the user code, the user name and the short date passed
            ' through PreparaStringNFe. The message pipe-separates the document, the client, the
            ' user, the Windows account name and the full timestamp.
            Dim _PathLog As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & ExtencaoSolar.PreparaStringNFe(FormatDateTime(DateTime.Now, 2).ToString, True, True)
            msgLog = "Incluiu Documento :  " & txtDoc.Text.Trim() & " para o Cliente : " & txtCClifor.Text.Trim & " |"
            msgLog += usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(DateTime.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, _PathLog)
            _log = Nothing
            GC.Collect()
            ' After a successful save, blUsouNumero is set again before
            ' ExcluirUltimoNumeroUsadoDoc runs. Printing goes through ImprimirDocumento2.
            blUsouNumero = True
            ExcluirUltimoNumeroUsadoDoc()
            ImprimirDocumento2()
        Catch ex As Exception

            frmModalGlobal = New MetroMessageBox(tipo_menssagem:=msgModalGlobal.meErro, titulo:="Erro Inesperado.", menssagem:=ex.Message)
            frmModalGlobal.ShowDialog()

        Finally
            Wait.Close()

        End Try


        Return retorno
    End Function

    ''' <summary>
    ''' The public print entry point delegates to ImprimirDocumento3, which is a different routine
    ''' from the ImprimirDocumento2 called after saving.
    ''' </summary>
    Public Sub ImprimirDocumento()
        ImprimirDocumento3()

    End Sub


    ''' <summary>
    ''' Finds a free number in the numerator table for the current Class and marks it with status 1.
    ''' It writes the prefix plus the number, zero-filled to 7 places, into txtDoc, then tops up the
    ''' table with 10 more numerators.
    ''' </summary>
    Public Sub NovoCodigoDoc()

        Try
            _ObterUltimoDoc = New ObterUltimoDocBo

            ' With no operation loaded there is no Class to number, so the method returns without
            ' touching txtDoc.
            If dtCOI.Rows.Count = 0 Then
                Exit Sub
            End If


            'Aqui vou ver se esta tabela existe.
            retorno = _ObterUltimoDoc.TabelaExiste(dtCOI.Rows(0)("Class").ToString())

            If retorno = False Then
                'Preciso definir qual no minha diretiva para caso eu tenha uma nova tabela que ainda não tenha
                'sido criada no banco da dados e tudo mais.

                'Aqui, vou definir qual é o numero que devo usar para verificar.
                retorno = _ObterUltimoDoc.DefinirNumeroSequencia()

                If retorno = True Then
                    ultimoDoc = _ObterUltimoDoc.ultimoDoc

                    'Vou criar a tabela e colocar o número a partir do qual devo começar.
                    retorno = _ObterUltimoDoc.CriarTabeloDoc(dtCOI.Rows(0)("Class").ToString())

                    If retorno = False Then
                        Wait.Close()
                        Throw New ObterUltimaNFeExceptions()
                    End If
                    Wait.Show("Aguarde isto pode demorar uns instantes.")
                    retorno = _ObterUltimoDoc.AdicionaNumeradoresAtabela(1000, ultimoDoc, dtCOI.Rows(0)("Class").ToString())
                    blUsouNumero = False

                    If retorno = False Then
                        Wait.Close()
                        Throw New ObterUltimaNFeExceptions("Não conseguimos adicionar novas sequências em sua tabela")

                    End If

                Else

                    ' This Else is reached only when DefinirNumeroSequencia returned False, so
                    ' this inner check always throws.
                    If retorno = False Then
                        Wait.Close()
                        Throw New ObterUltimaNFeExceptions("Não Conseguimos definir um número para ser a próxima sequência")
                    End If
                End If
            Else

                'Aqui eu vou cacar um número que ainda não tenha sido utilozado para eu criar uma nova nota.
                Dim _dt As New DataTable
                Try
                    ' Every existing "VENDA" document of this Class is loaded once. Each candidate
                    ' number is then compared against its NumDoc column in memory.
                    _dt = _ObterUltimoDoc.RelacionaTodosDocumentos(dtCOI.Rows(0)("Class").ToString(), "VENDA")
                Catch ex As Exception
                    Wait.Close()
                    Throw New ObterUltimaNFeExceptions("Tivemos problemas em carregar sua relação de Documentos na memória para definir o ultimo numerador disponível para uso.")
                End Try
                Wait.Show("Aguarde localizando um número de Documento disponível para uso.")
                ' The loop keeps asking for the next available numerator. It ends on success, when
                ' a candidate is reserved, or on failure. When UltimoNumeradorDisponivel fails,
                ' retorno is False, so the block that updates txtDoc further down is skipped.
                Do While True

                    retorno = _ObterUltimoDoc.UltimoNumeradorDisponivel(dtCOI.Rows(0)("Class").ToString())
                    If retorno = False Then


                        Exit Do

                    End If

                    ' A candidate of 1 or less is treated as unreliable. The user is warned, and
                    ' the table is seeded with 1000 numerators starting one past the value
                    ' DefinirNumeroSequencia returns.
                    If _ObterUltimoDoc.ultimoDoc <= 0 OrElse _ObterUltimoDoc.ultimoDoc = 1 Then

                        frmModalGlobal = New MetroMessageBox(tipo_menssagem:=msgModalGlobal.meAtencao, titulo:="Não conseguimos recuperar o Ultimo número disponível para seu novo Documento ." & vbCrLf & "OU, Confirme que o NÚMERO a ser utilizado é de fato o número : " & _ObterUltimoDoc.ultimoDoc, menssagem:="Caso contrário, Infome qual foi a sua ULTIMO documento do TIPO emitido para que possamos continuar a partir dele.!!!")
                        frmModalGlobal.ShowDialog()

                        retorno = _ObterUltimoDoc.DefinirNumeroSequencia()

                        If retorno = True Then
                            ultimoDoc = _ObterUltimoDoc.ultimoDoc + 1
                        Else
                            Wait.Close()
                            Throw New ObterUltimaNFeExceptions()
                        End If
                        Wait.Show("Aguarde isto pode demorar uns instantes.")
                        retorno = _ObterUltimoDoc.AdicionaNumeradoresAtabela(1000, ultimoDoc, dtCOI.Rows(0)("Class").ToString())
                        blUsouNumero = False
                    End If

                    If _dt.Rows.Count > 0 Then

                        'Busco agora se este numero existe na tabela que contém todos os documentos.

                        Dim sNumdodocEmissao As String
                        'CASO NÃO TENHA SIDO ENCONTRADO O NUMERO  E ESTE NUMERO NÃO ESTEJA SENDO USADO EM UMA EMISSAO POSTERIOR EU VERIFICO NA TABELA
                        'DE TODAS AS NOTAS O ULTIMO NUMERO DE UMA NOTA DE SAIDA AUTORIZADA PELA CDF

                        Select Case dtCOI.Rows(0)("Class").ToString().Trim()
                            ' The prefix is built the same way as for txtDoc: "PROPOSTA" becomes
                            ' "OR", "PEDIDO" becomes "PD", and any other Class is used as written.
                            ' For example, PEDIDO with 42 is compared as "PD" followed by 42
                            ' zero-filled to 7 places.
                            Case "PROPOSTA" : sNumdodocEmissao = "OR"
                            Case "PEDIDO" : sNumdodocEmissao = "PD"
                            Case Else : sNumdodocEmissao = dtCOI.Rows(0)("Class").ToString().Trim()
                        End Select

                        Dim Num As String = sNumdodocEmissao & ExtencaoSolar.ZeroFill(_ObterUltimoDoc.ultimoDoc.ToString(), 7)
                        Dim _dt2 As New DataTable
                        Try
                            ' CopyToDataTable throws InvalidOperationException when the query
                            ' matches no rows, which is the normal "number is free" case. The
                            ' exception is swallowed, so _dt2 stays the empty table created above.
                            _dt2 = (From dr As DataRow In _dt.AsEnumerable() Where dr.Field(Of String)("NumDoc") = Num).CopyToDataTable()
                        Catch ex As Exception
                            Wait.Close()

                        End Try
                        ' No document uses this number, so it is reserved with status 1 and the
                        ' loop ends.
                        If _dt2.Rows.Count = 0 Then
                            retorno = _ObterUltimoDoc.ModificoStatusUltimoNUmeroDOC(_ObterUltimoDoc.ultimoDoc.ToString(), 1, dtCOI.Rows(0)("Class").ToString())

                            'VERIFICO SE O COMANDO FOI EXECUTADO COM SUCESSO
                            If retorno = False Then
                                Wait.Close()
                                Throw New ObterUltimaNFeExceptions("Não conseguimos alterar o Status Do Ultimo Numerador da tabela")
                            Else
                                blUsouNumero = False
                                Exit Do
                            End If
                        Else
                            ' The number already belongs to a document, so it is removed from the
                            ' numerators and the next pass asks for the following available one.
                            retorno = _ObterUltimoDoc.ExcluirUltimoNumeroNR(_ObterUltimoDoc.ultimoDoc.ToString(), dtCOI.Rows(0)("Class").ToString())

                            If retorno = False Then
                                Wait.Close()
                                Throw New ObterUltimaNFeExceptions("Não Conseguimos EXCLUIR a sequência utilizada para liberar espaços de números utilizados para emissão de Documentos Não Fiscais em sua Base de dados.")
                            End If


                        End If

                    Else
                        'NÃO PODE INFAR NUMERADAÇÃO ÀAQUI

                        retorno = _ObterUltimoDoc.ModificoStatusUltimoNUmeroDOC(_ObterUltimoDoc.ultimoDoc.ToString(), 1, dtCOI.Rows(0)("Class").ToString())

                        'VERIFICO SE O COMANDO FOI EXECUTADO COM SUCESSO
                        If retorno = False Then
                            Wait.Close()
                            Throw New ObterUltimaNFeExceptions("Não conseguimos alterar o Status Do Ultimo Numerador da tabela")
                        Else
                            blUsouNumero = False
                        End If
                        Exit Do

                    End If
                Loop
            End If

            ' retorno is True here only after a successful reservation or table seeding. In that
            ' case the prefixed number becomes txtDoc and is shown in red.
            If retorno = True Then
                ultimoDoc = _ObterUltimoDoc.ultimoDoc
                Dim NumT As String
                Select Case dtCOI.Rows(0)("Class").ToString().Trim()
                    Case "PROPOSTA" : NumT = "OR"
                    Case "PEDIDO" : NumT = "PD"
                    Case Else : NumT = dtCOI.Rows(0)("Class").ToString().Trim()
                End Select
                txtDoc.Text = NumT & ExtencaoSolar.ZeroFill(ultimoDoc.ToString(), 7)
                txtDoc.ForeColor = Color.Red
                jaExecuteiele = False
                VerificaDadosDataGridProdutosVenda()

                'VOU AGORA INSERIR NA TABELA UMA RELAÇÃO DE NUMERADORES
                retorno = _ObterUltimoDoc.AdicionaNumeradoresAtabela(10, ultimoDoc, dtCOI.Rows(0)("Class").ToString())
            End If


        Catch ex As ObterUltimaNFCeExceptions
            Wait.Close()
            ' Only ObterUltimaNFCeExceptions is handled here. Any other exception leaves the
            ' method after the Finally block, so IniciaGravacao's own Catch shows it when the call
            ' comes from there.
            frmModalGlobal = New MetroMessageBox(tipo_menssagem:=msgModalGlobal.meErro, titulo:="Não conseguimos recuperar o Ultimo número disponível para seu novo Documento." & vbCrLf & "Informe o problema ao Suporte.!!!", menssagem:=ex.Message)
            frmModalGlobal.ShowDialog()
            ' After the error message, the form is reset through the Limpar button's handler.
            btnLimpar_Click(Nothing, Nothing)

        Finally
            ' Wait is closed on success too, and the business object is dropped after every call.
            Wait.Close()
            _ObterUltimoDoc = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Sets the current ultimoDoc back to status 0 in the Class's numerator table, which undoes the
    ''' reservation made by NovoCodigoDoc. Nothing is done when dtCOI is empty or txtDoc reads
    ''' "Caixa Livre". Only the two numerator exception types are caught and shown.
    ''' </summary>
    Public Sub Liberanumero()
        Try
            If dtCOI.Rows.Count = 0 Then
                Exit Sub
            End If
            If txtDoc.Text.Trim() <> "Caixa Livre" Then
                _ModificoStatusUltimoNUmeroDoc = New Vendas.BLL.AlterarSituacaoUltimoNumeroUsadoDocBo

                _ModificoStatusUltimoNUmeroDoc.AlterarSituacaoUltimoNumeroUsadoDoc(ultimoDoc, 0, dtCOI.Rows(0)("Class").ToString())
            End If


        Catch ex As ObterUltimaNFeExceptions
            frmModalGlobal = New MetroMessageBox(tipo_menssagem:=msgModalGlobal.meErro, titulo:="Não conseguimos liberar o Numerador : ." & ultimoDoc, menssagem:=ex.Message)
            frmModalGlobal.ShowDialog()

        Catch ex As ObterUltimaNFCeExceptions

            frmModalGlobal = New MetroMessageBox(tipo_menssagem:=msgModalGlobal.meErro, titulo:="Não conseguimos liberar o Numerador : ." & ultimoDoc, menssagem:=ex.Message)
            frmModalGlobal.ShowDialog()

        Finally

            _ModificoStatusUltimoNUmeroDoc = Nothing

            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Resets the form for a new document. The Limpar argument additionally blanks the inputs
    ''' inside pnDados and disables that panel.
    ''' </summary>
    Public Sub LimparControles(Optional ByVal Limpar As Boolean = False, Optional ByVal pagina As Integer = 0)

        lblProdutosVenda.Visible = False
        picInfoCoi.Visible = False
        txtDoc.Text = ""
        ' processoConversaoIniciado stays True for the whole reset and is set back to False near
        ' the end.
        processoConversaoIniciado = True


        'aqui eu vou reiniciar a Tabela que me armazena os Produtos da venda na memória.

        Dim odtProdutosDGV As DataTable


        dtProdutosDGV.Clear()
        dtProdutosDGV = New DataTable

        dgvProdutos.DataSource = Nothing

        ' dgvProdutos and dgvProdutosTMP are swapped back and forth, so both refer to the same
        ' emptied grid afterwards. dtProdutosDGV is rebuilt from that grid by
        ' GetDataTableFromDataGridView.
        dgvProdutos = dgvProdutosTMP

        Try
            ' Any error from clearing the rows is ignored, so the reset goes on.
            dgvProdutos.Rows.Clear()

        Catch ex As Exception

        End Try
        dgvProdutos.Refresh()

        'FINAL DA LIMPEZA DO DATA GRID PRODUTOS

        'AQUI CLONO O DATATABLE
        odtProdutosDGV = ExtencaoSolar.GetDataTableFromDataGridView(dgvProdutos)


        dtProdutosDGV = odtProdutosDGV
        dgvProdutosTMP = dgvProdutos
        dtProdutosDGVOSa.Clear()

        Try

            ' The product form's list is emptied and replaced. Errors are ignored, for example
            ' when oFormProduto does not exist yet.
            oFormProduto.listaProdutosDoCaralho.Clear()
            oFormProduto.listaProdutosDoCaralho = New List(Of String)
        Catch ex As Exception

        End Try

        Try
            ' The observation form and the technician form are disposed and recreated, so no text
            ' or technicians carry over into the next document.
            If oFormOBS IsNot Nothing Then
                oFormOBS.Dispose()
                oFormOBS = Nothing
                oFormOBS = New frmObservacao()
            Else
                oFormOBS = New frmObservacao()
            End If

        Catch ex As Exception

        End Try

        Try
            If oFrmTecnicoOS IsNot Nothing Then
                oFrmTecnicoOS.ListaTecniCoseServicos.Clear()
                oFrmTecnicoOS.Dispose()
                oFrmTecnicoOS = Nothing
                oFrmTecnicoOS = New frmTecnicosOS()
            Else
                oFrmTecnicoOS = New frmTecnicosOS()
            End If
        Catch ex As Exception

        End Try
        ListaTecniCoseServicos.Clear()
        ListaTecniCoseServicos = New List(Of ListaTecnicosEServicosOS)



        listaDocsconversao.Clear()

        dtVeiculos.Clear()
        dtVeiculos = New DataTable

        ' oFormOBS and oFormRecebimento are made to exist before any later code uses them.
        If oFormOBS Is Nothing Then
            oFormOBS = New frmObservacao()
        End If

        If oFormRecebimento Is Nothing Then
            oFormRecebimento = New frmRecebimento
        End If

        dtProdutoA = Nothing
        dtProdutoA = New DataTable

        qLinhaestou = 0

        queroVermaisInformacoescomoessa = False
        VouusarAgrupados = False

        dtPessoa = Nothing
        dtPessoa = New DataTable
        linhaTotalizada = 0
        tonoGrid = False
        retorno = False
        toEditandoaCelula = False
        sLblCustoTT = 0
        sLucroLiq = 0
        sValorTT = 0
        sSngLucro = 0
        dblCusto = 0
        vMI = 0
        ultimoDoc = ""
        blUsouNumero = False
        jaExecuteiele = False
        blPesquisando = False
        _JaPasseiPorIsso = False
        adicioneiNovaLinha = False
        _passeiPorumProcessoDeTroca = False
        percentualDescontoAplicar = 0
        percentualAcresAplicar = 0
        percentual = False
        qRowSelecionada = 99999
        MotivoBloqueio = ""

        If Limpar = True Then

            ' Only the direct children of pnDados are visited. A value-type SolarTextBox_ gets 0
            ' formatted with its MEUDecimais places, while other text boxes and combos are blanked
            ' and check boxes unchecked.
            For Each ctlaca As Control In pnDados.Controls

                If TypeOf ctlaca Is SolarTextBox_ Then
                    Dim t As SolarTextBox_ = CType(ctlaca, SolarTextBox_)
                    If t.MEUTipodeCampo = SolarTextBox_.TipoCampo.MEUValor Then

                        If Limpar Then
                            t.Text = FormatNumber(0, t.MEUDecimais)
                        End If

                    Else
                        If Limpar Then
                            t.Text = ""
                        End If
                    End If

                End If

                If TypeOf ctlaca Is CheckBox Then
                    Dim t As CheckBox = CType(ctlaca, CheckBox)
                    If Limpar Then
                        t.Checked = False
                    End If

                End If

                If TypeOf ctlaca Is SolarComboBox_ Then
                    Dim t As SolarComboBox_ = CType(ctlaca, SolarComboBox_)
                    If Limpar Then
                        t.Text = ""
                    End If

                End If
            Next
        End If
        ' The buttons return to their starting state: only Novo and Limpar are enabled, and the
        ' Tag values are back to "nao".
        btnLimpar.Enabled = True
        btnNovo.Enabled = True
        btnNovo.Text = "&Novo"
        btnEditar.Text = "&Editar"
        btnNovo.Tag = "nao"
        btnEditar.Tag = "nao"
        btnEditar.Enabled = False
        btnExcluir.Enabled = False
        btnImprimir.Enabled = False
        btnPesquisar.Tag = "nao"

        ' Totals are recalculated on the empty grid, the issue date is set to today, and the
        ' configuration is reloaded last.
        TotalizaItem(False)
        VerificaDadosDataGridProdutosVenda()
        If Limpar Then
            pnDados.Enabled = False
        End If
        Me.TopMost = False
        processoConversaoIniciado = False
        Me.dtEmissao.Value = FormatDateTime(DateTime.Now, 2)
        CarregaConfiguracoes()

    End Sub

    ''' <summary>
    ''' Opens the operation search dialog, preset to class "OS" and type "SAIDAS" through its shared
    ''' fields. The choice is read back from the shared _sCCoi, _sNcoi and _ObsCoi fields after the
    ''' dialog closes.
    ''' </summary>
    Public Sub ChamaFormPesquisaCOI(Optional oRetornoemVariavel As Boolean = False)
        Try
            Wait.Show("Aguarde montando Formulário!!!")
            oFormCOI = New VIew.Cadastros.frmCOnsultaCOI()
            oFormCOI.dtConfigGeral = dtConfigGeral
            oFormCOI.usuario = usuario
            With oFormCOI
                VIew.Cadastros.frmCOnsultaCOI._ScboClass = "OS"
                VIew.Cadastros.frmCOnsultaCOI._ScboTipo = "SAIDAS"
                oFormCOI.DadosEmpresaLogada = DadosEmpresaLogada
                ' Wait is closed before ShowDialog, so the wait message does not stay over the
                ' modal search.
                Wait.Close()
                .ShowDialog()

                ' When oRetornoemVariavel is True, the combo and idCoiPadrao are left alone.
                ' RelacaoCOI below still runs and fills the combo when the operation is found.
                If Val(frmCOnsultaCOI._sCCoi) > 0 Then
                    If oRetornoemVariavel = False Then
                        idCoiPadrao = frmCOnsultaCOI._sCCoi
                        cboCOi.Text = ExtencaoSolar.ZeroFill(frmCOnsultaCOI._sCCoi.ToString(), 5) & "  " & frmCOnsultaCOI._sNcoi.ToString()
                        obsCoi = VIew.Cadastros.frmCOnsultaCOI._ObsCoi
                        cboCOi.SelectAll()
                        cboCOi.Focus()
                    End If


                End If

                If frmCOnsultaCOI._sCCoi > 0 Then
                    RelacaoCOI(frmCOnsultaCOI._sCCoi)

                End If

                ' Exit Sub inside the Try still runs the Finally block, so Wait is closed once
                ' more.
                Exit Sub

            End With
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox(tipo_menssagem:=msgModalGlobal.meErro, titulo:="Erro.", menssagem:=ex.Message)
            frmModalGlobal.ShowDialog()

        Finally
            Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Loads dtCOI for one active "OS" operation with the NFSe filter. That table is what
    ''' NovoCodigoDoc, Liberanumero and IniciaGravacao later read, so the operation must be loaded
    ''' before any of them is called.
    ''' </summary>
    Public Sub RelacaoCOI(ByVal idCoi As Integer)
        Try

            If Val(idCoi) <= 0 Then
                Exit Sub
            End If

            _ObterRelacaoCoi = New ObterOperacoesInternasBo
            dtCOI = _ObterRelacaoCoi.ObterOperacoesInternas(idCoi:=idCoi, sTipo:="OS", ativo:="S", apenas:=ObterOperacoesInternasBo.Apenas.EntradaSaida, MostrarNFSe:=ObterOperacoesInternasBo.MostrarNFSe.Nfse)

            If dtCOI Is Nothing Then
                ' A Nothing result is turned into ObterOperacoesInternasExceptions, which the
                ' Catch below shows with a fixed support message.
                Throw New ObterOperacoesInternasExceptions()
            End If
            If dtCOI.Rows.Count > 0 Then
                cboCOi.Text = ExtencaoSolar.ZeroFill(dtCOI.Rows(0)("CCOi").ToString(), 5) & "  " & dtCOI.Rows(0)("NCoi").ToString()
                obsCoi = dtCOI.Rows(0)("OBSCOI").ToString()
                picInfoCoi.Visible = True
                ' Focus moves to the first missing field: client first, then talhão. Once both are
                ' filled and the grid is empty, the first product row is added.
                If txtCClifor.Text.Trim() = "" Then
                    txtCClifor.Focus()
                Else

                    If txtCTalhao.Text.Trim() = "" Then
                        txtCTalhao.Focus()
                    Else

                        If dgvProdutos.Rows.Count = 0 Then
                            AdicionarProdutoNoGrid(True, True)
                        End If
                    End If
                End If
            Else
                ' When the operation is not found, the combo, obsCoi and the info icon are
                ' cleared. dtCOI is left with zero rows, so the numbering methods return without
                ' doing anything.
                cboCOi.Focus()
                obsCoi = ""
                picInfoCoi.Visible = False
                cboCOi.Text = ""
            End If
        Catch ex As ObterOperacoesInternasExceptions
            frmModalGlobal = New MetroMessageBox(tipo_menssagem:=msgModalGlobal.meErro, titulo:="Problemas ao Coletar informações de Operaões Internas.", menssagem:="Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbCrLf & "Informe o problema ao Suporte.")
            frmModalGlobal.ShowDialog()
            picInfoCoi.Visible = False
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox(tipo_menssagem:=msgModalGlobal.meErro, titulo:="Erro.", menssagem:=ex.Message)
            frmModalGlobal.ShowDialog()
            picInfoCoi.Visible = False
        Finally
            _ObterRelacaoCoi = Nothing
            GC.Collect()

        End Try


    End Sub

End Class
