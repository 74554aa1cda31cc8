' Draws a sales document (service order, sales order or requisition) from the tables of dataset ds
' onto printed pages, in two layouts: a wide page driven by PrintDocument2 and a narrow receipt
' driven by PrintDocument1. Each PrintPage handler calls its header routine only while pageNum is
' 0. That routine draws the emitter, recipient and header data and sets proxIdx to the number of
' product rows. The receipt handler then draws product rows, decrementing proxIdx, advancing the
' row index i and the vertical position y, and requesting further pages when its per-page line
' budget runs out. State carried between page events lives in form fields: pageNum, proxIdx, i, y,
' yDft, count and the linhasPorPagina values.
Imports Cadastro.BLL
Imports Extencoes_Solar.Solar
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Loguin.Entidades
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Key.Entidades
Imports Key.BLL
Imports System.IO
Imports System.Drawing

Partial Public Class frmPrinter
    Inherits System.Windows.Forms.Form

    ' for the effect of creating selected pen
    ' for font
    ' Keep track of the vertical document placement.
    ' Keep track of the items to be printed.

    'Sistemas - PrintDocument2_BeginPrint
    'Imprimir Documento no modo retrato com os itens que cabem em uma pagina
    Private Sub PrintDocument2_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim rect0 As New Rectangle(15, 30, 852, 15)
        Dim rect1 As New Rectangle(15, 30, 852, 160)
        Dim rect2 As New Rectangle(15, 30, 852, 178)

        Dim format1 As New StringFormat()
        format1.Alignment = StringAlignment.Center
        format1.LineAlignment = StringAlignment.Center

        ' Vertical rule at x = 400 from y 43 down to y 177. Traced from the yDft steps below, that
        ' band runs from the EMITENTE/CLIENTE title (y 47) to just past the TIPO line (y 159).
        e.Graphics.DrawLine(myPen, 400, 177, 400, 43)

        '' writing to the document
        yDft = 20
        ' The issue date is read back from its string form with CDate, so the Emissao value must
        ' parse as a date in the current culture or this line throws.
        e.Graphics.DrawString("DOCUMENTO N.: " & _
                ds.Tables("dtCabecalho").Rows(0).Item("Documento").ToString.Trim & _
                Space(37) & " EMISSAO: " & _
                FormatDateTime(CDate(ds.Tables("dtCabecalho").Rows(0).Item("Emissao").ToString.Trim), DateFormat.ShortDate) & "", _
                minhafonte1Dft, Brushes.Black, 15, yDft)

        ' Vertical positions come from fixed increments, not font height: 20, 34, 47, then 16 per
        ' line (63 names, 79 street, 95 district, 111 city, 127 CNPJ, 143 rule, 159 type, 175
        ' rule).
        yDft += 14
        e.Graphics.DrawString("--------------------------------------------------------------------------------", _
                minhafonte1Dft, Brushes.Black, 15, yDft)

        yDft += 13

        e.Graphics.DrawString("E  M  I  T  E  N  T  E" & _
                              Space(14) & "C  L  I  E  N  T  E                ", font1Dft, Brushes.Black, 15, yDft)

        yDft += 16
        ' Each row pairs an emitter field with the matching recipient field, each passed through
        ' AlinT with a width argument (38 for names, 45 for address parts).
        e.Graphics.DrawString(AlinT(ds.Tables("dtEmitente").Rows(0).Item("xFant").ToString.Trim, 38) & _
                              Space(1) & AlinT(ds.Tables("dtDestinatario").Rows(0).Item("xNome").ToString.Trim, 38), minhafonte1Dft, Brushes.Black, 15, yDft)
        yDft += 16
        e.Graphics.DrawString(AlinT(ds.Tables("dtEmitente").Rows(0).Item("xLgr").ToString.Trim, 45) & _
                              Space(2) & AlinT(ds.Tables("dtDestinatario").Rows(0).Item("xLgr").ToString.Trim, 45), minhafonte1Dft2, Brushes.Black, 15, yDft)
        yDft += 16
        e.Graphics.DrawString(AlinT(ds.Tables("dtEmitente").Rows(0).Item("xBairro").ToString.Trim, 45) & _
                              Space(2) & AlinT(ds.Tables("dtDestinatario").Rows(0).Item("xBairro").ToString.Trim, 45), minhafonte1Dft2, Brushes.Black, 15, yDft)
        yDft += 16
        e.Graphics.DrawString(AlinT(ds.Tables("dtEmitente").Rows(0).Item("xMun").ToString.Trim & "/" & ds.Tables("dtEmitente").Rows(0).Item("UF").ToString.Trim, 45) & _
                              Space(2) & AlinT(ds.Tables("dtDestinatario").Rows(0).Item("xMun").ToString.Trim & "/" & ds.Tables("dtDestinatario").Rows(0).Item("UF").ToString.Trim, 45), minhafonte1Dft2, Brushes.Black, 15, yDft)

        yDft += 16
        ' For the recipient, the CNPJ is printed when that field is non-empty after trimming;
        ' otherwise the CPF is printed with the "CPF : " label.
        e.Graphics.DrawString("CNPJ : " & AlinT(FormataCPFCNPJ(ds.Tables("dtEmitente").Rows(0).Item("CNPJ").ToString.Trim), 20) & Space(2) & _
                              " I.E " & If(ds.Tables("dtEmitente").Rows(0).Item("IE").ToString.Trim IsNot Nothing, ds.Tables("dtEmitente").Rows(0).Item("IE").ToString.Trim, "") & Space(4) & _
                              If(ds.Tables("dtDestinatario").Rows(0).Item("CNPJ").ToString.Trim <> "", "CNPJ : " & FormataCPFCNPJ(ds.Tables("dtDestinatario").Rows(0).Item("CNPJ").ToString.Trim), "CPF : " & FormataCPFCNPJ(ds.Tables("dtDestinatario").Rows(0).Item("CPF").ToString.Trim)) & Space(4) & _
                              If(ds.Tables("dtDestinatario").Rows(0).Item("IE").ToString.Trim IsNot Nothing, " I.E : " & ds.Tables("dtDestinatario").Rows(0).Item("IE").ToString.Trim, ""), minhafonte1Dft2, Brushes.Black, 15, yDft)
        yDft += 16
        e.Graphics.DrawString("--------------------------------------------------------------------------------", _
                minhafonte1Dft, Brushes.Black, 15, yDft)

        yDft += 16
        ' The first two characters of the document number pick the type label; for example
        ' "PD0012" gives "PEDIDO DE VENDAS ". An unlisted prefix leaves histStr empty, so the line
        ' shows "TIPO : " straight followed by the padding and the seller.
        Dim ini As String = Extencao.ExtencaoSolar.Left(ds.Tables("dtCabecalho").Rows(0).Item("Documento").ToString.Trim, 2)
        Dim histStr As String = ""

        Select Case ini
            Case Is = "OS"
                histStr = "ORDEM DE SERVICO FECHADA "
            Case Is = "OA"
                histStr = "ORDEM DE SERVICO ABERTA "
            Case Is = "PD"
                histStr = "PEDIDO DE VENDAS "
            Case Is = "RQ"
                histStr = "REQUISICAO "

        End Select

        e.Graphics.DrawString("TIPO : " & histStr & _
                              AlinN("", 20) & Space(2) & _
                              " VENDEDOR : " & ds.Tables("dtRodape").Rows(0).Item("vendedor").ToString.Trim, minhafonte1Dft2, Brushes.Black, 15, yDft)
        yDft += 16

        e.Graphics.DrawString("--------------------------------------------------------------------------------", _
                minhafonte1Dft, Brushes.Black, 15, yDft)

        yDft += 16

        ' The observation text is wrapped by position. The first line carries the label plus Mid
        ' from character 1 for 64 characters. Each later line takes 78 characters starting at
        ' tamParc + 1.
        Dim tamObs As Integer = ds.Tables("dtRodape").Rows(0).Item("observacao").ToString.Trim.Length
        Dim tamParc As Integer = 0
        Dim line As String
        ' tamParc grows by 78 per pass, and the loop ends once it reaches the trimmed length, or
        ' after 100 lines. For example, length 150 draws two lines (tamParc 78, then 156). An
        ' empty observation still draws the bare "OBSERVACOES : " line, because 78 >= 0 exits
        ' after the first pass.
        For i As Integer = 1 To 100 Step 1

            line = ""
            If i = 1 Then

                line = "OBSERVACOES : " & Mid(ds.Tables("dtRodape").Rows(0).Item("observacao").ToString.Trim, 1, 64)
            Else

                line = Mid(ds.Tables("dtRodape").Rows(0).Item("observacao").ToString.Trim, tamParc + 1, 78)
            End If

            e.Graphics.DrawString(line, minhafonte1Dft3, Brushes.Black, 15, yDft)
            tamParc = tamParc + 78

            yDft += 16
            If tamParc >= tamObs Then
                Exit For
            End If

        Next

        yDft += 16
        e.Graphics.DrawString("--------------------------------------------------------------------------------", _
                minhafonte1Dft, Brushes.Black, 15, yDft)

        yDft += 16
        ' Column header for the wide layout's item table, drawn in the smaller font
        ' minhafonte1Dft3.
        e.Graphics.DrawString("ITEM|INTERNO|FABRICANTE    |DESCRICAO DO PRODUTO                           |UN.|   QTD| UNITARIO | DESCONTO | VALOR TOTAL", minhafonte1Dft3, Brushes.Black, 15, yDft)
        yDft += 16
        e.Graphics.DrawString("--------------------------------------------------------------------------------", _
                minhafonte1Dft, Brushes.Black, 15, yDft)
        yDft += 16

        ' proxIdx becomes the count of rows still to print, counted down from the full product
        ' table.
        proxIdx = ds.Tables("dtProduto").Rows.Count

    End Sub

    Private Sub PrintDocument2_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument2.PrintPage

        linhasPorPaginaDft = 44

        ' pageNum is 0 only on the first PrintPage event of a job, so the header is drawn once, at
        ' the top of page one.
        If pageNum = 0 Then
            PrintDocument2_BeginPrint(sender, e)
        End If

        If linhasPorPaginaOldDft = 0 Then
            linhasPorPagina = e.MarginBounds.Height / minhafonte1.GetHeight(e.Graphics) - 9
        End If

        If linhasPorPaginaOLD = 0 Then
            linhasPorPaginaOldDft = 49
            linhasPorPagina -= 34
        End If

        PrintDocument2_EndPrint(sender, e)
    End Sub

    ''' <summary>
    ''' Empty body; calling it changes nothing on the page.
    ''' </summary>
    Private Sub PrintDocument2_EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

    End Sub

    '=================================================
    'Impressao modo cupom
    'PrintDocument1_BeginPrint
    'Imprimir Documento no modo retrato com os itens que cabem em uma pagina
    Private Sub BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        ' Same rectangles as the wide layout, but 252 wide for the receipt. With centred
        ' alignment, rect1 centres text at x 141, y 110 (30 + 160/2) and rect2 at x 141, y 119 (30
        ' + 178/2).
        Dim rect0 As New Rectangle(15, 30, 252, 15)
        Dim rect1 As New Rectangle(15, 30, 252, 160)
        Dim rect2 As New Rectangle(15, 30, 252, 178)

        Dim format1 As New StringFormat()
        format1.Alignment = StringAlignment.Center
        format1.LineAlignment = StringAlignment.Center

        ' Initial position only; the header uses fixed coordinates, and y is set to 340 before any
        ' item is drawn.
        y = 40

        ' The application folder is computed lazily, once, from the upper-cased path of the
        ' executing assembly, and is reused on later prints.
        If _pathApp Is Nothing Then _pathApp = PegarPastadeumArquivo_PATH(System.Reflection.Assembly.GetExecutingAssembly().Location.ToUpper())

        ' The logo file is named after the logged-in company's CGC value with a .bmp extension,
        ' under the Imagens subfolder. If the file is missing, no logo is drawn and the text
        ' layout is unchanged.
        Dim filePath As String = _pathApp & "Imagens\" & DadosEmpresaLogada.CGC & ".bmp"

        If (System.IO.File.Exists(filePath)) Then
            ' The image is first stretched into a 150x100 bitmap and then passed to resizeImage
            ' with the same size. Both ratios are therefore 1, so the drawn logo is 150x100. The
            ' source image and intermediate bitmap are disposed right away, which also releases
            ' the file that Image.FromFile keeps open.
            Dim myImage As Image = Image.FromFile(filePath)
            Dim myBitmap As New Bitmap(myImage, New Size(150, 100))
            Dim myResizedImage As Image = resizeImage(myBitmap, New Size(150, 100))
            myImage.Dispose()
            myBitmap.Dispose()

            ' Drawn at the top-left (0, 2), above the emitter text, which starts at y 130.
            e.Graphics.DrawImage(myResizedImage, 0, 2)

            myResizedImage.Dispose()

        End If

        ' Emitter block at fixed y 130 to 170 in 10-point steps, with a rule at 180. The street is
        ' cut to its first 18 characters so the district fits on the same line.
        e.Graphics.DrawString(ds.Tables("dtEmitente").Rows(0).Item("xNome").ToString.Trim, minhafonte1, Brushes.Black, 15, 130)
        e.Graphics.DrawString("CNPJ: " & ds.Tables("dtEmitente").Rows(0).Item("CNPJ").ToString.Trim & "  I.E: " & ds.Tables("dtEmitente").Rows(0).Item("IE").ToString.Trim, minhafonte1, Brushes.Black, 15, 140)
        e.Graphics.DrawString("RUA: " & Mid(ds.Tables("dtEmitente").Rows(0).Item("xLgr").ToString.Trim, 1, 18) & _
                                    ", Bairro: " & ds.Tables("dtEmitente").Rows(0).Item("xBairro").ToString.Trim, minhafonte1, Brushes.Black, 15, 150)
        e.Graphics.DrawString("Cidade: " & ds.Tables("dtEmitente").Rows(0).Item("xMun").ToString.Trim & "-" & ds.Tables("dtEmitente").Rows(0).Item("UF").ToString.Trim, minhafonte1, Brushes.Black, 15, 160)
        e.Graphics.DrawString("Telefone: " & ds.Tables("dtEmitente").Rows(0).Item("fone").ToString.Trim & ", CEP: " & ds.Tables("dtEmitente").Rows(0).Item("CEP").ToString.Trim, _
                                minhafonte1, Brushes.Black, 15, 170)
        e.Graphics.DrawString("----------------------------------------------------------------------------", _
                             minhafonte1, Brushes.Black, 15, 180)

        ' Prefix "RQ" switches to purchase-authorization wording and shows the document number.
        ' Any other prefix prints the conference-receipt heading.
        If Extencao.ExtencaoSolar.Left(ds.Tables("dtCabecalho").Rows(0).Item("Documento").ToString.Trim, 2) <> "RQ" Then
            e.Graphics.DrawString("[**COMPROVANTE PARA CONFERÊNCIA**]", _
                                 minhafonte1, Brushes.Black, rect1, format1)

            e.Graphics.DrawString("- PEDIDO DE VENDA -", _
                                 minhafonte1, Brushes.Black, rect2, format1)
            e.Graphics.DrawString("----------------------------------------------------------------------------", _
                                 minhafonte1, Brushes.Black, 15, 220)
        Else
            e.Graphics.DrawString("[**AUTORIZAÇÃO DE COMPRA**]", _
                                minhafonte1, Brushes.Black, rect1, format1)

            e.Graphics.DrawString("- REQUISIÇÃO : " & ds.Tables("dtCabecalho").Rows(0).Item("Documento").ToString.Trim & " -", _
                                minhafonte1, Brushes.Black, rect2, format1)
            e.Graphics.DrawString("----------------------------------------------------------------------------", _
                                minhafonte1, Brushes.Black, 15, 220)

        End If

        ' Shows the document's issue date next to the current time, so the receipt records when it
        ' was printed.
        e.Graphics.DrawString("DATA: " & _
                              FormatDateTime(CDate(ds.Tables("dtCabecalho").Rows(0).Item("Emissao").ToString.Trim), DateFormat.ShortDate) & _
                              "                             IMPRESSÃO: " & _
                              FormatDateTime(DateTime.Now, DateFormat.ShortTime), _
                                minhafonte1, Brushes.Black, 15, 235)

        ' The name test is case-insensitive because of ToUpper. A recipient whose name contains
        ' CONSUMIDOR gets a generic label and no address block. Otherwise the name, address,
        ' district and city are printed, and the phone only when non-empty. The RQ prefix again
        ' swaps CLIENTE for FORNECEDOR.
        If ds.Tables("dtDestinatario").Rows(0).Item("xNome").ToString.Trim.ToUpper.Contains("CONSUMIDOR") Then
            If Extencao.ExtencaoSolar.Left(ds.Tables("dtCabecalho").Rows(0).Item("Documento").ToString.Trim, 2) <> "RQ" Then
                e.Graphics.DrawString("CLIENTE : CONSUMIDOR NÃO IDENTIFICADO", _
                                    minhafonte1, Brushes.Black, 15, 255)

            Else
                e.Graphics.DrawString("FORNECEDOR : FORNECEDOR NÃO IDENTIFICADO", _
                                minhafonte1, Brushes.Black, 15, 255)
            End If

        Else
            If Extencao.ExtencaoSolar.Left(ds.Tables("dtCabecalho").Rows(0).Item("Documento").ToString.Trim, 2) <> "RQ" Then
                e.Graphics.DrawString("CLIENTE : " & ds.Tables("dtDestinatario").Rows(0).Item("xNome").ToString.Trim, _
                                minhafonte1, Brushes.Black, 15, 255)
            Else
                e.Graphics.DrawString("FORNECEDOR : " & ds.Tables("dtDestinatario").Rows(0).Item("xNome").ToString.Trim, _
                            minhafonte1, Brushes.Black, 15, 255)
            End If

            e.Graphics.DrawString("ENDEREÇO : " & Mid(ds.Tables("dtDestinatario").Rows(0).Item("xLgr").ToString.Trim, 1, 38), _
                                minhafonte1, Brushes.Black, 15, 265)
            e.Graphics.DrawString("BAIRRO : " & Mid(ds.Tables("dtDestinatario").Rows(0).Item("xBairro").ToString.Trim, 1, 39), _
                                minhafonte1, Brushes.Black, 15, 275)
            e.Graphics.DrawString("CIDADE : " & ds.Tables("dtDestinatario").Rows(0).Item("xMun").ToString.Trim & "-" & ds.Tables("dtDestinatario").Rows(0).Item("UF").ToString.Trim, _
                                minhafonte1, Brushes.Black, 15, 285)
            If ds.Tables("dtDestinatario").Rows(0).Item("fone").ToString.Trim <> "" Then
                e.Graphics.DrawString("TELEFONE : " & ds.Tables("dtDestinatario").Rows(0).Item("Fone").ToString.Trim, _
                                    minhafonte1, Brushes.Black, 15, 295)
            End If

        End If

        e.Graphics.DrawString("----------------------------------------------------------------------------", _
                            minhafonte1, Brushes.Black, 15, 310)
        e.Graphics.DrawString("DESCRIÇÃO                    UND QTD UNITÁRIO   TOTAL", _
                            minhafonte1, Brushes.Black, 15, 320)
        e.Graphics.DrawString("----------------------------------------------------------------------------", _
                           minhafonte1, Brushes.Black, 15, 330)

        ' Item rows start at y 340, below the column header and rule drawn at 320 and 330.
        y = 340

        ' proxIdx is the countdown of product rows left; the PrintPage handler decrements it once
        ' per row and stops at zero.
        proxIdx = ds.Tables("dtProduto").Rows.Count
    End Sub

    Private Sub PrintDocument1_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage


        If pageNum = 0 Then
            BeginPrint(sender, e)
        End If


        '' print the order line items
        Dim marginPoints As Single = minhafonte1.GetHeight(e.Graphics) * 2

        ' While linhasPorPaginaOLD is 0, the row budget is computed from the page: margin height
        ' divided by font height, minus 9, then minus 34. For example, 900 / 15 = 60, then 51,
        ' then 17 rows. Setting linhasPorPaginaOLD to 49 stops this from being recomputed.
        If linhasPorPaginaOLD = 0 Then
            linhasPorPagina = e.MarginBounds.Height / minhafonte1.GetHeight(e.Graphics) - 9
        End If

        If linhasPorPaginaOLD = 0 Then
            linhasPorPaginaOLD = 49
            linhasPorPagina -= 34
        End If

        ' count is reset on every page, while i and proxIdx carry across pages. The next page
        ' therefore resumes at the row after the last one printed.
        count = 0

        ' Each row consumes one unit of budget, but draws two text lines, each one font height
        ' tall.
        While count < linhasPorPagina AndAlso proxIdx > 0
            Dim qTot As Double

            ' The quantity is formatted to 3 decimals and passed through AlinN, and the result is
            ' stored as a Double. CStr at print time renders it from that number, not from the
            ' formatted text.
            qTot = AlinN(FormatNumber(ds.Tables("dtProduto").Rows(i).Item("qCom").ToString.Trim, 3).ToString, 5)

            ' First line of a row: product code zero-filled to 5, a dash and the description, all
            ' cut to 39 characters.
            e.Graphics.DrawString(Mid(ZeroFill(ds.Tables("dtProduto").Rows(i).Item("cProd").ToString.Trim, 5) & "-" & _
                                      ds.Tables("dtProduto").Rows(i).Item("xProd").ToString.Trim, 1, 39), _
                               minhafonte1, Brushes.Black, 15, y)
            y += minhafonte1.GetHeight(e.Graphics)

            ' The line total is vProd when it is positive, otherwise vServ, minus vDesc. For
            ' example, vProd 0, vServ 50 and vDesc 5 give 45.
            Dim vTot As Double = If(isNumero(ds.Tables("dtProduto").Rows(i).Item("vProd").ToString.Trim) > 0, isNumero(ds.Tables("dtProduto").Rows(i).Item("vProd").ToString.Trim), isNumero(ds.Tables("dtProduto").Rows(i).Item("vServ").ToString.Trim)) - isNumero(ds.Tables("dtProduto").Rows(i).Item("vDesc").ToString.Trim)


            ' Second line of a row, in columns at x 125, 145, 180 and 219: unit (first 3
            ' characters), quantity, unit price and line total.
            e.Graphics.DrawString(Extencao.ExtencaoSolar.Left(ds.Tables("dtProduto").Rows(i).Item("uCom").ToString.Trim, 3), _
                            minhafonte1, Brushes.Black, 125, y)
            e.Graphics.DrawString(CStr(qTot), _
                            minhafonte1, Brushes.Black, 145, y)
            e.Graphics.DrawString(AlinN(FormatNumber(ds.Tables("dtProduto").Rows(i).Item("vUnCom").ToString.Trim, 2).ToString, 9), _
                            minhafonte1, Brushes.Black, 180, y)
            e.Graphics.DrawString(AlinN(FormatNumber(vTot, 2).ToString, 9), _
                            minhafonte1, Brushes.Black, 219, y)


            y += minhafonte1.GetHeight(e.Graphics)

            count += 1
            i += 1
            proxIdx -= 1
        End While

        ' Check whether we are going to print another page.
        pageNum += 1
        ' When the budget is used up, another page is requested. Later pages get budget 49, and y
        ' restarts one font height from the top, since the header is not redrawn once pageNum is
        ' above 0.
        If count >= linhasPorPagina Then
            linhasPorPagina = linhasPorPaginaOLD
            e.HasMorePages = True
            y = minhafonte1.GetHeight(e.Graphics)
        Else
            e.HasMorePages = False
            EndPrint(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Scales by the smaller of the width and height ratios, so the result fits inside size and
    ''' keeps the aspect ratio. For example, 300x100 into 150x100 gives ratios 0.5 and 1.0, so 0.5
    ''' is used and the result is 150x50. The caller owns the returned bitmap and must dispose it,
    ''' as BeginPrint does.
    ''' </summary>
    Private Shared Function resizeImage(ByVal imgToResize As Image, ByVal size As Size) As Image
        Dim sourceWidth As Integer = imgToResize.Width
        Dim sourceHeight As Integer = imgToResize.Height
        Dim nPercent As Single = 0
        Dim nPercentW As Single = 0
        Dim nPercentH As Single = 0
        nPercentW = (CType(size.Width, Single) / CType(sourceWidth, Single))
        nPercentH = (CType(size.Height, Single) / CType(sourceHeight, Single))
        If nPercentH < nPercentW Then
            nPercent = nPercentH
        Else
            nPercent = nPercentW
        End If
        Dim destWidth As Integer = CType(sourceWidth * nPercent, Integer)
        Dim destHeight As Integer = CType(sourceHeight * nPercent, Integer)
        Dim b As Bitmap = New Bitmap(destWidth, destHeight)
        Dim g As Graphics = Graphics.FromImage(CType(b, Image))
        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        g.DrawImage(imgToResize, 0, 0, destWidth, destHeight)
        g.Dispose()

        Return b
    End Function

End Class
