' Turns a sales document on this form into stored records, either as a new document or by
' replacing an existing one. A new document first has its number checked and replaced until it is
' unused, then is written. An edited document first has its stock movement reversed and its
' financial entries deleted, then is written again. In both cases the same steps follow in order:
' the sale details, then products, instalments and receivables, then a log line and printing. The
' field retorno is shared by both flows and holds the result of the detail write.
Imports Solar.Core
Imports Key.BLL
Imports Key.LOG
Imports Loguin.Entidades
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports Vendas.BLL
Imports Cadastro.BLL
Imports ChamaBoleto.BLL
Imports Loguin.BLL
Imports EmailUnidanfe
Imports GENERIC.BLL
Imports View.Fiscal
Imports Financeiro.BLL
Imports Wait.BLL
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Solar

Partial Public Class frmPedidoDeVendas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes the stored product movement rows for the document in txtDoc. When AjustarEstoque is
    ''' True, it first reverses the stock effect of every row in dsDadosDocumento's ES_PRODUTOS
    ''' table. Only Excluir_EX_PRODUTODocExceptions is shown to the user; any other exception
    ''' reaches the caller after the Finally block runs.
    ''' </summary>
    Public Sub Excluir_EX_PRODUTODoc(Optional LancarES_Produtos As Boolean = False, Optional AjustarEstoque As Boolean = False)
        Try
            ' A blank document number stops the routine before any stock or database change is
            ' made.
            If txtDoc.Text.Trim = "" Then
                Throw New Excluir_EX_PRODUTODocExceptions("Você precisa mesmo Buscar um documento existente antes de tentar manipular esta Rotina.")
            End If
            Dim Excluiu As Boolean = True
            If AjustarEstoque Then
                Wait.BLL.Wait.Show("Aguarde... manipulando estoque da operação...")
                If dsDadosDocumento.Tables("ES_PRODUTOS").Rows.Count > 0 Then
                    For Each rw As DataRow In dsDadosDocumento.Tables("ES_PRODUTOS").Rows

                        ' Rows with zero or negative quantity are not reversed. CDbl on a
                        ' non-numeric Quant throws, and that exception is not caught here.
                        If CDbl(rw("Quant").ToString) > 0 Then
                            Dim _ObterRelacaoProdutos_2Bo As Cadastro.BLL.ObterRelacaoProdutos_2Bo = New Cadastro.BLL.ObterRelacaoProdutos_2Bo
                            ' Loads the product's settings into the shared dtProduto field;
                            ' Rows(0) below assumes the product code returns at least one row.
                            dtProduto = _ObterRelacaoProdutos_2Bo.ObterRelacaoProdutos(LinhaConexao, , rw("CProd").ToString)
                            _ObterRelacaoProdutos_2Bo = Nothing
                            GC.Collect()
                            ' With this flag set, operations whose Tipo is "S" go straight to the
                            ' stock update. That bypasses both the NEstoque skip and the check
                            ' that the operation moves physical or fiscal stock.
                            If movimentarestoquemesmoqueachave440seja0 AndAlso dtCOI.Rows(0)("Tipo").ToString = "S" Then
                                GoTo AtualizarrEstoque
                            End If

                            ' Products flagged NEstoque are left untouched, except in the Tipo "S"
                            ' bypass above.
                            If dtProduto.Rows(0)("NEstoque") Then Continue For
                            ' The update code passed is the opposite of the operation's Tipo: an
                            ' "S" operation is reversed with "E", and any other operation is
                            ' reversed with "S".
                            If dtCOI.Rows(0)("Tipo").ToString = "S" Then
                                If dtCOI.Rows(0)("Fisico") OrElse dtCOI.Rows(0)("Fiscal") Then
AtualizarrEstoque:
                                    AtualizarEstoque("E", dtCOI.Rows(0)("Fisico"), dtCOI.Rows(0)("Fiscal"), rw("CProd").ToString, rw("Quant").ToString.ToString, rw("NProd").ToString, dtProduto.Rows(0)("Fisico").ToString, dtProduto.Rows(0)("Fiscal").ToString, dtProduto)
                                End If
                            Else
                                ' For non-"S" operations the flag skips only the Fisico/Fiscal
                                ' check; the NEstoque skip above still applies.
                                If movimentarestoquemesmoqueachave440seja0 Then GoTo AtualizarEstoqueNoNegativo
                                If dtCOI.Rows(0)("Fisico") OrElse dtCOI.Rows(0)("Fiscal") Then
AtualizarEstoqueNoNegativo:
                                    AtualizarEstoque("S", dtCOI.Rows(0)("Fisico"), dtCOI.Rows(0)("Fiscal"), rw("CProd").ToString.ToString, rw("Quant").ToString, rw("NProd").ToString, dtProduto.Rows(0)("Fisico").ToString, dtProduto.Rows(0)("Fiscal").ToString, dtProduto)
                                End If

                            End If
                        End If
                    Next


                End If

            End If
            _Excluir_EX_PRODUTODoc = New Vendas.BLL.Excluir_EX_PRODUTODocBo
            ' Runs whether or not stock was adjusted, so calling with AjustarEstoque False removes
            ' the movement rows without touching stock.
            Excluiu = _Excluir_EX_PRODUTODoc.ExcluirES_PRODUTo(txtDoc.Text.Trim)
            If Excluiu Then
                _log = New KeyLog
                ' Log key built from user code, user name and the short date passed through
                ' PreparaStringNFe; the same pattern is used by every log call below.
                Dim cbl As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString)
                msgLog = "Excluiu a MOVIMENTAÇÃO de TODOS OS PRODUTOS pela ALTERAÇÃO da Operação Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, cbl)
                _log = Nothing
                GC.Collect()
            End If

            ' A False result from the delete becomes an exception, so the user sees the error
            ' dialog, and no log line is written.
            If Not Excluiu Then
                Throw New Excluir_EX_PRODUTODocExceptions("Não conseguimos concluir com êxito esta operação." & vbCrLf & "Excluir movimento da ES_PRODUTO da  : " & txtDoc.Text.Trim)
            End If
        Catch ex As Excluir_EX_PRODUTODocExceptions
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, , , , , , , )
            frmModalGlobal.ShowDialog()

        Finally
            ' Closes the wait dialog even when AjustarEstoque was False and it was never shown,
            ' then releases dtProduto and the delete object.
            Wait.BLL.Wait.Close()
            dtProduto = Nothing
            _Excluir_EX_PRODUTODoc = Nothing
            GC.Collect()

        End Try

    End Sub

#Region "utilidades"


    ''' <summary>
    ''' Deletes the document's financial records in a fixed order: instalments, accounts receivable,
    ''' received amounts, then cash entries. Each step runs even if an earlier one returned False.
    ''' Only a successful step is logged. A False result is not reported to the user.
    ''' </summary>
    Public Sub ExcluirFinanceiro()
        Try
            If txtDoc.Text.Trim = "" Then
                ' ExcluirParcelasExceptions is not among the Catch clauses below, so a blank
                ' document number propagates to the caller.
                Throw New ExcluirParcelasExceptions("Você precisa mesmo Buscar um documento existente antes de tentar manipular esta Rotina.")
            End If
            _ExcluirParcelasBo = New ExcluirParcelasBo
            Dim excluiu As Boolean = _ExcluirParcelasBo.ExcluirParcelas(txtDoc.Text.Trim)
            If excluiu Then
                _log = New KeyLog
                Dim adl As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString)
                msgLog = "Excluiu Parcelas da Operação Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, adl)
                _log = Nothing
                GC.Collect()
            End If

            ' Each delete object receives an entity whose only set field is Doc, so the document
            ' number is the filter for the delete.
            _ExcluirAReceber = New Global.Financeiro.BLL.ExcluirAReceberBo
            _Areceber = New Key.Entidades.AReceber
            _Areceber.Doc = txtDoc.Text.Trim
            _ExcluirAReceber._Areceber = _Areceber
            excluiu = _ExcluirAReceber.ExcluirAReceber
            If excluiu Then
                _log = New KeyLog
                Dim ds As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString)
                msgLog = "Excluiu Contas à Receber da Operação Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, ds)
                _log = Nothing
                GC.Collect()
            End If

            _ExcluirRecebidas = New Global.Financeiro.BLL.ExcluirCX_RecebidasBo
            _CX_RECEBIDAS = New CX_RECEBIDAS
            _CX_RECEBIDAS.Doc = txtDoc.Text.Trim
            _ExcluirRecebidas._CX_Recebidas = _CX_RECEBIDAS
            excluiu = _ExcluirRecebidas.ExcluirCX_Recebidas
            If excluiu Then
                _log = New KeyLog
                Dim bsl As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString)
                msgLog = "Excluiu Contas Recebidas da Operação Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, bsl)
                _log = Nothing
                GC.Collect()
            End If

            _ExcluirCaixa = New Global.Financeiro.BLL.ExcluirCX_CAIXABo
            _CX_CAIXA = New CX_CAIXA
            _CX_CAIXA.Doc = txtDoc.Text.Trim
            _ExcluirCaixa._CX_CAIXA = _CX_CAIXA
            ' The cash delete is the only step given an argument; True is passed through as the
            ' business object defines it.
            excluiu = _ExcluirCaixa.ExcluirCaixa(True)
            If excluiu Then
                _log = New KeyLog
                Dim dsw As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString)
                msgLog = "Excluiu CAIXA da Operação Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, dsw)
                _log = Nothing
                GC.Collect()
            End If

        Catch ex As ExcluirAreceberExceptions
            ' Each exception type gets its own dialog title. Once one is caught, the remaining
            ' delete steps are skipped.
            frmModalGlobal = New MetroMessageBox("Erro ao Excluir Contas à Receber.", ex.Message, , , , , , , )
            frmModalGlobal.ShowDialog()
        Catch ex As ExcluirCX_RecebidasExceptions
            frmModalGlobal = New MetroMessageBox("Erro ao Excluir Contas Recebidas.", ex.Message, , , , , , , )
            frmModalGlobal.ShowDialog()
        Catch ex As ExcluirCX_CAIXAExceptions
            frmModalGlobal = New MetroMessageBox("Erro ao Excluir Caixa/Venda.", ex.Message, , , , , , , )
            frmModalGlobal.ShowDialog()
        Finally
            _Areceber = Nothing
            _CX_RECEBIDAS = Nothing
            _CX_CAIXA = Nothing
            _ExcluirAReceber = Nothing
            _ExcluirRecebidas = Nothing
            _ExcluirCaixa = Nothing
            GC.Collect()
        End Try

    End Sub
#End Region
#Region "Utilidades"


    ''' <summary>
    ''' Sets the editing status of oDoc in table TABELA. On any exception it shows the message and
    ''' returns False.
    ''' </summary>
    Public Function AlterarStatusEDICAO(ByVal oDoc As String, ByVal STATUS As String, ByVal TABELA As String) As Boolean
        Dim retorno As Boolean = False
        Dim _AlterarStatusEDITANDO As AlterarStatusEDITANDOBo
        Try
            _AlterarStatusEDITANDO = New AlterarStatusEDITANDOBo
            ' The business method takes the table before the status, the reverse of this
            ' function's parameter order.
            retorno = _AlterarStatusEDITANDO.AlterarStatusEDITANDOBo(oDoc, TABELA, STATUS)
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro inesperado.", ex.Message, , , , , , , )
            frmModalGlobal.ShowDialog()
        Finally
            _AlterarStatusEDITANDO = Nothing
        End Try
        Return retorno
    End Function

    ''' <summary>
    ''' Returns the Status column of the first row found for oDOc in TABELA. It returns an empty
    ''' string when no row exists or the lookup throws.
    ''' </summary>
    Public Function VeriricaDocumentoemEDICAO(ByVal oDOc As String, ByVal TABELA As String) As String
        Dim retorno As String = ""
        Dim _ObterStatusEDITANDOBo As ObterStatusEDITANDOBo
        Try
            Dim dt As New DataTable
            _ObterStatusEDITANDOBo = New ObterStatusEDITANDOBo
            dt = _ObterStatusEDITANDOBo.ObterStatusEDITANDOBo(oDOc, TABELA)
            If dt.Rows.Count > 0 Then retorno = dt.Rows(0)("Status").ToString
        Catch ex As System.Exception
            frmModalGlobal = New MetroMessageBox("Erro inesperado.", ex.Message, , , , , , , )
            frmModalGlobal.ShowDialog()
        Finally
            _ObterStatusEDITANDOBo = Nothing
        End Try

        Return retorno
    End Function

    ''' <summary>
    ''' Saves changes to an existing document by removing its previous stock and financial effects
    ''' and then writing it again. It returns the shared retorno field: False when the user declines
    ''' or any step fails.
    ''' </summary>
    Public Function IniciaEdicao() As Boolean
        ' retorno is a form field, not a local, so it is reset here before anything can fail.
        retorno = False
        Try
            Dim jaExiste As Boolean = False
            _ObterRelacaoContasRecebidas = New Global.Financeiro.BLL.ObterrelacaoContasRecebidasBo
            ' Looks for amounts already received on this document. The client code is the numeric
            ' value of the first five characters of txtCClifor, and txtDoc is the last filter.
            Dim dtContasRecebidas As DataTable = _ObterRelacaoContasRecebidas.ObterrelacaoContasRecebidas(Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)), "", "", Nothing, Nothing, , "", "", Nothing, Nothing, , , "S", , , , , , "DVenc", , Nothing, , "", Nothing, Nothing, False, "", 0, txtDoc.Text.Trim)
            If dtContasRecebidas.Rows.Count > 0 Then
                jaExiste = True
            End If
            If jaExiste Then
                frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Já foi recebido um saldo deste documento." & vbCrLf & "Optar por SIM é uma escolha SUA não do SISTEMA, e esta escolha irá EXCLUIR o que já foi recebido, e as parcelas no contas a receber caso tenha, e relançar tudo novamente de acordo com seu novo parcelamento." & vbCrLf & "Deseja REALMENTE prosseguir com este Lançamento ?", 5, 1, , , , True)
                frmModalGlobal.ShowDialog()
                Dim Sairrr As System.Windows.Forms.DialogResult = frmModalGlobal.DialogResult
                ' Only an explicit No stops the edit. Exit Function still runs the Finally block
                ' and returns the False set above.
                If Sairrr = Windows.Forms.DialogResult.No Then
                    Exit Function
                End If
            End If
            ' Reverses stock before anything is rewritten. These deletions run before the new
            ' details are written, so if a later step throws, the document is left with its stock
            ' movement and financial entries already removed.
            Excluir_EX_PRODUTODoc(, True)
            ' Any errors from this call are shown inside ExcluirFinanceiro; it returns nothing, so
            ' the edit continues regardless.
            ExcluirFinanceiro()
            Try
                ' Each following stage wraps its own failure in AdicionarDetalhesVendaExceptions
                ' with a stage-specific message. The outer Catch then shows it.
                _VENDA = DetalhesDaVenda()
            Catch ex As Exception
                Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbCrLf & "Problemas em formar os Detalhes da Venda para Gravar." & vbCrLf & ex.Message)
            End Try

            ' Updates the existing sale record; IniciaGravacao uses AdicionarDetalhesVendaBo at
            ' this point instead.
            _AlterarDetalhesVenda = New AlterarDetalhesVendaBo
            _AlterarDetalhesVenda._Venda = _VENDA
            retorno = _AlterarDetalhesVenda.AlterarDetalhesVenda
            ' Products, instalments and receivables are written only after the sale details are
            ' accepted.
            If retorno Then
                Try
                    ProdutosDaVenda()
                Catch ex As Exception
                    Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbCrLf & "Problemas em formar os Produtos da Venda." & vbCrLf & ex.Message)
                End Try
                Try
                    ParcelasDaVenda()
                Catch ex As Exception
                    Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbCrLf & "Problemas em formar o Parcelamento da Venda." & vbCrLf & ex.Message)
                End Try
                Try
                    AdicionarAReceber()
                Catch ex As Exception
                    Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbCrLf & "Problemas em Lançar Financeiro para a Venda." & vbCrLf & ex.Message)
                End Try
            End If
            If Not retorno Then
                Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!.")
            End If
            _log = New KeyLog
            Dim sdf As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString)
            msgLog = "Alterou Documento :  " & txtDoc.Text.Trim & " do Cliente : " & txtCClifor.Text.Trim & " |" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, sdf)
            _log = Nothing
            GC.Collect()
            ' Printing happens only after the log line, so a print failure still leaves the edit
            ' stored and logged.
            ImprimirDocumento()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, , , , , , , )
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try


        Return retorno

    End Function

    ''' <summary>
    ''' Saves a new document. It first makes sure its number is not already used for the operation's
    ''' Class, then writes details, products, instalments and receivables, logs the action and
    ''' prints.
    ''' </summary>
    Public Function IniciaGravacao() As Boolean
        retorno = False
        Try
            Dim jaExiste As Boolean = False
            Dim treco As String = ""
            ' _passeiPorumProcessoDeTroca is set only together with the first "number in use"
            ' message, so the loop checks at most twice. On the second pass, a number still in use
            ' is replaced by NovoCodigoDoc and the loop exits without checking the new one.
            Do While (True)
                jaExiste = False
                treco = ""
                treco = PegaNUmerodeumaString(txtDoc.Text.Trim)
                _VerificoSeEsteNumeroDOc_EstaUSadoBO = New VerificoSeEsteNumeroDOC_EstaUSadoBO
                ' The number is the digits taken from txtDoc, checked against the Class of the
                ' first dtCOI row.
                jaExiste = _VerificoSeEsteNumeroDOc_EstaUSadoBO.VerificoSeEsteNumeroDOC_EstaUSado(PegaNUmerodeumaString(txtDoc.Text.Trim), dtCOI.Rows(0)("Class").ToString.Trim)

                If jaExiste Then
                    ' _JaPasseiPorIsso keeps the message from being shown more than once per save
                    ' attempt.
                    If Not _JaPasseiPorIsso Then
                        frmModalGlobal = New MetroMessageBox("Número já Utilizado.", "A Documento " & txtDoc.Text.Trim & ", já foi utilizada por outro usuário do sistema, ou em outra sessão conectada" & vbCrLf & "Tentaremos encontrar uma sequência ainda não utilizada para emissão deste documento.", 6, , , , , , )
                        frmModalGlobal.ShowDialog()
                        _JaPasseiPorIsso = True
                        _passeiPorumProcessoDeTroca = True

                    End If
                    ' Keeps the rejected number in ultimoDoc before it is released. CInt throws if
                    ' txtDoc holds no digits, and the outer Catch shows that error.
                    ultimoDoc = CInt(PegaNUmerodeumaString(txtDoc.Text.Trim))

                    blUsouNumero = True
                    ExcluirUltimoNumeroUsadoDoc()
                    jaExecuteiele = True
                    ' NovoCodigoDoc replaces the document number, so the next pass checks the new
                    ' value.
                    NovoCodigoDoc()

                End If
                If Not _passeiPorumProcessoDeTroca Then
                    Exit Do
                End If
                _passeiPorumProcessoDeTroca = False
            Loop

            ' Both flags are cleared so the next save attempt can show the message and repeat the
            ' check.
            _JaPasseiPorIsso = False
            _passeiPorumProcessoDeTroca = False
            Try
                _VENDA = DetalhesDaVenda()
            Catch ex As Exception
                Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbCrLf & "Problemas em formar os Detalhes da Venda para Gravar." & vbCrLf & ex.Message)
            End Try

            _AdicionarDetalhesVenda = New AdicionarDetalhesVendaBo
            _AdicionarDetalhesVenda._Venda = _VENDA
            ' Inserts the sale record; a False result skips the remaining stages and is turned
            ' into an exception below.
            retorno = _AdicionarDetalhesVenda.AdicionarDetalhesVenda
            If retorno Then
                Try
                    ProdutosDaVenda()
                Catch ex As Exception
                    Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbCrLf & "Problemas em formar os Produtos da Venda." & vbCrLf & ex.Message)
                End Try
                Try
                    ParcelasDaVenda()
                Catch ex As Exception
                    Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbCrLf & "Problemas em formar o Parcelamento da Venda." & vbCrLf & ex.Message)
                End Try
                Try
                    AdicionarAReceber()
                Catch ex As Exception
                    Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbCrLf & "Problemas em Lançar Financeiro para a Venda." & vbCrLf & ex.Message)
                End Try
            End If
            If Not retorno Then
                Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!.")
            End If
            _log = New KeyLog
            Dim sdf As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString)
            msgLog = "Incluiu Documento :  " & txtDoc.Text.Trim & " para o Cliente : " & txtCClifor.Text.Trim & " |" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, sdf)
            _log = Nothing
            GC.Collect()
            ' Releases the reserved number only after a successful save.
            blUsouNumero = True
            ExcluirUltimoNumeroUsadoDoc()
            ImprimirDocumento()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, , , , , , , )
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try


        Return retorno

    End Function


    ''' <summary>
    ''' Decodes img as an image and writes it as img.bmp in the application's base folder, returning
    ''' that path. Decoding or saving errors are swallowed and the path is still returned, so the
    ''' file may be from an earlier call or missing.
    ''' </summary>
    Private Function ImagemdeByte(ByVal img As Byte()) As String

        Try
            Dim ms As New System.IO.MemoryStream(img)
            Dim bmp As Bitmap = Image.FromStream(ms)
            ' The file name is fixed, so each call overwrites the previous image.
            bmp.Save(AppDomain.CurrentDomain.BaseDirectory & "img.bmp", System.Drawing.Imaging.ImageFormat.Bmp)
            bmp.Dispose()
            ms.Dispose()
        Catch ex As Exception
        End Try


        Return (AppDomain.CurrentDomain.BaseDirectory & "img.bmp")

    End Function

    ''' <summary>
    ''' Returns the bytes of an image taken from one of three sources. An existing file at filePath
    ''' is used first. If there is none and img is Nothing, the sem resource is used. Otherwise img
    ''' is written through ImagemdeByte and that file is read. Any failure returns Nothing.
    ''' </summary>
    Private Function carregaImagem(Optional ByVal img As Byte() = Nothing, Optional ByVal filePath As String = "") As Byte()


        Dim data As Byte() = Nothing
        Dim pict As Object
        If System.IO.File.Exists(filePath) Then
            pict = filePath
        Else
            If (img Is Nothing) Then
                pict = My.Resources.sem
            Else
                pict = ImagemdeByte(img)
            End If

        End If
        Dim fs As System.IO.FileStream = Nothing
        Try

            ' pict is treated as a file path here; any error while opening or reading falls into
            ' the empty Catch and leaves data as Nothing.
            fs = New System.IO.FileStream(pict, System.IO.FileMode.Open, System.IO.FileAccess.[Read])
            Dim br As New System.IO.BinaryReader(fs)
            ' Reads the whole stream in one call. A length beyond Int32 range makes
            ' Convert.ToInt32 throw, which is also swallowed.
            data = br.ReadBytes(Convert.ToInt32(br.BaseStream.Length))

        Catch

        Finally
            ' Closing the FileStream is done here so it happens on both the success and failure
            ' paths.
            If fs IsNot Nothing Then fs.Dispose()
            GC.Collect()
        End Try


        Return data
    End Function


#End Region



End Class
