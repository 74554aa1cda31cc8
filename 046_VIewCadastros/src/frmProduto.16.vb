' Event handlers of the product registration form. Buttons open pricing, quick-inventory and
' product-merge dialogs for the product currently loaded, switch the form between edit, new and
' repeat modes around GravarDados, and export the loaded product rows as a text load file for a
' scale. Most actions first read a column of permissaoUsuario row 0 and show a MetroMessageBox
' instead when it is False. Modes are kept in button Tag strings ("sim"/"nao"). Configuration
' values are read from the shared DataView dv by overwriting its RowFilter with a CHAVE filter
' before each read, so dv keeps the last filter set here.
Imports Cadastro.BLL
Imports Key.Entidades
Imports Financeiro.BLL
Imports Key.BLL
Imports Loguin.Entidades
Imports System.IO
Imports GENERIC.BLL
Imports NFe.Classes
Imports System.Data.OleDb
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao


Partial Public Class frmProduto
    Inherits System.Windows.Forms.Form

#Region "Restaurar Estado dos Checks"

    ''' <summary>
    ''' Opens frmCalculoRapidoPreco for the loaded product after collecting configuration values and
    ''' the PIS/COFINS context it needs; nothing opens unless all four nested guards pass.
    ''' </summary>
    Private Sub btnPreco_Click(sender As Object, e As EventArgs) Handles btnPreco.Click
        Dim Obj As frmCalculoRapidoPreco
        Dim pis, cofins, dtPis As Double
        Dim VL2259, VL22592, VL2267 As Double
        Dim W_DeEfora As String
        ' Permission gate. A False Permis06 only shows the denial box, and the handler does
        ' nothing else.
        If CBool(permissaoUsuario.Rows(0)("Permis06")) = False Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.",
                                                  "Usuário sem níveis de permissões para completar a autenticação !!!",
                                                  6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Else
            ' All four conditions must hold together. btnPesquisar.Tag is "sim" after a search,
            ' btnNovo.Tag is "nao" (not inserting), btnNovo is disabled, and the code taken from
            ' lblCprod through ExtencaoSolar.Right(…, 5) is above zero under Val. An empty or
            ' non-numeric label gives 0 and skips.
            If btnPesquisar.Tag = "sim" Then
                If btnNovo.Tag = "nao" Then
                    If btnNovo.Enabled = False Then
                        If Val(ExtencaoSolar.Right(lblCprod.Text.Trim, 5)) > 0 Then
                            Obj = New frmCalculoRapidoPreco
                            Obj._pathApp = _pathApp
                            Obj.usuario = usuario

                            ' Each configuration read overwrites dv.RowFilter and takes Dados from
                            ' the first matching row. A key with no row leaves the variable at its
                            ' default of 0.
                            filtro = "CHAVE = 202"
                            dv.RowFilter = filtro
                            If dv.Count > 0 Then
                                pis = isNumero(dv(0).Row("Dados").ToString)
                            End If

                            filtro = "CHAVE = 1107"
                            dv.RowFilter = filtro
                            If dv.Count > 0 Then
                                VL2259 = isNumero(dv(0).Row("Dados").ToString)
                            End If

                            filtro = "CHAVE = 1109"
                            dv.RowFilter = filtro
                            If dv.Count > 0 Then
                                VL22592 = isNumero(dv(0).Row("Dados").ToString)
                            End If

                            filtro = "CHAVE = 213"
                            dv.RowFilter = filtro
                            If dv.Count > 0 Then
                                VL2267 = isNumero(dv(0).Row("Dados").ToString)
                            End If

                            filtro = "CHAVE = 204"
                            dv.RowFilter = filtro
                            If dv.Count > 0 Then
                                dtPis = isNumero(dv(0).Row("Dados").ToString)
                            End If

                            Dim cstPis As String = dtProduto.Rows(0)("CSTPIS").ToString
                            ' For CST codes 04, 06, 07, 08 and 09 the PIS value is reduced by the
                            ' sum of the values from keys 1107 and 1109, then rounded to two
                            ' places. Example: 1.65 - (0.50 + 0.15) gives 1.00. Any other CST
                            ' passes the key 202 value through unchanged.
                            Select Case cstPis
                                Case "04", "06", "07", "08", "09"
                                    pis = FormatNumber(pis - (VL2259 + VL22592), 2)
                            End Select

                            Obj.mb5291DE = isNumero(txtBCICMS_INT.Text.Trim)
                            Obj.mb5291FE = isNumero(txtBCICMS_EXT.Text.Trim)
                            ' Starts as "DE" so that an empty dtPessoa keeps that value. It
                            ' becomes "FE" only when the person's UF, trimmed, differs from the
                            ' logged company's UF.
                            W_DeEfora = "DE"
                            If dtPessoa.Rows.Count > 0 Then
                                If dtPessoa.Rows(0)("UF").ToString.Trim = DadosEmpresaLogada.UF.Trim Then
                                    W_DeEfora = "DE"
                                Else
                                    W_DeEfora = "FE"
                                End If
                            End If
                            Obj.strDE_FE = W_DeEfora

                            Obj.permissaoUsuario = permissaoUsuario
                            Obj.cstPisCofins = pis
                            Obj.SubTitle = lblCprod.Text.Trim
                            ' Setting AlterarPreco to True before ShowDialog makes the dialog load
                            ' the product's data for editing, as the inline note says.
                            Obj.AlterarPreco = True ' ativa preenchimento dos dados para alteração 
                            Obj.dtConfigGeral = dtConfigGeral
                            Obj.idProduto = Val(ExtencaoSolar.Right(lblCprod.Text.Trim, 5))
                            Obj.ShowDialog()
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the quick-inventory dialog for the loaded product. When configuration key 521 equals
    ''' 1, the user must first confirm if the product already has movement.
    ''' </summary>
    Private Sub SolarUIButton1_Click(sender As Object, e As EventArgs) Handles SolarUIButton1.Click
        If CBool(permissaoUsuario.Rows(0)("Permis07")) = False Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.",
                                                  "Usuário sem níveis de permissões para completar a autenticação !!!",
                                                  6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Else
            ' Stays False unless key 521 exists and its Dados is exactly 1 under Val. A missing
            ' key or any other value skips the confirmation.
            Dim NECESSITACONFIRMACAO As Boolean = False
            filtro = "CHAVE = 521"
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                If Val(dv(0).Row("Dados").ToString) = 1 Then NECESSITACONFIRMACAO = True
            End If

            If NECESSITACONFIRMACAO = True Then
                ' Widens the date range to 2000–2050 so that relacionaAnaliseProdutos(True) sees
                ' all movement before gridES is checked. This replaces whatever range the user had
                ' in these pickers.
                dtInicio.Value = ("01/01/2000")
                dtFim.Value = ("01/01/2050")

                relacionaAnaliseProdutos(True)
                If gridES.Rows.Count > 0 Then
                    frmModalGlobal = New MetroMessageBox("Tem Certeza?", usuario.NUsuario + " - Esta propriedade/terreno já teve movimento. " & Chr(13) & Chr(10) &
                                                 "Tem certeza que deseja mesmo assim prosseguir com a atualização ?",
                                              5, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    ' Only a No result aborts. Any other result goes on to the normal guards
                    ' below.
                    Select Case frmModalGlobal.DialogResult
                        Case DialogResult.No
                            Exit Sub
                    End Select
                End If
            End If

            If btnPesquisar.Tag = "sim" Then

                If btnNovo.Tag = "nao" Then

                    If btnNovo.Enabled = False Then
                        If Val(ExtencaoSolar.Right(lblCprod.Text.Trim, 5)) > 0 Then

                            Dim OBJ As New frmInventarioRapido
                            OBJ.usuario = usuario
                            OBJ._pathApp = _pathApp
                            OBJ.dtConfigGeral = dtConfigGeral
                            ' _CProd, _Fiscal and _Fisico are assigned through the
                            ' frmInventarioRapido name, not through OBJ. They are set before
                            ' ShowDialog so the dialog can read them when it opens.
                            frmInventarioRapido._CProd = Val(ExtencaoSolar.Right(lblCprod.Text.Trim, 5)) 'selecionado 
                            frmInventarioRapido._Fiscal = isNumero(txtFiscal.Text)
                            frmInventarioRapido._Fisico = isNumero(txtFisico.Text)
                            OBJ.ShowDialog()
                            ' Disabled after the dialog closes, whatever the outcome, so the quick
                            ' inventory cannot be reopened from this button until it is enabled
                            ' again elsewhere.
                            SolarUIButton1.Enabled = False
                        End If
                    End If
                End If
            End If
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Two-click toggle driven by btnEditar.Tag. "nao" unlocks pnCadastros and relabels the button
    ''' to Save. "sim" calls GravarDados and resets the form only if the form field retorno is True
    ''' afterwards.
    ''' </summary>
    Private Sub btnEditar_Click(sender As Object, e As EventArgs) Handles btnEditar.Click

        If CBool(permissaoUsuario.Rows(0)("Permis03")) = False Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.",
                                                   "Usuário sem níveis de permissões para completar a autenticação !!!",
                                                   6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Else
            If btnEditar.Tag = "nao" Then
                btnEditar.Tag = "sim"
                tm2.Enabled = True
                pnCadastros.Enabled = True
                btnEditar.Text = "&Salvar"

            ElseIf btnEditar.Tag = "sim" Then
                GravarDados()
                ' retorno is read right after GravarDados. When it is False, the panel stays
                ' enabled and the typed data is kept so the user can correct it.
                If retorno = True Then
                    btnEditar.Text = "&Editar"
                    LimparControles(True, 0)
                    pnCadastros.Enabled = False
                End If
            End If
        End If



    End Sub

    Private Sub txtNProd_Leave(sender As Object, e As EventArgs) Handles txtNProd.Leave

        lstDados.Visible = False

    End Sub

    Private Sub txtNOrig_Enter(sender As Object, e As EventArgs) Handles txtNOrig.Enter

        lstDados.Visible = False

        ' In new or repeat mode, entering the original-number field copies the reference into it
        ' as a default.
        If btnNovo.Tag Is "sim" OrElse btnRepetir.Tag Is "sim" Then
            txtNOrig.Text = txtRef.Text.Trim
        End If

    End Sub

    Private Sub txtCGru_Enter(sender As Object, e As EventArgs) Handles txtCGru.Enter

        lstDados.Visible = False

    End Sub

    Private Sub txtCSub_Enter(sender As Object, e As EventArgs) Handles txtCSub.Enter

        lstDados.Visible = False

    End Sub

    Private Sub txtCSec_Enter(sender As Object, e As EventArgs) Handles txtCSec.Enter

        lstDados.Visible = False

    End Sub

    Private Sub txtNOrig_Leave(sender As Object, e As EventArgs) Handles txtNOrig.Leave


        ' Fallback when leaving the field: a blank txtNOrig takes the reference. A value typed by
        ' the user is never overwritten here.
        If txtNOrig.Text.Trim = "" Then
            If txtRef.Text.Trim <> "" Then
                txtNOrig.Text = txtRef.Text.Trim
            End If
        End If


    End Sub
    ''' <summary>
    ''' Starts a new product based on the current one. The first click keeps classification, brand,
    ''' PIS/COFINS CST, tax and ICMS base fields, reference and original number, then assigns a new
    ''' code. The second click saves. The mode is carried in btnNovo.Tag, which it shares with the
    ''' new-product flow.
    ''' </summary>
    Private Sub btnRepetir_Click(sender As Object, e As EventArgs) Handles btnRepetir.Click
        If CBool(permissaoUsuario.Rows(0)("Permis02")) = False Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.",
                                                 "Usuário sem níveis de permissões para completar a autenticação !!!",
                                                 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Else
            If btnNovo.Tag = "nao" Then
                Dim fmliaGru As String = txtCGru.Text.Trim
                Dim famiCSub As String = txtCSub.Text.Trim
                Dim famiCSec As String = txtCSec.Text.Trim
                Dim marca As String = text30.Text.Trim
                Dim cst_PIS As String = cboPIS.Text.Trim
                Dim cst_COFINS As String = cboCOFINS.Text.Trim
                Dim tbcIcms As String = txtlegal_tbc.Text.Trim
                Dim CodTrib As String = txtCTri.Text.Trim

                'PSA 084 - LOTE:02

                Dim CBICMS_INT As String = txtBCICMS_INT.Text.Trim
                Dim CBICMS_EXT As String = txtBCICMS_EXT.Text.Trim

                'FIM  - PSA 084 PJ024

                Dim Ref As String = txtRef.Text.Trim
                Dim NOrig As String = txtNOrig.Text.Trim

                ' The kept values are captured above, before LimparControles, and written back
                ' below, so they survive the reset while all other fields start fresh.
                LimparControles(False, 1)

                txtCGru.Text = fmliaGru
                txtCSub.Text = famiCSub
                txtCSec.Text = famiCSec
                text30.Text = marca
                cboPIS.Text = cst_PIS
                cboCOFINS.Text = cst_COFINS
                txtlegal_tbc.Text = tbcIcms

                'PSA 084 - LOTE:02

                txtBCICMS_INT.Text = CBICMS_INT
                txtBCICMS_EXT.Text = CBICMS_EXT

                txtCTri.Text = CodTrib
                txtRef.Text = Ref
                txtNOrig.Text = NOrig

                ' The new code is generated after the restore so that the repeated record gets its
                ' own product code instead of the source product's code.
                NovoCodigoProduto()

                RelacionaProdutosXML()

                btnNovo.Tag = "sim"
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
        End If

    End Sub

    ''' <summary>
    ''' Opens frmJuntarProdutos for the loaded product under the same four guards as the pricing
    ''' button. The product code is set through the frmJuntarProdutos name, and the description is
    ''' copied into the dialog's label before it is shown.
    ''' </summary>
    Private Sub SolarUIButton2_Click(sender As Object, e As EventArgs) Handles SolarUIButton2.Click

        If CBool(permissaoUsuario.Rows(0)("Permis03")) = False Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.",
                                                 "Usuário sem níveis de permissões para completar a autenticação !!!",
                                                 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Else
            If btnPesquisar.Tag = "sim" Then

                If btnNovo.Tag = "nao" Then

                    If btnNovo.Enabled = False Then
                        If Val(ExtencaoSolar.Right(lblCprod.Text.Trim, 5)) > 0 Then

                            Dim OBJ As New frmJuntarProdutos
                            OBJ.usuario = usuario
                            OBJ._pathApp = _pathApp

                            OBJ.dtConfigGeral = dtConfigGeral
                            frmJuntarProdutos._CProd = Val(ExtencaoSolar.Right(lblCprod.Text.Trim, 5)) 'selecionado 
                            OBJ.lblNProd.Text = txtNProd.Text.Trim
                            OBJ.ShowDialog()
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets the form into search mode and loads the product list. Setting btnPesquisar.Tag to
    ''' "sim" is what the pricing, inventory and merge buttons later require.
    ''' </summary>
    Private Sub btnPesquisar_Click(sender As Object, e As EventArgs) Handles btnPesquisar.Click


        ' Any exception is caught and not rethrown. Finally closes the wait indicator on both the
        ' success path and the failure path.
        Try
            Wait.BLL.Wait.Show("Aguarde preparando pesquisa...!")
            LimparControles(True, 0)
            pnCadastros.Enabled = False
            btnPesquisar.Tag = "sim"
            tabProduto.SelectedIndex = 0
            tm1.Enabled = True
            txtParametro.SelectAll()
            RelacaoViewProdutosSemCamadas()
        Catch ex As Exception
            Wait.BLL.Wait.Close()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    Private Sub Check4_Click(sender As Object, e As EventArgs) Handles Check4.Click

        If CBool(permissaoUsuario.Rows(0)("Permis07")) = False Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.",
                                                 "Usuário sem níveis de permissões para completar a autenticação !!!",
                                                 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            ' A denied user's click is undone by restoring the checkbox to estadoOld. When
            ' permission is granted, the new state is left as clicked.
            Check4.Checked = estadoOld

        Else


        End If

    End Sub

    Private Sub frmProduto_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        ' LIBERANUMERO runs on close only while blUsouNumero is False, so a number that was
        ' already used is not released.
        If blUsouNumero = False Then
            LIBERANUMERO()
        End If

    End Sub

    Private Sub cboPIS_Leave(sender As Object, e As EventArgs) Handles cboPIS.Leave

        ' Runs only while no default PIS CST is cached. The first two characters of the chosen
        ' combo text are stored as configuration key 604, and then cached so later Leave events
        ' skip this block.
        If _CSTPADRAOpIS.Trim = "" Then
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo()
                Dim INC604 As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(604,
                                                                   "CST PADRÃO DE PIS PARA CADASTROS DE NOVOS PRODUTOS",
                                                                   ExtencaoSolar.Left(cboPIS.Text.Trim, 2),
                                                                   False)
                If INC604 = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 604",
                                                         "CST PADRÃO DE PIS PARA CADASTROS DE NOVOS PRODUTOS" & vbCrLf &
                                                        "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                Else

                    ' Reselects the combo entry that starts with the stored two-character code. If
                    ' FindString finds none, it returns -1 and the selection is cleared.
                    Dim idx As Integer = cboPIS.FindString(ExtencaoSolar.Left(cboPIS.Text.Trim, 2))
                    cboPIS.SelectedIndex = idx
                    _CSTPADRAOpIS = ExtencaoSolar.Left(cboPIS.Text.Trim, 2)
                End If

            Catch ERR As IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ERR.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        End If

    End Sub

    Private Sub cboCOFINS_Leave(sender As Object, e As EventArgs) Handles cboCOFINS.Leave

        ' Same flow as cboPIS_Leave for COFINS, using configuration key 605 and the
        ' _cstpADRAOcOFINS cache.
        If _cstpADRAOcOFINS.Trim = "" Then
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo()
                Dim INC604 As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(605,
                                                                   "CST PADRÃO DE cofins PARA CADASTROS DE NOVOS PRODUTOS",
                                                                   ExtencaoSolar.Left(cboCOFINS.Text.Trim, 2),
                                                                   False)
                If INC604 = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 605",
                                                         "CST PADRÃO DE COFINS PARA CADASTROS DE NOVOS PRODUTOS" & vbCrLf &
                                                        "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                Else

                    Dim idx As Integer = cboCOFINS.FindString(ExtencaoSolar.Left(cboCOFINS.Text.Trim, 2))
                    cboCOFINS.SelectedIndex = idx
                    _cstpADRAOcOFINS = ExtencaoSolar.Left(cboCOFINS.Text.Trim, 2)
                End If

            Catch ERR As IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ERR.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        End If

    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click

        Me.Close()

    End Sub
    ''' <summary>
    ''' Writes the loaded product rows as a scale load file. The record layout depends on which of
    ''' chkTledo or chkFilizola is checked, and with neither checked the handler returns silently.
    ''' </summary>
    Private Sub SolarUIButton3_Click(sender As Object, e As EventArgs) Handles SolarUIButton3.Click

        If chkTledo.Checked = True OrElse chkFilizola.Checked = True Then
        Else
            Exit Sub
        End If

        If dtProduto IsNot Nothing Then
        Else
            frmModalGlobal = New MetroMessageBox("Erro Esperado.",
                                                 "Primeiro você precisa pesquisar o produto (já cadastrado) antes de gerar a carga.",
                                                 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        ' A product must have been searched: row 0 must carry a positive Cprod under Val,
        ' otherwise the user is told to search first.
        If Val(dtProduto.Rows(0)("Cprod").ToString) > 0 Then
        Else
            frmModalGlobal = New MetroMessageBox("Erro Esperado.",
                                                 "Primeiro você precisa pesquisar o produto (já cadastrado) antes de gerar a carga.",
                                                 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If


        Dim diretorio As New FolderBrowserDialog

        diretorio.Description = "Selecione uma pasta para realizar gerar o arquivo"
        'fazendo com que acontea o dialog na pasta raiz para seleção
        diretorio.RootFolder = Environment.SpecialFolder.MyComputer
        'deixando para o usuario criar uma nova pasta
        diretorio.ShowNewFolderButton = True
        'variavel local que vai receber o diretorio selecionado
        Dim entrada As String = ""

        If diretorio.ShowDialog() = DialogResult.OK Then
            entrada = diretorio.SelectedPath

        Else
            Exit Sub
        End If

        ' The file name depends on the layout: TXITENS.TXT for chkTledo and CADTXT.TXT for
        ' chkFilizola, inside the chosen folder.
        Dim pathArquivoTxitens As String = (entrada & "\TXITENS.TXT")
        Dim pathArquivoCadtxt As String = (entrada & "\CADTXT.TXT")
        Dim pathGravar As String = ""
        If chkTledo.Checked = True Then
            pathGravar = pathArquivoTxitens
        Else
            pathGravar = pathArquivoCadtxt
        End If

        frmModalGlobal = New MetroMessageBox("Preste Atenção?",
                                                    "Deseja sobrepor o arquivo escrevendo outra linha no mesmo ou deseja criar um com apenas este produto ?",
                                                    5,
                                                    0,
                                                    "Apenas um",
                                                    "Sobrepor",
                                                    False,
                                                    False,
                                                    "")
        frmModalGlobal.ShowDialog()
        ' A No result deletes the file first, so the append below starts on an empty file holding
        ' only this export. Any other result appends new lines after the existing content.
        Select Case frmModalGlobal.DialogResult
            Case DialogResult.No
                File.Delete(pathGravar)
        End Select

        ' Opened with append set to True, so lines are added after any existing content.
        Dim objWriter As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(pathGravar, True)

        'apoio
        Dim StringVoid As String = ""
        ' These helper strings stay empty, so the five Mid(…, 1, 50) segments in the chkTledo
        ' record add no characters.
        Dim Operacao1 As String = ""
        Dim Operacao2 As String = ""
        Dim Operacao3 As String = ""

        'Layout de Item - TXITEMS.TXT

        Dim TipoRegistro As String = "01"
        Dim quantItemGrande1 As String = "00"
        Dim quantItemGrande2 As String = "0"
        Dim quantItemPequeno As String = ""
        Dim Vencimento As String


        ' The expiry field holds the days from now until txtVencimento, formatted by ZeroFill to
        ' three characters. It is used only when the registration date lblDCad is earlier than the
        ' expiry; in every other case it is "000".
        If IsDate(txtVencimento.Value) Then
            If DateValue(lblDCad.Value) < DateValue(txtVencimento.Value) Then

                Vencimento = ZeroFill(DateDiff("d", DateTime.Now, txtVencimento.Value).ToString(), 3)
            Else
                Vencimento = "000"
            End If
        Else
            Vencimento = "000"
        End If

        'Fim Layout de Item - TXITEMS.TXT
        'inicio da gravação

        If dtProduto.Rows.Count = 1 Then
            Dim produto As String = dtProduto.Rows(0)("Cprod").ToString
            ' The price is stripped of commas and dots, so "12,50" becomes "1250". Under chkTledo,
            ' a result longer than five characters, such as "1234,56" giving "123456", is refused
            ' because it does not fit the five-digit price slot.
            Dim preco As String = dtProduto.Rows(0)("venda").ToString.Replace(",", "").Replace(".", "")
            If preco.Length > 5 Then
                If chkTledo.Checked = True Then
                    frmModalGlobal = New MetroMessageBox("Erro Esperado.",
                                                         "Esta aplicação foi configurada para gerar etiquetas no seguinte formato ." & vbCrLf &
                                                         "2 C C C C C 0 P P P P P DV",
                                                         2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    Exit Sub
                End If
            End If

            Dim prod_Descricao1 As String = ""
            Dim prod_Descricao2 As String = ""
            Dim prod_DescricaoP As String = ""
            ' chkTledo splits the name into two 25-character slices (characters 1–25 and 26–50).
            ' chkFilizola takes the first 22 characters and passes shorter names through AlinT
            ' with 22.
            If chkTledo.Checked = True Then
                prod_Descricao1 = Mid(dtProduto.Rows(0)("NProd").ToString(), 1, 25)
                prod_Descricao2 = Mid(dtProduto.Rows(0)("NProd").ToString(), 26, 25)
            Else
                'se a balanca for a filizola o sistema dara preferencia a informações da etiqueta 
                prod_DescricaoP = Mid(dtProduto.Rows(0)("NProd").ToString(), 1, 22)
                If prod_DescricaoP.Length < 22 Then
                    prod_DescricaoP = AlinT(prod_DescricaoP, 22)
                End If
            End If

            'Não Repetir
            Dim texto = ""

            ' chkTledo record: "01", "00" and "0", then the code as five characters plus "0", the
            ' price as five characters, the three-character expiry and the two name slices. The
            ' name slices are not padded, so line length follows the name length.
            If chkTledo.Checked = True Then
                texto = TipoRegistro
                texto = texto & quantItemGrande1
                texto = texto & quantItemGrande2
                texto = texto & ZeroFill(produto.ToString, 5) & "0"
                texto = texto & ZeroFill(preco.ToString, 5)
                texto = texto & Vencimento
                texto = texto & prod_Descricao1
                texto = texto & prod_Descricao2
                texto = texto & Mid(Operacao1, 1, 50)
                texto = texto & Mid(Operacao2, 1, 50)
                texto = texto & Mid(Operacao3, 1, 50)
                texto = texto & Mid(StringVoid, 1, 50)
                texto = texto & Mid(StringVoid, 1, 50)
            Else
                ' chkFilizola record: the code as three characters, the letter "P", the
                ' 22-character name, the price as seven characters and the expiry.
                texto = ZeroFill(produto.ToString, 3)
                texto = texto & "P"
                texto = texto & prod_DescricaoP
                texto = texto & ZeroFill(preco.ToString, 7)
                texto = texto & Vencimento
            End If


            objWriter.WriteLine(texto)

            objWriter.Close()

            'Repetir
            txtRef.Text = "2" & Mid(texto, 6, 10)
            txtNOrig.Text = "2" & Mid(texto, 6, 10)

        Else
            ' With more than one row, each row is written with the same layout rules. The
            ' reference fields are not updated in this branch.
            For Each row As DataRow In dtProduto.Rows
                Dim produto As String = row("CProd").ToString
                Dim preco As String = row("venda").ToString.Replace(",", "").Replace(".", "")
                If preco.Length > 5 Then
                    If chkTledo.Checked = True Then
                        frmModalGlobal = New MetroMessageBox("Erro Esperado.",
                                                             "Esta aplicação foi configurada para gerar etiquetas no seguinte formato ." & vbCrLf &
                                                             "2 C C C C C 0 P P P P P DV",
                                                             2, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        Exit Sub
                    End If
                End If

                Dim prod_Descricao1 As String = ""
                Dim prod_Descricao2 As String = ""
                Dim prod_DescricaoP As String = ""
                If chkTledo.Checked = True Then
                    prod_Descricao1 = Mid(row("NProd").ToString(), 1, 25)
                    prod_Descricao2 = Mid(row("NProd").ToString(), 26, 25)
                Else
                    'se a balanca for a filizola o sistema dara preferencia a informações da etiqueta 
                    prod_DescricaoP = Mid(row("NProd").ToString(), 1, 22)
                    If prod_DescricaoP.Length < 22 Then
                        prod_DescricaoP = AlinT(prod_DescricaoP, 22)
                    End If
                End If


                'Não Repetir
                Dim texto = ""

                If chkTledo.Checked = True Then
                    texto = TipoRegistro
                    texto = texto & quantItemGrande1
                    texto = texto & quantItemGrande2
                    texto = texto & ZeroFill(produto.ToString, 5) & "0"
                    texto = texto & ZeroFill(preco.ToString, 5)
                    texto = texto & Vencimento
                    texto = texto & prod_Descricao1
                    texto = texto & prod_Descricao2
                    texto = texto & Mid(Operacao1, 1, 50)
                    texto = texto & Mid(Operacao2, 1, 50)
                    texto = texto & Mid(Operacao3, 1, 50)
                    texto = texto & Mid(StringVoid, 1, 50)
                    texto = texto & Mid(StringVoid, 1, 50)
                Else
                    'Filizola
                    texto = ZeroFill(produto.ToString, 3)
                    texto = texto & "P"
                    texto = texto & prod_DescricaoP
                    texto = texto & ZeroFill(preco.ToString, 7)
                    texto = texto & Vencimento
                End If

                objWriter.WriteLine(texto)
            Next

            objWriter.Close()
        End If


        ' Reminds the user to save the form, because the reference fields changed above are held
        ' only on screen until saved.
        frmModalGlobal = New MetroMessageBox("Pronto.",
                                             "Abra o programa de gerenciamento da balança e inicie a importação do seu arquivo gerado para dentro dela." & vbCrLf &
                                             "NÃO ESQUEÇA DE CLICAR EM SALVAR PARA QUE O PROCESSO SEJA DE FATO CONCLUÍDO !!!",
                                              3, 0, "", "", False, False, "")
        frmModalGlobal.ShowDialog()

    End Sub

    ''' <summary>
    ''' Keeps the two layout checkboxes mutually exclusive: checking one unchecks the other. Both
    ''' can still be unchecked, which makes the export button return without doing anything.
    ''' </summary>
    Private Sub chkTledo_CheckedChanged(sender As Object, e As EventArgs) Handles chkTledo.CheckedChanged
        If chkTledo.Checked = True Then
            chkFilizola.Checked = False

        End If

    End Sub

    Private Sub chkFilizola_CheckedChanged(sender As Object, e As EventArgs) Handles chkFilizola.CheckedChanged
        If chkFilizola.Checked = True Then
            chkTledo.Checked = False
        End If

    End Sub

End Class
