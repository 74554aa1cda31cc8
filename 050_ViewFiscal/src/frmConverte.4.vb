' Part of the conversion form that gathers products from selected documents, totals the selection
' and checks stock before a conversion proceeds. RelacionaProdutos loads a document's items into
' dgvProdutos, accumulating them in dtProdutos across calls, and its Finally step always reruns
' VerificaDadosDataGridProdutos, Totalizador1 and Totalizador2 so the labels match the grids.
' Totalizador1 reads the marked rows of dvDocumentos and sets the shared _oCClifor, _oCLocal and
' _oCVend fields. Totalizador2 clamps each product's Baixar quantity to its open balance and
' recomputes vTotProd. VerificaRestricoes_1 then checks those Baixar quantities against stock, and
' the remaining members handle form placement, grid styling and row numbering.
Imports System.Drawing.Drawing2D
Imports Key.Business
Imports Key.Business.ValidaCampos
Imports Key.Controller
Imports Key.Controller.MultipleObjects
Imports Key.Controller.SingleObjects
Imports Solar.Core
Imports Solar.Fiscal
Imports ImportarNFe.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Key.Entidades
Imports Key.Controller.MultipleObjects.ListObjects
Imports Cadastro.BLL
Imports Key.BLL
Imports Key.EmpresaBLL
Imports Vendas.BLL
Imports Financeiro.BLL
Imports Compras.BLL
Imports View.Financeiro
Imports VIew.View.Cadastro

Partial Public Class frmConverte
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns False when no products are listed, when a row lacks enough fiscal or physical stock,
    ''' or when checking a row throws; otherwise it returns True, clearing the progress bar and wait
    ''' label on every path that reaches the end.
    ''' </summary>
    Private Function VerificaRestricoes_1() As Boolean

        ' Configuration key 412 in dtConfigGeral decides whether the open balance of "OA"
        ' documents counts as extra available stock; it stays 0 when the key is absent.
        Dim ComprasComOrdem As Int32 = 0
        Dim filtro As String = "CHAVE = 412"
        Dim d As New DataView(dtConfigGeral)
        d.RowFilter = filtro
        If d.Count > 0 Then
            If d(0).Row("Dados").ToString > 0 Then
                ComprasComOrdem = d(0).Row("Dados").ToString
            End If
        End If

        If dgvProdutos.Rows.Count = 0 Then
            lblAguarde.Text = ""
            lblAguarde.Refresh()
            frmModalGlobal = New MetroMessageBox("Você deve escolher pelo menos um documentos com produtos para converter.", "Não existem produtos selecionados para esta Operação.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Return False
        End If

        lblAguarde.Text = "Aguarde enquanto preparamos sua conversão...Verificando Saldo de Estoque."
        lblAguarde.Refresh()

        Dim fVerificaRestricao As Boolean = True

        Try

            If dgvProdutos.RowCount = 0 Then
                Return False
            End If


            ' The stock check runs only when negative-stock blocking is on and the first operation
            ' row (dtCOI) moves fiscal or physical stock with type "S"; in every other case no row
            ' is examined.
            If UsarBloqueioDeEstoqueNegativo = 1 Then
                If (CBool(dtCOI.Rows(0)("Fiscal")) OrElse CBool(dtCOI.Rows(0)("Fisico"))) AndAlso dtCOI.Rows(0)("Tipo").ToString = "S" Then

                    Pb.Minimum = 0
                    Pb.Value = 0
                    Pb.Step = 1
                    Pb.Maximum = dgvProdutos.RowCount
                    Pb.Visible = True
                    Pb.DisplayFormat = "{0}% Aguarde !!!"

                    For i As Integer = 0 To dgvProdutos.RowCount - 1 Step 1
                        ' A row whose product code is zero or less ends the loop, so rows after it
                        ' are not checked.
                        If CInt(dgvProdutos.Rows(i).Cells("CProd").Value.ToString) > 0 Then
                            Try

                                ' Product data comes from the cached dvProdutos view filtered by
                                ' product code when that view has rows; otherwise it is fetched
                                ' for this single code through the business layer.
                                If dvProdutos Is Nothing OrElse dvProdutos.Count = 0 Then
                                    Dim _ObterRelacaoProduto = New Cadastro.BLL.ObterRelacaoProdutos_2Bo
                                    dtProduto = _ObterRelacaoProduto.ObterRelacaoProdutos(LinhaConexao, "", CInt(dgvProdutos.Rows(i).Cells("CProd").Value.ToString), "", "", "", "", "M", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
                                    _ObterRelacaoProduto = Nothing
                                    GC.Collect()
                                Else
                                    filtro = "CProd = " & CInt(dgvProdutos.Rows(i).Cells("CProd").Value.ToString)
                                    dvProdutos.RowFilter = filtro
                                    If dvProdutos.Count > 0 Then
                                        dtProduto = dvProdutos.ToTable
                                    End If
                                End If

                                If dtProduto.Rows.Count > 0 Then
                                    ' Products flagged NEstoque skip both stock comparisons.
                                    If Not CBool(dtProduto.Rows(0)("NEstoque")) Then
                                        Dim Saldo As Double = 0
                                        ' Example: fiscal stock 5, an "OA" row with Saldo 2 and
                                        ' Baixar 8 gives 5 + 2 = 7, which is below 8, so the
                                        ' operation is refused. With key 412 not equal to 1, Saldo
                                        ' stays 0.
                                        If ComprasComOrdem = 1 Then
                                            If ExtencaoSolar.Left(dgvProdutos.Rows(i).Cells("Documento").Value.ToString, 2) = "OA" Then
                                                Saldo = dgvProdutos.Rows(i).Cells("Saldo").Value.ToString.isNumero
                                            End If
                                        End If

                                        If CBool(dtCOI.Rows(0)("Fiscal")) Then
                                            If dtProduto.Rows(0)("Fiscal").ToString.isNumero + Saldo < dgvProdutos.Rows(i).Cells("Baixar").Value.ToString.isNumero Then
                                                lblAguarde.Text = ""
                                                lblAguarde.Refresh()
                                                frmModalGlobal = New MetroMessageBox("Estoque Fiscal Insuficiente para o produto da linha : " & i + 1, "O Sistema foi configurado para não permitir operações quando o estoque for insuficiente." & vbCrLf & "E o produto : " & CInt(dgvProdutos.Rows(i).Cells("CProd").Value.ToString) & "-" & dgvProdutos.Rows(i).Cells("NProd").Value.ToString & " , tem : " & dtProduto.Rows(0)("Fiscal").ToString & vbCrLf & ", e você está tentando baixar : " & dgvProdutos.Rows(i).Cells("QCom").Value.ToString & vbCrLf & "Recomendamos que verifique os demais produtos desta operação para não continuar a ver esta mensage.", 6, 0, "", "", False, False, "")
                                                frmModalGlobal.ShowDialog()
                                                Return False
                                            End If
                                        End If

                                        If CBool(dtCOI.Rows(0)("Fisico")) Then
                                            If dtProduto.Rows(0)("Fisico").ToString.isNumero + Saldo < dgvProdutos.Rows(i).Cells("Baixar").Value.ToString.isNumero Then
                                                lblAguarde.Text = ""
                                                lblAguarde.Refresh()
                                                frmModalGlobal = New MetroMessageBox("Estoque Físico Insuficiente para o produto da linha : " & i + 1, "O Sistema foi configurado para não permitir operações quando o estoque for insuficiente." & vbCrLf & "E o produto : " & CInt(dgvProdutos.Rows(i).Cells("CProd").Value.ToString) & "-" & dgvProdutos.Rows(i).Cells("NProd").Value.ToString & " , tem : " & dtProduto.Rows(0)("Fisico").ToString & vbCrLf & ", e você está tentando baixar : " & dgvProdutos.Rows(i).Cells("QCom").Value.ToString & vbCrLf & "Recomendamos que verifique os demais produtos desta operação para não continuar a ver esta mensage.", 6, 0, "", "", False, False, "")
                                                frmModalGlobal.ShowDialog()
                                                Return False
                                            End If
                                        End If

                                    End If
                                End If
                            Catch ex As Exception
                                ' Any failure while checking one product blocks the conversion
                                ' instead of letting it continue.
                                Return False
                            Finally
                                _ObterRelacaoProduto = Nothing
                                GC.Collect()
                            End Try
                        Else
                            Exit For
                        End If
                        ' Resets the bar when it is already full so PerformStep keeps advancing
                        ' within range.
                        If Pb.Value = Pb.Maximum Then
                            Pb.Value = 0
                        End If
                        Pb.PerformStep()
                    Next
                End If
            End If

        Catch ex As Exception
            Pb.Value = 0
            Pb.Visible = False
            lblAguarde.Text = ""
            lblAguarde.Refresh()
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
        Pb.Value = 0
        Pb.Visible = False
        lblAguarde.Text = ""
        lblAguarde.Refresh()
        Return fVerificaRestricao
    End Function

    ''' <summary>
    ''' dEmis is accepted but not read here; CClifor is passed through to both queries.
    ''' </summary>
    Sub RelacionaProdutos(documento As String, Optional dEmis As Date? = Nothing, Optional CClifor As Int32 = 0)
        lblAguarde.Text = "Aguarde...Listando Itens do Documento."
        lblAguarde.Refresh()
        Try

            dtRelacaoProdutos = Nothing

            _ObterRelacaoProdutosDocumentoOSA = New ObterRelacaoProdutosDocumentoOSABo
            _ObterRelacaoProdutosDocumento = New ObterRelacaoProdutosDocumentoBo

            ' Open service orders are read by a separate business object, and once items are found
            ' the type and status combos are disabled, so later documents are added under the same
            ' selection.
            If cbotipo.Text = "Ordem de Serviço (Aberta)" Then
                dtRelacaoProdutos = _ObterRelacaoProdutosDocumentoOSA.ObterRelacaoProdutosDocumentos(documento, Nothing, Nothing, CClifor, 0, 0, 0, 0, "", "", False)
                If dtRelacaoProdutos.Rows.Count > 0 Then
                    cbotipo.Enabled = False
                    cboSituacao.Enabled = False
                End If
            Else
                dtRelacaoProdutos = _ObterRelacaoProdutosDocumento.ObterRelacaoProdutosDocumentos(documento, Nothing, Nothing, CClifor, 0, 0, 0, 0, "", "", False, "", Nothing)
            End If

            ' A missing result is raised as ObterRelacaoProdutosDocumentoExceptions so the
            ' specific "Erro na Consulta" message is shown.
            If dtRelacaoProdutos Is Nothing Then
                Throw New ObterRelacaoProdutosDocumentoExceptions
            End If

            PFormataGridViewProdutos()

            ' On the first load the grid binds to the fetched table and dtProdutos becomes a copy
            ' (Clone gives the schema, Merge the rows); later calls merge new rows into
            ' dtProdutos, so products from several documents accumulate.
            If dgvProdutos.RowCount = 0 Then
                dgvProdutos.DataSource = dtRelacaoProdutos
                dtProdutos = dtRelacaoProdutos.Clone
                dtProdutos.Merge(dtRelacaoProdutos)
            Else
                dtProdutos.Merge(dtRelacaoProdutos)
                dgvProdutos.DataSource = dtProdutos
            End If

            If dtProdutos.Rows.Count > 0 Then
                dgvProdutos.DataSource = dtProdutos
                ' Compute returns DBNull when there are no values, whose text is empty, so the
                ' total is formatted only when a sum exists. Totalizador2, run in Finally, later
                ' replaces vTotProd with the Baixar-based total.
                Dim tt As String = dtProdutos.Compute("SUM(VTot)", Nothing).ToString
                If tt.Trim <> "" Then
                    vTotProd.Text = FormatNumber(tt, 2)
                End If
            Else
                dgvProdutos.DataSource = dtRelacaoProdutos
                Dim tt As String = dtRelacaoProdutos.Compute("SUM(VTot)", Nothing).ToString
                If tt.Trim <> "" Then
                    vTotProd.Text = FormatNumber(tt, 2)
                End If
            End If

        Catch exceptions As ObterRelacaoProdutosDocumentoExceptions

            lblAguarde.Text = ""
            lblAguarde.Refresh()
            frmModalGlobal = New MetroMessageBox("Erro na Consulta", "Erro na tentativa de buscar informações dos Produtos do Documento Selecionado.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Catch ex As Exception
            Pb2.Visible = False
            lblAguarde.Text = ""
            lblAguarde.Refresh()
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally
            Pb2.Visible = False
            lblAguarde.Text = ""
            lblAguarde.Refresh()
            _ObterRelacaoProdutosDocumentoOSA = Nothing
            _ObterRelacaoProdutosDocumento = Nothing
            GC.Collect()
            ' These run after success and after errors alike, keeping the product checks,
            ' selection totals and product total in step with the grids.
            VerificaDadosDataGridProdutos()
            Totalizador1()
            Totalizador2()
        End Try
    End Sub

    ''' <summary>
    ''' The item index is not used; selecting a row only recalculates the document totals.
    ''' </summary>
    Sub ObterDadosLinhaSelecionadaDetalhes(item As Integer)
        Totalizador1()
    End Sub

    ''' <summary>
    ''' Sums VDoc over the rows marked Converter, sets each row's check or uncheck icon, counts the
    ''' selection and records which client, location and seller the selection uses.
    ''' </summary>
    Sub Totalizador1()
        Try

            Dim intselecionados As Integer = 0

            _oCClifor = 0
            _oCLocal = 0

            Dim vVDoc As Double = 0
            If dvDocumentos.RowCount > 0 Then
                For i As Integer = 0 To dvDocumentos.RowCount - 1 Step 1

                    If CBool(dvDocumentos.Rows(i).Cells("Converter").Value) Then
                        vVDoc += If(IsNumeric(dvDocumentos.Rows(i).Cells("VDoc").Value.ToString), CDbl(dvDocumentos.Rows(i).Cells("VDoc").Value.ToString), 0)
                        dvDocumentos.Rows(i).Cells("Marcado").Value = My.Resources.check16

                        ' _oCVend ends up holding the seller of the last marked row.
                        _oCVend = dvDocumentos.Rows(i).Cells("CVend").Value.ToString

                        ' The first marked row supplies the client and location. Any later marked
                        ' row with a different client sets both to 99999, marking a mixed
                        ' selection, which stays fixed for the rest of the loop. Example: clients
                        ' 15, 15, 22 give 15, then 99999.
                        If _oCClifor = 0 Then
                            _oCClifor = dvDocumentos.Rows(i).Cells("CClifor").Value.ToString
                            If _oCLocal = 0 Then
                                _oCLocal = dvDocumentos.Rows(i).Cells("CLocal").Value.ToString
                            End If
                        Else
                            If _oCClifor <> 99999 Then
                                If _oCClifor <> CInt(dvDocumentos.Rows(i).Cells("CClifor").Value.ToString) Then
                                    _oCClifor = 99999
                                    _oCLocal = 99999
                                End If
                            End If
                        End If

                        intselecionados += 1
                    Else
                        dvDocumentos.Rows(i).Cells("Marcado").Value = My.Resources.uncheck16

                    End If

                Next
            Else
                _oCClifor = 0
                _oCLocal = 0
            End If

            txtTotalSel.Text = FormatNumber(vVDoc, 2)
            lblSelecionados.Text = "Selecionado(s) : " & intselecionados

            ' When txtTotal is zero or not positive, the accumulated product table is replaced by
            ' an empty one.
            If txtTotal.Text.Trim.isNumero <= 0 Then
                dtProdutos = Nothing
                dtProdutos = New DataTable

            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
        Pb2.Visible = False
    End Sub

    ''' <summary>
    ''' Per product row: open balance = QCom − Retirado, Baixar defaults to and is capped at that
    ''' balance, and vTotProd = sum of Baixar × vUNCom over rows with QCom &gt; 0.
    ''' </summary>
    Sub Totalizador2()
        Try
            Dim _Baixar As Decimal

            _Baixar = 0

            If dgvProdutos.RowCount > 0 Then

                For i As Integer = 0 To dgvProdutos.RowCount - 1 Step 1

                    If dgvProdutos.Rows(i).Cells("QCom").Value.ToString.isNumero > 0 Then


                        Dim _QCom As Decimal = dgvProdutos.Rows(i).Cells("QCom").Value.ToString
                        Dim _Retirado As Decimal = dgvProdutos.Rows(i).Cells("Retirado").Value.ToString
                        Dim _Saldo As Decimal = dgvProdutos.Rows(i).Cells("Saldo").Value.ToString

                        Dim _Saldo1 As Decimal
                        _Saldo1 = 0

                        _Saldo1 = _QCom - _Retirado
                        _Saldo = _Saldo1


                        ' A row already fully withdrawn is closed: quantity and balance drop to 0,
                        ' Baixar becomes read-only and concluido is set. Example: QCom 10 and
                        ' Retirado 10 give balance 0.
                        If _Retirado > 0 Then
                            If Not _QCom > _Retirado Then
                                _QCom = 0
                                _Saldo = 0
                                dgvProdutos.Rows(i).Cells("Baixar").ReadOnly = True
                                dgvProdutos.Rows(i).Cells("Saldo").Value = 0
                                dgvProdutos.Rows(i).Cells("concluido").Value = True
                            End If
                        End If

                        ' An empty or zero Saldo cell is filled with _QCom, which is 0 for a
                        ' closed row.
                        If dgvProdutos.Rows(i).Cells("Saldo").Value.ToString.isNumero = 0 Then
                            dgvProdutos.Rows(i).Cells("Saldo").Value = FormatNumber(_QCom, 2)
                        End If

                        ' Baixar is filled with the balance when empty or zero and otherwise
                        ' reformatted to four decimals.
                        If dgvProdutos.Rows(i).Cells("Baixar").Value Is Nothing Then
                            dgvProdutos.Rows(i).Cells("Baixar").Value = FormatNumber(_Saldo, 4)
                        End If

                        If dgvProdutos.Rows(i).Cells("Baixar").Value.ToString.isNumero = 0 Then
                            dgvProdutos.Rows(i).Cells("Baixar").Value = FormatNumber(_Saldo, 4)
                        Else
                            dgvProdutos.Rows(i).Cells("Baixar").Value = FormatNumber(dgvProdutos.Rows(i).Cells("Baixar").Value, 4)
                        End If

                        ' Example: QCom 10, Retirado 4 give balance 6; a Baixar of 9 is cut back
                        ' to 6,0000, and 6 × vUNCom is added to the total.
                        If dgvProdutos.Rows(i).Cells("Baixar").Value.ToString.isNumero > _Saldo Then
                            dgvProdutos.Rows(i).Cells("Baixar").Value = FormatNumber(_Saldo, 4)
                        End If

                        dgvProdutos.Rows(i).Cells("VDesc").Value = FormatNumber(dgvProdutos.Rows(i).Cells("VDesc").Value, 2)

                        _Baixar += dgvProdutos.Rows(i).Cells("Baixar").Value.ToString.isNumero * dgvProdutos.Rows(i).Cells("vUNCom").Value.ToString.isNumero
                        ' Written inside the loop, so after the last counted row it shows the full
                        ' sum.
                        vTotProd.Text = FormatNumber(_Baixar, 2)

                    End If
                Next

            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Opacity takes the values 0, 0.5 and 1.0, with about 2 ms between them; the next value, 1.5,
    ''' exceeds 1.1 and ends the loop with the form fully opaque.
    ''' </summary>
    Public Sub fade_in()
        Dim nivel As Double = 0
        Do While nivel <= 1.1
            Me.Opacity = nivel
            Me.Refresh()
            Threading.Thread.Sleep(2)
            nivel += 0.5
        Loop
    End Sub

    ''' <summary>
    ''' Centres on the full bounds of the primary screen, not its working area. Example: a
    ''' 1920-pixel-wide screen and an 800-pixel form give Left = 560.
    ''' </summary>
    Public Sub CentralizaForm()

        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
    End Sub

    ''' <summary>
    ''' Takes its size from the working area of the screen that holds the form's current location,
    ''' so the taskbar is not covered, and moves the form to point (0, 0).
    ''' </summary>
    Private Sub Maximizar()
        Dim scr As Screen = Screen.FromPoint(Me.Location)
        Me.Size = scr.WorkingArea.Size
        Me.Location = Point.Empty
    End Sub

    Private Sub PFormataGridViewDetalhes()
        With Me.dvDocumentos
            ' With auto-generation off, only the columns defined on the grid are shown, whatever
            ' the bound table holds.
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
            ' This later assignment is the grid colour that takes effect, replacing the Blue set
            ' above.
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
    ''' Fills an empty Conv with "A" and an empty Status with "NORMAL", stopping at the first row
    ''' with an empty Doc; then it shows either the no-data label or the count of all grid rows.
    ''' </summary>
    Private Sub VerificaDadosDataGrid()
        For i As Integer = 0 To dvDocumentos.Rows.Count - 1 Step 1
            If dvDocumentos.Rows(i).Cells("Doc").Value.ToString = "" Then
                Exit For
            End If
            If dvDocumentos.Rows(i).Cells("Conv").Value.ToString.Trim = "" Then
                dvDocumentos.Rows(i).Cells("Conv").Value = "A"
            End If
            If dvDocumentos.Rows(i).Cells("Status").Value.ToString.Trim = "" Then
                dvDocumentos.Rows(i).Cells("Status").Value = "NORMAL"
            End If
        Next

        If dvDocumentos.RowCount = 0 Then
            lblMensagem.Visible = True
            lblResult.Visible = False
            lblResult.Text = "Registros Encontrados : 0"
        Else
            lblMensagem.Visible = False
            lblResult.Visible = True
            lblResult.Text = "Registros Encontrados : " & dvDocumentos.RowCount
        End If
    End Sub

    ''' <summary>
    ''' Draws a row number in each row header, zero-padded to the digit count of the total rows (120
    ''' rows make row 5 read "005"), and widens the header whenever the text plus 20 pixels does not
    ''' fit.
    ''' </summary>
    Private Sub dvDocumentos_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles dvDocumentos.RowPostPaint
        Try
            Dim RowIdx As String = (e.RowIndex + 1).ToString()

            While RowIdx.Length < dvDocumentos.RowCount.ToString.Length
                RowIdx = "0" & RowIdx
            End While

            Dim tamanho = e.Graphics.MeasureString(RowIdx, Me.Font)

            If (dvDocumentos.RowHeadersWidth < CInt((tamanho.Width + 20))) Then Me.dvDocumentos.RowHeadersWidth = CInt((tamanho.Width + 20))
            Dim b As Brush = SystemBrushes.ControlText
            Const CoordenadaX As Integer = 15

            ' Drawn 15 pixels in from the row's left edge and centred vertically within the row
            ' height.
            e.Graphics.DrawString(RowIdx, Me.Font, b, e.RowBounds.Location.X + CoordenadaX, e.RowBounds.Location.Y + ((e.RowBounds.Height - tamanho.Height) / 2))

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
End Class
