' Event handlers for the CT-e form that void a range of document numbers, search the result grid,
' release the reserved number on clearing or closing, and resolve the tomador, destinatário and
' recebedor participants. Voiding runs in a fixed order: permission check, three input prompts,
' validation, confirmation, XML generation through Solar.Fiscal.GerarXMLInutilizacaoCte, then one
' stored record per voided number and a log line. Participant lookups fill the form-level tables
' dtTomador, dtDestinatario and dtRecebedor. The TextChanged, KeyDown and Leave handlers of each
' field share that table, so an empty table means no participant is chosen and keeps focus in the
' field.
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports Vendas.BLL
Imports Solar.Core

Partial Public Class frmCte
    Inherits System.Windows.Forms.Form


#Region " Fields "
#End Region

#Region " Public Fields "


#End Region


    ''' <summary>
    ''' Voids a range of CT-e numbers for the series in txtSerie. Each early Return happens before
    ''' the wait window opens, so only the Try block needs the Finally cleanup.
    ''' </summary>
    Private Sub btnInutilizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInutilizar.Click

        Dim numeroInicio, numeroFinal, justi As String

        ' Column Permis04 of the first row of permissaoUsuario gates the whole operation; a False
        ' value stops before any prompt is shown.
        If CBool(permissaoUsuario.Rows(0).Item("Permis04")) = False Then

            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", _
                                             "Usuário sem níveis de permissões para completar a autenticação !!!", _
                                             6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Return

        End If

        ' A blank answer leaves numeroInicio as Nothing, and Val reads that as 0, so the later
        ' check rejects it. The same holds for numeroFinal and justi.
        frmModalGlobalImput = New MetroImputBox("Informe o Número ", " Inicial para Inutilizar.", "", "")
        frmModalGlobalImput.ShowDialog()
        If frmModalGlobalImput.Text.Trim <> "" Then
            numeroInicio = frmModalGlobalImput.Text.Trim
        End If

        ' The final-number prompt is prefilled with the start number, so accepting the default
        ' voids a single number.
        frmModalGlobalImput = New MetroImputBox("Informe o Número ", " Final para Inutilizar.", "", numeroInicio)
        frmModalGlobalImput.ShowDialog()
        If frmModalGlobalImput.Text.Trim <> "" Then
            numeroFinal = frmModalGlobalImput.Text.Trim
        End If

        frmModalGlobalImput = New MetroImputBox("Informe sua Justificativa ", " para a Inutilização.", "", "HOUVE  NECESSIDADE DE INUTILIZAR ESTA(s) FAIXA(s) DEVIDO A UMA FALHA DE ORIGEM DESCONHECIDA.")
        frmModalGlobalImput.ShowDialog()
        If frmModalGlobalImput.Text.Trim <> "" Then
            justi = frmModalGlobalImput.Text.Trim
        End If

        ' The series is checked only after all three prompts have been answered. A series of 0 or
        ' less resets the box to 1 and aborts, so the user has to start the prompts again.
        If Val(txtSerie.Text) <= 0 Then

            frmModalGlobal = New MetroMessageBox("Preste mais Atenção.", _
                                                 "neste campo deve haver um número de série", _
                                                 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            txtSerie.Text = "1"
            txtSerie.Focus()
            Return


        End If

        ' Val only checks the leading numeric part. "12a" passes here as 12, but CInt("12a") in
        ' the GerarXML call throws, and the outer Catch shows that error.
        If Val(numeroInicio) <= 0 Then

            frmModalGlobal = New MetroMessageBox("Preste mais Atenção.", _
                                                 "neste campo deve haver um número que deseja inutilizar", _
                                                 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            numeroInicio = "1"
            numeroFinal = numeroInicio
            Return


        End If

        If Val(numeroFinal) <= 0 Then

            frmModalGlobal = New MetroMessageBox("Preste mais Atenção.", _
                                                 "neste campo deve haver um número que deseja inutilizar", _
                                                 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            numeroInicio = "1"
            numeroFinal = numeroInicio
            Return


        End If

        ' Runs when the justification prompt was left blank, which leaves justi as Nothing.
        If justi Is Nothing OrElse justi.Trim = "" Then

            frmModalGlobal = New MetroMessageBox("Preste mais Atenção.", _
                                                 "neste campo deve haver uma justificativa.", _
                                                 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Return

        End If


        frmModalGlobal = New MetroMessageBox("Tem Certeza?", _
                                             "Deseja REALMENTE Inutilizar " & _
                                             "a(s) faixa(s) de CT-e " & _
                                             "Iniciando de : " & numeroInicio & _
                                             ", e terminando em : " & numeroFinal & " ?", _
                                             5, 0, "", "", False, False, "")
        frmModalGlobal.ShowDialog()
        ' Only an explicit No cancels. Any other DialogResult from the confirmation box continues
        ' with the voiding.
        Dim retornoDialog = frmModalGlobal.DialogResult

        If retornoDialog = Windows.Forms.DialogResult.No Then
            frmModalGlobal = New MetroMessageBox("Processo Cancelado.", _
                                                 "Você optiou por Desistir da Operação. !!!" & vbCrLf & _
                                                 "Nada será executado.", _
                                                 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Return
        End If


        Try

            Wait.BLL.Wait.Show("Aguarde!!!" & vbCrLf & "Iniciando pedido de Inutilização...")

            ' A new generator is built for each request and released in Finally, so no state from
            ' an earlier request is reused.
            _FiscalPedidodeInutilizacao = New Solar.Fiscal.GerarXMLInutilizacaoCte

            ' dt_uninfeEmpresaSelecionada is set through the type name, so it is a shared member
            ' and the value reaches every instance, not just this one. The other settings below
            ' are per instance.
            Solar.Fiscal.GerarXMLInutilizacaoCte.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
            _FiscalPedidodeInutilizacao.dtConfigGeral = dtConfigGeral
            _FiscalPedidodeInutilizacao._pathApp = _pathApp
            _FiscalPedidodeInutilizacao.executavelUninfe = executavelUninfe
            _FiscalPedidodeInutilizacao.permissaoUsuario = permissaoUsuario
            _FiscalPedidodeInutilizacao.usuario = usuario
            _FiscalPedidodeInutilizacao.DadosEmpresaLogada = DadosEmpresaLogada
            _FiscalPedidodeInutilizacao.LinhaConexao = LinhaConexao

            ' The default of Zeus is always overwritten: optZeus checked selects Zeus, anything
            ' else selects Uninfe.
            Dim quemVaiModificarInutilizar As frmCte.UsarQuem = UsarQuem.Zeus
            If optZeus.Checked = True Then
                quemVaiModificarInutilizar = UsarQuem.Zeus
            Else
                quemVaiModificarInutilizar = UsarQuem.Uninfe
            End If


            Dim respostaInutiliza As Boolean

            ' Series, start and end are converted with CInt here, so text that passed the Val
            ' checks but is not a clean integer raises an exception that lands in the outer Catch.
            ' The justification is passed through PreparaStringNFe before sending.
            respostaInutiliza = _FiscalPedidodeInutilizacao.GerarXML(CInt(txtSerie.Text), CInt(numeroInicio), CInt(numeroFinal), PreparaStringNFe(justi.Trim, True, False), quemVaiModificarInutilizar)

            If respostaInutiliza = True Then


                ' Success needs both a True return and a cStat of 102. Any other status, or a
                ' False return, is rethrown with erroRetorno as the message, and the outer Catch
                ' shows it.
                If _FiscalPedidodeInutilizacao.cStat = 102 Then

                    ' On success the wait window is closed before the message box, and the box
                    ' shows the text in erroRetorno.
                    Wait.BLL.Wait.Close()
                    frmModalGlobal = New MetroMessageBox("Tudo Certo.", _FiscalPedidodeInutilizacao.erroRetorno, _
                                                            0, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()

                    ' The inner Try catches only ObterRelacaoFaturaExceptions. Any other exception
                    ' thrown while recording the range escapes to the outer Catch and stops the
                    ' loop at the current number.
                    Try

                        'GRAVAR LA EM CADA DOCUMENTO UMA INUTIL.. CASO ENCONTRE AINDA O PENDENTE
                        For contInutili As Integer = CInt(numeroInicio) To CInt(numeroFinal)

                            ' Recording runs once per number, both ends included. For the range 10
                            ' to 12, three records are written with the numbers "10", "11" and
                            ' "12". Each uses today's short date, the logged company code, status
                            ' "Inutilizado", and the protocol, XML path, XML text and receipt time
                            ' returned by the generator.
                            Wait.BLL.Wait.Show("Aguarde!!!" & vbCrLf & "Vamos Gravar a Inutilização da Faixa..." & contInutili)

                            ' A new business object is created on each pass and set to Nothing at
                            ' the end of the pass.
                            _AdicionaDetalhesCte = New Vendas.BLL.AdicionaDetalhesCteBo

                            respostaInutiliza = _AdicionaDetalhesCte.AdicionaDetalhesCte(CStr(contInutili), _
                                                                                      FormatDateTime(Date.Now(), DateFormat.ShortDate), _
                                                                                      DadosEmpresaLogada.CEmpr, _
                                                                                      0, 0, _
                                                                                      "1-Normal", _
                                                                                      0, _
                                                                                      "Inutilizado", False, _
                                                                                      _FiscalPedidodeInutilizacao.nProt, "", _
                                                                                      _FiscalPedidodeInutilizacao.xmlPath, _
                                                                                      _FiscalPedidodeInutilizacao.XmlString, False, _
                                                                                      _FiscalPedidodeInutilizacao.dhRecbto, False, "")


                            ' A failed record is reported with the number zero-filled to seven
                            ' digits (11 becomes "CT-e0000011") and the loop goes on to the next
                            ' number. Nothing is rolled back.
                            If respostaInutiliza = False Then

                                Wait.BLL.Wait.Close()

                                frmModalGlobal = New MetroMessageBox("Ocorreu um erro Inesperado.", _
                                                             "Não conseguimos gravar a inutilização : CT-e" & ZeroFill(contInutili.ToString, 7), _
                                                             2, 0, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()

                            Else

                                ' Only after a successful record is
                                ' AlterarSituacaoUltimoNumeroUsadoCTe called for that number with
                                ' -1.
                                _ModificoStatusUltimoNUmeroCTe = New AlterarSituacaoUltimoNumeroUsadoCTeBo
                                _ModificoStatusUltimoNUmeroCTe.AlterarSituacaoUltimoNumeroUsadoCTe(CStr(contInutili), -1)


                            End If


                            ' References are cleared and the wait window is closed on every pass,
                            ' so the next pass opens a fresh window showing its own number.
                            _AdicionaDetalhesCte = Nothing
                            _ModificoStatusUltimoNUmeroCTe = Nothing
                            GC.Collect()


                            Wait.BLL.Wait.Close()
                            _ObterRelacaoCTe = Nothing
                            GC.Collect()

                        Next

                        ' respostaInutiliza is reassigned on each pass, so this test reflects only
                        ' the last number in the range. The log line is written when that last
                        ' record succeeded, whatever happened to the earlier ones.
                        If respostaInutiliza = True Then

                            ' COLOCA NO LOG
                            _log = New Key.LOG.KeyLog
                            ' The user text for the log combines the user code, the user name and
                            ' today's date, passed through the PreparaStringNFe extension.
                            Dim msgUsuario As String = usuario.CUsuario & " - " & usuario.NUsuario & " - " & FormatDateTime(Date.Now(), DateFormat.ShortDate).ToString.PreparaStringNFe(True, True)


                            ' The log message has pipe-separated parts: the range and
                            ' justification, then user code and name, then the Windows account
                            ' name, then the general date and time. It is stored under the LOG
                            ' folder of _pathApp.
                            Me.msgLog = "Inutilizou Faixas de Documento CT-e Fiscal de :  " & CInt(numeroInicio) & "- até " & CInt(numeroFinal) & ", alegando : " & justi.Trim.PreparaStringNFe(True, False) & _
                                            "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & _
                                            FormatDateTime(Date.Now(), DateFormat.GeneralDate)
                            _log.Log(_pathApp & "\LOG\", msgLog, msgUsuario)
                            _log = Nothing
                            GC.Collect()

                        End If

                    Catch ex As Vendas.BLL.ObterRelacaoFaturaExceptions
                        Wait.BLL.Wait.Close()
                        frmModalGlobal = New MetroMessageBox("Ocorreu um erro Inesperado.", _
                                                             ex.Message, _
                                                             2, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End Try

                Else

                    Throw New Exception(_FiscalPedidodeInutilizacao.erroRetorno)

                End If

            Else
                Throw New Exception(_FiscalPedidodeInutilizacao.erroRetorno)

            End If




        Catch ex As Exception
            ' Failures from validation after the confirmation, from the generator, from a rejected
            ' status or from recording all end here. The Return still runs Finally.
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Ocorreu um erro Inesperado.", _
                                                 ex.Message, _
                                                 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Return

        Finally
            ' Finally always closes the wait window and drops the generator, whether the request
            ' succeeded, was rejected or threw.
            _ObterRelacaoCTe = Nothing
            Wait.BLL.Wait.Close()
            _FiscalPedidodeInutilizacao = Nothing
            GC.Collect()
        End Try

    End Sub


    ''' <summary>
    ''' Finds and highlights the first grid row whose campoFiltroRetorno column contains the typed
    ''' text.
    ''' </summary>
    Private Sub txtBuscarNoResultado_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBuscanoResultado.TextChanged
        Try
            ' The minimum text length comes from the Dados column of the dtConfigGeral row whose
            ' CHAVE is 61. The string is converted implicitly to Integer. With no such row the
            ' minimum stays 0, so every keystroke, including clearing the box, runs the search.
            Dim qtdNumerosArmezanar As Integer = 0
            Dim ValorFiltro As String = "CHAVE = 61"
            Dim vista As New DataView(dtConfigGeral)
            vista.RowFilter = ValorFiltro
            If vista.Count > 0 Then
                qtdNumerosArmezanar = vista.Item(0).Row("Dados").ToString
            End If

            ' With a configured minimum of 3, typing "AB" does nothing and "ABC" starts the
            ' search.
            If txtBuscanoResultado.Text.Trim.Length >= qtdNumerosArmezanar Then
                ' The previous selection is cleared and PFormataGridView is called before each
                ' search.
                gridCtes.ClearSelection()

                PFormataGridView()

                ' The check for Nothing is made on cell 1, but the comparison reads the
                ' campoFiltroRetorno column. Matching is a case-insensitive Contains on the
                ' trimmed text.
                For counter As Integer = 0 To gridCtes.Rows.Count - 1
                    If gridCtes.Rows(counter).Cells(1).Value IsNot Nothing Then
                        If gridCtes.Rows(counter).Cells(campoFiltroRetorno).Value.ToString.ToUpper().Contains(txtBuscanoResultado.Text.Trim.ToUpper()) Then
                            ' Only the first match is used. It is selected, scrolled to the top of
                            ' the view, and colored orange with white text, then the loop exits.
                            gridCtes.Rows(counter).Selected = True
                            gridCtes.FirstDisplayedScrollingRowIndex = counter
                            gridCtes.Rows.Item(counter).Cells(campoFiltroRetorno).Style.BackColor = Color.Orange
                            gridCtes.Rows.Item(counter).Cells(campoFiltroRetorno).Style.ForeColor = Color.White
                            Exit For
                        End If
                    End If
                Next
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' sCaminProt is always emptied. The number is released and the form reset only while
    ''' blUsouNumero is False, so after a number has been used the other fields are kept.
    ''' </summary>
    Private Sub btnLimpar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLimpar.Click

        sCaminProt = ""

        If blUsouNumero = False Then
            LIBERANUMERO()
            ' The editing panel is disabled after the reset, and focus moves to btnNovo to start a
            ' new document.
            LimparControles(True, 0, True)
            pnCadastros.Enabled = False
            btnNovo.Focus()
        End If

    End Sub


    ''' <summary>
    ''' Toggling the voided filter reloads the list through Relaciona.
    ''' </summary>
    Private Sub chkInutilizada_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkInutilizada.Click
        Relaciona()
    End Sub

    Private Sub picEnderecoCobranca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picEnderecoCobranca.Click

    End Sub

    ''' <summary>
    ''' Closing the form uses the same rule as btnLimpar: the number is released through
    ''' LIBERANUMERO only when blUsouNumero is False.
    ''' </summary>
    Private Sub frmCte_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If blUsouNumero = False Then
            LIBERANUMERO()
        End If
    End Sub

    ''' <summary>
    ''' Clearing the field replaces dtTomador with an empty table. The Leave handler then treats the
    ''' tomador as not chosen.
    ''' </summary>
    Private Sub txtCToma_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCToma.TextChanged
        If txtCToma.Text.Trim = "" Then
            dtTomador = Nothing
            dtTomador = New DataTable
        End If
    End Sub

    ''' <summary>
    ''' Focus is sent back to the field while dtTomador has no rows, so the user cannot leave it
    ''' without a resolved tomador.
    ''' </summary>
    Private Sub txtCToma_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCToma.Leave

        If dtTomador Is Nothing Then
            dtTomador = New DataTable
        End If

        If dtTomador.Rows.Count = 0 Then
            txtCToma.Focus()
        End If

    End Sub

    Private Sub PictureBox67Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click

    End Sub

    ''' <summary>
    ''' Enter resolves the tomador by one of three paths: a numeric code prefix, a full numeric
    ''' document, or name text. An empty field opens the search form instead.
    ''' </summary>
    Private Sub txtCToma_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCToma.KeyDown

        If e.KeyCode = Keys.Enter Then

            Dim cCliFor As Integer = 0

            If txtCToma.Text.Trim <> "" Then

                Try

                    ' The first five characters decide the path. "00012  ACME" reads as 12 and is
                    ' looked up by code. Text that does not start with digits, such as "ACME",
                    ' goes to the text lookup in the Else branch.
                    If Val(txtCToma.Text.Trim.Left(5)) > 0 Then

                        cCliFor = CInt(Val(txtCToma.Text.Trim.Left(5)))
                        ' The length is held in a String and converted back to a number by the
                        ' comparison below.
                        Dim ser As String = txtCToma.Text.Trim.Length
                        Dim strCnpj As String = ""

                        ' Text longer than five characters that is entirely numeric, such as a
                        ' 14-digit document, replaces the code lookup. Its first 14 characters are
                        ' passed as the fifth argument and the code is set to 0.
                        If ser > 5 Then
                            If IsNumeric(txtCToma.Text) Then
                                strCnpj = txtCToma.Text.Trim.Left(14)
                                cCliFor = 0
                            End If

                        End If

                        RelacaoPessoa(dtTomador, cCliFor, "", "", strCnpj, "")

                        If dtTomador.Rows.Count > 0 Then

                            ' The field is rewritten as the five-digit zero-filled code, two
                            ' spaces, and the name. That text still begins with the code, so
                            ' pressing Enter again finds the same participant.
                            txtCToma.Text = ZeroFill(dtTomador.Rows(0).Item("CClifor").ToString, 5) & "  " & dtTomador.Rows(0).Item("NClifor").ToString

                            ' A participant whose End column is blank is rejected. Setting the
                            ' text to empty first fires TextChanged, which already swaps in a new
                            ' table, so the Clear call that follows works on that new table.
                            If dtTomador.Rows(0).Item("End").ToString.Trim = "" Then
                                frmModalGlobal = New MetroMessageBox("Enredeço mau formado..", _
                                                                     "O cadastro deste participante está com o campo endereço VAZIO corrija antes de prosseguir.", _
                                                                     2, 0, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                                txtCToma.Text = ""
                                dtTomador.Clear()
                                dtTomador = Nothing
                                dtTomador = New DataTable
                            End If
                            ' Focus moves on to txtDocumento only when a participant was found.
                            ' With no rows, the field keeps focus.
                            txtDocumento.Focus()


                        End If

                    Else
                        If txtCToma.Text.Trim <> "" Then

                            ' The trimmed text is passed as the third argument, with code 0 and no
                            ' document number.
                            RelacaoPessoa(dtTomador, 0, txtCToma.Text.Trim, "", "", "")

                            If dtTomador.Rows.Count > 0 Then

                                txtCToma.Text = ZeroFill(dtTomador.Rows(0).Item("CClifor").ToString, 5) & "  " & dtTomador.Rows(0).Item("NClifor").ToString

                                If dtTomador.Rows(0).Item("End").ToString.Trim = "" Then
                                    frmModalGlobal = New MetroMessageBox("Enredeço mau formado..", _
                                                                         "O cadastro deste participante está com o campo endereço VAZIO corrija antes de prosseguir.", _
                                                                         2, 0, "", "", False, False, "")
                                    frmModalGlobal.ShowDialog()
                                    txtCToma.Text = ""
                                    dtTomador.Clear()
                                    dtTomador = Nothing
                                    dtTomador = New DataTable
                                End If
                                txtDocumento.Focus()


                            End If
                        End If
                    End If


                Catch ex As Exception

                    ' Lookup errors are shown to the user and the field keeps its text.
                    frmModalGlobal = New MetroMessageBox("Erro.", _
                                                         ex.Message, _
                                                             2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()

                End Try


            Else

                ' Search form mode 2 is used for the tomador. The code then reads dtTomador, so
                ' the chosen participant is expected in that table.
                ChamaFormPesquisaPessoa(2)

                If dtTomador.Rows.Count > 0 Then

                    txtCToma.Text = ZeroFill(dtTomador.Rows(0).Item("CClifor").ToString, 5) & "  " & dtTomador.Rows(0).Item("NClifor").ToString

                    If dtTomador.Rows(0).Item("End").ToString.Trim = "" Then
                        frmModalGlobal = New MetroMessageBox("Enredeço mau formado..", _
                                                             "O cadastro deste participante está com o campo endereço VAZIO corrija antes de prosseguir.", _
                                                             2, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        txtCToma.Text = ""
                        dtTomador.Clear()
                        dtTomador = Nothing
                        dtTomador = New DataTable
                    End If
                    txtDocumento.Focus()


                End If


            End If

        End If
    End Sub

    ''' <summary>
    ''' Clearing the field replaces dtDestinatario with an empty table. The Leave handler then
    ''' treats the destinatário as not chosen.
    ''' </summary>
    Private Sub txtCDest_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCDest.TextChanged
        If txtCDest.Text.Trim = "" Then
            dtDestinatario = Nothing
            dtDestinatario = New DataTable
        End If
    End Sub

    ''' <summary>
    ''' Focus is sent back to the field while dtDestinatario has no rows.
    ''' </summary>
    Private Sub txtCDest_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCDest.Leave

        If dtDestinatario Is Nothing Then
            dtDestinatario = New DataTable
        End If

        If dtDestinatario.Rows.Count = 0 Then
            txtCDest.Focus()
        End If


    End Sub

    Private Sub PictureBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click

    End Sub

    ''' <summary>
    ''' Same resolution rules as txtCToma_KeyDown, applied to dtDestinatario. After a successful
    ''' lookup, focus moves to txtCToma, so the destinatário is filled before the tomador.
    ''' </summary>
    Private Sub txtCDest_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCDest.KeyDown

        If e.KeyCode = Keys.Enter Then

            Dim cCliFor As Integer = 0

            If txtCDest.Text.Trim <> "" Then

                Try

                    ' A code prefix such as "00007" means a lookup by code. Non-numeric text goes
                    ' to the text lookup in the Else branch.
                    If Val(txtCDest.Text.Trim.Left(5)) > 0 Then

                        cCliFor = CInt(Val(txtCDest.Text.Trim.Left(5)))
                        Dim ser As String = txtCDest.Text.Trim.Length
                        Dim strCnpj As String = ""

                        ' An all-numeric entry longer than five characters is looked up by its
                        ' first 14 characters instead of by code.
                        If ser > 5 Then
                            If IsNumeric(txtCDest.Text) Then
                                strCnpj = txtCDest.Text.Trim.Left(14)
                                cCliFor = 0
                            End If

                        End If

                        RelacaoPessoa(dtDestinatario, cCliFor, "", "", strCnpj, "")

                        If dtDestinatario.Rows.Count > 0 Then

                            txtCDest.Text = ZeroFill(dtDestinatario.Rows(0).Item("CClifor").ToString, 5) & "  " & dtDestinatario.Rows(0).Item("NClifor").ToString

                            ' A blank End column rejects the participant. The field and table are
                            ' emptied, and the earlier TextChanged has already replaced the table.
                            If dtDestinatario.Rows(0).Item("End").ToString.Trim = "" Then
                                frmModalGlobal = New MetroMessageBox("Enredeço mau formado..", _
                                                                     "O cadastro deste participante está com o campo endereço VAZIO corrija antes de prosseguir.", _
                                                                     2, 0, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                                txtCDest.Text = ""
                                dtDestinatario.Clear()
                                dtDestinatario = Nothing
                                dtDestinatario = New DataTable
                            End If
                            txtCToma.Focus()

                        End If

                    Else
                        If txtCDest.Text.Trim <> "" Then

                            ' The text path passes the trimmed text as the third argument, with
                            ' code 0.
                            RelacaoPessoa(dtDestinatario, 0, txtCDest.Text.Trim, "", "", "")

                            If dtDestinatario.Rows.Count > 0 Then

                                txtCDest.Text = ZeroFill(dtDestinatario.Rows(0).Item("CClifor").ToString, 5) & "  " & dtDestinatario.Rows(0).Item("NClifor").ToString

                                If dtDestinatario.Rows(0).Item("End").ToString.Trim = "" Then
                                    frmModalGlobal = New MetroMessageBox("Enredeço mau formado..", _
                                                                         "O cadastro deste participante está com o campo endereço VAZIO corrija antes de prosseguir.", _
                                                                         2, 0, "", "", False, False, "")
                                    frmModalGlobal.ShowDialog()
                                    txtCDest.Text = ""
                                    dtDestinatario.Clear()
                                    dtDestinatario = Nothing
                                    dtDestinatario = New DataTable
                                End If
                                txtCToma.Focus()


                            End If
                        End If
                    End If


                Catch ex As Exception

                    frmModalGlobal = New MetroMessageBox("Erro.", _
                                                         ex.Message, _
                                                             2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()

                End Try

            Else

                ' Search form mode 1 is used for the destinatário, and the result is read from
                ' dtDestinatario.
                ChamaFormPesquisaPessoa(1)

                If dtDestinatario.Rows.Count > 0 Then

                    txtCDest.Text = ZeroFill(dtDestinatario.Rows(0).Item("CClifor").ToString, 5) & "  " & dtDestinatario.Rows(0).Item("NClifor").ToString
                    If dtDestinatario.Rows(0).Item("End").ToString.Trim = "" Then
                        frmModalGlobal = New MetroMessageBox("Enredeço mau formado..", _
                                                             "O cadastro deste participante está com o campo endereço VAZIO corrija antes de prosseguir.", _
                                                             2, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        txtCDest.Text = ""
                        dtDestinatario.Clear()
                        dtDestinatario = Nothing
                        dtDestinatario = New DataTable
                    End If
                    txtCToma.Focus()

                End If


            End If

        End If
    End Sub

    ''' <summary>
    ''' Clearing the field replaces dtRecebedor with an empty table.
    ''' </summary>
    Private Sub txtCReceb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCReceb.TextChanged
        If txtCReceb.Text.Trim = "" Then
            dtRecebedor = Nothing
            dtRecebedor = New DataTable
        End If
    End Sub

    ''' <summary>
    ''' The recebedor is optional. Leaving the field never blocks focus.
    ''' </summary>
    Private Sub txtCReceb_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCReceb.Leave

        ' When dtRecebedor is Nothing, the handler only creates the table and leaves the option
        ' buttons unchanged.
        If dtRecebedor Is Nothing Then
            dtRecebedor = New DataTable

        Else
            ' An existing but empty recebedor table selects optTPDestinatario and clears optinFpS.
            If dtRecebedor.Rows.Count = 0 Then
                optTPDestinatario.Checked = True
                optinFpS.Checked = False
            End If
        End If

    End Sub

    Private Sub PictureBox9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click

    End Sub

End Class
