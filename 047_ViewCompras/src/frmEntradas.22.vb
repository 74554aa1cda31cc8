' Event handlers for a purchase-entry form that take an internal operation (COI), a person and a
' product from text boxes and load each into the form's shared tables. On Enter, each box reads a
' numeric code from the start of its text and calls the matching loader: RelacaoCOI,
' RelacaoPessoa, or ObterRelacaoProdutos_2Bo followed by DadosProduto_DATAVIEW. An empty box opens
' a search form instead. The loaded tables dtCOI and dtPessoa feed the hover tooltips. Control
' then passes to timers: Timer3 and tm2 after COI or person entry, and Timer2 after a product is
' found, which fills in default quantities and moves focus. Errors in these handlers are written
' to a log under _pathApp and shown in a MetroMessageBox.
Imports Cadastro.BLL
Imports Solar
Imports Solar.Core.Utils
Imports Key.LOG
Imports System.Globalization
Imports NFe.Classes

Partial Public Class frmEntradas
    Inherits System.Windows.Forms.Form

    'Mensagem e Caixa de Dialogo LOG

#Region "Configurações Nota Fiscal Eletronica do Form"

    ''' <summary>
    ''' Shared, so every instance of the form sees the same table. The footer buttons copy it into
    ''' the shared field of the same name on the forms they open.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As DataTable
#End Region
#Region " CONTROLES PARA O COI "

    ''' <summary>
    ''' Only Enter is handled. Whatever happens in the lookup, the last step either starts Timer3,
    ''' when a person is already filled in, or sends focus to the person box.
    ''' </summary>
    Private Sub cboCOi_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboCOi.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim codigo As Integer = 0
            If cboCOi.Text.Trim <> "" Then
                Try
                    ' Only the first five characters are parsed, matching the "00012-Name" layout
                    ' used for codes in this form. For "00012-Venda", Val("00012") gives 12 and
                    ' RelacaoCOI(12, True, True) runs. Val stops at the first non-digit, so
                    ' "12-AB" also yields 12.
                    If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.left(cboCOi.Text.Trim, 5)) > 0 Then
                        codigo = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.left(cboCOi.Text.Trim, 5))
                        RelacaoCOI(codigo, True, True)
                    Else
                        If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.left(cboCOi.Text.Trim, 5)) > 0 Then
                            ChamaFormPesquisaCOI(False)
                        Else
                            ' A prefix that does not read as a positive number, such as "ABCDE",
                            ' gives Val 0 and ends here with a warning.
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Complete as informações.", "Selecione antes uma Operação Interna.", 6)
                            frmModalGlobal.ShowDialog()
                        End If
                    End If
                Catch ex As Exception
                    ' The log entry joins the handler name, message, stack trace, application user
                    ' code and name, Windows user and timestamp with "|". It goes under
                    ' _pathApp\LOG\ with this log name, and the logger is released before the
                    ' error is shown to the user.
                    _log = New KeyLog()
                    Dim nomeAappParaLOG As String = "Erros View.Compras"
                    msgLog = "Erro Origem cboCOi_KeyDown" & vbNewLine & ex.Message & vbNewLine & ex.StackTrace & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(DateTime.Now, DateFormat.GeneralDate)
                    _log.Log(_pathApp & "\LOG\", msgLog, nomeAappParaLOG)
                    _log = Nothing
                    GC.Collect()
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2)
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ' An empty box opens the COI search with False instead of parsing.
                ChamaFormPesquisaCOI(False)
            End If
            ' Timer3 is started only when a person code already exists. Otherwise the user is sent
            ' to fill it in first.
            If txtCClifor.Text.Trim <> "" Then
                Timer3.Enabled = True
            Else
                txtCClifor.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clearing the text swaps in an empty DataTable rather than leaving Nothing.
    ''' picInfoCoi_MouseHover reads dtCOI.Rows.Count, which needs a non-null table.
    ''' </summary>
    Private Sub cboCOi_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCOi.TextChanged
        If cboCOi.Text.Trim = "" Then
            picInfoCoi.Visible = False
            dtCOI = Nothing
            dtCOI = New DataTable
        End If
    End Sub

    ''' <summary>
    ''' Setting Text to "" also raises cboCOi_TextChanged when the box was not already empty, so the
    ''' reset below runs twice in that case. Both runs leave the same result.
    ''' </summary>
    Private Sub SolarUIButtonRodape4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SolarUIButtonRodape4.Click
        cboCOi.Text = ""
        picInfoCoi.Visible = False
        dtCOI = Nothing
        dtCOI = New DataTable
        cboCOi.Focus()
    End Sub

#End Region

#Region " BOTÕES RODAPÉ DO FORMULÁRIO "

    ''' <summary>
    ''' Opens the COI registration form without blocking, handing it this form's session, connection
    ''' and UniNFe settings. The wait indicator closes as soon as Show returns, so it only covers
    ''' building the form.
    ''' </summary>
    Private Sub SolarUIButtonRodape1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SolarUIButtonRodape1.Click
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim diplay As New View.Cadastros.frmCOI
        ' Assigned through the type name because the field is shared on frmCOI, not per instance.
        Cadastros.frmCOI.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        diplay.dtConfigGeral = dtConfigGeral
        diplay._pathApp = _pathApp
        diplay.executavelUninfe = executavelUninfe
        diplay.permissaoUsuario = permissaoUsuario
        diplay.usuario = usuario
        diplay.DadosEmpresaLogada = DadosEmpresaLogada
        diplay.LinhaConexao = LinhaConexao
        diplay.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        diplay.ShowInTaskbar = True
        diplay.Show()
        Wait.BLL.Wait.Close()
    End Sub

    ''' <summary>
    ''' Same hand-off as the COI button, but it opens the person registration form.
    ''' </summary>
    Private Sub SolarUIButtonRodape2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SolarUIButtonRodape2.Click
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim diplay As New View.Cadastros.frmPessoas
        Cadastros.frmPessoas.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        diplay.dtConfigGeral = dtConfigGeral
        diplay._pathApp = _pathApp
        diplay.executavelUninfe = executavelUninfe
        diplay.permissaoUsuario = permissaoUsuario
        diplay.usuario = usuario
        diplay.DadosEmpresaLogada = DadosEmpresaLogada
        diplay.LinhaConexao = LinhaConexao
        diplay.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        diplay.ShowInTaskbar = True
        diplay.Show()
        Wait.BLL.Wait.Close()
    End Sub

#End Region

#Region " CONTROLES PARA O COMPONENTE PESSOA "

    ''' <summary>
    ''' Builds the tooltip from the first row of dtPessoa only. With no rows, the tooltip keeps
    ''' whatever text it last had.
    ''' </summary>
    Private Sub picInfoCliente_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picInfoCliente.MouseHover
        If dtPessoa.Rows.Count > 0 Then
            Dim stringInfo As String = "Dados do Cliente : " & Me.txtCClifor.Text & vbNewLine & dtPessoa.Rows(0)("Fant").ToString() & vbNewLine
            ' CGC is shown when it has text, otherwise CPF. If reading CGC throws, the Catch falls
            ' back to CPF, so the tooltip is still built.
            Try
                If dtPessoa.Rows(0)("CGC").ToString().Trim <> "" Then
                    stringInfo &= dtPessoa.Rows(0)("CGC").ToString() & vbNewLine
                Else
                    stringInfo &= dtPessoa.Rows(0)("CPF").ToString() & vbNewLine
                End If
            Catch ex As Exception
                stringInfo &= dtPessoa.Rows(0)("CPF").ToString() & vbNewLine
            End Try
            ' The IE line is added only when the value is not empty, so people without one get no
            ' blank line.
            If Not String.IsNullOrEmpty(dtPessoa.Rows(0)("IE").ToString()) Then
                stringInfo &= dtPessoa.Rows(0)("IE").ToString() & vbNewLine
            End If
            stringInfo &= "---------------------------------------------------" & vbNewLine
            stringInfo &= dtPessoa.Rows(0)("End").ToString() & vbNewLine
            stringInfo &= dtPessoa.Rows(0)("Bair").ToString() & vbNewLine
            stringInfo &= dtPessoa.Rows(0)("Cid").ToString() & "-" & dtPessoa.Rows(0)("UF").ToString() & vbNewLine
            stringInfo &= dtPessoa.Rows(0)("Fone1").ToString() & vbNewLine
            stringInfo &= "---------------------------------------------------"
            ToolTip1.SetToolTip(picInfoCliente, stringInfo)
        End If
    End Sub

#End Region

#Region "COI MOVIMENTO"


    ''' <summary>
    ''' Each true flag in the first dtCOI row adds one line. For example, Apagar true, Fisico true
    ''' and Tipo "E" add "Contas à Pagar" and "Entrada no  Estoque FÍSICO". Any Tipo other than "E"
    ''' uses the "Saída de" wording.
    ''' </summary>
    Private Sub picInfoCoi_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picInfoCoi.MouseHover
        If dtCOI.Rows.Count > 0 Then
            Dim stringInfo As String = "A operação interna " & Me.cboCOi.Text & vbNewLine
            stringInfo &= "Está previamente configurada para movimentar." & vbNewLine
            stringInfo &= "---------------------------------------------------" & vbNewLine
            If CBool(dtCOI.Rows(0)("Areceber")) Then
                stringInfo &= "Contas à Receber" & vbNewLine
            End If
            If CBool(dtCOI.Rows(0)("Apagar")) Then
                stringInfo &= "Contas à Pagar" & vbNewLine
            End If
            If CBool(dtCOI.Rows(0)("CXV")) Then
                stringInfo &= "Movimento de Caixa" & vbNewLine
            End If
            If CBool(dtCOI.Rows(0)("Comis")) Then
                stringInfo &= "Comissão" & vbNewLine
            End If
            If CBool(dtCOI.Rows(0)("Fisico")) Then
                stringInfo += IIf(dtCOI.Rows(0)("Tipo").ToString() = "E", "Entrada no ", "Saída de") & " Estoque FÍSICO" & vbNewLine
            End If
            If CBool(dtCOI.Rows(0)("Fiscal")) Then
                stringInfo += IIf(dtCOI.Rows(0)("Tipo").ToString() = "E", "Entrada no ", "Saída de") & " Estoque FISCAL" & vbNewLine
            End If
            stringInfo &= "---------------------------------------------------"
            ToolTip1.SetToolTip(picInfoCoi, stringInfo)
        End If
    End Sub
#End Region

#Region "PESSOA NOTA"
    ''' <summary>
    ''' Same five-character prefix parsing as the COI box. A found code also starts tm2 right after
    ''' RelacaoPessoa.
    ''' </summary>
    Private Sub txtCClifor_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCClifor.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim codigo As Integer = 0
            If txtCClifor.Text.Trim <> "" Then
                Try
                    ' "00042-Fornecedor" gives Val("00042") = 42, and RelacaoPessoa(42, "", "",
                    ' "") runs.
                    If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.left(txtCClifor.Text.Trim, 5)) > 0 Then
                        codigo = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.left(txtCClifor.Text.Trim, 5))
                        RelacaoPessoa(codigo, "", "", "")
                        tm2.Enabled = True
                    Else
                        If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.left(txtCClifor.Text.Trim, 5)) > 0 Then
                            ChamaFormPesquisaPessoa()
                        Else
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Complete as informações.", "Selecione antes um Destinatário.", 6)
                            frmModalGlobal.ShowDialog()
                        End If
                    End If
                Catch ex As Exception
                    _log = New KeyLog()
                    Dim nomeAappParaLOG As String = "Erros View.Fiscal_Fatura"
                    msgLog = "Erro Origem txtCClifor_KeyDown" & vbNewLine & ex.Message & vbNewLine & ex.StackTrace & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(DateTime.Now, DateFormat.GeneralDate)
                    _log.Log(_pathApp & "\LOG\", msgLog, nomeAappParaLOG)
                    _log = Nothing
                    GC.Collect()
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2)
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ChamaFormPesquisaPessoa()
            End If
            ' Unlike the COI handler, Timer3 is started after every Enter here, whether or not a
            ' person was loaded.
            Timer3.Enabled = True
        End If
    End Sub
#End Region

#Region "Relação Produto"

    ''' <summary>
    ''' With an empty box, Enter opens the product search. Otherwise the text is read either as a
    ''' code or as a reference, depending on configuration key 607.
    ''' </summary>
    Private Sub txtRef_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRef.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtRef.Text.Trim = "" Then
                Try
                    ChamaFormPesquisaProduto(True, True)
                Catch ex As Exception
                    _log = New KeyLog()
                    Dim nomeAappParaLOG As String = "Erros View.Fiscal_Fatura"
                    msgLog = "Erro Origem txtRef_KeyDown" & vbNewLine & ex.Message & vbNewLine & ex.StackTrace & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(DateTime.Now, DateFormat.GeneralDate)
                    _log.Log(_pathApp & "\LOG\", msgLog, nomeAappParaLOG)
                    _log = Nothing
                    GC.Collect()
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2)
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                If txtRef.Text.Trim() = "" Then
                    Exit Sub
                End If
                Dim codigo As Integer = 0
                Dim referencia As String = ""
                If txtRef.Text.Trim() <> "" Then
                    ' The filter stays on dv after this handler, so later code reading dv sees
                    ' only the 607 row unless it sets its own filter.
                    filtro = "CHAVE = 607"
                    dv.RowFilter = filtro
                    If dv.Count > 0 Then
                        ' When key 607 holds "1", characters 2 to 6 are taken as the product code,
                        ' so "P00123X" gives "00123", which becomes 123. Any other setting, or a
                        ' missing 607 row, searches by the full text as a reference.
                        If dv.Item(0).Row("Dados").ToString() = "1" Then
                            codigo = Mid(txtRef.Text.Trim, 2, 5)
                        Else
                            referencia = txtRef.Text.Trim
                        End If
                    Else
                        referencia = txtRef.Text.Trim
                    End If
                Else
                    codigo = Val(txtCProd.Text)
                End If
                ' Stops quietly when neither a positive code nor a reference came out of the text.
                If (Val(codigo) <= 0 AndAlso referencia.Trim = "") Then
                    Exit Sub
                End If

                Dim obj As New ObterRelacaoProdutos_2Bo
                ' Only one of the two search values is really used. In reference mode codigo stays
                ' 0, and in code mode referencia stays "".
                dtProduto = obj.ObterRelacaoProdutos(LinhaConexao, "", Val(codigo), "", referencia)
                obj = Nothing
                GC.Collect()
                If dtProduto.Rows.Count > 0 Then
                    'Aqui eu consegui retornando uma referencia poderei adicionar 
                    'na relação aprtir de agora sem precisar acessar outro form para 
                    'isso
                    DadosProduto_DATAVIEW(codigo, referencia, True, dtProduto)
                    ' dtProduto is re-checked after being handed to DadosProduto_DATAVIEW. If it
                    ' comes back empty, the product fields are cleared and the key is marked
                    ' handled instead of continuing to Timer2.
                    If dtProduto.Rows.Count() = 0 Then 'não achou pelo nome pesquisado
                        LimpaCamposProduto()
                        e.Handled = True
                        Exit Sub
                    End If
                    ' Timer2 applies the default quantities and moves focus after this key handler
                    ' has returned.
                    Timer2.Enabled = True
                Else
                    ' The message names the reference when one was typed, otherwise the numeric
                    ' code.
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Verifique !!!", "Verifique com o departamento de compras porque o produto" & vbNewLine & IIf(referencia <> "", referencia, codigo) & vbNewLine & _
                    "Não foi localizado em sua base de dados." & vbNewLine & _
                    "Este produto não será incluído na relação.", 6)

                    frmModalGlobal.ShowDialog()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' KeyPress fires before the typed character reaches the box. So the first key pressed into an
    ''' empty box clears the product fields left from the last product.
    ''' </summary>
    Private Sub txtCProd_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCProd.KeyPress
        If txtCProd.Text.Trim = "" Then
            LimpaCamposProduto()
        End If
    End Sub

    ''' <summary>
    ''' On an empty box, a person must be chosen before the product search opens. When the box has
    ''' text, Val of that text is the product code, so "12abc" looks up 12.
    ''' </summary>
    Private Sub txtCProd_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCProd.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtCProd.Text.Trim = "" Then
                Try
                    Dim conta As Integer = 0
                    ' Each pass shows a warning and opens the person search. conta rises after
                    ' each failed pass and the check is conta > 3, so the fourth failure clears
                    ' the whole form via btnLimpar_Click and leaves the handler.
                    While txtCClifor.Text.Trim = ""
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Vamos fazer o procedimento correto.", "Primeiro você deve selecionar uma pessoa.!!!", 6)
                        frmModalGlobal.ShowDialog()
                        ChamaFormPesquisaPessoa()

                        If dtPessoa.Rows.Count > 0 Then
                            ' Fills the box in the same "00042-Name" layout that
                            ' txtCClifor_KeyDown parses: a code zero-filled to five digits, a
                            ' dash, then the trimmed name.
                            txtCClifor.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(dtPessoa.Rows(0)("CClifor").ToString(), 5) & "-" & dtPessoa.Rows(0)("NClifor").ToString().Trim()
                        End If
                        If txtCClifor.Text.Trim <> "" Then
                            Exit While
                        End If
                        conta += 1
                        If conta > 3 Then
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Está ficando cansativo não ?", "Vamos deixar você tentar novamente mais tarde.", 6)
                            frmModalGlobal.ShowDialog()
                            btnLimpar_Click(Nothing, Nothing)
                            Exit Sub
                        End If
                    End While
                    ' Reached only once txtCClifor has text, either from before or from the loop
                    ' above.
                    ChamaFormPesquisaProduto(True, True)
                Catch ex As Exception
                    _log = New KeyLog()
                    Dim nomeAappParaLOG As String = "Erros View.Fiscal_Fatura"
                    msgLog = "Erro Origem txtCProd_KeyDown" & vbNewLine & ex.Message & vbNewLine & ex.StackTrace & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(DateTime.Now, DateFormat.GeneralDate)
                    _log.Log(_pathApp & "\LOG\", msgLog, nomeAappParaLOG)
                    _log = Nothing
                    GC.Collect()
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2)
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                Dim obj As New ObterRelacaoProdutos_2Bo
                dtProduto = obj.ObterRelacaoProdutos(LinhaConexao, "", Val(txtCProd.Text))
                obj = Nothing
                GC.Collect()
                If dtProduto.Rows.Count > 0 Then
                    'agora que sabemos que tem este produto e ele será incluso na relação 
                    'vamos pegar os dados deste produto e enviar para o DataView que é nosso
                    'Grid
                    DadosProduto_DATAVIEW(txtCProd.Text, "", True, dtProduto)
                    ' Same post-check as in txtRef_KeyDown, since DadosProduto_DATAVIEW receives
                    ' dtProduto.
                    If dtProduto.Rows.Count() = 0 Then 'não achou pelo nome pesquisado
                        LimpaCamposProduto()
                        e.Handled = True
                        Exit Sub
                    End If
                    Timer2.Enabled = True
                Else
                    ' The message shows Val of the typed text, so "12abc" is reported as 12.
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Verifique !!!", "Verifique com o departamento de compras porque o produto" & vbNewLine & Val(txtCProd.Text) & vbNewLine & _
                    "Não foi localizado em sua base de dados." & vbNewLine & _
                    "Este produto não será incluído na relação.", 6)
                    frmModalGlobal.ShowDialog()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Disables itself first so each Enable gives exactly one tick.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Timer2.Enabled = False
        ' Package quantity and quantity each default to "1,00", with a comma decimal, when
        ' isNumero gives zero or less for the current text. Values already typed are kept, and
        ' both can still be edited once focus reaches txtQEmb.
        If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtQEmb.Text.Trim) <= 0 Then
            txtQEmb.Text = "1,00"
        End If
        'se o Quantitativo estiver zerado ele seta como 1 (ainda posso manipular)
        If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtQuant.Text.Trim) <= 0 Then
            txtQuant.Text = "1,00"
        End If
        txtQEmb.Focus()
    End Sub

#End Region

End Class
