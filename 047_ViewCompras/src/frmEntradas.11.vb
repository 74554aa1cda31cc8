' Helpers for the purchase-entry form: they register the issuer of a loaded electronic invoice as
' a supplier and client, read the NFe node out of an XML file, reset filter and product fields,
' switch the "no rows" labels on the grids, total the selected freight rows and record a DF-e
' entry. The methods share form-level fields such as iNFe, _Pessoa, _log, retorno, dv, dtCOI and
' dtPessoa. CadastrarPessoa therefore needs iNFe filled first, and AdicionoDFE needs at least one
' row in both dtCOI and dtPessoa. CadastrarPessoa, ObterUltimoNSUInterno and AdicionoDFE catch
' their own errors and show them in a modal box instead of rethrowing. The last two also write the
' error to the log under _pathApp\LOG\.
Imports Solar.Core
Imports Solar.Fiscal.FuncoesXml
Imports Solar.Extencao
Imports Solar.Extencao.ExtencaoSolar
Imports Key.LOG
Imports Loguin.Entidades
Imports Compras.BLL
Imports Cadastro.BLL

Partial Public Class frmEntradas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a person, a supplier and a client from the emit block of iNFe and saves all three in
    ''' one AdicionarFornecedorBo call. The person is marked "J" and "FOR" whether a CNPJ or a CPF
    ''' is found. Finally clears the three entity fields whether or not the save succeeds, so they
    ''' never carry data into a later call.
    ''' </summary>
    Public Sub CadastrarPessoa()
        Try
            _Pessoa = New Key.Entidades.Pessoa
            _mFornecedor = New Key.Entidades.Fornecedor
            _Cliente = New Key.Entidades.Cliente
            _incluirFornecedor = New AdicionarFornecedorBo
            _Pessoa.Pessoa = "J"
            _Pessoa.Tipo = "FOR"
            ' An issuer with neither CNPJ nor CPF is treated as foreign. It gets city code
            ' 9999999, UF "EX" and city "EXTERIOR", and its country and name come from the dest
            ' block rather than emit.
            If iNFe.infNFe.emit.CNPJ IsNot Nothing OrElse iNFe.infNFe.emit.CPF IsNot Nothing Then
                ' CNPJ wins when present, and the CPF is stored only when the CNPJ is missing. The
                ' same document goes to both the supplier and the client.
                If iNFe.infNFe.emit.CNPJ IsNot Nothing Then
                    _mFornecedor.Cgc = iNFe.infNFe.emit.CNPJ
                    _Cliente.Cgc = iNFe.infNFe.emit.CNPJ
                Else
                    _mFornecedor.Cpf = iNFe.infNFe.emit.CPF
                    _Cliente.Cpf = iNFe.infNFe.emit.CPF
                End If
                _Pessoa.NCID = iNFe.infNFe.emit.enderEmit.cMun
                _mFornecedor.IE = If(iNFe.infNFe.emit.IE IsNot Nothing, iNFe.infNFe.emit.IE.Trim, "")
                _Pessoa.UF = iNFe.infNFe.emit.enderEmit.UF.ToString.Trim
                _Pessoa.Cep = iNFe.infNFe.emit.enderEmit.CEP.Trim
                _Pessoa.Cid = iNFe.infNFe.emit.enderEmit.xMun.Trim
                _Cliente.IE = If(iNFe.infNFe.emit.IE IsNot Nothing, iNFe.infNFe.emit.IE.Trim, "")
                _Pessoa.CPais = "1058"
                _Pessoa.NPais = "BRASIL"
                _Pessoa.NCliFor = iNFe.infNFe.emit.xNome.Trim
                ' When xFant is missing, the trade name falls back to xNome, which is not trimmed
                ' here.
                _Pessoa.Fant = If(iNFe.infNFe.emit.xFant IsNot Nothing, iNFe.infNFe.emit.xFant.Trim, iNFe.infNFe.emit.xNome)
            Else
                _Pessoa.NCID = "9999999"
                _Pessoa.UF = "EX"
                _Pessoa.Cep = ""
                _Pessoa.Cid = "EXTERIOR"
                _Pessoa.CPais = iNFe.infNFe.dest.enderDest.cPais.Value
                _Pessoa.NPais = iNFe.infNFe.dest.enderDest.xPais.Trim
                _Pessoa.NCliFor = iNFe.infNFe.dest.xNome.Trim
                _Pessoa.Fant = iNFe.infNFe.dest.xNome.Trim
            End If
            ' Street and district are read from enderEmit in both branches. A missing xLgr or
            ' xBairro throws on Trim, and the Catch below reports it.
            _Pessoa.End = iNFe.infNFe.emit.enderEmit.xLgr.Trim
            _Pessoa.Bair = iNFe.infNFe.emit.enderEmit.xBairro.Trim
            If iNFe.infNFe.emit.enderEmit.fone IsNot Nothing Then
                _Pessoa.Fone1 = IIf(iNFe.infNFe.emit.enderEmit.fone IsNot Nothing, iNFe.infNFe.emit.enderEmit.fone, "")
            End If

            _mFornecedor.DCad = FormatDateTime(Date.Now, DateFormat.ShortDate)
            ' Only CRT values 0, 1, 2 and 9 are copied to tTributo. Any other value leaves
            ' tTributo as it was.
            Dim tr As Integer = iNFe.infNFe.emit.CRT
            Select Case tr
                Case 0
                    _mFornecedor.tTributo = 0
                Case 1
                    _mFornecedor.tTributo = 1
                Case 2
                    _mFornecedor.tTributo = 2
                Case 9
                    _mFornecedor.tTributo = 9
                Case Else
            End Select
            _incluirFornecedor._Pessoa = _Pessoa
            _incluirFornecedor._Fornecedor = _mFornecedor
            _incluirFornecedor._Cliente = _Cliente
            retorno = _incluirFornecedor.AdicionarFornecedor
            ' A False result from AdicionarFornecedor becomes an exception, so it reaches the same
            ' message box as other failures and no success log line is written.
            If Not retorno Then
                Throw New AdicionarClienteExceptions("Não conseguimos INCLUIR O NOVO CADASTRO DE PESSOA !!!.")
            End If
            _log = New KeyLog
            ' The log call takes the message plus a complement built from user code, user name and
            ' the short date passed through PreparaStringNFe. The message fields are joined with
            ' "|".
            Dim complemento = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
            msgLog = "Incluiu nova pessoa " & _Pessoa.NCliFor & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, complemento)
            _log = Nothing
            GC.Collect()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _Cliente = Nothing
            _mFornecedor = Nothing
            _Pessoa = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Cuts the node named after the NFe class ("NFe") out of the file and deserializes it. The
    ''' versoes argument is not read.
    ''' </summary>
    Public Function CarregarNFDeXML(versoes As NFe.Classes.NFe, arquivoXml As String) As NFe.Classes.NFe

        Dim pacientesXml As String
        pacientesXml = ObterNodeDeArquivoXml(GetType(NFe.Classes.NFe).Name, arquivoXml)
        Dim listaPacientes = XmlStringParaClasse(Of NFe.Classes.NFe)(pacientesXml)

        Return listaPacientes

    End Function

    ''' <summary>
    ''' Resets the date range to the first and last day of the current month and blanks every text
    ''' filter.
    ''' </summary>
    Public Sub LimpaFiltros()
        dtInicio.Value = FormatDateTime(PrimeiroDiaMes(Date.Now), DateFormat.ShortDate)
        dtFim.Value = FormatDateTime(UltimoDiaMes(Date.Now), DateFormat.ShortDate)
        txtNNF.Text = ""
        txtSNF.Text = ""
        txtOrigemNF.Text = ""
        txtVNF.Text = ""
        txtCCLiforNF.Text = ""
        txtCHaveNF.Text = ""
        txtResponsavel.Text = ""
        txtOperacao.Text = ""
    End Sub

    Public Sub FocoNoCampo()
        txtCProd.Focus()
        txtCProd.SelectAll()
    End Sub

    ''' <summary>
    ''' The "Registros Encontrados" label is shared with VerificaDadosGridViewProdutos, so whichever
    ''' grid was checked last sets it.
    ''' </summary>
    Public Sub VerificaDadosGridView()
        If dgEntradas.Rows.Count = 0 Then
            lblMensagem.Visible = True
            lblRegistrosEncontrados.Text = "Registros Encontrados : 0"
        Else
            lblMensagem.Visible = False
            lblRegistrosEncontrados.Text = "Registros Encontrados : " & dgEntradas.Rows.Count
        End If
    End Sub

    Public Sub VerificaDadosGridViewProdutos2()
        If dgvProdutos2.Rows.Count = 0 Then
            lblMensagemProduto2.Visible = True
        Else
            lblMensagemProduto2.Visible = False
        End If
    End Sub

    Public Sub VerificaDadosGridViewProdutos()
        If dgvProdutos.Rows.Count = 0 Then
            lblProdutosVenda.Visible = True
            lblRegistrosEncontrados.Text = "Registros Encontrados : 0"
        Else
            lblProdutosVenda.Visible = False
            lblRegistrosEncontrados.Text = "Registros Encontrados : " & dgvProdutos.Rows.Count
        End If
    End Sub

    Public Sub VerificaDadosGridViewScanner()
        If dgvScanner.Rows.Count = 0 Then
            lblMensagemScanner.Visible = True
        Else
            lblMensagemScanner.Visible = False
        End If
    End Sub

    Public Sub VerificaDadosGridViewFrete()
        Try
            ' The maximum is the row count minus one, clamped at 0 so an empty grid does not set a
            ' negative maximum.
            pb3.Maximum = Math.Max(dgFretes.Rows.Count - 1, 0)
            pb3.Value = 0
            pb3.Minimum = 0
            pb3.DisplayFormat = "{0}% Aguarde...Carregando Fretes !!!"
            pb3.Visible = True
            If dgFretes.Rows.Count = 0 Then
                lblMensagemFfrete.Visible = True
            Else
                Dim totalFretes As Double = 0
                lblMensagemFfrete.Visible = False
                For i As Integer = 0 To dgFretes.Rows.Count - 1
                    ' The first row with an empty idfrete ends the scan, so no row after it is
                    ' counted or coloured.
                    If dgFretes.Rows(i).Cells("idfrete").Value.ToString = "" Then
                        Exit For
                    End If
                    Dim converter As Boolean = False
                    Dim finalizado As Boolean
                    ' A ConverterFrete value that cannot be read as Boolean is written back as
                    ' False, so that row is left out of the total.
                    Try
                        converter = CBool(dgFretes.Rows(i).Cells("ConverterFrete").Value.ToString)
                    Catch ex As Exception
                        dgFretes.Rows(i).Cells("ConverterFrete").Value = False
                    End Try
                    If converter Then
                        ' Only rows flagged for conversion are added. For example, flagged rows of
                        ' 100,50 and 20 give 120,50, shown with two decimals at the end.
                        totalFretes += CDbl(dgFretes.Rows(i).Cells("ValorFrete").Value.ToString)
                    End If
                    ' Unlike ConverterFrete, FIMFrete has no inner guard. An unreadable value ends
                    ' the loop through the outer Catch, which does nothing, so the total text box
                    ' keeps its old value.
                    finalizado = CBool(dgFretes.Rows(i).Cells("FIMFrete").Value.ToString)
                    If finalizado Then
                        dgFretes.Rows(i).Cells("CONHFrete").Style.BackColor = Color.Gold
                    End If
                    ' The bar wraps to zero when full instead of overflowing its maximum.
                    If pb3.Value = pb3.Maximum Then
                        pb3.Value = 0
                    End If
                    pb3.PerformStep()
                Next
                txtTotalFretesSelecionados.Text = FormatNumber(totalFretes, 2)
            End If
        Catch ex As Exception
        Finally
            ' Finally hides and resets the bar on success and on a swallowed error alike.
            pb3.Visible = False
            pb3.Value = 0
        End Try
    End Sub

    Public Sub LimpaCamposProduto()
        txtCProd.Text = ""
        txtRef.Text = ""
        txtCest.Text = ""
        txtNCM.Text = ""
        txtNProd.Text = ""
        txtNProd.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.Desbloqueado
        txtPBCICms.Text = "0,00"
        txtFISICO.Text = FormatNumber(0, 2)
        txtFISCAL.Text = FormatNumber(0, 2)
        txtUCompra_.Text = "__/__/____"
        txtCMC_.Text = FormatNumber(0, 2)
        ' dv is filtered to CHAVE 486. When that row's Dados is 1, the quantity defaults to 1,00,
        ' and otherwise, or with no such row, to 0,00. The filter is still set on dv when this
        ' method returns.
        filtro = "CHAVE = 486"
        dv.RowFilter = filtro


        If dv.Count > 0 Then
            If CInt(dv.Item(0).Row("Dados").ToString) = 1 Then
                txtQuant.Text = "1,00"
            Else
                txtQuant.Text = "0,00"
            End If
        Else
            txtQuant.Text = "0,00"
        End If

        txtvUnCOM.Text = "0,00"
        txtvDesc.Text = "0,00"
        txtvFrete.Text = "0,00"
        txtvOutro.Text = "0,00"
        txtCST.Text = ""
        If dtCOI.Rows.Count > 0 Then
            ' The CST default is taken from the first dtCOI row, zero-filled to three characters,
            ' and left blank when dtCOI is empty.
            txtCST.Text = ZeroFill(dtCOI.Rows(0).Item("CSTTP").ToString.Trim, 3)
        End If

        txtCFOP.Text = ""
        txtPBCICms.Text = "0,00"
        txtpICMS.Text = "0,00"

        ' Fresh empty dvDOI and dtProduto objects replace the old ones, so no row data from the
        ' previous product survives the reset.
        dvDOI = Nothing
        dvDOI = New DataView()


        txtpICMS.Text = "0,00"
        txtvICMS.Text = "0,00"
        txtpICMSST.Text = "0,00"
        txtvICMSST.Text = "0,00"
        txtvBC_IPI.Text = "0,00"
        txtpIPI.Text = "0,00"
        txtvIPI.Text = "0,00"
        txtvFrete2.Text = "0,00"
        txtvFreteT2.Text = "0,00"
        txtvICMSST2.Text = "0,00"
        txtvBC.Text = "0,00"
        dtProduto = Nothing
        dtProduto = New DataTable()
        ' qRowSelecionada is set to 99999 rather than to a real row index, and the code and
        ' reference fields are enabled again for a new entry.
        qRowSelecionada = 99999
        txtCProd.Enabled = True
        txtRef.Enabled = True

    End Sub

    ''' <summary>
    ''' Returns the last NSU from ObterUltimaNSuBo. On any error it logs with the "Erros
    ''' View.Compras" complement, shows the message and returns 0, so a caller cannot tell a failure
    ''' from a real zero.
    ''' </summary>
    Public Function ObterUltimoNSUInterno() As Integer
        Try
            _ObterUltimoNSUInterno = New ObterUltimaNSuBo
            Return _ObterUltimoNSUInterno.ObterUltimaNSu
        Catch ex As Exception
            _log = New KeyLog
            Dim path = "Erros View.Compras"
            msgLog = "Erro Origem ObterUltimoNSUInterno" & vbCrLf & ex.Message & vbCrLf & ex.StackTrace & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, path)
            _log = Nothing
            GC.Collect()
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Returns the raw NFe node text from the file without deserializing it, unlike
    ''' CarregarNFDeXML.
    ''' </summary>
    Public Function CarregarStringDeXMLNFe(arquivoXml As String) As String
        Dim pacientesXml As String
        pacientesXml = ObterNodeDeArquivoXml(GetType(NFe.Classes.NFe).Name, arquivoXml)
        Return pacientesXml
    End Function

    Public Sub AdicionoDFE()
        Try
            Try
                _ObterRelacaoDFe = New ObterMDFeBo
                ' The query runs with every filter empty. When it returns Nothing or throws,
                ' ObterUltimoNSUInterno is called and its result is discarded, and the method then
                ' goes on to add the DF-e either way.
                Dim xRelacaoDFe As DataTable = _ObterRelacaoDFe.ObterMDFe(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, "", "", "", 0, "", "", Nothing, "", "")

                If xRelacaoDFe Is Nothing Then
                    ObterUltimoNSUInterno()
                End If
            Catch ex As Exception
                ObterUltimoNSUInterno()
            End Try

            _AdicionarDFe = New AdicionarDFeBo
            ' Model "55" is sent when txtDoc starts with "NF" and "65" otherwise. The digits of
            ' txtDoc are zero-filled to 9 characters. Row 0 of dtCOI and dtPessoa is read
            ' directly, so an empty table throws and the outer Catch reports it.
            retorno = _AdicionarDFe.AdicionarDFe("", sChaveNfe, sCaminProt, FormatDateTime(Date.Now, DateFormat.ShortDate),
                                        IIf(ExtencaoSolar.Left(txtDoc.Text.Trim, 2) = "NF", "55", "65"),
                                        dtCOI.Rows(0).Item("Tipo").ToString, "", False, True, False, True, False, False, True,
                                        ExtencaoSolar.ZeroFill(ExtencaoSolar.PegaNUmerodeumaString(txtDoc.Text.Trim.ToString), 9),
                                        txtSerie.Text.Trim, "NFE",
                                        If(dtPessoa.Rows(0).Item("IE").ToString.Trim <> "", dtPessoa.Rows(0).Item("IE").ToString.Trim, ""),
                                        dtPessoa.Rows(0).Item("CGC").ToString.Trim, txtVTotal.Text.Trim, dtPessoa.Rows(0).Item("NCLifor").ToString.Trim, 1)


            ' The success line is logged once AdicionarDFe has returned, using the same complement
            ' format as CadastrarPessoa.
            _log = New KeyLog
            Dim complemento = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
            msgLog = "Adicionou DF-e da Chave " & sChaveNfe & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, complemento)
            _log = Nothing
            GC.Collect()
        Catch ex As Exception
            _log = New KeyLog
            Dim path = "Erros View.Compras"
            msgLog = "Erro Origem AdicionoDFE" & vbCrLf & ex.Message & vbCrLf & ex.StackTrace & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, path)
            _log = Nothing
            GC.Collect()
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

    End Sub
End Class
