' Builds a bank collection remittance file from the rows ticked in the dvDocumentos grid and
' records the result in the database. GerarRemessaSicoobi resets the shared _oBoleto and the
' shared BoletoSolar.oBoletos collection, then calls AbreRemessa to prepare folders and count the
' ticked rows. For each ticked row it loads payer data through ObterDadosDoSacado, fills the
' remaining fields from that row and from the dgbancos row at linhaSelecionada, and registers the
' title with IncluirTitulo. FechaRemessa then writes the file, saves its path and sequence number,
' and marks each matched receivable. Every grid scan stops at the first row whose ID is not
' positive, so ticks below such a row are ignored.
Imports System
Imports System.Data.OleDb
Imports Boleto2Net
Imports System.IO
Imports Extencoes_Solar.Solar.Extencao
Imports BoletoBancario.Boleto.Enumeradores
Imports BoletoBancario.Boleto

Partial Public Class frmRemessaBoleto
    Inherits System.Windows.Forms.Form

#Region "Variaveis"
#Region "Boleto Bancario"
#End Region
#Region "Contas à receber"
#End Region
#Region "PathDefault"
#End Region
#End Region

#Region "Propriedades"
#End Region

#Region "Metodos"
    ''' <summary>
    ''' One BoletoSolar object is reused for every ticked row, so each field must be rewritten for
    ''' every title. The Finally block and the reset after it leave a fresh object and an empty
    ''' oBoletos for the next call.
    ''' </summary>
    Public Sub GerarRemessaSicoobi()
        _oBoleto = Nothing
        _oBoleto = New BoletoBancario.Boleto.BoletoSolar
        ' oBoletos is reached through the type rather than the instance, so it outlives _oBoleto;
        ' replacing and clearing it keeps titles from an earlier run out of this file.
        BoletoBancario.Boleto.BoletoSolar.oBoletos = New Boleto2Net.Boletos
        BoletoBancario.Boleto.BoletoSolar.oBoletos.Clear()
        Dim blncomDados As Boolean = False
        Dim QuantidadeArquivoRemessa As Integer

        ' AbreRemessa has to run before the loop because it sets logo and apppath on the new
        ' _oBoleto. The count it returns becomes TotalParcelas on every title.
        QuantidadeArquivoRemessa = AbreRemessa()
        Try
            ' Val of an empty or non-numeric ID gives 0, which ends the scan. This is the same
            ' stop rule AbreRemessa uses to count, so the count and the processed rows agree.
            For i = 0 To dvDocumentos.RowCount - 1
                If Val(dvDocumentos.Rows(i).Cells("ID").Value) > 0 Then
                    Dim escolher As Boolean = dvDocumentos.Rows(i).Cells("Escolha").Value
                    If escolher = True Then
                        blncomDados = True
                        ' Payer fields are set first. The rest of the title is built from the
                        ' document row and from the bank row at linhaSelecionada.
                        ObterDadosDoSacado(dvDocumentos.Rows(i).Cells("CClifor").Value)
                        _oBoleto.TipoCobranca = _tipCobranca
                        _oBoleto.TamanhoAgencia = 4
                        ' The account length comes from the CCor text itself; for example, "12345"
                        ' gives 5.
                        _oBoleto.TamanhoConta = dgbancos.Rows(linhaSelecionada).Cells("CCor").Value.ToString.Trim.Length
                        _oBoleto.TamanhoMaximoNossoNum = 7
                        _oBoleto.postoCop = ""
                        _oBoleto.CarteiraEnvio = BoletoBancario.Boleto.Enumeradores.CarteiraEnvio.Outras
                        ' Quantidade de Boletos
                        _oBoleto.TotalParcelas = QuantidadeArquivoRemessa
                        _oBoleto.OcorrenciaOriginal = BoletoBancario.Boleto.Enumeradores.TipoOcorrencia.Nenhum
                        _oBoleto.MotivoRejeicaoComando = New List(Of String)
                        _oBoleto.DescricaoMotivoRejeicaoComando = New List(Of String)
                        _oBoleto.ValorDespesaCobranca = 0
                        _oBoleto.ValorIOF = 0
                        _oBoleto.ValorOutrasDespesas = 0
                        _oBoleto.ValorOutrosCreditos = 0
                        _oBoleto.ValorRecebido = 0
                        _oBoleto.Referencia = ""
                        _oBoleto.Versao = ""
                        _oBoleto.Numero_Banco = 756
                        ' The Bco cell is passed through ZeroFill with width 7, matching
                        ' TamanhoMaximoNossoNum. The same value is reused as NumeroDocumento
                        ' below.
                        _oBoleto.SeuNumero = ZeroFill(dvDocumentos.Rows(i).Cells("Bco").Value.ToString.Trim, 7)
                        _oBoleto.ValorDescontoAntDia = 0
                        _oBoleto.TextoLivre = "Fique atento ao vencimento, este documento está sujeito á protesto."
                        _oBoleto.TipoDiasProtesto = BoletoBancario.Boleto.Enumeradores.TipoDiasIntrucao.Corridos
                        'Ficha_Compensação comando "Local de Pagamento Campo de Instrução" 
                        _oBoleto.LocalPagamento = "Pagar preferêncialmente nas agências "
                        _oBoleto.EspecieDoc = "DM"
                        _oBoleto.EspecieMod = "$"
                        _oBoleto.Aceite = BoletoBancario.Boleto.Enumeradores.AceiteTitulo.Sim
                        _oBoleto.Carteira = dgbancos.Rows(linhaSelecionada).Cells("Carteira").Value.ToString.Trim
                        _oBoleto.NossoNumero = dvDocumentos.Rows(i).Cells("Bco").Value.ToString.Trim
                        _oBoleto.NumeroDocumento = _oBoleto.SeuNumero
                        Dim ni As String = ""
                        ' If extracting the digits throws, the raw Documento text is used instead,
                        ' so the test below still has a value to check.
                        Try
                            ni = PegaNUmerodeumaString(dvDocumentos.Rows(i).Cells("Documento").Value.ToString.Trim)
                        Catch ex As Exception
                            ni = dvDocumentos.Rows(i).Cells("Documento").Value.ToString.Trim
                        End Try
                        ' Example with Documento "1234-02": origem becomes the first 9 extracted
                        ' digits through ZeroFill. The last three characters "-02" lose the dash
                        ' and become "02", which is positive and numeric, so Parcela is "02".
                        If Val(ni) > 0 Then
                            _oBoleto.origem = ZeroFill(ExtencaoSolar.Left(PegaNUmerodeumaString(dvDocumentos.Rows(i).Cells("Documento").Value.ToString.Trim).Trim, 9), 9)
                            Dim isNumero As String = ExtencaoSolar.Right(dvDocumentos.Rows(i).Cells("Documento").Value.ToString.Trim, 3).Replace("-", "")
                            If Val(isNumero) > 0 Then
                                ' Text like "2A" gives Val 2 but fails IsNumeric, so the grid row
                                ' index i is used as the installment. A suffix with no leading
                                ' digits gives Val 0 and installment 1.
                                If IsNumeric(isNumero) Then
                                    _oBoleto.Parcela = ExtencaoSolar.Right(dvDocumentos.Rows(i).Cells("Documento").Value.ToString.Trim, 3).Replace("-", "")
                                Else
                                    _oBoleto.Parcela = i
                                End If
                            Else
                                _oBoleto.Parcela = 1
                            End If
                        Else
                            ' When the document text has no positive number, the whole text is the
                            ' origin and the installment is 1.
                            _oBoleto.origem = dvDocumentos.Rows(i).Cells("Documento").Value.ToString.Trim
                            _oBoleto.Parcela = 1
                        End If
                        _oBoleto.Agencia_Cedente = dgbancos.Rows(linhaSelecionada).Cells("Agencia").Value.ToString.Trim
                        _oBoleto.AgenciaDigito_Cedente = dgbancos.Rows(linhaSelecionada).Cells("digAg").Value.ToString.Trim
                        _oBoleto.CodigoCedente = dgbancos.Rows(linhaSelecionada).Cells("CCor").Value.ToString.Trim
                        _oBoleto.CodigoTransmissao = ""
                        _oBoleto.Complemento_Cedente = ""
                        _oBoleto.Convenio_Cedente = dgbancos.Rows(linhaSelecionada).Cells("Printer").Value.ToString.Trim
                        _oBoleto.Conta_Cedente = dgbancos.Rows(linhaSelecionada).Cells("CCor").Value.ToString.Trim
                        _oBoleto.ContaDigito_Cedente = dgbancos.Rows(linhaSelecionada).Cells("digCC").Value.ToString.Trim

                        ' Saldo is rounded to two places by FormatNumber before conversion. Both
                        ' FormatNumber and Convert.ToDecimal follow the current culture's
                        ' separators. Interest and fine come from txtJuros and txtMora.
                        _oBoleto.ValorDocumento = Convert.ToDecimal(FormatNumber(dvDocumentos.Rows(i).Cells("Saldo").Value.ToString.Trim, 2))
                        _oBoleto.ValorMoraJuros = Convert.ToDecimal(FormatNumber(Convert.ToDecimal(txtJuros.Text.Trim), 2))
                        _oBoleto.ValorDesconto = Convert.ToDecimal("0,00")
                        _oBoleto.ValorAbatimento = Convert.ToDecimal("0,00")
                        _oBoleto.PercentualMulta = Convert.ToDecimal(FormatNumber(Convert.ToDecimal(isNumero(txtMora.Text.Trim)), 2))
                        ' Every date except Vencimento and DataArquivo comes from the issue date
                        ' DEmis. Vencimento uses DVenc, and DataArquivo uses today.
                        _oBoleto.DataOcorrencia = FormatDateTime(dvDocumentos.Rows(i).Cells("DEmis").Value, DateFormat.ShortDate)
                        _oBoleto.DataCredito = FormatDateTime(dvDocumentos.Rows(i).Cells("DEmis").Value, DateFormat.ShortDate)
                        _oBoleto.DataBaixa = FormatDateTime(dvDocumentos.Rows(i).Cells("DEmis").Value, DateFormat.ShortDate)

                        _oBoleto.DataDocumento = FormatDateTime(dvDocumentos.Rows(i).Cells("DEmis").Value, DateFormat.ShortDate)
                        _oBoleto.DataProcessamento = FormatDateTime(dvDocumentos.Rows(i).Cells("DEmis").Value, DateFormat.ShortDate)

                        _oBoleto.Vencimento = FormatDateTime(dvDocumentos.Rows(i).Cells("DVenc").Value, DateFormat.ShortDate)
                        _oBoleto.DataMoraJuros = FormatDateTime(dvDocumentos.Rows(i).Cells("DEmis").Value, DateFormat.ShortDate)
                        _oBoleto.DataDesconto = FormatDateTime(dvDocumentos.Rows(i).Cells("DEmis").Value, DateFormat.ShortDate)
                        _oBoleto.DataAbatimento = FormatDateTime(dvDocumentos.Rows(i).Cells("DEmis").Value, DateFormat.ShortDate)
                        _oBoleto.DataArquivo = FormatDateTime(DateTime.Now, DateFormat.ShortDate)
                        Dim dia As Integer = 0
                        Dim numSequencia As String = ""
                        Dim diaResutado As Integer = 0
                        Dim msmg As String
                        ' The text box is converted implicitly to Integer. Non-numeric text
                        ' throws, and the outer Catch shows the error.
                        dia = txtDias.Text.Trim
                        ' With 5 days, the protest date is the due date plus 5 days. Zero or a
                        ' negative value makes the protest date the due date itself.
                        If dia > 0 Then
                            _oBoleto.DataProtesto = FormatDateTime(DateAdd("d", dia, dvDocumentos.Rows(i).Cells("DVenc").Value), DateFormat.ShortDate)
                        Else
                            _oBoleto.DataProtesto = FormatDateTime(dvDocumentos.Rows(i).Cells("DVenc").Value, DateFormat.ShortDate)
                        End If

                        _oBoleto.Mensagem = New List(Of String)
                        ' The origin is the first message line, followed by the fixed protest
                        ' notice.
                        msmg = _oBoleto.origem
                        _oBoleto.Mensagem.Add(msmg)
                        _oBoleto.Mensagem.Add("Favor pagar no vencimento, sujeito a protesto")
                        ' This numeric Bco value is what FechaRemessa later compares against the
                        ' numeroSequencia column of oDataGrid to find the receivable.
                        _oBoleto.numeroSequencia = Val(dvDocumentos.Rows(i).Cells("Bco").Value.ToString.Trim)
                        _oBoleto.LayoutImpressao = BoletoBancario.Boleto.Enumeradores.LayoutImpressao.ModeloBloqueto_09

                        ' The True argument depends on the grid index being 0, not on this being
                        ' the first ticked row. Each call overwrites the flag, so only the last
                        ' title's result decides whether the file is closed.
                        If Not _oBoleto.IncluirTitulo(IIf(i = 0, True, False)) Then
                            blncomDados = True
                        Else
                            blncomDados = False
                        End If
                    End If
                Else
                    Exit For
                End If
            Next
            ' FechaRemessa runs only when the flag ends False. That happens either when no row was
            ' ticked or when the last IncluirTitulo call returned True.
            If blncomDados = False Then
                FechaRemessa()
            End If
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message & vbNewLine & "Contacte o Suporte e relate o problema.")
            frmModalGlobal.ShowDialog()
        Finally
            ' _oBoleto2 keeps the filled object before _oBoleto is cleared.
            ' UltimaRemessabancoSelecionado then refreshes the remittance number shown in
            ' txtUltimaRemessa.
            _oBoleto2 = _oBoleto
            UltimaRemessabancoSelecionado()
            Me.txtUltimaRemessa.Refresh()
            _oBoleto = Nothing
            _Areceber = Nothing
            _AlterarArecever = Nothing
            _AlterarCaminhoRemessa = Nothing
            System.GC.Collect()
        End Try
        ' This reset repeats the one at the start, so the form holds an empty boleto and
        ' collection after every run, successful or not.
        _oBoleto = Nothing
        _oBoleto = New BoletoBancario.Boleto.BoletoSolar
        BoletoBancario.Boleto.BoletoSolar.oBoletos = New Boleto2Net.Boletos
        BoletoBancario.Boleto.BoletoSolar.oBoletos.Clear()
    End Sub
    ''' <summary>
    ''' Sets an empty logo and makes sure the Remessa and Retorno folders exist under _pathApp. It
    ''' then points apppath at Remessa and hands that folder to DadosdoCedenteBanco. Finally it
    ''' counts the ticked rows before the first non-positive ID. It returns 0 when nothing is
    ''' ticked.
    ''' </summary>
    Public Function AbreRemessa() As Integer
        Dim loc As String = ""
        _oBoleto.logo = loc
        If Not Directory.Exists(_pathApp & "\Boleto\Remessa") Then
            Directory.CreateDirectory(_pathApp & "\Boleto\Remessa")
        End If
        If Not Directory.Exists(_pathApp & "\Boleto\Retorno") Then
            Directory.CreateDirectory(_pathApp & "\Boleto\Retorno")
        End If
        Dim app As String = (_pathApp & "\Boleto\Remessa")
        _oBoleto.apppath = app
        DadosdoCedenteBanco(app)
        Dim contador As Integer = 0
        ' This counting loop must keep the same stop rule as the loops in GerarRemessaSicoobi and
        ' FechaRemessa, or TotalParcelas will not match the titles written.
        For i = 0 To dvDocumentos.RowCount - 1
            If Val(dvDocumentos.Rows(i).Cells("ID").Value) > 0 Then
                Dim escolher As Boolean = dvDocumentos.Rows(i).Cells("Escolha").Value
                If escolher = True Then
                    contador += 1
                End If
            Else
                Exit For
            End If
        Next
        Return contador
    End Function
    ''' <summary>
    ''' Writes the file numbered by txtUltimaRemessa, then saves its path for the bank. A failed
    ''' save throws AlterarCaminhoRemessaExceptions, which the outer Catch handles, skipping all
    ''' receivable updates and the sequence insert.
    ''' </summary>
    Public Sub FechaRemessa()
        _oBoleto.GerarRemessa(Me.txtUltimaRemessa.Text.Trim)
        Dim PathRemessa As String = (_oBoleto.apppath & "\" & _oBoleto.NomeArqRemessa)
        Try
            'Salvar numero da Remessa elabora no banco de dados
            _AlterarCaminhoRemessa = New Financeiro.BLL.AlterarCaminhoRemessaBo
            Dim RemessoSalvo As Boolean = _AlterarCaminhoRemessa.AlterarCaminhoRemessa(Me.txtUltimaRemessa.Text, PathRemessa, idBanco)
            If Not RemessoSalvo Then
                Throw New Financeiro.BLL.AlterarCaminhoRemessaExceptions
            End If
            'Atualizar sequenciaRemessa Banco de Dados
            RemessoSalvo = False
            For i = 0 To dvDocumentos.RowCount - 1
                If Val(dvDocumentos.Rows(i).Cells("ID").Value) > 0 Then
                    Dim escolher As Boolean = dvDocumentos.Rows(i).Cells("Escolha").Value
                    If escolher = True Then
                        Dim idNota As Integer = 0
                        ' Searches the shared oDataGrid for the row of this title. The search
                        ' stops at the first grid row whose numeroSequencia is empty. By default
                        ' it compares origem with Documento.
                        For X = 0 To BoletoBancario.Boleto.BoletoSolar.oDataGrid.RowCount - 1
                            If BoletoBancario.Boleto.BoletoSolar.oDataGrid.Rows(X).Cells("numeroSequencia").Value.ToString.Trim <> "" Then
                                Dim valorSistema As String = BoletoBancario.Boleto.BoletoSolar.oDataGrid.Rows(X).Cells("origem").Value.ToString.Trim
                                Dim valorBanco As String = dvDocumentos.Rows(i).Cells("Documento").Value.ToString.Trim
                                ' For Numero_Banco 756, 1 or 237, the comparison switches to
                                ' numeroSequencia against Bco.
                                If BoletoBancario.Boleto.BoletoSolar.oDataGrid.Rows(X).Cells("Numero_Banco").Value.ToString.Trim = "756" OrElse BoletoBancario.Boleto.BoletoSolar.oDataGrid.Rows(X).Cells("Numero_Banco").Value.ToString.Trim = "1" OrElse BoletoBancario.Boleto.BoletoSolar.oDataGrid.Rows(X).Cells("Numero_Banco").Value.ToString.Trim = "237" Then
                                    valorSistema = BoletoBancario.Boleto.BoletoSolar.oDataGrid.Rows(X).Cells("numeroSequencia").Value.ToString.Trim
                                    valorBanco = dvDocumentos.Rows(i).Cells("Bco").Value.ToString.Trim
                                End If
                                If valorSistema = valorBanco Then
                                    idNota = dvDocumentos.Rows(i).Cells("ID").Value
                                    Exit For
                                End If
                                ' For 237 only, a failed first comparison is retried by matching
                                ' NossoNum_Titulo against the row's origem2 column.
                                If idNota = 0 Then
                                    If BoletoBancario.Boleto.BoletoSolar.oDataGrid.Rows(X).Cells("Numero_Banco").Value.ToString.Trim = "237" Then
                                        Dim valorSistema2 As String = dvDocumentos.Rows(i).Cells("origem2").Value.ToString.Trim
                                        Dim valorBanco2 As String = BoletoBancario.Boleto.BoletoSolar.oDataGrid.Rows(X).Cells("NossoNum_Titulo").Value.ToString.Trim
                                        If valorBanco2 = valorSistema2 Then
                                            idNota = dvDocumentos.Rows(i).Cells("ID").Value
                                            Exit For
                                        End If
                                    End If
                                End If
                            Else
                                Exit For
                            End If
                        Next
                        ' When no grid row matches, idNota stays 0, and that is the ID sent in the
                        ' update.
                        Try
                            If String.IsNullOrEmpty(PathRemessa) Then
                                PathRemessa = (_oBoleto.DirArqRemessa & "\" & _oBoleto.NomeArqRemessa)
                            End If
                            _AlterarArecever = New Financeiro.BLL.AlterarAReceberBo
                            _Areceber = New Key.Entidades.AReceber
                            _Areceber.ID = idNota
                            ' The receivable gets CF "S", the due date, the remittance number in
                            ' CPR and the file path in NF. CInt throws on non-numeric remittance
                            ' text; that exception is not caught here and leaves this method.
                            _Areceber.CF = "S"
                            _Areceber.DVenc = FormatDateTime(dvDocumentos.Rows(i).Cells("DVenc").Value.ToString, DateFormat.ShortDate)
                            _Areceber.CPR = CInt(Me.txtUltimaRemessa.Text)
                            _Areceber.NF = PathRemessa
                            _AlterarArecever._AReceber = _Areceber
                            ' A failed update throws and is caught per row, so one bad receivable
                            ' shows a dialog and the loop continues with the next row.
                            RemessoSalvo = _AlterarArecever.AlterarAReceber()
                            If Not RemessoSalvo Then
                                Throw New Financeiro.BLL.AlterarAReceberExceptions("Não conseguimos atualizar o caminho do arquivo de remessa em seu contas à receber;" & vbNewLine & "Contacte o Suporte e informe o problema.")
                            End If
                        Catch ex As Financeiro.BLL.AlterarAReceberExceptions
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message)
                            frmModalGlobal.ShowDialog()
                        End Try
                    End If
                Else
                    Exit For
                End If
            Next
            ' The success message and the sequence record depend on the last row's update result.
            ' Any error while inserting the sequence is shown, not rethrown.
            If RemessoSalvo Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Tudo parece estar bem.", "Remessa gerada em : " & PathRemessa, Extencoes_Solar.Solar.Extencao.MessageBoxType.Sim)
                frmModalGlobal.ShowDialog()
                Try
                    _AdicionoSequenciaRemessa = New Financeiro.BLL.AdcionarSequenciaRemessaBo
                    Dim verificarSE As Boolean = _AdicionoSequenciaRemessa.AdcionarSequenciaRemessa(Me.txtUltimaRemessa.Text.Trim, PathRemessa, idBanco)
                    If Not verificarSE Then
                        Throw New Financeiro.BLL.VerificaseSequenciaExisteRemessaExceptions("Não foi possível incluir esta sequência na tabela Bco_Rm." & vbNewLine & "Informe o problema ao suporte.")
                    End If
                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message)
                    frmModalGlobal.ShowDialog()
                End Try
            End If
        Catch ex As Financeiro.BLL.AlterarCaminhoRemessaExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message & vbNewLine & "Contacte o Suporte e relate o problema." & vbNewLine & "Não conseguimos atualizar o Caminho da Remessa Gerada em sua Base de dados " & vbCr & PathRemessa)
            frmModalGlobal.ShowDialog()
        Finally
            _AlterarArecever = Nothing
            _AdicionoSequenciaRemessa = Nothing
            System.GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' DadosDoSacaco fills dtSacado, and only its first row is read, so an empty result throws. The
    ''' CNPJ/CPF field uses the digits of CGC when CGC is not blank; otherwise it uses the digits of
    ''' CPF.
    ''' </summary>
    Public Sub ObterDadosDoSacado(CClifor As Integer)
        DadosDoSacaco(CClifor)
        _oBoleto.Nome_Sacado = dtSacado.Rows(0)("NClifor").ToString.Trim
        _oBoleto.CNPJCPF_Sacado = IIf(dtSacado.Rows(0)("CGC").ToString.Trim = "", PegaNUmerodeumaString(dtSacado.Rows(0)("CPF").ToString.Trim), PegaNUmerodeumaString(dtSacado.Rows(0)("CGC").ToString.Trim))
        _oBoleto.Email_Sacado = ""
        ' With chkCobranca unchecked, the main address is used. With it checked, the billing
        ' address is used only when EndCob is filled in; otherwise it falls back to the main
        ' address. Street number and complement are always blank.
        If chkCobranca.Checked = False Then
            _oBoleto.Logradouro_Sacado = PreparaStringNFe(dtSacado.Rows(0)("End").ToString.Trim, True)
            _oBoleto.Numero_Sacado = ""
            _oBoleto.Complemento_Sacado = ""
            _oBoleto.Bairro_Sacado = PreparaStringNFe(dtSacado.Rows(0)("bair").ToString.Trim, True)
            _oBoleto.Cidade_Sacado = PreparaStringNFe(dtSacado.Rows(0)("CId").ToString.Trim, True)
            _oBoleto.UF_Sacado = PreparaStringNFe(dtSacado.Rows(0)("UF").ToString.Trim, True)
            ' The extra True argument is passed only for the postal code, in all three branches.
            _oBoleto.CEP_Sacado = PreparaStringNFe(dtSacado.Rows(0)("Cep").ToString.Trim, True, True)
        Else
            If dtSacado.Rows(0)("EndCob").ToString.Trim <> "" Then
                _oBoleto.Logradouro_Sacado = PreparaStringNFe(dtSacado.Rows(0)("EndCob").ToString.Trim, True)
                _oBoleto.Numero_Sacado = ""
                _oBoleto.Complemento_Sacado = ""
                _oBoleto.Bairro_Sacado = PreparaStringNFe(dtSacado.Rows(0)("bairCob").ToString.Trim, True)
                _oBoleto.Cidade_Sacado = PreparaStringNFe(dtSacado.Rows(0)("CIdCob").ToString.Trim, True)
                _oBoleto.UF_Sacado = PreparaStringNFe(dtSacado.Rows(0)("UFCob").ToString.Trim, True)
                _oBoleto.CEP_Sacado = PreparaStringNFe(dtSacado.Rows(0)("CepCob").ToString.Trim, True, True)
            Else
                _oBoleto.Logradouro_Sacado = PreparaStringNFe(dtSacado.Rows(0)("End").ToString.Trim, True)
                _oBoleto.Numero_Sacado = ""
                _oBoleto.Complemento_Sacado = ""
                _oBoleto.Bairro_Sacado = PreparaStringNFe(dtSacado.Rows(0)("bair").ToString.Trim, True)
                _oBoleto.Cidade_Sacado = PreparaStringNFe(dtSacado.Rows(0)("CId").ToString.Trim, True)
                _oBoleto.UF_Sacado = PreparaStringNFe(dtSacado.Rows(0)("UF").ToString.Trim, True)
                _oBoleto.CEP_Sacado = PreparaStringNFe(dtSacado.Rows(0)("Cep").ToString.Trim, True, True)
            End If
        End If
        ' Exactly 11 digits means an individual; any other length, including a 14-digit CGC or an
        ' empty value, means a company.
        If _oBoleto.CNPJCPF_Sacado.ToString.Trim.Length = 11 Then
            _oBoleto.Pessoa_Sacado = BoletoBancario.Boleto.Enumeradores.Pessoa.PessoaFisica
        Else
            _oBoleto.Pessoa_Sacado = BoletoBancario.Boleto.Enumeradores.Pessoa.PessoaJuridica
        End If
    End Sub
#End Region

End Class
