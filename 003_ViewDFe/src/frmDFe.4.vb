' Drives two actions on the key typed in txtChaveNFe: sending the event type chosen by the option
' buttons, and obtaining the XML for that key either by a remote call or from a file the user
' picks. Both actions build a fresh GerarXmlDistribuicaoNFe from the form's tables, user and
' connection, and call it. They then write the result back through AlterarDFeBo or AdicionarDFeBo,
' using dvJaCadastradas filtered by chave_acesso to choose between updating and inserting. Each
' write is logged to a per-user, per-day file under _pathApp\LOG. DownloadNota rebuilds
' dvJaCadastradas at its start, while ManifestarNota only reads it.
Imports System.IO
Imports Solar.Core
Imports Solar.Fiscal
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmDFe
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Tables supplied from outside the form and handed to every GerarXmlDistribuicaoNFe created
    ''' here. DownloadNota reads PastaDownloadNFeDest from row 0 of dt_uninfeEmpresaSelecionada, so
    ''' that table needs at least one row before a download.
    ''' </summary>
    Public permissaoUsuario,
        dtConfigGeral,
        dt_uninfeEmpresaSelecionada As DataTable

    ''' <summary>
    ''' Validates the key and the event choice, then sends the event through the selected route. On
    ''' a usable answer it updates the matching stored record, or inserts one from the selected grid
    ''' row. Whatever happens, the Finally block refreshes the list and releases _FiscalMDe.
    ''' </summary>
    Public Sub ManifestarNota()

        ' Drops any instance left from an earlier call before starting; failures in this cleanup
        ' are ignored so they cannot block the new request.
        Try
            _FiscalMDe = Nothing
            GC.Collect()
        Catch ex As Exception

        End Try

        ' Runs before validation, so the timer starts even when the checks below throw.
        InitTimer()
        Try

            ' Both checks throw into the Catch below, which shows the message unless toOculto is
            ' set; the Finally block still runs afterwards.
            If txtChaveNFe.Text.Trim() = "" Then
                Throw New Exception("Este procedimento precisa de uma chave de acesso para ser iniciado.")
            End If
            If optCiencia.Checked = False AndAlso
                optConfirmacao.Checked = False AndAlso
                optNaoRealizada.Checked = False AndAlso
                optDesconhecimento.Checked = False Then
                Throw New Exception("Você precisa selecionar um tipo de evento antes de iniciar este processo.")
            End If

            Dim chave As String = txtChaveNFe.Text.Trim()
            Label7.Text = "Aguarde enquanto processamos seu pedido de manifesto."
            _FiscalMDe = New GerarXmlDistribuicaoNFe
            ' Assigned through the type name, so this table is shared by every
            ' GerarXmlDistribuicaoNFe instance, while the settings below belong to this one
            ' object.
            GerarXmlDistribuicaoNFe.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
            _FiscalMDe.dtConfigGeral = dtConfigGeral
            _FiscalMDe._pathApp = _pathApp
            _FiscalMDe.executavelUninfe = executavelUninfe

            _FiscalMDe.permissaoUsuario = permissaoUsuario
            _FiscalMDe.usuario = usuario
            _FiscalMDe.DadosEmpresaLogada = DadosEmpresaLogada
            _FiscalMDe.LinhaConexao = LinhaConexao
            Dim tmpQuem As frmDFe.UsarQuem
            Dim contador As Integer = 0
            Dim tpEvento As GerarXmlDistribuicaoNFe.TipoEventoManifestacaoDestinatario
            Dim xJust As String = ""
            ' The first checked option wins; the earlier check guarantees that one of the four is
            ' set, so tpEvento always gets a value.
            If optCiencia.Checked Then
                tpEvento = GerarXmlDistribuicaoNFe.TipoEventoManifestacaoDestinatario.Ciencia
            ElseIf optConfirmacao.Checked Then
                tpEvento = GerarXmlDistribuicaoNFe.TipoEventoManifestacaoDestinatario.Confirmação
            ElseIf optNaoRealizada.Checked Then
                tpEvento = GerarXmlDistribuicaoNFe.TipoEventoManifestacaoDestinatario.NaoRealizada
            ElseIf optDesconhecimento.Checked Then
                tpEvento = GerarXmlDistribuicaoNFe.TipoEventoManifestacaoDestinatario.Desconhecimento
            End If
            ' Only the NaoRealizada event asks for a justification, read from the input box's
            ' Text; a blank answer leaves xJust empty, and the request is sent with that empty
            ' value.
            If optNaoRealizada.Checked Then
                frmModalGlobalImput = New Solar.Core.MetroImputBox("Informe uma  ", " JUSTIFICATICA.", "", "")
                frmModalGlobalImput.ShowDialog()
                If frmModalGlobalImput.Text.Trim() <> "" Then
                    xJust = frmModalGlobalImput.Text.Trim()
                Else
                    contador = contador + 1
                    If contador > 3 Then
                        Throw New Exception("Você ultrapassou o limite de tentativas para este procedimento e iremos abortar o processo.")
                    End If
                End If
            End If
            tmpQuem = UsarQuem.Zeus
            ' optZeus chooses ManifestarNotaZeus, otherwise ManifestarNota is used; both receive 1
            ' as the first argument and True as the last. The checks below then read cStat,
            ' xMotivo and erroRetorno from _FiscalMDe.
            If optZeus.Checked = True Then
                tmpQuem = UsarQuem.Zeus
                retorno = _FiscalMDe.ManifestarNotaZeus(1, chave, tpEvento, xJust, True) 'REMOTO
            Else
                tmpQuem = UsarQuem.Uninfe
                retorno = _FiscalMDe.ManifestarNota(1, chave, tpEvento, xJust, True) 'REMOTO
            End If
            ' An empty xMotivo ends the method quietly, with no dialog and no database write; Exit
            ' Sub still passes through Finally, so the list is refreshed.
            If String.IsNullOrEmpty(_FiscalMDe.xMotivo) Then
                Label7.Text = ""
                Exit Sub
            End If
            ' An answer counts as usable when the call returned True, when xMotivo contains
            ' "Duplicidade", or when cStat is 655. Those cases all reach the table update instead
            ' of the error branch.
            If retorno = True OrElse
                _FiscalMDe.xMotivo.Contains("Duplicidade") = True _
            OrElse _FiscalMDe.cStat = 655 Then

                ' Filtering by the typed key shows whether the key is already stored: a match
                ' leads to AlterarDFe, and no match leads to AdicionarDFe built from the selected
                ' grid row.
                Dim filtroJaCadastrada As String = "chave_acesso = '" & txtChaveNFe.Text.Trim() & "'"
                dvJaCadastradas.RowFilter = filtroJaCadastrada
                If dvJaCadastradas.Count > 0 Then

                    _AtualizarDFe = New Compras.BLL.AlterarDFeBo
                    ' Only the key and the four option flags carry data here, passed in the order
                    ' ciencia, confirmacao, desconhecimento, nao realizada. The stored record
                    ' therefore mirrors the event just sent.
                    retorno = _AtualizarDFe.AlterarDFe("", txtChaveNFe.Text.Trim(), "", Nothing, "", "",
                                                       "", Nothing, Nothing, optCiencia.Checked,
                                                       optConfirmacao.Checked, optDesconhecimento.Checked,
                                                       optNaoRealizada.Checked, Nothing, "", "", "", "", "", 0.0, "", 0)
                    _log = New Key.LOG.KeyLog
                    ' The log file name joins the user code, the user name and the short date
                    ' passed through PreparaStringNFe, giving one file per user per day. The
                    ' message is pipe-separated: action text, user code and name, Windows user
                    ' name, and full timestamp.
                    Dim arqname As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now(), DateFormat.ShortDate).ToString(), True, True)
                    msgLog = "Alterou DF-e da Chave " & txtChaveNFe.Text.Trim() & " pelo manifesto dela|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now(), DateFormat.GeneralDate)
                    _log.Log(_pathApp & "\LOG\", msgLog, arqname)
                    _log = Nothing
                    GC.Collect()
                Else
                    ' The key comes from txtChaveNFe, while every other value except the fixed
                    ' "NFE" comes from row linhaSelecionada of gridNF.
                    Try
                        _AdicionarDFe = New Compras.BLL.AdicionarDFeBo
                        retorno = _AdicionarDFe.AdicionarDFe(gridNF.Rows(linhaSelecionada).Cells("nsu").Value.ToString(),
                                                             txtChaveNFe.Text.Trim(),
                                                             gridNF.Rows(linhaSelecionada).Cells("XmlPath").Value.ToString(),
                                                             FormatDateTime(gridNF.Rows(linhaSelecionada).Cells("dhEmi").Value.ToString(), DateFormat.ShortDate),
                                                             gridNF.Rows(linhaSelecionada).Cells("modelo").Value.ToString(),
                                                             gridNF.Rows(linhaSelecionada).Cells("TipoDocumento").Value.ToString(),
                                                             gridNF.Rows(linhaSelecionada).Cells("XmlString").Value.ToString(),
                                                             gridNF.Rows(linhaSelecionada).Cells("nuvem").Value.ToString(),
                                                             gridNF.Rows(linhaSelecionada).Cells("Download").Value.ToString(),
                                                             gridNF.Rows(linhaSelecionada).Cells("ciencia").Value.ToString(),
                                                             gridNF.Rows(linhaSelecionada).Cells("confirma_operacao").Value.ToString(),
                                                             gridNF.Rows(linhaSelecionada).Cells("desconhecimento").Value.ToString(),
                                                             gridNF.Rows(linhaSelecionada).Cells("operacao_nao_realisada").Value.ToString(),
                                                             gridNF.Rows(linhaSelecionada).Cells("minhasnotas").Value.ToString(),
                                                             gridNF.Rows(linhaSelecionada).Cells("nNF").Value.ToString(),
                                                             gridNF.Rows(linhaSelecionada).Cells("serie").Value.ToString(),
                                                             "NFE",
                                                             gridNF.Rows(linhaSelecionada).Cells("IE").Value.ToString(),
                                                             gridNF.Rows(linhaSelecionada).Cells("CNPJ").Value.ToString(),
                                                             gridNF.Rows(linhaSelecionada).Cells("vNF").Value.ToString(),
                                                             gridNF.Rows(linhaSelecionada).Cells("xNome").Value.ToString(),
                                                             gridNF.Rows(linhaSelecionada).Cells("cSitNFe").Value)
                    Catch ex As Exception

                    End Try
                    _log = New Key.LOG.KeyLog
                    Dim arqname As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now(), DateFormat.ShortDate).ToString(), True, True)
                    msgLog = "Adicionou DF-e da Chave " & txtChaveNFe.Text.Trim() & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now(), DateFormat.GeneralDate)
                    _log.Log(_pathApp & "\LOG\", msgLog, arqname)
                    _log = Nothing
                    GC.Collect()
                End If
                ' Clearing the filter afterwards leaves dvJaCadastradas showing every row for its
                ' next user.
                dvJaCadastradas.RowFilter = ""
                ' retorno now holds the result of the database write, not of the event call. An
                ' event that was sent but whose record could not be saved lands in the exception
                ' below, with erroRetorno plus a note for support.
                If retorno = True Then

                    If toOculto = False Then
                        ' The success dialog shows cStat and xMotivo from the event call.
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Tudo parece Bem.", _FiscalMDe.cStat & "  " & _FiscalMDe.xMotivo, _ICON._ok, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End If
                Else
                    Throw New Exception(_FiscalMDe.erroRetorno.ToString() & vbNewLine & "Porém não conseguimos atualizar os registros em sua tabela de controle dos DF-e's" & vbNewLine & "Informe o problema ao suporte.")
                End If
            Else
                ' Any other answer raises erroRetorno as the error message.
                Throw New Exception(_FiscalMDe.erroRetorno.ToString())
            End If
        Catch ex As Exception
            Label7.Text = ""
            If toOculto = False Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, _ICON.erro, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()

            End If
        Finally
            ' Runs on success, on error and on the early Exit Sub. It reloads the list through
            ' Relaciona(""), clears the status label, releases _FiscalMDe and calls
            ' VerificaDadosDataGrid, so _FiscalMDe is always Nothing after this method.
            Relaciona("")
            Label7.Text = ""
            _FiscalMDe = Nothing
            GC.Collect()
            VerificaDadosDataGrid()
        End Try
    End Sub

    ''' <summary>
    ''' Refreshes the stored-key view, checks the key and the folders, then asks which route to
    ''' take. The remote route retries the download and updates the stored record; the other route
    ''' takes an XML file the user picks and stores its path and node text.
    ''' </summary>
    Public Sub DownloadNota()

        Try
            ' Rebuilds dtJaCadastradas and wraps it in a new unfiltered DataView before anything
            ' else. verifiqueicadastradas is cleared during the rebuild and set after it, and
            ' ManifestarNota reuses this same view.
            verifiqueicadastradas = False
            VerificaseAChaveJaestaCadastrada()
            dvJaCadastradas = New DataView(dtJaCadastradas)
            dvJaCadastradas.RowFilter = ""
            verifiqueicadastradas = True

            If txtChaveNFe.Text.Trim() = "" Then
                Throw New Exception("Este procedimento precisa de uma chave de acesso para ser iniciado.")
            End If

            ' Example: a PastaDownloadNFeDest of C:\Nfe\DOWNLOADNFE gives C:\Nfe\DOWNLOADNFE\Dfe
            ' here and C:\Nfe\RETORNO\Dfe for the second folder. Replace is case-sensitive, so a
            ' path without the upper-case DOWNLOADNFE makes the second check test the same folder
            ' again.
            Dim pasarDownload As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaDownloadNFeDest").ToString() & "\Dfe"
            If Directory.Exists(pasarDownload) = False Then
                Directory.CreateDirectory(pasarDownload)
            End If
            If Directory.Exists(pasarDownload.Replace("DOWNLOADNFE", "RETORNO")) = False Then
                Directory.CreateDirectory(pasarDownload.Replace("DOWNLOADNFE", "RETORNO"))
            End If
            Dim resposta_ciencia_operacao As Boolean = False
            ' When linhaSelecionada equals 9999 the grid checks are skipped. Otherwise the
            ' selected row is read, and the download is refused when its XmlPath already names an
            ' existing file.
            If linhaSelecionada = 9999 Then

            ElseIf gridNF.Rows.Count > 0 Then
                If CBool(gridNF.Rows(linhaSelecionada).Cells("ciencia").Value) = True OrElse
                    CBool(gridNF.Rows(linhaSelecionada).Cells("confirma_operacao").Value) = True OrElse
                    CBool(gridNF.Rows(linhaSelecionada).Cells("operacao_nao_realisada").Value) = True OrElse
                    CBool(gridNF.Rows(linhaSelecionada).Cells("desconhecimento").Value) = True Then
                    resposta_ciencia_operacao = True
                End If
                If File.Exists(gridNF.Rows(linhaSelecionada).Cells("XmlPath").Value.ToString()) = False Then

                Else
                    Throw New Exception("Já existe um arquivo em : ." & gridNF.Rows(linhaSelecionada).Cells("XmlPath").Value.ToString() & vbCrLf & "Para o documento que está pretendendo baixar.")
                End If
            End If

            Dim chave As String = txtChaveNFe.Text.Trim()
            Dim usarcerty As Boolean = False
            ' Only a No answer sets usarcerty and leads to the local-file branch; Yes, or closing
            ' the dialog any other way, goes to the remote download.
            frmModalGlobal = New Solar.Core.MetroMessageBox("A Escolha é Sua !!!", "Quer fazer o Download usando Certificado ?", _ICON.Perguntar, 0, "", "", False, False, "")

            frmModalGlobal.ShowDialog()
            Dim resp As DialogResult = frmModalGlobal.DialogResult
            Select Case resp
                Case DialogResult.No
                    usarcerty = True
            End Select
            If usarcerty = False Then
                Label7.Text = "Aguarde enquanto processamos seu pedido de download."
                ' Same setup as in ManifestarNota, done only on this branch.
                _FiscalMDe = New GerarXmlDistribuicaoNFe

                GerarXmlDistribuicaoNFe.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                _FiscalMDe.dtConfigGeral = dtConfigGeral
                _FiscalMDe._pathApp = _pathApp
                _FiscalMDe.executavelUninfe = executavelUninfe

                _FiscalMDe.permissaoUsuario = permissaoUsuario
                _FiscalMDe.usuario = usuario
                _FiscalMDe.DadosEmpresaLogada = DadosEmpresaLogada
                _FiscalMDe.LinhaConexao = LinhaConexao
                ' contador starts at 1 and grows after each attempt, and a failed attempt retries
                ' until contador reaches 20. After the 19th failed call contador is 20 and the
                ' check throws, so at most 19 calls are made.
                Dim contador As Integer = 1
                While (True)
                    Dim tmpQuem As frmDFe.UsarQuem
                    tmpQuem = UsarQuem.Zeus
                    If optZeus.Checked = True Then
                        tmpQuem = UsarQuem.Zeus
                        If txtChaveNFe.Text.Trim() <> "" Then
                            retorno = _FiscalMDe.DownloadZeus(0, txtChaveNFe.Text.Trim(), True)
                            ' cStat 653 stops the loop at once with erroRetorno instead of
                            ' retrying.
                            If _FiscalMDe.cStat = "653" Then

                                Throw New Exception("Não conseguimos alcançar resultados para sua solicitação de Download" & vbCrLf & _FiscalMDe.erroRetorno)
                            End If
                            contador = contador + 1
                        Else

                            retorno = _FiscalMDe.DownloadZeus(gridNF.Rows(linhaSelecionada).Cells("nsu").Value.ToString(),
                                                              txtChaveNFe.Text.Trim(), True)
                            contador = contador + 1
                        End If
                    Else
                        tmpQuem = UsarQuem.Uninfe
                        ' When a key is present, this branch also calls DownloadZeus with 0 as the
                        ' first argument.
                        If txtChaveNFe.Text.Trim() <> "" Then

                            retorno = _FiscalMDe.DownloadZeus(0, txtChaveNFe.Text.Trim(), True)
                            contador = contador + 1
                        Else
                            retorno = _FiscalMDe.Download(gridNF.Rows(linhaSelecionada).Cells("nsu").Value.ToString(),
                                                          txtChaveNFe.Text.Trim(), True)
                            contador = contador + 1
                        End If

                    End If
                    ' On success only a key that is already stored gets updated, with the obtained
                    ' path and XML text; a key with no stored record gets no database write on
                    ' this route.
                    If retorno = True Then

                        Dim filtroJaCadastrada As String = "chave_acesso = '" & txtChaveNFe.Text.Trim() & "'"
                        dvJaCadastradas.RowFilter = filtroJaCadastrada
                        If dvJaCadastradas.Count > 0 Then

                            Try

                                _AtualizarDFe = New Compras.BLL.AlterarDFeBo
                                ' Compared with the call in ManifestarNota, the slot that carries
                                ' the ciencia option is fixed to True here. The remaining flags
                                ' and minhasnotas come from the selected grid row.
                                retorno = _AtualizarDFe.AlterarDFe("", txtChaveNFe.Text.Trim(),
                                                                   _FiscalMDe.oXMLpathObtido, Nothing, "",
                                                                   "",
                                                                   _FiscalMDe.oXMLstringObtido,
                                                                   gridNF.Rows(linhaSelecionada).Cells("nuvem").Value, True, True,
                                                                   gridNF.Rows(linhaSelecionada).Cells("confirma_operacao").Value,
                                                                   gridNF.Rows(linhaSelecionada).Cells("desconhecimento").Value,
                                                                   gridNF.Rows(linhaSelecionada).Cells("operacao_nao_realisada").Value,
                                                                   gridNF.Rows(linhaSelecionada).Cells("minhasnotas").Value,
                                                                   "", "", "", "", "", 0.0, "", 0)
                                _log = New Key.LOG.KeyLog
                                Dim arqname As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now(), DateFormat.ShortDate).ToString(), True, True)
                                msgLog = "Alterou DF-e da Chave " & txtChaveNFe.Text.Trim() & " pelo manifesto dela|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now(), DateFormat.GeneralDate)
                                _log.Log(_pathApp & "\LOG\", msgLog, arqname)
                                _log = Nothing
                                GC.Collect()
                            Catch ex As Exception

                            End Try

                        End If
                        dvJaCadastradas.RowFilter = ""
                        If retorno = True Then

                            If toOculto = False Then
                                ' The message includes oXMLpathObtido, where the downloaded file
                                ' was written.
                                frmModalGlobal = New Solar.Core.MetroMessageBox("Tudo parece Bem.", _FiscalMDe.cStat & "  " & _FiscalMDe.xMotivo & vbNewLine & "Seu arquivo foi baixado em : " & _FiscalMDe.oXMLpathObtido, _ICON._info, 0, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                            End If
                            ' Reloads the list so the new path shows up.
                            Relaciona("")
                        Else
                            Throw New Exception(_FiscalMDe.erroRetorno.ToString() & vbNewLine & "Porém não conseguimos atualizar os registros em sua tabela de controle dos DF-e's" & vbNewLine & "Informe o problema ao suporte.")
                        End If

                    Else
                        If contador >= 20 Then
                            Throw New Exception("Não conseguimos alcançar resultados para sua solicitação de Download")
                        Else
                            ' Skips the Exit While below and starts the next attempt.
                            Continue While
                        End If
                    End If
                    ' Reached only after a successful attempt, since a failed one either throws or
                    ' continues.
                    Exit While
                End While
            Else

                ' Local-file route: the user picks the XML, and the stored record for the key in
                ' txtChaveNFe receives that file's path and node text.
                Dim nomePasta As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaDownloadNFeDest").ToString()
                Dim chaveNota As String = chave
                Dim Mes As String = chaveNota.Substring(2, 4)
                Mes = ExtencaoSolar.Right(Mes, 2) & "20" & ExtencaoSolar.Left(Mes, 2)
                Dim localiza As New OpenFileDialog
                Dim sPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location.Trim.ToUpper)
                localiza.Title = "Selecione um XML."
                localiza.InitialDirectory = "c:\"
                localiza.Filter = "Arquivos XML (XML) (*.xml)|*.xml"
                localiza.FilterIndex = 2
                localiza.RestoreDirectory = True

                ' Cancelling the picker ends the method without any change.
                If localiza.ShowDialog() <> DialogResult.Cancel Then
                    ' When the selected row's minhasnotas flag is set, a sale record is updated
                    ' too. CaminProt becomes the download folder plus "\<key>-down.xml", and Doc
                    ' becomes "NF" followed by the first seven characters of nNF passed through
                    ' ZeroFill with width 7. Errors here show their own dialog even when toOculto
                    ' is set, and processing continues.
                    If CBool(gridNF.Rows(linhaSelecionada).Cells("minhasnotas").Value) = True Then

                        Dim dadosVenda As New Key.Entidades.VENDA
                        Dim _AlterarDetalhesVenda As Vendas.BLL.AlterarDetalhesVendaBo
                        Try
                            dadosVenda.CaminProt = nomePasta & "\" & chaveNota & "-down.xml"
                            dadosVenda.XMLString = ""
                            dadosVenda.Doc = "NF" & ExtencaoSolar.ZeroFill(ExtencaoSolar.Left(gridNF.Rows(linhaSelecionada).Cells("nNF").Value.ToString(), 7), 7)
                            _AlterarDetalhesVenda = New Vendas.BLL.AlterarDetalhesVendaBo()
                            _AlterarDetalhesVenda._Venda = dadosVenda
                            retorno = _AlterarDetalhesVenda.AlterarDetalhesVenda()
                        Catch ex As Exception

                            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, _ICON.erro, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        Finally
                            dadosVenda = Nothing
                            _AlterarDetalhesVenda = Nothing
                            GC.Collect()
                        End Try
                    End If
                    ' The chosen path, and the node text read by CarregarStringDeXMLNFe, are kept
                    ' on _FiscalMDe and passed to AlterarDFe below.
                    _FiscalMDe.oXMLpathObtido = localiza.FileName
                    _FiscalMDe.oXMLstringObtido = Me.CarregarStringDeXMLNFe(localiza.FileName)

                    Dim filtroJaCadastrada As String = "chave_acesso = '" & txtChaveNFe.Text.Trim() & "'"
                    dvJaCadastradas.RowFilter = filtroJaCadastrada
                    ' As on the remote route, only a key that is already stored gets updated; here
                    ' the ciencia slot takes the grid row's value instead of a fixed True.
                    If dvJaCadastradas.Count > 0 Then

                        _AtualizarDFe = New Compras.BLL.AlterarDFeBo
                        retorno = _AtualizarDFe.AlterarDFe("", txtChaveNFe.Text.Trim(), _FiscalMDe.oXMLpathObtido, Nothing, "", "",
                                                           _FiscalMDe.oXMLstringObtido,
                                                           gridNF.Rows(linhaSelecionada).Cells("nuvem").Value, True,
                                                           gridNF.Rows(linhaSelecionada).Cells("ciencia").Value,
                                                           gridNF.Rows(linhaSelecionada).Cells("confirma_operacao").Value,
                                                           gridNF.Rows(linhaSelecionada).Cells("desconhecimento").Value,
                                                           gridNF.Rows(linhaSelecionada).Cells("operacao_nao_realisada").Value,
                                                           gridNF.Rows(linhaSelecionada).Cells("minhasnotas").Value,
                                                           "", "", "", "", "", 0.0, "", 0)
                        _log = New Key.LOG.KeyLog
                        Dim arqname As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now(), DateFormat.ShortDate).ToString(), True, True)
                        msgLog = "Alterou DF-e da Chave " & txtChaveNFe.Text.Trim() & " pelo manifesto dela|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now(), DateFormat.GeneralDate)
                        _log.Log(_pathApp & "\LOG\", msgLog, arqname)
                        _log = Nothing
                        GC.Collect()
                        Relaciona("")

                    End If

                    ' Clears the filter whether or not a match was found.
                    dvJaCadastradas.RowFilter = ""

                End If

            End If
        Catch ex As Exception
            ' Any failure clears the label and shows the message unless toOculto is set. It also
            ' switches off tmRepete and clears chkProcessarDenovo.
            Label7.Text = ""
            If toOculto = False Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, _ICON.erro, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
            tmRepete.Enabled = False
            chkProcessarDenovo.Checked = False
        End Try
    End Sub

    ''' <summary>
    ''' Returns the XML of the node named after the NFe class, taken from the file at arquivoXml by
    ''' FuncoesXml.ObterNodeDeArquivoXml. DownloadNota stores this text as oXMLstringObtido.
    ''' </summary>
    Public Function CarregarStringDeXMLNFe(arquivoXml As String) As String
        Dim node As String = FuncoesXml.ObterNodeDeArquivoXml(GetType(NFe.Classes.NFe).Name, arquivoXml)
        Return node
    End Function

End Class
