' Form code for choosing the fiscal documents that a new note references, filling the dgRef
' reference grid, and loading the items of those documents into a product grid. RelacionaCompras
' lists the documents found in the date range into gridNF. AdicionarLinhaNoGrid1 adds one
' reference, taken either from the typed fields or from a gridNF row, and then calls
' RelacionaProdutos, which appends that document's items to dtProdutos and ends by calling
' Totalizador2 to recompute quantities and the total. listaNF (the duplicate guard), obsReferente
' and dtProdutos build up across calls. Inicia sets the default date range that both queries read.
Imports Vendas.BLL
Imports Key.Entidades
Imports Key.BLL
Imports ImportarNFe.BLL


Imports NFe.Classes
Imports NFe.Classes.Informacoes
Imports NFe.Classes.Informacoes.Emitente
Imports NFe.Classes.Informacoes.Identificacao
Imports NFe.Classes.Informacoes.Pagamento
Imports NFe.Classes.Informacoes.Detalhe
Imports NFe.Classes.Informacoes.Total


Imports NFe.Classes.Servicos.Retorno.RetEnvEvento
Imports NFe.Classes.Servicos.Retorno

Imports Microsoft
Partial Public Class frmNotaRererenciada
    Inherits System.Windows.Forms.Form


#Region "Documento Original Referenciada PARA o Livro Fiscal..."
    ''' <summary>
    ''' Loads the purchase documents for the dtInicio–dtFim range into gridNF, searching either by
    ''' document (optDoc) or by the optNCli mode, with txtParametro as the search value.
    ''' </summary>
    Public Sub RelacionaCompras()
        Try

            ' If neither option is checked, this variable keeps its enum default and that value is
            ' what gets sent to the query.
            Dim oQueBuscar_ As oQueBuscar
            If optDoc.Checked = True Then
                oQueBuscar_ = oQueBuscar.Doc
            ElseIf optNCli.Checked = True Then
                oQueBuscar_ = oQueBuscar.NCLifor
            End If

            ' The grid is unbound before the query so that a failed search leaves it empty instead
            ' of showing the previous result.
            dtFaturas = Nothing
            gridNF.DataSource = dtFaturas

            'TRAZER TODAS AS NOTAS FISCAIS DE ENTRADA...
            '==========================================
            _ObterRelacaoCompras = New Compras.BLL.ObterRelacaoComprasBo
            ' Cancelled documents are included by default. A document search (optDoc) excludes
            ' them and also sends the typed parameter as the access key.
            Dim xIncluirCanceladas As Boolean = True
            Dim xChaveNfe As String = ""

            If optDoc.Checked = True Then
                xIncluirCanceladas = False
                xChaveNfe = txtParametro.Text.Trim
            End If

            ' The empty optional argument keeps that parameter's default, and the 0 is passed
            ' through unchanged.
            dtFaturas = _ObterRelacaoCompras.ObterRelacaoCompras(dtInicio.Value, dtFim.Value, oQueBuscar_, txtParametro.Text.Trim, , xIncluirCanceladas, 0, xChaveNfe)
            ' A Nothing result is turned into the query-specific exception, so the user sees the
            ' "Erro na Consulta" message instead of the generic one.
            If dtFaturas Is Nothing Then
                'Alerta
                Throw New Compras.BLL.ObterRelacaoComprasExceptions
            End If

            ' The grid is formatted before the table is bound to it.
            PFormataGridView1()
            gridNF.DataSource = dtFaturas


        Catch ex As Compras.BLL.ObterRelacaoComprasExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Consulta", "Erro na tentativa de buscar informações da Compra Selecionada.", 2)
            frmModalGlobal.ShowDialog()

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs after success or after a caught error. It drops the business object and calls
            ' VerificaDadosDataGrid1 on whatever gridNF now holds, even if that is Nothing.
            _ObterRelacaoCompras = Nothing

            GC.Collect()
            VerificaDadosDataGrid1()
        End Try
    End Sub

    ''' <summary>
    ''' Fades the form in with three opacity steps. i takes the values 0, 0.5 and 1.0, and the next
    ''' value, 1.5, fails the 1.1 test and ends the loop. Each step repaints the form and waits 2
    ''' ms.
    ''' </summary>
    Sub fade_in()
        Dim i As Double = 0
        Do
            Me.Opacity = i
            Me.Refresh()
            Threading.Thread.Sleep(2)
            i += 0.5
        Loop While i <= 1.1
    End Sub
#End Region

    ''' <summary>
    ''' Loads the items of one document and adds them to the products grid. Items from each
    ''' referenced document accumulate in dtProdutos, and vTotProd shows their VTot sum until
    ''' Totalizador2 recomputes it.
    ''' </summary>
    Public Sub RelacionaProdutos(documento As String)
        Try
            ' With ChromeRadioButton2 checked, the number is looked up in a prefixed form: "NF"
            ' followed by the result of ZeroFill(documento, 7).
            If ChromeRadioButton2.Checked = True Then
                documento = "NF" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(documento, 7)
            End If

            dtRelacaoProdutos = Nothing

            'TRAZER TODAS AS NOTAS FISCAIS DE ENTRADA...
            '==========================================
            _ObterRelacaoProdutosDocumento = New Vendas.BLL.ObterRelacaoProdutosDocumentoBo
            ' The movement code is "E" when ChromeRadioButton1 is checked and "S" in every other
            ' case, including when no button is checked.
            Dim xMovimento As String = ""
            If ChromeRadioButton1.Checked = True Then
                xMovimento = "E"
            Else
                xMovimento = "S"
            End If

            ' The number and the date range are the only filters here. The skipped optional
            ' arguments keep their defaults, and xMovimento fills the last position.
            dtRelacaoProdutos = _ObterRelacaoProdutosDocumento.ObterRelacaoProdutosDocumentos(documento, dtInicio.Value, dtFim.Value, , , , , , , , , xMovimento)
            If dtRelacaoProdutos Is Nothing Then
                'Alerta
                Throw New Vendas.BLL.ObterRelacaoProdutosDocumentoExceptions
            End If

            PFormataGridViewProdutos()

            ' An empty grid means this is the first document, so dtProdutos is created here: Clone
            ' copies only the schema, and Merge then copies in the rows.
            If dgvProdutos.RowCount = 0 Then
                dgvProdutos.DataSource = dtRelacaoProdutos
                dtProdutos = dtRelacaoProdutos.Clone
                dtProdutos.Merge(dtRelacaoProdutos)
            Else
                ' On later documents the new rows are merged into the existing dtProdutos, so
                ' earlier items stay in the grid.
                dtProdutos.Merge(dtRelacaoProdutos)
                dgvProdutos.DataSource = dtProdutos
            End If

            ' The sum uses the accumulated table. The Else branch below only runs when dtProdutos
            ' has no rows.
            If dtProdutos.Rows.Count > 0 Then
                dgvProdutos.DataSource = dtProdutos
                ' Compute returns DBNull when no row has a VTot value, and its ToString is empty,
                ' which the check below uses to leave vTotProd untouched.
                Dim totalGridCompleto As String = dtProdutos.Compute("SUM(" & "VTot)", Nothing).ToString


                If totalGridCompleto.Trim <> "" Then
                    vTotProd.Text = FormatNumber(totalGridCompleto, 2)
                End If
            Else
                dgvProdutos.DataSource = dtRelacaoProdutos
                Dim totalGridCompleto As String = dtRelacaoProdutos.Compute("SUM(" & "VTot)", Nothing).ToString

                If totalGridCompleto.Trim <> "" Then
                    vTotProd.Text = FormatNumber(totalGridCompleto, 2)
                End If
            End If

        Catch ex As Vendas.BLL.ObterRelacaoProdutosDocumentoExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Consulta", "Erro na tentativa de buscar informações dos Produtos Do Documento Selecionado.", 2)
            frmModalGlobal.ShowDialog()

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoProdutosDocumento = Nothing

            ' Totalizador2 runs last, even after an error, so the grid's quantities and vTotProd
            ' are always recomputed from the rows now bound.
            GC.Collect()
            VerificaDadosDataGridProdutos()
            Totalizador2()
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes each product row's balance, the quantity to write off (Baixar), the net value
    ''' (VProd) and the total shown in vTotProd. Rows whose QCom is not above zero are skipped.
    ''' Values are read with isNumero and written back with FormatNumber, which uses the current
    ''' culture, matching the "0,00" literals.
    ''' </summary>
    Public Sub Totalizador2()
        Try
            Dim vTotal As Decimal = 0
            If dgvProdutos.RowCount > 0 Then
                For i As Integer = 0 To dgvProdutos.RowCount - 1
                    ' The row is processed only when the QCom that isNumero yields is above zero.
                    If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgvProdutos.Rows(i).Cells("QCom").Value.ToString) > 0 Then

                        Dim vQuantNF As Decimal = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgvProdutos.Rows(i).Cells("QCom").Value.ToString)
                        Dim vQuantRetirada As Decimal = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgvProdutos.Rows(i).Cells("Retirado").Value.ToString)

                        ' A withdrawn quantity (Retirado) larger than QCom, or below zero, is
                        ' reset to 0 both in the cell and in the variable used below.
                        If vQuantRetirada > vQuantNF Then
                            dgvProdutos.Rows(i).Cells("Retirado").Value = "0,00"
                            vQuantRetirada = 0
                        End If
                        If vQuantRetirada < 0 Then
                            dgvProdutos.Rows(i).Cells("Retirado").Value = "0,00"
                            vQuantRetirada = 0
                        End If

                        Dim vSaldo As Double = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgvProdutos.Rows(i).Cells("Saldo").Value.ToString)
                        Dim vSaldo_ As Decimal = 0
                        ' The balance is QCom minus Retirado. For example, QCom 10 with Retirado 4
                        ' gives a balance of 6.
                        vSaldo_ = vQuantNF - vQuantRetirada
                        vSaldo = vSaldo_

                        If vQuantRetirada > vQuantNF Then
                            vSaldo = vQuantNF
                        End If

                        If vQuantRetirada = vQuantNF Then
                            vSaldo = vQuantNF
                        End If


                        ' The Saldo cell is filled with QCom only when it reads as zero. A nonzero
                        ' Saldo already in the cell is kept.
                        If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgvProdutos.Rows(i).Cells("Saldo").Value.ToString) = 0 Then
                            dgvProdutos.Rows(i).Cells("Saldo").Value = vQuantNF
                        End If
                        ' An empty Baixar cell is seeded with the balance before it is parsed, so
                        ' the ToString call below never sees Nothing.
                        If dgvProdutos.Rows(i).Cells("Baixar").Value Is Nothing Then
                            dgvProdutos.Rows(i).Cells("Baixar").Value = FormatNumber(vSaldo, 2)
                        End If
                        '1. Ja baixei a dos itens e a mercadoria foi retirada novamente
                        If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgvProdutos.Rows(i).Cells("Baixar").Value.ToString) = 0 Then
                            ' A zero write-off falls back to the whole balance. Any other value is
                            ' only reformatted to two decimals.
                            dgvProdutos.Rows(i).Cells("Baixar").Value = FormatNumber(vSaldo, 2)
                        Else
                            dgvProdutos.Rows(i).Cells("Baixar").Value = FormatNumber(dgvProdutos.Rows(i).Cells("Baixar").Value, 2)
                        End If
                        ' The write-off is capped at the balance. With a balance of 6, a typed 8
                        ' becomes 6,00, while a typed 3 stays at 3,00.
                        If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgvProdutos.Rows(i).Cells("Baixar").Value.ToString) > vSaldo Then
                            dgvProdutos.Rows(i).Cells("Baixar").Value = FormatNumber(vSaldo, 2)
                        End If

                        dgvProdutos.Rows(i).Cells("VDesc").Value = FormatNumber(dgvProdutos.Rows(i).Cells("VDesc").Value, 2)

                        ' VProd is Baixar times vUNCom minus VDesc. For example, 6 × 2.50 − 1.00
                        ' gives 14,00.
                        dgvProdutos.Rows(i).Cells("VProd").Value = FormatNumber(((Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgvProdutos.Rows(i).Cells("Baixar").Value.ToString)) * (Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgvProdutos.Rows(i).Cells("vUNCom").Value.ToString))) - dgvProdutos.Rows(i).Cells("VDesc").Value, 2)

                        ' The running total adds Baixar × vUNCom without subtracting VDesc, so the
                        ' row above adds 15 to it, not 14.
                        vTotal += ((Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgvProdutos.Rows(i).Cells("Baixar").Value.ToString)) * (Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgvProdutos.Rows(i).Cells("vUNCom").Value.ToString)))

                        ' vTotProd is only updated while the total is positive. If every row is
                        ' skipped, it keeps the value set by RelacionaProdutos.
                        If vTotal > 0 Then
                            vTotProd.Text = FormatNumber(vTotal, 2)
                        End If

                    End If
                Next
            End If

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub


#Region "Incluir nos Botões..."
    ''' <summary>
    ''' Adds one referenced document to dgRef and loads its items. With doGrid False the data comes
    ''' from the typed fields. Otherwise it comes from row Linha of gridNF, and btIncluir is
    ''' disabled afterwards. A document already in listaNF is rejected with a message.
    ''' </summary>
    Public Sub AdicionarLinhaNoGrid1(Optional doGrid As Boolean = False, Optional Linha As Integer = 0)
        Try
            If doGrid = False Then
                With dgRef
                    ' Model "01" or "04" (the first two characters of cbomod) takes its data from
                    ' the separate typed fields. Any other model is read from the 44-character
                    ' access key in txtNFref.
                    If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(cbomod.Text, 2).Trim = "01" OrElse Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(cbomod.Text, 2).Trim = "04" Then
                        'Verifica se a NF que quer incluir conta ela mesma 
                        If listaNF.Contains(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtnNF.Text.Trim, 6)) Then
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Esperado.", "Não se deve referenciar mais de uma vez o mesmo documento." & vbNewLine & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtnNF.Text.Trim, 6) & ", em questão.", 2)
                            frmModalGlobal.ShowDialog()
                            Exit Sub
                        End If

                        ' The row is added only after the duplicate check passes, so a rejected
                        ' document leaves dgRef unchanged.
                        Dim myCell As Integer = .Rows.Add()
                        ' tpDoc becomes 1 for model "01" (Val of "01") and an empty string for
                        ' "04".
                        .Rows(myCell).Cells("tpDoc").Value = IIf(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(cbomod.Text, 2).Trim = "01", Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(cbomod.Text, 2)), "")
                        .Rows(myCell).Cells("modelo").Value = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(cbomod.Text, 2).Trim
                        .Rows(myCell).Cells("cUF").Value = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtcUF.Text.Trim, 2)
                        .Rows(myCell).Cells("AAMM").Value = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtAAMM.Text.Trim, 4)
                        .Rows(myCell).Cells("CNPJ").Value = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCNPJ.Text.Trim, 14), True)
                        .Rows(myCell).Cells("serie").Value = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtserie.Text.Trim, 3), 3)
                        .Rows(myCell).Cells("nNF").Value = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtnNF.Text.Trim, 6)
                        .Rows(myCell).Cells("Chave").Value = ""
                        .Rows(myCell).Cells("IE").Value = txtIE.Text.Trim
                        .Rows(myCell).Cells("finalidade").Value = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(CboFinalidade.Text.Trim, 1)

                        ' The first six characters of the number go to obsReferente.
                        ' RelacionaProdutos then receives Val of that text, which drops leading
                        ' zeros, so "001234" is searched as "1234".
                        obsReferente.Add(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtnNF.Text.Trim, 6))
                        ' dt que buscou
                        '==============
                        RelacionaProdutos(Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtnNF.Text.Trim, 6)))

                        'Alterar a cor do campo Chave:
                        .Rows(myCell).Cells("Chave").Style.BackColor = Color.FromArgb(0, 192, 0)
                        .Rows(myCell).Cells("Chave").Style.ForeColor = Color.Black
                        .Rows(myCell).Cells("modelo").Style.BackColor = Color.Red
                        .Rows(myCell).Cells("modelo").Style.ForeColor = Color.White

                        'Verifica se a NF que quer incluir conta ela mesma parte 2
                        listaNF.Add(.Rows(myCell).Cells("nNF").Value)

                    Else
                        'Verifica se a NF que quer incluir conta ela mesma 
                        If listaNF.Contains(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtNFref.Text.Trim, 44).Substring(25, 9)) Then
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Esperado.", "Não se deve referenciar mais de uma vez o mesmo documento." & vbNewLine & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtNFref.Text.Trim, 44).Substring(25, 9) & ", em questão.", 2)
                            frmModalGlobal.ShowDialog()
                            Exit Sub
                        End If
                        ' The fields are cut from the key at fixed positions of the NF-e access
                        ' key layout: UF at 0–1, year-month at 2–5, CNPJ at 6–19, series at 22–24
                        ' and number at 25–33. Positions 20–21 (the model) are skipped because
                        ' "55" is written directly.
                        Dim myCell As Integer = .Rows.Add()
                        .Rows(myCell).Cells("tpDoc").Value = "55"
                        .Rows(myCell).Cells("modelo").Value = "55"
                        .Rows(myCell).Cells("IE").Value = ""
                        ' A key shorter than 34 characters makes Substring throw. The general
                        ' Catch then shows the message, and the row added above stays in dgRef.
                        .Rows(myCell).Cells("cUF").Value = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtNFref.Text.Trim, 2)
                        .Rows(myCell).Cells("AAMM").Value = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtNFref.Text.Trim, 44).Substring(2, 4)
                        .Rows(myCell).Cells("CNPJ").Value = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtNFref.Text.Trim, 44).Substring(6, 14)
                        .Rows(myCell).Cells("serie").Value = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtNFref.Text.Trim, 44).Substring(22, 3)
                        .Rows(myCell).Cells("nNF").Value = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtNFref.Text.Trim, 44).Substring(25, 9)
                        .Rows(myCell).Cells("Chave").Value = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtNFref.Text.Trim, 44)
                        .Rows(myCell).Cells("finalidade").Value = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(CboFinalidade.Text.Trim, 1)

                        ' obsReferente keeps the last six of the nine number digits, but listaNF
                        ' receives all nine. The duplicate check above also compares the
                        ' nine-digit form.
                        obsReferente.Add(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtNFref.Text.Trim, 44).Substring(25, 9), 6))
                        'dt que buscou
                        RelacionaProdutos(Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtNFref.Text.Trim, 44).Substring(25, 9)))

                        'Alterar a cor do campo Chave:
                        .Rows(myCell).Cells("Chave").Style.BackColor = Color.FromArgb(0, 192, 0)
                        .Rows(myCell).Cells("Chave").Style.ForeColor = Color.Black
                        .Rows(myCell).Cells("modelo").Style.BackColor = Color.Red
                        .Rows(myCell).Cells("modelo").Style.ForeColor = Color.White

                        'Verifica se a NF que quer incluir conta ela mesma parte 2
                        listaNF.Add(.Rows(myCell).Cells("nNF").Value)
                    End If
                End With
            Else
                With dgRef
                    ' A gridNF row without a CHVNFE value is treated as a document without an
                    ' access key, and its reference fields are built from the row's own columns.
                    If String.IsNullOrEmpty(gridNF.Rows(Linha).Cells("CHVNFE").Value.ToString.Trim) Then

                        ' The duplicate check compares the Doc column text as it stands, and the
                        ' same text is what goes into listaNF below.
                        If listaNF.Contains(gridNF.Rows(Linha).Cells("Doc").Value.ToString.Trim) Then
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Esperado.", "Não se deve referenciar mais de uma vez o mesmo documento." & vbNewLine & gridNF.Rows(Linha).Cells("Doc").Value.ToString.Trim & ", em questão.", 2)
                            frmModalGlobal.ShowDialog()
                            Exit Sub
                        End If

                        Dim myCell As Integer = .Rows.Add
                        .Rows(myCell).Cells("tpDoc").Value = 1
                        .Rows(myCell).Cells("modelo").Value = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(cbomod.Text, 2)
                        ' An empty txtcUF falls back to the UF code of the logged-in company.
                        .Rows(myCell).Cells("cUF").Value = If(txtcUF.Text.Trim <> "", txtcUF.Text.Trim, DadosEmpresaLogada.cUF)

                        ' AAMM is built from the emission date in short-date form. For a
                        ' dd/MM/yyyy culture, Right(…, 2) gives the last two digits of the year
                        ' and Mid(…, 4, 2) gives the month, producing YYMM. Other date formats
                        ' would produce other text.
                        Dim seriaData As String = FormatDateTime(CDate(gridNF.Rows(Linha).Cells("DEmis").Value.ToString), DateFormat.ShortDate)
                        .Rows(myCell).Cells("AAMM").Value = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(seriaData, 2) & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(Mid(seriaData, 4, 2), 2)
                        .Rows(myCell).Cells("CNPJ").Value = gridNF.Rows(Linha).Cells("CPFCNPJ").Value.ToString.Trim
                        .Rows(myCell).Cells("serie").Value = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(gridNF.Rows(Linha).Cells("seriee").Value.ToString.Trim, 3)
                        .Rows(myCell).Cells("nNF").Value = gridNF.Rows(Linha).Cells("Doc").Value.ToString.Trim
                        .Rows(myCell).Cells("Chave").Value = ""
                        .Rows(myCell).Cells("IE").Value = gridNF.Rows(Linha).Cells("IEC").Value.ToString.Trim
                        .Rows(myCell).Cells("finalidade").Value = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(CboFinalidade.Text.Trim, 1)

                        ' Unlike the typed and key branches, this call passes the six-character
                        ' text without Val, so leading zeros reach RelacionaProdutos.
                        obsReferente.Add(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(gridNF.Rows(Linha).Cells("Doc").Value.ToString.Trim, 6))
                        btIncluir.Enabled = False ''Desativando o Botão incluir.
                        ' dt que buscou
                        '==============
                        RelacionaProdutos(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(gridNF.Rows(Linha).Cells("Doc").Value.ToString.Trim, 6))
                        'Alterar a cor do campo Chave:
                        .Rows(myCell).Cells("Chave").Style.BackColor = Color.FromArgb(0, 192, 0)
                        .Rows(myCell).Cells("Chave").Style.ForeColor = Color.Black
                        .Rows(myCell).Cells("modelo").Style.BackColor = Color.Red
                        .Rows(myCell).Cells("modelo").Style.ForeColor = Color.White

                        'Verifica se a NF que quer incluir conta ela mesma parte 2
                        listaNF.Add(.Rows(myCell).Cells("nNF").Value)
                    Else
                        'Verifica se a NF que quer incluir conta ela mesma 
                        If listaNF.Contains(gridNF.Rows(Linha).Cells("CHVNFE").Value.ToString.Trim.Substring(25, 9)) Then
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Esperado.", "Não se deve referenciar mais de uma vez o mesmo documento." & vbNewLine & gridNF.Rows(Linha).Cells("CHVNFE").Value.ToString.Trim.Substring(25, 9) & ", em questão.", 2)
                            frmModalGlobal.ShowDialog()
                            Exit Sub
                        End If
                        ' The key fields below are cut at the same fixed positions as in the
                        ' typed-key branch above.
                        Dim myCell As Integer = .Rows.Add

                        If gridNF.Rows(Linha).Cells("CHVNFE").Value.ToString.Trim = "" Then
                            VerificaDadosDataGrid2()
                            Exit Sub
                        End If

                        .Rows(myCell).Cells("tpDoc").Value = "55"
                        .Rows(myCell).Cells("modelo").Value = "55"
                        .Rows(myCell).Cells("IE").Value = ""
                        .Rows(myCell).Cells("cUF").Value = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(gridNF.Rows(Linha).Cells("CHVNFE").Value.ToString.Trim, 2)


                        .Rows(myCell).Cells("AAMM").Value = gridNF.Rows(Linha).Cells("CHVNFE").Value.ToString.Trim.Substring(2, 4)
                        .Rows(myCell).Cells("CNPJ").Value = gridNF.Rows(Linha).Cells("CHVNFE").Value.ToString.Trim.Substring(6, 14)
                        .Rows(myCell).Cells("serie").Value = gridNF.Rows(Linha).Cells("CHVNFE").Value.ToString.Trim.Substring(22, 3)
                        .Rows(myCell).Cells("nNF").Value = gridNF.Rows(Linha).Cells("CHVNFE").Value.ToString.Trim.Substring(25, 9)
                        .Rows(myCell).Cells("Chave").Value = gridNF.Rows(Linha).Cells("CHVNFE").Value.ToString.Trim
                        .Rows(myCell).Cells("finalidade").Value = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(CboFinalidade.Text.Trim, 1)

                        ' Only the last six of the nine number digits go to obsReferente, and Val
                        ' strips leading zeros before the product query.
                        obsReferente.Add(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(gridNF.Rows(Linha).Cells("CHVNFE").Value.ToString.Trim.Substring(25, 9), 6))
                        btIncluir.Enabled = False ''Desativando o Botão incluir.
                        'dt que buscou
                        RelacionaProdutos(Val(gridNF.Rows(Linha).Cells("CHVNFE").Value.ToString.Trim.Substring(25, 9)))
                        'Alterar a cor do campo Chave:
                        .Rows(myCell).Cells("Chave").Style.BackColor = Color.FromArgb(0, 192, 0)
                        .Rows(myCell).Cells("Chave").Style.ForeColor = Color.Black
                        .Rows(myCell).Cells("modelo").Style.BackColor = Color.Red
                        .Rows(myCell).Cells("modelo").Style.ForeColor = Color.White

                        'Verifica se a NF que quer incluir conta ela mesma parte 2
                        listaNF.Add(.Rows(myCell).Cells("nNF").Value)
                    End If

                End With
            End If
        Catch ex As Exception
            ' Errors such as a short key or an unparseable DEmis end up here. Any row already
            ' added to dgRef remains.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Ocorreu um erro Inesperado", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        End Try
        ' Runs after a success or a caught error. The duplicate rejections leave the sub through
        ' Exit Sub inside the Try, which has no Finally, so this call is skipped on those paths.
        VerificaDadosDataGrid2()
    End Sub

#End Region

    ''' <summary>
    ''' Sets the form's starting values: today's date, the company's UF, series "001", and fixed
    ''' starting indexes for cbomod and CboFinalidade. It also checks ChromeRadioButton1, which
    ''' makes RelacionaProdutos use movement "E", and optNCli as the search mode.
    ''' </summary>
    Public Sub Inicia()
        cbomod.SelectedIndex = 1
        SolarDataPicker1.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)

        cboUF.Text = DadosEmpresaLogada.UF.Trim

        txtserie.Text = "001"
        ' The search range starts five months before now, and the end comes from PegaUltimoDiaMes
        ' applied to today. RelacionaCompras and RelacionaProdutos both read this range.
        dtInicio.Value = FormatDateTime(DateAdd("m", -5, Date.Now), DateFormat.ShortDate)
        dtFim.Value = FormatDateTime(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaUltimoDiaMes(Date.Now), DateFormat.ShortDate)
        ChromeRadioButton1.Checked = True
        optNCli.Checked = True
        CboFinalidade.SelectedIndex = 3
    End Sub

    ''' <summary>
    ''' Centers the form on the primary screen. Dividing with / gives a Double that is rounded when
    ''' assigned to Top and Left: a 1080-pixel screen and a 601-pixel form give 239.5, which rounds
    ''' to the even value 240.
    ''' </summary>
    Public Sub CentralizaForm()
        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
    End Sub

End Class
