' Manages two grids on the CT-e form: gridInfQ holds cargo quantity lines and dgDocumentos holds
' referenced documents. Each grid is filled from input controls by an Adiciona method that skips
' duplicates, rejects invalid entries, shows errors in the shared frmModalGlobal dialog, and then
' updates an empty-grid label. On both grids, column 0 works as a trash button whose icon switches
' on hover and which deletes the row after confirmation. A click on any other column copies that
' row back into the input controls. Row post-paint handlers draw zero-padded row numbers, the
' PFormataGridView methods apply a common style, VerificaRestricoes_1 reports the first missing
' required item, and CarregarDeArquivoXml reads a Versoes object from an XML file.
Imports Solar
Imports Loguin.Entidades
Imports Key.Entidades
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar

Partial Public Class frmCte
    Inherits System.Windows.Forms.Form

#Region "Métodos para Atualizações e visão dos objetos (GRID)"

#Region "Carga"

    ''' <summary>
    ''' Validates the typed quantity and appends one row to gridInfQ with unit, measure type and
    ''' quantity. The empty-grid label is refreshed in Finally whether the add succeeds or throws.
    ''' </summary>
    Sub AdicionainfQNoGrid()

        ' Compares the typed quantity with each stored qCarga value. The scan stops at the first
        ' row whose qCarga cell is Nothing, so rows past that point are not compared.
        For i As Integer = 0 To gridInfQ.RowCount - 1
            Dim c As String
            ''' Resgatando o código Série
            If (gridInfQ.Rows(i).Cells("qCarga").Value) Is Nothing = True Then
                Exit For
            End If
            c = gridInfQ.Rows(i).Cells("qCarga").Value.ToString.Trim
            ' A match leaves before the Try, so nothing is added, no message appears and the
            ' Finally refresh does not run. Stored values are the four-decimal formatted text, so
            ' typing 10 matches only if it equals that text exactly (for example 10.0000 under a
            ' dot-decimal culture).
            If c.Trim() = txtqCarga.Text.Trim Then
                Exit Sub
            End If
        Next

        Try

            ' A non-positive result from isNumero aborts the add, and the Catch below turns the
            ' thrown text into the error dialog.
            If isNumero(Me.txtqCarga.Text.Trim) <= 0 Then
                Throw New Exception("Você precisa OBRIGATÓRIAMENTE informar uma quantidade para carga informada.")
            End If

            'Adicionando uma linha ao GridView (o gridView é somente um espelho do objeto system.Collections.generic
            Dim CurrentRow As Integer = gridInfQ.Rows.Add()
            'Preenchendo as informaões do grid
            gridInfQ.Rows(CurrentRow).Cells("RemoveCarga").Value = My.Resources.lixeira16Preto 'Botão lixeira
            gridInfQ.Rows(CurrentRow).Cells("cUnid").Value = cbocUnid.Text.Trim() ' Código
            gridInfQ.Rows(CurrentRow).Cells("tpMed").Value = cboTpMed.Text.Trim
            ' FormatNumber with 4 fixes four decimals using the current culture's separators, so
            ' 12.5 is stored as 12.5000 under a dot-decimal culture.
            gridInfQ.Rows(CurrentRow).Cells("qCarga").Value = FormatNumber(isNumero(txtqCarga.Text.Trim), 4)
            'deixando grid rolar para baixo
            gridInfQ.FirstDisplayedScrollingRowIndex = gridInfQ.Rows.Count - 1

            ' When the service total is blank or Val reads it as 0, the total is prefilled from
            ' txtBase if that is positive. Val reads only the leading numeric part, so text such
            ' as abc counts as 0.
            If txtvTPrest.Text.Trim = "" OrElse Val(txtvTPrest.Text) = 0 Then
                If txtBase.Text.Trim <> "" AndAlso Val(txtBase.Text) > 0 Then
                    txtvTPrest.Text = txtBase.Text.Trim
                End If
            End If


        Catch ex As Exception

            ' frmModalGlobal is the form-wide dialog field reused by each error and confirmation
            ' shown here; ShowDialog blocks until the user closes it.
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.EnmTipoMessageBox.Ok, MetroMessageBox.EnmSombra.Hover, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally

            VerificaDadosDataGrid_InfQ()

        End Try
    End Sub

    ''' <summary>
    ''' Restores the black trash icon when the pointer leaves column 0. Together with CellMouseEnter
    ''' this gives the delete cell its hover highlight. Header cells (index -1) and the new-row
    ''' placeholder are skipped.
    ''' </summary>
    Private Sub gridInfQ_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridInfQ.CellMouseLeave
        If e.RowIndex >= 0 AndAlso Not Me.gridInfQ.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
            If e.ColumnIndex = 0 Then
                Me.gridInfQ.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Preto
            End If
        End If
    End Sub

    ''' <summary>
    ''' Swaps in the red trash icon while the pointer is over column 0 of a real row.
    ''' </summary>
    Private Sub gridInfQ_CellMouseEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridInfQ.CellMouseEnter
        If e.RowIndex >= 0 AndAlso Not Me.gridInfQ.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
            If e.ColumnIndex = 0 Then
                Me.gridInfQ.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Vermeho
            End If
        End If
    End Sub

    ''' <summary>
    ''' Column 0 deletes the row after a Yes/No confirmation. Any other column loads the row's unit,
    ''' measure type and quantity back into cbocUnid, cboTpMed and txtqCarga for editing.
    ''' </summary>
    Private Sub gridInfQ_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridInfQ.CellClick

        If e.RowIndex >= 0 AndAlso Not Me.gridInfQ.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
            If e.ColumnIndex = 0 Then
                If Not gridInfQ.CurrentRow.IsNewRow Then
                    'caso for para excluir, lanço uma questão
                    frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Registro ?", MetroMessageBox.EnmTipoMessageBox.YesNo, MetroMessageBox.EnmSombra.Hover, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    'Criando uma condição para me retornar o valor da caixa de mensagem personalizada
                    Dim resposta = frmModalGlobal.DialogResult
                    ' Only a No answer returns early; Yes and any other dialog result fall through
                    ' to the removal below.
                    If resposta = Windows.Forms.DialogResult.Yes Then
                        'faça isso

                    ElseIf resposta = Windows.Forms.DialogResult.No Then
                        'faça outra coisa
                        Me.Select()
                        Exit Sub
                    End If

                    ' Removes the grid's CurrentRow rather than e.RowIndex, then moves focus to
                    ' the unit box and updates the empty-grid label.
                    gridInfQ.Rows.RemoveAt(gridInfQ.CurrentRow.Index)
                    gridInfQ.Refresh()
                    cbocUnid.Focus()

                    VerificaDadosDataGrid_InfQ()
                End If

            Else
                'carga transferência do objeto para os textbox  
                Dim CodUnid As Integer = 0

                ' Left from ExtencaoSolar is called with the stored unit text and 2, and CInt
                ' parses its result. CInt throws for non-numeric text, and this handler has no Try
                ' around it.
                CodUnid = CInt(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(gridInfQ.Rows(e.RowIndex).Cells("cUnid").Value.ToString, 2))

                ' FindString returns the first item starting with the number's text, or -1, which
                ' clears the selection. Leading zeros are lost in the integer, so 01 is searched
                ' as 1 and matches the first item starting with 1.
                Dim indexUnid As Integer = cbocUnid.FindString(CStr(CodUnid))
                cbocUnid.SelectedIndex = indexUnid
                cboTpMed.Text = gridInfQ.Rows(e.RowIndex).Cells("TpMed").Value.ToString
                ' The quantity goes back through isNumero and FormatNumber, so the text box shows
                ' the same four-decimal form the grid stores.
                txtqCarga.Text = FormatNumber(isNumero(gridInfQ.Rows(e.RowIndex).Cells("qCarga").Value.ToString), 4)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Preenchendo os modelos de documentos
    ''' </summary>
    ''' <remarks></remarks>
    Sub AdicionaDocGrid()

        ' Unlike AdicionainfQNoGrid, the duplicate scan sits inside the Try here, so an early exit
        ' on a match still runs the label refresh in Finally.
        Try

            ' Compares the typed document text with each stored documento value, stopping at the
            ' first empty cell. An exact trimmed match ends the method without adding a row or
            ' warning.
            For i As Integer = 0 To dgDocumentos.RowCount - 1
                Dim c As String
                ''' Resgatando o código Série
                If (dgDocumentos.Rows(i).Cells("documento").Value) Is Nothing = True Then
                    Exit For
                End If
                c = dgDocumentos.Rows(i).Cells("documento").Value.ToString.Trim
                If c.Trim() = txtDocumento.Text.Trim Then
                    Exit Sub
                End If
            Next

            ' NF-e and CT-e entries must be 44 characters long, and the message reports the typed
            ' length, for example 43. Other document types skip this length rule.
            If cbotpDoc.Text = "NF-e" OrElse cbotpDoc.Text = "CT-e" Then
                If txtDocumento.Text.Trim.Length <> 44 Then
                    Throw New Exception("Você precisa OBRIGATÓRIAMENTE informar uma chave de acesso que contemple (TENHA) 44 caracteres." & vbNewLine & "E você informou uma chave com apenas : " & CStr((txtDocumento.Text.Trim.Length)) & " , caracteres.")
                End If
            End If

            If cbotpDoc.Text = "NF-e" Then
                ' NF-e entries must also pass ValidaChavenfe; CT-e entries get only the length
                ' check.
                If ValidaChavenfe(Me.txtDocumento.Text.Trim) = False Then
                    Throw New Exception("Você precisa OBRIGATÓRIAMENTE informar uma chave de NF-e que seja VÁLIDA.")
                End If
            End If

            ' Every type, including Outros, must also give a positive isNumero result. For a short
            ' NF-e key, the length message is shown first because that check runs earlier.
            If isNumero(txtDocumento.Text.Trim) <= 0 Then
                Throw New Exception("Você precisa OBRIGATÓRIAMENTE informar um documento para utilizar esta Rotina.")
            End If

            'Adicionando uma linha ao GridView (o gridView é somente um espelho do objeto system.Collections.generic
            Dim CurrentRow As Integer = dgDocumentos.Rows.Add()
            'Preenchendo as informaões do grid
            dgDocumentos.Rows(CurrentRow).Cells("RemoveDocumento").Value = My.Resources.lixeira16Preto  'Botão lixeira
            ' TpDoc receives the cbotpDoc text and Modelo receives the cboTpDocRef text.
            ' dgDocumentos_CellClick reads both back and parses Modelo as an integer.
            dgDocumentos.Rows(CurrentRow).Cells("TpDoc").Value = cbotpDoc.Text.Trim
            dgDocumentos.Rows(CurrentRow).Cells("Modelo").Value = cboTpDocRef.Text.Trim

            dgDocumentos.Rows(CurrentRow).Cells("documento").Value = txtDocumento.Text.Trim

            'deixando grid rolar para baixo
            dgDocumentos.FirstDisplayedScrollingRowIndex = dgDocumentos.Rows.Count - 1
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.EnmTipoMessageBox.Ok, MetroMessageBox.EnmSombra.Hover, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally

            VerificaDadosDataGrid_Docs()

        End Try

    End Sub

    Private Sub dgDocumentos_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgDocumentos.CellMouseLeave
        If e.RowIndex >= 0 AndAlso Not Me.dgDocumentos.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
            If e.ColumnIndex = 0 Then
                Me.dgDocumentos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Preto
            End If
        End If
    End Sub

    Private Sub dgDocumentos_CellMouseEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgDocumentos.CellMouseEnter
        If e.RowIndex >= 0 AndAlso Not Me.dgDocumentos.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
            If e.ColumnIndex = 0 Then
                Me.dgDocumentos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Vermeho
            End If
        End If
    End Sub

    ''' <summary>
    ''' Column 0 deletes the row after confirmation. Other columns map the Modelo cell to a type (55
    ''' to NF-e, 57 to CT-e, anything else to Outros), then load TpDoc into cboTpDocRef and
    ''' documento into txtDocumento.
    ''' </summary>
    Private Sub dgDocumentos_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgDocumentos.CellClick

        If e.RowIndex >= 0 AndAlso Not Me.dgDocumentos.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
            ' Any exception is swallowed, for instance CInt failing on a non-numeric Modelo cell,
            ' so the remaining assignments are skipped without a message.
            Try
                If e.ColumnIndex = 0 Then
                    If Not dgDocumentos.CurrentRow.IsNewRow Then
                        'caso for para excluir, lanço uma questão
                        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Registro ?", MetroMessageBox.EnmTipoMessageBox.YesNo, MetroMessageBox.EnmSombra.Hover, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        'Criando uma condição para me retornar o valor da caixa de mensagem personalizada
                        Dim resposta = frmModalGlobal.DialogResult
                        ' As in the cargo grid, only No cancels; every other result proceeds to
                        ' remove the current row.
                        If resposta = Windows.Forms.DialogResult.Yes Then
                            'faça isso

                        ElseIf resposta = Windows.Forms.DialogResult.No Then
                            'faça outra coisa
                            Me.Select()
                            Exit Sub
                        End If

                        dgDocumentos.Rows.RemoveAt(dgDocumentos.CurrentRow.Index)
                        dgDocumentos.Refresh()
                        cbocUnid.Focus()

                    End If

                Else

                    Select Case CInt(dgDocumentos.Rows(e.RowIndex).Cells("Modelo").Value.ToString)
                        Case 55
                            cbotpDoc.Text = "NF-e"
                        Case 57
                            cbotpDoc.Text = "CT-e"
                        Case Else
                            cbotpDoc.Text = "Outros"
                    End Select

                    cboTpDocRef.Text = dgDocumentos.Rows(e.RowIndex).Cells("TpDoc").Value.ToString
                    txtDocumento.Text = dgDocumentos.Rows(e.RowIndex).Cells("documento").Value.ToString
                End If
            Catch ex As Exception
                'doNothing
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Draws a 1-based row number in each row header, left-padded with zeros to the digit count of
    ''' RowCount. With 12 rows, row index 4 becomes 05.
    ''' </summary>
    Private Sub dgDocumentos_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgDocumentos.RowPostPaint
        Try
            Dim indice As String
            indice = (e.RowIndex + 1).ToString
            Do While indice.Length < dgDocumentos.RowCount.ToString.Length
                indice = "0" & indice
            Loop
            Dim Grid As SizeF
            Grid = e.Graphics.MeasureString(indice, Me.Font)
            ' The header width only grows: it is set to the measured text width plus 20 pixels
            ' when narrower, and is never reduced when rows are removed.
            If dgDocumentos.RowHeadersWidth < CInt((Grid.Width + 20)) Then
                dgDocumentos.RowHeadersWidth = CInt((Grid.Width + 20))
            End If
            Dim Brush As Brush = SystemBrushes.ControlText
            ' The text starts 15 pixels into the row and is vertically centered by adding half the
            ' gap between row height and text height.
            e.Graphics.DrawString(indice, Me.Font, Brush, (e.RowBounds.Location.X + 15), (e.RowBounds.Location.Y + ((e.RowBounds.Height - Grid.Height) / 2)))
        Catch ex As Exception
            'antenção' 
            'Esta exceção é causa por um estranho motivo
            'no mínimo 30% do loop foi executado
            'mas quando chega no maximo do loop uma exeção é gerada
            'porém esta execeção é desnecessária, então 
            'não devemos nos preocupar e voltar a dormir

        End Try
    End Sub

    ''' <summary>
    ''' Applies the document grid's fonts and colors. AutoGenerateColumns False keeps data binding
    ''' from adding columns beyond those the grid already defines.
    ''' </summary>
    Private Sub PFormataGridView_Docs()
        With dgDocumentos
            .AutoGenerateColumns = False
            'Alterando a cor dos cabeçalhos
            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
            'Deixando as linhas do GridView na cor Azul
            .GridColor = Color.Blue
            'definindo fonte do grid
            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black
            'definindo Cor das colunas 'Zebrando' GridView
            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
            ' This later assignment replaces the Blue set above, so grid lines are drawn in
            ' Silver.
            .GridColor = Color.Silver
            'Alterando cor dos Headers
            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
        End With
    End Sub

    ''' <summary>
    ''' Shows the lblInfDoc hint only while dgDocumentos has no rows.
    ''' </summary>
    Private Sub VerificaDadosDataGrid_Docs()
        If dgDocumentos.RowCount = 0 Then
            lblInfDoc.Visible = True
        Else
            lblInfDoc.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Uses the same zero-padded numbering and header-widening logic as dgDocumentos_RowPostPaint,
    ''' applied to gridInfQ.
    ''' </summary>
    Private Sub gridInfQ_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles gridInfQ.RowPostPaint
        Try
            Dim indice As String
            indice = (e.RowIndex + 1).ToString
            Do While indice.Length < gridInfQ.RowCount.ToString.Length
                indice = "0" & indice
            Loop
            Dim Grid As SizeF
            Grid = e.Graphics.MeasureString(indice, Me.Font)
            If gridInfQ.RowHeadersWidth < CInt((Grid.Width + 20)) Then
                gridInfQ.RowHeadersWidth = CInt((Grid.Width + 20))
            End If
            Dim Brush As Brush = SystemBrushes.ControlText
            e.Graphics.DrawString(indice, Me.Font, Brush, (e.RowBounds.Location.X + 15), (e.RowBounds.Location.Y + ((e.RowBounds.Height - Grid.Height) / 2)))
        Catch ex As Exception
            'antenção' 
            'Esta exceção é causa por um estranho motivo
            'no mínimo 30% do loop foi executado
            'mas quando chega no maximo do loop uma exeção é gerada
            'porém esta execeção é desnecessária, então 
            'não devemos nos preocupar e voltar a dormir

        End Try
    End Sub

    ''' <summary>
    ''' Applies the same styling as PFormataGridView_Docs to gridInfQ, including Silver replacing
    ''' Blue for the grid lines.
    ''' </summary>
    Private Sub PFormataGridView_InfQ()
        ''' dentro configurações visuais
        ' inicializando variaveis
        With gridInfQ
            'definindo algumas propridades iniciais
            .AutoGenerateColumns = False
            'Alterando a cor dos cabeçalhos
            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
            'Deixando as linhas do GridView na cor Azul
            .GridColor = Color.Blue
            'definindo fonte do grid
            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black
            'definindo Cor das colunas 'Zebrando' GridView
            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
            .GridColor = Color.Silver
            'Alterando cor dos Headers
            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
        End With
    End Sub

    ''' <summary>
    ''' Shows lblInfq only when gridInfQ is empty. It runs after each add attempt that gets past the
    ''' duplicate scan and after each deletion.
    ''' </summary>
    Private Sub VerificaDadosDataGrid_InfQ()
        If gridInfQ.RowCount = 0 Then
            lblInfq.Visible = True
        Else
            lblInfq.Visible = False
        End If
    End Sub
#End Region

#End Region

    ''' <summary>
    ''' verifica se existem cargas no grid
    ''' </summary>
    Public Function VerificaRestricoes_1() As Boolean
        ' Checks run in a fixed order; the first failure sets retorno to False and throws. The
        ' Catch shows only that message, so each call reports one problem. The result is True only
        ' when all eight checks pass.
        retorno = True
        Try

            If gridInfQ.Rows.Count <= 0 Then
                retorno = False
                Throw New Exception("Não existem informações sobre a carga neste CT-e")
            End If

            If dgDocumentos.Rows.Count <= 0 Then
                retorno = False
                Throw New Exception("Não existe nenhum documento referenciado neste CT-e")
            End If

            ' Value checks require a positive isNumero result, while the CST, CFOP, RNTRC and
            ' product checks only require non-blank trimmed text.
            If isNumero(txtvTPrest.Text.Trim) <= 0 Then
                retorno = False
                Throw New Exception("UM CT-e precisa de um valor Total.")
            End If

            If txtCST.Text.Trim = "" Then
                retorno = False
                Throw New Exception("Informe a Situação Tributária")
            End If
            If txtCFOP.Text.Trim = "" Then
                retorno = False
                Throw New Exception("Informe o C.F.O.P")
            End If

            If txtRNTRC.Text.Trim = "" Then
                retorno = False
                Throw New Exception("Informe a R.N.T.R.C do transportador")
            End If
            If txtProdutoP.Text.Trim = "" Then
                retorno = False
                Throw New Exception("Informe o Produto Predominante")
            End If

            If isNumero(txtvCarga.Text.Trim) <= 0 Then
                retorno = False
                Throw New Exception("Informe o Valor da Carga")
            End If

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.EnmTipoMessageBox.Ok, MetroMessageBox.EnmSombra.Hover, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        End Try
        Return retorno

    End Function

    ''' <summary>
    ''' Finds the XML node named after the Versoes type in the given file and deserializes that node
    ''' into a new Fiscal.Versoes instance.
    ''' </summary>
    Public Overloads Function CarregarDeArquivoXml(ByVal versoes As Fiscal.Versoes, ByVal arquivoXml As String) As Fiscal.Versoes

        ' GetType(...).Name yields Versoes, so the node looked up is named after the class.
        Dim tagProtocolo As String = Solar.Fiscal.FuncoesXml.ObterNodeDeArquivoXml(GetType(Fiscal.Versoes).Name, arquivoXml)

        Return Solar.Fiscal.FuncoesXml.XmlStringParaClasse(Of Fiscal.Versoes)(tagProtocolo)

    End Function

End Class
