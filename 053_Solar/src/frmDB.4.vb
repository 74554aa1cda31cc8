' Builds part of the frmDB form. It fills a payment-receipt dataset from the logged-in company and
' one launch record, and fills the period combos and result list boxes from Cadastro.BLL query
' objects. It also prints a list, checks module permission and saves a person record. The
' list-search methods share one pattern: create a BLL object in a form field, call it, turn each
' DataRow into a formatted text line, show any exception in a MetroMessageBox, and refresh the
' matching empty-result label from Finally. Shared state lives in form fields such as
' dtLancamento, iODAldeaO, iODAldeiA, oIDperiodo and retorno.
Imports Key.Entidades
Imports ConsultaSintegra
Imports DFe.Utils
Imports System.Math
Imports System.IO
Imports NFe.Classes.Informacoes.Detalhe
Imports System.Xml.Serialization
Imports System.Security.Permissions


Imports SPEDBAL.Loguin.Entidades
Imports System.Drawing.Printing
Partial Public Class frmDB
    Inherits System.Windows.Forms.Form

#Region "Methodos"
    Public Sub PreparaImpressao()
        Try
            ' The wait screen opens first and the Finally block closes it, so it goes away on
            ' error as well as on success.
            Wait.BLL.Wait.Show("Aguarde..." + vbCrLf + "Preparando dados para Impressão.")

            ' Both tables are recreated on every call, so they belong to no DataSet yet and can be
            ' added to the new one built below. A DataTable already held by another DataSet cannot
            ' be added again.
            dtCabecalho = New dsCaminhos.dtCabecalhoDataTable
            dtReciboSenso = New dsCaminhos.dtReciboSensoDataTable


            Dim newRow As DataRow = dtCabecalho.NewRow
            ' Logo lookup falls back in order: a fixed file name, then minhaLogo.bmp, then an
            ' empty string. With an empty string, LogoMae is left unset in the row.
            Dim _img = _pathApp + "\Debug\Imagens\12345678000100.bmp"
            If Not File.Exists(_img) Then
                _img = _pathApp + "\Debug\Imagens\minhaLogo.bmp"
                If Not File.Exists(_img) Then
                    _img = ""
                End If
            End If

            If Not _img.Trim = "" Then
                newRow("LogoMae") = carregaImagem(Nothing, _img)
            End If


            ' LogoFilha uses the same fallback, but its first choice is the bitmap named after the
            ' logged-in company's CGC value under Debug\Imagens.
            Dim _img1 = _pathApp + "\Debug\Imagens\" + DadosEmpresaLogada.CGC + ".bmp"
            If Not File.Exists(_img1) Then
                _img1 = _pathApp + "\Debug\Imagens\minhaLogo.bmp"
                If Not File.Exists(_img1) Then
                    _img1 = ""
                End If
            End If

            If Not _img1.Trim = "" Then
                newRow("LogoFilha") = carregaImagem(Nothing, _img1)
            End If

            newRow("Unidade") = DadosEmpresaLogada.NEmpr.ToString.Trim + "-" + DadosEmpresaLogada.Fant.ToString.Trim
            newRow("Logradouro") = DadosEmpresaLogada.End.ToString.Trim + "," + DadosEmpresaLogada.Bair.ToString.Trim + "- CEP: " + DadosEmpresaLogada.Cep.ToString.Trim
            newRow("Cidade_UF") = DadosEmpresaLogada.Cid.ToString.Trim + "," + DadosEmpresaLogada.UF.ToString.Trim
            ' The label depends on the length of what PegaNUmerodeumaString returns for the
            ' trimmed CGC. Length 14 gives "CNPJ :" and any other length gives "CPF :"; the IE is
            ' appended in both cases.
            newRow("Documentos") = If(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString(DadosEmpresaLogada.CGC.ToString.Trim).Length = 14, "CNPJ :" + DadosEmpresaLogada.CGC.ToString.Trim, "CPF :" + DadosEmpresaLogada.CGC.ToString.Trim) + "- IE: " + DadosEmpresaLogada.IE.ToString.Trim

            newRow("NomeRelatorio") = "R E C I B O   D E   P A G A M E N T O"

            dtCabecalho.Rows.Add(newRow)
            dtCabecalho.AcceptChanges()

            ' In any other case dtLancamento must already hold the selected record, loaded
            ' elsewhere on the form, because only its row 0 is read below.
            If lblIDALC.Text.Trim = "00000" Then 'passei aqui e vou imprimir o ultimo lançamento, caso tenha 

                _ObterRelacaoLancamentos = New Cadastro.BLL.ObterRelacaoLancamentosBo

                Dim oRegistros As DataTable = _ObterRelacaoLancamentos.ObterRelacaoLancamentos()

                If oRegistros.Rows.Count > 0 Then

                    ' The id comes from the first column of the last row returned, converted
                    ' implicitly to Integer. A non-numeric value throws and ends in the error box.
                    Dim idMaior As Integer = oRegistros.Rows(oRegistros.Rows.Count - 1).Item(0).ToString

                    _ObterRelacaoLancamentos = New Cadastro.BLL.ObterRelacaoLancamentosBo
                    ' A second query reloads only that id, so dtLancamento holds just that record.
                    ' An empty result raises the message asking the user to search and print
                    ' again.
                    dtLancamento = _ObterRelacaoLancamentos.ObterRelacaoLancamentos(, idMaior)
                    If dtLancamento.Rows.Count = 0 Then
                        Throw New Exception("Tivemos um problema ao imprimir o recibo." + vbCrLf + "Pesquise o registro e então clique na impressora.")
                    End If
                End If

            End If

            ' Every field comes from row 0 of dtLancamento. If the table has no rows, the indexing
            ' throws and the Catch shows the error instead of printing.
            newRow = dtReciboSenso.NewRow
            newRow("id") = dtLancamento.Rows(0).Item("ID").ToString
            newRow("idAldeia") = dtLancamento.Rows(0).Item("ID_ALDEIA").ToString
            newRow("idAldeao") = dtLancamento.Rows(0).Item("ID_ALDEAO").ToString
            newRow("NomeAldeia") = dtLancamento.Rows(0).Item("NOMEALDEIA").ToString
            newRow("NomeAldeao") = dtLancamento.Rows(0).Item("NOMEALDEAO").ToString
            newRow("NomeUnidade") = DadosEmpresaLogada.NEmpr.ToString.Trim
            ' EMISSAO is parsed with CDate and reformatted as a short date. A text CDate cannot
            ' read throws into the Catch.
            newRow("Data") = FormatDateTime(CDate(dtLancamento.Rows(0).Item("EMISSAO").ToString), DateFormat.ShortDate)

            ' VALOR is shown with exactly two decimals, so 12.5 becomes 12.50; separators follow
            ' the current culture.
            newRow("Valor") = FormatNumber(dtLancamento.Rows(0).Item("VALOR").ToString, 2)
            newRow("Obs") = dtLancamento.Rows(0).Item("OBS").ToString
            newRow("Periodo") = dtLancamento.Rows(0).Item("PERIODO").ToString
            newRow("conta") = dtLancamento.Rows(0).Item("conta").ToString

            ' An empty Familia falls back to GERAL; a DBNull value also yields an empty string
            ' through ToString.
            If Not String.IsNullOrEmpty(dtLancamento.Rows(0).Item("Familia").ToString) Then
                newRow("Familia") = dtLancamento.Rows(0).Item("Familia").ToString
            Else
                newRow("Familia") = "GERAL"
            End If


            dtReciboSenso.Rows.Add(newRow)
            dtReciboSenso.AcceptChanges()

            ' A fresh DataSet holds only the header table and the receipt table, added in that
            ' order, for frmPrinterReciboSenso.
            ds = Nothing
            ds = New DataSet

            ds.Tables.Add(dtCabecalho)
            ds.Tables.Add(dtReciboSenso)

            ds.AcceptChanges()

            ' The print form receives the dataset with _pathApp, usuario, DadosEmpresaLogada,
            ' LinhaConexao and dtConfigGeral. The text argument after True carries the launch id.
            Dim fImprimir = New frmPrinterReciboSenso(_pathApp, usuario,
                                            DadosEmpresaLogada,
                                            LinhaConexao, "Impressão ",
                                            "R E C I B O   D E   P A G A M E N T O. ",
                                            "R E C I B O   D E   P A G A M E N T O",
                                            True, "Rebibo : " + dtLancamento.Rows(0).Item("ID").ToString,
                                            Nothing, dtConfigGeral, ds)

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            ' The field is cleared whether or not the lookup of the last launch ran.
            _ObterRelacaoLancamentos = Nothing
            Wait.BLL.Wait.Close()
        End Try
    End Sub
    Private Function BuscaPeriodoBusca(Optional periodo As String = "") As DataTable
        ' The id and combo are reset first, so on failure or an empty result oIDperiodoBusca stays
        ' 0 and the combo stays empty.
        oIDperiodoBusca = 0
        Me.txtPeriodoBUSCA.Items.Clear()

        Dim oPeriodo As New DataTable()
        Try

            _ObterPeriodos = New Cadastro.BLL.ObterPeriodosBo

            oPeriodo = _ObterPeriodos.ObterPeriodos(periodo)

            If oPeriodo.Rows.Count > 0 Then
                ' Only the first returned row's ID is kept; the other periods appear in the combo
                ' as text only.
                oIDperiodoBusca = oPeriodo.Rows(0).Item("ID")
                Me.txtPeriodoBUSCA.Items.Add("") 'incluo um item em branco para o usuario poder limpar o campo da pesquisa

                For Each oItem As DataRow In oPeriodo.Rows
                    Dim data As String = oItem.Item("periodo").ToString
                    Me.txtPeriodoBUSCA.Items.Add(data.ToString)
                Next
                ' Index 0 is the blank entry added above, so the search combo starts without a
                ' period chosen.
                Me.txtPeriodoBUSCA.SelectedIndex = 0
            End If
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterPeriodos = Nothing
        End Try
        ' Returns the query table, or the empty table created above if the query threw.
        Return oPeriodo
    End Function
    Private Function BuscaPeriodo(Optional periodo As String = "") As DataTable
        ' Works like BuscaPeriodoBusca but for txtPeriodoALC. oIDperiodo takes the first row's ID,
        ' and no blank entry or selection is made, so the user must pick a period.
        oIDperiodo = 0
        Me.txtPeriodoALC.Items.Clear()

        Dim oPeriodo As New DataTable()
        Try

            _ObterPeriodos = New Cadastro.BLL.ObterPeriodosBo

            oPeriodo = _ObterPeriodos.ObterPeriodos(periodo)

            If oPeriodo.Rows.Count > 0 Then
                oIDperiodo = oPeriodo.Rows(0).Item("ID")

                For Each oItem As DataRow In oPeriodo.Rows
                    Dim data As String = oItem.Item("periodo").ToString
                    Me.txtPeriodoALC.Items.Add(data.ToString)
                Next

            End If
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterPeriodos = Nothing
        End Try
        Return oPeriodo
    End Function
    Private Sub RelacaoAldeias(Optional idAldeia As Integer = 0)
        ' The list is cleared before the query, so stale lines never remain after a failure. An
        ' idAldeia of 0 is the default passed to ObterRelacaoAldeias.
        Me.lstResultado.Items.Clear()

        Dim aldeia As New DataTable()
        Try
            _ObterRelacaoAldeias = New Cadastro.BLL.ObterRelacaoAldeiasBo()

            aldeia = _ObterRelacaoAldeias.ObterRelacaoAldeias(idAldeia)

            If Not aldeia Is Nothing Then
                For Each oItem As DataRow In aldeia.Rows
                    ' Each line is the ID passed through ZeroFill with width 5, a dash, then Nome
                    ' passed through AlinT with width 25.
                    Dim msg As String = String.Format("{0} - {1}", Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(oItem("ID").ToString, 5), Extencoes_Solar.Solar.Extencao.ExtencaoSolar.AlinT(oItem("Nome").ToString, 25))
                    Me.lstResultado.Items.Add(msg)
                Next
            End If
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            ' This runs in Finally, so the empty-result label matches the list even after a failed
            ' query.
            VerificaDadosAldeia()
            Me._ObterRelacaoAldeias = Nothing
        End Try


    End Sub
    Private Sub RelacaoAldeoes(Optional idAldeao As Integer = 0)
        ' Follows the same flow as RelacaoAldeias for lstResultadoADA. Each line adds cpf, rg and
        ' nascimento columns, at widths 14, 10 and 10, after the id and name.
        Me.lstResultadoADA.Items.Clear()

        Dim aldeao As New DataTable()

        Try
            _ObterRelacaoAldeoes = New Cadastro.BLL.ObterRelacaoAldeoesBo()

            aldeao = _ObterRelacaoAldeoes.ObterRelacaoAldeoes(idAldeao)

            If Not aldeao Is Nothing Then
                For Each oItem As DataRow In aldeao.Rows
                    'ID_Aldeao, nomeAldeao, cpf, rg, nascimento 
                    Dim msg As String = String.Format("{0} - {1} {2} {3} {4}",
                                                 Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(oItem("ID_Aldeao").ToString, 5),
                                                 Extencoes_Solar.Solar.Extencao.ExtencaoSolar.AlinT(oItem("Nomealdeao").ToString, 20),
                                                  Extencoes_Solar.Solar.Extencao.ExtencaoSolar.AlinT(oItem("cpf").ToString, 14),
                                                   Extencoes_Solar.Solar.Extencao.ExtencaoSolar.AlinT(oItem("rg").ToString, 10),
                                                    Extencoes_Solar.Solar.Extencao.ExtencaoSolar.AlinT(oItem("nascimento").ToString, 10))
                    Me.lstResultadoADA.Items.Add(msg)
                Next
            End If
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            VerificaDadosAldeao()
            Me._ObterRelacaoAldeoes = Nothing
        End Try

    End Sub

    Private Sub BuscarAldeias()
        Me.lstBuscaAldeia.Items.Clear()

        Dim aldeia As New DataTable()
        Try
            _ObterRelacaoAldeias = New Cadastro.BLL.ObterRelacaoAldeiasBo()

            ' Searches with id 0 and the trimmed txtBuscaAldeia text. Results go to
            ' lstBuscaAldeia, and VerificaDadosAldeiaB updates that list's label.
            aldeia = _ObterRelacaoAldeias.ObterRelacaoAldeias(0, txtBuscaAldeia.Text.Trim)

            If Not aldeia Is Nothing Then
                For Each oItem As DataRow In aldeia.Rows
                    Dim msg As String = String.Format("{0} - {1}", Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(oItem("ID").ToString, 5), Extencoes_Solar.Solar.Extencao.ExtencaoSolar.AlinT(oItem("Nome").ToString, 25))
                    Me.lstBuscaAldeia.Items.Add(msg)
                Next
            End If
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            VerificaDadosAldeiaB()
            Me._ObterRelacaoAldeias = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Prints whatever lines lstResultadoADA currently shows, so the output depends on the last
    ''' search or listing run.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim i As Integer
        Dim x_axis As Integer = 62
        Dim y_axis As Integer = 62

        Dim newfont As New Font("Arial", 13, FontStyle.Regular)

        ' Text starts at x 62 and y 162, and each next line moves down by the list's ItemHeight
        ' plus 10. With an ItemHeight of 13, the lines fall at y 162, 185 and 208.
        y_axis = y_axis + 100
        For i = 0 To lstResultadoADA.Items.Count - 1
            ' HasMorePages is never set here, so printing stops after this one page whatever the
            ' item count.
            e.Graphics.DrawString(lstResultadoADA.Items(i).ToString(), newfont, Brushes.Black, x_axis, y_axis)
            y_axis = y_axis + (lstResultadoADA.ItemHeight + 10)
        Next
    End Sub

    Private Sub BuscarAldeoes()
        Me.lstResultadoADA.Items.Clear()

        Dim aldeao As New DataTable()
        Try

            Dim pAldeia As String = ""
            Dim pAldeao As String = ""

            ' The one search box feeds either pAldeia or pAldeao, depending on the checked option.
            ' With neither option checked, both filters are empty strings.
            If optNomeAldeia.Checked Then
                pAldeia = Me.txtPesquisaALDEAO.Text.Trim()
            End If

            If optNomeAldeao.Checked Then
                pAldeao = Me.txtPesquisaALDEAO.Text.Trim()
            End If

            _ObterRelacaoAldeoes = New Cadastro.BLL.ObterRelacaoAldeoesBo

            ' The argument order is id, pAldeao, pAldeia, with id fixed at 0.
            aldeao = _ObterRelacaoAldeoes.ObterRelacaoAldeoes(0, pAldeao, pAldeia)

            If Not aldeao Is Nothing Then
                For Each oItem As DataRow In aldeao.Rows
                    'ID_Aldeao, nomeAldeao, cpf, rg, nascimento 
                    Dim msg As String = String.Format("{0} - {1} {2} {3} {4}",
                                                 Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(oItem("ID_Aldeao").ToString, 5),
                                                 Extencoes_Solar.Solar.Extencao.ExtencaoSolar.AlinT(oItem("Nomealdeao").ToString, 20),
                                                  Extencoes_Solar.Solar.Extencao.ExtencaoSolar.AlinT(oItem("cpf").ToString, 14),
                                                   Extencoes_Solar.Solar.Extencao.ExtencaoSolar.AlinT(oItem("rg").ToString, 10),
                                                    Extencoes_Solar.Solar.Extencao.ExtencaoSolar.AlinT(oItem("nascimento").ToString, 10))
                    Me.lstResultadoADA.Items.Add(msg)
                Next
            End If
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs in Finally so lblMensagemADA reflects the refilled or emptied list.
            VerificaDadosAldeao()
            _ObterRelacaoAldeoes = Nothing
        End Try

    End Sub

    Private Sub BuscarLancamentosALC()
        Me.lstResultadoALC.Items.Clear()

        Dim LANCAMENTOS As New DataTable()
        Try

            _ObterRelacaoLancamentos = New Cadastro.BLL.ObterRelacaoLancamentosBo

            ' The trimmed text of txtPesquisaALDEAOalc is the only argument passed to the launch
            ' query.
            LANCAMENTOS = _ObterRelacaoLancamentos.ObterRelacaoLancamentos(Me.txtPesquisaALDEAOalc.Text.Trim())

            If Not LANCAMENTOS Is Nothing Then
                For Each oItem As DataRow In LANCAMENTOS.Rows
                    ' Each line has id through ZeroFill width 5, Nomealdeao through AlinT width
                    ' 16, valor through AlinN width 11 then two decimals, and emissao as a short
                    ' date. A value CDate cannot read throws, stops the loop and keeps the lines
                    ' added so far.
                    Dim msg As String = String.Format("{0} - {1} {2} {3}",
                                                      Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(oItem("id").ToString, 5),
                                                      Extencoes_Solar.Solar.Extencao.ExtencaoSolar.AlinT(oItem("Nomealdeao").ToString, 16),
                                                       FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.AlinN(oItem("valor").ToString, 11), 2),
                                                       FormatDateTime(CDate(oItem("emissao").ToString), DateFormat.ShortDate))
                    Me.lstResultadoALC.Items.Add(msg)
                Next
            End If
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            ' VerificaDadosAldeaoalc shows lblMensagemALC when no launch line was added.
            VerificaDadosAldeaoalc()
            _ObterRelacaoAldeoes = Nothing
        End Try
    End Sub


    Private Sub BuscarAldeao()
        Me.lstBuscaAldeao.Items.Clear()

        Dim aldeao As New DataTable()
        Try
            _ObterRelacaoAldeoes = New Cadastro.BLL.ObterRelacaoAldeoesBo()

            ' Filters with id 0 and the trimmed txtBuscaAldeao text. Each line in lstBuscaAldeao
            ' shows ID_aldeao and Nomealdeao at widths 5 and 25.
            aldeao = _ObterRelacaoAldeoes.ObterRelacaoAldeoes(0, txtBuscaAldeao.Text.Trim)

            If Not aldeao Is Nothing Then
                For Each oItem As DataRow In aldeao.Rows
                    Dim msg As String = String.Format("{0} - {1}", Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(oItem("ID_aldeao").ToString, 5), Extencoes_Solar.Solar.Extencao.ExtencaoSolar.AlinT(oItem("Nomealdeao").ToString, 25))
                    Me.lstBuscaAldeao.Items.Add(msg)
                Next
            End If
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            VerificaDadosAldeao2()
            _ObterRelacaoAldeoes = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Each VerificaDados method shows its empty-result label only when its list box has no items
    ''' and hides it otherwise. The search methods call them from Finally.
    ''' </summary>
    Public Sub VerificaDadosAldeia()
        If lstResultado.Items.Count = 0 Then
            lblMensagemALdeia.Visible = True
        Else
            lblMensagemALdeia.Visible = False
        End If
    End Sub

    Public Sub VerificaDadosAldeao()
        If lstResultadoADA.Items.Count = 0 Then
            lblMensagemADA.Visible = True
        Else
            lblMensagemADA.Visible = False
        End If
    End Sub
    Public Sub VerificaDadosAldeaoalc()
        If lstResultadoALC.Items.Count = 0 Then
            Me.lblMensagemALC.Visible = True
        Else
            Me.lblMensagemALC.Visible = False
        End If
    End Sub

    Public Sub VerificaDadosAldeao2()

        If lstBuscaAldeao.Items.Count = 0 Then
            Me.lblMensagemBuscaAldeao.Visible = True
        Else
            Me.lblMensagemBuscaAldeao.Visible = False
        End If

    End Sub


    Public Sub VerificaDadosAldeiaB()
        If lstBuscaAldeia.Items.Count = 0 Then
            Me.lblMensagemBuscaAldeia.Visible = True
        Else
            Me.lblMensagemBuscaAldeia.Visible = False
        End If
    End Sub
#End Region

#Region "metodos Gerais"
    'PERMISSÃO USUÁRIO AO MÓDULO SELECIONADO.
    Public Function ChecarPermissaoUsuarioModulo() As DataTable
        ' Cleared first so a failed query returns Nothing instead of an earlier result.
        permissaoUsuario = Nothing
        Try
            _ObterPermissaoUsuario = New Key.BLL.ObterPermissaoUsuarioAoModuloBo()
            ' Asks for the current user's permission rows for the module SPEDBALANCO, with 0 as
            ' the last argument.
            permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "SPEDBALANCO", 0)

        Catch ex As Key.BLL.ObterPermissaoUsuarioAoModuloExceptions
            ' This exception type gets its own message. It must stay before the general Catch,
            ' because the first matching Catch wins.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.", 6)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterPermissaoUsuario = Nothing
            ' Forces a garbage collection after every permission check, whether it succeeded or
            ' not.
            System.GC.Collect()
        End Try
        Return permissaoUsuario
    End Function
#End Region

#Region "Metodo ALDEAO"


    Function GravaDadosAldeao(Optional id As Integer = 0)
        Try

            ' retorno starts as False, so the function returns False after a validation failure or
            ' any error.
            retorno = False
            ' Only direct children of TabDadosAldeoes are checked; SolarTextBox_ controls inside
            ' nested containers are not visited. A required box left blank throws before anything
            ' is saved, and the Catch shows the message.
            For Each obj As Control In TabDadosAldeoes.Controls
                Dim _obj3 As New Solar.Core.SolarTextBox_()
                If TypeOf obj Is Solar.Core.SolarTextBox_ Then
                    _obj3 = CType(obj, Solar.Core.SolarTextBox_)
                    If _obj3.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.SIM Then
                        If _obj3.Text.Trim = "" Then
                            Throw New CriarVasilhameExceptions("Você precisa informar um valor para o campo marcado como OBRIGATÓRIO!.")
                        End If
                    End If
                End If
            Next

            Dim _nascimento As DateTime? = Nothing
            ' The birth date is sent only when the picker uses the dd/MM/yyyy format; otherwise
            ' Nothing is passed. Going through FormatDateTime with ShortDate drops the time part
            ' before it is converted back to a date.
            If dtNascimentoADA.CustomFormat = "dd/MM/yyyy" Then
                _nascimento = FormatDateTime(dtNascimentoADA.Value, DateFormat.ShortDate)
            End If

            ' An iODAldeaO of 0 inserts a new record linked to iODAldeiA. Any other value updates
            ' that record with the same field list.
            If iODAldeaO = 0 Then

                _IncluirAldeao = New Cadastro.BLL.AdicionarAldeoesBo()
                'pNome, pObs, pAldeia, pNascimento, pRG, pCPF, pSexo, pParceiro, pAgCc
                retorno = _IncluirAldeao.AdicionarAldeoes(txtNomeAldeaoADA.Text.Trim(), txtObsADA.Text.Trim(), iODAldeiA, _nascimento, txtRGADA.Text.Trim,
                                                          txtCPFADA.Text.Trim, cboSexoADA.Text.Trim, cboParceiroADA.Text.Trim, txtAGCCBCOADA.Text.Trim, txtFamiliaADA.Text.Trim,
                                                           cboDesligamentoADA.Text.Trim)
                ' A False result from the BLL becomes an exception, so the user sees the same
                ' error box as for other failures.
                If retorno = True Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Tudo parece bem!!!.", "Dados incluidos com Sucesso !!!", 0)
                    frmModalGlobal.ShowDialog()
                Else
                    Throw New Exception("Não conseguimos concluir a operação !!!")
                End If
            Else
                _AlterarAldeao = New Cadastro.BLL.AlterarAldeaoBo

                retorno = _AlterarAldeao.AlterarAldeao(iODAldeaO, txtNomeAldeaoADA.Text.Trim, txtObsADA.Text.Trim, iODAldeiA, _nascimento, txtRGADA.Text.Trim,
                                                         txtCPFADA.Text.Trim, cboSexoADA.Text.Trim, cboParceiroADA.Text.Trim, txtAGCCBCOADA.Text.Trim, txtFamiliaADA.Text.Trim,
                                                         cboDesligamentoADA.Text.Trim)
                If retorno = True Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Tudo parece bem!!!.", "Dados alterados com Sucesso !!!", 0)
                    frmModalGlobal.ShowDialog()
                Else
                    Throw New Exception("Não conseguimos concluir a operação !!!")
                End If
            End If

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            _IncluirAldeao = Nothing
            _AlterarAldeao = Nothing
        End Try
        ' Returns True only when the insert or update reported success.
        Return retorno
    End Function
#End Region

End Class
