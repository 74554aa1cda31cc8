' Shows a form for creating, editing, deleting, listing and printing payment orders ("Ordem de
' Pagamento"). The search tab fills the dvDocumentos grid through Relaciona. A double-click on a
' grid row copies that row into the edit fields. The Novo, Editar and Excluir buttons then run
' GravarDados or ExcluirRegistro and write a KeyLog entry. The "sim"/"nao" values in those
' buttons' Tag properties act as a small state machine that selects insert or update mode. The
' shared retorno field carries each operation's result back to the click handlers.
' ImprimirDocumento builds typed report tables from either the current record or the whole grid
' and passes them to frmPrintOP.
Imports Solar.Core
Imports Cadastro.BLL
Imports Key.LOG
Imports System.Windows.Forms
Imports System.Drawing
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Solar.Core.Enumerations
Imports Financeiro.BLL
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports Key.BLL
Imports Loguin.Entidades
Imports Loguin.BLL
Imports RPT.Financeiro.Apagar_1.dsDadosFinAp1
Imports RPT.Financeiro.Apagar_1


Public Class frmOrdemDePagamento

    ''' <summary>
    ''' A single message-box slot reused by every error, confirmation and permission prompt; the
    ''' Excluir handler reads its DialogResult right after ShowDialog.
    ''' </summary>
    Dim frmModalGlobal As Form

    ''' <summary>
    ''' Kept as a field so ChamaFormPesquisaPessoa can read the chosen account ID and description
    ''' after the modal dialog closes.
    ''' </summary>
    Dim oFormPessoa As frmConsultaContasOrdemPag

    Dim msgLog As String = String.Empty
    Dim _log As Key.LOG.KeyLog
    ''' <summary>
    ''' Holds the ID of the selected client/bank account. A value of 0 means none is selected; the
    ''' Enter handler on txtCClifor uses that to decide between reloading the account and opening
    ''' the search dialog.
    ''' </summary>
    Dim idClienteBco As Integer = 0
    ''' <summary>
    ''' Shared result flag. GravarDados and ExcluirRegistro set it, and the button handlers read it
    ''' directly after those calls instead of using their return values, so it must be assigned by
    ''' the call before it is tested.
    ''' </summary>
    Dim retorno As Boolean = False
    ''' <summary>
    ''' The table bound to dvDocumentos by the most recent Relaciona call.
    ''' </summary>
    Private dtOp As DataTable
    Private SomaColuna As String
    ''' <summary>
    ''' These three typed report tables are recreated on every print call, so rows from an earlier
    ''' print never carry over.
    ''' </summary>
    Dim dtEmpresa As New dtEmpresaDataTable
    Dim dtParametro As New dtParametrosDataTable
    Dim dtOrdemPagamento As New dtOrdemPagamentoDataTable

    Dim _ExcluirOrdemDePagamento As ExcluirOrdemDePagamentoBo
    Dim _ObterRelacaoOrdemDePagamentoBo As ObterRelacaoOrdemDePagamentoBo
    Dim _ObterPermissaoUsuario As ObterPermissaoUsuarioAoModuloBo
    Dim _AdicionarOrdemDePagamento As AdicionarOrdemDePagamentoBo
    Dim _AlterarOrdemDePagamento As AlterarOrdemDePagamentoBo
    Dim _ObterRelacaoBancosOrdemPagamento As ObterRelacaoBancosOrdemPagamentoBo


    '  HERANÇAS DA INTERFACE DIRETO PARA O FORMULÁRIO
    Public DadosEmpresaLogada As Key_Empresa
    Public executavelUninfe As String
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public usuario As Key_Usuario
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable

    ''' <summary>
    ''' The drag state is shared by PictureBox1, NsLabel1 and SolarBarraMenu, so a drag started on
    ''' any of them moves the borderless form.
    ''' </summary>
    Dim drag As Boolean = False
    Dim mousex As Integer
    Dim mousey As Integer

    ''' <summary>
    ''' Releasing the mouse ends the drag, so later moves no longer reposition the form.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' The form's corner follows the cursor at the offset recorded on MouseDown; for example, with
    ''' mousex = 30, a cursor at X = 200 puts Left at 170.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Records the cursor's offset from the form's top-left corner; for example, Left 100 and
    ''' cursor X 130 give mousex = 30.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub NsLabel1_MouseUp(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub NsLabel1_MouseDown(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub SolarPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Opens the account search dialog modally. If the dialog leaves a positive _clientebancoID,
    ''' this copies its description into txtCClifor and its ID into idClienteBco; otherwise both
    ''' stay unchanged.
    ''' </summary>
    Public Sub ChamaFormPesquisaPessoa()
        ' tudo isso aqui para poder centralizar o form na tela principal
        Try
            Try
                ' The wait window is closed before ShowDialog so it does not sit over the modal
                ' search form. The outer Finally closes it again in case setup failed first.
                Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
                oFormPessoa = New frmConsultaContasOrdemPag
                oFormPessoa.dtConfigGeral = Me.dtConfigGeral
                oFormPessoa.usuario = Me.usuario
                oFormPessoa.DadosEmpresaLogada = Me.DadosEmpresaLogada
                Wait.BLL.Wait.Close()
                oFormPessoa.ShowDialog()
                ' Val lets a blank or non-numeric ID count as 0, which leaves the current
                ' selection untouched.
                If Val(oFormPessoa._clientebancoID) > 0 Then
                    txtCClifor.Text = oFormPessoa._clientebancoDescricao.ToString
                    idClienteBco = oFormPessoa._clientebancoID
                End If
            Catch ex As Exception
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the description and ID of account CClifor from the business layer into the edit
    ''' fields. Any failure is shown in a message box rather than passed to the caller, and the
    ''' business object is released in Finally whatever the outcome.
    ''' </summary>
    Public Sub DadosDoSacaco(CClifor As Integer)
        Try
            Try
                _ObterRelacaoBancosOrdemPagamento = New Cadastro.BLL.ObterRelacaoBancosOrdemPagamentoBo
                Dim dtClientes As New DataTable
                dtClientes = _ObterRelacaoBancosOrdemPagamento.ObterRelacaoBancosOrdemPagamento("", CClifor)
                ' An empty result is turned into an exception so the user sees a message instead
                ' of the code reading Rows(0) from an empty table.
                If dtClientes.Rows.Count = 0 Then Throw New ObterRelacaoClientesExceptions("Não conseguimos obter do Cliente." & vbCrLf & "Contacte o Suporte e informe o problema.")
                txtCClifor.Text = dtClientes.Rows(0)("clientebancoDescricao").ToString
                ' The ID string is converted implicitly to Integer when assigned to idClienteBco.
                idClienteBco = dtClientes.Rows(0)("clientebancoID").ToString

            Catch ex As ObterRelacaoContasAReceberExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao carregar Sacado / Pagador", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoBancosOrdemPagamento = Nothing 'destrói a memória da classe no processo, :) 
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Fades the form in by raising Opacity in steps of 0.5. The loop sets 0, 0.5 and 1.0, then opc
    ''' reaches 1.5, passes the 1.1 limit and stops, so the form ends fully opaque after three
    ''' steps.
    ''' </summary>
    Public Sub fade_in()
        Dim opc As Double = 0
        Do
            Me.Opacity = opc
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
            opc = opc + 0.5
        Loop Until opc > 1.1
    End Sub

    ''' <summary>
    ''' With Opcao 0 this prints the single order shown in the edit fields; with any other value it
    ''' prints every grid row up to the first row with a blank ID. Errors are shown in a message
    ''' box, and the callers in this form discard the Boolean result.
    ''' </summary>
    Public Function ImprimirDocumento(Optional ByVal Opcao As Integer = 0) As Boolean
        retorno = False
        Try
            If Opcao = 0 Then
                Dim ds As New DataSet
                ' Fresh tables on each call keep the report datasets from accumulating rows across
                ' prints.
                dtEmpresa = New dtEmpresaDataTable
                dtParametro = New dtParametrosDataTable
                dtOrdemPagamento = New dtOrdemPagamentoDataTable

                Dim dr As DataRow
                dr = dtEmpresa.NewRow
                dr("NEmpr") = DadosEmpresaLogada.NEmpr.ToString.Trim()
                dr("Fant") = DadosEmpresaLogada.Fant.ToString.Trim()
                dr("End") = DadosEmpresaLogada.End.ToString.Trim()
                dr("Bair") = DadosEmpresaLogada.Bair.ToString.Trim()
                dr("Cid") = DadosEmpresaLogada.Cid.ToString.Trim()
                dr("UF") = DadosEmpresaLogada.UF.ToString.Trim()
                dr("Cep") = FormataCEP(DadosEmpresaLogada.Cep.ToString.Trim())
                dr("Fone") = DadosEmpresaLogada.Fone.ToString.Trim()
                dr("Email") = DadosEmpresaLogada.email.ToString.Trim()
                ' The company document is formatted as a CNPJ when its cleaned digits pass
                ' ValidaCNPJ; anything else is formatted as a CPF.
                If ValidaCNPJ(PreparaStringNFe(DadosEmpresaLogada.CGC.ToString.Trim, True, True)) = True Then
                    ' CNPJ
                    dr("CGC") = FormataCNPJ(DadosEmpresaLogada.CGC.ToString.Trim())
                Else
                    ' CPF
                    dr("CGC") = FormataCPF(DadosEmpresaLogada.CGC.ToString.Trim())
                End If
                dr("IE") = DadosEmpresaLogada.IE.ToString.Trim()
                dtEmpresa.Rows.Add(dr)
                dtEmpresa.AcceptChanges()

                dr = dtParametro.NewRow
                ' Both report period bounds take the emission date shown on the form, not the
                ' search range.
                dr("dtIni") = FormatDateTime(CDate(lblDTEmis.Text), DateFormat.ShortDate)
                dr("dtFim") = FormatDateTime(CDate(lblDTEmis.Text), DateFormat.ShortDate)
                dtParametro.Rows.Add(dr)
                dtParametro.AcceptChanges()

                dr = dtOrdemPagamento.NewRow
                dr("id") = lblID.Text
                dr("demis") = FormatDateTime(CDate(lblDTEmis.Text), DateFormat.ShortDate)
                dr("clientebancoID") = idClienteBco
                dr("clientebancoDescricao") = txtCClifor.Text.Trim
                dr("Descricao") = txtDescricao.Text.Trim
                ' isNumero and FormatNumber turn the typed amount into a two-decimal string before
                ' it is stored in the report row.
                dr("Valor") = FormatNumber(isNumero(txtValor.Text.Trim), 2)
                dr("AutorizadoPor") = txtNomeAutorizado.Text.Trim
                dtOrdemPagamento.Rows.Add(dr)
                dtOrdemPagamento.AcceptChanges()

                ' The dataset is recreated before the tables are added, so it holds exactly these
                ' three tables.
                ds = Nothing
                ds = New DataSet
                Wait.BLL.Wait.Close()
                Wait.BLL.Wait.Show("Aguarde..." & vbCrLf _
                                    & "Carregando Formulário de parâmetros.")
                ds.Tables.Add(dtOrdemPagamento)
                ds.Tables.Add(dtEmpresa)
                ds.Tables.Add(dtParametro)
                ds.AcceptChanges()
                Dim frmP = New frmPrintOP
                frmP.executavelUninfe = Me.executavelUninfe
                ' The final argument 0 marks a single-order print. The caption includes the order
                ' ID, while the date pickers supply the period.
                frmP = New frmPrintOP(_pathApp, usuario, DadosEmpresaLogada, LinhaConexao,
                                                     "Relatório de Ordem de ",
                                                     "(Pagamento). ",
                                                     "Relatório de Ordem de (Pagamento)", True, "Ordem de Pagamento : " & lblID.Text.Trim,
                                                     Nothing, dtConfigGeral, dtInicio.Value, dtFim.Value, ds, 0)
                Me.ShowInTaskbar = True
                Wait.BLL.Wait.Close()
                frmP.Show()
                ' The edit form minimizes so the print preview is in front, and ShowInTaskbar
                ' keeps it reachable afterwards.
                Me.WindowState = FormWindowState.Minimized

            Else
                ' With an empty grid nothing is built or shown, and the method returns without a
                ' message.
                If dvDocumentos.Rows.Count > 0 Then
                    Dim ds As New DataSet
                    dtEmpresa = New dtEmpresaDataTable
                    dtParametro = New dtParametrosDataTable
                    dtOrdemPagamento = New dtOrdemPagamentoDataTable
                    Dim dr As DataRow
                    dr = dtEmpresa.NewRow
                    dr("NEmpr") = DadosEmpresaLogada.NEmpr.ToString.Trim()
                    dr("Fant") = DadosEmpresaLogada.Fant.ToString.Trim()
                    dr("End") = DadosEmpresaLogada.End.ToString.Trim()
                    dr("Bair") = DadosEmpresaLogada.Bair.ToString.Trim()
                    dr("Cid") = DadosEmpresaLogada.Cid.ToString.Trim()
                    dr("UF") = DadosEmpresaLogada.UF.ToString.Trim()
                    dr("Cep") = FormataCEP(DadosEmpresaLogada.Cep.ToString.Trim())
                    dr("Fone") = DadosEmpresaLogada.Fone.ToString.Trim()
                    dr("Email") = DadosEmpresaLogada.email.ToString.Trim()
                    If ValidaCNPJ(PreparaStringNFe(DadosEmpresaLogada.CGC.ToString.Trim, True, True)) = True Then
                        ' CNPJ
                        dr("CGC") = FormataCNPJ(DadosEmpresaLogada.CGC.ToString.Trim())
                    Else
                        ' CPF
                        dr("CGC") = FormataCPF(DadosEmpresaLogada.CGC.ToString.Trim())
                    End If
                    dr("IE") = DadosEmpresaLogada.IE.ToString.Trim()
                    dtEmpresa.Rows.Add(dr)
                    dtEmpresa.AcceptChanges()

                    dr = dtParametro.NewRow
                    dr("dtIni") = FormatDateTime(CDate(lblDTEmis.Text), DateFormat.ShortDate)
                    dr("dtFim") = FormatDateTime(CDate(lblDTEmis.Text), DateFormat.ShortDate)
                    dtParametro.Rows.Add(dr)
                    dtParametro.AcceptChanges()
                    ' Rows are copied in grid order. The loop stops at the first row whose ID cell
                    ' is blank, so later rows are not printed.
                    For i As Integer = 0 To dvDocumentos.Rows.Count - 1
                        If dvDocumentos.Rows(i).Cells("ID").Value.ToString.Trim = "" Then
                            Exit For
                        End If
                        dr = dtOrdemPagamento.NewRow

                        dr("id") = dvDocumentos.Rows(i).Cells("ID").Value.ToString.Trim
                        ' Each row's date cell is parsed with CDate and reformatted as a short
                        ' date; an unparseable cell raises an error that the outer Catch reports.
                        dr("demis") = FormatDateTime(CDate(dvDocumentos.Rows(i).Cells("DEmis").Value.ToString), DateFormat.ShortDate)
                        dr("clientebancoID") = dvDocumentos.Rows(i).Cells("clientebancoID").Value.ToString.Trim
                        dr("clientebancoDescricao") = dvDocumentos.Rows(i).Cells("clientebancoDescricao").Value.ToString.Trim
                        dr("Descricao") = dvDocumentos.Rows(i).Cells("Descricao").Value.ToString.Trim

                        dr("Valor") = FormatNumber(isNumero(dvDocumentos.Rows(i).Cells("Valor").Value.ToString.Trim), 2)
                        dr("AutorizadoPor") = dvDocumentos.Rows(i).Cells("AutorizadoPor").Value.ToString.Trim
                        dtOrdemPagamento.Rows.Add(dr)
                        dtOrdemPagamento.AcceptChanges()
                    Next
                    ds = Nothing
                    ds = New DataSet
                    Wait.BLL.Wait.Close()
                    Wait.BLL.Wait.Show("Aguarde..." & vbCrLf _
                                        & "Carregando Formulário de parâmetros.")
                    ds.Tables.Add(dtOrdemPagamento)
                    ds.Tables.Add(dtEmpresa)
                    ds.Tables.Add(dtParametro)
                    ds.AcceptChanges()
                    Dim frmP = New frmPrintOP
                    frmP.executavelUninfe = Me.executavelUninfe
                    ' Mode 1 marks a list print, and the caption shows the search range instead of
                    ' a single ID.
                    frmP = New frmPrintOP(_pathApp, usuario, DadosEmpresaLogada, LinhaConexao,
                                                         "Relatório de Ordem de ",
                                                         "(Pagamento). ",
                                                         "Relatório de Ordem de (Pagamento)", True, "Ordem de Pagamento : " & dtInicio.Value & "-" & dtFim.Value,
                                                         Nothing, dtConfigGeral, dtInicio.Value, dtFim.Value, ds, 1)
                    Me.ShowInTaskbar = True
                    Wait.BLL.Wait.Close()
                    frmP.Show()
                    Me.WindowState = FormWindowState.Minimized
                End If

            End If


        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally

        End Try
        Return retorno
    End Function

    ''' <summary>
    ''' Saves the edit fields as a new order or as changes to the loaded one, depending on the
    ''' button tags. It validates required fields first, then calls the matching business object,
    ''' and writes a log line after a success. Every failure ends in a message box; the outcome is
    ''' returned and also left in retorno.
    ''' </summary>
    Public Function GravarDados() As Boolean
        retorno = False
        Try
            '''''''''''''''''''''''''''''''''''''''''''''''''
            ' validação de Controles
            '''''''''''''''''''''''''''''''''''''''''''''''''
            For Each c As Control In TabControl1.Controls
                ' Required text boxes are recognised by their MEUObrigatorio setting, while combo
                ' boxes count as required when their watermark text contains "Obrigatório".
                If TypeOf c Is SolarTextBox_ Then
                    Dim campo As SolarTextBox_ = c
                    If campo.MEUObrigatorio = SolarTextBox_.Obrigatorio.Sim Then
                        If campo.Text.Trim = "" Then
                            Throw New AdicionarCentroDeCustoExceptions("Você precisa informar um valor para o campo marcado como OBRIGATÓRIO!.")
                        End If
                    End If
                End If
                If TypeOf c Is SolarComboBox_ Then
                    Dim campo As SolarComboBox_ = c
                    If campo.MEUWatermark.Trim.Contains("Obrigatório") Then
                        If campo.Text.Trim = "" Then
                            Throw New AdicionarCentroDeCustoExceptions("Você precisa informar um valor para o campo marcado como OBRIGATÓRIO!.")
                        End If
                    End If
                End If
            Next

            '''''''''''''''''''''''''''''''''''''''
            'ZERANDO VALOR
            '''''''''''''''''''''''''''''''''''''''
            Dim idPagar As Integer = 0


            ' Insert mode is Novo="sim" with Editar="nao"; update mode is the reverse. With both
            ' tags "nao" no business object is created, no call is made, retorno stays False and
            ' no message is raised.
            If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                _AdicionarOrdemDePagamento = New AdicionarOrdemDePagamentoBo
            ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                _AlterarOrdemDePagamento = New AlterarOrdemDePagamentoBo
                ' In update mode the order ID comes from lblID. Its text converts implicitly to
                ' Integer, and a 0 is rejected before anything is sent to the business layer.
                idPagar = lblID.Text.Trim
                If Val(idPagar) = 0 Then Throw New AlterarContaGerencialExceptions("Você precisa selecionar antes um registro CADASTRADO para prosserguir !!!.")
            End If

            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            ' ATUALIZANDO OU INCLUINDO NOVO REGISTRO NA TABELA 
            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                ' The order number is not passed on insert; only the update call below sends lblID
                ' as the key of the record to change.
                retorno = _AdicionarOrdemDePagamento.AdicionarOrdemDePagamento(CDate(lblDTEmis.Text),
                                                                               idClienteBco,
                                                                               txtDescricao.Text.Trim,
                                                                               FormatNumber(isNumero(txtValor.Text.Trim), 2),
                                                                               txtNomeAutorizado.Text.Trim)
            ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                retorno = _AlterarOrdemDePagamento.AlterarOrdemDePagamento(CDate(lblDTEmis.Text),
                                                                           idClienteBco,
                                                                           txtDescricao.Text.Trim,
                                                                           FormatNumber(isNumero(txtValor.Text.Trim), 2),
                                                                           txtNomeAutorizado.Text.Trim,
                                                                           lblID.Text.Trim)
            End If

            '++++++++++++++++++++++++++++++++++++++++++++++++++
            'PARA CONTROLE DE ERRO FORRA DOS BLOCOS TRY
            '++++++++++++++++++++++++++++++++++++++++++++++++++
            If retorno = False Then
                ' caso dê algum erro... exibir mensagem de erro:
                If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                    Throw New AlterarContaGerencialExceptions("Não conseguimos completar a operação !!!.")
                ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                    Throw New AlterarContaGerencialExceptions("Não conseguimos completar a operação !!!.")
                End If
            Else
                ' TUDO DEU CERTO ENTÃO VAMOS DE SALVAR O LOG
                '  os dados alterados na tabela de LOG
                If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then

                    '''''''''''''''''''''''''''''''''''''''
                    'VALOR NOVO - INCLUSAO
                    '''''''''''''''''''''''''''''''''''''''
                    _log = New KeyLog
                    ' The log key combines the user code, the user name and the cleaned current
                    ' date, so a user's entries for one day share a key.
                    Dim UsuarioAtual As String = Me.usuario.CUsuario & "-" & Me.usuario.NUsuario
                    Dim TituloDaTarefa As String = FormatDateTime(Date.Now, DateFormat.ShortDate).ToString
                    Dim chave As String = UsuarioAtual & "-" & PreparaStringNFe(TituloDaTarefa, True, True)
                    msgLog = "Incluiu nova Ordem de Pagamento" & txtCClifor.Text.Trim & "--" & txtValor.Text.Trim & "|" & UsuarioAtual & "|" & Environment.UserName & "|" & FormatDateTime(DateTime.Now, DateFormat.GeneralDate)
                    ' Log files are written under the LOG folder of _pathApp.
                    _log.Log(_pathApp & "\LOG\", msgLog, chave)
                    _log = Nothing
                    GC.Collect()
                ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                    '''''''''''''''''''''''''''''''''''''''''''''''''
                    'Bloco da rotina de Gravação da ROTINA DE LOG
                    '''''''''''''''''''''''''''''''''''''''''''''''''
                    _log = New KeyLog
                    Dim UsuarioAtual As String = Me.usuario.CUsuario & "-" & Me.usuario.NUsuario
                    Dim TituloDaTarefa As String = FormatDateTime(Date.Now, DateFormat.ShortDate).ToString
                    Dim chave As String = UsuarioAtual & "-" & PreparaStringNFe(TituloDaTarefa, True, True)
                    msgLog = "Alterou Ordem de Pagamento " & idPagar & "-" & txtCClifor.Text.Trim & "--" & txtValor.Text.Trim & "|" & UsuarioAtual & "|" & Environment.UserName & "|" & FormatDateTime(DateTime.Now, DateFormat.GeneralDate)
                    _log.Log(_pathApp & "\LOG\", msgLog, chave)
                    _log = Nothing
                    GC.Collect()
                End If
            End If


        Catch ex As AdicionarContaGerencialExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Faltam Informações!.", ex.Message, 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As AlterarContaGerencialExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Tem que ter iniciado antes uma pesquisa.", ex.Message, 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' The same tag test used above decides which business object reference to release.
            If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                _AdicionarOrdemDePagamento = Nothing 'destrói a memória da classe no processo, :) 
            ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                _AlterarOrdemDePagamento = Nothing 'destrói a memória da classe no processo, :) 
            End If
            GC.Collect()
        End Try
        Return retorno
    End Function

    ''' <summary>
    ''' Loads the current user's permission row for the "APAGAR" module into permissaoUsuario and
    ''' returns it. The field is cleared first, so a failed lookup leaves it as Nothing after
    ''' showing a message. The Novo, Editar and Excluir handlers read Permis02, Permis03 and
    ''' Permis04 from its first row, so those handlers need this call to have produced at least one
    ''' row.
    ''' </summary>
    Public Function ChecarPermissaoUsuarioModulo() As DataTable
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        ' realiza leitura de autorização na tabela de permissões
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        Me.permissaoUsuario = Nothing
        Try
            _ObterPermissaoUsuario = New Key.BLL.ObterPermissaoUsuarioAoModuloBo
            Me.permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(Me.usuario.CUsuario, "APAGAR", 0)

        Catch ex As Key.BLL.ObterPermissaoUsuarioAoModuloExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterPermissaoUsuario = Nothing 'destrói a memória da classe no processo, :) 
            GC.Collect()
        End Try
        Return permissaoUsuario
    End Function

    ''' <summary>
    ''' Puts the form back into its idle state: all three button tags become "nao", only Novo is
    ''' enabled, the selected account resets to 0 and the given tab page is shown. Text boxes on
    ''' TabDados are emptied only when Limpar is True.
    ''' </summary>
    Public Sub LimparControles(Optional ByVal Limpar As Boolean = False, Optional pagina As Integer = 0)
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'bloco destinado a limpeza de controles texbox no design
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If Limpar = True Then
            ' Only direct children of TabDados are checked, so text boxes nested inside other
            ' containers keep their text.
            For Each c As Control In TabDados.Controls
                If TypeOf c Is SolarTextBox_ Then
                    Dim campo As SolarTextBox_ = c
                    If Limpar = True Then
                        campo.Text = ""
                    End If
                End If
            Next
        End If
        ' Restoring the captions undoes the "&Salvar" text set while a save was pending.
        btnNovo.Text = "&Novo"
        btnEditar.Text = "&Editar"
        btnNovo.Enabled = True
        btnEditar.Enabled = False
        btnExcluir.Enabled = False
        btnNovo.Tag = "nao"
        btnEditar.Tag = "nao"
        btnExcluir.Tag = "nao"
        TabControl1.SelectedIndex = pagina
        idClienteBco = 0

    End Sub

    ''' <summary>
    ''' Sets the grid's header, cell and alternating-row styles. Turning off AutoGenerateColumns
    ''' means that binding dtOp shows only the columns defined on the grid.
    ''' </summary>
    Private Sub PFormataGridViewP()
        With dvDocumentos
            '=========================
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
            '==========================
        End With

    End Sub

    ''' <summary>
    ''' Reloads the grid for the dtInicio–dtFim range, filtered by the field picked in cboFiltrar.
    ''' cboFiltrar index 0 searches the description text, 1 the order number and 2 the authorizer.
    ''' Any other index sends empty filters and 0. VerificaGrid runs in Finally, so the empty-list
    ''' label is updated even when loading fails.
    ''' </summary>
    Public Sub Relaciona()
        Try
            dtOp = Nothing
            dtOp = New DataTable
            _ObterRelacaoOrdemDePagamentoBo = New ObterRelacaoOrdemDePagamentoBo
            Dim Historico As String = ""
            Dim Autorizador As String = ""
            Dim controle As Integer = 0
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            Select Case cboFiltrar.SelectedIndex
                Case 0 ' Cliente/Banco
                    Historico = txtParametro.Text.Trim
                Case 2 ' Nome de quem Autorizou
                    Autorizador = txtParametro.Text.Trim
                Case 1 ' Número da O.P.
                    ' Val keeps only the leading numeric part, so "12abc" searches order 12 and
                    ' text with no leading digits searches 0.
                    controle = CInt(Val(txtParametro.Text.Trim))
            End Select
            dtOp = _ObterRelacaoOrdemDePagamentoBo.ObterRelacaoOrdemDePagamento(dtInicio.Value, dtFim.Value, Historico, controle, 0, Autorizador)
            ' A Nothing result is turned into an exception so the grid binding is skipped and an
            ' error message is shown.
            If dtOp Is Nothing Then
                Throw New Exception
            End If
            dvDocumentos.DataSource = dtOp
            ' On an empty table SUM yields DBNull, whose text is empty, so formatting is skipped
            ' instead of failing on "".
            Dim total As String = dtOp.Compute("SUM(valor)", Nothing).ToString
            If total.Trim <> "" Then
                total = FormatNumber(total, 2)
            End If

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoOrdemDePagamentoBo = Nothing 'destrói a memória da classe no processo, :) 
            GC.Collect()
            VerificaGrid()
        End Try
    End Sub

    ''' <summary>
    ''' Shows lblMensagem when the grid has no rows and hides it otherwise.
    ''' </summary>
    Public Sub VerificaGrid()
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        'CASO NÃO Haja DADOS, DÊ UMA MENSAGEM INFORMANDO AO USUÁRIO...
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        If dvDocumentos.Rows.Count = 0 Then
            lblMensagem.Visible = True
        Else
            lblMensagem.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Deletes the order whose ID is in lblID and, on success, logs the deletion with the account
    ''' and value still shown in the fields. A 0 ID or a False result from the business layer
    ''' becomes a message box, and the outcome is returned and also left in retorno.
    ''' </summary>
    Public Function ExcluirRegistro() As Boolean
        retorno = False
        Try
            Try
                '''''''''''''''''''''''''''''''''''''''
                'ZERANDO VALOR
                '''''''''''''''''''''''''''''''''''''''
                Dim idPagar As Integer = 0

                ' The label text converts implicitly to Integer; an empty or non-numeric label
                ' raises an error that the outer Catch reports.
                idPagar = lblID.Text.Trim
                If Val(idPagar) = 0 Then Throw New ExcluirContaGerencialExceptions("Você precisa selecionar antes uma Conta Gerencial CADASTRADA para prosserguir !!!.")


                _ExcluirOrdemDePagamento = New ExcluirOrdemDePagamentoBo
                retorno = _ExcluirOrdemDePagamento.ExcluirOrdemDePagamento(idPagar)

                '++++++++++++++++++++++++++++++++++++++++++++++++++
                'PARA CONTROLE DE ERRO FORRA DOS BLOCOS TRY
                '++++++++++++++++++++++++++++++++++++++++++++++++++
                If retorno = False Then
                    Throw New ExcluirContaGerencialExceptions("Não conseguimos completar a operação !!!.")
                Else
                    '''''''''''''''''''''''''''''''''''''''''''''''''
                    'Bloco da rotina de Gravação da ROTINA DE LOG
                    '''''''''''''''''''''''''''''''''''''''''''''''''
                    _log = New KeyLog
                    Dim UsuarioAtual As String = Me.usuario.CUsuario & "-" & Me.usuario.NUsuario
                    Dim TituloDaTarefa As String = FormatDateTime(Date.Now, DateFormat.ShortDate).ToString
                    Dim chave As String = UsuarioAtual & "-" & PreparaStringNFe(TituloDaTarefa, True, True)
                    msgLog = "Excluiu Ordem de Pagamento " & idPagar & "-" & txtCClifor.Text.Trim & "--" & txtValor.Text.Trim & "|" & UsuarioAtual & "|" & Environment.UserName & "|" & FormatDateTime(DateTime.Now, DateFormat.GeneralDate)
                    _log.Log(_pathApp & "\LOG\", msgLog, chave)
                    _log = Nothing
                    GC.Collect()

                End If
            Catch ex As ExcluirContaGerencialExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Faltam Informações!.", ex.Message, 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
        Return retorno
    End Function


    ''' <summary>
    ''' Runs once per enable because it switches itself off first, giving delayed focus to the
    ''' search box on the first tab, to the account field when the data panel is enabled, or to Novo
    ''' otherwise.
    ''' </summary>
    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        If TabControl1.SelectedIndex = 0 Then
            txtParametro.Focus()
            txtParametro.SelectAll()
        Else
            If pnDados.Enabled Then
                txtCClifor.Focus()
            Else
                btnNovo.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Leaving either date picker reloads the list, so a range change takes effect without a
    ''' separate search button.
    ''' </summary>
    Private Sub dtInicio_Leave(sender As Object, e As EventArgs) Handles dtInicio.Leave
        Relaciona()
    End Sub

    Private Sub dtFim_Leave(sender As Object, e As EventArgs) Handles dtFim.Leave
        Relaciona()
    End Sub

    ''' <summary>
    ''' Pressing Enter moves focus to dtFim and reloads. The move can trigger dtInicio's Leave
    ''' handler, which calls Relaciona as well.
    ''' </summary>
    Private Sub dtInicio_KeyDown(sender As Object, e As KeyEventArgs) Handles dtInicio.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtFim.Focus()
            Relaciona()
        End If
    End Sub

    Private Sub dtFim_KeyDown(sender As Object, e As KeyEventArgs) Handles dtFim.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtFim.Focus()
            Relaciona()
        End If
    End Sub

    ''' <summary>
    ''' Load order matters: the date range and idle state are set before
    ''' ChecarPermissaoUsuarioModulo and Relaciona use them, and the timer is enabled last so focus
    ''' is placed after the form has faded in.
    ''' </summary>
    Private Sub frmOrdemDePagamento_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dtInicio.CustomFormat = "dd/MM/yyyy"
        dtInicio.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)
        dtInicio.Refresh()
        dtFim.CustomFormat = "dd/MM/yyyy"
        ' The default search range runs from today to one month ahead.
        dtFim.Value = FormatDateTime(DateAdd("m", 1, Date.Now), DateFormat.ShortDate)
        dtFim.Refresh()
        Control.CheckForIllegalCrossThreadCalls = False
        LimparControles(True)
        ' Appends to the designer text, so the label reads as its fixed prefix followed by the
        ' user's name.
        lblUsuario.Text &= Me.usuario.NUsuario.ToString
        Try
            Dim vers As System.Version = My.Application.Info.Version

            ' If reading the company data fails, the Catch below still shows the version without
            ' the connection details.
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant

            vers = Nothing

        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString
        End Try

        ' New orders take today's date as their emission date.
        lblDTEmis.Text = FormatDateTime(Date.Now, DateFormat.ShortDate)
        lblDTEmis.Refresh()
        TabControl1.SelectedIndex = 0
        ChecarPermissaoUsuarioModulo()

        PFormataGridViewP()
        fade_in() ' Efeito com transição

        Relaciona()

        tm1.Enabled = True
    End Sub

    Private Sub SolarUIButtonRodape1_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape1.Click
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        ' Opens the account registration form without blocking this one, passing the same session
        ' context. The shared uninfe table is assigned on the class itself, not on the instance.
        Dim frm = New VIew.Cadastros.frmCadastroBancosOrdemPag
        VIew.Cadastros.frmCadastroBancosOrdemPag.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        frm.dtConfigGeral = Me.dtConfigGeral
        frm._pathApp = Me._pathApp
        frm.executavelUninfe = Me.executavelUninfe
        frm.permissaoUsuario = Me.permissaoUsuario
        frm.usuario = Me.usuario
        frm.DadosEmpresaLogada = Me.DadosEmpresaLogada
        frm.LinhaConexao = Me.LinhaConexao
        frm.pastaUninfedaEmpresaSelecionada = Me.pastaUninfedaEmpresaSelecionada
        frm.ShowInTaskbar = True
        frm.Show()
        Wait.BLL.Wait.Close()
    End Sub

    ''' <summary>
    ''' Enter in the description field moves focus to whichever button is currently acting as
    ''' Salvar. PassaFoco is set to that same button.
    ''' </summary>
    Private Sub txtDescricao_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDescricao.KeyDown
        If e.KeyCode = Keys.Enter Then
            If btnNovo.Tag = "sim" Then
                txtDescricao.PassaFoco = btnNovo
                btnNovo.Focus()
            ElseIf btnEditar.Tag = "sim" Then
                txtDescricao.PassaFoco = btnEditar
                btnEditar.Focus()
            End If
        End If
    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' This button works as a two-step toggle. With tag "nao" it clears the fields, enters insert
    ''' mode and relabels itself Salvar; with tag "sim" it saves. The idle state is restored and the
    ''' list reloaded only when GravarDados leaves retorno True. Permis02 must be true to use it.
    ''' </summary>
    Private Sub btnNovo_Click_1(sender As Object, e As EventArgs) Handles btnNovo.Click
        If Not CBool(permissaoUsuario.Rows(0)("Permis02")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.",
                                                         "Usuário sem níveis de permissões para completar a autenticação !!!",
                                                         6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Else
            If btnNovo.Tag = "nao" Then
                '  caso seja ação 1, deve se limpar todos os dados visíveis.
                For Each c As Control In TabDados.Controls 'limpa a tela para novo registro
                    If TypeOf c Is SolarTextBox_ Then
                        Dim campo As SolarTextBox_ = c
                        campo.Text = ""
                    End If
                Next
                ' Setting Novo to "sim" with Editar "nao" is the exact pair GravarDados treats as
                ' insert mode.
                btnNovo.Enabled = True
                btnEditar.Enabled = False
                btnExcluir.Enabled = False
                btnEditar.Tag = "nao"
                btnExcluir.Tag = "nao"
                idClienteBco = 0
                btnNovo.Tag = "sim" ' insere o valor de COntador para dar continuidade ao save do controle SIM AÇÃO DE NOVO 
                pnDados.Enabled = True
                btnNovo.Text = "&Salvar"
                txtCClifor.Focus()
            ElseIf btnNovo.Tag = "sim" Then
                ' The result is read from retorno, which GravarDados sets.
                GravarDados()
                If retorno = True Then
                    LimparControles(True)
                    pnDados.Enabled = False
                    Relaciona()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Also a two-step toggle gated by Permis03. The first click unlocks the panel for editing and
    ''' relabels the button Salvar; the second click saves as an update. After a successful save the
    ''' fields are cleared, but the panel stays enabled, unlike the insert path.
    ''' </summary>
    Private Sub btnEditar_Click_1(sender As Object, e As EventArgs) Handles btnEditar.Click
        If Not CBool(permissaoUsuario.Rows(0)("Permis03")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.",
                                                         "Usuário sem níveis de permissões para completar a autenticação !!!",
                                                         6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Else
            If btnEditar.Tag = "nao" Then
                btnEditar.Tag = "sim" ' insere o valor de COntador para dar continuidade ao save do controle
                pnDados.Enabled = True
                ' Re-enabling the one-shot timer moves focus into the account field once the panel
                ' is enabled.
                tm1.Enabled = True
                btnEditar.Text = "&Salvar"
            ElseIf btnEditar.Tag = "sim" Then
                GravarDados()
                If retorno = True Then
                    btnEditar.Text = "&Editar"
                    LimparControles(True)
                    pnDados.Enabled = True
                    Relaciona()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Requires Permis04 and a confirmation. After deleting, it resets the form, reloads the list
    ''' and returns to the search tab.
    ''' </summary>
    Private Sub btnExcluir_Click_1(sender As Object, e As EventArgs) Handles btnExcluir.Click
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' clico no botão excluir como como sim porque será excluido
        ' caso der click sim na pergunta...
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If Not CBool(permissaoUsuario.Rows(0)("Permis04")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.",
                                                         "Usuário sem níveis de permissões para completar a autenticação !!!",
                                                         6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Else
            frmModalGlobal = New MetroMessageBox("Tem Certeza?",
                                                         "Deseja REALMENTE Excluir este Registro ?",
                                                         5, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            ' Only an explicit No cancels here; any other dialog result, including Yes, continues
            ' to the deletion below.
            Select Case frmModalGlobal.DialogResult
                Case DialogResult.Yes
                    'vamos excluir simbora:
                Case System.Windows.Forms.DialogResult.No
                    btnExcluir.Tag = "nao" ' caso não queira excluir clicando em NÂO o bloco acima alterou o valor para sim
                    Me.Select() '  apenas para usar um método conhecido, joguei o foco no ojeto atual
                    Exit Sub
            End Select
            btnExcluir.Tag = "sim" ' se fechou a MSGBOX FOI PORQUE QUERIA EXCLUIR, então volta o obj
            If btnExcluir.Tag = "sim" Then
                ExcluirRegistro()
                If retorno = True Then
                    LimparControles(True)
                    ' The list is reloaded before the filter box is cleared, so the reload still
                    ' uses the previous filter text.
                    Relaciona()
                    txtParametro.Text = ""
                    TabControl1.SelectedIndex = 0
                    pnDados.Enabled = False
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Prints the record in the edit fields.
    ''' </summary>
    Private Sub Button3_Click_1(sender As Object, e As EventArgs) Handles Button3.Click
        ImprimirDocumento(0)
    End Sub

    ''' <summary>
    ''' Returns to the idle state and locks the data panel without saving anything.
    ''' </summary>
    Private Sub btnLimpar_Click_1(sender As Object, e As EventArgs) Handles btnLimpar.Click
        LimparControles(True)
        pnDados.Enabled = False
        btnNovo.Focus()
    End Sub

    Private Sub txtCClifor_TextChanged(sender As Object, e As EventArgs) Handles txtCClifor.TextChanged
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Enter in the account field only acts when the field's typing is blocked, since the Nao
    ''' setting returns at once. A known idClienteBco is reloaded directly. Otherwise the search
    ''' dialog opens, and a warning is shown if no account was chosen.
    ''' </summary>
    Private Sub txtCClifor_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCClifor.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtCClifor.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.Nao Then Exit Sub
            If txtCClifor.Text.Trim <> "" Then
                Try
                    If idClienteBco > 0 Then
                        Call DadosDoSacaco(idClienteBco)
                    Else
                        ChamaFormPesquisaPessoa()
                        If idClienteBco > 0 Then
                            Call DadosDoSacaco(idClienteBco)
                        Else
                            frmModalGlobal = New MetroMessageBox("Complete as informações.",
                                                           "Selecione antes uma Conta/Banco.",
                                                           6, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                            txtCClifor.Focus()
                        End If
                    End If
                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ' With an empty field the search dialog opens straight away. The result is checked
                ' through idClienteBco, which ChamaFormPesquisaPessoa sets.
                ChamaFormPesquisaPessoa()
                If idClienteBco > 0 Then
                    Call DadosDoSacaco(idClienteBco)
                Else
                    frmModalGlobal = New MetroMessageBox("Complete as informações.",
                                                         "Selecione antes uma Conta/Banco.",
                                                         6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    txtCClifor.Focus()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prints every listed order up to the first row with a blank ID.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ImprimirDocumento(1)
    End Sub

    ''' <summary>
    ''' Loads the double-clicked row into the edit fields and switches to the data tab with Editar
    ''' and Excluir enabled. Header cells, the row-header column and the grid's new-row placeholder
    ''' are ignored.
    ''' </summary>
    Private Sub dvDocumentos_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dvDocumentos.CellDoubleClick
        If e.RowIndex >= 0 AndAlso Not dvDocumentos.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
            ' The fields are blanked first, so if reading a cell fails they are left empty rather
            ' than mixed with the previous record.
            btnEditar.Enabled = False
            lblID.Text = ""
            txtDescricao.Text = ""
            txtValor.Text = FormatNumber(0, 2)
            lblDTEmis.Text = FormatDateTime(Date.Now, DateFormat.ShortDate)
            txtCClifor.Text = ""
            Try
                lblDTEmis.Text = FormatDateTime(CDate(dvDocumentos.Rows(e.RowIndex).Cells("DEmis").Value.ToString), DateFormat.ShortDate)
                lblID.Text = dvDocumentos.Rows(e.RowIndex).Cells("ID").Value.ToString
                txtDescricao.Text = dvDocumentos.Rows(e.RowIndex).Cells("Descricao").Value.ToString

                txtValor.Text = FormatNumber(dvDocumentos.Rows(e.RowIndex).Cells("Valor").Value.ToString, 2)
                txtCClifor.Text = dvDocumentos.Rows(e.RowIndex).Cells("clientebancoDescricao").Value.ToString
                ' The ID text is converted implicitly to Integer, so later edits and saves use
                ' this row's account.
                idClienteBco = dvDocumentos.Rows(e.RowIndex).Cells("clientebancoID").Value.ToString
                txtNomeAutorizado.Text = dvDocumentos.Rows(e.RowIndex).Cells("AutorizadoPor").Value.ToString
                btnNovo.Enabled = False
                btnNovo.Text = "&Novo"
                ' Both tags "nao" puts the form in a view state: Editar must be clicked once to
                ' unlock saving, while Excluir is already marked "sim".
                btnNovo.Tag = "nao"
                btnEditar.Tag = "nao"
                btnExcluir.Tag = "sim"
                btnEditar.Enabled = True

                btnExcluir.Enabled = True
                TabControl1.SelectedIndex = 1
                pnDados.Enabled = True
                txtCClifor.Focus()

            Catch ex As Exception
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        End If
    End Sub
End Class
