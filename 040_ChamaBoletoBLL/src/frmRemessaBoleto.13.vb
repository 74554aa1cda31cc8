' Reconciles a grid of bank return rows against open receivables, and also holds a form launcher
' and a number generator. Button8 first drops non-settlement rows, then loads every receivable
' once into a DataView and, for each bank row, filters it by payer document plus a bank-specific
' rewrite of the nosso numero. When the grid row is still marked "N", it falls back to matching on
' name, due date, value and seu numero. Matches copy receivable fields into the grid and set the
' Baixar flag, and a final pass clears Baixar where no receivable was found or the tariff check
' fails.
Imports Solar.Core
Imports Financeiro.BLL
Imports Key.Entidades
Imports Loguin.Entidades
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmRemessaBoleto
    Inherits System.Windows.Forms.Form

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
' Removing a row shifts the later indices, so after each removal the scan jumps back here and
' restarts from row 0 instead of continuing the For loop.
Leitura:


        Try


            ' Only rows with Banco > 0 are checked here; a row is kept when its upper-cased
            ' description contains "LIQUID", and rows with Banco <= 0 are never removed.
            For i_a As Integer = 0 To dvRetorno.RowCount - 1
                If (CInt(dvRetorno.Rows(i_a).Cells("Banco").Value) > 0) Then
                    Dim Aux_IDAR As String = dvRetorno.Rows(i_a).Cells("IDAR").Value.ToString
                    Dim Aux_Descricao As String = dvRetorno.Rows(i_a).Cells("Descricao").Value.ToString.Trim.ToUpper
                    If (Not Aux_Descricao.Trim.Contains("LIQUID")) Then
                        dvRetorno.Rows.RemoveAt(i_a)

                        GoTo Leitura
                    End If
                End If
            Next


            ' If the load below fails, the error is swallowed and dw stays Nothing, so the first
            ' dw.ToTable raises and the outer handler shows the message box.
            Dim dw As DataView


            Dim dt As New DataTable
            Dim filtro As String = String.Empty


            Try

                _ObterRelacaoContasAReceber = New ObterRelacaoContasAReceberBo
                ' The receivables list is fetched once here and then narrowed in memory with
                ' RowFilter for each grid row, rather than queried row by row.
                dt = _ObterRelacaoContasAReceber.ObterRelacaoContasAReceber(0, "", "", Nothing, Nothing, 0, "", "", Nothing, Nothing, Nothing, 0, "S", "S", "", "", "", 0, "DVenc", 0, Nothing, 0, "", False, "", "", True, 0, 0, 0, 0, True, False, Nothing, False)


                dw = New DataView(dt)
            Catch ex As Exception

            End Try


            dvRetorno.DataSource = odsRet
            Dim Aux_SeuNUmero As String = ""
            ' Baixar is reset to False for each row before matching; the first row whose Banco is
            ' not above 0 ends the loop, so the rows after it are not matched.
            For i As Integer = 0 To dvRetorno.RowCount - 1
                dvRetorno.Rows(i).Cells("Baixar").Value = False

                If (CInt(dvRetorno.Rows(i).Cells("Banco").Value) > 0) Then

                    Dim Aux_NossoNumero As String = dvRetorno.Rows(i).Cells("NossoNumero").Value.ToString
                    Aux_SeuNUmero = Aux_NossoNumero
                    ' The nosso numero is rewritten into the form stored in Origem2 for the bank;
                    ' code 1 leaves it unchanged and any other code not listed keeps the raw
                    ' value.
                    Select Case CInt(dvRetorno.Rows(i).Cells("Banco").Value)
                        Case 748
                            Dim auxx As String = ExtencaoSolar.Left(Aux_NossoNumero, 2) & "/"
                            ' Without a slash, e.g. "251234567" becomes "25" & "/" & "123456" &
                            ' "-" & "7" = "25/123456-7"; Substring(2, 6) needs at least 8
                            ' characters or it throws.
                            If (Not Aux_NossoNumero.Contains("/")) Then
                                auxx &= Aux_NossoNumero.Substring(2, 6) & "-" & ExtencaoSolar.Right(Aux_NossoNumero, 1)
                                Aux_NossoNumero = auxx
                                Aux_SeuNUmero = Mid(Aux_NossoNumero.Trim, 3, 6)
                            Else
                                auxx = Aux_NossoNumero.Trim

                                Aux_NossoNumero = auxx
                                Aux_SeuNUmero = Mid(Aux_NossoNumero.Trim, 4, 6)
                            End If


                        Case 104
                            Dim auxx As String
                            auxx = ExtencaoSolar.Left(Aux_NossoNumero, 17) & "-" & ExtencaoSolar.Right(Aux_NossoNumero, 1)
                        Case 1
                            Aux_NossoNumero = Aux_NossoNumero
                        Case 237

                            ' The first two characters plus "/" are joined to
                            ' PegarParteDeUmaString's result, and then its last character is
                            ' swapped for the original's last character.
                            Dim auxx As String = ExtencaoSolar.Left(Aux_NossoNumero, 2) & "/"
                            auxx &= PegarParteDeUmaString(Aux_NossoNumero, "/")
                            Aux_NossoNumero = ExtencaoSolar.Left(auxx, auxx.Length - 1) & ExtencaoSolar.Right(Aux_NossoNumero, 1)
                    End Select
                    Dim docPagador As String = PegaNUmerodeumaString(dvRetorno.Rows(i).Cells("CPFCNPJPagador").Value.ToString.Trim)

                    ' More than 11 characters is treated as a CNPJ padded to 14, otherwise as a
                    ' CPF padded to 11; an invalid document becomes "", which turns the filter
                    ' into CPFCNPJ Like '%%' and leaves the match to Origem2 alone.
                    If (docPagador.Length > 11) Then
                        docPagador = docPagador.ZeroFill(14)
                        If (Not ValidaCNPJ(docPagador)) Then
                            docPagador = ""
                        End If
                    Else
                        docPagador = docPagador.ZeroFill(11)
                        If (Not validaCPF(docPagador)) Then
                            docPagador = ""
                        End If

                    End If
                    Try

                        ' Single quotes are doubled so the nosso numero cannot break the DataView
                        ' expression string.
                        filtro = "CPFCNPJ Like '%" & docPagador & "%' and Origem2 Like '%" & Aux_NossoNumero.Replace("'", "''") & "%'"
                        dw.RowFilter = filtro
                    Catch ex As Exception

                    End Try



                    ' When several receivables match, only the first row of the filtered table is
                    ' used.
                    dtAreceber = dw.ToTable


                    If (dtAreceber.Rows.Count > 0) Then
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
                        ' For bank 756 a matched row is marked for Baixar only when Motivo is 6;
                        ' for every other bank any match marks it.
                        If (CInt(dvRetorno.Rows(i).Cells("Banco").Value) = 756) Then
                            If (CInt(dvRetorno.Rows(i).Cells("Motivo").Value) = 6) Then
                                dvRetorno.Rows(i).Cells("Baixar").Value = True
                            Else
                                dvRetorno.Rows(i).Cells("Baixar").Value = False
                            End If
                        Else
                            dvRetorno.Rows(i).Cells("Baixar").Value = True

                        End If


                    End If


                    ' The fallback runs only when TemAr already reads "N"; a match found above has
                    ' set it to "S", so the fallback is skipped.
                    If (dvRetorno.Rows(i).Cells("TemAr").Value = "N") Then


                        Dim AuxSeuNumero As String = ""
                        Dim auxVencimento As String = ""
                        Dim Aux_NCLifor As String = ""
                        Dim Aux_Valor As Double = 0
                        AuxSeuNumero = PegaNUmerodeumaString(dvRetorno.Rows(i).Cells("SeuNumero").Value.ToString.Trim)
                        ' The due date goes to a short-date string and back to Date so it can be
                        ' written as #MM/dd/yyyy#, the literal form DataView expressions expect
                        ' whatever the machine culture is.
                        auxVencimento = FormatDateTime(dvRetorno.Rows(i).Cells("Vencimento").Value.ToString.Trim, DateFormat.ShortDate)
                        ' Only the first 10 characters of the name are compared with Like, e.g.
                        ' "ALFA BETA GAMA" gives NCLifor Like '%ALFA BETA%'.
                        Aux_NCLifor = ExtencaoSolar.Left(dvRetorno.Rows(i).Cells("Pessoa").Value.ToString.Trim, 10)
                        Aux_Valor = dvRetorno.Rows(i).Cells("Valor").Value.ToString
                        Dim Aux_finalLInha As String = ""
                        Dim vencimentoFormadao As Date = FormatDateTime(auxVencimento, DateFormat.ShortDate)
                        Aux_finalLInha = "#" & vencimentoFormadao.ToString("MM/dd/yyyy") & "#"
                        Try


                            filtro = "NCLifor Like '%" & Aux_NCLifor.Trim.Replace("'", "''") & "%' and " & " DVenc = " & Aux_finalLInha & " and Valor =" & ReverteDecimel(Aux_Valor.ToString) & " and Origem1 Like '%" & AuxSeuNumero & "%'"
                            dw.RowFilter = filtro
                        Catch ex As Exception

                        End Try


                        Dim dtTemAr As DataTable
                        dtTemAr = dw.ToTable
                        If (dtTemAr.Rows.Count > 0) Then
                            dvRetorno.Rows(i).Cells("TemAR").Value = "S"
                            ' The grid's nossonumero is replaced with the value taken from the
                            ' matched receivable's Origem2.
                            dvRetorno.Rows(i).Cells("nossonumero").Value = PegaNUmerodeumaString(dtTemAr.Rows(0).Item("Origem2").ToString)
                            dvRetorno.Rows(i).Cells("pessoa").Value = dtTemAr.Rows(0).Item("NClifor").ToString
                            dvRetorno.Rows(i).Cells("IDAR").Value = CInt(dtTemAr.Rows(0).Item("ID").ToString)
                            dvRetorno.Rows(i).Cells("idCClifor").Value = CInt(dtTemAr.Rows(0).Item("CClifor").ToString)
                            dvRetorno.Rows(i).Cells("CConta").Value = CInt(dtTemAr.Rows(0).Item("CConta").ToString)

                            dvRetorno.Rows(i).Cells("Doc").Value = dtTemAr.Rows(0).Item("Doc").ToString
                            dvRetorno.Rows(i).Cells("NNUMERO").Value = dtTemAr.Rows(0).Item("Origem2").ToString
                            dvRetorno.Rows(i).Cells("Forma").Value = dtTemAr.Rows(0).Item("Forma").ToString
                            dvRetorno.Rows(i).Cells("DVencAR").Value = dtTemAr.Rows(0).Item("DVenc").ToString
                            dvRetorno.Rows(i).Cells("CCusto").Value = CInt(dtTemAr.Rows(0).Item("CCusto").ToString)
                            If (CInt(dvRetorno.Rows(i).Cells("Banco").Value) = 756) Then
                                If (CInt(dvRetorno.Rows(i).Cells("Motivo").Value) = 6) Then
                                    dvRetorno.Rows(i).Cells("Baixar").Value = True
                                Else
                                    dvRetorno.Rows(i).Cells("Baixar").Value = False
                                End If
                            Else
                                dvRetorno.Rows(i).Cells("Baixar").Value = True

                            End If
                        Else
                            ' No fallback match leaves the row unmarked so it cannot be settled.
                            dvRetorno.Rows(i).Cells("Baixar").Value = False
                        End If
                    End If

                    ' dw already holds the loaded data, so releasing the business object for each
                    ' row does not affect the matching of later rows.
                    _ObterRelacaoContasAReceber = Nothing
                    GC.Collect()
                Else
                    Exit For
                End If

            Next


            ' This pass stops at the first row whose nossonumero is empty.
            For i As Integer = 0 To dvRetorno.RowCount - 1

                If (dvRetorno.Rows(i).Cells("nossonumero").Value.ToString <> "") Then
                    If (dvRetorno.Rows(i).Cells("TemAR").Value.ToString.ToString.Trim = "N") Then
                        dvRetorno.Rows(i).Cells("Baixar").Value = False

                    End If

                    ' When isNumero returns 0 for the tariff, Baixar is cleared for every bank
                    ' except 756, which the earlier Motivo rule governs instead.
                    If (isNumero(dvRetorno.Rows(i).Cells("Tarifa").Value.ToString.Trim) = 0) Then

                        If (Not (CInt(dvRetorno.Rows(i).Cells("Banco").Value) = 756)) Then

                            dvRetorno.Rows(i).Cells("Baixar").Value = False
                        End If
                    End If
                Else

                    Exit For
                End If

            Next


        Catch ex As Exception
            ' Any error in the routine ends it here; the rows already removed or updated keep
            ' their changes.
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

    End Sub

    Private Sub picFluxo_Click(sender As Object, e As EventArgs)
        ' The wait message is shown before the form is built and closed right after Show; Show is
        ' not modal, so it closes once the form appears rather than when the form is closed.
        Global.Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim Form As New View.Financeiro.frmFluxoFinanceiro
        ' This value is assigned through the type name, so it is a Shared member that every
        ' instance of that form sees, not only the one created here.
        View.Financeiro.frmFluxoFinanceiro.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada

        Form.executavelUninfe = executavelUninfe
        Form.dtConfigGeral = dtConfigGeral
        Form._pathApp = _pathApp
        Form.permissaoUsuario = permissaoUsuario
        Form.usuario = usuario
        Form.DadosEmpresaLogada = DadosEmpresaLogada
        Form.LinhaConexao = LinhaConexao
        Form.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        Form.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada


        Form.Show()

        Global.Wait.BLL.Wait.Close()

    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click

        Try
            Dim numOrigem As String = ""

            ' A new business object is created on each click, and "CX_RECEBIDAS" is passed to
            ' ObterNumeroRandonico; whatever it returns is shown in txtAgrup.
            _VerificarSeoNumeroOrigemEstaUsado = New VerificarSeoNumeroOrigemEstaUsadoBo
            numOrigem = _VerificarSeoNumeroOrigemEstaUsado.ObterNumeroRandonico("CX_RECEBIDAS")
            txtAgrup.Text = numOrigem

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()


        Finally
            ' The reference is cleared in Finally so it is dropped whether the call succeeded or
            ' failed.
            _VerificarSeoNumeroOrigemEstaUsado = Nothing

        End Try


    End Sub


End Class
