' Fills lookup fields on the people-registration form: the IBGE city code for a state and city,
' the cost-center combo, the state and city lists, and the default internal operation and
' installment form. It also opens the two search dialogs for those last two fields. Each lookup
' creates a business object, stores it in a form-level field, queries it and writes a formatted
' value into a control. Errors are shown through frmModalGlobal instead of being passed to the
' caller. The search dialogs hand back their selection through members read by class name once
' ShowDialog returns.
Imports Key.Entidades
Imports Cadastro.BLL
Imports Cadastro.BLL.ObterRelacaoCidadesBo
Imports Cadastro.BLL.ObterOperacoesInternasBo
Imports Key.BLL.CodigoIBGEBo
Imports Key.Entidades.CodigoIBGE
Imports Cadastro.BLL.ObterCodigoIBGEBo
Imports Cadastro.BLL.ObterCodigoIBGEExceprions
Imports Key.BLL
Imports System.Net.Mail
Imports RPT.Ficha.Pessoa
Imports Key.BLL.LogBo
Imports Key.Entidades.Log
Imports Extencoes_Solar.Solar.Extencao
Imports Wait.BLL.Wait
Imports Wait.BLL.WaitExceptions
Partial Public Class frmPessoas
    Inherits Form

#Region " Variaveis de Classe "

#End Region

#Region " Controles "
#End Region

#Region " Formularios "
#End Region
#Region " Classes "
#End Region
#Region " Entidades "

#End Region
#Region " Campos Customizados "






#End Region
    ''' <summary>
    ''' Clears txtIBGE before any check, so a blank argument or a failed lookup never leaves an old
    ''' code on screen. UF or city text made only of spaces counts as blank and ends the method
    ''' silently.
    ''' </summary>
    Private Sub CarregaDadosIBGE(ByVal strUF As String, ByVal strCidade As String, Optional ocultarMensagem As Boolean = False)
        Try
            txtIBGE.Text = ""

            If (strUF.Trim = "") Then
                Exit Sub
            End If

            If (strCidade.Trim = "") Then
                Exit Sub
            End If


            Dim CCod As String = ""
            Dim Apelido As String = ""
            Dim intMensagem As Integer = 0
            'Se Ibge cadastrado Carrega infos
            Try
                ObterDadosCidadesIBGE = New Cadastro.BLL.ObterCodigoIBGEBo
                ' DadosIBGE and ObterDadosCidadesIBGE are form fields, so the last lookup result
                ' stays available to other form code after this method returns.
                DadosIBGE = ObterDadosCidadesIBGE.ObterCodigoIBGE(strUF.Trim, strCidade.Trim, Apelido)
                If Not (DadosIBGE Is Nothing) Then
                    ' txtUF2 is updated only when a record is found; otherwise it keeps its
                    ' previous text while txtIBGE stays cleared.
                    txtIBGE.Text = DadosIBGE.CCid.Trim
                    txtUF2.Text = strUF

                End If
            Catch ex As Cadastro.BLL.ObterCodigoIBGEExceprions
                ' ocultarMensagem silences both handlers, so a caller can run the lookup quietly.
                ' The IBGE-specific exception gets a fixed message; any other exception reaches
                ' the outer handler and shows its own message.
                If ocultarMensagem = False Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Dados IBGE", "Problemas em Carregar Dados do IBGE", Solar.Core.MetroMessageBox.Tipo_De_Mensagem.Erro)
                    frmModalGlobal.ShowDialog()
                End If
            End Try


        Catch ex As Exception
            If ocultarMensagem = False Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Dados IBGE", ex.Message, Solar.Core.MetroMessageBox.Tipo_De_Mensagem.Erro)
                frmModalGlobal.ShowDialog()
            End If
        End Try
    End Sub

#Region " Funções & Sub-Rotinas "
    ''' <summary>
    ''' Appends to cboCCusto without clearing it first, so each extra call adds the whole list
    ''' again. ccusto is passed unchanged to the business object.
    ''' </summary>
    Public Sub RelacaoCentroDecustos(Optional ccusto As Integer = 0)
        Try

            ObterRelacaoCentroDecustos = New Cadastro.BLL.ObterRelacaoCentroDeCustosBo
            dtCentroDecustos = ObterRelacaoCentroDecustos.ObterRelacaoCentroDeCustos(ccusto)
            If Not dtCentroDecustos Is Nothing Then
                For Each CCtoCusto As DataRow In dtCentroDecustos.Rows
                    ' CInt on a row with no usable CCusto value throws, and the generic handler
                    ' below reports it as an error.
                    Dim codCusto As Integer = CInt(CCtoCusto("CCusto"))
                    Dim nomeCusto As String = CCtoCusto("NCusto").ToString
                    Me.cboCCusto.Items.Add(codCusto.ToString.ZeroFill(5) & " " & nomeCusto.ToString())
                Next
            Else
                ' A missing table becomes this specific exception so that it reaches the
                ' informational message, not the error one.
                Throw New ObterRelacaoCentroDeCustosExceptions("Não existem dados a serem exibidos, pois não há centros de custos cadastrados para sua empresa.")
            End If
        Catch ex As ObterRelacaoCentroDeCustosExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Não Existem dados para Exibição", ex.Message, Solar.Core.MetroMessageBox.Tipo_De_Mensagem.InequivocoSucesso)
            frmModalGlobal.ShowDialog()

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBox.Tipo_De_Mensagem.Erro)
            frmModalGlobal.ShowDialog()

        Finally
            ' Runs on every exit path: the business object field is released and a garbage
            ' collection is forced.
            ObterRelacaoCentroDecustos = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' The business object fills the given control itself; this method only creates it and reports
    ''' failures.
    ''' </summary>
    Private Sub CarregaLIstadeEstados(ByVal controle As Control)
        Try

            ObterRelacaoCidades = New Cadastro.BLL.ObterRelacaoCidadesBo
            ObterRelacaoCidades.ObterRelacaoEstados(controle)


        Catch ex As Cadastro.BLL.ObterRelacaoCidadesExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", "Problemas em Carregar Relação de Estados", Solar.Core.MetroMessageBox.Tipo_De_Mensagem.Erro)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro ao montar relação de Estados.", ex.Message, Solar.Core.MetroMessageBox.Tipo_De_Mensagem.Erro)
            frmModalGlobal.ShowDialog()
        End Try


    End Sub

    Private Sub CarregaLIstadeCidades(ByVal controle As Control, Optional controleUF As Control = Nothing)
        Try

            ObterRelacaoCidades = New Cadastro.BLL.ObterRelacaoCidadesBo
            ' When a UF control is given, its trimmed text is passed as the second argument;
            ' otherwise the single-argument overload is used.
            If (controleUF IsNot Nothing) Then
                ObterRelacaoCidades.ObterRelacaoCidades(controle, controleUF.Text.Trim)
            Else
                ObterRelacaoCidades.ObterRelacaoCidades(controle)
            End If

        Catch ex As Cadastro.BLL.ObterRelacaoCidadesExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", "Problemas em Carregar Relação de Cidades", Solar.Core.MetroMessageBox.Tipo_De_Mensagem.Erro)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro ao montar relação de Cidades.", ex.Message, Solar.Core.MetroMessageBox.Tipo_De_Mensagem.Erro)
            frmModalGlobal.ShowDialog()
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Three outcomes: no table raises the operations exception, which shows a message pointing to
    ''' support; an empty table raises a generic exception whose text includes idCoi; otherwise only
    ''' the first row is used.
    ''' </summary>
    Public Sub DadosDoCoiPadrao(ByVal idCoi As Integer)
        Try
            _ObterRelacaoCoi = New Cadastro.BLL.ObterOperacoesInternasBo
            Dim dtCoi As New DataTable
            dtCoi = _ObterRelacaoCoi.ObterOperacoesInternas(idCoi)
            If dtCoi Is Nothing Then
                Throw New Cadastro.BLL.ObterOperacoesInternasExceptions()
            Else
                If dtCoi.Rows.Count = 0 Then
                    Throw New Exception("Não Encontramos correspondências em sua base de dados para este parâmetro informado :" & idCoi)
                Else
                    ' Code and name are joined with two spaces here, unlike the single space used
                    ' in the cost-center combo.
                    Me.txtCCOIPadrao.Text = dtCoi.Rows(0)("CCOi").ToString.ZeroFill(5) & "  " & dtCoi.Rows(0)("NCoi").ToString
                End If
            End If
        Catch ex As Cadastro.BLL.ObterOperacoesInternasExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Operações Internas.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & "Informe o problema ao Suporte.", Solar.Core.MetroMessageBox.Tipo_De_Mensagem.Erro)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBox.Tipo_De_Mensagem.Erro)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoCoi = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as DadosDoCoiPadrao, using the installment business object and its id and Dados
    ''' columns to fill txtParc.
    ''' </summary>
    Public Sub DadosDaFDP(ByVal idFDP As Integer)
        Try
            _ObterRelacaoFormasDeParcelamento = New Cadastro.BLL.ObterFormasDeParcelamentoBo
            Dim dtFDP As New DataTable
            dtFDP = _ObterRelacaoFormasDeParcelamento.ObterFormasDeParcelamento(idFDP)
            If dtFDP Is Nothing Then
                Throw New Cadastro.BLL.ObterFormasDeParcelamentoExceptions()
            Else
                If dtFDP.Rows.Count = 0 Then
                    Throw New Exception("Não Encontramos correspondências em sua base de dados para este parâmetro informado :" & idFDP)
                Else
                    Me.txtParc.Text = dtFDP.Rows(0)("id").ToString.ZeroFill(5) & "  " & dtFDP.Rows(0)("Dados").ToString
                End If
            End If
        Catch ex As Cadastro.BLL.ObterFormasDeParcelamentoExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Cadastros de Formas de Parcelamento.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & "Informe o problema ao Suporte.", Solar.Core.MetroMessageBox.Tipo_De_Mensagem.Erro)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBox.Tipo_De_Mensagem.Erro)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoFormasDeParcelamento = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' The dialog gets this form's configuration table, user and logged-in company before it is
    ''' shown.
    ''' </summary>
    Public Sub ChamaFormPesquisaParc()
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormFDP = New frmConsultaFormasDeParcelamento
            oFormFDP.dtConfigGeral = Me.dtConfigGeral
            oFormFDP.usuario = Me.usuario
            oFormFDP.DadosEmpresaLogada = DadosEmpresaLogada
            ' Wait is closed before ShowDialog so the busy indicator does not stay up behind the
            ' modal dialog; Finally closes it again in case an exception is raised before this
            ' line.
            Wait.BLL.Wait.Close()
            oFormFDP.ShowDialog()

            ' Val gives 0 for empty or non-numeric text, so with no selection txtParc keeps its
            ' text. For example, "7" gives 7, which is greater than 0, so the field is rewritten.
            If (Val(frmConsultaFormasDeParcelamento._sIDFpg) > 0) Then
                Me.txtParc.Text = frmConsultaFormasDeParcelamento._sIDFpg.ToString.ZeroFill(5) & "  " & frmConsultaFormasDeParcelamento._sDadosFpg.ToString
            End If
            ' Selection and focus are applied whether or not a value was picked.
            Me.txtParc.SelectAll()
            Me.txtParc.Focus()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBox.Tipo_De_Mensagem.Erro)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same sequence as ChamaFormPesquisaParc, applied to the internal-operation dialog and
    ''' txtCCOIPadrao.
    ''' </summary>
    Public Sub ChamaFormPesquisaCOI()
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormCOI = New frmCOnsultaCOI
            oFormCOI.dtConfigGeral = Me.dtConfigGeral
            oFormCOI.usuario = Me.usuario
            oFormCOI.DadosEmpresaLogada = DadosEmpresaLogada
            Wait.BLL.Wait.Close()
            oFormCOI.ShowDialog()

            ' The selection is read through the frmCOnsultaCOI class name, not through oFormCOI. A
            ' _sCCoi that Val turns into 0 leaves txtCCOIPadrao unchanged.
            If (Val(frmCOnsultaCOI._sCCoi) > 0) Then
                Me.txtCCOIPadrao.Text = frmCOnsultaCOI._sCCoi.ToString.ZeroFill(5) & "  " & frmCOnsultaCOI._sNcoi.ToString
            End If
            Me.txtCCOIPadrao.SelectAll()
            Me.txtCCOIPadrao.Focus()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBox.Tipo_De_Mensagem.Erro)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
End Class
