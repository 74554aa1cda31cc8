' Partial form code for the NF-e recipient side: it sends manifestation events for the invoices
' listed in gridNF and fetches received documents by NSU into that grid. ManifestarTudo walks the
' grid rows, sends the event chosen by the option buttons through either the Zeus or the Uninfe
' route, and records each accepted event in the DF-e table (update when the key is already stored,
' insert otherwise), logging each change. NotasDestinadas queries documents starting at the NSU in
' txtUltimoNSU, either in one call or NSU by NSU up to txtMaxNSU, then binds the result to gridNF
' and stores the new NSU. Both methods use the shared _FiscalMDe object. NotasDestinadas does not
' create it, so it must already be assigned when that method runs; ManifestarTudo sets it to
' Nothing when it finishes.
Imports Key.BLL
Imports Compras.BLL
Imports System.Windows.Forms
Imports Key.LOG


Imports Solar.Fiscal
Imports Extencoes_Solar.Solar.Extencao

Imports Solar.Core

Imports System.Drawing.Printing

Partial Public Class frmDFe
    Inherits System.Windows.Forms.Form

#Region "Manisfestar Tudo"
    Public Sub ManifestarTudo()
        ''-- Manisftar Sempre
        Try
            ' Drops any previous fiscal object, because each row below gets a freshly configured
            ' instance.
            _FiscalMDe = Nothing
            GC.Collect()
        Catch ex As Exception

        End Try


        ' Declared outside the row loop, so a justification typed once for "operação não
        ' realizada" is reused for every later row in the same run.
        Dim vMotivoXNaoRealizada As String = ""

        Try
            Dim totalLinhas As Integer = gridNF.RowCount - 1
            For i As Integer = 0 To totalLinhas
                ' The loop ends at the first row that fails this test; it does not skip that row
                ' and go on.
                If Not gridNF.Rows(i).Cells("nNF").ToString = "" Then
                    Dim naoPodeExecutar As Boolean = False

                    ' A row is manifested only when all four flags are false. For example,
                    ' ciencia=True leaves it out, and so does desconhecimento=True with the other
                    ' three false.
                    If Not CBool(gridNF.Rows(i).Cells("ciencia").Value) AndAlso Not CBool(gridNF.Rows(i).Cells("confirma_operacao").Value) AndAlso Not CBool(gridNF.Rows(i).Cells("operacao_nao_realisada").Value) Then
                        If CBool(gridNF.Rows(i).Cells("desconhecimento").Value) Then
                            naoPodeExecutar = True
                        End If
                    Else
                        naoPodeExecutar = True
                    End If

                    If Not naoPodeExecutar Then

                        Try
                            ' The progress text is written only while the form is shown, so the
                            ' method can also run with the form hidden.
                            If Me.Visible Then Label7.Text = "Aguarde enquanto processamos seu pedido de manifesto da nota " & vbCrLf & gridNF.Rows(i).Cells("chNFe").Value.trim


                            _FiscalMDe = New GerarXmlDistribuicaoNFe
                            ' This value is assigned through the type name, not the instance, so
                            ' it is shared rather than tied to this row's object.
                            GerarXmlDistribuicaoNFe.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                            _FiscalMDe.dtConfigGeral = dtConfigGeral
                            _FiscalMDe._pathApp = _pathApp
                            _FiscalMDe.executavelUninfe = executavelUninfe
                            _FiscalMDe.permissaoUsuario = permissaoUsuario
                            _FiscalMDe.usuario = usuario
                            _FiscalMDe.DadosEmpresaLogada = DadosEmpresaLogada
                            _FiscalMDe.LinhaConexao = LinhaConexao

                            Dim NMaxTentativaMetodo As Integer = 0
                            ' If no option button is checked, the event type keeps the enum's
                            ' default value.
                            Dim tpEventoOption As GerarXmlDistribuicaoNFe.TipoEventoManifestacaoDestinatario
                            If optCiencia.Checked Then
                                tpEventoOption = GerarXmlDistribuicaoNFe.TipoEventoManifestacaoDestinatario.CienciaDaOperacao
                            ElseIf optConfirmacao.Checked Then
                                tpEventoOption = GerarXmlDistribuicaoNFe.TipoEventoManifestacaoDestinatario.ConfirmacaoDaOperacao
                            ElseIf optNaoRealizada.Checked Then
                                tpEventoOption = GerarXmlDistribuicaoNFe.TipoEventoManifestacaoDestinatario.OperacaoNaoRealizada
                            ElseIf optDesconhecimento.Checked Then
                                tpEventoOption = GerarXmlDistribuicaoNFe.TipoEventoManifestacaoDestinatario.DesconhecimentoDaOperacao
                            End If

                            If optNaoRealizada.Checked AndAlso vMotivoXNaoRealizada.Trim = "" Then
                                ' Asks for the justification only when the "não realizada" option
                                ' is selected and none has been entered yet. An empty answer
                                ' counts as a failed attempt, and more than three attempts throws.
                                frmModalGlobalImput = New MetroImputBox("Informe uma  ", " JUSTIFICATICA.", "", "")
                                frmModalGlobalImput.ShowDialog()
                                If Not frmModalGlobalImput.Text.Trim = "" Then
                                    vMotivoXNaoRealizada = frmModalGlobalImput.Text.Trim
                                Else
                                    NMaxTentativaMetodo = NMaxTentativaMetodo + 1
                                    If NMaxTentativaMetodo > 3 Then
                                        Throw New Exception("Você ultrapassou o limite de tentativas para este procedimento e iremos abortar o processo.")
                                    End If
                                End If
                            End If


                            ' optZeus routes through ManifestarNotaZeus; any other choice uses the
                            ' Uninfe route through ManifestarNota. Both get the same key, event
                            ' type and justification.
                            Dim UsuarQuem = UsarQuem.Zeus
                            If optZeus.Checked Then
                                UsuarQuem = UsarQuem.Zeus
                            Else
                                UsuarQuem = UsarQuem.Uninfe
                            End If
                            If UsuarQuem = UsarQuem.Uninfe Then
                                retorno = _FiscalMDe.ManifestarNota(1, gridNF.Rows(i).Cells("chNFe").Value.trim, tpEventoOption, vMotivoXNaoRealizada, False)
                            Else
                                retorno = _FiscalMDe.ManifestarNotaZeus(1, gridNF.Rows(i).Cells("chNFe").Value.trim, tpEventoOption, vMotivoXNaoRealizada, False)
                            End If


                            ' After the double negation this condition means: the call returned
                            ' True, or xMotivo mentions "Duplicidade", or cStat is 655. In any of
                            ' these cases the local DF-e record is written.
                            If Not (Not retorno AndAlso Not _FiscalMDe.xMotivo.Contains("Duplicidade")) OrElse _FiscalMDe.cStat = 655 Then

                                Dim filtro As String
                                filtro = "chave_acesso = '" + gridNF.Rows(i).Cells("chNFe").Value.ToString.Trim + "'"
                                ' Filters the already-stored DF-e view by access key to decide
                                ' whether to update or insert.
                                dvJaCadastradas.RowFilter = filtro
                                If dvJaCadastradas.Count > 0 Then
                                    ' verdadero atualizar
                                    _AtualizarDFe = New AlterarDFeBo
                                    ' Update path: only the key and the four event flags, taken
                                    ' from the option buttons, are passed with real values; the
                                    ' other arguments are empty or Nothing.
                                    retorno = _AtualizarDFe.AlterarDFe("", gridNF.Rows(i).Cells("chNFe").Value.trim, "", Nothing, "", "", "", Nothing, Nothing, optCiencia.Checked, optConfirmacao.Checked, optDesconhecimento.Checked, optNaoRealizada.Checked, Nothing, "", "", "", "", "", 0, "", 0)

                                    _log = New KeyLog
                                    ' The log file name is built from user code, user name and
                                    ' today's short date run through PreparaStringNFe, so one
                                    ' user's entries for a day go to one file.
                                    Dim nomeArquivo As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                                    ' Log lines are pipe-separated: message, user code-name,
                                    ' Windows account, date and time.
                                    msgLog = "Alterou DF-e da Chave " & gridNF.Rows(i).Cells("chNFe").Value.trim & " pelo manifesto dela" & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                                    _log.Log(_pathApp + "\LOG\", msgLog, nomeArquivo)
                                    _log = Nothing

                                    GC.Collect()
                                Else
                                    ' false adicionar
                                    Try
                                        _AdicionarDFe = New AdicionarDFeBo
                                        ' Insert path: every field comes from the grid row,
                                        ' including the row's current event flags, and cSitNFe is
                                        ' converted to Integer. Any exception here is swallowed,
                                        ' so the log entry below is written even if the insert
                                        ' failed.
                                        retorno = _AdicionarDFe.AdicionarDFe(gridNF.Rows(i).Cells("nsu").Value.ToString, gridNF.Rows(i).Cells("chave_acesso").Value.trim, gridNF.Rows(i).Cells("XmlPath").Value.ToString, FormatDateTime(gridNF.Rows(i).Cells("dhEmi").Value.ToString, DateFormat.ShortDate), gridNF.Rows(i).Cells("modelo").Value.ToString, gridNF.Rows(i).Cells("TipoDocumento").Value.ToString, gridNF.Rows(i).Cells("XmlString").Value.ToString, gridNF.Rows(i).Cells("nuvem").Value.ToString, gridNF.Rows(i).Cells("Download").Value.ToString, gridNF.Rows(i).Cells("ciencia").Value.ToString, gridNF.Rows(i).Cells("confirma_operacao").Value.ToString, gridNF.Rows(i).Cells("desconhecimento").Value.ToString, gridNF.Rows(i).Cells("operacao_nao_realisada").Value.ToString, gridNF.Rows(i).Cells("minhasnotas").Value.ToString, gridNF.Rows(i).Cells("nNF").Value.ToString, gridNF.Rows(i).Cells("serie").Value.ToString, "NFE", gridNF.Rows(i).Cells("IE").Value.ToString, gridNF.Rows(i).Cells("CNPJ").Value.ToString, gridNF.Rows(i).Cells("vNF").Value.ToString, gridNF.Rows(i).Cells("xNome").Value.ToString, CInt(gridNF.Rows(i).Cells("cSitNFe").Value))
                                    Catch ex As Exception

                                    End Try


                                    _log = New KeyLog
                                    Dim nomeArquivo As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                                    msgLog = "Adicionou DF-e da Chave " & gridNF.Rows(i).Cells("chNFe").Value.trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                                    _log.Log(_pathApp + "\LOG\", msgLog, nomeArquivo)
                                    _log = Nothing
                                    GC.Collect()
                                End If

                                ' Clears the filter so the next row's lookup, and any other user
                                ' of the view, sees all stored records.
                                dvJaCadastradas.RowFilter = ""

                                If Me.Visible Then Label7.Text = ""
                            End If
                            If Me.Visible Then Label7.Text = ""

                        Catch ex As Exception
                            ' An error on one row only clears the status label, so the loop moves
                            ' on to the next row.
                            Label7.Text = ""
                        End Try
                    End If
                Else
                    Exit For
                End If
            Next

        Catch ex As Exception
            Label7.Text = ""
            ' Only errors outside the per-row handler reach this point, such as a failure to read
            ' the grid itself.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs on success and on error: calls Relaciona("") and releases the fiscal object.
            Relaciona("")
            Label7.Text = ""
            _FiscalMDe = Nothing
            GC.Collect()
        End Try
    End Sub

#End Region

    Public Sub NotasDestinadas()

        Try
            Dim nDFos As DataTable
            Dim val_ As Boolean

            val_ = False

            ' val_ is True only while the form is visible and is passed as the last argument of
            ' each query.
            If Me.Visible Then val_ = True

            Dim ultNSU As Integer

            ultNSU = Val(txtUltimoNSU.Text)

            Dim usuarQuem = UsarQuem.Zeus
            If optZeus.Checked Then
                usuarQuem = UsarQuem.Zeus

                Dim dss As DataTable
                dss = New DataTable

                If CheckBox1.Checked Then

                    gridNF.DataSource = Nothing
                    gridNF.Refresh()

                    Dim totbusca As Integer = 0
                    ' Number of single-NSU steps. For example, txtMaxNSU 120 and txtUltimoNSU 100
                    ' give 20 iterations, and zero or a negative result runs none.
                    totbusca = (Val(txtMaxNSU.Text) - Val(txtUltimoNSU.Text))


                    For i As Integer = 1 To totbusca

                        ' Each attempt waits 5 seconds and keeps the UI responsive. When xMotivo
                        ' contains "Indevido", it waits another 300 one-second steps (about five
                        ' minutes) and retries the same NSU.
                        Do
                            toexecutando = True
                            Threading.Thread.Sleep(5000)
                            Application.DoEvents()

                            ' When toOculto is set, the NSU comes from the local ultNSU; otherwise
                            ' it is read again from the text box. In both cases the query asks for
                            ' the next NSU.
                            If toOculto Then
                                nDFos = _FiscalMDe.NotasDestinadasZeus(Val(ultNSU) + 1, chk3Meses.Checked, chkPassivasDownload.Checked, val_)
                            Else
                                nDFos = _FiscalMDe.NotasDestinadasZeus(Val(txtUltimoNSU.Text) + 1, chk3Meses.Checked, chkPassivasDownload.Checked, val_)
                            End If

                            If Not _FiscalMDe.xMotivo.Contains("Indevido") Then Exit Do

                            For fi As Integer = 1 To 300
                                Threading.Thread.Sleep(1000)
                                Application.DoEvents()
                            Next
                        Loop

                        ' Only cStat "138" advances; any other status ends the stepping loop at
                        ' the current NSU.
                        If _FiscalMDe.cStat = "138" Then
                            If Not nDFos Is Nothing Then

                                If nDFos.Rows.Count > 0 Then
                                    If i > 0 Then
                                        ' Since i starts at 1, every batch is merged into dss,
                                        ' which collects all results. The grid shows only the
                                        ' current batch, with duplicate nNF rows removed.
                                        dss.Merge(nDFos)
                                    Else
                                        dss = nDFos.Clone
                                        dss.Merge(nDFos)
                                    End If


                                    RemoveDuplicateRows(nDFos, "nNF")
                                    gridNF.DataSource = nDFos
                                End If
                            End If
                            ' With a string on the left and a number on the right, + adds
                            ' numerically, so "000000000000100" becomes 101. ZeroFill then formats
                            ' it back to 15 characters.
                            txtUltimoNSU.Text += 1
                            txtUltimoNSU.Text = ZeroFill(txtUltimoNSU.Text.Trim, 15)
                            txtUltimoNSU.Refresh()

                            ultNSU = txtUltimoNSU.Text

                            If gridNF.Rows.Count > 0 Then
                                lblMensagem.Visible = False
                                btnGravar.Enabled = True
                                lblResult.Text = " Encontrados : " & gridNF.RowCount
                            End If
                        Else
                            Exit For
                        End If
                    Next

                    ' If no iteration ran, nDFos is still Nothing; the swallowed exception then
                    ' leaves it Nothing. Otherwise it is refilled with everything collected in
                    ' dss.
                    Try
                        nDFos.Clear()
                        nDFos.Merge(dss)
                    Catch ex As Exception

                    End Try

                    ' Saves the maximum NSU through AlterarNSU, then shows the value returned by
                    ' ObterUltimoNSUInterno, padded to 15 characters.
                    txtUltimoNSU.Text = txtMaxNSU.Text.Trim

                    AlterarNSU()

                    txtUltimoNSU.Text = ZeroFill(ObterUltimoNSUInterno().ToString(), 15)
                Else
                    Try
                        ' Single-call mode queries from the current NSU itself, without the +1
                        ' used when stepping, and ignores any error.
                        nDFos = _FiscalMDe.NotasDestinadasZeus(CInt(txtUltimoNSU.Text.Trim), chk3Meses.Checked, chkPassivasDownload.Checked, val_)
                    Catch ex As Exception

                    End Try

                End If

                Try
                    ' Wrapped in Try because nDFos may be Nothing here.
                    If nDFos.Rows.Count > 0 Then
                        lblMensagem.Visible = False
                        btnGravar.Enabled = True
                    End If
                Catch ex As Exception

                End Try
            Else
                usuarQuem = UsarQuem.Uninfe
                ' The Uninfe route makes one call and then saves the NSU reported back in NinNSU.
                nDFos = _FiscalMDe.NotasDestinadas(CInt(txtUltimoNSU.Text.Trim), chk3Meses.Checked, chkPassivasDownload.Checked, val_)
                txtUltimoNSU.Text = ZeroFill(_FiscalMDe.NinNSU, 15)
                AlterarNSU()
            End If

            toexecutando = False

            gridNF.DataSource = nDFos

        Catch ex As Exception
            ' The message box appears only when the form is not in hidden mode and the error text
            ' contains neither "NENHUM DOCUMENTO" nor "INDEVIDO".
            If Not toOculto Then
                Label7.Text = ""
                If Not ex.ToString.Trim.ToUpper.Contains("NENHUM DOCUMENTO") AndAlso Not ex.ToString.Trim.ToUpper.Contains("INDEVIDO") Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If
            End If
            ' Any other error turns off the repeat timer and the reprocess box, so automatic
            ' repetition continues only after those two expected errors.
            If Not ex.ToString.Trim.ToUpper.Contains("NENHUM DOCUMENTO") AndAlso Not ex.ToString.Trim.ToUpper.Contains("INDEVIDO") Then
                tmRepete.Enabled = False
                chkProcessarDenovo.Checked = False
            End If
        Finally
            ' Cleared on every exit so the rest of the form no longer sees a query in progress.
            toexecutando = False
        End Try
    End Sub

End Class
