' Runs the DRE parameter form's two grids: a model grid (dgModelo) whose rows can be edited, and a
' result grid (dgDre). Both grids get the same styling, zero-padded row numbers painted in the row
' header, and bold cells for rows that have no account code and no matrix account. Clicking a
' model row copies its fields into the edit controls, and a click on column 6 deletes it after
' confirmation. Double-clicking a matrix row sets toCriando and strContaMatrizReduzir to start a
' reduction, and a successful btnAddModelo_Click resets both. The save, remove and define buttons
' check flags in the first row of permissaoUsuario before calling their helpers and reloading the
' list.
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Solar.Core
Imports Solar.Core.ConnectionStringHelper
Imports EmailUnidanfe.BLL
Imports VIew.Cadastros
Imports System.Data.SqlClient
Imports System.Data.OleDb

Partial Public Class frmParametro
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Applies the shared grid look to dgDre. AutoGenerateColumns is turned off, so a bound source
    ''' only fills columns already defined on the grid. GridColor is set twice, and the later Silver
    ''' value is the one that remains.
    ''' </summary>
    Private Sub PFormataGridViewDre()


        With dgDre
            .AllowUserToResizeColumns = True
            .AutoGenerateColumns = False
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells

            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 11, FontStyle.Bold)
            End With

            .GridColor = Color.Blue

            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 11, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black

            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
            .GridColor = Color.Silver
            'Row Header Cell Style
            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 11, FontStyle.Bold)
            End With


        End With

    End Sub

    ''' <summary>
    ''' Shows lblMensagemDre when dgDre has no rows. RowCount includes the new-row placeholder when
    ''' adding rows is allowed.
    ''' </summary>
    Private Sub VerificaDadosDataGridDre()

        If dgDre.RowCount = 0 Then
            lblMensagemDre.Visible = True
        Else
            lblMensagemDre.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Draws a 1-based row number in the row header, padded with zeros to the digit count of
    ''' RowCount. For example, with 120 rows, index 4 becomes "5" and then "005". The header only
    ''' ever widens, to the text width plus 20, and the number is drawn 15 pixels in and centred
    ''' vertically. Any exception is swallowed so a failed paint never breaks the grid.
    ''' </summary>
    Private Sub dgDre_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgDre.RowPostPaint
        Try
            Dim s As String = Convert.ToString(e.RowIndex + 1)

            While s.Length < dgDre.RowCount.ToString().Length
                s = "0" & s
            End While

            ' Measures with the form's Font, the same font DrawString uses below, so the width
            ' check and the drawing agree.
            Dim size As SizeF = e.Graphics.MeasureString(s, Font)

            If dgDre.RowHeadersWidth < CInt(size.Width + 20) Then
                ' The numbers aren't showing completely. Increase the header width.
                dgDre.RowHeadersWidth = CInt(size.Width + 20)
            End If

            Dim b As Brush = SystemBrushes.ControlText
            e.Graphics.DrawString(s, Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - size.Height) / 2))
        Catch ex As Exception

        End Try
      
    End Sub

    ''' <summary>
    ''' Styles each cell as it is formatted. On a selected row the font becomes regular and the
    ''' selection colour coral. The description and value blocks below replace the font again for
    ''' their own columns, so the regular font only stays on the other columns.
    ''' </summary>
    Private Sub dgDre_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgDre.CellFormatting
        Dim DataGridView1 As DataGridView = TryCast(sender, DataGridView)

        If DataGridView1.Rows(e.RowIndex).Selected Then
            e.CellStyle.Font = New Font(e.CellStyle.Font, FontStyle.Regular)

            e.CellStyle.SelectionBackColor = Color.Coral

        End If

        If e.ColumnIndex = dgDre.Columns("DescricaoCDre").Index Then

            Dim celula As DataGridViewCell = dgDre.Rows(e.RowIndex).Cells(e.ColumnIndex)

            ' A row with neither CContaCDre nor daContaMatrizCDre is shown as a heading in bold 12
            ' pt. Any other row uses regular 12 pt.
            If dgDre.Rows(e.RowIndex).Cells("CContaCDre").Value.ToString = "" AndAlso dgDre.Rows(e.RowIndex).Cells("daContaMatrizCDre").Value.ToString = "" Then
                e.CellStyle.Font = New Font("Segoe UI", 12, FontStyle.Bold)
            Else
                e.CellStyle.Font = New Font("Segoe UI", 12, FontStyle.Regular)
            End If

        End If

        If e.ColumnIndex = dgDre.Columns("ValorCDre").Index Then

            Dim celula As DataGridViewCell = dgDre.Rows(e.RowIndex).Cells(e.ColumnIndex)

            ' Colours the value by the row's operator: "+" green, "-" red, "=" blue. Any other
            ' operator keeps the default black.
            If dgDre.Rows(e.RowIndex).Cells("OpeadorCDre").Value.ToString = "+" Then
                e.CellStyle.ForeColor = Color.Green
            End If

            If dgDre.Rows(e.RowIndex).Cells("OpeadorCDre").Value.ToString = "-" Then
                e.CellStyle.ForeColor = Color.Red
            End If

            If dgDre.Rows(e.RowIndex).Cells("OpeadorCDre").Value.ToString = "=" Then
                e.CellStyle.ForeColor = Color.Blue
            End If

            If dgDre.Rows(e.RowIndex).Cells("CContaCDre").Value.ToString = "" AndAlso dgDre.Rows(e.RowIndex).Cells("daContaMatrizCDre").Value.ToString = "" Then
                e.CellStyle.Font = New Font("Segoe UI", 12, FontStyle.Bold)
            Else
                e.CellStyle.Font = New Font("Segoe UI", 12, FontStyle.Regular)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Same numbering as dgDre_RowPostPaint, padded to dgModelo's row count. It widens only
    ''' dgModelo's header.
    ''' </summary>
    Private Sub dgModelo_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgModelo.RowPostPaint
        Try
            Dim s As String = Convert.ToString(e.RowIndex + 1)

            While s.Length < dgModelo.RowCount.ToString().Length
                s = "0" & s
            End While

            Dim size As SizeF = e.Graphics.MeasureString(s, Font)

            If dgModelo.RowHeadersWidth < CInt(size.Width + 20) Then
                ' The numbers aren't showing completely. Increase the header width.
                dgModelo.RowHeadersWidth = CInt(size.Width + 20)
            End If

            Dim b As Brush = SystemBrushes.ControlText
            e.Graphics.DrawString(s, Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - size.Height) / 2))
        Catch ex As Exception

        End Try
       
    End Sub

    ''' <summary>
    ''' Puts the normal trash image back in column 6 when the pointer leaves. The guard skips header
    ''' cells (index -1) and the new row.
    ''' </summary>
    Private Sub dgModelo_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgModelo.CellMouseLeave
        If e.RowIndex >= 0 AndAlso Not dgModelo.Rows(e.RowIndex).IsNewRow _
        AndAlso e.ColumnIndex >= 0 Then

            If e.ColumnIndex = 6 Then
                dgModelo.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Preto
            End If


        End If
    End Sub

    ''' <summary>
    ''' Swaps in the hover trash image when the pointer enters column 6. Column 6 is also the column
    ''' that CellClick treats as delete.
    ''' </summary>
    Private Sub dgModelo_CellMouseEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgModelo.CellMouseEnter
        If e.RowIndex >= 0 AndAlso Not dgModelo.Rows(e.RowIndex).IsNewRow _
           AndAlso e.ColumnIndex >= 0 Then

            If e.ColumnIndex = 6 Then
                dgModelo.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Vermeho
            End If

        End If
    End Sub

    ''' <summary>
    ''' Shows lblMensagem when dgModelo has no rows. The rule is the same as in
    ''' VerificaDadosDataGridDre.
    ''' </summary>
    Private Sub VerificaDadosDataGridModelo()

        If dgModelo.RowCount = 0 Then
            lblMensagem.Visible = True
        Else
            lblMensagem.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Gives dgModelo the same style as dgDre, so both grids look alike. Silver is again the grid
    ''' colour that remains.
    ''' </summary>
    Private Sub PFormataGridViewModelo()


        With dgModelo
            .AllowUserToResizeColumns = True
            .AutoGenerateColumns = False
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells

            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 11, FontStyle.Bold)
            End With

            .GridColor = Color.Blue

            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 11, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black

            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
            .GridColor = Color.Silver
            'Row Header Cell Style
            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 11, FontStyle.Bold)
            End With

        End With

    End Sub

    ''' <summary>
    ''' Only the Descricao column is restyled. It is bold for rows that have no CConta and no
    ''' daContaMatriz, which CellClick treats as matrix (group) rows.
    ''' </summary>
    Private Sub dgModelo_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgModelo.CellFormatting

        If e.ColumnIndex = dgModelo.Columns("Descricao").Index Then

            Dim celula As DataGridViewCell = dgModelo.Rows(e.RowIndex).Cells(e.ColumnIndex)

            If dgModelo.Rows(e.RowIndex).Cells("CConta").Value.ToString = "" AndAlso dgModelo.Rows(e.RowIndex).Cells("daContaMatriz").Value.ToString = "" Then
                e.CellStyle.Font = New Font("Segoe UI", 12, FontStyle.Bold)
            Else
                e.CellStyle.Font = New Font("Segoe UI", 12, FontStyle.Regular)
            End If

        End If

     

    End Sub

    ''' <summary>
    ''' Loads the clicked model row into the edit controls and, for column 6, deletes it. The
    ''' operator checkboxes are cleared before the row guard, so even a header click leaves them
    ''' unchecked.
    ''' </summary>
    Private Sub dgModelo_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgModelo.CellClick

        Me.chkMenos.Checked = False
        Me.chkIgual.Checked = False
        Me.chkMais.Checked = False

        If e.RowIndex >= 0 AndAlso Not dgModelo.Rows(e.RowIndex).IsNewRow _
            AndAlso e.ColumnIndex >= 0 Then

            lblID_Matriz.Text = ""

            lblID_Matriz.Text = ""

            txtCConta.Text = ""

            lblID_Matriz.Text = "."
            Dim ContaFilha As String

            ' The matrix id is taken before the 99 test, so a row with id 99 stops with the label
            ' set and txtCConta and txtDmatriz empty.
            lblID_Matriz.Text = dgModelo.Rows(e.RowIndex).Cells("id_matriz").Value.ToString()
            txtDmatriz.Text = ""

            If lblID_Matriz.Text = "99" Then
                Exit Sub
            End If

            ' A group row puts its description in txtDmatriz. While toCriando is True, the percent
            ' and reducing account set by the double-click are kept instead of being reset. CConta
            ' is trimmed for this test but daContaMatriz is not.
            If dgModelo.Rows(e.RowIndex).Cells("CConta").Value.ToString.Trim = "" AndAlso dgModelo.Rows(e.RowIndex).Cells("daContaMatriz").Value.ToString = "" Then
                txtDmatriz.Text = dgModelo.Rows(e.RowIndex).Cells("Descricao").Value.ToString.Trim()

                If toCriando = False Then
                    txtPercent.Text = "100"
                    txtContaRedutora.Text = ""
                End If

            Else

                ContaFilha = dgModelo.Rows(e.RowIndex).Cells("CConta").Value.ToString()

                ' A positive numeric CConta whose NConta does not end in "AG" is expanded through
                ' RelacaoContas. Val("12ab") gives 12, while "0" or text gives 0 and goes to the
                ' Else branch. For example, NConta "1234AG" ends in "AG" and also goes to Else.
                If Val(ContaFilha) > 0 AndAlso ExtencaoSolar.Right(dgModelo.Rows(e.RowIndex).Cells("NConta").Value.ToString.Trim(), 2) <> "AG" Then

                    Call RelacaoContas(ContaFilha)

                    txtPercent.Text = "100"
                    txtContaRedutora.Text = ""

                Else

                    ' Else branch: copies the account, its matrix account and its percentage into
                    ' the edit fields. A blank xPorCento falls back to "100".
                    txtCConta.Text = dgModelo.Rows(e.RowIndex).Cells("NConta").Value.ToString

                    txtContaRedutora.Text = dgModelo.Rows(e.RowIndex).Cells("daContaMatriz").Value.ToString

                    txtPercent.Text = dgModelo.Rows(e.RowIndex).Cells("xPorCento").Value.ToString()

                    If txtPercent.Text.Trim = "" Then
                        txtPercent.Text = "100"
                    End If

                End If
            End If


            ' Ticks the checkbox that matches the stored operator. Any other value leaves all
            ' three unchecked, as they were cleared at the top.
            If dgModelo.Rows(e.RowIndex).Cells("Operador").Value.ToString = "-" Then
                Me.chkMenos.Checked = True
                Me.chkIgual.Checked = False
                Me.chkMais.Checked = False
            ElseIf dgModelo.Rows(e.RowIndex).Cells("Operador").Value.ToString = "+" Then
                Me.chkMenos.Checked = False
                Me.chkIgual.Checked = False
                Me.chkMais.Checked = True
            ElseIf dgModelo.Rows(e.RowIndex).Cells("Operador").Value.ToString = "=" Then
                Me.chkMenos.Checked = False
                Me.chkIgual.Checked = True
                Me.chkMais.Checked = False
            End If

            ' Val of a non-numeric id gives 0 and is kept. Only a negative id clears the label.
            If Val(lblID_Matriz.Text) < 0 Then
                lblID_Matriz.Text = ""
            End If

            Me.txtCConta.Focus()

            ' Column 6 deletes. A group row, where txtDmatriz is filled, removes the whole group
            ' by lblID_Matriz. Any other row removes the single entry by its ID cell. Answering No
            ' returns focus to the form and aborts.
            If e.ColumnIndex = 6 Then

                If Me.txtDmatriz.Text.Trim <> "" Then
                    frmModalGlobal = New MetroMessageBox("Tem Certeza ?", "Deseja REALMENTE Este Grupo Completo ?" & vbNewLine & Me.txtDmatriz.Text.Trim, 5, 0, "", "", False, False, "")
                Else
                    frmModalGlobal = New MetroMessageBox("Tem Certeza ?", "Deseja REALMENTE Esta Conta do Grupo ?" & vbNewLine & Me.txtCConta.Text.Trim, 5, 0, "", "", False, False, "")
                End If

                frmModalGlobal.ShowDialog()

                Select Case frmModalGlobal.DialogResult
                    Case Windows.Forms.DialogResult.Yes
                    Case Windows.Forms.DialogResult.No
                        Me.Select()
                        Exit Sub
                    Case Windows.Forms.DialogResult.Cancel
                End Select
                Try

                    Dim deletado As Boolean = False
                    _ExcluirDeModeloDreBo = New Cadastro.BLL.ExcluirDeModeloDreBo
                    If Me.txtDmatriz.Text.Trim <> "" Then
                        deletado = _ExcluirDeModeloDreBo.ExcluirDeModeloDre("", lblID_Matriz.Text.Trim, 0, 0)
                    Else
                        deletado = _ExcluirDeModeloDreBo.ExcluirDeModeloDre("", 0, 0, dgModelo.Rows(e.RowIndex).Cells("ID").Value.ToString)
                    End If

                    ' On success the form shows a confirmation and reloads through CarregaPadrao.
                    ' On failure it throws, so the same Catch shows the message as a failure does.
                    If deletado Then
                        frmModalGlobal = New MetroMessageBox("Tudo Certo.", "Dados Excluídos com Sucesso.", 3, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        CarregaPadrao()
                    Else
                        Throw New Exception("Não conseguimos completar esta Tarefa." & vbNewLine & "Contacte o Suporte e reporte-o sobre o problema.")
                    End If


                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            End If

        End If

 
    End Sub

    ''' <summary>
    ''' Starts a reduction from the double-clicked row. The row must not be the final result line,
    ''' must not be the matrix already in txtDmatriz, and must have an empty CConta.
    ''' </summary>
    Private Sub dgModelo_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgModelo.CellDoubleClick

        If e.RowIndex >= 0 AndAlso Not dgModelo.Rows(e.RowIndex).IsNewRow _
            AndAlso e.ColumnIndex >= 0 Then


            strContaMatrizReduzir = dgModelo.Rows(e.RowIndex).Cells("Descricao").Value.ToString.Trim

            If strContaMatrizReduzir = "RESULTADO LÍQUIDO DO EXERCÍCIO" Then
                frmModalGlobal = New MetroMessageBox("Assim não pode.", "Você não pode Reduzir esta conta porque ela é o Resultado.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If

            ' Compares the reducing account already held in txtContaRedutora with the matrix in
            ' txtDmatriz. It only blocks when both are non-empty and equal.
            If txtContaRedutora.Text.Trim = txtDmatriz.Text.Trim AndAlso (txtContaRedutora.Text.Trim <> "" And txtDmatriz.Text.Trim <> "") Then
                frmModalGlobal = New MetroMessageBox("Assim não pode.", "Você não pode Reduzir a mesma conta que está utilizando para ser Matriz desta operação.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If

            If dgModelo.Rows(e.RowIndex).Cells("CConta").Value.ToString.Trim <> "" Then
                frmModalGlobal = New MetroMessageBox("Assim não pode.", "Você não pode utilizar para este procedimento uma conta que NÃO SEJA do tipo Matriz.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If

            ' toCriando makes CellClick keep txtPercent and txtContaRedutora when a group row is
            ' clicked next. txtDmatriz and the id are cleared so the user must pick the base
            ' matrix next.
            toCriando = True
            txtContaRedutora.Text = strContaMatrizReduzir

            txtDmatriz.Text = ""

            lblID_Matriz.Text = ""

            lblID_Matriz.Text = ""

            frmModalGlobal = New MetroMessageBox("Pronto.", "Agora você deverá informar quantos % da conta matriz selecionada você quer que seja abatido e sirva como resultado de sua nova conta Filha.." & vbCr _
                                                 & "Também deverá selecionar a conta Matriz que utilizará como base para criação deste novo subgrupo de contas.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        End If

    End Sub


#Region "BACKGROUND WORKERS"

    ''' <summary>
    ''' Runs on a worker thread. Its only work is constructing a frmPrinter.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        Dim frmPrinterBackgrounds As New frmPrinter

    End Sub


#End Region


    ''' <summary>
    ''' Calls ControlaBotoes(True). The save and remove handlers call this as their last step.
    ''' </summary>
    Private Sub btnDesistePadrao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDesistePadrao.Click

        ControlaBotoes(True)
    End Sub

    ''' <summary>
    ''' Order matters here. The grids are formatted, turning off AutoGenerateColumns, before
    ''' CarregaPadrao fills them, and the cross-thread check is disabled before the worker starts.
    ''' </summary>
    Private Sub frmParametro_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' dtInicio comes from PrimeiroDiaMes of today, and dtFim from UltimoDiaMes of that start
        ' value.
        dtInicio.Value = FormatDateTime(PrimeiroDiaMes(Date.Now), DateFormat.ShortDate)
        dtFim.Value = FormatDateTime(UltimoDiaMes(dtInicio.Value), DateFormat.ShortDate)

        Call PFormataGridViewModelo()
        Call PFormataGridViewDre()

        ControlaBotoes(True)

        Call CarregaPadrao()
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        Me.BackgroundWorker1.RunWorkerAsync()

        ' Appends to the label's existing text, so the user name follows whatever caption it
        ' already has.
        lblUsuario.Text &= usuario.NUsuario.ToString

        Call ChecarPermissaoUsuarioModulo()

        ' The connected company's CGC and Fant are added to the version text. If reading them
        ' throws, only the assembly version is shown.
        Try
            Dim x = My.Application.Info.Version

            lblVersao.Text = "Versão:  " & _
            System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString() & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & _
            System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString()
        End Try


        fade_in()

        Call Maximizar()

        ' The timer fires once, since tm1_Tick disables it, and then moves focus to btnImprimir
        ' after the form has appeared.
        Me.tm1.Enabled = True

        Me.txtPercent.Text = "100"
        Me.btOperador.Tag = "add"

        ' RunWorkerAsync throws InvalidOperationException while the worker is busy, so the second
        ' start happens only if the first run has finished.
        If Not BackgroundWorker1.IsBusy Then
            Me.BackgroundWorker1.RunWorkerAsync()
        End If

    End Sub

    Private Sub btnNPadrao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNPadrao.Click
        ControlaBotoes(False)
    End Sub

    ''' <summary>
    ''' Needs Permis02 in the first permission row. After confirmation it adds the standard, reloads
    ''' the list and restores the buttons, in that order.
    ''' </summary>
    Private Sub btnGravaPadrao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravaPadrao.Click

        If Not CBool(permissaoUsuario.Rows(0).Item("Permis02")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Incluir este Registro ?", 5, 0, "", "", False, False, "")
        frmModalGlobal.ShowDialog()
        Select Case frmModalGlobal.DialogResult
            Case Windows.Forms.DialogResult.Yes
            Case Windows.Forms.DialogResult.No
                Me.Select()
                Exit Sub
            Case Windows.Forms.DialogResult.Cancel
        End Select

        Call AdicionarPadraoDRe()

        Call btnAtualizaListaPadrao_Click(Nothing, Nothing)

        Call btnDesistePadrao_Click(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Needs Permis04 in the first permission row. It then removes the standard, reloads the list
    ''' and restores the buttons.
    ''' </summary>
    Private Sub dtnRemovepadrao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtnRemovepadrao.Click

        If Not CBool(permissaoUsuario.Rows(0).Item("Permis04")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Registro ?", 5, 0, "", "", False, False, "")
        frmModalGlobal.ShowDialog()
        Select Case frmModalGlobal.DialogResult
            Case Windows.Forms.DialogResult.Yes
            Case Windows.Forms.DialogResult.No
                Me.Select()
                Exit Sub
            Case Windows.Forms.DialogResult.Cancel
        End Select

        Call ExcluirPadraoDRE()

        Call btnAtualizaListaPadrao_Click(Nothing, Nothing)
        Call btnDesistePadrao_Click(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' The first two characters of the combo text are converted implicitly to Integer, so "03 -
    ''' ..." gives 3. Text that does not start with a number makes the conversion throw
    ''' InvalidCastException.
    ''' </summary>
    Private Sub cboPadroes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPadroes.SelectedIndexChanged

        Dim sequencial As Integer

        sequencial = ExtencaoSolar.Left(cboPadroes.Text, 2)

        Call ObterDadosPadrao(sequencial)

    End Sub

    ''' <summary>
    ''' One-shot timer: it disables itself before moving focus, so it never fires again unless
    ''' re-enabled.
    ''' </summary>
    Private Sub tm1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm1.Tick
        Me.tm1.Enabled = False
        Me.btnImprimir.Focus()
    End Sub

    ''' <summary>
    ''' Needs Permis03 in the first permission row before AlteraPadrao_PadraoDRe runs.
    ''' </summary>
    Private Sub btnPadraoDefinir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPadraoDefinir.Click
       
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis03")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        AlteraPadrao_PadraoDRe()
    End Sub

    ''' <summary>
    ''' Restores the image that matches Tag after hovering. In this file Tag is only set, to "add",
    ''' at load.
    ''' </summary>
    Private Sub btOperador_Click(sender As Object, e As EventArgs) Handles btOperador.Click

        If btOperador.Tag = "add" Then

            Me.btOperador.Image = My.Resources.addPreto16

        Else
            Me.btOperador.Image = My.Resources.menos16Preto
        End If


    End Sub

    Private Sub btnAtualizaListaPadrao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAtualizaListaPadrao.Click
        CarregaPadrao()
    End Sub


    ''' <summary>
    ''' While hovering, the button shows the opposite of its Tag image. MouseLeave and Click switch
    ''' it back.
    ''' </summary>
    Private Sub btOperador_MouseHover(sender As Object, e As EventArgs) Handles btOperador.MouseHover

        If btOperador.Tag = "add" Then
           
            Me.btOperador.Image = My.Resources.menos16Preto
        Else
            Me.btOperador.Image = My.Resources.addPreto16

        End If


    End Sub


    Private Sub SolarTextBox2_TextChanged(sender As Object, e As EventArgs) Handles txtCConta.TextChanged

    End Sub

    Private Sub btOperador_MouseLeave(sender As Object, e As EventArgs) Handles btOperador.MouseLeave

       
        If btOperador.Tag = "add" Then
            Me.btOperador.Image = My.Resources.addPreto16
        Else
            Me.btOperador.Image = My.Resources.menos16Preto

        End If

    End Sub

    ''' <summary>
    ''' An operator must be chosen first, and the message suggests "=" for the first account of a
    ''' model. When AdicionarModelos succeeds, Natu, the percent and the checkboxes are reset, and
    ''' reduction mode ends. When it fails, the fields stay as entered so the user can correct them.
    ''' </summary>
    Private Sub btnAddModelo_Click(sender As Object, e As EventArgs) Handles btnAddModelo.Click

        If chkIgual.Checked = False AndAlso chkMais.Checked = False AndAlso chkMenos.Checked = False Then

            frmModalGlobal = New MetroMessageBox("Dados Incompletos.", "Você precisa mesmo escolher um operador para começar o Processo !!!" & vbNewLine &
                                                 "Se esta for a PRIMEIRA conta do modelo escolha o Sinal de =.", 6, 0, "", "", False, False, "")

            frmModalGlobal.ShowDialog()
            Exit Sub

        End If

        If AdicionarModelos() = True Then
            Natu = ""
            txtPercent.Text = "100"

            chkMais.Checked = False
            chkIgual.Checked = False
            chkMenos.Checked = False

            strContaMatrizReduzir = String.Empty
            toCriando = False
            txtContaRedutora.Text = strContaMatrizReduzir
        End If

    End Sub

    ''' <summary>
    ''' Clears the edit area and the dtContas table, resets the percent to 100 and focuses
    ''' txtDmatriz. toCriando and the operator checkboxes are not changed here.
    ''' </summary>
    Private Sub SolarUIButtonRodape1_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape1.Click
       
        txtDmatriz.Text = ""

        lblID_Matriz.Text = ""

        lblID_Matriz.Text = ""

        txtCConta.Text = ""

        Me.dtContas.Clear()

        txtPercent.Text = "100"
       
        txtContaRedutora.Text = ""

        Natu = String.Empty
      
        Me.txtDmatriz.Focus()

    End Sub

End Class
