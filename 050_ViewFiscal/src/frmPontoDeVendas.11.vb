' Runs the point-of-sale form's NFC-e numbering, product autocomplete, permission lookup,
' cash-register check and window layout. NovoCodigoNCe picks the next free NFC-e number through
' ObterUltimaNFCeBo and shows it in txtDoc. It also stores the number in ultimaNFe, which
' LIBERANUMERO later uses to write status 0 back for that number. CarregarRelacaoProdutos fills
' dtProdutoLista, and BindComboPodutos turns it into the product search list. Most methods show
' the shared Wait screen and close it in Finally, then set their BLL object to Nothing and call
' GC.Collect.
Imports System.Runtime.InteropServices
Imports System.Security.Permissions
Imports System.Net.Mail
Imports Solar.Validadores
Imports Loguin.Entidades
Imports Key.Entidades
Imports Loguin.BLL
Imports Extencoes_Solar.Solar.Extencao

Imports System.Data.OleDb
Imports ImportarNFe.BLL
Imports NFe.Classes
Imports Cadastro.BLL
Imports Solar.Core
Imports Solar.Fiscal
Imports Solar.Fiscal.Impressao
Imports ChamaBoleto.BLL
Imports RPT.NFSe.SOLLEMEX.MT
Imports Key.Entidades.Logs
Imports Key.LOG
Imports System.Threading
Imports Key.BLL
Imports View.Financeiro
Imports Financeiro.BLL
Imports EmailUnidanfe.BLL
Imports VIew.Cadastros
Imports Compras.BLL
Imports Wait.BLL
Imports Vendas.BLL

Partial Public Class frmPontoDeVendas
    Inherits System.Windows.Forms.Form

    'Variáveis locais

    'Variáveis Global Nescessárias

    'Novo Estilo de Segurança.

    Public Sub NovoCodigoNCe()
        Try
            ' If the numbering table does not exist yet, it is created and seeded with 1000
            ' numbers. If it exists, the loop below searches for a number that no issued note
            ' uses.
            _ObterUltimaNFCe = New ObterUltimaNFCeBo()
            retorno = _ObterUltimaNFCe.TabelaExiste()
            If Not retorno Then
                retorno = _ObterUltimaNFCe.DefinirNumeroSequencia()
                If retorno Then
                    ' DefinirNumeroSequencia leaves its chosen number in ultimoDoc, and seeding
                    ' starts there.
                    ultimaNFe = _ObterUltimaNFCe.ultimoDoc
                    retorno = _ObterUltimaNFCe.CriarTabelaNFe()
                    If Not retorno Then
                        ' Wait is closed before each throw so the wait screen is not left open
                        ' behind the error dialog.
                        Wait.BLL.Wait.Close()
                        Throw New ObterUltimaNFeExceptions()
                    End If
                    Wait.BLL.Wait.Show("Aguarde isto pode demorar uns instantes.")
                    retorno = _ObterUltimaNFCe.AdicionaNumeradoresAtabela(1000, ultimaNFe)
                    ' blUsouNumero is reset every time a number is seeded or chosen.
                    blUsouNumero = False
                    If Not retorno Then
                        Wait.BLL.Wait.Close()
                        Throw New ObterUltimaNFeExceptions("Não conseguimos adicionar novas sequências em sua tabela de Nota Fiscal")
                    End If
                ElseIf Not retorno Then
                    Wait.BLL.Wait.Close()
                    Throw New ObterUltimaNFeExceptions("Não Conseguimos definir um número para ser a próxima sequência de sua Nota Fiscal")
                End If
            Else
                Dim dtNotas As New DataTable()
                Try
                    ' All issued notes are loaded once, so each candidate in the loop is checked
                    ' in memory and not with a new query.
                    dtNotas = _ObterUltimaNFCe.RelacionaTodasNotasFiscais()
                Catch ex As Exception
                    Wait.BLL.Wait.Close()
                    Throw New ObterUltimaNFeExceptions("Tivemos problemas em carregar sua relação de NFC-e's na memória para definir o ultimo numerador disponível para uso.")
                End Try
                Wait.BLL.Wait.Show("Aguarde localizando um número de NOTA disponível para uso.")
                ' Each pass asks for the lowest available candidate. If an issued note already has
                ' that number, the number is deleted from the table and the loop asks again. A
                ' false result from UltimoNumeradorDisponivel leaves the loop with retorno False,
                ' so the number is not displayed.
                Do
                    retorno = _ObterUltimaNFCe.UltimoNumeradorDisponivel()
                    If Not retorno Then
                        Exit Do
                    End If
                    ' A candidate of 0, 1 or less is not trusted. The user is asked to confirm it,
                    ' the sequence is defined again, and 1000 more numbers are seeded from the
                    ' next value.
                    If _ObterUltimaNFCe.ultimoDoc <= 0 OrElse _ObterUltimaNFCe.ultimoDoc = 1 Then
                        frmModalGlobal = New MetroMessageBox("Não conseguimos recuperar o Ultimo número disponível para seu novo Documento de NFCe." & vbCrLf & "OU, Confirme que o NÚMERO a ser utilizado é de fato o número : " & _ObterUltimaNFCe.ultimoDoc, "Caso contrário, Infome qual foi a sua ULTIMA nota FISCAL emitida para que possamos continuar a partir dela.!!!", 6, 0)
                        frmModalGlobal.ShowDialog()
                        retorno = _ObterUltimaNFCe.DefinirNumeroSequencia()
                        If retorno Then
                            ' For example, if ultimoDoc becomes 250, seeding starts at 251.
                            ultimaNFe = _ObterUltimaNFCe.ultimoDoc + 1
                        Else
                            Wait.BLL.Wait.Close()
                            Throw New ObterUltimaNFeExceptions()
                        End If
                        Wait.BLL.Wait.Show("Aguarde isto pode demorar uns instantes.")
                        retorno = _ObterUltimaNFCe.AdicionaNumeradoresAtabela(1000, ultimaNFe)
                        blUsouNumero = False
                    End If
                    ' With no issued notes at all, the first candidate is accepted without any
                    ' comparison.
                    If e_NotasVazias(dtNotas) Then
                        ' Status 1 is written for the accepted number. LIBERANUMERO later writes 0
                        ' for the same number.
                        retorno = _ObterUltimaNFCe.ModificoStatusUltimoNUmeroNF(_ObterUltimaNFCe.ultimoDoc.ToString(), 1)
                        If Not retorno Then
                            Wait.BLL.Wait.Close()
                            Throw New ObterUltimaNFeExceptions("Não conseguimos alterar o Status Do Ultimo Numerador da tabela NR_NFC")
                        End If
                        blUsouNumero = False
                        Exit Do
                    End If
                    Dim dtNotaEncontrada As New DataTable()
                    ' The candidate gets the same "NC" prefix and ZeroFill padding as txtDoc, so
                    ' it can match the Doc column.
                    Dim numeroDocumento As String = "NC" & ZeroFill(_ObterUltimaNFCe.ultimoDoc.ToString(), 7)
                    Try
                        ' CopyToDataTable throws InvalidOperationException when no row matches.
                        ' The catch then leaves dtNotaEncontrada as the empty table created above,
                        ' so "no match" is handled by the zero-row test below.
                        dtNotaEncontrada = dtNotas.AsEnumerable().Where(Function(row) row.Item("Doc").ToString() = numeroDocumento).CopyToDataTable()
                    Catch ex As Exception
                        Wait.BLL.Wait.Close()
                    End Try
                    If dtNotaEncontrada.Rows.Count = 0 Then
                        retorno = _ObterUltimaNFCe.ModificoStatusUltimoNUmeroNF(_ObterUltimaNFCe.ultimoDoc.ToString(), 1)
                        If Not retorno Then
                            Wait.BLL.Wait.Close()
                            Throw New ObterUltimaNFeExceptions("Não conseguimos alterar o Status Do Ultimo Numerador da tabela NR_NFC")
                        End If
                        blUsouNumero = False
                        Exit Do
                    End If
                    ' This candidate is already used by an issued note. Deleting it from the table
                    ' lets the next pass return a different number.
                    retorno = _ObterUltimaNFCe.ExcluirUltimoNumeroNR(_ObterUltimaNFCe.ultimoDoc.ToString())
                    If Not retorno Then
                        Wait.BLL.Wait.Close()
                        Throw New ObterUltimaNFeExceptions("Não Conseguimos EXCLUIR a sequência utilizada para liberar espaços de números utilizados para emissão de Documentos Fiscais em sua Base de dados.")
                    End If
                Loop
            End If
            If retorno Then
                ultimaNFe = _ObterUltimaNFCe.ultimoDoc
                ' The text shown here is the document number that the rest of the form works with.
                ' Red marks it as a new, not yet issued number.
                txtDoc.Text = "NC" & ZeroFill(ultimaNFe.ToString(), 7)
                txtDoc.ForeColor = Color.Red
                jaExecuteiele = False
                VerificaDadosDataGridProdutosVenda()
                ' After each successful pick, 10 more numbers are appended starting from
                ' ultimaNFe.
                retorno = _ObterUltimaNFCe.AdicionaNumeradoresAtabela(10, ultimaNFe)
            End If
        Catch ex As ObterUltimaNFCeExceptions
            Wait.BLL.Wait.Close()
            ' After the message, btnLimpar_Click resets the form.
            frmModalGlobal = New MetroMessageBox("Não conseguimos recuperar o Ultimo número disponível para seu novo Documento de NFCe." & vbCrLf & "Informe o problema ao Suporte.!!!", ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()
            btnLimpar_Click(Nothing, Nothing)
        Finally
            ' Finally always closes the wait screen and drops the BLL object, whether the pick
            ' succeeded or failed.
            Wait.BLL.Wait.Close()
            _ObterUltimaNFCe = Nothing
            GC.Collect()
        End Try
    End Sub
    Private Shared Function e_NotasVazias(dtNotas As DataTable) As Boolean
        ' Returns True for a table with zero rows. A Nothing table would throw here.
        Return Not (dtNotas.Rows.Count > 0)
    End Function
    Private Sub PFormataGridView()
        With dgvProdutos
            ' Assigning 0 converts to False, so only columns defined in the designer are shown.
            .AutoGenerateColumns = 0

            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.FromArgb(13, 57, 141)
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 12, FontStyle.Bold)
            End With
            ' GridColor is set again further down, and that later Silver value is the one that
            ' stays.
            .GridColor = Color.Blue
            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 12, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black
            .RowsDefaultCellStyle.BackColor = Color.White
            ' Rows alternate between white and GradientInactiveCaption for readability.
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
            .GridColor = Color.Silver
            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 12, FontStyle.Bold)
            End With
        End With
    End Sub
    Private Sub VerificaDadosDataGridProdutosVenda()
        ' The "products of the sale" label is shown only while the grid has no rows.
        If dgvProdutos.Rows.Count = 0 Then
            lblProdutosVenda.Visible = True
        Else
            lblProdutosVenda.Visible = False
        End If
    End Sub
    Public Sub BindComboPodutos()
        Dim lista As List(Of String)


        Try
            ' An empty or freshly reset dtProdutoLista does nothing here, apart from closing the
            ' wait screen in Finally.
            If dtProdutoLista.Rows.Count > 0 Then
                Wait.BLL.Wait.Close()
                Wait.BLL.Wait.Show("Aguarde!!!" & vbNewLine & "Carregando Relação de Produtos na memória.")
                lista = New List(Of String)()
                ' The control receives the list reference before filling and is given it again
                ' after the loop.
                txtBuscaProdutos.AutoCompleteList = lista
                For Each row As DataRow In dtProdutoLista.Rows
                    ' DoEvents runs on every row so the window keeps repainting while a large
                    ' catalogue loads.
                    Application.DoEvents()
                    ' Each entry is the code cut to its last 5 characters after left-padding with
                    ' zeros (code 42 gives "00042"), then the name limited to 30 characters, then
                    ' the sale price with two decimals.
                    lista.Add(Strings.Right("00000" & row.Item("CProd").ToString, 5) & " - " & AlinT(ExtencaoSolar.Left(row.Item("NProd").ToString, 30), 30) & "    R$ : " & FormatNumber(isNumero(row.Item("Venda").ToString), 2))
                Next
                txtBuscaProdutos.AutoCompleteList = lista
            End If

        Catch ex As Exception
            Wait.BLL.Wait.Close()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
    Public Sub CarregarRelacaoProdutos()
        Try
            ' The table is replaced with an empty one before the query, so a failed query leaves
            ' no old product list behind.
            dtProdutoLista = Nothing
            dtProdutoLista = New DataTable()
            'Carrego os produtos existentes para usoda Combo-Auto-complete
            Call BindComboPodutos()


            _ObterRelacaoProdutos_2Bo = New Cadastro.BLL.ObterRelacaoProdutos_2Bo()
            'Monto a conexão com o banco de dados.
            'Consulta criada para ser executada sem filtros.
            'CUIDADO, Se não for definido um filtro de no MÁXIMO 400 itens pode ser estourado a memória.

            dtProdutoLista = _ObterRelacaoProdutos_2Bo.ObterRelacaoProdutos(LinhaConexao, "", 0, "", "", "", "", "M",
                                                          0, 0, 0, False, "", "",
                                                          "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
            ' The list is rebuilt only after the query result is in dtProdutoLista.
            Call BindComboPodutos()

        Catch ex As Exception
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
            _ObterRelacaoProdutos_2Bo = Nothing
            GC.Collect()
        End Try
    End Sub

    Public Function ChecarPermissaoUsuarioModulo() As DataTable
        ' Resetting first means the function returns Nothing whenever the lookup throws.
        permissaoUsuario = Nothing
        Try
            _ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo
            'Obtem a permissão do usuário ao módulo informado.
            'Caso ele não tenha acesso ao módulo não vai retornar registros.
            'Caso o usuário seja o SuperUsuário ele possuirá acesso completo ao Módulo.
            permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "VENDAS", 0)
        Catch ex As ObterPermissaoUsuarioAoModuloExceptions
            frmModalGlobal = New MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.", 6, 0)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try

        Return permissaoUsuario
    End Function
    Public Sub LIBERANUMERO()
        Try
            ' "Caixa Livre" means no number is being held, so there is nothing to release.
            If txtDoc.Text.Trim() <> "Caixa Livre" Then
                _ModificoStatusUltimoNUmeroNfCe = New AlterarSituacaoUltimoNumeroUsadoNFCeBo()
                ' Status 0 undoes the status 1 that NovoCodigoNCe writes when it accepts a number.
                _ModificoStatusUltimoNUmeroNfCe.AlterarSituacaoUltimoNumeroUsadoNFCe(CStr(ultimaNFe), 0)
            End If
        Catch ex As ObterUltimaNFeExceptions
            frmModalGlobal = New MetroMessageBox("Não conseguimos liberar o Numerador : ." & CStr(ultimaNFe), ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()
        Catch ex As ObterUltimaNFCeExceptions
            frmModalGlobal = New MetroMessageBox("Não conseguimos liberar o Numerador : ." & CStr(ultimaNFe), ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()
        Finally
            _ModificoStatusUltimoNUmeroNfCe = Nothing
            GC.Collect()
        End Try
    End Sub
    Public Sub fade_in()
        ' The loop steps through opacity 0, 0.5 and 1.0. The 1.1 limit makes sure 1.0 is included
        ' despite floating-point steps.
        For valorOpacidade As Double = 0 To 1.1 Step 0.5
            Opacity = valorOpacidade
            Me.Refresh()
            Thread.Sleep(2)
        Next
    End Sub
    Public Sub CentralizaForm()
        ' Uses the full bounds of the primary screen, not its working area. For example, a
        ' 1920-wide screen and a 1000-wide form give Left = 460.
        Me.Top = CInt((Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2)
        Me.Left = CInt((Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2)
    End Sub
    Public Sub ChamaFormPesquisaContas(Optional DC_ As String = "")
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormContas = New VIew.Cadastros.frmConsultaContaGerencial()
            oFormContas.dtConfigGeral = dtConfigGeral
            oFormContas.usuario = usuario
            oFormContas.DadosEmpresaLogada = DadosEmpresaLogada
            ' "C" selects credit accounts. Any other value, including the default empty string,
            ' selects debit accounts.
            If DC_ = "C" Then
                oFormContas.cboClass.Text = "CRÉDITO"
            Else
                oFormContas.cboClass.Text = "DÉBITO"
            End If
            oFormContas.cboTipo.Text = "ANALÍTICA"
            oFormContas._bancos = False
            ' The wait screen is closed before the modal search opens so it does not cover the
            ' dialog.
            Wait.BLL.Wait.Close()
            oFormContas.ShowDialog()
            ' contaPadraoCX_VENDA changes only when the user picked an account with a positive
            ' code. Otherwise the previous default stays.
            If Val(oFormContas.CCOnta) > 0 Then
                contaPadraoCX_VENDA = CInt(ZeroFill(oFormContas.CCOnta.ToString().Trim(), 5))
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
    Private Sub Maximizar()
        ' The form is sized to the working area of the screen it is on, then placed at the desktop
        ' origin and kept above other windows.
        Dim S As Screen = Screen.FromPoint(Me.Location)
        Me.Size = S.WorkingArea.Size
        Location = Point.Empty
        TopMost = True
        txtNProd.Focus()
    End Sub
    Public Sub VerificaCaixaAberto()
        ' When the historical cash balance is used, no open-register check is made.
        If usarSaldoHistoricodeCaixa = True Then
            Exit Sub
        End If
        ' A register code of 0 or less skips the check completely.
        If codigoCaixa > 0 Then
            _VerificarSeCaixadoUsuarioEstaAberto = New VerificarSeCaixadoUsuarioEstaAbertoBo()
            If codigoCaixa = 0 Then
                Exit Sub
            End If
            Try

                abertoCX = _VerificarSeCaixadoUsuarioEstaAberto.VerificarSeCaixadoUsuarioEstaAberto(codigoCaixa, "", 0)

                ' If the user's register is closed, the open-register form is shown modally, with
                ' the connection, user, company and permissions passed in.
                If Not abertoCX Then
                    Dim frm As New frmAbrirCaixa
                    frmAbrirCaixa.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                    frm.dtConfigGeral = dtConfigGeral
                    frm._pathApp = _pathApp
                    frm.executavelUninfe = executavelUninfe
                    frm.permissaoUsuario = permissaoUsuario
                    frm.usuario = usuario
                    frm.DadosEmpresaLogada = DadosEmpresaLogada
                    frm.LinhaConexao = LinhaConexao
                    frm.ShowInTaskbar = True
                    frm.codigoCaixa = codigoCaixa
                    'Abre a Tela para Fazer sangria
                    frm.ShowDialog()
                End If

            Catch ex As Exception
                frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0)
                frmModalGlobal.ShowDialog()
            Finally
                Wait.BLL.Wait.Close()
            End Try
        End If
    End Sub
End Class
