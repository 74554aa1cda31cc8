' Event handlers for the internal operation (COI) form. Pressing Enter in a code box either loads
' the record for that number or opens a lookup form. The links tab lists links between the chosen
' operation, a source CFOP, a destination CFOP and a CST, and clicks on its grid cells create,
' toggle or delete those links. Each successful change is appended to a log under _pathApp\LOG\
' with the application user and the Windows user name. The links tab expects lblCCoi to hold a
' chosen operation number, and the CST grid expects both CFOP boxes to start with a four-digit
' code.
Imports Cadastro.BLL
Imports System.Windows.Forms
Imports System.Drawing
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports Loguin.Entidades
Imports Key.LOG
Imports Solar.Core

Partial Public Class frmCOI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' On Enter, the first five characters of the trimmed text go through Val. For "00123 - Vendas"
    ''' that gives 123, and DadosDaConta loads that account. An empty box or a non-numeric start
    ''' opens the account search form instead. Any exception is shown in a modal error box rather
    ''' than propagated.
    ''' </summary>
    Private Sub txtCCONTA_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCCONTA.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim codigo As Integer = 0
            If (txtCCONTA.Text.Trim() <> "") Then
                Try
                    ' Val reads leading digits and stops at the first other character, so "12 - X"
                    ' cut to "12 - " yields 12, while "ABC" yields 0 and falls through to the
                    ' search form.
                    If Val(txtCCONTA.Text.Trim.Left(5)) > 0 Then
                        codigo = Val(txtCCONTA.Text.Trim.Left(5))
                        DadosDaConta(codigo)
                    Else
                        ChamaFormPesquisaContaGerencial()
                    End If
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ChamaFormPesquisaContaGerencial()
            End If
        End If
    End Sub

    ''' <summary>
    ''' After clearing, the data panel is disabled so editing needs another press of New, and focus
    ''' goes to that button.
    ''' </summary>
    Private Sub btnLimpar_Click(sender As Object, e As EventArgs) Handles btnLimpar.Click
        LimparControles(True, 0)
        pnCadastros.Enabled = False
        btnNovo.Focus()
    End Sub

    ''' <summary>
    ''' A wait indicator covers construction of the chart-of-accounts form. The form is opened
    ''' non-modally with the current session context copied into it. The indicator closes right
    ''' after Show because Show does not block.
    ''' </summary>
    Private Sub SolarUIButtonRodape2_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape2.Click
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim f As New frmPlanoDeContaGerencial
        ' This assignment goes through the type name rather than through the instance f, unlike
        ' the properties set below.
        frmPlanoDeContaGerencial.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        f.dtConfigGeral = dtConfigGeral
        f._pathApp = _pathApp
        f.executavelUninfe = executavelUninfe
        f.permissaoUsuario = permissaoUsuario
        f.usuario = usuario
        f.DadosEmpresaLogada = DadosEmpresaLogada
        f.LinhaConexao = LinhaConexao
        f.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        f.ShowInTaskbar = True
        f.Show()
        Wait.BLL.Wait.Close()
    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Unlike the account box, the CST code is passed to DadosDaCST as trimmed text with no numeric
    ''' parsing. An empty box opens the CST search form.
    ''' </summary>
    Private Sub txtCSTTP_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCSTTP.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim codigo As String = ""
            If (txtCSTTP.Text.Trim() <> "") Then
                Try
                    If txtCSTTP.Text.Trim() <> "" Then
                        codigo = Trim(txtCSTTP.Text.Trim)
                        DadosDaCST(codigo)
                    Else
                        ChamaFormPesquisaCST()
                    End If
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ChamaFormPesquisaCST()
            End If
        End If
    End Sub

    Private Sub tabDados_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabDados.SelectedIndexChanged
        ' Tab index 2 is the links tab. If the label still shows the default code 00000, no
        ' operation has been chosen, so the user is sent back to tab 0. Otherwise the header gets
        ' the number extracted from lblCCoi, the CST grid and existing links are reloaded, and
        ' focus moves to the source CFOP box.
        If tabDados.SelectedIndex = 2 Then 'Seleciona Aba Vínculos
            If lblCCoi.Text.Trim() = "Operação Interna Código :00000" Then
                frmModalGlobal = New MetroMessageBox("Atenção !!!.", "Primeiro você precisa escolher uma Operação Interna.", 6)
                frmModalGlobal.ShowDialog()
                tabDados.SelectedIndex = 0 'Volto pra aba de Dados Gerais
                Return
            Else
                lblOCOi.Text = "VÍNCULOS PRONTOS PARA UTILIZAR PARA A (OPERAÇÃO INTERNA) COI : " & lblCCoi.Text.PegaNUmerodeumaString
                CARREGA_ST()
                CARREGACOI_CFOP()
                txtCFOPDE.Focus() 'Setando Foco
            End If
        End If
    End Sub

    ''' <summary>
    ''' Restores the black trash icon in column 4 when the pointer leaves that cell. The guard skips
    ''' header cells (index -1) and the new-row placeholder.
    ''' </summary>
    Private Sub dgVinculos_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles dgVinculos.CellMouseLeave

        If e.RowIndex < 0 OrElse dgVinculos.Rows(e.RowIndex).IsNewRow OrElse e.ColumnIndex < 0 Then
            Exit Sub
        Else
            If e.ColumnIndex = 4 Then
                dgVinculos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Preto
            End If
        End If
    End Sub

    ''' <summary>
    ''' Swaps column 4 to the red trash icon while the pointer is over it, with the same guards as
    ''' the leave handler so the pair stays symmetric.
    ''' </summary>
    Private Sub dgVinculos_CellMouseEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgVinculos.CellMouseEnter

        If e.RowIndex < 0 OrElse dgVinculos.Rows(e.RowIndex).IsNewRow OrElse e.ColumnIndex < 0 Then
            Exit Sub
        Else
            If e.ColumnIndex = 4 Then
                dgVinculos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Vermeho
            End If
        End If
    End Sub

    ''' <summary>
    ''' Draws a zero-padded row number in the row header. The number is padded to the digit count of
    ''' RowCount, so with 150 rows row 7 is drawn as "007". The header grows to text width plus 20
    ''' pixels when narrower and never shrinks. The text is placed 15 pixels in from the row's left
    ''' edge and centred vertically. Exceptions are swallowed so a paint failure does not break grid
    ''' rendering.
    ''' </summary>
    Private Sub dgVinculos_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles dgVinculos.RowPostPaint
        Try
            Dim strRowNumber As String = (e.RowIndex + 1).ToString()
            While strRowNumber.Length < dgVinculos.RowCount.ToString().Length
                strRowNumber = "0" & strRowNumber
            End While

            Dim tamanhoTexto As SizeF = e.Graphics.MeasureString(strRowNumber, Me.Font)

            If dgVinculos.RowHeadersWidth < CInt(tamanhoTexto.Width + 20) Then
                dgVinculos.RowHeadersWidth = CInt(tamanhoTexto.Width + 20)
            End If
            Dim b As Brush = SystemBrushes.ControlText
            e.Graphics.DrawString(strRowNumber, Me.Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + (e.RowBounds.Height - tamanhoTexto.Height) / 2)

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same row-number painting as the links grid, applied to the CST grid with its own row count
    ''' and header width.
    ''' </summary>
    Private Sub dgCST_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles dgCST.RowPostPaint
        Try
            Dim strRowNumber As String = (e.RowIndex + 1).ToString()
            While strRowNumber.Length < dgCST.RowCount.ToString().Length
                strRowNumber = "0" & strRowNumber
            End While

            Dim tamanhoTexto As SizeF = e.Graphics.MeasureString(strRowNumber, Me.Font)

            If dgCST.RowHeadersWidth < CInt(tamanhoTexto.Width + 20) Then
                dgCST.RowHeadersWidth = CInt(tamanhoTexto.Width + 20)
            End If
            Dim b As Brush = SystemBrushes.ControlText
            e.Graphics.DrawString(strRowNumber, Me.Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + (e.RowBounds.Height - tamanhoTexto.Height) / 2)

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' On Enter in the source CFOP box, a positive leading number loads that CFOP through
    ''' DadosDoCFOP. A non-numeric start shows a prompt to select a CFOP. An empty box opens the
    ''' CFOP search with 0, which marks the source box.
    ''' </summary>
    Private Sub txtCFOPDE_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCFOPDE.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim codigo As Integer = 0
            If (txtCFOPDE.Text.Trim() <> "") Then
                Try
                    If Val(txtCFOPDE.Text.Trim.Left(5)) > 0 Then
                        codigo = Val(txtCFOPDE.Text.Trim.Left(5))
                        DadosDoCFOP(codigo)
                    Else
                        If Val(txtCFOPDE.Text.Trim.Left(5)) > 0 Then
                            ChamaFormPesquisaCFOP(0)
                        Else
                            frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes um CFOP.", 6)
                            frmModalGlobal.ShowDialog()
                        End If
                    End If
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ChamaFormPesquisaCFOP(0)
            End If
            ' The box is then rewritten from the first row of dtCFOP as a four-digit zero-filled
            ' code, " - ", and the trimmed name, so 5102 becomes "5102 - ...". This reads the
            ' table that the load or search just filled.
            txtCFOPDE.Text = dtCFOP.Rows(0)("CCFOP").ToString.ZeroFill(4) & " - " & dtCFOP.Rows(0)("nCFOP").ToString.Trim
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the source CFOP handler for the destination box. It passes 1 to the CFOP search
    ''' and rewrites txtCFOPFE from dtCFOP.
    ''' </summary>
    Private Sub txtCFOPFE_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCFOPFE.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim codigo As Integer = 0
            If (txtCFOPFE.Text.Trim() <> "") Then
                Try
                    If Val(txtCFOPFE.Text.Trim.Left(5)) > 0 Then
                        codigo = Val(txtCFOPFE.Text.Trim.Left(5))
                        DadosDoCFOP(codigo)
                    Else
                        If Val(txtCFOPFE.Text.Trim.Left(5)) > 0 Then
                            ChamaFormPesquisaCFOP(1)
                        Else
                            frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes um CFOP.", 6)
                            frmModalGlobal.ShowDialog()
                        End If
                    End If
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ChamaFormPesquisaCFOP(1)
            End If
            txtCFOPFE.Text = dtCFOP.Rows(0)("CCFOP").ToString.ZeroFill(4) & " - " & dtCFOP.Rows(0)("nCFOP").ToString.Trim
        End If
    End Sub

    ''' <summary>
    ''' Column 2 is the CST selection checkbox. A click flips the clicked row and clears every other
    ''' row, so at most one CST stays marked. It then checks whether a link exists for the operation
    ''' number, the first four characters of each CFOP box and the CST. That existence flag is
    ''' passed with a final 0 to CadastraOuDescadastraVinculo.
    ''' </summary>
    Private Sub dgCST_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgCST.CellClick

        If e.RowIndex < 0 OrElse dgCST.Rows(e.RowIndex).IsNewRow OrElse e.ColumnIndex < 0 Then
            Exit Sub
        Else
            Try
                If (e.ColumnIndex = 2) Then
                    Dim x As Boolean = CBool(dgCST.Rows(e.RowIndex).Cells("SelecionarCST").Value)
                    Dim CST1 As Integer = CInt(dgCST.Rows(e.RowIndex).Cells("CST").Value.ToString)


                    If (x = True) Then
                        dgCST.Rows(e.RowIndex).Cells("SelecionarCST").Value = False
                    Else
                        dgCST.Rows(e.RowIndex).Cells("SelecionarCST").Value = True
                    End If
                    Dim cont1 As Integer = 0
                    Dim cont2 As Integer = e.RowIndex
                    ' cont1 tracks the loop position so only the clicked row keeps its new value.
                    For Each Row As DataGridViewRow In dgCST.Rows
                        If (cont1 = cont2) Then
                        Else
                            Row.Cells("SelecionarCST").Value = False
                        End If
                        cont1 += 1
                    Next
                    Dim verifica As Boolean = False
                    ' Left(4) takes the code part of text such as "5102 - Venda", which is the
                    ' format the CFOP handlers write into these boxes.
                    verifica = VerificaSeTenhoVinculo(CInt(lblCCoi.Text.Trim.PegaNUmerodeumaString), txtCFOPDE.Text.Trim.Left(4), txtCFOPFE.Text.Trim.Left(4), CStr(CST1))
                    retorno = CadastraOuDescadastraVinculo(CInt(lblCCoi.Text.Trim.PegaNUmerodeumaString), txtCFOPDE.Text.Trim.Left(4), txtCFOPFE.Text.Trim.Left(4), CStr(CST1), verifica, 0)
                    ' On success, razao is built from the user code, the user name and the short
                    ' date passed through PreparaStringNFe. The message records the operation, the
                    ' CST, both CFOP texts, the user, the Windows user name and a full timestamp,
                    ' separated by "|".
                    If (retorno = True) Then
                        _log = New KeyLog
                        'gerando o log, pegando data, hora, Usuário, Computador - Usuário
                        Dim razao As String = CStr(usuario.CUsuario) & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now(), DateFormat.ShortDate).ToString.PreparaStringNFe(True, True)
                        msgLog = "Alterou Vínculos Operação Interna " & lblCCoi.Text.Trim.PegaNUmerodeumaString & " CST : " & CST1 & "-" & txtCFOPDE.Text.Trim & "-" & txtCFOPFE.Text.Trim &
                            "|" + CStr(usuario.CUsuario) + "-" + usuario.NUsuario + "|" + System.Environment.UserName + "|" + FormatDateTime(Date.Now(), DateFormat.GeneralDate)

                        _log.Log(_pathApp & "\LOG\", msgLog, razao)
                        _log = Nothing
                        GC.Collect()
                    Else
                        ' When the link call returns False, focus goes back to the source CFOP box
                        ' with its text selected for re-entry.
                        If (txtCFOPDE.Text.Trim = "") And (txtCFOPDE.Text.Trim = "") Then
                            frmModalGlobal = New MetroMessageBox("Erro ESPERADO.", "Antes você precisa escolher os CFOP's", 2)
                            frmModalGlobal.ShowDialog()
                        End If
                        txtCFOPDE.Focus()
                        txtCFOPDE.SelectAll()
                    End If
                End If
            Catch ex As Exception
                frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
                frmModalGlobal.ShowDialog()
            Finally
                ' The Finally block reloads the links grid whether the call succeeded, returned
                ' False or threw, so the grid reflects the stored state.
                CARREGACOI_CFOP()
            End Try
        End If
    End Sub

    Private Sub txtCSTTP_TextChanged(sender As Object, e As EventArgs) Handles txtCSTTP.TextChanged

    End Sub

    Private Sub lstResultado_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstResultado.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Column 4 deletes a link after confirmation, and clicks on other columns copy that link's
    ''' CFOPs into the two boxes. Deletion uses the row's ID through ExcluirCOICFOPBo. On success it
    ''' logs the change and removes the row locally, and the links are reloaded afterwards in either
    ''' case.
    ''' </summary>
    Private Sub dgVinculos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgVinculos.CellClick
        If e.RowIndex < 0 OrElse dgVinculos.Rows(e.RowIndex).IsNewRow OrElse e.ColumnIndex < 0 Then
            Exit Sub
        Else
            If e.ColumnIndex = 4 Then
                If dgVinculos.CurrentRow.IsNewRow = False Then
                    frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Vínculo ?", 5)
                    frmModalGlobal.ShowDialog()
                    ' Only No leaves the handler. Yes, or any other dialog result, continues to
                    ' the deletion.
                    Select Case frmModalGlobal.DialogResult
                        Case System.Windows.Forms.DialogResult.Yes
                        Case System.Windows.Forms.DialogResult.No
                            Me.Select()
                            Exit Sub
                    End Select
                    Dim IDInserido As Integer = CInt(dgVinculos.Rows(e.RowIndex).Cells("ID").Value.ToString)
                    Try
                        _ExcluirCOICFOP = New ExcluirCOICFOPBo
                        retorno = _ExcluirCOICFOP.ExcluirCOICFOP(IDInserido)
                    Catch ex As Exception
                        frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
                        frmModalGlobal.ShowDialog()
                    End Try
                    If (retorno = True) Then
                        _log = New KeyLog
                        'gerando o log, pegando data, hora, Usuário, Computador - Usuário
                        Dim razao As String = CStr(usuario.CUsuario) & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now(), DateFormat.ShortDate).ToString.PreparaStringNFe(True, True)
                        msgLog = "Excluiu Vínculos Operação Interna " & lblCCoi.Text.Trim.PegaNUmerodeumaString & " ID : " & IDInserido & "|" +
                            CStr(usuario.CUsuario) + "-" + usuario.NUsuario + "|" + System.Environment.UserName + "|" + FormatDateTime(Date.Now(), DateFormat.GeneralDate)

                        _log.Log(_pathApp & "\LOG\", msgLog, razao)
                        _log = Nothing
                        GC.Collect()
                        ' The row is removed from the grid immediately, and the CARREGACOI_CFOP
                        ' call below then rebuilds the grid from storage.
                        dgVinculos.Rows.RemoveAt(dgVinculos.CurrentRow.Index)
                        dgVinculos.Refresh()
                    End If
                End If
                CARREGACOI_CFOP()
            Else
                ' The source code is zero-filled to four digits and the destination is copied as
                ' stored. Both are followed by the same NCFOP column, matching the "code - name"
                ' format that the CST click parses with Left(4).
                txtCFOPDE.Text = dgVinculos.Rows(e.RowIndex).Cells("CCFOPDE").Value.ToString.ZeroFill(4) & " - " & dgVinculos.Rows(e.RowIndex).Cells("NCFOP").Value.ToString
                txtCFOPFE.Text = dgVinculos.Rows(e.RowIndex).Cells("CCFOPFE").Value.ToString & " - " & dgVinculos.Rows(e.RowIndex).Cells("NCFOP").Value.ToString
            End If
        End If
    End Sub

End Class
