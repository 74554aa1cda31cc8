' Reduces each receivable installment of the sale document typed in txtDOC by a given percentage,
' for an operation whose first dtCOI row is flagged AReceber or AVista. Installments come from the
' sales BLL. Each is looked up in the finance BLL, written back with reduced amounts, and logged.
' The BLL objects live in form-level fields that are cleared when the method ends.
Imports Key.LOG
Imports Financeiro.BLL

Partial Public Class frmNFSe
    Inherits System.Windows.Forms.Form


    Sub AlterarFinanceiro(PorcentagemAbaterDoFinanceiro As Double)


        Try

            ' Only the first dtCOI row is read, so dtCOI must already be loaded with at least one
            ' row.
            If CBool(dtCOI.Rows(0)("AReceber")) OrElse CBool(dtCOI.Rows(0)("AVista")) Then

                ' Runs for every flagged operation, before the CContaC1 check, so it still runs
                ' when no receivables are changed.
                ExcluirApenasCaixa_caixa()

                ' An empty CContaC1 skips every receivable adjustment.
                If dtCOI.Rows(0)("CContaC1").ToString <> "" Then
                    _ObterDadosDocumento = New Vendas.BLL.ObterDadosDocumentoBo


                    ' Queries sale documents matching txtDOC with today's date as both range
                    ' bounds, asking for the receivable installments in descending order.
                    dsDadosDocumento = _ObterDadosDocumento.ObterDadosDocumento(FormatDateTime(Now, DateFormat.ShortDate), FormatDateTime(Now, DateFormat.ShortDate), txtDOC.Text.Trim, "", "VENDA", "", True, 0, False, False, 0, "DEmis", False, False, 0, "", "", "", "", "", 0.0, "", "", Nothing, Nothing, Nothing, "", "", "", Vendas.BLL.ObterDadosDocumentoBo.TipoDoc.AReceber, Nothing, "", "", Vendas.BLL.ObterDadosDocumentoBo.TipoVenda.Descendente, 0)

                    If dsDadosDocumento.Tables("PARCELAS").Rows.Count > 0 Then


                        ' Each installment row's Doc value is the key used to find its receivable
                        ' in the finance module.
                        For Each drAreceber As DataRow In dsDadosDocumento.Tables("PARCELAS").Rows

                            Dim NumeroDoc As String = drAreceber("Doc").ToString

                            _ObterRelacaoContasAReceber = New Financeiro.BLL.ObterRelacaoContasAReceberBo
                            Dim dtContas As DataTable = _ObterRelacaoContasAReceber.ObterRelacaoContasAReceber(0, "", NumeroDoc.Trim, Nothing, Nothing, 0, "", "", Nothing, Nothing, Nothing, 0.0, "", "", "", "", "", 0.0, "DVenc", 0, Nothing, 0, "", False, "", "", True, 0, 0, 0, 0, True, False, Nothing, False)

                            ' When several receivables match, only the first row is changed. When
                            ' none match, the installment is skipped silently.
                            If dtContas.Rows.Count > 0 Then


                                ' Values are rounded to two decimals before the percentage is
                                ' applied.
                                Dim SaldoAreceberAlterar As Double = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dtContas.Rows(0)("Saldo").ToString), 2)
                                Dim ValorAreceberAlterar As Double = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dtContas.Rows(0)("Valor").ToString), 2)

                                SaldoAreceberAlterar = SaldoAreceberAlterar - ((SaldoAreceberAlterar * PorcentagemAbaterDoFinanceiro) / 100)
                                ' For example, a Valor of 200.00 with
                                ' PorcentagemAbaterDoFinanceiro 10 gives 200 - (200 * 10 / 100) =
                                ' 180.
                                ValorAreceberAlterar = ValorAreceberAlterar - ((ValorAreceberAlterar * PorcentagemAbaterDoFinanceiro) / 100)


                                Try
                                    _AlterarAReceber = New Financeiro.BLL.AlterarAReceberBo
                                    _Areceber = New Key.Entidades.AReceber
                                    _Areceber.ID = dtContas.Rows(0)("ID")

                                    ' Both Saldo and Valor receive the reduced Valor figure.
                                    _Areceber.Saldo = ValorAreceberAlterar
                                    _Areceber.Valor = ValorAreceberAlterar

                                    _AlterarAReceber._AReceber = _Areceber

                                    Dim RetornoAlterarAReceber As Boolean = _AlterarAReceber.AlterarAReceber

                                    ' A False result is turned into an exception so the catch
                                    ' below reports this installment, and the loop then moves on
                                    ' to the next one.
                                    If RetornoAlterarAReceber = False Then
                                        Throw New Financeiro.BLL.AlterarAReceberExceptions
                                    End If

                                    ' One log entry is written per changed installment. It is
                                    ' filed under a name built from the user code, user name and
                                    ' today's date.
                                    _log = New KeyLog
                                    Dim cUsuarioNFe As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Now, DateFormat.ShortDate).ToString, True, True)
                                    Me.msgLog = "Alterou Contas à Receber pela Operação Documento : " & Me.txtDOC.Text & ", porque o valor líquido retornado do processo da NFS-e estava diferente do valor gravado na base de dados." & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Now, DateFormat.GeneralDate)
                                    _log.Log(Me._pathApp & "\LOG\", Me.msgLog, cUsuarioNFe)
                                    _log = Nothing
                                Catch ex As Financeiro.BLL.AlterarAReceberExceptions
                                    ' Shows the failing installment's number and does not stop the
                                    ' remaining installments.
                                    frmModalGlobal = New Solar.Core.MetroMessageBox("Ocorreu um problema inesperado.", "Não conseguimos gravar as alterações no Documento / Parcela : " & NumeroDoc.Trim, Solar.Enums.TypeMsgModal_.TYPE_MSG_ERRO, 0, "", "", False, False, "")
                                    frmModalGlobal.ShowDialog()
                                End Try

                            End If

                        Next

                    End If


                End If
            End If
        Catch ex As Financeiro.BLL.AlterarAReceberExceptions
            ' Reached only when this exception type is raised outside the inner Try.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Ocorreu um problema inesperado.", "Problema manipula pacela(s) do Contas à Receber do Financeiro desta Operação.", Solar.Enums.TypeMsgModal_.TYPE_MSG_AVISO, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Enums.TypeMsgModal_.TYPE_MSG_AVISO, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Clears the shared form fields on every exit path, whether or not an error occurred,
            ' so later calls start from fresh objects.
            _ObterRelacaoContasAReceber = Nothing
            _CX_CAIXA = Nothing
            _Areceber = Nothing
            _CX_RECEBIDAS = Nothing
            _ObterInformacaoPosicaoDoCaixaBo = Nothing
            System.GC.Collect()
        End Try



    End Sub

End Class
