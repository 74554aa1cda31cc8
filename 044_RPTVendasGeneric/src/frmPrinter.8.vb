' Draws the closing section of a printed sale or purchase-requisition slip onto the page graphics
' during a print event. EndPrint reads the header, product and footer tables of the shared dataset
' ds and the installment fields parcela1 to parcela8 with their dates, values and types, all
' filled elsewhere in the class. It starts from the shared vertical cursor y, so it must run after
' the earlier sections have advanced y, and every line it draws moves y further down. Documents
' whose number begins with RQ are treated as requisitions and get buyer wording instead of the
' payment, customer and promissory-note lines.
Imports System.Net.Mail
Imports Loguin.Entidades
Imports System.Drawing.Printing
Imports Extencoes_Solar.Solar.Extencao
Imports Cadastro.BLL
Imports Cadastro
Imports Key.Entidades
Imports Vendas.BLL
Imports EmailUnidanfe.BLL
Imports Financeiro.BLL
Imports Key.BLL

Partial Public Class frmPrinter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each DrawString uses x = 15 and the current y truncated by CInt. The step sizes added to y,
    ''' from 8 to 45 units, set the layout, so changing any of them shifts every later line.
    ''' </summary>
    Private Sub EndPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim UltimoVencimento As String = ""
        ' sf is shared with the rest of the class. Far right-aligns text drawn into a layout
        ' rectangle, and sf keeps this setting after the method returns.
        sf.Alignment = StringAlignment.Far
        If (ds.Tables("dtCabecalho").Rows(0).Item("Documento").ToString.Trim.Left(2) <> "RQ") Then
            e.Graphics.DrawString("----------------------------------------------------------------------------", minhafonte1, Brushes.Black, 15, CInt(y))
        End If
        y = y + 20
        If (ds.Tables("dtCabecalho").Rows(0).Item("Documento").ToString.Trim.Left(2) <> "RQ") Then
            e.Graphics.DrawString("FORMA DE PAGAMENTO:", minhafonte1, Brushes.Black, 15, CInt(y))
            e.Graphics.DrawString("", minhafonte1, Brushes.Black, New RectangleF(207, CInt(y), 60, minhafonte1.Height), sf)

            ' Installments print in order from 1 to 8, each one only when its parcela field is
            ' non-blank, one line per installment and 10 units apart. Installment 1 never updates
            ' UltimoVencimento, so it ends up holding the date of the last filled installment from
            ' 2 to 8. With installments 1, 2 and 3 filled, it holds vencimento3.
            If parcela1.Trim <> "" Then
                y = y + 10
                e.Graphics.DrawString("PARCELA 1 ,VCT.:" & FormatDateTime(vencimento1, DateFormat.ShortDate) & ",VLR.:" & valor1 & " " & tipo1, minhafonte1, Brushes.Black, 15, CInt(y))
            End If
            If parcela2.Trim <> "" Then
                y = y + 10
                e.Graphics.DrawString("PARCELA 2 ,VCT.:" & FormatDateTime(vencimento2, DateFormat.ShortDate) & ",VLR.:" & valor2 & " " & tipo2, minhafonte1, Brushes.Black, 15, CInt(y))
                UltimoVencimento = vencimento2
            End If
            If parcela3.Trim <> "" Then
                y = y + 10
                e.Graphics.DrawString("PARCELA 3 ,VCT.:" & FormatDateTime(vencimento3, DateFormat.ShortDate) & ",VLR.:" & valor3 & " " & tipo3, minhafonte1, Brushes.Black, 15, CInt(y))
                UltimoVencimento = vencimento3
            End If
            If parcela4.Trim <> "" Then
                y = y + 10
                e.Graphics.DrawString("PARCELA 4 ,VCT.:" & FormatDateTime(vencimento4, DateFormat.ShortDate) & ",VLR.:" & valor4 & " " & tipo4, minhafonte1, Brushes.Black, 15, CInt(y))
                UltimoVencimento = vencimento4
            End If
            If parcela5.Trim <> "" Then
                y = y + 10
                e.Graphics.DrawString("PARCELA 5 ,VCT.:" & FormatDateTime(vencimento5, DateFormat.ShortDate) & ",VLR.:" & valor5 & " " & tipo5, minhafonte1, Brushes.Black, 15, CInt(y))
                UltimoVencimento = vencimento5
            End If
            If parcela6.Trim <> "" Then
                y = y + 10
                e.Graphics.DrawString("PARCELA 6 ,VCT.:" & FormatDateTime(vencimento6, DateFormat.ShortDate) & ",VLR.:" & valor6 & " " & tipo6, minhafonte1, Brushes.Black, 15, CInt(y))
                UltimoVencimento = vencimento6
            End If
            If parcela7.Trim <> "" Then
                y = y + 10
                e.Graphics.DrawString("PARCELA 7 ,VCT.:" & FormatDateTime(vencimento7, DateFormat.ShortDate) & ",VLR.:" & valor7 & " " & tipo7, minhafonte1, Brushes.Black, 15, CInt(y))
                UltimoVencimento = vencimento7
            End If
            If parcela8.Trim <> "" Then
                y = y + 10
                e.Graphics.DrawString("PARCELA 8 ,VCT.:" & FormatDateTime(vencimento8, DateFormat.ShortDate) & ",VLR.:" & valor8 & " " & tipo8, minhafonte1, Brushes.Black, 15, CInt(y))
                UltimoVencimento = vencimento8
            End If

            y = y + 15
            ' The item count is the number of rows in dtProduto, not a sum of quantities.
            e.Graphics.DrawString("Quantidade de Itens da Venda : " & ds.Tables("dtProduto").Rows.Count, minhafonte1, Brushes.Black, 15, CInt(y))
            y = y + 20
            e.Graphics.DrawString("----------------------------------------------------------------------------", minhafonte1, Brushes.Black, 15, CInt(y))
        Else
            y = y + 15
            e.Graphics.DrawString("Quantidade de Itens da Compra : " & ds.Tables("dtProduto").Rows.Count, minhafonte1, Brushes.Black, 15, CInt(y))
        End If

        Dim total As Double = 0
        total = ds.Tables("dtRodape").Rows(0).Item("vProd").ToString.Trim.isNumero + ds.Tables("dtRodape").Rows(0).Item("vServ").ToString.Trim.isNumero

        ' A filled second installment marks a credit sale. The promissory-note text uses the
        ' footer's vDoc total and the last due date collected above, cut to its first 10
        ' characters.
        If parcela2.Trim <> "" Then
            y = y + 20
            e.Graphics.DrawString("*****   VENDA À PRAZO - NOTA PROMISSÓRIA   *****", minhafonte1, Brushes.Black, 15, CInt(y))
            y = y + 10
            e.Graphics.DrawString("Autorizo a utilização  deste  cupom  como  NOTA", minhafonte1, Brushes.Black, 15, CInt(y))
            y = y + 10
            e.Graphics.DrawString("PROMISSÓRIA, e pagarei a quantia de:   " & FormatNumber(ds.Tables("dtRodape").Rows(0).Item("vDoc").ToString.Trim.isNumero, 2), minhafonte1, Brushes.Black, 15, CInt(y))
            y = y + 10
            e.Graphics.DrawString("Até no maximo em : " & Mid(FormatDateTime(UltimoVencimento, DateFormat.ShortDate), 1, 10), minhafonte1, Brushes.Black, 15, CInt(y))
            y = y + 20
            e.Graphics.DrawString("----------------------------------------------------------------------------", minhafonte1, Brushes.Black, 15, CInt(y))
        Else
            ' A cash sale or a requisition gets only a separator here, with a smaller gap than the
            ' promissory block.
            y = y + 10
            e.Graphics.DrawString("----------------------------------------------------------------------------", minhafonte1, Brushes.Black, 15, CInt(y))
        End If

        y = y + 8
        If (ds.Tables("dtCabecalho").Rows(0).Item("Documento").ToString.Trim.Left(2) <> "RQ") Then
            ' The user code is printed with a literal 00 before CCLifor, followed by the footer
            ' discount vDesc formatted with two decimals.
            e.Graphics.DrawString("USUARIO: 00" & usuario.CCLifor & "-" & usuario.NUsuario & "-DESC. R$: " & FormatNumber(ds.Tables("dtRodape").Rows(0).Item("vDesc").ToString.Trim.isNumero, 2), minhafonte1, Brushes.Black, 15, CInt(y))
        Else
            ' For requisitions, the header's Vendedor column is printed as the buyer.
            e.Graphics.DrawString("COMPRADOR: " & ds.Tables("dtCabecalho").Rows(0).Item("Vendedor").ToString, minhafonte1, Brushes.Black, 15, CInt(y))
        End If


        y = y + 12
        If (ds.Tables("dtCabecalho").Rows(0).Item("Documento").ToString.Trim.Left(2) <> "RQ") Then
            ' vDoc passes through isNumero, back to a string and through isNumero again before
            ' FormatNumber rounds it to two decimals. The requisition branch below prints the same
            ' total.
            e.Graphics.DrawString("VENDA: " & ds.Tables("dtCabecalho").Rows(0).Item("Documento").ToString.Trim & "-TOTAL R$: " & FormatNumber(ds.Tables("dtRodape").Rows(0).Item("vDoc").ToString.Trim.isNumero.ToString.isNumero, 2), minhafonte1, Brushes.Black, 15, CInt(y))
        Else
            e.Graphics.DrawString("REQUISIÇÃO: " & ds.Tables("dtCabecalho").Rows(0).Item("Documento").ToString.Trim & "-TOTAL R$: " & FormatNumber(ds.Tables("dtRodape").Rows(0).Item("vDoc").ToString.Trim.isNumero.ToString.isNumero, 2), minhafonte1, Brushes.Black, 15, CInt(y))
        End If

        y = y + 8
        e.Graphics.DrawString("----------------------------------------------------------------------------", minhafonte1, Brushes.Black, 15, CInt(y))
        y = y + 8
        If (ds.Tables("dtCabecalho").Rows(0).Item("Documento").ToString.Trim.Left(2) <> "RQ") Then
            e.Graphics.DrawString("                        ASSINATURA DO CLIENTE                    ", minhafonte1, Brushes.Black, 15, CInt(y))
        Else
            e.Graphics.DrawString("                     ASSINATURA DO COMPRADOR                    ", minhafonte1, Brushes.Black, 15, CInt(y))
        End If

        y = y + 8
        e.Graphics.DrawString("----------------------------------------------------------------------------", minhafonte1, Brushes.Black, 15, CInt(y))
        y = y + 8
        e.Graphics.DrawString("ASSINATURA:", minhafonte1, Brushes.Black, 15, CInt(y))
        ' The 35-unit gap leaves blank space for a handwritten signature before the closing
        ' separator.
        y = y + 35
        e.Graphics.DrawString("----------------------------------------------------------------------------", minhafonte1, Brushes.Black, 15, CInt(y))
        y = y + 8
        If (ds.Tables("dtCabecalho").Rows(0).Item("Documento").ToString.Trim.Left(2) <> "RQ") Then
            e.Graphics.DrawString("                             VOLTE SEMPRE!!!                           ", minhafonte1, Brushes.Black, 15, CInt(y))
        Else
            e.Graphics.DrawString("   O PAGAMENTO SÓ SERÁ EFETUADO MEDIANTE", minhafonte1, Brushes.Black, 15, CInt(y))
            y = y + 10
            e.Graphics.DrawString("APRESENTAÇÃO DESTA REQUISIÇÃO DE COMPRAS !", minhafonte1, Brushes.Black, 15, CInt(y))
        End If
        y = y + 8
        e.Graphics.DrawString("----------------------------------------------------------------------------", minhafonte1, Brushes.Black, 15, CInt(y))
        ' Observation text is printed only when it is non-blank after trimming. It is cut into at
        ' most four 80-character lines, so anything past character 320 is not printed. For a
        ' 200-character text, the lines hold characters 1–80, 81–160 and 161–200, and the fourth
        ' Mid call yields an empty string.
        If (ds.Tables("dtRodape").Rows(0).Item("observacao").ToString.Trim <> "") Then
            y = y + 8
            e.Graphics.DrawString("                             OUTRAS INORMAÇÕES                           ", minhafonte1, Brushes.Black, 15, CInt(y))
            y = y + 10
            Dim lTexto As String = ds.Tables("dtRodape").Rows(0).Item("observacao").ToString.Trim
            e.Graphics.DrawString(lTexto.Left(80), minhafonte1, Brushes.Black, 15, CInt(y))
            ' Each observation line advances y by 45, far more than the 10 used elsewhere, and y
            ' keeps the final offset once the method returns.
            y = y + 45
            e.Graphics.DrawString(Mid(lTexto, 81, 80), minhafonte1, Brushes.Black, 15, CInt(y))
            y = y + 45
            e.Graphics.DrawString(Mid(lTexto, 161, 80), minhafonte1, Brushes.Black, 15, CInt(y))
            y = y + 45
            e.Graphics.DrawString(Mid(lTexto, 241, 80), minhafonte1, Brushes.Black, 15, CInt(y))
            y = y + 45

        End If

    End Sub
End Class
