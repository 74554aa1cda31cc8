' Partial form class for payroll entries that lets the borderless window be dragged by its title
' picture, label or menu bar, and builds and shows a printable payroll statement from the grid.
' The three pairs of drag handlers share one drag flag and one cursor offset, so a press on any of
' those controls followed by moves on the same control repositions the window. The print routine
' gathers the logged-in company, the period and each grid line into typed report tables and hands
' them as one DataSet to the report viewer. Other members open a lookup dialog for a debit
' management account, load that account's data into dtContas, and request a random document number
' for payables.
Partial Public Class frmFolhadePagamento
    Inherits System.Windows.Forms.Form

    Public WithEvents txtSalReg As Solar.Core.SolarTextBox_
    Private WithEvents MetroLabel128 As Solar.Core.SolarLabel
    Private WithEvents SolarLabel1 As Solar.Core.SolarLabel
    Public frmModalGlobal As New Form
    Private retorno As Boolean = False
    Private temSalarionoGrid As Boolean = True
    Private lancousalario As Boolean = False
    Public filtro As String = ""
    Public aOrigemAp As String = ""
    Public aContaGerencial As Integer = 0
    Public dtRelacao As New DataTable
    Public dtPessoa As New DataTable
    Public dtHP As New DataTable
    Public dtMonta As New DataTable
    Public dtApagar As New DataTable
    Public dtContas As New DataTable
    Public dtServicosTec As New DataTable
    Public dsDadosDocumento As New DataSet
    Private dgvTMP As New DataGridView
    Public dv As New DataView

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Métodos Para mover o Formulario e Redimensionar "
    ''' <summary>
    ''' Shared by all three drag handler pairs; set on MouseDown and cleared on MouseUp, so
    ''' MouseMove only moves the form while a button is held on one of those controls.
    ''' </summary>
    Private drag As Boolean = False

    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            ' Subtracting the offset saved on MouseDown keeps the grab point under the cursor:
            ' with Left 100 and cursor X 130 the offset is 30, and a move to X 180 puts Left at
            ' 150.
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        ' Stores the cursor's distance from the form's top-left corner so later moves shift the
        ' window without jumping.
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub



    Private Sub NsLabel1_MouseUp(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub NsLabel1_MouseDown(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub


    Private Sub SolarPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

#End Region

    ''' <summary>
    ''' Builds three report tables (company, parameters, payroll lines), shows a wait box during the
    ''' work, and opens the print viewer; any error closes the wait box and shows its message
    ''' instead.
    ''' </summary>
    Public Sub imprimirFLUXO()
        Wait.BLL.Wait.Show("Aguarde... Processando informações.")
        Try

            dtEmpresa = New RPT.Ficha.Pessoa.dsFolha.dtEmpresaDataTable
            dtParametro = New RPT.Ficha.Pessoa.dsFolha.dtParametrosDataTable
            dtfolha = New RPT.Ficha.Pessoa.dsFolha.dtFolhaDataTable

            Dim ds As New DataSet
            Dim drEmp As DataRow = dtEmpresa.NewRow()
            drEmp("NEmpr") = DadosEmpresaLogada.NEmpr.ToString.Trim
            drEmp("Fant") = DadosEmpresaLogada.Fant.ToString.Trim
            drEmp("End") = DadosEmpresaLogada.End.ToString.Trim
            drEmp("Bair") = DadosEmpresaLogada.Bair.ToString.Trim
            drEmp("Cid") = DadosEmpresaLogada.Cid.ToString.Trim
            drEmp("UF") = DadosEmpresaLogada.UF.ToString.Trim
            drEmp("Cep") = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.FormataCEP(DadosEmpresaLogada.Cep.ToString.Trim)
            drEmp("Fone") = DadosEmpresaLogada.Fone.ToString.Trim
            drEmp("Email") = DadosEmpresaLogada.email.ToString.Trim
            ' The tax ID is stripped of formatting and checked as a CNPJ; if that check fails it
            ' is formatted as a CPF.
            If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ValidaCNPJ(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(DadosEmpresaLogada.CGC.ToString.Trim, True, True)) Then
                drEmp("CGC") = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.FormataCNPJ(DadosEmpresaLogada.CGC.ToString.Trim)
            Else
                drEmp("CGC") = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.FormataCPF(DadosEmpresaLogada.CGC.ToString.Trim)
            End If
            drEmp("IE") = DadosEmpresaLogada.IE.ToString.Trim

            dtEmpresa.Rows.Add(drEmp)
            dtEmpresa.AcceptChanges()
            Dim tmp As String = _pathApp

            Dim dr As DataRow = dtParametro.NewRow()
            ' Takes seven characters from the fourth character of the start date's text; with a
            ' two-digit day and separator first, this leaves month and year as the competence.
            dr("compet") = Mid(dtInicio.Value, 4, 7)
            dtParametro.Rows.Add(dr)
            dtParametro.AcceptChanges()

            Dim saldoap As String
            ' Drops the fixed label prefix so only the amount text of the period balance reaches
            ' the report.
            saldoap = lblSaldo.Text.Replace("Saldo do Período R$ : ", "")

            ' Starts at index 1, so grid row 0 never becomes a detail line; its Saldo cell is
            ' instead read for every line as the SAN value. A row that throws, for example when
            ' dtPessoa is empty or a cell is Nothing, is left out silently and the loop goes on.
            For index As Integer = 1 To dgvFolha.Rows.Count - 1
                Try
                    Dim drfolha As DataRow = dtfolha.NewRow()

                    drfolha("CPF") = dtPessoa.Rows(0).Item("CPF").ToString.Trim
                    ' The client/employee box is read as a 5-character code, one separator
                    ' character, then the name starting at character 7.
                    drfolha("CFunc") = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)

                    drfolha("NFunc") = Mid(txtCClifor.Text.Trim, 7, 100) 'NFunc
                    drfolha("Cargo") = dtPessoa.Rows(0).Item("Cargo").ToString.Trim 'Cargo

                    drfolha("Dent") = dtPessoa.Rows(0).Item("DEnt").ToString.Trim
                    ' Overwrites the raw value set just above, so the stored entry date is the
                    ' short-date format.
                    drfolha("Dent") = FormatDateTime(dtPessoa.Rows(0).Item("DEnt").ToString.Trim, DateFormat.ShortDate)
                    drfolha("CHp") = dgvFolha.Rows(index).Cells("CHp").Value.ToString
                    drfolha("Obs") = dgvFolha.Rows(index).Cells("Obs").Value.ToString
                    drfolha("Credito") = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgvFolha.Rows(index).Cells("Credito").Value.ToString)
                    drfolha("Debito") = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgvFolha.Rows(index).Cells("Debito").Value.ToString)
                    drfolha("SalNor") = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtSalNor.Text.Trim)
                    drfolha("SAN") = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgvFolha.Rows(0).Cells("Saldo").Value.ToString)

                    drfolha("SaldoAP") = saldoap
                    dtfolha.Rows.Add(drfolha)
                    dtfolha.AcceptChanges()

                Catch ex As Exception

                End Try
            Next

            ds = Nothing
            ds = New DataSet

            ' The three typed tables are the data the viewer receives; the final argument and
            ' labels passed below set how it titles and lays out the report.
            ds.Tables.Add(dtfolha)
            ds.Tables.Add(dtEmpresa)
            ds.Tables.Add(dtParametro)

            Wait.BLL.Wait.Show("Aguarde... Montando Formulário.")

            Dim frmAp = New RPT.Ficha.Pessoa.frmPrinterFolha
            frmAp.executavelUninfe = executavelUninfe
            frmAp = New RPT.Ficha.Pessoa.frmPrinterFolha(_pathApp, usuario, DadosEmpresaLogada, LinhaConexao, "Movimento ", "(Financeiro). ", "Movimento Financeiro", True, "", Nothing, dtConfigGeral, ds, 2)
            frmAp.ShowInTaskbar = False
            Wait.BLL.Wait.Close()
            frmAp.Show()

        Catch ex As Exception
            Wait.BLL.Wait.Close()
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the management account lookup preset to debit and analytic accounts with banks
    ''' excluded, and stores the chosen code in aContaGerencial.
    ''' </summary>
    Public Sub ChamaFormPesquisaContas()

        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormContas = New frmConsultaContaGerencial With {
            .dtConfigGeral = dtConfigGeral,
            .usuario = usuario,
            .DadosEmpresaLogada = DadosEmpresaLogada
        }

            oFormContas.cboClass.Text = "DÉBITO"
            oFormContas.cboTipo.Text = "ANALÍTICA"
            oFormContas._bancos = False

            Wait.BLL.Wait.Close()
            oFormContas.ShowDialog()
            ' Closing the dialog without a choice leaves CCOnta as Nothing; the Exit Sub still
            ' runs the Finally block, and aContaGerencial keeps its previous value.
            If oFormContas.CCOnta Is Nothing Then
                Exit Sub
            Else
                ' Only a code whose numeric value is above zero is accepted; it is zero-filled to
                ' five digits before being stored.
                If Val(oFormContas.CCOnta) > 0 Then
                    aContaGerencial = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(oFormContas.CCOnta.ToString.Trim, 5)
                End If
            End If

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Loads the account relation for one account into dtContas; the optional flag decides whether
    ''' failures are shown to the user or swallowed.
    ''' </summary>
    Public Sub RelacaoContas(ByVal CConta As Integer, Optional ByVal mostrarErro As Boolean = True) 'True - Mostra Erros / False - Omite Erros
        Try


            ' A zero or negative code returns at once and leaves dtContas as it was.
            If Val(CConta) <= 0 Then
                Exit Sub

            End If

            _ObterRelacaoContas = New Cadastro.BLL.ObterRelacaoContaGerencialBo

            dtContas = _ObterRelacaoContas.ObterRelacaoContaGerencial(0, CConta, "", "", "", "", "", "D", "A", "", False, "")

            ' A Nothing result is turned into the specific exception so it gets the dedicated
            ' message below rather than the generic one.
            If dtContas Is Nothing Then
                Throw New Cadastro.BLL.ObterRelacaoContaGerencialExceptions
            End If

        Catch ex As Cadastro.BLL.ObterRelacaoContaGerencialExceptions
            If mostrarErro = True Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Contas Gerenciais.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & Chr(13) & Chr(10) & _
                                                            "Informe o problema ao Suporte.",  2)
                frmModalGlobal.ShowDialog()
            End If

        Catch ex As Exception

            If mostrarErro = True Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message,  2)
                frmModalGlobal.ShowDialog()
            End If

        Finally

            ' The business object is released and a collection forced after every call, whether it
            ' succeeded or failed.
            _ObterRelacaoContas = Nothing
            GC.Collect()

        End Try
    End Sub

    ''' <summary>
    ''' Asks the financial layer for a random origin number under the "APAGAR" kind; on failure it
    ''' shows the message and returns an empty string, so callers must treat an empty result as no
    ''' number.
    ''' </summary>
    Public Function GeraCodigoDoc() As String

        Dim ret As String = String.Empty

        Dim verificarseonumeroorigem_est_jautilizada As New Financeiro.BLL.VerificarSeoNumeroOrigemEstaUsadoBo
        Try


            Dim dtRet As String = ""
            dtRet = verificarseonumeroorigem_est_jautilizada.ObterNumeroRandonico("APAGAR")

            ret = dtRet
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            verificarseonumeroorigem_est_jautilizada = Nothing
        End Try


        Return ret
    End Function

End Class
