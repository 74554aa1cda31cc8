' Loads a CT-e from the XML file at xmlPath into the shared _Cte field and copies its contents
' into the form: the party tables through RelacaoPessoa, the cargo quantity grid, the referenced
' documents grid, the totals, the observation, the numbering fields, and the CFOP and ICMS fields
' through DadosDoCFOP. The form may first be reset through LiberaNumero and LimparControles,
' depending on the Tag text of the Novo and Pesquisar buttons. The file is loaded and checked
' before any control is filled. Any exception stops the filling and is shown in a modal message.
' The Finally block always runs the two grid checks and closes the wait dialog.
Imports CTe.Classes.Informacoes
Imports System.IO
Imports CTe.Classes
Imports Solar.Core
Imports CTe.Classes.Servicos.Tipos
Imports CTe.Classes.Informacoes.infCTeNormal.docAnteriores
Imports CTe.Classes.Informacoes.infCTeNormal
Imports CTe.Classes.Informacoes.infCTeNormal.infCargas
Imports CTe.Classes.Informacoes.infCTeNormal.infDocumentos
Imports Extencoes_Solar.Solar.Extencao
Imports DFe.Classes.Entidades
Imports DFe.Classes.Extensoes
Imports DFe.Utils

Partial Public Class frmCte
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The linha argument is never read; the source is always the xmlPath field. Nothing is
    ''' returned: the result is the set of controls and tables filled below, plus _Cte and
    ''' sCaminProt.
    ''' </summary>
    Public Sub ObterDadosLinhaSelecionada(linha As Integer)
        ' Each grid is bound to its table and its rows cleared before the Try, so rows added later
        ' in this method start again at index zero.
        gridInfQ.DataSource = dtInfQ
        gridInfQ.Rows.Clear()

        dgDocumentos.DataSource = dtDocRef
        dgDocumentos.Rows.Clear()

        ' The wait dialog opens here, before the Try. The Finally block closes it whether loading
        ' succeeds or fails.
        Wait.BLL.Wait.Show("Aguarde..." & vbNewLine & "Carregando Documento.")
        Try
            ' Both sides of And are evaluated. The reset runs only when Novo's Tag is exactly
            ' "sim" and Pesquisar's Tag is exactly "nao"; any other pair of values keeps the
            ' current control contents.
            If btnNovo.Tag = "sim" And btnPesquisar.Tag = "nao" Then
                LiberaNumero()
                LimparControles(True, 0, True)
            End If

            ' A new instance is created for every load. CarregarNFDeXML fills it and returns it,
            ' so no data from the previous document remains in _Cte.
            _Cte = New Global.CTe.Classes.CTe()
            ' A missing file and a file that yields no ide both throw the same message. The Catch
            ' below shows it, and no control is filled from this point on.
            If File.Exists(xmlPath) Then
                _Cte = CarregarNFDeXML(_Cte, xmlPath)
                If _Cte.infCte.ide Is Nothing Then
                    Throw New Exception("Não conseguimos encontrar o caminho do arquivo XML com o protocolo da operação no caminho." & vbNewLine & xmlPath)
                End If
            Else
                Throw New Exception("Não conseguimos encontrar o caminho do arquivo XML com o protocolo da operação no caminho." & vbNewLine & xmlPath)
            End If
            ' sCaminProt is set only after the file has loaded with an ide.
            sCaminProt = xmlPath

            ' Rule for identifying a party: CNPJ wins. When CNPJ is present, CPF and IE stay empty
            ' even if the XML has them. Otherwise CPF and IE are each copied when present. For
            ' example, a sender with CNPJ and IE passes only the CNPJ and an empty IE. The result
            ' goes to RelacaoPessoa with 0 and an empty string as its second and third arguments.
            If _Cte.infCte.[rem] IsNot Nothing Then
                Dim Cpf As String = String.Empty
                Dim Cnpj As String = String.Empty
                Dim IE As String = String.Empty
                If _Cte.infCte.[rem].CNPJ IsNot Nothing Then
                    Cnpj = _Cte.infCte.[rem].CNPJ
                Else
                    If _Cte.infCte.[rem].CPF IsNot Nothing Then
                        Cpf = _Cte.infCte.[rem].CPF
                    End If
                    If _Cte.infCte.[rem].IE IsNot Nothing Then
                        IE = _Cte.infCte.[rem].IE
                    End If
                End If
                RelacaoPessoa(dtRemetente, 0, "", Cpf, Cnpj, IE)
            End If

            ' Same CNPJ-over-CPF/IE rule, applied to the recipient and written into
            ' dtDestinatario.
            If _Cte.infCte.dest IsNot Nothing Then
                Dim Cpf As String = String.Empty
                Dim Cnpj As String = String.Empty
                Dim IE As String = String.Empty
                If _Cte.infCte.dest.CNPJ IsNot Nothing Then
                    Cnpj = _Cte.infCte.dest.CNPJ
                Else
                    If _Cte.infCte.dest.CPF IsNot Nothing Then
                        Cpf = _Cte.infCte.dest.CPF
                    End If
                    If _Cte.infCte.dest.IE IsNot Nothing Then
                        IE = _Cte.infCte.dest.IE
                    End If
                End If
                RelacaoPessoa(dtDestinatario, 0, "", Cpf, Cnpj, IE)
            End If

            ' Same rule for the expedidor, written into dtExpeditor.
            If _Cte.infCte.exped IsNot Nothing Then
                Dim Cpf As String = String.Empty
                Dim Cnpj As String = String.Empty
                Dim IE As String = String.Empty
                If _Cte.infCte.exped.CNPJ IsNot Nothing Then
                    Cnpj = _Cte.infCte.exped.CNPJ
                Else
                    If _Cte.infCte.exped.CPF IsNot Nothing Then
                        Cpf = _Cte.infCte.exped.CPF
                    End If
                    If _Cte.infCte.exped.IE IsNot Nothing Then
                        IE = _Cte.infCte.exped.IE
                    End If
                End If
                RelacaoPessoa(dtExpeditor, 0, "", Cpf, Cnpj, IE)
            End If

            ' Same rule for the recebedor, written into dtRecebedor.
            If _Cte.infCte.receb IsNot Nothing Then
                Dim Cpf As String = String.Empty
                Dim Cnpj As String = String.Empty
                Dim IE As String = String.Empty
                If _Cte.infCte.receb.CNPJ IsNot Nothing Then
                    Cnpj = _Cte.infCte.receb.CNPJ
                Else
                    If _Cte.infCte.receb.CPF IsNot Nothing Then
                        Cpf = _Cte.infCte.receb.CPF
                    End If
                    If _Cte.infCte.receb.IE IsNot Nothing Then
                        IE = _Cte.infCte.receb.IE
                    End If
                End If
                RelacaoPessoa(dtRecebedor, 0, "", Cpf, Cnpj, IE)
            End If


            ' toma4 takes precedence: when it exists, its identification fills dtTomador and
            ' tomaBase3 is ignored. Only when toma4 is absent is tomaBase3 consulted.
            If _Cte.infCte.ide.toma4 IsNot Nothing Then
                Dim Cpf As String = String.Empty
                Dim Cnpj As String = String.Empty
                Dim IE As String = String.Empty
                If _Cte.infCte.ide.toma4.CNPJ IsNot Nothing Then
                    Cnpj = _Cte.infCte.ide.toma4.CNPJ
                Else
                    If _Cte.infCte.ide.toma4.CPF IsNot Nothing Then
                        Cpf = _Cte.infCte.ide.toma4.CPF
                    End If
                    If _Cte.infCte.ide.toma4.IE IsNot Nothing Then
                        IE = _Cte.infCte.ide.toma4.IE
                    End If
                End If
                RelacaoPessoa(dtTomador, 0, "", Cpf, Cnpj, IE)
            ElseIf _Cte.infCte.ide.tomaBase3 IsNot Nothing Then
                Dim Cpf As String = String.Empty
                Dim Cnpj As String = String.Empty
                Dim IE As String = String.Empty
                ' The toma value picks which party to read again: 0 rem, 1 exped, 2 receb, 3 dest.
                ' The result goes to that party's own table, not to dtTomador. Any other value
                ' matches no Case and does nothing. The order of the Case lines does not affect
                ' the outcome.
                Select Case _Cte.infCte.ide.tomaBase3.toma
                    Case 0
                        If _Cte.infCte.[rem].CNPJ IsNot Nothing Then
                            Cnpj = _Cte.infCte.[rem].CNPJ
                        Else
                            If _Cte.infCte.[rem].CPF IsNot Nothing Then
                                Cpf = _Cte.infCte.[rem].CPF
                            End If
                            If _Cte.infCte.[rem].IE IsNot Nothing Then
                                IE = _Cte.infCte.[rem].IE
                            End If
                        End If
                        RelacaoPessoa(dtRemetente, 0, "", Cpf, Cnpj, IE)
                    Case 3
                        If _Cte.infCte.dest.CNPJ IsNot Nothing Then
                            Cnpj = _Cte.infCte.dest.CNPJ
                        Else
                            If _Cte.infCte.dest.CPF IsNot Nothing Then
                                Cpf = _Cte.infCte.dest.CPF
                            End If
                            If _Cte.infCte.dest.IE IsNot Nothing Then
                                IE = _Cte.infCte.dest.IE
                            End If
                        End If
                        RelacaoPessoa(dtDestinatario, 0, "", Cpf, Cnpj, IE)
                    Case 1
                        If _Cte.infCte.exped.CNPJ IsNot Nothing Then
                            Cnpj = _Cte.infCte.exped.CNPJ
                        Else
                            If _Cte.infCte.exped.CPF IsNot Nothing Then
                                Cpf = _Cte.infCte.exped.CPF
                            End If
                            If _Cte.infCte.exped.IE IsNot Nothing Then
                                IE = _Cte.infCte.exped.IE
                            End If
                        End If
                        RelacaoPessoa(dtExpeditor, 0, "", Cpf, Cnpj, IE)
                    Case 2
                        If _Cte.infCte.receb.CNPJ IsNot Nothing Then
                            Cnpj = _Cte.infCte.receb.CNPJ
                        Else
                            If _Cte.infCte.receb.CPF IsNot Nothing Then
                                Cpf = _Cte.infCte.receb.CPF
                            End If
                            If _Cte.infCte.receb.IE IsNot Nothing Then
                                IE = _Cte.infCte.receb.IE
                            End If
                        End If
                        RelacaoPessoa(dtRecebedor, 0, "", Cpf, Cnpj, IE)
                End Select
            End If

            If _Cte.infCte.infCTeNorm IsNot Nothing Then
                If _Cte.infCte.infCTeNorm.infCarga IsNot Nothing Then
                    ' vCarga goes to text, through isNumero, then through FormatNumber with four
                    ' decimals in the current culture. For example, 1500.5 becomes 1500.5000 with
                    ' the local separators.
                    txtvCarga.Text = FormatNumber(ExtencaoSolar.isNumero(_Cte.infCte.infCTeNorm.infCarga.vCarga.ToString()), 4)
                    ' proPred is read without the null check that xOutCat gets on the next line.
                    txtProdutoP.Text = _Cte.infCte.infCTeNorm.infCarga.proPred.ToString()
                    If _Cte.infCte.infCTeNorm.infCarga.xOutCat IsNot Nothing Then
                        txtOCC.Text = _Cte.infCte.infCTeNorm.infCarga.xOutCat.ToString()
                    End If

                    If _Cte.infCte.infCTeNorm.infCarga.infQ IsNot Nothing Then
                        ' Each infQ entry adds one grid row, and its index from Rows.Add is used
                        ' to reach that row's cells.
                        For Each dados As infQ In _Cte.infCte.infCTeNorm.infCarga.infQ
                            Dim row As Integer = gridInfQ.Rows.Add()
                            Dim medida As String = ""


                            ' The cUnid text is mapped to a "code - name" label; for example, "KG"
                            ' becomes "01 - KG". A value outside these six cases leaves the cUnid
                            ' cell empty.
                            medida = dados.cUnid.ToString()
                            Select Case medida
                                Case "M3" : gridInfQ.Rows(row).Cells("cUnid").Value = "00 - M3"
                                Case "KG" : gridInfQ.Rows(row).Cells("cUnid").Value = "01 - KG"
                                Case "TON" : gridInfQ.Rows(row).Cells("cUnid").Value = "02 - TON"
                                Case "UNIDADE" : gridInfQ.Rows(row).Cells("cUnid").Value = "03 - UNIDADE"
                                Case "LITROS" : gridInfQ.Rows(row).Cells("cUnid").Value = "04 - LITROS"
                                Case "MMBTU" : gridInfQ.Rows(row).Cells("cUnid").Value = "05 - MMBTU"
                            End Select

                            ' Each new row gets the trash icon in RemoveCarga, tpMed as text, and
                            ' qCarga with four decimals, formatted the same way as vCarga.
                            gridInfQ.Rows(row).Cells("RemoveCarga").Value = My.Resources.Resources.lixeira16Preto
                            gridInfQ.Rows(row).Cells("tpMed").Value = dados.tpMed.ToString()
                            gridInfQ.Rows(row).Cells("qCarga").Value = FormatNumber(ExtencaoSolar.isNumero(dados.qCarga.ToString()), 4)
                        Next
                    End If
                End If

                ' Every row in the document grid gets the same four cells: an icon, a kind label
                ' in TpDoc, a model code in Modelo, and an identifier in documento. For infOutros,
                ' the model is the tpDoc text and the identifier is nDoc.
                If _Cte.infCte.infCTeNorm.infDoc IsNot Nothing Then
                    If _Cte.infCte.infCTeNorm.infDoc.infOutros IsNot Nothing Then
                        For Each dados As infOutros In _Cte.infCte.infCTeNorm.infDoc.infOutros
                            Dim row As Integer = dgDocumentos.Rows.Add
                            dgDocumentos.Rows(row).Cells("RemoveDocumento").Value = My.Resources.Resources.lixeira16Preto
                            dgDocumentos.Rows(row).Cells("TpDoc").Value = "Normal"
                            dgDocumentos.Rows(row).Cells("Modelo").Value = dados.tpDoc.ToString()
                            dgDocumentos.Rows(row).Cells("documento").Value = dados.nDoc.ToString()
                        Next
                    End If

                    ' Each infNFe adds a "Normal" row with the fixed model "55" and its access key
                    ' (chave).
                    If _Cte.infCte.infCTeNorm.infDoc.infNFe IsNot Nothing Then
                        For Each dados As infNFe In _Cte.infCte.infCTeNorm.infDoc.infNFe
                            Dim row As Integer = dgDocumentos.Rows.Add
                            dgDocumentos.Rows(row).Cells("RemoveDocumento").Value = My.Resources.Resources.lixeira16Preto
                            dgDocumentos.Rows(row).Cells("TpDoc").Value = "Normal"
                            dgDocumentos.Rows(row).Cells("Modelo").Value = "55"
                            dgDocumentos.Rows(row).Cells("documento").Value = dados.chave.ToString()
                        Next
                    End If
                End If

                ' The annulment and complement checks sit inside the infCTeNorm block, so they are
                ' read only when infCTeNorm exists. Each adds at most one row with model "57".
                If _Cte.infCte.infCteAnu IsNot Nothing Then
                    Dim row As Integer = dgDocumentos.Rows.Add
                    dgDocumentos.Rows(row).Cells("RemoveDocumento").Value = My.Resources.Resources.lixeira16Preto
                    dgDocumentos.Rows(row).Cells("TpDoc").Value = "Anulação"
                    dgDocumentos.Rows(row).Cells("Modelo").Value = "57"
                    dgDocumentos.Rows(row).Cells("documento").Value = _Cte.infCte.infCteAnu.chCte.ToString()
                End If

                If _Cte.infCte.infCteComp IsNot Nothing Then
                    Dim row As Integer = dgDocumentos.Rows.Add
                    dgDocumentos.Rows(row).Cells("RemoveDocumento").Value = My.Resources.Resources.lixeira16Preto
                    dgDocumentos.Rows(row).Cells("TpDoc").Value = "Complemento"
                    dgDocumentos.Rows(row).Cells("Modelo").Value = "57"
                    dgDocumentos.Rows(row).Cells("documento").Value = _Cte.infCte.infCteAnu.chCte.ToString()
                End If

                ' When infCteSub exists, three loops run: one row per refCte element, one per
                ' refNFe element, and one per refCteAnu element. The first two are labelled
                ' "Substituição" with models "57" and "55"; the third is labelled "Anulação" with
                ' model "57". The collections are iterated without their own null checks.
                If _Cte.infCte.infCTeNorm.infCteSub IsNot Nothing Then
                    For Each dados In _Cte.infCte.infCTeNorm.infCteSub.tomaICMS.refCte
                        Dim row As Integer = dgDocumentos.Rows.Add
                        dgDocumentos.Rows(row).Cells("RemoveDocumento").Value = My.Resources.Resources.lixeira16Preto
                        dgDocumentos.Rows(row).Cells("TpDoc").Value = "Substituição"
                        dgDocumentos.Rows(row).Cells("Modelo").Value = "57"
                        dgDocumentos.Rows(row).Cells("documento").Value = _Cte.infCte.infCTeNorm.infCteSub.tomaICMS.refCte.ToString()
                    Next

                    For Each dados In _Cte.infCte.infCTeNorm.infCteSub.tomaICMS.refNFe
                        Dim row As Integer = dgDocumentos.Rows.Add
                        dgDocumentos.Rows(row).Cells("RemoveDocumento").Value = My.Resources.Resources.lixeira16Preto
                        dgDocumentos.Rows(row).Cells("TpDoc").Value = "Substituição"
                        dgDocumentos.Rows(row).Cells("Modelo").Value = "55"
                        dgDocumentos.Rows(row).Cells("documento").Value = _Cte.infCte.infCTeNorm.infCteSub.tomaICMS.refNFe.ToString()
                    Next

                    For Each dados In _Cte.infCte.infCTeNorm.infCteSub.refCteAnu
                        Dim row As Integer = dgDocumentos.Rows.Add
                        dgDocumentos.Rows(row).Cells("RemoveDocumento").Value = My.Resources.Resources.lixeira16Preto
                        dgDocumentos.Rows(row).Cells("TpDoc").Value = "Anulação"
                        dgDocumentos.Rows(row).Cells("Modelo").Value = "57"
                        dgDocumentos.Rows(row).Cells("documento").Value = _Cte.infCte.infCTeNorm.infCteSub.refCteAnu.ToString()
                    Next
                End If
            End If

            ' Previous documents form a three-level nesting: issuer, then idDocAnt, then
            ' idDocAntEle. Each innermost element adds one "Subcontratado" row with model "57" and
            ' its chCTe. Neither emiDocAnt nor the inner collections are checked for null.
            If _Cte.infCte.infCTeNorm IsNot Nothing Then
                If _Cte.infCte.infCTeNorm.docAnt IsNot Nothing Then
                    For Each dados As emiDocAnt In _Cte.infCte.infCTeNorm.docAnt.emiDocAnt
                        For Each documento As idDocAnt In dados.idDocAnt
                            For Each ID In documento.idDocAntEle
                                Dim row As Integer = dgDocumentos.Rows.Add
                                dgDocumentos.Rows(row).Cells("RemoveDocumento").Value = My.Resources.Resources.lixeira16Preto
                                dgDocumentos.Rows(row).Cells("TpDoc").Value = "Subcontratado"
                                dgDocumentos.Rows(row).Cells("Modelo").Value = "57"
                                dgDocumentos.Rows(row).Cells("documento").Value = ID.chCTe
                            Next
                        Next
                    Next
                End If
            End If

            If _Cte.infCte.vPrest IsNot Nothing Then
                ' The total service value is shown with two decimals, formatted like vCarga.
                txtvTPrest.Text = FormatNumber(ExtencaoSolar.isNumero(_Cte.infCte.vPrest.vTPrest.ToString()), 2)
            End If

            ' The observation text is copied only when both compl and xObs exist; otherwise
            ' txtxObs keeps its current text.
            If _Cte.infCte.compl IsNot Nothing Then
                If _Cte.infCte.compl.xObs IsNot Nothing Then
                    txtxObs.Text = _Cte.infCte.compl.xObs
                End If
            End If

            ' The series is passed through ZeroFill(3). FormatDateTime returns a short-date
            ' string, and assigning it to dtEmissao.Value converts it back to a Date, so the time
            ' part of dhEmi is dropped.
            If _Cte.infCte.ide IsNot Nothing Then
                txtDoc.Text = _Cte.infCte.ide.nCT
                txtSerie.Text = _Cte.infCte.ide.serie.ToString().ZeroFill(3)
                dtEmissao.Value = FormatDateTime(_Cte.infCte.ide.dhEmi.DateTime, DateFormat.ShortDate)

            End If

            ' DadosDoCFOP runs only for a positive CFOP and receives the CFOP as text with True.
            If _Cte.infCte.ide.CFOP > 0 Then
                DadosDoCFOP(_Cte.infCte.ide.CFOP.ToString(), True)
            End If

            ' All six tax boxes are reset to zero with two decimals before the ICMS type is read.
            ' A type that fills only some boxes leaves the others at zero; for example, ICMS45
            ' fills none of them.
            txtvBCST.Text = FormatNumber(0, 2)
            txtpICMSST.Text = FormatNumber(0, 2)
            txtvICMSST.Text = FormatNumber(0, 2)
            txtvBC.Text = FormatNumber(0, 2)
            txtpICMS.Text = FormatNumber(0, 2)
            txtvICMS.Text = FormatNumber(0, 2)
            If _Cte.infCte.imp IsNot Nothing Then
                ' The types are compared with GetType equality, so only the exact class matches,
                ' not a subclass. In each matching branch, the CST goes through CInt and CStr, is
                ' passed through ZeroFill(3), and is handed to DadosDoCFOP with True. This is a
                ' second call after the CFOP call above. vBC, pICMS and vICMS are turned into text
                ' and then formatted with two decimals.
                If _Cte.infCte.imp.ICMS.TipoICMS.GetType() = GetType(Global.CTe.Classes.Informacoes.Impostos.ICMS.ICMS00) Then
                    DadosDoCFOP(CStr(CInt(DirectCast(_Cte.infCte.imp.ICMS.TipoICMS, Global.CTe.Classes.Informacoes.Impostos.ICMS.ICMS00).CST)).ZeroFill(3), True)
                    txtvBC.Text = FormatNumber(CStr(DirectCast(_Cte.infCte.imp.ICMS.TipoICMS, Global.CTe.Classes.Informacoes.Impostos.ICMS.ICMS00).vBC), 2)
                    txtpICMS.Text = FormatNumber(CStr(DirectCast(_Cte.infCte.imp.ICMS.TipoICMS, Global.CTe.Classes.Informacoes.Impostos.ICMS.ICMS00).pICMS), 2)
                    txtvICMS.Text = FormatNumber(CStr(DirectCast(_Cte.infCte.imp.ICMS.TipoICMS, Global.CTe.Classes.Informacoes.Impostos.ICMS.ICMS00).vICMS), 2)
                End If

                ' ICMS20 fills the same three boxes as ICMS00.
                If _Cte.infCte.imp.ICMS.TipoICMS.GetType() = GetType(Global.CTe.Classes.Informacoes.Impostos.ICMS.ICMS20) Then
                    DadosDoCFOP(CStr(CInt(DirectCast(_Cte.infCte.imp.ICMS.TipoICMS, Global.CTe.Classes.Informacoes.Impostos.ICMS.ICMS20).CST)).ZeroFill(3), True)
                    txtvBC.Text = FormatNumber(CStr(DirectCast(_Cte.infCte.imp.ICMS.TipoICMS, Global.CTe.Classes.Informacoes.Impostos.ICMS.ICMS20).vBC), 2)
                    txtpICMS.Text = FormatNumber(CStr(DirectCast(_Cte.infCte.imp.ICMS.TipoICMS, Global.CTe.Classes.Informacoes.Impostos.ICMS.ICMS20).pICMS), 2)
                    txtvICMS.Text = FormatNumber(CStr(DirectCast(_Cte.infCte.imp.ICMS.TipoICMS, Global.CTe.Classes.Informacoes.Impostos.ICMS.ICMS20).vICMS), 2)
                End If

                ' ICMS45 sends only its CST to DadosDoCFOP; no value box changes from zero.
                If _Cte.infCte.imp.ICMS.TipoICMS.GetType() = GetType(Global.CTe.Classes.Informacoes.Impostos.ICMS.ICMS45) Then
                    DadosDoCFOP(CStr(CInt(DirectCast(_Cte.infCte.imp.ICMS.TipoICMS, Global.CTe.Classes.Informacoes.Impostos.ICMS.ICMS45).CST)).ZeroFill(3), True)
                End If

                ' ICMS60 leaves the normal boxes at zero and fills the three ST boxes with the
                ' retained base, rate and value.
                If _Cte.infCte.imp.ICMS.TipoICMS.GetType() = GetType(Global.CTe.Classes.Informacoes.Impostos.ICMS.ICMS60) Then
                    DadosDoCFOP(CStr(CInt(DirectCast(_Cte.infCte.imp.ICMS.TipoICMS, Global.CTe.Classes.Informacoes.Impostos.ICMS.ICMS60).CST)).ZeroFill(3), True)
                    txtvBCST.Text = FormatNumber(CStr(DirectCast(_Cte.infCte.imp.ICMS.TipoICMS, Global.CTe.Classes.Informacoes.Impostos.ICMS.ICMS60).vBCSTRet), 2)
                    txtpICMSST.Text = FormatNumber(CStr(DirectCast(_Cte.infCte.imp.ICMS.TipoICMS, Global.CTe.Classes.Informacoes.Impostos.ICMS.ICMS60).pICMSSTRet), 2)
                    txtvICMSST.Text = FormatNumber(CStr(DirectCast(_Cte.infCte.imp.ICMS.TipoICMS, Global.CTe.Classes.Informacoes.Impostos.ICMS.ICMS60).vICMSSTRet), 2)
                End If

                ' ICMS90 fills the three normal boxes. It also puts pRedBC (read through .Value)
                ' into the pICMSST box and vCred into the vICMSST box, so those two boxes do not
                ' hold ST figures for this type.
                If _Cte.infCte.imp.ICMS.TipoICMS.GetType() = GetType(Global.CTe.Classes.Informacoes.Impostos.ICMS.ICMS90) Then
                    DadosDoCFOP(CStr(CInt(DirectCast(_Cte.infCte.imp.ICMS.TipoICMS, Global.CTe.Classes.Informacoes.Impostos.ICMS.ICMS90).CST)).ZeroFill(3), True)
                    txtvBC.Text = FormatNumber(CStr(DirectCast(_Cte.infCte.imp.ICMS.TipoICMS, Global.CTe.Classes.Informacoes.Impostos.ICMS.ICMS90).vBC), 2)
                    txtpICMS.Text = FormatNumber(CStr(DirectCast(_Cte.infCte.imp.ICMS.TipoICMS, Global.CTe.Classes.Informacoes.Impostos.ICMS.ICMS90).pICMS), 2)
                    txtvICMS.Text = FormatNumber(CStr(DirectCast(_Cte.infCte.imp.ICMS.TipoICMS, Global.CTe.Classes.Informacoes.Impostos.ICMS.ICMS90).vICMS), 2)
                    txtpICMSST.Text = FormatNumber(CStr(DirectCast(_Cte.infCte.imp.ICMS.TipoICMS, Global.CTe.Classes.Informacoes.Impostos.ICMS.ICMS90).pRedBC.Value), 2)
                    txtvICMSST.Text = FormatNumber(CStr(DirectCast(_Cte.infCte.imp.ICMS.TipoICMS, Global.CTe.Classes.Informacoes.Impostos.ICMS.ICMS90).vCred), 2)
                End If

                ' For ICMSSN the CST is optional: DadosDoCFOP is called only when it has a value,
                ' and no value boxes are filled.
                If _Cte.infCte.imp.ICMS.TipoICMS.GetType() = GetType(Global.CTe.Classes.Informacoes.Impostos.ICMS.ICMSSN) Then
                    If DirectCast(_Cte.infCte.imp.ICMS.TipoICMS, Global.CTe.Classes.Informacoes.Impostos.ICMS.ICMSSN).CST.HasValue Then
                        DadosDoCFOP(CStr(CInt(DirectCast(_Cte.infCte.imp.ICMS.TipoICMS, Global.CTe.Classes.Informacoes.Impostos.ICMS.ICMSSN).CST.Value)).ZeroFill(3), True)
                    End If
                End If

            End If


        Catch ex As Exception
            ' Any exception from loading or filling ends up here. Controls filled before the
            ' failure keep their values. The dialog offers Abort, Retry and Ignore, but which
            ' button was pressed is not used.
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MessageBoxButtons.AbortRetryIgnore, MessageBoxIcons.Error, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' This runs after both success and failure: the two grids are checked against their
            ' current rows, and then the wait dialog opened before the Try is closed.
            VerificaDadosDataGrid_Docs()
            VerificaDadosDataGrid_InfQ()
            Wait.BLL.Wait.Close()
        End Try
    End Sub


End Class
