' Builds the NF-e referenced-notes, billing (fat/dup), payment (pag/detPag) and
' authorized-download (autXML) sections from DataTables and lists held by the partial class.
' GetNotasReferenciadas, GetCobranca, GetCobranca400 and GetPagamento all read their rows from
' shared tables, mostly dtParcelarOperacao, with one "Tipo", "Valor", "Vencimento" and "Parcela"
' row per installment. The ICMSTot totals passed in supply fallback and summary values.
' GetCobranca400 also writes the shared aPrazo flag, and GetautXML may add an entry to the shared
' cboAutXML list. Every method rethrows any failure as a new Exception whose Portuguese message
' names the section, followed by the original message.
Imports NFe
Imports NFe.Classes.Informacoes
Imports NFe.Classes.Informacoes.Emitente
Imports NFe.Classes.Informacoes.Identificacao
Imports NFe.Classes.Informacoes.Identificacao.Tipos
Imports NFe.Classes.Informacoes.Destinatario
Imports NFe.Classes.Informacoes.Detalhe
Imports NFe.Classes.Informacoes.Detalhe.Tributacao
Imports NFe.Classes.Informacoes.Total
Imports NFe.Classes.Informacoes.Transporte
Imports NFe.Classes.Informacoes.Cobranca
Imports NFe.Classes.Informacoes.Pagamento
Imports NFe.Classes.Informacoes.Detalhe.Tributacao.Estadual
Imports NFe.Classes.Informacoes.Detalhe.Tributacao.Federal
Imports NFe.Classes.Servicos.Tipos
Imports NFe.Servicos
Imports Key.Entidades
Imports Extencoes_Solar.Solar
Imports Extencoes_Solar.Solar.Extencao
Imports System.Xml.Serialization

Partial Public Class GerarXMLNF


    ''' <summary>
    ''' Returns Nothing when the table has no rows. Otherwise each row becomes an NFref: model "55"
    ''' rows are referenced by access key alone, and other models by model, series, AAMM, CNPJ, UF
    ''' and number.
    ''' </summary>
    Protected Overridable Function GetNotasReferenciadas() As List(Of NFref)
        If dtNotasReferenciadas.Rows.Count = 0 Then Return Nothing

        Dim nf As New NFref
        Dim refNf As New refNFP
        Dim listNF As New List(Of NFref)
        Dim listNFP As New List(Of refNFP)

        Try

            For Each row As DataRow In dtNotasReferenciadas.Rows
                ' A fresh NFref per row keeps each list entry a separate object, since nf was
                ' declared once outside the loop.
                nf = New NFref

                If row("modelo").ToString = "55" Then
                    nf.refNFe = row("Chave").ToString
                    listNF.Add(nf)

                Else
                    ' A 14-character value is treated as a CNPJ. Any other length is written to
                    ' refNFP as a CPF together with the row's IE.
                    If row("CNPJ").ToString.Length = 14 Then
                        'comnotas
                        nf.refNF.mod = row("modelo").ToString
                        nf.refNF.serie = row("serie").ToString
                        nf.refNF.AAMM = row("AAMM").ToString
                        nf.refNF.CNPJ = row("CNPJ").ToString
                        nf.refNF.cUF = row("cUF").ToString
                        nf.refNF.nNF = row("nNF").ToString

                        listNF.Add(nf)
                    Else
                        refNf.mod = row("modelo").ToString
                        refNf.serie = row("serie").ToString
                        refNf.AAMM = row("AAMM").ToString
                        refNf.CPF = row("CNPJ").ToString
                        refNf.cUF = row("cUF").ToString
                        refNf.nNF = row("nNF").ToString
                        refNf.IE = row("IE").ToString
                        listNFP.Add(refNf)
                    End If
                End If

            Next

        Catch ex As Exception
            Throw New Exception("Problemas em Adicionar Notas Referenciadas." & vbNewLine & ex.Message)
        End Try
        Return listNF
    End Function

    ''' <summary>
    ''' Returns Nothing when there are no installments. The invoice takes its net value from the
    ''' products total vProd. Each installment row becomes a dup numbered "Documento-Parcela", for
    ''' example "123-2".
    ''' </summary>
    Protected Overridable Function GetCobranca(ByVal icmsTot As ICMSTot) As cobr
        If dtParcelarOperacao.Rows.Count = 0 Then Return Nothing

        Dim cobr As New cobr
        Dim fat As New fat
        Dim lstDup As New List(Of dup)
        Dim dup As New dup
        Try
            cobr = New cobr

            fat.vLiq = icmsTot.vProd
            ' Val turns the document number into a number and ZeroFill pads it, so "7" becomes
            ' "007".
            fat.nFat = Val(_oNumeroDoc).ToString.ZeroFill(3)

            cobr.fat = fat

            For Each row As DataRow In dtParcelarOperacao.Rows
                dup = New dup
                Dim dtvencimento As String
                ' The due date is reduced to a culture short date, then reparsed and written as
                ' yyyy-MM-dd. Replace turns any "/" that the culture separator leaves in the text
                ' into "-".
                dtvencimento = FormatDateTime(CDate(row.Item("Vencimento").ToString), DateFormat.ShortDate)
                dtvencimento = Convert.ToDateTime(dtvencimento).ToString("yyyy/MM/dd").Replace("/", "-")

                dup.dVenc = dtvencimento
                dup.nDup = row.Item("Documento").ToString & "-" & row.Item("Parcela").ToString
                dup.vDup = row.Item("Valor").ToString

                lstDup.Add(dup)
            Next

            cobr.dup = lstDup
        Catch ex As Exception
            Throw New Exception("Problemas em Adicionar Faturas e/ou Duplicatas." & vbNewLine & ex.Message)
        End Try

        Return cobr
    End Function

    ''' <summary>
    ''' The 4.00 billing builder. The fat total counts only installments whose Tipo is not
    ''' "Dinheiro". Dups are created only for rows with a positive Parcela. aPrazo is left as set by
    ''' the last row processed.
    ''' </summary>
    Protected Overridable Function GetCobranca400(ByVal icmsTot As ICMSTot) As cobr
        If dtParcelarOperacao.Rows.Count = 0 Then Return Nothing

        Dim cobr As New cobr
        Dim fat As fat = Nothing
        ' With a single installment due today or earlier, the sale is marked as not on credit
        ' before anything else is built.
        If dtParcelarOperacao.Rows.Count = 1 Then
            Dim dtvencimento As String
            dtvencimento = FormatDateTime(dtParcelarOperacao.Rows(0).Item("Vencimento").ToString, DateFormat.ShortDate)

            If DateValue(dtvencimento) > DateValue(Now) Then
            Else
                aPrazo = False
            End If
        End If
        ' When _omitirFaturasNFe is set, fat stays Nothing and only the dup list is filled.
        If _omitirFaturasNFe Then
        Else
            fat = New fat
        End If
        Dim lstDup As New List(Of dup)
        Dim dup As New dup
        Try
            If fat Is Nothing Then
            Else
                Dim vtotal As Double = 0
                For Each row As DataRow In dtParcelarOperacao.Rows

                    ' A row whose Tipo or Valor cannot be converted is left out of the total
                    ' silently.
                    Try

                        Dim Tipo As String = row.Item("Tipo")
                        Select Case Tipo
                            Case "Dinheiro"
                            Case Else
                                vtotal = (vtotal + CDec(CStr(row.Item("Valor"))))
                        End Select

                    Catch ex As Exception

                    End Try

                Next
                cobr = New cobr

                ' No discount is applied, so original and net value are equal. Rows worth 100
                ' (card) and 50 (Dinheiro) give 100 for both.
                fat.vOrig = vtotal
                fat.vDesc = 0
                fat.vLiq = vtotal
                fat.nFat = Val(_oNumeroDoc).ToString.ZeroFill(3)

                cobr.fat = fat
            End If
            Dim totalDup As Double = 0
            For Each row As DataRow In dtParcelarOperacao.Rows
                Dim dtvencimento As String
                dtvencimento = FormatDateTime(CDate(row.Item("Vencimento").ToString), DateFormat.ShortDate)

                ' Each row overwrites aPrazo, so rows due today then next month end with aPrazo
                ' True. A single row due today or earlier jumps to erro, which skips assigning the
                ' dup list. The cobr is then returned with only its fat, or empty if fat was
                ' omitted.
                If DateValue(dtvencimento) <= DateValue(Now) Then
                    aPrazo = False
                    If dtParcelarOperacao.Rows.Count = 1 Then GoTo erro
                Else
                    aPrazo = True
                End If

                ' Val yields 0 for a blank or non-numeric Parcela, so such rows get no dup. They
                ' still count in the fat total above.
                If Val(row.Item("Parcela").ToString) > 0 Then
                    dup = New dup

                    dtvencimento = Convert.ToDateTime(dtvencimento).ToString("yyyy/MM/dd").Replace("/", "-")

                    dup.dVenc = dtvencimento
                    ' The installment number is zero-padded, for example "1" becomes "001".
                    dup.nDup = row.Item("Parcela").ToString.ZeroFill(3)
                    dup.vDup = row.Item("Valor").ToString

                    lstDup.Add(dup)
                    totalDup += dup.vDup
                End If


            Next

            cobr.dup = lstDup
erro:
        Catch ex As Exception
            Throw New Exception("Problemas em Adicionar Faturas e/ou Duplicatas." & vbNewLine & ex.Message)
        End Try

        Return cobr
    End Function

    ''' <summary>
    ''' Two layouts. For "3.10" there is one pag per row. For any other version there is a single
    ''' pag holding one detPag per row, with change (vTroco) computed from the excess paid.
    ''' </summary>
    Protected Overridable Function GetPagamento(ByVal icmsTot As ICMSTot, Optional ByVal VersaoProcesso As String = "", Optional valorTroco As Decimal = 0, Optional sempag As Boolean = False, Optional sempagmesmo As Boolean = False) As List(Of pag)

        Dim lstPag As New List(Of pag)
        Dim pag As pag
        Dim detPag As detPag
        Dim detPagList As New List(Of detPag)
        Dim TipoPag As FormaPagamento
        Dim valortrocoUtilizado As Boolean = False
        ' Maps the Tipo text to FormaPagamento. Unknown text becomes fpOutro.
        If VersaoProcesso.Trim = "3.10" Then
            Try
                For Each row As DataRow In dtParcelarOperacao.Rows
                    Dim Tipo As String = row.Item("Tipo")
                    Select Case Tipo
                        Case "Dinheiro"
                            TipoPag = FormaPagamento.fpDinheiro
                        Case "Cartão de Crédito" : TipoPag = FormaPagamento.fpCartaoCredito
                        Case "Cartão de Débito" : TipoPag = FormaPagamento.fpCartaoDebito
                        Case "Cheque" : TipoPag = FormaPagamento.fpCheque
                        Case "Crediário" : TipoPag = FormaPagamento.fpCreditoLoja
                        Case Else
                            TipoPag = FormaPagamento.fpOutro
                    End Select

                    pag = New pag
                    pag.tPag = TipoPag
                    ' The change is subtracted once, from the first row whose value exceeds it.
                    ' With change 10 and rows of 50 and 30, the pag values are 40 and 30. A row
                    ' not above the change keeps its full value.
                    If valorTroco > 0 Then
                        If CDec(row.Item("Valor")) > valorTroco Then
                            Dim vpag As Decimal = (CDec(row.Item("Valor")) - valorTroco)
                            If valortrocoUtilizado = False Then
                                pag.vPag = vpag
                                valortrocoUtilizado = True
                            Else
                                pag.vPag = CDec(CStr(row.Item("Valor")))
                            End If
                        Else
                            pag.vPag = CDec(CStr(row.Item("Valor")))
                        End If
                    Else
                        pag.vPag = CDec(CStr(row.Item("Valor")))
                    End If
                    lstPag.Add(pag)
                Next
                ' With no rows, a single pag covers the note total vNF minus any change. It uses
                ' whatever TipoPag holds at that point.
                If lstPag.Count = 0 Then
                    pag = New pag
                    pag.tPag = TipoPag

                    If valorTroco > 0 Then
                        Dim vpag As Decimal = (icmsTot.vNF - valorTroco)
                        pag.vPag = vpag
                    Else
                        pag.vPag = icmsTot.vNF
                    End If

                    lstPag.Add(pag)
                End If
            Catch ex As Exception
                Throw New Exception("Problemas em Adicionar Formas de Pagamento." & vbNewLine & ex.Message)
            End Try
        Else
            Try
                ' With sempag, the rows are ignored and only the single fallback detPag at
                ' adicionado is built.
                If sempag Then GoTo adicionado
                Dim vtotal As Double = 0
                detPagList = New List(Of detPag)
                For Each row As DataRow In dtParcelarOperacao.Rows

                    Try
                        Dim Tipo As String = row.Item("Tipo")
                        Select Case Tipo
                            Case "Dinheiro"
                                TipoPag = FormaPagamento.fpDinheiro
                            Case "Cartão de Crédito" : TipoPag = FormaPagamento.fpCartaoCredito
                            Case "Cartão de Débito" : TipoPag = FormaPagamento.fpCartaoDebito
                            Case "Cheque" : TipoPag = FormaPagamento.fpCheque
                            Case "Crediário" : TipoPag = FormaPagamento.fpCreditoLoja
                            Case Else
                                TipoPag = FormaPagamento.fpOutro
                        End Select
                    Catch ex As Exception
                        ' If Tipo cannot be read, for example a null cell, the row is still added
                        ' as fpOutro.
                        TipoPag = FormaPagamento.fpOutro
                    End Try
                    ' The pag is created on the first row and reused, so all detPag entries share
                    ' one pag and its vTroco.
                    If pag Is Nothing Then pag = New pag
                    detPag = New detPag
                    If pag.detPag Is Nothing Then pag.detPag = New List(Of detPag)
                    detPag.tPag = TipoPag
                    detPag.vPag = CDec(CStr(row.Item("Valor")))
                    vtotal += detPag.vPag

                    pag.detPag.Add(detPag)

                Next
                ' Rows that produced entries skip the fallback and go straight to the change
                ' calculation.
                If pag.detPag.Count <> 0 Then GoTo calculaTroco
adicionado:
                pag = New pag
                detPag = New detPag

                pag.detPag = New List(Of detPag)
                ' The fallback detPag pays vNF with the current TipoPag. With sempagmesmo it is
                ' fpSemPagamento instead, with no value and nothing added to vtotal.
                If sempagmesmo = False Then
                    detPag.tPag = TipoPag
                Else
                    detPag.tPag = FormaPagamento.fpSemPagamento
                    GoTo adicionaDetPag
                End If
                detPag.vPag = icmsTot.vNF
                vtotal += detPag.vPag
adicionaDetPag:
                pag.detPag.Add(detPag)
calculaTroco:
                Dim nFNvNF As Double = Convert.ToDouble(icmsTot.vNF)

                ' Payments above vNF set the change to the excess, overriding the argument: vNF
                ' 100 paid with 120 gives vTroco 20. Otherwise a positive valorTroco argument is
                ' used as given, and zero leaves vTroco unset.
                If valorTroco > 0 OrElse nFNvNF < vtotal Then
                    If nFNvNF < vtotal Then
                        valorTroco = (vtotal - nFNvNF)
                    End If
                    pag.vTroco = valorTroco
                End If

                lstPag.Add(pag)

            Catch ex As Exception
                Throw New Exception("Problemas em Adicionar Formas de Pagamento." & vbNewLine & ex.Message)
            End Try

        End If
        Return lstPag
    End Function

    ''' <summary>
    ''' Builds the list of parties allowed to download the XML from the non-empty entries of
    ''' cboAutXML. validaCPF decides whether each entry goes to the CPF or the CNPJ field.
    ''' </summary>
    Protected Overridable Function GetautXML() As List(Of autXML)

        Dim lstautXML As List(Of autXML) = New List(Of autXML)

        Dim autXML As autXML

        Try

            ' For a company in UF "BA", a fixed CNPJ is added to cboAutXML only if it is not
            ' already there. This keeps the shared list free of duplicates across repeated calls.
            If Me.DadosEmpresaLogada.UF = "BA" Then
                If cboAutXML.Count > 0 Then
                    If Not cboAutXML.Contains("13937073000156") Then
                        cboAutXML.Add("13937073000156")
                    End If
                Else
                    cboAutXML.Add("13937073000156")
                End If
            End If

            For Each i In Me.cboAutXML
                ' Empty entries are skipped, so they produce no autXML element.
                If i.ToString = "" Then
                Else
                    autXML = New autXML
                    If validaCPF(i.ToString) Then
                        autXML.CPF = i.ToString
                    Else
                        autXML.CNPJ = i.ToString
                    End If
                    lstautXML.Add(autXML)
                End If
            Next

        Catch ex As Exception
            Throw New Exception("Problemas em Adicionar Autorizados a Efetuar Download." & vbNewLine & ex.Message)
        End Try
        Return lstautXML
    End Function

End Class
