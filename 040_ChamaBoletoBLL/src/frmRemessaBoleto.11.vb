' Reads a bank return file through a reader object, turns each returned title into a row of the
' return grid, and matches each row against open receivables so it can be proposed for settlement.
' The receivables list is loaded once into the DataView dvReceber. Its RowFilter is then
' reassigned many times, and each lookup calls ToTable right after setting a filter, so every
' result depends on the filter set just before it. Matching tries the payer document plus
' nossonumero first, then name, due date, value and document number. Totals of received values,
' fees and the amount proposed for settlement go into the form's text boxes.
Imports System.IO
Imports Extencoes_Solar.Solar
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Loguin.Entidades
Imports Key.Entidades
Imports Key.BLL
Imports Key.LOG
Imports Boleto2Net
Imports Wait.BLL
Imports Cadastro.BLL
Imports Financeiro.BLL

Partial Public Class frmRemessaBoleto
    Inherits Form

    ''' <summary>
    ''' Returns True only when the whole pass ends without an exception. It returns False early if
    ''' reading the file throws, or if the first three characters of the file's first line are "748"
    ''' or "001". jefizisso stays False while the pass runs and is set to True in Finally whatever
    ''' the outcome.
    ''' </summary>
    Public Function LereRetonoBoletoNet2() As Boolean
        LereRetonoBoletoNet2 = False
        jefizisso = False
        Try
            Dim dblTotal As Double = 0 ' TotalAPagarTodosRegistros/ Liquido Global
            Dim dblTotal2 As Double = 0 ' TotalPagoSelecionado Seleção
            Dim dblTarifa As Double = 0 ' Selecao
            Dim retorno As Object
            ' Narrows the shared dv to the row with CHAVE = 1 and reads its Dados value when that
            ' row exists; with no match conteudoDoArquivo stays Nothing.
            filtro = "CHAVE = 1"
            dv.RowFilter = filtro
            Dim conteudoDoArquivo As String
            If dv.Count > 0 Then
                conteudoDoArquivo = dv(0).Row("Dados").ToString
            End If
            Dim ler As Object
            ' The reader is constructed in both branches, so a failed first construction gets one
            ' more attempt before the outer Catch takes over.
            Try
                ler = Nothing
                ler = New RetornoBoleto.LerRetorno
            Catch ex As Exception
                ler = New RetornoBoleto.LerRetorno
            End Try
            Try
                ' The reader's file path is stored before LerRetorno is called and stored again in
                ' the Catch, so arquivoRetornoBoletoNet2 holds it even when reading the
                ' Boleto\Retorno folder throws; any such exception ends the function with False.
                arquivoRetornoBoletoNet2 = ler.arquivoRetorno.ToString
                retorno = ler.LerRetorno(_pathApp & "\Boleto\Retorno")
            Catch ex As Exception
                arquivoRetornoBoletoNet2 = ler.arquivoRetorno.ToString
                If ex.ToString.Trim.Contains("Erro ao ler arquivo.") Then
                    Return False
                Else
                    Return False
                End If
            End Try
            Dim linhaRM As Integer = 0
            Dim Linha As String
            Dim Retornador As StreamReader
            'Conferindo Se é Banco getNossoNumero
            If System.IO.File.Exists(ler.arquivoRetorno.ToString) Then
                arquivoRetornoBoletoNet2 = ler.arquivoRetorno.ToString
                Retornador = New System.IO.StreamReader(ler.arquivoRetorno.ToString)
                Linha = Retornador.ReadLine
                Do While Linha <> Nothing
                    Dim linhaBanco As String = Linha
                    strBCO = ExtencaoSolar.Left(linhaBanco, 3)
                    Retornador.Close()
                    Exit Do 'Loop Infinito
                Loop
                Retornador.Close()
            End If
            ' For header codes "748" and "001" the function leaves here with False before the grid
            ' is touched; the Finally block still runs.
            Select Case strBCO
                Case "748"
                    LereRetonoBoletoNet2 = False
                    Exit Function
                Case "001"
                    LereRetonoBoletoNet2 = False
                    Exit Function
            End Select
            If retorno IsNot Nothing OrElse retorno.count > 0 Then
                ' dblTotal is still 0 here, so both total boxes start at zero and are rewritten at
                ' the end of the pass.
                txtBaixaSelecionado.Text = dblTotal
                txtBaixaLiquido.Text = dblTotal
                Wait.BLL.Wait.Show("Aguarde preparando componente...")
                ' With chkLimpar checked, the grid is first bound to an empty table named Retorno,
                ' so odsRet is rebuilt from an empty grid. Otherwise rows already in the grid stay
                ' and the new titles are appended after them.
                If chkLimpar.Checked = True Then
                    odsRet = New DataTable
                    odsRet.TableName = "Retorno"
                    dvRetorno.DataSource = odsRet
                End If
                odsRet = dvRetorno.GetDataTableFromDataGridView
                dvRetorno.DataSource = odsRet
                Dim vlrRec As Double = 0
                Dim vlrTAr As Double = 0
                Dim dblTarifaTotal As Double = 0
                Wait.BLL.Wait.Close()
                Dim dbtAReceber As New DataTable
                Dim filtro As String = ""
                Wait.BLL.Wait.Show("Aguarde..." & vbNewLine & "Estamos lendo seu arquivo !!!")
                'ConsultaEditada
                Dim dvReceber As DataView
                Try
                    _ObterRelacaoContasAReceber = New ObterRelacaoContasAReceberBo
                    ' Loads all receivables once with a fixed argument set and releases the Bo
                    ' object; every later lookup works on this in-memory view only. Any exception
                    ' from the load is swallowed here.
                    dbtAReceber = _ObterRelacaoContasAReceber.ObterRelacaoContasAReceber(0, "", "", Nothing, Nothing, 0, "", "", Nothing, Nothing, Nothing, 0, "S", "S", "", "", "", 0, "DVenc", 0, Nothing, 0, "", False, "", "", True, 0, 0, 0, 0, True, False, Nothing, False)
                    dvReceber = New DataView(dbtAReceber)
                    _ObterRelacaoContasAReceber = Nothing
                    GC.Collect()
                Catch ex As Exception
                End Try
                ' Com NossoNumero
                For Each tb In retorno
                    With odsRet
                        Dim dr As DataRow
                        dr = odsRet.NewRow
                        ' strBCO is overwritten with each title's own bank code, which is what the
                        ' Banco column receives.
                        strBCO = tb.banco.codigo

                        dr("nossonumero") = tb.NossoNumeroFormatado.Trim
                        Try
                            ' A payer name from the title is used as is. Without one, the payer is
                            ' looked up by CPF/CNPJ, or by nossonumero inside Origem2 when both
                            ' the name and the document are blank.
                            If tb.sacado.nome.Trim <> "" Then
                                dr("pessoa") = tb.sacado.nome.Trim
                            Else
                                Try
                                    filtro = "CPFCNPJ Like '%" & tb.sacado.CPFCNPJ.Trim & "%'"
                                    dvReceber.RowFilter = filtro
                                Catch ex As Exception

                                End Try

                                If tb.sacado.CPFCNPJ.Trim = "" AndAlso tb.sacado.nome.Trim = "" Then
                                    Try
                                        filtro = "Origem2 Like '%" & dr("nossonumero") & "%'"
                                        dvReceber.RowFilter = filtro
                                    Catch ex As Exception

                                    End Try

                                End If
                                ' The first row left by the filter supplies name and CPF/CNPJ;
                                ' with no match a fixed not-found text is stored with the title's
                                ' own document. When the title had a name, CPFCNPJPagador is not
                                ' set in this block.
                                dbtAReceber = dvReceber.ToTable
                                If dbtAReceber.Rows.Count = 0 Then
                                    dr("pessoa") = "NÃO ENCONTRAMOS O SACADO NO AQUIVO DE RETORNO."
                                    dr("CPFCNPJPagador") = tb.sacado.CPFCNPJ.Trim
                                Else
                                    dr("pessoa") = dbtAReceber.Rows(0)("NCLifor").ToString.Trim
                                    dr("CPFCNPJPagador") = dbtAReceber.Rows(0)("CPFCNPJ").ToString.Trim
                                End If
                            End If
                        Catch ex As ObterRelacaoContasAReceberExceptions
                            dr("pessoa") = "NÃO ENCONTRAMOS O SACADO NO AQUIVO DE RETORNO."
                        End Try

                        dr("Banco") = strBCO
                        dr("seunumero") = tb.NumeroDocumento.Trim ' Seu Número
                        dr("vencimento") = FormatDateTime(tb.DataVencimento, DateFormat.ShortDate)
                        ' A paid/credited amount above zero is taken as the payment; otherwise the
                        ' title's face value is used. FormatNumber rounds to two places and
                        ' returns a string, which is converted back to Double when added to
                        ' vlrRec.
                        If Extencao.ExtencaoSolar.isNumero(tb.valorpagocredito.ToString) > 0 Then
                            dr("valor") = FormatNumber(tb.valorpagocredito, 2)
                            vlrRec = vlrRec + FormatNumber(tb.valorpagocredito, 2)
                        Else
                            dr("valor") = FormatNumber(tb.valortitulo, 2)
                            vlrRec = vlrRec + FormatNumber(tb.valortitulo, 2)
                        End If
                        ' A credit date not after 01/01/2000 is treated as absent and stored as an
                        ' empty string.
                        If DateValue(tb.DataCredito) > DateValue(CDate("01/01/2000")) Then
                            dr("credito") = FormatDateTime(tb.DataCredito, DateFormat.ShortDate)
                        Else
                            dr("credito") = ""

                        End If
                        dr("tarifa") = FormatNumber(tb.ValorTarifas, 2)
                        dblTarifaTotal = dblTarifaTotal + FormatNumber(tb.ValorTarifas, 2)
                        dr("motivo") = tb.CodigoOcorrencia.trim
                        dr("descricao") = tb.DescricaoOcorrencia.trim.ToString().ToUpper()
                        ' These defaults mark the row as unmatched (TemAr N, IDAR 0); the matching
                        ' pass below replaces them when a receivable is found.
                        dr("TemAr") = "N"
                        dr("IDAR") = "0"
                        dr("CCLifor") = "0"
                        dr("Doc") = ""
                        dr("Origem2") = ""
                        dr("DVenc") = ""
                        dr("Forma") = ""
                        'Pesquisar por Cpf...
                        Dim tentativa As Integer = 1
                        Do While True
                            Try
                                filtro = "CPFCNPJ Like '%" & tb.sacado.CPFCNPJ.Trim & "%'"
                                dvReceber.RowFilter = filtro

                            Catch ex As Exception
                            End Try

                            If dvReceber.Count = 0 Then
                                tentativa += 1
                                If tentativa > 2 Then
                                    Exit Do
                                Else
                                    If tb.sacado.CPFCNPJ.Trim.ToString.length = 14 Then
                                        tb.sacado.CPFCNPJ = Extencao.ExtencaoSolar.Right(tb.sacado.CPFCNPJ.Trim.ToString, 11)
                                    End If
                                End If
                            Else
                                Exit Do
                            End If
                        Loop
                        ' pc is set again a few lines down from the number of receivables matching
                        ' the payer document.
                        Dim dbtItem As DataTable
                        dbtItem = dvReceber.ToTable
                        If dbtItem.Rows.Count = 0 Then
                            dr("pc") = ""
                        Else
                            dr("pc") = "0"
                        End If
                        dr("CCusto") = "1"
                        'Fim
                        dr("Baixar") = False
                        ' Re-applies the document filter with the possibly shortened value. An
                        ' empty document yields the pattern '%%', which matches every row with a
                        ' non-null CPFCNPJ, so pc then counts nearly the whole list.
                        Try
                            filtro = "CPFCNPJ Like '%" & tb.sacado.CPFCNPJ.Trim & "%'"
                            dvReceber.RowFilter = filtro
                        Catch ex As Exception
                        End Try

                        dbtItem = dvReceber.ToTable
                        If dbtItem.Rows.Count > 0 Then
                            dr("pc") = dbtItem.Rows.Count
                        Else
                            dr("pc") = 0
                        End If
                        dbtItem = Nothing
                        GC.Collect()
                        ' AcceptChanges after each Add leaves every row in the Unchanged state
                        ' instead of Added.
                        odsRet.Rows.Add(dr)
                        odsRet.AcceptChanges()
                    End With
                Next

                dvRetorno.DataSource = odsRet
                txtRecebido.Text = FormatNumber(vlrRec, 2)
                txtTaxas.Text = FormatNumber(dblTarifaTotal, 2)
                Dim valorAnt = ""
                'Relacionar transações feitas via layout e lançadas como inclusão de titulos
                For r As Integer = 0 To dvRetorno.RowCount - 1
                    dvRetorno.Rows(r).Cells("Baixar").Value = False
                    If CInt(dvRetorno.Rows(r).Cells("Banco").Value) > 0 Then
                        Dim strNN As String = dvRetorno.Rows(r).Cells("NossoNumero").Value.ToString()
                        valorAnt = strNN
                        Select Case CInt(dvRetorno.Rows(r).Cells("Banco").Value)
                            Case 748
                                ' Without a slash, the value needs at least 8 characters for
                                ' Substring(2, 6). Traced: '010144429' becomes '01' + '/' +
                                ' '014442' + '-' + '9' = '01/014442-9'. A value that already has a
                                ' slash is only trimmed.
                                Dim NatNumPrm As String = ExtencaoSolar.Left(strNN, 2) & "/"

                                If Not strNN.Contains("/") Then
                                    NatNumPrm += strNN.Substring(2, 6) & "-" & ExtencaoSolar.Right(strNN, 1) '01/014442-9
                                    strNN = NatNumPrm
                                    valorAnt = Mid(strNN.Trim, 3, 6)
                                Else
                                    NatNumPrm = strNN.Trim()
                                    strNN = NatNumPrm
                                    valorAnt = Mid(strNN.Trim, 4, 6)
                                End If
                            Case 104
                                Dim strNNArt As String = ExtencaoSolar.Left(strNN, 17) & "-" & ExtencaoSolar.Right(strNN, 1)
                            Case 1
                                Dim strNSSa As String = strNN
                                strNN = strNSSa
                            ' Keeps the first two characters and a '/', appends what
                            ' PegarParteDeUmaString returns for '/', then replaces the last
                            ' character of that result with the last character of the original
                            ' value.
                            Case 237
                                Dim strNSSaa As String = ExtencaoSolar.Left(strNN, 2) & "/"
                                strNSSaa += ExtencaoSolar.PegarParteDeUmaString(strNN, "/")
                                strNN = ExtencaoSolar.Left(strNSSaa, strNSSaa.Length - 1) & ExtencaoSolar.Right(strNN, 1)
                        End Select
                        ' More than 11 characters is treated as a CNPJ, zero-filled to 14 and
                        ' validated; 11 or fewer as a CPF, zero-filled to 11. Example: 12
                        ' characters gain two leading zeros. A value that fails validation becomes
                        ' empty, so the filter below matches on nossonumero alone through '%%'.
                        Dim cpfcnpjpagador As String = ExtencaoSolar.PegaNUmerodeumaString(dvRetorno.Rows(r).Cells("CPFCNPJPagador").Value.ToString.Trim)
                        If cpfcnpjpagador.Length > 11 Then
                            cpfcnpjpagador = ExtencaoSolar.ZeroFill(cpfcnpjpagador, 14) ' CNPJ
                            Dim cpfcnpjvalido = ExtencaoSolar.ValidaCNPJ(cpfcnpjpagador)
                            If cpfcnpjvalido = False Then
                                cpfcnpjpagador = ""
                            End If
                        Else
                            cpfcnpjpagador = ExtencaoSolar.ZeroFill(cpfcnpjpagador, 11)
                            Dim cpfcnpjvalido = ExtencaoSolar.validaCPF(cpfcnpjpagador)
                            If cpfcnpjvalido = False Then
                                cpfcnpjpagador = ""
                            End If
                        End If
                        Try
                            ' Both the payer document and the rebuilt nossonumero must appear
                            ' inside the receivable's CPFCNPJ and Origem2; dtAreceber is a
                            ' form-level table overwritten for every row.
                            filtro = "CPFCNPJ Like '%" & cpfcnpjpagador & "%' and Origem2 Like '%" & strNN & "%'"
                            dvReceber.RowFilter = filtro
                        Catch ex As Exception
                        End Try
                        dtAreceber = dvReceber.ToTable
                        ' The first match fills the grid row with the receivable's id, customer,
                        ' account, document, Origem2, form, due date and cost centre. CInt on any
                        ' non-numeric value throws and ends the pass through the outer Catch.
                        If dtAreceber.Rows.Count > 0 Then
                            dvRetorno.Rows(r).Cells("TemAr").Value = "S"
                            dvRetorno.Rows(r).Cells("IDAR").Value = CInt(dtAreceber.Rows(0)("ID").ToString)
                            dvRetorno.Rows(r).Cells("idCClifor").Value = CInt(dtAreceber.Rows(0)("CClifor").ToString)
                            dvRetorno.Rows(r).Cells("CConta").Value = CInt(dtAreceber.Rows(0)("CConta").ToString)
                            dvRetorno.Rows(r).Cells("pessoa").Value = dtAreceber.Rows(0)("NClifor").ToString
                            dvRetorno.Rows(r).Cells("Doc").Value = dtAreceber.Rows(0)("Doc").ToString
                            dvRetorno.Rows(r).Cells("NNUMERO").Value = dtAreceber.Rows(0)("Origem2").ToString
                            dvRetorno.Rows(r).Cells("Forma").Value = dtAreceber.Rows(0)("Forma").ToString
                            dvRetorno.Rows(r).Cells("DVencAR").Value = dtAreceber.Rows(0)("DVenc").ToString
                            dvRetorno.Rows(r).Cells("CCusto").Value = CInt(dtAreceber.Rows(0)("CCusto").ToString)
                            'Propor direito a baixa de SAS
                            If CInt(dvRetorno.Rows(r).Cells("Banco").Value) = 756 Then
                                If CInt(dvRetorno.Rows(r).Cells("Motivo").Value) = 6 Then
                                    dvRetorno.Rows(r).Cells("Baixar").Value = True 'Motivo ok
                                Else
                                    dvRetorno.Rows(r).Cells("Baixar").Value = False
                                End If
                            Else
                                dvRetorno.Rows(r).Cells("Baixar").Value = True 'Motivo ok
                            End If
                            'Outro banco
                        End If
                        ' Fallback for rows still unmatched. It looks for a name containing the
                        ' first 10 characters of Pessoa, the same due date, the exact value, and
                        ' Origem1 containing the digits of SeuNumero.
                        If dvRetorno.Rows(r).Cells("TemAr").Value = "N" Then
                            Dim seu As String = ""
                            Dim venc As String = ""
                            Dim pessoa As String = ""
                            Dim valor2 As Double = 0
                            'Fazer a pesquisa pelo número do documento
                            'Procurar os títulos com vencimento aproximado
                            seu = ExtencaoSolar.PegaNUmerodeumaString(dvRetorno.Rows(r).Cells("SeuNumero").Value.ToString.Trim)
                            venc = FormatDateTime(dvRetorno.Rows(r).Cells("Vencimento").Value.ToString.Trim(), DateFormat.ShortDate)
                            pessoa = ExtencaoSolar.Left(dvRetorno.Rows(r).Cells("Pessoa").Value.ToString.Trim, 10)

                            valor2 = CDbl(dvRetorno.Rows(r).Cells("Valor").Value.ToString)
                            ' DataView filter expressions take date literals between # in
                            ' month/day/year order, so the short date is parsed back and rewritten
                            ' as MM/dd/yyyy. Example: day 5 of month 3 becomes #03/05/…#.
                            Dim vencUSA = ""
                            Dim dataTemp As Date = FormatDateTime(venc, DateFormat.ShortDate)
                            Dim caminhoData As String = dataTemp.ToString("MM/dd/yyyy")
                            vencUSA = "#" & caminhoData & "#"
                            ' Pesquisando
                            Dim dtAreceber2 As DataTable

                            Try
                                ' DataView expressions read numeric literals with a period as
                                ' decimal separator, and the value enters the expression through
                                ' ReverteDecimel.
                                filtro = "NCLifor Like '%" & pessoa.Trim & "%' and  DVenc = " & vencUSA & " and Valor =" & ReverteDecimel(valor2.ToString) & " and Origem1 Like '%" & seu & "%'"
                                dvReceber.RowFilter = filtro
                            Catch ex As Exception
                            End Try

                            dtAreceber2 = dvReceber.ToTable
                            If dtAreceber2.Rows.Count > 0 Then
                                dvRetorno.Rows(r).Cells("TemAR").Value = "S"
                                ' On a match, the grid's nossonumero is replaced by the digits
                                ' taken from the receivable's Origem2, and the same fields and
                                ' settlement rule as the first search are applied.
                                dvRetorno.Rows(r).Cells("nossonumero").Value = PegaNUmerodeumaString(dtAreceber2.Rows(0)("Origem2").ToString)
                                dvRetorno.Rows(r).Cells("pessoa").Value = dtAreceber2.Rows(0)("NClifor").ToString
                                dvRetorno.Rows(r).Cells("IDAR").Value = CInt(dtAreceber2.Rows(0)("ID").ToString)
                                dvRetorno.Rows(r).Cells("idCClifor").Value = CInt(dtAreceber2.Rows(0)("CClifor").ToString)
                                dvRetorno.Rows(r).Cells("CConta").Value = CInt(dtAreceber2.Rows(0)("CConta").ToString)
                                dvRetorno.Rows(r).Cells("Doc").Value = dtAreceber2.Rows(0)("Doc").ToString
                                dvRetorno.Rows(r).Cells("NNUMERO").Value = dtAreceber2.Rows(0)("Origem2").ToString
                                dvRetorno.Rows(r).Cells("Forma").Value = dtAreceber2.Rows(0)("Forma").ToString
                                dvRetorno.Rows(r).Cells("DVencAR").Value = dtAreceber2.Rows(0)("DVenc").ToString
                                dvRetorno.Rows(r).Cells("CCusto").Value = CInt(dtAreceber2.Rows(0)("CCusto").ToString)
                                'Propor direito a baixa de SAS
                                If CInt(dvRetorno.Rows(r).Cells("Banco").Value) = 756 Then
                                    If CInt(dvRetorno.Rows(r).Cells("Motivo").Value) = 6 Then
                                        dvRetorno.Rows(r).Cells("Baixar").Value = True 'Motivo ok
                                    Else
                                        dvRetorno.Rows(r).Cells("Baixar").Value = False
                                    End If
                                Else
                                    dvRetorno.Rows(r).Cells("Baixar").Value = True 'Motivo ok
                                End If
                                'Outro banco
                            Else
                                ' With neither search matching, the row stays unmatched and is not
                                ' proposed for settlement.
                                dvRetorno.Rows(r).Cells("Baixar").Value = False

                            End If
                        End If
                        _ObterRelacaoContasAReceber = Nothing
                        GC.Collect()
                    Else
                        Exit For

                    End If

                Next
                ' Totals pass, stopping at the first row with an empty nossonumero. Fees of every
                ' row add to dblTarifa; dblTotal adds only rows proposed for settlement, and for
                ' codes other than 756 only when the fee is above zero. Example: a 756 row of 100
                ' with fee 0 plus another row of 50 with fee 2 gives dblTotal 150 and dblTarifa 2.
                For r As Integer = 0 To dvRetorno.RowCount - 1
                    If dvRetorno.Rows(r).Cells("nossonumero").Value.ToString <> "" Then
                        ' Rows without a receivable are unmarked; then, for codes other than 756,
                        ' a fee read as zero also unmarks the row.
                        If dvRetorno.Rows(r).Cells("TemAR").Value.ToString.ToString.Trim = "N" Then
                            dvRetorno.Rows(r).Cells("Baixar").Value = False
                        End If
                        If ExtencaoSolar.isNumero(dvRetorno.Rows(r).Cells("Tarifa").Value.ToString.Trim) = 0 Then
                            If CInt(dvRetorno.Rows(r).Cells("Banco").Value) <> 756 Then
                                dvRetorno.Rows(r).Cells("Baixar").Value = False
                            End If
                        End If
                        dblTarifa += FormatNumber(ExtencaoSolar.isNumero(dvRetorno.Rows(r).Cells("Tarifa").Value.ToString), 2)
                        If CInt(dvRetorno.Rows(r).Cells("Banco").Value) = 756 Then
                            If dvRetorno.Rows(r).Cells("Baixar").Value Then
                                dblTotal += FormatNumber(ExtencaoSolar.isNumero(dvRetorno.Rows(r).Cells("Valor").Value.ToString), 2)
                            End If
                        Else
                            If dvRetorno.Rows(r).Cells("Baixar").Value Then
                                If ExtencaoSolar.isNumero(dvRetorno.Rows(r).Cells("Tarifa").Value.ToString.Trim) > 0 Then
                                    dblTotal += FormatNumber(ExtencaoSolar.isNumero(dvRetorno.Rows(r).Cells("Valor").Value.ToString), 2)
                                End If
                            End If
                        End If
                    Else
                        Exit For
                    End If
                Next 'Fim Padrão
                'FazerTérmino e Testes
                If chkValorLiquido.Checked = True Then
                    If dblTotal > 0 Then
                        txtBaixaLiquido.Text = FormatNumber(dblTotal - dblTarifa, 2)
                    End If
                Else
                    txtBaixaLiquido.Text = FormatNumber(dblTotal, 2)
                End If
                ' A digit count of -1 makes FormatNumber use the regional default number of
                ' decimal places.
                txtBaixaSelecionado.Text = FormatNumber(dblTotal, -1)
            End If
            ' Reached only when no exception occurred; early exits above leave the result False.
            LereRetonoBoletoNet2 = True
        Catch ex As Exception
            Wait.BLL.Wait.Close()
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
            _ObterRelacaoContasAReceber = Nothing
            GC.Collect()
            VerificaDadosDataGrid2()
            jefizisso = True
            btnLiquidar.Enabled = True
        End Try

    End Function

End Class
