' Handles part of a receivables form: printing carnês, duplicatas or promissórias, loading a
' double-clicked grid row into the edit fields, warning about reused document numbers, saving the
' Origem2 grid cell and narrowing the list to one property sale for real-estate clients. Most
' handlers finish by calling Relaciona, which reloads the grid from the date range and filters
' held in the form's fields. They share state kept on the form: the selected sale in _oPedido,
' _oProduto, _oNProd and _oref, the loaded record ID in lblID, and the button Tags that mark new
' or edit mode. The Origem2 edit must follow a double-click on column 3, which unlocks the cell,
' and it is saved only while lblID holds a loaded record.
Imports System.Data.SqlClient
Imports Solar.Core
Imports Cadastros.BLL
Imports Compras.BLL
Imports Solar.Extencao
Imports System.Drawing.Printing
Imports Financeiro.BLL
Imports Key.Entidades
Imports Loguin.Entidades

Imports GENERIC.BLL



Partial Public Class meupinto
    Inherits System.Windows.Forms.Form

#Region "ContasAPagar"


#End Region


 
  Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

    ' 0 means the user answered Yes to seeing everything and 1 means No; it stays 0 if the dialog
    ' returns any other result.
    Dim escolhaUsuario As Byte = 0

    frmModalGlobal = New Solar.Core.MetroMessageBox("A Escolha é SUA !!!", "Quer vizualizar TUDO que este cliente Já pagou e ainda tem a pagar para sua empresa ?", 5, 0, "Sim", "Não")
    frmModalGlobal.ShowDialog()
    Select Case frmModalGlobal.DialogResult
      Case Windows.Forms.DialogResult.Yes
        escolhaUsuario = 0
      Case Windows.Forms.DialogResult.No
        escolhaUsuario = 1
    End Select

    ' For real-estate clients, or on a No answer, the date range is widened to span 2000 to 2060
    ' and the grid is reloaded, so the carnê print covers every installment rather than only the
    ' checked rows.
    If clienteRamoImobiliario Or escolhaUsuario = 1 Then
      toImprimindoessaPorra = True

      dtInicio.Value = FormatDateTime("01/01/2000", DateFormat.ShortDate)
      dtFim.Value = FormatDateTime("01/01/2060", DateFormat.ShortDate)
      Relaciona(False, Nothing, "")
      ImprimirCarneSelecionadosPG()

    Else
      ' Printing from the selection is refused while btnNovo's Tag marks new-entry mode, because
      ' only records already saved in receivables can be printed.
      If btnNovo.Tag Is "sim" OrElse btnNovo.Tag Is "sim" Then
        frmModalGlobal = New Solar.Core.MetroMessageBox("Não é Assim !!!", "Para imprimir duplicatas ou carnês você precisa MARCAR no grid lançamentos EXISTENTES, ou seja, contas que JÁ FORAM GRAVADAS no CONTAS A RECEBER.", 6)
        frmModalGlobal.ShowDialog()
        Exit Sub
      End If

      Dim escolha As Byte = 0

      frmModalGlobal = New Solar.Core.MetroMessageBox("A Escolha é SUA !!!", "Deseja imprimir CARNÊ , DUPLICATAS ou PROMISSÓRIAS dos Registros Selecionados ?", 5, 0, "Quero Carnês", "Quero Duplicatas", False, _
                           False, "Quero Promissórias")
      frmModalGlobal.ShowDialog()
      ' No selects carnês (0), Yes selects duplicatas (1), and any other result, including the
      ' third button or closing the box, selects promissórias (2).
      Select Case frmModalGlobal.DialogResult
        Case Windows.Forms.DialogResult.No
          escolha = 0
        Case Windows.Forms.DialogResult.Yes
          escolha = 1
        Case Else
          escolha = 2
      End Select

      If escolha = 0 Then
        ImprimirCarneSelecionados()
      ElseIf escolha = 1 Then
        ImprimirDPLSelecionados()
      ElseIf escolha = 2 Then
        ImprimirPROMISSORIASSelecionados()
      End If
      ' Closes the Wait window after whichever of the three print routines ran.
      Wait.BLL.Wait.Close()
    End If

    Exit Sub

    
  End Sub


    Private Sub dtVenc_KeyDown(sender As Object, e As KeyEventArgs) Handles dtVenc.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtObs.Focus()
        End If
    End Sub

    Private Sub CHKTORNARPADRAO_Click(sender As Object, e As EventArgs) Handles CHKTORNARPADRAO.Click

        Dim gravar As New Key.BLL.AlterarValorKey_SysBo
        ' Key 623 stores the start and end date texts joined with no separator when the box is
        ' checked, and an empty string when it is unchecked, which removes the stored default
        ' range.
        Dim gravou As Boolean = gravar.AlterarValorKey_Sys(If(CHKTORNARPADRAO.Checked, dtInicio.Text.Trim & dtFim.Text.Trim, ""), 623)
        If Not gravou Then
            Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
        End If

        ' The configuration table is reloaded after the write so that dtConfigGeral, which this
        ' form and the forms it opens read, holds the new key 623 value.
        Dim chaves As New Key.BLL.ObterValorChaveConfigBo
        dtConfigGeral = New DataTable()
        dtConfigGeral = chaves.ObterDadosChave("", "")

        chaves = Nothing
        gravar = Nothing

        GC.Collect()

    End Sub

  Private Sub dvDocumentos_SortCompare(sender As Object, e As DataGridViewSortCompareEventArgs) Handles dvDocumentos.SortCompare

    Try
      ' Index 13 is taken to be the checkbox column; for every other column the event sets no
      ' result.
      Dim _indiceColuna As Integer = e.Column.Index

      'verificamos que a coluna poara ordenar é a Boolean e manipulamos diretamente 
      If _indiceColuna = 13 Then

        Dim bolCelula1 = CType(e.CellValue1, Boolean)
        Dim bolCelula2 = CType(e.CellValue2, Boolean)

        ' VB orders Booleans with True below False, so False against True gives -1 and True
        ' against False gives 1. A cast failure is swallowed by the empty Catch.
        If bolCelula1 > bolCelula2 Then
          e.SortResult = -1
        ElseIf bolCelula1 = bolCelula2 Then
          e.SortResult = 0
        Else
          e.SortResult = 1
        End If

            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub dvDocumentos_ColumnAdded(sender As Object, e As DataGridViewColumnEventArgs) Handles dvDocumentos.ColumnAdded
        'se é uma coluna boolean deshabilita ordernação de coluna
        If e.Column.[GetType]() Is GetType(DataGridViewCheckBoxColumn) Then
            ' Checkbox columns are switched to programmatic sorting, so a header click does not
            ' sort them by itself.
            e.Column.SortMode = DataGridViewColumnSortMode.Programmatic
        End If
    End Sub

    Private Sub txtJuros_Leave(sender As Object, e As EventArgs) Handles txtJuros.Leave
        Relaciona(False, Nothing, "")
    End Sub

    Private Sub btnLiparBase_Click(sender As Object, e As EventArgs) Handles btnLiparBase.Click
        ' Resets the base date to today and keeps the dd/MM/yyyy display.
        dtBase.CustomFormat = "dd/MM/yyyy"
        dtBase.Value = FormatDateTime(Date.Now(), DateFormat.ShortDate)

    End Sub

  Private Sub SolarComboBox_1_Leave(sender As Object, e As EventArgs) Handles SolarComboBox_1.Leave

    Relaciona(False, Nothing, "")

  End Sub

  Private Sub dtBase_ValueChanged(sender As Object, e As EventArgs) Handles dtBase.ValueChanged

  End Sub

  Private Sub dtBase_Enter(sender As Object, e As EventArgs) Handles dtBase.Enter
      ' Each time the control takes focus, any date typed or picked earlier is replaced by today's
      ' date.
      dtBase.CustomFormat = "dd/MM/yyyy"
      dtBase.Value = FormatDateTime(Date.Now(), DateFormat.ShortDate)
  End Sub

  Private Sub dvDocumentos_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dvDocumentos.DataError
    Try
   
    Catch ex As Exception

    End Try

  End Sub

  Private Sub dvDocumentos_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dvDocumentos.CellDoubleClick


    ' Header clicks (index -1) and the grid's blank new row are ignored, so the Rows(e.RowIndex)
    ' reads below always hit a real record.
    If e.RowIndex >= 0 AndAlso _
        Not dvDocumentos.Rows(e.RowIndex).IsNewRow AndAlso _
        e.ColumnIndex >= 0 Then

      ' Double-clicking column 3 unlocks that row's Origem2 cell; CellEndEdit then saves the new
      ' value and locks the column again.
      If e.ColumnIndex = 3 Then
                dvDocumentos.Rows(e.RowIndex).Cells("Origem2").ReadOnly = False

            End If

            If clienteRamoImobiliario Then

        If Not e.RowIndex < 0 Then

          ' The prompt names the sale already chosen, if any, so the user can tell whether the
          ' grid is currently narrowed to one sale.
          frmModalGlobal = New Solar.Core.MetroMessageBox("A Escolha é sua?", _
                                                          "Deseja filtrar especificamente uma venda relacionada a um terreno/imóvel ?" & If(_oPedido <> "", vbNewLine & "Atualmente você tem selecionado o pedido : " & _oPedido, ""), 5, 1)
          frmModalGlobal.ShowDialog()
          Select Case frmModalGlobal.DialogResult
            Case Windows.Forms.DialogResult.Yes


              oformGeneric = New VIew.Cadastros.frmConsultaGenerica()


              oformGeneric.NsLabel1.Text = "Buscar por Imóvel / Terreno"
              oformGeneric.DadosEmpresaLogada = Me.DadosEmpresaLogada
              oformGeneric.dtConfigGeral = Me.dtConfigGeral
                oformGeneric.usuario = Me.usuario

                ' The search form is limited to the client on the clicked row, so only that
                ' client's property sales are offered.
                oformGeneric._oCliente = dvDocumentos.Rows(e.RowIndex).Cells("CCLifor").Value.ToString()
              oformGeneric.ShowDialog()

              Try
                ' A sale is taken only when the search form returns a non-blank order; closing it
                ' without a pick leaves the earlier selection in place, and any failure reading
                ' its fields is swallowed.
                If oformGeneric._oPedido.ToString().Trim() <> "" Then
                  _oPedido = oformGeneric._oPedido.ToString().Trim()
                  _oProduto = oformGeneric._oProd.ToString().Trim()
                  _oNProd = oformGeneric._oNProd.ToString().Trim()
                  _oref = oformGeneric._oRef.ToString().Trim()

                  Relaciona(False, Nothing, _oPedido)
                End If

              Catch ex As Exception

              End Try

            Case Else
              ' Any answer other than Yes drops the chosen order and product, but _oNProd and
              ' _oref keep their values.
              _oPedido = ""
              _oProduto = Nothing
          End Select
        End If
      End If


      ' The edit fields are cleared first, so a failure partway through the loads below leaves
      ' blanks instead of data from the previous record.
      btnEditar.Enabled = False
      txtDocumento.Text = ""
      txtObs.Text = ""
      txtValor.Text = FormatNumber(0, 2)
      dtVenc.Value = FormatDateTime(Date.Now(), DateFormat.ShortDate)
      lblID.Text = ""
      txtCClifor.Text = ""
      txtCConta.Text = ""
            cboTipo2.Text = dvDocumentos.Rows(e.RowIndex).Cells("TDoc").Value.ToString()
            Dim positionofIndex As Integer = 1
            ' Config key 215 supplies the default cost center; FindString returns -1 when no item
            ' matches, and setting SelectedIndex to -1 clears the selection.
            filtro = "CHAVE = 215"
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                positionofIndex = cboCCusto.FindString(dv(0).Row("Dados").ToString().ZeroFill(5))
                cboCCusto.SelectedIndex = positionofIndex
            End If

            Try
        ' The row's values are copied into the edit fields; Saldo goes into txtValor with two
        ' decimals and the dates are shortened to date only.
        dtEmisDocPesq = dvDocumentos.Rows(e.RowIndex).Cells("DMov").Value.ToString()
        txtDocumento.Text = dvDocumentos.Rows(e.RowIndex).Cells("Doc").Value.ToString()
        txtObs.Text = dvDocumentos.Rows(e.RowIndex).Cells("Obs1").Value.ToString()
        txtValor.Text = FormatNumber(dvDocumentos.Rows(e.RowIndex).Cells("Saldo").Value.ToString(), 2)
        dtVenc.Value = FormatDateTime(dvDocumentos.Rows(e.RowIndex).Cells("DVenc").Value.ToString(), DateFormat.ShortDate)
        lblID.Text = dvDocumentos.Rows(e.RowIndex).Cells("ID").Value.ToString()
        dtMov.Value = FormatDateTime(dvDocumentos.Rows(e.RowIndex).Cells("DMov").Value.ToString(), DateFormat.ShortDate)

      DadosDoSacaco(dvDocumentos.Rows(e.RowIndex).Cells("CClifor").Value.ToString())
      ' If DadosDoSacaco finds no row, Rows(0) throws and the Catch below shows the message in an
      ' error box.
      txtCClifor.Text = dtSacado.Rows(0).Item("CClifor").ToString().ZeroFill(5) & " " & _
      dtSacado.Rows(0).Item("NClifor").ToString()
            '-------------------------------------------------------------------------------------
            RelacaoContas(Microsoft.VisualBasic.Val(dvDocumentos.Rows(e.RowIndex).Cells("CCOnta").Value.ToString()), True)
            ' Val turns the account text into a number for the lookup, so "00042" becomes 42; the
            ' account field stays blank when no account is found.
            If dtContas.Rows.Count > 0 Then
                txtCConta.Text = dtContas.Rows(0).Item("CCOnta").ToString().ZeroFill(5) & " " & _
                  dtContas.Rows(0).Item("NConta").ToString()
            End If
            '------------------------------------------------------------------------------------------------
            cboTipo2.Text = dvDocumentos.Rows(e.RowIndex).Cells("TDoc").Value.ToString()
            ' The row's own cost center replaces the key 215 default that was set above.
            positionofIndex = cboCCusto.FindString(dvDocumentos.Rows(e.RowIndex).Cells("CCusto").Value.ToString().ZeroFill(5))
            cboCCusto.SelectedIndex = positionofIndex

            ' The Tags and Enabled flags put the form in edit mode: Novo is disabled and tagged
            ' "nao", while Editar and Excluir become available for the loaded record.
            btnPesquisar.Tag = "sim"
            btnNovo.Enabled = False
            btnNovo.Text = "&Novo"
            btnNovo.Tag = "nao"
            btnEditar.Tag = "nao"
            btnExcluir.Tag = "sim"
            btnEditar.Enabled = True
            btnExcluir.Enabled = True
        Catch ex As Exception

            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        End Try


    SolarPanel4.Enabled = True
    txtObs.Enabled = True
    End If

  End Sub

    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' Runs on the BackgroundWorker thread, not the UI thread.
        VerificaDadosDataGrid()
    End Sub

    Private Sub txtDocumento_TextChanged(sender As Object, e As EventArgs) Handles txtDocumento.TextChanged

    End Sub

    Private Sub picHP_Click(sender As Object, e As EventArgs) Handles picHP.Click

        ' The client code is the first five characters of txtCClifor, so "00042 NAME" gives 42;
        ' when no code is present, nothing opens.
        If Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) > 0 Then
            ' The history form opens without blocking and gets this form's connection, user,
            ' permission and company context before it is shown.
            Dim consultaHistorico As New View.Financeiro.frmContasRecebidas
            consultaHistorico.putodeCliente = Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))

            consultaHistorico.dtConfigGeral = Me.dtConfigGeral
            consultaHistorico._pathApp = Me._pathApp
            consultaHistorico.permissaoUsuario = Me.permissaoUsuario
            consultaHistorico.usuario = Me.usuario
            consultaHistorico.DadosEmpresaLogada = Me.DadosEmpresaLogada
            consultaHistorico.LinhaConexao = Me.LinhaConexao
            consultaHistorico.pastaUninfedaEmpresaSelecionada = Me.pastaUninfedaEmpresaSelecionada
            consultaHistorico.pastaUninfedaEmpresaSelecionada = Me.pastaUninfedaEmpresaSelecionada
            consultaHistorico.Show()
        End If
    End Sub

    Private Sub txtDocumento_Leave(sender As Object, e As EventArgs) Handles txtDocumento.Leave

        Try


            ' The check runs only when both a document number and a client are filled in.
            If txtDocumento.Text.Trim <> "" AndAlso txtCClifor.Text.Trim <> "" Then

                Dim verificador As New ObterRelacaoContasAReceberBo
                ' First query: matches of this document number for the selected client only.
                Dim dtverificacao As DataTable = verificador.ObterRelacaoContasAReceber(Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)), _
                                                                                        "", _
                                                                                        txtDocumento.Text.Trim, _
                                                                                        Nothing, _
                                                                                        Nothing, _
                                                                                        0, "", "", _
                                                                                        Nothing, _
                                                                                        Nothing, _
                                                                                        Nothing, _
                                                                                        0, _
                                                                                        "", "", "", "", "", 0, _
                                                                                        "DVenc", _
                                                                                        0, Nothing, 0, "", False, "", "", True, _
                                                                                        0, 0, 0, 0, True, False, Nothing, False)
                If dtverificacao.Rows.Count > 0 Then

          frmModalGlobal = New Solar.Core.MetroMessageBox("Necessário atenção.", "Este número de documento já foi usado " & dtverificacao.Rows.Count & " vezes para esta pessoa, por favor adicione nele algum diferencial como numero da parcela para evitar problemas com duplicidades.", 6)
          frmModalGlobal.ShowDialog()

          verificador = Nothing
                    ' After the warning, Button5's click handler is called; the later Rows.Count =
                    ' 0 test is then false, so the second query is skipped.
                    Button5_Click(Nothing, Nothing)
                End If

                If dtverificacao.Rows.Count = 0 Then
                    verificador = New ObterRelacaoContasAReceberBo
                    ' Second query: client 0 and one flag changed, looking for the same number on
                    ' other people's entries, according to its message.
                    dtverificacao = verificador.ObterRelacaoContasAReceber(0, _
                                                                            "", _
                                                                            txtDocumento.Text.Trim, _
                                                                            Nothing, _
                                                                            Nothing, _
                                                                            0, "", "", _
                                                                            Nothing, _
                                                                            Nothing, _
                                                                            Nothing, _
                                                                            0, _
                                                                            "", "", _
                                                                            "", _
                                                                            "", "", 0, _
                                                                            "DVenc", _
                                                                            0, Nothing, 0, "", False, "", "", True, _
                                                                            0, 0, 0, 0, True, True, Nothing, False)
                    If dtverificacao.Rows.Count > 0 Then

            frmModalGlobal = New Solar.Core.MetroMessageBox("Só um Aviso.", "Este número de documento já foi usado " & dtverificacao.Rows.Count & " vezes em outros lançamentos para outras pessoas (clientes/fornecedores), por favor adicione nele algum diferencial como numero da parcela para evitar problemas com duplicidades.", 6)
            frmModalGlobal.ShowDialog()
                        Button5_Click(Nothing, Nothing)
                    End If


                    ' Any exception in either lookup is swallowed, so on failure the user leaves
                    ' the field with no warning.
                    verificador = Nothing

                End If

            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub dvDocumentos_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dvDocumentos.CellContentClick

    End Sub

  Private Sub lblMensagem_Click(sender As Object, e As EventArgs) Handles lblMensagem.Click

  End Sub

  Private Sub dtInicio_ValueChanged(sender As Object, e As EventArgs) Handles dtInicio.ValueChanged

  End Sub

  Private Sub dvDocumentos_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dvDocumentos.CellEndEdit
    ' Only edits to Origem2 are saved, and only while lblID holds a record loaded by the
    ' double-click.
    If e.ColumnIndex = dvDocumentos.Columns("Origem2").Index Then
      If lblID.Text.Trim() <> "" Then

        ' Saving requires the Permis03 flag in the first row of permissaoUsuario.
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis03")) Then

          frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6)
          frmModalGlobal.ShowDialog()
          Exit Sub

        End If
        Dim passcode As Boolean = False
        ' The new value is handed to AlrerarContas through the form field anovaOrigem2doDoc, which
        ' is cleared right after the call so no later save reuses it.
        anovaOrigem2doDoc = dvDocumentos.Rows(e.RowIndex).Cells("Origem2").Value.ToString
        passcode = AlrerarContas()
        anovaOrigem2doDoc = ""
        ' Locks the whole Origem2 column again, undoing the single-cell unlock made on
        ' double-click.
        dvDocumentos.Columns("Origem2").ReadOnly = True
        frmModalGlobal = New Solar.Core.MetroMessageBox("Tudo parece bem!!!.", "O Registro selecionado foi Alterado com Sucesso.", 0)
        frmModalGlobal.ShowDialog()
      End If


    End If

  End Sub

  Private Sub cboFiltrarTipo_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboFiltrarTipo.SelectedValueChanged


    ' Index 1 sets both start and end dates to today before focus returns to the search text.
    If cboFiltrarTipo.SelectedIndex = 1 Then


      dtInicio.Value = FormatDateTime(Date.Now(), DateFormat.ShortDate)
      dtFim.Value = FormatDateTime(Date.Now(), DateFormat.ShortDate)


    End If

    txtParametro.SelectAll()

    txtParametro.Focus()
  End Sub

  Private Sub txtParametro_DoubleClick(sender As Object, e As EventArgs) Handles txtParametro.DoubleClick

    Try


      ' Runs only for real-estate clients and only when the search text is not empty.
      If clienteRamoImobiliario Then

        If txtParametro.Text.Trim <> "" Then

          frmModalGlobal = New Solar.Core.MetroMessageBox("A Escolha é sua?", _
                                                          "Deseja filtrar especificamente uma venda relacionada a um terreno/imóvel ?" & If(_oPedido <> "", vbNewLine & "Atualmente você tem selecionado o pedido : " & _oPedido, ""), 5, 1)
          frmModalGlobal.ShowDialog()
          Select Case frmModalGlobal.DialogResult
            Case Windows.Forms.DialogResult.Yes

              oformGeneric = New VIew.Cadastros.frmConsultaGenerica()
              oformGeneric.NsLabel1.Text = "Buscar por Imóvel / Terreno"
              oformGeneric.DadosEmpresaLogada = Me.DadosEmpresaLogada
              oformGeneric.dtConfigGeral = Me.dtConfigGeral
                    oformGeneric.usuario = Me.usuario

                    'VERIFICA NOME OU CÓDIGO
                    If Val(txtParametro.Text.Trim()) > 0 Then
                        Call DadosPessoa(Val(txtParametro.Text.Trim()), "", "")
                    Else
                        Call DadosPessoa(0, txtParametro.Text.Trim(), "")
                    End If

                    Dim osPe As Int32 = 0

                    ' The first person found supplies the client code; when none is found, the
                    ' handler exits without opening the search form.
                    If dtPessoa.Rows.Count > 0 Then
                        osPe = dtPessoa.Rows(0).Item("CCLifor")
                    Else
                        Exit Sub
                    End If

                    oformGeneric._oCliente = osPe
                    oformGeneric.ShowDialog()

                    Try
                        ' As in the grid double-click, only a non-blank order returned by the
                        ' search updates the sale selection and reloads the grid filtered by that
                        ' order.
                        If oformGeneric._oPedido.ToString().Trim() <> "" Then
                            _oPedido = oformGeneric._oPedido.ToString().Trim()
                            _oProduto = oformGeneric._oProd.ToString().Trim()
                            _oNProd = oformGeneric._oNProd.ToString().Trim()
                            _oref = oformGeneric._oRef.ToString().Trim()
                            Relaciona(False, Nothing, _oPedido)
                        End If

                    Catch ex As Exception

                    End Try


                Case Else
                    _oPedido = ""
                    _oProduto = Nothing
            End Select
        End If
      End If


    Catch ex As Exception

    End Try


  End Sub

End Class
