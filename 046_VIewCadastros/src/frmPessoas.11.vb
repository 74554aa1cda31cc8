' Handles the person form's email, phone and attachment grids, its search and filter option
' buttons, its focus timers and its Load event. Clicking a row copies its cells into the edit
' fields. A click on the email grid's delete column asks for confirmation, deletes through the
' business layer, writes a log entry and reloads the grid. Mouse enter and leave events swap the
' delete icon, and row painting draws zero-padded row numbers. The "Verifica" routines show an
' empty-grid label and must run after each grid reload. Load formats the grids, reads one
' configuration key and finally starts the timer that places focus on the search box.
Imports System.Data.SqlClient
Imports Vendas.BLL
Imports Cadastro.BLL
Imports System.Drawing.Image
Imports Newtonsoft
Imports DirectX.Capture
Imports Solar.Core
Imports Key.Entidades
Imports Key.LOG
Imports Extencoes_Solar.Solar.Extencao
Imports NFe.Classes
Imports Cadastro.Entidades
Imports Financeiro.BLL
Imports Financeiro.Entidades
Imports GENERIC.BLL


Partial Public Class frmPessoas
  Inherits System.Windows.Forms.Form

  'DataGridViewEmailsClientes
  Private Sub dgEmails_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgEmails.CellClick
  ' RowIndex >= 0 skips clicks on the column header, and IsNewRow skips the blank placeholder row,
  ' which has no stored email behind it.
  If e.RowIndex >= 0 AndAlso dgEmails.Rows(e.RowIndex).IsNewRow = False Then ' verifica se é um clique na linha ou no cabeçalho  
  If e.ColumnIndex >= 0 Then
  ' The row's fields are loaded before the delete branch, so lblIdEmail already holds this row's
  ' ID when the deletion reads it.
  ObterDadosLinhaSelecionadaEmail(Me.dgEmails.CurrentRow.Index)
        If e.ColumnIndex = 2 Then 'Excluir
          If Me.dgEmails.CurrentRow.IsNewRow = False Then
  Me.frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Email ?", 5, 0, "", "", False, False, "")
  Me.frmModalGlobal.ShowDialog()
            Dim Resposta As DialogResult = Me.frmModalGlobal.DialogResult
            ' Only an explicit No cancels. Any other dialog result, including closing the box,
            ' goes on to delete.
            If Resposta <> System.Windows.Forms.DialogResult.No Then
            Else
              Me.Select()
              Exit Sub
            End If
  Try
            ' Val of the trailing characters of the person-code label is 0 when no person is
            ' loaded or the text is not numeric. This Exit Sub is inside the Try, so the Finally
            ' block still clears the fields and refreshes the empty-grid label.
            If Val(lblCCLifor.Text.Trim.Right(5)) = 0 Then Exit Sub
            _ExcluirDadosEmailCliente = New ExcluirDadosEmailClienteBo
            ' Only the ID taken from lblIdEmail identifies the row to delete. The other two
            ' arguments are passed as fixed values.
            retorno = _ExcluirDadosEmailCliente.ExcluirDadosEmailCliente(0, "", CInt(Val(lblIdEmail.Text.Trim)))
            ' A False return is turned into the specific exception, so it reaches the first Catch
            ' and shows the "could not delete" message instead of the generic one.
            If retorno = False Then
              Throw New ExcluirDadosEmailClienteExceptions("Tivemos problemas quando tentamos Deletar o Email selecionado desta pessoa.")
            End If
            'LOG____
            _log = New KeyLog
            ' The log header is user code, user name and the short date after
            ' ExtencaoSolar.PreparaStringNFe. The message below holds the person, the email ID,
            ' address and type, the user, the Windows account name and the full timestamp.
            Dim cabecLog As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
            msgLog = "Excluiu Email do Cliente " & _
            lblCCLifor.Text.Trim & "-" & txtNClifor.Text.Trim & "---" & _
              "ID :" & lblIdEmail.Text.Trim & "--" & txtEmail.Text.Trim & "/" & _
              cboTipoEmails.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            ' Entries go to a LOG folder under the application path.
            _log.Log(_pathApp & "\LOG\", msgLog, cabecLog)
            _log = Nothing
            GC.Collect()
            'LOG____
            txtEmail.Text = ""
            lblIdEmail.Text = "0"
            cboTipoEmails.SelectedIndex = 0
            ' Reloads the email grid for the current person so the deleted row disappears.
            RelacionaEmailsPessoa()
  Catch exEx As ExcluirDadosEmailClienteExceptions
  ' Exit Sub here still runs the Finally block before leaving.
  Me.frmModalGlobal = New MetroMessageBox("Não foi possível Deletar o Email Selecionado.", exEx.Message, 2, 0, "", "", False, False, "")
  Me.frmModalGlobal.ShowDialog()
  Exit Sub
  Catch ex As Exception
  Me.frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
  Me.frmModalGlobal.ShowDialog()
  Exit Sub
  Finally
  ' Finally runs on success, on failure and on every Exit Sub inside the Try, so the fields are
  ' always reset and the empty-grid label is always re-evaluated.
  txtEmail.Text = ""
  lblIdEmail.Text = "0"
  cboTipoEmails.SelectedIndex = 0
            _ExcluirDadosEmailCliente = Nothing
            GC.Collect()
            VerificaDadosEmailsCliente()
          End Try
        End If
      End If
    End If
    End If
  End Sub
  ''' <summary>
  ''' Copies the Email, TipoEmail and IDEmail cells of row aLinha into the edit controls. A negative
  ''' index leaves them unchanged.
  ''' </summary>
  Sub ObterDadosLinhaSelecionadaEmail(ByVal aLinha As Integer)
  Try
        If aLinha >= 0 Then
          ' A Nothing cell value makes ToString throw, and so does a missing column name. Either
          ' way the Catch resets the fields instead of leaving them partly filled.
          txtEmail.Text = dgEmails.Rows(aLinha).Cells("Email").Value.ToString
          cboTipoEmails.Text = dgEmails.Rows(aLinha).Cells("TipoEmail").Value.ToString
          lblIdEmail.Text = dgEmails.Rows(aLinha).Cells("IDEmail").Value.ToString
        End If
  Catch ex As Exception
  ' The ID is reset to "0" so later code cannot act on a stale email ID after a failed read.
  lblIdEmail.Text = "0"
  txtEmail.Text = ""
  cboTipoEmails.SelectedIndex = 0
  Me.frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
  Me.frmModalGlobal.ShowDialog()
  End Try
  End Sub
  ''' <summary>
  ''' Works like the email version, but for the Fone, TipoFone and IDFone cells of the phone grid.
  ''' </summary>
  Sub ObterDadosLinhaSelecionadaFone(ByVal aLinha As Integer)
  Try
        If aLinha >= 0 Then
          txtFone.Text = dgTelefones.Rows(aLinha).Cells("Fone").Value.ToString
          cboTipoFones.Text = dgTelefones.Rows(aLinha).Cells("TipoFone").Value.ToString
          lblIdFone.Text = dgTelefones.Rows(aLinha).Cells("IDFone").Value.ToString
        End If
  Catch ex As Exception
  lblIdFone.Text = "0"
  txtFone.Text = ""
  cboTipoFones.SelectedIndex = 0
  Me.frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
  Me.frmModalGlobal.ShowDialog()
  End Try
  End Sub
  ''' <summary>
  ''' Fills the attachment edit fields and the caminhoAnexo field from the Doc, Origem, TipoAnexo
  ''' and Caminho cells.
  ''' </summary>
  Sub ObterDadosLinhaSelecionadaAnexo(ByVal aLinha As Integer)
  Try
        If aLinha >= 0 Then
          txtDocAnexo.Text = dgAnexos.Rows(aLinha).Cells("Doc").Value.ToString
          txtOrigemAnexo.Text = dgAnexos.Rows(aLinha).Cells("Origem").Value.ToString
          cboTipoAnexo.Text = dgAnexos.Rows(aLinha).Cells("TipoAnexo").Value.ToString
          caminhoAnexo = dgAnexos.Rows(aLinha).Cells("Caminho").Value.ToString
        End If
  Catch ex As Exception
  caminhoAnexo = ""
  txtDocAnexo.Text = ""
  txtOrigemAnexo.Text = ""
  ' On error the attachment type goes back to index 4, not 0 as in the email and phone versions.
  cboTipoAnexo.SelectedIndex = 4
  Me.frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
  Me.frmModalGlobal.ShowDialog()
  End Try
  End Sub
  ''' <summary>
  ''' Puts the black trash icon back when the pointer leaves the phone grid's delete column, which
  ''' is column 2.
  ''' </summary>
  Private Sub dgTelefones_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgTelefones.CellMouseLeave
  If e.RowIndex >= 0 AndAlso dgTelefones.Rows(e.RowIndex).IsNewRow = False Then
  If e.ColumnIndex >= 0 Then
        If e.ColumnIndex = 2 Then 'Excluir
          dgTelefones.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Preto
        End If
      End If
    End If
  End Sub
  ''' <summary>
  ''' Shows the red trash icon while the pointer is over column 2 of a real phone row. The header
  ''' and the new-row placeholder are excluded.
  ''' </summary>
  Private Sub dgTelefones_CellMouseEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgTelefones.CellMouseEnter
  If e.RowIndex >= 0 AndAlso dgTelefones.Rows(e.RowIndex).IsNewRow = False Then
  If e.ColumnIndex >= 0 Then
        If e.ColumnIndex = 2 Then 'Excluir
          dgTelefones.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Vermeho
        End If
      End If
    End If
  End Sub
  ''' <summary>
  ''' Same icon swap for the email grid, whose delete column is also column 2.
  ''' </summary>
  Private Sub dgEmails_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgEmails.CellMouseLeave
  If e.RowIndex >= 0 AndAlso dgEmails.Rows(e.RowIndex).IsNewRow = False Then
  If e.ColumnIndex >= 0 Then
        If e.ColumnIndex = 2 Then 'Excluir
          dgEmails.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Preto
        End If
      End If
    End If
  End Sub
  Private Sub dgEmails_CellMouseEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgEmails.CellMouseEnter
  If e.RowIndex >= 0 AndAlso dgEmails.Rows(e.RowIndex).IsNewRow = False Then
  If e.ColumnIndex >= 0 Then
        If e.ColumnIndex = 2 Then 'Excluir
          dgEmails.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Vermeho
        End If
      End If
    End If
  End Sub
  ''' <summary>
  ''' In the attachment grid the delete column is column 3, so the icon swap checks index 3.
  ''' </summary>
  Private Sub dgAnexos_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgAnexos.CellMouseLeave
  If e.RowIndex >= 0 AndAlso dgAnexos.Rows(e.RowIndex).IsNewRow = False Then
  If e.ColumnIndex >= 0 Then
        If e.ColumnIndex = 3 Then 'Excluir
          dgAnexos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Preto
        End If
      End If
    End If
  End Sub
  Private Sub dgAnexos_CellMouseEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgAnexos.CellMouseEnter
  If e.RowIndex >= 0 AndAlso dgAnexos.Rows(e.RowIndex).IsNewRow = False Then
  If e.ColumnIndex >= 0 Then
        If e.ColumnIndex = 3 Then 'Excluir
          dgAnexos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Vermeho
        End If
      End If
    End If
  End Sub
  ''' <summary>
  ''' Shows the "no phones" label when the grid has zero rows. Call it after any reload of
  ''' dgTelefones.
  ''' </summary>
  Private Sub VerificaDadosFonesCliente()
  If dgTelefones.Rows.Count = 0 Then
  lblMensagemFones.Visible = True
  Else
  lblMensagemFones.Visible = False
  End If
  End Sub
  ''' <summary>
  ''' Same empty-grid check for attachments.
  ''' </summary>
  Private Sub VerificaDadosAnexosCliente()
  If dgAnexos.Rows.Count = 0 Then
  lblMensagemAnexos.Visible = True
  Else
  lblMensagemAnexos.Visible = False
  End If
  End Sub
  ''' <summary>
  ''' Same empty-grid check for the change-history grid.
  ''' </summary>
  Private Sub VerificaDadosAlteracoesCadastro()
  If dgAlteracao.Rows.Count = 0 Then
  lblMensagemAlteracao.Visible = True
  Else
  lblMensagemAlteracao.Visible = False
  End If
  End Sub
  ''' <summary>
  ''' Same empty-grid check for emails. The delete handler's Finally calls it.
  ''' </summary>
  Private Sub VerificaDadosEmailsCliente()
  If dgEmails.Rows.Count = 0 Then
  lblMensagemEmails.Visible = True
  Else
  lblMensagemEmails.Visible = False
  End If
  End Sub
  ''' <summary>
  ''' Draws a 1-based row number in the row header. It is padded with zeros to the digit count of
  ''' RowCount; for example, row index 4 in a 120-row grid is drawn as "005".
  ''' </summary>
  Private Sub dgEmails_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgEmails.RowPostPaint
  Try
  Dim strRowNumber As String = (e.RowIndex + 1).ToString
  While strRowNumber.Length < dgEmails.RowCount.ToString.Length
  strRowNumber = "0" & strRowNumber
  End While
  Dim tamanho As SizeF = e.Graphics.MeasureString(strRowNumber, Font)
  ' The header only ever widens, to the text width plus 20 pixels, so the numbers never get
  ' clipped. It never shrinks when rows are removed.
  If dgEmails.RowHeadersWidth < CInt(tamanho.Width + 20) Then
  dgEmails.RowHeadersWidth = CInt(tamanho.Width + 20)
  End If
  Dim b As Brush = SystemBrushes.ControlText
  ' The number is drawn 15 pixels from the row's left edge and centred vertically within the row
  ' height.
  e.Graphics.DrawString(strRowNumber, Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + (e.RowBounds.Height - tamanho.Height) / 2)
  Catch ex As Exception
  End Try
  End Sub
  ''' <summary>
  ''' Same numbered-header drawing for the change-history grid.
  ''' </summary>
  Private Sub dgAlteracao_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgAlteracao.RowPostPaint
  Try
  Dim strRowNumber As String = (e.RowIndex + 1).ToString
  While strRowNumber.Length < dgAlteracao.RowCount.ToString.Length
  strRowNumber = "0" & strRowNumber
  End While
  Dim tamanho As SizeF = e.Graphics.MeasureString(strRowNumber, Font)
  If dgAlteracao.RowHeadersWidth < CInt(tamanho.Width + 20) Then
  dgAlteracao.RowHeadersWidth = CInt(tamanho.Width + 20)
  End If
  Dim b As Brush = SystemBrushes.ControlText
  e.Graphics.DrawString(strRowNumber, Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + (e.RowBounds.Height - tamanho.Height) / 2)
  Catch ex As Exception
  End Try
  End Sub
  ''' <summary>
  ''' Same numbered-header drawing for the attachment grid.
  ''' </summary>
  Private Sub dgAnexos_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgAnexos.RowPostPaint
  Try
  Dim strRowNumber As String = (e.RowIndex + 1).ToString
  While strRowNumber.Length < dgAnexos.RowCount.ToString.Length
  strRowNumber = "0" & strRowNumber
  End While
  Dim tamanho As SizeF = e.Graphics.MeasureString(strRowNumber, Font)
  If dgAnexos.RowHeadersWidth < CInt(tamanho.Width + 20) Then
  dgAnexos.RowHeadersWidth = CInt(tamanho.Width + 20)
  End If
  Dim b As Brush = SystemBrushes.ControlText
  e.Graphics.DrawString(strRowNumber, Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + (e.RowBounds.Height - tamanho.Height) / 2)
  Catch ex As Exception
  End Try
  End Sub
  ''' <summary>
  ''' Same numbered-header drawing for the phone grid.
  ''' </summary>
  Private Sub dgTelefones_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgTelefones.RowPostPaint
  Try
  Dim strRowNumber As String = (e.RowIndex + 1).ToString
  While strRowNumber.Length < dgTelefones.RowCount.ToString.Length
  strRowNumber = "0" & strRowNumber
  End While
  Dim tamanho As SizeF = e.Graphics.MeasureString(strRowNumber, Font)
  If dgTelefones.RowHeadersWidth < CInt(tamanho.Width + 20) Then
  dgTelefones.RowHeadersWidth = CInt(tamanho.Width + 20)
  End If
  Dim b As Brush = SystemBrushes.ControlText
  e.Graphics.DrawString(strRowNumber, Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + (e.RowBounds.Height - tamanho.Height) / 2)
  Catch ex As Exception
  End Try
  End Sub
  ''' <summary>
  ''' Applies the shared visual style to the phone grid. AutoGenerateColumns = False keeps data
  ''' binding from adding columns beyond those defined in the designer.
  ''' </summary>
  Private Sub PFormataGridViewFonesCliente()
  With Me.dgTelefones
  .AutoGenerateColumns = False
  With .ColumnHeadersDefaultCellStyle
  .Alignment = DataGridViewContentAlignment.MiddleCenter
  .BackColor = Color.SteelBlue
  .ForeColor = Color.White
  .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
  End With
  ' GridColor is set again further down, and that later Silver value is the one that stays.
  .GridColor = Color.Blue
  .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
  .DefaultCellStyle.ForeColor = Color.Black
  .RowsDefaultCellStyle.BackColor = Color.White
  .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
  .GridColor = Color.Silver
  With .RowHeadersDefaultCellStyle
  .Alignment = DataGridViewContentAlignment.MiddleLeft
  .BackColor = Color.White
  .ForeColor = Color.MediumBlue
  .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
  End With
  End With
  End Sub
  ''' <summary>
  ''' Same style for the change-history grid.
  ''' </summary>
  Private Sub PFormataGridViewAlteracoesCadastros()
  With Me.dgAlteracao
  .AutoGenerateColumns = False
  With .ColumnHeadersDefaultCellStyle
  .Alignment = DataGridViewContentAlignment.MiddleCenter
  .BackColor = Color.SteelBlue
  .ForeColor = Color.White
  .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
  End With
  .GridColor = Color.Blue
  .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
  .DefaultCellStyle.ForeColor = Color.Black
  .RowsDefaultCellStyle.BackColor = Color.White
  .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
  .GridColor = Color.Silver
  With .RowHeadersDefaultCellStyle
  .Alignment = DataGridViewContentAlignment.MiddleLeft
  .BackColor = Color.White
  .ForeColor = Color.MediumBlue
  .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
  End With
  End With
  End Sub
  ''' <summary>
  ''' Same style for the attachment grid.
  ''' </summary>
  Private Sub PFormataGridViewAnexos()
  With Me.dgAnexos
  .AutoGenerateColumns = False
  With .ColumnHeadersDefaultCellStyle
  .Alignment = DataGridViewContentAlignment.MiddleCenter
  .BackColor = Color.SteelBlue
  .ForeColor = Color.White
  .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
  End With
  .GridColor = Color.Blue
  .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
  .DefaultCellStyle.ForeColor = Color.Black
  .RowsDefaultCellStyle.BackColor = Color.White
  .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
  .GridColor = Color.Silver
  With .RowHeadersDefaultCellStyle
  .Alignment = DataGridViewContentAlignment.MiddleLeft
  .BackColor = Color.White
  .ForeColor = Color.MediumBlue
  .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
  End With
  End With
  End Sub
  ''' <summary>
  ''' Same style for the email grid.
  ''' </summary>
  Private Sub PFormataGridViewEmailsCliente()
  With Me.dgEmails
  .AutoGenerateColumns = False
  With .ColumnHeadersDefaultCellStyle
  .Alignment = DataGridViewContentAlignment.MiddleCenter
  .BackColor = Color.SteelBlue
  .ForeColor = Color.White
  .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
  End With
  .GridColor = Color.Blue
  .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
  .DefaultCellStyle.ForeColor = Color.Black
  .RowsDefaultCellStyle.BackColor = Color.White
  .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
  .GridColor = Color.Silver
  With .RowHeadersDefaultCellStyle
  .Alignment = DataGridViewContentAlignment.MiddleLeft
  .BackColor = Color.White
  .ForeColor = Color.MediumBlue
  .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
  End With
  End With
  End Sub
  ''' <summary>
  ''' These search-field options only select the search text and give it focus, so the user can type
  ''' a new value at once without reloading the list.
  ''' </summary>
  Private Sub optCodigo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCodigo.Click
  txtParametro.SelectAll()
  txtParametro.Focus()
  End Sub
  Private Sub optNome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optNome.Click
  txtParametro.SelectAll()
  txtParametro.Focus()
  End Sub
  Private Sub optApelido_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optApelido.Click
  txtParametro.SelectAll()
  txtParametro.Focus()
  End Sub
  Private Sub optCPF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCPF.Click
  txtParametro.SelectAll()
  txtParametro.Focus()
  End Sub
  Private Sub optRG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optRG.Click
  txtParametro.SelectAll()
  txtParametro.Focus()
  End Sub
  Private Sub optIE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optIE.Click
  txtParametro.SelectAll()
  txtParametro.Focus()
  End Sub
  Private Sub optCNPJ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCNPJ.Click
  txtParametro.SelectAll()
  txtParametro.Focus()
  End Sub
  Private Sub optFone1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFone1.Click
  txtParametro.SelectAll()
  txtParametro.Focus()
  End Sub
  Private Sub optFone2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFone2.Click
  txtParametro.SelectAll()
  txtParametro.Focus()
  End Sub
  Private Sub optCelular_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCelular.Click
  txtParametro.SelectAll()
  txtParametro.Focus()
  End Sub
  ''' <summary>
  ''' The filter options below call Relaciona before refocusing, so the list is reloaded with the
  ''' new option right away.
  ''' </summary>
  Private Sub optTodos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optTodos.Click
  Relaciona()
  txtParametro.SelectAll()
  txtParametro.Focus()
  End Sub
  Private Sub optHabil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optHabil.Click
  Relaciona()
  txtParametro.SelectAll()
  txtParametro.Focus()
  End Sub
  Private Sub optDesabil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDesabil.Click
  Relaciona()
  txtParametro.SelectAll()
  txtParametro.Focus()
  End Sub
  Private Sub optUso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUso.Click
  Relaciona()
  txtParametro.SelectAll()
  txtParametro.Focus()
  End Sub
  Private Sub optAtivos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAtivos.Click
  Relaciona()
  txtParametro.SelectAll()
  txtParametro.Focus()
  End Sub
  Private Sub optBloq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optBloq.Click
  Relaciona()
  txtParametro.SelectAll()
  txtParametro.Focus()
  End Sub
  Private Sub optCli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCli.Click
  Relaciona()
  txtParametro.SelectAll()
  txtParametro.Focus()
  End Sub
  ''' <summary>
  ''' This handler also serves OPTtUDO.Click, so both buttons reload the list the same way.
  ''' </summary>
  Private Sub optFor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFor.Click, OPTtUDO.Click
  Relaciona()
  txtParametro.SelectAll()
  txtParametro.Focus()
  End Sub
  Private Sub optFun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFun.Click
  Relaciona()
  txtParametro.SelectAll()
  txtParametro.Focus()
  End Sub
  ''' <summary>
  ''' Disabling the timer in its own Tick makes it fire only once. It then restores the normal
  ''' cursor and focuses txtNAut1 with its text selected.
  ''' </summary>
  Private Sub tmAT_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmAT.Tick
  Me.Cursor = Cursors.Arrow
  tmAT.Enabled = False
  txtNAut1.Focus()
  txtNAut1.SelectAll()
  End Sub
  ''' <summary>
  ''' Fires once. Focus moves to the search box only if the first tab is still selected, so it
  ''' cannot pull focus away from another tab.
  ''' </summary>
  Private Sub tm1_Tick_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm1.Tick
  tm1.Enabled = False
  If tabControl1.SelectedIndex = 0 Then
  txtParametro.Focus()
  End If
  End Sub
  ''' <summary>
  ''' Fires once and then focuses txtCPF_CNPJ.
  ''' </summary>
  Private Sub tm2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm2.Tick
  tm2.Enabled = False
  txtCPF_CNPJ.Focus()
  End Sub
  Private Sub frmPessoas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

  ' Turns off cross-thread checks on controls, so code running on the thread started next can
  ' touch form controls without an exception.
  Control.CheckForIllegalCrossThreadCalls = False
  Me.StartThreadInternet()
  ' Controls are cleared and the list is loaded before the form fades in and is maximized.
  LimparControles(True, 0)
  Relaciona()
  fade_in()
  Me.Maximizar()
  lblUsuario.Text += usuario.NUsuario.ToString
  Try

  Dim versao As Version = My.Application.Info.Version
  ' Reading the company data is inside the Try, so if it throws, the Catch still shows the
  ' assembly version without the company part.
  lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
  versao = Nothing
  Catch ex As Exception
  lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString
  End Try
  ' Grids are formatted before the empty-grid checks, and both happen before any person is shown.
  PFormataGridViewAlteracoesCadastros()
  PFormataGridViewAnexos()
  PFormataGridViewEmailsCliente()
  PFormataGridViewFonesCliente()
  VerificaDadosEmailsCliente()
  VerificaDadosFonesCliente()
  VerificaDadosAnexosCliente()
  VerificaDadosAlteracoesCadastro()
  ChecarPermissaoUsuarioModulo()
  ' Filters dtConfigGeral for the row whose CHAVE is 521. The first match's Dados value, if it is
  ' 1, sets clienteRamoImobiliario and changes the MetroLabel11 caption.
  dv = New DataView(dtConfigGeral)
  filtro = "CHAVE = 521"
  dv.RowFilter = filtro
  If dv.Count > 0 Then
  ' Val returns 0 for empty or non-numeric text, so any value other than 1 leaves the flag False.
  If Val(dv.Item(0).Row("Dados").ToString) = 1 Then
  clienteRamoImobiliario = True
  MetroLabel11.Text = "IGPM : "
  End If
  End If
  ' Starting tm1 last lets its Tick move focus to the search box after loading ends, not during
  ' Load.
  tm1.Enabled = True
  End Sub

End Class
