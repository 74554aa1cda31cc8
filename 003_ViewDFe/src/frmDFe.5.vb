' Handles the bulk document actions of the DF-e screen together with a few XML and window helpers.
' DownloaTudo walks the grid rows, downloads each document through one of two services, updates
' rows whose access key is already registered and writes a log line. UploadTodos sends stored XML
' to a remote store, either for the current row or for every row, and then marks those rows as
' uploaded. Both loops treat the first row with an empty nNF as the end of the data and share the
' form's retorno field, the toOculto flag and Label7. The remaining methods turn XML strings into
' streams and files, find a registered person by document number, and size or fade the form.
Imports System.Xml
Imports System.IO
Imports Extencoes_Solar.Solar
Imports NFe.Classes
Imports System.Text
Imports System.Math
Imports System.Windows.Forms
Imports Solar.Fiscal
Partial Public Class frmDFe
    Inherits System.Windows.Forms.Form

    Public Sub DownloaTudo()


        Try
            ' The flag is cleared while VerificaseAChaveJaestaCadastrada runs and is set again
            ' only after the view over dtJaCadastradas exists, so it marks when that view is
            ' ready. An empty RowFilter starts the view unfiltered.
            verifiqueicadastradas = False
            VerificaseAChaveJaestaCadastrada()
            dvJaCadastradas = New DataView(dtJaCadastradas)
            dvJaCadastradas.RowFilter = ""
            verifiqueicadastradas = True
            Dim tentativas As Integer = 0

            ' Rows are read in grid order. The first row whose nNF is blank ends the whole pass
            ' through Exit For, so any filled rows below it are never downloaded.
            For i As Integer = 0 To gridNF.RowCount - 1

                If Convert.ToString(gridNF.Rows(i).Cells("nNF").Value) <> "" Then


                    Dim idDocumentoJacadastrado As Boolean = False

                    ' The row counts as already handled when any one of the four manifest
                    ' checkboxes is set. The test below clears that state again when the row's XML
                    ' file already exists on disk.
                    If (gridNF.Rows(i).Cells("ciencia").Value _
                    OrElse gridNF.Rows(i).Cells("confirma_operacao").Value _
                    OrElse gridNF.Rows(i).Cells("operacao_nao_realisada").Value) _
                    OrElse gridNF.Rows(i).Cells("desconhecimento").Value _
                    Then
                        idDocumentoJacadastrado = True
                    End If

                    If System.IO.File.Exists(gridNF.Rows(i).Cells("XmlPath").Value.ToString) = True Then
                        idDocumentoJacadastrado = False
                    End If

                    ' This is the retry loop. A successful download leaves through Exit Try, which
                    ' skips the failure dialog below. The counter is checked before it is
                    ' incremented, so a row that starts at zero gets six attempts, with tentativas
                    ' at 0 through 5, before the loop gives up.
                    Try
                        While 1 = 1
                            If Me.Visible = True Then
                                Label7.Text = "Aguarde ..."
                            End If

                            ' A new GerarXmlDistribuicaoNFe is built on every attempt and given
                            ' the current company, configuration, paths, user and connection.
                            ' dt_uninfeEmpresaSelecionada is assigned through the class name, so
                            ' it is shared by all instances.
                            _FiscalMDe = New GerarXmlDistribuicaoNFe

                            GerarXmlDistribuicaoNFe.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                            _FiscalMDe.dtConfigGeral = dtConfigGeral
                            _FiscalMDe._pathApp = _pathApp
                            _FiscalMDe.executavelUninfe = executavelUninfe
                            _FiscalMDe.permissaoUsuario = permissaoUsuario
                            _FiscalMDe.usuario = usuario
                            _FiscalMDe.DadosEmpresaLogada = DadosEmpresaLogada
                            _FiscalMDe.LinhaConexao = LinhaConexao

                            ' The option button picks the service. DownloadZeus takes a fixed 0 in
                            ' place of the row's NSU, while Download sends the row's nsu. Both
                            ' receive the trimmed access key.
                            Dim UsarQuem As frmDFe.UsarQuem = frmDFe.UsarQuem.Zeus
                            If optZeus.Checked = True Then
                                UsarQuem = frmDFe.UsarQuem.Zeus
                                retorno = _FiscalMDe.DownloadZeus(0, gridNF.Rows(i).Cells("chNFe").Value.trim, False)
                            Else
                                UsarQuem = frmDFe.UsarQuem.Uninfe
                                retorno = _FiscalMDe.Download(gridNF.Rows(i).Cells("nsu").Value.ToString, gridNF.Rows(i).Cells("chNFe").Value.trim, False)
                            End If

                            ' On success the view is filtered to this access key. Only keys
                            ' already present in dtJaCadastradas are updated with the path and XML
                            ' string that _FiscalMDe obtained.
                            If retorno = True Then

                                Dim principal As String = "chave_acesso = '" & gridNF.Rows(i).Cells("chNFe").Value.ToString.Trim & "'"
                                dvJaCadastradas.RowFilter = principal
                                If dvJaCadastradas.Count > 0 Then
                                    Try

                                        'STEP 1 - GRAVA LOG
                                        '---------------------------------------------------------------------------------------------------------
                                        _AtualizarDFe = New Compras.BLL.AlterarDFeBo
                                        ' The row's nuvem cell is passed through unchanged, and
                                        ' the two True values follow it. Any exception raised
                                        ' while updating or logging is caught and dropped, so a
                                        ' failed update still counts as a successful download.
                                        retorno = _AtualizarDFe.AlterarDFe("", gridNF.Rows(i).Cells("chNFe").Value.trim, _FiscalMDe.oXMLpathObtido, Nothing,
                                                                     "", "", _FiscalMDe.oXMLstringObtido,
                                                                     gridNF.Rows(i).Cells("nuvem").Value, True, True,
                                                                     gridNF.Rows(i).Cells("confirma_operacao").Value,
                                                                     gridNF.Rows(i).Cells("desconhecimento").Value,
                                                                     gridNF.Rows(i).Cells("operacao_nao_realisada").Value,
                                                                     gridNF.Rows(i).Cells("minhasnotas").Value,
                                                                     "", "", "", "", "", 0, "", 0)


                                        '---------------------------------------------------------------------------------------------------------
                                        _log = New Key.LOG.KeyLog
                                        ' The log file name is built from user code, user name and
                                        ' the current short date passed through PreparaStringNFe,
                                        ' which gives one log file per user per day.
                                        Dim file As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                                        ' Log entries are pipe-separated: action and key, then
                                        ' application user, then Windows user, then a timestamp.
                                        msgLog = "Alterou DF-e da Chave " & gridNF.Rows(i).Cells("chNFe").Value.trim & " pelo manifesto dela" & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                                        _log.Log(_pathApp & "\LOG\", msgLog, file)
                                        '---------------------------------------------------------------------------------------------------------
                                        _log = Nothing
                                        GC.Collect()

                                    Catch ex As Exception

                                    End Try

                                End If

                                dvJaCadastradas.RowFilter = Label7.Text = ""


                                Exit Try
                            End If

                            Label7.Text = ""

                            If tentativas >= 5 Then
                                Exit While
                            End If

                            tentativas = tentativas + 1

                        End While
                        tentativas = 0

                        ' This point is reached only after every attempt has failed. In hidden
                        ' mode (toOculto) nothing is shown and the loop moves on to the next row.
                        If toOculto = False Then
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos efetuar o Download da nota " & gridNF.Rows(i).Cells("chNFe").Value.trim & " utilizando o Certificado" & vbNewLine & "Tente fazer o processo individualmente selecionando a nota e clicando em Download Nota.", 6, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        End If
                    Catch ex As Exception
                        Label7.Text = ""
                    End Try
                Else
                    Exit For
                End If

            Next

        Catch ex As Exception
            Label7.Text = ""
            If toOculto = False Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
            ' Any error outside the per-row handler also turns off the repeat timer and unchecks
            ' the reprocess option, so the automatic cycle stops until someone turns it back on.
            tmRepete.Enabled = False
            chkProcessarDenovo.Checked = False
        End Try


    End Sub
    '
    Public Sub UploadTodos()

        ' The accountant's document number is checked and confirmed only in interactive mode. In
        ' hidden mode the upload goes ahead with whatever cpfContador holds.
        If toOculto = False Then
            If cpfContador.Trim = "" Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Faltam informações.", "Você primeiro precisa cadastrar na chave de configuração 72 o CNPJ do responsável por sua empresa de seu escritório de contabilidade.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Label7.Text = ""
                Exit Sub
            Else
                frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Confirma o CNPJ de seu Representante na Contabilidade como sendo o : " & cpfContador & " ?", 5, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                ' Answering No shows guidance and leaves without uploading. The Yes branch is
                ' empty, so execution just falls through to the upload.
                Select Case frmModalGlobal.DialogResult
                    Case Windows.Forms.DialogResult.No
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Vamos deixar para mais tarde.", "Ligue para sua contabilidade e pegue o CNPJ do contador responsável por sua Empresa, depois forneça ao suporte o número obtido, solicitado ao supote que o mesmo seja acrescentado na chave de configuração 72", 6, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        Me.Select()
                        Label7.Text = ""
                        Exit Sub
                    Case Windows.Forms.DialogResult.Yes
                End Select
            End If
            Label7.Text = "Aguarde enquanto gravamos seus arquivos em nossa nuvem."
        End If


        Try


            ' The button's Tag chooses the scope. "nota" uploads only the current grid row, and it
            ' needs both a number in that row and text in txtChaveNFe. Any other Tag uploads every
            ' row up to the first blank nNF.
            If btnnUpLoad.Tag = "nota" Then

                If gridNF.Rows(gridNF.CurrentRow.Index).Cells("nNF").Value.ToString <> "" AndAlso txtChaveNFe.Text.Trim <> "" Then

                    Dim idDocumentoJacadastrado As Boolean = False

                    ' A row is uploaded only when nuvem is False and it holds XML text. Rows
                    ' already in the remote store, and rows with no XML, are skipped without a
                    ' message.
                    If gridNF.Rows(gridNF.CurrentRow.Index).Cells("nuvem").Value = False Then
                        If gridNF.Rows(gridNF.CurrentRow.Index).Cells("XmlString").Value.ToString <> "" Then


                            Dim _AdicionarDFeRemotoDao As New Comandos.DAL.AdicionarDFeRemotoDao
                            Try

                                ' The remote record stores the company CGC, the accountant's
                                ' number, today's short date, the model, the document type and the
                                ' raw XML.
                                retorno = _AdicionarDFeRemotoDao.AdicionarDFe(DadosEmpresaLogada.CGC, cpfContador, FormatDateTime(Date.Now, DateFormat.ShortDate), gridNF.Rows(gridNF.CurrentRow.Index).Cells("Modelo").Value.ToString, gridNF.Rows(gridNF.CurrentRow.Index).Cells("TipoDocumento").Value.ToString, gridNF.Rows(gridNF.CurrentRow.Index).Cells("xmlString").Value.ToString)

                                If retorno = True Then
                                    _AtualizarDFe = New Compras.BLL.AlterarDFeBo
                                    ' Compared with the download path, the slot that took the
                                    ' nuvem cell now gets True, so a successful upload marks the
                                    ' row as stored remotely. This call also passes the ciencia
                                    ' flag, which the download path does not.
                                    retorno = _AtualizarDFe.AlterarDFe("", gridNF.Rows(gridNF.CurrentRow.Index).Cells("chNFe").Value.trim, gridNF.Rows(gridNF.CurrentRow.Index).Cells("XMlPath").Value.trim, Nothing,
                                                                 "", "", gridNF.Rows(gridNF.CurrentRow.Index).Cells("xmlString").Value.trim,
                                                                 True, True,
                                                                 gridNF.Rows(gridNF.CurrentRow.Index).Cells("ciencia").Value,
                                                                 gridNF.Rows(gridNF.CurrentRow.Index).Cells("confirma_operacao").Value,
                                                                 gridNF.Rows(gridNF.CurrentRow.Index).Cells("desconhecimento").Value,
                                                                 gridNF.Rows(gridNF.CurrentRow.Index).Cells("operacao_nao_realisada").Value,
                                                                 gridNF.Rows(gridNF.CurrentRow.Index).Cells("minhasnotas").Value,
                                                                 "", "", "", "", "", 0, "", 0)


                                    '--------------------------------------------------------------------------------------------------------- 
                                    _log = New Key.LOG.KeyLog
                                    Dim file As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                                    msgLog = "Alterou DF-e da Chave " & gridNF.Rows(gridNF.CurrentRow.Index).Cells("chNFe").Value.trim & " pelo UPLOAD dela para NUVEM." & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                                    _log.Log(_pathApp & "\LOG\", msgLog, file)
                                    '---------------------------------------------------------------------------------------------------------
                                    _log = Nothing
                                    GC.Collect()
                                End If
                            Catch ex As Exception
                                If toOculto = False Then
                                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                                    frmModalGlobal.ShowDialog()
                                End If
                            Finally
                                ' The Finally block drops the DAO reference and forces a
                                ' collection whether the upload succeeded or not.
                                _AdicionarDFeRemotoDao = Nothing
                                GC.Collect()
                            End Try


                        End If
                    End If
                End If
            Else

                For i As Integer = 0 To gridNF.RowCount - 1

                    If gridNF.Rows(i).Cells("nNF").Value.ToString <> "" Then

                        Dim idDocumentoJacadastrado As Boolean = False

                        If gridNF.Rows(i).Cells("nuvem").Value = False Then
                            If gridNF.Rows(i).Cells("XmlString").Value.ToString <> "" Then
                                Dim _AdicionarDFeRemotoDao As New Comandos.DAL.AdicionarDFeRemotoDao
                                Try

                                    ' The values are the same as in the single-row branch but are
                                    ' read from row i. XMlPath goes through Convert.ToString, so
                                    ' an empty cell becomes "" and not an error.
                                    retorno = _AdicionarDFeRemotoDao.AdicionarDFe(DadosEmpresaLogada.CGC, cpfContador, FormatDateTime(Date.Now, DateFormat.ShortDate), gridNF.Rows(i).Cells("Modelo").Value.ToString, gridNF.Rows(i).Cells("TipoDocumento").Value.ToString, gridNF.Rows(i).Cells("xmlString").Value.ToString)
                                    If retorno = True Then
                                        _AtualizarDFe = New Compras.BLL.AlterarDFeBo
                                        retorno = _AtualizarDFe.AlterarDFe("", gridNF.Rows(i).Cells("chNFe").Value.trim, Convert.ToString(gridNF.Rows(i).Cells("XMlPath").Value).Trim, Nothing,
                                                                     "", "", gridNF.Rows(i).Cells("xmlString").Value.ToString.Trim,
                                                                     True, True,
                                                                     gridNF.Rows(i).Cells("ciencia").Value,
                                                                     gridNF.Rows(i).Cells("confirma_operacao").Value,
                                                                     gridNF.Rows(i).Cells("desconhecimento").Value,
                                                                     gridNF.Rows(i).Cells("operacao_nao_realisada").Value,
                                                                     gridNF.Rows(i).Cells("minhasnotas").Value,
                                                                     "", "", "", "", "", 0, "", 0)


                                        '-----------------------------------------------
                                        _log = New Key.LOG.KeyLog
                                        Dim file As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                                        msgLog = "Alterou DF-e da Chave " & gridNF.Rows(i).Cells("chNFe").Value.trim & " pelo UPLOAD dela para NUVEM." & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                                        _log.Log(_pathApp & "\LOG\", msgLog, file)
                                        '-----------------------------------------------
                                        _log = Nothing
                                        GC.Collect()
                                    End If

                                Catch ex As Exception
                                    If toOculto = False Then
                                        frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                                        frmModalGlobal.ShowDialog()
                                    End If
                                Finally
                                    _AdicionarDFeRemotoDao = Nothing
                                    GC.Collect()
                                End Try
                            End If
                        End If
                    Else
                        Exit For
                    End If

                Next
            End If
            ' The result message depends only on the last value stored in retorno. For example, if
            ' row 1 uploads but row 2's AdicionarDFe returns False, the dialog reports that
            ' nothing was processed.
            If toOculto = False Then
                If retorno = True Then
                    Label7.Text = ""

                    frmModalGlobal = New Solar.Core.MetroMessageBox("Tudo parece bem !!!.", "Seus documentos agora estão em nossa nuvem.", 0, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()

                Else
                    Label7.Text = ""
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Nada foi processado!!!.", "Não conseguimos subir seu(s) arquivo(s) para nuvem.", 1, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If
            Else
                ' In hidden mode the outcome is shown through the tray icon instead of a dialog,
                ' with the same wording whether or not anything was uploaded.
                NotifyIcon1.Visible = True

                NotifyIcon1.Icon = My.Resources.dfe
                NotifyIcon1.BalloonTipText = "Clique sobre o ÍCONE para ter acesso ao Gerenciador de DF-e / MD-e."
                NotifyIcon1.Text = "Seus documentos agora estão em nossa nuvem."
            End If

        Catch ex As Exception
            Label7.Text = ""
            ' This outer handler shows its dialog even in hidden mode, unlike the inner handlers.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Relaciona("") runs after every outcome, success or error, so the grid is reloaded
            ' after each upload attempt.
            Relaciona("")
            Label7.Text = ""
        End Try

    End Sub
    Public Function CarregarDeArquivoXml(ByVal versoes As NFe.Classes.NFe, ByVal arquivoXml As String) As NFe.Classes.NFe
        Try

            ' GetType(NFe.Classes.NFe).Name is "NFe". The node with that name is taken out of the
            ' file and then deserialized into the class. Any exception is swallowed, and the
            ' function then returns Nothing.
            Dim xmlString As String = FuncoesXml.ObterNodeDeArquivoXml(GetType(NFe.Classes.NFe).Name, arquivoXml)
            Return FuncoesXml.XmlStringParaClasse(Of NFe.Classes.NFe)(xmlString)

        Catch ex As Exception

        End Try
    End Function


    Public Function VerRificarSeFornecedorExiste(ByVal oCNPJ As String) As Boolean
        retorno = False
        Try
            ' New empty entity objects are attached to the lookup. Only the client's Cgc or Cpf is
            ' filled, so that document number is the only criterion this method sets.
            _ObterRelacaoPessoas = New Cadastro.BLL.ObterRelacaoClientesBo
            _Pessoa = New Key.Entidades.Pessoa
            _Cliente = New Key.Entidades.Cliente
            _Funcionario = New Key.Entidades.Funcionario
            _Fornecedor = New Key.Entidades.Fornecedor

            ' Non-digit characters are removed and the result is zero-filled to 14 characters. It
            ' is set as Cgc when it is longer than 11 characters and as Cpf otherwise.
            oCNPJ = Extencao.ExtencaoSolar.ZeroFill(Extencao.ExtencaoSolar.PegaNUmerodeumaString(oCNPJ), 14)

            If oCNPJ.Length > 11 Then
                _Cliente.Cgc = oCNPJ
            Else
                _Cliente.Cpf = oCNPJ
            End If

            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor

            ' Any returned row counts as a match. If the lookup throws, retorno stays False and
            ' the error is shown only in interactive mode.
            Dim dt As DataTable = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")

            If dt.Rows.Count > 0 Then

                retorno = True
            End If


        Catch ex As Exception
            If toOculto = False Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        Finally
            ' The shared entity fields are cleared on every path. _ObterRelacaoPessoas keeps its
            ' last instance.
            _Funcionario = Nothing
            _Pessoa = Nothing
            _Fornecedor = Nothing
            _Cliente = Nothing
        End Try
        Return retorno
    End Function


    Public Shared Function StringXmlToStreamUTF8(ByVal strXml As String) As MemoryStream

        ' This first array is only a placeholder. GetBytes returns a new array sized to the
        ' encoded bytes, which can be longer than the character count for non-ASCII text.
        Dim byteXML As Byte() = New [Byte](strXml.Length - 1) {}

        Dim uEncode As New UTF8Encoding()

        byteXML = uEncode.GetBytes(strXml)

        Dim mStream As New MemoryStream(byteXML)

        ' The stream is positioned at the start so that XmlDocument.Load, the caller in this
        ' class, reads the whole document.
        mStream.Seek(0, SeekOrigin.[Begin])

        Return mStream

    End Function

    Public Shared Function StringXmlToStream(ByVal strXml As String) As MemoryStream

        Dim byteXML As Byte() = New [Byte](strXml.Length - 1) {}

        ' ASCIIEncoding replaces every character above 127 with "?", so accented text changes when
        ' written through this path. Use the UTF-8 variant for text that must be kept as it is.
        Dim uEncode As New ASCIIEncoding()

        byteXML = uEncode.GetBytes(strXml)

        Dim mStream As New MemoryStream(byteXML)

        mStream.Seek(0, SeekOrigin.[Begin])

        Return mStream

    End Function
    ''' <summary>
    ''' The content is loaded into an XmlDocument before it is saved, so malformed XML raises an
    ''' error and no file is written. With the default empty pasta, the target is "\" &amp; Arquivo,
    ''' which is rooted at the current drive.
    ''' </summary>
    Protected Sub GravarArquivoParaEnvio(ByVal Arquivo As String, ByVal Conteudo As String, Optional ByVal isUTF8 As Boolean = True, Optional ByVal pasta As String = "")
        Try
            ' A missing file name is raised as an exception and then reported by the same handler
            ' that reports XML errors.
            If String.IsNullOrEmpty(Arquivo) Then
                Throw New Exception("Nome do arquivo deve ser informado")
            End If

            Dim msXML As MemoryStream

            If isUTF8 Then
                msXML = StringXmlToStreamUTF8(Conteudo)
            Else
                msXML = StringXmlToStream(Conteudo)
            End If

            Dim doc As New XmlDocument()

            doc.Load(msXML)

            doc.Save(pasta + "\" + Arquivo)


        Catch ex As Exception
            If toOculto = False Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        End Try


    End Sub

    ''' <summary>
    ''' Opacity moves through 0, 0.5 and 1.0. When dbl reaches 1.5 the exit test is met, so the fade
    ''' takes three steps with a short sleep between them. The loop runs on the UI thread and blocks
    ''' the form until it finishes.
    ''' </summary>
    Public Sub fade_in()
        ' Creo una variable double (real) de tipo 0
        Dim dbl As Double = 0

        Do
            ' La propiedad Opacity equivale a la Transparencia del formulario (será incrementado en 0.5)
            Opacity = dbl
            ' Actualizar el formulario
            Me.Refresh()
            ' Espero 2 milisegundos
            System.Threading.Thread.Sleep(2)
            ' Incremento la transparencia 
            dbl = CDbl(dbl + 0.5)
        Loop Until dbl > 1.1 ' Si la transparencia del formulario es mayor que 1.1 entonces salgo del bucle.

    End Sub  'Funcion fade_in

    Public Sub CentralizaForm()
        ' Half of the form's size is subtracted from half of the primary screen's size. For
        ' example, a 1080-pixel screen and a 600-pixel form give y = 540 - 300 = 240. Odd sizes
        ' give .5 results, which are rounded to the nearest even integer.
        Dim y As Integer = (Screen.PrimaryScreen.Bounds.Height / 2) - (Me.Height / 2)
        Dim x As Integer = (Screen.PrimaryScreen.Bounds.Width / 2) - (Me.Width / 2)
        Me.Top = y
        Me.Left = x
    End Sub
    ''' <summary>
    ''' The form takes the working-area size (without the taskbar) of the screen that contains its
    ''' top-left corner, and is then moved to point (0,0).
    ''' </summary>
    Private Sub Maximizar()
        Dim screen As Screen = Screen.FromPoint(Me.Location)
        Me.Size = screen.WorkingArea.Size
        Me.Location = Point.Empty
    End Sub
End Class
