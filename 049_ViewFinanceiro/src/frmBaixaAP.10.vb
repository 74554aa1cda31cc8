' Records the settlement of the payable documents listed in the dvDocumentos grid, then optionally
' prints payment receipts and opens a change form for any remaining difference. Every grid loop
' treats the first row whose ID evaluates to 0 as the end of the data. btnGravar_Click shares the
' fields eParcial and soChequeas with the grid scan, and reads the retorno flag right after
' BaixarContas runs. The discount buttons and the juros box write per-row values into the grid and
' then call RecalculaGrid so the totals match. The remaining handlers fill the agrupador number,
' swap accounts, show a credit tooltip and open the calculator.
Imports Cadastro.BLL
Imports Compras.BLL
Imports Financeiro.BLL.CTe
Imports Financeiro.BLL.CTeExtencoes
Imports Key.BLL.GeralBO
Imports Key.Entidades
Imports Key.Entidades.Fiscal
Imports Solar.Core
Imports System.Drawing
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports System.Xml.Serialization
Imports Key.BLL
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Financeiro.BLL

Partial Public Class frmBaixaAP
    Inherits Form

#Region "Botao Gravar"
    ''' <summary>
    ''' Runs a fixed sequence: scan the grid, settle the agrupador number, optionally confirm, call
    ''' BaixarContas, print receipts, and open the change form. Each early Exit Sub returns before
    ''' BaixarContas, so nothing is settled and the button stays enabled.
    ''' </summary>
    Private Sub btnGravar_Click(sender As Object, e As EventArgs) Handles btnGravar.Click
        ' eParcial starts True and any row not marked PARCIAL clears it, so it stays True only
        ' when every filled row is partial.
        eParcial = True
        Dim listaFormas As New List(Of String)
        Dim recibosEncontrados As List(Of Recibo)

        ' The scan stops at the first row with ID 0, so rows below a blank one are ignored here
        ' and in every later loop.
        For i As Integer = 0 To dvDocumentos.RowCount - 1
            If Val(dvDocumentos.Rows(i).Cells("ID").Value) = 0 Then Exit For
            ' soChequeas is only ever cleared in this loop, so the cheque path below runs only if
            ' it was already True on entry and every filled row is paid by CHEQUE.
            If dvDocumentos.Rows(i).Cells("Como").Value.ToString.Trim.ToUpper <> "CHEQUE" Then soChequeas = False
            If dvDocumentos.Rows(i).Cells("DeForma").Value.ToString.Trim.ToUpper <> "PARCIAL" Then eParcial = False
            listaFormas.Add(dvDocumentos.Rows(i).Cells("Como").Value.ToString.Trim.ToUpper)
        Next

        ' When all rows are cheques, an agrupador number is mandatory; the user is sent back to
        ' the box instead of continuing.
        If soChequeas Then
            If txtAgrup.Text.Trim = "" Then
                frmModalGlobal = New MetroMessageBox("Vamos evitar RETRABALHO", "Informe antes o número DO CHEQUE AGRUPADOR da baixa para prosseguir.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                txtAgrup.Focus()
                txtAgrup.SelectAll()
                Exit Sub
            End If
            ' Forces the CH prefix, for example a typed 123 becomes CH123.
            If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtAgrup.Text.Trim, 2) <> "CH" Then
                Dim numeroDigitado As String = txtAgrup.Text.Trim
                txtAgrup.Text = "CH" + numeroDigitado
            End If
            Dim numeroCheque As String = txtAgrup.Text.Trim
            Dim jaGerado As Boolean
            ' Repeats while the number already exists in CX_BANCO with type D, adding a leading
            ' zero each pass: CH123 becomes CH0123, then CH00123, until an unused number is found.
            Do
                jaGerado = False
                jaGerado = ChecarSejaFoiGeradoFinanceiroBo("CX_BANCO", txtAgrup.Text, 0, 0, Date.MinValue, "", "D")
                If Not jaGerado Then Exit Do
                numeroCheque = "0" + numeroCheque.Replace("CH", "")
                txtAgrup.Text = "CH" + numeroCheque
            Loop
        Else
            ' For mixed or non-cheque forms, a blank agrupador is filled with a generated number
            ' taken from the CX_RECEBIDAS sequence.
            If txtAgrup.Text.Trim = "" Then
                Dim NumeroRandonico As String = ""
                NumeroRandonico = _VerificarSeoNumeroOrigemEstaUsado.ObterNumeroRandonico("CX_RECEBIDAS")
                txtAgrup.Text = NumeroRandonico
                _VerificarSeoNumeroOrigemEstaUsado = Nothing
                GC.Collect()
            End If
        End If

        ' Configuration key 521 with Dados equal to 1 turns on the extra confirmation; the
        ' RowFilter stays applied to dv after this method.
        filtro = "CHAVE = 521"
        dv.RowFilter = filtro
        If dv.Count > 0 AndAlso Val(dv(0).Row("Dados").ToString) = 1 Then
            Dim formas As String = ""
            For Each forma As String In listaFormas
                formas = formas + forma.ToString + vbCrLf
            Next
            ' The message lists each row's payment form on its own line, so duplicates appear once
            ' per row.
            frmModalGlobal = New MetroMessageBox("Se tem algo errado não prossiga.", "Confirma baixa dessas contas em " + vbCrLf + formas + " ?, " + usuario.NUsuario.Trim + ", caso tenha errado na forma escolhida ainda da para desistir e fazer corretamente." + vbCrLf + "A escolha é sua.", 5, 1, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            ' Only an explicit No aborts; any other result proceeds to the settlement.
            Select Case frmModalGlobal.DialogResult
                Case DialogResult.No
                    frmModalGlobal = New MetroMessageBox("Interrompido.", "Nada foi executado.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    Exit Sub
            End Select
        End If

        ' Receipts are built only when BaixarContas leaves retorno True and the receipt box is
        ' checked.
        BaixarContas()
        recibosEncontrados = New List(Of Recibo)

        If retorno AndAlso chkRecibo.Checked Then
            Dim listaRecibos As New List(Of Recibo)
            Dim todos As Boolean = True
            frmModalGlobal = New MetroMessageBox("Você pode Escolher ?", "Quer imprimir apenas UM RECIBO com a soma total dos Títulos Baixados ou imprimir UM PARA CADA recebimento ?", 5, 0, "TODOS", "UM POR VEZ", False, False, "")
            frmModalGlobal.ShowDialog()
            Select Case frmModalGlobal.DialogResult
                Case DialogResult.No
                    todos = False
            End Select

            ' These accumulators are declared once outside the row loop, so in the branch below
            ' they keep summing across every supplier found.
            Dim totalPago As Double = 0
            Dim valorSaldo As Double = 0
            Dim descontos As Double = 0
            Dim juros As Double = 0
            Dim referente As String = ""

            ' Builds a single receipt object. Its destination fields are rewritten for each new
            ' CPF/CNPJ, so the printed receipt carries the last new supplier's data, while Valor
            ' and Total sum the rows of all suppliers.
            If Not todos Then
                Dim oRecibo As New RPT.Financeiro.Recibo.Recibo
                For linha As Integer = 0 To dvDocumentos.RowCount - 1
                    Dim cpfCnpj As String
                    If Val(dvDocumentos.Rows(linha).Cells("ID").Value) = 0 Then Exit For
                    Dim cClifor As String = dvDocumentos.Rows(linha).Cells("CClifor").Value.ToString
                    ' DadosPessoa fills dtPessoa for the row's supplier, and only its first row is
                    ' read. The CPF is used when present; otherwise the CGC is used.
                    DadosPessoa(CInt(cClifor))
                    If dtPessoa.Rows(0)("CPF").ToString <> "" Then
                        cpfCnpj = dtPessoa.Rows(0)("CPF").ToString
                    Else
                        cpfCnpj = dtPessoa.Rows(0)("CGC").ToString
                    End If
                    ' Suppliers whose CPF/CNPJ is already in listaRecibos are skipped, so each
                    ' supplier's rows are totalled only once.
                    recibosEncontrados = listaRecibos.FindAll(Function(rec) rec.DestCNPJ = cpfCnpj)
                    If recibosEncontrados.Count = 0 Then
                        referente = "Referente pagamento da(s) parcela(s) : "
                        ' Sums every grid row of the same supplier. For pagar 100, Juro 5 and Desc
                        ' 2, a full payment adds 103 to totalPago and 5 to juros; a partial
                        ' payment adds 98 and leaves juros unchanged.
                        For j As Integer = 0 To dvDocumentos.RowCount - 1
                            If Val(dvDocumentos.Rows(j).Cells("ID").Value) = 0 Then Exit For
                            If CDbl(cClifor) = Val(dvDocumentos.Rows(j).Cells("CClifor").Value) Then
                                descontos += CDbl(dvDocumentos.Rows(j).Cells("Desc").Value)
                                If Not eParcial Then
                                    totalPago += CDbl(dvDocumentos.Rows(j).Cells("pagar").Value) + isNumero(dvDocumentos.Rows(j).Cells("Juro").Value.ToString) - CDbl(dvDocumentos.Rows(j).Cells("Desc").Value)
                                    juros += CDbl(dvDocumentos.Rows(j).Cells("Juro").Value)
                                Else
                                    totalPago += CDbl(dvDocumentos.Rows(j).Cells("pagar").Value) - CDbl(dvDocumentos.Rows(j).Cells("Desc").Value)
                                End If
                                valorSaldo += CDbl(dvDocumentos.Rows(j).Cells("Saldo").Value)
                                referente = referente + dvDocumentos.Rows(j).Cells("Doc").Value.ToString + " - parcela : " + dvDocumentos.Rows(j).Cells("DVenc").Value.ToString + "; "
                            End If
                        Next
                        ' Removes the trailing separator, so "NF1 - parcela : 10/01; " loses its
                        ' last two characters.
                        Dim tamanho As Integer = referente.ToString.Length - 2
                        If Strings.Right(referente, 2) = "; " Then referente = Strings.Left(referente, tamanho)

                        Dim novoRecibo As New Recibo
                        novoRecibo.DestCNPJ = cpfCnpj
                        recibosEncontrados.Add(novoRecibo)
                        listaRecibos.Add(novoRecibo)

                        ' Registers a receipt once per distinct supplier, always with the screen
                        ' total txtTT rounded to 2 decimals rather than the supplier's own sum.
                        AsicionaRecibo(dvDocumentos.Rows(linha).Cells("DEmis").Value.ToString, CInt(dtPessoa.Rows(0)("CClifor").ToString), CDbl(FormatNumber(txtTT.Text.Trim, 2)), "", "", "", referente)

                        oRecibo.ag1 = ""
                        oRecibo.b1 = ""
                        oRecibo.ch1 = ""
                        oRecibo.Cliente = dvDocumentos.Rows(linha).Cells("CClifor").Value.ToString + "-" + dvDocumentos.Rows(linha).Cells("NClifor").Value.ToString
                        oRecibo.Descontos = descontos
                        oRecibo.Despesas = 0
                        oRecibo.Juros = juros
                        oRecibo.EmitFant = DadosEmpresaLogada.Fant.Trim
                        oRecibo.EmitFone = DadosEmpresaLogada.Fone.Trim.ToString
                        oRecibo.EmitEnde = DadosEmpresaLogada.End.Trim.ToString
                        oRecibo.EmitCID = DadosEmpresaLogada.Cid.Trim.ToString
                        oRecibo.EmitUF = DadosEmpresaLogada.UF.Trim.ToString
                        oRecibo.EmitCNPJ = DadosEmpresaLogada.CGC.Trim.ToString
                        oRecibo.DestEnde = dtPessoa.Rows(0)("End").ToString
                        oRecibo.DestEnd = dtPessoa.Rows(0)("End").ToString
                        oRecibo.DestUF = dtPessoa.Rows(0)("UF").ToString
                        oRecibo.DestCid = dtPessoa.Rows(0)("Cid").ToString
                        oRecibo.DestFone = dtPessoa.Rows(0)("Fone1").ToString
                        If oRecibo.EmitCNPJ.Trim = "" Then oRecibo.EmitCNPJ = DadosEmpresaLogada.Fone.Trim.ToString
                        oRecibo.oDocumento = txtDoc.Trim
                        ' Uses dtMov when it parses as a date, otherwise today; the ShortDate
                        ' round-trip drops the time part.
                        If IsDate(dtMov) Then
                            oRecibo.Emissao = CDate(FormatDateTime(dtMov, DateFormat.ShortDate))
                        Else
                            oRecibo.Emissao = CDate(FormatDateTime(Now, DateFormat.ShortDate))
                        End If
                        oRecibo.DestCNPJ = cpfCnpj
                        oRecibo.Cliente = dvDocumentos.Rows(linha).Cells("CClifor").Value.ToString + "-" + dvDocumentos.Rows(linha).Cells("NClifor").Value.ToString
                    End If
                    GC.Collect()
                Next

                ' Valor is the summed Saldo rounded to 2 places. Total is the summed amount paid,
                ' and P marks the receipt as a payment made.
                oRecibo.Valor = CDbl(FormatNumber(valorSaldo, 2))
                oRecibo.Total = totalPago
                oRecibo.Referente = referente
                oRecibo.DestPagamosOURecebemos = "P"

                ' duasVias becomes True only when the dialog returns Yes; the same question is
                ' asked once in each branch.
                Dim duasVias As Boolean = False
                frmModalGlobal = New MetroMessageBox("A Escolha é sua !!!", "Deseja Imprimir DUAS VIAS em uma FOLHA ?" + vbCrLf + "Lembrando que este recurso só será ativado na impressão LAZER", 5, 0, "1 - NORMAL", "2- DUAS", False, False, "")
                frmModalGlobal.ShowDialog()
                Select Case frmModalGlobal.DialogResult
                    Case DialogResult.Yes
                        duasVias = True
                End Select

                ' The receipt form receives the connection, paths, user, permissions and
                ' configuration, and runs with mostrarInterface False. dt_uninfeEmpresaSelecionada
                ' is set on the class itself rather than on this instance.
                Dim frmRecibo As New RPT.Financeiro.Recibo.frmEscolhaRecibo
                frmRecibo.oRecibo = oRecibo
                frmRecibo.duas = duasVias
                frmRecibo.executavelUninfe = executavelUninfe
                ' The application path is the folder of the running assembly, upper-cased before
                ' the folder is taken.
                frmRecibo._pathApp = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location.Trim.ToUpper)
                frmRecibo.LinhaConexao = LinhaConexao
                frmRecibo.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
                frmRecibo.usuario = usuario
                frmRecibo.DadosEmpresaLogada = DadosEmpresaLogada
                frmRecibo.permissaoUsuario = permissaoUsuario
                frmRecibo.dtConfigGeral = dtConfigGeral
                frmRecibo.mostrarInterface = False
                RPT.Financeiro.Recibo.frmEscolhaRecibo.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                frmRecibo.ShowDialog()
            Else
                ' In this branch, one receipt is built and shown for each grid row, even when
                ' several rows belong to the same supplier.
                Dim duasVias As Boolean = False
                frmModalGlobal = New MetroMessageBox("A Escolha é sua !!!", "Deseja Imprimir DUAS VIAS em uma FOLHA ?" + vbCrLf + "Lembrando que este recurso só será ativado na impressão LAZER", 5, 0, "1 - NORMAL", "2- DUAS", False, False, "")
                frmModalGlobal.ShowDialog()
                Select Case frmModalGlobal.DialogResult
                    Case DialogResult.Yes
                        duasVias = True
                End Select

                For linha As Integer = 0 To dvDocumentos.RowCount - 1
                    If Val(dvDocumentos.Rows(linha).Cells("ID").Value) = 0 Then Exit For
                    Dim cClifor As String = dvDocumentos.Rows(linha).Cells("CClifor").Value.ToString
                    DadosPessoa(CInt(cClifor))
                    Dim cpfCnpj As String
                    If dtPessoa.Rows(0)("CPF").ToString <> "" Then
                        cpfCnpj = dtPessoa.Rows(0)("CPF").ToString
                    Else
                        cpfCnpj = dtPessoa.Rows(0)("CGC").ToString
                    End If

                    Dim reciboLinha As New RPT.Financeiro.Recibo.Recibo
                    reciboLinha.ag1 = ""
                    reciboLinha.b1 = ""
                    reciboLinha.ch1 = ""
                    reciboLinha.Cliente = dvDocumentos.Rows(linha).Cells("CClifor").Value.ToString + "-" + dvDocumentos.Rows(linha).Cells("NClifor").Value.ToString
                    ' Desc and Juro go through isNumero here, so non-numeric cell text is
                    ' converted instead of being passed straight to CDbl.
                    reciboLinha.Descontos = CDbl(isNumero(dvDocumentos.Rows(linha).Cells("Desc").Value.ToString))
                    reciboLinha.Despesas = 0
                    reciboLinha.Juros = isNumero(dvDocumentos.Rows(linha).Cells("Juro").Value.ToString)
                    reciboLinha.EmitFant = DadosEmpresaLogada.Fant.Trim
                    reciboLinha.EmitFone = DadosEmpresaLogada.Fone.Trim.ToString
                    reciboLinha.EmitEnde = DadosEmpresaLogada.End.Trim.ToString
                    reciboLinha.EmitCID = DadosEmpresaLogada.Cid.Trim.ToString
                    reciboLinha.EmitUF = DadosEmpresaLogada.UF.Trim.ToString
                    reciboLinha.EmitCNPJ = DadosEmpresaLogada.CGC.Trim.ToString
                    reciboLinha.DestEnde = dtPessoa.Rows(0)("End").ToString
                    reciboLinha.DestEnd = dtPessoa.Rows(0)("End").ToString
                    reciboLinha.DestUF = dtPessoa.Rows(0)("UF").ToString
                    reciboLinha.DestCid = dtPessoa.Rows(0)("Cid").ToString
                    reciboLinha.DestFone = dtPessoa.Rows(0)("Fone1").ToString
                    If reciboLinha.EmitCNPJ.Trim = "" Then reciboLinha.EmitCNPJ = DadosEmpresaLogada.Fone.Trim.ToString
                    reciboLinha.oDocumento = txtDoc.Trim
                    If IsDate(dtMov) Then
                        reciboLinha.Emissao = CDate(FormatDateTime(dtMov, DateFormat.ShortDate))
                    Else
                        reciboLinha.Emissao = CDate(FormatDateTime(Now, DateFormat.ShortDate))
                    End If
                    reciboLinha.DestCNPJ = cpfCnpj
                    reciboLinha.Cliente = dvDocumentos.Rows(linha).Cells("CClifor").Value.ToString + "-" + dvDocumentos.Rows(linha).Cells("NClifor").Value.ToString
                    ' Valor is the row's Saldo. Total uses the same rule as the summed branch, for
                    ' example pagar 100, Juro 5 and Desc 2 give 103 for a full payment and 98 for
                    ' a partial one.
                    reciboLinha.Valor = CDbl(dvDocumentos.Rows(linha).Cells("Saldo").Value)
                    If Not eParcial Then
                        reciboLinha.Total = CDbl(dvDocumentos.Rows(linha).Cells("pagar").Value) + isNumero(dvDocumentos.Rows(linha).Cells("Juro").Value.ToString) - CDbl(isNumero(dvDocumentos.Rows(linha).Cells("Desc").Value.ToString))
                    Else
                        reciboLinha.Total = CDbl(dvDocumentos.Rows(linha).Cells("pagar").Value) - CDbl(isNumero(dvDocumentos.Rows(linha).Cells("Desc").Value.ToString))
                    End If
                    reciboLinha.Referente = dvDocumentos.Rows(linha).Cells("Doc").Value.ToString + " - parcela : " + dvDocumentos.Rows(linha).Cells("DVenc").Value.ToString
                    reciboLinha.DestFone = dtPessoa.Rows(0)("Fone1").ToString
                    reciboLinha.DestPagamosOURecebemos = "P"

                    ' Each row is registered with its own computed Total rather than the screen
                    ' total.
                    AsicionaRecibo(dvDocumentos.Rows(linha).Cells("DEmis").Value.ToString, CInt(dtPessoa.Rows(0)("CClifor").ToString), reciboLinha.Total, "", "", "", referente)

                    Dim frmRecibo As New RPT.Financeiro.Recibo.frmEscolhaRecibo
                    frmRecibo.oRecibo = reciboLinha
                    frmRecibo.duas = duasVias
                    frmRecibo.executavelUninfe = executavelUninfe
                    frmRecibo._pathApp = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location.Trim.ToUpper)
                    frmRecibo.LinhaConexao = LinhaConexao
                    frmRecibo.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
                    frmRecibo.usuario = usuario
                    frmRecibo.DadosEmpresaLogada = DadosEmpresaLogada
                    frmRecibo.permissaoUsuario = permissaoUsuario
                    frmRecibo.dtConfigGeral = dtConfigGeral
                    RPT.Financeiro.Recibo.frmEscolhaRecibo.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                    frmRecibo.mostrarInterface = False
                    ' Each receipt form is modal, so receipts are handled one after another in
                    ' grid order.
                    frmRecibo.ShowDialog()
                    GC.Collect()
                Next
            End If
        End If

        ' A positive difference in txtDF opens the change form, which receives the agrupador
        ' number, default supplier data and the CX_VENDA account.
        If isNumero(txtDF.Text.Trim) > 0 Then
            ' The wait message covers only the creation and setup of the form and is closed before
            ' the form is shown.
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            Dim frmTroco As New frmTrocoAp
            frmTrocoAp.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
            frmTroco.dtConfigGeral = dtConfigGeral
            frmTroco._pathApp = _pathApp
            frmTroco.executavelUninfe = executavelUninfe
            frmTroco.permissaoUsuario = permissaoUsuario
            frmTroco.usuario = usuario
            frmTroco.DadosEmpresaLogada = DadosEmpresaLogada
            frmTroco.LinhaConexao = LinhaConexao
            frmTroco.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
            Wait.BLL.Wait.Close()
            frmTroco.txtAgrup = txtAgrup.Text.Trim
            frmTroco.idCliforPadrao = idCliforPadrao
            frmTroco.nomePessoaPadrao = nomePessoaPadrao
            frmTroco.oClifor = oCLifor
            frmTroco.contaPadraoCX_VENDA = contaPadraoCX_VENDA
            frmTroco.txtDif.Text = txtDF.Text.Trim
            frmTroco.ShowInTaskbar = True
            frmTroco.ShowDialog()
        End If
        ' Disabled after any run that reaches this point, including when no receipt was printed,
        ' so the same batch cannot be recorded twice from this screen.
        btnGravar.Enabled = False
    End Sub
#End Region

#Region "Botões Desconto"

    ''' <summary>
    ''' Applies the discount in txtDE either to the current row only or spread over all rows in
    ''' proportion to their Pagar value. For example, a discount of 10 on a total of 200 gives 5
    ''' percent, so a row with Pagar 80 receives Desc 4.00.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' se estiver no Modo Individual no flag rápido de edicao de Desconto
        If optInd.Checked Then
            ' se nao tiver selecionado  Registro de NewRow manda Exit
            If dvDocumentos.CurrentRow.Index < 0 OrElse dvDocumentos.Rows(dvDocumentos.CurrentRow.Index).IsNewRow Then Exit Sub
            'Joga o Modo Individual para o campo Desc.
            dvDocumentos.Rows(dvDocumentos.CurrentRow.Index).Cells("Desc").Value = FormatNumber(isNumero(txtDE.Text.Trim), 2)
        Else
            'Joga o cálculo rateado para o grid [%]
            'Ele faz por exemplo chega o total desejado , com a porcentagem que foi aplicado desconto fixo 
            'no grid , caso ele aplique a PORCENTAGEM [%] de desconto o grid refaz os calculos de forma rateada.
            Dim DESCONTODESEJADO As Double = FormatNumber(isNumero(txtDE.Text.Trim), 2)
            Dim TOTALDESEJADO As Double = FormatNumber(isNumero(txtTT.Text.Trim), 2)
            Dim PercentualRateio As Double = DESCONTODESEJADO / TOTALDESEJADO * 100
            For i As Integer = 0 To dvDocumentos.RowCount - 1
                If Val(dvDocumentos.Rows(i).Cells("ID").Value) = 0 Then Exit For
                Dim Porcentagem As Double = FormatNumber(dvDocumentos.Rows(i).Cells("Pagar").Value.ToString, 2)
                Porcentagem = (Porcentagem * PercentualRateio) / 100
                dvDocumentos.Rows(i).Cells("Desc").Value = FormatNumber(Porcentagem, 2)
            Next
        End If
        'Recalcular o grid baseado no valor calculado acima em tela.
        RecalculaGrid()
    End Sub
    ''' <summary>
    ''' Resets every filled row's discount to 0.00 and recalculates, undoing both the individual and
    ''' the spread discounts.
    ''' </summary>
    Private Sub SolarUIButtonRodape3_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape3.Click
        For i As Integer = 0 To dvDocumentos.RowCount - 1
            If Val(dvDocumentos.Rows(i).Cells("ID").Value) = 0 Then Exit For
            dvDocumentos.Rows(i).Cells("Desc").Value = FormatNumber(0, 2)
        Next
        'Recalcular o grid baseado no valor calculado acima em tela.
        RecalculaGrid()
    End Sub

#End Region

#Region "Outros Botões Topo"
    ''' <summary>
    ''' Fills the agrupador box with a number generated from the CX_PAGAS sequence; any error is
    ''' shown in a message and the box keeps its previous text.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim objVerificaSeJaFoiGeradoNumeroAgrupador As New VerificarSeoNumeroOrigemEstaUsadoBo()
        Try
            Dim NumeroRandonico As String = ""
            NumeroRandonico = objVerificaSeJaFoiGeradoNumeroAgrupador.ObterNumeroRandonico("CX_PAGAS")
            txtAgrup.Text = NumeroRandonico
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            objVerificaSeJaFoiGeradoNumeroAgrupador = Nothing
        End Try
    End Sub

#End Region

#Region "Picture Box"
#Region "Timer2 - Tick"
    ''' <summary>
    ''' Disables itself first so it acts once per start, then recalculates the grid before clearing
    ''' the settlement fields.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs)
        Timer2.Enabled = False
        RecalculaGrid()
        LimpaDadosBaixa()
    End Sub
#End Region

#Region "PictureBox CALCULADORA"
    ''' <summary>
    ''' Together with the hover handler, swaps the calculator icon between red and green as the
    ''' pointer leaves and enters.
    ''' </summary>
    Private Sub picCalc1_MouseLeave(sender As Object, e As EventArgs)
        picCalc1.Image = My.Resources.calculadora128Vermelho
    End Sub

    Private Sub picCalc1_MouseHover(sender As Object, e As EventArgs)
        picCalc1.Image = My.Resources.calculadora128Verde
    End Sub

    ''' <summary>
    ''' Opens the Windows calculator minimized but with focus.
    ''' </summary>
    Private Sub picCalc1_Click(sender As Object, e As EventArgs)
        Shell("calc.exe", AppWinStyle.MinimizedFocus)
    End Sub

#End Region

#End Region

    Private Sub txtJR_TextChanged(sender As Object, e As EventArgs) Handles txtJR.TextChanged
    End Sub

    ''' <summary>
    ''' Shows the credit tooltip only when the current row's SaldoCredor is above zero. Any
    ''' exception, such as having no current row, hides the icon instead.
    ''' </summary>
    Private Sub picSaldo_MouseHover(sender As Object, e As EventArgs) Handles picSaldo.MouseHover
        Try
            If isNumero(dvDocumentos.Rows(dvDocumentos.CurrentRow.Index).Cells("SaldoCredor").Value.ToString) > 0 Then


                Dim str As String

                str = "---------------------------------------------------" + vbCrLf
                str += "O Fornecedor : " + dvDocumentos.Rows(dvDocumentos.CurrentRow.Index).Cells("NClifor").Value.ToString + vbCrLf
                str += "Possui um saldo disponível que pode ser utilizado " + vbCrLf
                str += "nas baixas de suas contas no valor de : " + FormatNumber(isNumero(dvDocumentos.Rows(dvDocumentos.CurrentRow.Index).Cells("SaldoCredor").Value.ToString), 2) + vbCrLf
                str += "---------------------------------------------------"

                picSaldo.Visible = True
                ToolTip1.SetToolTip(picSaldo, str)

            End If
        Catch ex As Exception
            picSaldo.Visible = False
        End Try
    End Sub

#Region "Auxiliares Trocar"
    ''' <summary>
    ''' Moves each row's CContaTrocada into CConta and clears it, stopping at the first row whose ID
    ''' is zero or negative; Val turns an empty value into 0.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs)
        For _i As Integer = 0 To dvDocumentos.RowCount - 1
            If Val(dvDocumentos.Rows(_i).Cells("ID").Value) <= 0 Then Exit Sub
            dvDocumentos.Rows(_i).Cells("CConta").Value = Val(dvDocumentos.Rows(_i).Cells("CContaTrocada").Value)
            dvDocumentos.Rows(_i).Cells("CContaTrocada").Value = ""
        Next
    End Sub
#End Region

    ''' <summary>
    ''' After the juros box is left, the grid is recalculated, the box is tagged "m", highlighted
    ''' and its typing restriction removed.
    ''' </summary>
    Private Sub txtJR_Leave(sender As Object, e As EventArgs) Handles txtJR.Leave
        RecalculaGrid()
        txtJR.Tag = "m"
        txtJR.BackColor = Color.FromName("MenuHighlight")
        txtJR.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nada
    End Sub

    ''' <summary>
    ''' Enter moves focus on to txtJuros, and txtJR's Leave handler then recalculates the grid.
    ''' </summary>
    Private Sub txtJR_KeyDown(sender As Object, e As KeyEventArgs) Handles txtJR.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtJuros.Focus()
        End If
    End Sub

End Class
