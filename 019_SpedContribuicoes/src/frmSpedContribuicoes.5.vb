' Builds two groups of EFD-Contribuições records for the form: the service-document block (A010
' with its A100 documents and A170 items) from the loaded sales and product-movement tables, and
' the 0500 chart-of-accounts record. The A010 builder walks each sale row in dtSaidasS and looks
' up that document's products through dvProdutosESV. It reads the PIS and COFINS rates from the
' shared dv view under keys 1107 and 1109. Both builders rely on form-level fields, which must be
' loaded before either is called. The account code "04" written on every A170 item is the one that
' F_REGISTRO_0500 registers.
Imports Vendas.BLL
Imports System.Data.OleDb
Imports SpedPisCofins
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmSpedContribuicoes
    Inherits System.Windows.Forms.Form

#Region "BLOCO A - FOLHAS DO 141\"

    ''' <summary>
    ''' Returns a list holding exactly one A010 for the given CNPJ. Every qualifying sale becomes
    ''' one A100 inside it, and each matched product row becomes an A170 under that A100. If
    ''' dtSaidasS has no qualifying rows, the A010 is still returned, with no documents.
    ''' </summary>
    Function F_REGISTRO_A010(ByVal CNPJ As String) As List(Of REGISTRO_A010)
        Try
            ' Holds the Doc values already turned into an A100, so a document that appears in
            ' several sale rows is emitted once; the check is on Doc alone, not on the client.
            Dim NumDocs As New List(Of String)
            Dim regList As New List(Of REGISTRO_A010)
            With regList
                Dim reg As New REGISTRO_A010
                With reg
                    .CNPJ = CNPJ

                    ' Also works as a status filter: a row is used only if its status is non-empty
                    ' and does not contain "CANCEL", which covers "CANCELADA" as well.
                    For Each presc As DataRow In dtSaidasS.Rows
                        Dim DOC = presc("Doc").ToString

                        'EXCETO SAIDAS CANCELADAS
                        If presc("STATUS").ToString <> "CANCELADA" AndAlso presc("STATUS").ToString <> "" AndAlso presc("STATUS").ToString.Contains("CANCEL") = False Then

                            If NumDocs.Contains(DOC) = False Then

                                Dim tipoReg As String
                                tipoReg = presc("Tipo").ToString

                                ' Returns, transfers and miscellaneous exits get no A100 and are
                                ' not added to NumDocs, so they never block a later row with the
                                ' same Doc.
                                If tipoReg = "DEVOL" OrElse tipoReg = "TRANSF" OrElse tipoReg = "DIVERSO" Then
                                    'pula (continue)
                                Else
                                    NumDocs.Add(DOC)

                                    With .REG_A100
                                        Dim mov As New REGISTRO_A100
                                        With mov
                                            .IND_OPER = T_IND_OPER._1_OPERACOES_FORNECIMENTO_DE_SERVICO
                                            .IND_EMIT = T_IND_EMIT._0_EMISSAO_PROPRIA
                                            ' The participant code is "CLI" followed by the client
                                            ' code from the sale row.
                                            .COD_PART = "CLI" & presc("CCLifor").ToString.ZeroFill(5)
                                            .COD_SIT = Format(0, "00")
                                            .SER = "01"
                                            .SUBS = ""

                                            .NUM_DOC = DOC.PegaNUmerodeumaString
                                            If Not IsDBNull(presc("DOCNFE").ToString.Trim) Then .CHV_NFSE = presc("DOCNFE").ToString.Trim
                                            .DT_DOC = presc("DEmis").ToString.Trim
                                            .DT_EXE_SERV = presc("DEmis").ToString.Trim
                                            .VL_DOC = presc("VDoc").ToString.Trim
                                            ' "AV" marks payment in cash and gives 0; any other
                                            ' value, including empty, gives 1.
                                            .IND_PGTO = If(presc("TRcbto").ToString.Trim = "AV", 0, 1)

                                            .VL_DESC = presc("Desc").ToString.Trim




                                            'LANÇOS ITENS
                                            'LANÇOS ITENS
                                            'LANÇOS ITENS


                                            Dim Retornou As Boolean = False

                                            Dim dtPegaProdutos As DataTable
                                            ' Filters the product view by document, emission date
                                            ' and client. If the filter matches nothing, the loop
                                            ' runs once more, and a second empty result throws the
                                            ' explanatory exception instead of emitting a document
                                            ' with no items.
                                            Do

                                                Dim dataMov As String = presc("DEmis").ToString.Trim
                                                ' DataView filter expressions need dates as
                                                ' #month/day/year# literals, so DEmis is parsed and
                                                ' rewritten in MM/dd/yyyy form whatever the
                                                ' machine's culture is.
                                                dataMov = "#" & CDate(FormatDateTime(CDate(dataMov), DateFormat.ShortDate)).ToString("MM/dd/yyyy") & "#"

                                                ' Val turns the client text into a number so the
                                                ' comparison with CCLIFOR is numeric; text that is
                                                ' not numeric becomes 0.
                                                filtroOut = "DOC = '" & presc("Doc").ToString.Trim & "' and DEmis = " & dataMov & " and CCLIFOr = " & Val(presc("CClifor").ToString.Trim)

                                                dvProdutosESV.RowFilter = filtroOut

                                                dtPegaProdutos = New DataTable
                                                dtPegaProdutos = dvProdutosESV.ToTable
                                                ' The shared product view is reset straight after
                                                ' copying, so later lookups start from an unfiltered
                                                ' view.
                                                dvProdutosESV.RowFilter = ""


                                                If dtPegaProdutos.Rows.Count > 0 Then
                                                    Exit Do
                                                Else
                                                    If Retornou Then
                                                        Throw New Exception("Erro no Documento de SAIDA " & presc("DOC").ToString.Trim & " do CNPJ : " & CNPJ & vbCrLf & " O Que ocorre é que a data de MOVIMENTO e EMISSÃO podem estar divergentes do esperado, ou os códigos informados do participante estão diferentes nas tabelas de vendas e movimento de produtos e por este motivo não poderemos prosseguir.")
                                                    End If
                                                    Retornou = True

                                                End If

                                            Loop


                                            ' Totals the discount (aDesc) and gross value (VTot)
                                            ' of the matched products for this Doc and client,
                                            ' rounded to two decimals. isNumero, an extension, is
                                            ' applied to each sum's text before formatting.
                                            Dim vDesc = FormatNumber( _
                          (dtPegaProdutos.Compute("SUM(aDesc)", _
                                                  "DOC='" & presc("Doc").ToString.Trim & "' and CCLIFOR =" & Val(presc("CCLifor").ToString.Trim)).ToString.isNumero), 2).ToString

                                            Dim Vtot = FormatNumber( _
                                                (dtPegaProdutos.Compute("SUM(VTot)", _
                                                  "DOC='" & presc("Doc").ToString.Trim & "' and CCLIFOR =" & Val(presc("CCLifor").ToString.Trim)).ToString.isNumero), 2).ToString


                                            ' The PIS and COFINS base is gross minus discount:
                                            ' product totals of 150 with discounts of 10 give a
                                            ' base of 140 for both taxes.
                                            .VL_BC_PIS = Vtot - vDesc
                                            .VL_BC_COFINS = Vtot - vDesc

                                            ' The rates come from the row of dv whose CHAVE is
                                            ' 1107 (PIS) or 1109 (COFINS), read from Dados as a
                                            ' percentage: a base of 140 at a rate of 2 gives 140 *
                                            ' 2 / 100 = 2.80. If no row matches, the tax value is
                                            ' left unset. The CHAVE filter stays on dv afterward.
                                            filtro = "CHAVE = 1107"
                                            dv.RowFilter = filtro
                                            If dv.Count > 0 Then .VL_PIS = FormatNumber(.VL_BC_PIS * dv(0).Row.Item("Dados").ToString / 100, 2)
                                            filtro = "CHAVE = 1109"
                                            dv.RowFilter = filtro
                                            If dv.Count > 0 Then .VL_COFINS = FormatNumber(.VL_BC_COFINS * dv(0).Row.Item("Dados").ToString / 100, 2)

                                            ' No withheld PIS or COFINS is reported on these
                                            ' documents.
                                            .VL_PIS_RET = 0
                                            .VL_COFINS_RET = 0

                                            Dim nExemplo As Integer = 0


                                            With .REG_A170
                                                For Each produto As DataRow In dtPegaProdutos.Rows

                                                    ' Confirms the sale still exists in dvSaidasS for
                                                    ' this Doc and client. The check uses only the
                                                    ' document and client, so it gives the same result
                                                    ' for every product of the document. The filter is
                                                    ' cleared on both branches.
                                                    dvSaidasS.RowFilter = ""
                                                    filtroOut = "DOC = '" & presc("DOC").ToString.Trim & "' and CCLIFOR = " & Val(presc("CCLIFOR").ToString.Trim)
                                                    dvSaidasS.RowFilter = filtroOut

                                                    If dvSaidasS.Count = 0 Then
                                                        dvSaidasS.RowFilter = ""
                                                        Continue For
                                                    Else
                                                        dvSaidasS.RowFilter = ""
                                                    End If

                                                    Dim itemA170 As New REGISTRO_A170
                                                    With itemA170

                                                        ' Item numbers restart at 1 for each document and
                                                        ' count only the items actually added.
                                                        nExemplo += 1
                                                        .NUM_ITEM = nExemplo
                                                        .COD_ITEM = produto("CPROD").ToString.Trim.ZeroFill(5)
                                                        .DESCR_COMPL = produto("Ref").ToString.Trim.PreparaStringNFe(False) & " " & produto("nProd").ToString.Trim
                                                        ' The item value is net of its own discount, and it
                                                        ' also serves as the item's PIS and COFINS base, so
                                                        ' the item bases add up to the document base
                                                        ' computed above.
                                                        .VL_ITEM = produto("VTot").ToString.Trim - produto("aDesc").ToString.Trim
                                                        .VL_DESC = produto("aDesc").ToString.Trim

                                                        .NAT_BC_CRED = ""
                                                        .IND_ORIG_CRED = T_IND_ORIG_CRED._9_SEM_DEFINICAO_OPERACAO_COM_CREDITO
                                                        .CST_PIS = "01"
                                                        .CST_COFINS = "01"
                                                        .VL_BC_PIS = .VL_ITEM
                                                        .VL_BC_COFINS = .VL_ITEM

                                                        ' Same rate lookup as for the document, but each
                                                        ' item also stores the rate itself and computes its
                                                        ' own rounded tax from its net value.
                                                        filtro = "CHAVE = 1107"
                                                        dv.RowFilter = filtro
                                                        If dv.Count > 0 Then
                                                            .ALIQ_PIS = dv(0).Row.Item("Dados").ToString
                                                            .VL_PIS = FormatNumber(.VL_BC_PIS * dv(0).Row.Item("Dados").ToString / 100, 2)
                                                        End If

                                                        filtro = "CHAVE = 1109"
                                                        dv.RowFilter = filtro
                                                        If dv.Count > 0 Then
                                                            .ALIQ_COFINS = dv(0).Row.Item("Dados").ToString
                                                            .VL_COFINS = FormatNumber(.VL_BC_COFINS * dv(0).Row.Item("Dados").ToString / 100, 2)
                                                        End If

                                                        ' Account "04" is the analytic account declared in
                                                        ' F_REGISTRO_0500, and the two must stay equal.
                                                        .COD_CTA = "04"
                                                        .COD_CCUS = ""
                                                    End With
                                                    .Add(itemA170)

                                                Next


                                            End With

                                        End With


                                        ' The A100 is added only after its items are built, so a
                                        ' document whose product lookup throws is never added.
                                        .Add(mov)


                                    End With



                                End If


                            End If


                        End If


                    Next

                End With
                ' The single A010 is appended after all sale rows have been processed.
                .Add(reg)
            End With

            Return regList

        Catch ex As Exception
            ' Any error shows its message in a modal box, and then End stops the whole
            ' application, so callers never get a partial list back.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            End
        End Try
    End Function


#End Region

#Region "BLOCO 0 - TABELAS DE IDENTIFICACAO DE CADASTROS"

    ''' <summary>
    ''' Returns one 0500 record describing account "04", named VENDA, the account that every A170
    ''' item references.
    ''' </summary>
    Public Function F_REGISTRO_0500() As List(Of REGISTRO_0500)
        Try
            Dim listReg0500 As New List(Of REGISTRO_0500)
            With listReg0500

                Dim reg500 As New REGISTRO_0500
                With reg500
                    ' The change date is the start of the period selected in dtInicio, in short
                    ' date format.
                    .DT_ALT = FormatDateTime(dtInicio.Value, DateFormat.ShortDate)      '	Data da inclusão/alteração  	
                    .COD_CTA = "04"                                    ' Código da conta analítica   	
                    .NOME_CTA = "VENDA"                                  '	Nome da conta analítica  	
                    .IND_CTA = T_IND_CTA._1_ANALITICA
                    .NIVEL = 5                                '	Nível da conta analítica  	
                    .COD_NAT_CC = Format(4, "00")                              '	Código da natureza da conta 	

                End With
                .Add(reg500)
            End With


            Return listReg0500
        Catch ex As Exception
            ' Unlike the A010 builder, an error here does not end the program: after the message,
            ' the function falls through and returns Nothing.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Function

#End Region

End Class
