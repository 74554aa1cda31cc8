' Maintains a product registration form. It lists the supplier XML product codes linked to the
' current product, deletes one of those links, resets the registration controls to defaults read
' from the general configuration table, loads the user's permissions for the module, and rebuilds
' the product search list by filtering a DataView. Business calls create a BLL object, use it, and
' release it in a Finally block followed by GC.Collect. The XML methods take the product code as
' Val of Right(lblCprod text, 5), so the "00000" that LimparControles writes gives a code of zero.
' Relaciona can also run from a one-shot timer that hands control back to the UI thread.
#Region "IMPORTACOES"
Imports Key.Entidades
Imports Cadastro.BLL
Imports Financeiro.BLL
Imports GENERIC.BLL
Imports System.Data
Imports System.Data.DataTable
Imports System.IO.File
Imports RPT.Ficha.Pessoa
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DirectX.Capture
Imports Key.BLL
Imports Loguin.Entidades
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports NFe.Classes
Imports System.Reflection
Imports System.Timers
Imports System.Threading

#End Region

Partial Public Class frmProduto
    Inherits System.Windows.Forms.Form

#Region "PROPRIEDADES"


    'metodos ou procedimentos chamados de acordo com a chamada do Presenter

    '********LOGS PARA AUDITORIA DO APLICATIVO

#End Region

    ''' <summary>
    ''' Rebuilds txtProdXML from the links stored for the product shown in lblCprod. The list is
    ''' cleared first, so a blank label leaves it empty.
    ''' </summary>
    Public Sub RelacionaProdutosXML()
        Me.txtProdXML.Items.Clear()
        If lblCprod.Text.Trim = "" Then
            Exit Sub
        End If
        Try
            Dim cProd As Integer = 0
            Dim _CodProdXML As Integer = 0
            Dim codEmpresa_ As String = ""
            ' Val yields 0 when the text is not numeric, so a malformed label is sent to the
            ' lookup as product 0.
            cProd = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(lblCprod.Text.Trim, 5))

            Me._ObterRelacaoProdXML = New ObterRelacaoProdXMLBo
            Dim _dtTodosProdutosXML As New DataTable
            ' The XML code is fixed at 0 and the company at an empty string, so the product code
            ' is the only value that varies.
            _dtTodosProdutosXML = Me._ObterRelacaoProdXML.ObterProdXML(_CodProdXML, cProd, codEmpresa_)
            ' An empty or missing result is turned into ObterRelacaoProdXMLExceptions so that it
            ' lands in the handler below, which just leaves the list empty without showing a
            ' message.
            If _dtTodosProdutosXML Is Nothing OrElse _dtTodosProdutosXML.Rows.Count = 0 Then
                Throw New ObterRelacaoProdXMLExceptions
            End If
            Dim _NProdXml As String = ""
            For Each row As DataRow In _dtTodosProdutosXML.Rows
                _NProdXml = row("CPRodForn").ToString
                Me.txtProdXML.Items.Add(_NProdXml)
            Next

        Catch ex As ObterRelacaoProdXMLExceptions
            Me.txtProdXML.Items.Clear()
        Finally
            Me._ObterRelacaoProdXML = Nothing
            GC.Collect()
        End Try
    End Sub

#Region "IMPLEMENTAÇÃO DE MÉTODOS ABAIXO HERDADOS DE frmprodutos_item.vb"

    ''' <summary>
    ''' Deletes the link between the selected product and the supplier code typed or chosen in
    ''' txtProdXML, writes an audit log line, and returns the shared retorno flag. The flag stays
    ''' False when validation, the deletion or anything else fails.
    ''' </summary>
    Public Function ExcluirProdutoXML()
        retorno = False
        Try
            Try
                Dim cProd As Integer = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(lblCprod.Text.Trim, 5))
                Dim nProdXML As String = txtProdXML.Text.Trim

                ' The checks run in order: the product first, then the link. Each message reaches
                ' the user through whichever handler below matches the exception type, and both
                ' handlers show ex.Message in a modal box.
                If Val(cProd) = 0 Then
                    Throw New ExcluirProdXMLExceptions("Você precisa selecionar antes um Produto para prosserguir !!!.")
                End If
                If nProdXML.Trim = "" Then
                    Throw New ExcluirProdXMLExceptions("Você precisa selecionar antes um VÍNCULO de Produto para prosserguir !!!.")
                End If
                Me._ExcluirProdXML = New ExcluirProdXMLBo
                ' The first argument is passed as 0, the same way RelacionaProdutosXML passes its
                ' XML code.
                retorno = Me._ExcluirProdXML.ExcluirProdXML(0, cProd, nProdXML)
                If retorno = False Then
                    Throw New ExcluirMonofasicosExceptions("Não conseguimos completar a operação !!!.")
                End If
                '********LOGS PARA AUDITORIA DO APLICATIVO
                _log = New Key.LOG.KeyLog
                ' The log key combines the user code, the user name and today's short date
                ' prepared by PreparaStringNFe, so entries are grouped per user and day.
                Dim chave As String = CStr(usuario.CUsuario) & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Excluiu VÍNCULOS DE PRODUTOS XML " & CStr(cProd) & " VÍNCULO : " & nProdXML & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                ' The log is written only after a successful deletion, under the LOG folder of
                ' _pathApp.
                _log.Log(_pathApp & "\LOG\", msgLog, chave)
                _log = Nothing
                GC.Collect()
            Catch ex As Cadastro.BLL.ExcluirMonofasicosExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Faltam Informações!.", ex.Message, 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Me._ExcluirProdXML = Nothing
            GC.Collect()
        End Try
        Return retorno
    End Function
#End Region

#Region "MÉTODOS"


    ''' <summary>
    ''' Método que limpara campos do cadastro de Produtos
    ''' </summary>
    ''' <param name="Limpar">False p/ não limpar - True p/ limpar</param>
    ''' <param name="pagina">inicializará em qual página</param>
    Public Sub LimparControles(Optional ByVal Limpar As Boolean = False, Optional ByVal pagina As Integer = 0)

        ' When Limpar is False, only the defaults below are reapplied and typed values in the
        ' panel stay.
        If Limpar Then
            ' Only direct children of pnCadastros are visited, so controls nested in inner
            ' containers are not cleared.
            For Each ctl As Control In Me.pnCadastros.Controls

                If TypeOf ctl Is Solar.Core.SolarTextBox_ Then
                    Dim txt As TextBox = CType(ctl, TextBox)
                    If Limpar Then txt.Text = ""
                End If

                If TypeOf ctl Is CheckBox Then
                    Dim txt As CheckBox = CType(ctl, CheckBox)
                    If Limpar Then txt.Checked = False
                End If
            Next
        End If


        Me.ultimoProduto = 0

        Dim opcao_ As Integer = 0
        ' Configuration key 60 chooses the default search option. For example, Dados "5" gives
        ' opcao_ 5, which checks optOriginal. Values outside 1–6, or a missing key, leave the
        ' option buttons as they were.
        Me.filtro = "CHAVE = 60"
        Dim dvDados As New DataView(Me.dtConfigGeral)
        dvDados.RowFilter = Me.filtro
        If dvDados.Count > 0 Then
            ' CInt throws if the stored value is not numeric.
            opcao_ = CInt(dvDados.Item(0).Row.Item("Dados").ToString)
        End If

        Me.picFotoX.Image = My.Resources.semFotoPreto128
        Me.picFotoX.Visible = False

        If opcao_ = 4 Then
            Me.optNProd.Checked = True
        ElseIf (opcao_ = 3 Or opcao_ = 5) Then
            Me.optOriginal.Checked = True
        ElseIf opcao_ = 2 Then
            Me.optRef.Checked = True
        ElseIf opcao_ = 1 Then
            Me.optCProd.Checked = True
        ElseIf opcao_ = 6 Then
            Me.optMarca.Checked = True
        End If

        ' Resets the label to code 00000, which the XML methods read as product 0.
        Me.lblCprod.Text = "Produto Código :" & "00000"
        Me.optHa.Checked = True
        Me.optEs.Checked = True
        Me.lblDCad.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)

        Me.cboPIS.SelectedIndex = 0
        Me.cboCOFINS.SelectedIndex = 0
        'ATENÇÃO AQUI O PRODUTO RECÉM CRIADO ASSU-ME UM CST PIS​/COFINS DE SAÍDA QUE É PADRAO UTILIZADO ROTINA PARA VINCULAR
        If Me._CSTPADRAOpIS.Trim <> "" AndAlso Me._cstpADRAOcOFINS.Trim <> "" Then
            Dim index As Integer = Me.cboPIS.FindString(Me._CSTPADRAOpIS.ToString.ZeroFill(2))
            Me.cboPIS.SelectedIndex = index
            index = Me.cboPIS.FindString(Me._cstpADRAOcOFINS.ToString.ZeroFill(2))
            Me.cboCOFINS.SelectedIndex = index
        End If
        Me.cboOrigemMerc.SelectedIndex = 0

        Me.txtUN1.SelectedIndex = 0
        Me.txtUN2.SelectedIndex = 0
        ' These values use a comma as the decimal separator, matching the text format the form
        ' expects.
        Me.txtQEmb.Text = "1,00" 'CUIDADO
        Me.txtEmin.Text = "1,00"
        Me.txtEmax.Text = "1,00"
        Me.txtComiAP.Text = "0,00"
        Me.txtComiAP.Text = "0,00"
        Me.txtBCICMS_EXT.Text = "0,00"
        Me.txtBCICMS_INT.Text = "0,00"

        ' Group, subgroup and section all start at code 00001, and DadodoGSS is called after each
        ' one is set.
        Me.txtCGru.Text = "00001"
        DadodoGSS(frmProduto.GSS.GRUPO, Val(Me.txtCGru.Text.Trim))

        Me.txtCSub.Text = "00001"
        DadodoGSS(frmProduto.GSS.SUBGRUPO, Val(Me.txtCGru.Text.Trim))

        Me.txtCSec.Text = "00001"
        DadodoGSS(frmProduto.GSS.SECAO, Val(Me.txtCGru.Text.Trim))

        'LOCALIZAR NA TABELA CONFIG FAZER APONTAR PARA TABELA
        'CHAVE = 504 "TABALA PADRÃO DO CST TRIBUTÁRIO DE ENTRADA :	  83 "
        Dim filtro2 As String = "CHAVE = 504"
        Dim dvDados2 As New DataView(Me.dtConfigGeral)
        dvDados2.RowFilter = filtro2
        If dvDados2.Count > 0 Then
            ' Configuration key 504 supplies the default tax code, padded to three digits; for
            ' example "83" becomes "083". If the key is missing, txtCTri keeps its current text
            ' before DadosDaCST loads it.
            Me.txtCTri.Text = CStr(dvDados2.Item(0).Row.Item("Dados").ToString).ZeroFill(3)
        End If

        DadosDaCST(Me.txtCTri.Text.Trim)

        Me.btnRepetir.Enabled = False

        Me.btnNovo.Text = "&Novo"
        Me.btnEditar.Text = "&Editar"

        Me.btnNovo.Enabled = True
        Me.btnEditar.Enabled = False
        Me.btnPesquisar.Enabled = True
        Me.btnExcluir.Enabled = False

        ' Every button Tag is reset to "nao", restoring the idle state next to the button texts
        ' and enabled flags set above.
        Me.btnNovo.Tag = "nao"
        Me.btnEditar.Tag = "nao"
        Me.btnPesquisar.Tag = "nao"
        Me.btnExcluir.Tag = "nao"

        Me.tabProduto.SelectedIndex = pagina
        Me.caminhoImagem = ""
        Me.picFoto.Image = My.Resources.semFotoPreto128

        Me.txtVencimento.Value = Now
        ' Setting Value first keeps the picker valid, and the Text is then blanked so that no
        ' expiry date appears.
        Me.txtVencimento.Text = ""
        Me.lstDados.Visible = False
        Me.chkTledo.Enabled = True
        Me.chkFilizola.Enabled = True
    End Sub

    ''' <summary>
    ''' FUNÇÃO QUE VAI VERIFICAR SE USUÁRIO TEM PERMISSÃO SOBRE ITENS DA MENU DO MÓDULO
    ''' </summary>
    Function ChecarPermissaoUsuarioModulo() As DataTable
        ' Cleared first so that a failed lookup returns Nothing instead of the permissions of an
        ' earlier call.
        permissaoUsuario = Nothing
        Try
            'DEFINE O OBJ BLL
            Try
                Me._ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo
                ' Looks up the current user's permissions for the "PRODUTOS" module; the last
                ' argument is passed as 0.
                Me.permissaoUsuario = Me._ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(Me.usuario.CUsuario, "PRODUTOS", 0)
            Catch ex As ObterPermissaoUsuarioAoModuloExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Me._ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try
        Return Me.permissaoUsuario
    End Function


    ''' <summary>
    ''' método que RELACIONA O ITEM NO CONTROLE DE LISTBOX COM BASE NOS CAMPOS PARÂMETRO
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Relaciona()
        ' Resets the stock field colours and shows the waiting label. The DoEvents calls let the
        ' label paint before the filtering blocks the UI thread.
        estadoOld = False
        txtFiscal.BackColor = Color.White
        txtFisico.BackColor = Color.White
        txtFiscal_.BackColor = Color.White
        txtFisico_.BackColor = Color.White
        Me.Check4.Checked = False
        Me.lblResult.Visible = True
        Me.lblResult.Text = "Aguarde Carregando !!!"
        Me.lblResult.Refresh()
        Application.DoEvents()
        Application.DoEvents()
        Application.DoEvents()
        Me.lstResultado.Items.Clear()

        Dim SQL As String
        Try
            Dim FSQL As String

            ' chkDesab is tested after chkTodos, so when both are checked the disabled-only clause
            ' wins. When neither is checked, FSQL is Nothing and adds no text.
            If Me.chkTodos.Checked Then
                FSQL = " and Desab = false  "
            End If

            If Me.chkDesab.Checked Then
                FSQL = " and Desab = True "
            End If

            ' Each checked option overwrites SQL, so the last matching block decides the filter.
            ' If the relevant parameter is blank, SQL stays Nothing and RowFilter shows every row.
            If Me.optLocal.Checked Then
                If Me.txtParametro2.Text.Trim <> "" Then
                    ' Single quotes are doubled so the typed text stays inside the LIKE literal of
                    ' the DataView filter expression.
                    SQL = "Local like '%" & Me.txtParametro2.Text.Trim.Replace("'", "''") & "%'" & FSQL
                End If
            End If

            If Me.optObs.Checked Then
                If Me.txtParametro2.Text.Trim <> "" Then
                    SQL = "Obs like '%" & Me.txtParametro2.Text.Trim.Replace("'", "''") & "%'" & FSQL
                End If
            End If
            If Me.optCProd.Checked Then
                If Me.txtParametro.Text.Trim <> "" Then
                    ' The code is inserted without quotes, so the filter compares CProd as a
                    ' number.
                    SQL = "CProd =" & Me.txtParametro.Text.Trim & FSQL
                End If
            End If

            If Me.optNProd.Checked Then
                If Me.txtParametro.Text.Trim <> "" Then
                    SQL = "NProd like '%" & Me.txtParametro.Text.Trim.Replace("'", "''") & "%'" & FSQL
                End If
            End If

            If Me.optRef.Checked Then
                If Me.txtParametro.Text.Trim <> "" Then
                    SQL = "Ref like '%" & Me.txtParametro.Text.Trim.Replace("'", "''") & "%'" & FSQL
                End If
            End If
            If Me.optOriginal.Checked Then
                If Me.txtParametro.Text.Trim <> "" Then
                    SQL = "Original like '%" & Me.txtParametro.Text.Trim.Replace("'", "''") & "%'" & FSQL
                End If
            End If

            If Me.optMarca.Checked Then
                If Me.txtParametro.Text.Trim <> "" Then
                    SQL = "Marca like '%" & Me.txtParametro.Text.Trim.Replace("'", "''") & "%'" & FSQL
                End If
            End If

            Me.dvTodosProdutos.RowFilter = SQL

            If Me.dvTodosProdutos Is Nothing Then
                Throw New ObterRelacaoProdutosExceptions
            End If

            Try
                ' ToTable copies only the rows that pass the current filter.
                Dim dt = Me.dvTodosProdutos.ToTable

                For Each row As DataRow In dt.Rows
                    Dim item As String = ""
                    ' Builds one list line: the code padded to five digits (42 becomes "00042"),
                    ' then Ref, Original and Nprod passed through AlinT with widths 15, 20 and 60.
                    item = String.Format("{0} - {1} {2} {3} ", Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(row("Cprod").ToString, 5),
                                                               Extencoes_Solar.Solar.Extencao.ExtencaoSolar.AlinT(row("Ref").ToString, 15),
                                                               Extencoes_Solar.Solar.Extencao.ExtencaoSolar.AlinT(row("Original").ToString, 20) & " ",
                                                               Extencoes_Solar.Solar.Extencao.ExtencaoSolar.AlinT(row("Nprod").ToString, 60))

                    Me.lstResultado.Items.Add(item)

                Next

            Catch ex As Exception

            End Try

        Catch ex As ObterRelacaoProdutosExceptions
            ' With optEnterS checked, the label tells the user that a search starts on ENTER;
            ' otherwise it is hidden and reset to its waiting text.
            If Me.optEnterS.Checked = True Then
                Me.lblResult.Visible = True
                Me.lblResult.Text = "Pressione ENTER para BUSCAR."
            Else
                Me.lblResult.Visible = False
                Me.lblResult.Text = "Aguarde Carregando !!!"
            End If
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Consulta de Produtos", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' VerificaDados runs on success and on failure alike.
            Me.VerificaDados()

        End Try


    End Sub

    ''' <summary>
    ''' Shows lblMensagem only while dgProdutos has no rows.
    ''' </summary>
    Public Sub VerificaDadosGridView()
        If Me.dgProdutos.Rows.Count = 0 Then
            Me.lblMensagem.Visible = True
        Else
            Me.lblMensagem.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Records the start time and starts a 100 ms timer. AutoReset False makes it fire once. A new
    ''' timer and handler are created on every call.
    ''' </summary>
    Private Sub InitTimer()

        ' Initial time (when the timer was started)
        _Start = DateTime.Now

        ' Timer
        _Timer = New System.Timers.Timer(100)
        _Timer.AutoReset = False
        AddHandler _Timer.Elapsed, AddressOf Timer_Elapsed
        _Timer.Start()

    End Sub

    ''' <summary>
    ''' Elapsed runs on a thread-pool thread, so Relaciona is marshalled to the form's UI thread
    ''' with Invoke before it touches any controls. Invoke blocks until Relaciona finishes.
    ''' </summary>
    Private Sub Timer_Elapsed(ByVal sender As Object, ByVal e As ElapsedEventArgs)

        Dim tSpan = DateTime.Now - _Start
        ' If the timer is accessed by several threads at once, you could add a lock here
        Dim MethodInvoker = New MethodInvoker(Sub() Me.Relaciona())
        Me.Invoke(MethodInvoker)
    End Sub

#End Region


End Class
