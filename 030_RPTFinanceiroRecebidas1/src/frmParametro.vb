' Parameter window for a report of received accounts, working in one of two modes chosen by
' parametrosPelaTela. In the on-screen mode the user picks a date range, a date field, a customer,
' a management account and a cost centre. Imprimir then runs PreparaRelatorio, which queries the
' finance layer and normalises the rows into dtRecebidas, and then CriarDadosImpressao, which
' combines those rows with company and customer data into typed tables placed in ds. In the other
' mode the caller supplies ds, dini and dtfim, and the one-shot tm1 timer hands them straight to
' ProcessarRelatorio, which opens frmPrinterRC1 and hides this form. Lookup helpers write codes
' into text boxes as a five-digit zero-filled code followed by a name, and the first five
' characters are parsed back into numbers later.
Imports Solar.Core
Imports System.Threading

Public Class frmParametro

#Region "Criar Form sem Bordas"
    ''' <summary>
    ''' Drag state shared by the MouseDown/Move/Up handlers of PictureBox1, lblRotulo and
    ''' SolarBarraMenu, so a drag started on any of them moves the borderless form until the mouse
    ''' is released.
    ''' </summary>
    Dim drag As Boolean = False
    Dim mousex As Integer
    Dim mousey As Integer

    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Stores the cursor's offset from the form's top-left corner. For example, with Left = 100 and
    ''' the cursor at X = 130, mousex is 30; when the cursor later reaches 150, MouseMove sets Left
    ''' to 120, so the form keeps the same grip point.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    Private Sub lblRotulo_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblRotulo.MouseUp
        drag = False
    End Sub

    Private Sub lblRotulo_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblRotulo.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub lblRotulo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblRotulo.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    Private Sub SolarPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub
    ''' <summary>
    ''' Opacity goes through 0, 0.5 and 1.0, and then the loop stops because 1.5 &gt; 1.1. That
    ''' gives three repaints about 2 ms apart, blocking the UI thread while Load runs.
    ''' </summary>
    Sub fade_in()
        Dim dblOpac As Double = 0.0
        Do
            Me.Opacity = dblOpac
            Me.Refresh()
            Thread.Sleep(2)
            dblOpac += 0.5
        Loop Until dblOpac > 1.1
    End Sub
#End Region

    ''' <summary>
    ''' Reused for every message box the form shows. Each error path assigns a new MetroMessageBox
    ''' to it and shows it modally.
    ''' </summary>
    Dim frmModalGlobal As New Form
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Private oFormPrinter As frmPrinterRC1
    Dim oFormPessoa As VIew.Cadastros.frmConsultaPessoas
    Dim oFormContas As VIew.Cadastros.frmConsultaContaGerencial
    ''' <summary>
    ''' Holds the raw query result until PreparaRelatorio replaces it with the normalised dtAuxiliar
    ''' table, which CriarDadosImpressao then reads.
    ''' </summary>
    Private dtRecebidas As New DataTable
    Private dtSacado As New DataTable
    Private dtContas As New DataTable
    ''' <summary>
    ''' Customer and account codes last entered through the Enter-key handlers. PreparaRelatorio
    ''' does not read this field; it declares its own local CClifor from txtCClifor.
    ''' </summary>
    Private CClifor As Integer = 0
    Private CCOnta As Integer = 0
    ''' <summary>
    ''' Dataset handed to frmPrinterRC1. In the on-screen mode CriarDadosImpressao rebuilds it;
    ''' otherwise it must already be filled by whoever opens this form.
    ''' </summary>
    Public ds As New DataSet
    ''' <summary>
    ''' Report period shown in the printer form's title and passed to its constructor. In the
    ''' caller-driven mode these values are used as given, even though Load widens the date pickers
    ''' to whole months.
    ''' </summary>
    Public dini As Date
    Public dtfim As Date
    ''' <summary>
    ''' When set to 13, this makes ProcessarRelatorio pass query 13 to the printer form, overriding
    ''' the choice made by RadioButton8.
    ''' </summary>
    Public qRpt As Integer = 0
    Private _ObterRelacaoContasRecebidas As Global.Financeiro.BLL.ObterrelacaoContasRecebidasBo
    Private _ObterRelacaoPessoas As Cadastro.BLL.ObterRelacaoClientesBo
    Private _ObterRelacaoContas As Cadastro.BLL.ObterRelacaoContaGerencialBo
    Private _ObterRelacaoCentroDecustos As Cadastro.BLL.ObterRelacaoCentroDeCustosBo
    Private _Pessoa As Key.Entidades.Pessoa
    Private _Cliente As Key.Entidades.Cliente
    Private _Funcionario As Key.Entidades.Funcionario
    Private _Fornecedor As Key.Entidades.Fornecedor
    Private dtEmpresa As dsRecebidas1.dtEmpresaDataTable
    Private dtRecebidas1 As dsRecebidas1.dtRecebidas1DataTable
    Private dtCentroDecustos As New DataTable

    Public _pathApp As String
    Public LinhaConexao As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public permissaoUsuario As DataTable
    Public executavelUninfe As String
    Public pastaUninfedaEmpresaSelecionada As String
    ''' <summary>
    ''' True shows the filter panel and waits for Imprimir. False makes the timers print immediately
    ''' with the caller's data.
    ''' </summary>
    Public parametrosPelaTela As Boolean = False
    ''' <summary>
    ''' Shared, so one table is seen by every instance of this form.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable

    Public dtConfigGeral As DataTable
    ''' <summary>
    ''' Keeps chkmov, chkven and chkcon mutually exclusive, with priority in that order. Clearing a
    ''' box fires its CheckedChanged, which calls this method again; that inner call finds nothing
    ''' new to clear. For example, if chkmov is ticked and the user ticks chkven, the first test
    ''' clears chkven again, so chkmov stays the only box ticked. chkcli is not part of this rule.
    ''' </summary>
    Sub VerificaViabilidades()
        If chkmov.Checked = True Then
            chkven.Checked = False
            chkcon.Checked = False
        End If
        If chkven.Checked = True Then
            chkmov.Checked = False
            chkcon.Checked = False
        End If
        If chkcon.Checked = True Then
            chkmov.Checked = False
            chkven.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Loads customer data into dtSacado through the clients business object. The id filter is set
    ''' only for a positive code. CriarDadosImpressao calls this with 0 and then filters the result
    ''' per receivable with a DataView.
    ''' </summary>
    Public Sub DadosDoSacaco(CClifor As Integer)
        Try
            Try
                _ObterRelacaoPessoas = New Cadastro.BLL.ObterRelacaoClientesBo
                _Pessoa = New Key.Entidades.Pessoa
                _Cliente = New Key.Entidades.Cliente
                _Funcionario = New Key.Entidades.Funcionario
                _Fornecedor = New Key.Entidades.Fornecedor
                ' With CClifor = 0 the Pessoa entity is passed with IdClifor left unset.
                If Val(CClifor) > 0 Then
                    _Pessoa.IdClifor = CClifor
                End If

                _ObterRelacaoPessoas._Pessoa = _Pessoa
                _ObterRelacaoPessoas._Cliente = _Cliente
                _ObterRelacaoPessoas._Funcionario = _Funcionario
                _ObterRelacaoPessoas._Fornecedor = _Fornecedor

                dtSacado = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")
                ' An empty result is turned into an exception, so the code never reads row 0 of an
                ' empty table and the user gets a message instead.
                If dtSacado.Rows.Count = 0 Then
                    Throw New Cadastro.BLL.ObterRelacaoClientesExceptions("Não conseguimos obter do Cliente." & vbCrLf & "Contacte o Suporte e informe o problema.")
                Else
                    ' Writes the customer as "00012-Name" from the first returned row. This also
                    ' happens for the 0 call made during printing, so the text box then shows
                    ' whichever customer came first.
                    txtCClifor.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(dtSacado.Rows(0).Item("ccLIFOR").ToString, 5) _
                                      & "-" & dtSacado.Rows(0).Item("NClifor").ToString()
                End If

            Catch ex As Global.Financeiro.BLL.ObterRelacaoContasAReceberExceptions
                frmModalGlobal = New MetroMessageBox("Problemas ao carregar Sacado / Pagador", ex.Message, MetroMessageBox.IconeX._error)
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBox.IconeX._error)
            frmModalGlobal.ShowDialog()
        Finally
            ' The business objects are released on every path, including after a failure, before a
            ' forced collection.
            _ObterRelacaoPessoas = Nothing
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the person search dialog modally. If a customer was picked, it writes "00012  Name"
    ''' (two spaces) into txtCClifor, and txtCClifor_KeyDown and PreparaRelatorio read the code back
    ''' from the first five characters.
    ''' </summary>
    Sub ChamaFormPesquisaPessoa()
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

            oFormPessoa = New VIew.Cadastros.frmConsultaPessoas
            oFormPessoa.dtConfigGeral = dtConfigGeral
            oFormPessoa.usuario = usuario	 '---------------------->passa usuario logado
            oFormPessoa.DadosEmpresaLogada = DadosEmpresaLogada   '---------------------->passando dados da empresa logada
            oFormPessoa.bloquarVisaoClientesBloqueados = 0
            ' The wait window is closed before ShowDialog so it does not cover the modal search.
            ' The Finally block closes it again in case building the dialog throws before this
            ' line is reached.
            Wait.BLL.Wait.Close()
            oFormPessoa.ShowDialog()
            If Val(oFormPessoa.CClifor) > 0 Then
                Me.txtCClifor.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(oFormPessoa.CClifor.ToString, 5) & "  " & oFormPessoa.NClifor.ToString
            End If

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message(), MetroMessageBox.IconeX._error)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Opens the management-account search, preset to credit, analytic accounts and no bank
    ''' accounts. A positive selection is written as "00007 Name" with one space, and the text is
    ''' then selected and focused for editing.
    ''' </summary>
    Sub ChamaFormPesquisaContas()
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormContas = New VIew.Cadastros.frmConsultaContaGerencial
            oFormContas.dtConfigGeral = dtConfigGeral
            oFormContas.usuario = usuario	 '---------------------->passa usuario logado
            oFormContas.DadosEmpresaLogada = DadosEmpresaLogada   '---------------------->passando dados da empresa logada
            oFormContas.cboClass.Text = "CRÉDITO"
            oFormContas.cboTipo.Text = "ANALÍTICA"
            oFormContas._bancos = False
            Wait.BLL.Wait.Close()
            oFormContas.ShowDialog()

            If Val(oFormContas.CCOnta) > 0 Then
                txtCConta.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(oFormContas.CCOnta.ToString.Trim, 5) & " " & oFormContas.NCOnta.ToString.Trim
            End If
            txtCConta.SelectAll()
            txtCConta.Focus()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message(), MetroMessageBox.IconeX._error)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Runs only for a positive code, and reloads the management-account list into dtContas. A
    ''' Nothing result is raised as the specific exception so the user sees the database-problem
    ''' message rather than the raw error text.
    ''' </summary>
    Sub RelacaoContas(CConta As Integer)  '---------------------->relacao de Contas Gerenciais cadastradas para sua empresa
        Try
            If Val(CConta) <= 0 Then
                Exit Sub
            End If
            _ObterRelacaoContas = New Cadastro.BLL.ObterRelacaoContaGerencialBo
            dtContas = _ObterRelacaoContas.ObterRelacaoContaGerencial(0, 0, "", "", "", "", "", "D", "A", "", Nothing, "")
            If dtContas Is Nothing Then
                Throw New Cadastro.BLL.ObterRelacaoContaGerencialExceptions
            End If
        Catch ex As Cadastro.BLL.ObterRelacaoContaGerencialExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Contas Gerenciais.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbCrLf & "Informe o problema ao Suporte.", MetroMessageBox.IconeX._error)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message(), MetroMessageBox.IconeX._error)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoContas = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Builds the two typed tables for the printout: one company row from DadosEmpresaLogada, and
    ''' one dtRecebidas1 row per normalised receivable in dtRecebidas. Both go into a fresh ds. It
    ''' must run after PreparaRelatorio, which fills dtRecebidas.
    ''' </summary>
    Sub CriarDadosImpressao()
        Try
            dtEmpresa = New dsRecebidas1.dtEmpresaDataTable
            dtRecebidas1 = New dsRecebidas1.dtRecebidas1DataTable
            Dim row As DataRow

            row = dtEmpresa.NewRow
            row.Item("NEmpr") = DadosEmpresaLogada.NEmpr.ToString.Trim
            row.Item("Fant") = DadosEmpresaLogada.Fant.ToString.Trim
            row.Item("End") = DadosEmpresaLogada.End.ToString.Trim
            row.Item("Bair") = DadosEmpresaLogada.Bair.ToString.Trim
            row.Item("Cid") = DadosEmpresaLogada.Cid.ToString.Trim
            row.Item("UF") = DadosEmpresaLogada.UF.ToString.Trim
            row.Item("Cep") = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.FormataCEP(DadosEmpresaLogada.Cep.ToString.Trim)
            row.Item("Fone") = DadosEmpresaLogada.Fone.ToString.Trim
            row.Item("Email") = DadosEmpresaLogada.email.ToString.Trim
            ' The document number is formatted as a CNPJ when it validates as one after being
            ' cleaned by PreparaStringNFe. Anything else is formatted as a CPF.
            If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ValidaCNPJ(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(DadosEmpresaLogada.CGC.ToString.Trim, True, True)) = True Then
                row.Item("CGC") = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.FormataCNPJ(DadosEmpresaLogada.CGC.ToString.Trim)
            Else
                row.Item("CGC") = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.FormataCPF(DadosEmpresaLogada.CGC.ToString.Trim)
            End If
            row.Item("IE") = DadosEmpresaLogada.IE.ToString.Trim
            dtEmpresa.Rows.Add(row)
            dtEmpresa.AcceptChanges()
            Wait.BLL.Wait.Show("Aguarde..." & vbCrLf & "Preparando dados para Impressão.")
            ' Loads all customers once (code 0), so each receivable below is matched by filtering
            ' in memory instead of making one query per row.
            DadosDoSacaco(0)
            Dim dvDoSacado As DataView
            Dim dvDoRecebidas As DataView

            dvDoSacado = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ConvertDataTableParaDataView(dtSacado)
            dvDoRecebidas = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ConvertDataTableParaDataView(dtRecebidas)
            Dim dtDoSacado As New DataTable
            Dim filtroSacado As String = String.Empty
            For Each rowRecebidas As DataRow In dtRecebidas.Rows
                ' Stops at the first row whose ID is blank. In the integer ID column of
                ' dtAuxiliar, a DBNull value gives "" here, so that row and every row after it are
                ' left out of the printout.
                If rowRecebidas.Item("ID").ToString.Trim = "" Then Exit For
                row = dtRecebidas1.NewRow

                filtroSacado = "CClifor = " & rowRecebidas.Item("CClifor").ToString.Trim
                dvDoSacado.RowFilter = filtroSacado
                ' When the filter matches, dtSacado becomes a one-row copy of that customer. When
                ' nothing matches, dtSacado keeps its earlier contents and row 0 of that table is
                ' used below.
                If dvDoSacado.Count > 0 Then
                    dtSacado = dvDoSacado.ToTable
                End If
                row.Item("CClifor") = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(dtSacado.Rows(0).Item("CClifor").ToString, 5)
                row.Item("NClifor") = dtSacado.Rows(0).Item("NClifor").ToString
                Dim cpfCnpjSacado As String
                ' Prefers the CPF column. It falls back to CGC when CPF is blank or when reading
                ' it throws, for example because the table has no CPF column.
                Try
                    cpfCnpjSacado = dtSacado.Rows(0).Item("CPF").ToString
                    If cpfCnpjSacado.Trim = "" Then
                        cpfCnpjSacado = dtSacado.Rows(0).Item("CGC").ToString
                    End If
                Catch ex As Exception
                    cpfCnpjSacado = dtSacado.Rows(0).Item("CGC").ToString
                End Try
                row.Item("Origem1") = rowRecebidas.Item("Origem1").ToString.Trim
                row.Item("CPFCNPJ") = cpfCnpjSacado
                row.Item("Valor") = FormatNumber(rowRecebidas.Item("Valor").ToString.Trim, 2)
                row.Item("Recebido") = FormatNumber(rowRecebidas.Item("Recebido").ToString.Trim, 2)
                row.Item("Juro") = FormatNumber(rowRecebidas.Item("Juro").ToString.Trim, 2)
                row.Item("Desc") = FormatNumber(rowRecebidas.Item("Desc").ToString.Trim, 2)
                row.Item("Doc") = rowRecebidas.Item("Doc").ToString.Trim
                ' DataTable column lookups ignore case, so "CConta" here and "NCOnta" below
                ' resolve to columns named CCOnta and NConta, as long as no two columns differ
                ' only in case.
                row.Item("CCOnta") = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(rowRecebidas.Item("CConta").ToString.Trim, 5)
                row.Item("NConta") = rowRecebidas.Item("NCOnta").ToString.Trim
                Dim atrso As Integer = 0
                ' All three dates and mesAno share one Try. A value that cannot be parsed leaves
                ' that field and every field after it in this block unset, and the row is still
                ' added.
                Try
                    row.Item("DVenc") = FormatDateTime(CDate(rowRecebidas.Item("DVenc").ToString), DateFormat.ShortDate)
                    row.Item("DEmis") = FormatDateTime(CDate(rowRecebidas.Item("DEmis").ToString), DateFormat.ShortDate)
                    row.Item("DMov") = FormatDateTime(CDate(rowRecebidas.Item("DMov").ToString), DateFormat.ShortDate)

                    Dim mesAno As String
                    mesAno = FormatDateTime(CDate(rowRecebidas.Item("DMov").ToString), DateFormat.ShortDate)
                    ' Keeps the last seven characters of the short date. With a dd/MM/yyyy format
                    ' this is MM/yyyy, which the report can use to group rows by month.
                    mesAno = Microsoft.VisualBasic.Right(mesAno, 7)
                    row.Item("mesAno") = mesAno

                Catch ex As Exception

                End Try

                row.Item("Atraso") = rowRecebidas.Item("atraso").ToString
                dtRecebidas1.Rows.Add(row)
                dtRecebidas1.AcceptChanges()

            Next
            ' The previous dataset is disposed and replaced, so the tables from an earlier print
            ' do not pile up alongside the new pair.
            ds.Dispose()
            ds = New DataSet
            Wait.BLL.Wait.Close()
            ds.Tables.Add(dtRecebidas1)
            ds.Tables.Add(dtEmpresa)
            ds.AcceptChanges()

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message & vbCrLf & "Informe ao Suporte.", MetroMessageBox.IconeX._error)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Refills cboCCusto with "00003 Name" entries. Optional ccusto = 0 is passed through to the
    ''' query unchanged. PreparaRelatorio later takes the first five characters of the selected text
    ''' as its Portador argument.
    ''' </summary>
    Public Sub RelacaoCentroDecustos(Optional ccusto As Integer = 0)
        cboCCusto.Items.Clear()
        Dim codigoCusto As Integer
        Dim NCusto As String
        Try

            _ObterRelacaoCentroDecustos = New Cadastro.BLL.ObterRelacaoCentroDeCustosBo
            dtCentroDecustos = _ObterRelacaoCentroDecustos.ObterRelacaoCentroDeCustos(ccusto, "")
            ' Only a Nothing result counts as "no cost centres" here. An empty table simply leaves
            ' the combo empty with no message.
            If dtCentroDecustos Is Nothing Then
                Throw New Cadastro.BLL.ObterRelacaoCentroDeCustosExceptions("Não existem dados a serem exibidos, pois não há centros de custos cadastrados para sua empresa.")
            Else
                For Each row As DataRow In dtCentroDecustos.Rows
                    codigoCusto = CInt(row.Item("CCusto"))
                    NCusto = row.Item("NCusto").ToString
                    cboCCusto.Items.Add(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(codigoCusto.ToString, 5) & " " & NCusto.ToString)
                Next
            End If
        Catch ex As Cadastro.BLL.ObterRelacaoCentroDeCustosExceptions
            frmModalGlobal = New MetroMessageBox("Não Existem dados para Exibição", ex.Message, MetroMessageBox.IconeX.Aviso)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message(), MetroMessageBox.IconeX._error)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoCentroDecustos = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Queries received accounts for the chosen period, then copies each row into dtAuxiliar with a
    ''' fixed set of columns, rounded amounts and a computed delay. dtRecebidas is then pointed at
    ''' dtAuxiliar for CriarDadosImpressao.
    ''' </summary>
    Public Sub PreparaRelatorio()
        Try
            dtRecebidas = Nothing
            dtRecebidas = New DataTable
            Dim estorno As Nullable(Of Boolean) = Nothing
            Dim Recebido As Nullable(Of Boolean) = Nothing
            Dim bloqueado As Nullable(Of Boolean) = Nothing
            Dim CentroCusto As String = String.Empty
            Dim periodoCom As String = ""
            Dim CPFCNPJ As String = String.Empty
            Dim CClifor As Integer = 0
            ' Codes are read from the first five characters of each box. For example, "00012
            ' Name" gives 12. Text that does not start with a positive number leaves the filter at
            ' 0.
            If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) > 0 Then
                CClifor = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))
            End If

            Dim codigoCentroDecusto As String = String.Empty
            Dim tpDocumento As String = String.Empty
            Dim codigoConta As Integer = 0
            If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCConta.Text.Trim, 5)) > 0 Then
                codigoConta = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCConta.Text.Trim, 5))
            End If
            Dim classificacaoContaCentroCusto As String = String.Empty
            Dim Documento As String = String.Empty
            Dim DtMovimentoIni As Double = 0.0
            Dim DtMovimentoFim As Double = 0.0
            Dim Portador As Integer = 0
            If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(cboCCusto.Text.Trim, 5)) > 0 Then
                Portador = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(cboCCusto.Text.Trim, 5))
            End If

            ' Picks the date column that dtIni..dtFin is compared against: index 0 gives DMov, 1
            ' gives DEmis, 2 gives DVenc. Any other index, such as -1 with nothing selected, keeps
            ' the DVenc default.
            Dim CampoComparacao As String = "DVenc"

            If cboFiltrar.SelectedIndex = 2 Then
                CampoComparacao = "DVenc"
            ElseIf cboFiltrar.SelectedIndex = 0 Then
                CampoComparacao = "DMov"
            ElseIf cboFiltrar.SelectedIndex = 1 Then
                CampoComparacao = "DEmis"
            End If

            _ObterRelacaoContasRecebidas = New Global.Financeiro.BLL.ObterrelacaoContasRecebidasBo


            dtRecebidas = _ObterRelacaoContasRecebidas.ObterrelacaoContasRecebidas(CClifor,
                                                                                      CPFCNPJ,
                                                                                      Documento,
                                                                                      dtIni.Value,
                                                                                      dtFin.Value,
                                                                                      codigoConta,
                                                                                      "",
                                                                                      CentroCusto,
                                                                                      estorno,
                                                                                      Recebido,
                                                                                      bloqueado,
                                                                                      DtMovimentoFim,
                                                                                      "S",
                                                                                      "S",
                                                                                      codigoCentroDecusto,
                                                                                      tpDocumento,
                                                                                      classificacaoContaCentroCusto,
                                                                                      DtMovimentoIni,
                                                                                      CampoComparacao,
                                                                                      0,
                                                                                      Nothing,
                                                                                      0,
                                                                                      periodoCom,
                                                                                      Nothing,
                                                                                      Nothing,
                                                                                      False,
                                                                                      "",
                                                                                      Portador,
                                                                                      "")

            ' dtAuxiliar fixes the column set and types that CriarDadosImpressao expects. IDesc
            ' starts as a copy of Desc, and estornar starts as False for every row.
            Dim dtAuxiliar As New DataTable
            dtAuxiliar.Columns.Add("TDoc", GetType(String))
            dtAuxiliar.Columns.Add("Doc", GetType(String))
            dtAuxiliar.Columns.Add("Origem1", GetType(String))
            dtAuxiliar.Columns.Add("DEmis", GetType(Date))
            dtAuxiliar.Columns.Add("DMov", GetType(Date))
            dtAuxiliar.Columns.Add("DVenc", GetType(Date))
            dtAuxiliar.Columns.Add("atraso", GetType(String))
            dtAuxiliar.Columns.Add("Valor", GetType(Double))
            dtAuxiliar.Columns.Add("Recebido", GetType(Double))
            dtAuxiliar.Columns.Add("CCLifor", GetType(String))
            dtAuxiliar.Columns.Add("CCOnta", GetType(String))
            dtAuxiliar.Columns.Add("NCOnta", GetType(String))
            dtAuxiliar.Columns.Add("NClifor", GetType(String))
            dtAuxiliar.Columns.Add("Juro", GetType(Double))
            dtAuxiliar.Columns.Add("Desc", GetType(Double))
            dtAuxiliar.Columns.Add("IDesc", GetType(Double))
            dtAuxiliar.Columns.Add("estornar", GetType(Boolean))
            dtAuxiliar.Columns.Add("ID", GetType(Integer))
            Dim SomaTotalValor As Double = 0.0
            Dim SomaTotalRecebido As Double = 0.0
            If dtRecebidas.Rows.Count > 0 Then
                For Each rowDt As DataRow In dtRecebidas.Rows
                    Dim Row As DataRow = dtAuxiliar.NewRow

                    Row.Item("TDoc") = rowDt.Item("TDoc").ToString
                    Row.Item("Doc") = rowDt.Item("Doc").ToString
                    Row.Item("Origem1") = rowDt.Item("Origem1").ToString

                    Dim atrso As Integer = 0
                    Try
                        Row.Item("DEmis") = FormatDateTime(CDate(rowDt.Item("DEmis").ToString), DateFormat.ShortDate)
                        Row.Item("DMov") = FormatDateTime(CDate(rowDt.Item("DMov").ToString), DateFormat.ShortDate)
                        ' When the due date cannot be parsed, the issue date stands in for it, so
                        ' the delay is still computed from a real date.
                        Try
                            Row.Item("DVenc") = FormatDateTime(CDate(rowDt.Item("DVenc").ToString), DateFormat.ShortDate)
                        Catch ex As Exception
                            Row.Item("DVenc") = FormatDateTime(CDate(rowDt.Item("DEmis").ToString), DateFormat.ShortDate)
                        End Try
                        ' Delay in days from due date to movement date. Due on the 10th and
                        ' received on the 13th gives 3, and a payment made before the due date
                        ' gives a negative number. If DEmis or DMov cannot be parsed, this whole
                        ' block is skipped and the dates and delay stay null.
                        atrso = DateDiff("d", DateValue(Row.Item("DVenc").ToString), DateValue(rowDt.Item("DMov").ToString))
                        Row.Item("atraso") = atrso
                    Catch ex As Exception

                    End Try


                    Row.Item("Valor") = FormatNumber(rowDt.Item("Valor").ToString, 2)
                    Row.Item("Recebido") = FormatNumber(rowDt.Item("Recebido").ToString, 2)
                    Row.Item("CCLifor") = rowDt.Item("CCLifor").ToString
                    Row.Item("NClifor") = rowDt.Item("NClifor").ToString
                    Row.Item("NConta") = rowDt.Item("NConta").ToString

                    Row.Item("Juro") = FormatNumber(rowDt.Item("Juro").ToString, 2)
                    Row.Item("CCOnta") = rowDt.Item("CCOnta").ToString
                    Row.Item("Desc") = FormatNumber(rowDt.Item("Desc").ToString, 2)
                    Row.Item("iDesc") = FormatNumber(rowDt.Item("Desc").ToString, 2)
                    Row.Item("estornar") = False
                    ' The ID text is converted into the Integer column on assignment. An empty
                    ' value would throw and send the whole method to the "Erro Inesperado"
                    ' handler.
                    Row.Item("ID") = rowDt.Item("ID").ToString
                    dtAuxiliar.Rows.Add(Row)
                    dtAuxiliar.AcceptChanges()
                Next
            End If

            dtRecebidas.Clear()
            dtRecebidas = New DataTable
            dtRecebidas = dtAuxiliar


        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message & vbCrLf & "Informe ao Suporte.", MetroMessageBox.IconeX._error)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoContasRecebidas = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Opens the printer form with the report period, the check-box options, the chart option and
    ''' ds, and then hides this form. Any previous printer form is disposed first. Errors there are
    ''' ignored, including the first call, when none exists yet.
    ''' </summary>
    Public Sub ProcessarRelatorio()
        Try
            Try
                oFormPrinter.Dispose()
            Catch ex As Exception

            End Try
            Dim oQuery As Integer = 0
            ' Query 0 is the default, RadioButton8 selects 1, and qRpt = 13 overrides both.
            If RadioButton8.Checked = True Then
                oQuery = 1
            End If
            oFormPrinter = New frmPrinterRC1
            If qRpt = 13 Then
                oQuery = 13
            End If
            oFormPrinter.executavelUninfe = executavelUninfe
            ' This second construction replaces the instance created above, so only the arguments
            ' passed here reach the form that is shown.
            oFormPrinter = New frmPrinterRC1(_pathApp, usuario, DadosEmpresaLogada, LinhaConexao, "Relatório de Contas ", "(Recebidas). ", "Relatório de Cotnas (Recebidas)", IIf(optVerS.Checked = True, True, False), "Contas Recebidas : " & dini & "-" & dtfim, Nothing, dtConfigGeral, dini, dtfim, chkcli.Checked, chkcon.Checked, chkmov.Checked, chkven.Checked, ds, chkGrafico.Checked, oQuery)
            Me.ShowInTaskbar = False
            oFormPrinter.Show()
            Me.Hide()

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado", ex.Message(), MetroMessageBox.IconeX._error)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Creates an frmPrinterRC1 on the worker thread and drops it; nothing is returned or kept.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim formPrinterPreload As New frmPrinterRC1
    End Sub

    Private Sub btnDesistir_Click(sender As Object, e As EventArgs) Handles btnDesistir.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' One-shot timer started at the end of Load. In the caller-driven mode it prints straight away
    ''' with the supplied ds, dini and dtfim, so the user never has to press Imprimir.
    ''' </summary>
    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        If parametrosPelaTela = False Then
            ProcessarRelatorio()
            Me.Hide()
        End If
        btnImprimir.Focus()
    End Sub
    Private Sub frmParametro_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Turns off the cross-thread check for every control, so accesses from the background
        ' worker do not raise exceptions.
        Control.CheckForIllegalCrossThreadCalls = False
        BackgroundWorker1.RunWorkerAsync()
        lblUsuario.Text &= usuario.NUsuario.ToString
        ' If DadosEmpresaLogada is missing, building the full label throws, and the fallback shows
        ' only the version number.
        Try
            Dim MyVersion = My.Application.Info.Version
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            MyVersion = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString

        End Try
        fade_in()
        If parametrosPelaTela = True Then
            pnFiltro.Visible = True
            ' The on-screen mode defaults to the current month, from its first day to its last,
            ' filtered by movement date.
            dtIni.Value = FormatDateTime(CDate(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PrimeiroDiaMes(Date.Now)), DateFormat.ShortDate)


            dtFin.Value = FormatDateTime(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.UltimoDiaMes(Date.Now), DateFormat.ShortDate)
            cboFiltrar.SelectedIndex = 0
            Timer1.Enabled = True
            dtfim = FormatDateTime(dtFin.Value, DateFormat.ShortDate)
            dini = FormatDateTime(dtIni.Value, DateFormat.ShortDate)
            Me.Size = New Size(640, 410)
        Else
            Me.Size = New Size(640, 203)
            ' The caller's dini and dtfim are shown widened to whole months; for example, a
            ' mid-month dini appears as the first day of that month. Only the pickers change. dini
            ' and dtfim themselves are not updated.
            dtIni.Value = FormatDateTime(CDate(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PrimeiroDiaMes(dini)), DateFormat.ShortDate)
            dtFin.Value = FormatDateTime(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.UltimoDiaMes(dtfim), DateFormat.ShortDate)

        End If
        RelacaoCentroDecustos()
        tm1.Enabled = True
    End Sub

    ''' <summary>
    ''' In the on-screen mode it copies the pickers into dini and dtfim and then rebuilds the data:
    ''' PreparaRelatorio has to run before CriarDadosImpressao. In the other mode it reprints
    ''' whatever ds already holds.
    ''' </summary>
    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        If parametrosPelaTela = True Then
            dtfim = FormatDateTime(dtFin.Value, DateFormat.ShortDate)
            dini = FormatDateTime(dtIni.Value, DateFormat.ShortDate)
            PreparaRelatorio()
            CriarDadosImpressao()
        End If
        ProcessarRelatorio()
    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' A single handler for all four check boxes, so any change re-applies the exclusivity rule.
    ''' </summary>
    Private Sub chkmov_CheckedChanged(sender As Object, e As EventArgs) Handles chkcon.CheckedChanged, chkven.CheckedChanged, chkcli.CheckedChanged, chkmov.CheckedChanged

        VerificaViabilidades()
    End Sub

    ''' <summary>
    ''' Pressing Enter on the start date moves to the end date, sets it to the last day of the start
    ''' date's month, and refreshes dini and dtfim.
    ''' </summary>
    Private Sub dtIni_KeyDown(sender As Object, e As KeyEventArgs) Handles dtIni.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtFin.Focus()
            dtFin.Value = FormatDateTime(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.UltimoDiaMes(dtIni.Value), DateFormat.ShortDate)
            dtfim = FormatDateTime(dtFin.Value, DateFormat.ShortDate)
            dini = FormatDateTime(dtIni.Value, DateFormat.ShortDate)
        End If
    End Sub

    Private Sub dtFin_KeyDown(sender As Object, e As KeyEventArgs) Handles dtFin.KeyDown
        If e.KeyCode = Keys.Enter Then
            cboFiltrar.Focus()
            dtfim = FormatDateTime(dtFin.Value, DateFormat.ShortDate)
            dini = FormatDateTime(dtIni.Value, DateFormat.ShortDate)
        End If
    End Sub

    ''' <summary>
    ''' Load enables this timer only in the on-screen mode. There parametrosPelaTela is True, so the
    ''' test fails and the tick only moves focus to dtIni.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        If parametrosPelaTela = False Then
            ProcessarRelatorio()
            Me.Hide()
        End If
        dtIni.Focus()
    End Sub

    Private Sub dtFin_ValueChanged(sender As Object, e As EventArgs) Handles dtFin.ValueChanged
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' With Enter, a positive code in the first five characters reloads the account list. Empty
    ''' text opens the search dialog. Input typed freely (NaoBloqueia) is left untouched.
    ''' </summary>
    Private Sub txtCConta_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCConta.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If txtCConta.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.NaoBloqueia Then
                    Exit Sub
                End If
                If txtCConta.Text.Trim <> "" Then
                    Try
                        If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCConta.Text.Trim, 5)) > 0 Then
                            CCOnta = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCConta.Text.Trim, 5))
                            RelacaoContas(CCOnta)
                        Else
                            If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCConta.Text.Trim, 5)) > 0 Then
                                ChamaFormPesquisaContas()
                            Else
                                frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes uma Conta Gerencial.", MetroMessageBox.IconeX.Aviso)
                                frmModalGlobal.ShowDialog()
                            End If
                        End If
                    Catch ex As Exception
                        frmModalGlobal = New MetroMessageBox("Erro.", ex.Message(), MetroMessageBox.IconeX._error)
                        frmModalGlobal.ShowDialog()
                    End Try
                Else
                    ChamaFormPesquisaContas()
                End If
            End If
        Catch ex As Exception

        End Try
        ' Runs after every key press in txtCConta, not only after Enter, so focus moves on to
        ' txtCClifor.
        txtCClifor.Focus()
    End Sub

    ''' <summary>
    ''' With Enter, a positive code loads that customer. Otherwise the search dialog is opened and
    ''' the code is read back from the text it leaves. DadosDoSacaco then rewrites the box as
    ''' "00012-Name". Free typing (NaoBloqueia) is left untouched.
    ''' </summary>
    Private Sub txtCClifor_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCClifor.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtCClifor.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.NaoBloqueia Then
                Exit Sub
            End If
            If txtCClifor.Text.Trim <> "" Then
                Try
                    If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) > 0 Then
                        CClifor = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))
                        DadosDoSacaco(CClifor)
                    Else
                        ChamaFormPesquisaPessoa()
                        ' Reads the code written by the search dialog. If the dialog was closed
                        ' without a choice, the text still gives 0 and the warning follows.
                        CClifor = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))
                        If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) > 0 Then
                            DadosDoSacaco(CClifor)
                        Else
                            frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes uma PESSOA.", MetroMessageBox.IconeX.Aviso)
                            frmModalGlobal.ShowDialog()
                        End If
                    End If
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message(), MetroMessageBox.IconeX._error)
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ChamaFormPesquisaPessoa()
                CClifor = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))
                If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) > 0 Then
                    DadosDoSacaco(CClifor)
                Else
                    frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes uma PESSOA.", MetroMessageBox.IconeX.Aviso)
                    frmModalGlobal.ShowDialog()
                End If
            End If
            ' Focus moves to the start date after any Enter, whether or not a customer was found.
            dtIni.Focus()
        End If
    End Sub
End Class
