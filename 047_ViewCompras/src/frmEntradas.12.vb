' Resets the purchase-entry form and its helper forms, and runs lookups through business-layer
' objects: people by code, name, CPF/CNPJ or IE, management accounts, payment plans and MDF-e
' records. It also adds attachment rows to the scanner grid. The lookups share form-level fields:
' each creates a fresh business object, stores its result table in a field such as dtPessoa,
' dtContas, dtDFe or dtFormadeParcelamento, then drops its references in Finally and forces a
' collection. The search dialogs feed these lookups: ChamaFormPesquisaPessoa calls
' DadosPessoaRapido and then reads dtPessoa, and ChamaFormPesquisaContas passes the chosen code to
' RelacaoContas. Errors are shown in a MetroMessageBox, and RelacaoPessoa and
' RelacaoPessoaVariavel also write unexpected errors to a log file.
Imports Solar.Core
Imports Key.Entidades
Imports Key.DTO
Imports System.Data.SqlClient
Imports Compras.BLL
Imports Cadastro.BLL
Imports Key.BLL
Imports Vendas.BLL
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Key.LOG
Imports Cadastro.DTO
Imports VIew.Cadastros
Imports Wait.BLL
Imports Key.BLL.KeySocket
Imports Solar.Fiscal.Base
Imports Solar.Fiscal
Imports Financeiro.BLL
Imports Microsoft.VisualBasic.ControlChars
Imports NFe.Classes
Imports NFe.Classes.Servicos.Tipos
Imports NFe.Servicos
Imports NFe.Utils
Imports NFe.Servicos.Retorno
Imports NFe.Servicos.Status
Imports DFe.Classes
Imports System.Xml.Serialization
Imports System.Net.WebRequestMethods
Imports ImportarNFe.BLL
Imports EmailUnidanfe.BLL

Partial Public Class frmEntradas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' With Limpar True, puts the form back into an empty "no record" state: fields, grids,
    ''' per-entry state and helper forms. With Limpar False, only the two grid checks and the tab
    ''' switch at the end run.
    ''' </summary>
    Public Sub LimparControles(Optional Limpar As Boolean = False, Optional pagina As Integer = 0)


        If Limpar = True Then
            For Each Controle As Control In TabDados.Controls
                If TypeOf (Controle) Is SolarTextBox_ Then
                    Dim oText As SolarTextBox_ = DirectCast(Controle, SolarTextBox_)
                    ' A decimal field is reset to zero using its own decimal count, so it still
                    ' reads as a number; for example, MEUDecimais 2 gives 0,00 under a
                    ' comma-decimal culture. Other Solar text boxes are emptied.
                    If oText.MEUTipodeCampo = SolarTextBox_.TipoCampo.Decimal Then
                        If Limpar = True Then oText.Text = FormatNumber(0, oText.MEUDecimais)
                    Else
                        If Limpar = True Then oText.Text = ""
                    End If
                End If

                If TypeOf (Controle) Is CheckBox Then
                    Dim oText As CheckBox = DirectCast(Controle, CheckBox)
                    If Limpar = True Then oText.Checked = False
                End If

                If TypeOf (Controle) Is SolarComboBox_ Then
                    Dim oText As SolarComboBox_ = DirectCast(Controle, SolarComboBox_)
                    If Limpar = True Then oText.Text = ""
                End If

                ' These button settings sit inside the loop, so they are reapplied once per
                ' control with the same result. Novo stays enabled, Editar and Excluir are
                ' disabled, and all tags become "nao".
                btnEditar.Tag = "nao"
                btnNovo.Tag = "nao"
                btnExcluir.Tag = "nao"

                btnEditar.Enabled = False
                btnNovo.Enabled = True
                btnExcluir.Enabled = False

                btnEditar.Text = "&Editar"
                btnNovo.Text = "&Novo"

                btnPesquisar.Tag = "nao"

            Next
            lblPosicao.Text = ""
            lblPosicao.ForeColor = System.Drawing.Color.Blue

            ' With a custom format in use, a single space makes the picker show an empty field
            ' while it still holds a date value.
            dtEmis.CustomFormat = " "

            lblContaGerencial.Text = "Conta Gerencial"
            ' dtContas is replaced by an empty table so a previously chosen management account
            ' does not carry over into the next entry.
            dtContas = New DataTable

            For Each Controle As Control In TableLayoutPanel1.Controls
                If TypeOf (Controle) Is SolarTextBox_ Then
                    Dim oText As SolarTextBox_ = DirectCast(Controle, SolarTextBox_)
                    If oText.MEUTipodeCampo = SolarTextBox_.TipoCampo.Decimal Then
                        If Limpar = True Then oText.Text = FormatNumber(0, oText.MEUDecimais)
                    Else
                        If Limpar = True Then oText.Text = ""
                    End If
                End If

                If TypeOf (Controle) Is CheckBox Then
                    Dim oText As CheckBox = DirectCast(Controle, CheckBox)
                    If Limpar = True Then oText.Checked = False
                End If

                If TypeOf (Controle) Is SolarComboBox_ Then
                    Dim oText As SolarComboBox_ = DirectCast(Controle, SolarComboBox_)
                    If Limpar = True Then oText.Text = ""
                End If
            Next

            ' These five charge fields are set to the literal text 0,00, whatever the current
            ' culture's decimal separator.
            If Limpar = True Then
                txtvDesc.Text = "0,00"
                txtvFrete.Text = "0,00"
                txtvOutro.Text = "0,00"
                txtvICMSST.Text = "0,00"
                txtvIPI.Text = "0,00"
            End If

            ' Empties the product grid. The bound table is cleared and unbound, dgvProdutos is
            ' pointed at dgvProdutosTMP, and its rows are cleared. The Try absorbs the exception
            ' Rows.Clear raises on a grid that is still data-bound.
            dtProdutosDGV.Clear()
            dgvProdutos.DataSource = Nothing
            dgvProdutos = dgvProdutosTMP
            Try
                dgvProdutos.Rows.Clear()
            Catch ex As Exception

            End Try

            aOrigem = ""
            sChaveNfe = ""
            sCaminProt = ""

            dtPagGNRE.CustomFormat = " "
            dtVenciGNRE.CustomFormat = " "

            dtPagGNRE.Text = ""
            dtVenciGNRE.Text = ""

            cbtTpGNRE.SelectedIndex = 0
            cboUFGNRE.SelectedIndex = 0

            txtUN2.SelectedIndex = 0
            cboTipo.SelectedIndex = 0
            ' FormatDateTime yields only the date part as text, and assigning it to Value converts
            ' it back, so both pickers hold today's date with no time of day.
            dtMov.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)
            dtEmis.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)

            ' Per-entry state is reset: freight, ST, IPI, discount and other percentages go to
            ' zero, idEntrada to 0 and the origin fields to empty.
            oPercentFrete = 0
            oPercentST = 0
            oPercentIPI = 0
            oPercentDesc = 0
            oPercentOutro = 0
            idEntrada = 0
            origemEntrada = ""
            aOrigem = ""
            TabDados.Enabled = False

            tenhoProdutoTributado = False

            ' Each helper form is disposed and replaced with a new instance only when it holds
            ' data: rows in the imported-product grid, or temDados True. The empty Catch covers a
            ' field that is Nothing or already disposed.
            Try
                If RetornoImportacao.dgvProdutos.Rows.Count > 0 Then
                    RetornoImportacao.Dispose()
                    RetornoImportacao = New ImportarNFe.BLL.frmProdutosImportadosNFe()
                End If
            Catch ex As Exception

            End Try

            Try
                If oFormFrete.temDados = True Then
                    oFormFrete.Dispose()
                    oFormFrete = New oFormFrete()
                End If
            Catch ex As Exception

            End Try

            Try
                If oFormOBS.temDados = True Then
                    oFormOBS.Dispose()
                    oFormOBS = New frmObservacao()
                End If
            Catch ex As Exception

            End Try

            Try
                If oFormParcelas.temDados = True Then
                    oFormParcelas.Dispose()
                    oFormParcelas = New Solar.Form.Base.frmRecebimento()
                End If
            Catch ex As Exception

            End Try

        End If
        ' These run on both paths, so grid-dependent state is refreshed even when Limpar is False,
        ' and the form always ends on tab index 1.
        VerificaDadosGridView()
        VerificaDadosGridViewProdutos()
        TabEntradas.SelectedIndex = 1
    End Sub


    ''' <summary>
    ''' Runs a person lookup filtered only by the arguments that are positive or non-blank, and
    ''' leaves the table in dtPessoa for the caller. It writes to no control.
    ''' </summary>
    Public Sub DadosPessoaRapido(Optional CClifor As Integer = 0, Optional NPessoa As String = "", Optional nFant As String = "", Optional sCNPJ As String = "", Optional mIE As String = "")
        Try
            _ObterRelacaoPessoas = New Cadastro.BLL.ObterRelacaoClientesBo()
            _Pessoa = New Key.Entidades.Pessoa()
            _Cliente = New Key.Entidades.Cliente()
            _Funcionario = New Key.Entidades.Funcionario()
            _mFornecedor = New Key.Entidades.Fornecedor()

            If CClifor > 0 Then
                _Pessoa.IdClifor = CClifor
            End If
            If NPessoa.Trim() <> "" Then
                _Pessoa.NCliFor = NPessoa
            End If
            If nFant.Trim <> "" Then
                _Pessoa.Fant = nFant
            End If
            ' The raw trimmed length decides the field. Exactly 14 characters, such as
            ' unpunctuated CNPJ digits, go to Cgc. Anything else, including a punctuated
            ' 18-character CNPJ, goes to Cpf.
            If sCNPJ.Trim() <> "" Then
                If sCNPJ.Trim.Length = 14 Then
                    _Cliente.Cgc = sCNPJ.Trim()
                Else
                    _Cliente.Cpf = sCNPJ.Trim()
                End If
            End If
            If mIE.Trim() <> "" Then
                _Cliente.IE = mIE.Trim()
            End If

            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _mFornecedor
            dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")


        Catch ex As Cadastro.BLL.AlterarClienteExceptions
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Cadastro.BLL.ObterRelacaoClientesExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Pessoas.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & "Informe o problema ao Suporte.", 2, 0, "", "", False, False, "")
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

    ''' <summary>
    ''' Adds one attachment row to dgvScanner. Rows.Add works only while the grid is unbound; once
    ''' it has a DataSource, WinForms throws, and the Catch path appends to dtAnexo instead.
    ''' </summary>
    Public Sub AdicionaProdutoNoGrid(Doc As String, Origem As String, Caminho As String, DMov As String, TipoAnexo As String, Nota As String, Clifor As String)
        Try
            With dgvScanner
                Dim novo = .Rows.Add
                .Rows(novo).Cells("DOCAnexos").Value = Doc
                .Rows(novo).Cells("Origem").Value = Origem
                .Rows(novo).Cells("Caminho").Value = Caminho
                .Rows(novo).Cells("DMovAnexos").Value = DMov
                .Rows(novo).Cells("TipoAnexo").Value = TipoAnexo
                .Rows(novo).Cells("CliforAnexo").Value = Clifor
                .Rows(novo).Cells("Nota").Value = Nota
            End With
        Catch ex As Exception
            ' Fallback for a bound grid: the row goes into dtAnexo, is committed with
            ' AcceptChanges so it is not pending, and the grid is rebound to the table.
            Try
                rowNew = dtAnexo.NewRow()
                rowNew("Nota") = Nota
                rowNew("CliforAnexo") = Clifor
                rowNew("Origem") = Origem
                ' Only this path parses DMov with CDate and keeps the short date. A DMov that is
                ' not a date fails here and its message is shown.
                rowNew("DMovAnexos") = FormatDateTime(CDate(DMov), DateFormat.ShortDate)
                rowNew("TipoAnexo") = TipoAnexo
                rowNew("Caminho") = Caminho
                rowNew("DOCAnexos") = Doc
                dtAnexo.Rows.Add(rowNew)
                dtAnexo.AcceptChanges()

                dgvScanner.DataSource = dtAnexo
            Catch ex2 As Exception
                frmModalGlobal = New MetroMessageBox("Erro.", ex2.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try


        Finally
            ' Runs whether or not the row was added, so the scanner grid's dependent state is
            ' always refreshed.
            VerificaDadosGridViewScanner()

        End Try

    End Sub

    ''' <summary>
    ''' Looks up one person and shows code and name in txtCClifor, or blanks the field when nothing
    ''' matches.
    ''' </summary>
    Public Sub RelacaoPessoa(Optional CClifor As Integer = 0, Optional NCLifor As String = "", Optional CPFCNPJ As String = "", Optional IE As String = "")

        Try
            ' When name, document and IE are all blank, the lookup runs only for a positive code;
            ' for example, RelacaoPessoa(0) clears txtCClifor and returns without querying.
            If NCLifor.Trim() = "" Then
                If CPFCNPJ.Trim() = "" Then
                    If IE.Trim() = "" Then
                        If Val(CClifor) > 0 Then

                        Else
                            txtCClifor.Text = ""
                            Exit Sub
                        End If
                    End If
                End If
            End If

            _ObterRelacaoPessoas = New Cadastro.BLL.ObterRelacaoClientesBo()
            _Pessoa = New Key.Entidades.Pessoa()
            _Cliente = New Key.Entidades.Cliente()
            _Funcionario = New Key.Entidades.Funcionario()
            _mFornecedor = New Key.Entidades.Fornecedor()
            ' A name takes precedence over the code: when NCLifor is given, IdClifor is left unset
            ' and the code is ignored.
            If NCLifor.Trim() = "" Then
                _Pessoa.IdClifor = CClifor
            Else
                _Pessoa.NCliFor = NCLifor.Trim()
            End If

            If CPFCNPJ.Trim() <> "" Then
                ' The length test applies to PegaNUmerodeumaString's result, not the raw text. A
                ' result of 14 or more characters selects Cgc, and fewer (for example 11) selects
                ' Cpf. The trimmed original text is stored either way.
                If PegaNUmerodeumaString(CPFCNPJ.Trim()).Length() >= 14 Then
                    _Cliente.Cgc = CPFCNPJ.Trim()
                Else
                    _Cliente.Cpf = CPFCNPJ.Trim()
                End If
            End If

            If IE.Trim() <> "" Then
                _Cliente.IE = IE.Trim()
            End If

            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _mFornecedor
            dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")

            ' A Nothing result is raised as ObterRelacaoClientesExceptions so it reaches the
            ' support message below. An empty table just blanks the field.
            If dtPessoa Is Nothing Then
                Throw New ObterRelacaoClientesExceptions()
            Else
                If dtPessoa.Rows.Count > 0 Then
                    ' Only the first row is used. The display is ZeroFill of the code with width
                    ' 5, two spaces, then the name.
                    txtCClifor.Text = ZeroFill(dtPessoa.Rows(0)("CClifor").ToString(), 5) & "  " & dtPessoa.Rows(0)("NClifor").ToString()
                Else
                    txtCClifor.Text = ""
                End If
            End If

        Catch ex As Cadastro.BLL.AlterarClienteExceptions
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Cadastro.BLL.ObterRelacaoClientesExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Pessoas.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & "Informe o problema ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            ' Unexpected errors are logged under _pathApp\LOG\ before being shown. The entry holds
            ' the message, stack trace, user code and name, OS user name and the current
            ' timestamp.
            _log = New KeyLog()
            Dim nomeSessao As String = "Erros View.Compras"
            msgLog = "Erro Origem RelacaoPessoa" & vbNewLine & ex.Message & vbNewLine & ex.StackTrace & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, nomeSessao)
            _log = Nothing
            GC.Collect()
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

    ''' <summary>
    ''' Same lookup as RelacaoPessoa but by code only, writing to txtCCliforAnexo. There is no
    ''' guard, so a code of 0 still runs the query.
    ''' </summary>
    Public Sub RelacaoPessoaVariavel(Optional CClifor As Integer = 0)
        Try

            _ObterRelacaoPessoas = New Cadastro.BLL.ObterRelacaoClientesBo()
            _Pessoa = New Key.Entidades.Pessoa()
            _Cliente = New Key.Entidades.Cliente()
            _Funcionario = New Key.Entidades.Funcionario()
            _mFornecedor = New Key.Entidades.Fornecedor()
            _Pessoa.IdClifor = CClifor
            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _mFornecedor
            dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")

            If dtPessoa Is Nothing Then
                Throw New ObterRelacaoClientesExceptions()
            Else
                If dtPessoa.Rows.Count > 0 Then
                    txtCCliforAnexo.Text = ZeroFill(dtPessoa.Rows(0)("CClifor").ToString(), 5) & "  " & dtPessoa.Rows(0)("NClifor").ToString()
                Else
                    txtCCliforAnexo.Text = ""
                End If
            End If

        Catch ex As Cadastro.BLL.AlterarClienteExceptions
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Cadastro.BLL.ObterRelacaoClientesExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Pessoas.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & "Informe o problema ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            _log = New KeyLog()
            Dim nomeSessao As String = "Erros View.Compras"
            msgLog = "Erro Origem RelacaoPessoa" & vbNewLine & ex.Message & vbNewLine & ex.StackTrace & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, nomeSessao)
            _log = Nothing
            GC.Collect()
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

    ''' <summary>
    ''' Loads the management account with code CConta into dtContas. Codes of zero or below return
    ''' at once. Any exception is discarded, leaving dtContas as it was.
    ''' </summary>
    Public Sub RelacaoContas(CConta As Integer)
        Try

            If Val(CConta) <= 0 Then
                Exit Sub
            End If


            _ObterRelacaoContas = New ObterRelacaoContaGerencialBo()


            dtContas = _ObterRelacaoContas.ObterRelacaoContaGerencial(0, CConta, "", "", "", "", "", "D", "A", "", False, "")



        Catch ex As Exception

        Finally
            _ObterRelacaoContas = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the account search dialog preset to DÉBITO and ANALÍTICA with _bancos False, then
    ''' loads the account chosen there.
    ''' </summary>
    Public Sub ChamaFormPesquisaContas()
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

            oFormContas = New frmConsultaContaGerencial()
            oFormContas.dtConfigGeral = dtConfigGeral
            oFormContas.usuario = usuario
            oFormContas.DadosEmpresaLogada = DadosEmpresaLogada
            oFormContas.cboClass.Text = "DÉBITO"
            oFormContas.cboTipo.Text = "ANALÍTICA"
            oFormContas._bancos = False

            ' The wait window is closed before the modal dialog opens so it covers only
            ' construction. The Finally close repeats this for the error path.
            Wait.BLL.Wait.Close()

            oFormContas.ShowDialog()

            ' A positive CCOnta after the dialog closes means an account was selected, and its
            ' record is loaded into dtContas.
            If Val(oFormContas.CCOnta) > 0 Then
                RelacaoContas(oFormContas.CCOnta)
            End If


        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the person search dialog and writes the chosen person to the main or the attachment
    ''' field.
    ''' </summary>
    Public Sub ChamaFormPesquisaPessoa()
        Try

            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

            oFormPessoa = New frmConsultaPessoas()
            oFormPessoa.dtConfigGeral = dtConfigGeral
            oFormPessoa.usuario = usuario
            oFormPessoa.DadosEmpresaLogada = DadosEmpresaLogada

            Wait.BLL.Wait.Close()
            oFormPessoa.ShowDialog()

            ' A positive CClifor triggers DadosPessoaRapido, and its dtPessoa is then read here.
            If Val(oFormPessoa.CClifor) > 0 Then
                DadosPessoaRapido(oFormPessoa.CClifor)
                If dtPessoa.Rows.Count > 0 Then
                    ' The target is chosen by the selected page's TabIndex property, not its
                    ' position: 1 writes to txtCClifor, anything else to txtCCliforAnexo. Here
                    ' both parts are trimmed and joined with "-", unlike the two spaces
                    ' RelacaoPessoa uses.
                    If TabEntradas.SelectedTab.TabIndex = 1 Then
                        txtCClifor.Text = ZeroFill(dtPessoa.Rows(0)("CClifor").ToString().Trim, 5) & "-" & dtPessoa.Rows(0)("NClifor").ToString().Trim
                    Else

                        txtCCliforAnexo.Text = ZeroFill(dtPessoa.Rows(0)("CClifor").ToString().Trim, 5) & "-" & dtPessoa.Rows(0)("NClifor").ToString().Trim
                    End If
                End If

            End If


        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the MDF-e records for a date range, or Nothing when the query fails.
    ''' </summary>
    Public Function RelacionaMDFe() As DataTable

        ' Resetting dtDFe first makes a failed query return Nothing instead of the previous call's
        ' table.
        dtDFe = Nothing

        Try
            _ObterRelacaoDFe = New ObterMDFeBo()

            Dim sCPFCNPJ As String = ""
            Dim sCPFCNPJAnexo As String = ""
            Dim oIE As String = ""


            ' The range starts at PrimeiroDiaMes of the date one month before now and ends at
            ' dtFim's text parsed with CDate. If dtFim's text is not a date, the error is shown
            ' and the result stays Nothing.
            dtDFe = _ObterRelacaoDFe.ObterMDFe(PrimeiroDiaMes(DateAdd("m", -1, Date.Now)), CDate(dtFim.Text), Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, "", "", "", Nothing, "", "", False, "", "")

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoDFe = Nothing
            GC.Collect()

        End Try

        Return dtDFe
    End Function

    ''' <summary>
    ''' Loads payment plans into dtFormadeParcelamento, passing CParc (0 by default) to the query as
    ''' given. Known query failures get the support message, and anything else shows the raw
    ''' exception text.
    ''' </summary>
    Public Sub RelacaoParcela(Optional CParc As Integer = 0)
        Try

            _ObterFormaDeParcelamento = New ObterFormasDeParcelamentoBo()
            dtFormadeParcelamento = _ObterFormaDeParcelamento.ObterFormasDeParcelamento(CParc, "", "")

        Catch ex As ObterFormasDeParcelamentoExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Formas de Parcelamento.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & "Informe o problema ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterFormaDeParcelamento = Nothing
            GC.Collect()

        End Try

    End Sub

End Class
