' Settles a batch of payable documents listed in the dvDocumentos grid, in three passes over
' shared form state. The first pass reads each row, works out an amount from its DeForma mode, and
' routes the row by its Como payment method. Caixa, Cofre, bank and Cheque rows are queued into
' the dtCaixa, dtCofre, dtBanco or dtCheque lists, while Crédito rows are recorded at once. The
' second pass writes the queued Caixa, Cofre and bank entries through the AdicionarMovimento
' methods, and an unexpected failure aborts the run with an exception. The third pass calls
' AddBaixaGrid for each row with a short method code, and only then does the form close; any
' exception is shown to the user and leaves the form open.
Imports View.Cadastros
Imports Extencoes_Solar.Solar.Extencao
Imports Cadastro_BLL
Imports Key_BLL
Imports Key.Entidades
Imports Financeiro.BLL
Imports Key_Log
Imports Key.Entidades.TDocumentoEnum
Imports Loguin.BLL
Imports Loguin.Entidades
Imports masterView
Imports Transitions
Imports Solar.Core

Partial Public Class frmBaixaAP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Entry point of the batch settlement. It reads only grid cells and the total text boxes,
    ''' returns nothing, and reports success or failure through modal dialogs.
    ''' </summary>
    Sub BaixarContas()
        Try
            ' At least one of the seven total boxes must hold a value above zero, as judged by
            ' isNumero. If every box is zero, empty or non-numeric, the user gets an error dialog
            ' and nothing is written.
            If ExtencaoSolar.isNumero(txtCX.Text.Trim) <= 0 AndAlso ExtencaoSolar.isNumero(txtTR.Text.Trim) <= 0 AndAlso ExtencaoSolar.isNumero(txtBOL.Text.Trim) <= 0 AndAlso ExtencaoSolar.isNumero(txtCT.Text.Trim) <= 0 AndAlso ExtencaoSolar.isNumero(txtCF.Text.Trim) <= 0 AndAlso ExtencaoSolar.isNumero(txtCH.Text.Trim) <= 0 AndAlso
                ExtencaoSolar.isNumero(txtCR.Text.Trim) <= 0 Then
                frmModalGlobal = New MetroMessageBox("Erro Esperado.", "Pelo menos um dos títulos acima devem fazer parte do Pagamento.")
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If
            ' Any dialog result other than No counts as confirmation, so closing the box some
            ' other way also lets the batch proceed.
            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Prosseguir com esta Baixa ?", TMessageBoxType.Question)
            frmModalGlobal.ShowDialog()
            Select Case frmModalGlobal.DialogResult
                ' Empty on purpose: confirmation simply falls through to the code after End
                ' Select.
                Case Is <> System.Windows.Forms.DialogResult.No

                Case Else
                    ' Returns focus to the form before leaving, without touching any list or the
                    ' grid.
                    Me.Select() : Exit Sub
            End Select
            Dim iouView As Integer = 0

            ' The bar tracks the first pass, one step per grid row.
            Pb.Minimum = 0
            Pb.Value = 0
            Pb.Step = 1
            Pb.Maximum = dvDocumentos.RowCount
            Pb.Visible = True
            Pb.DisplayFormat = "{0}% Aguarde iremos efetuar as baixas !!!"
            For iouView = 0 To dvDocumentos.RowCount - 1 Step 1
                ' Rows are processed in grid order, and the first row whose ID evaluates to zero
                ' ends the pass. Any rows after it are ignored, and the third pass uses the same
                ' rule, so both passes cover the same rows.
                If Val(dvDocumentos.Rows(iouView).Cells("ID").Value) = 0 Then Exit For

                Dim isDeForma As String = dvDocumentos.Rows(iouView).Cells("DeForma").Value.ToString
                Dim isComo As String = dvDocumentos.Rows(iouView).Cells("Como").Value.ToString

                ' The planned date is optional. An empty DDesc cell, a missing value, or text that
                ' CDate cannot parse leaves it Nothing instead of stopping the batch, because the
                ' inner Try swallows the error.
                Dim liDataPrevista As Date? = Nothing
                Try
                    If Not String.IsNullOrEmpty(dvDocumentos.Rows(iouView).Cells("DDesc").Value.ToString) Then
                        liDataPrevista = CDate(dvDocumentos.Rows(iouView).Cells("DDesc").Value.ToString)
                    End If
                Catch ex As Exception

                End Try


                ' These checks ask whether the document already has entries in the cash and bank
                ' tables, matched by Doc, CClifor, DVenc, Pagar and Origem1 with "D". The results
                ' go into form fields that are overwritten on every row. After the loop they
                ' therefore hold the answers for the last row processed, and the second pass reads
                ' them for every queued entry.
                FoiLancacoEmCaixa = ChecarSejaFoiLancadaCX_CAIXA(dvDocumentos.Rows(iouView).Cells("Doc").Value.ToString, CInt(dvDocumentos.Rows(iouView).Cells("CClifor").Value.ToString), CDate(dvDocumentos.Rows(iouView).Cells("DVenc").Value.ToString), CDbl(dvDocumentos.Rows(iouView).Cells("Pagar").Value.ToString), dvDocumentos.Rows(iouView).Cells("Origem1").Value.ToString, "D")

                FoiLancacoEmPagas = ChecarSejaFoiGeradoFinanceiroBo("CX_PAGAS", dvDocumentos.Rows(iouView).Cells("Doc").Value.ToString, CInt(dvDocumentos.Rows(iouView).Cells("CClifor").Value.ToString), CDbl(dvDocumentos.Rows(iouView).Cells("Pagar").Value.ToString), FormatDateTime(CDate(dvDocumentos.Rows(iouView).Cells("DVenc").Value.ToString), DateFormat.ShortDate), dvDocumentos.Rows(iouView).Cells("Origem1").Value.ToString, "D")

                FoiLancacoEmBancos = ChecarSejaFoiGeradoFinanceiroBo("CX_BANCO", dvDocumentos.Rows(iouView).Cells("Doc").Value.ToString, CInt(dvDocumentos.Rows(iouView).Cells("CClifor").Value.ToString), CDbl(dvDocumentos.Rows(iouView).Cells("Pagar").Value.ToString), FormatDateTime(CDate(dvDocumentos.Rows(iouView).Cells("DVenc").Value.ToString), DateFormat.ShortDate), dvDocumentos.Rows(iouView).Cells("Origem1").Value.ToString, "D")


                ' The amount passed on depends on DeForma: "Parcial" uses Pagar alone, "A Maior"
                ' uses Saldo + Juro − Desc, and anything else uses Pagar + Juro − Desc. With Pagar
                ' 100, Saldo 150, Juro 5 and Desc 2, the three modes give 100, 153 and 103. The
                ' same rule repeats in every branch below. A Como value not listed here adds
                ' nothing, though the row still gets a baixa in the third pass.
                Select Case isComo.Trim
                    Case "Caixa"

                        ' Caixa rows are only queued here; the movement itself is written in the
                        ' second pass.
                        If dvDocumentos.Rows(iouView).Cells("DeForma").Value.ToString.Trim = "Parcial" Then

                            dtCaixa.Add(AddCaixa(CInt(Val(dvDocumentos.Rows(iouView).Cells("Id").Value.ToString)), dvDocumentos.Rows(iouView).Cells("Doc").Value.ToString, CInt(Val(dvDocumentos.Rows(iouView).Cells("CClifor").Value.ToString)), dtMov, CDbl(dvDocumentos.Rows(iouView).Cells("Pagar").Value.ToString), CInt(Val(dvDocumentos.Rows(iouView).Cells("CCOnta").Value.ToString)), CDate(dvDocumentos.Rows(iouView).Cells("DVenc").Value.ToString), liDataPrevista))

                        ElseIf dvDocumentos.Rows(iouView).Cells("DeForma").Value.ToString.Trim = "A Maior" Then

                            dtCaixa.Add(AddCaixa(CInt(Val(dvDocumentos.Rows(iouView).Cells("Id").Value.ToString)), dvDocumentos.Rows(iouView).Cells("Doc").Value.ToString, CInt(Val(dvDocumentos.Rows(iouView).Cells("CClifor").Value.ToString)), dtMov, (CDbl(dvDocumentos.Rows(iouView).Cells("Saldo").Value.ToString) + CDbl(dvDocumentos.Rows(iouView).Cells("Juro").Value.ToString) - CDbl(dvDocumentos.Rows(iouView).Cells("Desc").Value.ToString)), CInt(Val(dvDocumentos.Rows(iouView).Cells("CCOnta").Value.ToString)), CDate(dvDocumentos.Rows(iouView).Cells("DVenc").Value.ToString), liDataPrevista))

                        Else
                            dtCaixa.Add(AddCaixa(CInt(Val(dvDocumentos.Rows(iouView).Cells("Id").Value.ToString)), dvDocumentos.Rows(iouView).Cells("Doc").Value.ToString, CInt(Val(dvDocumentos.Rows(iouView).Cells("CClifor").Value.ToString)), dtMov, (CDbl(dvDocumentos.Rows(iouView).Cells("Pagar").Value.ToString) + CDbl(dvDocumentos.Rows(iouView).Cells("Juro").Value.ToString) - CDbl(dvDocumentos.Rows(iouView).Cells("Desc").Value.ToString)), CInt(Val(dvDocumentos.Rows(iouView).Cells("CCOnta").Value.ToString)), CDate(dvDocumentos.Rows(iouView).Cells("DVenc").Value.ToString), liDataPrevista))
                        End If
                    ' Cofre uses the same three amount modes as Caixa but goes into its own list.
                    ' It is written later without the existing-entry check.
                    Case "Cofre"

                        If dvDocumentos.Rows(iouView).Cells("DeForma").Value.ToString.Trim = "Parcial" Then

                            dtCofre.Add(addCofre(CInt(Val(dvDocumentos.Rows(iouView).Cells("Id").Value.ToString)), dvDocumentos.Rows(iouView).Cells("Doc").Value.ToString, CInt(Val(dvDocumentos.Rows(iouView).Cells("CClifor").Value.ToString)), dtMov, CDbl(dvDocumentos.Rows(iouView).Cells("Pagar").Value.ToString), CInt(Val(dvDocumentos.Rows(iouView).Cells("CCOnta").Value.ToString)), CDate(dvDocumentos.Rows(iouView).Cells("DVenc").Value.ToString), liDataPrevista))

                        ElseIf dvDocumentos.Rows(iouView).Cells("DeForma").Value.ToString.Trim = "A Maior" Then

                            dtCofre.Add(addCofre(CInt(Val(dvDocumentos.Rows(iouView).Cells("Id").Value.ToString)), dvDocumentos.Rows(iouView).Cells("Doc").Value.ToString, CInt(Val(dvDocumentos.Rows(iouView).Cells("CClifor").Value.ToString)), dtMov, (CDbl(dvDocumentos.Rows(iouView).Cells("Saldo").Value.ToString) + CDbl(dvDocumentos.Rows(iouView).Cells("Juro").Value.ToString) - CDbl(dvDocumentos.Rows(iouView).Cells("Desc").Value.ToString)), CInt(Val(dvDocumentos.Rows(iouView).Cells("CCOnta").Value.ToString)), CDate(dvDocumentos.Rows(iouView).Cells("DVenc").Value.ToString), liDataPrevista))

                        Else
                            dtCofre.Add(addCofre(CInt(Val(dvDocumentos.Rows(iouView).Cells("Id").Value.ToString)), dvDocumentos.Rows(iouView).Cells("Doc").Value.ToString, CInt(Val(dvDocumentos.Rows(iouView).Cells("CClifor").Value.ToString)), dtMov, (CDbl(dvDocumentos.Rows(iouView).Cells("Pagar").Value.ToString) + CDbl(dvDocumentos.Rows(iouView).Cells("Juro").Value.ToString) - CDbl(dvDocumentos.Rows(iouView).Cells("Desc").Value.ToString)), CInt(Val(dvDocumentos.Rows(iouView).Cells("CCOnta").Value.ToString)), CDate(dvDocumentos.Rows(iouView).Cells("DVenc").Value.ToString), liDataPrevista))
                        End If

                    ' Boleto and PIX/Transferência share dtBanco. The tipo argument is
                    ' "PIX/Transferência" for PIX and empty for Boleto, and the last argument
                    ' False marks these apart from card payments, which pass True.
                    Case "Boleto", "PIX/Transferência"
                        Dim isTipo As String = ""

                        If isComo.Trim = "PIX/Transferência" Then
                            isTipo = "PIX/Transferência"
                        End If


                        If dvDocumentos.Rows(iouView).Cells("DeForma").Value.ToString.Trim = "Parcial" Then

                            ' Unlike the Caixa branches, CConta here goes straight to CInt without
                            ' Val. A blank or non-numeric account cell therefore raises an
                            ' exception, which aborts the whole batch through the outer Catch.
                            dtBanco.Add(AddBoleto(CInt(Val(dvDocumentos.Rows(iouView).Cells("Id").Value.ToString)), dvDocumentos.Rows(iouView).Cells("Doc").Value.ToString, CInt(Val(dvDocumentos.Rows(iouView).Cells("CClifor").Value.ToString)), dtMov, CDbl(dvDocumentos.Rows(iouView).Cells("Pagar").Value.ToString), CInt(dvDocumentos.Rows(iouView).Cells("CConta").Value.ToString), liDataPrevista, isTipo, False))

                        ElseIf dvDocumentos.Rows(iouView).Cells("DeForma").Value.ToString.Trim = "A Maior" Then

                            dtBanco.Add(AddBoleto(CInt(Val(dvDocumentos.Rows(iouView).Cells("Id").Value.ToString)), dvDocumentos.Rows(iouView).Cells("Doc").Value.ToString, CInt(Val(dvDocumentos.Rows(iouView).Cells("CClifor").Value.ToString)), dtMov, (CDbl(dvDocumentos.Rows(iouView).Cells("Saldo").Value.ToString) + CDbl(dvDocumentos.Rows(iouView).Cells("Juro").Value.ToString) - CDbl(dvDocumentos.Rows(iouView).Cells("Desc").Value.ToString)), CInt(dvDocumentos.Rows(iouView).Cells("CConta").Value.ToString), liDataPrevista, isTipo, False))

                        Else
                            dtBanco.Add(AddBoleto(CInt(Val(dvDocumentos.Rows(iouView).Cells("Id").Value.ToString)), dvDocumentos.Rows(iouView).Cells("Doc").Value.ToString, CInt(Val(dvDocumentos.Rows(iouView).Cells("CClifor").Value.ToString)), dtMov, (CDbl(dvDocumentos.Rows(iouView).Cells("Pagar").Value.ToString) + CDbl(dvDocumentos.Rows(iouView).Cells("Juro").Value.ToString) - CDbl(dvDocumentos.Rows(iouView).Cells("Desc").Value.ToString)), CInt(dvDocumentos.Rows(iouView).Cells("CConta").Value.ToString), liDataPrevista, isTipo, False))
                        End If

                    ' Crédito rows are not queued. AdicionarMovimentoBaixaCredito runs immediately
                    ' for each row, with no row Id and no planned date, so these movements happen
                    ' before any of the queued ones.
                    Case "Crédito"
                        If dvDocumentos.Rows(iouView).Cells("DeForma").Value.ToString.Trim = "Parcial" Then

                            AdicionarMovimentoBaixaCredito(dvDocumentos.Rows(iouView).Cells("Doc").Value.ToString, CInt(Val(dvDocumentos.Rows(iouView).Cells("CClifor").Value.ToString)), CDbl(dvDocumentos.Rows(iouView).Cells("Pagar").Value.ToString), CInt(dvDocumentos.Rows(iouView).Cells("CConta").Value.ToString), CDate(dvDocumentos.Rows(iouView).Cells("DVenc").Value.ToString))

                        ElseIf dvDocumentos.Rows(iouView).Cells("DeForma").Value.ToString.Trim = "A Maior" Then

                            AdicionarMovimentoBaixaCredito(dvDocumentos.Rows(iouView).Cells("Doc").Value.ToString, CInt(Val(dvDocumentos.Rows(iouView).Cells("CClifor").Value.ToString)), (CDbl(dvDocumentos.Rows(iouView).Cells("Saldo").Value.ToString) + CDbl(dvDocumentos.Rows(iouView).Cells("Juro").Value.ToString) - CDbl(dvDocumentos.Rows(iouView).Cells("Desc").Value.ToString)), CInt(dvDocumentos.Rows(iouView).Cells("CConta").Value.ToString), CDate(dvDocumentos.Rows(iouView).Cells("DVenc").Value.ToString))

                        Else
                            AdicionarMovimentoBaixaCredito(dvDocumentos.Rows(iouView).Cells("Doc").Value.ToString, CInt(Val(dvDocumentos.Rows(iouView).Cells("CClifor").Value.ToString)), (CDbl(dvDocumentos.Rows(iouView).Cells("Pagar").Value.ToString) + CDbl(dvDocumentos.Rows(iouView).Cells("Juro").Value.ToString) - CDbl(dvDocumentos.Rows(iouView).Cells("Desc").Value.ToString)), CInt(dvDocumentos.Rows(iouView).Cells("CConta").Value.ToString), CDate(dvDocumentos.Rows(iouView).Cells("DVenc").Value.ToString))
                        End If

                    ' Cheque rows are queued in dtCheque with the row Id, account and planned
                    ' date, but no due date.
                    Case "Cheque"
                        If dvDocumentos.Rows(iouView).Cells("DeForma").Value.ToString.Trim = "Parcial" Then

                            dtCheque.Add(AddCheque(CInt(Val(dvDocumentos.Rows(iouView).Cells("Id").Value.ToString)), dvDocumentos.Rows(iouView).Cells("Doc").Value.ToString, CInt(Val(dvDocumentos.Rows(iouView).Cells("CClifor").Value.ToString)), dtMov, CDbl(dvDocumentos.Rows(iouView).Cells("Pagar").Value.ToString), CInt(dvDocumentos.Rows(iouView).Cells("CConta").Value.ToString), liDataPrevista))

                        ElseIf dvDocumentos.Rows(iouView).Cells("DeForma").Value.ToString.Trim = "A Maior" Then

                            dtCheque.Add(AddCheque(CInt(Val(dvDocumentos.Rows(iouView).Cells("Id").Value.ToString)), dvDocumentos.Rows(iouView).Cells("Doc").Value.ToString, CInt(Val(dvDocumentos.Rows(iouView).Cells("CClifor").Value.ToString)), dtMov, (CDbl(dvDocumentos.Rows(iouView).Cells("Saldo").Value.ToString) + CDbl(dvDocumentos.Rows(iouView).Cells("Juro").Value.ToString) - CDbl(dvDocumentos.Rows(iouView).Cells("Desc").Value.ToString)), CInt(dvDocumentos.Rows(iouView).Cells("CConta").Value.ToString), liDataPrevista))

                        Else
                            dtCheque.Add(AddCheque(CInt(Val(dvDocumentos.Rows(iouView).Cells("Id").Value.ToString)), dvDocumentos.Rows(iouView).Cells("Doc").Value.ToString, CInt(Val(dvDocumentos.Rows(iouView).Cells("CClifor").Value.ToString)), dtMov, (CDbl(dvDocumentos.Rows(iouView).Cells("Pagar").Value.ToString) + CDbl(dvDocumentos.Rows(iouView).Cells("Juro").Value.ToString) - CDbl(dvDocumentos.Rows(iouView).Cells("Desc").Value.ToString)), CInt(dvDocumentos.Rows(iouView).Cells("CConta").Value.ToString), liDataPrevista))
                        End If

                    ' Cards reuse AddBoleto and dtBanco with an empty status string. True as the
                    ' last argument is what separates them from the Boleto and PIX entries in the
                    ' same list.
                    Case "Cartão"
                        Dim liStatusTransfCartao As String = ""

                        If dvDocumentos.Rows(iouView).Cells("DeForma").Value.ToString.Trim = "Parcial" Then

                            dtBanco.Add(AddBoleto(CInt(Val(dvDocumentos.Rows(iouView).Cells("Id").Value.ToString)), dvDocumentos.Rows(iouView).Cells("Doc").Value.ToString, CInt(Val(dvDocumentos.Rows(iouView).Cells("CClifor").Value.ToString)), dtMov, CDbl(dvDocumentos.Rows(iouView).Cells("Pagar").Value.ToString), CInt(dvDocumentos.Rows(iouView).Cells("CConta").Value.ToString), liDataPrevista, liStatusTransfCartao, True))

                        ElseIf dvDocumentos.Rows(iouView).Cells("DeForma").Value.ToString.Trim = "A Maior" Then

                            dtBanco.Add(AddBoleto(CInt(Val(dvDocumentos.Rows(iouView).Cells("Id").Value.ToString)), dvDocumentos.Rows(iouView).Cells("Doc").Value.ToString, CInt(Val(dvDocumentos.Rows(iouView).Cells("CClifor").Value.ToString)), dtMov, (CDbl(dvDocumentos.Rows(iouView).Cells("Saldo").Value.ToString) + CDbl(dvDocumentos.Rows(iouView).Cells("Juro").Value.ToString) - CDbl(dvDocumentos.Rows(iouView).Cells("Desc").Value.ToString)), CInt(dvDocumentos.Rows(iouView).Cells("CConta").Value.ToString), liDataPrevista, liStatusTransfCartao, True))

                        Else
                            dtBanco.Add(AddBoleto(CInt(Val(dvDocumentos.Rows(iouView).Cells("Id").Value.ToString)), dvDocumentos.Rows(iouView).Cells("Doc").Value.ToString, CInt(Val(dvDocumentos.Rows(iouView).Cells("CClifor").Value.ToString)), dtMov, (CDbl(dvDocumentos.Rows(iouView).Cells("Pagar").Value.ToString) + CDbl(dvDocumentos.Rows(iouView).Cells("Juro").Value.ToString) - CDbl(dvDocumentos.Rows(iouView).Cells("Desc").Value.ToString)), CInt(dvDocumentos.Rows(iouView).Cells("CConta").Value.ToString), liDataPrevista, liStatusTransfCartao, True))
                        End If

                End Select

                ' When the bar is already full it is reset to zero before stepping, so a step
                ' never pushes Value past Maximum.
                If Pb.Value = Pb.Maximum() Then
                    Pb.Value = 0
                End If
                Pb.PerformStep()
            Next


            ' Second pass: each queued Caixa entry is written. A failed write is tolerated only
            ' when FoiLancacoEmCaixa was set in the first pass, meaning the document already
            ' appeared in CX_CAIXA. Otherwise the exception stops the batch, and the remaining
            ' lists and the third pass are skipped.
            If dtCaixa.Count > 0 Then
                For Each it As CX_CAIXA In dtCaixa
                    Pb.Minimum = 0
                    Pb.Value = 0
                    Pb.Step = 1
                    Pb.Maximum = dtCaixa.Count
                    Pb.Visible = True
                    Pb.DisplayFormat = "{0}% Terminando  !!!"

                    Dim NovoCaixa As New CX_CAIXA
                    NovoCaixa = it

                    ' The entry is handed over with its Doc number, which the error text also uses
                    ' to name the document.
                    Dim isGereiMovCaixa As Boolean = AdicionarMovimentoCaixa(NovoCaixa, it.Doc)
                    If Not isGereiMovCaixa Then
                        If Not FoiLancacoEmCaixa Then
                            Throw New Exception("Não foi possível efetuar lançamento em Caixa do Documento : " & it.Doc & ", do fornecedor : " & it.CCliFor & vbNewLine & "Contacte o Suporte e informe o erro.")
                        End If

                    End If
                    If Pb.Value = Pb.Maximum() Then
                        Pb.Value = 0
                    End If
                    Pb.PerformStep()
                Next
            End If

            ' Cofre entries have no existing-entry check, so any failed write raises the
            ' exception. The document named in the message comes from Origem2.
            If dtCofre.Count > 0 Then
                Pb.Minimum = 0
                Pb.Value = 0
                Pb.Step = 1
                Pb.Maximum = dtCofre.Count
                Pb.Visible = True
                Pb.DisplayFormat = "{0}% Terminando  !!!"
                For Each it As CX_COFRE In dtCofre
                    Dim NovoCOFRE As New CX_COFRE
                    NovoCOFRE = it
                    Dim isGereiMovCofre As Boolean = AdicionarMovimentoCofre(NovoCOFRE, it.Origem2)
                    If Not isGereiMovCofre Then
                        Throw New Exception("Não foi possível efetuar lançamento em Cofre do Documento : " & it.Origem2 & ", do fornecedor : " & it.CCLifor & vbNewLine & "Contacte o Suporte e informe o erro.")
                    End If
                Next
            End If

            ' Bank entries (Boleto, PIX and card) follow the Caixa rule: a failed write is
            ' tolerated when FoiLancacoEmBancos is set. The supplier in the message comes from
            ' COrigem.
            If dtBanco.Count > 0 Then
                Pb.Minimum = 0
                Pb.Value = 0
                Pb.Step = 1
                Pb.Maximum = dtBanco.Count
                Pb.Visible = True
                Pb.DisplayFormat = "{0}% Terminando  !!!"
                For Each it As CX_BANCO In dtBanco
                    Dim NovoBco As New CX_BANCO
                    NovoBco = it
                    Dim isGereiMovBanco As Boolean = AdicionarMovimentoBoleto(NovoBco, it.Doc)
                    If Not isGereiMovBanco Then
                        If Not FoiLancacoEmBancos Then
                            Throw New Exception("Não foi possível efetuar lançamento em Boleto do Documento : " & it.Doc & ", do fornecedor : " & it.COrigem & vbNewLine & "Contacte o Suporte e informe o erro.")
                        End If

                    End If
                Next
                ' The bar steps once after the whole bank loop, not once per entry.
                If Pb.Value = Pb.Maximum() Then
                    Pb.Value = 0
                End If
                Pb.PerformStep()
            End If


            ' Third pass: reached only when every write above succeeded. It records the settlement
            ' of each row in the grid.
            Pb.Minimum = 0
            Pb.Value = 0
            Pb.Step = 1
            Pb.Maximum = dvDocumentos.RowCount
            Pb.Visible = True
            Pb.DisplayFormat = "{0}% Terminando  !!!"
            For iouView = 0 To dvDocumentos.RowCount - 1 Step 1
                ' Same stopping rule as the first pass, so the rows settled here match the rows
                ' whose movements were written.
                If Val(dvDocumentos.Rows(iouView).Cells("ID").Value) = 0 Then Exit For

                Dim isComo As String = dvDocumentos.Rows(iouView).Cells("Como").Value.ToString
                Dim isDeForma As String = dvDocumentos.Rows(iouView).Cells("DeForma").Value.ToString

                Dim isOqueEh As String = ""

                ' Maps the payment method to the code passed to AddBaixaGrid: Caixa and Cofre give
                ' DIN, Boleto BOL, PIX/Transferência BCO, Crédito OUT, Cartão CCD and Cheque CHQ.
                ' An unlisted method leaves the code empty.
                Select Case isComo.Trim
                    Case "Caixa", "Cofre"
                        isOqueEh = "DIN"
                    Case "Boleto"
                        isOqueEh = "BOL"
                    Case "PIX/Transferência"
                        isOqueEh = "BCO"
                    Case "Crédito"
                        isOqueEh = "OUT"
                    Case "Cartão"
                        isOqueEh = "CCD"
                    Case "Cheque"
                        isOqueEh = "CHQ"
                End Select

                ' Receives the grid row index, so the row's other cells are read there rather than
                ' here.
                AddBaixaGrid(iouView, isOqueEh)

                If Pb.Value = Pb.Maximum() Then
                    Pb.Value = 0
                End If
                Pb.PerformStep()
            Next


            ' Success is reported only after all three passes, and the form then closes.
            frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Já efetuamos as baixas das contas selecionadas.", TMessageBoxType.Information)
            frmModalGlobal.ShowDialog()

            Me.Close()
        Catch ex As Exception
            ' Any exception from the checks, conversions or writes lands here. Its message is
            ' shown, and the form stays open with the grid still loaded.
            Pb.Value = 0
            Pb.Visible = False
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs on success and on failure alike, so the bar is always hidden when the method
            ' ends.
            Pb.Value = 0
            Pb.Visible = False
        End Try
    End Sub

End Class
