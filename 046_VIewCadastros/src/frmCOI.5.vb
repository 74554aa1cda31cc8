' Searches, loads and edits internal operation records on this form. The search box and the class
' and type combos feed RelacionaFPG, which fills lstResultado with one line per record. Choosing a
' line parses its first five characters back into a code, and ObterDadosLinhaSelecionada loads
' that record into the edit panel. The Tag strings "sim"/"nao" on btnNovo, btnEditar and
' btnExcluir carry the mode between clicks, and retorno is read after GravarDados or
' ExcluirRegistro to decide whether to reset. The load handler must set passeiPorTudo before
' RelacionaFPG will fill anything.
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core
Imports Cadastro.BLL
Partial Public Class frmCOI
    Inherits System.Windows.Forms.Form

#Region "Prenchimento da TABELA DA CONTAGEREMCIAL"
    ''' <summary>
    ''' Looks up one CST by idCST and copies CST (zero-filled to width 3) and NST from the first
    ''' returned row into txtCSTTP and txtNatOPP. A Nothing table raises ObterRelacaoCSTExceptions,
    ''' which shows the support message. An empty table raises a plain Exception whose text includes
    ''' idCST, so the user sees which value had no match.
    ''' </summary>
    Public Sub DadosDaCST(idCST As String)
        Try
            ObterRelacaoCST = New Cadastro.BLL.ObterRelacaoCSTBo

            Dim tabela As New DataTable
            tabela = ObterRelacaoCST.ObterRelacaoCST(idCST, "")

            If tabela Is Nothing Then Throw New ObterRelacaoCSTExceptions

            If tabela.Rows.Count = 0 Then Throw New Exception("Não Encontramos correspondências em sua base de dados para este parâmetro informado :" & idCST)

            txtCSTTP.Text = ZeroFill(tabela.Rows(0)("CST").ToString, 3)
            txtNatOPP.Text = tabela.Rows(0)("NST").ToString

        Catch ex As ObterRelacaoCSTExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar os registros dos cadastros de Situações Tributárias em sua base de dados." & vbCrLf & "Informe o problema ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ObterRelacaoContaGerencial = Nothing
            GC.Collect()
        End Try

    End Sub
    ''' <summary>
    ''' Shows the account lookup modally and copies the choice into txtCCONTA. CCOnta and NCOnta are
    ''' reset to 0 and "" first, so a dialog closed without a choice leaves Val = 0 and the text box
    ''' is not touched. The wait indicator is closed before ShowDialog so it does not stay up over
    ''' the modal, and it is closed again in Finally for the exception path.
    ''' </summary>
    Public Sub ChamaFormPesquisaContaGerencial()
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormGeneric = New frmConsultaContaGerencial
            oFormGeneric.dtConfigGeral = dtConfigGeral
            oFormGeneric.usuario = usuario
            oFormGeneric.DadosEmpresaLogada = DadosEmpresaLogada
            oFormGeneric.CCOnta = 0
            oFormGeneric.NCOnta = ""
            Wait.BLL.Wait.Close()
            oFormGeneric.ShowDialog()
            If Val(oFormGeneric.CCOnta) > 0 Then
                ' The code comes first and is followed by exactly two spaces and the name, the
                ' same layout ObterDadosLinhaSelecionada builds. Code that later reads txtCCONTA
                ' takes its first five characters as the account code.
                txtCCONTA.Text = ZeroFill(oFormGeneric.CCOnta.ToString, 5) & "  " & oFormGeneric.NCOnta.ToString
            End If
            txtCCONTA.SelectAll()
            txtCCONTA.Focus()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Works like the account lookup, but the CST and NST results are cleared and read through
    ''' frmConsultaCST itself, not through the oFormGeneric2 instance. The lookup form therefore has
    ''' to publish its selection there. When Val(CST) is 0 or the value is blank, the fields keep
    ''' their previous contents.
    ''' </summary>
    Public Sub ChamaFormPesquisaCST()
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormGeneric2 = New frmConsultaCST
            oFormGeneric2.dtConfigGeral = dtConfigGeral
            oFormGeneric2.usuario = usuario
            oFormGeneric2.DadosEmpresaLogada = DadosEmpresaLogada
            frmConsultaCST.CST = ""
            frmConsultaCST.NST = ""
            Wait.BLL.Wait.Close()
            oFormGeneric2.ShowDialog()
            If Val(frmConsultaCST.CST) > 0 Then
                txtCSTTP.Text = ZeroFill(frmConsultaCST.CST.ToString, 3)
                txtNatOPP.Text = frmConsultaCST.NST.ToString
            End If
            txtCSTTP.SelectAll()
            txtCSTTP.Focus()


        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    Public Sub ObterDadosLinhaSelecionada(ByVal linha As Integer)
        If lstResultado.Items.Count > 0 Then
            If Val(linha) < 0 Then
                Exit Sub
            End If
            Dim _CCOI2 As Integer = linha

            If Val(_CCOI2) > 0 Then
                Try

                    _OperacoesInternas = New ObterOperacoesInternasBo
                    dtCOI = _OperacoesInternas.ObterOperacoesInternas(_CCOI2, "", "", "", ObterOperacoesInternasBo.Apenas.Todos, "", ObterOperacoesInternasBo.MostrarNFSe.Todos)
                    If dtCOI.Rows.Count > 0 Then

                        ' These Tags act as mode flags. With btnEditar.Tag = "sim", the next
                        ' Editar click saves instead of unlocking the panel. With btnNovo.Tag =
                        ' "nao", a Novo click starts a new record.
                        btnPesquisar.Tag = "sim"
                        btnNovo.Enabled = False
                        btnEditar.Enabled = True
                        btnEditar.Tag = "sim"
                        btnNovo.Tag = "nao"
                        btnExcluir.Enabled = True
                        pnCadastros.Enabled = True
                        btnEditar.Text = "&Salvar"


                        ' The code is trimmed and left-padded with zeros to five characters, so 42
                        ' becomes "00042".
                        _CCOI = dtCOI.Rows(0)("CCOI").ToString.Trim.PadLeft(5, "0"c)
                        _NCOI = dtCOI.Rows(0)("NCOI").ToString.Trim

                        lblCCoi.Text = "Operação Interna Código :" & dtCOI.Rows(0)("CCOI").ToString.Trim.PadLeft(5, "0"c)
                        txtNCoi.Text = dtCOI.Rows(0)("NCOI").ToString.Trim
                        txtCSTTP.Text = dtCOI.Rows(0)("CSTTP").ToString.Trim
                        txtNatOPP.Text = dtCOI.Rows(0)("NatOPP").ToString.Trim
                        cboClass_.Text = dtCOI.Rows(0)("Class").ToString.Trim
                        ' The Base text goes through isNumero and is then formatted with two
                        ' decimal places, in the current culture's separators.
                        txtBase.Text = FormatNumber(isNumero(dtCOI.Rows(0)("Base").ToString.Trim), 2)
                        txtOBSCOI.Text = dtCOI.Rows(0)("OBSCOI").ToString.Trim
                        Dim Index As Integer
                        ' FindString does a prefix match of the zero-filled cost-centre code
                        ' against the combo items, so those items must start with that code. With
                        ' no match it returns -1, which clears the selection.
                        Index = cboCCusto.FindString(ZeroFill(dtCOI.Rows(0)("CCusto").ToString.Trim, 5))
                        cboCCusto.SelectedIndex = Index
                        ' Only "E" shows ENTRADA. Any other value, including an empty one, shows
                        ' SAÍDA.
                        If dtCOI.Rows(0)("Tipo").ToString.Trim = "E" Then
                            cboTipo_.Text = "ENTRADA"
                        Else
                            cboTipo_.Text = "SAÍDA"
                        End If

                        ' Each flag column is used directly as a Boolean condition and copied onto
                        ' its checkbox.
                        If dtCOI.Rows(0)("NFe") Then
                            chNfe.Checked = True
                        Else
                            chNfe.Checked = False
                        End If

                        If dtCOI.Rows(0)("Fisico") Then
                            chkFisico.Checked = True
                        Else
                            chkFisico.Checked = False
                        End If

                        If dtCOI.Rows(0)("Fiscal") Then
                            chkFiscal.Checked = True
                        Else
                            chkFiscal.Checked = False
                        End If

                        If dtCOI.Rows(0)("AReceber") Then
                            chkAReceber.Checked = True
                        Else
                            chkAReceber.Checked = False
                        End If

                        If dtCOI.Rows(0)("APagar") Then
                            chkAPagar.Checked = True
                        Else
                            chkAPagar.Checked = False
                        End If

                        If dtCOI.Rows(0)("AVista") Then
                            chkAVista.Checked = True
                        Else
                            chkAVista.Checked = False
                        End If

                        If dtCOI.Rows(0)("APrazo") Then
                            chkAPrazo.Checked = True
                        Else
                            chkAPrazo.Checked = False
                        End If

                        If dtCOI.Rows(0)("Comis") Then
                            chkComis.Checked = True
                        Else
                            chkComis.Checked = False
                        End If

                        If dtCOI.Rows(0)("Conv") Then
                            chkConv.Checked = True
                        Else
                            chkConv.Checked = False
                        End If

                        If dtCOI.Rows(0)("Transf") Then
                            chkTransf.Checked = True
                        Else
                            chkTransf.Checked = False
                        End If

                        If dtCOI.Rows(0)("Devol") Then
                            chkDevol.Checked = True
                        Else
                            chkDevol.Checked = False
                        End If

                        If dtCOI.Rows(0)("Diverso") Then
                            chkDiverso.Checked = True
                        Else
                            chkDiverso.Checked = False
                        End If

                        If dtCOI.Rows(0)("CXV") Then
                            chkCXV.Checked = True
                        Else
                            chkCXV.Checked = False
                        End If

                        If dtCOI.Rows(0)("Desab") Then
                            chkDesab.Checked = True
                        Else
                            chkDesab.Checked = False
                        End If

                        ' NFSe is not a stored flag. It is checked whenever the ID column is a
                        ' positive number.
                        If Val(dtCOI.Rows(0)("ID")) > 0 Then
                            chNFSe.Checked = True
                        Else
                            chNFSe.Checked = False
                        End If

                        ' Outgoing ("S") operations show the debit account CContaD1, and every
                        ' other type shows the credit account CContaC1.
                        If dtCOI.Rows(0)("Tipo").ToString.Trim = "S" Then
                            txtCCONTA.Text = dtCOI.Rows(0)("CContaD1").ToString.Trim
                        Else
                            txtCCONTA.Text = dtCOI.Rows(0)("CContaC1").ToString.Trim
                        End If


                        ' The first five characters are read as the account code, and zero or
                        ' non-numeric text clears the box. Otherwise the account name is appended
                        ' after two spaces, so "00123" becomes "00123  " followed by NCOnta. If
                        ' the account is not found, the code is left on its own.
                        If Val(ExtencaoSolar.Left(txtCCONTA.Text.Trim, 5)) = 0 Then
                            txtCCONTA.Text = ""
                        Else
                            Dim ObterRelacaoContaGerencial As New ObterRelacaoContaGerencialBo
                            Dim dtContaGer As New DataTable
                            dtContaGer = ObterRelacaoContaGerencial.ObterRelacaoContaGerencial(0, CInt(Val(ExtencaoSolar.Left(txtCCONTA.Text.Trim, 5))), "", "", "", "", "", "", "", "", Nothing, "")
                            If dtContaGer.Rows.Count > 0 Then
                                txtCCONTA.Text += "  " & dtContaGer.Rows(0)("NCOnta").ToString()
                            End If
                            dtContaGer = Nothing
                            ObterRelacaoContaGerencial = Nothing
                            GC.Collect()
                        End If


                        ' tm2 moves focus to txtNCoi on its next tick, after the tab switch below
                        ' has taken effect.
                        If pnCadastros.Enabled = True Then
                            tm2.Enabled = True
                        End If
                        tabDados.SelectedIndex = 1


                    Else
                        ' This exception is caught by the handler just below, which shows the
                        ' generic lookup-failure message.
                        Throw New ObterOperacoesInternasExceptions("Não encontramos dados para sua solicitação !!!")
                    End If
                Catch ex As ObterOperacoesInternasExceptions
                    frmModalGlobal = New MetroMessageBox("Erro na Consulta!", "Erro na tentativa de buscar informações do cadastro da Operação Interna selecionada.", 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try

            Else
                frmModalGlobal = New MetroMessageBox("Não existem registros selecionado para sua busca.", "Pelo menos um registro deve ser selecionado.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Rebuilds lstResultado from the current filters. The list is cleared before the passeiPorTudo
    ''' check, so an early exit still leaves it empty. _CCOI is assigned only when optCCoi is
    ''' checked. Otherwise the query uses whatever value _CCOI already holds, which
    ''' txtParametro_TextChanged sets to 0 on an empty result and ObterDadosLinhaSelecionada sets to
    ''' the loaded code.
    ''' </summary>
    Public Sub RelacionaFPG()
        lstResultado.Items.Clear()
        If passeiPorTudo = False Then Exit Sub
        Try
            Dim NCOI As String = ""
            Dim [CLass] As String = ""
            Dim TIpo As String = ""
            Try
                If optCCoi.Checked = True Then
                    _CCOI = Val(txtParametro.Text.Trim)
                End If

                If optNCoi.Checked = True Then
                    NCOI = txtParametro.Text.Trim
                End If

                If cboClass.Text.Trim <> "TODAS" Then
                    [CLass] = cboClass.Text.Trim
                End If

                If cboTipo.Text.Trim <> "TODOS" Then
                    Select Case cboTipo.Text.Trim
                        Case "SAIDAS" : TIpo = "S"
                        Case Else : TIpo = "E"
                    End Select
                End If

                _OperacoesInternas = New ObterOperacoesInternasBo
                Dim dtOperacoesInternas As New DataTable
                dtOperacoesInternas = _OperacoesInternas.ObterOperacoesInternas(_CCOI, NCOI, [CLass], TIpo, ObterOperacoesInternasBo.Apenas.Todos, "", ObterOperacoesInternasBo.MostrarNFSe.Todos)

                If dtOperacoesInternas Is Nothing Then Throw New ObterOperacoesInternasExceptions
                For Each row As DataRow In dtOperacoesInternas.Rows
                    ' Each line is the zero-filled code, then " - ", then the name through AlinT
                    ' with width 60, then the type. lstResultado_DoubleClick parses exactly the
                    ' first five characters back into the code.
                    Dim str As String = String.Format("{0} - {1} {2} ", ZeroFill(row("CCOi").ToString, 5), AlinT(row("NCOI").ToString, 60), row("Tipo").ToString)
                    lstResultado.Items.Add(str)
                Next


            Catch ex As ObterOperacoesInternasExceptions
                ' VerificaDados runs in both the Catch and the Finally, so the empty-list label is
                ' updated whether the query failed or not. The exception raised for a Nothing
                ' table is absorbed here, while any other exception reaches the outer handler.
                VerificaDados()
            Finally
                VerificaDados()
            End Try

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro na Consulta de Operações Internas", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

    End Sub

    ''' <summary>
    ''' The "no results" label is visible only while the list has no items.
    ''' </summary>
    Private Sub VerificaDados()
        If lstResultado.Items.Count = 0 Then
            lblMensagem.Visible = True
        Else
            lblMensagem.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Down moves into the result list, and Enter opens the selected line as if it were
    ''' double-clicked.
    ''' </summary>
    Private Sub txtParametro_KeyDown(sender As Object, e As KeyEventArgs) Handles txtParametro.KeyDown
        If e.KeyCode = Keys.Down Then
            lstResultado.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            lstResultado_DoubleClick(Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Parses the leading five characters of the selected line as the code, so "00042 - ..." loads
    ''' operation 42. Blank selection text is ignored.
    ''' </summary>
    Private Sub lstResultado_DoubleClick(sender As Object, e As EventArgs) Handles lstResultado.DoubleClick
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.Trim = "" Then Exit Sub
            Dim CCEbcm As Integer = CInt(ExtencaoSolar.Left(lstResultado.Text.ToString, 5))
            ObterDadosLinhaSelecionada(CCEbcm)
        End If
    End Sub

    ''' <summary>
    ''' Enter opens the current line. Up on the first line returns focus to the search box with its
    ''' text selected.
    ''' </summary>
    Private Sub lstResultado_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstResultado.KeyDown
        If e.KeyCode = Keys.Enter Then
            If lstResultado.Items.Count > 0 Then
                lstResultado_DoubleClick(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.Up Then
            If lstResultado.SelectedIndex = 0 Then
                txtParametro.Focus()
                txtParametro.SelectAll()
            End If

        End If
    End Sub

    Private Sub frmConsultaLocais_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Control.CheckForIllegalCrossThreadCalls = False
        RelacaoCentroDecustos(0)
        LimparControles(True, 0)
        lblUsuario.Text += usuario.NUsuario.ToString
        Try
            Dim version As Version = My.Application.Info.Version
            ' When company data cannot be read, the Catch falls back to showing only the assembly
            ' version.
            lblVersao.Text = "Versão:  " & Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            version = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString
        End Try
        cboClass.Text = "TODAS"
        cboTipo.Text = "TODOS"
        ChecarPermissaoUsuarioModulo()
        tabDados.SelectedIndex = 0
        fade_in()
        PFormataGridView2()
        PFormataGridView1()
        tm1.Enabled = True
        VerificaDadosDataGrid()
        VerificaDadosDataGrid2()
        passeiPorTudo = True
        RelacionaFPG()
    End Sub
    ''' <summary>
    ''' A one-shot timer. It turns itself off and focuses the search box only if the search tab is
    ''' still selected.
    ''' </summary>
    Private Sub tm1_Tick_1(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        If tabDados.SelectedIndex = 0 Then
            txtParametro.Focus()
        End If
    End Sub

    ''' <summary>
    ''' A one-shot timer that turns itself off and moves focus to the name field.
    ''' </summary>
    Private Sub tm2_Tick(sender As Object, e As EventArgs) Handles tm2.Tick
        tm2.Enabled = False
        txtNCoi.Focus()
    End Sub

    ''' <summary>
    ''' Runs on the UI thread with opacity steps 0, 0.5 and 1.0. The next value, 1.5, exceeds 1.1
    ''' and ends the loop, so the fade takes three refreshes about 2 ms apart.
    ''' </summary>
    Sub fade_in()
        Dim op As Double = 0
        Do
            Me.Opacity = op
            Me.Refresh()
            Threading.Thread.Sleep(2)
            op += 0.5
        Loop Until op > 1.1
    End Sub
    ''' <summary>
    ''' The minimum search length comes from the dtConfigGeral row with CHAVE = 61, column Dados;
    ''' without that row QTD stays 0 and every keystroke searches. With QTD = 3, typing "AB" does
    ''' not search, "ABC" does, and clearing the box searches again to show everything.
    ''' </summary>
    Private Sub txtParametro_TextChanged(sender As Object, e As EventArgs) Handles txtParametro.TextChanged
        Try
            Dim QTD As Integer = 0
            Dim f As String = "CHAVE = 61"
            Dim dv As DataView = New DataView(dtConfigGeral)
            dv.RowFilter = f
            If dv.Count > 0 Then
                QTD = dv.Item(0).Row("Dados").ToString()
            End If

            If txtParametro.Text.Trim.Length >= QTD OrElse txtParametro.Text.Trim.Length = 0 Then
                RelacionaFPG()
            End If

            ' The first line is preselected so Enter in the search box loads it at once. An empty
            ' result clears the shared code and name.
            If lstResultado.Items.Count > 0 Then
                lstResultado.SetSelected(0, True)
            Else
                _CCOI = 0
                _NCOI = ""
            End If
        Catch ex As ObterOperacoesInternasExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbCrLf & txtParametro.Text.Trim & vbCrLf & "Se o problema persistir." & vbCrLf & "Informe ao Suporte.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try


    End Sub
    ''' <summary>
    ''' Changing the class filter re-runs the search and returns focus to the search box.
    ''' </summary>
    Private Sub cboTDoc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboClass.SelectedIndexChanged
        RelacionaFPG()
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    ''' <summary>
    ''' Changing the type filter re-runs the search and returns focus to the search box.
    ''' </summary>
    Private Sub MetroComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTipo.SelectedIndexChanged
        RelacionaFPG()
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    Private Sub optNCoi_Click(sender As Object, e As EventArgs) Handles optNCoi.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    Private Sub optCCoi_Click(sender As Object, e As EventArgs) Handles optCCoi.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    Private Sub frmCOI_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

    End Sub

    ''' <summary>
    ''' Resets to search mode: the fields are cleared, the panel is locked, the list is reloaded and
    ''' the view returns to the search tab, with tm1 restoring focus. Exceptions are not shown; the
    ''' wait indicator is just closed in both the Catch and the Finally. optNCoi is checked at the
    ''' end, so the next typed text searches by name.
    ''' </summary>
    Private Sub btnPesquisar_Click(sender As Object, e As EventArgs) Handles btnPesquisar.Click
        Try
            Wait.BLL.Wait.Show("Aguarde preparando pesquisa...!")

            LimparControles(True, 0)
            pnCadastros.Enabled = False
            RelacionaFPG()

            btnPesquisar.Tag = "sim"

            tabDados.SelectedIndex = 0
            tm1.Enabled = True
            txtParametro.SelectAll()
            optNCoi.Checked = True
        Catch ex As Exception
            Wait.BLL.Wait.Close()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Deletion requires Permis04 in the first permission row. Only a No answer to the confirmation
    ''' cancels; any other dialog result goes on to delete.
    ''' </summary>
    Private Sub btnExcluir_Click(sender As Object, e As EventArgs) Handles btnExcluir.Click
        If Not permissaoUsuario.Rows(0)("Permis04") Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Registro ?", 5, 0, "", "", False, False, "")
        frmModalGlobal.ShowDialog()
        Select Case frmModalGlobal.DialogResult
            Case Windows.Forms.DialogResult.No
                btnExcluir.Tag = "nao"
                Me.Select()
                Exit Sub
        End Select
        btnExcluir.Tag = "sim"
        ' The Tag is set to "sim" on the line above, so this test always passes once the
        ' confirmation has not returned No.
        If btnExcluir.Tag = "sim" Then
            ExcluirRegistro()
            ' retorno is set by ExcluirRegistro. Only on success is the form cleared and the list
            ' reloaded without the deleted record.
            If retorno = True Then
                LimparControles(True, 0)
                txtParametro.Text = ""
                tabDados.SelectedIndex = 0
                RelacionaFPG()
                pnCadastros.Enabled = False
            End If
        End If
    End Sub


    ''' <summary>
    ''' Requires Permis03 and works in two steps through the Tag. From "nao" it unlocks the panel
    ''' and turns the button into Salvar. From "sim" it calls GravarDados, and when retorno is True
    ''' it restores the Editar caption and clears the form.
    ''' </summary>
    Private Sub btnEditar_Click(sender As Object, e As EventArgs) Handles btnEditar.Click
        If Not permissaoUsuario.Rows(0)("Permis03") Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        If btnEditar.Tag = "nao" Then
            btnEditar.Tag = "sim"
            txtNCoi.Focus()
            pnCadastros.Enabled = True
            btnEditar.Text = "&Salvar"
        ElseIf btnEditar.Tag = "sim" Then
            GravarDados()
            If retorno = True Then
                btnEditar.Text = "&Editar"
                LimparControles(True, 0)
                pnCadastros.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Requires Permis02. From "nao" it clears the form for a new record with LimparControles(True,
    ''' 1), unlocks the panel and lets tm2 focus the name field. From "sim" it saves through
    ''' GravarDados and clears the form when retorno is True.
    ''' </summary>
    Private Sub btnNovo_Click(sender As Object, e As EventArgs) Handles btnNovo.Click
        If Not permissaoUsuario.Rows(0)("Permis02") Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        If btnNovo.Tag = "nao" Then
            LimparControles(True, 1)
            btnNovo.Tag = "sim"
            txtNCoi.Focus()
            pnCadastros.Enabled = True
            tm2.Enabled = True
            btnNovo.Text = "&Salvar"

        ElseIf btnNovo.Tag = "sim" Then
            GravarDados()

            If retorno = True Then
                LimparControles(True, 0)
                pnCadastros.Enabled = False

            End If
        End If
    End Sub

    ''' <summary>
    ''' Reloads the cost-centre combo, for example after centres have been added in the form opened
    ''' below.
    ''' </summary>
    Private Sub MetroButton4_Click(sender As Object, e As EventArgs) Handles MetroButton4.Click
        RelacaoCentroDecustos(0)
    End Sub

    ''' <summary>
    ''' Opens the cost-centre form without blocking this one. dt_uninfeEmpresaSelecionada is
    ''' assigned through the frmCentroDeCustos type name, while every other setting goes on the frm
    ''' instance that is shown.
    ''' </summary>
    Private Sub btnNovoCentroDeCustos_Click(sender As Object, e As EventArgs) Handles btnNovoCentroDeCustos.Click
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim frm As New frmCentroDeCustos
        frmCentroDeCustos.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        frm.dtConfigGeral = dtConfigGeral
        frm._pathApp = Me._pathApp
        frm.executavelUninfe = executavelUninfe
        frm.permissaoUsuario = permissaoUsuario
        frm.usuario = usuario
        frm.DadosEmpresaLogada = DadosEmpresaLogada
        frm.LinhaConexao = LinhaConexao
        frm.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        frm.ShowInTaskbar = True
        frm.Show()

        Wait.BLL.Wait.Close()
    End Sub


    ''' <summary>
    ''' Enter in the cost-centre combo moves focus to whichever button is in save mode, checking
    ''' Novo before Editar.
    ''' </summary>
    Private Sub cboCCusto_KeyDown(sender As Object, e As KeyEventArgs) Handles cboCCusto.KeyDown
        If e.KeyCode = Keys.Enter Then
            If btnNovo.Tag = "sim" Then
                btnNovo.Focus()
            ElseIf btnEditar.Tag = "sim" Then
                btnEditar.Focus()
            End If
        End If
    End Sub

End Class
