' Drives the CT-e list grid and its search controls. A cell click copies the row's number, key,
' status, protocol and XML path into form fields. For authorized rows it restores a missing XML
' file from its backup or from the XML string kept in the row, and then either opens the row for
' editing or queries the document's status. Each fiscal query object is given the same form-level
' configuration before its call, and accepted answers are written back through
' AtualizarStatusCTeBo. Enter keys move focus from the date fields into txtParametro and finally
' run Relaciona, gated by a minimum length read from the general settings, while a separate button
' checks the CT-e service status.
Imports Solar.Fiscal
Imports CTe.Classes

Partial Public Class frmCte
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Ignores clicks on the header row (index -1), on the new-row placeholder and on the row
    ''' header column (index -1); any other cell both sets the filter column and loads the row.
    ''' </summary>
    Private Sub gridCtes_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridCtes.CellClick
        If e.RowIndex >= 0 AndAlso Not (gridCtes.Rows(e.RowIndex).IsNewRow) Then
        Else
            Exit Sub
        End If

        If (e.ColumnIndex < 0) Then
            Exit Sub
        End If
        ' The clicked column becomes the field used by the result filter, and its header text is
        ' shown as the watermark of txtBuscanoResultado.
        campoFiltroRetorno = e.ColumnIndex
        txtBuscanoResultado.WaterMarkText = "Buscar no Resultato por " & gridCtes.Columns(campoFiltroRetorno).HeaderText

        Try
            ' Buttons and tags are reset before any cell is read, so if a read throws, the outer
            ' Catch leaves print, repeat and delete disabled.
            btnPesquisar.Tag = "sim"
            btnNovo.Tag = "nao"
            btnRepetir.Tag = "nao"
            btnNovo.Enabled = False
            btnImprimir.Enabled = False
            btnRepetir.Enabled = False
            btnExcluir.Enabled = False
            btnPre.Visible = False
            btnNovo.Text = "&Novo"
            ' Each cell is read with Value.ToString, so a DBNull cell yields an empty string,
            ' while a cell whose Value is Nothing throws into the outer Catch.
            situacaoColuna = gridCtes.Rows(e.RowIndex).Cells("SituacaoCte").Value.ToString
            numeroCte = gridCtes.Rows(e.RowIndex).Cells("nCT").Value.ToString
            achaveCte = gridCtes.Rows(e.RowIndex).Cells("ChaveCTe").Value.ToString
            xmlPath = gridCtes.Rows(e.RowIndex).Cells("CaminhoCTe").Value.ToString
            oxmlString = gridCtes.Rows(e.RowIndex).Cells("XMLString").Value.ToString
            ' The backup path is the stored path with every "ENVIADO" replaced by "BACKUP"; a path
            ' without that word makes xmlBackup equal to xmlPath.
            xmlBackup = gridCtes.Rows(e.RowIndex).Cells("CaminhoCTe").Value.ToString().Replace("ENVIADO", "BACKUP")
            nProt = gridCtes.Rows(e.RowIndex).Cells("ProtocoloAutorizacao").Value.ToString()
            sCaminProt = xmlPath

            ' Only rows whose status text contains "AUTORIZADO", compared after ToUpper, get their
            ' XML file restored; other rows go straight to the button and column checks.
            If situacaoColuna.Trim().ToUpper.Contains("AUTORIZADO") Then
                If Not (System.IO.File.Exists(xmlPath)) Then
                    If Not (System.IO.File.Exists(xmlBackup)) Then
                        ' With neither the file nor its backup on disk, the file is rebuilt from
                        ' the XML string stored in the row, which needs both that string and the
                        ' key to be non-blank.
                        If (oxmlString.Trim <> "" And achaveCte.Trim <> "") Then
                            ' The folder name is built from characters 3 to 6 of the key, swapped
                            ' and joined with "20": for a substring "2403", Right gives "03", Left
                            ' gives "24", and the result is "032024". A key shorter than six
                            ' characters makes Substring throw into the outer Catch.
                            Dim sProtocoloEAno As String = achaveCte.Trim().Substring(2, 4)
                            sProtocoloEAno = Strings.Right(sProtocoloEAno, 2) & "20" & Strings.Left(sProtocoloEAno, 2)
                            ' The target folder is PastaXmlEnviado from the first row of
                            ' dt_uninfeEmpresaSelecionada plus Autorizados and the folder name
                            ' above, and it is created when absent; an empty company table throws
                            ' here.
                            Dim progee As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnviado").ToString() & "\Autorizados\" & sProtocoloEAno & "\"


                            CaminhoGuardar = progee & achaveCte & "-procCTe.xml"
                            If (Not System.IO.Directory.Exists(progee)) Then
                                System.IO.Directory.CreateDirectory(progee)
                            End If
                            If xmlPath.Trim() = "" OrElse Not System.IO.File.Exists(xmlPath) Then


                                If CaminhoGuardar.Trim() <> "" Then
                                    ' An existing file at CaminhoGuardar is never overwritten;
                                    ' GravarArquivoParaEnvio is given the same folder and
                                    ' key-based file name that CaminhoGuardar is built from.
                                    If Not System.IO.File.Exists(CaminhoGuardar) Then

                                        Me.GravarArquivoParaEnvio(achaveCte & "-procCTe.xml", oxmlString.Trim(), True, dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnviado").ToString() & "\Autorizados\" & sProtocoloEAno & "\")

                                    End If
                                End If
                                ' A failure in this block is shown in its own message box and does
                                ' not stop the rest of the click handling.
                                Try
                                    _AtualizarStatusCTe = New Vendas.BLL.AtualizarStatusCTeBo
                                    If Not retorno Then
                                        Throw New Exception("Houve um problema na Tentativa de Atualziar Caminho do Arquivo do CT-e : " & numeroCte)
                                    End If
                                Catch ex As Exception
                                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2)
                                    frmModalGlobal.ShowDialog()
                                Finally
                                    _AtualizarStatusCTe = Nothing
                                    ' _AtualizarStatusCTe is released and a collection forced
                                    ' whether or not the check above threw.
                                    GC.Collect()
                                End Try
                            End If

                        End If
                    ElseIf System.IO.File.Exists(xmlBackup) AndAlso Not System.IO.File.Exists(xmlPath) Then
                        ' Same folder derivation as the branch above; CaminhoGuardar is set here,
                        ' but the copy below goes to xmlPath, not to that folder.
                        Dim sProtocoloEAno As String = achaveCte.Trim().Substring(2, 4)
                        sProtocoloEAno = Strings.Right(sProtocoloEAno, 2) & "20" & Strings.Left(sProtocoloEAno, 2)
                        Dim progee As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnviado").ToString() & "\Autorizados\" & sProtocoloEAno & "\"


                        CaminhoGuardar = progee & achaveCte & "-procCTe.xml"

                        ' The copy restores the file at its recorded path; if the directory of
                        ' xmlPath no longer exists it throws into the outer Catch, skipping the
                        ' button and column handling below.
                        System.IO.File.Copy(xmlBackup, xmlPath)

                        Try
                            _AtualizarStatusCTe = New Vendas.BLL.AtualizarStatusCTeBo
                            If Not retorno Then
                                Throw New Exception("Houve um problema na Tentativa de Atualziar Caminho do Arquivo do CT-e : " & numeroCte)
                            End If
                        Catch ex As Exception
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2)
                            frmModalGlobal.ShowDialog()
                        Finally
                            _AtualizarStatusCTe = Nothing
                            GC.Collect()
                        End Try
                    End If
                End If
            End If
            ' Print, delete and repeat are enabled only when the XML file exists at its recorded
            ' path after the restore steps above, whatever the row's status.
            If System.IO.File.Exists(xmlPath) Then
                btnImprimir.Enabled = True
                btnExcluir.Enabled = True
                btnRepetir.Enabled = True
            End If

            ' Clicking any column other than Situacao or ChaveCTe opens the row on the second tab
            ' for editing; clicking Situacao runs a status query; clicking ChaveCTe only sets the
            ' filter column and restores the file.
            If e.ColumnIndex <> gridCtes.Columns("Situacao").Index AndAlso e.ColumnIndex <> gridCtes.Columns("ChaveCTe").Index Then
                ObterDadosLinhaSelecionada(e.RowIndex)
                txtPlaca.Text = ""
                txtPlaca.Text = gridCtes.Rows(e.RowIndex).Cells("cMDF").Value.ToString
                tabCTe.SelectedIndex = 1
                pnCadastros.Enabled = True
                tm2.Enabled = True
                ' Delete is enabled for any row that has both a protocol and a key, even when its
                ' XML file is missing.
                If nProt.Trim <> "" AndAlso achaveCte.Trim <> "" Then
                    btnExcluir.Enabled = True
                End If

            ElseIf e.ColumnIndex = gridCtes.Columns("Situacao").Index Then

                ' A blank number or key skips the query entirely, without a message.
                If numeroCte.Trim() <> "" AndAlso achaveCte.Trim <> "" Then

                    Wait.BLL.Wait.Show("Aguarde.... Iniciando consulta.")
                    Dim retorno As Boolean

                    ' Rows whose status contains "PROCESSAMENTO" are checked by receipt, using the
                    ' stored protocol and the CT-e loaded from xmlPath; the handler then exits, so
                    ' the key-based query below never runs for them.
                    If situacaoColuna.Trim().ToUpper.Contains("PROCESSAMENTO") Then

                        _FiscalCR = New Solar.Fiscal.ConsultaReciboCTe
                        _Cte = Nothing
                        _Cte = New Global.CTe.Classes.CTe
                        _Cte = CarregarNFDeXML(_Cte, xmlPath)

                        ' Each fiscal query object receives the same form-level configuration
                        ' fields before use; another query class would need the same assignments.
                        _FiscalCR.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                        '------------ Carrega as configurações do usuario
                        _FiscalCR.dtConfigGeral = dtConfigGeral
                        _FiscalCR._pathApp = _pathApp
                        _FiscalCR.executavelUninfe = executavelUninfe
                        _FiscalCR.permissaoUsuario = permissaoUsuario
                        _FiscalCR.usuario = usuario
                        _FiscalCR.DadosEmpresaLogada = DadosEmpresaLogada
                        _FiscalCR.LinhaConexao = LinhaConexao

                        retorno = _FiscalCR.ConsultaReciboNFe(nProt, _Cte, achaveCte, xmlPath)

                        ' The answer is accepted when the call returns True or cStat is 100 or
                        ' 101; any other answer leaves the stored status untouched and shows
                        ' nothing.
                        If retorno OrElse _FiscalCR.cStat = 100 OrElse _FiscalCR.cStat = 101 Then
                            Wait.BLL.Wait.Close()
                            frmModalGlobal = New Solar.Core.MetroMessageBox(
                                "Tudo Certo.",
                                _FiscalCR.xMotivo,
                                0)
                            frmModalGlobal.ShowDialog()
                            _AtualizarStatusCTe = New Vendas.BLL.AtualizarStatusCTeBo
                            Try
                                ' The stored status becomes xMotivo with the protocol returned by
                                ' the query, and AdicionoDFE runs only after that update reports
                                ' success.
                                retorno = _AtualizarStatusCTe.AtualizarStatusCTe(_FiscalCR.xMotivo, _FiscalCR.nProt, "", numeroCte)
                                If Not retorno Then
                                    Throw New Exception("Houve um problema na Tentativa de Atualziar o Status do CT-e : " & numeroCte)
                                End If
                                AdicionoDFE()

                            Catch ex As Exception
                                Wait.BLL.Wait.Close()
                                frmModalGlobal = New Solar.Core.MetroMessageBox("Ocorreu um erro Inesperado.", ex.Message, 2)
                                frmModalGlobal.ShowDialog()
                            End Try
                        End If

                        ' Exit Sub still passes through Finally, which closes the wait window.
                        Exit Sub
                    End If

                    _Fiscal = New Solar.Fiscal.GerarXMLConsultaCte
                    _Fiscal.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                    '------------ Carrega as configurações do usuario
                    _Fiscal.dtConfigGeral = dtConfigGeral
                    _Fiscal._pathApp = _pathApp
                    _Fiscal.executavelUninfe = executavelUninfe
                    _Fiscal.permissaoUsuario = permissaoUsuario
                    _Fiscal.usuario = usuario
                    _Fiscal.DadosEmpresaLogada = DadosEmpresaLogada
                    _Fiscal.LinhaConexao = LinhaConexao

                    ' The initial Zeus value is always replaced below according to optZeus.
                    Dim tpUsar As UsarQuem = UsarQuem.Zeus
                    If optZeus.Checked Then
                        tpUsar = UsarQuem.Zeus
                    Else
                        tpUsar = UsarQuem.Uninfe
                    End If

                    ' Queries by access key through the chosen route; cStat, xMotivo, nProt and
                    ' erroRetorno are then read from _Fiscal.
                    retorno = _Fiscal.GerarXML(achaveCte, tpUsar)

                    ' AndAlso binds tighter than OrElse, so this reads as (retorno AndAlso cStat =
                    ' 100) OrElse cStat = 101: a cStat of 101 is accepted even when GerarXML
                    ' returned False.
                    If retorno AndAlso _Fiscal.cStat = 100 OrElse _Fiscal.cStat = 101 Then
                        Wait.BLL.Wait.Close()

                        frmModalGlobal = New Solar.Core.MetroMessageBox(
                            "Tudo Certo.",
                            _Fiscal.xMotivo,
                            0)
                        frmModalGlobal.ShowDialog()
                        _AtualizarStatusCTe = New Vendas.BLL.AtualizarStatusCTeBo
                        Try
                            ' On the Zeus route the protocol is cleared, so the update stores
                            ' xMotivo with an empty protocol.
                            If tpUsar = UsarQuem.Zeus Then
                                _Fiscal.nProt = ""
                            End If
                            retorno = _AtualizarStatusCTe.AtualizarStatusCTe(_Fiscal.xMotivo, _Fiscal.nProt, "", numeroCte)
                            If Not retorno Then
                                Throw New Exception("Houve um problema na Tentativa de Atualziar o Status do CT-e : " & numeroCte)
                            End If


                        Catch ex As Exception
                            Wait.BLL.Wait.Close()
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Ocorreu um erro Inesperado.", ex.Message, 2)
                            frmModalGlobal.ShowDialog()
                        End Try
                    Else
                        ' Among other answers, only an xMotivo containing "CANCELA" is acted on,
                        ' by showing erroRetorno and recording the status; anything else ends
                        ' without a message. An xMotivo of Nothing throws into the outer Catch.
                        If _Fiscal.xMotivo.ToString().Contains("CANCELA") Then
                            Wait.BLL.Wait.Close()
                            frmModalGlobal = New Solar.Core.MetroMessageBox(
                                "Tudo Certo.",
                                _Fiscal.erroRetorno,
                                0)
                            frmModalGlobal.ShowDialog()
                            _AtualizarStatusCTe = New Vendas.BLL.AtualizarStatusCTeBo
                            Try

                                retorno = _AtualizarStatusCTe.AtualizarStatusCTe(_Fiscal.xMotivo, _Fiscal.nProt, "", numeroCte)
                                If Not retorno Then
                                    Throw New Exception("Houve um problema na Tentativa de Atualziar o Status do CT-e : " & numeroCte)
                                End If

                            Catch ex As Exception
                                Wait.BLL.Wait.Close()
                                frmModalGlobal = New Solar.Core.MetroMessageBox("Ocorreu um erro Inesperado.", ex.Message, 2)
                                frmModalGlobal.ShowDialog()
                            End Try

                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            ' Any exception from reading the row, restoring files or querying ends here with its
            ' message, and Finally closes the wait window again.
            Wait.BLL.Wait.Close()
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Each search-option click returns focus to txtParametro with its text selected when the first
    ''' tab is shown, so typing replaces the previous value.
    ''' </summary>
    Private Sub optNumeroCte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optNumeroCte.Click
        If tabCTe.SelectedIndex = 0 Then
            txtParametro.Focus()
            txtParametro.SelectAll()
        End If
    End Sub

    Private Sub optNomeDest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optNomeDest.Click
        If tabCTe.SelectedIndex = 0 Then
            txtParametro.Focus()
            txtParametro.SelectAll()
        End If
    End Sub

    Private Sub optChave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optChave.Click
        If tabCTe.SelectedIndex = 0 Then
            txtParametro.Focus()
            txtParametro.SelectAll()
        End If
    End Sub

    Private Sub optValorFrete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optValorFrete.Click
        If tabCTe.SelectedIndex = 0 Then
            txtParametro.Focus()
            txtParametro.SelectAll()
        End If
    End Sub

    Private Sub optplaca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optplaca.Click
        If tabCTe.SelectedIndex = 0 Then
            txtParametro.Focus()
            txtParametro.SelectAll()
        End If
    End Sub

    Private Sub optRemetente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optRemetente.Click
        If tabCTe.SelectedIndex = 0 Then
            txtParametro.Focus()
            txtParametro.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Runs Relaciona when the parameter is empty or at least as long as a minimum read from the
    ''' general settings row with CHAVE = 61. With Dados "3", "ab" does nothing, while "abc" or ""
    ''' searches; with no such row the minimum stays 0 and any text searches.
    ''' </summary>
    Private Sub SolarUIButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SolarUIButton2.Click
        Try
            Dim qtd As Integer = 0
            Dim str As String = "CHAVE = 61"
            Dim dvConfig As DataView = New DataView(dtConfigGeral)
            dvConfig.RowFilter = str
            If dvConfig.Count > 0 Then
                ' Dados is converted to Integer implicitly; a non-numeric value throws, and only
                ' ObterOperacoesInternasExceptions is caught here.
                qtd = dvConfig.Item(0).Row.Item("Dados").ToString()
            End If
            If txtParametro.Text.Trim().Length >= qtd OrElse txtParametro.Text.Trim().Length = 0 Then
                Relaciona()
            End If
            ' Focus returns to txtParametro whether or not the search ran.
            txtParametro.Focus()
        Catch ex As Cadastro.BLL.ObterOperacoesInternasExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Faturas", _
                "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbNewLine & txtParametro.Text.Trim & vbNewLine & "Se o problema persistir." & vbNewLine & "Informe ao Suporte.", _
            6)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End Try
    End Sub

    Private Sub dtInicio_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtInicio.ValueChanged
    End Sub

    ''' <summary>
    ''' Enter runs the search handler directly, passing Nothing for sender and args, which that
    ''' handler never reads.
    ''' </summary>
    Private Sub txtParametro_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtParametro.KeyDown
        If e.KeyCode = Keys.Enter Then
            SolarUIButton2_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus from dtInicio to dtFim and from dtFim to txtParametro, giving a keyboard
    ''' path into the search.
    ''' </summary>
    Private Sub dtFim_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtFim.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtParametro.Focus()
        End If
    End Sub

    Private Sub dtInicio_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtInicio.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtFim.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Queries the CT-e service status through the route chosen by optZeus. A message appears only
    ''' when the call returns True and cStat is 107, and it shows erroRetorno; every other answer
    ''' just closes the wait window.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            Wait.BLL.Wait.Show("Aguarde!!!" & vbNewLine & "Iniciando sua Consulta...")
            _FiscalConsultaStatus = New GerarXMLConsultaStatusServicoCte

            _FiscalConsultaStatus.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
            '------------ Carrega as configurações do usuario
            _FiscalConsultaStatus.dtConfigGeral = dtConfigGeral
            _FiscalConsultaStatus._pathApp = _pathApp
            _FiscalConsultaStatus.executavelUninfe = executavelUninfe
            _FiscalConsultaStatus.permissaoUsuario = permissaoUsuario
            _FiscalConsultaStatus.usuario = usuario
            _FiscalConsultaStatus.DadosEmpresaLogada = DadosEmpresaLogada
            _FiscalConsultaStatus.LinhaConexao = LinhaConexao

            Dim tpUsar As UsarQuem = UsarQuem.Zeus
            If optZeus.Checked Then
                tpUsar = UsarQuem.Zeus
            Else
                tpUsar = UsarQuem.Uninfe
            End If

            Dim retorno As Boolean = _FiscalConsultaStatus.GerarXML(tpUsar)
            If retorno Then
                Wait.BLL.Wait.Close()

                If _FiscalConsultaStatus.cStat = 107 Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox(
                                "Tudo Certo.",
                                _FiscalConsultaStatus.erroRetorno,
                                0)

                    frmModalGlobal.ShowDialog()
                End If
            End If
        Catch ex As Exception
            Wait.BLL.Wait.Close()
            frmModalGlobal = New Solar.Core.MetroMessageBox("Ocorreu um erro Inesperado.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
            ' The query object is dropped and a collection forced whether the call succeeded or
            ' threw.
            _FiscalConsultaStatus = Nothing
            GC.Collect()
        End Try

    End Sub

End Class
