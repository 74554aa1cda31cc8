' Form for picking receivable documents and a bank, generating a bank collection remittance
' (remessa) file with the bank-specific routine, then checking which picked documents appear in
' that file. On load, settings are read from dtConfigGeral by CHAVE code to prefill interest, the
' date range, a default person and the cash option, and hidden date pickers are placed inside two
' grids. A person is chosen through txtCClifor, and btnGravar then validates the selection and
' permissions, generates the file and calls VALIDAR_ESTRUTURA on it. TestaBanco reads a return
' file separately to pick out the bank code and account fields.
Imports BoletoBancario.Boleto
Imports BoletoBancario.Boleto.Enumeradores
Imports System.IO
Imports Wait.BLL
Imports Solar.Core
Imports Solar.Windows.Forms
Imports Solar.Windows.Forms.SolarToolTip
Imports System.Windows.Forms
Imports System.Drawing
Imports Key.Entidades
Imports Cadastro.BLL
Partial Public Class frmRemessaBoleto
    Inherits System.Windows.Forms.Form

    'Variáveis Globais
    'Variáveis para Define pesquisa .Net

    'Carregando o form a primeira vez
    Private Sub frmChamaBoleto_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' This is a shared property, so cross-thread checks are turned off for every control in
        ' the process, not just this form.
        Control.CheckForIllegalCrossThreadCalls = False
        fade_in()
        Maximizar()
        lblUsuario.Text &= usuario.NUsuario.ToString
        Try
            Dim appversao As Version = My.Application.Info.Version
            ' The label shows the running assembly's version plus the connected company; if
            ' reading the company data throws, the catch below writes the version alone.
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString() & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            appversao = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString()
        End Try
        ChecarPermissaoUsuarioModulo()
        ' The form-level dv is reused for several config lookups in turn, and each new RowFilter
        ' replaces the one before.
        dv = New DataView(dtConfigGeral)
        Dim usuarioLogado As Double = 0

        Dim minanoMes As String
        filtro = "CHAVE = 334"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' The interest box is only filled when a CHAVE 334 row exists; otherwise it keeps its
            ' designer value.
            txtJuros.Text = dv(0).Row("Dados").ToString
        End If

        ' The start date is built as a string of the zero-filled PrimeiroDiaAno result, "/01/" and
        ' the last four characters of today's short date (the year), then parsed with CDate, so
        ' the result depends on the machine's date format.
        minanoMes = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PrimeiroDiaAno(CDate(FormatDateTime(Now, DateFormat.ShortDate))), 2)
        minanoMes = minanoMes & "/01/" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(FormatDateTime(Now, DateFormat.ShortDate).ToString, 4)
        dtInicio.Value = CDate(minanoMes)
        dtFim.Value = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaUltimoDiaMes(Now)

        filtro = "CHAVE = 574"
        dv.RowFilter = filtro

        If dv.Count > 0 Then
            ' CHAVE 574 holds a default person id, which is looked up to get its display name in
            ' nomePessoaPadrao.
            idCliforPadrao = dv(0).Row("Dados").ToString
            _Pessoao = New Key.Entidades.Pessoa
            _Cliente = New Key.Entidades.Cliente
            _Funcionario = New Key.Entidades.Funcionario
            _Fornecedor = New Key.Entidades.Fornecedor
            ' Only IdClifor is set; the client, employee and supplier entities are passed empty to
            ' ObterRelacaoClientes.
            _Pessoao.IdClifor = idCliforPadrao
            _ObterRelacaoPessoas = New Cadastro.BLL.ObterRelacaoClientesBo
            _ObterRelacaoPessoas._Pessoa = _Pessoao
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor

            Dim dtam1 As DataTable = _ObterRelacaoPessoas.ObterRelacaoClientes
            ' If the lookup returns no rows, nomePessoaPadrao keeps its previous value.
            If dtam1.Rows.Count > 0 Then nomePessoaPadrao = dtam1.Rows(0).Item("NClifor").ToString
        End If

        PFormataGridView2()
        VerificaDadosDataGrid2()

        PFormataGridView()
        PFormataGridView1()
        RelacaoBancos()
        Relaciona()
        ' The timer moves focus to dtInicio after loading finishes; its tick handler turns it off
        ' again so this runs once.
        tm1.Enabled = True
        ' This picker starts hidden inside the dvRetorno grid, sized to fit a cell.
        dtCompe = New DateTimePicker
        dtCompe.Format = DateTimePickerFormat.Short

        dtCompe.Visible = False
        dtCompe.Width = 108
        dvRetorno.Controls.Add(dtCompe)

        filtro = "CHAVE = 551"
        dv.RowFilter = filtro

        ' A CHAVE 551 value of 1 enables chkCaixa and any other value disables it; with no such
        ' row the checkbox keeps its designer state.
        If dv.Count > 0 Then
            If Val(dv(0).Row("Dados").ToString) = 1 Then
                chkCaixa.Enabled = True
            Else
                chkCaixa.Enabled = False
            End If
        End If
        ' Same idea as dtCompe, but placed inside the documents grid.
        dtVenci = New DateTimePicker
        dtVenci.Format = DateTimePickerFormat.Short
        dtVenci.Visible = False
        dtVenci.Width = 100
        dvDocumentos.Controls.Add(dtVenci)

    End Sub
    ''' <summary>
    ''' Clicking the message label disposes the form, which closes it.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles lblMensagem.Click
        Me.Dispose()
    End Sub
    Private Sub tm1_Tick_1(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        dtInicio.Focus()
    End Sub
    Private Sub SolarTextBox1_TextChanged(sender As Object, e As EventArgs) Handles SolarTextBox1.TextChanged
        Try
            Dim tam As Integer = 0
            ' The minimum search length comes from CHAVE 61; with no such row it stays 0, so every
            ' keystroke runs a search.
            Dim filtro As String = "CHAVE = 61"
            Dim dv = New DataView(dtConfigGeral)
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                ' Dados is converted implicitly from text to Integer; non-numeric text throws an
                ' exception that the catch below does not handle.
                tam = dv(0).Row("Dados").ToString
            End If
            If SolarTextBox1.Text.Trim.Length < tam Then
                Exit Sub
            End If
            ' Clearing the selection and re-running PFormataGridView comes before the scan, so
            ' only the new match ends up selected.
            dvDocumentos.ClearSelection()
            PFormataGridView()
            Dim i As Integer
            ' Rows with an empty first cell are skipped; the first row whose campoFiltroRetorno1
            ' text contains the search text, ignoring case, is selected, scrolled to and painted
            ' orange, and the scan stops.
            For i = 0 To dvDocumentos.Rows.Count - 1
                If dvDocumentos.Rows(i).Cells(0).Value IsNot Nothing Then
                    If dvDocumentos.Rows(i).Cells(campoFiltroRetorno1).Value.ToString.ToUpper.Contains(SolarTextBox1.Text.Trim.ToUpper) Then

                        dvDocumentos.Rows(i).Selected = True
                        dvDocumentos.FirstDisplayedScrollingRowIndex = i


                        dvDocumentos.Rows(i).Cells(campoFiltroRetorno1).Style.BackColor = Color.Orange
                        dvDocumentos.Rows(i).Cells(campoFiltroRetorno1).Style.ForeColor = Color.White

                        Exit For
                    End If
                End If
            Next
        Catch ex As ObterOperacoesInternasExceptions

        End Try
    End Sub
    ''' <summary>
    ''' Before generating, at least one document and one bank must be checked, and the user's first
    ''' permission row must allow both Permis03 and Permis02.
    ''' </summary>
    Private Sub btnGravar_Click(sender As Object, e As EventArgs) Handles btnGravar.Click
        Dim coneta As Boolean = False
        For i As Integer = 0 To dvDocumentos.RowCount - 1
            If CBool(dvDocumentos.Rows(i).Cells("Escolha").Value) Then
                coneta = True
                Exit For
            End If
        Next
        If coneta = False Then
            frmModalGlobal = New MetroMessageBox("Selecionr um Documento.",
                                     "Sem selecionar um Documento não tem como Prosseguir. !!!",
                                     6)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        coneta = False
        For i As Integer = 0 To dgbancos.RowCount - 1
            If CBool(dgbancos.Rows(i).Cells("EscolhaBco").Value) Then
                coneta = True
                Exit For
            End If
        Next
        If coneta = False Then
            frmModalGlobal = New MetroMessageBox("Selecionr um Banco.",
                                   "Sem selecionar um Banco não tem como Prosseguir. !!!",
                                   6)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        If Not CBool(permissaoUsuario.Rows(0)("Permis03")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.",
                                      "Usuário sem níveis de permissões para completar a autenticação !!!",
                                      6)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        If Not CBool(permissaoUsuario.Rows(0)("Permis02")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.",
                                       "Usuário sem níveis de permissões para completar a autenticação !!!",
                                       6)
            frmModalGlobal.ShowDialog()
            Exit Sub

        End If
        ' Only a No answer stops here; any other dialog result goes on to generation.
        frmModalGlobal = New MetroMessageBox("Tem Certeza?",
                                   "Deseja realmente gerar remessa para esta Operação ?",
                                   MetroMessageBoxButtons.Yes_No, MetroMessageBoxIcon.Question)
        frmModalGlobal.ShowDialog()
        Select Case frmModalGlobal.DialogResult
            Case DialogResult.No
                frmModalGlobal = New MetroMessageBox("Processo Cancelado.",
                               "Se não pretende gerar remessa clique no botão ao lado para desistir do processo.",
                               6)
                frmModalGlobal.ShowDialog()
                Me.Select()
                Exit Sub
        End Select

        ' A fresh BoletoSolar is created for each run, with apppath set to the executable's
        ' folder.
        _oBoleto = Nothing

        GC.Collect()

        _oBoleto = New BoletoBancario.Boleto.BoletoSolar
        Dim appath As String = System.IO.Path.GetDirectoryName(Application.ExecutablePath)

        _oBoleto.apppath = appath
        Wait.BLL.Wait.Show("Aguarde Gerando Arquivo de Remessa.")
        ' The bank routine is chosen by _tipCobranca; a value not listed here generates nothing
        ' but still goes on to the steps below.
        Select Case _tipCobranca
            Case Enumeradores.TipoCobranca.Sicredi
                GerarRemessaSicredi()
            Case Enumeradores.TipoCobranca.BancoDoBrasil
                GerarRemessaBancoDoBrasil()
            Case Enumeradores.TipoCobranca.Bradesco
                GerarRemessaBradesco()
            Case Enumeradores.TipoCobranca.CEF
                GerarRemessaCaixa()
            Case Enumeradores.TipoCobranca.Sicoobi
                GerarRemessaSicoobi()

        End Select
        Wait.BLL.Wait.Close()
        btnGravar.Enabled = False
        ' Validation reads apppath and NomeArqRemessa from _oBoleto2, not from the _oBoleto
        ' created above, so that object has to describe the generated file.
        VALIDAR_ESTRUTURA(_oBoleto2)
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Reads the whole remittance file into one string with its line breaks removed, then marks
    ''' each document row "S" or "N" in temnoarquivo by whether its document number appears in that
    ''' text, painting column 2 green or red.
    ''' </summary>
    Public Sub VALIDAR_ESTRUTURA(ByVal oBoleto As BoletoSolar)
        Wait.BLL.Wait.Show("Aguarde... " & vbCrLf & "Vamos validar a estrutura do arquivo de Remessa Gerado.")
        Dim arq As String = ""
        Dim reader As StreamReader
        Dim temp As String
        Dim arqdocs As String
        Try
            ' The file path is apppath joined to NomeArqRemessa; any read or parse error is shown
            ' in a message box, and the wait window is closed in Finally.
            arq = oBoleto.apppath & "\" & oBoleto.NomeArqRemessa
            reader = New StreamReader(arq)
            While reader.EndOfStream = False
                temp = temp & reader.ReadLine()
            End While
            reader.Dispose()
            GC.Collect()
            Dim analisa As String = ""

            For i As Integer = 0 To dvDocumentos.RowCount - 1
                'oRigem2
                If Val(dvDocumentos.Rows(i).Cells("ID").Value) > 0 Then
                    ' Non-digits are stripped from the values; only the document number is used in
                    ' the search.
                    Dim valor1 As String = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString(dvDocumentos.Rows(i).Cells("Saldo").Value.ToString)
                    Dim vencimento As String = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString(FormatDateTime(CDate(dvDocumentos.Rows(i).Cells("DVenc").Value.ToString), DateFormat.ShortDate))
                    Dim documento As String = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString(dvDocumentos.Rows(i).Cells("oRIGEM2").Value.ToString)
                    'Ajuste para BRADESCO
                    Dim totalRe As String
                    ' In a Bradesco file only characters 3 to 13 of the digit string are searched,
                    ' so "AB-1234567890123" becomes "1234567890123" and then "34567890123"; fewer
                    ' than 13 digits raises an error, which the catch reports.
                    If temp.ToString.Contains("BRADESCO") Then
                        documento = documento.Substring(2, 11)
                    End If
                    ' This is a plain substring search over the whole file, so the digits can
                    ' match anywhere, even across what were separate lines.
                    If temp.ToString.Contains(documento) Then
                        dvDocumentos.Rows(i).Cells("temnoarquivo").Value = "S"
                    Else
                        dvDocumentos.Rows(i).Cells("temnoarquivo").Value = "N"

                    End If
                    analisa = dvDocumentos.Rows(i).Cells("temnoarquivo").Value.ToString
                    If analisa Is Nothing Then
                        Exit Sub
                    End If
                    If analisa = "S" Then
                        dvDocumentos.Rows(i).Cells(2).Style.BackColor = Color.Green
                        dvDocumentos.Rows(i).Cells(2).Style.ForeColor = Color.White
                    Else
                        dvDocumentos.Rows(i).Cells(2).Style.BackColor = Color.Red
                        dvDocumentos.Rows(i).Cells(2).Style.ForeColor = Color.White
                    End If
                Else
                    ' The scan stops at the first row whose ID is not positive, so rows after it
                    ' are left unmarked.
                    Exit For
                End If
            Next
        Catch ex As Exception
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.",
                                 ex.Message,
                                 2)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Closes the form by disposing it, like the message label handler.
    ''' </summary>
    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Dispose()

    End Sub
    ''' <summary>
    ''' On Enter, the first five characters of the box are read as the person code, so "00123 -
    ''' Name" gives 123, which then loads the payer data and refreshes the lists with Relaciona.
    ''' </summary>
    Private Sub txtCClifor_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCClifor.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtCClifor.Text.Trim <> "" Then
                Try
                    If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) > 0 Then
                        _sCClifor = CInt(Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)))
                        DadosDoSacaco(_sCClifor)
                        Relaciona()
                    Else
                        ' With no positive code the search form opens, and the box is read again
                        ' once it closes; if there is still no code, the user is asked to pick a
                        ' person.
                        ChamaFormPesquisaPessoa()

                        _sCClifor = CInt(Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)))
                        If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) > 0 Then
                            DadosDoSacaco(_sCClifor)
                            Relaciona()
                        Else
                            frmModalGlobal = New MetroMessageBox("Complete as informações.",
                                          "Selecione antes uma PESSOA.",
                                          6)
                            frmModalGlobal.ShowDialog()
                        End If
                    End If
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.",
                                   ex.Message,
                                   2)
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ' An empty box goes straight to the search form; this branch has no Try, so errors
                ' from here propagate.
                ChamaFormPesquisaPessoa()

                _sCClifor = CInt(Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)))
                If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) > 0 Then
                    DadosDoSacaco(_sCClifor)
                    Relaciona()
                Else
                    frmModalGlobal = New MetroMessageBox("Complete as informações.",
                                   "Selecione antes uma PESSOA.",
                                   6)
                    frmModalGlobal.ShowDialog()
                End If
            End If
            ' Focus moves to the document search box whether or not a person was loaded.
            SolarTextBox1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Scans the return file for the bank code (strBCO) and account (strccontaBNet2), using 1-based
    ''' Mid positions; a missing file is reported in a message box, and the current strBCO is
    ''' returned unchanged.
    ''' </summary>
    Public Function TestaBanco() As String
        Try
            Dim linha As Integer = 0
            If IO.File.Exists(_oBoleto.NomeArqRetorno) Then

                Dim reader As IO.StreamReader
                reader = New IO.StreamReader(_oBoleto.NomeArqRetorno)

                Dim linhaDoTitulo As String = reader.ReadLine
                ' In VB an empty line equals vbNullString, so the loop ends at a blank line as
                ' well as at end of file.
                While linhaDoTitulo <> vbNullString
                    Select Case True
                        ' Lines containing BRADESCO are counted: the first sets strBCO from
                        ' columns 77–79, the second sets the account from columns 65–71, and later
                        ' ones set strBCO again.
                        Case linhaDoTitulo.Trim.Contains("BRADESCO")

                            If linha = 1 Then
                                strccontaBNet2 = Mid(linhaDoTitulo, 65, 7)
                            Else
                                strBCO = Mid(linhaDoTitulo, 77, 3)
                            End If
                            linha = linha + 1
                        ' The first line without BRADESCO sets the account from columns 65–71 and
                        ' the bank code from its first three characters, then ends the scan.
                        Case Else
                            strccontaBNet2 = Mid(linhaDoTitulo, 65, 7)
                            strBCO = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(linhaDoTitulo, 3)
                            reader.Close()
                            Exit While

                    End Select
                    linhaDoTitulo = reader.ReadLine
                End While
                reader.Close()
            Else
                Throw New Exception("Erro na tentativa de ler o arquivo de Retorno Selecionado")
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado",
                              ex.Message,
                              2)

            frmModalGlobal.ShowDialog()
        End Try
        Return strBCO

    End Function
End Class
