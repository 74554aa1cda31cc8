' Settles the receivable titles listed in dvDocumentos in one run. BaixarContas first checks that
' at least one payment total box holds a positive value and asks the user to confirm. It then
' walks the grid rows, works out each row's amount from its DeForma, and sorts the row by its Como
' into the form's dtCaixa, dtCofre, dtBanco and dtCheque lists; Crédito rows are posted at once.
' Each list is then posted in turn through its AdicionarMovimento method, and AddBaixaGrid is
' called for each row with a short title-type code. Any exception stops the run and is shown in a
' MetroMessageBox, and the Pb progress bar is reset at the end either way.
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Financeiro.Base
Imports Key.Entidades.consultas


Partial Public Class frmBaixaAR
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs the whole settlement on the UI thread, reading grid cells and form fields directly. It
    ''' uses the form-level lists (dtCaixa, dtCofre, dtBanco, dtCheque, dtCartão) and dtMov without
    ''' any null check, so they must exist before this is called. On success the form closes; on any
    ''' exception it stays open and shows the error.
    ''' </summary>
    Public Sub BaixarContas()
        ' retorno is cleared before anything else, so a run that stops at validation, at
        ' cancellation or on an exception leaves it False.
        retorno = False
        Try
            '---------------------------------------------------------------------------------------------------------------
            'VERIFICAR SE HÁ ALGUM VALOR INFORMADO PARA FAZER ESTE RECEBIMENTO.
            'SE NÃO HÁ, AVISA E CANCELA O PROCESSO. 
            If isNumero(txtCX.Text.Trim) <= 0 AndAlso isNumero(txtTR.Text.Trim) <= 0 AndAlso isNumero(txtBOL.Text.Trim) <= 0 AndAlso isNumero(txtCT.Text.Trim) <= 0 AndAlso isNumero(txtCF.Text.Trim) <= 0 AndAlso isNumero(txtCH.Text.Trim) <= 0 AndAlso isNumero(txtCR.Text.Trim) <= 0 Then
                ' Reached when every one of the seven totals read through isNumero is zero or
                ' less. The method exits before any grid row is read or any entry is queued or
                ' posted.
                frmModalGlobal = New MetroMessageBox("Erro Esperado.",
                                                     "Pelo menos um dos títulos acima devem fazer parte do Recebimento.",
                                                     enumIcones.erro)
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If

            ' Only a No answer stops the run. Any other DialogResult from this dialog continues
            ' into the posting steps.
            frmModalGlobal = New MetroMessageBox("Tem Certeza?",
                                                 "Deseja REALMENTE Prosseguir com esta Baixa ?", enumIcones.Perguntar)
            frmModalGlobal.ShowDialog()
            Select Case frmModalGlobal.DialogResult
                Case DialogResult.No
                    retorno = False
                    ' Me.Select returns focus to the form before leaving; the Finally block still
                    ' runs and hides the progress bar.
                    Me.Select()
                    Exit Sub
            End Select

            ' i is declared once here and reused as the row index by both row loops below.
            Dim i As Integer = 0
            ' Maximum is the full row count, but the loop below may stop early at a row whose ID
            ' is 0, so the bar need not fill completely in this phase.
            With Pb
                .Minimum = 0
                .Value = 0
                .Step = 1
                .Maximum = dvDocumentos.RowCount
                .Visible = True
                .DisplayFormat = "{0}% Aguarde iremos efetuar as baixas !!!"
            End With

            ' First pass: builds the postings. Caixa, Cofre, Boleto, PIX, Cartão and Cheque rows
            ' are only queued here, while Crédito rows are posted immediately by
            ' AdicionarMovimentoBaixaCredito.
            For i = 0 To dvDocumentos.RowCount - 1
                '---------CALCULANDO JUROOOOOOOOOOOOOOOOO----------------
                '----------------------------------------------------
                If Val(dvDocumentos.Rows(i).Cells("ID").Value) = 0 Then
                    ' The first row whose ID reads as 0 ends the pass. Val yields 0 for empty or
                    ' non-numeric text, so a blank row and every row after it are never queued.
                    Exit For
                End If
                ' Como chooses the destination and DeForma chooses the amount formula. Both are
                ' trimmed before comparison, so surrounding spaces in a cell do not matter, but
                ' case and accents must match the literals exactly.
                Dim DeForma As String = dvDocumentos.Rows(i).Cells("DeForma").Value.ToString
                Dim Como As String = dvDocumentos.Rows(i).Cells("Como").Value.ToString
                Dim DDesc As Nullable(Of Date) = Nothing
                ' A DBNull DDesc cell gives an empty string, so DDesc stays Nothing and that
                ' Nothing is passed on to the Add helpers.
                If Not String.IsNullOrEmpty(dvDocumentos.Rows(i).Cells("DDesc").Value.ToString) Then
                    ' The cell text is assigned to a Nullable(Of Date) through implicit
                    ' string-to-date conversion, so it must parse as a date in the current
                    ' culture. Text that does not parse throws and sends the whole run to the
                    ' Catch.
                    DDesc = dvDocumentos.Rows(i).Cells("DDesc").Value.ToString
                End If
                ' The three checks look up the same row by Doc, CClifor, DVenc, the receber amount
                ' and Origem1, each with the flag "C". Their results go into the form fields
                ' FoiLancacoEmCaixa, FoiLancacoEmPagas and FoiLancacoEmBancos.
                FoiLancacoEmCaixa = ChecarSejaFoiLancadaCX_CAIXA(
                                                        dvDocumentos.Rows(i).Cells("Doc").Value.ToString,
                                                        dvDocumentos.Rows(i).Cells("CClifor").Value.ToString,
                                                        dvDocumentos.Rows(i).Cells("DVenc").Value.ToString,
                                                         dvDocumentos.Rows(i).Cells("receber").Value.ToString,
                                                         dvDocumentos.Rows(i).Cells("Origem1").Value.ToString, "C")


                ' Here CClifor and receber go through CInt and CDbl, so non-numeric cell text
                ' throws and aborts the run. DVenc is turned into a short-date string before it is
                ' passed along with the table name.
                FoiLancacoEmPagas = ChecarSejaFoiGeradoFinanceiroBo("CX_RECEBIDAS",
                                                                 dvDocumentos.Rows(i).Cells("Doc").Value.ToString,
                                                                  CInt(dvDocumentos.Rows(i).Cells("CClifor").Value.ToString),
                                                                  CDbl(dvDocumentos.Rows(i).Cells("receber").Value.ToString),
                                                                  FormatDateTime(dvDocumentos.Rows(i).Cells("DVenc").Value.ToString(), DateFormat.ShortDate),
                                                                  dvDocumentos.Rows(i).Cells("Origem1").Value.ToString, "C")

                FoiLancacoEmBancos = ChecarSejaFoiGeradoFinanceiroBo("CX_BANCO",
                                                                dvDocumentos.Rows(i).Cells("Doc").Value.ToString,
                                                                CInt(dvDocumentos.Rows(i).Cells("CClifor").Value.ToString),
                                                                CDbl(dvDocumentos.Rows(i).Cells("receber").Value.ToString),
                                                                FormatDateTime(dvDocumentos.Rows(i).Cells("DVenc").Value.ToString(), DateFormat.ShortDate),
                                                                dvDocumentos.Rows(i).Cells("Origem1").Value.ToString, "C")

                ' The amount rule is shared by every Como branch. Parcial posts Receber as
                ' entered; A Maior posts Saldo + Juro - Desc; any other DeForma posts Receber +
                ' Juro - Desc. Example: Saldo 100, Receber 80, Juro 5, Desc 2 gives 80 for
                ' Parcial, 103 for A Maior and 83 otherwise.
                Select Case Como.Trim
                    ' Caixa rows are queued as CX_CAIXA entries built by AddCaixa from the row's
                    ' Id, Doc, client code, the form's dtMov, the amount, CCOnta, DVenc and DDesc.
                    ' Nothing is posted until the second phase.
                    Case "Caixa"
                        If DeForma.Trim = "Parcial" Then
                            dtCaixa.Add(AddCaixa(
                                     Val(dvDocumentos.Rows(i).Cells("Id").Value.ToString),
                                     dvDocumentos.Rows(i).Cells("Doc").Value.ToString,
                                     Val(dvDocumentos.Rows(i).Cells("CClifor").Value.ToString),
                                     dtMov,
                                     CDbl(dvDocumentos.Rows(i).Cells("Receber").Value.ToString),
                                     Val(dvDocumentos.Rows(i).Cells("CCOnta").Value.ToString),
                                     CDate(dvDocumentos.Rows(i).Cells("DVenc").Value.ToString),
                                     DDesc))
                        ElseIf DeForma.Trim = "A Maior" Then
                            ' A Maior uses Saldo rather than Receber as its base. For example,
                            ' Saldo 250, Juro 10 and Desc 0 give 260 whatever Receber holds.
                            dtCaixa.Add(AddCaixa(
                                     Val(dvDocumentos.Rows(i).Cells("Id").Value.ToString),
                                     dvDocumentos.Rows(i).Cells("Doc").Value.ToString,
                                     Val(dvDocumentos.Rows(i).Cells("CClifor").Value.ToString),
                                     dtMov,
                                     CDbl(dvDocumentos.Rows(i).Cells("Saldo").Value.ToString) + CDbl(dvDocumentos.Rows(i).Cells("Juro").Value.ToString) - CDbl(dvDocumentos.Rows(i).Cells("Desc").Value.ToString),
                                     Val(dvDocumentos.Rows(i).Cells("CCOnta").Value.ToString),
                                     CDate(dvDocumentos.Rows(i).Cells("DVenc").Value.ToString),
                                     DDesc))
                        Else
                            dtCaixa.Add(AddCaixa(
                                     Val(dvDocumentos.Rows(i).Cells("Id").Value.ToString),
                                     dvDocumentos.Rows(i).Cells("Doc").Value.ToString,
                                     Val(dvDocumentos.Rows(i).Cells("CClifor").Value.ToString),
                                     dtMov,
                                     CDbl(dvDocumentos.Rows(i).Cells("Receber").Value.ToString) + CDbl(dvDocumentos.Rows(i).Cells("Juro").Value.ToString) - CDbl(dvDocumentos.Rows(i).Cells("Desc").Value.ToString),
                                     Val(dvDocumentos.Rows(i).Cells("CCOnta").Value.ToString),
                                     CDate(dvDocumentos.Rows(i).Cells("DVenc").Value.ToString), DDesc))
                        End If

                    ' Cofre rows take the same arguments and amount rule as Caixa, but they are
                    ' queued into dtCofre through addCofre.
                    Case "Cofre"
                        If DeForma.Trim = "Parcial" Then
                            dtCofre.Add(addCofre(
                                     Val(dvDocumentos.Rows(i).Cells("Id").Value.ToString),
                                     dvDocumentos.Rows(i).Cells("Doc").Value.ToString,
                                     Val(dvDocumentos.Rows(i).Cells("CClifor").Value.ToString),
                                     dtMov,
                                     CDbl(dvDocumentos.Rows(i).Cells("Receber").Value.ToString),
                                     Val(dvDocumentos.Rows(i).Cells("CCOnta").Value.ToString),
                                     CDate(dvDocumentos.Rows(i).Cells("DVenc").Value.ToString),
                                     DDesc))
                        ElseIf DeForma.Trim = "A Maior" Then
                            dtCofre.Add(addCofre(
                                     Val(dvDocumentos.Rows(i).Cells("Id").Value.ToString),
                                     dvDocumentos.Rows(i).Cells("Doc").Value.ToString,
                                     Val(dvDocumentos.Rows(i).Cells("CClifor").Value.ToString),
                                     dtMov,
                                     CDbl(dvDocumentos.Rows(i).Cells("Saldo").Value.ToString) + CDbl(dvDocumentos.Rows(i).Cells("Juro").Value.ToString) - CDbl(dvDocumentos.Rows(i).Cells("Desc").Value.ToString),
                                     Val(dvDocumentos.Rows(i).Cells("CCOnta").Value.ToString),
                                     CDate(dvDocumentos.Rows(i).Cells("DVenc").Value.ToString),
                                     DDesc))
                        Else
                            dtCofre.Add(addCofre(
                                     Val(dvDocumentos.Rows(i).Cells("Id").Value.ToString),
                                     dvDocumentos.Rows(i).Cells("Doc").Value.ToString,
                                     Val(dvDocumentos.Rows(i).Cells("CClifor").Value.ToString),
                                     dtMov,
                                     CDbl(dvDocumentos.Rows(i).Cells("Receber").Value.ToString) + CDbl(dvDocumentos.Rows(i).Cells("Juro").Value.ToString) - CDbl(dvDocumentos.Rows(i).Cells("Desc").Value.ToString),
                                     Val(dvDocumentos.Rows(i).Cells("CCOnta").Value.ToString),
                                     CDate(dvDocumentos.Rows(i).Cells("DVenc").Value.ToString),
                                     DDesc))
                        End If

                    ' Boleto and PIX/Transferência both go to dtBanco through AddBoleto. The only
                    ' difference is TPT, which stays empty for Boleto and is set to
                    ' PIX/Transferência for PIX. Unlike Caixa and Cofre, CConta goes through CInt
                    ' here and no DVenc is passed.
                    Case "Boleto", "PIX/Transferência"
                        Dim TPT As String = ""
                        'PIX/Transferência
                        'Crédito
                        'Cheque
                        'Cartão
                        If Como.Trim = "PIX/Transferência" Then
                            TPT = "PIX/Transferência"
                        End If
                        If DeForma.Trim = "Parcial" Then
                            dtBanco.Add(AddBoleto(
                                     Val(dvDocumentos.Rows(i).Cells("Id").Value.ToString),
                                     dvDocumentos.Rows(i).Cells("Doc").Value.ToString,
                                     Val(dvDocumentos.Rows(i).Cells("CClifor").Value.ToString),
                                     dtMov,
                                     CDbl(dvDocumentos.Rows(i).Cells("Receber").Value.ToString),
                                     CInt(dvDocumentos.Rows(i).Cells("CConta").Value.ToString),
                                     DDesc, TPT))
                        ElseIf DeForma.Trim = "A Maior" Then
                            dtBanco.Add(AddBoleto(
                                Val(dvDocumentos.Rows(i).Cells("Id").Value.ToString),
                                dvDocumentos.Rows(i).Cells("Doc").Value.ToString,
                                Val(dvDocumentos.Rows(i).Cells("CClifor").Value.ToString),
                                dtMov,
                                CDbl(dvDocumentos.Rows(i).Cells("Saldo").Value.ToString) + CDbl(dvDocumentos.Rows(i).Cells("Juro").Value.ToString) - CDbl(dvDocumentos.Rows(i).Cells("Desc").Value.ToString),
                                CInt(dvDocumentos.Rows(i).Cells("CConta").Value.ToString),
                                DDesc, TPT))
                        Else
                            dtBanco.Add(AddBoleto(
                                Val(dvDocumentos.Rows(i).Cells("Id").Value.ToString),
                                dvDocumentos.Rows(i).Cells("Doc").Value.ToString,
                                Val(dvDocumentos.Rows(i).Cells("CClifor").Value.ToString),
                                dtMov,
                                CDbl(dvDocumentos.Rows(i).Cells("Receber").Value.ToString) + CDbl(dvDocumentos.Rows(i).Cells("Juro").Value.ToString) - CDbl(dvDocumentos.Rows(i).Cells("Desc").Value.ToString),
                                CInt(dvDocumentos.Rows(i).Cells("CConta").Value.ToString),
                                DDesc, TPT))
                        End If

                    ' Crédito rows are not queued. AdicionarMovimentoBaixaCredito runs right away
                    ' for each row, with Doc, client code, amount, CConta and DVenc but without Id
                    ' or DDesc, so these postings happen before any queued list is posted.
                    Case "Crédito"
                        If DeForma.Trim = "Parcial" Then
                            AdicionarMovimentoBaixaCredito(dvDocumentos.Rows(i).Cells("Doc").Value.ToString,
                                                           Val(dvDocumentos.Rows(i).Cells("CClifor").Value.ToString),
                                                           CDbl(dvDocumentos.Rows(i).Cells("Receber").Value.ToString),
                                                           CInt(dvDocumentos.Rows(i).Cells("CConta").Value.ToString),
                                                           CDate(dvDocumentos.Rows(i).Cells("DVenc").Value.ToString))
                        ElseIf DeForma.Trim = "A Maior" Then
                            AdicionarMovimentoBaixaCredito(dvDocumentos.Rows(i).Cells("Doc").Value.ToString,
                                                           Val(dvDocumentos.Rows(i).Cells("CClifor").Value.ToString),
                                                           CDbl(dvDocumentos.Rows(i).Cells("Saldo").Value.ToString) + CDbl(dvDocumentos.Rows(i).Cells("Juro").Value.ToString) - CDbl(dvDocumentos.Rows(i).Cells("Desc").Value.ToString),
                                                           CInt(dvDocumentos.Rows(i).Cells("CConta").Value.ToString),
                                                           CDate(dvDocumentos.Rows(i).Cells("DVenc").Value.ToString))
                        Else
                            AdicionarMovimentoBaixaCredito(dvDocumentos.Rows(i).Cells("Doc").Value.ToString,
                                                           Val(dvDocumentos.Rows(i).Cells("CClifor").Value.ToString),
                                                           CDbl(dvDocumentos.Rows(i).Cells("Receber").Value.ToString) + CDbl(dvDocumentos.Rows(i).Cells("Juro").Value.ToString) - CDbl(dvDocumentos.Rows(i).Cells("Desc").Value.ToString),
                                                           CInt(dvDocumentos.Rows(i).Cells("CConta").Value.ToString),
                                                           CDate(dvDocumentos.Rows(i).Cells("DVenc").Value.ToString))
                        End If

                    ' Cheque rows are queued into dtCheque through AddCheque. They take the same
                    ' arguments as the bank branch, minus TPT.
                    Case "Cheque"
                        If DeForma.Trim = "Parcial" Then
                            dtCheque.Add(AddCheque(
                                     Val(dvDocumentos.Rows(i).Cells("Id").Value.ToString),
                                     dvDocumentos.Rows(i).Cells("Doc").Value.ToString,
                                     Val(dvDocumentos.Rows(i).Cells("CClifor").Value.ToString),
                                     dtMov,
                                     CDbl(dvDocumentos.Rows(i).Cells("Receber").Value.ToString),
                                     CInt(dvDocumentos.Rows(i).Cells("CConta").Value.ToString),
                                     DDesc))
                        ElseIf DeForma.Trim = "A Maior" Then
                            dtCheque.Add(AddCheque(
                                     Val(dvDocumentos.Rows(i).Cells("Id").Value.ToString),
                                     dvDocumentos.Rows(i).Cells("Doc").Value.ToString,
                                     Val(dvDocumentos.Rows(i).Cells("CClifor").Value.ToString),
                                     dtMov,
                                     CDbl(dvDocumentos.Rows(i).Cells("Saldo").Value.ToString) + CDbl(dvDocumentos.Rows(i).Cells("Juro").Value.ToString) - CDbl(dvDocumentos.Rows(i).Cells("Desc").Value.ToString),
                                     CInt(dvDocumentos.Rows(i).Cells("CConta").Value.ToString),
                                     DDesc))
                        Else
                            dtCheque.Add(AddCheque(
                                     Val(dvDocumentos.Rows(i).Cells("Id").Value.ToString),
                                     dvDocumentos.Rows(i).Cells("Doc").Value.ToString,
                                     Val(dvDocumentos.Rows(i).Cells("CClifor").Value.ToString),
                                     dtMov,
                                     CDbl(dvDocumentos.Rows(i).Cells("Receber").Value.ToString) + CDbl(dvDocumentos.Rows(i).Cells("Juro").Value.ToString) - CDbl(dvDocumentos.Rows(i).Cells("Desc").Value.ToString),
                                     CInt(dvDocumentos.Rows(i).Cells("CConta").Value.ToString),
                                     DDesc))
                        End If

                    ' Cartão rows are also queued into dtBanco through AddBoleto, with an empty
                    ' TPT and a trailing True. This first pass adds nothing to dtCartão.
                    Case "Cartão"
                        Dim TPT As String = ""
                        If DeForma.Trim = "Parcial" Then
                            ' The trailing True is the only thing in this AddBoleto call that
                            ' separates a Cartão entry from a Boleto entry with an empty TPT.
                            dtBanco.Add(AddBoleto(
                                     Val(dvDocumentos.Rows(i).Cells("Id").Value.ToString),
                                     dvDocumentos.Rows(i).Cells("Doc").Value.ToString,
                                     Val(dvDocumentos.Rows(i).Cells("CClifor").Value.ToString),
                                     dtMov,
                                     CDbl(dvDocumentos.Rows(i).Cells("Receber").Value.ToString),
                                     CInt(dvDocumentos.Rows(i).Cells("CConta").Value.ToString),
                                     DDesc, TPT, True))
                        ElseIf DeForma.Trim = "A Maior" Then
                            dtBanco.Add(AddBoleto(
                                Val(dvDocumentos.Rows(i).Cells("Id").Value.ToString),
                                dvDocumentos.Rows(i).Cells("Doc").Value.ToString,
                                Val(dvDocumentos.Rows(i).Cells("CClifor").Value.ToString),
                                dtMov,
                                CDbl(dvDocumentos.Rows(i).Cells("Saldo").Value.ToString) + CDbl(dvDocumentos.Rows(i).Cells("Juro").Value.ToString) - CDbl(dvDocumentos.Rows(i).Cells("Desc").Value.ToString),
                                CInt(dvDocumentos.Rows(i).Cells("CConta").Value.ToString),
                                DDesc, TPT, True))
                        Else
                            dtBanco.Add(AddBoleto(
                                Val(dvDocumentos.Rows(i).Cells("Id").Value.ToString),
                                dvDocumentos.Rows(i).Cells("Doc").Value.ToString,
                                Val(dvDocumentos.Rows(i).Cells("CClifor").Value.ToString),
                                dtMov,
                                CDbl(dvDocumentos.Rows(i).Cells("Receber").Value.ToString) + CDbl(dvDocumentos.Rows(i).Cells("Juro").Value.ToString) - CDbl(dvDocumentos.Rows(i).Cells("Desc").Value.ToString),
                                CInt(dvDocumentos.Rows(i).Cells("CConta").Value.ToString),
                                DDesc, TPT, True))
                        End If

                End Select

                ' Value is wrapped back to 0 once it reaches Maximum, so PerformStep keeps moving
                ' the bar instead of sitting at the top.
                If Pb.Value = Pb.Maximum Then Pb.Value = 0
                Pb.PerformStep()
            Next

            ' Second phase: each queued list is posted in a fixed order (Caixa, Cofre, Banco,
            ' Cheque, Cartão). An empty list is skipped without touching the bar.
            If dtCaixa.Count > 0 Then

                With Pb
                    .Minimum = 0
                    .Value = 0
                    .Step = 1
                    .Maximum = dtCaixa.Count
                    .Visible = True
                    .DisplayFormat = "{0}% Terminando  !!!"
                End With
                For Each item As Key.Entidades.CX_CAIXA In dtCaixa
                    Dim T As New Key.Entidades.CX_CAIXA
                    T = item
                    ' AdicionarMovimentoCaixa receives the entry and its Doc, and a False result
                    ' is turned into an exception naming Doc and CClifor. Entries posted earlier
                    ' in this run stay posted, and the Catch skips every later list and the grid
                    ' update.
                    Dim ok As Boolean = AdicionarMovimentoCaixa(T, item.Doc)
                    If Not ok Then
                        Throw New Exception("Não foi possível efetuar lançamento em Caixa do Documento : " & item.Doc & ", do cliente : " & item.CClifor & vbNewLine & "Contacte o Suporte e informe o erro.")
                    End If
                Next
                ' The bar steps once per list after its loop, not once per entry, so with Maximum
                ' set to the entry count it advances by a single unit per list.
                If Pb.Value = Pb.Maximum Then Pb.Value = 0
                Pb.PerformStep()
            End If

            If dtCofre.Count > 0 Then

                With Pb
                    .Minimum = 0
                    .Value = 0
                    .Step = 1
                    .Maximum = dtCofre.Count
                    .Visible = True
                    .DisplayFormat = "{0}% Terminando  !!!"
                End With
                For Each item As Key.Entidades.CX_COFRE In dtCofre
                    Dim T As New Key.Entidades.CX_COFRE
                    T = item
                    ' Cofre entries are identified by Origem2 instead of Doc, both in the call and
                    ' in the failure message.
                    Dim ok As Boolean = AdicionarMovimentoCofre(T, item.Origem2)
                    If Not ok Then
                        Throw New Exception("Não foi possível efetuar lançamento em Cofre do Documento : " & item.Origem2 & ", do cliente : " & item.CCLifor & vbNewLine & "Contacte o Suporte e informe o erro.")
                    End If
                Next
                If Pb.Value = Pb.Maximum Then Pb.Value = 0
                Pb.PerformStep()
            End If

            If dtBanco.Count > 0 Then
                With Pb
                    .Minimum = 0
                    .Value = 0
                    .Step = 1
                    .Maximum = dtBanco.Count
                    .Visible = True
                    .DisplayFormat = "{0}% Terminando  !!!"
                End With
                For Each item As Key.Entidades.CX_BANCO In dtBanco
                    Dim T As New Key.Entidades.CX_BANCO
                    T = item
                    ' dtBanco holds Boleto, PIX and Cartão entries alike, so all three are posted
                    ' here through AdicionarMovimentoBoleto. The failure message reports COrigem
                    ' as the client.
                    Dim ok As Boolean = AdicionarMovimentoBoleto(T, item.Doc)
                    If Not ok Then
                        Throw New Exception("Não foi possível efetuar lançamento em Boleto do Documento : " & item.Doc & ", do cliente : " & item.COrigem & vbNewLine & "Contacte o Suporte e informe o erro.")
                    End If
                Next
                If Pb.Value = Pb.Maximum Then Pb.Value = 0
                Pb.PerformStep()
            End If

            If dtCheque.Count > 0 Then
                With Pb
                    .Minimum = 0
                    .Value = 0
                    .Step = 1
                    .Maximum = dtCheque.Count
                    .Visible = True
                    .DisplayFormat = "{0}% Terminando  !!!"
                End With
                For Each item As Key.Entidades.CX_CHEQUE In dtCheque
                    Dim T As New Key.Entidades.CX_CHEQUE
                    T = item
                    ' Cheque failures report CEmit as the client. This block has no progress step
                    ' after its loop.
                    Dim ok As Boolean = AdicionarMovimentoCheque(T, item.Doc)
                    If Not ok Then
                        Throw New Exception("Não foi possível efetuar lançamento em Cheques do Documento : " & item.Doc & ", do cliente : " & item.CEmit & vbNewLine & "Contacte o Suporte e informe o erro.")
                    End If
                Next
            End If

            ' Posts whatever dtCartão holds through AdicionarMovimentoCartao, identified by DOC.
            ' Because the first pass routes Cartão rows to dtBanco, this list holds only entries
            ' it already had when the method began.
            If dtCartão.Count > 0 Then
                With Pb
                    .Minimum = 0
                    .Value = 0
                    .Step = 1
                    .Maximum = dtCartão.Count
                    .Visible = True
                    .DisplayFormat = "{0}% Terminando  !!!"
                End With
                For Each item As Key.Entidades.CX_CARTAO In dtCartão
                    Dim T As New Key.Entidades.CX_CARTAO
                    T = item
                    Dim ok As Boolean = AdicionarMovimentoCartao(T, item.DOC)
                    If Not ok Then
                        Throw New Exception("Não foi possível efetuar lançamento em Cartão do Documento : " & item.DOC & ", do cliente : " & item.CCLifor & vbNewLine & "Contacte o Suporte e informe o erro.")
                    End If
                Next
                If Pb.Value = Pb.Maximum Then Pb.Value = 0
                Pb.PerformStep()
            End If

            '--------------------------------------------------------------------------------------------------------

            'ATUALIZANDO A LISTA COM AS CONTAS BAXADAS.
            '--------------------------------------------------------------------------------------------------------

            With Pb
                .Minimum = 0
                .Value = 0
                .Step = 1
                .Maximum = dvDocumentos.RowCount
                .Visible = True
                .DisplayFormat = "{0}% Terminando  !!!"
            End With

            ' Third pass, reached only after every posting succeeded. Each row up to the first ID
            ' of 0 is passed to AddBaixaGrid with its row index; the stop rule matches the first
            ' pass, so the same rows are covered.
            For i = 0 To dvDocumentos.RowCount - 1


                If Val(dvDocumentos.Rows(i).Cells("ID").Value) = 0 Then
                    Exit For
                End If
                Dim Como As String = dvDocumentos.Rows(i).Cells("Como").Value.ToString
                Dim DeForma As String = dvDocumentos.Rows(i).Cells("DeForma").Value.ToString
                Dim tipoTITULO As String = ""

                ' Maps Como to the title-type code sent to AddBaixaGrid. Caixa and Cofre share
                ' DIN, Crédito is OUT, Boleto BOL, Cartão CCD, Cheque CHQ and PIX/Transferência
                ' BCO, and any other Como leaves the code empty. Boleto and PIX share dtBanco for
                ' posting but get different codes here.
                Select Case Como.Trim
                    Case "Caixa", "Cofre"
                        tipoTITULO = "DIN"
                    Case "Crédito"
                        tipoTITULO = "OUT"
                    Case "Boleto"
                        tipoTITULO = "BOL"
                    Case "Cartão"
                        tipoTITULO = "CCD"
                    Case "Cheque"
                        tipoTITULO = "CHQ"
                    Case "PIX/Transferência"
                        tipoTITULO = "BCO"
                End Select

                AddBaixaGrid(i, tipoTITULO)
                If Pb.Value = Pb.Maximum Then Pb.Value = 0
                Pb.PerformStep()
            Next

            ' Shown only when all three passes finish without an exception. The form closes as
            ' soon as this dialog is dismissed.
            frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.",
                                                 "Já efetuamos as baixas das contas selecionadas.", enumIcones.Confirmar)
            frmModalGlobal.ShowDialog()
            Me.Close()
        Catch ex As Exception
            ' Reached from any exception in this method, including failed conversions and a False
            ' posting result. The bar is hidden and zeroed before the error dialog appears, and
            ' the form stays open.
            Pb.Visible = False
            Pb.Value = 0
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.",
                                                 ex.Message, enumIcones.erro)
            frmModalGlobal.ShowDialog()
        Finally
            ' Finally runs on every exit, including the early Exit Sub paths, so the bar always
            ' ends hidden and at 0.
            Pb.Visible = False
            Pb.Value = 0
        End Try
    End Sub

End Class
