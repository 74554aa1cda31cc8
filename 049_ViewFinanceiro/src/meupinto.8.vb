' Loads a customer's accounts receivable into the dvDocumentos grid and computes the grid totals.
' Relaciona turns the filter controls into arguments for ObterRelacaoContasAReceberBo and stores
' the result in dtAreceber. When the result narrows to one customer, it also loads that customer's
' received accounts into dtRecebidas. CalculaMediaAtraso then works on the rows already bound to
' the grid, filling each row's delay and returning their average. CadastrarPessoaRapido and
' DadosPessoa share the form-level entity fields _Pessoa, _Cliente and _Fornecedor, filling them
' for one business call and clearing them in Finally.
Imports System.Data.SqlClient
Imports Financeiro.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports Cadastro.BLL
Imports Key.Entidades
Imports Key.LOG
Imports System.Runtime.InteropServices
Imports Financeiro.BLL.exceptions
Imports Extencoes_Solar.Solar
Imports Key.Entidades.Enumeradores
Imports System.Windows.Forms
Imports View.Cadastros
Imports RPT.Financeiro.Areceber_1
Imports RPT.Financeiro.Recibo
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Solar.Core
Partial Public Class meupinto
    Inherits Form

    ''' <summary>
    ''' tudo=True runs one unfiltered query over a fixed date range and returns early. A non-blank
    ''' _pedidos ignores every filter control and also loads received accounts for it.
    ''' naotrazersuframa is only passed in the tudo query.
    ''' </summary>
    Public Sub Relaciona(Optional tudo As Boolean = False, Optional naotrazersuframa As Nullable(Of Boolean) = Nothing, Optional _pedidos As String = "")

        Dim _ArquivoConfiguracao As String = ""
        ' The later date-type selection reads cboFiltrarTipo.SelectedIndex, so an unselected combo
        ' is forced to its first entry.
        If cboFiltrarTipo.SelectedIndex < 0 Then cboFiltrarTipo.SelectedIndex = 0
        Me.lblQuantasCOntas.ForeColor = Color.Black
        Me.lblQuantasCOntas.Text = ""
        Try
            If CHKTORNARPADRAO.Checked = False Then
                Dim _iniData As String = FormatDateTime(dtInicio.Value, DateFormat.ShortDate)
                Dim _FimData As String = FormatDateTime(dtFim.Value, DateFormat.ShortDate)
                ' Whole calendar months between the short-date texts, e.g. 01/01/2020 to
                ' 15/03/2021 gives 14, which triggers the confirmation; answering No abandons the
                ' load before any table is touched.
                Dim _QuantoDias As Long = DateDiff(DateInterval.Month, CDate(_iniData), CDate(_FimData))
                If _QuantoDias > 12 Then
                    frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Quer realmente fazer uma consulta de " & _iniData & " a " & _FimData & " ?  ", 5, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    Dim _Sair As DialogResult = frmModalGlobal.DialogResult
                    If _Sair = DialogResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            Try

                Dim _situacao As String = ""
                dtAreceber = Nothing
                dtAreceber = New DataTable()
                Dim _filtrosituacao As Nullable(Of Boolean)
                Dim _filtrosituacaoHoje As Nullable(Of Boolean)
                Dim _filtrosituacaoAmanha As Nullable(Of Boolean)
                Dim e As String = String.Empty
                Dim _templanca As String
                Dim _Exto As String
                Dim _temparametro As Boolean
                Dim _buscary As String
                Dim _buscary_id As Integer
                Dim _buscary_ndoc As String
                Dim _buscary_nota As String
                Dim _buscary_dav As Int32
                Dim _buscary_aux_nota As String
                Dim _buscary_valor As Double
                Dim _buscary_saldo As Double
                Dim tipodatar As String
                ' The order list goes into e, the same argument that filter index 6 fills from
                ' txtParametro.
                If _pedidos.Trim <> "" Then
                    e = _pedidos
                Else
                    If tudo Then

                    Else
                        ' Binding the new empty table clears the grid while the query runs; the
                        ' tudo path leaves the grid as it was.
                        dvDocumentos.DataSource = dtAreceber
                    End If
                    _filtrosituacao = Nothing
                    _filtrosituacaoAmanha = Nothing
                    _filtrosituacaoHoje = Nothing
                    ' At most one of the three situation flags becomes True; any other text leaves
                    ' all three Nothing, so the query is not restricted by due situation.
                    Select Case cboSutuacao.Text
                        Case "Vencidas"
                            _filtrosituacao = True
                        Case "Vencendo Amanha"
                            _filtrosituacaoAmanha = True
                        Case "Vencendo Hoje"
                            _filtrosituacaoHoje = True
                    End Select
                    _templanca = String.Empty
                    ' Only the listed payment codes are passed on; any other text leaves
                    ' _templanca empty.
                    Select Case cboTipo.Text
                        Case "DIN"
                            _templanca = "DIN"
                        Case "BCO"
                            _templanca = "BCO"
                        Case "CHQ"
                            _templanca = "CHQ"
                        Case "CCD"
                            _templanca = "CCD"
                        Case "BOL"
                            _templanca = "BOL"
                        Case "CAR"
                            _templanca = "CAR"
                        Case "DUP"
                            _templanca = "DUP"
                        Case "OUT"
                            _templanca = "OUT"
                    End Select
                    _Exto = ""
                    _Exto = txtExceto.Text.Trim
                    _temparametro = False

                    _buscary = String.Empty
                    If cboFiltrar.SelectedIndex = 0 Then

                        _buscary = txtParametro.Text.Trim
                        If _buscary.Trim <> "" Then
                            _temparametro = True
                        End If
                    End If

                    _buscary_id = 0
                    If cboFiltrar.SelectedIndex = 1 Then

                        ' Val reads the leading number, so "12A" gives 12 and non-numeric text
                        ' gives 0, which does not count as a parameter.
                        _buscary_id = Val(txtParametro.Text.Trim)
                        If _buscary_id > 0 Then
                            _temparametro = True
                        End If
                    End If
                    _buscary_ndoc = String.Empty
                    If cboFiltrar.SelectedIndex = 2 Then

                        _buscary_ndoc = txtParametro.Text.Trim
                    End If
                    _buscary_nota = String.Empty

                    If cboFiltrar.SelectedIndex = 3 Then
                        _buscary_nota = txtParametro.Text.Trim
                    End If
                    _buscary_dav = 0

                    If cboFiltrar.SelectedIndex = 4 Then
                        If txtParametro.Text.Trim <> "" Then
                            ' Only the first five characters are taken and implicitly converted to
                            ' Int32, so "1234567" becomes 12345.
                            _buscary_dav = Extencao.Left(txtParametro.Text.Trim, 5)
                        Else
                            _buscary_dav = 0
                        End If
                    End If
                    _buscary_aux_nota = String.Empty

                    If cboFiltrar.SelectedIndex = 5 Then

                        _buscary_aux_nota = txtParametro.Text.Trim
                    End If

                    If cboFiltrar.SelectedIndex = 6 Then

                        e = txtParametro.Text.Trim
                    End If

                    _buscary_valor = 0
                    If cboFiltrar.SelectedIndex = 7 Then

                        _buscary_valor = Extencao.ExtencaoSolar.isNumero(txtParametro.Text.Trim)

                    End If
                    _buscary_saldo = 0
                    If cboFiltrar.SelectedIndex = 8 Then

                        _buscary_saldo = Extencao.ExtencaoSolar.isNumero(txtParametro.Text.Trim)

                    End If
                    Dim _buscar_nota As Integer = 0
                    If cboFiltrar.SelectedIndex = 9 Then

                        _buscar_nota = Val(txtParametro.Text)


                    End If
                    ' DVenc is the fallback for any index other than 1 or 2, and it names the date
                    ' column the dtInicio..dtFim range applies to.
                    tipodatar = "DVenc"
                    If cboFiltrarTipo.SelectedIndex = 0 Then
                        tipodatar = "DVenc"
                    ElseIf cboFiltrarTipo.SelectedIndex = 1 Then
                        tipodatar = "DMov"

                    ElseIf cboFiltrarTipo.SelectedIndex = 2 Then
                        tipodatar = "DEmis"
                    End If
                    _ObterRelacaoContasAReceber = New ObterRelacaoContasAReceberBo()

                    ' dv is a shared settings view; its RowFilter is left set to this key after
                    ' the lookup.
                    filtro = "CHAVE = 521"
                    dv.RowFilter = filtro
                    If dv.Count > 0 Then
                        Dim _re As Double = Val(dv.Item(0).Row("Dados").ToString)
                        ' The configuration marker is set only when the setting equals 1 and the
                        ' print flag is on. It later becomes the 0/1 argument of the
                        ' received-accounts query.
                        If _re = 1 Then
                            If toImprimindoessaPorra Then
                                _ArquivoConfiguracao = "20101"

                            End If

                        End If
                    End If

                    dtRecebidas.Clear()
                    If tudo Then
                        ' The jump skips the filtered query, reusing the business object created
                        ' above.
                        GoTo nshacoisa2
                    End If


                    dtAreceber = _ObterRelacaoContasAReceber.ObterRelacaoContasAReceber(_buscary_id, _buscary, e, dtInicio.Value, dtFim.Value, _buscary_dav, "", _templanca, _filtrosituacao, _filtrosituacaoAmanha, _filtrosituacaoHoje, _buscary_saldo, "S", "S", _buscary_ndoc, _buscary_nota, _buscary_aux_nota, _buscary_valor, tipodatar, 0, Nothing, 0, _Exto, False, "", "", True, 0, _buscar_nota, 0, 0, True, False, Nothing, False)

                End If
                ' In order mode both queries use only e and default filters. dtInicio/dtFim bound
                ' the receivables, while the received query gets no dates.
                If _pedidos.Trim <> "" Then

                    _ObterRelacaoContasAReceber = New ObterRelacaoContasAReceberBo()
                    dtAreceber = _ObterRelacaoContasAReceber.ObterRelacaoContasAReceber(0, "", e, dtInicio.Value, dtFim.Value, 0, "", "", Nothing, Nothing, Nothing, 0, "S", "S", "", "", "", 0, "DVenc", 0, Nothing, 0, "", False, "", "", True, 0, 0, 0, 0, True, False, Nothing, False)

                    _ObterRelacaoContasRecebidas = New ObterrelacaoContasRecebidasBo
                    dtRecebidas = _ObterRelacaoContasRecebidas.ObterrelacaoContasRecebidas(0, "", e, Nothing, Nothing, 0, "", "", Nothing, Nothing, Nothing, 0, "S", "S", "", "", "", 0, "DVenc", 0, Nothing, 0, "", Nothing, If(_ArquivoConfiguracao.Trim = "", 0, 1), False, "", 0, "")

                End If
                ' Skips the tudo block so that both the filtered path and the order path reach the
                ' totals below.
                GoTo nextas

nshacoisa2:
                ' The literal dates are parsed with the current culture. Exit Sub still runs
                ' Finally, but it skips CheckboxNoHeader and leaves toImprimindoessaPorra
                ' unchanged.
                dtAreceber = _ObterRelacaoContasAReceber.ObterRelacaoContasAReceber(0, "", "", CDate("01/01/1990"), CDate("01/12/2040"), _buscary_dav, "", "", Nothing, Nothing, Nothing, 0, "S", "S", "", "", "", 0, tipodatar, 0, Nothing, 0, "", False, "", "", True, 0, 0, 0, 0, True, False, naotrazersuframa, False)
                Exit Sub
nextas:
                ' Distinct CClifor values in the result. A result that belongs to exactly one
                ' customer is treated like a search by that customer even without a parameter.
                Dim quantas As Integer = dtAreceber.AsDataView().ToTable(True, "CClifor").Rows.Count
                If quantas = 1 Then
                    _temparametro = True
                End If
                txtClienteDesde.Text = "__/__/____"
                txtTotalRecebido.Text = FormatNumber(0, 2)
                ' Taking CClifor from the first row and blanking the name makes the
                ' received-accounts query search by id. With several customers it jumps past the
                ' history lookup, so the "since" date and total keep the blank values just set.
                If _temparametro Then
                    If dtAreceber.Rows.Count > 0 Then

                        _buscary_id = Val(dtAreceber.Rows(0).Item("CClifor").ToString)
                        If _buscary_id > 0 Then
                            _buscary = ""
                        End If
                    End If
                    If quantas > 1 Then
                        GoTo lfim
                    End If
                    Dim _ObterRelacaoPessoasPAGAS As Nullable(Of Boolean) = Nothing
                    Dim _ObterRelacaoPessoasPrazo As Nullable(Of Boolean) = Nothing
                    Dim _ObterRelacaoPessoasAdiantados As Nullable(Of Boolean) = Nothing
                    dtRecebidas = Nothing
                    dtRecebidas = New DataTable()
                    _ObterRelacaoContasRecebidas = New ObterrelacaoContasRecebidasBo


                    ' Received accounts are queried with Nothing dates and the same type,
                    ' document, note and value filters as the receivables.
                    dtRecebidas = _ObterRelacaoContasRecebidas.ObterrelacaoContasRecebidas(_buscary_id, _buscary, e, Nothing, Nothing, _buscary_dav, "", _templanca, _ObterRelacaoPessoasPAGAS, _ObterRelacaoPessoasPrazo, _ObterRelacaoPessoasAdiantados, _buscary_saldo, "S", "S", _buscary_ndoc, _buscary_nota, _buscary_aux_nota, _buscary_valor, tipodatar, 0, Nothing, 0, _Exto, Nothing, If(_ArquivoConfiguracao.Trim = "", 0, 1), False, "", 0, "")
                    If dtRecebidas.Rows.Count > 0 Then
                        Try
                            ' Any failure converting DCad or summing Recebido is swallowed,
                            ' leaving "__/__/____" and 0 in the fields.
                            txtClienteDesde.Text = FormatDateTime(CDate(dtRecebidas.Rows(0).Item("DCad").ToString.Trim), DateFormat.ShortDate)
                            Dim _TTotal = dtRecebidas.Compute("SUM(Recebido)", Nothing)
                            Dim _TTotal2 As String = _TTotal.ToString
                            txtTotalRecebido.Text = FormatNumber(_TTotal2, 2)
                        Catch ex As Exception

                        End Try
                    End If

                    ObtrerNumeroDeParcelas(_buscary_id)

                End If
lfim:
                ' An empty result leaves the grid bound to the empty table set earlier and does
                ' not touch the totals.
                If dtAreceber.Rows.Count > 0 Then

                    PFormataGridView()
                    dvDocumentos.DataSource = dtAreceber

                    txtBaixar.Text = "0,00"
                    txtVA.Text = "0,00"
                    txtVC.Text = "0,00"
                    txtVH.Text = "0,00"
                    SomaColunaValor = dtAreceber.Compute("SUM(Valor)", Nothing).ToString
                    SomaColunaSaldo = dtAreceber.Compute("SUM(Saldo)", Nothing).ToString
                    ' Each sum compares DVenc against today's short-date text: equal means due
                    ' today, less means overdue, and tomorrow's date selects those due tomorrow. A
                    ' filter with no matches gives DBNull, which ToString turns into an empty
                    ' string.
                    SomaColunaValorVencemHoje = dtAreceber.Compute("SUM(Valor)", "DVenc='" & FormatDateTime(Date.Now, DateFormat.ShortDate) & "'").ToString
                    SomaColunaValorVencido = dtAreceber.Compute("SUM(Valor)", "DVenc<'" & FormatDateTime(Date.Now, DateFormat.ShortDate) & "'").ToString
                    SomaColunaValorVenceAmanha = dtAreceber.Compute("SUM(Valor)", "DVenc='" & FormatDateTime(DateAdd(DateInterval.Day, 1, Date.Now), DateFormat.ShortDate) & "'").ToString

                End If
            Catch dex As ObterRelacaoContasAReceberExceptions

                frmModalGlobal = New MetroMessageBox("Problemas ao carregar Contas à Receber", dex.Message, 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()

                ' A receivables-query failure closes the whole form after the message.
                Me.Dispose()
            End Try
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message & vbCrLf & "Informe ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' The grid check is skipped for tudo calls, matching the early return that leaves the
            ' grid untouched.
            If tudo = False Then

                VerificaDadosDataGrid()
            End If
            _ObterRelacaoContasRecebidas = Nothing
            _ObterRelacaoContasAReceber = Nothing
            GC.Collect()
        End Try
        If tudo = False Then

            CheckboxNoHeader()
        End If
        ' Reset after every normal completion, so the configuration marker applies only to the
        ' load requested while printing.
        toImprimindoessaPorra = False
    End Sub
    ''' <summary>
    ''' Fills each grid row's "atraso" with days late and returns their average rounded to two
    ''' decimals. The value goes through FormatNumber's text and is implicitly converted back to
    ''' Double.
    ''' </summary>
    Public Function CalculaMediaAtraso() As Double
        lblMa.Text = "Aguarde..."
        Dim _contador As Integer = 0
        ' Rows are processed until the first one with a blank ID. _contador then ends equal to the
        ' number of processed rows, either through Exit For or through the loop finishing.
        For _contador = 0 To dvDocumentos.Rows.Count - 1
            If dvDocumentos.Rows(_contador).Cells("ID").Value.ToString.Trim = "" Then

                Exit For
            End If
            dvDocumentos.Rows(_contador).Cells("atraso").Value = 0
            Dim _grid1Desc As String = ""

            If Not String.IsNullOrEmpty(dvDocumentos.Rows(_contador).Cells("DDesc").Value.ToString) Then
                ' A DDesc of 01/01/1980 counts as no date. A real DDesc is reformatted to a short
                ' date and marked with the green icon.
                If DateValue(dvDocumentos.Rows(_contador).Cells("DDesc").Value.ToString) <> DateValue("01/01/1980") Then
                    Dim DDesc As Object = dvDocumentos.Rows(_contador).Cells("DDesc").Value

                    _grid1Desc = DDesc
                    dvDocumentos.Rows(_contador).Cells("DDesc").Value = FormatDateTime(dvDocumentos.Rows(_contador).Cells("DDesc").Value, DateFormat.ShortDate)
                    dvDocumentos.Rows(_contador).Cells("previsao").Value = My.Resources.infoverde16
                    dvDocumentos.Refresh()
                End If
            End If
            Dim _atraso As Integer = 0
            ' The delay runs from DVenc to DDesc when present, otherwise to the dtMov date. For
            ' example, DVenc 10/03 and dtMov 15/03 give 5, while a DVenc after that date gives a
            ' negative number.
            If _grid1Desc.Trim = "" Then
                _atraso = DateDiff("d", DateValue(dvDocumentos.Rows(_contador).Cells("DVenc").Value), DateValue(FormatDateTime(dtMov.Value, DateFormat.ShortDate)))

            Else
                _atraso = DateDiff("d", DateValue(dvDocumentos.Rows(_contador).Cells("DVenc").Value), DateValue(_grid1Desc))

            End If
            dvDocumentos.Rows(_contador).Cells("atraso").Value = _atraso
            ' calcMedia is not reset in this method, so it adds to whatever value it already
            ' holds.
            calcMedia += _atraso

        Next
        ' For example, delays 5, -2 and 3 over three rows give 6 / 3 = 2.00.
        calcMedia = calcMedia / _contador

        Return FormatNumber(calcMedia, 2)

    End Function

    ''' <summary>
    ''' Creates a minimal physical-person customer from a name alone, then writes a log entry. Any
    ''' failure, including the one thrown for a rejected insert, ends in the same error dialog.
    ''' </summary>
    Public Sub CadastrarPessoaRapido(nomepessoa As String)
        Try
            _Pessoa = New Pessoa
            _Fornecedor = New Fornecedor
            _Cliente = New Cliente
            _incluirFornecedor = New AdicionarFornecedorBo()
            _Pessoa.Pessoa = "F"
            _Pessoa.Tipo = "CLI"
            ' The name is trimmed and upper-cased, and the same text is used for both the legal
            ' and trade names.
            _Pessoa.NCliFor = nomepessoa.ToString.Trim.ToUpper
            _Pessoa.Fant = nomepessoa.ToString.Trim.ToUpper
            _Fornecedor.DCad = FormatDateTime(Date.Now, DateFormat.ShortDate)
            ' The country is fixed to the code and name shown for every quick registration.
            _Pessoa.CPais = "1058"
            _Pessoa.NPais = "BRASIL"
            _Fornecedor.tTributo = Enumeradores.Tempo_Tributacao.Naoselecionado
            _incluirFornecedor._Pessoa = _Pessoa
            _incluirFornecedor._Fornecedor = _Fornecedor
            _incluirFornecedor._Cliente = _Cliente
            retorno = _incluirFornecedor.AdicionarFornecedor()

            If retorno = False Then

                ' Thrown inside the Try, so it is caught below and shown to the user rather than
                ' reaching the caller.
                Throw New AdicionarClienteExceptions("Não conseguimos INCLUIR O NOVO CADASTRO DE PESSOA !!!.")

            End If
            _log = New KeyLog()
            ' The user code, user name and today's date form the key passed to KeyLog.Log with the
            ' message.
            Dim _dataehora As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
            msgLog = "Incluiu nova pessoa " & _
                     _Pessoa.NCliFor & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & _
                     "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)

            _log.Log(_pathApp & "\LOG\", msgLog, _dataehora)
            _log = Nothing
            GC.Collect()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' The entity fields are cleared even on failure, so other methods using them must fill
            ' them again.
            _Cliente = Nothing
            _Fornecedor = Nothing
            _Pessoa = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Fills dtPessoa with the clients that match whichever criteria are given. Each criterion is
    ''' set only when it is positive or non-blank, so omitted arguments leave the matching Pessoa
    ''' properties unset. Because CClifor is an Integer, Nothing arrives as 0 and is ignored. On any
    ''' exception dtPessoa keeps its previous contents, and the user sees a message instead.
    ''' </summary>
    Public Sub DadosPessoa(Optional ByVal CClifor As Integer = Nothing,
                           Optional ByVal NPessoa As String = "",
                           Optional ByVal nFant As String = "")
        Try

            _ObterRelacaoPessoas = New ObterRelacaoClientesBo()

            _Pessoa = New Key.Entidades.Pessoa
            _Cliente = New Key.Entidades.Cliente
            _Funcionario = New Key.Entidades.Funcionario
            _Fornecedor = New Key.Entidades.Fornecedor

            If CClifor > 0 Then
                _Pessoa.IdClifor = CClifor
            End If
            If NPessoa.Trim <> "" Then
                _Pessoa.NCliFor = NPessoa
            End If
            If nFant.Trim <> "" Then
                _Pessoa.Fant = nFant
            End If

            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor
            dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")


        Catch Acex As AlterarClienteExceptions
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", Acex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch rexep As ObterRelacaoClientesExceptions
            ' The fixed message is shown in place of the exception text for client-lookup
            ' failures.
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Pessoas.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbCrLf & "Informe o problema ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoPessoas = Nothing
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            GC.Collect()
        End Try
    End Sub

End Class
