' Resets the person-registration form to its defaults and handles clicks on the phone and
' attachment grids. LimparControles can blank the text, combo and date inputs on seven containers.
' It then always restores fixed defaults, button states and autocomplete sources, and reads the
' default cost centre, state, city and CEP from configuration keys. The grid click handlers first
' load the clicked row into the edit fields. A click on the delete column asks for confirmation,
' removes the item through the BLL when the person code is non-zero, writes a log line, reloads
' the grid and clears the fields. VerificaDados only refreshes the record-count label.
Imports System.IO
Imports System.IO.Ports
Imports System.Runtime.InteropServices
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Cadastro
Imports Cadastro.BLL
Imports Key.LOG
Imports GENERIC.BLL
Imports Vendas.BLL
Imports Financeiro.BLL

Imports EmailUnidanfe
Imports EmailUnidanfe.BLL

Imports Solar.Core
Imports Solar.Fiscal
Imports System.Math
Imports Solar.Fiscal.Fiscal
Imports Solar.Fiscal.Fiscal.FiltroNotas
Imports Extencoes_Solar

Imports System.Security.Cryptography
Imports DirectX.Capture


Partial Public Class frmPessoas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Limpar decides only whether the inputs are blanked; every default below is applied either
    ''' way. pagina picks the final page of tabControl1, and only page 1 lets the user change the
    ''' registration type and person type.
    ''' </summary>
    Sub LimparControles(Optional ByVal Limpar As Boolean = False, Optional ByVal pagina As Integer = 1)
        Dim wRegistro As Integer
        Dim dtBanco As DataTable
        If Limpar Then
            ' Each loop walks only the direct children of its container, so inputs nested inside
            ' an inner panel or group box are not reached. Controls of any other type keep their
            ' values. The inner If Limpar tests are always true here because the outer If already
            ' checked it.
            For Each ctl As Control In tabBasica.Controls
                If TypeOf ctl Is Solar.Core.SolarTextBox_ Then
                    Dim _txt As Solar.Core.SolarTextBox_ = CType(ctl, Solar.Core.SolarTextBox_)
                    If Limpar Then
                        _txt.Text = ""
                    End If
                End If
                If TypeOf ctl Is Solar.Core.SolarComboBox_ Then
                    Dim _cbo As Solar.Core.SolarComboBox_ = CType(ctl, Solar.Core.SolarComboBox_)
                    If Limpar Then
                        _cbo.Text = ""
                    End If
                End If
                If TypeOf ctl Is Solar.Core.SolarDataPicker_ Then
                    Dim _dt As Solar.Core.SolarDataPicker_ = CType(ctl, Solar.Core.SolarDataPicker_)
                    If Limpar Then
                        _dt.Text = ""
                    End If
                End If
            Next
            For Each ctl As Control In tabDados.Controls
                If TypeOf ctl Is Solar.Core.SolarTextBox_ Then
                    Dim _txt As Solar.Core.SolarTextBox_ = CType(ctl, Solar.Core.SolarTextBox_)
                    If Limpar Then
                        _txt.Text = ""
                    End If
                End If
                If TypeOf ctl Is Solar.Core.SolarComboBox_ Then
                    Dim _cbo As Solar.Core.SolarComboBox_ = CType(ctl, Solar.Core.SolarComboBox_)
                    If Limpar Then
                        _cbo.Text = ""
                    End If
                End If
                If TypeOf ctl Is Solar.Core.SolarDataPicker_ Then
                    Dim _dt As Solar.Core.SolarDataPicker_ = CType(ctl, Solar.Core.SolarDataPicker_)
                    If Limpar Then
                        _dt.Text = ""
                    End If
                End If
            Next
            For Each ctl As Control In tabAutoContato.Controls
                If TypeOf ctl Is Solar.Core.SolarTextBox_ Then
                    Dim _txt As Solar.Core.SolarTextBox_ = CType(ctl, Solar.Core.SolarTextBox_)
                    If Limpar Then
                        _txt.Text = ""
                    End If
                End If
                If TypeOf ctl Is Solar.Core.SolarComboBox_ Then
                    Dim _cbo As Solar.Core.SolarComboBox_ = CType(ctl, Solar.Core.SolarComboBox_)
                    If Limpar Then
                        _cbo.Text = ""
                    End If
                End If
                If TypeOf ctl Is Solar.Core.SolarDataPicker_ Then
                    Dim _dt As Solar.Core.SolarDataPicker_ = CType(ctl, Solar.Core.SolarDataPicker_)
                    If Limpar Then
                        _dt.Text = ""
                    End If
                End If
            Next
            For Each ctl As Control In txbAvalistaOutras.Controls
                If TypeOf ctl Is Solar.Core.SolarTextBox_ Then
                    Dim _txt As Solar.Core.SolarTextBox_ = CType(ctl, Solar.Core.SolarTextBox_)
                    If Limpar Then
                        _txt.Text = ""
                    End If
                End If
                If TypeOf ctl Is Solar.Core.SolarComboBox_ Then
                    Dim _cbo As Solar.Core.SolarComboBox_ = CType(ctl, Solar.Core.SolarComboBox_)
                    If Limpar Then
                        _cbo.Text = ""
                    End If
                End If
                If TypeOf ctl Is Solar.Core.SolarDataPicker_ Then
                    Dim _dt As Solar.Core.SolarDataPicker_ = CType(ctl, Solar.Core.SolarDataPicker_)
                    If Limpar Then
                        _dt.Text = ""
                    End If
                End If
            Next
            For Each ctl As Control In txbEndereços.Controls
                If TypeOf ctl Is Solar.Core.SolarTextBox_ Then
                    Dim _txt As Solar.Core.SolarTextBox_ = CType(ctl, Solar.Core.SolarTextBox_)
                    If Limpar Then
                        _txt.Text = ""
                    End If
                End If
                If TypeOf ctl Is Solar.Core.SolarComboBox_ Then
                    Dim _cbo As Solar.Core.SolarComboBox_ = CType(ctl, Solar.Core.SolarComboBox_)
                    If Limpar Then
                        _cbo.Text = ""
                    End If
                End If
                If TypeOf ctl Is Solar.Core.SolarDataPicker_ Then
                    Dim _dt As Solar.Core.SolarDataPicker_ = CType(ctl, Solar.Core.SolarDataPicker_)
                    If Limpar Then
                        _dt.Text = ""
                    End If
                End If
            Next
            For Each ctl As Control In tabFunOutros.Controls
                If TypeOf ctl Is Solar.Core.SolarTextBox_ Then
                    Dim _txt As Solar.Core.SolarTextBox_ = CType(ctl, Solar.Core.SolarTextBox_)
                    If Limpar Then
                        _txt.Text = ""
                    End If
                End If
                If TypeOf ctl Is Solar.Core.SolarComboBox_ Then
                    Dim _cbo As Solar.Core.SolarComboBox_ = CType(ctl, Solar.Core.SolarComboBox_)
                    If Limpar Then
                        _cbo.Text = ""
                    End If
                End If
                If TypeOf ctl Is Solar.Core.SolarDataPicker_ Then
                    Dim _dt As Solar.Core.SolarDataPicker_ = CType(ctl, Solar.Core.SolarDataPicker_)
                    If Limpar Then
                        _dt.Text = ""
                    End If
                End If
            Next
            For Each ctl As Control In tabFornOutros.Controls
                If TypeOf ctl Is Solar.Core.SolarTextBox_ Then
                    Dim _txt As Solar.Core.SolarTextBox_ = CType(ctl, Solar.Core.SolarTextBox_)
                    If Limpar Then
                        _txt.Text = ""
                    End If
                End If
                If TypeOf ctl Is Solar.Core.SolarComboBox_ Then
                    Dim _cbo As Solar.Core.SolarComboBox_ = CType(ctl, Solar.Core.SolarComboBox_)
                    If Limpar Then
                        _cbo.Text = ""
                    End If
                End If
                If TypeOf ctl Is Solar.Core.SolarDataPicker_ Then
                    Dim _dt As Solar.Core.SolarDataPicker_ = CType(ctl, Solar.Core.SolarDataPicker_)
                    If Limpar Then
                        _dt.Text = ""
                    End If
                End If
            Next
        End If
        ' The photo box gets the placeholder image and is hidden until a person with a photo is
        ' loaded.
        picFotoX.Image = My.Resources.semImagem128

        picFotoX.Visible = False

        ' The cost-centre list is rebuilt before the default cost centre is searched for further
        ' down, so cboCCusto holds items when FindString runs.
        Call RelacaoCentroDecustos(0)
        optBloqN.Checked = True

        optHabilS.Checked = True
        tabDados.SelectedIndex = 0
        tabControlCad.SelectedIndex = 0
        tabControl1.SelectedIndex = 0
        tabOutrasCli.SelectedIndex = 0
        txtFant.Text = ""
        cboConc.Text = "B"

        ' SelectedIndex 0 is set first and the Text assignment then fixes the shown value to the
        ' non-contributor entry.
        cbotTributo.SelectedIndex = 0
        cbotTributo.Text = "9 - Não Contribuinte"

        ' The registration date label shows today's date in short date format, for example
        ' 05/03/2024 under a pt-BR culture.
        lblCadastro.Text = FormatDateTime(Date.Now, DateFormat.ShortDate)

        cboTipoCadastro.Text = "CLIENTES"

        cboTipoPessoa.Text = "FÍSICA"

        cboTipoFones.SelectedIndex = 0
        cboTipoEmails.SelectedIndex = 0
        ' Index 4 is the default attachment type; the attachment delete handler resets to the same
        ' index.
        cboTipoAnexo.SelectedIndex = 4

        cboNR_CAMPO.SelectedIndex = 0

        ' The country code and name default to the values written here, independent of the
        ' configuration keys read below.
        txtCPais.Text = "1058"
        txtNPais.Text = "BRASIL"

        lblNascCad.Text = "Nascimento :"

        ' Only page 1 leaves the registration type and person type open for editing; any other
        ' page locks both combos.
        If pagina = 1 Then
            cboTipoCadastro.Enabled = True
            cboTipoPessoa.Enabled = True
        Else
            cboTipoCadastro.Enabled = False
            cboTipoPessoa.Enabled = False
        End If


        ' The path and name holders are reset so that a later save or attachment action does not
        ' reuse a file from the previous person.
        lstDados.Visible = False
        caminhoImagem = ""
        caminhoAnexo = ""
        nomeOld = ""
        caminhoAnexo = ""
        txtDocAnexo.Text = ""
        txtOrigemAnexo.Text = ""
        cboTipoAnexo.SelectedIndex = 4
        dgAnexos.DataSource = Nothing
        ' New empty DataTables with no columns are bound, so the phone and email grids show
        ' nothing until the person's data is reloaded.
        dtFones = Nothing
        dtFones = New DataTable

        dgTelefones.DataSource = dtFones
        dtEmails = Nothing
        dtEmails = New DataTable

        dgEmails.DataSource = dtEmails

        ' The delete handlers read the last five characters of this label through Val. "00000"
        ' gives 0, which makes them exit without deleting until a saved person is loaded.
        lblCCLifor.Text = "Código do Cliente :00000"
        tabControlCad.SelectedIndex = 0


        cboCasa.Text = "OUTROS"

        cboSexo.Text = "MASCULINO"

        cboTSal.Text = "MENSALISTA"

        cboTComis.Text = "NENHUMA"


        txtCCaixa.Text = "0"

        txtCPDV.Text = "0"

        cboVendas.Text = "NÃO"

        cboCivil.Text = "OUTROS"

        cboCasaF.Text = "NÃO"


        cboTDoc.Text = "CARTEIRA"

        ' retorno is shared with the delete handlers, which store the BLL result in it. It is
        ' cleared here so no earlier success is left behind.
        retorno = False

        lblNascCad.Text = "Nascimento"
        lblCPF_CNPJ.Text = "CPF/CNPJ: "
        ' tabControl1 was set to page 0 above; this line leaves it on the page passed in pagina.
        tabControl1.SelectedIndex = pagina

        tabOutrasCli.SelectedIndex = 0

        ' The three toolbar buttons carry their mode in Tag. All return to "nao", and only Novo
        ' stays enabled.
        btnPesquisar.Tag = "nao"
        btnNovo.Tag = "nao"
        btnEditar.Tag = "nao"

        txtParametro.Text = ""

        btnEditar.Text = "&Editar"

        btnNovo.Text = "&Novo"

        btnExcluir.Enabled = False
        btnEditar.Enabled = False
        btnNovo.Enabled = True

        'Apuração do UF do cadastro

        txtUF2.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        ' The billing and guarantor state boxes are given txtUF2's custom source, so they suggest
        ' the same state list.
        txtUF2.AutoCompleteSource = AutoCompleteSource.CustomSource
        txtUFAval.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtUFAval.AutoCompleteSource = AutoCompleteSource.CustomSource
        txtUFAval.AutoCompleteCustomSource = txtUF2.AutoCompleteCustomSource
        txtUFCob.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtUFCob.AutoCompleteSource = AutoCompleteSource.CustomSource
        txtUFCob.AutoCompleteCustomSource = txtUF2.AutoCompleteCustomSource

        'Apuração do COD do Mun do cadastro
        txtxMun.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        ' The city boxes for the references, guarantor and billing address all take txtxMun's
        ' custom source as their suggestion list.
        txtxMun.AutoCompleteSource = AutoCompleteSource.CustomSource
        txtCidRB1.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtCidRB1.AutoCompleteSource = AutoCompleteSource.CustomSource
        txtCidRB1.AutoCompleteCustomSource = txtxMun.AutoCompleteCustomSource

        txtCidRB2.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtCidRB2.AutoCompleteSource = AutoCompleteSource.CustomSource
        txtCidRB2.AutoCompleteCustomSource = txtxMun.AutoCompleteCustomSource

        txtCidRB3.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtCidRB3.AutoCompleteSource = AutoCompleteSource.CustomSource
        txtCidRB3.AutoCompleteCustomSource = txtxMun.AutoCompleteCustomSource

        txtCidAval.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtCidAval.AutoCompleteSource = AutoCompleteSource.CustomSource
        txtCidAval.AutoCompleteCustomSource = txtxMun.AutoCompleteCustomSource

        txtCidCob.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtCidCob.AutoCompleteSource = AutoCompleteSource.CustomSource
        txtCidCob.AutoCompleteCustomSource = txtxMun.AutoCompleteCustomSource

        ' Configuration key "215" supplies the default cost centre. Its first row's Dados is
        ' trimmed and passed through ZeroFill with width 5, and FindString returns the first item
        ' starting with that text. When no item matches, FindString gives -1 and the combo is left
        ' with no selection. An empty result table makes Rows(0) throw.
        _DadosChave = New Key.BLL.ObterValorChaveConfigBo
        dtCentroDecustos = _DadosChave.ObterDadosChave("215", "")
        wRegistro = Me.cboCCusto.FindString(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(dtCentroDecustos.Rows(0)("Dados").ToString.Trim, 5))
        Me.cboCCusto.SelectedIndex = wRegistro

        ' Keys "13", "20" and "22" give the default state, municipality and CEP, each read from
        ' the first row's Dados column. The New DataTable is replaced at once by the query result.
        dtBanco = New Data.DataTable
        dtBanco = _DadosChave.ObterDadosChave("13", "")
        Me.txtUF2.Text = dtBanco.Rows(0)("Dados").ToString

        dtBanco = _DadosChave.ObterDadosChave("20", "")

        txtxMun.Text = dtBanco.Rows(0)("Dados").ToString

        dtBanco = _DadosChave.ObterDadosChave("22", "")

        ' The CEP passes through PreparaStringNFe and is copied unchanged to the guarantor and
        ' billing CEP fields.
        txtCEP.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(dtBanco.Rows(0)("Dados").ToString, True, True)
        txtCepAval.Text = txtCEP.Text
        txtCepCob.Text = txtCEP.Text
        dtBanco = Nothing


        ' The configuration reader is released only after all four keys have been read.
        _DadosChave = Nothing
        _DadosChave = Nothing
        GC.Collect()
        ' The state list is loaded first, then the city list is loaded with txtUF2 as its second
        ' argument, after txtUF2 has received the configured default state.
        Call CarregaLIstadeEstados(txtUF2)
        Call CarregaLIstadeCidades(txtxMun, txtUF2)

    End Sub
    ''' <summary>
    ''' With an empty result list the "no data" message is shown and the count reads 0; otherwise
    ''' the message is hidden and the label shows the item count.
    ''' </summary>
    Private Sub VerificaDados()
        If lstResultado.Items.Count = 0 Then

            lblMensagem.Visible = True
            lblRegistros.Text = "Quantidade de Registros : " & "0"
        Else
            lblRegistros.Text = "Quantidade de Registros : " & lstResultado.Items.Count
            lblMensagem.Visible = False

        End If
    End Sub


    ''' <summary>
    ''' The guard skips header clicks (row or column index -1) and the grid's new-row placeholder.
    ''' Every other click first loads the row into txtFone, cboTipoFones and lblIdFone, which the
    ''' delete below depends on.
    ''' </summary>
    Private Sub dgTelefones_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgTelefones.CellClick
        If (e.RowIndex >= 0 AndAlso Not dgTelefones.Rows(e.RowIndex).IsNewRow) AndAlso e.ColumnIndex >= 0 Then
            ObterDadosLinhaSelecionadaFone(dgTelefones.CurrentRow.Index)
            ' Column 2 is treated as the delete column; clicks on other columns only load the row
            ' for editing.
            If e.ColumnIndex = 2 Then
                If dgTelefones.CurrentRow.IsNewRow Then Exit Sub
                frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Telefone ?", Global.Solar.Core.eTipoMessageBox.Alerta, Global.Solar.Core.eBotoesMessageBox.SimNao, "", "", False, False, "")
                Call frmModalGlobal.ShowDialog()
                ' Only an explicit No cancels. Any other dialog result, such as closing the box,
                ' continues into the delete.
                If frmModalGlobal.DialogResult = DialogResult.No Then
                    Me.Select()
                    Exit Sub

                End If
                Try
                    ' Exit Sub inside Try still runs the Finally block. The phone fields are
                    ' therefore cleared and the count refreshed even when no person is loaded.
                    If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(lblCCLifor.Text.Trim, 5)) = 0 Then
                        Exit Sub
                    End If
                    _ExcluirDadosTelefoneCliente = New BLL.ExcluirDadosTelefoneClienteBo()
                    ' The phone is deleted only by the id held in lblIdFone. A label that is not a
                    ' number gives Val = 0, so id 0 is sent.
                    retorno = _ExcluirDadosTelefoneCliente.ExcluirDadosTelefoneCliente(0, "", CInt(Val(lblIdFone.Text.Trim)))
                    If Not retorno Then
                        ' A False result is turned into the typed exception so it gets its own
                        ' message in the first Catch, separate from unexpected errors.
                        Throw New BLL.ExcluirDadosTelefoneClienteExceptions("Tivemos problemas quando tentamos Deletar o Telefone selecionado desta pessoa.")
                    End If
                    _log = New KeyLog
                    ' au joins user code, user name and today's short date after PreparaStringNFe,
                    ' and is passed to the logger along with the message.
                    Dim au As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now(), DateFormat.ShortDate).ToString, True, True)
                    ' The log line joins person code and name, phone id, number and type, the
                    ' application user, the Windows user and the full timestamp, with "|" between
                    ' groups. It is written only after the delete succeeded.
                    msgLog = "Excluiu Telefone do Cliente " & lblCCLifor.Text.Trim & "-" & txtNClifor.Text.Trim & "---ID :" & lblIdFone.Text.Trim & "--" & txtFone.Text.Trim & "/" & cboTipoFones.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                    _log.Log(_pathApp & "\LOG\", msgLog, au)
                    _log = Nothing
                    GC.Collect()
                    Me.txtFone.Text = ""
                    lblIdFone.Text = "0"
                    cboTipoFones.SelectedIndex = 0
                    ' The phone grid is reloaded from the database. Finally then clears the edit
                    ' fields again and recounts, whichever path was taken.
                    Call RelacionaTelefonesPessoa()
                Catch ecclex As ExcluirDadosTelefoneClienteExceptions
                    ' Both error dialogs only report the message; the Finally block still resets
                    ' the fields afterwards.
                    frmModalGlobal = New MetroMessageBox("Não foi possível Deletar o Telefone Selecionado.", ecclex.Message, Global.Solar.Core.eTipoMessageBox.Erro, Global.Solar.Core.eBotoesMessageBox.SimNao, "", "", False, False, "")
                    Call frmModalGlobal.ShowDialog()
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, Global.Solar.Core.eTipoMessageBox.Erro, Global.Solar.Core.eBotoesMessageBox.SimNao, "", "", False, False, "")
                    Call frmModalGlobal.ShowDialog()
                Finally
                    Me.txtFone.Text = ""
                    lblIdFone.Text = "0"
                    cboTipoFones.SelectedIndex = 0
                    _ExcluirDadosTelefoneCliente = Nothing
                    GC.Collect()
                    Call VerificaDadosFonesCliente()
                End Try

            End If
        End If

    End Sub
    ''' <summary>
    ''' A double-click also raises CellClick on its first click, so caminhoAnexo already holds the
    ''' path of the clicked attachment when this runs.
    ''' </summary>
    Private Sub dgAnexos_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgAnexos.CellDoubleClick
        If (e.RowIndex >= 0 AndAlso Not dgAnexos.Rows(e.RowIndex).IsNewRow) AndAlso e.ColumnIndex >= 0 Then

            If File.Exists(caminhoAnexo) Then
                ' Process.Start opens the file with the application Windows associates with its
                ' extension. A missing file gets an information box instead.
                System.Diagnostics.Process.Start((caminhoAnexo))
            Else
                frmModalGlobal = New MetroMessageBox("Nenhum arquivo com este nome no Local.", "O Arquivo : " & caminhoAnexo & ", não foi encontrado.", Global.Solar.Core.eTipoMessageBox.Informativo, Global.Solar.Core.eBotoesMessageBox.SimNao, "", "", False, False, "")
                Call frmModalGlobal.ShowDialog()


            End If
        End If
    End Sub

    ''' <summary>
    ''' Loading the row fills caminhoAnexo, txtDocAnexo, txtOrigemAnexo and cboTipoAnexo, which both
    ''' the delete call and the log line use.
    ''' </summary>
    Private Sub dgAnexos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgAnexos.CellClick
        If (e.RowIndex >= 0 AndAlso Not dgAnexos.Rows(e.RowIndex).IsNewRow) AndAlso e.ColumnIndex >= 0 Then
            ObterDadosLinhaSelecionadaAnexo(dgAnexos.CurrentRow.Index)
            ' Column 3 is the attachment delete column; only an explicit No in the confirmation
            ' cancels.
            If e.ColumnIndex = 3 Then
                If dgAnexos.CurrentRow.IsNewRow Then Exit Sub
                frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Anexo ?", Global.Solar.Core.eTipoMessageBox.Alerta, Global.Solar.Core.eBotoesMessageBox.SimNao, "", "", False, False, "")
                Call frmModalGlobal.ShowDialog()
                If frmModalGlobal.DialogResult = DialogResult.No Then
                    Me.Select()
                    Exit Sub

                End If
                Try

                    ' As with phones, a zero person code exits inside Try, so Finally still clears
                    ' the attachment fields and refreshes the count.
                    If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(lblCCLifor.Text.Trim, 5)) = 0 Then
                        Exit Sub
                    End If
                    _ExcluirAnexos = New ExcluirAnexosBo()
                    ' The attachment is identified by its path in caminhoAnexo rather than by a
                    ' row id. A False result becomes the typed exception caught below.
                    retorno = _ExcluirAnexos.ExcluirAnexos(caminhoAnexo, "")
                    If Not retorno Then
                        Throw New ExcluirAnexosExceptions("Tivemos problemas quando tentamos Deletar o Anexo selecionado desta pessoa.")
                    End If
                    _log = New KeyLog
                    Dim au As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now(), DateFormat.ShortDate).ToString, True, True)
                    ' The log line records person, document, origin and attachment type with the
                    ' users and timestamp. It is written only after a successful delete.
                    msgLog = "Excluiu Anexo do Cadastrp " & lblCCLifor.Text.Trim & "-" & txtNClifor.Text.Trim & "---Doc :" & txtDocAnexo.Text.Trim & "--" & txtOrigemAnexo.Text.Trim & "/" & cboTipoAnexo.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                    _log.Log(_pathApp & "\LOG\", msgLog, au)
                    _log = Nothing
                    GC.Collect()

                    ' The attachment grid is reloaded with an empty-string argument after a
                    ' successful delete.
                    Call RelacaoAnexos("")
                Catch eAnedxpex As ExcluirAnexosExceptions
                    frmModalGlobal = New MetroMessageBox("Não foi possível Deletar o Anexo Selecionado.", eAnedxpex.Message, Global.Solar.Core.eTipoMessageBox.Erro, Global.Solar.Core.eBotoesMessageBox.SimNao, "", "", False, False, "")
                    Call frmModalGlobal.ShowDialog()
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, Global.Solar.Core.eTipoMessageBox.Erro, Global.Solar.Core.eBotoesMessageBox.SimNao, "", "", False, False, "")
                    Call frmModalGlobal.ShowDialog()
                Finally
                    ' The Finally block clears the attachment path and fields after success,
                    ' failure or early exit. It restores type index 4, matching the default in
                    ' LimparControles.
                    caminhoAnexo = ""
                    txtDocAnexo.Text = ""
                    txtOrigemAnexo.Text = ""
                    cboTipoAnexo.SelectedIndex = 4

                    _ExcluirAnexos = Nothing
                    GC.Collect()
                    Call VerificaDadosAnexosCliente()
                End Try

            End If
        End If

    End Sub


End Class
