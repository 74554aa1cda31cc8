' Saves, deletes and lists fleet-control movements for company vehicles. GravarDados checks
' required fields, then picks insert or update from the "sim"/"nao" strings in the Tag of btnNovo
' and btnEditar, calls the matching business object and writes a log line on success.
' ExcluirVeiculoCliente deletes by a record id. Relaciona queries movements, binds them to
' dgGestao and totals their values; when given an id it loads that record into the edit fields. It
' also writes "Código :" plus a five-digit id into lblCVeic, which is where the other two methods
' read the id back. Business objects are created inside each call and set to Nothing afterwards.
Imports Extencoes_Solar.Solar.Extencao
Imports Key.LOG
Imports Key.BLL
Imports Key.Entidades
Imports System.Security
Imports System.Environment
Imports Cadastro.BLL
Imports Loguin.BLL

Partial Public Class frmMeuVeic
    Inherits System.Windows.Forms.Form

#Region "_IncluirMovimento_ControleFrota"

    ''' <summary>
    ''' Returns the shared retorno flag. If the two Tags match neither the insert pair nor the edit
    ''' pair, no business call runs and False comes back without any message.
    ''' </summary>
    Function GravarDados() As Boolean

        ' Reset first so every failure path, including exceptions shown in the Catch blocks,
        ' returns False.
        retorno = False

        Try

            ''Primeiro Passo, Verificar Campos Obrigatórios
            Dim festaDadosDigitados = Me.pnCadastros.Controls.OfType(Of Solar.Core.SolarTextBox_)()


            ' Only SolarTextBox_ controls placed directly in pnCadastros are checked. A blank or
            ' all-space required box throws AdicionarCentroDeCustoExceptions, which neither
            ' specific Catch handles, so it reaches the generic "Erro." dialog.
            For Each txtText As Solar.Core.SolarTextBox_ In festaDadosDigitados

                If txtText.MEUObrigatorio = Solar.Core.bool.True Then
                    If txtText.Text.Trim = "" Then
                        Throw New AdicionarCentroDeCustoExceptions("Você precisa informar um valor para o campo marcado como OBRIGATÓRIO!.")
                    End If
                End If

            Next

            Dim id As Integer = 0

            ' Insert mode is Novo "sim" with Editar "nao"; edit mode is the reverse. The same test
            ' is repeated at each stage below.
            If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                _IncluirMovimento_ControleFrota = New IncluirMovimento_ControleFrotaBo
            ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                _AlterarMovimento_ControleFrota = New AlterarMovimento_ControleFrotaBo

                ' Takes the last five characters of the label Relaciona fills, e.g. "Código
                ' :00042" gives "00042" and id 42. Text that is not numeric fails the implicit
                ' conversion and lands in the generic Catch.
                id = Strings.Right(Me.lblCVeic.Text.Trim, 5)


                ' Zero means no saved record has been loaded into the form yet.
                If Val(id) = 0 Then
                    Throw New AlterarVeiculoClienteExceptions("Você precisa selecionar antes um Veículo/Bem de Cliente CADASTRADO para prosserguir !!!.")
                End If
            End If


            If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then


                Dim cdata As Date? = Nothing
                ' Relaciona sets CustomFormat to " " when a record has no warranty date, so a
                ' blank picker sends Nothing instead of the picker's current value.
                If txtDGarantia.Text <> " " Then
                    cdata = FormatDateTime(txtDGarantia.Value, DateFormat.ShortDate)
                End If

                Dim kmu As Double = isNumero(Me.txtKM_U.Text.Trim)
                Dim kmr As Double = isNumero(Me.txtKM_R.Text.Trim)

                ' Vehicle and employee codes come from the first five characters of the
                ' "00012-Name" text that Relaciona builds, e.g. "00012-Truck" gives 12. HR_R is
                ' passed before HR_U here and in the update call.
                retorno = _IncluirMovimento_ControleFrota.IncluirMovimento_ControleFrota(Val(ExtencaoSolar.Left(Me.txtCVeic.Text.Trim, 5)), FormatDateTime(Me.dtDMov.Value, DateFormat.ShortDate), Me.txtDoc.Text.Trim, Me.cboTipo.Text.Trim, kmu, kmr, Me.txtHR_R.Text.Trim, Me.txtHR_U.Text.Trim, Me.txtProduto.Text.Trim, Me.cboUN.Text.Trim, isNumero(Me.txtVUnit.Text.Trim), isNumero(Me.txtTotal.Text.Trim), cdata, Val(ExtencaoSolar.Left(Me.txtCFUnc.Text.Trim, 5)), isNumero(Me.txtQuant.Text.Trim))
            Else
                If btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then

                    Dim cdata As Date? = Nothing
                    If txtDGarantia.Text <> " " Then
                        cdata = FormatDateTime(txtDGarantia.Value, DateFormat.ShortDate)
                    End If

                    Dim kmu As Double = isNumero(Me.txtKM_U.Text.Trim)
                    Dim kmr As Double = isNumero(Me.txtKM_R.Text.Trim)

                    ' Same argument list as the insert, with the record id placed first.
                    retorno = _AlterarMovimento_ControleFrota.AlterarMovimento_ControleFrota(id, Val(ExtencaoSolar.Left(Me.txtCVeic.Text.Trim, 5)), FormatDateTime(Me.dtDMov.Value, DateFormat.ShortDate), Me.txtDoc.Text.Trim, Me.cboTipo.Text.Trim, kmu, kmr, Me.txtHR_R.Text.Trim, Me.txtHR_U.Text.Trim, Me.txtProduto.Text.Trim, Me.cboUN.Text.Trim, isNumero(Me.txtVUnit.Text.Trim), isNumero(Me.txtTotal.Text.Trim), cdata, Val(ExtencaoSolar.Left(Me.txtCFUnc.Text.Trim, 5)), isNumero(Me.txtQuant.Text.Trim))
                End If
            End If

            ' A False result becomes a mode-specific exception so the matching Catch shows the
            ' dialog.
            If retorno = False Then
                If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then

                    Throw New AdicionarVeiculoClienteExceptions("Não conseguimos completar a operação !!!.")


                ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then

                    Throw New AlterarVeiculoClienteExceptions("Não conseguimos completar a operação !!!.")
                End If
            Else

                If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then

                    _log = New KeyLog
                    ' The log entry gets a fields key of user code, user name and the prepared
                    ' short date. The message itself is pipe-separated: action and vehicle, user,
                    ' Windows user name and full timestamp.
                    Dim fields As String = Me.usuario.CUsuario & "-" & Me.usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(DateTime.Now, DateFormat.ShortDate).ToString)


                    msgLog = "Incluiu nova movimentação de Veículo da Empresa " & Me.txtCVeic.Text.Trim & "|" & Me.usuario.CUsuario & "-" & Me.usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(DateTime.Now, DateFormat.GeneralDate)

                    ' The log is written under the LOG subfolder of _pathApp.
                    _log.Log(_pathApp & "\LOG\", msgLog, fields)

                    _log = Nothing
                    GC.Collect()
                ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then

                    _log = New KeyLog
                    Dim fields As String = Me.usuario.CUsuario & "-" & Me.usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(DateTime.Now, DateFormat.ShortDate).ToString)

                    msgLog = "Alterou movimentação de Veículo da Empresa " & id & "-" & Me.txtCVeic.Text.Trim & "|" & Me.usuario.CUsuario & "-" & Me.usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(DateTime.Now, DateFormat.GeneralDate)

                    _log.Log(_pathApp & "\LOG\", msgLog, fields)


                    _log = Nothing
                    GC.Collect()


                End If
            End If


        Catch aa As AdicionarVeiculoClienteExceptions
            ' A failed insert is reported under the "Faltam Informações!." title with dialog type
            ' 6.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Faltam Informações!.", aa.Message, 6, 0, "", "")
            frmModalGlobal.ShowDialog()
        Catch ea As AlterarVeiculoClienteExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Tem que ter iniciado antes uma pesquisa.", ea.Message, 6, 0, "", "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception

            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Only the business object of the current mode is released. The Tags are read again
            ' here, so this relies on them not changing during the save.
            If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                _IncluirMovimento_ControleFrota = Nothing
            ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                _AlterarMovimento_ControleFrota = Nothing
            End If
            GC.Collect()
        End Try

        Return retorno
    End Function

    ''' <summary>
    ''' No return type is declared, so the result is an Object holding retorno.
    ''' </summary>
    Function ExcluirVeiculoCliente()

        retorno = False

        Try

            Dim id As Integer = 0
            ' Same five-character id extraction as GravarDados, from the label that Relaciona
            ' sets.
            id = Strings.Right(Me.lblCVeic.Text.Trim, 5)


            If Val(id) = 0 Then
                Throw New ExcluirVeiculoClienteExceptions("Você precisa selecionar antes um Veículo CADASTRADO para prosserguir !!!.")
            End If


            _Deletar_Movimento_ControleFrota = New Deletar_Movimento_ControleFrotaBo

            ' The delete uses only the id; the vehicle text is used only in the log message.
            retorno = _Deletar_Movimento_ControleFrota.Deletar_Movimento_ControleFrota(id)


            If retorno = False Then
                Throw New ExcluirVeiculoClienteExceptions("Não conseguimos completar a operação !!!.")
            Else


                _log = New KeyLog
                Dim fields As String = Me.usuario.CUsuario & "-" & Me.usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(DateTime.Now, DateFormat.ShortDate).ToString)

                msgLog = "Excluiu Movimentação  de Veículo da Empresa " & id & "-" & Me.txtCVeic.Text.Trim & "|" & Me.usuario.CUsuario & "-" & Me.usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(DateTime.Now, DateFormat.GeneralDate)

                _log.Log(_pathApp & "\LOG\", msgLog, fields)

                _log = Nothing
                GC.Collect()
            End If

        Catch ev As ExcluirVeiculoClienteExceptions
            ' Both the "no record selected" case and a failed delete arrive here.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Faltam Informações!.", ev.Message, 6, 0, "", "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "")
            frmModalGlobal.ShowDialog()
        End Try


        Return retorno
    End Function

#End Region

#Region "_ObterObterControledaFrota"

    ''' <summary>
    ''' With id 0, the query uses the search filters on the form. With id greater than 0, the
    ''' filters are cleared and the first returned row fills the edit fields.
    ''' </summary>
    Sub Relaciona(Optional ByVal id As Integer = 0)

        Try


            Dim vTipoLancam As String = ""
            Dim vTpDataF As String = "DMov"

            ' Index 1 makes dtInicio/dtFim filter the warranty date; any other index filters the
            ' movement date, and the other date pair stays Nothing.
            If cbomovimento.SelectedIndex = 1 Then
                vTpDataF = "DGarantia"

            End If

            Dim vDMovi As Date? = Nothing
            Dim vDMovf As Date? = Nothing

            Dim vDGaraI As Date? = Nothing
            Dim vDGaraf As Date? = Nothing

            If vTpDataF.Trim = "DMov" Then
                vDMovi = FormatDateTime(Me.dtInicio.Value, DateFormat.ShortDate)
                vDMovf = FormatDateTime(Me.dtFim.Value, DateFormat.ShortDate)
            Else
                vDGaraI = FormatDateTime(Me.dtInicio.Value, DateFormat.ShortDate)
                vDGaraf = FormatDateTime(Me.dtFim.Value, DateFormat.ShortDate)
            End If


            ' Index 0, or any index outside 1 to 7, leaves the type filter as an empty string.
            Select Case cboTipoLanc.SelectedIndex
                Case 1
                    vTipoLancam = "COMBUSTÍVEL"
                Case 2
                    vTipoLancam = "PEÇAS/PNEUS"
                Case 3
                    vTipoLancam = "IMPOSTOS"
                Case 4
                    vTipoLancam = "SEGUROS"
                Case 5
                    vTipoLancam = "REVISÃO"
                Case 6
                    vTipoLancam = "MÃO DE OBRA"
                Case 7
                    vTipoLancam = "OUTROS"
            End Select

            ''Verifica Qual parametro do Veiculos
            Dim vdescricao As String = ""
            Dim vcdocumento As String = ""
            Dim vplaca As String = ""
            Dim vvalorunit As Double = 0.0
            Dim vprodutoservico As String = ""
            Dim vnomefun As String = ""

            ' Each check is independent, so only the value of a checked option gets the parameter
            ' text; the unchecked ones stay empty or 0.
            If optNVeic.Checked = True Then vdescricao = Me.txtParametro.Text.Trim
            If optDoc.Checked = True Then vcdocumento = Me.txtParametro.Text.Trim
            If optPlaca.Checked = True Then vplaca = Me.txtParametro.Text.Trim
            If optValor.Checked = True Then vvalorunit = isNumero(Me.txtParametro.Text.Trim)
            If optProdutoOuServico.Checked = True Then vprodutoservico = Me.txtParametro.Text.Trim
            If optnFunc.Checked = True Then vnomefun = Me.txtParametro.Text.Trim


            _ObterObterControledaFrota = New ObterControledaFrotaBo


            ' The grid is bound to an empty table before the query, so it shows no rows if the
            ' query throws.
            dtRelacao = New DataTable
            dgGestao.DataSource = dtRelacao


            If id > 0 Then
                vdescricao = ""
                vplaca = ""
                vTipoLancam = ""
                vprodutoservico = ""
                vDMovi = Nothing
                vDMovf = Nothing
                vDGaraI = Nothing
                vDGaraf = Nothing
                vnomefun = ""
                vvalorunit = 0.0
            End If


            ' Positional arguments: the twelfth is left empty and the record id goes thirteenth.
            dtRelacao = _ObterObterControledaFrota.ObterControledaFrota(vdescricao, vplaca, vcdocumento, vTipoLancam, vprodutoservico, vDMovi, vDMovf, vnomefun, vDGaraI, vDGaraf, vvalorunit, , id)


            dgGestao.DataSource = dtRelacao


            Dim tv As Double = 0

            If dtRelacao.Rows.Count > 0 Then

                ' Sums VTot over all returned rows with no row filter; with no rows tv stays 0.
                tv = dtRelacao.Compute("SUM(VTot)", "").ToString


            End If

            Me.txtDevolucao.Text = FormatNumber(tv, 2)

            ' Assumes the id query returned at least one row; otherwise Rows(0) throws and the
            ' generic Catch shows it.
            If id > 0 Then

                ' The zero-padded id written here is what GravarDados and ExcluirVeiculoCliente
                ' read back with Strings.Right(..., 5).
                lblCVeic.Text = "Código :" & ZeroFill(dtRelacao.Rows(0).Item("id").ToString, 5)
                Me.txtCVeic.Text = dtRelacao.Rows(0).Item("CVeic").ToString

                ' DadosVeiculo is called with the raw vehicle code, and dtVeiculo is read right
                ' after it.
                DadosVeiculo(Val(Me.txtCVeic.Text))
                If dtVeiculo.Rows.Count > 0 Then
                    Me.txtCVeic.Text = ZeroFill(dtVeiculo.Rows(0).Item("CVeic").ToString, 5) & "-" & dtVeiculo.Rows(0).Item("NVeic").ToString
                    Me.txtPlaca.Text = dtVeiculo.Rows(0).Item("Placa").ToString
                    Me.txtHR_U.Text = dtRelacao.Rows(0).Item("HR_U").ToString
                    Me.txtKM_U.Text = dtRelacao.Rows(0).Item("KM_U").ToString
                    Me.txtKM_R.Text = dtRelacao.Rows(0).Item("KM_R").ToString
                    ' Starts at "0,00" so the field keeps that value when the summary query below
                    ' returns no rows.
                    Me.txtMG.Text = "0,00"


                    If Val(ExtencaoSolar.Left(Me.txtCVeic.Text.Trim, 5)) > 0 Then

                        _ObterObterControledaFrota = New ObterControledaFrotaBo

                        Dim dt As New DataTable

                        dgGestao.DataSource = dt

                        ' Summary call: the vehicle code goes in the twelfth position, with True
                        ' fourteenth. The first row's "total" column fills txtMG.
                        dt = _ObterObterControledaFrota.ObterControledaFrota(, , , , , , , , , , , Val(ExtencaoSolar.Left(Me.txtCVeic.Text.Trim, 5)), , True)
                        If dt.Rows.Count > 0 Then

                            Me.txtMG.Text = FormatNumber(dt.Rows(0).Item("total").ToString, 2)
                        End If

                        _ObterObterControledaFrota = Nothing


                    End If

                End If

                Me.txtCFUnc.Text = dtRelacao.Rows(0).Item("CFunc").ToString

                ' DadosPessoa runs with True, and dtPessoa is read right after it to rebuild the
                ' "code-name" text.
                DadosPessoa(Val(Me.txtCFUnc.Text), True)

                If dtPessoa.Rows.Count > 0 Then
                    Me.txtCFUnc.Text = ZeroFill(dtPessoa.Rows(0).Item("CCLifor").ToString, 5) & "-" & dtPessoa.Rows(0).Item("NCLifor").ToString
                End If

                Me.txtDoc.Text = dtRelacao.Rows(0).Item("Doc").ToString

                dtDMov.Text = FormatDateTime(dtRelacao.Rows(0).Item("DMov").ToString, DateFormat.ShortDate)

                ' A missing or invalid warranty date sets CustomFormat to " ", which GravarDados
                ' treats as no date.
                If IsDate(dtRelacao.Rows(0).Item("DGarantia").ToString) Then
                    txtDGarantia.CustomFormat = "dd/MM/yyyy"
                    txtDGarantia.Text = FormatDateTime(dtRelacao.Rows(0).Item("DGarantia").ToString, DateFormat.ShortDate)
                Else
                    txtDGarantia.CustomFormat = " "
                End If

                Me.cboTipo.Text = dtRelacao.Rows(0).Item("Tipo").ToString
                Me.cboUN.Text = dtRelacao.Rows(0).Item("UN").ToString
                Me.txtProduto.Text = dtRelacao.Rows(0).Item("Produto_Servico").ToString
                Me.txtQuant.Text = FormatNumber(isNumero(dtRelacao.Rows(0).Item("Quant").ToString), 2)
                Me.txtVUnit.Text = FormatNumber(isNumero(dtRelacao.Rows(0).Item("VUN").ToString), 2)
                Me.txtTotal.Text = FormatNumber(isNumero(dtRelacao.Rows(0).Item("VTOT").ToString), 2)


                ' Distance is KM_R minus KM_U, divided by the quantity. For example, 10500 - 10000
                ' = 500 with quantity 50 gives 10,00.
                Dim CVrr As Double = FormatNumber((isNumero(Me.txtKM_R.Text.Trim) - isNumero(Me.txtKM_U.Text.Trim)), 2)

                ' When the distance is zero or negative, txtMedia is not updated and keeps its
                ' previous text.
                If CVrr > 0 Then

                    Dim med As Double = CVrr / isNumero(Me.txtQuant.Text.Trim)
                    Me.txtMedia.Text = FormatNumber(med, 2)
                End If


            End If



        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "")
            frmModalGlobal.ShowDialog()
        Finally
            ' VerificaDados runs after every call, whether the query succeeded or failed.
            VerificaDados()
        End Try

    End Sub


#End Region

End Class
