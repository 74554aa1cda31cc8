' Reverses and re-records a document identified by the trimmed text of txtDoc. It can undo each
' product's stock effect and delete the document's stock movement rows. It also deletes the
' document's installments, receivables, received entries and cash records, and saves new or edited
' document details before logging and printing. IniciaEdicao runs the stock deletion with
' AjustarEstoque before rewriting the details. IniciaGravacao first checks the document number
' against stored documents and renumbers when it is taken. These methods share form fields such as
' dtCOI, dtProduto, retorno, _log and msgLog. Two private helpers turn image bytes into a file on
' disk and read files back into bytes.
Imports Key.LOG
Imports System.IO
Imports StringDeConecao.Cadastro
Partial Public Class frmPedidoDeCompras
    Inherits System.Windows.Forms.Form

#Region " Propriedades "

#Region " Privadas "
#End Region

#Region " Públicas "

#End Region

#End Region

#Region "Metodos"
    ''' <summary>
    ''' Needs a document number in txtDoc. When AjustarEstoque is True, it walks dsDadosDocumento's
    ''' ES_PRODUTOS rows and pushes each quantity back through AtualizarEstoque. It then always asks
    ''' the BLL to delete the document's stock movement rows. Only Excluir_EX_PRODUTODocExceptions
    ''' is caught and shown; the Sub then just returns, so callers get no failure signal, and any
    ''' other exception type reaches the caller.
    ''' </summary>
    Public Sub Excluir_EX_PRODUTODoc(Optional LancarES_Produtos As Boolean = False, Optional AjustarEstoque As Boolean = False)
        Dim rx As Boolean
        Try
            ' A blank or whitespace-only number is thrown as the method's own exception type,
            ' caught below and shown as a modal message.
            If Me.txtDoc.Text.Trim = "" Then
                Throw New Vendas.BLL.Excluir_EX_PRODUTODocExceptions("Você precisa mesmo Buscar um documento existente antes de tentar manipular esta Rotina.")
            End If

            rx = True
            'se eu quiser lançar novamente o documento deste pedido na tabela ES_PRODUTO, então eu tenho que ajustar o estoque referente a todos os produtos do doc
            If AjustarEstoque Then

                ' The wait dialog is closed in the Finally block, so it goes away on success and
                ' on caught errors alike.
                Wait.BLL.Wait.Show("Aguarde... manipulando estoque da operação...")
                If dsDadosDocumento.Tables("ES_PRODUTOS").Rows.Count > 0 Then
                    For Each dr As DataRow In dsDadosDocumento.Tables("ES_PRODUTOS").Rows
                        ' Rows with zero or negative quantity are skipped. CDbl works on the text
                        ' form, so a non-numeric Quant raises an InvalidCastException, which this
                        ' method does not catch.
                        If CDbl(dr("Quant").ToString) > 0.0 Then
                            'Obter dados do Produto
                            Dim oObterRelacaoProdutos_2Bo As New Cadastro.BLL.ObterRelacaoProdutos_2Bo
                            ' Looks up one product by the row's CProd code. Only Rows(0) is used
                            ' afterwards, so an empty result raises an index error at the NEstoque
                            ' check.
                            dtProduto = oObterRelacaoProdutos_2Bo.ObterRelacaoProdutos(Me.LinhaConexao, "",
                                                                                       CInt(dr("CProd").ToString),
                                                                                       "", "", "", "", "", 0, 0, 0,
                                                                                       New Nullable(Of Boolean)(False),
                                                                                       "", "", "", Nothing, Nothing, True, 0, "",
                                                                                       Nothing, "", False, Nothing, Nothing, 0)
                            oObterRelacaoProdutos_2Bo = Nothing
                            GC.Collect()


                            ' Products whose NEstoque flag is True are left untouched; only the
                            ' remaining products have their stock reversed.
                            If Not CBool(dtProduto.Rows(0).Item("NEstoque")) Then
                                'tenho que tirar pela operação então somar em caso de serviço 
                                If dtCOI.Rows(0).Item("Tipo").ToString = "S" Then
                                    ' Stock is touched only when the operation affects physical or
                                    ' fiscal stock. Both flags are passed on, together with the
                                    ' product's current Fisico and Fiscal balances from dtProduto.
                                    If CBool(dtCOI.Rows(0).Item("Fisico")) OrElse CBool(dtCOI.Rows(0).Item("Fiscal")) Then
                                        AtualizarEstoque("E",
                                                         CBool(dtCOI.Rows(0).Item("Fisico")),
                                                         CBool(dtCOI.Rows(0).Item("Fiscal")),
                                                         CInt(dr("CProd").ToString),
                                                         CDbl(dr("Quant").ToString.ToString),
                                                         dr("NProd").ToString,
                                                         CDbl(dtProduto.Rows(0).Item("Fisico").ToString),
                                                         CDbl(dtProduto.Rows(0).Item("Fiscal").ToString),
                                                         dtProduto,
                                                         0.0,
                                                         0.0)
                                    End If
                                Else
                                    'tenho que tirar pela operação então somar em caso de serviço 
                                    If CBool(dtCOI.Rows(0).Item("Fisico")) OrElse CBool(dtCOI.Rows(0).Item("Fiscal")) Then
                                        AtualizarEstoque("S",
                                                         CBool(dtCOI.Rows(0).Item("Fisico")),
                                                         CBool(dtCOI.Rows(0).Item("Fiscal")),
                                                         CInt(dr("CProd").ToString.ToString),
                                                         CDbl(dr("Quant").ToString),
                                                         dr("NProd").ToString,
                                                         CDbl(dtProduto.Rows(0).Item("Fisico").ToString),
                                                         CDbl(dtProduto.Rows(0).Item("Fiscal").ToString),
                                                         dtProduto,
                                                         0.0,
                                                         0.0)
                                    End If
                                End If
                            End If
                        End If
                    Next
                End If
            End If

            ' This runs whether or not the stock loop ran. A False result is turned into the
            ' exception below.
            _Excluir_EX_PRODUTODoc = New Vendas.BLL.Excluir_EX_PRODUTODocBo
            rx = _Excluir_EX_PRODUTODoc.ExcluirES_PRODUTo(Me.txtDoc.Text.Trim)

            If rx Then
                _log = New KeyLog
                ' LinhaLog joins user code, user name and the short date passed through
                ' PreparaStringNFe. msgLog holds pipe-separated fields: action and document,
                ' application user, Windows user name and a timestamp. Both go to KeyLog.Log under
                ' the LOG folder of _pathApp; the later log blocks build them the same way.
                Dim LinhaLog As String = Me.usuario.CUsuario & "-" & Me.usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                Me.msgLog = "Excluiu a MOVIMENTAÇÃO de TODOS OS PRODUTOS pela ALTERAÇÃO da Operação Documento : " & Me.txtDoc.Text & "|" & Usuario.CUsuario & "-" & Usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(Me._pathApp & "\LOG\", Me.msgLog, LinhaLog)
                _log = Nothing
                GC.Collect()
            End If

            If Not rx Then
                ' Thrown into this method's own Catch, so the failure is only shown to the user
                ' and does not leave the method.
                Throw New Vendas.BLL.Excluir_EX_PRODUTODocExceptions("Não conseguimos concluir com êxito esta operação." & vbCrLf &
                                                                     "Excluir movimento da ES_PRODUTO da  : " & Me.txtDoc.Text.Trim)
            End If

        Catch ex As Vendas.BLL.Excluir_EX_PRODUTODocExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
            ' Shared fields are cleared in Finally so the next call starts without a stale product
            ' table or business object.
            dtProduto = Nothing
            _Excluir_EX_PRODUTODoc = Nothing
            GC.Collect()
        End Try
    End Sub


    ''' <summary>
    ''' Deletes four kinds of record for the document in a fixed order: installments, receivables,
    ''' received entries, then cash. Each step logs only when its BLL call returns True. A False
    ''' result is not an error, and the next step still runs.
    ''' </summary>
    Public Sub ExcluirFinanceiro()
        Try
            Dim rx As Boolean


#Region " Excluir Parcelas da ES_VENDAPARC "
            ' ExcluirParcelasExceptions is not among the types caught below, so this blank-number
            ' error reaches the caller instead of a message box.
            If Me.txtDoc.Text.Trim = "" Then
                Throw New Vendas.BLL.ExcluirParcelasExceptions("Você precisa mesmo Buscar um documento existente antes de tentar manipular esta Rotina.")
            End If

            _ExcluirParcelasBo = New Vendas.BLL.ExcluirParcelasBo
            rx = _ExcluirParcelasBo.ExcluirParcelas(Me.txtDoc.Text.Trim)
            If rx Then
                _log = New KeyLog
                Dim LinhaLog As String = Me.usuario.CUsuario & "-" & Me.usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                Me.msgLog = "Excluiu Parcelas da Operação Documento : " & Me.txtDoc.Text & "|" & Usuario.CUsuario & "-" & Usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(Me._pathApp & "\LOG\", Me.msgLog, LinhaLog)
                _log = Nothing
                GC.Collect()
            End If
#End Region

#Region " Excluir Financeiro AReceber "
            ' Each financial business object receives an entity whose only field set here is Doc,
            ' the trimmed document number.
            _ExcluirAReceber = New Global.Financeiro.BLL.ExcluirAReceberBo
            _Areceber = New Key.Entidades.AReceber
            _Areceber.Doc = Me.txtDoc.Text.Trim
            _ExcluirAReceber._Areceber = _Areceber
            rx = _ExcluirAReceber.ExcluirAReceber()
            If rx Then
                _log = New KeyLog
                Dim LinhaLog As String = Me.usuario.CUsuario & "-" & Me.usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                Me.msgLog = "Excluiu Contas à Receber da Operação Documento : " & Me.txtDoc.Text & "|" & Usuario.CUsuario & "-" & Usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(Me._pathApp & "\LOG\", Me.msgLog, LinhaLog)
                _log = Nothing
                GC.Collect()
            End If
#End Region

#Region " Excluir Financeiro Recebidas "
            _ExcluirRecebidas = New Global.Financeiro.BLL.ExcluirCX_RecebidasBo
            _CX_RECEBIDAS = New Key.Entidades.CX_RECEBIDAS
            _CX_RECEBIDAS.Doc = Me.txtDoc.Text.Trim
            _ExcluirRecebidas._CX_Recebidas = _CX_RECEBIDAS
            rx = _ExcluirRecebidas.ExcluirCX_Recebidas()
            If rx Then
                _log = New KeyLog
                Dim LinhaLog As String = Me.usuario.CUsuario & "-" & Me.usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                Me.msgLog = "Excluiu Contas Recebidas da Operação Documento : " & Me.txtDoc.Text & "|" & Usuario.CUsuario & "-" & Usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(Me._pathApp & "\LOG\", Me.msgLog, LinhaLog)
                _log = Nothing
                GC.Collect()
            End If
#End Region

#Region " Excluir Caixa/Venda "
            _ExcluirCaixa = New Global.Financeiro.BLL.ExcluirCX_CAIXABo
            _CX_CAIXA = New Key.Entidades.CX_CAIXA
            _CX_CAIXA.Doc = Me.txtDoc.Text.Trim
            _ExcluirCaixa._CX_CAIXA = _CX_CAIXA
            rx = _ExcluirCaixa.ExcluirCaixa(False)
            If rx Then
                _log = New KeyLog
                Dim LinhaLog As String = Me.usuario.CUsuario & "-" & Me.usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                Me.msgLog = "Excluiu CAIXA da Operação Documento : " & Me.txtDoc.Text & "|" & Usuario.CUsuario & "-" & Usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(Me._pathApp & "\LOG\", Me.msgLog, LinhaLog)
                _log = Nothing
                GC.Collect()
            End If

#End Region

        Catch ex As Global.Financeiro.BLL.ExcluirAreceberExceptions
            ' Any of these three exceptions stops the remaining steps, while deletions already
            ' done stay done.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro ao Excluir Contas à Receber.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Global.Financeiro.BLL.ExcluirCX_RecebidasExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro ao Excluir Contas Recebidas.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Global.Financeiro.BLL.ExcluirCX_CAIXAExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro ao Excluir Caixa/Venda.", ex.Message, 2, 0, "", "", False, False, "")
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
    ''' <summary>
    ''' Edits an existing document in this order: reverse stock and delete movement rows, build
    ''' _VENDA from the form, update it through AlterarDetalhesVendaBo, rewrite its products, log,
    ''' then print. The returned value is what AlterarDetalhesVenda gave. Exceptions raised by the
    ''' product, log or print steps are shown in the message box without changing it.
    ''' </summary>
    Public Function IniciaEdicao() As Boolean
        retorno = False
        Try
            ' Excluir_EX_PRODUTODoc catches its own exception type and returns normally, so
            ' editing carries on even when that deletion reported a failure.
            Me.Excluir_EX_PRODUTODoc(AjustarEstoque:=True)
            Try
                ' Wrapping adds context to whatever DetalhesDaVenda raises; the outer Catch shows
                ' the combined message.
                Me._VENDA = Me.DetalhesDaVenda()
            Catch ex As Exception
                Throw New Vendas.BLL.AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbCrLf &
                                                                       "Problemas em formar os Detalhes da Venda para Gravar." & vbCrLf & ex.Message)
            End Try

            Me._AlterarDetalhesVenda = New Vendas.BLL.AlterarDetalhesVendaBo
            Me._AlterarDetalhesVenda._Venda = Me._VENDA
            retorno = Me._AlterarDetalhesVenda.AlterarDetalhesVenda()
            If retorno = True Then
                Try
                    ' Products are written only after the details update returned True.
                    Me.ProdutosDaVenda()
                Catch ex As Exception
                    Throw New Vendas.BLL.AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbCrLf &
                                                                          "Problemas em formar os Produtos da Venda." & vbCrLf & ex.Message)
                End Try
            End If
            If retorno = False Then
                Throw New Vendas.BLL.AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!.")
            End If

            _log = New KeyLog
            Dim LinhaLog As String = Me.usuario.CUsuario & "-" & Me.usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
            Me.msgLog = "Alterou Documento :  " & Me.txtDoc.Text.Trim & " do Cliente : " & Me.txtCClifor.Text.Trim & " |" & Usuario.CUsuario & "-" & Usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(Me._pathApp & "\LOG\", Me.msgLog, LinhaLog)
            _log = Nothing
            GC.Collect()

            ImprimirDocumento()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
        Return retorno
    End Function
    ''' <summary>
    ''' Saves a new document. It checks whether the numeric part of txtDoc is already used for the
    ''' operation class; if it is, it gets a new number and jumps back to check again. It then adds
    ''' the details and products, logs, marks the number as used and prints. Like IniciaEdicao, it
    ''' returns the add result and shows any exception in a message box.
    ''' </summary>
    Public Function IniciaGravacao() As Boolean
        retorno = False
        Try
            'detecto se o número está sendo utilizado

ReProcessar:
            Dim EstaUSado As Boolean = False
            Dim NumConvertidoDoq As String = ""

            NumConvertidoDoq = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString(Me.txtDoc.Text.Trim)

            Me._VerificoSeEsteNumeroDOc_EstaUSadoBO = New Vendas.BLL.VerificoSeEsteNumeroDOC_EstaUSadoBO
            ' The check uses the number extracted from txtDoc, scoped by the Class column of the
            ' first dtCOI row.
            EstaUSado = Me._VerificoSeEsteNumeroDOc_EstaUSadoBO.VerificoSeEsteNumeroDOC_EstaUSado(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString(Me.txtDoc.Text.Trim), Me.dtCOI.Rows(0).Item("Class").ToString.Trim)
            If EstaUSado = True Then
                If _JaPasseiPorIsso = False Then
                    ' _JaPasseiPorIsso keeps this message to once per save, even across retries.
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Número já Utilizado.", "A Documento " & Me.txtDoc.Text.Trim & ", já foi utilizada por outro usuário do sistema, ou em outra sessão conectada" & vbCrLf & "Tentaremos encontrar uma sequência ainda não utilizada para emissão deste documento.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    _JaPasseiPorIsso = True
                    _passeiPorumProcessoDeTroca = True
                End If
                ' CInt on the extracted number means a non-numeric result raises an exception,
                ' which the outer Catch shows.
                Me.ultimoDoc = CInt(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString(Me.txtDoc.Text.Trim))
                Me.blUsouNumero = True
                ExcluirUltimoNumeroUsadoDoc()
                jaExecuteiele = True
                NovoCodigoDoc()
            End If
            ' Trace: the first collision sets both flags, renumbers and retries. If the new number
            ' is also taken, _JaPasseiPorIsso is already True and _passeiPorumProcessoDeTroca was
            ' reset before the jump. The number is replaced once more, both flags are cleared
            ' here, and the save goes ahead without another check.
            If _passeiPorumProcessoDeTroca Then
                _passeiPorumProcessoDeTroca = False
                GoTo ReProcessar
            Else
                _JaPasseiPorIsso = False
                _passeiPorumProcessoDeTroca = False
            End If

            Try
                Me._VENDA = Me.DetalhesDaVenda()
            Catch ex As Exception
                Throw New Vendas.BLL.AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbCrLf &
                                                                       "Problemas em formar os Detalhes da Venda para Gravar." & vbCrLf & ex.Message)
            End Try

            Me._AdicionarDetalhesVenda = New Vendas.BLL.AdicionarDetalhesVendaBo
            Me._AdicionarDetalhesVenda._Venda = Me._VENDA
            ' retorno is a shared field and becomes the value this function returns.
            retorno = Me._AdicionarDetalhesVenda.AdicionarDetalhesVenda()
            If retorno = True Then
                Try
                    Me.ProdutosDaVenda()
                Catch ex As Exception
                    Throw New Vendas.BLL.AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbCrLf &
                                                                          "Problemas em formar os Produtos da Venda." & vbCrLf & ex.Message)
                End Try
            End If
            If retorno = False Then
                Throw New Vendas.BLL.AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!.")
            End If

            _log = New KeyLog
            Dim LinhaLog As String = Me.usuario.CUsuario & "-" & Me.usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
            Me.msgLog = "Incluiu Documento :  " & Me.txtDoc.Text.Trim & " para o Cliente : " & Me.txtCClifor.Text.Trim & " |" & Usuario.CUsuario & "-" & Usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(Me._pathApp & "\LOG\", Me.msgLog, LinhaLog)
            _log = Nothing
            GC.Collect()

            ' After a successful save the number is flagged as used and
            ' ExcluirUltimoNumeroUsadoDoc runs, the same pair of steps as on the collision path.
            Me.blUsouNumero = True
            ExcluirUltimoNumeroUsadoDoc()
            ImprimirDocumento()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
        Return retorno
    End Function
    ''' <summary>
    ''' Decodes the bytes with Image.FromStream, writes them as a BMP named img.bmp in the
    ''' application base directory, and returns that path. Failures are swallowed, and the path is
    ''' returned anyway, so it may point at a file from an earlier call or at no file.
    ''' </summary>
    Private Function ImagemdeByte(ByVal img As Byte()) As String
        Try
            Dim ms As New MemoryStream(img)
            Dim returnImage As Bitmap = CType(Image.FromStream(ms), Bitmap)
            returnImage.Save(AppDomain.CurrentDomain.BaseDirectory & "img.bmp", System.Drawing.Imaging.ImageFormat.Bmp)
            ' The bitmap is saved and disposed before the stream, because an image made by
            ' Image.FromStream needs its stream open for as long as it is used.
            returnImage.Dispose()
            ms.Dispose()
        Catch ex As Exception

        End Try
        Return AppDomain.CurrentDomain.BaseDirectory & "img.bmp"
    End Function
    ''' <summary>
    ''' Chooses a source in priority order: an existing filePath, then the sem resource when img is
    ''' Nothing, otherwise the temporary file written by ImagemdeByte. It then reads the whole
    ''' chosen file into a byte array. Any error in opening or reading returns Nothing.
    ''' </summary>
    Private Function carregaImagem(Optional img As Byte() = Nothing, Optional filePath As String = "") As Byte()
        Dim result As Byte() = Nothing
        Dim path As Object
        If File.Exists(filePath) = True Then
            path = filePath
        Else
            If img Is Nothing Then
                path = My.Resources.sem
            Else
                path = ImagemdeByte(img)
            End If
        End If
        Dim fs As FileStream = Nothing
        Try
            ' CStr is applied to whichever object was chosen above; a conversion failure lands in
            ' the empty Catch and leaves result as Nothing.
            fs = New FileStream(CStr(path), FileMode.Open, FileAccess.Read)
            Dim br As BinaryReader = New BinaryReader(CType(fs, Stream))
            ' The stream length is converted to Int32 for ReadBytes; a file longer than
            ' Int32.MaxValue overflows here and ends in the empty Catch.
            result = br.ReadBytes(Convert.ToInt32(br.BaseStream.Length))
        Catch
        Finally
            GC.Collect()
        End Try
        Return result
    End Function

#End Region

End Class
