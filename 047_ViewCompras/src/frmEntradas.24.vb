' Supports the purchase-entry form: it copies edited fiscal values down the item grid, records the
' supplier's last purchase date, opens the instalment window and fills the attachment recipient.
' Form-level state drives each choice. Row 0 of dtCOI carries the Devol, Diverso and Transf flags,
' and the "sim"/"nao" Tags on btnNovo, btnEditar and btnPesquisar mark whether the form is in new,
' edit or search mode. The field retorno carries a success result back from the save and update
' calls. Timer3, Timer4 and Timer5 each switch themselves off on their first tick, so enabling one
' moves the focus a single time, after the current event has finished. Caught errors are written
' through KeyLog and then shown in a MetroMessageBox.
Imports System.Runtime.InteropServices

Imports System.IO.Path
Imports System.Windows
Imports System.Data.SqlClient

Imports View.Compras.frmEntradas
Imports Solar.Form.Base.frmRecebimento

Imports System.Xml.Serialization
Imports ImportarNFe.BLL

Imports Solar.Fiscal

Imports Solar.Base
Imports NFe.Classes
Imports Solar.Application.Compras
Imports Solar.Core
Imports Key.LOG
Imports Cadastro.BLL
Partial Public Class frmEntradas
    Inherits System.Windows.Forms.Form

#Region "AlteraçãoCompra"


    ''' <summary>
    ''' Runs once per enable; txtCCliforAnexo_KeyDown enables it at the end of every Enter press. A
    ''' parseable emission date sends focus to the product code; otherwise the user is warned and
    ''' put back into the date picker.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        Timer3.Enabled = False
        If IsDate(dtEmis.Text) Then
            txtCProd.Focus()
        Else
            frmModalGlobal = New MetroMessageBox("Informe a data de Emissão.", "Você precisa informa a data em que a nota foi Emitida.", 6)
            frmModalGlobal.ShowDialog()
            ' The custom format makes the picker show a real date again before it is opened.
            dtEmis.CustomFormat = "dd/MM/yyyy"
            dtEmis.Select()
            ' "%{DOWN}" sends Alt+Down, which drops down the picker's calendar once the control
            ' has been selected.
            SendKeys.Send("%{DOWN}")
            dtEmis.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Columns 8 and 9 can push the current row's value to the other rows, but only while
    ''' toEditandoaCelula is set and btnNovo is tagged "sim". Column 4 normalises the QEmb text.
    ''' </summary>
    Private Sub dgvProdutos_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvProdutos.CellEndEdit
        Try
            If dgvProdutos.CurrentCell.ColumnIndex = 8 Then
                If toEditandoaCelula = True Then
                    If btnNovo.Tag Is "sim" Then
                        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Quer que este valor seja atribuído aos demais itens da Relação ?", 5)
                        frmModalGlobal.ShowDialog()
                        Select Case frmModalGlobal.DialogResult
                            Case Windows.Forms.DialogResult.Yes
                                ' The loop stops at the first row whose CProd evaluates to 0
                                ' through Val, so later rows are not touched. Example: CProd
                                ' values 10, 20, "" and 30 update only the first two rows.
                                For i As Integer = 0 To dgvProdutos.RowCount - 1
                                    If Val(dgvProdutos.Rows(i).Cells("CProd").Value) = 0 Then Exit For
                                    ' CurrentRow is the row just edited, so its CST is the source
                                    ' value for every other row.
                                    dgvProdutos.Rows(i).Cells("CST").Value = dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CST").Value
                                    ' For CST 60 or 500, the ICMS base, rate and value are zeroed
                                    ' and the CFOP is chosen from two tests. The first is the
                                    ' Transf flag; the second is whether strUFNF differs from the
                                    ' logged company's UF. Not transfer: 2403 when the states
                                    ' differ, 1405 when they match. Transfer: 2409 or 1409. Any
                                    ' other CST keeps its existing fiscal columns.
                                    Select Case Val(dgvProdutos.Rows(i).Cells("CST").Value)
                                        Case 60, 500
                                            dgvProdutos.Rows(i).Cells("VBc").Value = 0
                                            dgvProdutos.Rows(i).Cells("pICMS").Value = 0
                                            dgvProdutos.Rows(i).Cells("vICMS").Value = 0
                                            If Not CBool(dtCOI.Rows(0)("Transf")) Then
                                                If strUFNF <> DadosEmpresaLogada.UF.Trim Then
                                                    dgvProdutos.Rows(i).Cells("CFOP").Value = "2403"
                                                Else
                                                    dgvProdutos.Rows(i).Cells("CFOP").Value = "1405"
                                                End If

                                            Else
                                                If strUFNF <> DadosEmpresaLogada.UF.Trim Then
                                                    dgvProdutos.Rows(i).Cells("CFOP").Value = "2409"
                                                Else
                                                    dgvProdutos.Rows(i).Cells("CFOP").Value = "1409"
                                                End If
                                            End If

                                    End Select
                                Next

                                ' Clearing the flag stops the question from coming back on later
                                ' edits until the flag is set again.
                                toEditandoaCelula = False
                                btnNovo.Focus()

                                ' Exit Try ends the handler here, so the column 9 and column 4
                                ' checks below are skipped.
                                Exit Try
                            Case Else
                                toEditandoaCelula = False

                                Exit Try
                        End Select
                    End If
                End If

            End If


            ' The same confirm-and-propagate pattern, but only CFOP is copied and the ICMS columns
            ' are left alone.
            If dgvProdutos.CurrentCell.ColumnIndex = 9 Then
                If toEditandoaCelula = True Then
                    If btnNovo.Tag Is "sim" Then
                        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Quer que este valor seja atribuído aos demais itens da Relação ?", 5)
                        frmModalGlobal.ShowDialog()
                        Select Case frmModalGlobal.DialogResult
                            Case Windows.Forms.DialogResult.Yes
                                For i As Integer = 0 To dgvProdutos.RowCount - 1
                                    If Val(dgvProdutos.Rows(i).Cells("CProd").Value) = 0 Then Exit For
                                    dgvProdutos.Rows(i).Cells("CFOP").Value = dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CFOP").Value
                                Next

                                toEditandoaCelula = False
                                btnNovo.Focus()

                                Exit Try
                            Case Else
                                toEditandoaCelula = False

                                Exit Try
                        End Select
                    End If
                End If

            End If


            If dgvProdutos.CurrentCell.ColumnIndex = 4 Then
                ' A non-numeric QEmb is reset to "1,00"; a numeric one is reformatted to two
                ' decimals in the current culture. Example: "3" becomes "3,00" under a
                ' comma-decimal culture.
                Dim svl As String = dgvProdutos.Rows(e.RowIndex).Cells("QEmb").Value.ToString.Trim
                If Not IsNumeric(svl) Then
                    dgvProdutos.Rows(e.RowIndex).Cells("QEmb").Value = "1,00"
                Else
                    dgvProdutos.Rows(e.RowIndex).Cells("QEmb").Value = FormatNumber(dgvProdutos.Rows(e.RowIndex).Cells("QEmb").Value, 2)
                End If
            End If
        Catch ex As Exception
            ' The log entry holds the origin, the message and the stack trace, followed by
            ' "|"-separated user code-name, Windows user name and timestamp. It is written under
            ' _pathApp\LOG\ with the module label.
            _log = New KeyLog
            Dim _modulo As String = "Erros View.Compras"
            msgLog = "Erro Origem dgvProdutosCellEndEdit" & vbCrLf & ex.Message & vbCrLf & ex.StackTrace & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, _modulo)
            _log = Nothing
            GC.Collect()
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message & vbCrLf & "Informe ao Suporte.", 2)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
    ''' <summary>
    ''' The update only happens when the entry is not a return, a miscellaneous entry or a transfer,
    ''' as flagged in dtCOI row 0. Fresh entity objects are built and the supplier's last purchase
    ''' date (DUCom) is set to today. The selective-update object receives them together, with the
    ''' client's NHabil and Lock set to False.
    ''' </summary>
    Public Sub AlterarUltimaCompraFoenecedor()
        Try
            If Not CBool(dtCOI.Rows(0)("Devol")) Then
                If Not CBool(dtCOI.Rows(0)("Diverso")) Then
                    If Not CBool(dtCOI.Rows(0)("Transf")) Then
                        _AlterarDadosSeletivosPessoaBo = New AlterarDadosSeletivosPessoaBo

                        _Pessoa = New Key.Entidades.Pessoa
                        _Cliente = New Key.Entidades.Cliente
                        _Funcionario = New Key.Entidades.Funcionario
                        _mFornecedor = New Key.Entidades.Fornecedor

                        _Cliente.NHabil = False
                        _Cliente.Lock = False
                        _mFornecedor.DUCom = FormatDateTime(Date.Now, DateFormat.ShortDate)

                        ' The person id comes from the first five characters of txtCClifor. This
                        ' matches the zero-filled code, two spaces, then name layout that the
                        ' lookup below writes; "00012  NAME" gives "00012".
                        _Pessoa.IdClifor = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)

                        _AlterarDadosSeletivosPessoaBo._Cliente = _Cliente
                        _AlterarDadosSeletivosPessoaBo._Pessoa = _Pessoa
                        _AlterarDadosSeletivosPessoaBo._Funcionario = _Funcionario
                        _AlterarDadosSeletivosPessoaBo._Fornecedor = _mFornecedor


                        ' A False result becomes an exception, so it goes through the same logging
                        ' and message path as any other failure.
                        retorno = _AlterarDadosSeletivosPessoaBo.AlterarDadosSeletivosPessoa()

                        If retorno = False Then
                            Throw New Exception("Ocorreu um problema na tentativa de manipular o STATUS Do cadastro selecionado." & vbCrLf & "Contacte o Suporte, e informe o problema.")
                        End If

                    End If
                End If
            End If
        Catch ex As Exception
            _log = New KeyLog
            Dim _modulo As String = "Erros View.Compra"
            msgLog = "Erro Origem AlterarUltimaCompraFoenecedor" & vbCrLf & ex.Message & vbCrLf & ex.StackTrace & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, _modulo)
            _log = Nothing
            GC.Collect()
            frmModalGlobal = New MetroMessageBox("Erro Inesperado !!!.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            ' The Finally block releases the business object and entity fields whether or not the
            ' update succeeded, because they are form fields reused by later calls.
            _AlterarDadosSeletivosPessoaBo = Nothing
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            GC.Collect()
        End Try
    End Sub

#End Region

#Region "Sub's private"


    ''' <summary>
    ''' Runs once per enable: focus goes to the supplier code when it is blank, otherwise to the
    ''' product code.
    ''' </summary>
    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        Timer4.Enabled = False
        If txtCClifor.Text.Trim = "" Then
            txtCClifor.Focus()
        Else
            If txtCClifor.Text.Trim = "" Then
                txtCClifor.Focus()
            Else
                txtCProd.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Key code 40 (Down arrow) moves into dgEntradas. Key code 13 (Enter) calls the cell-click
    ''' handler directly with column 0, row 0, as if the first cell had been clicked.
    ''' </summary>
    Private Sub txtOperacao_KeyDown(sender As Object, e As KeyEventArgs) Handles txtOperacao.KeyDown
        If e.KeyCode = 40 Then dgEntradas.Focus()
        If e.KeyCode = 13 Then dgEntradas_CellClick(dgEntradas, New DataGridViewCellEventArgs(0, 0))
    End Sub

    ''' <summary>
    ''' Permission Permis03 is required. A first click while tagged "nao" only switches into edit
    ''' mode: the tag becomes "sim", tm2 starts and the caption becomes Salvar. A click while tagged
    ''' "sim" saves through AlterarEntrada. The caption, the controls and TabDados are reset only
    ''' when retorno comes back True.
    ''' </summary>
    Private Sub btnEditar_Click(sender As Object, e As EventArgs) Handles btnEditar.Click
        If Not CBool(permissaoUsuario.Rows(0)("Permis03")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        If btnEditar.Tag = "nao" Then
            btnEditar.Tag = "sim"
            tm2.Enabled = True
            btnEditar.Text = "&Salvar"
            Exit Sub
        End If

        If btnEditar.Tag = "sim" Then
            AlterarEntrada()
            If retorno = True Then
                btnEditar.Text = "&Editar"
                LimparControles(True)
                TabDados.Enabled = False
            End If
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Opens the shared frmRecebimento instance as a modal instalment editor. With btnPesquisar
    ''' tagged "nao" it serves a new entry, asking before an existing filled form is discarded.
    ''' Otherwise the saved entry's financial rows are reloaded into a new form. Exceptions anywhere
    ''' in this handler are swallowed.
    ''' </summary>
    Private Sub btnParcelamento_Click(sender As Object, e As EventArgs) Handles btnParcelamento.Click
        Try
            If dgvProdutos.Rows.Count = 0 Then
                frmModalGlobal = New MetroMessageBox("Veja bem.", "Se não tem nenhum produto lançado em sua relação de Fatura porque quer abrir esta janela ?." & vbCrLf & "Sem produtos não há como prosseguir com sua solicitação.", 6)
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If

            If btnPesquisar.Tag Is "nao" Then
                If oFormParcelas Is Nothing Then
                    Try
                        oFormParcelas.Dispose()
                    Catch ex As Exception

                    End Try
                    Try
                        oFormParcelas = New Solar.Form.Base.frmRecebimento
                    Catch ex As Exception

                    End Try
                End If
                oFormParcelas.btnManipularApagar.Visible = False

                If oFormParcelas Is Nothing Then oFormParcelas = New Solar.Form.Base.frmRecebimento
                ' If the form already holds instalments, Yes discards it and creates a new one,
                ' while No returns focus here and opens nothing.
                If oFormParcelas.temDados = True Then
                    frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Escolher SIM irá limpar o Formulário que está querendo abrir. ?", 5)
                    frmModalGlobal.ShowDialog()
                    Select Case frmModalGlobal.DialogResult
                        Case Windows.Forms.DialogResult.No
                            Me.Select() : Exit Sub
                        Case Windows.Forms.DialogResult.Yes
                            oFormParcelas.Dispose() : GC.Collect()
                            oFormParcelas = New Solar.Form.Base.frmRecebimento

                    End Select
                Else
                    oFormParcelas = New Solar.Form.Base.frmRecebimento
                End If
            Else
                oFormParcelas.toPesquisando = True
                ' The code is Val of the first five characters; the name is the remaining text,
                ' trimmed. Example: "00012  NAME" gives 12 and "NAME".
                oFormParcelas.oCClifor = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))
                oFormParcelas.oNClifor = LTrim(RTrim(txtCClifor.Text.Trim.Replace(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5), "")))
                Try
                    ' The query filters by the dtInicio–dtFim range, the document number,
                    ' "ENTRADA", the origin, the person code from dtPessoa and idEntrada. Index 0
                    ' of cboFiltrarPor filters on Dmov; any other index filters on DEmis. If the
                    ' query fails, dsDadosDocumento keeps its previous content.
                    dsDadosDocumento = _ObterDadosDocumento.ObterDadosDocumento(CDate(FormatDateTime(dtInicio.Value, DateFormat.ShortDate)), CDate(FormatDateTime(dtFim.Value, DateFormat.ShortDate)), txtDoc.Text.Trim, , "ENTRADA", origemEntrada, , Val(dtPessoa.Rows(0)("CClifor").ToString.Trim), False, False, idEntrada, If(cboFiltrarPor.SelectedIndex = 0, "Dmov", "DEmis"))
                Catch ex As Exception

                End Try

                If dsDadosDocumento.Tables("FINANCEIRO").Rows.Count > 0 Then
                    Try
                        oFormParcelas.Dispose()
                    Catch ex As Exception

                    End Try
                    ' A new form instance keeps earlier grid rows from mixing with the reloaded
                    ' instalments.
                    oFormParcelas = New Solar.Form.Base.frmRecebimento
                    oFormParcelas.temDados = False
                    oFormParcelas.toPesquisando = False
                    oFormParcelas.dtPessoa = dtPessoa
                    oFormParcelas.aOrigem = aOrigem
                    With oFormParcelas.dgParcelas
                        If dsDadosDocumento.Tables("FINANCEIRO").Rows.Count > 0 Then
                            oFormParcelas.txtCParc.Text = "160"
                            RelacaoParcela(160)

                            ' The total shown comes from VDoc in the first row of the Detalhes
                            ' table.
                            oFormParcelas.txtTotal.Text = FormatNumber(dsDadosDocumento.Tables("Detalhes").Rows(0)("VDoc").ToString, 2)

                            For Each objeto As DataRow In dsDadosDocumento.Tables("FINANCEIRO").Rows
                                If dsDadosDocumento.Tables("FINANCEIRO").Rows.Count > 0 Then
                                    Dim liDe As Integer = .Rows.Add()
                                    .Rows(liDe).Cells("Documento").Value = txtDoc.Text.Trim
                                    Dim xNv As String = dtEmis.Value
                                    ' The day count runs from the emission date to the due date. A
                                    ' positive count marks the instalment "Crediário"; zero or
                                    ' negative marks it "Dinheiro". Example: emission 01/03 and
                                    ' due date 31/03 give 30 days, so "Crediário".
                                    Dim dias As Integer = DateDiff("d", xNv, FormatDateTime(CDate(objeto("DVenc").ToString), DateFormat.ShortDate))

                                    .Rows(liDe).Cells("Vencimento").Value = FormatDateTime(CDate(objeto("DVenc").ToString), DateFormat.ShortDate)
                                    .Rows(liDe).Cells("Dias").Value = dias
                                    .Rows(liDe).Cells("Valor").Value = FormatNumber(objeto("Valor").ToString, 2)
                                    ' The text before the first "-" of Doc is removed before the
                                    ' number is extracted and zero-filled to three places.
                                    ' Example: "1234-2" leaves "-2" for PegaNUmerodeumaString.
                                    Dim splitx() As String = Split(objeto("Doc").ToString, "-")
                                    Dim _num As String = splitx(LBound(splitx))

                                    _num = objeto("Doc").ToString.Replace(_num, "")
                                    _num = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString(_num)
                                    .Rows(liDe).Cells("Parcela").Value = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(_num.ToString, 3)

                                    If dias > 0 Then
                                        .Rows(liDe).Cells("Tipo").Value = "Crediário"
                                    Else
                                        .Rows(liDe).Cells("Tipo").Value = "Dinheiro"
                                    End If
                                Else
                                    Exit For
                                End If
                            Next
                            ' The instalment count equals the number of FINANCEIRO rows, and the
                            ' flags put the form into its "has data, searching" state.
                            oFormParcelas.txtNParc.Text = dsDadosDocumento.Tables("FINANCEIRO").Rows.Count
                            oFormParcelas.temDados = True
                            oFormParcelas.toPesquisando = True
                        End If
                    End With

                End If
                oFormParcelas.dtCOI = dtCOI
                oFormParcelas.btnManipularApagar.Visible = True
            End If

            ' Both modes require a document number before the window opens.
            If txtDoc.Text.Trim = "" Then
                frmModalGlobal = New MetroMessageBox("Veja bem.", "Percebemos que ainda não incluiu produtos em sua relação de vendas." & vbCrLf & "Logo, não existe um valor de venda, não existe um total, e nem tanto como parcelar seu documento." & vbCrLf & "Vamos deixar você incluir primeiro um produto pelo menos para depois seguir para este passo OK.", 6)
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If
            If oFormParcelas Is Nothing Then oFormParcelas = New Solar.Form.Base.frmRecebimento

            oFormParcelas.oCClifor = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))
            oFormParcelas.oNClifor = LTrim(RTrim(txtCClifor.Text.Trim.Replace(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5), "")))
            ' The instalment form runs on its own, so it receives the user, person, configuration,
            ' company and connection context it works with.
            oFormParcelas.usuario = usuario

            oFormParcelas.txtTotal.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtVTotal.Text.Trim)
            oFormParcelas.oDtPessoa = dtPessoa
            oFormParcelas.dtConfigGeral = dtConfigGeral
            oFormParcelas.txtDoc.Text = txtDoc.Text.Trim
            oFormParcelas.mskDEmis.Text = FormatDateTime(dtEmis.Value, DateFormat.ShortDate)
            ' This value is assigned on the class rather than on the instance, so it applies to
            ' every frmRecebimento.
            Solar.Form.Base.frmRecebimento.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada


            oFormParcelas.dtConfigGeral = dtConfigGeral
            oFormParcelas._pathApp = _pathApp
            oFormParcelas.executavelUninfe = executavelUninfe


            oFormParcelas.permissaoUsuario = permissaoUsuario
            oFormParcelas.DadosEmpresaLogada = DadosEmpresaLogada
            oFormParcelas.LinhaConexao = LinhaConexao


            oFormParcelas.ShowInTaskbar = True


            ' The mode flags are set again just before showing: new-entry mode starts empty, while
            ' search mode is marked as already filled.
            If btnPesquisar.Tag = "nao" Then
                oFormParcelas.toPesquisando = False
                oFormParcelas.temDados = False
            Else
                oFormParcelas.temDados = True
                oFormParcelas.toPesquisando = True
            End If

            oFormParcelas.ShowDialog()

            ' temDados, read after the dialog closes, decides whether the grid is copied into
            ' dtParcelarOperacao, replacing any earlier copy.
            If oFormParcelas.temDados Then
                dtParcelarOperacao = Nothing
                dtParcelarOperacao = New DataTable

                dtParcelarOperacao = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.GetDataTableFromDataGridView(oFormParcelas.dgParcelas)
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' With no NF-e key loaded (sChaveNfe blank), leaving the combo on index 0 moves it to index 2.
    ''' </summary>
    Private Sub cboTipo_Leave(sender As Object, e As EventArgs) Handles cboTipo.Leave
        If sChaveNfe.Trim = "" Then
            If cboTipo.SelectedIndex = 0 Then cboTipo.SelectedIndex = 2
        End If
    End Sub


    ''' <summary>
    ''' On Enter, a positive code in the first five characters loads that person through
    ''' RelacaoPessoaVariavel and moves on to Button2. With a zero or non-numeric prefix, the flow
    ''' ends at the "select a recipient" warning.
    ''' </summary>
    Private Sub txtCCliforAnexo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCCliforAnexo.KeyDown
        If e.KeyCode = Keys.Enter Then

            Dim codigoPesquisado As Integer = 0

            If txtCCliforAnexo.Text.Trim <> "" Then

                Try


                    If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCCliforAnexo.Text.Trim, 5)) > 0 Then
                        codigoPesquisado = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCCliforAnexo.Text.Trim, 5))
                        RelacaoPessoaVariavel(codigoPesquisado)
                        Button2.Focus()
                    Else
                        If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCCliforAnexo.Text.Trim, 5)) > 0 Then
                            ChamaFormPesquisaPessoa()

                            Try
                                txtCCliforAnexo.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(dtPessoa.Rows(0)("CClifor").ToString, 5) & "  " & dtPessoa.Rows(0)("NClifor").ToString
                                Button2.Focus()
                            Catch ex As Exception

                            End Try

                        Else
                            frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes um Destinatário.", 6)
                            frmModalGlobal.ShowDialog()
                        End If
                    End If

                Catch ex As Exception
                    _log = New KeyLog
                    Dim _modulo As String = "Erros View.Fiscal_Fatura"
                    msgLog = "Erro Origem txtCClifor_KeyDown" & vbCrLf & ex.Message & vbCrLf & ex.StackTrace & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                    _log.Log(_pathApp & "\LOG\", msgLog, _modulo)
                    _log = Nothing
                    GC.Collect()
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
                    frmModalGlobal.ShowDialog()
                End Try

            Else
                ' An empty field is filled from dtPessoa row 0 in the layout "00012  NAME". A
                ' missing row raises an error that is silently ignored.
                Try
                    txtCCliforAnexo.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(dtPessoa.Rows(0)("CClifor").ToString, 5) & "  " & dtPessoa.Rows(0)("NClifor").ToString

                    Button2.Focus()
                Catch ex As Exception

                End Try
            End If

            ' Every Enter press ends by re-arming Timer3, which checks the emission date once
            ' more.
            Timer3.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Runs once per enable. It copies the main document number and supplier into the attachment
    ''' fields when they are present, clears the attachment document, resets the type to the first
    ''' option and focuses the NF field.
    ''' </summary>
    Private Sub Timer5_Tick(sender As Object, e As EventArgs) Handles Timer5.Tick
        Timer5.Enabled = False
        If txtDoc.Text.Trim <> "" Then txtNFAnexo.Text = txtDoc.Text.Trim
        If txtCClifor.Text.Trim <> "" Then txtCCliforAnexo.Text = txtCClifor.Text.Trim
        txtDocAnexo.Text = ""
        cboTipoAnexo.SelectedIndex = 0
        txtNFAnexo.Focus()
    End Sub

    ''' <summary>
    ''' The attachment button only delegates to VerificaAnexos.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        VerificaAnexos()
    End Sub

#End Region

End Class
