' Prepares the data behind a bank-slip remittance screen: it lists approved banks in dgbancos,
' filters receivables into dvDocumentos, and loads issuer and payer records from the client
' registry. It also fills the shared _oBoleto with issuer, bank-account and CNAB 400 file
' settings. DadosdoCedenteBanco depends on earlier steps: RelacaoBancos must fill dgbancos and set
' linhaSelecionada, and DadosCorrentista must load dtPessoa. Relaciona reads the client code that
' ChamaFormPesquisaPessoa writes into txtCClifor, plus idBanco. Each lookup creates its business
' object per call, shows failures in a MetroMessageBox instead of rethrowing, and then clears the
' object in Finally.
#Region "Imports"

Imports Solar
Imports Solar.Core
Imports Solar.Utilitarios
Imports BoletoBancario
Imports BoletoBancario.Boleto
Imports BoletoBancario.Boleto.Enumeradores
Imports System.Resources
Imports System.Runtime.Serialization.Formatters
Imports System.Runtime.Serialization.Formatters.Binary
Imports Extencoes_Solar.Solar.Extencao
Imports ChamaBoleto.Exceptions
Imports Key.Entidades
Imports Cadastro.BLL

#End Region

Partial Public Class frmRemessaBoleto
    Inherits System.Windows.Forms.Form

#Region "Propriedades"

#End Region

#Region "Métodos de preenchimento dos dados base para emissão dos boletos"

    ''' <summary>
    ''' Copies issuer (cedente) and bank-account data into _oBoleto. Bank fields come from the
    ''' dgbancos row at linhaSelecionada, and address and identity fields come from the first row of
    ''' dtPessoa. Call it only after DadosCorrentista has filled dtPessoa and a bank row is
    ''' selected. Otherwise Rows(0) or Rows(linhaSelecionada) throws, and this method has no handler
    ''' of its own.
    ''' </summary>
    Public Sub DadosdoCedenteBanco(apppath As String)

        ' The billing type stored here also picks the agency-digit branch below, so _tipCobranca
        ' must be set before this call.
        _oBoleto.TipoCobranca = _tipCobranca

        _oBoleto.Agencia_Cedente = dgbancos.Rows(linhaSelecionada).Cells("Agencia").Value.ToString().Trim

        ' BancoShop has no agency check digit, so it gets an empty string. Bradesco, BancoBrasil
        ' and Itau read the digAg column. Any other billing type leaves AgenciaDigito_Cedente with
        ' whatever value it already had.
        Select Case _tipCobranca
            Case TipoCobranca.BancoShop
                _oBoleto.AgenciaDigito_Cedente = ""
            Case TipoCobranca.Bradesco
                _oBoleto.AgenciaDigito_Cedente = dgbancos.Rows(linhaSelecionada).Cells("digAg").Value.ToString.Trim
            Case TipoCobranca.BancoBrasil
                _oBoleto.AgenciaDigito_Cedente = dgbancos.Rows(linhaSelecionada).Cells("digAg").Value.ToString.Trim
            Case TipoCobranca.Itau
                _oBoleto.AgenciaDigito_Cedente = dgbancos.Rows(linhaSelecionada).Cells("digAg").Value.ToString.Trim
        End Select
  
        ' All issuer address fields read row 0 of dtPessoa. DadosCorrentista queries by one client
        ' code, so that first row is the issuer.
        _oBoleto.Bairro_Cedente = dtPessoa.Rows(0)("Bair").ToString.Trim
        _oBoleto.CaracTitulo = Enumeradores.CaracTitulo.TipoSimples
        _oBoleto.CEP_Cedente = dtPessoa.Rows(0)("Cep").ToString.Trim
        _oBoleto.Cidade_Cedente = dtPessoa.Rows(0)("Cid").ToString.Trim
        _oBoleto.CNPJCPF_Cedente = dtPessoa.Rows(0)("CGC").ToString.Trim

        ' The CCor column supplies both CodigoCedente and Conta_Cedente (below), so the two values
        ' are always the same.
        _oBoleto.CodigoCedente = dgbancos.Rows(linhaSelecionada).Cells("CCor").Value.ToString.Trim
        ' The Printer column is used as the transmission code only when ExtencaoSolar.isNumero
        ' returns a value above zero for it. Any other content gives an empty code.
        If ExtencaoSolar.isNumero(dgbancos.Rows(linhaSelecionada).Cells("Printer").Value.ToString.Trim) > 0 Then
            _oBoleto.CodigoTransmissao = dgbancos.Rows(linhaSelecionada).Cells("Printer").Value.ToString.Trim
        Else
            _oBoleto.CodigoTransmissao = ""
        End If

        _oBoleto.Complemento_Cedente = ""
        _oBoleto.Conta_Cedente = dgbancos.Rows(linhaSelecionada).Cells("CCor").Value.ToString.Trim
        _oBoleto.ContaDigito_Cedente = dgbancos.Rows(linhaSelecionada).Cells("digCC").Value.ToString.Trim
        ' The convenio value is taken from the bank row's seqBanco column.
        _oBoleto.Convenio_Cedente = dgbancos.Rows(linhaSelecionada).Cells("seqBanco").Value.ToString.Trim

        
        _oBoleto.Logradouro_Cedente = dtPessoa.Rows(0)("End").ToString.Trim
        _oBoleto.Modalidade = ""
        _oBoleto.Nome_Cedente = dtPessoa.Rows(0)("NClifor").ToString.Trim
        _oBoleto.NumeroRes = ""
        _oBoleto.ResponEmissao = Enumeradores.ResponEmissao.BancoEmite
        _oBoleto.Telefone_Cedente = dtPessoa.Rows(0)("Fone1").ToString.Trim
        _oBoleto.TipoDocumento = Enumeradores.TipoDocumento.Tradicional
        ' The issuer is always registered as a legal entity here, whatever document type CGC
        ' holds.
        _oBoleto.TipoInscricao_Cedente = Enumeradores.PessoaCedente.PessoaJuridica
        _oBoleto.UF_Cedente = dtPessoa.Rows(0)("UF").ToString.Trim

        'emissão de dados CNAB
        _oBoleto.DataArquivo = FormatDateTime(Date.Now, DateFormat.ShortDate)
        ' The file date and the credit date are both set to today's short date at the moment of
        ' the call.
        _oBoleto.DataCredito = FormatDateTime(Date.Now, DateFormat.ShortDate)
        ' The remittance layout is fixed at CNAB 400. The file goes into the apppath folder, and
        ' the remittance and return file names are left empty.
        _oBoleto.LayoutRemessa = LayoutRemessa.CNAB400
        _oBoleto.DirArqRemessa = apppath
        _oBoleto.NomeArqRemessa = ""
        _oBoleto.NomeArqRetorno = ""
  

    End Sub

    ''' <summary>
    ''' Loads the issuer's registry record for client code CClifor into dtPessoa. It builds a Pessoa
    ''' whose IdClifor is the code, together with empty Cliente, Funcionario and Fornecedor objects,
    ''' then asks ObterRelacaoClientesBo for the matching rows. An empty result raises an exception,
    ''' so the user sees a message box, and dtPessoa stays empty for DadosdoCedenteBanco.
    ''' </summary>
    Public Sub DadosCorrentista(CClifor As Integer)
        Try
            Try
                Me._ObterRelacaoPessoas = New Cadastro.BLL.ObterRelacaoClientesBo
                _Pessoao = New Pessoa
                _Cliente = New Cliente
                _Funcionario = New Funcionario
                _Fornecedor = New Fornecedor
                _Pessoao.IdClifor = CClifor
                Me._ObterRelacaoPessoas._Pessoa = _Pessoao
                Me._ObterRelacaoPessoas._Cliente = _Cliente
                Me._ObterRelacaoPessoas._Funcionario = _Funcionario
                Me._ObterRelacaoPessoas._Fornecedor = _Fornecedor
                ' The query arguments are blank. Selection comes from the Pessoa attached above,
                ' whose IdClifor holds the requested code.
                Me.dtPessoa = Me._ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")
                If Me.dtPessoa.Rows.Count = 0 Then
                    Throw New Cadastro.BLL.ObterRelacaoClientesExceptions("Não conseguimos obter do Emitente do Boleto." & vbNewLine & "Contacte o Suporte e informe o problema.")
                End If
            Catch ex As Financeiro.BLL.ObterRelacaoContasAReceberExceptions
                frmModalGlobal = New MetroMessageBox("Problemas ao carregar Emitente", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' The helper and entity objects are released whether or not the lookup succeeded. Only
            ' dtPessoa outlives the call.
            Me._ObterRelacaoPessoas = Nothing
            _Pessoao = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            GC.Collect()
        End Try
    End Sub

#End Region

#Region "Buscas em Geral"

    ''' <summary>
    ''' Returns the current user's permission rows for the "ARECEBER" module. The shared
    ''' permissaoUsuario field is reset first, so any failure returns Nothing after its message box.
    ''' Callers must check for Nothing before reading rows.
    ''' </summary>
    Public Function ChecarPermissaoUsuarioModulo() As DataTable
        permissaoUsuario = Nothing
        Try
            Me._ObterPermissaoUsuario = New Key.BLL.ObterPermissaoUsuarioAoModuloBo

            permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "ARECEBER", 0)

        Catch ex As Key.BLL.ObterPermissaoUsuarioAoModuloExceptions
            frmModalGlobal = New MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Me._ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try
        Return permissaoUsuario
    End Function

    ''' <summary>
    ''' Opens the person search dialog and, if a person was chosen, writes the code zero-padded to
    ''' five digits, two spaces and the name into txtCClifor. For example, code 42 becomes "00042  "
    ''' followed by the name. Relaciona later reads back the first five characters as the client
    ''' filter.
    ''' </summary>
    Public Sub ChamaFormPesquisaPessoa()
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormPessoa = New VIew.Cadastros.frmConsultaPessoas
            oFormPessoa.dtConfigGeral = dtConfigGeral
            oFormPessoa.usuario = usuario
            oFormPessoa.DadosEmpresaLogada = DadosEmpresaLogada
            oFormPessoa.bloquarVisaoClientesBloqueados = 0
            ' The wait window is closed before ShowDialog, because the modal dialog blocks until
            ' the user closes it. Finally closes it again, so an exception raised while the dialog
            ' is being built does not leave it open.
            Wait.BLL.Wait.Close()
            oFormPessoa.ShowDialog()
            ' Val returns 0 for an empty or non-numeric code, which means the user closed the
            ' search without choosing anyone. In that case txtCClifor is left unchanged.
            If Val(oFormPessoa.CClifor) > 0 Then
                txtCClifor.Text = ZeroFill(oFormPessoa.CClifor.ToString, 5) & "  " & oFormPessoa.NClifor.ToString
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same lookup as DadosCorrentista, but for the payer (sacado), and the result goes into
    ''' dtSacado. An empty result again raises an exception, which shows a message box.
    ''' </summary>
    Public Sub DadosDoSacaco(CClifor As Integer)
        Try
            Try
                Me._ObterRelacaoPessoas = New Cadastro.BLL.ObterRelacaoClientesBo
                _Pessoao = New Pessoa
                _Cliente = New Cliente
                _Funcionario = New Funcionario
                _Fornecedor = New Fornecedor
                _Pessoao.IdClifor = CClifor
                Me._ObterRelacaoPessoas._Pessoa = _Pessoao
                Me._ObterRelacaoPessoas._Cliente = _Cliente
                Me._ObterRelacaoPessoas._Funcionario = _Funcionario
                Me._ObterRelacaoPessoas._Fornecedor = _Fornecedor
                Me.dtSacado = Me._ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")
                If Me.dtSacado.Rows.Count = 0 Then
                    Throw New Cadastro.BLL.ObterRelacaoClientesExceptions("Não conseguimos obter do Sacado do Boleto." & vbNewLine & "Contacte o Suporte e informe o problema.")
                End If
            Catch ex As Financeiro.BLL.ObterRelacaoContasAReceberExceptions
                frmModalGlobal = New MetroMessageBox("Problemas ao carregar Sacado / Pagador", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Me._ObterRelacaoPessoas = Nothing
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            GC.Collect()
        End Try
    End Sub

#End Region

#Region "Preenchimento dos formulários"

    ''' <summary>
    ''' Steps Opacity through 0, 0.5 and 1.0. The next value, 1.5, exceeds the 1.1 limit. Each step
    ''' is repainted with Refresh and held for 2 ms, so the fade finishes almost at once.
    ''' </summary>
    Public Sub fade_in()
        Dim op As Double
        For op = 0 To 1.1 Step 0.5
            Opacity = op
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
        Next op
    End Sub

#Region "CRUD "

#Region "Configurações do Formulário"

    ''' <summary>
    ''' Centres the form on the primary screen. For example, a 1080-pixel-high screen and a
    ''' 600-pixel-high form give Top = (1080 - 600) / 2 = 240. The division yields a Double, which
    ''' is rounded when assigned to the integer property.
    ''' </summary>
    Public Sub CentralizaForm()
        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
    End Sub

    ''' <summary>
    ''' Resizes the form to the working area of the screen that contains its current location, so
    ''' the taskbar is excluded. The form is then moved to point (0,0).
    ''' </summary>
    Private Sub Maximizar()
        Dim NovoRet As Screen = Screen.FromPoint(Me.Location)
        Me.Size = NovoRet.WorkingArea.Size
        Me.Location = Point.Empty
    End Sub

    ''' <summary>
    ''' Fills dgbancos with the bank list returned by ObterRelacaobancosBo. A Nothing result is
    ''' turned into ObterRelacaobancosExceptions, so only the inline lblMensagem is shown. An empty
    ''' table binds normally but warns the user to mark a bank as approved (HOMOLOGADO). The last
    ''' argument pattern, including True, is passed unchanged to the business layer.
    ''' </summary>
    Public Sub RelacaoBancos()
        Try
            Try

                lblMensagem.Visible = False
                _ObterRelacaobancos = New Financeiro.BLL.ObterRelacaobancosBo
                Me.dtBancos = Me._ObterRelacaobancos.ObterRelacaobancos(0, "", "", "", "", True, 0, Nothing)
                If Me.dtBancos Is Nothing Then
                    Me._ObterRelacaobancos = Nothing
                    Throw New Financeiro.BLL.ObterRelacaobancosExceptions
                Else
                    Me.dgbancos.DataSource = Me.dtBancos
                    If Me.dtBancos.Rows.Count = 0 Then
                        frmModalGlobal = New MetroMessageBox("Você precisa ter pelo menos um Banco HOMOLOGADO .", "Marque o banco que homologou como HOMOLOGADO em cadastro de Bancos e abra novamente este módulo para prosseguir.", 6, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End If
                End If
            Catch ex As Financeiro.BLL.ObterRelacaobancosExceptions
                lblMensagem.Visible = True
            Finally
                GC.Collect()
                Me._ObterRelacaobancos = Nothing
                ' Runs after every path through the inner block. The final visibility of
                ' lblMensagem therefore follows the grid's row count, not the catch above.
                VerificaDadosDataGrid()
            End Try
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro na tentativa de consultar a Relação de Bancos.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Me._ObterRelacaobancos = Nothing
            GC.Collect()
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds dvDocumentos with receivable slips for the chosen bank. It fetches the receivables
    ''' list once, filters it through a DataView, and copies the surviving rows into dtAreceber.
    ''' When rows remain, it also fills txtTotal with the sum of Saldo and txtVC with the sum of
    ''' Valor for rows due before today. Result labels are refreshed in Finally, and
    ''' CheckboxNoHeader runs last.
    ''' </summary>
    Public Sub Relaciona()
        Try
            Dim filtro As String = String.Empty
            Try

                'limpa datatable
                dtAreceber = Nothing
                ' The grid is bound to an empty table first, so old rows are cleared even when the
                ' query later fails.
                Me.dtAreceber = New DataTable

                Me.dvDocumentos.DataSource = Me.dtAreceber

                Dim dv As DataView
                'carrega atributos do filtro
                Dim DCre As String = String.Empty
                DCre = "BOL"

                Dim cclifor As Integer = 0
                ' txtCClifor holds "00042  NAME" as written by ChamaFormPesquisaPessoa, so its
                ' first five characters give client code 42. Text without a leading number gives
                ' 0, which means no client filter.
                If Val(ExtencaoSolar.Left(Me.txtCClifor.Text.Trim, 5)) > 0 Then
                    cclifor = Val(ExtencaoSolar.Left(Me.txtCClifor.Text.Trim, 5))
                End If

                ' Chooses which date column the period filter uses: due date (DVenc), movement
                ' date (DMov) or issue date (DEmis). DVenc is the default when no option is
                ' checked.
                Dim tipoCondicao As String = "DVenc"

                If optVenc.Checked = True Then
                    tipoCondicao = "DVenc"
                ElseIf optMov.Checked = True Then
                    tipoCondicao = "DMov"
                ElseIf optEmis.Checked = True Then
                    tipoCondicao = "DEmis"
                End If

                Me._ObterRelacaoContasAReceber = New Financeiro.BLL.ObterRelacaoContasAReceberBo
                ' The business call always uses "DVenc" and fixed arguments. Document type,
                ' period, remittance flag, bank and client are applied afterwards by the
                ' RowFilter, not by this query.
                Me.dtAreceber = Me._ObterRelacaoContasAReceber.ObterRelacaoContasAReceber(0, "", "", Nothing, Nothing, 0, "", "", Nothing, Nothing, Nothing, 0, "S", "S", "", "", "", 0, "DVenc", 0, Nothing, 0, "", False, "", "", True, 0, 0, 0, 0, True, False, Nothing, False)

                'monta datview
                dv = New DataView(Me.dtAreceber)

                ' The CF column is matched against "S" by default, or against "N" when
                ' chkSemRemessa is checked.
                Dim Remessas As String = "S"

                If Me.chkSemRemessa.Checked = True Then
                    Remessas = "N"
                End If

                Dim strInicio As String = ""
                'converte as datasdo datetimepick para filtro do dataview
                Dim dtStringI As Date = FormatDateTime(Me.dtInicio.Value, DateFormat.ShortDate)

                ' DataView expressions need date literals between # signs in month/day/year order,
                ' whatever the machine's culture. That is why the picker value is formatted with
                ' "MM/dd/yyyy".
                strInicio = "#" & dtStringI.ToString("MM/dd/yyyy") & "#"

                Dim strFim As String = ""
                Dim dtStringF As Date = FormatDateTime(Me.dtFim.Value, DateFormat.ShortDate)
                strFim = "#" & dtStringF.ToString("MM/dd/yyyy") & "#"

                Dim clienteString As String = ""

                If cclifor > 0 Then
                    clienteString = " and CCLifor = " & cclifor
                End If

                ' For example, with the due-date option and client 42, the filter reads: TDoc Like
                ' '%BOL%' and DVenc >= #start# and DVenc <= #end# and CF = 'S' And COutro =
                ' idBanco and CCLifor = 42. Both period ends are inclusive.
                filtro = "TDoc Like '%" & DCre.Trim & "%' and  " & tipoCondicao & " >= " & strInicio & " and " & tipoCondicao & " <= " & strFim & " and CF = '" & Remessas & "' And COutro = " & idBanco & clienteString

                'atribui o filtro
                dv.RowFilter = filtro

                ' ToTable copies only the filtered rows, so dtAreceber no longer holds the
                ' unfiltered query result.
                Me.dtAreceber = dv.ToTable




                If Me.dtAreceber.Rows.Count = 0 Then

                Else

                    ' Styling is applied only when rows remain. An empty result leaves the grid
                    ' bound to the empty table set at the start.
                    PFormataGridView()


                    'atribui o dtcontascorrentes ao dgdocumentos
                    Me.dvDocumentos.DataSource = Me.dtAreceber
                    ' Compute returns DBNull when every Saldo is null, and its string form is
                    ' empty. That case is shown as 0,00.
                    Dim totValor As String = Me.dtAreceber.Compute("SUM(Saldo)", Nothing).ToString()
                    If Not totValor.Trim = "" Then
                        Me.txtTotal.Text = FormatNumber(totValor, 2)
                    Else
                        Me.txtTotal.Text = FormatNumber(0, 2)
                    End If

                    ' The overdue total sums Valor, not Saldo, for rows whose DVenc is earlier
                    ' than today's short date. An empty result is shown as 0.
                    Dim totValorVencido As String = Me.dtAreceber.Compute("SUM(Valor)", "DVenc<'" & FormatDateTime(Date.Now, DateFormat.ShortDate) & "'").ToString()
                    If Not totValorVencido.Trim = "" Then
                        Me.txtVC.Text = FormatNumber(totValorVencido, 2)
                    Else
                        Me.txtVC.Text = FormatNumber(0, 2)
                    End If

                End If
            Catch ex As Financeiro.BLL.ObterRelacaoContasAReceberExceptions
                frmModalGlobal = New MetroMessageBox("Problemas ao carregar Contas à Receber", ex.Message, 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                ' A failure in the receivables query closes the whole form after the message.
                Me.Dispose()
            End Try
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message & vbNewLine & "Informe ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs after any outcome, so the row-count labels always match what dvDocumentos
            ' currently shows.
            VerificaDadosDataGrid1()
            VerificaDadosDataGrid()
            Me._ObterRelacaoContasAReceber = Nothing
            GC.Collect()
        End Try

        CheckboxNoHeader()
    End Sub

#End Region


    ''' <summary>
    ''' Writes the picker's date, as a short date, into the current dvRetorno cell. If that fails,
    ''' today's date is written instead.
    ''' </summary>
    Private Sub dtCompe_ValueChanged(sender As Object, e As EventArgs)
        Try

            Me.dvRetorno.CurrentCell.Value = FormatDateTime(dtCompe.Value, DateFormat.ShortDate)

        Catch ex As Exception
            Me.dvRetorno.CurrentCell.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)
        End Try
    End Sub

    ''' <summary>
    ''' When editing of column 7 ends while the grid has focus, copies the floating dtCompe picker's
    ''' date into the cell and hides the picker. Together with CellBeginEdit, this makes column 7 a
    ''' date-picker column.
    ''' </summary>
    Private Sub dvRetorno_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dvRetorno.CellEndEdit
        Try
            If Me.dvRetorno.Focused AndAlso Me.dvRetorno.CurrentCell.ColumnIndex = 7 Then

                Me.dvRetorno.CurrentCell.Value = FormatDateTime(Me.dtCompe.Value, DateFormat.ShortDate)

                Me.dtCompe.Visible = False

            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message & vbNewLine & "Informe ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' When editing of column 7 begins while the grid has focus, places dtCompe over the cell's
    ''' display rectangle and shows it. The picker is seeded from the cell value, or with today's
    ''' date if the value is DBNull or cannot be read as a date. Edits in any other column hide the
    ''' picker.
    ''' </summary>
    Private Sub dvRetorno_CellBeginEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dvRetorno.CellBeginEdit
        Try
            If Me.dvRetorno.Focused AndAlso Me.dvRetorno.CurrentCell.ColumnIndex = 7 Then
                Me.dtCompe.Location = Me.dvRetorno.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Location
                Me.dtCompe.Visible = True

                If Not Me.dvRetorno.CurrentCell.Value Is DBNull.Value Then
                    Try
                        Me.dtCompe.Value = FormatDateTime(CDate(Me.dvRetorno.CurrentCell.Value), DateFormat.ShortDate)
                    Catch ex As Exception
                        Me.dtCompe.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)
                    End Try
                Else
                    Me.dtCompe.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)
                End If
            Else
                Me.dtCompe.Visible = False
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message & vbNewLine & "Informe ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub


    ''' <summary>
    ''' Styles dvRetorno. PFormataGridView and PFormataGridView1 apply the same settings to
    ''' dvDocumentos and dgbancos. With AutoGenerateColumns off, only columns defined on the grid
    ''' are shown, so new data fields need a matching column.
    ''' </summary>
    Private Sub PFormataGridView2()
        'Esta procedure tem a função de formatar os grids dessa tela
        With dvRetorno
            'Faz com que o grid não permita a geração automática de
            'colunas
            .AutoGenerateColumns = False
            'Configura parte da aparência do cabeçalho de colunas, no sentido de parametrizar seu alinhamento e características de fonte
            With .ColumnHeadersDefaultCellStyle
                .Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New System.Drawing.Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
            .GridColor = Color.Blue
            .DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI Semibold", 10, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black
            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
            ' This second GridColor assignment overrides the Blue set above, so the grid lines end
            ' up Silver.
            .GridColor = Color.Silver
            With .RowHeadersDefaultCellStyle
                .Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New System.Drawing.Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
        End With
    End Sub

    ''' <summary>
    ''' Called by Relaciona before dtAreceber is bound, so the styles and the ban on automatic
    ''' columns are in place when data arrives.
    ''' </summary>
    Private Sub PFormataGridView()
        'Esta procedure tem a função de formatar os grids dessa tela
        With dvDocumentos
            'Faz com que o grid não permita a geração automática de
            'colunas
            .AutoGenerateColumns = False
            'Configura parte da aparência do cabeçalho de colunas, no sentido de parametrizar seu alinhamento e características de fonte
            With .ColumnHeadersDefaultCellStyle
                .Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New System.Drawing.Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
            .GridColor = Color.Blue
            .DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI Semibold", 10, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black
            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
            .GridColor = Color.Silver
            With .RowHeadersDefaultCellStyle
                .Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New System.Drawing.Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
        End With
    End Sub

    ''' <summary>
    ''' Applies the shared style to the bank grid dgbancos. Set GridColor last, because the later
    ''' assignment wins.
    ''' </summary>
    Private Sub PFormataGridView1()
        'Esta procedure tem a função de formatar os grids dessa tela
        With dgbancos
            'Faz com que o grid não permita a geração automática de
            'colunas
            .AutoGenerateColumns = False
            'Configura parte da aparência do cabeçalho de colunas, no sentido de parametrizar seu alinhamento e características de fonte
            With .ColumnHeadersDefaultCellStyle
                .Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New System.Drawing.Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
            .GridColor = Color.Blue
            .DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI Semibold", 10, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black
            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
            .GridColor = Color.Silver
            With .RowHeadersDefaultCellStyle
                .Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New System.Drawing.Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
        End With
    End Sub

    ''' <summary>
    ''' Shows lblMensagem only when dgbancos has no rows. RelacaoBancos runs this after every load
    ''' attempt.
    ''' </summary>
    Private Sub VerificaDadosDataGrid()
        If dgbancos.RowCount = 0 Then
            lblMensagem.Visible = True
        Else
            lblMensagem.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Shows lblMensagem2 only when the return grid dvRetorno is empty.
    ''' </summary>
    Private Sub VerificaDadosDataGrid2()
        If dvRetorno.RowCount = 0 Then
            lblMensagem2.Visible = True
        Else
            lblMensagem2.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Toggles the receivables labels. An empty dvDocumentos shows lblMensagem1 and hides the
    ''' count, and the count text is reset to 0. Otherwise the count shows dvDocumentos.RowCount,
    ''' for example "Registros Encontrados : 12".
    ''' </summary>
    Private Sub VerificaDadosDataGrid1()
        If dvDocumentos.RowCount = 0 Then
            lblMensagem1.Visible = True
            lblResult.Visible = False
            lblResult.Text = "Registros Encontrados : 0"
        Else
            lblResult.Visible = True
            lblResult.Text = "Registros Encontrados : " & dvDocumentos.RowCount
            lblMensagem1.Visible = False
        End If
    End Sub

#End Region

#End Region


End Class
