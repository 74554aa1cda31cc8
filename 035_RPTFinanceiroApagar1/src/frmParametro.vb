' Collects parameters for an accounts-payable report, loads the matching payables, joins each one
' with its payee's address and tax-ID data, and opens the print form with the result. When
' parametrosPelaTela is True, the user picks dates, account, person and cost centre. Printing then
' runs Relaciona, which fills dtAPagar, and PreparaImpressao, which builds dtAPagar_1 and
' dtEmpresa into ds. ProcessarRelatorio then hands ds, dini, dtfim and a layout option to
' frmPrinterAP. When parametrosPelaTela is False, the form hides itself on Timer2 and prints with
' ds, dini and dtfim as they already stand.
Imports System.ComponentModel
Imports Solar.Core
Imports System.Reflection
Imports dll = Cadastro.BLL
Imports DllAP = Financeiro.BLL
Imports Key = Key.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports VIew.Cadastros

Public Class frmParametro
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
#Region "[Declarações]"
    ''' <summary>
    ''' Drag state shared by the three mouse-handler pairs below: drag is True between MouseDown and
    ''' MouseUp, and mousex/mousey hold the cursor's offset from the form's top-left corner.
    ''' </summary>
    Dim drag As Boolean = False
    Dim mousex As Integer
    Dim mousey As Integer
    Dim frmModalGlobal As New Form
    Dim oFormContas As frmConsultaContaGerencial
    Dim oFormPessoa As frmConsultaPessoas
    ''' <summary>
    ''' Raw payables returned by Relaciona; PreparaImpressao reads it row by row, so it must be
    ''' filled first.
    ''' </summary>
    Dim dtAPagar As New DataTable
    ''' <summary>
    ''' Person rows, reused both by DadosDoSacaco's lookups and, inside PreparaImpressao, as the
    ''' single matched payee for the current payable.
    ''' </summary>
    Dim dtSacado As New DataTable
    Dim dtCentroDecustos As New DataTable
    Dim dtContas As New DataTable
    Dim dtEmpresa As dsDadosFinAp1.dtEmpresaDataTable
    ''' <summary>
    ''' Field view over dtConfigGeral set in Load; PreparaImpressao declares its own local dv, which
    ''' hides this one inside that method.
    ''' </summary>
    Dim dv As New DataView
    Dim Filtro As String = String.Empty
    ''' <summary>
    ''' Codes parsed from the first five characters of the text boxes by the Enter-key handlers.
    ''' </summary>
    Dim CConta As Integer = 0
    Dim CClifor As Integer = 0
    ''' <summary>
    ''' Report data passed to frmPrinterAP; PreparaImpressao replaces it with a new DataSet holding
    ''' dtAPagar_1 and dtEmpresa.
    ''' </summary>
    Public ds As New DataSet
    Public dini As Date
    Public dtfim As Date
#End Region

#Region "[Implementação Obtem Relação Contas a Pagar]"
    Private _ObterRelacaoContasAPagar As DllAP.ObterRelacaoContasAPagarBo
#End Region
    Private _ObterRelacaoPessoas As dll.ObterRelacaoClientesBo
#Region "[Implementação Obtem Relação Centro de Custos]"
    Private _ObterRelacaoCentroDecustos As dll.ObterRelacaoCentroDeCustosBo
#End Region
#Region "[Implementação Obtem Relação de Contas Gerenciais]"
    Private _ObterRelacaoContas As dll.ObterRelacaoContaGerencialBo
#End Region

    Private _Pessoa As Key.Pessoa
    Private _Cliente As Key.Cliente
    Private _Funcionario As Key.Funcionario
    Private _Fornecedor As Key.Fornecedor

    Public dtConfigGeral As DataTable
    Public _pathApp As String
    Public LinhaConexao As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Key_Empresa
    Public permissaoUsuario As DataTable
    Public executavelUninfe As String
    Public pastaUninfedaEmpresaSelecionada As String
    ''' <summary>
    ''' True means the user enters parameters on screen; False means the form prints on its own via
    ''' Timer2 with values already set on the public fields.
    ''' </summary>
    Public parametrosPelaTela As Boolean

#Region "DRAG FORM"
    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub
    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            ' Keeps the grab offset constant: with Left 100 and cursor X 130 at MouseDown, mousex
            ' is 30, so a cursor at X 200 puts Left at 170.
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        ' Records where inside the form the cursor grabbed it, so the form does not jump to put
        ' its corner under the cursor.
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub
    Private Sub lblRotulo_MouseUp(sender As Object, e As MouseEventArgs) Handles lblRotulo.MouseUp
        drag = False
    End Sub
    Private Sub lblRotulo_MouseMove(sender As Object, e As MouseEventArgs) Handles lblRotulo.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub lblRotulo_MouseDown(sender As Object, e As MouseEventArgs) Handles lblRotulo.MouseDown
        ' The label repeats the picture box's logic and shares the same fields, so a drag started
        ' on one control can continue on another.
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
        ' The menu bar panel is the third drag handle, using the same offset calculation.
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub
#End Region

#Region "Make Fade"
    ''' <summary>
    ''' Opacity steps 0, 0.5, 1.0; after that opaco becomes 1.5, which passes 1.1 and ends the loop,
    ''' so the form finishes fully opaque. Refresh forces each step to paint before the short sleep.
    ''' </summary>
    Sub fade_in()
        Dim opaco As Double = 0
        Do
            Me.Opacity = opaco
            Me.Refresh()
            Threading.Thread.Sleep(2)
            opaco = opaco + 0.5
        Loop Until opaco > 1.1
    End Sub
#End Region

#Region "[Métodos]"
    ''' <summary>
    ''' Loads person data through the clients business object. With a positive CClifor only that
    ''' person is requested; with 0 IdClifor keeps its default. With op = 1 the first row is written
    ''' back to txtCClifor as "00012-NAME".
    ''' </summary>
    Sub DadosDoSacaco(ByVal CClifor As Integer, Optional op As Byte = 0)
        Try
            _ObterRelacaoPessoas = New dll.ObterRelacaoClientesBo
            _Pessoa = New Key.Pessoa
            _Cliente = New Key.Cliente
            _Funcionario = New Key.Funcionario
            _Fornecedor = New Key.Fornecedor
            ' Only a positive code sets IdClifor; PreparaImpressao calls this with 0 to get the
            ' list it later filters per payable.
            If Val(CClifor) > 0 Then
                _Pessoa.IdClifor = CClifor
            End If
            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor

            dtSacado = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")

            ' An empty result is raised as an error so the user is told instead of the form
            ' continuing with no person.
            If dtSacado.Rows.Count = 0 Then
                Throw New dll.ObterRelacaoClientesExceptions("Não conseguimos obter do Cliente." & vbCrLf & "Contacte o Suporte e informe o problema.")
            End If

            If op = 1 Then
                ' ZeroFill pads the code to five digits so Relaciona can read it back from the
                ' first five characters of the box.
                txtCClifor.Text = ZeroFill(dtSacado.Rows(0).Item("CCLifor").ToString, 5) & "-" & dtSacado.Rows(0).Item("NClifor").ToString
            End If


        Catch ex As DllAP.ObterRelacaoContasAReceberExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao carregar Sacado / Pagador", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            ' The business object and entity instances are cleared after every call, successful or
            ' not; each call builds fresh ones.
            _ObterRelacaoPessoas = Nothing
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Builds the two tables the report prints: one row of the logged-in company in dtEmpresa, then
    ''' one row per payable in dtAPagar_1. Each payable row joins the payable's own fields with its
    ''' payee's fields. Needs dtAPagar already filled by Relaciona.
    ''' </summary>
    Sub PreparaImpressao()
        Try
            Dim Convencao As DataRow
            dtEmpresa = New dsDadosFinAp1.dtEmpresaDataTable
            dtAPagar_1 = New dsDadosFinAp1.dtPagar_1DataTable


            Convencao = dtEmpresa.NewRow
            Convencao.Item("NEmpr") = DadosEmpresaLogada.NEmpr.ToString().Trim()
            Convencao.Item("Fant") = DadosEmpresaLogada.Fant.ToString().Trim()
            Convencao.Item("End") = DadosEmpresaLogada.End.ToString().Trim()
            Convencao.Item("Bair") = DadosEmpresaLogada.Bair.ToString().Trim()
            Convencao.Item("Cid") = DadosEmpresaLogada.Cid.ToString().Trim()
            Convencao.Item("UF") = DadosEmpresaLogada.UF.ToString().Trim()
            Convencao.Item("Cep") = FormataCEP(DadosEmpresaLogada.Cep.ToString().Trim())
            Convencao.Item("Fone") = DadosEmpresaLogada.Fone.ToString().Trim()
            Convencao.Item("Email") = DadosEmpresaLogada.email.ToString().Trim()
            ' The stored tax ID is stripped by PreparaStringNFe and checked as a CNPJ; if it fails
            ' it is formatted as a CPF instead.
            If ValidaCNPJ(PreparaStringNFe(DadosEmpresaLogada.CGC.ToString().Trim, True, True)) Then
                Convencao.Item("CGC") = FormataCNPJ(DadosEmpresaLogada.CGC.ToString().Trim())
            Else
                Convencao.Item("CGC") = FormataCPF(DadosEmpresaLogada.CGC.ToString().Trim())
            End If

            Convencao.Item("IE") = DadosEmpresaLogada.IE.ToString().Trim()
            dtEmpresa.Rows.Add(Convencao)
            dtEmpresa.AcceptChanges()

            Wait.BLL.Wait.Show("Aguarde..." & vbCrLf & "Preparando dados para Impressão.")
            ' Loads the person list once with no code, and dv below is built from it so the loop
            ' can filter per payable without calling the database again.
            DadosDoSacaco(0)
            ' This local dv keeps referring to the view built here even after dtSacado is
            ' reassigned in the loop.
            Dim dv As DataView = ConvertDataTableParaDataView(dtSacado)
            Dim Juro As Double = 0


            ' Walks the payables in order and stops at the first row whose ID is blank, so rows
            ' after it are not printed.
            For Each dr As DataRow In dtAPagar.Rows
                If dr.Item("ID").ToString.Trim = "" Then
                    Exit For
                End If

                Dim DDesc As String = ""

                If String.IsNullOrEmpty(dr.Item("DDesc").ToString) = False Then
                    ' A discount date equal to 01/01/1980 is treated the same as no discount date.
                    If DateValue(dr.Item("DDesc").ToString) <> DateValue("01/01/1980") Then
                        DDesc = dr.Item("DDesc").ToString
                    End If
                End If

                Dim Dia As Integer = 0

                If DDesc.Trim = "" Then
                    ' Days overdue: DateDiff("d", DVenc, later date) is positive when the due date
                    ' is earlier. Due on the 10th, today the 15th, gives 5; with a discount date
                    ' that date replaces today.
                    Dia = DateDiff("d", DateValue(dr.Item("DVenc").ToString), DateValue(Date.Now))
                Else
                    Dia = DateDiff("d", DateValue(dr.Item("DVenc").ToString), DateValue(DDesc))
                End If

                Dim Saldo As Double = CDbl(dr.Item("Saldo").ToString())
                Dim Valor As Double = CDbl(dr.Item("Valor").ToString())
                Dim Pago As Double = 0
                ' Pago is the absolute gap between Valor and Saldo, rounded to two places. Valor
                ' 100 and Saldo 40 give 60; Valor 40 and Saldo 100 also give 60.
                If Valor > Saldo Then
                    Pago = FormatNumber(Valor - Saldo, 2)
                Else
                    Pago = FormatNumber(Saldo - Valor, 2)
                End If


                Dim Corrigido As Double = 0
                Dim TotalGeralPago As Double = 0
                Convencao = dtAPagar_1.NewRow()
                Dim Filtro As String = ""
                ' Filters the person view to this payable's payee. On a match dtSacado becomes
                ' that single-row table; otherwise dtSacado keeps what it held before, and row 0
                ' is read from that.
                Filtro = "CClifor = " + dr.Item("CCLifor").ToString()
                dv.RowFilter = Filtro
                If dv.Count > 0 Then
                    dtSacado = dv.ToTable()
                End If
                Convencao.Item("CConta") = dr.Item("CConta").ToString()
                Convencao.Item("NCOnta") = dr.Item("NCOnta").ToString()
                Convencao.Item("CClifor") = dr.Item("CClifor").ToString()
                Convencao.Item("NClifor") = dr.Item("NClifor").ToString()

                Convencao.Item("Fant") = dtSacado.Rows(0).Item("Fant").ToString()
                Dim _CPF As String = ""
                ' Prefers the CPF column; if it is blank, or reading it throws, the CGC column is
                ' used.
                Try
                    _CPF = dtSacado.Rows(0).Item("CPF").ToString
                    If _CPF.Trim = "" Then _CPF = dtSacado.Rows(0).Item("CGC").ToString()
                Catch ex As Exception
                    _CPF = dtSacado.Rows(0).Item("CGC").ToString()
                End Try

                Convencao.Item("CPFCNPJ") = _CPF
                Convencao.Item("CCLifor") = dtSacado.Rows(0).Item("CCLifor").ToString()
                Convencao.Item("End") = dtSacado.Rows(0).Item("End").ToString()
                Convencao.Item("Bair") = dtSacado.Rows(0).Item("Bair").ToString()
                Convencao.Item("Cid") = dtSacado.Rows(0).Item("Cid").ToString()
                Convencao.Item("UF") = dtSacado.Rows(0).Item("UF").ToString()
                Convencao.Item("Cep") = FormataCEP(dtSacado.Rows(0).Item("Cep").ToString())
                Convencao.Item("Obs") = dr.Item("Obs1").ToString
                ' Money fields are stored as two-decimal formatted values; Corrigido and Juro stay
                ' at the 0 they were initialised with.
                Convencao.Item("Valor") = FormatNumber(Valor, 2)
                Convencao.Item("Pago") = FormatNumber(Pago, 2)
                Convencao.Item("Saldo") = FormatNumber(Saldo, 2)
                Convencao.Item("Corrigido") = FormatNumber(Corrigido, 2)
                Convencao.Item("DVenc") = FormatDateTime(CDate(dr.Item("DVenc")), DateFormat.ShortDate)
                ' Unlike DVenc above, which gets a short-date string, this column receives the due
                ' date as a Date value.
                Convencao.Item("DATA_VENCIMENTO_SATANAS") = CDate(dr.Item("DVenc"))
                Convencao.Item("DEmis") = FormatDateTime(CDate(dr.Item("DEmis")), DateFormat.ShortDate)
                Convencao.Item("Atraso") = Dia
                Convencao.Item("Juro") = FormatNumber(Juro, 2)
                Convencao.Item("Doc") = dr.Item("Doc").ToString
                Convencao.Item("NNumero") = dr.Item("Origem2").ToString
                ' Both phone numbers go into one field, separated by " - ".
                Convencao.Item("fone1") = dtSacado.Rows(0).Item("Fone1").ToString & " - " & dtSacado.Rows(0).Item("Fone2").ToString
                dtAPagar_1.Rows.Add(Convencao)
                dtAPagar_1.AcceptChanges()
            Next
            ds = Nothing
            ' A new DataSet is made each run, so tables from an earlier print are not carried
            ' over. dtAPagar_1 and dtEmpresa are new instances from the top of this method.
            ds = New DataSet
            Wait.BLL.Wait.Close()
            ds.Tables.Add(dtAPagar_1)
            ds.Tables.Add(dtEmpresa)
            ds.AcceptChanges()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
    ''' <summary>
    ''' Opens the person search dialog modally. A positive chosen code is written to txtCClifor as
    ''' five digits, two spaces and the name. Otherwise the box is left unchanged.
    ''' </summary>
    Sub ChamaFormPesquisaPessoa()
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormPessoa = New frmConsultaPessoas()
            oFormPessoa.dtConfigGeral = dtConfigGeral
            oFormPessoa.usuario = usuario
            oFormPessoa.DadosEmpresaLogada = DadosEmpresaLogada
            oFormPessoa.bloquarVisaoClientesBloqueados = 0
            ' The wait window is closed before ShowDialog so it does not sit over the modal
            ' search. The Finally closes it again in case setup threw first.
            Wait.BLL.Wait.Close()
            oFormPessoa.ShowDialog()
            If Val(oFormPessoa.CClifor) > 0 Then
                txtCClifor.Text = ZeroFill(oFormPessoa.CClifor.ToString(), 5) & "  " & oFormPessoa.NClifor.ToString()
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Opens the account search with its class and type boxes preset. A positive chosen code goes
    ''' into txtCConta in the same five-digit form that Relaciona parses. The box is then selected
    ''' and focused for further typing.
    ''' </summary>
    Sub ChamaFormPesquisaContas()
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormContas = New frmConsultaContaGerencial
            oFormContas.dtConfigGeral = dtConfigGeral
            oFormContas.usuario = usuario
            oFormContas.DadosEmpresaLogada = DadosEmpresaLogada
            oFormContas.cboClass.Text = "DÉBITO"
            oFormContas.cboTipo.Text = "ANALÍTICA"
            oFormContas._bancos = False
            Wait.BLL.Wait.Close()
            oFormContas.ShowDialog()
            If Val(oFormContas.CCOnta) > 0 Then
                txtCConta.Text = ZeroFill(oFormContas.CCOnta.ToString().Trim(), 5) & " " & oFormContas.NCOnta.ToString().Trim()
            End If
            txtCConta.SelectAll()
            txtCConta.Focus()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Fetches the account list into dtContas. CConta only decides whether the fetch happens:
    ''' values of 0 or below return at once, and the code itself is not passed to the query.
    ''' </summary>
    Sub RelacaoContas(ByVal CConta As Integer)

        Try
            If Val(CConta) <= 0 Then
                Exit Sub
            End If
            _ObterRelacaoContas = New dll.ObterRelacaoContaGerencialBo
            dtContas = _ObterRelacaoContas.ObterRelacaoContaGerencial(0, 0, "", "", "", "", "", "D", "A", "", Nothing, "")

            ' A Nothing result is turned into the account exception so the user sees the support
            ' message rather than a generic error.
            If dtContas Is Nothing Then
                Throw New dll.ObterRelacaoContaGerencialExceptions()
            End If

        Catch ex As dll.ObterRelacaoContaGerencialExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Contas Gerenciais.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbCrLf & "Informe o problema ao Suporte.", 2)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoContas = Nothing
            GC.Collect()
        End Try

    End Sub
    ''' <summary>
    ''' Refills cboCCusto from the cost-centre query. Item 0 is always a blank entry meaning "no
    ''' cost centre". Each further item is "00003 NAME", so Relaciona can take the code from the
    ''' first five characters.
    ''' </summary>
    Sub RelacaoCentroDecustos(Optional ByVal ccusto As Integer = 0)
        ' Items are cleared before the Try, so even when the query fails the list does not keep
        ' stale entries.
        cboCCusto.Items.Clear()
        Try
            _ObterRelacaoCentroDecustos = New dll.ObterRelacaoCentroDeCustosBo

            dtCentroDecustos = _ObterRelacaoCentroDecustos.ObterRelacaoCentroDeCustos(ccusto, "")

            If dtCentroDecustos Is Nothing Then
                Throw New dll.ObterRelacaoCentroDeCustosExceptions("Não existem dados a serem exibidos, pois não há centros de custos cadastrados para sua empresa.")
            End If
            Dim codCusto As Integer = 0
            Dim NCusto As String = ""
            cboCCusto.Items.Add("")
            For Each Drow As DataRow In dtCentroDecustos.Rows
                codCusto = Drow.Item("CCusto")
                NCusto = Drow.Item("NCusto").ToString()
                cboCCusto.Items.Add(ZeroFill(codCusto.ToString(), 5) & " " & NCusto.ToString())
            Next

        Catch ex As dll.ObterRelacaoCentroDeCustosExceptions
            frmModalGlobal = New MetroMessageBox("Não Existem dados para Exibição", ex.Message, 6)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoCentroDecustos = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Reads the on-screen filters and asks the payables business object for matching rows, storing
    ''' them in dtAPagar. Each code comes from the first five characters of its control: "00042
    ''' DESPESAS" gives 42, and anything not positive stays 0.
    ''' </summary>
    Sub Relaciona()
        Try
            dtAPagar = Nothing
            dtAPagar = New DataTable

            Dim Lancados As Boolean? = Nothing
            Dim Parciais As Boolean? = Nothing
            Dim Aprovados As Boolean? = Nothing

            Dim situacao As String = String.Empty

            Dim msg As String = ""
            Dim NCLifor As String = ""
            Dim CCLifor As Integer = 0
            If Val(ExtencaoSolar.Left(txtCClifor.Text.Trim(), 5)) > 0 Then
                CCLifor = Val(ExtencaoSolar.Left(txtCClifor.Text.Trim(), 5))
            End If

            Dim TipoPagamento As String = String.Empty
            Dim NTipoPagamento As String = String.Empty
            Dim CConta As Integer = 0
            If Val(ExtencaoSolar.Left(txtCConta.Text.Trim(), 5)) > 0 Then
                CConta = Val(ExtencaoSolar.Left((txtCConta.Text.Trim()), 5))
            End If

            Dim Doc As String = String.Empty
            Dim NNumero As String = String.Empty
            Dim VMI As Double = 0
            Dim DiasMarcado As Double = 0


            Dim CCusto As Integer = 0
            ' Only whether a cost centre is chosen reaches the query, as CCusto <> 0 further down;
            ' the code number itself is not passed.
            If Val(ExtencaoSolar.Left(cboCCusto.Text.Trim(), 5)) > 0 Then
                CCusto = Val(ExtencaoSolar.Left(cboCCusto.Text.Trim(), 5))
            End If
            Dim _filtrar As String = "DVenc"

            ' Maps the date-filter combo to a column: index 0 is DMov, 1 is DEmis, 2 is DVenc. Any
            ' other index keeps the DVenc default.
            If cboFiltrar.SelectedIndex = 2 Then
                'DATA VENCIMENTO
                _filtrar = "DVenc"
            ElseIf cboFiltrar.SelectedIndex = 0 Then
                'DATA MOVIMENTO
                _filtrar = "DMov"
            ElseIf cboFiltrar.SelectedIndex = 1 Then
                'DATA EMISSÃO
                _filtrar = "DEmis"
            End If
            _ObterRelacaoContasAPagar = New DllAP.ObterRelacaoContasAPagarBo
            dtAPagar = _ObterRelacaoContasAPagar.ObterRelacaoContasAPagar(CCLifor, NCLifor, NNumero, dtIni.Value,
                                                            dtFin.Value, CConta, "",
                                                            situacao, Aprovados, Parciais, Lancados, DiasMarcado,
                                                            "S", "S", TipoPagamento, NTipoPagamento, Doc, VMI, _filtrar, 0, Nothing, 0, msg,
                                                            CCusto <> 0, "", "", True, 0, False)


        Catch ex As DllAP.ObterRelacaoContasAReceberExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao carregar Contas à Receber", ex.Message, 6)
            frmModalGlobal.ShowDialog()
            ' After this error the form is disposed, so the user cannot print from an empty
            ' result.
            MyBase.Dispose()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message & vbCrLf _
                                                 & "Informe ao Suporte.", 2)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoContasAPagar = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Picks the layout option and opens frmPrinterAP with ds and the date range. The print form is
    ''' shown modelessly, and this form is minimized and taken off the taskbar while it is open.
    ''' </summary>
    Sub ProcessarRelatorio()
        Try
            If parametrosPelaTela Then
                ' Passing through FormatDateTime's short-date string drops any time part before
                ' the value is stored back into the Date fields.
                dini = FormatDateTime(dtIni.Value, DateFormat.ShortDate)
                dtfim = FormatDateTime(dtFin.Value, DateFormat.ShortDate)
            End If

            Dim op As Byte = 0
            ' cboAgrupar index 0 to 3 maps directly to op 0 to 3.
            If cboAgrupar.SelectedIndex = 0 Then
                'SINTÉTICO POR VENCIMENTO
                op = 0
            ElseIf cboAgrupar.SelectedIndex = 1 Then
                'ANALITICO COM RASTREIO DE CONTA GERENCIAL
                op = 1
            ElseIf cboAgrupar.SelectedIndex = 2 Then
                'ANALITICO COM RELAÇÃO DE TODAS CONTAS
                op = 2
            ElseIf cboAgrupar.SelectedIndex = 3 Then
                op = 3
            End If

            If parametrosPelaTela = False Then
                ' Whichever way the parameters came, a checked RadioButton1 overrides the combo
                ' and selects op 4.
                If RadioButton1.Checked = True Then
                    op = 4
                End If
            Else
                If RadioButton1.Checked = True Then
                    op = 4
                End If
            End If

            Dim frm As New frmPrinterAP()
            frm.executavelUninfe = Me.executavelUninfe
            ' optVerS.Checked goes to the print form as a Boolean, and the title text carries the
            ' date range as "dini-dtfim".
            frm = New frmPrinterAP(_pathApp, usuario, DadosEmpresaLogada, LinhaConexao, "Relatório de Contas ", "(a Pagar). ",
                                   "Relatório de Cotnas (a Pagar)", IIf(optVerS.Checked = True, True, False),
                                    "Contas a Pagar : " & dini & "-" & dtfim, Nothing, dtConfigGeral, dini, dtfim, ds, op)
            ShowInTaskbar = False
            frm.Show()
            WindowState = FormWindowState.Minimized

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

#End Region

    Private Sub BackgroundWorker1_DoWork(sender As Object, e As ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' Creates a print-form instance on the worker thread when the form loads.
        Dim ff As New frmPrinterAP()
    End Sub


    Private Sub btnDesistir_Click(sender As Object, e As EventArgs) Handles btnDesistir.Click
        ' Disposes the form directly rather than going through Close.
        MyBase.Dispose()
    End Sub
    ''' <summary>
    ''' One-shot timer: on its first tick it disables itself and puts focus on the first field for
    ''' the current mode.
    ''' </summary>
    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        If parametrosPelaTela Then
            dtIni.Focus()
        Else
            btnImprimir.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Sets up labels, fades in and chooses the mode. In screen mode it defaults the range to the
    ''' current month, filters by due date and loads the cost centres. In automatic mode it starts
    ''' Timer2, which prints without user input. The two modes use different window sizes.
    ''' </summary>
    Private Sub frmParametro_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Cross-thread checks are turned off, so the background worker started next can touch
        ' controls without raising an error.
        CheckForIllegalCrossThreadCalls = False
        BackgroundWorker1.RunWorkerAsync()
        lblUsuario.Text &= usuario.NUsuario.ToString
        Try
            Dim ver As Version = My.Application.Info.Version
            ' If reading the company data fails, the Catch shows the version alone.
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            ver = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString
        End Try
        fade_in()
        dv = New DataView(dtConfigGeral)
        ' Defaults the layout to index 1, so op is 1 unless the user changes it.
        cboAgrupar.SelectedIndex = 1
        If parametrosPelaTela Then
            pnFiltro.Visible = True

            dtIni.Value = FormatDateTime(PrimeiroDiaMes(DateTime.Now), DateFormat.ShortDate)
            dtFin.Value = FormatDateTime(UltimoDiaMes(DateTime.Now), DateFormat.ShortDate)
            cboFiltrar.SelectedIndex = 2
            Timer1.Enabled = True
            dtfim = FormatDateTime(dtFin.Value, DateFormat.ShortDate)
            dini = FormatDateTime(dtIni.Value, DateFormat.ShortDate)
            RelacaoCentroDecustos()
            Dim indice As Integer = 0
            ' Index 0 is the blank item that RelacaoCentroDecustos adds first, so no cost centre
            ' is selected at start.
            cboCCusto.SelectedIndex = indice
            Me.Size = New Size(770, 256)
        Else
            Timer2.Enabled = True
            Me.Size = New Size(499, 189)
        End If
        tm1.Enabled = True
    End Sub
    ''' <summary>
    ''' On Enter, a positive code in the first five characters loads the account list. A blank box
    ''' opens the account search. Any other text shows a message asking for an account. A box in
    ''' LiberadoTotal mode is left alone.
    ''' </summary>
    Private Sub txtCConta_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCConta.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If txtCConta.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.LiberadoTotal Then
                    Exit Sub
                End If
                If txtCConta.Text.Trim() <> "" Then
                    Try
                        If Val(ExtencaoSolar.Left(txtCConta.Text.Trim(), 5)) > 0 Then
                            CConta = Val(ExtencaoSolar.Left(txtCConta.Text.Trim(), 5))
                            RelacaoContas(CConta)
                        Else
                            If Val(ExtencaoSolar.Left(txtCConta.Text.Trim(), 5)) > 0 Then
                                ChamaFormPesquisaContas()
                            Else
                                frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes uma Conta Gerencial.", 6)
                                frmModalGlobal.ShowDialog()
                            End If
                        End If
                    Catch ex As Exception
                        frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
                        frmModalGlobal.ShowDialog()
                    End Try
                Else
                    ChamaFormPesquisaContas()
                End If
            End If
        Catch ex As Exception

        End Try
        txtCClifor.Focus()
    End Sub
    ''' <summary>
    ''' On Enter, a positive code loads that person and rewrites the box. Otherwise the person
    ''' search opens, and the code is read again from the box it may have filled. A message is shown
    ''' if the result is still not positive. Focus then moves to the start date.
    ''' </summary>
    Private Sub txtCClifor_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCClifor.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtCClifor.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.LiberadoTotal Then
                Exit Sub
            End If
            If txtCClifor.Text.Trim() <> "" Then
                Try
                    If Val(ExtencaoSolar.Left(txtCClifor.Text.Trim(), 5)) > 0 Then
                        CClifor = Val(ExtencaoSolar.Left(txtCClifor.Text.Trim(), 5))
                        DadosDoSacaco(CClifor, 1)
                    Else
                        ChamaFormPesquisaPessoa()
                        ' ChamaFormPesquisaPessoa writes its result into txtCClifor, so the code
                        ' must be parsed again after it returns.
                        CClifor = Val(ExtencaoSolar.Left(txtCClifor.Text.Trim(), 5))
                        If Val(ExtencaoSolar.Left(txtCClifor.Text.Trim(), 5)) > 0 Then
                            DadosDoSacaco(CClifor, 1)
                        Else
                            frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes uma PESSOA.", 6)
                            frmModalGlobal.ShowDialog()
                        End If
                    End If
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ChamaFormPesquisaPessoa()
                CClifor = Val(ExtencaoSolar.Left(txtCClifor.Text.Trim(), 5))
                If Val(ExtencaoSolar.Left(txtCClifor.Text.Trim(), 5)) > 0 Then
                    DadosDoSacaco(CClifor, 1)
                Else
                    frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes uma PESSOA.", 6)
                    frmModalGlobal.ShowDialog()
                End If

            End If
            dtIni.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter moves to the end date and sets it to the last day of the start date's month: a start
    ''' of the 15th of March gives the 31st of March. Both date fields are then resynchronised.
    ''' </summary>
    Private Sub dtIni_KeyDown(sender As Object, e As KeyEventArgs) Handles dtIni.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtFin.Focus()
            dtFin.Value = FormatDateTime(UltimoDiaMes(dtIni.Value), DateFormat.ShortDate)
            dtfim = FormatDateTime(dtFin.Value, DateFormat.ShortDate)
            dini = FormatDateTime(dtIni.Value, DateFormat.ShortDate)
        End If
    End Sub
    Private Sub dtFin_KeyDown(sender As Object, e As KeyEventArgs) Handles dtFin.KeyDown
        If e.KeyCode = Keys.Enter Then
            cboFiltrar.Focus()
            ' The public date fields are kept in step with the pickers, because ProcessarRelatorio
            ' reads them only when it reloads from the screen.
            dtfim = FormatDateTime(dtFin.Value, DateFormat.ShortDate)
            dini = FormatDateTime(dtIni.Value, DateFormat.ShortDate)
        End If
    End Sub
    ''' <summary>
    ''' In screen mode, data is fetched and prepared before the report opens; in automatic mode only
    ''' ProcessarRelatorio runs, using ds as already set.
    ''' </summary>
    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        If parametrosPelaTela Then
            Relaciona()
            PreparaImpressao()
        End If
        ProcessarRelatorio()
    End Sub
    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        dtIni.Focus()
    End Sub
    ''' <summary>
    ''' Automatic-mode trigger: the form hides, the timer is stopped so it fires once, and printing
    ''' starts through the same handler as the button.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Me.Hide()
        Timer2.Enabled = False
        btnImprimir_Click(Nothing, Nothing)
    End Sub
    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Payable rows for the report, rebuilt by PreparaImpressao and added to ds.
    ''' </summary>
    Public dtAPagar_1 As New dsDadosFinAp1.dtPagar_1DataTable
End Class
