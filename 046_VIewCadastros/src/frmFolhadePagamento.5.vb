' Loads a chosen employee's payroll ledger for a date range into the dgvFolha grid, with an
' opening-balance row, a running balance and debit and credit totals. DadosPessoa writes the
' employee code into txtCClifor, and relacona and VerificaDadosGridView read it back from the
' first five characters. DadosHP fills one of four history-code boxes, chosen by a numeric
' selector. relacona builds the rows in dtMonta and then calls VerificaDadosGridView, which
' computes each row's balance, colours the cells and sets lancousalario and Timer2 when no row
' carries the salary history code. The remaining handlers style the grid, number its rows and swap
' the delete icon in column 7 on hover, and errors are shown in a MetroMessageBox instead of being
' raised.
Imports System.Data
Imports Key.Entidades
Imports Loguin.Entidades
Imports Cadastro.BLL
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports Solar.Core
Imports Extencoes_Solar.Solar
Imports Extencoes_Solar.Solar.Extencao
Imports System.IO.IsolatedStorage.IsolatedStorageFile
Imports System.Math
Imports Solar.CriptografiaAES
Partial Public Class frmFolhadePagamento
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds dtMonta for the selected employee in two queries. The last argument True returns
    ''' period totals, which become the first row, "SALDO ANTERIOR". False returns the detail rows.
    ''' The per-row SALDO values are left as 0,00 here and are filled in by VerificaDadosGridView.
    ''' </summary>
    Public Sub relacona()
        Dim totsaldoD, totsaldoC As Double
        Dim i As Integer
        Dim linha As DataRow
        Dim climovant, climovatu, saldomovatu, saldomovant As Double
        Try
            ' Set True only for the duration of the rebuild. VerificaDadosGridView resets it to
            ' False and sets it again only if it finds the salary history code.
            temSalarionoGrid = True
            aOrigemAp = ""
            aContaGerencial = 0
            lblID.Text = ""
            totsaldoD = 0
            totsaldoC = 0
            i = 0
            If txtCClifor.Text.Trim <> "" Then
                ' The employee code is parsed from the first five characters, so "00042-JOSE"
                ' gives 42. An empty box or a non-numeric prefix leaves i at 0, and the method
                ' then raises the "choose an employee" error further down.
                If Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) > 0 Then
                    i = Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))
                End If
            End If
            dtMonta.Clear()
            dgvFolha.DataSource = Nothing
            ' dgvFolha is a WithEvents field because it appears in Handles clauses. Assigning
            ' dgvTMP to it makes every later grid access, and the Handles event handlers in this
            ' class, refer to dgvTMP.
            dgvFolha = dgvTMP
            Try
                ' Any exception from clearing rows is ignored, for example when the assigned grid
                ' is still data-bound.
                dgvFolha.Rows.Clear()
            Catch ex As Exception

            End Try
            dgvFolha.Refresh()

            ' Binding happens before rows are added, so each dtMonta.Rows.Add appears in the grid
            ' straight away.
            dgvFolha.DataSource = dtMonta

            If i > 0 Then

                _ObterRelacaoCX_FOLHA = New ObterRelacaoCX_FolhaBo
                ' The True call returns only aggregate columns (totDebito, totCredito) for the
                ' period. Dates are passed as short-date strings.
                dtRelacao = _ObterRelacaoCX_FOLHA.ObterRelacaoCX_Folha("", "", "", "", 0, i, 0, FormatDateTime(dtInicio.Value, DateFormat.ShortDate), FormatDateTime(dtFim.Value, DateFormat.ShortDate), 0, True)

                climovatu = 0
                climovant = 0
                saldomovatu = 0
                saldomovant = 0

                If dtRelacao.Rows.Count > 0 Then
                    ' Totals that are zero, negative or not numeric become 0. Otherwise they are
                    ' rounded to two decimals through FormatNumber and converted back to Double.
                    If isNumero(dtRelacao.Rows(0).Item("totDebito").ToString) <= 0 Then
                        climovatu = "0,00"
                    Else
                        climovatu = FormatNumber(isNumero(dtRelacao.Rows(0).Item("totDebito").ToString), 2)

                    End If

                    If isNumero(dtRelacao.Rows(0).Item("totCredito").ToString) <= 0 Then
                        climovant = "0,00"
                    Else
                        climovant = FormatNumber(isNumero(dtRelacao.Rows(0).Item("totCredito").ToString), 2)
                    End If


                    ' The opening balance is credit total minus debit total. For example, credit
                    ' 1000 and debit 300 give 700.
                    saldomovatu = FormatNumber(climovant - climovatu, 2)
                    saldomovant = FormatNumber(saldomovatu, 2)
                End If


                linha = dtMonta.NewRow
                linha.Item("CHP") = ""
                linha.Item("obs") = ""
                linha.Item("id") = ""
                linha.Item("cclifor") = ""
                linha.Item("dmov") = ""
                linha.Item("origem") = ""
                linha.Item("fecha") = ""
                linha.Item("desab") = ""
                linha.Item("nClifor") = ""
                ' This synthetic first row has empty id and CHP. VerificaDadosGridView starts its
                ' balance loop at index 1 and uses this row's SALDO as the starting value.
                linha.Item("nhp") = "SALDO ANTERIOR >>> R$ : "
                linha.Item("CREDITO") = FormatNumber(0, 2)
                linha.Item("DEBITO") = FormatNumber(0, 2)
                linha.Item("SALDO") = FormatNumber(saldomovant, 2)
                linha.Item("deletar") = My.Resources.lixeira16Preto
                ' The opening row is marked "D" whenever the period's debit total is positive. Its
                ' SALDO is then added to the debit total shown in txtDeb, and otherwise to the
                ' credit total shown in txtTCred. With the numbers above, 700 goes to txtDeb.
                If climovatu > 0 Then
                    linha.Item("NATU") = "D"
                    totsaldoD += linha.Item("SALDO")
                Else
                    linha.Item("NATU") = "C"
                    totsaldoC += linha.Item("SALDO")
                End If


                dtMonta.Rows.Add(linha)
                ' AcceptChanges marks each added row as Unchanged, so dtMonta holds no pending
                ' Added rows.
                dtMonta.AcceptChanges()

                _ObterRelacaoCX_FOLHA = Nothing
                _ObterRelacaoCX_FOLHA = New ObterRelacaoCX_FolhaBo
                ' The second call, with False, returns the individual entries for the same
                ' employee and period.
                dtRelacao = _ObterRelacaoCX_FOLHA.ObterRelacaoCX_Folha("", "", "", "", 0, i, 0, FormatDateTime(dtInicio.Value, DateFormat.ShortDate), FormatDateTime(dtFim.Value, DateFormat.ShortDate), 0, False)

                For Each dr As DataRow In dtRelacao.Rows
                    ' The loop stops at the first row whose ID is not positive, so no later rows
                    ' are read. A non-numeric ID makes CInt throw, and the error reaches the outer
                    ' Catch.
                    If CInt(dr.Item("ID").ToString) > 0 Then
                        linha = dtMonta.NewRow
                        linha.Item("id") = dr.Item("id").ToString
                        linha.Item("CHP") = dr.Item("CHP").ToString
                        linha.Item("nhp") = dr.Item("NHP").ToString
                        linha.Item("NATU") = dr.Item("NATU").ToString
                        linha.Item("nclifor") = dr.Item("nclifor").ToString
                        linha.Item("obs") = dr.Item("obs").ToString
                        linha.Item("cclifor") = dr.Item("cclifor").ToString
                        linha.Item("dmov") = FormatDateTime(CDate(dr.Item("dmov").ToString), DateFormat.ShortDate)
                        linha.Item("fecha") = dr.Item("fecha").ToString
                        linha.Item("desab") = dr.Item("desab").ToString
                        linha.Item("origem") = dr.Item("origem").ToString
                        linha.Item("CREDITO") = FormatNumber(isNumero(dr.Item("CREDITO").ToString), 2)
                        linha.Item("DEBITO") = FormatNumber(isNumero(dr.Item("DEBITO").ToString), 2)


                        ' The NATU from the query is replaced: any positive debit marks the row
                        ' "D", otherwise "C". A row with only a credit, or with both values zero,
                        ' becomes "C".
                        If isNumero(linha.Item("DEBITO").ToString) > 0 Then
                            linha.Item("NATU") = "D"
                        Else
                            linha.Item("NATU") = "C"
                        End If

                        ' Each entry's debit and credit are added to the running totals, which the
                        ' Finally block writes to txtDeb and txtTCred.
                        totsaldoD += linha.Item("DEBITO")
                        totsaldoC += linha.Item("CREDITO")

                        linha.Item("SALDO") = FormatNumber(0, 2)
                        linha.Item("deletar") = My.Resources.lixeira16Preto
                        dtMonta.Rows.Add(linha)
                        dtMonta.AcceptChanges()
                    Else
                        Exit For
                    End If
                Next

            Else
                ' Raised when no employee code could be parsed. The outer Catch shows this
                ' message, and Finally still runs the grid check with zero totals.
                Throw New Exception("Para ver históricos primeiro precisa escolher um Funcionário !!!")
            End If

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.",
                                                 ex.Message,
                                                 MetroMessageBoxButtons.OK,
                                                 MetroMessageBoxIcon.Error, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' The Finally block runs on success and on error, so the total boxes and the balance
            ' label always reflect whatever was built before any failure.
            txtDeb.Text = FormatNumber(totsaldoD, 2)
            txtTCred.Text = FormatNumber(totsaldoC, 2)

            VerificaDadosGridView()
            _ObterRelacaoCX_FOLHA = Nothing

        End Try
    End Sub

    ''' <summary>
    ''' Opens the person search dialog modally and loads the chosen person through DadosPessoa.
    ''' Nothing is loaded when the dialog returns no positive code.
    ''' </summary>
    Public Sub ChamaFormPesquisaPessoa()

        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormPessoa = New frmConsultaPessoas
            oFormPessoa.dtConfigGeral = dtConfigGeral
            oFormPessoa.usuario = usuario
            oFormPessoa.DadosEmpresaLogada = DadosEmpresaLogada
            ' The wait screen is closed before ShowDialog so it does not stay over the modal
            ' dialog. The Finally block closes it again in case construction threw first.
            Wait.BLL.Wait.Close()
            oFormPessoa.ShowDialog()
            If Val(oFormPessoa.CClifor) > 0 Then

                DadosPessoa(oFormPessoa.CClifor)
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.",
                                                 ex.Message,
                                                 MetroMessageBoxButtons.OK,
                                                 MetroMessageBoxIcon.Error, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Walks the bound rows to turn the stored SALDO values into a running balance. Each row's
    ''' balance is the previous row's balance plus its credit minus its debit. The same pass colours
    ''' debit and credit cells and detects whether the salary history code (txtHPSalario) is
    ''' present.
    ''' </summary>
    Public Sub VerificaDadosGridView()
        temSalarionoGrid = False
        lblSaldo.Text = "Saldo do Período R$ :"

        ' Without a selected employee the method stops here. The label keeps the caption without a
        ' value, and temSalarionoGrid stays False.
        If Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) <= 0 Then
            Exit Sub
        End If
        If dgvFolha.Rows.Count = 0 Then
            lblProdutosVenda.Visible = True
        Else
            lblProdutosVenda.Visible = False


            ' Starts at 1 because row 0 is the opening-balance row added by relacona. The loop
            ' ends at the first row whose nhp cell is Nothing, such as an unbound row.
            For i As Integer = 1 To dgvFolha.RowCount - 1
                If dgvFolha.Rows(i).Cells("nhp").Value Is Nothing Then
                    Exit For
                Else
                    Dim saldoant As Double
                    Dim credit As Double
                    Dim debit As Double
                    saldoant = isNumero(dgvFolha.Rows(i - 1).Cells("Saldo").Value.ToString)
                    credit = isNumero(dgvFolha.Rows(i).Cells("credito").Value.ToString)
                    debit = isNumero(dgvFolha.Rows(i).Cells("debito").Value.ToString)

                    Dim saldoatu As Double
                    ' Example: an opening balance of 700, then a row with debit 200, gives 500. A
                    ' following row with credit 100 gives 600.
                    saldoatu = saldoant + credit - debit
                    dgvFolha.Rows(i).Cells("saldo").Value = formatnumber(saldoatu, 2)
                    dgvFolha.Rows(i).Cells("saldo").Style.ForeColor = Color.White
                    ' Debit rows get a light red debit cell and a red balance. All other rows get
                    ' a light green credit cell and a green balance.
                    If debit > 0 Then
                        dgvFolha.Rows(i).Cells("debito").Style.BackColor = Color.FromArgb(255, 192, 192)
                        dgvFolha.Rows(i).Cells("saldo").Style.BackColor = Color.Red

                    Else
                        dgvFolha.Rows(i).Cells("credito").Style.BackColor = Color.FromArgb(192, 255, 192)
                        dgvFolha.Rows(i).Cells("saldo").Style.BackColor = Color.Green
                    End If
                    ' Column 7 is the delete-icon column. The hover handlers swap the same index
                    ' between the black and red icons.
                    dgvFolha.Rows(i).Cells(7).Value = My.Resources.lixeira16Preto

                    Dim chp As Integer
                    chp = Val(dgvFolha.Rows(i).Cells("CHP").Value.ToString)
                    ' Val compares the numbers only, so a CHP of "00010" matches a txtHPSalario of
                    ' "10".
                    If chp = Val(txtHPSalario.Text) Then
                        temSalarionoGrid = True
                    End If
                End If

            Next

        End If

        Dim total As Double
        total = 0
        Try
            ' Reads the last row's balance as the period total. If that cell cannot be read, for
            ' example because its value is Nothing, the exception is swallowed and the total stays
            ' 0.
            total = FormatNumber(isNumero(dgvFolha.Rows(dgvFolha.RowCount - 1).Cells("saldo").Value.ToString), 2)

        Catch ex As Exception

        End Try
        ' When rows exist and a person has been loaded but no row uses the salary code, the code
        ' sets lancousalario and enables Timer2. dtPessoa is kept from the last DadosPessoa call.
        If temSalarionoGrid = False And
            dgvFolha.Rows.Count > 0 And
            dtPessoa IsNot Nothing Then
            If dtPessoa.Rows.Count > 0 Then
                lancousalario = True
                Timer2.Enabled = True
            End If
        End If

        lblSaldo.Text = "Saldo do Período R$ : " & FormatNumber(total, 2)

    End Sub

    ''' <summary>
    ''' Queries the person by code alone, because only IdClifor is set on the otherwise empty filter
    ''' objects. It then fills the employee box, commission type and salary fields from the first
    ''' returned row.
    ''' </summary>
    Public Sub DadosPessoa(CClifor As Integer)

        Try

            _ObterRelacaoPessoas = New ObterRelacaoClientesBo

            _Pessoa = New Pessoa
            _Cliente = New Cliente
            _Funcionario = New Funcionario
            _Fornecedor = New Fornecedor

            'Definindo Filtros para pesquisa:
            'pessoa
            _Pessoa.IdClifor = CClifor

            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor

            dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")
            If dtPessoa.Rows.Count > 0 Then
                ' The code is written padded through ZeroFill to five characters, followed by "-"
                ' and the name, so relacona and VerificaDadosGridView can read it back with
                ' Left(…, 5).
                txtCClifor.Text = ZeroFill(dtPessoa.Rows(0).Item("CCLifor").ToString, 5) & "-" & dtPessoa.Rows(0).Item("NClifor").ToString

                ' TComis codes map to the combo texts N→NENHUMA, S→SERVICOS, M→PRODUTOS and
                ' G→GERAL. Any other value leaves cboTComis unchanged.
                If dtPessoa.Rows(0).Item("TComis").ToString = "N" Then
                    cboTComis.Text = "NENHUMA"
                End If
                If dtPessoa.Rows(0).Item("TComis").ToString = "S" Then
                    cboTComis.Text = "SERVICOS"
                End If
                If dtPessoa.Rows(0).Item("TComis").ToString = "M" Then
                    cboTComis.Text = "PRODUTOS"
                End If
                If dtPessoa.Rows(0).Item("TComis").ToString = "G" Then
                    cboTComis.Text = "GERAL"
                End If

                cboTSal.Text = dtPessoa.Rows(0).Item("TSal").ToString
                txtSalNor.Text = FormatNumber(isNumero(dtPessoa.Rows(0).Item("SalNor").ToString), 2)
                txtSalReg.Text = FormatNumber(isNumero(dtPessoa.Rows(0).Item("SalReg").ToString), 2)
            Else
                ' An empty result is reported through the general Catch with this message. The
                ' fields already shown are kept.
                Throw New Exception("Problemas ao Coletar informações de Pessoas.")

            End If

        Catch ex1 As AlterarClienteExceptions
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.",
                                                 ex1.Message,
                                                 MetroMessageBoxButtons.OK,
                                                 MetroMessageBoxIcon.Error, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex2 As ObterRelacaoClientesExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Pessoas.",
                                                 "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & Chr(13) & Chr(10) & "Informe o problema ao Suporte.",
                                                 MetroMessageBoxButtons.OK,
                                                 MetroMessageBoxIcon.Error, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.",
                                                 ex.Message,
                                                 MetroMessageBoxButtons.OK,
                                                 MetroMessageBoxIcon.Error, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' The query and filter objects are released on every path. dtPessoa is deliberately
            ' left set because VerificaDadosGridView reads it.
            _ObterRelacaoPessoas = Nothing
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' bytop is passed through to DadosHP to choose which box receives the selected history code. 0
    ''' is the default and fills txtHP.
    ''' </summary>
    Public Sub ChamaFormPesquisaHP(Optional ByVal bytop As Byte = 0)

        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormHP = New frmConsultaHP
            oFormHP.dtConfigGeral = dtConfigGeral
            oFormHP.usuario = usuario
            oFormHP.DadosEmpresaLogada = DadosEmpresaLogada
            Wait.BLL.Wait.Close()
            oFormHP.ShowDialog()
            ' The chosen id is read from a shared member on the frmConsultaHP type, not from the
            ' oFormHP instance.
            If Val(frmConsultaHP._IDHP) > 0 Then
                DadosHP(frmConsultaHP._IDHP, bytop, "")
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.",
                                                 ex.Message,
                                                 MetroMessageBoxButtons.OK,
                                                 MetroMessageBoxIcon.Error, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Looks up a standard history by id and name filter. It writes the first row's CHP to the box
    ''' chosen by bytp: 0 gives txtHP as "code-name", 1 gives txtHPSalario, 2 gives txt13Salario and
    ''' 3 gives txtHPPagamento. Any other value writes nothing.
    ''' </summary>
    Public Sub DadosHP(id As Integer, Optional ByRef bytp As Byte = 0, Optional ByVal nomeas As String = "")

        Try

            _ObterRelacaoHPBo = New ObterRelacaoHPBo

            dtHP = _ObterRelacaoHPBo.ObterRelacaoHP(id, nomeas)

            If dtHP.Rows.Count > 0 Then
                If bytp = 0 Then
                    txtHP.Text = ZeroFill(dtHP.Rows(0).Item("CHP").ToString, 5) & "-" & dtHP.Rows(0).Item("NHP").ToString
                Else
                    If bytp = 1 Then
                        ' Val drops leading zeros, so these boxes hold the plain number, which
                        ' VerificaDadosGridView compares with Val as well.
                        txtHPSalario.Text = Val(dtHP.Rows(0).Item("CHP").ToString)
                    Else
                        If bytp = 2 Then
                            txt13Salario.Text = Val(dtHP.Rows(0).Item("CHP").ToString)
                        Else
                            If bytp = 3 Then
                                txtHPPagamento.Text = Val(dtHP.Rows(0).Item("CHP").ToString)
                            End If
                        End If
                    End If
                End If
            Else
                ' No matching history is reported with this message through the general Catch.
                Throw New Exception("Problemas ao Coletar informações de Históricos Padrões.")

            End If

        Catch ex1 As AlterarClienteExceptions
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.",
                                                 ex1.Message,
                                                 MetroMessageBoxButtons.OK,
                                                 MetroMessageBoxIcon.Error, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex2 As ObterRelacaoClientesExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Históricos Padrões.",
                                                 "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & Chr(13) & Chr(10) & "Informe o problema ao Suporte.",
                                                 MetroMessageBoxButtons.OK,
                                                 MetroMessageBoxIcon.Error, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.",
                                                 ex.Message,
                                                 MetroMessageBoxButtons.OK,
                                                 MetroMessageBoxIcon.Error, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoHPBo = Nothing
            GC.Collect()
        End Try
    End Sub

    'sub rotinas de grid e criação de dataTable


    Private Sub PFormataGridView()

        ' AutoGenerateColumns is set to False inside this block, so the grid shows only
        ' designer-defined columns. Their data properties must match dtMonta column names such as
        ' "saldo", "credito" and "debito".
        Dim dgv As DataGridView = Me.dgvFolha

        With dgv

            'Colunas
            .AutoGenerateColumns = False

            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Drawing.Font("Segoe UI Semibold",
                                        10,
                                        FontStyle.Bold
                                        )
            End With

            'DataGridView linhas
            .GridColor = Color.Blue
            .DefaultCellStyle.Font = New Drawing.Font("Segoe UI Semibold",
                                    10,
                                    FontStyle.Bold
                                    )
            .DefaultCellStyle.ForeColor = Color.Black

            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption

            'DataGridView cabeçalho das linhas
            .GridColor = Color.Silver

            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Drawing.Font("Segoe UI Semibold",
                                        10,
                                        FontStyle.Bold
                                        )
            End With

        End With

    End Sub

    ''' <summary>
    ''' Draws a one-based row number in each row header, padded with zeros to the digit count of
    ''' RowCount. With 120 rows, row 5 shows "005". The header is widened to text width plus 20 and
    ''' is never narrowed, and any drawing exception is ignored.
    ''' </summary>
    Private Sub dgvFolha_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles dgvFolha.RowPostPaint

        Try

            Dim strRowNumber As String = (e.RowIndex + 1).ToString()
            While strRowNumber.Length < dgvFolha.RowCount.ToString().Length
                strRowNumber = "0" & strRowNumber
            End While
            ' The measurement uses the form's Font, the same font used in DrawString, so the width
            ' check matches what is drawn.
            Dim size As SizeF = e.Graphics.MeasureString(strRowNumber, Font)
            If dgvFolha.RowHeadersWidth < CType(size.Width + 20, Integer) Then
                dgvFolha.RowHeadersWidth = CType(size.Width + 20, Integer)
            End If
            Dim b As Brush = SystemBrushes.ControlText
            e.Graphics.DrawString(strRowNumber, Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + (e.RowBounds.Height - size.Height) / 2)

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Puts the black delete icon back in column 7 when the pointer leaves. Header cells (index -1)
    ''' and the new-row placeholder are skipped.
    ''' </summary>
    Private Sub dgvFolha_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles dgvFolha.CellMouseLeave
        If e.RowIndex < 0 OrElse dgvFolha.Rows(e.RowIndex).IsNewRow OrElse e.ColumnIndex < 0 Then
            Exit Sub
        End If
        If e.ColumnIndex = 7 Then
            dgvFolha.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Preto
        End If
    End Sub

    ''' <summary>
    ''' Shows the red delete icon while the pointer is over column 7, with the same header and
    ''' new-row guard as the leave handler.
    ''' </summary>
    Private Sub dgvFolha_CellMouseEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgvFolha.CellMouseEnter
        If e.RowIndex < 0 OrElse dgvFolha.Rows(e.RowIndex).IsNewRow OrElse e.ColumnIndex < 0 Then
            Exit Sub
        End If
        If e.ColumnIndex = 7 Then
            dgvFolha.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Vermeho

        End If
    End Sub


End Class
