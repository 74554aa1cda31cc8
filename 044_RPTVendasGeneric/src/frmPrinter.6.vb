' Prints a sales document (closed or open service order, sales order or requisition) as
' fixed-width text on a dot-matrix printer port. The values come from the form's DataSet ds, using
' its tables dtCabecalho, dtEmitente, dtDestinatario, dtRodape, dtProduto and dtParcela, plus the
' dtConfigGeral configuration table. ImprimirMatricial opens an ImprimeTexto session on the port
' and sends a control-code prefix. It then writes, in order, the header, the issuer and client
' block, the observation, the item grid, the totals, the installments, the configured footer and
' the signature lines, and finally closes the session. Most rows place a 134-character interior
' between pipe borders. The method also writes form-level fields (count, proxIdx, i, parcela1–4,
' vencimento1–4, valor1–4) and reads linhasPular, so each call overwrites that shared state.
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports Vendas.BLL.NotaFiscal


Imports Solar.Core
Imports Solar.Core.ZalroRex
Imports Extencoes_Solar.Solar
Imports System.Data
Imports System.Windows.Forms
Imports Vendas.BLL.VendaContrato
Imports Loguin.Entidades
Imports VIew.Cadastros
Imports Vendas.BLL.OrdemServico
Imports Solar.Core.SistemaLegado


Partial Public Class frmPrinter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Needs a non-blank port name and ds already filled with at least one row in each header,
    ''' issuer, client and footer table. Any failure while printing is shown in a message box and
    ''' then rethrown with the same message.
    ''' </summary>
    Public Sub ImprimirMatricial(porta As String)


        ' A blank or whitespace-only port stops the method before any printer session is opened.
        If porta.Trim = "" Then
            Throw New Exception("Esta não parece ser uma impressora do tipo matricial" & vbCrLf & _
                                "Iremos interromper o processo para evirar erros.")
        End If

        Try
            ' Only the first two characters of Documento pick the type label. For example,
            ' "PD00123" gives "PEDIDO DE VENDAS ". A prefix not listed leaves Texto empty, so the
            ' TIPO field prints blank.
            Dim DOC As String = Extencao.Left(ds.Tables("dtCabecalho").Rows(0)("Documento").ToString.Trim, 2)
            Dim Texto As String = ""
            Select Case DOC
                Case "OS"
                    Texto = "ORDEM DE SERVICO FECHADA "
                Case "OA"
                    Texto = "ORDEM DE SERVICO ABERTA "
                Case "PD"
                    Texto = "PEDIDO DE VENDAS "
                Case "RQ"
                    Texto = "REQUISICAO "
            End Select

            Dim psPrint As New ImprimeTexto
            ' Inicio must come before any Imp/ImpLF call, and Fim at the end closes the same
            ' session. Both calls receive the current user's NUsuario.
            psPrint.Inicio(porta, usuario.NUsuario)

            ' Raw printer control sequence, sent once before any text so it applies to the whole
            ' document.
            psPrint.Imp(Chr(27) & Chr(64) & Chr(27) & Chr(40) & Chr(116) & Chr(3) & Chr(0) & Chr(1) & Chr(3) & Chr(0) & _
                   Chr(27) & Chr(116) & Chr(1) & Chr(27) & Chr(120) & Chr(0) & Chr(27) & Chr(54) & Chr(15) & Chr(27) & Chr(48))

            'Cabeçalho do documento
            psPrint.ImpLF("|--------------------------------------------------------------------------------------------------------------------------------------|")
            ' The emission date is parsed from the row's text with CDate and printed in the long
            ' date format of the current culture, padded out to 103 characters.
            psPrint.ImpLF("|" & "DOCUMENTO N.: " & ds.Tables("dtCabecalho").Rows(0)("Documento").ToString.Trim & _
                          Extencao.StringFill(" EMISSAO:  " & _
                                              FormatDateTime(CDate(ds.Tables("dtCabecalho").Rows(0)("Emissao").ToString.Trim), DateFormat.LongDate), 103, " ", True) & _
                          Extencao.StringFill("", 8, " ", True) & "|")

            psPrint.ImpLF("|" & Extencao.FillRight("", 134, "-") & "|")

            psPrint.ImpLF("|" & "E  M  I  T  E  N  T  E" & Extencao.StringFill("", 45, " ", True) & _
                              Extencao.StringFill("|C  L  I  E  N  T  E", 67, " ", False) & "|")

            ' Issuer trade name and client name are each fitted to 60 columns and then padded.
            ' This keeps the inner pipe in the same column on every row of the two-column block.
            psPrint.ImpLF("|" & Extencao.AlinT(ds.Tables("dtEmitente").Rows(0)("xFant").ToString.Trim, 60) & Extencao.StringFill("", 7, " ", True) & "|" & _
                          Extencao.AlinT(ds.Tables("dtDestinatario").Rows(0)("xnome").ToString.Trim, 60) & Extencao.StringFill("", 6, " ", True) & "|")

            ' Street is cut to 40 characters and district to 20 before the pair is fitted to the
            ' column width. A long street therefore cannot push the district out of view.
            psPrint.ImpLF("|" & Extencao.AlinT(Extencao.Left(ds.Tables("dtEmitente").Rows(0)("xLgr").ToString.Trim, 40) & " " & _
                                             Extencao.Left(ds.Tables("dtEmitente").Rows(0)("xBairro").ToString.Trim, 20), 67) & "|" & _
                          Extencao.AlinT(Extencao.Left(ds.Tables("dtDestinatario").Rows(0)("xLgr").ToString.Trim, 40) & " " & _
                                             Extencao.Left(ds.Tables("dtDestinatario").Rows(0)("xBairro").ToString.Trim, 20), 66) & "|")

            ' Only the digits of each CEP are kept. The city is cut to 30 characters before "-UF"
            ' is added, so the city/UF piece stays within 33 columns.
            psPrint.ImpLF("|" & "CEP: " & Extencao.AlinT(Extencao.PegaNUmerodeumaString(ds.Tables("dtEmitente").Rows(0)("Cep").ToString.Trim) & "/" & _
                                         Extencao.AlinT(Extencao.Left(ds.Tables("dtEmitente").Rows(0)("xMun").ToString.Trim, 30) & "-" & _
                                                        ds.Tables("dtEmitente").Rows(0)("UF").ToString.Trim, 33) & _
                                         " FONE:" & Extencao.AlinT(ds.Tables("dtEmitente").Rows(0)("Fone").ToString.Trim, 15), 62) & _
                          "|CEP:" & Extencao.AlinT(Extencao.AlinT(Extencao.PegaNUmerodeumaString(ds.Tables("dtDestinatario").Rows(0)("Cep").ToString.Trim), 8) & "/" & _
                                         Extencao.AlinT(Extencao.Left(ds.Tables("dtDestinatario").Rows(0)("xMun").ToString.Trim, 30) & "-" & _
                                                        ds.Tables("dtDestinatario").Rows(0)("UF").ToString.Trim, 33) & _
                                         " FONE:" & Extencao.AlinT(ds.Tables("dtDestinatario").Rows(0)("Fone").ToString.Trim, 14), 62) & "|")

            ' The client document shows CPF when it is present and falls back to CNPJ only when
            ' CPF is blank.
            psPrint.ImpLF("|" & "CNPJ:" & Extencao.AlinT(ds.Tables("dtEmitente").Rows(0)("CNPJ").ToString.Trim, 19) & _
                          " EMAIL:" & Extencao.AlinT(ds.Tables("dtEmitente").Rows(0)("email").ToString.Trim, 33) & Extencao.StringFill("", 3, " ", True) & _
                          "|CPF-CNPJ:" & Extencao.AlinT(If(ds.Tables("dtDestinatario").Rows(0)("CPF").ToString.Trim = "", _
                                                           ds.Tables("dtDestinatario").Rows(0)("CNPJ").ToString.Trim, _
                                                           ds.Tables("dtDestinatario").Rows(0)("CPF").ToString.Trim), 19) & _
                          "|IE:" & Extencao.AlinT(ds.Tables("dtDestinatario").Rows(0)("IE").ToString.Trim, 19) & Extencao.StringFill("", 15, " ", True) & "|")

            psPrint.ImpLF("|" & Extencao.FillRight("", 134, "-") & "|")

            psPrint.ImpLF("|TIPO: " & Extencao.AlinT(Texto, 30) & _
                          " VENDEDOR : " & Extencao.AlinT(ds.Tables("dtRodape").Rows(0)("vendedor").ToString().Trim, 86) & "|")

            psPrint.ImpLF("|" & Extencao.FillRight("", 134, "-") & "|")

            'Observação
            Dim tamanhoVariavel As Integer = ds.Tables("dtRodape").Rows(0)("observacao").ToString().Trim.Length
            Dim indexInicio As Integer = 0
            Dim stringOBS As String = ""
            Dim j As Integer

            ' Splits the observation into lines of at most 100 rows. The first row holds
            ' "OBSERVACOES : " (14 chars) plus 120 characters of text, and each later row holds
            ' 134. With 300 characters: row 1 prints 1–120, row 2 prints 121–254, row 3 prints
            ' 255–388, then the loop exits. After the loop, j is the number of observation rows
            ' printed, and the page-fill step below depends on it.
            For j = 1 To 100

                Dim linhaObservacao As String = ""

                If j = 1 Then

                    ' Line breaks are removed before slicing, so each printed row is one
                    ' continuous run of text. Mid is 1-based.
                    linhaObservacao = "OBSERVACOES : " & Mid(ds.Tables("dtRodape").Rows(0)("observacao").ToString.Trim.Replace(ControlChars.Cr, "").Replace(vbCrLf, "").Replace(ControlChars.Lf, "").Replace(ControlChars.CrLf, ""), 1, 120)

                    indexInicio = 120
                    stringOBS = linhaObservacao

                Else

                    ' indexInicio counts the characters already printed, so the next slice starts
                    ' at indexInicio + 1.
                    linhaObservacao = Mid(ds.Tables("dtRodape").Rows(0)("observacao").ToString.Trim.Replace(ControlChars.Cr, "").Replace(vbCrLf, "").Replace(ControlChars.Cr, "").Replace(ControlChars.Lf, "").Replace(ControlChars.CrLf, ""), indexInicio + 1, 134)

                    indexInicio += 134

                End If

                psPrint.ImpLF("|" & Extencao.AlinT(linhaObservacao, 134) & "|")

                ' An empty observation still prints one "OBSERVACOES : " row, because indexInicio
                ' is already 120 after the first pass.
                If indexInicio >= tamanhoVariavel Then
                    Exit For
                End If

            Next

            psPrint.ImpLF("|" & Extencao.FillRight("", 134, "-") & "|")

            psPrint.ImpLF("|ITEM|INTERNO|FABRICANTE    |DESCRICAO DO PRODUTO                                     |UN.|      QTD| UNITARIO | DESCONTO | VALOR TOTAL|")
            psPrint.ImpLF("|" & Extencao.FillRight("", 134, "-") & "|")

            ' count, proxIdx and i are form fields, not locals. After the item loop, i equals the
            ' number of product rows, and the page-fill step reuses it.
            count = 0
            proxIdx = ds.Tables("dtProduto").Rows.Count  'itens
            i = 0
            '"""Cabeçalho Página 001 --- FIM"""

            '"""Abrindo Produtos --- INICIO"""
            Dim qtd As Double
            Dim valor As Double

            While count < proxIdx
                qtd = Extencao.AlinN(FormatNumber(ds.Tables("dtProduto").Rows(i)("qCom").ToString.Trim, 3).ToString, 9)

                tamanhoVariavel = 0
                ' Line value is vProd when it is positive, otherwise vServ, minus vDesc. For
                ' example, vProd 0, vServ 50 and vDesc 5 give 45.
                valor = If(Extencao.isNumero(ds.Tables("dtProduto").Rows(i)("vProd").ToString.Trim) > 0, Extencao.isNumero(ds.Tables("dtProduto").Rows(i)("vProd").ToString.Trim), Extencao.isNumero(ds.Tables("dtProduto").Rows(i)("vServ").ToString.Trim)) - Extencao.isNumero(ds.Tables("dtProduto").Rows(i)("vDesc").ToString.Trim)

                ' Item number is zero-filled to 4 digits (row 0 prints 0001). Code, reference,
                ' description and unit are cut or padded to the widths of the column header
                ' printed above.
                psPrint.ImpLF("|" & Extencao.ZeroFill((i + 1).ToString, 4) & "" & _
                              "|" & Extencao.AlinT(ds.Tables("dtProduto").Rows(i)("cProd").ToString.Trim, 7) & "|" & _
                      Extencao.AlinT(ds.Tables("dtProduto").Rows(i)("Ref").ToString.Trim, 14) & "|" & _
                      Extencao.AlinT(ds.Tables("dtProduto").Rows(i)("xProd").ToString.Trim, 57) & "|" & _
                      Extencao.AlinT(Extencao.Left(ds.Tables("dtProduto").Rows(i)("uCom").ToString.Trim, 3), 3) & "|" & _
                      Extencao.AlinN(qtd, 9) & "|" & _
                      Extencao.AlinN(FormatNumber(ds.Tables("dtProduto").Rows(i)("vUnCom").ToString.Trim, 2), 10) & "|" & _
                      Extencao.AlinN(FormatNumber(ds.Tables("dtProduto").Rows(i)("vDesc").ToString.Trim, 2), 10) & "|" & _
                      Extencao.AlinN(FormatNumber(valor, 2), 10) & "  |"
                      )
                count += 1
                i += 1
            End While
            '"""Abrindo Produtos --- FIM"""

            '"""Acerto da ultima pagina --- INICIO"""'
            If i < (linhasPular - (j - 1)) Then
                While i < (linhasPular - (j - 1))
                    psPrint.ImpLF("|" & Extencao.FillRight("", 134, " ") & "|")
                    i += 1
                End While
            End If
            '"""Acerto da ultima pagina --- FIM"""'
            psPrint.ImpLF("|" & Extencao.FillRight("", 134, "-") & "|")

            Dim total As Double

            total = 0
            ' SUBTOTAL is products plus services. TOTAL on the same row is read from vDoc, not
            ' derived from these figures.
            total = Extencao.isNumero(ds.Tables("dtRodape").Rows(0)("vProd").ToString.Trim) + Extencao.isNumero(ds.Tables("dtRodape").Rows(0)("vServ").ToString.Trim)

            psPrint.ImpLF("| PRODUTO:" & Extencao.AlinN(Extencao.isNumero(ds.Tables("dtRodape").Rows(0)("vProd").ToString.Trim), 10) & _
                          " |SERVICO:" & Extencao.AlinN(Extencao.isNumero(ds.Tables("dtRodape").Rows(0)("vServ").ToString.Trim), 10) & _
                          " |SUBTOTAL:" & Extencao.AlinN(total, 10) & _
                          " |DESC.:" & Extencao.AlinN(Extencao.isNumero(ds.Tables("dtRodape").Rows(0)("vDesc").ToString.Trim), 10) & _
                          "| TOTAL:" & Extencao.AlinN(Extencao.isNumero(ds.Tables("dtRodape").Rows(0)("vDoc").ToString.Trim), 10) & Extencao.StringFill("", 38, " ", True) & "|")

            psPrint.ImpLF("|" & Extencao.FillRight("", 134, "-") & "|")

            psPrint.ImpLF("| PARC. | VENCIMENTO |     VALOR | PARC. | VENCIMENTO |     VALOR | PARC. | VENCIMENTO |     VALOR | PARC. | VENCIMENTO |     VALOR    |")
            psPrint.ImpLF("|" & Extencao.FillRight("", 134, "-") & "|")

            Dim linha1 As String = ""
            Dim linha2 As String = ""
            Dim linha3 As String = ""
            Dim linha4 As String = ""
            Dim idx As Integer = 0

            Dim totParcelas As Integer = ds.Tables("dtParcela").Rows.Count
            Dim iMain As Integer = 0

            ' Lays out installments four to a row. idx cycles through 0–3 and each slot fills one
            ' quarter of the row. A row is printed when slot 3 is filled, or earlier when the last
            ' installment falls in slot 0–2. With 6 installments, the first row holds 1–4 and the
            ' second holds 5–6. With no installments, no row is printed.
            For Each lin As DataRow In ds.Tables("dtParcela").Rows

                If idx < 4 Then

                    Select Case idx
                        Case 0
                            ' The number shown is the slot position idx + 1, so installments 5–8
                            ' are labelled 1–4 again on the second row.
                            parcela1 = Extencao.AlinT(Val(idx + 1).ToString.PadLeft(2), 7)
                            vencimento1 = Extencao.AlinT(FormatDateTime(CDate(lin("DVenc").ToString), DateFormat.ShortDate), 12)
                            valor1 = Extencao.AlinN(FormatNumber(Extencao.isNumero(lin("VDoc").ToString), 2), 10)

                            iMain += 1
                            linha1 = parcela1 & " " & vencimento1 & " " & valor1
                            ' iMain counts the installments placed so far. Matching totParcelas
                            ' flushes a partly filled last row, since no slot-3 case will come to
                            ' print it.
                            If iMain = totParcelas Then
                                psPrint.ImpLF("|" & Extencao.AlinT(linha1, 35) & Extencao.AlinT(linha2, 32) & Extencao.AlinT(linha3, 32) & Extencao.AlinT(linha4, 32) & "   |")
                            End If

                        Case 1
                            parcela2 = Extencao.AlinT(Val(idx + 1).ToString.PadLeft(2), 7)
                            vencimento2 = Extencao.AlinT(FormatDateTime(CDate(lin("DVenc").ToString), DateFormat.ShortDate), 12)
                            valor2 = Extencao.AlinN(FormatNumber(Extencao.isNumero(lin("VDoc").ToString), 2), 10)

                            iMain += 1
                            linha2 = parcela2 & " " & vencimento2 & " " & valor2
                            If iMain = totParcelas Then
                                psPrint.ImpLF("|" & Extencao.AlinT(linha1, 35) & Extencao.AlinT(linha2, 32) & Extencao.AlinT(linha3, 32) & Extencao.AlinT(linha4, 32) & "   |")
                            End If
                        Case 2
                            parcela3 = Extencao.AlinT(Val(idx + 1).ToString.PadLeft(2), 7)
                            vencimento3 = Extencao.AlinT(FormatDateTime(CDate(lin("DVenc").ToString), DateFormat.ShortDate), 12)
                            valor3 = Extencao.AlinN(FormatNumber(Extencao.isNumero(lin("VDoc").ToString), 2), 10)

                            iMain += 1
                            linha3 = parcela3 & " " & vencimento3 & " " & valor3
                            If iMain = totParcelas Then
                                psPrint.ImpLF("|" & Extencao.AlinT(linha1, 35) & Extencao.AlinT(linha2, 32) & Extencao.AlinT(linha3, 32) & Extencao.AlinT(linha4, 32) & "   |")
                            End If

                        Case 3
                            parcela4 = Extencao.AlinT(Val(idx + 1).ToString.PadLeft(2), 7)
                            vencimento4 = Extencao.AlinT(FormatDateTime(CDate(lin("DVenc").ToString), DateFormat.ShortDate), 12)
                            valor4 = Extencao.AlinN(FormatNumber(Extencao.isNumero(lin("VDoc").ToString), 2), 10)


                            iMain += 1
                            linha4 = parcela4 & " " & vencimento4 & " " & valor4

                            ' Slot 3 always completes a row. Clearing the four strings stops
                            ' values from this row from reappearing in a shorter final row.
                            psPrint.ImpLF("|" & Extencao.AlinT(linha1, 35) & Extencao.AlinT(linha2, 32) & Extencao.AlinT(linha3, 32) & Extencao.AlinT(linha4, 32) & "   |")
                            linha1 = ""
                            linha2 = ""
                            linha3 = ""
                            linha4 = ""

                    End Select
                End If

                ' Wraps back to slot 0 after the fourth installment, so the next installment
                ' starts a new row.
                idx += 1
                If idx = 4 Then
                    idx = 0
                End If
            Next

            psPrint.ImpLF("|" & Extencao.FillRight("", 134, "-") & "|")

            ' One DataView over the configuration table is reused, and RowFilter is changed for
            ' each CHAVE key looked up. When a key has no row, its variable keeps its previous
            ' value.
            Dim dv As New DataView(dtConfigGeral)

            Dim filter As String = "CHAVE = 519"
            dv.RowFilter = filter

            Dim msg As String = ""

            If dv.Count > 0 Then
                msg = dv(0).Row("Dados").ToString().Trim()
            End If

            ' Keys 112 and 113 supply the two free-text footer lines printed after the
            ' installments.
            filter = "CHAVE = 112"
            dv.RowFilter = filter

            Dim rodapeOs1 As String
            Dim rodapeOs2 As String

            If dv.Count > 0 Then
                rodapeOs1 = dv(0).Row("Dados").ToString
            End If

            filter = "CHAVE = 113"
            dv.RowFilter = filter

            If dv.Count > 0 Then
                rodapeOs2 = dv(0).Row("Dados").ToString
            End If


            psPrint.ImpLF("|" & Extencao.FillRight(rodapeOs1, 134, " ") & "|")
            psPrint.ImpLF("|" & Extencao.FillRight(rodapeOs2, 134, " ") & "|")

            psPrint.ImpLF("|" & Extencao.FillRight("", 134, "-") & "|")

            psPrint.ImpLF("|" & Extencao.FillRight("", 134, " ") & "|")
            psPrint.ImpLF("|" & Extencao.FillRight("", 134, " ") & "|")
            ' The signature line is 30 underscores, padded out to the right border.
            psPrint.ImpLF("|ASSINATURA DO CLIENTE : " & Extencao.FillRight("_", 30, "_") & _
                          Extencao.StringFill("", 80, " ", True) & "|")
            psPrint.ImpLF("|" & Extencao.FillRight("", 134, " ") & "|")
            psPrint.ImpLF("|EXEMPLO INFORMATICA - SISTEMAS - (000)0000-0000 / (000)0-0000-0000" & Extencao.StringFill("", 68, " ", True) & "|")

            psPrint.ImpLF("|" & Extencao.FillRight("", 134, "-") & "|")

            ' Fim is only reached when every line was written without an exception.
            psPrint.Fim(usuario.NUsuario)

        Catch ex As Exception
            MsgBox(ex.Message)
            Throw New Exception(ex.Message)
        End Try

    End Sub

    WithEvents PrintDocument2 As Printing.PrintDocument

End Class
