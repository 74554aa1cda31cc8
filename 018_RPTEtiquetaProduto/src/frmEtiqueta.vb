' Produces product labels from the rows of the dgEtiqueta grid in two ways: as raw ZPL text sent
' straight to a printer picked in a PrintDialog, or as a DataSet of one company row plus product
' rows carrying Code 128 barcode images, handed to frmPrinterInvent. Each label routine walks the
' grid top to bottom, repeats a product as many times as its "Etiquetas" cell says, and stops at
' the first row whose CProd is not a positive number. Form checkboxes choose which fields a label
' carries: description, prices, cash or term price, and internal code or reference for the
' barcode. The public fields describing the logged company, user, connection and configuration are
' read directly by the routines, so the caller sets them before any printing.
Imports Extencoes_Solar.Solar.Extencao
Imports System.IO
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmEtiqueta
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When checked, this overrides the report layout code in IoptCB_630x310_3X to 7.
    ''' </summary>
    Friend WithEvents barras0400X0200X5 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' When checked, this overrides the report layout code in IoptCB_630x310_3X to 8; it is tested
    ''' after the other button, so it wins if both are checked.
    ''' </summary>
    Friend WithEvents barras0450X0106X4 As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Holds the input box whose Text is read back as the installment count after the dialog
    ''' closes.
    ''' </summary>
    Dim frmModalGlobalImput As Form
    Dim frmModalGlobal As Form

    ''' <summary>
    ''' Scratch row reused first for the single company row and then for each product row; it is
    ''' only valid until it is added to its table.
    ''' </summary>
    Dim rowNew As DataRow
    ''' <summary>
    ''' Recreated on every IoptCB_630x310_3X call, because a DataTable can belong to only one
    ''' DataSet and these tables are added to a new dsdados each time.
    ''' </summary>
    Dim dtEmitente As dsDadosI.dtEmpresaDataTable
    Dim dtProdutos As dsDadosI.dtProdutosDataTable
    Dim dsdados As DataSet
    ''' <summary>
    ''' Assigned to the first frmPrinterInvent instance built in IoptCB_630x310_3X.
    ''' </summary>
    Public executavelUninfe As String
    Public _pathApp As String
    Public LinhaConexao As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public dtConfigGeral As DataTable
    ''' <summary>
    ''' Returns True as soon as any direct child RadioButton of pnMarcado is checked; nested
    ''' controls are not searched.
    ''' </summary>
    Function VerificaMarcado() As Boolean
        Dim retorno = False
        Try
            For Each ctr As Control In pnMarcado.Controls
                If TypeOf (ctr) Is RadioButton Then
                    Dim r = DirectCast(ctr, RadioButton)
                    If r.Checked Then
                        retorno = True
                        Exit For
                    End If
                End If
            Next
            ' With nothing checked, throwing sends control to the Catch so the warning is shown
            ' and False is returned.
            If retorno = False Then
                Throw New Exception
            End If
        Catch ex As Exception
            ' The same warning appears for any exception raised inside the Try, not only for the
            ' no-selection case.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Pelo menos um modelo de etiqueta deve ser selecionado.", "Não foi marcado nenhum modelo de etiqueta, logo nada será impresso.", Solar.Core.MetroMessageBox.e_imagem.Alerta, , "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
        Return retorno
    End Function
    ''' <summary>
    ''' Builds one ZPL format (^XA ... ^XZ) per label, every label anchored at x=30, concatenates
    ''' all of them into one string and sends it as a single raw job.
    ''' </summary>
    Public Sub optZebra_4x8_1X()
        Dim Imagem As String = ""
        ' Opens the first format with a 28-dot default font; every later format is reopened after
        ' each ^XZ further down.
        Imagem = "^XA"
        Imagem &= "^CF0,28" & vbLf
        Dim ini1 As Boolean = False
        Dim nrows As Integer = Me.dgEtiqueta.RowCount
        For i As Integer = 0 To Me.dgEtiqueta.RowCount - 1
            ' Val turns a blank or non-numeric code into 0, so the scan ends there and rows below
            ' it are ignored even if filled.
            If Val(Me.dgEtiqueta.Rows(i).Cells("CProd").Value) > 0 Then
                Dim nrEtiq As Integer = CType(Me.dgEtiqueta.Rows(i).Cells("Etiquetas").Value, Integer)
                Dim h1, h2 As Boolean
                h1 = False
                Dim nUm As Integer = 0
                For nEtq = 0 To nrEtiq - 1
                    ' Joined after "^F" this gives "^FO30", a field origin at x=30; the number
                    ' written after the comma is the y position.
                    Dim tipY As String = "O30"
                    Dim tipYAux As String = ""
                    tipYAux = tipY
                    nUm += 1
                    ini1 = True
                    Dim f As Decimal
                    ' Company trade name cut to 40 characters at y=15, followed by a 451-dot wide,
                    ' 1-dot high ruled line at y=45.
                    Imagem &= "^F" & tipYAux & ",15^FD" & ExtencaoSolar.Left(Me.DadosEmpresaLogada.Fant.Trim, 40) & "^FS" & vbLf
                    Imagem &= "^F" & tipYAux & ",45^GB451,1,1^FS" & vbLf
                    ' Switches to a 20-dot font for the body lines.
                    Imagem &= "^CF0,20" & vbLf
                    Dim nrprod As Integer = 0
                    If Me.chkDescricao.Checked Then
                        If Me.chkPrecos.Checked = False Then
                            ' Without prices the description may use two lines: characters 1-50 at
                            ' y=55 and, when the trimmed length exceeds 25, Mid from 51 at y=85. A
                            ' 60-character text prints 50 then 10 characters; a 30-character one
                            ' still emits an empty second line, because Mid past the end returns
                            ' "".
                            Dim descricao As String = Me.dgEtiqueta.Rows(i).Cells("NProd").Value.ToString
                            nrprod = descricao.Trim.Length
                            Imagem &= "^F" & tipYAux & ",55^FD" & ExtencaoSolar.Left(descricao, 50) & "^FS" & vbLf
                            If nrprod > 25 Then
                                Imagem &= "^F" & tipYAux & ",85^FD" & Mid(descricao, 51, 50) & "^FS" & vbLf
                            End If
                        Else
                            ' With prices the description is limited to one 50-character line so
                            ' that y=85 is free for the price text.
                            Dim descricao As String = ExtencaoSolar.Left(Me.dgEtiqueta.Rows(i).Cells("NProd").Value.ToString, 50)
                            Imagem &= "^F" & tipYAux & ",55^FD" & ExtencaoSolar.Left(descricao, 50) & "^FS" & vbLf
                            ' Only the y=85 price line depends on chkVista/chkPrazo; with neither
                            ' checked, no price is printed even though chkPrecos is on.
                            If Me.chkVista.Checked Or Me.chkPrazo.Checked Then
                                If Me.chkVista.Checked = True And Me.chkPrazo.Checked Then
                                    ' FormatNumber with 2 gives two decimals, so 12.5 prints as
                                    ' 12.50, using the current culture's separators.
                                    Imagem &= "^F" & tipYAux & ",85^FDR$ V.VISTA : " & FormatNumber(ExtencaoSolar.isNumero(Me.dgEtiqueta.Rows(i).Cells("VVista").Value.ToString), 2) & " V.PRAZO : " & FormatNumber(ExtencaoSolar.isNumero(Me.dgEtiqueta.Rows(i).Cells("Venda").Value.ToString), 2) & "^FS" & vbLf
                                ElseIf Me.chkVista.Checked = True And Me.chkPrazo.Checked = False Then
                                    Imagem &= "^F" & tipYAux & ",85^FDR$ V.VISTA : " & FormatNumber(ExtencaoSolar.isNumero(Me.dgEtiqueta.Rows(i).Cells("VVista").Value.ToString), 2) & "^FS" & vbLf
                                ElseIf Me.chkVista.Checked = False And Me.chkPrazo.Checked = True Then
                                    Imagem &= "^F" & tipYAux & ",85^FDR$ V.PRAZO : " & FormatNumber(ExtencaoSolar.isNumero(Me.dgEtiqueta.Rows(i).Cells("Venda").Value.ToString), 2) & "^FS" & vbLf
                                End If
                            End If
                        End If
                    Else
                        ' Without a description, both prices go on the two body lines at y=55 and
                        ' y=85, regardless of chkVista and chkPrazo.
                        If Me.chkPrecos.Checked = True Then
                            Imagem &= "^F" & tipYAux & ",55^FD,1,1R$ V.VISTA : " & FormatNumber(ExtencaoSolar.isNumero(Me.dgEtiqueta.Rows(i).Cells("VVista").Value.ToString), 2) & "^FS" & vbLf
                            Imagem &= "^F" & tipYAux & ",85^FD,1,1R$ V.PRAZO : " & FormatNumber(ExtencaoSolar.isNumero(Me.dgEtiqueta.Rows(i).Cells("Venda").Value.ToString), 2) & "^FS" & vbLf
                        End If
                    End If
                    ' Location goes on the left at y=114; the last supplier code goes at x=280 on
                    ' the same line, passed through ZeroFill with width 5.
                    Imagem &= "^F" & tipYAux & ",114^FDLOCACAO : " & Me.dgEtiqueta.Rows(i).Cells("Local").Value.ToString & "^FS" & vbLf
                    Imagem &= "^FO280,114^FDULTIMO FORNECEDOR : " & ExtencaoSolar.ZeroFill(Me.dgEtiqueta.Rows(i).Cells("CCLIFOR").Value.ToString, 5) & "^FS" & vbLf

                    Imagem &= "^CF0,30" & vbLf
                    ' ^BY sets module width 5, wide-to-narrow ratio 2 and height 50 dots for the
                    ' barcode that follows.
                    Imagem &= "^BY5,2,50" & vbLf
                    ' ^BC prints Code 128 at x=115, y=135, using either the internal code or the
                    ' reference, cut to 12 characters.
                    If Me.chkInterno.Checked = True Then
                        Imagem &= "^FO115,135,550^BC^FD" & ExtencaoSolar.Left(Me.dgEtiqueta.Rows(i).Cells("CProd").Value.ToString, 12) & "^FS" & vbLf
                    Else
                        Imagem &= "^FO115,135,550^BC^FD" & ExtencaoSolar.Left(Me.dgEtiqueta.Rows(i).Cells("Ref").Value.ToString, 12) & "^FS" & vbLf
                    End If
                    ' When the company CGC contains this fixed digit string, an extra ^GFA graphic
                    ' field is printed at x=50, y=115.
                    If Me.DadosEmpresaLogada.CGC.Contains("11222333000181") Then
                        Imagem &= "^FO50,115,570^GFA,264,264,6,,:J03FF,I01IFE,I07JF8,001KFC,003LF,007LF8,00FFE03FFC,01FFC01FFE,03FFC00IF,07FF800IF,07FF0787FF8,0IF0FC3FF8,0FFE1FC3FFC,1FFE1FE1FFC,1FFC3FE1FFC,1FFC3FF0FFE,1FF87FF0FFE,3FF07FF87FE,3FF0IFC3FE,3FE1IFC3FE,3FE1IFE1FE,3FC3IFE1FE,3FC3FBFF0FE,1F87F07F0FE,1F07F07F87E,1F0FF07FC3E,1E1FF07FC3C,0E1KFE1C,0C3KFE1C,0C3LF08,007LF,007LF8,00MFC,01MFC,00MF8,007LF,003KFE,I0KFC,I03JF,J0IF8,,:^FS" & vbLf
                    End If

                    ' Closes this label's format and immediately opens the next one with a 30-dot
                    ' font.
                    Imagem &= "^XZ"
                    Imagem &= vbLf
                    Imagem &= "^XA^CF0,30" & vbLf
                Next
            Else
                Exit For
            End If
        Next
        ' The printer is chosen on every call; the text is sent only on OK, and cancelling
        ' discards it.
        Dim x As New PrintDialog
        x.PrinterSettings = New System.Drawing.Printing.PrinterSettings()
        Dim r As DialogResult = x.ShowDialog(Me)
        If System.Windows.Forms.DialogResult.OK = r Then
            RawPrinterHelper.SendStringToPrinter(x.PrinterSettings.PrinterName, Imagem)
        End If
    End Sub

    ''' <summary>
    ''' Fills dtEmitente and dtProdutos with one product row per printed copy, renders a barcode
    ''' image for each, and opens frmPrinterInvent with the resulting DataSet. Passing bytop = 1
    ''' selects layout code 6 instead of 3, unless a layout radio button overrides it.
    ''' </summary>
    Public Sub IoptCB_630x310_3X(Optional ByVal bytop As Byte = 0)
        Dim Imagem As String = ""
        ' A new DataSet is needed on each call, because the fresh tables built below cannot join a
        ' DataSet that already holds earlier ones.
        dsdados = New DataSet()
        Try
            Try
                dsdados.Clear()
                dsdados = New DataSet()
            Catch ex As Exception

            End Try


            Dim listaErrors As New List(Of String)
            dtEmitente = New dsDadosI.dtEmpresaDataTable
            dtProdutos = New dsDadosI.dtProdutosDataTable()

            ' Single emitter row built from the logged company, with each value trimmed.
            rowNew = dtEmitente.NewRow()
            rowNew("NEmpr") = DadosEmpresaLogada.NEmpr.ToString.Trim
            rowNew("Fant") = DadosEmpresaLogada.Fant.ToString.Trim
            rowNew("End") = DadosEmpresaLogada.End.ToString.Trim
            rowNew("Bair") = DadosEmpresaLogada.Bair.ToString.Trim
            rowNew("Cid") = DadosEmpresaLogada.Cid.ToString.Trim
            rowNew("UF") = DadosEmpresaLogada.UF.ToString.Trim
            rowNew("Cep") = ExtencaoSolar.FormataCEP(DadosEmpresaLogada.Cep.ToString.Trim)
            rowNew("fone") = DadosEmpresaLogada.Fone.ToString.Trim
            rowNew("Email") = DadosEmpresaLogada.email.ToString.Trim

            ' The CGC is stripped with PreparaStringNFe and tested as a CNPJ; it is formatted as a
            ' CNPJ when valid, and as a CPF otherwise.
            If (ExtencaoSolar.ValidaCNPJ(ExtencaoSolar.PreparaStringNFe(DadosEmpresaLogada.CGC.ToString.Trim, True, True)) = True) Then
                rowNew("CGC") = ExtencaoSolar.FormataCNPJ(DadosEmpresaLogada.CGC.ToString.Trim)
            Else
                rowNew("CGC") = ExtencaoSolar.FormataCPF(DadosEmpresaLogada.CGC.ToString.Trim)
            End If

            rowNew("IE") = DadosEmpresaLogada.IE.ToString.Trim
            dtEmitente.Rows.Add(rowNew)
            dtEmitente.AcceptChanges()

            Dim nrparcelas As Integer = 0
            ' Val accepts leading digits, so "3x" gives 3, while blank or non-numeric input gives
            ' 0. Zero and negatives are forced to 0, which means the term price is not split.
            If Me.chParcelar.Checked Then
                frmModalGlobalImput = New Solar.Core.MetroImputBox("Preço a Prazo parcelar em ", " X Vezes .", "", "")
                frmModalGlobalImput.ShowDialog()
                If frmModalGlobalImput.Text.Trim <> "" Then
                    nrparcelas = CInt(Val(frmModalGlobalImput.Text.Trim))
                End If
                If Not nrparcelas > 0 Then
                    nrparcelas = 0
                End If
            End If

            Dim nrows As Integer = Me.dgEtiqueta.RowCount
            For i As Integer = 0 To Me.dgEtiqueta.RowCount - 1
                If Val(Me.dgEtiqueta.Rows(i).Cells("CProd").Value) > 0 Then
                    Dim nrEtiq As Integer = CType(Me.dgEtiqueta.Rows(i).Cells("Etiquetas").Value, Integer)
                    Dim nUm As Integer = 0
                    For nEtq = 0 To nrEtiq - 1
                        rowNew = dtProdutos.NewRow()
                        ' chkReferencia only changes what goes into the CProd column; the barcode
                        ' content is decided separately by chkInterno.
                        If Me.chkReferencia.Checked = False Then
                            rowNew("CProd") = Me.dgEtiqueta.Rows(i).Cells("CProd").Value.ToString
                        Else
                            rowNew("CProd") = Me.dgEtiqueta.Rows(i).Cells("ref").Value.ToString
                        End If
                        rowNew("ref") = Me.dgEtiqueta.Rows(i).Cells("ref").Value.ToString

                        If Me.chkDescricao.Checked Then
                            ' Description is limited to 25 characters, and it is blank when the
                            ' description box is unchecked.
                            rowNew("NProd") = ExtencaoSolar.Left(Me.dgEtiqueta.Rows(i).Cells("NProd").Value.ToString, 25)
                        Else
                            rowNew("NProd") = ""
                        End If

                        rowNew("Vezes") = ""
                        ' Price columns are zero when prices are off; when prices are on but
                        ' neither vista nor prazo is checked, none of the three blocks runs and
                        ' both price columns keep the row defaults.
                        If Me.chkPrecos.Checked = False Then
                            rowNew("VVista") = 0
                            rowNew("VPrazo") = 0
                        Else
                            If Me.chkVista.Checked = True And Me.chkPrazo.Checked Then
                                rowNew("VVista") = FormatNumber(ExtencaoSolar.isNumero(Me.dgEtiqueta.Rows(i).Cells("VVista").Value.ToString), 2)
                                If nrparcelas = 0 Then
                                    rowNew("VPrazo") = FormatNumber(ExtencaoSolar.isNumero(Me.dgEtiqueta.Rows(i).Cells("Venda").Value.ToString), 2)
                                Else
                                    ' The term price is shown per installment: Venda 300 with
                                    ' nrparcelas 3 stores "100.00" and sets Vezes to 3.
                                    rowNew("VPrazo") = FormatNumber(ExtencaoSolar.isNumero(Me.dgEtiqueta.Rows(i).Cells("Venda").Value.ToString) / nrparcelas, 2)
                                    rowNew("Vezes") = nrparcelas
                                End If
                            End If
                            If Me.chkVista.Checked = True And Me.chkPrazo.Checked = False Then
                                rowNew("VVista") = FormatNumber(ExtencaoSolar.isNumero(Me.dgEtiqueta.Rows(i).Cells("VVista").Value.ToString), 2)
                                rowNew("VPrazo") = 0
                            End If
                            If Me.chkVista.Checked = False And Me.chkPrazo.Checked = True Then
                                rowNew("VVista") = 0
                                If nrparcelas = 0 Then
                                    rowNew("VPrazo") = FormatNumber(ExtencaoSolar.isNumero(Me.dgEtiqueta.Rows(i).Cells("Venda").Value.ToString), 2)
                                Else
                                    rowNew("VPrazo") = FormatNumber(ExtencaoSolar.isNumero(Me.dgEtiqueta.Rows(i).Cells("Venda").Value.ToString) / nrparcelas, 2)
                                    rowNew("Vezes") = nrparcelas
                                End If
                            End If
                        End If
                        Dim barcode As String = ""
                        If Me.chkInterno.Checked = True Then
                            barcode = CStr(Me.dgEtiqueta.Rows(i).Cells("CProd").Value.ToString)
                        Else
                            barcode = CStr(Me.dgEtiqueta.Rows(i).Cells("ref").Value.ToString)
                        End If
                        ' UN carries the barcode text itself, the same value encoded in the image.
                        rowNew("UN") = barcode
                        Dim codeBar As New iTextSharp.text.pdf.Barcode128()
                        ' The file is named after CProd in the temp folder, so every copy of a
                        ' product writes to and reads from the same path.
                        Dim NomeArquivoBarras As String = System.IO.Path.GetTempPath & Me.dgEtiqueta.Rows(i).Cells("CProd").Value.ToString & ".jpg"

                        ' Code 128 with a 50-unit bar height and an automatic checksum.
                        With codeBar
                            .BarHeight = 50
                            .Code = barcode
                            .GenerateChecksum = True
                            .CodeType = iTextSharp.text.pdf.Barcode.CODE128
                        End With
                        ' Rendering errors are swallowed; the row is still added, with barras
                        ' filled from whatever file already exists at that path.
                        Try
                            ' Render barcode bitmap
                            ' This is needed as we want to save the barcode image to file
                            Dim bitmap As New Bitmap(codeBar.CreateDrawingImage(System.Drawing.Color.Black, System.Drawing.Color.White))

                            ' Create image with padding space for text
                            Dim imageWithText As Image = New Bitmap(bitmap.Width,
                                            bitmap.Height)
                            Dim graphics As Graphics = Graphics.FromImage(imageWithText)

                            ' Fill background with white
                            graphics.FillRectangle(New SolidBrush(Color.White), 0, 0, bitmap.Width, bitmap.Height)


                            ' Draw barcode to the image
                            graphics.DrawImage(bitmap, 0, 0)


                            ' Save the image
                            imageWithText.Save(NomeArquivoBarras)


                            ' Clean up
                            bitmap.Dispose()
                            imageWithText.Dispose()
                            graphics.Dispose()
                        Catch ex As Exception
                        End Try
                        codeBar = Nothing
                        Try
                            ' Image bytes go into the barras column for the report; if the file
                            ' cannot be read, barras stays unset and the row is still added.
                            rowNew("barras") = carregaImagem(NomeArquivoBarras)
                        Catch ex As Exception

                        End Try
                        dtProdutos.Rows.Add(rowNew)
                        dtProdutos.AcceptChanges()
                    Next
                Else
                    Exit For
                End If
            Next
            ' When no grid row produced a copy, this message reaches the Catch and is shown as the
            ' error text.
            If dtProdutos Is Nothing OrElse dtProdutos.Rows.Count = 0 Then Throw New Exception("Não existem dados para Imprimir.")

            ' Tables must be added to dsdados only after they are fully filled, because the whole
            ' DataSet is passed on below.
            dsdados.Tables.Add(dtProdutos)
            dsdados.Tables.Add(dtEmitente)
            dsdados.AcceptChanges()
            ' Layout code precedence: default 3, then 6 for bytop = 1, then 7 or 8 from the radio
            ' buttons. For example, bytop = 1 with barras0450X0106X4 checked gives 8.
            Dim tipoMenu As Short = 3
            If bytop = 1 Then ' vem do formulario de etiqueta de pedido de compra
                tipoMenu = 6
            End If
            If Me.barras0400X0200X5.Checked Then
                tipoMenu = 7
            End If
            If Me.barras0450X0106X4.Checked Then
                tipoMenu = 8
            End If
            Dim z As New frmPrinterInvent
            z.executavelUninfe = executavelUninfe
            ' frmPrinterInvent receives the DataSet, the layout code as a Byte and CheckBox1's
            ' state. This form is shown, and this window minimized, only when CheckBox1 is
            ' checked.
            z = New frmPrinterInvent(_pathApp, usuario, DadosEmpresaLogada, LinhaConexao, "Etiqueta de ", "(Produtos). ", "Etiqueta de (Produtos)", IIf(CheckBox1.Checked, True, False), "Etiqueta de Produtos", Nothing, dtConfigGeral, dsdados, CByte(tipoMenu), False, False)
            If CheckBox1.Checked Then
                z.Show()
                Me.WindowState = FormWindowState.Minimized

            End If
        Catch ex As Exception
            ' Any failure in the build, including the empty-data case, ends here with the
            ' exception message.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado", ex.Message, 2, , "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
    ''' <summary>
    ''' Shared helper independent of the form; it builds a Boleto.C2of5i from the given text, using
    ''' its length as the last argument, and returns that object's bitmap.
    ''' </summary>
    Public Shared Function GeraImagemCodigoBarras(codigoBarras As String) As System.Drawing.Image
        Dim drawBarcode As New Boleto.C2of5i(codigoBarras, 1, 50, codigoBarras.Length) 'definir um boleto só pra gerar a imagem do código de barras
        Return drawBarcode.ToBitmap() 'gera a imagem
    End Function
    ''' <summary>
    ''' Reads the whole file into memory; closing the BinaryReader also closes the FileStream
    ''' beneath it. A missing file throws to the caller, which catches it.
    ''' </summary>
    Private Function carregaImagem(ByVal fileName As String) As [Byte]()
        Dim fs As New FileStream(fileName, FileMode.Open, FileAccess.Read)
        Dim br As New BinaryReader(fs)
        Dim data As [Byte]() = br.ReadBytes(Convert.ToInt32(br.BaseStream.Length))
        br.Close()
        br = Nothing
        fs = Nothing
        Return data
    End Function

    ''' <summary>
    ''' Prints two labels side by side in each ZPL format, left at x=30 and right at x=450, and
    ''' closes the format after the right one. The pairing state persists across grid rows, so a
    ''' single copy of product A and one of product B share one format.
    ''' </summary>
    Public Sub IoptZebra_5x25_2X()
        Dim Imagem As String = ""
        Imagem = "^XA"
        Imagem &= "^CF0,30" & vbLf
        Dim ini1 As Boolean = False
        Dim nrows As Integer = Me.dgEtiqueta.RowCount
        For i As Integer = 0 To Me.dgEtiqueta.RowCount - 1
            If Val(Me.dgEtiqueta.Rows(i).Cells("CProd").Value) > 0 Then
                Dim nrEtiq As Integer = CType(Me.dgEtiqueta.Rows(i).Cells("Etiquetas").Value, Integer)
                Dim h1, h2 As Boolean
                h1 = False
                Dim nUm As Integer = 0
                For nEtq = 0 To nrEtiq - 1
                    Dim tipY1 As String = "O30"
                    Dim tipY2 As String = "O450"
                    Dim tipYAux As String = ""
                    ' ini1 False means a new format has just been opened, so this copy goes left;
                    ' otherwise it goes right, and h1 asks for the format to be closed after it.
                    ' Trace: copy 1 left (ini1 True), copy 2 right (h1 True, format closed, ini1
                    ' False), copy 3 left again.
                    If nUm < 1 And ini1 = False Then
                        tipYAux = tipY1
                        nUm += 1
                        ini1 = True
                    Else
                        tipYAux = tipY2
                        nUm = 0
                        h1 = True
                    End If
                    Dim f As Decimal
                    ' Narrower than the single-column layout: the name is cut to 22 characters and
                    ' the rule is 330 dots wide.
                    Imagem &= "^F" & tipYAux & ",15^FD" & ExtencaoSolar.Left(Me.DadosEmpresaLogada.Fant.Trim, 22) & "^FS" & vbLf
                    Imagem &= "^F" & tipYAux & ",45^GB330,1,1^FS" & vbLf
                    Imagem &= "^CF0,20" & vbLf
                    Dim nrprod As Integer = 0
                    If Me.chkDescricao.Checked Then
                        If Me.chkPrecos.Checked = False Then
                            Dim descricao As String = Me.dgEtiqueta.Rows(i).Cells("NProd").Value.ToString
                            nrprod = descricao.Trim.Length
                            ' The description is split into two 25-character lines; a 40-character
                            ' text prints characters 1-25, then 26-40 at y=85.
                            Imagem &= "^F" & tipYAux & ",55^FD" & ExtencaoSolar.Left(descricao, 25) & "^FS" & vbLf
                            If nrprod > 25 Then
                                Imagem &= "^F" & tipYAux & ",85^FD" & Mid(descricao, 26, 25) & "^FS" & vbLf
                            End If
                        Else
                            ' With prices, only the first 25 characters are printed, leaving y=85
                            ' for the price line.
                            Dim descricao As String = ExtencaoSolar.Left(Me.dgEtiqueta.Rows(i).Cells("NProd").Value.ToString, 25)

                            Imagem &= "^F" & tipYAux & ",55^FD" & ExtencaoSolar.Left(descricao, 25) & "^FS" & vbLf
                            If Me.chkVista.Checked Or Me.chkPrazo.Checked Then
                                If Me.chkVista.Checked = True And Me.chkPrazo.Checked Then
                                    Imagem &= "^F" & tipYAux & ",85^FDR$ V.VISTA : " & FormatNumber(ExtencaoSolar.isNumero(Me.dgEtiqueta.Rows(i).Cells("VVista").Value.ToString), 2) & " V.PRAZO : " & FormatNumber(ExtencaoSolar.isNumero(Me.dgEtiqueta.Rows(i).Cells("Venda").Value.ToString), 2) & "^FS" & vbLf
                                ElseIf Me.chkVista.Checked = True And Me.chkPrazo.Checked = False Then
                                    Imagem &= "^F" & tipYAux & ",85^FDR$ V.VISTA : " & FormatNumber(ExtencaoSolar.isNumero(Me.dgEtiqueta.Rows(i).Cells("VVista").Value.ToString), 2) & "^FS" & vbLf
                                ElseIf Me.chkVista.Checked = False And Me.chkPrazo.Checked = True Then
                                    Imagem &= "^F" & tipYAux & ",85^FDR$ V.PRAZO : " & FormatNumber(ExtencaoSolar.isNumero(Me.dgEtiqueta.Rows(i).Cells("Venda").Value.ToString), 2) & "^FS" & vbLf
                                End If
                            End If
                        End If
                    Else
                        ' Without a description, both prices fill the two body lines, regardless
                        ' of chkVista and chkPrazo.
                        If Me.chkPrecos.Checked = True Then
                            Imagem &= "^F" & tipYAux & ",55^FDR$ V.VISTA : " & FormatNumber(ExtencaoSolar.isNumero(Me.dgEtiqueta.Rows(i).Cells("VVista").Value.ToString), 2) & "^FS" & vbLf
                            Imagem &= "^F" & tipYAux & ",85^FDR$ V.PRAZO : " & FormatNumber(ExtencaoSolar.isNumero(Me.dgEtiqueta.Rows(i).Cells("Venda").Value.ToString), 2) & "^FS" & vbLf
                        End If
                    End If
                    Imagem &= "^CF0,30" & vbLf
                    ' Narrower barcode modules (2 dots) and a 55-dot height, so the code fits in
                    ' half the width.
                    Imagem &= "^BY2,2,55" & vbLf
                    If Me.chkInterno.Checked = True Then
                        ' The barcode x is the number found in tipYAux plus 5: "O30" gives 35 and
                        ' "O450" gives 455, which keeps it aligned under its own column at y=115.
                        Imagem &= "^FO" & Val(ExtencaoSolar.PegaNUmerodeumaString(tipYAux)) + 5 & ",115^BC^FD" & ExtencaoSolar.Left(Me.dgEtiqueta.Rows(i).Cells("CProd").Value.ToString, 12) & "^FS" & vbLf
                    Else
                        Imagem &= "^FO" & Val(ExtencaoSolar.PegaNUmerodeumaString(tipYAux)) + 5 & ",115^BC^FD" & ExtencaoSolar.Left(Me.dgEtiqueta.Rows(i).Cells("Ref").Value.ToString, 12) & "^FS" & vbLf
                    End If

                    ' Reached only after a right-hand label: closes the pair's format, opens the
                    ' next one, and resets ini1 so the next copy goes left.
                    If h1 = True Then
                        h1 = False
                        Imagem &= "^XZ"
                        Imagem &= vbLf
                        Imagem &= "^XA^CF0,30" & vbLf
                        ini1 = False
                    End If
                Next
            Else
                Exit For
            End If
        Next
        ' Tidies the end of the job. An odd copy count leaves a format holding only a left label,
        ' which gets its ^XZ. An even count leaves a freshly opened "^XA^CF0,30" (10 characters)
        ' that is cut off, so the text ends right after the last ^XZ. With no printable rows, the
        ' text becomes empty.
        If (ExtencaoSolar.Right(Imagem.Trim, 3) <> "^XZ") AndAlso (ExtencaoSolar.Right(Imagem.Trim, 10) <> "^XA^CF0,30") Then
            Imagem &= "^XZ"
        ElseIf ExtencaoSolar.Right(Imagem.Trim, 10) = "^XA^CF0,30" Then
            Dim lim As Integer = Imagem.Trim.Length - 10
            Imagem = ExtencaoSolar.Left(Imagem, lim)
        End If
        Dim imagemuno As String = ""
        imagemuno = "^XA"
        imagemuno &= "^CF0,30" & vbLf
        imagemuno &= "^FO30,15^FDLOJA EXEMPLO^FS" & vbLf
        imagemuno &= "^FO30,45^GB370,1,1^FS" & vbLf
        imagemuno &= "^FO30,55^FDSAPATILHA FEM.MOLECA VERM^FS" & vbLf
        imagemuno &= "^FO30,85^FD/CORÇ/39^FS" & vbLf
        imagemuno &= "^BY2,2,55" & vbLf
        imagemuno &= "^FO35,115^BC^FD174^FS" & vbLf
        imagemuno &= "^FO450,15^FDLOJA EXEMPLO^FS" & vbLf
        imagemuno &= "^FO450,45^GB370,1,1^FS" & vbLf
        imagemuno &= "^FO450,55^FDSAPATILHA FEM.MOLECA VERM^FS" & vbLf
        imagemuno &= "^FO450,85^FD/CORÇ/39^FS" & vbLf
        imagemuno &= "^BY2,2,55" & vbLf
        imagemuno &= "^FO455,115^BC^FD174^FS" & vbLf
        imagemuno &= "^XZ"


        imagemuno &= "^XA^CF0,30" & vbLf
        imagemuno &= "^FO30,15^FDLOJA EXEMPLO^FS" & vbLf
        imagemuno &= "^FO30,45^GB370,1,1^FS" & vbLf
        imagemuno &= "^FO30,55^FDSAPATILHA FEM.MOLECA VERM^FS" & vbLf
        imagemuno &= "^FO30,85^FD/CORÇ/39^FS" & vbLf
        imagemuno &= "^BY2,2,55" & vbLf
        imagemuno &= "^FO35,115^BC^FD174^FS" & vbLf
        imagemuno &= "^FO450,15^FDLOJA EXEMPLO^FS" & vbLf
        imagemuno &= "^FO450,45^GB370,1,1^FS" & vbLf
        imagemuno &= "^FO450,55^FDSAPATILHA FEM.MOLECA VERM^FS" & vbLf
        imagemuno &= "^FO450,85^FD/CORÇ/39^FS" & vbLf
        imagemuno &= "^BY2,2,55" & vbLf
        imagemuno &= "^FO455,115^BC^FD174^FS" & vbLf
        imagemuno &= "^XZ"
        ' The printer is asked for each run, and only the built Imagem text is sent, and only on
        ' OK.
        Dim x As New PrintDialog
        x.PrinterSettings = New System.Drawing.Printing.PrinterSettings()
        Dim r As DialogResult = x.ShowDialog(Me)

        If System.Windows.Forms.DialogResult.OK = r Then
            RawPrinterHelper.SendStringToPrinter(x.PrinterSettings.PrinterName, Imagem)
        End If
    End Sub
End Class
