' Point-of-sale form code that posts a finished operation's stock effects and records a cash
' receipt. ProdutosDaVenda walks the product grid and reloads each product. It calls
' AtualizarEstoque to move physical and/or fiscal stock as the operation row in dtCOI allows, then
' writes a stock-movement record through AdicionarES_PRODUTOBo. AtualizarEstoque changes the
' stock, writes a KeyLog line and records an inventory entry with before and after balances.
' AdicionoCX_RECEIDAS stores a received-payment entry and logs it only on success. The methods
' share form-level fields that each one sets, uses and clears, and they report errors in
' MetroMessageBox dialogs instead of rethrowing.
Imports System.Security
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates

Imports Solar
Imports Solar.Core
Imports Solar.Core.Utils


Imports Extencoes_Solar.Solar.Extencao

Imports Microsoft.Win32

Imports Vendas.BLL
Imports Cadastro.BLL
Imports Financeiro.BLL

Imports Key.LOG
Imports Key.BLL
Imports Key.EmpresaBLL
Imports Key.Entidades

Imports ChamaBoleto.BLL
Imports ChamaBoleto.Utils
Imports ChamaBoleto.Entidades

Imports View.Cadastros

Imports Loguin.BLL
Imports Loguin.Entidades

Imports Wait.BLL

Imports EmailUnidanfe.BLL

Partial Public Class frmPontoDeVendas
    Inherits System.Windows.Forms.Form

#Region "Atributos"

#End Region

#Region "Controles"

#End Region

#Region "Métodos"
#Region "Públicos"
    ''' <summary>
    ''' Moves aQuant into one or both stock balances of product cProd: sTipo "E" adds, any other
    ''' value subtracts. oFisico and oFiscal pick the balances. FAnt and FIAnt are the caller's
    ''' previous physical and fiscal balances, used only for the log text and the inventory record.
    ''' </summary>
    Public Sub AtualizarEstoque(ByVal sTipo As String, _
                                ByVal oFisico As Boolean, _
                                ByVal oFiscal As Boolean, _
                                ByVal cProd As Integer, _
                                ByVal aQuant As Double, _
                                ByVal nProd As String, _
                                ByVal FAnt As Double, _
                                ByVal FIAnt As Double, _
                                Optional ByVal _mdtProduto As DataTable = Nothing, _
                                Optional ByVal UVenda As Double = 0, _
                                Optional ByVal UFabrica As Double = 0)

        ' Every failure in this method ends in a dialog, so the caller goes on to its next step
        ' even when stock was not changed.
        Try
            _Atualizar_AlterarEstoqueProduto = New AlterarEstoqueProdutoBo()

            ' Quantity is copied only into the flagged balances; an unflagged balance on _produto
            ' keeps its default value.
            _produto = New PRODUTO()
            _produto.CProd = cProd
            _produto.UVenda = UVenda
            _produto.UFabrica = UFabrica
            If oFisico = True Then _produto.Fisico = aQuant
            If oFiscal = True Then _produto.Fiscal = aQuant

            _Atualizar_AlterarEstoqueProduto._PRODUTO = _produto

            ' The direction is a sign string: a trimmed "E" gives "+" and everything else,
            ' including "S", gives "-".
            Dim b As Boolean = _
                _Atualizar_AlterarEstoqueProduto. _
                    AlterarEstoqueProduto(True, _
                                          IIf(sTipo.Trim = "E", _
                                              "+", _
                                              "-"), _
                                          _mdtProduto, _
                                          UVenda, _
                                          UFabrica)
            ' The thrown exception is caught by the outer Catch below and shown as "Erro
            ' Inesperado.", so a refused stock change writes no log and no inventory entry.
            If Not b Then
                Throw New AlterarEstoqueProdutoExceptions("Não conseguimos Atualizar o Estoque do Produto : " & cProd & "-" & nProd & " em " & IIf(sTipo.Trim = "E", _
                                                                                                                                                    "+", _
                                                                                                                                                    "-"))
            Else
                _log = New KeyLog

                ' usua is user code, user name and the current short date passed through
                ' PreparaStringNFe; it is the third argument of KeyLog.Log.
                Dim usua As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & _
                    ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, _
                                                                  DateFormat.ShortDate). _
                                                        ToString, _
                                                  True, _
                                                  True)
                ' The log text has four pipe-separated parts: the stock description, the
                ' application user, the Windows user and the full timestamp.
                Me.msgLog = "Atualizou Estoque do Produto : " & ExtencaoSolar.ZeroFill(cProd.ToString, 5) & "-" & nProd & " em " & IIf(sTipo.Trim = "E", _
                                                                                                                                        "+", _
                                                                                                                                        "-") & " : " & aQuant & " ,e o Estoque Físico Anterior deste Produto era : " & FAnt & " ,e o Estoque Fiscal Anterior deste Produto era : " & FIAnt & " , Pela Operação Documento : " & Me.txtDoc.Text & "|" & _
                            usuario.CUsuario & "-" & usuario.NUsuario & "|" & _
                            Environment.UserName & "|" & _
                            FormatDateTime(Date.Now, DateFormat.GeneralDate)

                ' Log files go under the LOG folder beneath _pathApp.
                _log.Log(Me._pathApp & "\LOG\", Me.msgLog, usua)
                _log = Nothing
                GC.Collect()

                ' New balances are worked out from the values passed in, not re-read from the
                ' database. Example: FAnt 10, aQuant 3, sTipo "S", oFisico True gives aFAnt 7,
                ' while aFIAnt stays FIAnt when oFiscal is False.
                Dim aFAnt As Double = FAnt
                Dim aFIAnt As Double = FIAnt

                If oFisico = True Then
                    If sTipo.Trim = "E" Then
                        aFAnt = FAnt + aQuant
                    Else
                        aFAnt = FAnt - aQuant
                    End If
                End If

                If oFiscal = True Then
                    If sTipo.Trim = "E" Then
                        aFIAnt = FIAnt + aQuant
                    Else
                        aFIAnt = FIAnt - aQuant
                    End If
                End If

                ' Only AtualizarInventarioExceptions is handled here. By this point the stock
                ' change is already done and logged, so an inventory failure shows a dialog but
                ' does not undo it.
                Try
                    _AtualizarInventarioBo = New AtualizarInventarioBo()

                    ' The inventory entry gets the movement type as "E" or "S", both previous
                    ' balances, the quantity for each flagged balance (0 for the other) and both
                    ' new balances.
                    Dim abAtualizarInventarioBo As Boolean = _
                        _AtualizarInventarioBo. _
                            AtualizarInventario(cProd, _
                                                FormatDateTime(dtEmis.Value, _
                                                               DateFormat.ShortDate), _
                                                Me.txtDoc.Text.Trim, _
                                                IIf(sTipo.Trim = "E", _
                                                    "E", _
                                                    "S"), _
                                                FAnt, _
                                                FIAnt, _
                                                IIf(oFisico = True, _
                                                    aQuant, _
                                                    0), _
                                                IIf(oFiscal = True, _
                                                    aQuant, _
                                                    0), _
                                                aFAnt, _
                                                aFIAnt, _
                                                "")

                Catch ex As AtualizarInventarioExceptions
                    ' The title names the product code; the body carries the exception text.
                    frmModalGlobal = New MetroMessageBox( _
                        "Não conseguimos atualizar o Inventário de seu produto: " & cProd, _
                        ex.Message, _
                        2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try

            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox( _
                "Erro Inesperado.", _
                ex.Message, _
                2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs whether the update succeeded or not, leaving the shared fields Nothing for the
            ' next call.
            _produto = Nothing
            _AtualizarInventarioBo = Nothing
            _Atualizar_AlterarEstoqueProduto = Nothing
            GC.Collect()
        End Try

    End Sub

    ''' <summary>
    ''' Posts each grid row to stock and to the ES_PRODUTO movement table while a wait window is
    ''' shown. Rows are taken in order, and the loop stops at the first row whose CProd Val is 0.
    ''' Val gives 0 for text that does not start with a number, so later rows after such a row are
    ''' never posted.
    ''' </summary>
    Public Sub ProdutosDaVenda()
        Wait.BLL.Wait.Show("Aguarde ... Atualizando estoque dos produtos da operação...")

        Dim i As Int32 = 0
        Try
            ' One business object is reused for every row; only its _ES_PRODUTO entity changes per
            ' row.
            _AdicionarES_PRODUTO = New AdicionarES_PRODUTOBo()

            With dgvProdutos
                For i = 0 To .RowCount - 1
                    If Val(.Rows(i).Cells("CProd").Value.ToString) > 0 Then
                        _ES_PRODUTO = New ES_PRODUTO()
                        _ES_PRODUTO.Doc = Me.txtDoc.Text.Trim
                        ' Row 0 of dtCOI holds the operation settings read here: code, Tipo and
                        ' the Fisico and Fiscal flags. An empty dtCOI would throw and end the loop
                        ' in the Catch.
                        _ES_PRODUTO.CCOI = dtCOI.Rows(0)("CCOi").ToString
                        _ES_PRODUTO.DEmis = FormatDateTime(Me.dtEmis.Value, DateFormat.ShortDate)
                        _ES_PRODUTO.CCliFor = Me.cliPadraoCx_Venda
                        _ES_PRODUTO.CProd = .Rows(i).Cells("CProd").Value.ToString

                        Dim oObterRelacaoProdutos_2Bo As New Cadastro.BLL.ObterRelacaoProdutos_2Bo

                        ' Only the product code is given as a filter. Row 0 of the result supplies
                        ' QEmb, NEstoque, NProd, balances and prices, so a product that returns no
                        ' row raises an exception at the first Rows(0) access.
                        dtProduto = _
                            oObterRelacaoProdutos_2Bo. _
                                ObterRelacaoProdutos(Me.LinhaConexao, _
                                                     "", _
                                                     _ES_PRODUTO.CProd, "", "", "", "", _
                                                     "M", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, _
                                                     0, "", Nothing, "", False, Nothing, Nothing, 0)
                        oObterRelacaoProdutos_2Bo = Nothing
                        GC.Collect()

                        _ES_PRODUTO.NProd = .Rows(i).Cells("NProd").Value.ToString
                        _ES_PRODUTO.Ref = .Rows(i).Cells("Ref").Value.ToString
                        _ES_PRODUTO.Un = .Rows(i).Cells("UN").Value.ToString

                        _ES_PRODUTO.QEmb = dtProduto.Rows(0)("QEmb").ToString.Trim
                        _ES_PRODUTO.Quant = .Rows(i).Cells("QCom").Value.ToString.Trim

                        ' Tipo "E" is an entry; any other value is posted as an exit "S".
                        If dtCOI.Rows(0)("Tipo").ToString = "E" Then
                            _ES_PRODUTO.Tipo = "E"

                            ' Stock moves when the form flag
                            ' movimentarestoquemesmoqueachave440seja0 is True, or when the
                            ' operation moves at least one balance and the product's NEstoque is
                            ' false. Example: Fisico True, Fiscal False, NEstoque False moves
                            ' physical stock only.
                            If movimentarestoquemesmoqueachave440seja0 = True OrElse _
                                 ((dtCOI.Rows(0)("Fisico") OrElse _
                                   dtCOI.Rows(0)("Fiscal")) AndAlso _
                                  dtProduto.Rows(0)("NEstoque").ToString = False) Then
                                ' Previous balances come from the freshly loaded dtProduto, so the
                                ' log and inventory see the values stored just before this row's
                                ' change. No unit price is passed here, so UVenda and UFabrica
                                ' stay 0 for entries.
                                Me.AtualizarEstoque("E", _
                                                IIf(dtCOI.Rows(0)("Fisico"), _
                                                    True, _
                                                    False), _
                                                IIf(dtCOI.Rows(0)("Fiscal"), _
                                                    True, _
                                                    False), _
                                                .Rows(i).Cells("CProd").Value.ToString, _
                                                .Rows(i).Cells("QCom").Value.ToString, _
                                                dtProduto.Rows(0)("NProd").ToString, _
                                                dtProduto.Rows(0)("Fisico").ToString, _
                                                dtProduto.Rows(0)("Fiscal").ToString, _
                                                dtProduto)
                            End If

                            ' These quantities are set from the operation flags alone, so the
                            ' movement record shows them even when the condition above skipped the
                            ' stock change.
                            If dtCOI.Rows(0)("Fisico") Then _ES_PRODUTO.EFisico = .Rows(i).Cells("QCom").Value.ToString.Trim
                            If dtCOI.Rows(0)("Fiscal") Then _ES_PRODUTO.EFiscal = .Rows(i).Cells("QCom").Value.ToString.Trim
                        Else
                            _ES_PRODUTO.Tipo = "S"
                            If movimentarestoquemesmoqueachave440seja0 = True OrElse _
                                 ((dtCOI.Rows(0)("Fisico") OrElse _
                                   dtCOI.Rows(0)("Fiscal")) AndAlso _
                                  dtProduto.Rows(0)("NEstoque").ToString = False) Then
                                ' Exit calls also pass the row's vUnCom as UVenda.
                                Me.AtualizarEstoque("S", _
                                                 IIf(dtCOI.Rows(0)("Fisico"), _
                                                     True, _
                                                     False), _
                                                 IIf(dtCOI.Rows(0)("Fiscal"), _
                                                     True, _
                                                     False), _
                                                 .Rows(i).Cells("CProd").Value.ToString, _
                                                 .Rows(i).Cells("QCom").Value.ToString, _
                                                 dtProduto.Rows(0)("NProd").ToString, _
                                                 dtProduto.Rows(0)("Fisico").ToString, _
                                                 dtProduto.Rows(0)("Fiscal").ToString, _
                                                 dtProduto, _
                                                 .Rows(i).Cells("vUnCom").Value.ToString.Trim)
                            End If

                            ' As with entries, these are filled whether or not stock was actually
                            ' moved.
                            If dtCOI.Rows(0)("Fisico") Then _ES_PRODUTO.SFisico = .Rows(i).Cells("QCom").Value.ToString.Trim
                            If dtCOI.Rows(0)("Fiscal") Then _ES_PRODUTO.SFiscal = .Rows(i).Cells("QCom").Value.ToString.Trim
                        End If

                        'Mandaremos os cáculos e a solicitação para a Tabela Principal de movimentações de estoque que fará o Historial
                        _ES_PRODUTO.EFisicoP = 0
                        _ES_PRODUTO.EFiscalP = 0

                        _ES_PRODUTO.SFisicoP = 0
                        ' SFiscalP carries the row's NCM value instead of a quantity.
                        _ES_PRODUTO.SFiscalP = .Rows(i).Cells("NCM").Value.ToString

                        _ES_PRODUTO.CUn = .Rows(i).Cells("CMC").Value.ToString
                        _ES_PRODUTO.VUn1 = .Rows(i).Cells("vUnCom").Value.ToString.Trim
                        _ES_PRODUTO.VUn2 = .Rows(i).Cells("vUnCom").Value.ToString.Trim

                        _ES_PRODUTO.VTot = .Rows(i).Cells("vProd").Value.ToString.Trim
                        _ES_PRODUTO.ADesc = .Rows(i).Cells("vDesc").Value.ToString.Trim

                        _ES_PRODUTO.CST = .Rows(i).Cells("CST").Value.ToString
                        _ES_PRODUTO.CCFOP = .Rows(i).Cells("CFOP").Value.ToString

                        _ES_PRODUTO.AIPI = .Rows(i).Cells("pIPI").Value.ToString.Trim
                        _ES_PRODUTO.AICMS = .Rows(i).Cells("pICMS").Value.ToString.Trim
                        _ES_PRODUTO.VICMS = .Rows(i).Cells("vICMS").Value.ToString.Trim

                        _ES_PRODUTO.CLote = 0
                        _ES_PRODUTO.CGra = 0
                        _ES_PRODUTO.CFunc = 0

                        _ES_PRODUTO.Espe = 0
                        ' Larg and Comp hold the fiscal and physical balances loaded before this
                        ' row's AtualizarEstoque, so they are the pre-movement values.
                        _ES_PRODUTO.Larg = dtProduto.Rows(0)("Fiscal").ToString.Trim
                        _ES_PRODUTO.Comp = dtProduto.Rows(0)("Fisico").ToString.Trim

                        ' The whole row quantity counts as withdrawn, and Saldo is set to 0.
                        _ES_PRODUTO.Retirado = .Rows(i).Cells("QCom").Value.ToString.Trim

                        _ES_PRODUTO.Saldo = 0
                        _ES_PRODUTO.Obs = ""

                        _ES_PRODUTO.CSerie = 0
                        _ES_PRODUTO.chkEdit = False

                        _ES_PRODUTO.Origem1 = .Rows(i).Cells("Origem1").Value.ToString

                        _ES_PRODUTO.Status = "NORMAL"
                        _ES_PRODUTO.Origem = ""

                        _ES_PRODUTO.VunAv = dtProduto.Rows(0)("VVista").ToString.Trim
                        _ES_PRODUTO.VunAp = dtProduto.Rows(0)("Venda").ToString.Trim
                        _ES_PRODUTO.Desab = False

                        _ES_PRODUTO.BCICMS = .Rows(i).Cells("vBC").Value.ToString.Trim
                        ' Stored as the share of the base that remains after reduction. Example:
                        ' pRedBC "20" gives PBCICMS 80; the string is converted to a number
                        ' implicitly.
                        _ES_PRODUTO.PBCICMS = 100 - .Rows(i).Cells("pRedBC").Value.ToString.Trim

                        _ES_PRODUTO.VIPI = .Rows(i).Cells("vIPI").Value.ToString.Trim
                        _ES_PRODUTO.BCIPI = .Rows(i).Cells("vBCIPI").Value.ToString.Trim

                        _ES_PRODUTO.BCICMSST = .Rows(i).Cells("vBCST").Value.ToString.Trim
                        _ES_PRODUTO.AICMSST = .Rows(i).Cells("pICMSST").Value.ToString.Trim
                        _ES_PRODUTO.VICMSST = .Rows(i).Cells("vICMSST").Value.ToString.Trim
                        _ES_PRODUTO.VOUTRO = .Rows(i).Cells("vOutro").Value.ToString.Trim
                        _ES_PRODUTO.VFRETE = .Rows(i).Cells("vFrete").Value.ToString.Trim
                        _ES_PRODUTO.VSEGURO = .Rows(i).Cells("vSeg").Value.ToString.Trim
                        _ES_PRODUTO.MI = .Rows(i).Cells("MI").Value.ToString.Trim
                        _ES_PRODUTO.QTRIB = .Rows(i).Cells("Qtrib").Value.ToString.Trim
                        _ES_PRODUTO.VUNTRIB = .Rows(i).Cells("VUnTrib").Value.ToString.Trim
                        _ES_PRODUTO.CSTPIS = .Rows(i).Cells("CSTPis").Value.ToString
                        _ES_PRODUTO.CSTCOFINS = .Rows(i).Cells("CSTCOFINS").Value.ToString

                        _ES_PRODUTO.PRBCICMS = .Rows(i).Cells("pRedBC").Value.ToString.Trim

                        ' The filled entity is handed to the business object, which writes it in
                        ' AdicionarES_PRODUTO.
                        _AdicionarES_PRODUTO._ES_PRODUTO = _ES_PRODUTO
                        Dim abes_prod As Boolean = _
                            _AdicionarES_PRODUTO. _
                                AdicionarES_PRODUTO()

                        ' A failed insert only shows a dialog and the loop goes on. Stock for this
                        ' row may already have been changed by AtualizarEstoque.
                        If Not abes_prod Then
                            Me.frmModalGlobal = New MetroMessageBox( _
                                "Erro Inesperado.", _
                                "Não conseguimos adicionar o Produto : " & _
                                _ES_PRODUTO.CProd & "-" & _
                                _ES_PRODUTO.NProd & vbCrLf & _
                                "Em sua relação de produtos da Operação na tabela ES_PRODUTO.", _
                                2, 0, "", "", False, False, "")
                            Me.frmModalGlobal.ShowDialog()
                        End If

                        ' A log line is written for every posted row, whether the insert succeeded
                        ' or not.
                        _log = New KeyLog
                        Dim usua As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & _
                            ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, _
                                                                          DateFormat.ShortDate). _
                                                            ToString, _
                                                            True, _
                                                            True)
                        ' The count in the text is i, the zero-based row index, so the first
                        ' product logs 0.
                        Me.msgLog = "Incluiu MOVIMENTAÇÃO de Estoque a : " & i & " produtos, pela Operação Documento : " & Me.txtDoc.Text & "|" & _
                            usuario.CUsuario & "-" & usuario.NUsuario & "|" & _
                            Environment.UserName & "|" & _
                            FormatDateTime(Date.Now, DateFormat.GeneralDate)
                        _log.Log(Me._pathApp & "\LOG\", Me.msgLog, usua)
                        _log = Nothing
                        ' Clearing dtProduto makes the next row load its own product data.
                        dtProduto = Nothing
                        GC.Collect()
                    Else
                        Exit For
                    End If
                    ' Pumps window messages between rows so the wait window and form keep
                    ' repainting during a long grid.
                    Application.DoEvents()
                Next
            End With

        Catch ex As Exception
            ' The wait window is closed before the dialog opens so it does not cover the error;
            ' the Finally closes it again, which is harmless.
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox( _
                "Erro.", _
                ex.Message, _
                2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs on both paths and clears the shared movement fields.
            Wait.BLL.Wait.Close()
            _AdicionarES_PRODUTO = Nothing
            _ES_PRODUTO = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Saves a prepared received-payment entry through AdicionarCX_RECEBIDASBo. A False result or
    ''' an AdicionarCX_RECEBIDASExceptions is shown in a dialog. Any other exception reaches the
    ''' caller after the Finally runs.
    ''' </summary>
    Public Sub AdicionoCX_RECEIDAS(ByVal _oCX_RECEBIDAS As CX_RECEBIDAS)
        Dim adicionado As Boolean = False
        Try
            Me._AdicionarCX_RECEBIDAS = New AdicionarCX_RECEBIDASBo
            Me._CX_RECEBIDAS = _oCX_RECEBIDAS
            Me._AdicionarCX_RECEBIDAS._CX_RECEBIDAS = Me._CX_RECEBIDAS
            adicionado = Me._AdicionarCX_RECEBIDAS.AdicionarCX_RECEBIDAS

            If adicionado = False Then
                ' The message names _CX_CAIXA.Doc, a form field this method does not set, so it
                ' shows whatever document the form holds at that moment.
                Me.frmModalGlobal = New MetroMessageBox( _
                        "Erro Inesperado.", _
                        "Não conseguimos incluir o lançamento no Contas Recebidas do Documento :  " & Me._CX_CAIXA.Doc & _
                        " para esta operação.", _
                        2, 0, "", "", False, False, "")
                Me.frmModalGlobal.ShowDialog()
            End If
        Catch ex As Global.Financeiro.BLL.AdicionarCX_RECEBIDASExceptions
            Me.frmModalGlobal = New MetroMessageBox( _
                       "Erro Inesperado.", _
                       ex.Message, _
                       2, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()
        Finally
            ' Logging sits in Finally but depends on adicionado, so only a confirmed insert is
            ' logged.
            If adicionado = True Then
                Me._log = New KeyLog
                Dim usua As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & _
                    ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, _
                                                                  DateFormat.ShortDate). _
                                                    ToString, _
                                                    True, _
                                                    True)
                Me.msgLog = "Incluiu Contas Recebidas pela Operação Documento : " & Me.txtDoc.Text & "|" & _
                    usuario.CUsuario & "-" & usuario.NUsuario & "|" & _
                    Environment.UserName & "|" & _
                    FormatDateTime(Date.Now, DateFormat.GeneralDate)
                Me._log.Log(Me._pathApp & "\LOG\", Me.msgLog, usua)
                Me._log = Nothing
            End If
            ' The entry and business object are cleared on every path.
            Me._AdicionarCX_RECEBIDAS = Nothing
            Me._CX_RECEBIDAS = Nothing
            GC.Collect()
        End Try
    End Sub

#End Region

#End Region


End Class
