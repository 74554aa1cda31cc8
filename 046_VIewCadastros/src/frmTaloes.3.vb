' Windows Forms logic for cheque-book sheets ("talões"): saving, editing and deleting sheets,
' searching them into a grid, picking the account holder from a person search, and resetting the
' form. GravarDados and ExcluirRegistro read the record id back from the lblID caption and the
' bank and holder codes from the first characters of cboBanco and txtCCorrentista, which
' DadosPessoa fills as a zero-padded code. btnNovo.Tag chooses between insert and edit, and
' LimparControles puts the caption, tags and buttons back to their idle state. Each successful
' write appends a line through KeyLog under the application's LOG folder.
Imports Extencoes_Solar.Solar.Extencao
Imports Key.LOG
Imports Cadastro.BLL
Imports System.Threading
Imports Solar.Core

Imports VIew.Cadastros.MSGRetornoGlobal
Imports System.Drawing.Printing

Imports System.Drawing
Imports System.Net.Mail


Partial Public Class frmTaloes
    Inherits Form

    ''' <summary>
    ''' Validates the panel, then inserts or updates through the business objects and logs the
    ''' change. Errors are shown in a modal box instead of being raised, so callers only see the
    ''' returned retorno, which is False whenever anything failed.
    ''' </summary>
    Public Function GravarDados()
        retorno = False

        Try


            ' Only direct children of pnCadastros are checked, and only SolarTextBox_ controls
            ' flagged as mandatory; a blank or whitespace-only value stops the save before any
            ' database call.
            For Each ctrl As Control In pnCadastros.Controls
                If TypeOf ctrl Is SolarTextBox_ Then
                    Dim tx = DirectCast(ctrl, SolarTextBox_)
                    If tx.MEUObrigatorio = SolarTextBox_.Obrigatorio.SIM Then
                        If tx.Text.Trim = "" Then
                            Throw New AdicionarANPExceptions("Você precisa informar um valor para o campo marcado como OBRIGATÓRIO!.")
                        End If
                    End If
                End If

            Next
            If txtFolha.Text.Trim = "" AndAlso txtFolhaDE.Text.Trim = "" AndAlso txtFolha.Text.Trim = "" Then
                Throw New AdicionarANPExceptions("Você precisa informar um valor para o campo marcado como OBRIGATÓRIO!.")
            End If

            ' "sim" selects the insert path; any other value, including the "nao" set by
            ' LimparControles, takes the edit path.
            If btnNovo.Tag = "sim" Then
                _AdicionarTaloes = New AdicionarTaloesBo
                ' A positive single sheet number inserts one sheet; otherwise the range
                ' txtFolhaDE..txtFolhaAte is inserted one call per number, e.g. 10 to 12 gives
                ' three inserts.
                If Val(txtFolha.Text.Trim) > 0 Then
                    ' Left(...,2) of the bank combo and Left(...,5) of the holder text turn
                    ' captions into codes, e.g. "00123-NAME" from DadosPessoa becomes 123. The
                    ' date goes through a short-date string and back, so it is today with no time
                    ' part.
                    retorno = _AdicionarTaloes.AdicionarTaloes(CInt(txtNBloco.Text.Trim), Val(ExtencaoSolar.Left(cboBanco.Text.Trim(), 2)),
                                                              CInt(txtFolha.Text.Trim), Val(ExtencaoSolar.Left(txtCCorrentista.Text.Trim(), 5)),
                                                              txtObsUso.Text.Trim(), CDate(FormatDateTime(Date.Now, DateFormat.ShortDate)),
                                                              If(cbousada.Text.Trim = "SIM", 1, 0), txtDocOrigem.Text.Trim(), If(cboDesab.Text.Trim = "SIM", 1, 0), txtPathFolha.Text.Trim)
                Else
                    Dim iniF As Integer = Val(txtFolhaDE.Text.Trim)
                    Dim fimF As Integer = Val(txtFolhaAte.Text.Trim)
                    ' retorno is overwritten on each pass, so only the last insert's result is
                    ' checked below. If the start is above the end the loop never runs, retorno
                    ' stays False and the "could not complete" error is shown.
                    For i = iniF To fimF
                        retorno = _AdicionarTaloes.AdicionarTaloes(CInt(txtNBloco.Text.Trim), Val(ExtencaoSolar.Left(cboBanco.Text.Trim(), 2)),
                                                                  CInt(i), Val(ExtencaoSolar.Left(txtCCorrentista.Text.Trim(), 5)),
                                                                  txtObsUso.Text.Trim(), CDate(FormatDateTime(Date.Now, DateFormat.ShortDate)),
                                                                  If(cbousada.Text.Trim = "SIM", 1, 0), txtDocOrigem.Text.Trim(), If(cboDesab.Text.Trim = "SIM", 1, 0), "")
                    Next
                End If

            Else 'Alterar
                Dim id As Integer = 0
                ' This caption is the placeholder written by LimparControles, meaning no record
                ' has been loaded for editing.
                If lblID.Text.Trim = "Cadastro Código :00000" Then
                    Throw New AdicionarANPExceptions("Você precisa primeiro PESQUISAR um documento antes de tentar EDITAR.")
                End If
                ' The id is the last five characters of the caption, e.g. "Cadastro Código :00042"
                ' gives 42.
                id = Val(ExtencaoSolar.Right(lblID.Text.Trim, 5))

                _AlterarTaloes = New AlterarTaloesBo
                ' Unlike the insert path, the edit keeps the use date chosen in dtDTUso (truncated
                ' to the day) and always passes an empty path.
                retorno = _AlterarTaloes.AlterarTTaloes(CInt(id), CInt(txtNBloco.Text.Trim), Val(ExtencaoSolar.Left(cboBanco.Text.Trim(), 2)),
                                                                 CInt(txtFolha.Text.Trim), Val(ExtencaoSolar.Left(txtCCorrentista.Text.Trim(), 5)),
                                                                 txtObsUso.Text.Trim(), CDate(FormatDateTime(dtDTUso.Value, DateFormat.ShortDate)),
                                                                 If(cbousada.Text.Trim = "SIM", 1, 0), txtDocOrigem.Text.Trim(), If(cboDesab.Text.Trim = "SIM", 1, 0), "")

            End If
            If retorno = False Then
                Throw New AdicionarANPExceptions("Não conseguimos completar a operação !!!.")

            End If
            If btnNovo.Tag = "sim" Then
                _log = New KeyLog
                ' linhaUsuario carries user code, user name and today's date passed through
                ' PreparaStringNFe; it goes to KeyLog alongside the message.
                Dim linhaUsuario As String = CStr(usuario.CUsuario) + "-" + usuario.NUsuario + "-" + PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                ' The sheet part is either the single number or " de : X a Y" for a range. Fields
                ' after the description are separated by "|": user code-name, Windows user name
                ' and full timestamp.
                msgLog = "Incluiu nova(s) Folha(s) Talão : " + txtNBloco.Text.Trim + "--" + cboBanco.Text.Trim + "-- Folha(s) :" & If(Val(txtFolha.Text.Trim) > 0, Val(txtFolha.Text.Trim), " de : " + CStr(Val(txtFolhaDE.Text.Trim)) + " a " + CStr(Val(txtFolhaAte.Text.Trim))) & "|" & CStr(usuario.CUsuario) & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)


                ' The log folder is built from _pathApp plus "\LOG\".
                _log.Log(_pathApp & "\LOG\", msgLog, linhaUsuario)
                _log = Nothing
                GC.Collect()
            Else
                _log = New KeyLog
                Dim linhaUsuario As String = CStr(usuario.CUsuario) + "-" + usuario.NUsuario + "-" + PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Alterou Folha Talão ID" + CStr(Val(ExtencaoSolar.Right(lblID.Text.Trim, 5))) + "--  Talão: " + txtNBloco.Text.Trim + "--" + cboBanco.Text.Trim + "-- Folha :" + CStr(Val(txtFolha.Text.Trim)) & "|" & CStr(usuario.CUsuario) & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)


                _log.Log(_pathApp & "\LOG\", msgLog, linhaUsuario)
                _log = Nothing
                GC.Collect()
            End If
        Catch ex As AdicionarNCMExceptions

            frmModalGlobal = New MetroMessageBox("Faltam Informações!.", ex.Message, MensagemBox.Critica, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MensagemBox.Erros, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally
            ' The business objects are released whether the save succeeded or failed.
            _AlterarTaloes = Nothing
            _AdicionarTaloes = Nothing
            GC.Collect()
        End Try

        Return retorno
    End Function

    ''' <summary>
    ''' Deletes the sheet whose id is in the lblID caption, logs it, and returns whether the delete
    ''' succeeded; failures are shown as a modal box and return False.
    ''' </summary>
    Public Function ExcluirRegistro()
        retorno = False
        Try

            Dim Codigo As String = ""

            ' Val of the last five characters is stored back as text, e.g. "00042" becomes "42",
            ' which is also what the log message records.
            Codigo = Val(ExtencaoSolar.Right(lblID.Text.Trim, 5))
            ' The placeholder caption "…:00000" gives 0, so nothing is deleted until a record has
            ' been loaded.
            If Val(Codigo) = 0 Then
                Throw New ExcluirAPNExceptions("Você precisa selecionar antes um Talão para prosserguir !!!.")
            Else
                _ExcluirTalao = New ExcluirFolhaTalaoBo
                retorno = _ExcluirTalao.ExcluirFolhaTalao(CInt(Codigo))
            End If
            If retorno = False Then
                Throw New ExcluirAPNExceptions("Não conseguimos completar a operação !!!.")

            End If
            _log = New KeyLog
            Dim linhaUsuario As String = CStr(usuario.CUsuario) + "-" + usuario.NUsuario + "-" + PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
            msgLog = "Excluiu Folha Talão ID : " + Codigo + "-- Talão: " + txtNBloco.Text.Trim() + "|" & CStr(usuario.CUsuario) & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, linhaUsuario)
            _log = Nothing
            GC.Collect()

        Catch ex As ExcluirAPNExceptions

            frmModalGlobal = New MetroMessageBox("Faltam Informações!.", ex.Message, MensagemBox.Critica, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Catch ex As Exception

            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MensagemBox.Erros, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        End Try

        Return retorno
    End Function

    ''' <summary>
    ''' Opens the person search dialog and, when a person was chosen, loads that person into the
    ''' holder field through DadosPessoa.
    ''' </summary>
    Public Sub ChamaFormPesquisaPessoa(Optional ByVal bytOp As Byte = 0)

        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormPessoa = New frmConsultaPessoas
            oFormPessoa.dtConfigGeral = dtConfigGeral
            oFormPessoa.usuario = usuario
            oFormPessoa.DadosEmpresaLogada = DadosEmpresaLogada
            ' The wait window is closed before the modal search opens so it does not stay over the
            ' dialog; the Finally closes it again in case construction threw first.
            Wait.BLL.Wait.Close()
            oFormPessoa.ShowDialog()

            ' A code of zero or less means the dialog closed without a choice, so the holder field
            ' is left as it was.
            If Val(oFormPessoa.CClifor) > 0 Then
                DadosPessoa(CStr(CInt(oFormPessoa.CClifor)))
            End If

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MensagemBox.Erros, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally
            Wait.BLL.Wait.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Looks up one person by code and writes "code-name" into txtCCorrentista, with the code
    ''' zero-padded to five digits, e.g. 123 becomes "00123-NAME"; GravarDados reads those five
    ''' digits back.
    ''' </summary>
    Public Sub DadosPessoa(ByVal CClifor As String, Optional ByVal mostrarmensagemErro As Boolean = True)
        Try
            ' Empty, non-numeric or zero codes return without querying.
            If Val(CClifor) <= 0 Then
                Exit Sub
            End If

            _ObterRelacaoPessoas = New ObterRelacaoClientesBo

            ' Fresh entity objects are handed to the lookup with only IdClifor set, so the person
            ' code is the filter used here.
            _Pessoa = New Key.Entidades.Pessoa
            _Cliente = New Key.Entidades.Cliente
            _Funcionario = New Key.Entidades.Funcionario
            _Fornecedor = New Key.Entidades.Fornecedor

            _Pessoa.IdClifor = Val(CClifor)

            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor


            dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")

            If dtPessoa.Rows.Count > 0 Then
                txtCCorrentista.Text = ZeroFill(dtPessoa.Rows(0)("CCLifor").ToString, 5) & "-" & dtPessoa.Rows(0)("NClifor").ToString
            Else
                ' With mostrarmensagemErro False a code that finds no person leaves the field
                ' unchanged without any message.
                If mostrarmensagemErro Then
                    Throw New Exception("Problemas ao Coletar informações de Pessoas.")
                End If

            End If
        Catch ex As AlterarClienteExceptions

            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MensagemBox.Erros, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Catch ex As ObterRelacaoClientesExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Pessoas.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & "Informe o problema ao Suporte.", MensagemBox.Erros, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Catch ex As Exception

            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MensagemBox.Erros, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally
            ' The lookup object and entities are cleared on every exit path so the next call
            ' starts from new instances.
            _ObterRelacaoPessoas = Nothing
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Fills dgvFolhas with sheets matching the search options, then marks used sheets in red. When
    ''' cBCO is positive the option buttons are ignored and the search uses the bank, account and
    ''' sheet given by the caller.
    ''' </summary>
    Public Sub Relaciona(Optional ByVal cBCO As Integer = 0, Optional CCor As Integer = 0, Optional ByVal Folha As Integer = 0, Optional ByVal naVariavel As Boolean = False)
        Try
            Dim id As Integer = 0
            ' Each option button routes the same txtParametro text into one filter; filters whose
            ' option is not selected stay 0 or empty.
            If optTalao.Checked Then
                id = Val(txtParametro.Text.Trim)
            End If
            Dim nBanco As String = ""
            If optBanco.Checked Then
                nBanco = txtParametro.Text.Trim
            End If

            Dim nFolha As Integer = 0
            If optFolha.Checked Then
                nFolha = Val(txtParametro.Text.Trim)
            End If

            ' usado and desab are tri-state: Nothing means no filter, True or False restrict to
            ' that state.
            Dim usado As Nullable(Of Boolean)
            usado = Nothing
            If optUsado.Checked Then
                usado = True
            End If
            If optNaoUsado.Checked Then
                usado = False
            End If
            Dim desab As Nullable(Of Boolean)
            desab = Nothing
            If optDesab.Checked Then
                desab = True
            End If
            If optDesabN.Checked Then
                desab = False
            End If

            Dim agencia As Integer = 0
            If optAgencia.Checked Then
                agencia = Val(txtParametro.Text.Trim)
            End If
            Dim Conta As String = ""
            If optConta.Checked Then
                Conta = txtParametro.Text.Trim
            End If

            Dim Correntista As String = ""
            If optCorrentista.Checked Then
                Correntista = txtParametro.Text.Trim
            End If
            Dim Obs As String = ""
            If optObs.Checked Then
                Obs = txtParametro.Text.Trim
            End If
            Dim DocOrigem As String = ""
            If optDocOrigem.Checked Then
                DocOrigem = txtParametro.Text.Trim
            End If
            Dim docDestino As String = ""
            If optNDestino.Checked Then
                docDestino = txtParametro.Text.Trim
            End If


            _ObterRelacaoControleTalao = New ObterRelacaoControleDeTalaoBo
            ' The grid is bound to an empty table first, so a search with no results leaves the
            ' grid empty when the method exits early.
            dtRelacao = New DataTable
            dgvFolhas.DataSource = dtRelacao

            If cBCO > 0 Then
                ' The account number is passed as text, so the default 0 becomes "0".
                dtRelacao = _ObterRelacaoControleTalao.ObterRelacaoControleDeTalao(0, cBCO, Folha, Nothing, "", CStr(CCor), "", "", Nothing, "", "", Nothing)
            Else

                dtRelacao = _ObterRelacaoControleTalao.ObterRelacaoControleDeTalao(id, 0, nFolha, usado, CStr(agencia), Conta, Correntista, Obs, Nothing,
                                                                                    DocOrigem, docDestino, desab, nBanco)
            End If
            If dtRelacao.Rows.Count = 0 Then
                Exit Sub
            Else
                Dim tabela As DataTable

                tabela = dtRelacao
                dgvFolhas.DataSource = dtRelacao

            End If
            ' Rows whose first cell is Nothing are skipped; for the others a true "usada" value
            ' paints the Folha cell red with white text and tags it "usada".
            If dgvFolhas.Rows.Count > 0 Then
                For i = 0 To dgvFolhas.Rows.Count - 1
                    If dgvFolhas.Rows(i).Cells(0).Value IsNot Nothing Then
                        If CBool(dgvFolhas.Rows(i).Cells("usada").Value) = True Then
                            dgvFolhas.Rows(i).Cells("Folha").Style.BackColor = Color.Red
                            dgvFolhas.Rows(i).Cells("Folha").Style.ForeColor = Color.White
                            dgvFolhas.Rows(i).Cells("Folha").Tag = "usada"
                        End If
                    End If
                Next
            End If


        Catch ex As ObterRelacaoNCMExceptions

            frmModalGlobal = New MetroMessageBox("Erro na Consulta de Agências / Contas Bancárias", ex.Message, MensagemBox.Critica)
            frmModalGlobal.ShowDialog()

        Finally
            ' Runs on every exit, including the early Exit Sub, so the "no data" label always
            ' matches the row count of dtRelacao.
            VerificaDados()
        End Try

    End Sub

    ''' <summary>
    ''' AutoGenerateColumns is off, so only the grid's predefined columns are shown; GridColor is
    ''' set twice and Silver is the value that remains.
    ''' </summary>
    Private Sub PFormataGridView()
        With dgvFolhas
            .AutoGenerateColumns = False
            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With

            .GridColor = Color.Blue

            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black

            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
            .GridColor = Color.Silver

            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With

        End With


    End Sub
    ''' <summary>
    ''' Shows lblMensagem when the last search returned no rows and hides it otherwise.
    ''' </summary>
    Private Sub VerificaDados()
        If dtRelacao.Rows.Count = 0 Then
            lblMensagem.Visible = True
        Else
            lblMensagem.Visible = False

        End If
    End Sub
    ''' <summary>
    ''' Opacity goes 0, 0.5, 1.0 with a short pause after each step; the loop stops when d reaches
    ''' 1.5, so the form ends fully opaque.
    ''' </summary>
    Sub fade_in()
        Dim d As Double

        Do
            Opacity = d
            Refresh()
            Thread.Sleep(2)
            d = d + 0.5
        Loop Until d > 1.1
    End Sub

    ''' <summary>
    ''' Puts the form back to its idle state: no record loaded, only New and Search enabled, and the
    ''' given tab page selected.
    ''' </summary>
    Public Sub LimparControles(Optional ByVal Limpar As Boolean = False, Optional ByVal pagina As Integer = 0)

        ' Only with Limpar True are the text boxes and check boxes directly inside pnCadastros
        ' emptied; the resets after this block always run.
        If Limpar = True Then
            For Each ctrl As Control In pnCadastros.Controls

                If TypeOf ctrl Is SolarTextBox_ Then
                    Dim tx = DirectCast(ctrl, SolarTextBox_)

                    If Limpar Then
                        tx.Text = ""

                    End If

                End If

            Next
            For Each ctrl As Control In pnCadastros.Controls


                If TypeOf ctrl Is CheckBox Then
                    Dim cb = DirectCast(ctrl, CheckBox)

                    If Limpar Then
                        cb.Checked = False
                    End If

                End If
            Next
        End If
        ' Clears the scanned image and its stored original, both replaced by the "sem" resource
        ' image.
        PictureBox3.Image = My.Resources.sem
        imagemScaneada = ""
        imgOriginal = My.Resources.sem
        cboDesab.SelectedIndex = 1
        cbousada.SelectedIndex = 1
        btnNovo.Text = "&Novo"
        btnEditar.Text = "&Editar"
        btnNovo.Enabled = True
        btnEditar.Enabled = False
        btnPesquisar.Enabled = True
        btnExcluir.Enabled = False
        ' GravarDados and ExcluirRegistro treat this exact caption as "nothing selected".
        lblID.Text = "Cadastro Código :00000"
        ' Tags return to "nao", so the next GravarDados call follows the edit path unless
        ' btnNovo.Tag is set to "sim" first.
        btnNovo.Tag = "nao"
        btnEditar.Tag = "nao"
        btnPesquisar.Tag = "nao"
        btnExcluir.Tag = "nao"
        tabTaloes.SelectedIndex = pagina
    End Sub
End Class
