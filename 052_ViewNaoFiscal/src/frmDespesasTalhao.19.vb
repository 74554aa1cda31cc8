' Event handlers for a form whose tabs hold a document search, a rain-entry page and a chart.
' Switching tabs clears or reloads each page. The person fields use a "code  name" text format,
' and pressing Enter looks the code up or opens a person search. Lookups fill the shared
' dtVendedor table, or leave their result in oFormPessoa, and both are read straight after the
' call. On the rain page, Enter moves through the fields in order and ends in
' PicSalvarChuva_Click, which validates the input, saves through AdicionarChuvaBo and reloads the
' rain list.
Imports Cadastro.BLL
Imports Vendas.BLL
Imports View.Cadastros
Imports Solar.Core
Imports Solar.Form.Base
Imports System.Data.SqlClient
Imports Key.Entidades
Imports Key.BLL
Imports Key.EmpresaBLL
Imports Extencoes_Solar.Solar.Extencao
Imports Key.LOG
Imports Cadastro.BLL.Classes.Extencoes
Imports Loguin.BLL.LoguinBO
Imports GENERIC.BLL
Imports Wait.BLL

Partial Public Class frmDespesasTalhao
    Inherits System.Windows.Forms.Form

#Region "enum"
    ''' <summary>
    ''' Search-field selector; nothing shown here reads it.
    ''' </summary>
    Public Enum oQueBuscar
        NCLifor
        CCLifor
        Doc
        Origem
        Valor
        Status
        CCOi
        CVEND
        NCOI
        OBS
        Veiculo
    End Enum
    Public Enum TipoParametro
        Documento
        NomeCliente
        Valor
        Obs
        NVeic
    End Enum
    Public Enum Canceladas
        Sim
        Nao
        Todos
    End Enum
    Public Enum TipoPessoa
        Cliente
        Fornecedor
        Funcionario
        Todos
    End Enum
    Public Class ProdEs
        Public Property CProd As Integer
        Public Property Saldo As Double
        Public Property Retirado As Double
        Public Property id As Integer
        Public Property completo As Boolean
        Public Property Doc As String
        Public Property Baixar As Double
    End Class
#End Region

    ''' <summary>
    ''' Printing needs a loaded document, signalled by blPesquisando; without one the user only gets
    ''' a message telling them to search first.
    ''' </summary>
    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        'Carrega o documento na tabSF
        If blPesquisando Then
            Call ImprimirDocumento2()
        Else
            frmModalGlobal = New MetroMessageBox("Buscar um Documento antes.", "Este recurso só está habilitado para documentos já EMITIDOS e autorizados." & vbCrLf & "Então pesquise um documento para iniciar a impressão dele !!!")
            frmModalGlobal.ShowDialog()
        End If

    End Sub
    ''' <summary>
    ''' Each tab is prepared on entry. Index 1 clears the controls and runs the listing through
    ''' Button9_Click. Index 0 focuses Edit when btnEditar.Tag is "sim", otherwise New. Index 2
    ''' resets the rain form and reloads its list. Index 3 only clears the controls.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        If TabControl1.SelectedIndex = 1 Then
            txtParametro1.Focus()
            LimparControles(False, 0)
            Button9_Click(Nothing, Nothing)
        ElseIf TabControl1.SelectedIndex = 0 Then
            ' Focus follows whether a document is open for editing: btnEditar.Tag is checked
            ' against "sim".
            If btnEditar.Tag Is "sim" Then
                btnEditar.Focus()
            Else
                btnNovo.Focus()
            End If
        ElseIf TabControl1.SelectedIndex = 2 Then
            tabChuva.SelectedIndex = 0
            ' "0,00" uses a comma decimal separator, and it fails the positive-quantity check in
            ' PicSalvarChuva_Click, so a value must be typed before saving.
            txtQuant_Chuva.Text = "0,00"
            txtResponsavel_chuva.Text = ""
            txtTalhao_Chuva.Text = ""
            Fazenda_Chuva.Text = ""
            dtDiaChuva.Value = FormatDateTime(Now, DateFormat.ShortDate)
            txtObsChuva.Text = ""
            ' The list is rebuilt before VerificaGridChuva runs, so the check sees the current
            ' rows.
            RelacionaChuva()
            VerificaGridChuva()
            Fazenda_Chuva.Focus()
        ElseIf TabControl1.SelectedIndex = 3 Then
            Call LimparControles(False, 0)
        End If
    End Sub
    ''' <summary>
    ''' Runs the main listing; TabControl1_SelectedIndexChanged also calls this handler directly
    ''' with Nothing arguments.
    ''' </summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Call Relaciona()

    End Sub
    ''' <summary>
    ''' Handling DataError, even with an empty body, keeps the grid from showing its default error
    ''' dialog for bad cell values.
    ''' </summary>
    Private Sub dgvChuva_DataError(sender As Object, e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvChuva.DataError
        Try

        Catch ex As Exception

        End Try
    End Sub
    Private Sub dgvProdutos_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgvProdutos.DataError
        Try

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Disabling on the first tick makes this timer fire once each time it is enabled.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        Timer3.Enabled = False
    End Sub
    ''' <summary>
    ''' Same single-tick pattern as Timer3.
    ''' </summary>
    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        Timer4.Enabled = False
    End Sub
    ''' <summary>
    ''' Handles txtCTalhao despite its name; when apenasoVendedorPodealteraroDocumento is set, the
    ''' field is disabled as soon as it gains focus.
    ''' </summary>
    Private Sub txtCVend_Enter(sender As Object, e As EventArgs) Handles txtCTalhao.Enter
        If apenasoVendedorPodealteraroDocumento Then
            txtCTalhao.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Enter resolves the operator. A numeric prefix such as "00012  Name" gives Val("00012") = 12,
    ''' which is looked up with RelacaoVendedor(12, True). Empty text opens the employee search
    ''' instead.
    ''' </summary>
    Private Sub txtOperador_KeyDown(sender As Object, e As KeyEventArgs) Handles txtOperador.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim iCodigo As Integer = 0
            If txtOperador.Text.Trim <> "" Then
                Try
                    If Val(ExtencaoSolar.Left(txtOperador.Text.Trim, 5)) > 0 Then
                        iCodigo = Val(ExtencaoSolar.Left(txtOperador.Text.Trim, 5))
                        RelacaoVendedor(iCodigo, True)
                        If dtVendedor.Rows.Count > 0 Then
                            ' Rewrites the field in the standard format: the code zero-filled to
                            ' five digits, two spaces, then the name from the first matching row.
                            txtOperador.Text = ZeroFill(dtVendedor.Rows(0).Item("CClifor").ToString, 5) & "  " & dtVendedor.Rows(0).Item("NClifor").ToString
                        Else
                            frmModalGlobal = New MetroMessageBox("Este não é um VENDEDOR.", "Para fazer este procedimento você precisa selecionar um funcionário que tenha vínculos na empresa como vendedor." & vbCrLf & "Se o problema persistir." & vbCrLf & "Informe ao Suporte.")
                            frmModalGlobal.ShowDialog()
                            txtOperador.Text = ""
                            txtOperador.Enabled = True
                        End If
                        ' tm2 is enabled after every numeric lookup, whether or not it found a
                        ' row.
                        tm2.Enabled = True
                    Else
                        If Val(ExtencaoSolar.Left(txtOperador.Text.Trim, 5)) > 0 Then
                            ChamaFormPesquisaPessoa(TipoPessoa.Funcionario, True)
                        Else
                            frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes um Vendedor.")
                            frmModalGlobal.ShowDialog()
                        End If
                    End If

                Catch ex As Exception
                    ' Any lookup failure is reported with the exception text, and the field keeps
                    ' what was typed.
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)

                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ChamaFormPesquisaPessoa(TipoPessoa.Funcionario, True)

            End If

        End If
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ImprimirDocumento()
    End Sub
    Private Sub txtOperador_TextChanged(sender As Object, e As EventArgs) Handles txtOperador.TextChanged

    End Sub
    Private Sub txtCTalhao_TextChanged(sender As Object, e As EventArgs) Handles txtCTalhao.TextChanged

    End Sub
    Private Sub Label19_Click(sender As Object, e As EventArgs) Handles Label19.Click

    End Sub
    Private Sub Fazenda_Chuva_TextChanged(sender As Object, e As EventArgs) Handles Fazenda_Chuva.TextChanged
    End Sub
    ''' <summary>
    ''' When leaving the field with no operator loaded in dtVendedor, focus moves on to txtCTalhao.
    ''' </summary>
    Private Sub txtOperador_Leave(sender As Object, e As EventArgs) Handles txtOperador.Leave
        If dtVendedor.Rows.Count = 0 Then
            txtCTalhao.Focus()
        End If

    End Sub
    Private Sub Fazenda_Chuva_Leave(sender As Object, e As EventArgs) Handles Fazenda_Chuva.Leave
    End Sub
    Private Sub txtTalhao_Chuva_Leave(sender As Object, e As EventArgs) Handles txtTalhao_Chuva.Leave

    End Sub
    ''' <summary>
    ''' Resolves the rain talhão the same way as the operator field, but calls RelacaoVendedor with
    ''' False. On success it sets dtTalhao to dtVendedor and moves to the date.
    ''' </summary>
    Private Sub txtTalhao_Chuva_KeyDown(sender As Object, e As KeyEventArgs) Handles txtTalhao_Chuva.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim iCodigo As Integer = 0
            If txtTalhao_Chuva.Text.Trim <> "" Then
                Try
                    If Val(ExtencaoSolar.Left(txtTalhao_Chuva.Text.Trim, 5)) > 0 Then
                        iCodigo = Val(ExtencaoSolar.Left(txtTalhao_Chuva.Text.Trim, 5))
                        RelacaoVendedor(iCodigo, False)
                        If dtVendedor.Rows.Count > 0 Then
                            txtTalhao_Chuva.Text = ZeroFill(dtVendedor.Rows(0).Item("CClifor").ToString, 5) & "  " & dtVendedor.Rows(0).Item("NClifor").ToString
                            ' dtTalhao is set to the lookup result so later steps can read the
                            ' selected talhão.
                            dtTalhao = dtVendedor
                        Else
                            frmModalGlobal = New MetroMessageBox("Este não é um LOCAL (fazer cadastro em cadastro de pessoas como se fosse cadastrar um .", "Para fazer este procedimento você precisa selecionar um funcionário que tenha vínculos na empresa como vendedor." & vbCrLf & "Se o problema persistir." & vbCrLf & "Informe ao Suporte.")
                            frmModalGlobal.ShowDialog()
                            txtTalhao_Chuva.Text = ""
                            txtTalhao_Chuva.Enabled = True
                        End If

                        ' Focus moves to the date even when the lookup found nothing and the field
                        ' was cleared.
                        dtDiaChuva.Focus()
                    Else
                        If Val(ExtencaoSolar.Left(txtTalhao_Chuva.Text.Trim, 5)) > 0 Then
                            ChamaFormPesquisaPessoa(TipoPessoa.Funcionario, False)
                            ' After the search form closes, the choice is read from oFormPessoa;
                            ' an empty NClifor means nothing was picked and the text is left as
                            ' is.
                            If oFormPessoa.NClifor.ToString <> "" Then
                                txtTalhao_Chuva.Text = ZeroFill(oFormPessoa.CClifor.ToString, 5) & "  " & oFormPessoa.NClifor.ToString
                            End If
                            dtTalhao = dtVendedor
                        Else
                            frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes um Local (cadastrado como funcionário em cadastro de pessoas).")
                            frmModalGlobal.ShowDialog()
                        End If
                    End If

                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)

                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ChamaFormPesquisaPessoa(TipoPessoa.Funcionario, False)
                If oFormPessoa.NClifor.ToString <> "" Then
                    txtTalhao_Chuva.Text = ZeroFill(oFormPessoa.CClifor.ToString, 5) & "  " & oFormPessoa.NClifor.ToString
                End If
                dtTalhao = dtVendedor
            End If
        End If
    End Sub
    ''' <summary>
    ''' Validates quantity, talhão, farm/unit and person responsible in that order, stopping at the
    ''' first failure, then saves through AdicionarChuvaBo.
    ''' </summary>
    Private Sub PicSalvarChuva_Click(sender As Object, e As EventArgs) Handles PicSalvarChuva.Click
        Try
            ' Reset first so a success from an earlier save cannot trigger the success path in
            ' Finally.
            retorno = False
            ' isNumero of the quantity must be positive, so both 0 and the default "0,00" are
            ' rejected.
            If isNumero(txtQuant_Chuva.Text) <= 0 Then
                frmModalGlobal = New MetroMessageBox("Erro.", "Informe uma quantidade/volume de chuva.", 2)
                frmModalGlobal.ShowDialog()
                txtQuant_Chuva.Focus()
                Exit Sub
            End If
            If txtTalhao_Chuva.Text.Trim = "" Then
                If Not Val(ExtencaoSolar.Left(txtTalhao_Chuva.Text.Trim, 5)) > 0 Then
                    frmModalGlobal = New MetroMessageBox("Erro.", "Informe um talhão.", 2)
                    frmModalGlobal.ShowDialog()
                    txtTalhao_Chuva.Focus()
                    Exit Sub
                End If

            End If

            If Fazenda_Chuva.Text.Trim = "" Then
                If Not Val(ExtencaoSolar.Left(Fazenda_Chuva.Text.Trim, 5)) > 0 Then
                    frmModalGlobal = New MetroMessageBox("Erro.", "Informe uma unidade/fazenda.", 2)
                    frmModalGlobal.ShowDialog()
                    txtQuant_Chuva.Focus()
                    Exit Sub
                End If

            End If
            If txtResponsavel_chuva.Text.Trim = "" Then
                frmModalGlobal = New MetroMessageBox("Erro.", "Informe o responsável pela aplicação.", 2)
                frmModalGlobal.ShowDialog()
                txtResponsavel_chuva.Focus()
                Exit Sub

            End If

            _AdicionarChuva = New AdicionarChuvaBo

            ' Codes and names are split from the "code  name" text. For "00007  Sede", Left(…, 5)
            ' gives "00007", and Val of that gives 7. Mid from character 6 returns everything
            ' after the five-digit code, capped at 100 characters. The date is passed in
            ' short-date form.
            retorno = _AdicionarChuva.AdicionarChuva(isNumero(txtQuant_Chuva.Text), FormatDateTime(dtDiaChuva.Value, DateFormat.ShortDate), Val(ExtencaoSolar.Left(txtTalhao_Chuva.Text.Trim, 5)), Mid(txtTalhao_Chuva.Text.Trim, 6, 100), Val(ExtencaoSolar.Left(Fazenda_Chuva.Text.Trim, 5)), Mid(Fazenda_Chuva.Text.Trim, 6, 100), txtResponsavel_chuva.Text.Trim, txtObsChuva.Text.Trim)
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            ' Finally also runs after the early Exit Sub of a failed check. The form is only
            ' cleared on a successful save.
            If retorno Then
                Wait.BLL.Wait.Close()
                frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Registro criado com Sucesso !!!", 0)
                frmModalGlobal.ShowDialog()
                txtQuant_Chuva.Text = "0,00"
                txtResponsavel_chuva.Text = ""
                txtTalhao_Chuva.Text = ""
                txtObsChuva.Text = ""
                Fazenda_Chuva.Text = ""
                ' Resets the date to today, the same default used when the tab is entered.
                dtDiaChuva.Value = FormatDateTime(Now, DateFormat.ShortDate)
            End If
            ' The list is reloaded and focus returned to the farm field after every attempt,
            ' including a failed check. This replaces the focus the check had set on the bad
            ' field.
            _AdicionarChuva = Nothing
            RelacionaChuva()
            Fazenda_Chuva.Focus()
        End Try
    End Sub
    ''' <summary>
    ''' Enter on the farm/unit field: a numeric code prefix is resolved with RelacaoPessoa(code, "")
    ''' and focus moves to the talhão. Empty text opens a search over all person types and writes
    ''' the choice back in "code  name" format.
    ''' </summary>
    Private Sub Fazenda_Chuva_KeyDown(sender As Object, e As KeyEventArgs) Handles Fazenda_Chuva.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim iCodigo As Integer = 0
            If Fazenda_Chuva.Text.Trim <> "" Then
                Try
                    If Val(ExtencaoSolar.Left(Fazenda_Chuva.Text.Trim, 5)) > 0 Then
                        iCodigo = Val(ExtencaoSolar.Left(Fazenda_Chuva.Text.Trim, 5))
                        RelacaoPessoa(iCodigo, "")
                        txtTalhao_Chuva.Focus()
                    Else
                        If Val(ExtencaoSolar.Left(Fazenda_Chuva.Text.Trim, 5)) > 0 Then
                            ChamaFormPesquisaPessoa(TipoPessoa.Todos, False)
                            If oFormPessoa.NClifor.ToString <> "" Then
                                Fazenda_Chuva.Text = ZeroFill(oFormPessoa.CClifor.ToString, 5) & "  " & oFormPessoa.NClifor.ToString
                            End If
                        Else
                            frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes uma Fazenda/Unidade.")
                            frmModalGlobal.ShowDialog()
                        End If
                    End If

                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)

                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ' Like the other search calls, the chosen person is read from oFormPessoa after
                ' the search form closes.
                ChamaFormPesquisaPessoa(TipoPessoa.Todos, False)
                If oFormPessoa.NClifor.ToString <> "" Then
                    Fazenda_Chuva.Text = ZeroFill(oFormPessoa.CClifor.ToString, 5) & "  " & oFormPessoa.NClifor.ToString
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Swaps the save icon while the mouse is over it; MouseLeave restores the original image.
    ''' </summary>
    Private Sub PicSalvarChuva_MouseHover(sender As Object, e As EventArgs) Handles PicSalvarChuva.MouseHover
        PicSalvarChuva.Image = My.Resources.add16Vermelho
    End Sub
    Private Sub PicSalvarChuva_MouseLeave(sender As Object, e As EventArgs) Handles PicSalvarChuva.MouseLeave
        PicSalvarChuva.Image = My.Resources.add16Preto1
    End Sub
    ''' <summary>
    ''' The Enter chain on the rain page runs farm, talhão, date, quantity, responsible, observation
    ''' and then save. This step goes from the date to the quantity.
    ''' </summary>
    Private Sub dtDiaChuva_KeyDown(sender As Object, e As KeyEventArgs) Handles dtDiaChuva.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtQuant_Chuva.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Quantity to responsible in the Enter chain.
    ''' </summary>
    Private Sub txtQuant_Chuva_KeyDown(sender As Object, e As KeyEventArgs) Handles txtQuant_Chuva.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtResponsavel_chuva.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Opens the print preview of the Chart4 chart.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Chart4.Printing.PrintPreview()
    End Sub
    Private Sub dtFimChuva_ValueChanged(sender As Object, e As EventArgs) Handles dtFimChuva.ValueChanged

    End Sub
    Private Sub txtResponsavel_chuva_TextChanged(sender As Object, e As EventArgs) Handles txtResponsavel_chuva.TextChanged

    End Sub
    Private Sub txtObsChuva_TextChanged(sender As Object, e As EventArgs) Handles txtObsChuva.TextChanged

    End Sub
    ''' <summary>
    ''' Responsible to observation in the Enter chain.
    ''' </summary>
    Private Sub txtResponsavel_chuva_KeyDown(sender As Object, e As KeyEventArgs) Handles txtResponsavel_chuva.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtObsChuva.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter on the last rain field saves by calling the save handler directly with Nothing
    ''' arguments.
    ''' </summary>
    Private Sub txtObsChuva_KeyDown(sender As Object, e As KeyEventArgs) Handles txtObsChuva.KeyDown
        If e.KeyCode = Keys.Enter Then
            PicSalvarChuva_Click(Nothing, Nothing)
        End If
    End Sub
End Class
