' Reads a bank boleto return file through BoletoBancario's BoletoSolar and loads each detail
' record as a row of the grid dvRetorno. It then matches each row to an open receivable and
' decides whether that row may be settled (the Baixar column). Button2_Click does the whole job in
' order: it builds rows from the file, runs a matching pass over the grid, then runs a totals pass
' that fills the amount text boxes. It works through form-level state shared with the rest of the
' partial class, including odsRet, dvRetorno, _oBoleto, dtAreceber, strBCO,
' arquivoRetornoBoletoNet2 and the jefizisso flag.
Imports Financeiro.BLL
Imports Solar.Core
Imports Solar.Enumeradores
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Partial Public Class frmRemessaBoleto
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the return file chosen in arquivoRetornoBoletoNet2 into the grid and pre-selects the
    ''' rows to settle. LereRetonoBoletoNet2 can take over the work and end the handler early. Once
    ''' the Try block is entered, its Finally always closes the wait dialog, runs
    ''' VerificaDadosDataGrid2, sets jefizisso back to True and enables btnLiquidar.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click


        'busca numerorandomico para contrar Aquivos no dia
        _VerificarSeoNumeroOrigemEstaUsado = New VerificarSeoNumeroOrigemEstaUsadoBo
        ' A new grouping number from the "CX_RECEBIDAS" sequence is fetched only when txtAgrup is
        ' blank. A number the user already typed is kept.
        If txtAgrup.Text.Trim = "" Then
            Dim _numeroRandonico As String = ""
            _numeroRandonico = _VerificarSeoNumeroOrigemEstaUsado.ObterNumeroRandonico("CX_RECEBIDAS")
            txtAgrup.Text = _numeroRandonico
        End If
        _VerificarSeoNumeroOrigemEstaUsado = Nothing
        GC.Collect()

        ' When LereRetonoBoletoNet2 returns True the handler exits before the Try block. In that
        ' case jefizisso is not changed and the Finally steps do not run.
        Dim retorno As Boolean = LereRetonoBoletoNet2()
        If retorno = True Then Exit Sub
        ' Stays False while the grid is rebuilt. The Finally block sets it back to True.
        jefizisso = False

        Dim valorSelecionado As Double = 0.0
        Dim valorb As Double = 0.0
        Dim valorTX As Double = 0.0

        Dim dtretornoGenerico As BoletoBancario.Boleto.RetornoGenerico
        Try
            valorSelecionado = 0.0
            valorb = 0.0
            valorTX = 0.0

            txtBaixaSelecionado.Text = valorSelecionado
            txtBaixaLiquido.Text = valorSelecionado

            'colocando uma barra de progreso para sabermos que aplicação não esta travada
            Wait.BLL.Wait.Show("Aguarde preparando componente...")

            'Verificando se esta com check marcado para limpar o arquivo Ja processado
            If chkLimpar.Checked = True Then
                ' With chkLimpar checked, the grid is bound to an empty "Retorno" table first, so
                ' the table read back on the next step starts empty. Otherwise the rows already in
                ' the grid are kept and the new file's rows are appended to them.
                odsRet = New DataTable
                odsRet.TableName = "Retorno"
                dvRetorno.DataSource = odsRet
            End If

            odsRet = dvRetorno.GetDataTableFromDataGridView
            dvRetorno.DataSource = odsRet

            _oBoleto = Nothing
            GC.Collect()
            _oBoleto = New BoletoBancario.Boleto.BoletoSolar

            ' The cedente's CNPJ/CPF is the Dados value of the first dv row with CHAVE = 1. If no
            ' such row exists, CNPJCPF_Cedente is passed on as Nothing.
            filtro = "CHAVE = 1"
            dv.RowFilter = filtro
            Dim CNPJCPF_Cedente As String
            If dv.Count > 0 Then
                CNPJCPF_Cedente = dv.Item(0).Row("Dados").ToString
            End If

            _oBoleto.CNPJCPF_Cedente = CNPJCPF_Cedente
            _oBoleto.caminhoPastaRetornoPadrao = _pathApp & "\Boleto\Retorno"


            Wait.BLL.Wait.Close()

            _oBoleto.NomeArqRetorno = arquivoRetornoBoletoNet2

            ' LerRetorno parses the file named in NomeArqRetorno. A Nothing result ends the
            ' handler through the Finally block, leaving the grid as it was rebound above.
            dtretornoGenerico = _oBoleto.LerRetorno()

            Dim total As Double = 0.0
            Dim totalb As Double = 0.0
            Dim totalTX As Double = 0.0

            TestaBanco()

            If dtretornoGenerico Is Nothing Then
                Wait.BLL.Wait.Close()
                Return
            End If

            Wait.BLL.Wait.Close()
            Dim dtSacadosNome As New DataTable
            Dim condsac As String = String.Empty
            Dim dvSacados As DataView
            Wait.BLL.Wait.Show("Aguarde..." & vbNewLine & "Estamos lendo seu arquivo !!!")
            'abrindo um VIEW geral do contas a receber
            Try
                ' Loads the whole receivables relation once, and every later lookup filters this
                ' single in-memory view. If this call throws, the error is swallowed and dvSacados
                ' stays Nothing. The first later dvSacados.ToTable call then raises and lands in
                ' the outer Catch.
                _ObterRelacaoContasAReceber = New ObterRelacaoContasAReceberBo
                dtSacadosNome = _ObterRelacaoContasAReceber.ObterRelacaoContasAReceber(0, "", "", Nothing, Nothing, 0, "", "", Nothing, Nothing, Nothing, 0, "S", "S", "", "", "", 0, "DVenc", 0, Nothing, 0, "", False, "", "", True, 0, 0, 0, 0, True, False, Nothing, False)

                dvSacados = New DataView(dtSacadosNome)

            Catch ex As Exception

            End Try

            ' Each detail record in the return becomes one new row in odsRet. Matching against
            ' receivables happens later, on the grid.
            For Each _RegistroDetalheGenerico As BoletoBancario.Boleto.RetornoDetalheGenerico In dtretornoGenerico.RegistrosDetalhe
                Dim novoRetorno As DataTable = odsRet
                ' With chkApenas28 checked, records whose CodigoMovimento evaluates to 6 are
                ' skipped. Val gives 0 for non-numeric codes, so those records are kept.
                If chkApenas28.Checked Then
                    If Val(_RegistroDetalheGenerico.CodigoMovimento) = 6 Then Continue For
                End If
                Dim dr As DataRow = odsRet.NewRow

                ' For bank 756 the first 10 characters are reshaped as characters 3 to 9, then
                ' "-", then the last character. Example: "0012345678" becomes "1234567-8".
                If strBCO = "756" Then
                    Dim nNum As String = ExtencaoSolar.Left(_RegistroDetalheGenerico.NossoNumero.Trim, 10)
                    nNum = Mid(nNum, 3, 7) & "-" & ExtencaoSolar.Right(nNum, 1)

                    dr("nossonumero") = nNum
                Else
                    dr("nossonumero") = _RegistroDetalheGenerico.NossoNumero.Trim
                End If
                Try
                    ' The payer name from the file is used when present. Otherwise the receivables
                    ' are searched by document number, and only a miss produces the "not found"
                    ' text.
                    If _RegistroDetalheGenerico.NomeSacado.Trim <> "" Then
                        dr("pessoa") = _RegistroDetalheGenerico.NomeSacado.Trim
                    Else
                        Try
                            ' Like with % on both sides is a substring match. An empty
                            ' InscricaoSacado therefore matches every receivable.
                            condsac = "CPFCNPJ Like '%" & _RegistroDetalheGenerico.InscricaoSacado.Trim & "%'"
                            dvSacados.RowFilter = condsac
                        Catch ex As Exception
                        End Try
                        dtSacadosNome = dvSacados.ToTable

                        If dtSacadosNome.Rows.Count = 0 Then
                            dr("pessoa") = "NÃO ENCONTRAMOS O SACADO NO AQUIVO DE RETORNO."
                        Else
                            dr("pessoa") = _RegistroDetalheGenerico.NomeSacado.Trim
                        End If
                    End If
                Catch ex As Financeiro.BLL.ObterRelacaoContasAReceberExceptions
                    dr("pessoa") = "NÃO ENCONTRAMOS O SACADO NO AQUIVO DE RETORNO."
                End Try

                dr("CPFCNPJPagador") = _RegistroDetalheGenerico.InscricaoSacado.Trim
                dr("Banco") = _RegistroDetalheGenerico.CodigoDoBanco.Trim

                dr("seunumero") = _RegistroDetalheGenerico.NumeroDocumento.Trim


                dr("vencimento") = FormatDateTime(_RegistroDetalheGenerico.DataVencimento, DateFormat.ShortDate)
                ' The received value is used when isNumero reports it above zero; otherwise the
                ' document value is used. total adds the same two-decimal figure that is shown in
                ' the cell, so the text box agrees with the column.
                If isNumero(_RegistroDetalheGenerico.ValorRecebido.ToString) > 0 Then
                    total += FormatNumber(_RegistroDetalheGenerico.ValorRecebido, 2)
                    dr("valor") = FormatNumber(_RegistroDetalheGenerico.ValorRecebido, 2)
                Else
                    total += FormatNumber(_RegistroDetalheGenerico.ValorDocumento, 2)
                    dr("valor") = FormatNumber(_RegistroDetalheGenerico.ValorDocumento, 2)
                End If

                ' Credit dates on or before 01/01/2000 are treated as missing and left blank.
                If DateValue(_RegistroDetalheGenerico.DataCredito.Value) > DateValue(CDate("01/01/2000")) Then
                    dr("credito") = FormatDateTime(_RegistroDetalheGenerico.DataCredito.Value, DateFormat.ShortDate)
                Else
                    dr("credito") = ""
                End If

                dr("tarifa") = FormatNumber(_RegistroDetalheGenerico.ValorTarifaCustas, 2)
                totalTX += FormatNumber(_RegistroDetalheGenerico.ValorTarifaCustas, 2)

                dr("motivo") = _RegistroDetalheGenerico.CodigoMovimento
                dr("descricao") = _RegistroDetalheGenerico.MensagemOcorrenciaRetornoBancario
                ' Placeholder values that the matching pass overwrites when a receivable is found.
                ' TemAr "N" marks a row as not yet matched.
                dr("TemAr") = "N"
                dr("IDAR") = "0"
                dr("CCLifor") = "0"
                dr("Doc") = ""
                dr("Origem2") = ""
                dr("DVenc") = ""
                dr("Forma") = ""


                Try
                    condsac = "CPFCNPJ Like '%" & _RegistroDetalheGenerico.InscricaoSacado.Trim & "%'"
                    dvSacados.RowFilter = condsac
                Catch ex As Exception
                End Try
                Dim dtSacados As DataTable = dvSacados.ToTable

                If dtSacados.Rows.Count = 0 Then
                    dr("pc") = ""
                Else
                    dr("pc") = "0"
                End If

                dr("CCusto") = "1"
                dr("Baixar") = False

                ' This filter is the same as the one above, so it overwrites pc with the number of
                ' matching receivables. For example, 3 matching rows give 3 and no match gives 0.
                Try
                    condsac = "CPFCNPJ Like '%" & _RegistroDetalheGenerico.InscricaoSacado.Trim & "%'"
                    dvSacados.RowFilter = condsac
                Catch ex As Exception
                End Try
                Dim dtSacadosC As DataTable = dvSacados.ToTable
                If dtSacadosC.Rows.Count > 0 Then
                    dr("pc") = dtSacadosC.Rows.Count
                Else
                    dr("pc") = 0
                End If
                dtSacadosC = Nothing


                GC.Collect()


                ' AcceptChanges leaves every loaded row in the Unchanged state.
                odsRet.Rows.Add(dr)
                odsRet.AcceptChanges()
                novoRetorno = Nothing


            Next


            dvRetorno.DataSource = odsRet

            ' The shown totals cover only records read from this file, not rows kept from a
            ' previous load.
            txtRecebido.Text = FormatNumber(total, 2)
            txtTaxas.Text = FormatNumber(totalTX, 2)


            'VERIFICANDO SE JA NÃO ESTE PAGO
            Dim conWhere As String = ""

            ' Matching pass. Each row is first unselected, then searched by payer document and
            ' nosso número, with a fallback search by name, due date, value and seu número.
            For i As Integer = 0 To dvRetorno.RowCount - 1
                dvRetorno.Rows(i).Cells("Baixar").Value = False

                ' The pass stops at the first row whose Banco is not above zero. Rows after it are
                ' not matched.
                If CInt(dvRetorno.Rows(i).Cells("Banco").Value) > 0 Then

                    Dim nossonumeroCX As String = dvRetorno.Rows(i).Cells("NossoNumero").Value.ToString
                    conWhere = nossonumeroCX

                    ' pegando nosso numero "SEia quando for a caixa ou outro

                    Select Case CInt(dvRetorno.Rows(i).Cells("Banco").Value)
                        ' For bank 748 a number without "/" is rebuilt as two digits, "/", six
                        ' digits, "-" and the last digit. Example: "251234567" becomes
                        ' "25/123456-7". A number that already contains "/" is only trimmed.
                        Case 748
                            Dim _nossoNum As String = ExtencaoSolar.Left(nossonumeroCX.ToString, 2) & "/"
                            If nossonumeroCX.Contains("/") = False Then
                                _nossoNum += nossonumeroCX.Substring(2, 6) & "-" & ExtencaoSolar.Right(nossonumeroCX.ToString, 1)
                                nossonumeroCX = _nossoNum
                                conWhere = Mid(nossonumeroCX.Trim, 3, 6)
                            Else
                                _nossoNum = nossonumeroCX.Trim
                                nossonumeroCX = _nossoNum
                                conWhere = Mid(nossonumeroCX.Trim, 4, 6)
                            End If

                        Case CInt(104)
                            Dim _nossoNumII As String = ExtencaoSolar.Left(nossonumeroCX.ToString, 17) & "-" & ExtencaoSolar.Right(nossonumeroCX.ToString, 1)
                        Case CInt(1)
                            nossonumeroCX = nossonumeroCX

                        ' For bank 237 the result is the first two characters, "/", and the part
                        ' PegarParteDeUmaString returns. Its last character is then replaced by
                        ' the last character of the original number.
                        Case CInt(237)
                            Dim _nossoNumIII As String = ExtencaoSolar.Left(nossonumeroCX.ToString, 2) & "/"
                            Dim nNumIII As String = PegarParteDeUmaString(nossonumeroCX, "/")
                            _nossoNumIII += nNumIII
                            nossonumeroCX = ExtencaoSolar.Left(_nossoNumIII, _nossoNumIII.Length - 1) & ExtencaoSolar.Right(nossonumeroCX.ToString, 1)
                    End Select


                    ' Only digits are kept. More than 11 digits is zero-filled to 14 and checked
                    ' as a CNPJ; otherwise it is zero-filled to 11 and checked as a CPF. An
                    ' invalid number becomes "", which with Like '%%' matches any payer, so the
                    ' match then rests on nosso número alone.
                    Dim cnpjCPF As String = PegaNUmerodeumaString(dvRetorno.Rows(i).Cells("CPFCNPJPagador").Value.ToString.Trim)
                    If cnpjCPF.Length > 11 Then
                        cnpjCPF = ZeroFill(cnpjCPF, 14)
                        If ValidaCNPJ(cnpjCPF) = False Then
                            cnpjCPF = ""
                        End If
                    Else
                        cnpjCPF = ZeroFill(cnpjCPF, 11)
                        If validaCPF(cnpjCPF) = False Then
                            cnpjCPF = ""
                        End If
                    End If
                    Try
                        ' The first receivable whose CPFCNPJ and Origem2 contain these values
                        ' fills the AR columns of the grid row.
                        condsac = "CPFCNPJ Like '%" & cnpjCPF & "%' and Origem2 Like '%" & nossonumeroCX & "%'"
                        dvSacados.RowFilter = condsac
                    Catch ex As Exception
                    End Try
                    dtAreceber = dvSacados.ToTable

                    If dtAreceber.Rows.Count > 0 Then

                        dvRetorno.Rows(i).Cells("TemAr").Value = "S"
                        dvRetorno.Rows(i).Cells("IDAR").Value = CInt(dtAreceber.Rows(0).Item("ID").ToString)
                        dvRetorno.Rows(i).Cells("idCClifor").Value = CInt(dtAreceber.Rows(0).Item("CClifor").ToString)
                        dvRetorno.Rows(i).Cells("CConta").Value = CInt(dtAreceber.Rows(0).Item("CConta").ToString)
                        dvRetorno.Rows(i).Cells("pessoa").Value = dtAreceber.Rows(0).Item("NClifor").ToString
                        dvRetorno.Rows(i).Cells("Doc").Value = dtAreceber.Rows(0).Item("Doc").ToString
                        dvRetorno.Rows(i).Cells("NNUMERO").Value = dtAreceber.Rows(0).Item("Origem2").ToString
                        dvRetorno.Rows(i).Cells("Forma").Value = dtAreceber.Rows(0).Item("Forma").ToString
                        dvRetorno.Rows(i).Cells("DVencAR").Value = dtAreceber.Rows(0).Item("DVenc").ToString
                        dvRetorno.Rows(i).Cells("CCusto").Value = CInt(dtAreceber.Rows(0).Item("CCusto").ToString)

                        'Validando para baixar

                        If CInt(dvRetorno.Rows(i).Cells("Banco").Value) = 756 Then
                            If CInt(dvRetorno.Rows(i).Cells("Motivo").Value) = 6 Then
                                dvRetorno.Rows(i).Cells("Baixar").Value = True
                            Else
                                dvRetorno.Rows(i).Cells("Baixar").Value = False
                            End If
                        Else
                            dvRetorno.Rows(i).Cells("Baixar").Value = True
                        End If

                    End If

                    ' Fallback for rows still unmatched. It compares the first 10 characters of
                    ' the name, the exact due date, the exact value and an Origem1 that contains
                    ' the digits of seu número.
                    If dvRetorno.Rows(i).Cells("TemAr").Value = "N" Then

                        Dim seuNumeroRet As String = ""
                        Dim Dvence As String = ""
                        Dim nomeCliFor As String = ""
                        Dim Valor2 As Double = 0.0

                        seuNumeroRet = PegaNUmerodeumaString(dvRetorno.Rows(i).Cells("SeuNumero").Value.ToString.Trim)
                        Dvence = FormatDateTime(dvRetorno.Rows(i).Cells("Vencimento").Value.ToString.Trim, DateFormat.ShortDate)
                        nomeCliFor = ExtencaoSolar.Left(dvRetorno.Rows(i).Cells("Pessoa").Value.ToString.Trim, 10)
                        Valor2 = dvRetorno.Rows(i).Cells("Valor").Value.ToString

                        Dim dtvenc As String = ""
                        Dim dtvenI As Date

                        dtvenI = FormatDateTime(Dvence, DateFormat.ShortDate)
                        ' DataView filter expressions need date literals in #MM/dd/yyyy# form
                        ' whatever the current culture, hence the explicit format.
                        dtvenc = "#" & dtvenI.ToString("MM/dd/yyyy") & "#"

                        Try
                            ' Single quotes in the name are doubled so the filter string stays
                            ' valid.
                            condsac = "NCLifor Like '%" & nomeCliFor.Trim.Replace("'", "''") & "%' and  " &
                                "DVenc = " & dtvenc & " and Valor =" & ReverteDecimel(Valor2.ToString) & " " &
                                "and Origem1 Like '%" & seuNumeroRet & "%'"
                            dvSacados.RowFilter = condsac
                        Catch ex As Exception
                        End Try
                        Dim dtAreceberZ As DataTable = dvSacados.ToTable

                        If dtAreceberZ.Rows.Count > 0 Then

                            dvRetorno.Rows(i).Cells("TemAR").Value = "S"
                            dvRetorno.Rows(i).Cells("nossonumero").Value = PegaNUmerodeumaString(dtAreceberZ.Rows(0).Item("Origem2").ToString)

                            'Gravando Na Coluna Os novos Valores AR
                            dvRetorno.Rows(i).Cells("pessoa").Value = dtAreceberZ.Rows(0).Item("NClifor").ToString
                            dvRetorno.Rows(i).Cells("IDAR").Value = CInt(dtAreceberZ.Rows(0).Item("ID").ToString)
                            dvRetorno.Rows(i).Cells("idCClifor").Value = CInt(dtAreceberZ.Rows(0).Item("CClifor").ToString)
                            dvRetorno.Rows(i).Cells("CConta").Value = CInt(dtAreceberZ.Rows(0).Item("CConta").ToString)
                            dvRetorno.Rows(i).Cells("Doc").Value = dtAreceberZ.Rows(0).Item("Doc").ToString
                            dvRetorno.Rows(i).Cells("NNUMERO").Value = dtAreceberZ.Rows(0).Item("Origem2").ToString
                            dvRetorno.Rows(i).Cells("Forma").Value = dtAreceberZ.Rows(0).Item("Forma").ToString
                            dvRetorno.Rows(i).Cells("DVencAR").Value = dtAreceberZ.Rows(0).Item("DVenc").ToString
                            dvRetorno.Rows(i).Cells("CCusto").Value = CInt(dtAreceberZ.Rows(0).Item("CCusto").ToString)


                            'Validando para baixar

                            If CInt(dvRetorno.Rows(i).Cells("Banco").Value) = 756 Then
                                If CInt(dvRetorno.Rows(i).Cells("Motivo").Value) = 6 Then
                                    dvRetorno.Rows(i).Cells("Baixar").Value = True
                                Else
                                    dvRetorno.Rows(i).Cells("Baixar").Value = False
                                End If
                            Else
                                dvRetorno.Rows(i).Cells("Baixar").Value = True
                            End If
                        Else
                            ' A row that neither search matched is never selected.
                            dvRetorno.Rows(i).Cells("Baixar").Value = False
                        End If

                    End If
                    _ObterRelacaoContasAReceber = Nothing
                    GC.Collect()
                Else
                    Exit For
                End If

            Next
            'Calculando o que é devido
            For i As Integer = 0 To dvRetorno.RowCount - 1

                If dvRetorno.Rows(i).Cells("nossonumero").Value.ToString <> "" Then

                    If dvRetorno.Rows(i).Cells("TemAR").Value.ToString.ToString.Trim = "N" Then
                        dvRetorno.Rows(i).Cells("Baixar").Value = False
                    End If

                    'BASIBAL PARA SER CONFERIDA
                    If isNumero(dvRetorno.Rows(i).Cells("Tarifa").Value.ToString.Trim) = 0.0 Then
                        If CInt(dvRetorno.Rows(i).Cells("Banco").Value) <> 756 Then
                            dvRetorno.Rows(i).Cells("Baixar").Value = False
                        End If

                    End If


                    ' valorTX adds the tariff of every row reached by this pass, whether or not it
                    ' is selected. The net amount below therefore subtracts all of these tariffs.
                    valorTX += FormatNumber(isNumero(dvRetorno.Rows(i).Cells("Tarifa").Value.ToString), 2)

                    If CInt(dvRetorno.Rows(i).Cells("Banco").Value) = 756 Then
                        If CBool(dvRetorno.Rows(i).Cells("Baixar").Value) Then
                            valorSelecionado += FormatNumber(isNumero(dvRetorno.Rows(i).Cells("Valor").Value.ToString), 2)
                        End If
                    Else
                        If CBool(dvRetorno.Rows(i).Cells("Baixar").Value) Then
                            If isNumero(dvRetorno.Rows(i).Cells("Tarifa").Value.ToString.Trim) > 0 _
                        Then valorSelecionado += FormatNumber(isNumero(dvRetorno.Rows(i).Cells("Valor").Value.ToString), 2)
                        End If

                    End If

                Else
                    Exit For
                End If
            Next

            ' The net figure is the selected amount minus all tariffs, for example 1000.00 - 12.50
            ' = 987.50. If nothing is selected, txtBaixaLiquido keeps the 0 set at the start.
            If chkValorLiquido.Checked = True Then
                If valorSelecionado > 0 Then
                    txtBaixaLiquido.Text = FormatNumber(valorSelecionado - valorTX, 2)
                End If
            Else
                txtBaixaLiquido.Text = FormatNumber(valorSelecionado, 2)
            End If

            ' FormatNumber with -1 uses the culture's default number of decimal places.
            txtBaixaSelecionado.Text = FormatNumber(valorSelecionado, -1)


        Catch ex As Exception
            Wait.BLL.Wait.Close()
            ' Any error in loading or matching is shown in a message box, and then the Finally
            ' block still runs.
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Enumeradores.TipoMensagem.erro, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally
            Wait.BLL.Wait.Close()
            _ObterRelacaoContasAReceber = Nothing
            GC.Collect()
            VerificaDadosDataGrid2()
            jefizisso = True
            btnLiquidar.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Clicking chkSemRemessa re-runs Relaciona.
    ''' </summary>
    Private Sub chkSemRemessa_Click(sender As Object, e As EventArgs) Handles chkSemRemessa.Click
        Relaciona()
    End Sub


End Class
