' Runs a form that lists the products read from an imported NF-e XML in dgvProdutos and lets the
' user register them, delete their links in bulk, or assign group, subgroup and section codes from
' the grid. Load builds a DataView over dtConfigGeral and reads the configuration keys into form
' fields, fills and formats the grid, then starts Timer1. Timer1's tick decides once whether the
' form is shown maximized or hidden, based on concluiuprocesso, apenasProdutos and retorno. The
' clientePUTO flag, read from key 644, decides whether grid double-clicks ask to copy a chosen
' code to every other row.
Imports Cadastro.BLL
Imports Extencoes_Solar.Solar
Imports Extencoes_Solar.Solar.Extencao
Imports Key.BLL
Imports Key.Entidades
Imports Loguin.Entidades
Imports NFe.Classes
Imports Wait.BLL
Imports System.Xml.Serialization
Imports System.Xml
Imports Solar.Core
Imports Solar.Fiscal.BLL
Imports Solar.Fiscal.Entidade.Entidade

Partial Public Class frmProdutosImportadosNFe
    Inherits System.Windows.Forms.Form

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Order matters here: the configuration view and the link data are prepared before the grid is
    ''' read and the XML is imported, and Timer1 is enabled last so its tick runs only after Load
    ''' has finished.
    ''' </summary>
    Private Sub frmProdutosImportadosNFe_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Turns off the WinForms check that throws when a control is touched from a thread other
        ' than the one that created it; the setting is shared by every control in the process.
        Control.CheckForIllegalCrossThreadCalls = False
        ChecarPermissaoUsuarioModulo()
        fade_in()
        ' One DataView is reused for most keys by replacing RowFilter before each lookup, and each
        ' lookup reads only the first matching row, dv(0).
        dv = New DataView(dtConfigGeral)

        ' The same link data is loaded again after a successful bulk registration in
        ' btnParcelamento_Click.
        CarregaVinculosDV()


        lblUsuario.Text += usuario.NUsuario.ToString()
        ' If building the label from DadosEmpresaLogada throws, the catch falls back to showing
        ' only the assembly version.
        Try
            Dim v As Version = My.Application.Info.Version
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Try


        ' The grid's contents are captured into dtProdutosDGV before the columns are styled and
        ' before ImportaXMLTela runs.
        dtProdutosDGV = dgvProdutos.GetDataTableFromDataGridView
        PFormataGridViewProdutos()
        VerificaDadosDataGridProdutosVenda()
        ImportaXMLTela()

        ' The key 604 value replaces _CSTPADRAOpIS only when it is not blank, so a blank setting
        ' keeps the field's existing value.
        filtro = "CHAVE = 604"
        dv.RowFilter = filtro
        ''verifica se existe a chave
        If dv.Count > 0 Then
            If dv(0).Row("Dados").ToString() <> "" Then
                _CSTPADRAOpIS = dv(0).Row("Dados").ToString
            End If
        End If

        filtro = "CHAVE = 605"
        dv.RowFilter = filtro
        ''verifica se existe a chave
        If dv.Count > 0 Then
            If dv(0).Row("Dados").ToString() <> "" Then
                _cstpADRAOcOFINS = dv(0).Row("Dados").ToString
            End If
        End If


        ' Unlike the other keys, key 202 is applied only when dblASimples is not already positive;
        ' its text is converted to the Double field implicitly.
        filtro = "CHAVE = 202"
        dv.RowFilter = filtro
        ''verifica se existe a chave

        If dv.Count > 0 Then
            If dblASimples <= 0.0 Then
                dblASimples = dv(0).Row("Dados").ToString
            End If
        End If


        ' Keys 204 and 207 to 216 overwrite their fields whenever the key exists, with the text
        ' converted implicitly to the field type.
        filtro = "CHAVE = 204"
        dv.RowFilter = filtro
        ''verifica se existe a chave

        If dv.Count > 0 Then
            dblAComis = dv(0).Row("Dados").ToString
        End If

        filtro = "CHAVE = 207"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            dblMAV = dv(0).Row("Dados").ToString
        End If


        filtro = "CHAVE = 208"

        dv.RowFilter = filtro
        If dv.Count > 0 Then
            dblMAP = dv(0).Row("Dados").ToString
        End If

        filtro = "CHAVE = 209"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            dblMin = dv(0).Row("Dados").ToString
        End If


        filtro = "CHAVE = 210"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            dblMPromo = dv(0).Row("Dados").ToString
        End If

        filtro = "CHAVE = 211"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            dblICMSUF = dv(0).Row("Dados").ToString

        End If

        filtro = "CHAVE = 216"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            dblOutro = dv(0).Row("Dados").ToString

        End If


        ' Key 504 uses its own DataView so the shared dv filter is untouched; the value is passed
        ' through ZeroFill(3) before it is placed in txtCTri.
        Dim vfiltro As String = "CHAVE = 504"
        Dim dvCHAVE504 As New DataView(dtConfigGeral)
        dvCHAVE504.RowFilter = vfiltro
        ''verifica se existe a chave
        If dvCHAVE504.Count > 0 Then
            txtCTri.Text = dvCHAVE504(0).Row("Dados").ToString.ZeroFill(3)

        End If


        ' Loads the CST data for whatever code is in txtCTri at this point, whether it came from
        ' key 504 or not.
        DadosDaCST(txtCTri.Text.Trim())
        ' These grid handlers are attached in code rather than with Handles, so they are active
        ' only from this point of Load onward.
        AddHandler dgvProdutos.CellEndEdit, AddressOf dgvProdutos_CellEndEdit
        AddHandler dgvProdutos.EditingControlShowing, AddressOf dgvProdutos_EditingControlShowing

        VerificaDadosDataGridProdutosVenda()

        ' When key 644 is missing it is inserted with value "0" and CheckBox2 is left as designed;
        ' when it exists, only the value 1 turns clientePUTO on, and any other number turns it
        ' off.
        filtro = "CHAVE = 644"
        dv.RowFilter = filtro

        ''verifica se existe a chave
        If dv.Count = 0 Then
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo()
                Dim res = _IncluirKey_SysBo.IncluirKey_SysBo(644, "CLIENTE NÃO QUER VER PERGUNTAS", "0")
                If res = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 644", "CLIENTE NÃO QUER VER PERGUNTAS" & vbCrLf & "INCLUA MANUALMENTE.", 6)
                    frmModalGlobal.ShowDialog()
                End If
            Catch vErr As IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", vErr.Message, 2)
                frmModalGlobal.ShowDialog()
            Finally
                ' The business object is released whether the insert worked, returned False, or
                ' threw.
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        Else
            If CInt(dv(0).Row("Dados").ToString()) = 1 Then
                Me.CheckBox2.Checked = True
                clientePUTO = True
            Else
                Me.CheckBox2.Checked = False
                clientePUTO = False

            End If
        End If


        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' On Enter with non-blank text, only the first three characters of the trimmed text are sent
    ''' to DadosDaCST; blank text opens the CST search form instead.
    ''' </summary>
    Private Sub txtCTri_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCTri.KeyDown
        Dim vCod As String = ""
        If e.KeyCode = Keys.Enter Then

            If txtCTri.Text.Trim() <> "" Then
                Try
                    If Trim(txtCTri.Text.Trim()) <> "" Then
                        vCod = Trim(txtCTri.Text.Trim().Left(3))
                        DadosDaCST(vCod)
                    Else
                        ChamaFormPesquisaCST()
                    End If

                Catch ex As Exception
                    ' Any error from the lookup is shown in a message box and the key press is
                    ' otherwise ignored.
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
                    frmModalGlobal.ShowDialog()

                End Try
            Else
                ChamaFormPesquisaCST()

            End If

        End If
    End Sub

    ''' <summary>
    ''' Requires Permis02 in the first row of permissaoUsuario before asking for confirmation.
    ''' </summary>
    Private Sub btnParcelamento_Click(sender As Object, e As EventArgs) Handles btnParcelamento.Click

        If Not CBool(permissaoUsuario.Rows(0)("Permis02")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6)
            frmModalGlobal.ShowDialog()

            Exit Sub
        End If


        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Quer mesmo que o sistema cadastre todos os produtos acima na que estão com a opção CADASTRAR PRODUTO selecionada ?", 5)

        frmModalGlobal.ShowDialog()


        ' Only an explicit No cancels; any other dialog result goes on to register the products.
        If frmModalGlobal.DialogResult <> DialogResult.No Then
            'Continua-
        Else
            Me.Select()
            Exit Sub
        End If

        ' After registering, the grid is adjusted and recolored; the success message and link
        ' reload happen only when retorno is True.
        CadastrarProduto(True)
        AjustaGrid()
        VerificaDadosDataGridProdutosVenda()
        If retorno = True Then
            frmModalGlobal = New MetroMessageBox("Tudo parece bem !!!", "Sua Solicitação foi Concluída !!!", 0)
            frmModalGlobal.ShowDialog()
            CarregaVinculosDV()
        End If


        GC.Collect()
    End Sub
    ''' <summary>
    ''' Same pattern as the register button, but gated on Permis04 and ending in a bulk link
    ''' deletion.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Not CBool(permissaoUsuario.Rows(0)("Permis04")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6)
            frmModalGlobal.ShowDialog()

            Exit Sub
        End If

        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Quer mesmo que o sistema EXCLUA todos os VÍNCULOS dos produtos acima na que estão com a opção DELETAR VÍNCULO selecionada ?", 5)
        frmModalGlobal.ShowDialog()


        ' As above, only an explicit No stops DeletarVinculoEmMassa from running.
        If frmModalGlobal.DialogResult <> DialogResult.No Then
            'Continua-
        Else
            Me.Select()
            Exit Sub
        End If

        DeletarVinculoEmMassa()

    End Sub

    ''' <summary>
    ''' Disabling the timer first makes each tick run once per time Load enables it.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False


        AjustaGrid()
        VerificaDadosDataGridProdutosVenda()

        ' When the process is not yet complete the form is brought forward and maximized;
        ' otherwise it ends hidden, after an optional message.
        If concluiuprocesso = False Then
            Me.WindowState = FormWindowState.Normal
            Me.TopMost = True
            Maximizar()
        Else
            ' With apenasProdutos on, retorno True shows the success message, while retorno False
            ' shows the already-imported message; both appear only when mostrarMensagemdeConclusão
            ' is True.
            If apenasProdutos = True Then
                If retorno = True Then
                    If mostrarMensagemdeConclusão = True Then
                        frmModalGlobal = New MetroMessageBox("Tudo parece bem !!!", "Sua Solicitação foi Concluída !!!", 0)
                        frmModalGlobal.ShowDialog()
                    End If
                Else
                    If concluiuprocesso Then
                        If apenasProdutos = True Then
                            If mostrarMensagemdeConclusão = True Then
                                'ARQUIVO USADO NO PASSADO, APARECERÁ A ISSO
                                frmModalGlobal = New MetroMessageBox("Este arquivo já foi Importado e Tratado pelo Sistema !!!", "Percebemos que está tentando carregar um XML em que todos os seus produtos e vínculos," & vbCrLf &
                                        "já foram tratados pelo sistema, e por isso não é necessário prosseguir com a visualização das informações do conteúdo do XML que está tentando importar por este módulo.", 0)
                                frmModalGlobal.ShowDialog()
                            End If
                        End If
                    End If
                End If
            End If

            Me.Hide()
        End If

    End Sub

    ''' <summary>
    ''' Shows the empty-list label when the grid has no rows, then marks rows whose commercial and
    ''' tributary figures differ.
    ''' </summary>
    Private Sub VerificaDadosDataGridProdutosVenda()
        If dgvProdutos.RowCount = 0 Then
            Me.lblProdutosVenda.Visible = True
        Else
            Me.lblProdutosVenda.Visible = False
        End If


        ' The scan stops at the first row with a blank NProd, so rows after it are never colored.
        For i As Integer = 0 To dgvProdutos.Rows.Count - 1
            If dgvProdutos.Rows(i).Cells("NProd").Value.ToString.Trim = "" Then
                Return
            End If
            ' A product name turns orange only when both quantity and unit price differ, compared
            ' as trimmed text; for example qCOM "12" with Qtrib "1" and vUnCom "2.50" with vUnTrib
            ' "30.00" is colored, but a row where only the quantity differs is not.
            If dgvProdutos.Rows(i).Cells("qCOM").Value.ToString.Trim <> dgvProdutos.Rows(i).Cells("Qtrib").Value.ToString.Trim Then
                If dgvProdutos.Rows(i).Cells("vUnCom").Value.ToString.Trim <> dgvProdutos.Rows(i).Cells("vUnTrib").Value.ToString.Trim Then
                    dgvProdutos.Rows(i).Cells("NProd").Style.ForeColor = Color.Orange
                End If

            End If

        Next


    End Sub

    ''' <summary>
    ''' Double-clicks on columns 14, 15 and 16 open the group, subgroup or section search and write
    ''' the chosen code into the clicked row.
    ''' </summary>
    Private Sub dgvProdutos_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvProdutos.CellDoubleClick
        If e.RowIndex < 0 OrElse dgvProdutos.Rows(e.RowIndex).IsNewRow Then Exit Sub ''se a linha for a que aponta para uma nova entrada não faz nada
        If e.ColumnIndex < 0 Then
            Return
        End If
        ' Row and column indexes below zero, and the new-entry row, were already filtered out
        ' above, so only real data cells reach this point.
        If e.ColumnIndex = 14 Or e.ColumnIndex = 15 Or e.ColumnIndex = 16 Then
            If e.ColumnIndex = 14 Then ''GRUPO
                ChamaFormPesquisaGSS(GSS.GRUPO)


                ' txtCGru holds the search result; a blank result leaves the row unchanged and
                ' asks nothing.
                If txtCGru.Trim <> "" Then
                    dgvProdutos.Rows(e.RowIndex).Cells("CGru").Value() = txtCGru.Trim
                    ' The product is updated in the database only when both the row's CProd and
                    ' the new group code are positive; Val returns 0 for non-numeric text, so such
                    ' rows change only in the grid.
                    If Val(dgvProdutos.Rows(e.RowIndex).Cells("CProd").Value) > 0 Then
                        If Val(txtCGru.Trim) > 0 Then
                            AlterarProduto(Val(dgvProdutos.Rows(e.RowIndex).Cells("CProd").Value), GSS.GRUPO, Val(txtCGru.Trim))
                        End If
                    End If

                    ' When clientePUTO is on, the code is applied to the clicked row only, without
                    ' offering to copy it to the rest.
                    If clientePUTO Then
                        lastChangedRowIndex = -1
                        Return
                    End If
                    frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Quer que este valor seja atribuído as demais linhas da Relação ?", 5)
                    frmModalGlobal.ShowDialog()
                    Select Case frmModalGlobal.DialogResult
                        Case DialogResult.Yes
                            ' Each row is updated inside its own Try, so an error on one row is
                            ' ignored and the loop goes on to the next.
                            For ie As Integer = 0 To dgvProdutos.RowCount - 1
                                Try
                                    dgvProdutos.Rows(ie).Cells("CGru").Value = dgvProdutos.Rows(e.RowIndex).Cells("CGru").Value
                                    dgvProdutos.Refresh()
                                    If Val(dgvProdutos.Rows(ie).Cells("CProd").Value) > 0 Then
                                        If Val(txtCGru.Trim) > 0 Then
                                            AlterarProduto(Val(dgvProdutos.Rows(ie).Cells("CProd").Value), GSS.GRUPO, Val(txtCGru.Trim))
                                        End If
                                    End If
                                Catch ex As Exception

                                End Try

                            Next
                            lastChangedRowIndex = -1
                        ' Any answer other than Yes leaves the other rows untouched.
                        Case Else


                            Exit Sub

                    End Select
                    lastChangedRowIndex = -1
                End If
            End If
            If e.ColumnIndex = 7 Then
                frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Quer que este valor seja atribuído as demais linhas da Relação ?", 5)
                frmModalGlobal.ShowDialog()
                Select Case frmModalGlobal.DialogResult
                    Case DialogResult.Yes
                        For ie As Integer = 0 To dgvProdutos.RowCount - 1
                            Try
                                dgvProdutos.Rows(ie).Cells("UN").Value = dgvProdutos.Rows(e.RowIndex).Cells("UN").Value
                                dgvProdutos.Rows(ie).Cells("AlterarQQEmb").Value = True
                                dgvProdutos.Refresh()
                            Catch ex As Exception
                            End Try

                        Next
                        lastChangedRowIndex = -1
                    Case Else


                        Exit Sub

                End Select
                lastChangedRowIndex = -1
            End If
            ' The subgroup branch mirrors the group branch, but its database update is gated on
            ' the new CSub value being positive instead of on CProd.
            If e.ColumnIndex = 15 Then ''SUBGRUPO
                ChamaFormPesquisaGSS(GSS.SUBGRUPO)


                If txtCSub.Trim <> "" Then
                    dgvProdutos.Rows(e.RowIndex).Cells("CSub").Value() = txtCSub.Trim
                    If Val(dgvProdutos.Rows(e.RowIndex).Cells("CSub").Value) > 0 Then
                        If Val(txtCSub.Trim) > 0 Then
                            AlterarProduto(Val(dgvProdutos.Rows(e.RowIndex).Cells("CProd").Value), GSS.SUBGRUPO, Val(txtCSub.Trim))
                        End If
                    End If

                    If clientePUTO Then
                        lastChangedRowIndex = -1
                        Return
                    End If
                    frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Quer que este valor seja atribuído as demais linhas da Relação ?", 5)
                    frmModalGlobal.ShowDialog()
                    Select Case frmModalGlobal.DialogResult
                        Case DialogResult.Yes
                            For ie As Integer = 0 To dgvProdutos.RowCount - 1

                                Try
                                    dgvProdutos.Rows(ie).Cells("CSub").Value = dgvProdutos.Rows(e.RowIndex).Cells("CSub").Value
                                    dgvProdutos.Refresh()
                                    If Val(dgvProdutos.Rows(ie).Cells("CSub").Value) > 0 Then
                                        If Val(txtCSub.Trim) > 0 Then
                                            AlterarProduto(Val(dgvProdutos.Rows(ie).Cells("CProd").Value), GSS.SUBGRUPO, Val(txtCSub.Trim))
                                        End If
                                    End If
                                Catch ex As Exception

                                End Try

                            Next
                            lastChangedRowIndex = -1
                        Case Else


                            Exit Sub

                    End Select
                    lastChangedRowIndex = -1

                End If
            End If
            ' The section branch follows the same steps as the subgroup branch, using CSec and
            ' txtCSec.
            If e.ColumnIndex = 16 Then ''SECAO
                ChamaFormPesquisaGSS(GSS.SECAO)


                If txtCSec.Trim <> "" Then
                    dgvProdutos.Rows(e.RowIndex).Cells("CSec").Value() = txtCSec.Trim
                    If Val(dgvProdutos.Rows(e.RowIndex).Cells("CSec").Value) > 0 Then
                        If Val(txtCSec.Trim) > 0 Then
                            AlterarProduto(Val(dgvProdutos.Rows(e.RowIndex).Cells("CProd").Value), GSS.SECAO, Val(txtCSec.Trim))
                        End If
                    End If

                    If clientePUTO Then
                        lastChangedRowIndex = -1
                        Return
                    End If
                    frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Quer que este valor seja atribuído as demais linhas da Relação ?", 5)
                    frmModalGlobal.ShowDialog()
                    Select Case frmModalGlobal.DialogResult
                        Case DialogResult.Yes
                            For ie As Integer = 0 To dgvProdutos.RowCount - 1

                                Try
                                    dgvProdutos.Rows(ie).Cells("CSec").Value = dgvProdutos.Rows(e.RowIndex).Cells("CSec").Value
                                    dgvProdutos.Refresh()

                                    If Val(dgvProdutos.Rows(ie).Cells("CSec").Value) > 0 Then
                                        If Val(txtCSec.Trim) > 0 Then
                                            AlterarProduto(Val(dgvProdutos.Rows(ie).Cells("CProd").Value), GSS.SECAO, Val(txtCSec.Trim))
                                        End If
                                    End If

                                Catch ex As Exception

                                End Try

                            Next
                            lastChangedRowIndex = -1
                        Case Else


                            Exit Sub

                    End Select
                    lastChangedRowIndex = -1
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Paints a 1-based row number in each row header, zero-padded to the digit count of RowCount;
    ''' with 120 rows, the row at index 4 shows "005".
    ''' </summary>
    Private Sub dgNFProcessos_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles dgvProdutos.RowPostPaint
        Try
            Dim strRowNumber As String = (e.RowIndex + 1).ToString()
            While strRowNumber.Length < dgvProdutos.RowCount.ToString().Length
                strRowNumber = "0" & strRowNumber
            End While

            Dim size As SizeF = e.Graphics.MeasureString(strRowNumber, Me.Font)
            ' The header width only grows, to the text width plus 20 pixels, and is never reduced
            ' when fewer digits are needed.
            If dgvProdutos.RowHeadersWidth < CInt(size.Width + 20) Then
                dgvProdutos.RowHeadersWidth = CInt(size.Width + 20)
            End If
            Dim b As Brush = SystemBrushes.ControlText

            ' Any painting error is swallowed so a bad row does not interrupt drawing of the grid.
            e.Graphics.DrawString(strRowNumber, Me.Font, b, e.RowBounds.Location.X + 15,
                                  e.RowBounds.Location.Y + (e.RowBounds.Height - size.Height) / 2)
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Styles dgvProdutos; called from Load after the grid contents have been captured into
    ''' dtProdutosDGV.
    ''' </summary>
    Private Sub PFormataGridViewProdutos()
        With dgvProdutos
            ' Turning off AutoGenerateColumns keeps binding from adding columns beyond those
            ' defined on the grid.
            .AutoGenerateColumns = False
            .ColumnHeadersHeight = 43
            .RowHeadersWidth = 43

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

            ' This second assignment overrides the blue grid color set above, so the lines end up
            ' silver.
            .GridColor = Color.Silver
            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With

        End With
    End Sub
End Class
