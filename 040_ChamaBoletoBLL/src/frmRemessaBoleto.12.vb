' Handles a bank-remittance form's screen events: registering a new remittance sequence number,
' searching and filtering the returned bank items, picking which items to post, and posting them.
' Two grids carry the data: dvRetorno shows returned items and is refilled from odsRet when the
' filter changes, while dvDocumentos holds documents chosen by a checkbox column. Filtering
' rebuilds the Baixar flags and the totals, and chkValorLiquido recomputes the net amount from
' those flags. Relaciona is called again whenever a date field loses focus or a date mode is
' picked.
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core
Imports Cadastro.BLL
Imports Financeiro.BLL

Partial Public Class frmRemessaBoleto
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' On Enter, the number typed in is registered as the selected bank's next remittance sequence,
    ''' but only if that number is not already in use. Val("5x") is 5 and passes the check, but CInt
    ''' then throws and the error lands in the general handler.
    ''' </summary>
    Private Sub txtUltimaRemessa_KeyDown(sender As Object, e As KeyEventArgs) Handles txtUltimaRemessa.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                If Val(idBanco) <= 0 Then
                    Throw New VerificaseSequenciaExisteRemessaExceptions("Você precisa mesmo ter selecionado um banco antes de prosseguir.")
                End If

                If Val(txtUltimaRemessa.Text) <= 0 Then
                    Throw New VerificaseSequenciaExisteRemessaExceptions("Você precisa mesmo ter selecionado inserido um valor neste campo antes de prosseguir.")
                End If

                ' 1ª Passo verica se o numeor é válido (Ainda não existe usando para outra entrada.
                _VerificaUltimaRemessa = New VerificaseSequenciaExisteRemessaBo
                Dim Existe As Boolean = False
                Existe = _VerificaUltimaRemessa.VerificaseSequenciaExisteRemessa(CInt(txtUltimaRemessa.Text.Trim), idBanco)
                If Existe = True Then
                    ' The number already exists for this bank, so nothing is written and the user
                    ' must pick another.
                    frmModalGlobal = New MetroMessageBox("Valor informado já utilizado .", "Escolha outro número antes de prosseguir.." & vbCr & "Caso não tenha conseguido resolver contacte o suporte e informe que precisa alterar a sequencia do banco selecionado.", 6)
                    frmModalGlobal.ShowDialog()
                Else
                    ' 2ª adicionar a sequencia numeo caso o número seja válido.
                    ' Adicionar a sequencia tabela Bco_rm
                    _AdicionoSequenciaRemessa = New AdcionarSequenciaRemessaBo
                    ' The empty string is passed as the second argument; a False result is turned
                    ' into an expected error.
                    Dim foiNetes = _AdicionoSequenciaRemessa.AdcionarSequenciaRemessa(CInt(txtUltimaRemessa.Text.Trim), "", idBanco)

                    If foiNetes = False Then
                        Throw New VerificaseSequenciaExisteRemessaExceptions("Não foi possível incluir esta sequência na tabela Bco_Rm." & vbCrLf & "Informe o problema ao suporte.")
                    End If
                    frmModalGlobal = New MetroMessageBox("Tudo parece bem.", "Faixa adicionada ao banco de dados." & vbCrLf & "Você pode prosseguir com o que estava fazendo.", 3)
                    frmModalGlobal.ShowDialog()
                End If

            Catch ex As VerificaseSequenciaExisteRemessaExceptions

                frmModalGlobal = New MetroMessageBox("Erro ESPERADO.", ex.Message, 6)
                frmModalGlobal.ShowDialog()
            Catch ex As System.Exception
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2)
                frmModalGlobal.ShowDialog()
            Finally
                ' Both business objects are rebuilt on every Enter, so they are released here
                ' whatever the outcome.
                _AdicionoSequenciaRemessa = Nothing
                _VerificaUltimaRemessa = Nothing
                GC.Collect()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Finds the first dvRetorno row whose campoFiltroRetorno cell contains the typed text,
    ''' ignoring case, then selects it, scrolls to it and highlights it. Only the first match is
    ''' marked.
    ''' </summary>
    Private Sub SolarTextBox2_TextChanged(sender As Object, e As EventArgs) Handles SolarTextBox2.TextChanged

        Try

            Dim Contador As Integer = 0

            dvDocumentos.ClearSelection()
            PFormataGridView2()

            ' Rows whose first cell is Nothing are skipped. Only ObterOperacoesInternasExceptions
            ' is caught, so any other error propagates.
            For i As Integer = 0 To dvRetorno.Rows.Count - 1
                If dvRetorno.Rows(i).Cells(0).Value IsNot Nothing Then
                    If dvRetorno.Rows(i).Cells(campoFiltroRetorno).Value.ToString.ToUpper.Contains(SolarTextBox2.Text.Trim.ToUpper) Then
                        dvRetorno.Rows(i).Selected = True

                        dvRetorno.FirstDisplayedScrollingRowIndex = i

                        dvRetorno.Rows(i).Cells(campoFiltroRetorno).Style.BackColor = Color.Orange
                        dvRetorno.Rows(i).Cells(campoFiltroRetorno).Style.ForeColor = Color.White

                        Exit For
                    End If
                End If
            Next

        Catch ex As Cadastro.BLL.ObterOperacoesInternasExceptions

        End Try
    End Sub

    ''' <summary>
    ''' Posting needs both Permis04 and Permis02 set on the first permission row, followed by a
    ''' confirmation.
    ''' </summary>
    Private Sub btnLiquidar_Click(sender As Object, e As EventArgs) Handles btnLiquidar.Click

        If Not CBool(permissaoUsuario.Rows(0).Item("Permis04")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        If Not CBool(permissaoUsuario.Rows(0).Item("Permis02")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Efetuar a Baixa dos Títulos Marcados ?", 5)
        frmModalGlobal.ShowDialog()
        Dim result As DialogResult = frmModalGlobal.DialogResult

        ' Only No returns early; Yes and any other dialog result go on to the posting.
        Select Case result
            Case DialogResult.Yes
            Case DialogResult.No
                Me.Select()

                Exit Sub
        End Select

        ' When no grouping value is set, Button5_Click runs first, before BaixaConta. txtAgrup is
        ' cleared after posting.
        If txtAgrup.Text.Trim = "" Then
            Button5_Click(Nothing, Nothing)
        End If
        BaixaConta()
        txtAgrup.Text = ""

    End Sub

    ''' <summary>
    ''' Recomputes the totals shown in the net and selected boxes from the Baixar flags already in
    ''' the grid, unchecking rows whose TemAR is "N" or whose Tarifa is zero. Here Recebido sums
    ''' Tarifa over all rows and Taxas sums Valor over the marked rows. The loop stops at the first
    ''' row with an empty nossonumero.
    ''' </summary>
    Private Sub chkValorLiquido_Click(sender As Object, e As EventArgs) Handles chkValorLiquido.Click

        Dim Recebido As Double = 0
        Dim Taxas As Double = 0
        For i As Integer = 0 To dvRetorno.RowCount - 1
            If dvRetorno.Rows(i).Cells.Item("nossonumero").Value.ToString <> "" Then
                If dvRetorno.Rows(i).Cells("TemAR").Value.ToString.ToString.Trim = "N" Then
                    dvRetorno.Rows(i).Cells("Baixar").Value = False
                End If
                If isNumero(dvRetorno.Rows(i).Cells("Tarifa").Value.ToString.Trim) = 0 Then
                    dvRetorno.Rows(i).Cells("Baixar").Value = False
                End If
                Recebido += CDbl(FormatNumber(isNumero(dvRetorno.Rows(i).Cells("Tarifa").Value.ToString), 2))
                If CBool(dvRetorno.Rows(i).Cells("Baixar").Value) Then
                    Taxas += CDbl(FormatNumber(isNumero(dvRetorno.Rows(i).Cells("Valor").Value.ToString), 2))
                End If
            Else
                Exit For
            End If
        Next

        If chkValorLiquido.Checked Then
            ' pegar o valor pagand menos as TAxas
            If Taxas > 0 Then
                txtBaixaLiquido.Text = FormatNumber(Taxas - Recebido, 2)
            End If
        Else
            ' Calcular o valor Recebido no Banco
            txtBaixaLiquido.Text = FormatNumber(Taxas, 2)
        End If
        ' A digit count of -1 makes FormatNumber use the regional default number of decimals.
        txtBaixaSelecionado.Text = FormatNumber(Taxas, -1)
    End Sub

    Private Sub dtInicio_Leave(sender As Object, e As EventArgs) Handles dtInicio.Leave
        Relaciona()
    End Sub

    ''' <summary>
    ''' A positive numeric entry filters on Motivo, and any other text does a LIKE search on
    ''' Descricao. For example, "12" gives "Motivo = 12", and "pago'x" gives "Descricao like
    ''' '%pago''x%'" because single quotes are doubled for the filter syntax. Empty text restores
    ''' the unfiltered odsRet.
    ''' </summary>
    Private Sub SolarTextBox3_TextChanged(sender As Object, e As EventArgs) Handles SolarTextBox3.TextChanged

        If SolarTextBox3.Text.Trim <> "" Then
            Dim DW As New DataView(odsRet)
            If Val(SolarTextBox3.Text.Trim) > 0 Then
                filtro = "Motivo = " & CStr(Val(SolarTextBox3.Text))
                DW.RowFilter = filtro
            Else
                filtro = "Descricao like '%" & SolarTextBox3.Text.Trim.Replace("'", "''") & "%'"
                DW.RowFilter = filtro
            End If

            Dim Dt As New DataTable
            Dt = DW.ToTable

            dvRetorno.DataSource = Dt
        Else
            dvRetorno.DataSource = odsRet
        End If

        Dim Recebido As Double = 0
        Dim Taxas As Double = 0
        Dim Baixas As Double = 0
        ' Every visible row is re-flagged. A row is marked unless TemAR is "N", and a zero Tarifa
        ' unmarks it except for bank 756.
        For i As Integer = 0 To dvRetorno.RowCount - 1
            dvRetorno.Rows(i).Cells("Baixar").Value = False

            If dvRetorno.Rows(i).Cells.Item("nossonumero").Value.ToString <> "" Then
                If dvRetorno.Rows(i).Cells("TemAR").Value.ToString.ToString.Trim = "N" Then
                    dvRetorno.Rows(i).Cells("Baixar").Value = False
                Else
                    dvRetorno.Rows(i).Cells("Baixar").Value = True
                End If

                If isNumero(dvRetorno.Rows(i).Cells("Tarifa").Value.ToString.Trim) = 0 Then
                    If CInt(dvRetorno.Rows(i).Cells("Banco").Value) <> 756 Then
                        dvRetorno.Rows(i).Cells("Baixar").Value = False
                    End If


                End If
                ' For bank 756 any marked row counts toward Baixas; other banks also need a
                ' positive Tarifa. For example, take row A with Valor 100, Tarifa 2 and TemAR S,
                ' and row B with Valor 50, Tarifa 0 and bank not 756. Row B is unmarked, giving
                ' Baixas 100, Taxas 2, Recebido 150, and a net of 98 when checked.
                If CInt(dvRetorno.Rows(i).Cells("Banco").Value) = 756 Then
                    If CBool(dvRetorno.Rows(i).Cells("Baixar").Value) Then
                        Baixas += CDbl(FormatNumber(isNumero(dvRetorno.Rows(i).Cells("Valor").Value.ToString), 2))

                    End If
                Else
                    If CBool(dvRetorno.Rows(i).Cells("Baixar").Value) Then
                        If isNumero(dvRetorno.Rows(i).Cells("Tarifa").Value.ToString.Trim) > 0 Then
                            Baixas += CDbl(FormatNumber(isNumero(dvRetorno.Rows(i).Cells("Valor").Value.ToString), 2))

                        End If
                    End If
                End If

                ' Recebido and Taxas cover every row up to the first empty nossonumero, whether or
                ' not it is marked.
                Recebido += isNumero(dvRetorno.Rows(i).Cells("Valor").Value.ToString)
                Taxas += isNumero(dvRetorno.Rows(i).Cells("Tarifa").Value.ToString)
            Else
                Exit For
            End If
        Next
        txtTaxas.Text = FormatNumber(Taxas, 2)
        txtRecebido.Text = FormatNumber(Recebido, 2)
        If chkValorLiquido.Checked Then
            ' pegar o valor pagand menos as TAxas
            If Baixas > 0 Then
                txtBaixaLiquido.Text = FormatNumber(Baixas - Taxas, 2)
            End If
        Else
            ' Calcular o valor Recebido no Banco
            txtBaixaLiquido.Text = FormatNumber(Baixas, 2)
        End If
        txtBaixaSelecionado.Text = FormatNumber(Baixas, -1)

    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Sets or clears Escolha on dvDocumentos rows, stopping at the first row whose Documento is
    ''' blank.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            For i As Integer = 0 To dvDocumentos.RowCount - 1
                If dvDocumentos.Rows(i).Cells.Item("Documento").Value.ToString.Trim <> "" Then
                    dvDocumentos.Rows(i).Cells("Escolha").Value = True
                Else
                    Exit For
                End If
            Next
        Else
            For i As Integer = 0 To dvDocumentos.RowCount - 1
                If dvDocumentos.Rows(i).Cells.Item("Documento").Value.ToString.Trim <> "" Then
                    dvDocumentos.Rows(i).Cells("Escolha").Value = False
                Else
                    Exit For
                End If
            Next
        End If
    End Sub

    Private Sub dtFim_Leave(sender As Object, e As EventArgs) Handles dtFim.Leave
        Relaciona()
    End Sub

    ''' <summary>
    ''' Shared by the three date-mode options. Formatting Now as a short date and converting it back
    ''' drops the time, so both limits become today's date before Relaciona reloads.
    ''' </summary>
    Private Sub optMov_Click(sender As Object, e As EventArgs) Handles optMov.Click, optEmis.Click, optVenc.Click
        dtInicio.Value = CDate(FormatDateTime(Now, DateFormat.ShortDate))
        dtFim.Value = CDate(FormatDateTime(Now, DateFormat.ShortDate))
        Relaciona()
    End Sub


    ''' <summary>
    ''' When a nossonumero cell is formatted, the cell at index 1 of that row turns green if TemAr
    ''' is "S" and red otherwise.
    ''' </summary>
    Private Sub dvRetorno_CellFormatting(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) _
    Handles dvRetorno.CellFormatting
        Try
            If e.ColumnIndex = dvRetorno.Columns("nossonumero").Index Then
                Dim cell0 As DataGridViewCell = dvRetorno.Rows(e.RowIndex).Cells(e.ColumnIndex)
                Dim Teste As String = dvRetorno.Rows(e.RowIndex).Cells.Item("TemAr").Value.ToString
                If Teste = "S" Then
                    dvRetorno.Rows(e.RowIndex).Cells(1).Style.BackColor = Color.Green
                    dvRetorno.Rows(e.RowIndex).Cells(1).Style.ForeColor = Color.White
                Else
                    dvRetorno.Rows(e.RowIndex).Cells(1).Style.BackColor = Color.Red
                    dvRetorno.Rows(e.RowIndex).Cells(1).Style.ForeColor = Color.White
                End If
                cell0 = Nothing
            End If
        Catch ex As Exception
            ' Any failure while formatting opens a modal error box; this handler runs for every
            ' formatted nossonumero cell, so a repeated failure can open many boxes.
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

End Class
