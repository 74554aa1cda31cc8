' Supports the people-registration form: it fills a drop-down suggestion list from a name or
' trade-name search, loads the attachment and change-history grids, and adds attachments, phones
' and change entries for the current record. The record code comes from the last five characters
' of lblCCLifor, read with Val. Every action except the search stops when that code is zero. Each
' write calls a business object, turns a False result into a specific exception, writes a line to
' KeyLog under _pathApp\LOG and then reloads the related list. Errors appear in a MetroMessageBox
' kept in frmModalGlobal, and Finally blocks release the business object and call GC.Collect.
Imports System.Data.SqlClient
Imports Key.Entidades
Imports Key.Persistencia.DAO
Imports Key.BLL
Imports Loguin.Entidades
Imports Loguin.BLL
Imports EmailUnidanfe.BLL
Imports RPT.Ficha.Pessoa
Imports Financeiro.BLL.Fechamentos
Imports Financeiro.BLL
Imports Financeiro.BLL.Cheque
Imports Cadastro.BLL
Imports Solar.Core
Imports Solar.Fiscal
Imports System.IO
Imports System.Math
Imports System.Decimal
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared
Imports DirectX.Capture
Imports Extencoes_Solar.Solar.Extencao
Imports System.Net.Http
Imports System.Xml.XPath
Imports Newtonsoft.Json
Imports Loguin.Entidades.Extensao
Imports System.Threading
Imports Solar.Fiscal.Webservices
Imports Key.Funcoes_Key
Imports NFe.Classes
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Xml
Imports System.Security.Cryptography
Imports WIAVB
Imports Key.LOG
Imports GENERIC.BLL
Imports Financeiro.Entidades
Imports VIew.Cadastros.Validacoes

Partial Public Class frmPessoas
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Places lstDados directly under the searched text box, one pixel below it and five
    ''' box-heights tall. For example, txtxNome at Top 40 with Height 20 gives a list at Top 61 that
    ''' is 100 pixels high.
    ''' </summary>
    Sub DadosPadrao(oque As OqueBusco, textoParaBusca As String)
        Dim detalheErro As String = ""
        Try
            ' Unbinding first means an empty or failed search never leaves the previous matches on
            ' screen.
            lstDados.DataSource = Nothing

            ObterRelacaoClientes = New ObterRelacaoClientesBo

            ' Fresh entities on every call keep an earlier search's filter from carrying over,
            ' because only one Pessoa property is set below.
            _Pessoa = New Pessoa
            _Cliente = New Cliente
            _Funcionario = New Funcionario
            _Fornecedor = New Fornecedor

            Select Case oque
                Case OqueBusco.NCLifor
                    ' detalheErro records which field was searched, so the error message can name
                    ' it next to the search text.
                    detalheErro = ("NCLifor")
                    _Pessoa.NCliFor = textoParaBusca
                    lstDados.Location = New System.Drawing.Point(txtxNome.Left, txtxNome.Top + txtxNome.Height + 1)
                    lstDados.Size = New System.Drawing.Size(txtxNome.Width, txtxNome.Height * 5)
                Case OqueBusco.Fant
                    detalheErro = ("Fant")
                    _Pessoa.Fant = textoParaBusca
                    lstDados.Location = New System.Drawing.Point(txtxFant.Left, txtxFant.Top + txtxFant.Height + 1)
                    lstDados.Size = New System.Drawing.Size(txtxFant.Width, txtxFant.Height * 5)
            End Select

            ' The query takes its criteria from these four entities, so they must be assigned
            ' before ObterRelacaoClientes is called.
            ObterRelacaoClientes._Pessoa = _Pessoa
            ObterRelacaoClientes._Cliente = _Cliente
            ObterRelacaoClientes._Funcionario = _Funcionario
            ObterRelacaoClientes._Fornecedor = _Fornecedor
            dtCadastros = New DataTable
            dtCadastros = ObterRelacaoClientes.ObterRelacaoClientes("", Nothing, "")

            ' When there are no matches, the list is hidden instead of being shown empty.
            If dtCadastros Is Nothing OrElse dtCadastros.Rows.Count = 0 Then
                lstDados.Visible() = False
                lstDados.DataSource = Nothing
            Else
                If lstDados.Visible() = False Then
                    lstDados.Visible() = True
                End If
                ' The display column follows the searched field, but the value is always CCLifor,
                ' so a chosen item yields the record code either way. Both members are set before
                ' DataSource is bound.
                Select Case oque
                    Case OqueBusco.NCLifor
                        lstDados.DisplayMember = "NClifor"
                        lstDados.ValueMember = "CCLifor"
                    Case OqueBusco.Fant
                        lstDados.DisplayMember = "Fant"
                        lstDados.ValueMember = "CCLifor"
                End Select
                lstDados.DataSource = dtCadastros
            End If


        Catch ex As ObterRelacaoClientesExceptions
            ' Only ObterRelacaoClientesExceptions is caught here. Any other exception type leaves
            ' the method after Finally has run.
            lstDados.DataSource = Nothing
            frmModalGlobal = New MetroMessageBox("Encontramos problemas ao retornar os Dados pelo parâmetro : " & detalheErro & "=" & textoParaBusca.Trim, ex.Message, MetroMessageBoxButtons.Ok, MetroMessageBoxIcon.Question, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ObterRelacaoClientes = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Works in two modes. With Doc empty, it lists all of the record's attachments matching
    ''' cboTipoAnexo (compared with " Like ") in dgAnexos. With Doc given, it only reports whether
    ''' such an attachment exists. It writes the shared field retorno, which the write methods also
    ''' use.
    ''' </summary>
    Function RelacaoAnexos(Optional Doc As String = "") As Boolean

        retorno = False

        Try

            ' Example: a label of " 000123 " trims to "000123", Right 5 gives "00123" and Val
            ' gives 123. An empty label gives 0, and the function exits returning False, but
            ' Finally still runs, so VerificaDadosAnexosCliente is called anyway.
            If Val(ExtencaoSolar.Right(lblCCLifor.Text.Trim, 5)) <= 0 Then Exit Function
            Dim dtAnexos As New DataTable
            ' The grid is bound to a new empty table first, so it is cleared. It is rebound only
            ' in listing mode when rows come back. In existence-check mode it stays empty.
            dgAnexos.DataSource = dtAnexos
            _ObterRelacaoAnexos = New ObterRelacaoAnexoBo
            ' The record code is passed as the five-character string, keeping any leading zeros,
            ' rather than as the Val number.
            dtAnexos = _ObterRelacaoAnexos.ObterRelacaoAnexos(Doc:=Doc,
                                                          CCLifor:=ExtencaoSolar.Right(lblCCLifor.Text.Trim, 5),
                                                          Serie:="", DtEmis:=Nothing, Tipo:=cboTipoAnexo.Text.Trim, Operador:=" Like ", AteData:=Nothing, Grupo:=Cadastro.BLL.ObterRelacaoAnexoBo.GrupoAnexo.Todos)
            ' An empty Doc chooses listing mode. Any other value makes this a lookup whose only
            ' output is retorno.
            If Doc.Trim = "" Then
                If dtAnexos.Rows.Count > 0 Then
                    dgAnexos.DataSource = dtAnexos
                End If
            Else
                If dtAnexos.Rows.Count > 0 Then
                    retorno = True
                End If
            End If

        Catch ex As ObterRelacaoAnexoExceptions
            frmModalGlobal = New MetroMessageBox("Encontramos problemas ao retornar os dados do(s) Anexo(s) do Cadastro : " & lblCCLifor.Text.Trim, ex.Message, MetroMessageBoxButtons.Ok, MetroMessageBoxIcon.Question, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBoxButtons.Ok, MetroMessageBoxIcon.Question, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoAnexos = Nothing
            GC.Collect()
            ' Runs on every path, including the early exit and errors, so the attachment
            ' indicators always reflect the grid's current state.
            VerificaDadosAnexosCliente()
        End Try
        Return retorno
    End Function
    ''' <summary>
    ''' Loads the change history for the current record into dgAlteracao. An empty NR_CAMPO is
    ''' passed through unchanged to the business object.
    ''' </summary>
    Sub ObterRelacaoAlteracoes(Optional NR_CAMPO As String = "")

        Try
            dgAlteracao.DataSource = Nothing
            ' Exit Try skips the query when there is no record. Finally still runs, so dgAlteracao
            ' stays cleared and VerificaDadosAlteracoesCadastro is still called.
            If Val(ExtencaoSolar.Right(lblCCLifor.Text.Trim, 5)) <= 0 Then Exit Try
            _ObterRelacaoAlteracoesBo = New ObterRelacaoAlteracoesBo
            Dim dtObterRelacaoAlteracoesBo As DataTable = _ObterRelacaoAlteracoesBo.ObterRelacaoAlteracoes(CCLifor:=Val(ExtencaoSolar.Right(lblCCLifor.Text.Trim, 5)),
                                                                                                           NR_CAMPO:=NR_CAMPO)
            dgAlteracao.DataSource = dtObterRelacaoAlteracoesBo
        Catch ex As ObterRelacaoAnexoExceptions
            frmModalGlobal = New MetroMessageBox("Encontramos problemas ao retornar os dados da(s) Alterações do Cadastro : " & lblCCLifor.Text.Trim, ex.Message, MetroMessageBoxButtons.Ok, MetroMessageBoxIcon.Question, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBoxButtons.Ok, MetroMessageBoxIcon.Question, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoAlteracoesBo = Nothing
            GC.Collect()
            VerificaDadosAlteracoesCadastro()
        End Try
    End Sub
    ''' <summary>
    ''' Attaches a PDF to the current record and then refreshes the attachment grid. The source
    ''' choice is asked before any field is validated, so the user answers the prompt even when the
    ''' fields turn out to be empty.
    ''' </summary>
    Sub AdicionarAnexo()


        frmModalGlobal = New MetroMessageBox("Escolha ...", "Digitalizar - SIM ou Escolher arquivo na máquina. - NÃO", MetroMessageBoxButtons.OkCancel_YesNo, MetroMessageBoxIcon.Question, "Digitalizar", "Escolher na Máquina", False, False, "")
        frmModalGlobal.ShowDialog()
        Dim selArquivo As Boolean = True
        Dim RemoteScanner As Solar.Core.RemoteScannerBo
        ' Only a Yes result sets selArquivo to False, which leads to the OpenFileDialog branch.
        ' Any other result keeps it True, which leads to the timed wait for a file further down.
        Select Case frmModalGlobal.DialogResult
            Case Windows.Forms.DialogResult.Yes : selArquivo = False : Me.Select()
        End Select
        Try

            If txtOrigemAnexo.Text.Trim = "" Then
                txtOrigemAnexo.Focus()
                ' Validation failures raise a plain Exception, so they reach the generic "Erro
                ' Inesperado." handler. Finally still clears the inputs.
                Throw New Exception("Você deve preencher os campos Necessários para esta Operação.")
            End If

            If txtDocAnexo.Text.Trim = "" Then
                txtDocAnexo.Focus()
                Throw New Exception("Você deve preencher os campos Necessários para esta Operação.")
            End If

            If Val(ExtencaoSolar.Right(lblCCLifor.Text.Trim, 5)) = 0 Then
                Throw New Exception("Deve existir um cadastro de uma pessoa para esta operação.")
            End If

            Dim pathAPP2 As String = _pathApp
            If Not Directory.Exists(pathAPP2 & "\SCANNERS\") Then Directory.CreateDirectory(pathAPP2 & "\SCANNERS\")
            Dim pastaDest As String = pathAPP2

            Dim arquivoPDF As String = ""
            ' Example: document "RG" with label code "00123" gives RG123.pdf directly in _pathApp,
            ' not in SCANNERS, because Val drops the leading zeros.
            arquivoPDF = txtDocAnexo.Text.Trim & Val(ExtencaoSolar.Right(lblCCLifor.Text.Trim, 5)) & ".pdf"
            arquivoPDF = pastaDest & "\" & arquivoPDF

            ' Deleting any existing file means the wait loop below can only succeed on a file
            ' created after this point.
            If File.Exists(arquivoPDF) Then File.Delete(arquivoPDF)

            Dim ArquivoDigitalizado As String = ""
            Dim arquivoDir As String = ""
            If selArquivo Then

            Else
                Dim opTeste As New OpenFileDialog
                opTeste.Title = "Selecione o Arquivo."
                If opTeste.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                Else
                    Dim arquivo As String = opTeste.FileName()
                    Dim nomeArquivo As String = PegarArquivodeumCaminho_FILE(arquivo)

                    ' The picked file is copied into SCANNERS under its own name, and that copy
                    ' becomes the path stored with the attachment. The existing copy is deleted
                    ' first because File.Copy without the overwrite flag throws when the target
                    ' exists.
                    arquivoPDF = pathAPP2 & "\SCANNERS\" & nomeArquivo
                    If File.Exists(arquivoPDF) Then File.Delete(arquivoPDF)
                    If Not File.Exists(arquivoPDF) Then File.Copy(arquivo, arquivoPDF)

                End If
            End If

            ' Polls once per second. The Wait window shows the attempt number, and DoEvents keeps
            ' the form painting. On the tenth missed check it throws. If the file shows up during
            ' the third sleep, the loop ends with cont at 3.
            Dim cont As Integer = 0
            If selArquivo Then
                Do Until (File.Exists(arquivoPDF))
                    cont += 1
                    Wait.BLL.Wait.Show("Aguardando Arquivo : " & arquivoPDF & " , " & cont & ", º Tentativa...")
                    Application.DoEvents()
                    Threading.Thread.Sleep(1000)
                    Wait.BLL.Wait.Close()
                    If cont = 10 Then
                        Wait.BLL.Wait.Close()
                        Throw New AdicionarAnexosExceptions("Tempo Limite esgotado." & vbCrLf & "Não conseguimos encontrar o arquivo : " & arquivoPDF & ", em seu computador." & vbCrLf & "O processo será Interrompido.")
                    End If
                Loop
            End If

            _IncluirAnexo = New AdicionarAnexosBo
            ' The key combines the five-character code and the document name, e.g. "00123RG",
            ' keeping the leading zeros. The date is today with the time removed, by formatting as
            ' a short date and parsing the result back.
            retorno = _IncluirAnexo.AdicionarAnexos(txtDocAnexo.Text.Trim, ExtencaoSolar.Right(lblCCLifor.Text.Trim, 5) & txtDocAnexo.Text.Trim, arquivoPDF, CDate(FormatDateTime(Date.Now, 2)), cboTipoAnexo.Text.Trim)
            If retorno = False Then
                Wait.BLL.Wait.Close()
                Throw New AdicionarAnexosExceptions("Problemas na tentativa de incluir o novo Anexo para o Cadastro.")
            End If

            _log = New KeyLog
            ' PathRede is built from the user code, the user name and the short date passed
            ' through PreparaStringNFe, and is given to KeyLog together with the LOG folder. The
            ' message fields are separated by "|".
            Dim PathRede As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, 2).ToString, True, True)
            msgLog = "Incluiu novo Anexo para o Cliente " & lblCCLifor.Text.Trim & "-" & txtNClifor.Text.Trim() & "---" & txtDocAnexo.Text.Trim & "/" & cboTipoAnexo.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, 0)
            _log.Log(_pathApp & "\LOG\", msgLog, PathRede)
            _log = Nothing
            GC.Collect()

            ' Reloads in listing mode so the new attachment appears in dgAnexos.
            RelacaoAnexos("")
        Catch ex As AdicionarAnexosExceptions
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Não conseguimos incluir o Anexo para o Cadastro.", ex.Message, MetroMessageBoxButtons.Ok, MetroMessageBoxIcon.Question, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBoxButtons.Ok, MetroMessageBoxIcon.Question, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs on success and on failure alike: it closes any Wait window left open, clears
            ' the inputs and selects the fifth entry of cboTipoAnexo.
            Wait.BLL.Wait.Close()
            txtOrigemAnexo.Text = ""
            txtDocAnexo.Text = ""
            cboTipoAnexo.SelectedIndex = 4
            RemoteScanner = Nothing
            _IncluirAnexo = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Adds the phone in txtFone, with the type from cboTipoFones, to the current record, logs it
    ''' and reloads the phone list. The editor reset in Finally repeats the one done on success, so
    ''' the fields are also cleared after a failure.
    ''' </summary>
    Sub AdicionaTelefone()

        Try

            If txtFone.Text.Trim = "" Then
                txtFone.Focus()
                Throw New Exception("Você deve preencher os campos Necessários para esta Operação.")
            End If

            If Val(ExtencaoSolar.Right(lblCCLifor.Text.Trim, 5)) = 0 Then
                Throw New Exception("Deve existir um cadastro de uma pessoa para esta operação." & vbCrLf & "Recomendamos que TERMINE o cadastro e após terminar PESQUISE o cadastro que fez e então Inclua os novos telefones ao cadastro.")
            End If

            _IncluirTelefoneCliente = New AdicionarTelefoneClienteBo
            ' Unlike the attachment call, the record code is passed as the Val number, so leading
            ' zeros are dropped.
            retorno = _IncluirTelefoneCliente.IncluirTelefone(CCLifor:=Val(ExtencaoSolar.Right(lblCCLifor.Text.Trim, 5)), TipoTelefone:=cboTipoFones.Text.Trim, Telefone:=txtFone.Text.Trim)
            If retorno = False Then
                Throw New IncluirTelefoneClienteExceptions("Problemas na tentativa de incluir o novo Telefone para o Cadastro.")
            End If

            _log = New KeyLog
            Dim PathRede As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, 2).ToString, True, True)
            msgLog = "Incluiu novo Telefone para o Cliente " & lblCCLifor.Text.Trim & "-" & txtNClifor.Text.Trim() & "---" & txtFone.Text.Trim & "/" & cboTipoFones.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, 0)
            _log.Log(_pathApp & "\LOG\", msgLog, PathRede)
            _log = Nothing
            GC.Collect()

            txtFone.Text = ""
            ' "0" in lblIdFone means no existing phone is being edited. AlterarTelefone refuses to
            ' run in that state.
            lblIdFone.Text = "0"
            cboTipoFones.SelectedIndex = 0

            ' The editor is reset before the list is reloaded.
            RelacionaTelefonesPessoa()

        Catch ex As IncluirTelefoneClienteExceptions
            frmModalGlobal = New MetroMessageBox("Não conseguimos incluir o Telefone para o Cadastro.", ex.Message, MetroMessageBoxButtons.Ok, MetroMessageBoxIcon.Question, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBoxButtons.Ok, MetroMessageBoxIcon.Question, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            txtFone.Text = ""
            lblIdFone.Text = "0"
            cboTipoFones.SelectedIndex = 0
            _IncluirTelefoneCliente = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Updates the phone whose id is in lblIdFone. The checks, logging and resets follow the same
    ''' pattern as AdicionaTelefone.
    ''' </summary>
    Sub AlterarTelefone()

        Try

            If txtFone.Text.Trim = "" Then
                txtFone.Focus()
                Throw New Exception("Você deve preencher os campos Necessários para esta Operação.")
            End If

            If Val(ExtencaoSolar.Right(lblCCLifor.Text.Trim, 5)) = 0 Then
                Throw New Exception("Deve existir um cadastro de uma pessoa para esta operação.")
            End If
            ' A missing phone id produces the same message as a missing record, so the two cases
            ' can't be told apart from the dialog.
            If Val(lblIdFone.Text.Trim) = 0 Then
                Throw New Exception("Deve existir um cadastro de uma pessoa para esta operação.")
            End If

            _AlterarTelefoneCliente = New AlterarTelefoneClienteBo
            ' Id and CCLifor both go through Val. For example, an id label of "7" and a record
            ' label of "00123" send 7 and 123.
            retorno = _AlterarTelefoneCliente.AlterarTelefone(Id:=Val(lblIdFone.Text.Trim), _
                                                              CCLifor:=Val(ExtencaoSolar.Right(lblCCLifor.Text.Trim, 5)), _
                                                              TipoTelefone:=cboTipoFones.Text.Trim, _
                                                              Telefone:=txtFone.Text.Trim)
            If retorno = False Then
                Throw New AlterarTelefoneClienteExceptions("Problemas na tentativa de Alterar o novo Telefone para o Cadastro.")
            End If

            _log = New KeyLog
            Dim PathRede As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, 2).ToString, True, True)
            msgLog = "Alterou Telefone do Cliente " & lblCCLifor.Text.Trim & "-" & txtNClifor.Text.Trim() & "---" & "ID : " & lblIdFone.Text.Trim & "--" & txtFone.Text.Trim & "/" & cboTipoFones.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, 0)
            _log.Log(_pathApp & "\LOG\", msgLog, PathRede)
            _log = Nothing
            GC.Collect()

            txtFone.Text = ""
            lblIdFone.Text = "0"
            cboTipoFones.SelectedIndex = 0

            RelacionaTelefonesPessoa()

        Catch ex As AlterarTelefoneClienteExceptions
            frmModalGlobal = New MetroMessageBox("Não conseguimos Alterar o Telefone para o Cadastro.", ex.Message, MetroMessageBoxButtons.Ok, MetroMessageBoxIcon.Question, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBoxButtons.Ok, MetroMessageBoxIcon.Question, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            txtFone.Text = ""
            lblIdFone.Text = "0"
            cboTipoFones.SelectedIndex = 0
            _AlterarTelefoneCliente = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Records that field NR_CAMPO of the current record previously held CONT_ANT. It stamps the
    ''' entry with the user's code and name and today's date without time, passes Gravado as False,
    ''' and then reloads the full history.
    ''' </summary>
    Sub AlteracaoParticipante(NR_CAMPO As String, CONT_ANT As String)

        Try
            If Val(ExtencaoSolar.Right(lblCCLifor.Text.Trim, 5)) = 0 Then
                Throw New Exception("Deve existir um cadastro de uma pessoa para esta operação.")
            End If

            _AdicionarAlteracaoParticipante = New AdicionarAlteracaoParticipanteBo
            retorno = _AdicionarAlteracaoParticipante.AdicionarAlteracaoParticipante(CCLifor:=Val(ExtencaoSolar.Right(lblCCLifor.Text.Trim, 5)),
                                                                                     CUsuario:=usuario.CUsuario,
                                                                                     Data:=CDate(FormatDateTime(Date.Now, 2)),
                                                                                     NR_CAMPO:=NR_CAMPO,
                                                                                     CONT_ANT:=CONT_ANT,
                                                                                     NUsuario:=usuario.NUsuario,
                                                                                     Gravado:=False)
            If retorno = False Then
                Throw New AdicionarAlteracaoParticipanteExceptions("Problemas na tentativa de incluir nova Alteração para o Cadastro.")
            End If

            _log = New KeyLog
            Dim PathRede As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, 2).ToString, True, True)
            ' The log text always says "Saldo de Crédito", whatever NR_CAMPO is, so the log line
            ' doesn't show which field changed.
            msgLog = "Incluiu novo Alteração do Saldo de Crédito do Cliente " & lblCCLifor.Text.Trim & "-" & txtNClifor.Text.Trim() & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, 0)
            _log.Log(_pathApp & "\LOG\", msgLog, PathRede)
            _log = Nothing
            GC.Collect()

            ' An empty filter reloads the whole history, not only entries for NR_CAMPO.
            ObterRelacaoAlteracoes("")
        Catch ex As AdicionarAlteracaoParticipanteExceptions
            frmModalGlobal = New MetroMessageBox("Não conseguimos incluir Alteração para o Cadastro.", ex.Message, MetroMessageBoxButtons.Ok, MetroMessageBoxIcon.Question, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBoxButtons.Ok, MetroMessageBoxIcon.Question, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _AdicionarAlteracaoParticipante = Nothing
            GC.Collect()
        End Try
    End Sub

End Class
