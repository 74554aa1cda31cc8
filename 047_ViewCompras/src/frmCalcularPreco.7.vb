' Writes the prices and percentages edited in the gridNF grid back to storage, one grid row at a
' time, through the BLL update objects. AtualizarPreco saves each row as a product record, logs
' the change and advances the progress bar Pb. AtualizarPreco_Saida saves each row as a sale line.
' Rows whose Doc starts with "OA" go to TMP_POS, and the others go to ES_PRODUTO. It then writes
' the summed line totals to the document header. Both methods share the RETORNOAT result field,
' stop at the first row with an empty CProd, and show any error in a modal message box instead of
' rethrowing it.
Imports Loguin.Entidades
Imports Key.Entidades
Imports Vendas.BLL
Imports Key.LOG
Imports Cadastro.BLL
Imports Key.BLL
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmCalcularPreco
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only if the loop finishes without an exception. A failure part way leaves the
    ''' rows before it already saved, because each row is written separately.
    ''' </summary>
    Public Function AtualizarPreco() As Boolean
        ' RETORNOAT is a shared form field, so it is cleared first so that a result left over from
        ' an earlier call is not returned.
        RETORNOAT = False
        Try
            With Pb
                .Minimum = 0
                .Value = 0
                .Step = 1
                ' The maximum is the full row count, so each processed row moves the bar by one
                ' step.
                .Maximum = gridNF.Rows.Count
                .DisplayFormat = "{0}% Aguarde >>. Atualizando valores para os produtos da Relação. !!!"
                .Visible = True
            End With
            Dim s As Integer = 0
            With gridNF
                For s = 0 To .RowCount - 1
                    ' The parar flag is checked before each row, so setting it stops the loop
                    ' between rows. The rows already saved stay saved, and the method still
                    ' returns True.
                    If parar = True Then Exit For
                    ' The first row with a blank product code ends the loop. Any rows after it are
                    ' not processed.
                    If .Rows(s).Cells("CProd").Value.ToString = "" Then
                        Exit For
                    End If

                    ' A new update object and product record are created for every row, so no
                    ' values carry over from the previous row.
                    _AlterarProduto = New AlterarProdutoBo
                    _produto = New PRODUTO
                    ' CInt throws on a non-numeric code. That exception is caught below and makes
                    ' the method return False.
                    _produto.CProd = Val(CInt(.Rows(s).Cells("CProd").Value.ToString))
                    ' Each numeric cell is passed through isNumero and then formatted to two
                    ' decimals before it is assigned to the product field.
                    _produto.ADescC = FormatNumber(.Rows(s).Cells("ADescC").Value.ToString.isNumero, 2)
                    _produto.AICMSC = FormatNumber(.Rows(s).Cells("AICMSC").Value.ToString.isNumero, 2)
                    _produto.AFrete = FormatNumber(.Rows(s).Cells("AFrete").Value.ToString.isNumero, 2)
                    _produto.AIPI = FormatNumber(.Rows(s).Cells("AIPI").Value.ToString.isNumero, 2)
                    _produto.AOutro = FormatNumber(.Rows(s).Cells("AOutro").Value.ToString.isNumero, 2)
                    ' ASTrib is always written as zero, whatever the grid holds.
                    _produto.ASTrib = 0.0
                    _produto.CMC = FormatNumber(.Rows(s).Cells("CMC").Value.ToString.isNumero, 2)
                    _produto.AICMSD = FormatNumber(.Rows(s).Cells("AICMSD").Value.ToString.isNumero, 2)
                    ' CMV takes the value of the CMC column, and ADescV below takes the value of
                    ' the ADescC column.
                    _produto.CMV = FormatNumber(.Rows(s).Cells("CMC").Value.ToString.isNumero, 2)
                    _produto.Venda = FormatNumber(.Rows(s).Cells("Venda").Value.ToString.isNumero, 2)
                    _produto.VVista = FormatNumber(.Rows(s).Cells("VVista").Value.ToString.isNumero, 2)
                    _produto.VMinimo = FormatNumber(.Rows(s).Cells("VMinimo").Value.ToString.isNumero, 2)
                    _produto.ADescV = FormatNumber(.Rows(s).Cells("ADescC").Value.ToString.isNumero, 2)
                    _produto.AComis = FormatNumber(.Rows(s).Cells("AComis").Value.ToString.isNumero, 2)
                    _produto.VPromo = FormatNumber(.Rows(s).Cells("VPromo").Value.ToString.isNumero, 2)
                    _produto.AVenda = FormatNumber(.Rows(s).Cells("AVenda").Value.ToString.isNumero, 2)
                    _produto.AVVista = FormatNumber(.Rows(s).Cells("AVVista").Value.ToString.isNumero, 2)
                    _produto.AVMinimo = FormatNumber(.Rows(s).Cells("AVMinimo").Value.ToString.isNumero, 2)
                    _produto.AVPromo = FormatNumber(.Rows(s).Cells("AVPromo").Value.ToString.isNumero, 2)
                    _produto.ART = FormatNumber(.Rows(s).Cells("ART").Value.ToString.isNumero, 2)
                    _produto.AFx = FormatNumber(.Rows(s).Cells("AFx").Value.ToString.isNumero, 2)
                    _produto.AST = FormatNumber(.Rows(s).Cells("AST").Value.ToString.isNumero, 2)
                    _produto.AIF = FormatNumber(.Rows(s).Cells("AIF").Value.ToString.isNumero, 2)
                    ' The date of the last adjustment is set to today's short date on every save.
                    _produto.DUReaj = FormatDateTime(Date.Now, DateFormat.ShortDate)


                    _AlterarProduto._PRODUTO = _produto

                    ' The product is saved before the progress bar moves, so the bar counts
                    ' attempted rows.
                    Dim retorno As Boolean = _AlterarProduto.AlterarProduto()
                    Pb.PerformStep()
                    ' With 4 rows, the fourth PerformStep brings Value to 4, which equals Maximum,
                    ' so the bar is reset to 0.
                    If Pb.Value = Pb.Maximum Then
                        Pb.Value = 0
                    End If
                    ' A False result from the save is turned into an exception. This sends control
                    ' to the Catch block, which skips the logging and all later rows.
                    If retorno = False Then
                        Throw New AlterarProdutoExceptions("Não conseguimos completar a operação !!!.")
                    End If

                    _log = New KeyLog
                    ' dts is built from the user code, the user name and today's date, and is
                    ' passed to KeyLog as the third argument. msgLog holds the product code and
                    ' name, the application user, the Windows user and the full timestamp.
                    Dim dts As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe(True, True)
                    msgLog = "Alterou VALORES DO PRODUTO " & _produto.CProd & "-" & .Rows(s).Cells("NProd").Value.ToString & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                    _log.Log(_pathApp & "\LOG\", msgLog, dts)
                    _log = Nothing
                    GC.Collect()

                Next
            End With
            ''Nota Processada Termina a Nota .
            RETORNOAT = True
        Catch mye As Exception
            ' The error is shown to the user rather than rethrown. The caller only sees the False
            ' return value.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", mye.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' The Finally block always hides and resets the bar, releases the update object and
            ' clears parar, so the next call starts with the stop request off.
            Pb.Value = 0
            Pb.Visible = False
            _AlterarProduto = Nothing
            parar = False
            GC.Collect()
        End Try
        Return RETORNOAT
    End Function
    ''' <summary>
    ''' Updates the stored sale lines with the grid's sale price and discount, then writes the
    ''' summed line totals as the document value. It returns True only when every row and the final
    ''' document update succeed.
    ''' </summary>
    Public Function AtualizarPreco_Saida() As Boolean
        RETORNOAT = False
        Try
            ' One instance of each update object and record is created before the loop and reused
            ' for every row. The fields set in each branch overwrite those from the previous row.
            _AlterarTMP_DOS = New AltearTMP_DOSBo
            _AlterarDetalhesVenda = New AlterarDetalhesVendaBo
            _AlterarItemES_PRODUTO = New AlterarItemES_PRODUTOBo
            _AlterarItemTMP_POS = New AlterarItemTMP_POSBo
            _ES_PRODUTO = New ES_PRODUTO
            _TMP_POS = New TMP_POS
            _TMP_DOS = New TMP_DOS
            Dim s As Integer = 0
            ' Running sum of VTot across all processed rows of both branches, later written as the
            ' document total.
            Dim ValorTotalNF As Double = 0.0

            With Me.gridNF
                For s = 0 To .RowCount - 1
                    ' A blank product code ends the loop. If that happens before the last row, the
                    ' document total update below is never reached.
                    If .Rows(s).Cells("CProd").Value.ToString = "" Then
                        Exit For
                    End If
                    ''Se for atualizar o produto da TMP_POS 
                    Dim rve As String = .Rows(s).Cells("Doc").Value.ToString
                    ' The first two characters of the trimmed Doc value choose the target. "OA"
                    ' rows update TMP_POS and TMP_DOS, and all other rows update ES_PRODUTO and
                    ' VENDA.
                    If rve.Trim.Left(2) = "OA" Then
                        _TMP_POS.ID = .Rows(s).Cells("ID").Value.ToString
                        Dim TOTAL As Double = 0.0
                        ''Novo Calculo 
                        TOTAL = FormatNumber(((CDbl(.Rows(s).Cells("Quant").Value.ToString.isNumero) * CDbl(.Rows(s).Cells("Venda").Value.ToString.isNumero))), 2)
                        _TMP_POS.VUn1 = FormatNumber((CDbl(.Rows(s).Cells("Venda").Value.ToString.isNumero)), 2)
                        _TMP_POS.VUn2 = FormatNumber((CDbl(.Rows(s).Cells("Venda").Value.ToString.isNumero)), 2)
                        ' The discount is subtracted from the line total. Continuing the example,
                        ' ADesc 1.50 gives VTot 30.00.
                        _TMP_POS.VTot = FormatNumber(TOTAL - CDbl(.Rows(s).Cells("ADesc").Value.ToString.isNumero), 2)
                        _TMP_POS.Doc = .Rows(s).Cells("Doc").Value.ToString
                        _AlterarItemTMP_POS._TMP_POS = _TMP_POS
                        ' The item is updated by the ID taken from the grid row. A False result
                        ' raises an exception and stops all later rows.
                        RETORNOAT = _AlterarItemTMP_POS.AlterarItemTMP_POS(_TMP_POS.ID)
                        If RETORNOAT = False Then
                            Throw New AlterarProdutoExceptions("Não conseguimos completar a operação !!!.")
                        End If
                        _log = New KeyLog
                        Dim dts As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe(True, True)
                        msgLog = "Alterou VALORES DO PRODUTO PARA A VENDA " & _
                        .Rows(s).Cells("CProd").Value.ToString & "-" & _
                        .Rows(s).Cells("NProd").Value.ToString & "|" & _
                        usuario.CUsuario & "-" & usuario.NUsuario & "|" & _
                        Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                        _log.Log(_pathApp & "\LOG\", msgLog, dts)
                        _log = Nothing
                        GC.Collect()
                        ' VTot is added only after the row is saved and logged, so the sum counts
                        ' only rows that were written.
                        ValorTotalNF += _TMP_POS.VTot
                        ' The document total is written only while handling the last grid row. It
                        ' uses that row's Doc and the sum of every row before it.
                        If s = .RowCount - 1 Then
                            _TMP_DOS = New TMP_DOS
                            _TMP_DOS.Doc = rve
                            _TMP_DOS.VDoc = ValorTotalNF
                            _AlterarTMP_DOS._TMP_DOS = _TMP_DOS
                            RETORNOAT = _AlterarTMP_DOS.AltearTMP_DOS()
                            If RETORNOAT = False Then
                                Throw New Exception("Não conseguimos atualizar o Documento : " & rve)
                            End If
                        End If
                    Else
                        ''Se for atualizar o produto na Item ES_PRODUTO
                        _ES_PRODUTO.ID = .Rows(s).Cells("ID").Value.ToString
                        ' This branch repeats the same Quant × Venda − ADesc calculation as the
                        ' TMP_POS branch, applied to the ES_PRODUTO record.
                        Dim TOTAL As Double = 0.0
                        ''Novo Calculo 
                        TOTAL = FormatNumber(((CDbl(.Rows(s).Cells("Quant").Value.ToString.isNumero) * CDbl(.Rows(s).Cells("Venda").Value.ToString.isNumero))), 2)
                        _ES_PRODUTO.VUn1 = FormatNumber((CDbl(.Rows(s).Cells("Venda").Value.ToString.isNumero)), 2)
                        _ES_PRODUTO.VUn2 = FormatNumber((CDbl(.Rows(s).Cells("Venda").Value.ToString.isNumero)), 2)
                        _ES_PRODUTO.VTot = FormatNumber(TOTAL - CDbl(.Rows(s).Cells("ADesc").Value.ToString.isNumero), 2)
                        _ES_PRODUTO.Doc = .Rows(s).Cells("Doc").Value.ToString
                        _AlterarItemES_PRODUTO._ES_PRODUTO = _ES_PRODUTO
                        ' A False result from the item update becomes an exception, so no later
                        ' row and no document total are written.
                        RETORNOAT = _AlterarItemES_PRODUTO.AlterarItemES_PRODUTO(_ES_PRODUTO.ID)
                        If RETORNOAT = False Then
                            Throw New AlterarProdutoExceptions("Não conseguimos completar a operação !!!.")
                        End If
                        _log = New KeyLog
                        Dim dts As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe(True, True)
                        msgLog = "Alterou VALORES DO PRODUTO PARA A VENDA " & _
                        .Rows(s).Cells("CProd").Value.ToString & "-" & _
                        .Rows(s).Cells("NProd").Value.ToString & "|" & _
                        usuario.CUsuario & "-" & usuario.NUsuario & "|" & _
                        Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                        _log.Log(_pathApp & "\LOG\", msgLog, dts)
                        _log = Nothing
                        GC.Collect()
                        ValorTotalNF += _ES_PRODUTO.VTot
                        ' On the last row the total is saved through a new VENDA record, keyed by
                        ' that row's Doc value.
                        If s = .RowCount - 1 Then
                            _sVenda = New VENDA
                            _sVenda.Doc = rve
                            _sVenda.VDoc = ValorTotalNF
                            _AlterarDetalhesVenda._Venda = _sVenda
                            RETORNOAT = _AlterarDetalhesVenda.AlterarDetalhesVenda()
                            If RETORNOAT = False Then
                                Throw New Exception("Não conseguimos atualizar o Documento : " & rve)
                            End If

                        End If
                    End If

                Next
            End With
            ''Nota Processada Termina a Nota .
            RETORNOAT = True
        Catch mye As Exception
            ' Errors are shown in a modal box, and RETORNOAT keeps the False it was given at the
            ' start or by the failed step.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", mye.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' All the update objects and records are released whether the loop succeeded or
            ' failed. The next call creates them again at its start.
            _TMP_DOS = Nothing
            _sVenda = Nothing
            _AlterarDetalhesVenda = Nothing
            _ES_PRODUTO = Nothing
            _TMP_POS = Nothing
            _AlterarItemES_PRODUTO = Nothing
            _AlterarItemTMP_POS = Nothing
            _AlterarTMP_DOS = Nothing
            GC.Collect()
        End Try
        Return RETORNOAT
    End Function
End Class
