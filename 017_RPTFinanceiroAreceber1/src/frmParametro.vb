' Builds the parameter window for the accounts-receivable report and assembles the DataSet that
' frmPrinterAR prints. When parametrosPelaTela is set, the user picks a period, date field, cost
' center, account and debtor, and btnImprimir_Click runs Relaciona to query the receivables, then
' PreparaImpressao to merge each title with its debtor's data and the payment forecasts into
' dsDadosFinAr2 tables. Otherwise the caller supplies dini, dtfim and the report data through the
' public fields, and the button goes straight to ProcessarRelatorio. Lookup results are kept in
' form-level DataTables (dtAreceber, dtSacado, dtprevisaoR, dtAreceber_1), so these methods must
' run in that order before printing.
Imports Cadastro.BLL

Public Class frmParametrosN

#Region "Variaveis para a rotina de move o Form"
    ''' <summary>
    ''' Drag state shared by the three pairs of mouse handlers below: drag is on between MouseDown
    ''' and MouseUp, and mousex/mousey hold the cursor's offset from the form's top-left corner
    ''' taken at MouseDown.
    ''' </summary>
    Dim drag As Boolean = False
    Dim mousex As Integer
    Dim mousey As Integer
#End Region

    ''' <summary>
    ''' Reused for every message box the form shows; each error path replaces it with a new
    ''' MetroMessageBox before ShowDialog.
    ''' </summary>
    Dim frmModalGlobal As New Form
    Dim oFormPessoa As VIew.Cadastros.frmConsultaPessoas
    Dim oFormContas As VIew.Cadastros.frmConsultaContaGerencial
    ''' <summary>
    ''' Raw receivables returned by Relaciona; PreparaImpressao reads it row by row and stops at the
    ''' first row with an empty ID.
    ''' </summary>
    Dim dtAreceber As New DataTable
    Dim dtSacado As New DataTable
    Dim dtEmails As New DataTable
    Dim dtFones As New DataTable
    Dim dtContas As New DataTable
    Dim dtCentroDecustos As New DataTable
    Dim dv As New DataView
    Dim dtEmpresa As dsDadosFinAr2.dtEmpresaDataTable
    Dim dtEndereco As dsDadosFinAr2.dtEnderecoDataTable
    Dim dtPrevisao As dsDadosFinAr2.dtPrevisaoDataTable
    Dim dtEmailCli As dsDadosFinAr2.dtEmailCliDataTable
    Dim dtFoneCli As dsDadosFinAr2.dtFoneCliDataTable
    Dim dtClientes As dsDadosFinAr2.dtClientesDataTable
    ''' <summary>
    ''' Report DataSet passed to frmPrinterAR; PreparaImpressao replaces it on each run, and a
    ''' caller may set it directly when parametrosPelaTela is False.
    ''' </summary>
    Public ds As New DataSet
    ''' <summary>
    ''' Period bounds shown in the report title and passed to the printer form; they are recomputed
    ''' from dtIni/dtFin whenever the dates are confirmed or the report is processed on-screen.
    ''' </summary>
    Public dini As Date
    Public dtfim As Date
    Dim Filtro As String = String.Empty
    Dim CClifor As Integer = 0
    Dim CConta As Integer = 0

    Dim _ObterRelacaoContasAReceber As Global.Financeiro.BLL.ObterRelacaoContasAReceberBo
    Dim _ObterRelacaoPessoas As ObterRelacaoClientesBo
    Dim _ObterRelacaoEmailsCliente As ObterRelacaoEmailsClienteBo
    Dim _ObterRelacaoFonesCliente As ObterRelacaoTelefonesClienteBo
    Dim _ObterPrevisaoPR As Global.Financeiro.BLL.ObterPrevisaoPRBo
    Dim _ObterRelacaoCentroDecustos As ObterRelacaoCentroDeCustosBo
    Dim _ObterRelacaoContas As Cadastro.BLL.ObterRelacaoContaGerencialBo

    Dim _Pessoa As Key.Entidades.Pessoa
    Dim _Cliente As Key.Entidades.Cliente
    Dim _Funcionario As Key.Entidades.Funcionario
    Dim _Fornecedor As Key.Entidades.Fornecedor
    Public dtConfigGeral As DataTable

    Public _pathApp As String
    Public LinhaConexao As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Public permissaoUsuario As DataTable
    Public executavelUninfe As String
    Public pastaUninfedaEmpresaSelecionada As String
    ''' <summary>
    ''' Chooses between the on-screen filter mode (filter panel shown, data queried here) and the
    ''' mode where the caller provides dates and data.
    ''' </summary>
    Public parametrosPelaTela As Boolean

    ''' <summary>
    ''' Ends a drag started on the picture box; the other two MouseUp handlers do the same for the
    ''' label and the menu bar.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' Keeps the grab point under the cursor: with the offset stored at MouseDown, a cursor at
    ''' X=500 and mousex=120 puts the form's left edge at 380.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Stores where inside the form the user grabbed, so MouseMove can shift the window without it
    ''' jumping to the cursor.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub lblRotulo_MouseUp(sender As Object, e As MouseEventArgs) Handles lblRotulo.MouseUp
        drag = False
    End Sub

    Private Sub lblRotulo_MouseMove(sender As Object, e As MouseEventArgs) Handles lblRotulo.MouseMove
        If drag Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub lblRotulo_MouseDown(sender As Object, e As MouseEventArgs) Handles lblRotulo.MouseDown
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub SolarPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Opens the person search dialog with the caller's configuration, user and company, and writes
    ''' the chosen code and name into txtCClifor.
    ''' </summary>
    Sub ChamaFormPesquisaPessoa()

        Try

            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

            oFormPessoa = New VIew.Cadastros.frmConsultaPessoas

            oFormPessoa.dtConfigGeral = dtConfigGeral
            oFormPessoa.usuario = Me.usuario
            oFormPessoa.DadosEmpresaLogada = Me.DadosEmpresaLogada
            oFormPessoa.bloquarVisaoClientesBloqueados = 0
            Wait.BLL.Wait.Close()

            oFormPessoa.ShowDialog()

            ' The text is changed only when a person was selected; closing the dialog without a
            ' choice leaves the previous value.
            If Val(oFormPessoa.CClifor) > 0 Then

                ' The first five characters hold the code, because Relaciona and the KeyDown
                ' handlers read the person code back with Left(text, 5).
                txtCClifor.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(oFormPessoa.CClifor.ToString, 5) & "  " & oFormPessoa.NClifor.ToString

            End If


        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Opens the management-account search, preset to credit-side analytic accounts with banks
    ''' excluded, and copies the chosen account into txtCConta.
    ''' </summary>
    Sub ChamaFormPesquisaContas()

        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormContas = New VIew.Cadastros.frmConsultaContaGerencial
            oFormContas.dtConfigGeral = dtConfigGeral
            oFormContas.usuario = Me.usuario
            oFormContas.DadosEmpresaLogada = Me.DadosEmpresaLogada

            ' These presets limit the search to the account kinds used for receivables.
            oFormContas.cboClass.Text = "CRÉDITO"
            oFormContas.cboTipo.Text = "ANALÍTICA"
            oFormContas._bancos = False
            Wait.BLL.Wait.Close()
            oFormContas.ShowDialog()

            ' As with the person search, the code goes in the first five characters so Left(text,
            ' 5) can parse it later.
            If Val(oFormContas.CCOnta) > 0 Then
                txtCConta.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(oFormContas.CCOnta.ToString.Trim, 5) & " " & oFormContas.NCOnta.ToString.Trim

            End If

            ' Selecting the text and focusing lets the user confirm or overwrite the chosen
            ' account straight away.
            txtCConta.SelectAll()
            txtCConta.Focus()

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Loads the credit/analytic account list for a positive code; a zero or negative code returns
    ''' at once without any query.
    ''' </summary>
    Sub RelacaoContas(ByVal CConta As Integer)

        Try
            If Val(CConta) <= 0 Then
                Exit Sub
            End If
            _ObterRelacaoContas = New ObterRelacaoContaGerencialBo
            ' The query is built from fixed arguments, so the passed code does not narrow the
            ' result; a Nothing result is turned into the specific exception so the user gets the
            ' account-loading message.
            dtContas = _ObterRelacaoContas.ObterRelacaoContaGerencial(0, 0, "", "", "", "", "", "C", "A", "", Nothing, "")
            If dtContas Is Nothing Then
                Throw New ObterRelacaoContaGerencialExceptions
            End If

        Catch ex As ObterRelacaoContaGerencialExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Contas Gerenciais.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine &
                                                            "Informe o problema ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()
        Finally
            ' Releases the business object whatever the outcome; the same release-and-collect step
            ' closes every lookup method here.
            _ObterRelacaoContas = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Fills cboCCusto from the cost-center query; with the default 0 the query gets a zero code,
    ''' and the list is cleared first so repeated calls do not duplicate entries.
    ''' </summary>
    Sub RelacaoCentroDecustos(Optional ByVal ccusto As Integer = 0)
        cboCCusto.Items.Clear()
        Try
            _ObterRelacaoCentroDecustos = New Cadastro.BLL.ObterRelacaoCentroDeCustosBo
            dtCentroDecustos = _ObterRelacaoCentroDecustos.ObterRelacaoCentroDeCustos(ccusto, "")
            If dtCentroDecustos Is Nothing Then
                Throw New ObterRelacaoCentroDeCustosExceptions("Não existem dados a serem exibidos, pois não há centros de custos cadastrados para sua empresa.")
            End If


            ' The blank first item stands for no cost center: Left("", 5) parses to 0 in
            ' Relaciona, so Ccusto stays 0.
            cboCCusto.Items.Add("")
            For Each row As DataRow In dtCentroDecustos.Rows
                ' Each entry starts with the code so Relaciona can read it back from the first
                ' five characters.
                Dim ccust As Integer = row.Item("CCusto")
                Dim ncust As String = row.Item("NCusto").ToString
                cboCCusto.Items.Add(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(ccust.ToString, 5) & " " & ncust.ToString)
            Next

        Catch ex As ObterRelacaoCentroDeCustosExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Não Existem dados para Exibição", ex.Message, 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoCentroDecustos = Nothing
            GC.Collect()
        End Try

    End Sub

    ''' <summary>
    ''' Fades the form in by steps of 0.5: opacity goes 0, 0.5, 1.0, then i reaches 1.5, passes 1.1
    ''' and the loop ends, so the form finishes fully opaque after three short pauses.
    ''' </summary>
    Sub fade_in()
        Dim i As Double = 0
        Do Until (i > 1.1)
            Me.Opacity = i
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
            i = i + 0.5
        Loop
    End Sub
    ''' <summary>
    ''' Loads debtor records into dtSacado and shows the first one in txtCClifor; PreparaImpressao
    ''' calls it with 0 to load the set it later filters per title.
    ''' </summary>
    Public Sub DadosDoSacaco(CClifor As Integer)
        Try

            Try
                _ObterRelacaoPessoas = New ObterRelacaoClientesBo
                _Pessoa = New Key.Entidades.Pessoa
                _Cliente = New Key.Entidades.Cliente
                _Funcionario = New Key.Entidades.Funcionario
                _Fornecedor = New Key.Entidades.Fornecedor

                ' Only a positive code is set on the Pessoa filter; with 0, IdClifor keeps its
                ' default value.
                If Val(CClifor) > 0 Then
                    _Pessoa.IdClifor = CClifor
                End If
                With _ObterRelacaoPessoas
                    ._Pessoa = _Pessoa
                    ._Cliente = _Cliente
                    ._Funcionario = _Funcionario
                    ._Fornecedor = _Fornecedor
                End With
                ' The result replaces dtSacado, which PreparaImpressao and the email/phone error
                ' messages read afterwards.
                dtSacado = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")

                ' An empty result is raised as ObterRelacaoClientesExceptions; that type differs
                ' from the inner Catch, so it reaches the outer handler and is shown as an
                ' unexpected error.
                If dtSacado.Rows.Count = 0 Then
                    Throw New Cadastro.BLL.ObterRelacaoClientesExceptions("Não conseguimos obter do Cliente." & vbNewLine &
                                                                          "Contacte o Suporte e informe o problema.")
                End If

                ' Writes code and name back into the text box using row 0; with CClifor 0 this is
                ' whichever row the query returns first.
                txtCClifor.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(dtSacado.Rows(0).Item("ccLIFOR").ToString, 5) & "-" & dtSacado.Rows(0).Item("NClifor").ToString

            Catch ex As Global.Financeiro.BLL.ObterRelacaoContasAReceberExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao carregar Sacado / Pagador", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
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
    ''' Loads the email table for the given person into dtEmails; a failure leaves dtEmails as the
    ''' empty table created on the first line.
    ''' </summary>
    Sub RelacionaEmailsPessoa(ByVal CClifor As Integer)
        Try
            dtEmails = New DataTable
            _ObterRelacaoEmailsCliente = New ObterRelacaoEmailsClienteBo
            dtEmails = _ObterRelacaoEmailsCliente.ObterRelacaoEmailsCliente(Val(CClifor), "", "", "")
        Catch ex As ObterRelacaoEmailsClienteExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Encontramos problemas ao retornar os dados do(s) Email(s) do Cadastro : " & dtSacado.Rows(0).Item("NClifor").ToString, ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoEmailsCliente = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Loads the phone table for the given person into dtFones; as with emails, a failed query
    ''' leaves an empty table.
    ''' </summary>
    Sub RelacionaTelefonesPessoa(ByVal CClifor As Integer)
        Try
            dtFones = New DataTable
            _ObterRelacaoFonesCliente = New ObterRelacaoTelefonesClienteBo
            dtFones = _ObterRelacaoFonesCliente.ObterRelacaoTelefonesCliente(Val(CClifor), "", "", "")
        Catch ex As ObterRelacaoEmailsClienteExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Encontramos problemas ao retornar os dados do(s) Telefone(s) do Cadastro : " & dtSacado.Rows(0).Item("NClifor").ToString, ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoFonesCliente = Nothing
            GC.Collect()
        End Try
    End Sub
    Public dtprevisaoR As New DataTable
    ''' <summary>
    ''' Loads receivable forecasts into dtprevisaoR, the table btnImprimir_Click later searches when
    ''' chkmdpr is checked.
    ''' </summary>
    Sub RelacionaPrevisaoRecebimento(Doc As String, CClifor As Integer)

        Try
            _ObterPrevisaoPR = New Global.Financeiro.BLL.ObterPrevisaoPRBo
            ' The query uses fixed arguments ("AR", empty text, 0), so the Doc and CClifor
            ' parameters do not change what is loaded.
            dtprevisaoR = _ObterPrevisaoPR.ObterPrevisaoPR("AR", "", 0)
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterPrevisaoPR = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Report rows built by PreparaImpressao, one per receivable; btnImprimir_Click scans it for
    ''' the forecast check.
    ''' </summary>
    Public dtAreceber_1 As New dsDadosFinAr2.dtAreceber_1DataTable

    ''' <summary>
    ''' Turns the queried data into the dsDadosFinAr2 tables: one company row, one formatted row per
    ''' receivable, and the forecast rows with a document number, then packs them all into a new ds.
    ''' </summary>
    Sub PreparaImpressao()
        Try

            dtEmpresa = New dsDadosFinAr2.dtEmpresaDataTable
            dtAreceber_1 = New dsDadosFinAr2.dtAreceber_1DataTable
            dtEndereco = New dsDadosFinAr2.dtEnderecoDataTable
            dtPrevisao = New dsDadosFinAr2.dtPrevisaoDataTable
            dtEmailCli = New dsDadosFinAr2.dtEmailCliDataTable
            dtFoneCli = New dsDadosFinAr2.dtFoneCliDataTable
            dtClientes = New dsDadosFinAr2.dtClientesDataTable

            Dim nrowx As DataRow

            ' The company header row comes from DadosEmpresaLogada, so that object must be set
            ' before printing or this line throws and the error box is shown.
            nrowx = dtEmpresa.NewRow

            nrowx.Item("NEmpr") = DadosEmpresaLogada.NEmpr.ToString.Trim
            nrowx.Item("Fant") = DadosEmpresaLogada.Fant.ToString.Trim
            nrowx.Item("End") = DadosEmpresaLogada.End.ToString.Trim
            nrowx.Item("Bair") = DadosEmpresaLogada.Bair.ToString.Trim
            nrowx.Item("Cid") = DadosEmpresaLogada.Cid.ToString.Trim
            nrowx.Item("UF") = DadosEmpresaLogada.UF.ToString.Trim
            nrowx.Item("Cep") = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.FormataCEP(DadosEmpresaLogada.Cep.ToString.Trim)
            nrowx.Item("Fone") = DadosEmpresaLogada.Fone.ToString.Trim
            nrowx.Item("Email") = DadosEmpresaLogada.email.ToString.Trim
            ' The tax id is formatted as a CNPJ when its cleaned digits validate as one, and as a
            ' CPF otherwise.
            If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ValidaCNPJ(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(DadosEmpresaLogada.CGC.ToString.Trim, True, True)) = True Then
                nrowx.Item("CGC") = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.FormataCNPJ(DadosEmpresaLogada.CGC.ToString.Trim)
            Else
                nrowx.Item("CGC") = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.FormataCPF(DadosEmpresaLogada.CGC.ToString.Trim)
            End If
            nrowx.Item("IE") = DadosEmpresaLogada.IE.ToString.Trim

            dtEmpresa.Rows.Add(nrowx)
            ' Rows are committed as they are added so the report receives unmodified rows.
            dtEmpresa.AcceptChanges()


            Wait.BLL.Wait.Show("Aguarde..." & vbNewLine & "Preparando dados para Impressão.")

            ' Passing 0 loads debtors, emails and phones without narrowing to one person, so every
            ' title's debtor can be found by filtering in the loop.
            DadosDoSacaco(0)
            RelacionaEmailsPessoa(0)
            RelacionaTelefonesPessoa(0)
            RelacionaPrevisaoRecebimento("", 0)

            ' Views are taken once before the loop; the sacado view is re-filtered for each
            ' receivable instead of querying per row.
            Dim dtSacadoView As DataView = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ConvertDataTableParaDataView(dtSacado)
            Dim dtEmailView As DataView = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ConvertDataTableParaDataView(dtEmails)
            Dim dtFoneView As DataView = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ConvertDataTableParaDataView(dtFones)
            Dim dtprevisaoRView As DataView = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ConvertDataTableParaDataView(dtprevisaoR)

            Dim juroCorrigido As Double = 0
            ' Each receivable row becomes one report row; juros and corrigido stay 0 here, so the
            ' report shows zero interest and corrected value.
            For Each row As DataRow In dtAreceber.Rows

                ' The first row whose ID is blank ends the loop, so any rows after it are not
                ' printed.
                If row.Item("ID").ToString.Trim = "" Then


                    Exit For
                End If
                Dim dprev As String = ""

                ' DDesc is used as the forecast date only when it is filled and differs from
                ' 01/01/1980, which the data uses for no date.
                If Not String.IsNullOrEmpty(row.Item("DDesc").ToString) AndAlso DateValue(row.Item("DDesc").ToString) <> DateValue("01/01/1980") Then
                    dprev = row.Item("DDesc").ToString
                End If
                ' Days between due date and the reference date: DateDiff returns reference minus
                ' due, so DVenc 10/03 and DEmis 01/03 give -9.
                Dim Atraso As Integer = 0
                If dprev.Trim = "" Then
                    ' Without a forecast date the issue date is the reference; otherwise the
                    ' forecast date is.
                    Atraso = DateDiff(DateInterval.Day, DateValue(row.Item("DVenc").ToString), DateValue(row.Item("DEmis").ToString))
                Else
                    Atraso = DateDiff(DateInterval.Day, DateValue(row.Item("DVenc").ToString), DateValue(dprev))
                End If

                Dim Saldo As Double = row.Item("Saldo").ToString
                Dim Valor As Double = row.Item("Valor").ToString
                Dim Recebido As Double = 0
                ' Received is the absolute difference rounded to two places: Valor 100 and Saldo
                ' 30 give 70, and Valor 30 with Saldo 100 also give 70.
                If Valor > Saldo Then
                    Recebido = FormatNumber(Valor - Saldo, 2)
                Else
                    Recebido = FormatNumber(Saldo - Valor, 2)
                End If

                Dim juros As Double = 0
                Dim corrigido As Double = 0

                nrowx = dtAreceber_1.NewRow
                Dim filtroSacado As String = ""

                ' Narrows the debtor view to this title's client; on a match dtSacado becomes that
                ' one-row copy and Rows(0) below is the debtor's record.
                filtroSacado = "CClifor = " & row.Item("CCLifor").ToString
                dtSacadoView.RowFilter = filtroSacado
                If dtSacadoView.Count > 0 Then
                    dtSacado = dtSacadoView.ToTable
                End If

                nrowx.Item("CClifor") = row.Item("CClifor").ToString
                nrowx.Item("NClifor") = row.Item("NClifor").ToString
                nrowx.Item("Fant") = dtSacado.Rows(0).Item("Fant").ToString

                ' Uses the CPF column when it exists and is filled, otherwise CGC; if reading CPF
                ' throws, for instance because the column is absent, CGC is used instead.
                Dim cpfcnpj As String = ""
                Try
                    cpfcnpj = dtSacado.Rows(0).Item("CPF").ToString
                    If cpfcnpj.Trim = "" Then
                        cpfcnpj = dtSacado.Rows(0).Item("CGC").ToString
                    End If

                Catch ex As Exception
                    cpfcnpj = dtSacado.Rows(0).Item("CGC").ToString
                End Try

                nrowx.Item("CPFCNPJ") = cpfcnpj
                nrowx.Item("CCLifor") = dtSacado.Rows(0).Item("CCLifor").ToString
                nrowx.Item("End") = dtSacado.Rows(0).Item("End").ToString
                nrowx.Item("Bair") = dtSacado.Rows(0).Item("Bair").ToString
                nrowx.Item("Cid") = dtSacado.Rows(0).Item("Cid").ToString
                nrowx.Item("UF") = dtSacado.Rows(0).Item("UF").ToString
                nrowx.Item("Cep") = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.FormataCEP(dtSacado.Rows(0).Item("Cep").ToString)
                nrowx.Item("Obs") = row.Item("Obs1").ToString


                nrowx.Item("Valor") = FormatNumber(Valor, 2)
                nrowx.Item("Recebido") = FormatNumber(Recebido, 2)
                nrowx.Item("Saldo") = FormatNumber(Saldo, 2)
                nrowx.Item("Corrigido") = FormatNumber(corrigido, 2)
                nrowx.Item("DVenc") = FormatDateTime(CType(row.Item("DVenc").ToString, Date), DateFormat.ShortDate)
                nrowx.Item("DEmis") = FormatDateTime(CType(row.Item("DEmis").ToString, Date), DateFormat.ShortDate)
                nrowx.Item("Atraso") = Atraso
                nrowx.Item("Juro") = FormatNumber(juros, 2)

                ' The dPrev column always gets a date: the forecast date when there is one, else
                ' the due date.
                If dprev.Trim <> "" Then

                    nrowx.Item("dPrev") = FormatDateTime(CType(dprev, Date), DateFormat.ShortDate)

                Else
                    nrowx.Item("dPrev") = FormatDateTime(CType(row.Item("DVenc").ToString, Date), DateFormat.ShortDate)
                End If

                nrowx.Item("Doc") = row.Item("Doc").ToString
                nrowx.Item("NNumero") = row.Item("Origem2").ToString
                nrowx.Item("fone1") = dtSacado.Rows(0).Item("Fone1").ToString & " - " & dtSacado.Rows(0).Item("Fone2").ToString
                dtAreceber_1.Rows.Add(nrowx)
                dtAreceber_1.AcceptChanges()

            Next
            ' Copies the forecast view back into a table before the forecast rows are read.
            dtprevisaoR = dtprevisaoRView.ToTable

            ' Only forecasts with a document number go into the report's forecast table; the
            ' source column is read under the name Usuaio.
            For Each row As DataRow In dtprevisaoR.Rows
                If row.Item("Doc").ToString <> "" Then

                    nrowx = dtPrevisao.NewRow
                    nrowx.Item("Doc") = row.Item("Doc").ToString
                    nrowx.Item("Usuario") = row.Item("Usuaio").ToString
                    nrowx.Item("Informacoes") = row.Item("Informacoes").ToString
                    nrowx.Item("Previsao") = FormatDateTime(CType(row.Item("Previsao").ToString, Date), DateFormat.ShortDate)
                    nrowx.Item("DataHora") = row.Item("DataHora").ToString
                    dtPrevisao.Rows.Add(nrowx)
                    dtPrevisao.AcceptChanges()
                End If

            Next

            ' A fresh DataSet is needed because the old one already holds tables with these names,
            ' and adding a second table with the same name to a DataSet throws.
            ds = Nothing
            ds = New DataSet

            Wait.BLL.Wait.Close()


            ' All seven tables are added every time, including those this method creates but does
            ' not fill.
            ds.Tables.Add(Me.dtClientes)
            ds.Tables.Add(dtPrevisao)
            ds.Tables.Add(dtFoneCli)
            ds.Tables.Add(dtEmailCli)
            ds.Tables.Add(dtAreceber_1)
            ds.Tables.Add(dtEmpresa)
            ds.Tables.Add(dtEndereco)
            ds.AcceptChanges()

        Catch ex As Exception
            Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado", ex.Message, 2, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()
        End Try

    End Sub

    ''' <summary>
    ''' Queries receivables for the filter values on screen into dtAreceber; codes of zero mean no
    ''' filter on client, account or cost center.
    ''' </summary>
    Sub Relaciona()
        Try

            Try

                dtAreceber = Nothing
                dtAreceber = New DataTable

                Dim vendida As Boolean? = Nothing
                Dim Quitada As Boolean? = Nothing
                Dim Baixada As Boolean? = Nothing
                Dim nDoc As String = String.Empty


                Dim tclifor As String = ""
                Dim cpfCnpj As String = String.Empty
                Dim CClifor As Integer = 0
                ' The client code is the number in the first five characters of txtCClifor, so
                ' "00042  NAME" gives 42 and a blank box gives 0.
                If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) > 0 Then
                    CClifor = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))
                End If

                Dim nDoc1 As String = String.Empty
                Dim nDoc2 As String = String.Empty

                Dim CConta As Integer = 0


                If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCConta.Text.Trim, 5)) > 0 Then
                    CConta = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCConta.Text.Trim, 5))
                End If

                Dim nccus As String = String.Empty
                Dim ctces As String = String.Empty
                Dim diasrec As Double = 0
                Dim diasFut As Double = 0
                Dim Ccusto As Integer = 0


                ' The cost center is parsed from the combo text the same way; the blank first item
                ' yields 0.
                If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(cboCCusto.Text.Trim, 5)) > 0 Then
                    Ccusto = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(cboCCusto.Text.Trim, 5))
                End If


                ' Selects the date column the period applies to: index 0 is DMov, 1 is DEmis, 2 is
                ' DVenc, and no selection falls back to DVenc.
                Dim filtrodt As String = "DVenc"
                If cboFiltrar.SelectedIndex = 2 Then
                    filtrodt = "DVenc"
                ElseIf cboFiltrar.SelectedIndex = 0 Then
                    filtrodt = "DMov"
                ElseIf cboFiltrar.SelectedIndex = 1 Then
                    filtrodt = "DEmis"
                End If


                _ObterRelacaoContasAReceber = New Global.Financeiro.BLL.ObterRelacaoContasAReceberBo

                ' The period comes straight from dtIni and dtFin; the other arguments are fixed,
                ' with Nothing for the three nullable flags.
                dtAreceber = _ObterRelacaoContasAReceber.ObterRelacaoContasAReceber(CClifor, cpfCnpj, ctces, dtIni.Value, dtFin.Value, CConta, "", nDoc, Baixada, Quitada, vendida, diasFut, "S", "S", nDoc1, nDoc2, nccus, diasrec, filtrodt, 0, Nothing, 0, tclifor, False, "", "", True, Ccusto, 0, 0, 0, True, False, Nothing, False)
            Catch ex As Global.Financeiro.BLL.ObterRelacaoContasAReceberExceptions
                Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao carregar Contas à Receber", ex.Message, 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                MyBase.Dispose()
            End Try

        Catch ex As Exception
            Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message & vbNewLine & "Informe ao Suporte.", 2, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoContasAReceber = Nothing
            GC.Collect()

        End Try
    End Sub

    ''' <summary>
    ''' Opens frmPrinterAR with the period, option checkboxes, grouping text and ds, then minimizes
    ''' this window.
    ''' </summary>
    Sub ProcessarRelatorio()

        Try
            ' In on-screen mode the dates are taken from the pickers with the time part removed;
            ' otherwise the dini and dtfim set by the caller are used.
            If parametrosPelaTela = True Then
                dtfim = CDate(FormatDateTime(dtFin.Value, DateFormat.ShortDate))
                dini = CDate(FormatDateTime(dtIni.Value, DateFormat.ShortDate))
            End If

            Dim frm As New frmPrinterAR
            frm.executavelUninfe = executavelUninfe

            ' optVerS, chkEnd, chkmdpr, chkmt and chkme are passed as booleans and ds must already
            ' hold the prepared tables.
            frm = New frmPrinterAR(_pathApp, usuario, DadosEmpresaLogada, LinhaConexao, "Relatório de Contas ", "(a Receber). ", "Relatório de Cotnas (a Receber)", IIf(optVerS.Checked = True, True, False), "Contas a Receber : " & dini & "-" & dtfim, Nothing, dtConfigGeral, dini, dtfim, chkEnd.Checked, chkmdpr.Checked, chkmt.Checked, chkme.Checked, ds, cboAgrupar.Text.Trim, False)
            frm.Show()
            ' The parameter form stays open but minimized, so the user can return and print again.
            Me.WindowState = FormWindowState.Minimized

        Catch ex As Exception
            Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado", ex.Message, 2, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()
        End Try

    End Sub
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim frm As New frmPrinterAR
    End Sub

    ''' <summary>
    ''' Cancelling disposes the form directly instead of going through Close.
    ''' </summary>
    Private Sub btnDesistir_Click(sender As Object, e As EventArgs) Handles btnDesistir.Click
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' One-shot timer that moves focus to the print button once the form has finished loading.
    ''' </summary>
    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        btnImprimir.Focus()
    End Sub

    ''' <summary>
    ''' Prepares the window: shows the user and connected company, fades in, and in on-screen mode
    ''' defaults the period to the current month and loads the cost centers.
    ''' </summary>
    Private Sub frmParametro_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Control.CheckForIllegalCrossThreadCalls = False
        BackgroundWorker1.RunWorkerAsync()
        lblUsuario.Text &= usuario.NUsuario.ToString
        Try
            ' If the company data cannot be read, the catch still shows the version alone.
            Dim oxi As Version = My.Application.Info.Version
            Me.lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            oxi = Nothing
        Catch ex As Exception
            Me.lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString

        End Try

        ' Fading in before the filter setup makes the window visible while the cost-center query
        ' runs.
        fade_in()
        If parametrosPelaTela = True Then
            pnFiltro.Visible = True
            ' Defaults to the whole current month, from its first to its last day.
            dtIni.Value = FormatDateTime(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PrimeiroDiaMes(Date.Now), DateFormat.ShortDate)
            dtFin.Value = FormatDateTime(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.UltimoDiaMes(Date.Now), DateFormat.ShortDate)
            cboFiltrar.SelectedIndex = 0
            Timer1.Enabled = True
            dtfim = CDate(FormatDateTime(dtFin.Value, DateFormat.ShortDate))
            dini = CDate(FormatDateTime(dtIni.Value, DateFormat.ShortDate))

            ' Called with no argument, so the list is loaded with cost-center code 0.
            RelacaoCentroDecustos()

            Dim xa As Integer = 0
            ' Index 0 is the blank entry added by RelacaoCentroDecustos, so the report starts with
            ' no cost-center filter.
            cboCCusto.SelectedIndex = xa

            ' The taller size exposes the filter panel; without it only the top part with the
            ' buttons shows.
            Me.Size = New Size(662, 384)
        Else
            Me.Size = New Size(662, 186)

        End If

        ' Started last so the print button gets focus after all other focus changes made here.
        tm1.Enabled = True
    End Sub

    ''' <summary>
    ''' Enter on the start date moves to the end date and sets it to the last day of the start
    ''' date's month, updating dini and dtfim to match.
    ''' </summary>
    Private Sub dtIni_KeyDown(sender As Object, e As KeyEventArgs) Handles dtIni.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtFin.Focus()
            dtFin.Value = FormatDateTime(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.UltimoDiaMes(dtIni.Value), DateFormat.ShortDate)
            dtfim = CDate(FormatDateTime(dtFin.Value, DateFormat.ShortDate))
            dini = CDate(FormatDateTime(dtIni.Value, DateFormat.ShortDate))


        End If
    End Sub

    ''' <summary>
    ''' Enter on the end date moves on to the date-field filter and refreshes dini and dtfim from
    ''' both pickers.
    ''' </summary>
    Private Sub dtFin_KeyDown(sender As Object, e As KeyEventArgs) Handles dtFin.KeyDown
        If e.KeyCode = Keys.Enter Then
            cboFiltrar.Focus()
            dtfim = CDate(FormatDateTime(dtFin.Value, DateFormat.ShortDate))
            dini = CDate(FormatDateTime(dtIni.Value, DateFormat.ShortDate))
        End If
    End Sub

    ''' <summary>
    ''' In on-screen mode the data is queried and prepared first; with chkmdpr checked the report
    ''' opens only if at least one receivable has a matching forecast.
    ''' </summary>
    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        If parametrosPelaTela = True Then
            Relaciona()
            PreparaImpressao()
        End If

        Dim ex As Boolean = False
        Dim filtrof As String = ""
        ' Stops at the first report row whose client and document match a forecast row.
        If chkmdpr.Checked = True Then

            Dim dtprevisao_view As New DataView(dtprevisaoR)

            For Each row As DataRow In dtAreceber_1.Rows
                If row.Item("Doc").ToString <> "" Then
                    Dim docx As String = row.Item("Doc").ToString
                    ' Apostrophes in the document number are doubled so they stay inside the
                    ' quoted RowFilter literal; "AB'1" becomes 'AB''1'.
                    filtrof = "CClifor = " & row.Item("CCLifor").ToString & " and DOC ='" & docx.Replace("'", "''") & "'"
                    dtprevisao_view.RowFilter = filtrof
                    If dtprevisao_view.Count > 0 Then
                        ex = True
                        Exit For
                    End If

                End If

            Next
        End If

        ' Without the forecast option the report is always processed; with it, a message is shown
        ' when no match was found.
        If chkmdpr.Checked = False Then
            ProcessarRelatorio()
            Exit Sub
        Else
            If ex = True Then
                ProcessarRelatorio()
            Else

                frmModalGlobal = New Solar.Core.MetroMessageBox("Não existem Informações.", "Não existem informações para exibir utilizando este parâmetro selecionado.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        End If

    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' One-shot timer set in Load that puts focus on the start date in on-screen mode.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        dtIni.Focus()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Enter in the account box: a numeric code is checked through RelacaoContas, anything else
    ''' opens the account search, and focus then moves to the client box.
    ''' </summary>
    Private Sub txtCConta_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCConta.KeyDown

        Try

            If e.KeyCode = Keys.Enter Then

                If txtCConta.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Não Then Exit Sub

                If txtCConta.Text.Trim <> "" Then

                    Try

                        ' The account code is read from the first five characters and stored in
                        ' the form-level CConta.
                        If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCConta.Text.Trim, 5)) > 0 Then
                            CConta = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCConta.Text.Trim, 5))
                            RelacaoContas(CConta)

                        Else

                            ' After the search, a box still without a positive code means the user
                            ' picked nothing, so a warning is shown.
                            ChamaFormPesquisaContas()
                            If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCConta.Text.Trim, 5)) <= 0 Then
                                frmModalGlobal = New Solar.Core.MetroMessageBox("Complete as informações.", "Selecione antes uma Conta Gerencial.", 6, 0, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                            End If
                        End If
                    Catch ex As Exception
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End Try

                Else
                    ChamaFormPesquisaContas()

                End If

                ' Focus moves on whether or not an account was resolved.
                txtCClifor.Focus()

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Enter in the client box: a numeric code loads that debtor, otherwise the person search
    ''' opens; either way the code comes from the first five characters.
    ''' </summary>
    Private Sub txtCClifor_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCClifor.KeyDown

        If e.KeyCode = Keys.Enter Then

            If txtCClifor.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Não Then Exit Sub

            If txtCClifor.Text.Trim <> "" Then

                Try

                    ' DadosDoSacaco rewrites the box as code-name from the database, so a typed
                    ' code is replaced by the stored name.
                    If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) > 0 Then
                        CClifor = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))
                        DadosDoSacaco(CClifor)
                    Else
                        ' The search writes the chosen code into the box, so the code is parsed
                        ' again after the dialog closes.
                        ChamaFormPesquisaPessoa()
                        CClifor = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))

                        If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) > 0 Then
                            DadosDoSacaco(CClifor)
                        Else
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Complete as informações.", "Selecione antes uma PESSOA.", 6, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        End If

                    End If
                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try

            Else

                ChamaFormPesquisaPessoa()

                CClifor = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))

                If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) > 0 Then
                    DadosDoSacaco(CClifor)
                Else
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Complete as informações.", "Selecione antes uma PESSOA.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If
            End If

            ' Focus returns to the start date, the first field of the filter panel.
            dtIni.Focus()
        End If
    End Sub

End Class
